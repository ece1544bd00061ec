Option Strict Off
Option Explicit On

''' <summary>
''' Detail record (type 2) of an AFDT file: one treated punch of a worker, with its direction (TipoMarcacao
''' E or S), its order in the day (NroSeqEmpregado), the operation done on it (TipoOperacao) and the
''' reason for it (Motivo).
''' </summary>
Friend Class o77AFDTTR2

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

    Private mNroFabREP As String = ""

    Property NroFabREP() As String
        Get
            NroFabREP = mNroFabREP
        End Get
        Set(ByVal Value As String)
            mNroFabREP = Value
        End Set
    End Property

    Private mTipoMarcacao As String = ""

    Property TipoMarcacao() As String
        Get
            TipoMarcacao = mTipoMarcacao
        End Get
        Set(ByVal Value As String)
            mTipoMarcacao = Value
        End Set
    End Property

    Private mNroSeqEmpregado As Short

    Property NroSeqEmpregado() As Short
        Get
            NroSeqEmpregado = mNroSeqEmpregado
        End Get
        Set(ByVal Value As Short)
            mNroSeqEmpregado = Value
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

    Private mMotivo As String = ""

    Property Motivo() As String
        Get
            Motivo = mMotivo
        End Get
        Set(ByVal Value As String)
            mMotivo = Value
        End Set
    End Property

    Private mCodHorCJEF As Integer

    Property CodHorCJEF() As Integer
        Get
            CodHorCJEF = mCodHorCJEF
        End Get
        Set(ByVal Value As Integer)
            mCodHorCJEF = Value
        End Set
    End Property

#End Region

End Class
