' Stands in for the missing variable HR day schedule (RGL_HORARIO_DIA_VARIAVEL) that
' f76HorarioVariavel edits: the same day, shifts and breaks as o76HorarioDia, in its own table.
Option Strict Off
Option Explicit On

Friend Class o76HorarioDiaVariavel
    Inherits o76HorarioDia

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_DIA_VARIAVEL"
        End Get
    End Property
End Class
