Option Strict Off
Option Explicit On

''' <summary>
''' Detail record (type 2) of an AFDT file: one treated punch of a worker, with its direction (TipoMarcacao
''' E or S), its order in the day (NroSeqEmpregado), the operation done on it (TipoOperacao) and the
''' reason for it (Motivo).
''' </summary>
Friend Class o77AFDTTR2

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property DataMarcacao As String = ""

    Property HoraMarcacao As String = ""

    Property NroPIS As String = ""

    Property NroFabREP As String = ""

    Property TipoMarcacao As String = ""

    Property NroSeqEmpregado As Short

    Property TipoOperacao As String = ""

    Property Motivo As String = ""

    Property CodHorCJEF As Integer

#End Region

End Class
