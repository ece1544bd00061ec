Option Strict Off
Option Explicit On

''' <summary>
''' Record type 4 of an AFD file: an adjustment of the clock's time, from the date and hour before it to
''' the adjusted ones.
''' </summary>
Friend Class o77AFDTR4

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property Sequencia As Integer

    Property DataAntesAjuste As String = ""

    Property HoraAntesAjuste As String = ""

    Property DataAjustada As String = ""

    Property HoraAjustada As String = ""

#End Region

End Class
