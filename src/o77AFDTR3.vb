Option Strict Off
Option Explicit On

''' <summary>
''' Record type 3 of an AFD file: one punch (date dd/mm/yyyy, hour hhmm) of the worker with that PIS. The
''' web portal's punches (PontoWEB) also carry their approval state (Situacao) and operation (TipoOperacao).
''' </summary>
Friend Class o77AFDTR3

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property DataMarcacao As String = ""

    Property HoraMarcacao As String = ""

    Property NroPIS As String = ""

    Property CodPessoa As Integer

    Property NroFabricaREP As String = ""

    Property Desconsidera As Short

    Property PontoWEB As Short

    Property Situacao As Short

    Property TipoOperacao As Short

#End Region

End Class
