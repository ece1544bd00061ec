Option Strict Off
Option Explicit On

''' <summary>
''' Record type 2 of an AFD file: the employer's data as recorded in the clock, with when it was recorded
''' and the place of work.
''' </summary>
Friend Class o77AFDTR2

#Region "Propriedades intrínsecas da classe"

    Property Competencia As Integer

    Property Sequencia As Integer

    Property DataGravacao As String = ""

    Property HoraGravacao As String = ""

    Property TipoEmpregador As Short

    Property CNPJCPF As String = ""

    Property CEI As String = ""

    Property RazaoSocial As String = ""

    Property LocalPrestacao As String = ""

#End Region

End Class
