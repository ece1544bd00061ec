' Stands in for the missing summary of the schedule of a person that the person screen shows:
' code, description, group and the monthly and weekly loads in hours.
Option Strict Off
Option Explicit On

Friend Class o77HorarioPessoa
    Public Property CodHorario As String = ""
    Public Property Descricao As String = ""
    Public Property CodGrupo As String = ""
    Public Property CHMensal As Double
    Public Property CHSemanal As Double
End Class
