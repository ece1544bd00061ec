Option Strict Off
Option Explicit On

'=========================================================
'== Crachá do Ponto (linha de CPA_CRACHA). EmUso vale 1
'== quando algum colaborador (CPA_PESSOA) usa o crachá.
'=========================================================
Friend Class o77Cracha
    Public Codigo As String = ""
    Public Digito As Short
    Public Habilitado As Short
    Public Via As Short
    Public EmUso As Short
End Class
