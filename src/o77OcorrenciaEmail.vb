Option Strict Off
Option Explicit On

'=========================================================
'== Aviso por e-mail de uma ocorrência (linha de
'== CPA_OCORRENCIA_EMAIL): o sindicato do aviso, a
'== ocorrência (código, sindicato, tipo de pessoa) e os
'== minutos a partir dos quais se avisa.
'=========================================================
Friend Class o77OcorrenciaEmail
    Public Sindicato As String = ""
    Public Codigo As Short
    Public SindicatoOcor As String = ""
    Public TpPessoa As String = ""
    Public Quantidade As Double
End Class
