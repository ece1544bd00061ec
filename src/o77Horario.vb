Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing ponto schedule entity: one row of CPA_HORARIO (the ponto part of a
''' schedule) with the description and group of its RGL_HORARIO row. Times and loads are minutes.
''' </summary>
Friend Class o77Horario
    Public Property CodEmpHorario As String = ""
    ''' <summary>Empty when the schedule is not registered in the ponto (CPA_HORARIO).</summary>
    Public Property CodHorario As String = ""
    Public Property DescrHorario As String = ""
    Public Property CodGrupo As String = ""
    Public Property DescrGrupo As String = ""
    ''' <summary>1 when the day has a single shift (no E2/S2).</summary>
    Public Property TurnoUnico As Short
    Public Property CHDiaria As Short
    Public Property RepousoSemanal As Short
    ''' <summary>0 normal (one journey, cycle 1 weekday 0); 1 to 5 a cycle of 7 to 35 days.</summary>
    Public Property TipoCiclo As Short
    ''' <summary>Weekday (1 Sunday .. 7 Saturday) on which a cycle starts.</summary>
    Public Property DiaSemanaInicioCiclo As Short
    Public Property Compensatoria As Short
    ''' <summary>Rest between two journeys; 0 lets the processing work it out from the shifts.</summary>
    Public Property Interjornada As Short
    Public Property IntervPreAssinalado As Short
    Public Property CodigoCJEF As Integer
    Public Property ValorDSR As Double
    Public Property IntervaloAdicional As Short
    Public Property DescontaIntervaloTunico As Short
    Public Property MudaFlexFixo As Short
    Public Property HorarCargaReduzida As Short
End Class
