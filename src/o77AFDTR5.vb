Option Strict Off
Option Explicit On

''' <summary>
''' Record type 5 of an AFD file: a worker included, changed or removed (TipoOperacao I, A or E) in the
''' clock's list, with PIS and name.
''' </summary>
Friend Class o77AFDTR5

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property Sequencia As Integer

    Property DataGravacao As String = ""

    Property HoraGravacao As String = ""

    Property TipoOperacao As String = ""

    Property NroPIS As String = ""

    Property NomeEmpregado As String = ""

#End Region

End Class
