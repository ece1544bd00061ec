' The program's module of screen helpers that f77CadParametroNew imports (CR77Tel): the reading of
' a grid's numeric text.
Option Strict Off
Option Explicit On

Module CR77Tel

    'Valor numérico de um texto de grade; vazio ou nulo vale 0
    Public Function IsDBNullToDouble(ByVal pValor As Object) As Double
        If IsDBNull(pValor) OrElse pValor Is Nothing Then Return 0
        Return Val(pValor)
    End Function

End Module
