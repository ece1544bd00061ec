Option Strict Off
Option Explicit On

'=========================================================
'== Parâmetro do ponto (linha de CPA_PARAMETRO): empresa
'== ("000" vale para todas), código, nome e valor em texto.
'=========================================================
Friend Class o77Parametro
    Public CodEmpresa As String = ""
    Public Codigo As Short
    Public Descricao As String = ""
    Public Valor As String = ""
End Class
