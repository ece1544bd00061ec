' Stands in for the maker's pick list CRPLst80.PL: an invisible control that, on Ativa, lists the rows
' of the table the screen names (Campo1..Campo4 from Sql, ordered by code or by name), lets the user
' pick one and hands it back in Retorno1..Retorno3 through the Change event. Tipo 4 lists the
' registrations (MATRICULA_EXTERNA) of a company and branch.
Imports System.ComponentModel

Namespace CRPLst80

    ' The kind of list: 0 the table in Sql with the columns Campo1..Campo4, 4 registrations.
    Public Enum crEnumTipoPickList
        crPLTabela = 0
        crDadosSet = 0
        crPLEnumSimples = 0
        pl_normal = 0
        plVariavel = 0
        cr_PickSql = 0
        cr_PLTipoTabela = 0
        crTipoCodigo = 0
        crTabela = 0
        crPickList = 0
        crPickListCSV = 0
        crPLstFixa = 0
        crPListTabelaBanco = 0
        crPLTodos = 0
        crPLSql = 0
        crLista = 0
        cr0PickList = 0
        cr0Nenhum = 0
        cr0Select = 0
        TPFixo = 0
        PickSimples = 0
        CR_PKLST_SIMPLES = 0
        crPLMatriculas = 4
        crPLModoLetras = 4
    End Enum

    ' Which registrations the Tipo 4 list shows: all, or all but the dismissed (situation 3).
    Public Enum crEnumPLModoSituacao
        crEnumPLModoSitTodos = 0
        crEnumPLModoSitAtivos = 1
    End Enum

    ' List kinds that screens write without the enum's name, as VB6 let them.
    Public Module crPickListGlobais
        Public Const L_PickListChar As crEnumTipoPickList = crEnumTipoPickList.crPLTabela
        Public Const Tipo_Lista As crEnumTipoPickList = crEnumTipoPickList.crPLTabela
    End Module

    Public Class PL
        Inherits UserControl
        Implements ISupportInitialize

        Public Event Change(ByVal Indice As Short, ByVal Status As Boolean)
        Public Event TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String)

        Public DBConexao As ADODB.Connection
        Public DBClasse As Short
        Public Property Indice As Short
        Public Property Tipo As crEnumTipoPickList
        Public Property Titulo As String = ""
        Public Property Campo1 As String = ""
        Public Property Campo2 As String = ""
        Public Property Campo3 As String = ""
        Public Property Campo4 As String = ""
        Public Property TituloCol1 As String = ""
        Public Property TituloCol2 As String = ""
        Public Property TituloCol3 As String = ""
        Public Property TituloCol4 As String = ""
        Public Property Sql As String = ""
        Public Property SqlOrdCod As String = ""
        Public Property SqlOrdAlfa As String = ""
        ' Registrations list (Tipo 4).
        Public Property CodEmpresa As String = ""
        Public Property NroFilial As Integer
        Public Property CodAgrupMatriculas As String = ""
        Public Property UserID As String = ""
        Public Property UserGrupo As Integer
        Public Property PermiteSelecao As Boolean
        Public Property ModoSituacao As crEnumPLModoSituacao
        Public Property MatrInicial As Integer

        Public Property Retorno1 As String = ""
        Public Property Retorno2 As String = ""
        Public Property Retorno3 As String = ""

        Public Property AutoRedraw As Boolean
        Public Property KeyPreview As Boolean
        Public Property InvisibleAtRuntime As Boolean

        Public Sub New()
            Size = New Size(22, 22)
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If InvisibleAtRuntime AndAlso Not DesignMode Then Visible = False
        End Sub

        ' Shows the list; Change(Indice, True) follows a choice, Change(Indice, False) a cancel.
        Public Sub Ativa()
            Dim linhas As List(Of String())
            Try
                linhas = Le(False)
            Catch ex As Exception
                RaiseEvent TrapError(1, Err.Number, ex.Message, "Lista " & Titulo)
                Exit Sub
            End Try
            Using f As New PLForm(Me, linhas)
                Dim ok As Boolean = (f.ShowDialog(FindForm()) = DialogResult.OK)
                If ok Then
                    Retorno1 = f.Escolha(0)
                    Retorno2 = f.Escolha(1)
                    Retorno3 = f.Escolha(2)
                End If
                RaiseEvent Change(Indice, ok)
            End Using
        End Sub

        Friend ReadOnly Property Titulos As String()
            Get
                If Tipo = crEnumTipoPickList.crPLMatriculas Then Return {"Matrícula", "Nome", "Filial"}
                Dim t As New List(Of String)
                Dim campos As String() = {Campo1, Campo2, Campo3, Campo4}
                Dim titulosCol As String() = {TituloCol1, TituloCol2, TituloCol3, TituloCol4}
                For i As Integer = 0 To 3
                    If Trim(campos(i)) = "" Then Exit For
                    t.Add(If(titulosCol(i) <> "", titulosCol(i), If(i = 0, "Código", If(i = 1, "Descrição", campos(i)))))
                Next
                Return t.ToArray()
            End Get
        End Property

        ' Reads the rows, by code (SqlOrdCod) or by name (SqlOrdAlfa).
        Friend Function Le(ByVal fAlfa As Boolean) As List(Of String())
            Dim rs As ADODB.Recordset
            Dim linhas As New List(Of String())
            If Tipo = crEnumTipoPickList.crPLMatriculas Then
                rs = LeMatriculas(fAlfa)
            Else
                Dim campos As New List(Of String)
                For Each c As String In {Campo1, Campo2, Campo3, Campo4}
                    If Trim(c) = "" Then Exit For
                    campos.Add(c)
                Next
                rs = DBConexao.Execute("SELECT " & String.Join(", ", campos) & " FROM " & Sql & " " & If(fAlfa, SqlOrdAlfa, SqlOrdCod))
            End If
            Do While Not rs.EOF
                Dim l(rs.Fields.Count - 1) As String
                For i As Integer = 0 To l.Length - 1
                    l(i) = rs.Fields(i).Value & ""
                Next
                linhas.Add(l)
                rs.MoveNext()
            Loop
            rs.Close()
            Return linhas
        End Function

        Private Function LeMatriculas(ByVal fAlfa As Boolean) As ADODB.Recordset
            Dim cmd As New ADODB.Command
            Dim sSql As String = "SELECT mteNroMatrExterno, mteNomeExtenso, mteNroFilial FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ?"
            cmd.ActiveConnection = DBConexao
            cmd.Parameters.Append(cmd.CreateParameter("emp", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CodEmpresa))
            If NroFilial > 0 Then
                sSql &= " AND mteNroFilial = ?"
                cmd.Parameters.Append(cmd.CreateParameter("fil", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, NroFilial))
            End If
            If Trim(CodAgrupMatriculas) <> "" Then
                sSql &= " AND mteCodAgrupMatr = ?"
                cmd.Parameters.Append(cmd.CreateParameter("agr", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(CodAgrupMatriculas)))
            End If
            If ModoSituacao = crEnumPLModoSituacao.crEnumPLModoSitAtivos Then sSql &= " AND (mteUltSituacao <> '3' OR mteUltSituacao IS NULL)"
            cmd.CommandText = sSql & If(fAlfa, " ORDER BY mteNomeExtenso", " ORDER BY mteNroMatrExterno")
            Return cmd.Execute()
        End Function
    End Class

    ' The list window.
    Friend Class PLForm
        Inherits Form

        Private ReadOnly mPL As PL
        Private mLinhas As List(Of String())
        Private ReadOnly lv As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False,
            .HideSelection = False, .Dock = DockStyle.Fill}
        Private ReadOnly txProcura As New TextBox With {.Dock = DockStyle.Fill}
        Private ReadOnly opCodigo As New RadioButton With {.Text = "Código", .Checked = True, .AutoSize = True}
        Private ReadOnly opAlfa As New RadioButton With {.Text = "Alfabética", .AutoSize = True}
        Friend Escolha As String() = {"", "", ""}

        Public Sub New(ByVal oPL As PL, ByVal linhas As List(Of String()))
            mPL = oPL
            mLinhas = linhas
            Text = oPL.Titulo
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(520, 420)
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            KeyPreview = True

            Dim topo As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 30, .ColumnCount = 4}
            topo.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            topo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            topo.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            topo.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            topo.Controls.Add(New Label With {.Text = "Procura:", .AutoSize = True, .Anchor = AnchorStyles.Left})
            topo.Controls.Add(txProcura)
            topo.Controls.Add(opCodigo)
            topo.Controls.Add(opAlfa)
            opAlfa.Enabled = (oPL.SqlOrdAlfa <> "" OrElse oPL.Tipo = crEnumTipoPickList.crPLMatriculas)

            Dim rodape As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
            Dim cmdCancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim cmdOK As New Button With {.Text = "OK"}
            rodape.Controls.Add(cmdCancela)
            rodape.Controls.Add(cmdOK)
            CancelButton = cmdCancela

            For Each t As String In oPL.Titulos
                lv.Columns.Add(t, If(lv.Columns.Count = 1, 300, 90))
            Next
            Controls.Add(lv)
            Controls.Add(topo)
            Controls.Add(rodape)

            AddHandler cmdOK.Click, AddressOf Confirma
            AddHandler lv.DoubleClick, AddressOf Confirma
            AddHandler txProcura.TextChanged, Sub() Preenche()
            AddHandler opAlfa.CheckedChanged, AddressOf Ordem_Changed
            AddHandler Me.KeyDown, AddressOf Form_KeyDown
            Preenche()
        End Sub

        ' Fills the list with the rows holding the text searched for in any column.
        Private Sub Preenche()
            Dim sProc As String = UCase(Trim(txProcura.Text))
            lv.BeginUpdate()
            lv.Items.Clear()
            For Each l As String() In mLinhas
                If sProc = "" OrElse Array.Exists(l, Function(c) UCase(c).Contains(sProc)) Then
                    Dim it As New ListViewItem(l(0))
                    For i As Integer = 1 To Math.Min(l.Length, lv.Columns.Count) - 1
                        it.SubItems.Add(l(i))
                    Next
                    it.Tag = l
                    lv.Items.Add(it)
                End If
            Next
            lv.EndUpdate()
            If lv.Items.Count > 0 Then
                Dim iSel As Integer = 0
                If mPL.Tipo = crEnumTipoPickList.crPLMatriculas AndAlso mPL.MatrInicial > 0 AndAlso sProc = "" Then
                    iSel = Math.Max(0, mLinhas.FindIndex(Function(l) Val(l(0)) >= mPL.MatrInicial))
                End If
                lv.Items(iSel).Selected = True
                lv.Items(iSel).EnsureVisible()
            End If
        End Sub

        Private Sub Ordem_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Try
                mLinhas = mPL.Le(opAlfa.Checked)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            End Try
            Preenche()
        End Sub

        Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                Confirma(sender, e)
            End If
        End Sub

        Private Sub Confirma(ByVal sender As Object, ByVal e As EventArgs)
            If lv.SelectedItems.Count = 0 Then Exit Sub
            Dim l As String() = DirectCast(lv.SelectedItems(0).Tag, String())
            For i As Integer = 0 To 2
                Escolha(i) = If(i < l.Length, l(i), "")
            Next
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
