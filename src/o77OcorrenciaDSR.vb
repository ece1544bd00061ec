Option Strict Off
Option Explicit On

'=========================================================
'== Ocorrência que conta para o DSR de um sindicato (linha
'== de CPA_OCORRENCIA_DSR): código, sindicato e tipo de
'== pessoa da ocorrência, minutos e se é proporcional.
'=========================================================
Friend Class o77OcorrenciaDSR
    Public Codigo As Short
    Public SindicatoOcor As String = ""
    Public TpPessoa As String = ""
    Public Quantidade As Double
    Public Proporcional As Short
End Class
