Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing schedule-group entity: the group (RGL_GRUPO_HORARIO) of an HR
''' schedule, as o77CadHorario.BuscaHorarioBase reads it. CHDiaria is in hours.
''' </summary>
Friend Class o77GrupoHorario
    Public Property CodGrupo As String = ""
    Public Property Descricao As String = ""
    Public Property CHDiaria As Double
End Class
