Option Strict Off
Option Explicit On

''' <summary>
''' One field of a clock layout: where it starts in the line, how many characters it takes and what it
''' means (Significado, a crEnumLayOutSignificado value).
''' </summary>
Friend Class o77LayoutDetalhe

#Region "Propriedades intrínsecas da classe"

    Private mCodLayout As Short

    Property CodLayout() As Short
        Get
            CodLayout = mCodLayout
        End Get
        Set(ByVal Value As Short)
            mCodLayout = Value
        End Set
    End Property

    Private mNroCampo As Short

    Property NroCampo() As Short
        Get
            NroCampo = mNroCampo
        End Get
        Set(ByVal Value As Short)
            mNroCampo = Value
        End Set
    End Property

    Private mDescricao As String = ""

    Property Descricao() As String
        Get
            Descricao = mDescricao
        End Get
        Set(ByVal Value As String)
            mDescricao = Value
        End Set
    End Property

    Private mPosicaoInicial As Short

    Property PosicaoInicial() As Short
        Get
            PosicaoInicial = mPosicaoInicial
        End Get
        Set(ByVal Value As Short)
            mPosicaoInicial = Value
        End Set
    End Property

    Private mNroPosicoes As Short

    Property NroPosicoes() As Short
        Get
            NroPosicoes = mNroPosicoes
        End Get
        Set(ByVal Value As Short)
            mNroPosicoes = Value
        End Set
    End Property

    Private mSignificado As Short

    Property Significado() As Short
        Get
            Significado = mSignificado
        End Get
        Set(ByVal Value As Short)
            mSignificado = Value
        End Set
    End Property

#End Region

End Class
