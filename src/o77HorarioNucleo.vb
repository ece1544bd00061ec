' Stands in for the missing core-time entity of a flexible schedule (CPA_HORARIO_NUCLEO): the
' windows in which the entry, the break and the exit may fall, and the shortest and longest
' break, in minutes from midnight.
Option Strict Off
Option Explicit On

Friend Class o77HorarioNucleo
    Public Property CodHorario As String = ""
    Public Property EntInicio As Short
    Public Property EntFim As Short
    Public Property IntInicio As Short
    Public Property IntFim As Short
    Public Property IntMin As Short
    Public Property IntMax As Short
    Public Property SaidaInicio As Short
    Public Property SaidaFim As Short
End Class
