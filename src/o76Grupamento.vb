Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela GRUPAMENTO (subgrupos de um grupo de
'== rubricas), um registro por vez: MontaSet abre o
'== conjunto do grupo CodGrupo e lê o primeiro subgrupo,
'== LeProximo lê o seguinte, por ordem de subgrupo; Retorno
'== 0 quer dizer registro lido, 1 fim do conjunto. Sem
'== TotalSet, só o subgrupo CodSubGrupo. Subgrupos sem
'== empresa valem para todas.
'=========================================================
Friend Class o76Grupamento

    Public BD As ADODB.Connection
    Public CodEmpresa As String = ""
    Public CodGrupo As Integer
    Public TotalSet As Boolean
    Public Retorno As Short = 1
    Public CodSubGrupo As Integer
    Public DenomGrupamento As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet()
        Const ctSQL As String = "SELECT gsgCodSubGrupo, gsgDenomGrupamento FROM GRUPAMENTO WHERE (gsgCodEmpresa = ? OR gsgCodEmpresa IS NULL) AND gsgCodGrupo = ?"
        If TotalSet Then
            mRs = fBDAbre(BD, ctSQL & " ORDER BY gsgCodSubGrupo", CodEmpresa, CodGrupo)
        Else
            mRs = fBDAbre(BD, ctSQL & " AND gsgCodSubGrupo = ?", CodEmpresa, CodGrupo, CodSubGrupo)
        End If
        sLeRegistro()
    End Sub

    Public Sub LeProximo()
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
        CodSubGrupo = CInt(0 & mRs.Fields("gsgCodSubGrupo").Value)
        DenomGrupamento = "" & mRs.Fields("gsgDenomGrupamento").Value
    End Sub

End Class
