' Stands in for the maker's person-type selector CRTPes80.CRTPES: a list of the person types
' (TIPO_PESSOA); choosing one raises Resposta with CR_CodTipoPessoa and its registration grouping
' CR_CodAgrupMatr.
Imports System.ComponentModel

Namespace CRTPes80

    Public Class CRTPES
        Inherits UserControl
        Implements ISupportInitialize

        Public Event Resposta(ByVal pModo As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)

        Public CR_DBConexao As ADODB.Connection
        Public CR_DBClasse As Short
        Public CR_CodEmpresa As String = ""
        Public CR_IncluiTODAS As Boolean
        Public CR_CodTpPessoaDefault As String = ""
        Public Property AutoRedraw As Boolean

        Private ReadOnly cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
        Private ReadOnly mCodigos As New List(Of String)
        Private ReadOnly mAgrup As New List(Of String)

        Public Sub New()
            Controls.Add(cbo)
            Size = New Size(365, 23)
            AddHandler cbo.SelectionChangeCommitted, Sub() RaiseEvent Resposta(cbo.SelectedIndex >= 0)
        End Sub

        ' The type chosen ("" for all); setting it selects that type.
        Public Property CR_CodTipoPessoa As String
            Get
                Return If(cbo.SelectedIndex < 0, "", mCodigos(cbo.SelectedIndex))
            End Get
            Set(ByVal value As String)
                cbo.SelectedIndex = mCodigos.IndexOf(Trim(value))
            End Set
        End Property

        Public ReadOnly Property CR_CodAgrupMatr As String
            Get
                Return If(cbo.SelectedIndex < 0, "", mAgrup(cbo.SelectedIndex))
            End Get
        End Property

        Public Sub CR_Carrega()
            Dim rs As ADODB.Recordset
            cbo.Items.Clear()
            mCodigos.Clear()
            mAgrup.Clear()
            If CR_IncluiTODAS Then
                cbo.Items.Add("TODAS")
                mCodigos.Add("")
                mAgrup.Add("")
            End If
            Try
                rs = CR_DBConexao.Execute("SELECT tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa")
                Do While Not rs.EOF
                    mCodigos.Add(Trim(rs.Fields("tppCodTipoPessoa").Value & ""))
                    mAgrup.Add(rs.Fields("tppCodAgrupMatr").Value & "")
                    cbo.Items.Add(Trim(rs.Fields("tppCodTipoPessoa").Value & "") & " - " & rs.Fields("tppDenominacao").Value)
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                RaiseEvent Erro(Err.Number, ex.Message, "Seleção de Tipo de Pessoa", 1)
            End Try
            CR_CodTipoPessoa = CR_CodTpPessoaDefault
            If cbo.SelectedIndex < 0 AndAlso cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
            RaiseEvent Resposta(cbo.SelectedIndex >= 0)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
