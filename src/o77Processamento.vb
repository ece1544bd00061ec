' Holds the settings for one processing run and a set of helpers that work on times stored as
' minutes of the day (0 to 1440), where values that cross midnight wrap around. The settings are
' set through properties before the run: company, date range, registration and badge ranges,
' location, branch, behaviour flags, and the ADO connection with its database type. The helpers
' read day entries from DPP by index and settings from oParam, so both must be filled before they
' are called. Each helper returns a number or flag and changes no shared state.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Partial Friend Class o77Processamento

    Private Const ctObj As String = "o77Processamento:"
    Private Const ctErr As String = "HUMANUS"

    Const CT_T1E As Short = 0
    Const CT_T1S As Short = 1
    Const CT_T2E As Short = 2
    Const CT_T2S As Short = 3
    Const CT_TEE As Short = 4
    Const CT_TES As Short = 5
    Const DESCON As Short = 12

    Private oResPto As CRResMgr80.CRGerenciadorResumos
    ' Hora do processamento, que dá ao resumo (PontoLog) um nome próprio.
    Private sTimer As String = VB.Format(Now, "yyyyMMddHHmmss")
    Private oPessoa As o77PessoaPto
    Private oCadMov As o77CadMovimentoApurado

    Private oPeriodo As o77Periodo
    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short
    Private HHs As Collection

    Private CPTO() As TD_PtoCartao
    Private REG As TD_PtoRegistro
    Private PTO As TD_PtoPeriodo
    Private oAFDTR1 As o77AFDTR1
    Private oAFDTTR2 As o77AFDTTR2
    Private NSR, NroCiclo As Short
    Private Calendario() As TD_Calendario
    Private mNroFilial As Short
    Private mMatrInicial As Integer
    Private mMatrFinal As Integer
    Private mDesfazAbonos As Short
    Private mProcDesconsideradas As Short
    Private mDesfazDigitadas As Short
    Private mProcDigitadas As Short
    Private mProcDigitadasAbono As Short
    Private mInterrompe As Short
    Private mDesabilitaIdentPosicao As Short


    Public Event Progresso As ProgressoEventHandler

    Private DPPPtr As Integer

    Private JornadaDia() As TD_JornadaDia
    Private oDiaEditado As TD_DiaEditado

    Private DiaEditado As System.Collections.Generic.List(Of TD_DiaEditado)

    ''' <summary>
    ''' Returns the rest period in minutes between the day's last exit and the first entry E1 of the
    ''' same DPP entry, unless the schedule supplies a fixed value.
    ''' </summary>
    Private Function fCalculaInterjornada(ByVal pHorario As o77Horario, ByVal pPtr As Short) As Short

        Dim mMarca As Short

        ' A schedule with TurnoUnico = 0 has two shifts, so its last exit is S2; a single-shift
        ' schedule ends at S1.
        If pHorario.TurnoUnico = 0 Then
            mMarca = DPP(pPtr).S2
        Else
            mMarca = DPP(pPtr).S1
        End If

        ' Interjornada = 0 means no fixed value is configured, so the gap is computed from the
        ' marks.
        If pHorario.Interjornada = 0 Then
            ' An exit later in the day than E1 means the rest runs past midnight, e.g. exit 1320
            ' and E1 480 give 1440 - 1320 + 480 = 600 minutes.
            If mMarca > DPP(pPtr).E1 Then
                fCalculaInterjornada = 1440 - mMarca + DPP(pPtr).E1
            Else
                fCalculaInterjornada = DPP(pPtr).E1 - mMarca
            End If
        Else
            fCalculaInterjornada = pHorario.Interjornada
        End If

    End Function

    ''' <summary>
    ''' Returns the first DPP index from 1 to 31 whose WDay equals pDiaSemana, or 0 when no day
    ''' matches.
    ''' </summary>
    Private Function fIndPrimeiroDiaCiclo(ByVal pDiaSemana As Short) As Short

        Dim W01 As Short

        fIndPrimeiroDiaCiclo = 0
        For W01 = 1 To 31
            If DPP(W01).WDay = pDiaSemana Then
                fIndPrimeiroDiaCiclo = W01
                Exit For
            End If
        Next W01

    End Function

    ''' <summary>
    ''' True when pMarca falls within oParam.IntervaloEntreMarcas minutes after pMarcaAnt, so the
    ''' two punches count as one.
    ''' </summary>
    Private Function fMarcacaoDuplicada(ByVal pMarca As Integer, ByVal pMarcaAnt As Integer) As Boolean

        Dim dif As Integer

        ' A previous mark of 0 is treated as no previous mark, so the first punch is never a
        ' duplicate.
        If pMarcaAnt = 0 Then
            fMarcacaoDuplicada = False
            Exit Function
        End If

        dif = pMarca - pMarcaAnt

        ' A negative difference means the previous mark was before midnight, e.g. previous 1435
        ' and current 5 give 1440 - 1435 + 5 = 10.
        If dif < 0 Then
            dif = (24 * 60) - pMarcaAnt + pMarca
        End If

        ' The limit is inclusive, so a gap exactly equal to the interval still counts as a
        ' duplicate.
        If dif <= oParam.IntervaloEntreMarcas Then
            fMarcacaoDuplicada = True
        Else
            fMarcacaoDuplicada = False
        End If

    End Function

    ''' <summary>
    ''' Must be set before fMarcacaoDuplicada runs, because that check reads IntervaloEntreMarcas
    ''' from oParam.
    ''' </summary>
    Public WriteOnly Property Parametros() As o77RegParametro
        Set(ByVal Value As o77RegParametro)
            oParam = New o77RegParametro
            oParam = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property DataInicio() As String
        Get
            DataInicio = mDataInicio
        End Get
        Set(ByVal Value As String)
            mDataInicio = Value
        End Set
    End Property

    Public Property DataTermino() As String
        Get
            DataTermino = mDataTermino
        End Get
        Set(ByVal Value As String)
            mDataTermino = Value
        End Set
    End Property

    Public WriteOnly Property MatriculaInicial() As Integer
        Set(ByVal Value As Integer)
            mMatrInicial = Value
        End Set
    End Property

    Public WriteOnly Property MatriculaFinal() As Integer
        Set(ByVal Value As Integer)
            mMatrFinal = Value
        End Set
    End Property

    Public WriteOnly Property CrachaInicial() As String
        Set(ByVal Value As String)
            mCrachaInicial = Value
        End Set
    End Property

    Public WriteOnly Property CrachaFinal() As String
        Set(ByVal Value As String)
            mCrachaFinal = Value
        End Set
    End Property

    Public WriteOnly Property CodLotacao() As String
        Set(ByVal Value As String)
            mCodLotacao = Value
        End Set
    End Property

    Public WriteOnly Property NroFilial() As Short
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property

    Public WriteOnly Property CodAgrupMatricula() As String
        Set(ByVal Value As String)
            mCodAgrupMatr = Value
        End Set
    End Property

    Public WriteOnly Property DesfazAbonos() As Short
        Set(ByVal Value As Short)
            mDesfazAbonos = Value
        End Set
    End Property

    Public WriteOnly Property DesfazDigitadas() As Short
        Set(ByVal Value As Short)
            mDesfazDigitadas = Value
        End Set
    End Property

    Public WriteOnly Property ProcDesconsideradas() As Short
        Set(ByVal Value As Short)
            mProcDesconsideradas = Value
        End Set
    End Property

    Public WriteOnly Property ProcDigitadas() As Short
        Set(ByVal Value As Short)
            mProcDigitadas = Value
        End Set
    End Property

    Public WriteOnly Property ProcDigitadasAbono() As Short
        Set(ByVal Value As Short)
            mProcDigitadasAbono = Value
        End Set
    End Property

    Public WriteOnly Property DesabilitaIdentPosicao() As Short
        Set(ByVal Value As Short)
            mDesabilitaIdentPosicao = Value
        End Set
    End Property

    Public WriteOnly Property Interrompe() As Short
        Set(ByVal Value As Short)
            mInterrompe = Value
        End Set
    End Property

    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = New Connection
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public Property ListaCodPessoa() As String
        Get
            ListaCodPessoa = mListaCodPessoa
        End Get
        Set(ByVal Value As String)
            mListaCodPessoa = Value
        End Set
    End Property


    ''' <summary>
    ''' True when pMarca lies within the radius of pMarcaRef; with Tent = 1 it also tries a match
    ''' across midnight. If no test passes, the result stays at the Boolean default of False.
    ''' </summary>
    Private Function fProximo(ByVal pMarca As Short, ByVal pMarcaRef As Short, ByVal pRaio As Short, ByVal Tent As Short) As Boolean

        Dim W01 As Short
        Dim XL As Object
        Dim mRaio As Short

        ' A radius of zero or less falls back to 30 minutes.
        If pRaio <= 0 Then
            mRaio = 30
        Else
            mRaio = pRaio
        End If

        If Abs6(pMarcaRef - pMarca) <= mRaio Then
            fProximo = True
            Exit Function
        End If

        XL = Nothing

        ' The midnight checks run only on this attempt, so any other Tent value returns False once
        ' the plain distance test fails.
        If Tent = 1 Then
            ' The window passes midnight at the top, e.g. reference 1430 and radius 30 give XL =
            ' 20, so a mark at 10 is accepted.
            If pMarcaRef + mRaio > (24 * 60) Then
                XL = mRaio + pMarcaRef - (24 * 60)
                If pMarca >= (pMarcaRef - mRaio) Or pMarca >= pMarcaRef Or pMarca <= XL Then
                    fProximo = True
                End If
            End If
            ' The window passes midnight at the bottom, e.g. reference 10 and radius 30 give XL =
            ' 1420, so a mark at 1430 is accepted.
            If mRaio > pMarcaRef Then
                XL = (24 * 60) - (mRaio - pMarcaRef)
                If pMarca >= XL Or pMarca <= pMarcaRef Or pMarca <= pMarcaRef + mRaio Then
                    fProximo = True
                End If
            End If
        End If

    End Function

End Class
