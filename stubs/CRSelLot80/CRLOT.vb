' Stands in for the maker's workplace selector CRSelLot80.CRLOT: a list of the company's enabled
' workplaces (LOTACAO); choosing one raises Resposta(True) with CR_CodLotacao, the "select" line
' Resposta(False).
Imports System.ComponentModel

Namespace CRSelLot80

    Public Class CRLOT
        Inherits UserControl
        Implements ISupportInitialize

        Public Event Resposta(ByVal pModo As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)

        Public CR_DBConexao As ADODB.Connection
        Public CR_DBClasse As Short
        Public CR_CodEmpresa As String = ""
        Public CR_UsrID As String = ""
        Public CR_UsrNivel As Integer
        Public CR_IncluiMsgSelecao As Boolean
        Public Property AutoRedraw As Boolean

        Private ReadOnly cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
        Private ReadOnly mCodigos As New List(Of String)

        Public Sub New()
            Controls.Add(cbo)
            Size = New Size(365, 23)
            AddHandler cbo.SelectionChangeCommitted, Sub() RaiseEvent Resposta(CR_CodLotacao <> "")
        End Sub

        ' The workplace chosen; "" when none.
        Public ReadOnly Property CR_CodLotacao As String
            Get
                Return If(cbo.SelectedIndex < 0, "", mCodigos(cbo.SelectedIndex))
            End Get
        End Property

        Public Sub CR_Inicializa()
            Dim cmd As New ADODB.Command
            Dim rs As ADODB.Recordset
            cbo.Items.Clear()
            mCodigos.Clear()
            If CR_IncluiMsgSelecao Then
                cbo.Items.Add("<Selecione a lotação>")
                mCodigos.Add("")
            End If
            Try
                cmd.ActiveConnection = CR_DBConexao
                cmd.CommandText = "SELECT lotCodLotacao, lotDenominacao FROM LOTACAO WHERE lotCodEmpresa = ?" &
                    " AND (lotHabilitado = 0 OR lotHabilitado IS NULL) ORDER BY lotCodLotacao"
                cmd.Parameters.Append(cmd.CreateParameter("emp", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CR_CodEmpresa))
                rs = cmd.Execute()
                Do While Not rs.EOF
                    mCodigos.Add(Trim(rs.Fields("lotCodLotacao").Value & ""))
                    cbo.Items.Add(Trim(rs.Fields("lotCodLotacao").Value & "") & " - " & rs.Fields("lotDenominacao").Value)
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Lotação", 1)
            End Try
            If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
