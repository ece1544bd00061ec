Option Strict Off
Option Explicit On

''' <summary>
''' Trailer (sequence 999999999) of an AFD file: how many records of types 2 to 5 the file declares.
''' </summary>
Friend Class o77AFDTR9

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

    Private mQuantosTR2 As Integer

    Property QuantosTR2() As Integer
        Get
            QuantosTR2 = mQuantosTR2
        End Get
        Set(ByVal Value As Integer)
            mQuantosTR2 = Value
        End Set
    End Property

    Private mQuantosTR3 As Integer

    Property QuantosTR3() As Integer
        Get
            QuantosTR3 = mQuantosTR3
        End Get
        Set(ByVal Value As Integer)
            mQuantosTR3 = Value
        End Set
    End Property

    Private mQuantosTR4 As Integer

    Property QuantosTR4() As Integer
        Get
            QuantosTR4 = mQuantosTR4
        End Get
        Set(ByVal Value As Integer)
            mQuantosTR4 = Value
        End Set
    End Property

    Private mQuantosTR5 As Integer

    Property QuantosTR5() As Integer
        Get
            QuantosTR5 = mQuantosTR5
        End Get
        Set(ByVal Value As Integer)
            mQuantosTR5 = Value
        End Set
    End Property

#End Region

End Class
