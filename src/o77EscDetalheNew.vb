Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing roster-day entity: one row of CPA_ESCALA_DETALHE, the schedule a
''' badge works on one day (DataEscalada, dd/mm/yyyy) of a competence (yyyymm). o77CadEscDetalheNew
''' reads and writes it.
''' </summary>
Friend Class o77EscDetalheNew
    Public Property CodEmpresa As String = ""
    Public Property Competencia As Integer
    Public Property CodHorario As String = ""
    Public Property Cracha As String = ""
    Public Property DataEscalada As String = ""
    Public Property Cumprida As Short
    ''' <summary>Filled by the loads that join RGL_HORARIO and the person.</summary>
    Public Property DescrHorario As String = ""
    Public Property NomeColaborador As String = ""
End Class
