Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing calendar-day entity: one day of a schedule group's calendar
''' (RGL_HORARIO_CALENDARIO). Data is dd/mm/yyyy; Ocorrencia is its TipoOcorrencia (1 rest,
''' 2 holiday, 3 compensation, 4 no work, 5 void).
''' </summary>
Friend Class o77DiaCalendario
    Public Property Data As String = ""
    Public Property Ocorrencia As Short
End Class
