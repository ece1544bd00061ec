Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela CENTRO_CUSTO, um registro por vez:
'== MontaSet abre o conjunto e lê o primeiro, LeProximo lê
'== o seguinte; Retorno 0 quer dizer registro lido, 1 fim
'== do conjunto. Sem TotalSet, só o centro CodCentroCusto.
'=========================================================
Friend Enum crEnumCCustoSelectSet
    cr0CCusto = 0
End Enum

Friend Class o76CentroCusto

    Public BD As ADODB.Connection
    Public TipoBanco As Short = -1
    Public CodEmpresa As String = ""
    Public TotalSet As Boolean
    Public Retorno As Short = 1
    Public CodCentroCusto As String = ""
    Public Denominacao As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet(Optional ByVal pSet As crEnumCCustoSelectSet = crEnumCCustoSelectSet.cr0CCusto)
        Const ctSQL As String = "SELECT ccuCodCentroCusto, ccuDenominacao FROM CENTRO_CUSTO WHERE ccuCodEmpresa = ?"
        If TotalSet Then
            mRs = fBDAbre(BD, ctSQL & " ORDER BY ccuCodCentroCusto", CodEmpresa)
        Else
            mRs = fBDAbre(BD, ctSQL & " AND ccuCodCentroCusto = ?", CodEmpresa, CodCentroCusto)
        End If
        sLeRegistro()
    End Sub

    Public Sub LeProximo(Optional ByVal pSet As crEnumCCustoSelectSet = crEnumCCustoSelectSet.cr0CCusto)
        mRs.MoveNext()
        sLeRegistro()
    End Sub

    Private Sub sLeRegistro()
        If mRs.EOF Then
            Retorno = 1
            mRs.Close()
            Exit Sub
        End If
        Retorno = 0
        CodCentroCusto = "" & mRs.Fields("ccuCodCentroCusto").Value
        Denominacao = "" & mRs.Fields("ccuDenominacao").Value
    End Sub

End Class
