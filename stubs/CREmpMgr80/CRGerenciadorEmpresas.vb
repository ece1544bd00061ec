' Stands in for the maker's company manager CREmpMgr80 (CRGerenciadorEmpresas): walks the
' companies of EMPRESA, all of them or only CR_CodEmpresa.
Namespace CREmpMgr80

    Public Class CRGerenciadorEmpresas

        Public Property CR_BDConexao As ADODB.Connection
        Public CR_BDClasse As Short
        Public CR_TempPath As String = ""
        Public CR_TotalSet As Boolean
        Public CR_CodEmpresa As String = ""
        ' True once the companies are over.
        Public CR_Retorno As Boolean = True

        Private mEmpresas As New List(Of String)
        Private mPos As Integer

        Public Sub CR_BuscaEmpresas()
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = CR_BDConexao
            cmd.CommandText = "SELECT empCodEmpresa FROM EMPRESA" & If(CR_TotalSet, "", " WHERE empCodEmpresa = ?") & " ORDER BY empCodEmpresa"
            If Not CR_TotalSet Then cmd.Parameters.Append(cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CR_CodEmpresa))
            Dim rs As ADODB.Recordset = cmd.Execute()
            mEmpresas.Clear()
            Do While Not rs.EOF
                mEmpresas.Add(Trim("" & rs.Fields("empCodEmpresa").Value))
                rs.MoveNext()
            Loop
            rs.Close()
            mPos = -1
            CR_LeProximo()
        End Sub

        Public Sub CR_LeProximo()
            mPos += 1
            CR_Retorno = mPos >= mEmpresas.Count
            If Not CR_Retorno Then CR_CodEmpresa = mEmpresas(mPos)
        End Sub

    End Class

End Namespace
