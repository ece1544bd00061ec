Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing journey entity: one row of CPA_HORARIO_JORNADA, the shifts of a
''' schedule on one day of its cycle. Times are minutes from midnight. A normal schedule keeps
''' its journey at Ciclo 1, DiaSemana 0; a cyclic one at Ciclo 1..n and DiaSemana 1 (Sunday) to 7.
''' Ciclo 0 means no journey was found.
''' </summary>
Friend Class o77HorarioJornada
    Public Property CodEmpHorario As String = ""
    Public Property CodHorario As String = ""
    Public Property Ciclo As Short
    Public Property DiaSemana As Short
    Public Property T1Inicio As Short
    Public Property T1Fim As Short
    Public Property T2Inicio As Short
    Public Property T2Fim As Short
    ''' <summary>0 working day, 1 rest, 2 rest and compensated.</summary>
    Public Property Folga As Short
    Public Property DispensaCalendario As Short
    ''' <summary>Additional breaks: 0 none, 1 fixed (Interv?Ini..Interv?fim), 2 variable (DurInterv?).</summary>
    Public Property TipoIntervalo1 As Short
    Public Property TipoIntervalo2 As Short
    Public Property Interv1Ini As Short
    Public Property Interv1fim As Short
    Public Property Interv2Ini As Short
    Public Property Interv2fim As Short
    Public Property DurInterv1 As Short
    Public Property DurInterv2 As Short
    ''' <summary>Single shift: hours worked after which the break TUInterv is discounted.</summary>
    Public Property TUHorasTrab As Short
    Public Property TUInterv As Short

    ' Names the reports use for the same keys.
    Public ReadOnly Property DJoOrdem() As Short
        Get
            Return Ciclo
        End Get
    End Property
    Public ReadOnly Property DsaOrdem() As Short
        Get
            Return DiaSemana
        End Get
    End Property
    Public ReadOnly Property NumCiclo() As Short
        Get
            Return Ciclo
        End Get
    End Property
    Public ReadOnly Property NumDiaCiclo() As Short
        Get
            Return DiaSemana
        End Get
    End Property
    Public ReadOnly Property NumSubCiclo() As Short
        Get
            Return DiaSemana
        End Get
    End Property

    ''' <summary>
    ''' True when the journey runs past midnight: a shift ends before it starts, the second shift
    ''' ends at 1440, or the second shift ends before the first begins.
    ''' </summary>
    Public ReadOnly Property isCruzada() As Boolean
        Get
            If T1Fim < T1Inicio Then Return True
            If T2Inicio <> 0 Then
                If T2Fim < T2Inicio Or T2Fim = 1440 Then Return True
                If T1Inicio > T2Fim Then Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Minutes of work: pTurno 1 the first shift, 2 the second, anything else both. A shift with
    ''' no end (or a second shift with no start) counts 0; one that crosses midnight wraps by 1440.
    ''' </summary>
    Public Function CalculaCHTurno(ByVal pTurno As Short) As Short
        Dim T1, T2 As Integer
        If T1Fim <> 0 Then T1 = T1Fim - T1Inicio
        If T2Inicio <> 0 Then T2 = T2Fim - T2Inicio
        If T1 < 0 Then T1 += 1440
        If T2 < 0 Then T2 += 1440
        Select Case pTurno
            Case 1
                Return CShort(T1)
            Case 2
                Return CShort(T2)
            Case Else
                Return CShort(T1 + T2)
        End Select
    End Function

    ''' <summary>"08:00-12:00 13:00-17:00"; the second shift only when it has times.</summary>
    Public Function GetDescricaoJornada() As String
        Dim s As String = fHora(T1Inicio) & "-" & fHora(T1Fim)
        If T2Inicio <> 0 Or T2Fim <> 0 Then s = s & " " & fHora(T2Inicio) & "-" & fHora(T2Fim)
        Return s
    End Function

    Private Shared Function fHora(ByVal pMin As Short) As String
        Return Format(pMin \ 60, "00") & ":" & Format(pMin Mod 60, "00")
    End Function
End Class
