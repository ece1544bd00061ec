Option Strict Off
Option Explicit On

'=========================================================
'== Fabricante de REP (linha de CPA_FABRICANTE).
'=========================================================
Friend Class o77Fabricante
    Public Codigo As Short
    ''' <summary>
    ''' RazaoSocial, CNPJ and CodigoMTE start as empty strings, so a new manufacturer never holds
    ''' Nothing in them.
    ''' </summary>
    Public RazaoSocial As String = ""
    Public CNPJ As String = ""
    Public CodigoMTE As String = ""
End Class
