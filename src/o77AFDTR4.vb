Option Strict Off
Option Explicit On

''' <summary>
''' Record type 4 of an AFD file: an adjustment of the clock's time, from the date and hour before it to
''' the adjusted ones.
''' </summary>
Friend Class o77AFDTR4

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

    Private mDataAntesAjuste As String = ""

    Property DataAntesAjuste() As String
        Get
            DataAntesAjuste = mDataAntesAjuste
        End Get
        Set(ByVal Value As String)
            mDataAntesAjuste = Value
        End Set
    End Property

    Private mHoraAntesAjuste As String = ""

    Property HoraAntesAjuste() As String
        Get
            HoraAntesAjuste = mHoraAntesAjuste
        End Get
        Set(ByVal Value As String)
            mHoraAntesAjuste = Value
        End Set
    End Property

    Private mDataAjustada As String = ""

    Property DataAjustada() As String
        Get
            DataAjustada = mDataAjustada
        End Get
        Set(ByVal Value As String)
            mDataAjustada = Value
        End Set
    End Property

    Private mHoraAjustada As String = ""

    Property HoraAjustada() As String
        Get
            HoraAjustada = mHoraAjustada
        End Get
        Set(ByVal Value As String)
            mHoraAjustada = Value
        End Set
    End Property

#End Region

End Class
