Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing variable HR day schedule (RGL_HORARIO_DIA_VARIAVEL), read by
''' f76HorarioVariavel: per schedule and weekday the shifts as hhmm numbers, the rest flag and the
''' hours of the day.
''' </summary>
Friend Class o76HorarioDiaVariavel
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodHorario As String = ""
    Public Property DiaSemana As Short
    Public Property HoraInicioTurno1 As Short
    Public Property HoraFimTurno1 As Short
    Public Property HoraInicioTurno2 As Short
    Public Property HoraFimTurno2 As Short
    Public Property Descanso As Short
    Public Property HorasDia As Double
    Public Property ESdurJornada As Short

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_DIA_VARIAVEL"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodHorario", "DiaSemana", "HoraInicioTurno1", "HoraFimTurno1", _
                "HoraInicioTurno2", "HoraFimTurno2", "Descanso", "HorasDia", "ESdurJornada"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 3
        End Get
    End Property

    ''' <summary>The days of the schedule (TotalSet) or the day DiaSemana.</summary>
    Public Sub MontaSet()
        sMonta(fFiltroChave(If(TotalSet, 2, 3)), "DiaSemana", fValores(0, If(TotalSet, 1, 2)))
    End Sub
End Class
