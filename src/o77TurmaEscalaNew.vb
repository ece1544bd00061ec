Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing roster-class entity that f77EscalaPorTurmaNew keeps; the screen
''' builds its roster from the grids and the badges of CPA_PESSOA, so it uses no member of it.
''' </summary>
Friend Class o77TurmaEscalaNew
End Class
