Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing cycle-start entity: the cycle number (1..n) a cyclic schedule is in
''' at the end of a competence (yyyymm). The processing saves it and reads the one of the
''' previous competence to carry the count on.
''' </summary>
Friend Class o77IniCiclo
    Public Property CodEmpHorario As String = ""
    Public Property CodHorario As String = ""
    Public Property Compet As Integer
    Public Property Ciclo As Short
End Class
