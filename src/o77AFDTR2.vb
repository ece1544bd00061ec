Option Strict Off
Option Explicit On

''' <summary>
''' Record type 2 of an AFD file: the employer's data as recorded in the clock, with when it was recorded
''' and the place of work.
''' </summary>
Friend Class o77AFDTR2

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

    Private mLocalPrestacao As String = ""

    Property LocalPrestacao() As String
        Get
            LocalPrestacao = mLocalPrestacao
        End Get
        Set(ByVal Value As String)
            mLocalPrestacao = Value
        End Set
    End Property

#End Region

End Class
