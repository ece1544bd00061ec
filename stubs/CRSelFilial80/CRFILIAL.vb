' Stands in for the maker's branch selector CRSelFilial80.CRFILIAL: a list of the company's enabled
' branches (FILIAL); choosing one raises Resposta(True) with CR_NroFilial, the "select" line
' Resposta(False).
Imports System.ComponentModel

Namespace CRSelFilial80

    Public Class CRFILIAL
        Inherits UserControl
        Implements ISupportInitialize

        Public Event Resposta(ByVal pModo As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)

        Public CR_DBConexao As ADODB.Connection
        Public CR_DBClasse As Short
        Public CR_CodEmpresa As String = ""
        Public CR_UsrNome As String = ""
        Public CR_UsrNivel As Integer
        Public CR_IncluiMsgSelecao As Boolean
        Public Property AutoRedraw As Boolean

        Private ReadOnly cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
        Private ReadOnly mCodigos As New List(Of Integer)

        Public Sub New()
            Controls.Add(cbo)
            Size = New Size(365, 23)
            AddHandler cbo.SelectionChangeCommitted, Sub() RaiseEvent Resposta(CR_NroFilial > 0)
        End Sub

        ' The branch chosen; 0 when none.
        Public ReadOnly Property CR_NroFilial As Integer
            Get
                Return If(cbo.SelectedIndex < 0, 0, mCodigos(cbo.SelectedIndex))
            End Get
        End Property

        Public Sub CR_Carrega()
            Dim cmd As New ADODB.Command
            Dim rs As ADODB.Recordset
            cbo.Items.Clear()
            mCodigos.Clear()
            If CR_IncluiMsgSelecao Then
                cbo.Items.Add("<Selecione a filial>")
                mCodigos.Add(0)
            End If
            Try
                cmd.ActiveConnection = CR_DBConexao
                cmd.CommandText = "SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ?" &
                    " AND (filHabilitado = 0 OR filHabilitado IS NULL) ORDER BY filNroFilial"
                cmd.Parameters.Append(cmd.CreateParameter("emp", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CR_CodEmpresa))
                rs = cmd.Execute()
                Do While Not rs.EOF
                    mCodigos.Add(CInt(rs.Fields("filNroFilial").Value))
                    cbo.Items.Add(Format(CInt(rs.Fields("filNroFilial").Value), "0000") & " - " & rs.Fields("filNomeFilial").Value)
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Filial", 1)
            End Try
            If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
