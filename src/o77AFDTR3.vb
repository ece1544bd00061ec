Option Strict Off
Option Explicit On

''' <summary>
''' Record type 3 of an AFD file: one punch (date dd/mm/yyyy, hour hhmm) of the worker with that PIS. The
''' web portal's punches (PontoWEB) also carry their approval state (Situacao) and operation (TipoOperacao).
''' </summary>
Friend Class o77AFDTR3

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

    Private mDataMarcacao As String = ""

    Property DataMarcacao() As String
        Get
            DataMarcacao = mDataMarcacao
        End Get
        Set(ByVal Value As String)
            mDataMarcacao = Value
        End Set
    End Property

    Private mHoraMarcacao As String = ""

    Property HoraMarcacao() As String
        Get
            HoraMarcacao = mHoraMarcacao
        End Get
        Set(ByVal Value As String)
            mHoraMarcacao = Value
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

    Private mCodPessoa As Integer

    Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    Private mNroFabricaREP As String = ""

    Property NroFabricaREP() As String
        Get
            NroFabricaREP = mNroFabricaREP
        End Get
        Set(ByVal Value As String)
            mNroFabricaREP = Value
        End Set
    End Property

    Private mDesconsidera As Short

    Property Desconsidera() As Short
        Get
            Desconsidera = mDesconsidera
        End Get
        Set(ByVal Value As Short)
            mDesconsidera = Value
        End Set
    End Property

    Private mPontoWEB As Short

    Property PontoWEB() As Short
        Get
            PontoWEB = mPontoWEB
        End Get
        Set(ByVal Value As Short)
            mPontoWEB = Value
        End Set
    End Property

    Private mSituacao As Short

    Property Situacao() As Short
        Get
            Situacao = mSituacao
        End Get
        Set(ByVal Value As Short)
            mSituacao = Value
        End Set
    End Property

    Private mTipoOperacao As Short

    Property TipoOperacao() As Short
        Get
            TipoOperacao = mTipoOperacao
        End Get
        Set(ByVal Value As Short)
            mTipoOperacao = Value
        End Set
    End Property

#End Region

End Class
