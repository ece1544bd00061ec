Option Strict Off
Option Explicit On

'=========================================================
'== Ocorrência de um dia do cartão ponto (linha de
'== CPA_OCORRENCIA_PONTO). o77CartaoPonto lê e grava.
'=========================================================
Friend Class o77DiaOcorrencia
    Public CodPessoa As Integer
    Public Competencia As Integer
    Public Indice As Short
    Public CodOcorrencia As Short
    ' Minutos.
    Public ValorOcorrencia As Integer
    Public ValorAbonado As Integer
    Public Justificativa As String = ""
    Public Sindicato As String = ""
    Public TpPessoa As String = ""
    Public CodLotacao As String = ""
    Public Descricao As String = ""
End Class
