Option Strict Off
Option Explicit On

''' <summary>
''' Record type 5 of an AFD file: a worker included, changed or removed (TipoOperacao I, A or E) in the
''' clock's list, with PIS and name.
''' </summary>
Friend Class o77AFDTR5

#Region "Propriedades intrínsecas da classe"

    Private mCompetencia As Integer

    Property Competencia() As Integer
        Get
            Competencia = mCompetencia
        End Get
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    Private mSequencia As Integer

    Property Sequencia() As Integer
        Get
            Sequencia = mSequencia
        End Get
        Set(ByVal Value As Integer)
            mSequencia = Value
        End Set
    End Property

    Private mDataGravacao As String = ""

    Property DataGravacao() As String
        Get
            DataGravacao = mDataGravacao
        End Get
        Set(ByVal Value As String)
            mDataGravacao = Value
        End Set
    End Property

    Private mHoraGravacao As String = ""

    Property HoraGravacao() As String
        Get
            HoraGravacao = mHoraGravacao
        End Get
        Set(ByVal Value As String)
            mHoraGravacao = Value
        End Set
    End Property

    Private mTipoOperacao As String = ""

    Property TipoOperacao() As String
        Get
            TipoOperacao = mTipoOperacao
        End Get
        Set(ByVal Value As String)
            mTipoOperacao = Value
        End Set
    End Property

    Private mNroPIS As String = ""

    Property NroPIS() As String
        Get
            NroPIS = mNroPIS
        End Get
        Set(ByVal Value As String)
            mNroPIS = Value
        End Set
    End Property

    Private mNomeEmpregado As String = ""

    Property NomeEmpregado() As String
        Get
            NomeEmpregado = mNomeEmpregado
        End Get
        Set(ByVal Value As String)
            mNomeEmpregado = Value
        End Set
    End Property

#End Region

End Class
