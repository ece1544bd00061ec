Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela LOTACAO, um registro por vez:
'== MontaSet abre o conjunto e lê o primeiro, LeProximo lê
'== o seguinte; Retorno 0 quer dizer registro lido, 1 fim
'== do conjunto. O conjunto pedido (crEnumLotSelectSet) é o
'== tipo de lotação (cr0Lotacao = lotTipoLotacao 0). LotAtiva
'== 1 deixa só as habilitadas; sem TotalSet, só CodLotacao.
'=========================================================
Friend Enum crEnumLotSelectSet
    cr0Lotacao = 0
End Enum

Friend Class o76Lotacao

    Public BD As ADODB.Connection = HSIS.BDConexao
    Public BDClasse As Short = -1
    Public CodEmpresa As String = ""
    Public TotalSet As Boolean
    Public LotAtiva As Short
    Public Retorno As Short = 1
    Public CodLotacao As String = ""
    Public Denominacao As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet(ByVal pSet As Integer)
        Dim sSQL As String = "SELECT lotCodLotacao, lotDenominacao FROM LOTACAO WHERE lotCodEmpresa = ? AND (lotTipoLotacao = ? OR lotTipoLotacao IS NULL)"
        If LotAtiva = 1 Then sSQL = sSQL & " AND (lotHabilitado = 0 OR lotHabilitado IS NULL)"
        If TotalSet Then
            mRs = fBDAbre(BD, sSQL & " ORDER BY lotCodLotacao", CodEmpresa, pSet)
        Else
            mRs = fBDAbre(BD, sSQL & " AND lotCodLotacao = ?", CodEmpresa, pSet, CodLotacao)
        End If
        sLeRegistro()
    End Sub

    Public Sub LeProximo(ByVal pSet As Integer)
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
        CodLotacao = "" & mRs.Fields("lotCodLotacao").Value
        Denominacao = "" & mRs.Fields("lotDenominacao").Value
    End Sub

End Class
