Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela CES_CARGO (cargos), um registro por vez:
'== MontaSet abre o conjunto e lê o primeiro, LeProximo lê
'== o seguinte; Retorno 0 quer dizer registro lido, 1 fim
'== do conjunto. Habilitado 0 traz também os desabilitados,
'== outro valor só os habilitados. OrdemSet 2 ordena pela
'== denominação, os demais pelo código. Sem TotalSet, só o
'== cargo CodCargo.
'=========================================================
'== OrdemSet: 1 pelo código; Habilitado: crNaoHabilCargo (0) traz também os desabilitados.
Friend Enum crEnumOrdemCargo
    cr1CodCargo = 1
End Enum

Friend Module o76CadCargosConst
    Public Const crNaoHabilCargo As Short = 0
End Module

Friend Class o76CadCargos

    Public BD As ADODB.Connection
    Public TipoBanco As Short = -1
    Public CodEmpresa As String = ""
    Public TotalSet As Boolean
    Public OrdemSet As Short
    Public Habilitado As Short
    Public Retorno As Short = 1
    Public CodCargo As String = ""
    Public Denominacao As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet()
        Dim sSQL As String = "SELECT CodCargo, Denominacao FROM CES_CARGO WHERE CodEmpresa = ?"
        If Habilitado <> 0 Then sSQL = sSQL & " AND (Habilitado = 0 OR Habilitado IS NULL)"
        If TotalSet Then
            mRs = fBDAbre(BD, sSQL & If(OrdemSet = 2, " ORDER BY Denominacao", " ORDER BY CodCargo"), CodEmpresa)
        Else
            mRs = fBDAbre(BD, sSQL & " AND CodCargo = ?", CodEmpresa, CodCargo)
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
        CodCargo = "" & mRs.Fields("CodCargo").Value
        Denominacao = "" & mRs.Fields("Denominacao").Value
    End Sub

End Class
