Option Strict Off
Option Explicit On

''' <summary>
''' Reason that justifies a punch added or changed by hand (table CPA_AFDT_MOTIVO).
''' </summary>
Friend Class o77AFDTMotivo

#Region "Propriedades intrínsecas da classe"

    Property Codigo As Short

    Property Descricao As String = ""

#End Region

End Class
