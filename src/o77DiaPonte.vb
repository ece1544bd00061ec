Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing bridge-day entity: one row of CPA_DIA_PONTE. A person is let off on
''' DataPte and pays the hours back from Inicio to Fim (dates dd/mm/yyyy). Horas is the time the
''' company set to compensate, HorasDebito the journey the person owes for the day and SaldoPago
''' what has been paid back, all in minutes. The competences (yyyymm) and the day indexes inside
''' them are those of Inicio and Fim.
''' </summary>
Friend Class o77DiaPonte
    Public Property CodPessoa As Integer
    Public Property DataPte As String = ""
    Public Property Inicio As String = ""
    Public Property Fim As String = ""
    Public Property Horas As Short
    Public Property HorasDebito As Short
    Public Property SaldoPago As Short
    Public Property CompetInicio As String = ""
    Public Property CompetFim As String = ""
    Public Property IndiceInicio As Short
    Public Property IndiceFim As Short
    ''' <summary>Filled by Carrega from MATRICULA_EXTERNA.</summary>
    Public Property Matricula As String = ""
    Public Property Nome As String = ""
End Class
