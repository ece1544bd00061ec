' The program's module of screen helpers that f77CadParametroNew imports (CR77Tel): the flags the
' main window and the screens share while one screen waits on another, and the reading of a
' grid's numeric text.
Option Strict Off
Option Explicit On

Module CR77Tel

    'Uma tela já estava aberta quando MDIPonto abriu a de parâmetros (que então não grava)
    Public bTelaAberta As Boolean
    'MDIPonto espera a escolha do motivo AFDT enquanto for True; a tela de motivos o desliga ao fechar
    Public bExec As Boolean

    'Valor numérico de um texto de grade; vazio ou nulo vale 0
    Public Function IsDBNullToDouble(ByVal pValor As Object) As Double
        If IsDBNull(pValor) OrElse pValor Is Nothing Then Return 0
        Return Val(pValor)
    End Function

End Module
