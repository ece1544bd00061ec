Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing schedule-history entity: one row of RGL_HISTORICO_HORARIO, the
''' schedule a person follows from DataAlteracao (dd/mm/yyyy) on. TipoHorario 0 is the plain
''' schedule, 1 the roster (escala).
''' </summary>
Friend Class o77HistoricoHorario
    Public Property CodPessoa As Integer
    Public Property DataAlteracao As String = ""
    Public Property CodHorario As String = ""
    Public Property Observacao As String = ""
    Public Property TipoHorario As Short
End Class
