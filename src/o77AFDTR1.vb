Option Strict Off
Option Explicit On

''' <summary>
''' Header record (type 1, sequence 000000000) of an AFD file: the employer, the clock's serial number
''' (NroFabREP), the period the file covers and when it was made. Dates are dd/mm/yyyy text, hours hhmm.
''' </summary>
Friend Class o77AFDTR1

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property TipoEmpregador As Short

    Property CNPJCPF As String = ""

    Property CEI As String = ""

    Property RazaoSocial As String = ""

    Property NroFabREP As String = ""

    Property DataInicial As String = ""

    Property DataFinal As String = ""

    Property DataGeracao As String = ""

    Property HoraGeracao As String = ""

    Property Sequencia As Integer

#End Region

End Class
