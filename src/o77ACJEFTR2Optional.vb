' Holds one set of schedule times for a given Competencia and schedule code, as a plain data
' record with no logic. Each value lives in a private field and is exposed through a read/write
' property that stores and returns it unchanged, with no validation, parsing or conversion. The
' times are kept as text, so their format is whatever the caller assigns.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Friend Class o77ACJEFTR2Optional

#Region "Propriedades intrínsecas da classe"

    ''' <summary>
    ''' Not initialized, so Competencia reads 0 until a caller sets it.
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
    ''' Each string field starts as an empty string, so an unset property reads "" rather than
    ''' Nothing, although a setter will still store Nothing if given it.
    ''' </summary>
    Private mCodHorario As String = ""

    Property CodHorario() As String
        Get
            CodHorario = mCodHorario
        End Get
        Set(ByVal Value As String)
            mCodHorario = Value
        End Set
    End Property

    Private mHoraEntrada As String = ""

    Property HoraEntrada() As String
        Get
            HoraEntrada = mHoraEntrada
        End Get
        Set(ByVal Value As String)
            mHoraEntrada = Value
        End Set
    End Property

    Private mHoraSaida As String = ""

    Property HoraSaida() As String
        Get
            HoraSaida = mHoraSaida
        End Get
        Set(ByVal Value As String)
            mHoraSaida = Value
        End Set
    End Property

    Private mHoraIniInterv As String = ""

    ''' <summary>
    ''' The property is named HoraIniIntervalo but its backing field is mHoraIniInterv, so search
    ''' for both names when tracing it.
    ''' </summary>
    Property HoraIniIntervalo() As String
        Get
            HoraIniIntervalo = mHoraIniInterv
        End Get
        Set(ByVal Value As String)
            mHoraIniInterv = Value
        End Set
    End Property

    Private mHoraFimInterv As String = ""

    Property HoraFimIntervalo() As String
        Get
            HoraFimIntervalo = mHoraFimInterv
        End Get
        Set(ByVal Value As String)
            mHoraFimInterv = Value
        End Set
    End Property

#End Region

End Class
