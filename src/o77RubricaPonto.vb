Option Strict Off
Option Explicit On

'=========================================================
'== Rubrica apurada pelo Ponto para a folha, como a lista
'== o77BancoHoras.BuscaRubricas (código, descrição,
'== referência e valor).
'=========================================================
Friend Class o77RubricaPonto
    Public CodRubrica As Integer
    Public Descricao As String = ""
    Public Referencia As Double
    Public Valor As Double
End Class
