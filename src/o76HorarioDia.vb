' Stands in for the missing HR day schedule (RGL_HORARIO_DIA): per schedule and weekday
' (1 Sunday .. 7 Saturday) the two shifts as hhmm numbers, the rest flag, the hours of the day
' and the additional breaks (ESTipoIntervalo? 0 none, 1 fixed ESTpIntervFx?Ini..Fim, 2 variable
' ESdurInterv? minutes).
Option Strict Off
Option Explicit On

''' <summary>
''' Each public property bears the name of one entry of Colunas; with NroChaves 3 the first three
''' entries, CodEmpresa, CodHorario and DiaSemana, are the key of a row.
''' </summary>
Friend Class o76HorarioDia
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodHorario As String = ""
    Public Property DiaSemana As Short
    ''' <summary>
    ''' Shift bounds are hhmm numbers: 08:00 is 800 and 17:30 is 1730.
    ''' </summary>
    Public Property HoraInicioTurno1 As Short
    Public Property HoraFimTurno1 As Short
    Public Property HoraInicioTurno2 As Short
    Public Property HoraFimTurno2 As Short
    Public Property Descanso As Short
    Public Property HorasDia As Double
    Public Property ESdurJornada As Short
    ''' <summary>
    ''' Break n (1 to 8) is described by ESTipoIntervalon together with the pair
    ''' ESTpIntervFxnIni/Fim for a fixed break or ESdurIntervn minutes for a variable one.
    ''' </summary>
    Public Property ESTipoIntervalo0 As Short
    Public Property ESTipoIntervalo1 As Short
    Public Property ESTipoIntervalo2 As Short
    Public Property ESTipoIntervalo3 As Short
    Public Property ESTipoIntervalo4 As Short
    Public Property ESTipoIntervalo5 As Short
    Public Property ESTipoIntervalo6 As Short
    Public Property ESTipoIntervalo7 As Short
    Public Property ESTipoIntervalo8 As Short
    Public Property ESTpIntervFx1Ini As String = ""
    Public Property ESTpIntervFx1Fim As String = ""
    Public Property ESTpIntervFx2Ini As String = ""
    Public Property ESTpIntervFx2Fim As String = ""
    Public Property ESTpIntervFx3Ini As String = ""
    Public Property ESTpIntervFx3Fim As String = ""
    Public Property ESTpIntervFx4Ini As String = ""
    Public Property ESTpIntervFx4Fim As String = ""
    Public Property ESTpIntervFx5Ini As String = ""
    Public Property ESTpIntervFx5Fim As String = ""
    Public Property ESTpIntervFx6Ini As String = ""
    Public Property ESTpIntervFx6Fim As String = ""
    Public Property ESTpIntervFx7Ini As String = ""
    Public Property ESTpIntervFx7Fim As String = ""
    Public Property ESTpIntervFx8Ini As String = ""
    Public Property ESTpIntervFx8Fim As String = ""
    Public Property ESdurInterv1 As Short
    Public Property ESdurInterv2 As Short
    Public Property ESdurInterv3 As Short
    Public Property ESdurInterv4 As Short
    Public Property ESdurInterv5 As Short
    Public Property ESdurInterv6 As Short
    Public Property ESdurInterv7 As Short
    Public Property ESdurInterv8 As Short

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_DIA"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            ' The key entries must stay first, because the ranges passed to fValores (0 to 1 or 0
            ' to 2) pick values by position in this list.
            Return New String() {"CodEmpresa", "CodHorario", "DiaSemana", "HoraInicioTurno1", "HoraFimTurno1", _
                "HoraInicioTurno2", "HoraFimTurno2", "Descanso", "HorasDia", "ESdurJornada", _
                "ESTipoIntervalo0", "ESTipoIntervalo1", "ESTipoIntervalo2", "ESTipoIntervalo3", _
                "ESTipoIntervalo4", "ESTipoIntervalo5", "ESTipoIntervalo6", "ESTipoIntervalo7", _
                "ESTipoIntervalo8", "ESTpIntervFx1Ini", "ESTpIntervFx1Fim", "ESTpIntervFx2Ini", _
                "ESTpIntervFx2Fim", "ESTpIntervFx3Ini", "ESTpIntervFx3Fim", "ESTpIntervFx4Ini", _
                "ESTpIntervFx4Fim", "ESTpIntervFx5Ini", "ESTpIntervFx5Fim", "ESTpIntervFx6Ini", _
                "ESTpIntervFx6Fim", "ESTpIntervFx7Ini", "ESTpIntervFx7Fim", "ESTpIntervFx8Ini", _
                "ESTpIntervFx8Fim", "ESdurInterv1", "ESdurInterv2", "ESdurInterv3", "ESdurInterv4", _
                "ESdurInterv5", "ESdurInterv6", "ESdurInterv7", "ESdurInterv8"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 3
        End Get
    End Property

    ' The days of the schedule (TotalSet) or the day DiaSemana.
    Public Sub MontaSet()
        ' With TotalSet, the first two keys and values 0 to 1 give every weekday of the schedule,
        ' ordered by DiaSemana. Otherwise, all three keys and values 0 to 2 give at most the one
        ' day.
        sMonta(fFiltroChave(If(TotalSet, 2, 3)), "DiaSemana", fValores(0, If(TotalSet, 1, 2)))
    End Sub

    Public Function BuscaChave() As Boolean
        Return fExisteChave()
    End Function

    ' Writes the day (pModo, 1 new or 0/2 edit, makes no difference: the row of the key is
    ' updated or inserted). pReplica 1 writes the same journey on Monday to Friday (2 to 6) too.
    Public Sub Salva(ByVal pModo As Short, Optional ByVal pReplica As Short = 0)
        ' sGrava writes the row of the key as the properties stand, and the loop below moves
        ' DiaSemana, so the original day is kept here to be restored.
        Dim vDia As Short = DiaSemana
        sGrava()
        If pReplica = 1 Then
            ' Example: saving Wednesday (4) with pReplica 1 writes 4, then 2, 3, 5 and 6; skipping
            ' vDia avoids writing 4 a second time. Saving Sunday (1) writes 1 and all five
            ' weekdays.
            For d As Short = 2 To 6
                If d <> vDia Then
                    DiaSemana = d
                    sGrava()
                End If
            Next
            ' Restores the caller's day so the object still names the row it was asked to save.
            DiaSemana = vDia
        End If
    End Sub

    Public Sub Exclui()
        ' Filters on the whole key with its three values, so only the day DiaSemana of the
        ' schedule is removed.
        sApaga(fFiltroChave(), fValores(0, 2))
    End Sub
End Class
