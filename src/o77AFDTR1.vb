Option Strict Off
Option Explicit On

''' <summary>
''' Header record (type 1, sequence 000000000) of an AFD file: the employer, the clock's serial number
''' (NroFabREP), the period the file covers and when it was made. Dates are dd/mm/yyyy text, hours hhmm.
''' </summary>
Friend Class o77AFDTR1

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

    Private mTipoEmpregador As Short

    Property TipoEmpregador() As Short
        Get
            TipoEmpregador = mTipoEmpregador
        End Get
        Set(ByVal Value As Short)
            mTipoEmpregador = Value
        End Set
    End Property

    Private mCNPJCPF As String = ""

    Property CNPJCPF() As String
        Get
            CNPJCPF = mCNPJCPF
        End Get
        Set(ByVal Value As String)
            mCNPJCPF = Value
        End Set
    End Property

    Private mCEI As String = ""

    Property CEI() As String
        Get
            CEI = mCEI
        End Get
        Set(ByVal Value As String)
            mCEI = Value
        End Set
    End Property

    Private mRazaoSocial As String = ""

    Property RazaoSocial() As String
        Get
            RazaoSocial = mRazaoSocial
        End Get
        Set(ByVal Value As String)
            mRazaoSocial = Value
        End Set
    End Property

    Private mNroFabREP As String = ""

    Property NroFabREP() As String
        Get
            NroFabREP = mNroFabREP
        End Get
        Set(ByVal Value As String)
            mNroFabREP = Value
        End Set
    End Property

    Private mDataInicial As String = ""

    Property DataInicial() As String
        Get
            DataInicial = mDataInicial
        End Get
        Set(ByVal Value As String)
            mDataInicial = Value
        End Set
    End Property

    Private mDataFinal As String = ""

    Property DataFinal() As String
        Get
            DataFinal = mDataFinal
        End Get
        Set(ByVal Value As String)
            mDataFinal = Value
        End Set
    End Property

    Private mDataGeracao As String = ""

    Property DataGeracao() As String
        Get
            DataGeracao = mDataGeracao
        End Get
        Set(ByVal Value As String)
            mDataGeracao = Value
        End Set
    End Property

    Private mHoraGeracao As String = ""

    Property HoraGeracao() As String
        Get
            HoraGeracao = mHoraGeracao
        End Get
        Set(ByVal Value As String)
            mHoraGeracao = Value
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

#End Region

End Class
