' Holds one row of per-day or per-period time totals keyed by Competencia, a PIS number, a start
' date and time, and a schedule code. It carries daytime and night-time hours, four overtime
' slots, missed hours, a Compensacao enum value and an hours balance. Every member is a private
' field behind a read/write property that stores and returns the value as given. Apart from
' Competencia and Compensacao, all values are strings, so any numeric or time meaning depends on
' how callers format and read them.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Friend Class o77ACJEFTR3

#Region "Propriedades intrínsecas da classe"

    ''' <summary>
    ''' Integer with no initializer, so it reads 0 until assigned; every other key in this class is
    ''' text.
    ''' </summary>
    Private mCompetencia As Integer

    Property Competencia() As Integer
        Get
            Competencia = mCompetencia
        End Get
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so leading zeros and any punctuation are kept exactly as supplied.
    ''' </summary>
    Private mNroPIS As String = ""

    Property NroPIS() As String
        Get
            NroPIS = mNroPIS
        End Get
        Set(ByVal Value As String)
            mNroPIS = Value
        End Set
    End Property

    ''' <summary>
    ''' The date and the time are kept in separate strings and are not checked against each other or
    ''' parsed.
    ''' </summary>
    Private mDataInicio As String = ""

    Property DataInicio() As String
        Get
            DataInicio = mDataInicio
        End Get
        Set(ByVal Value As String)
            mDataInicio = Value
        End Set
    End Property

    Private mHoraInicio As String = ""

    Property HoraInicio() As String
        Get
            HoraInicio = mHoraInicio
        End Get
        Set(ByVal Value As String)
            mHoraInicio = Value
        End Set
    End Property

    Private mCodHorario As String = ""

    Property CodHorario() As String
        Get
            CodHorario = mCodHorario
        End Get
        Set(ByVal Value As String)
            mCodHorario = Value
        End Set
    End Property

    ''' <summary>
    ''' The hour totals are strings, so a caller doing arithmetic must convert them, and an unset
    ''' value reads as "".
    ''' </summary>
    Private mHorasDiurnas As String = ""

    Property HorasDiurnas() As String
        Get
            HorasDiurnas = mHorasDiurnas
        End Get
        Set(ByVal Value As String)
            mHorasDiurnas = Value
        End Set
    End Property

    Private mHorasNoturnas As String = ""

    Property HorasNoturnas() As String
        Get
            HorasNoturnas = mHorasNoturnas
        End Get
        Set(ByVal Value As String)
            mHorasNoturnas = Value
        End Set
    End Property

    ''' <summary>
    ''' HE1 through HE4 each come as a group of three independent strings: the amount, a Perc value
    ''' and a Modo value. Nothing ties the three together, so one slot can have an amount with an
    ''' empty Perc or Modo. Callers that fill or read slots in order should handle slots left at "".
    ''' </summary>
    Private mHE1 As String = ""

    Property HE1() As String
        Get
            HE1 = mHE1
        End Get
        Set(ByVal Value As String)
            mHE1 = Value
        End Set
    End Property

    Private mHE1Perc As String = ""

    Property HE1Perc() As String
        Get
            HE1Perc = mHE1Perc
        End Get
        Set(ByVal Value As String)
            mHE1Perc = Value
        End Set
    End Property

    Private mHE1Modo As String = ""

    Property HE1Modo() As String
        Get
            HE1Modo = mHE1Modo
        End Get
        Set(ByVal Value As String)
            mHE1Modo = Value
        End Set
    End Property

    Private mHE2 As String = ""

    Property HE2() As String
        Get
            HE2 = mHE2
        End Get
        Set(ByVal Value As String)
            mHE2 = Value
        End Set
    End Property

    Private mHE2Perc As String = ""

    Property HE2Perc() As String
        Get
            HE2Perc = mHE2Perc
        End Get
        Set(ByVal Value As String)
            mHE2Perc = Value
        End Set
    End Property

    Private mHE2Modo As String = ""

    Property HE2Modo() As String
        Get
            HE2Modo = mHE2Modo
        End Get
        Set(ByVal Value As String)
            mHE2Modo = Value
        End Set
    End Property

    ''' <summary>
    ''' Third overtime slot, with the same three-field layout as HE1 and HE2.
    ''' </summary>
    Private mHE3 As String = ""

    Property HE3() As String
        Get
            HE3 = mHE3
        End Get
        Set(ByVal Value As String)
            mHE3 = Value
        End Set
    End Property

    Private mHE3Perc As String = ""

    Property HE3Perc() As String
        Get
            HE3Perc = mHE3Perc
        End Get
        Set(ByVal Value As String)
            mHE3Perc = Value
        End Set
    End Property

    Private mHE3Modo As String = ""

    Property HE3Modo() As String
        Get
            HE3Modo = mHE3Modo
        End Get
        Set(ByVal Value As String)
            mHE3Modo = Value
        End Set
    End Property

    ''' <summary>
    ''' Last of the four overtime slots; there is no fifth slot, so a fifth overtime value has
    ''' nowhere to go.
    ''' </summary>
    Private mHE4 As String = ""

    Property HE4() As String
        Get
            HE4 = mHE4
        End Get
        Set(ByVal Value As String)
            mHE4 = Value
        End Set
    End Property

    Private mHE4Perc As String = ""

    Property HE4Perc() As String
        Get
            HE4Perc = mHE4Perc
        End Get
        Set(ByVal Value As String)
            mHE4Perc = Value
        End Set
    End Property

    Private mHE4Modo As String = ""

    Property HE4Modo() As String
        Get
            HE4Modo = mHE4Modo
        End Get
        Set(ByVal Value As String)
            mHE4Modo = Value
        End Set
    End Property

    Private mFaltas As String = ""

    ''' <summary>
    ''' The public name HorasFaltas differs from its field mFaltas, so search for both names when
    ''' tracing this value.
    ''' </summary>
    Property HorasFaltas() As String
        Get
            HorasFaltas = mFaltas
        End Get
        Set(ByVal Value As String)
            mFaltas = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum field with no initializer: it holds the enum's zero value until set. Unlike the string
    ''' fields, it cannot read as an empty string.
    ''' </summary>
    Private mCompensacao As crEnumPtoCompensacao

    Property Compensacao() As crEnumPtoCompensacao
        Get
            Compensacao = mCompensacao
        End Get
        Set(ByVal Value As crEnumPtoCompensacao)
            mCompensacao = Value
        End Set
    End Property

    ''' <summary>
    ''' The balance is kept as text, so a sign or any formatting is preserved exactly as assigned.
    ''' </summary>
    Private mSaldoHoras As String = ""

    Property SaldoHoras() As String
        Get
            SaldoHoras = mSaldoHoras
        End Get
        Set(ByVal Value As String)
            mSaldoHoras = Value
        End Set
    End Property

#End Region

End Class
