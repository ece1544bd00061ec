Option Strict Off
Option Explicit On

''' <summary>
''' One field of a clock layout: where it starts in the line, how many characters it takes and what it
''' means (Significado, a crEnumLayOutSignificado value).
''' </summary>
Friend Class o77LayoutDetalhe

#Region "Propriedades intrínsecas da classe"

    Property CodLayout As Short

    Property NroCampo As Short

    Property Descricao As String = ""

    Property PosicaoInicial As Short

    Property NroPosicoes As Short

    Property Significado As Short

#End Region

End Class
