Option Strict Off
Option Explicit On

'=========================================================
'== Linhas do relatório de ausências (CPA_REL_AUS) de uma
'== estação.
'=========================================================
Friend Class o77Ausencia
    Public NroEstacao As Integer
End Class
