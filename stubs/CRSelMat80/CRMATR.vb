' Stands in for the maker's person selector CRSelMat80.CRMATR: typing a registration (and, if wanted,
' the branch) looks the person up in MATRICULA_EXTERNA and shows the name; Resposta tells the screen
' whether a person is selected. Also the selector's enums and the constants of ModuloInterface.
Imports System.ComponentModel

Namespace CRSelMat80

    ' Which people the selector accepts (CRLibMatric.MATRIC.Pessoa).
    Public Enum crEnumTipoPessoa
        Todos = 0
        crPessoaTodos = 0
        crAllPessoas = 0
        cr0_TodasAsPessoas = 0
        crSemPessoa = 0
        crNone = 0
        crPessoaFisica = 1
        crFisica = 1
        PES_Fisica = 1
        Fisica = 1
        crFuncionario = 1
        crColaborador = 1
        cr0Funcionario = 1
    End Enum

    ' Which registrations (CRLibMatric.MATRIC.Cadastro).
    Public Enum crEnumTipoCadastro
        Todos = 0
        crTodosRegistros = 0
        crCadastroTodos = 0
        cr0Todos = 0
        cr0_Ambos = 0
        crNone = 0
        crSemCadastro = 0
        crMatrEmpregado = 1
        crOnlyMatrCadastro = 1
        crFichaRegitro = 1
        crCadastroBasico = 1
        crCadPessoa = 1
        Ponto = 1
        CadEFP = 1
    End Enum

    ' Which last situations (CRLibMatric.MATRIC.Situacao): 1 leaves out the dismissed (situation 3).
    Public Enum crEnumUltimaSituacao
        Todos = 0
        crTodos = 0
        crTodas = 0
        crTodasSituacoes = 0
        crSituacaoTodas = 0
        SitTodas = 0
        Nenhuma = 0
        crSemLimiteSituacao = 0
        crInclusive = 0
        cr2Todos = 0
        crSomenteAtivos = 1
        crAtiva = 1
        cr0todasAtivas = 1
        crAdmitidos = 1
        cr2_Afastado = 2
    End Enum

    ' Whether candidates count (CRLibMatric.MATRIC.Candidato).
    Public Enum crEnumTipoCandidato
        Todos = 0
        crSemCandidato = 1
        crNaoCandidato = 1
    End Enum

    ' Constants the screens use without the enum's name.
    Public Module ModuloInterface
        Public Const crSemCandidato As Short = crEnumTipoCandidato.crSemCandidato
        Public Const crNaoCandidato As Short = crEnumTipoCandidato.crNaoCandidato
        Public Const kCrAtivoEInativo As Short = crEnumTipoCadastro.Todos
        Public Const crEmpresa As Short = crEnumTipoCadastro.Todos
        Public Const kCrTpPessFuncionario As Short = crEnumTipoPessoa.crFuncionario
        Public Const crTipoFisica As Short = crEnumTipoPessoa.crFisica
        Public Const crSitTodas As Short = crEnumUltimaSituacao.crTodas
        Public Const crEntre As Short = crEnumUltimaSituacao.crTodas
    End Module

    Public Class CRMATR
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Resposta(ByVal Status As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)

        ' Set by CRLibMatric.CR_fStartMATRIC from the screen's settings and the session.
        Public BD As ADODB.Connection
        Public BDClasse As Short
        Public CodEmpresa As String = ""
        Public Pessoa As Short
        Public Cadastro As Short
        Public Situacao As Short
        Public Candidato As Short
        Public PermiteSelecao As Boolean
        Public CR_CodAgrupMatr As String = ""

        Public Shadows Property BackStyle As Integer
        Public Shadows Property ScaleMode As Integer

        Private mCodPessoa As Integer
        Private mMatricula As Integer
        Private mNome As String = ""
        Private mNroFilial As Integer
        Private mBloqueado As Boolean

        Private ReadOnly txFilial As New TextBox With {.Location = New Point(4, 20), .Width = 50, .MaxLength = 4}
        Private ReadOnly txMatricula As New TextBox With {.Location = New Point(60, 20), .Width = 90, .MaxLength = 10}
        Private ReadOnly cmdLista As New Button With {.Location = New Point(156, 19), .Size = New Size(26, 23), .Text = "..."}
        Private ReadOnly lblNome As New Label With {.Location = New Point(4, 48), .AutoSize = False, .Height = 20,
            .BorderStyle = BorderStyle.Fixed3D, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub New()
            Controls.Add(New Label With {.Text = "Filial", .Location = New Point(4, 4), .AutoSize = True})
            Controls.Add(New Label With {.Text = "Matrícula", .Location = New Point(60, 4), .AutoSize = True})
            Controls.Add(txFilial)
            Controls.Add(txMatricula)
            Controls.Add(lblNome)
            Controls.Add(cmdLista)
            Size = New Size(414, 76)
            AddHandler txMatricula.KeyDown, AddressOf Campo_KeyDown
            AddHandler txFilial.KeyDown, AddressOf Campo_KeyDown
            AddHandler txMatricula.Validated, AddressOf Matricula_Validated
            AddHandler cmdLista.Click, AddressOf Lista_Click
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            lblNome.Width = Math.Max(50, Width - 8)
        End Sub

        Public ReadOnly Property CR_oCodPessoa As Integer
            Get
                Return mCodPessoa
            End Get
        End Property

        Public ReadOnly Property CR_oMatricula As Integer
            Get
                Return mMatricula
            End Get
        End Property

        Public ReadOnly Property CR_oNomePessoa As String
            Get
                Return mNome
            End Get
        End Property

        Public ReadOnly Property CR_oNroFilial As Integer
            Get
                Return mNroFilial
            End Get
        End Property

        ' Locks the selector on the person shown.
        Public Property CR_iBloqueado As Boolean
            Get
                Return mBloqueado
            End Get
            Set(ByVal value As Boolean)
                mBloqueado = value
                txFilial.ReadOnly = value
                txMatricula.ReadOnly = value
                cmdLista.Enabled = Not value
            End Set
        End Property

        ' Shows the person of that code; Resposta follows when the selection changes.
        Public Function CR_SetPessoa(ByVal CodPessoa As Integer) As Boolean
            If Busca("mteCodPessoa = ?", CodPessoa, 0, False) Then Return True
            CR_Reset()
            Return False
        End Function

        Public Sub CR_Reset()
            Limpa()
            txFilial.Text = ""
            txMatricula.Text = ""
        End Sub

        Private Sub Limpa()
            mCodPessoa = 0
            mMatricula = 0
            mNome = ""
            mNroFilial = 0
            lblNome.Text = ""
        End Sub

        Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                Matricula_Validated(sender, e)
            End If
        End Sub

        Private Sub Matricula_Validated(ByVal sender As Object, ByVal e As EventArgs)
            If mBloqueado Then Exit Sub
            If Trim(txMatricula.Text) = "" Then
                If mCodPessoa <> 0 Then
                    Limpa()
                    RaiseEvent Resposta(False)
                End If
                Exit Sub
            End If
            If Val(txMatricula.Text) = mMatricula AndAlso Val(txFilial.Text) = If(Trim(txFilial.Text) = "", 0, mNroFilial) AndAlso mCodPessoa <> 0 Then Exit Sub
            If Not Busca("mteNroMatrExterno = ?", CInt(Val(txMatricula.Text)), CInt(Val(txFilial.Text))) Then
                lblNome.Text = "Matrícula não encontrada"
                RaiseEvent Resposta(False)
            End If
        End Sub

        ' The people this selector accepts: the company and, unless the screen names the person itself,
        ' the branch typed, the grouping and the situation.
        Private Function Filtro(ByVal cmd As ADODB.Command, ByVal iFilial As Integer, Optional ByVal fRestringe As Boolean = True) As String
            Dim sSql As String = " WHERE mteCodEmpresa = ?"
            cmd.ActiveConnection = BD
            cmd.Parameters.Append(cmd.CreateParameter("emp", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CodEmpresa))
            If Not fRestringe Then Return sSql
            If iFilial > 0 Then
                sSql &= " AND mteNroFilial = ?"
                cmd.Parameters.Append(cmd.CreateParameter("fil", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, iFilial))
            End If
            If Trim(CR_CodAgrupMatr) <> "" Then
                sSql &= " AND mteCodAgrupMatr = ?"
                cmd.Parameters.Append(cmd.CreateParameter("agr", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(CR_CodAgrupMatr)))
            End If
            If Situacao = crEnumUltimaSituacao.crSomenteAtivos Then sSql &= " AND (mteUltSituacao <> '3' OR mteUltSituacao IS NULL)"
            Return sSql
        End Function

        ' Lists the people accepted; the one chosen becomes the selection.
        Private Sub Lista_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim cmd As New ADODB.Command
            Dim rs As ADODB.Recordset
            Dim lv As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False, .Dock = DockStyle.Fill}
            lv.Columns.Add("Matrícula", 90) : lv.Columns.Add("Nome", 300) : lv.Columns.Add("Filial", 60)
            Try
                cmd.CommandText = "SELECT mteNroMatrExterno, mteNomeExtenso, mteNroFilial, mteCodPessoa FROM MATRICULA_EXTERNA" &
                    Filtro(cmd, CInt(Val(txFilial.Text))) & " ORDER BY mteNomeExtenso"
                rs = cmd.Execute()
                Do While Not rs.EOF
                    Dim it As New ListViewItem(CStr(rs.Fields(0).Value & ""))
                    it.SubItems.Add(rs.Fields(1).Value & "")
                    it.SubItems.Add(rs.Fields(2).Value & "")
                    it.Tag = CInt(rs.Fields(3).Value)
                    lv.Items.Add(it)
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Matrícula", 1)
                Exit Sub
            End Try
            Using f As New Form With {.Text = "Matrículas", .Size = New Size(500, 400), .StartPosition = FormStartPosition.CenterParent,
                    .ShowInTaskbar = False, .MinimizeBox = False, .MaximizeBox = False}
                f.Controls.Add(lv)
                AddHandler lv.DoubleClick, Sub() If lv.SelectedItems.Count > 0 Then f.DialogResult = DialogResult.OK
                If f.ShowDialog(FindForm()) = DialogResult.OK Then Busca("mteCodPessoa = ?", CInt(lv.SelectedItems(0).Tag), 0, False)
            End Using
        End Sub

        ' Reads the person by the condition given; on success fills the fields and, when the person
        ' differs from the one shown, raises Resposta(True).
        Private Function Busca(ByVal sCondicao As String, ByVal lValor As Integer, ByVal iFilial As Integer, Optional ByVal fRestringe As Boolean = True) As Boolean
            Dim cmd As New ADODB.Command
            Dim rs As ADODB.Recordset
            Try
                cmd.CommandText = "SELECT mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteNroFilial FROM MATRICULA_EXTERNA" &
                    Filtro(cmd, iFilial, fRestringe) & " AND " & sCondicao & " ORDER BY mteNroFilial"
                cmd.Parameters.Append(cmd.CreateParameter("val", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, lValor))
                rs = cmd.Execute()
                If rs.EOF Then
                    rs.Close()
                    Return False
                End If
                Dim lAnterior As Integer = mCodPessoa
                mCodPessoa = CInt(rs.Fields("mteCodPessoa").Value)
                mMatricula = CInt(Val(rs.Fields("mteNroMatrExterno").Value & ""))
                mNome = rs.Fields("mteNomeExtenso").Value & ""
                mNroFilial = CInt(Val(rs.Fields("mteNroFilial").Value & ""))
                rs.Close()
                txFilial.Text = CStr(mNroFilial)
                txMatricula.Text = CStr(mMatricula)
                lblNome.Text = mNome
                If mCodPessoa <> lAnterior Then RaiseEvent Resposta(True)
                Return True
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Matrícula", 1)
                Return False
            End Try
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
