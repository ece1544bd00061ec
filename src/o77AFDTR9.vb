Option Strict Off
Option Explicit On

''' <summary>
''' Trailer (sequence 999999999) of an AFD file: how many records of types 2 to 5 the file declares.
''' </summary>
Friend Class o77AFDTR9

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property Sequencia As Integer

    Property QuantosTR2 As Integer

    Property QuantosTR3 As Integer

    Property QuantosTR4 As Integer

    Property QuantosTR5 As Integer

#End Region

End Class
