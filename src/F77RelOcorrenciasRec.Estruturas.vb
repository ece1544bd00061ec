' Declares two value types nested in the form: Escalas wraps three string properties around
' private backing fields, while Sindicatos holds a code and a name as auto-implemented string
' properties.
Option Strict Off
Option Explicit On

Partial Friend Class F77RelOcorrenciasRec
	Inherits VBLibrary.VB6Form

    Partial Public Structure Escalas
        Private _DescHorario As String
        Private _Cracha As String
        Private _DataEscalada As String

        Public Property DescHorario As String
            Get
                Return _DescHorario
            End Get
            Set(value As String)
                _DescHorario = value
            End Set
        End Property

        Public Property Cracha As String
            Get
                Return _Cracha
            End Get
            Set(value As String)
                _Cracha = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String, so the setter accepts any text without parsing or checking it as a
        ''' date.
        ''' </summary>
        Public Property DataEscalada As String
            Get
                Return _DataEscalada
            End Get
            Set(value As String)
                _DataEscalada = value
            End Set
        End Property
	End Structure
	
    ''' <summary>
    ''' As a Structure, assigning an instance copies it, so property changes on the copy leave the
    ''' original unchanged.
    ''' </summary>
    Public Structure Sindicatos
		Public Property CodSindicato As String
		Public Property NomeSindicato As String
	End Structure
End Class
