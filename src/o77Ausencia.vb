Option Strict Off
Option Explicit On

'=========================================================
'== Linha do relatório de ausências (CPA_REL_AUS), de uma
'== estação.
'=========================================================
Friend Class o77Ausencia
    Public NroEstacao As Integer
    Public CodPessoa As Integer
    Public Competencia As Integer
    Public Indice As Short
End Class
