Option Strict Off
Option Explicit On

'=========================================================
'== Movimento apurado pelo ponto para a folha (linha de
'== CPA_MOVIMENTO_APURADO). o77CadMovimentoApurado grava.
'=========================================================
Friend Class o77MovimentoApurado
    Public CodPessoa As Integer
    Public Competencia As Integer
    Public CodRubrica As Short
    Public NomeRubrica As String = ""
    Public CodLotacao As String = ""
    Public Referencia As Double
    Public Valor As Double
End Class
