Option Strict Off
Option Explicit On

'=========================================================
'== Valorização de uma ocorrência no banco de horas de um
'== sindicato (linha de CPA_OCORRENCIA_BH): percentual,
'== natureza (1 crédito, 2 débito) e as rubricas de
'== pagamento, desconto e compensação do sindicato.
'=========================================================
Friend Class o77ValorizacaoHoras
    Public Sindicato As String = ""
    Public Codigo As Short
    Public SindicatoOcor As String = ""
    Public TpPessoa As String = ""
    Public Quantidade As Double
    Public Natureza As Short
    ' Listas de rubricas separadas por vírgula.
    Public Pagamento As String = ""
    Public Desconto As String = ""
    Public Compensacao As String = ""
End Class
