' Holds one day's time-clock inputs for a person and turns them into night-minute totals and a
' table of predefined occurrence rubrics. Callers fill the write-only properties (connection,
' database class, parameters, person, schedule, date, day type, the T1–T6 entry and exit minutes,
' and the accumulators) before calling the private routines. fExtraiNoturnasNova clips each
' entry/exit pair against the night window taken from L_LIB.oRegParam and sums the overlaps.
' sCarregaRubricas uses the stored connection, person and filter value to load occurrences into
' vCPTO. Times are minutes since midnight, so a pair whose exit is smaller than its entry wraps
' past 1440.
Imports ADODB

Partial Class o77Processador : Implements IDisposable

    Private Const ctObj As String = "o77Processador:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' The getter returns the stored connection. sCarregaRubricas passes it to the occurrence
    ''' loader, so it must be set before rubrics are loaded.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            Return Me.mCnx
        End Get

        Set(ByVal value As ADODB.Connection)
            Me.mCnx = New Connection
            Me.mCnx = value
        End Set
    End Property

    Private mTipoBanco As Short
    ''' <summary>
    ''' The value is stored in mTipoBanco and forwarded as BDClasse to the occurrence loader in
    ''' sCarregaRubricas.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short

        Set(ByVal value As Short)
            Me.mTipoBanco = value
        End Set
    End Property

    'TypedDataset para criar rubricas
    Private vCPTO() As TD_PtoCartao

    Private mNoturnas As Short
    Public WriteOnly Property Parametros() As o77RegParametro
        Set(ByVal value As o77RegParametro)
            Me.mParam = value
        End Set
    End Property

    Public WriteOnly Property Pessoa() As o77PessoaPto

        Set(ByVal value As o77PessoaPto)
            Me.mPessoa = value
        End Set
    End Property

    Public WriteOnly Property Horario() As o77Horario

        Set(ByVal value As o77Horario)
            Me.mHorario = value
        End Set
    End Property

    Private mCompetencia As Integer
    Public WriteOnly Property Competencia() As Integer

        Set(ByVal value As Integer)
            Me.mCompetencia = value
        End Set
    End Property

    Private mFaltas As Short
    Public WriteOnly Property Faltas() As Short

        Set(ByVal value As Short)
            Me.mFaltas = value
        End Set
    End Property

    Public WriteOnly Property Data() As String
        Set(ByVal Value As String)
            Me.mData = Value
        End Set
    End Property

    Private mTipoDia As crEnumTipoDiaPonto
    Public WriteOnly Property TipoDia() As crEnumTipoDiaPonto

        Set(ByVal value As crEnumTipoDiaPonto)
            Me.mTipoDia = value
        End Set
    End Property

    ''' <summary>
    ''' Entry and exit fields hold minutes since midnight. For T2 onward, a zero entry or a zero
    ''' exit drops the pair from the night count; T1 is dropped only when both are zero.
    ''' </summary>
    Private mT1Entrada As Short
    Public WriteOnly Property T1E() As Short

        Set(ByVal value As Short)
            Me.mT1Entrada = value
        End Set
    End Property

    Private mT1Saida As Short
    Public WriteOnly Property T1S() As Short

        Set(ByVal value As Short)
            Me.mT1Saida = value
        End Set
    End Property

    Private mT2Entrada As Short
    Public WriteOnly Property T2E() As Short
        Set(ByVal value As Short)
            Me.mT2Entrada = value
        End Set
    End Property

    Private mT2Saida As Short
    Public WriteOnly Property T2S() As Short
        Set(ByVal value As Short)
            Me.mT2Saida = value
        End Set
    End Property

    Private mTEEntrada As Short
    ''' <summary>
    ''' T3E and T3S fill mTEEntrada and mTESaida. That pair is counted when the night mode is
    ''' crTurnoExtra or crTurnoAmbos.
    ''' </summary>
    Public WriteOnly Property T3E() As Short
        Set(ByVal value As Short)
            Me.mTEEntrada = value
        End Set
    End Property

    Private mTESaida As Short
    Public WriteOnly Property T3S() As Short
        Set(ByVal value As Short)
            Me.mTESaida = value
        End Set
    End Property

    ''' <summary>
    ''' The T4–T6 fields are set only through their properties further down and are counted only in
    ''' crTurnoAmbos mode.
    ''' </summary>
    Private mT4Entrada As Short
    Private mT4Saida As Short
    Private mT5Entrada As Short
    Private mT5Saida As Short
    Private mT6Entrada As Short
    Private mT6Saida As Short
    Private mMarcouAntes As Boolean
    Private mInterPreAssinalado As Short
    Private mAcmH1 As Short
    Private mAcmH2 As Short
    Private mAcmH3 As Short
    Private mAcmH4 As Short

    Public WriteOnly Property MarcouAntes() As Boolean

        Set(ByVal value As Boolean)
            Me.mMarcouAntes = value
        End Set
    End Property

    Public WriteOnly Property InterPreAssinalado() As Short

        Set(ByVal value As Short)
            Me.mInterPreAssinalado = value
        End Set
    End Property

    Public WriteOnly Property AcmH1() As Short

        Set(ByVal value As Short)
            Me.mAcmH1 = value
        End Set
    End Property

    Public WriteOnly Property AcmH2() As Short

        Set(ByVal value As Short)
            Me.mAcmH2 = value
        End Set
    End Property

    Public WriteOnly Property AcmH3() As Short

        Set(ByVal value As Short)
            Me.mAcmH3 = value
        End Set
    End Property

    Public WriteOnly Property AcmH4() As Short

        Set(ByVal value As Short)
            Me.mAcmH4 = value
        End Set
    End Property

    Public WriteOnly Property T4E() As Short

        Set(ByVal value As Short)
            Me.mT4Entrada = value
        End Set
    End Property

    Public WriteOnly Property T4S() As Short

        Set(ByVal value As Short)
            Me.mT4Saida = value
        End Set
    End Property

    Public WriteOnly Property T5E() As Short

        Set(ByVal value As Short)
            Me.mT5Entrada = value
        End Set
    End Property

    Public WriteOnly Property T5S() As Short

        Set(ByVal value As Short)
            Me.mT5Saida = value
        End Set
    End Property

    Public WriteOnly Property T6E() As Short

        Set(ByVal value As Short)
            Me.mT6Entrada = value
        End Set
    End Property

    Public WriteOnly Property T6S() As Short

        Set(ByVal value As Short)
            Me.mT6Saida = value
        End Set
    End Property

    Public FaseCiclo As Short

    ''' <summary>
    ''' Returns the night minutes worked in the pairs selected by pModo: crTurnoNormal counts T1 and
    ''' T2, crTurnoExtra counts T3, and crTurnoAmbos counts all six pairs. Each pair is classified
    ''' by where its entry and exit fall relative to the night window, and the overlaps are summed.
    ''' The CST0078 custom ID can return earlier with a single continuous T1–T2 span.
    ''' </summary>
    Private Function fExtraiNoturnasNova(ByVal pModo As crEnumModoCalcNoturna) As Short

        Dim vNot1 As Short
        Dim vNot2 As Short
        Dim vNotE As Short
        'CUIDADO, ESSAS NOTURNAS T4/T5/T6 NÃO SÃO AS PADRÕES, AS MESMAS SERVEM SOMENTE PARA AS EXTRAS
        Dim vNot4 As Short
        Dim vNot5 As Short
        Dim vNot6 As Short
        Dim vAux As Short
        Dim vNot7 As Short

        ' vAux is the night start and vNot7 the night end, both in minutes since midnight. The
        ' window wraps midnight, so a minute is nocturnal when it is >= vAux or < vNot7. The
        ' examples below use start 1320 and end 300.
        vAux = L_LIB.oRegParam.HoraNotInicio

        ' CST0078 gets its own path first. In normal or both modes, when T1 and T2 together
        ' straddle the night, it returns one continuous span and exits before the per-pair sums,
        ' so T3–T6 are not added.
        If CR77LibLogin.HSIS.CustomID = "CST0078" Then

            If pModo = crEnumModoCalcNoturna.crTurnoNormal Or pModo = crEnumModoCalcNoturna.crTurnoAmbos Then

                vNot7 = L_LIB.oRegParam.HoraNotFim

                ' T1 ends inside the evening part of the window and T2 starts before the window
                ' closes. The count runs from the T1 entry (clipped to the night start) straight
                ' through to the T2 exit, capped at the night end, or to the T1 exit when T2 is
                ' empty. With entry 1320, T2 exit 360 and night end 300: 1440 - 1320 + 300 = 420.
                If Me.mT1Saida >= vAux And Me.mT2Entrada <= vNot7 Then
                    ' With no T2 exit, the span stops at the T1 exit. For example, entry 1300 and
                    ' exit 1400 give 1400 - 1320 = 80, because the entry is clipped to the night
                    ' start.
                    If Me.mT2Saida = 0 Then
                        fExtraiNoturnasNova = Me.mT1Saida - If(Me.mT1Entrada >= vAux, Me.mT1Entrada, vAux)
                    Else
                        fExtraiNoturnasNova = (1440 - If(Me.mT1Entrada >= vAux, Me.mT1Entrada, vAux) + If(Me.mT2Saida < vNot7, Me.mT2Saida, vNot7))
                    End If
                    Exit Function

                ElseIf Me.mT1Saida > 0 And Me.mT1Saida < vNot7 And Me.mT2Entrada <= vNot7 Then

                    ' This second custom case applies when T1 already ended after midnight. An
                    ' entry after the night end is taken as the previous evening: entry 1380, T1
                    ' exit 120 and T2 exit 280 give 1440 - 1380 + 280 = 340. An entry before the
                    ' night start is clipped to the start.
                    If Me.mT1Entrada > vNot7 Then
                        If Me.mT1Entrada >= vAux Then
                            fExtraiNoturnasNova = (1440 - Me.mT1Entrada + If(Me.mT2Saida = 0, Me.mT1Saida, Me.mT2Saida))
                        Else
                            fExtraiNoturnasNova = (1440 - (vAux) + If(Me.mT2Saida = 0, Me.mT1Saida, Me.mT2Saida))
                        End If
                    Else
                        ' An entry at or before the night end means the whole span lies in the
                        ' early-morning part, so the result is a plain difference up to the T2
                        ' exit, or the T1 exit when T2 is empty.
                        fExtraiNoturnasNova = If(Me.mT2Saida = 0, Me.mT1Saida, Me.mT2Saida) - Me.mT1Entrada
                    End If
                    Exit Function

                End If
            End If

            ' When neither custom case matches, execution falls through to the general per-pair
            ' calculation with the same night end.
            vNot7 = L_LIB.oRegParam.HoraNotFim

        Else
            vNot7 = L_LIB.oRegParam.HoraNotFim
        End If

        vNotE = 0
        vNot1 = 0
        vNot2 = 0

        ' Branch order matters, because the first true branch wins. A pair touching no night
        ' minutes matches none and stays 0: entry 480 and exit 1020 fit no branch, so the result
        ' is 0.
        If pModo = crEnumModoCalcNoturna.crTurnoNormal Or pModo = crEnumModoCalcNoturna.crTurnoAmbos Then

            ' Unlike the later pairs, T1 is skipped only when both ends are zero, so a T1 starting
            ' at minute 0 is still counted.
            If Me.mT1Entrada = 0 And Me.mT1Saida = 0 Then
                vNotE = 0

            ElseIf (Me.mT1Entrada >= 0 And Me.mT1Entrada < vNot7) And Me.mT1Saida <= vNot7 Then

                ' Entry and exit both fall before the night end, so the whole pair is nocturnal:
                ' 60 to 240 gives 180.
                vNotE = Me.mT1Saida - Me.mT1Entrada

            ElseIf (Me.mT1Entrada >= 0 And Me.mT1Entrada < vNot7 And Me.mT1Saida > vNot7) Then

                ' The pair starts before the night end but leaves after it, so it is counted up to
                ' the end: 120 to 480 gives 300 - 120 = 180.
                vNotE = (vNot7 - Me.mT1Entrada)

            ElseIf (Me.mT1Entrada >= vAux) And Me.mT1Saida <= vNot7 Then

                ' The pair crosses midnight and leaves inside the morning part: 1380 to 200 gives
                ' 1440 - 1380 + 200 = 260.
                vNotE = (1440 - Me.mT1Entrada + Me.mT1Saida)

            ElseIf (Me.mT1Entrada >= (vAux) And Me.mT1Saida <= (1440) And Me.mT1Entrada < Me.mT1Saida) Then

                ' Both ends fall in the evening part of the same day: 1330 to 1400 gives 70.
                vNotE = (Me.mT1Saida - Me.mT1Entrada)

            ElseIf Me.mT1Entrada >= (vAux) And Me.mT1Saida > vNot7 And Me.mT1Entrada > Me.mT1Saida Then
                ' The pair crosses midnight and leaves after the night end, so it is counted to
                ' the end: 1380 to 480 gives 60 + 300 = 360.
                vNotE = 1440 - Me.mT1Entrada + vNot7

            ElseIf (Me.mT1Entrada < vAux And (Me.mT1Saida >= vAux And Me.mT1Saida <= (1440) And Me.mT1Entrada < Me.mT1Saida)) Then
                ' The pair starts before the window and ends in its evening part: 1200 to 1400
                ' gives 1400 - 1320 = 80.
                vNotE = (Me.mT1Saida - vAux)

            ElseIf Me.mT1Entrada < (vAux) And Me.mT1Saida <= vNot7 And Me.mT1Saida > 0 Then
                ' The pair starts before the window and ends after midnight inside the morning
                ' part: 1200 to 240 gives 120 + 240 = 360. The check on a positive exit keeps an
                ' exit of 0 out of this branch.
                vNotE = ((1440 - vAux) + Me.mT1Saida)

            ElseIf Me.mT1Entrada < (vAux) And Me.mT1Saida > vNot7 And Me.mT1Entrada > Me.mT1Saida Then
                ' The pair covers the whole window, entering before it and leaving after its end
                ' the next day. It counts the full window, 1440 - 1320 + 300 = 420, except that
                ' CST0078 uses a fixed 480.
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNotE = 480
                Else
                    vNotE = ((1440 - vAux) + vNot7)
                End If
            End If
            '--------------------------------------------
            If Me.mT2Entrada = 0 Or Me.mT2Saida = 0 Then
                vNot1 = 0

            ElseIf (Me.mT2Entrada >= 1 And Me.mT2Entrada < vNot7) And Me.mT2Saida <= vNot7 Then

                vNot1 = (Me.mT2Saida - Me.mT2Entrada)

            ElseIf (Me.mT2Entrada >= 1 And Me.mT2Entrada < vNot7 And Me.mT2Saida > vNot7) Then

                vNot1 = (vNot7 - Me.mT2Entrada)

            ElseIf (Me.mT2Entrada >= (vAux) And Me.mT2Saida <= vNot7) Then

                vNot1 = (1440 - Me.mT2Entrada + Me.mT2Saida)

            ElseIf (Me.mT2Entrada >= (vAux) And Me.mT2Saida <= (1440) And Me.mT2Entrada < Me.mT2Saida) Then

                vNot1 = (Me.mT2Saida - Me.mT2Entrada)

            ElseIf Me.mT2Entrada >= (vAux) And Me.mT2Saida > vNot7 And Me.mT2Entrada > Me.mT2Saida Then
                vNot1 = (1440 - Me.mT2Entrada) + vNot7


            ElseIf (Me.mT2Entrada < vAux And (Me.mT2Saida >= vAux And Me.mT2Saida <= (1440) And Me.mT2Entrada < Me.mT2Saida)) Then
                vNot1 = (Me.mT2Saida - vAux)

            ElseIf Me.mT2Entrada < (vAux) And Me.mT2Saida <= vNot7 Then
                vNot1 = ((1440 - vAux) + Me.mT2Saida)

            ElseIf Me.mT2Entrada < (vAux) And Me.mT2Saida > vNot7 And Me.mT2Entrada > Me.mT2Saida Then
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNot1 = 480
                Else
                    vNot1 = ((1440 - vAux) + vNot7)
                End If

            End If
            '---------------------------------------------
        End If

        'Pré Assinalada

        If pModo = crEnumModoCalcNoturna.crTurnoExtra Or pModo = crEnumModoCalcNoturna.crTurnoAmbos Then
            ' The extra pair (mTEEntrada/mTESaida, set through T3E/T3S) uses the same table and is
            ' evaluated only in crTurnoExtra or crTurnoAmbos mode.
            If Me.mTEEntrada = 0 Or Me.mTESaida = 0 Then
                vNot2 = 0

            ElseIf (Me.mTEEntrada >= 1 And Me.mTEEntrada < vNot7) And Me.mTESaida <= vNot7 Then

                vNot2 = (Me.mTESaida - Me.mTEEntrada)

            ElseIf (Me.mTEEntrada >= 1 And Me.mTEEntrada < vNot7 And Me.mTESaida > vNot7) Then

                vNot2 = (vNot7 - Me.mTEEntrada)

            ElseIf (Me.mTEEntrada >= (vAux) And Me.mTESaida <= vNot7) Then

                vNot2 = (1440 - Me.mTEEntrada + Me.mTESaida)

            ElseIf (Me.mTEEntrada >= (vAux) And Me.mTESaida <= (1440) And Me.mTEEntrada < Me.mTESaida) Then

                vNot2 = (Me.mTESaida - Me.mTEEntrada)

            ElseIf Me.mTEEntrada >= (vAux) And Me.mTESaida > vNot7 And Me.mTEEntrada > Me.mTESaida Then
                vNot2 = (1440 - Me.mTEEntrada) + vNot7

            ElseIf Me.mTEEntrada < vAux And (Me.mTESaida >= vAux And Me.mTESaida <= (1440) And Me.mTEEntrada < Me.mTESaida) Then
                vNot2 = (Me.mTESaida - vAux)

            ElseIf Me.mTEEntrada < (vAux) And Me.mTESaida <= vNot7 Then
                vNot2 = ((1440 - vAux) + Me.mTESaida)

            ElseIf Me.mTEEntrada < (vAux) And Me.mTESaida > vNot7 And Me.mTEEntrada > Me.mTESaida Then
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNot2 = 480
                Else
                    vNot2 = ((1440 - vAux) + vNot7)
                End If
            End If
        End If

        'Pré Assinalada
        If pModo = crEnumModoCalcNoturna.crTurnoAmbos Then
            'Pré Assinalada
            If Me.mT4Entrada = 0 Or Me.mT4Saida = 0 Then
                vNot4 = 0

            ElseIf (Me.mT4Entrada >= 1 And Me.mT4Entrada < vNot7) And Me.mT4Saida <= vNot7 Then

                vNot4 = (Me.mT4Saida - Me.mT4Entrada)

            ElseIf (Me.mT4Entrada >= 1 And Me.mT4Entrada < vNot7 And Me.mT4Saida > vNot7) Then

                vNot4 = (vNot7 - Me.mT4Entrada)

            ElseIf (Me.mT4Entrada >= (vAux) And Me.mT4Saida <= vNot7) Then

                vNot4 = (1440 - Me.mT4Entrada + Me.mT4Saida)

            ElseIf (Me.mT4Entrada >= (vAux) And Me.mT4Saida <= (1440) And Me.mT4Entrada < Me.mT4Saida) Then

                vNot4 = (Me.mT4Saida - Me.mT4Entrada)

            ElseIf Me.mT4Entrada >= (vAux) And Me.mT4Saida > vNot7 And Me.mT4Entrada > Me.mT4Saida Then
                vNot4 = (1440 - Me.mT4Entrada) + vNot7

            ElseIf (Me.mT4Entrada < vAux And (Me.mT4Saida >= vAux And Me.mT4Saida <= (1440) And Me.mT4Entrada < Me.mT4Saida)) Then
                vNot4 = (Me.mT4Saida - vAux)

            ElseIf Me.mT4Entrada < (vAux) And Me.mT4Saida <= vNot7 Then
                vNot4 = ((1440 - vAux) + Me.mT4Saida)

            ElseIf Me.mT4Entrada < (vAux) And Me.mT4Saida > vNot7 And Me.mT4Entrada > Me.mT4Saida Then
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNot4 = 480
                Else
                    vNot4 = ((1440 - vAux) + vNot7)
                End If
            End If
            ' T5 and T6 repeat the same table. T4–T6 are evaluated only in crTurnoAmbos; in other
            ' modes their locals keep their default of 0.
            If Me.mT5Entrada = 0 Or Me.mT5Saida = 0 Then
                vNot5 = 0

            ElseIf (Me.mT5Entrada >= 1 And Me.mT5Entrada < vNot7) And Me.mT5Saida <= vNot7 Then

                vNot5 = (Me.mT5Saida - Me.mT5Entrada)

            ElseIf (Me.mT5Entrada >= 1 And Me.mT5Entrada < vNot7 And Me.mT5Saida > vNot7) Then

                vNot5 = (vNot7 - Me.mT5Entrada)

            ElseIf (Me.mT5Entrada >= (vAux) And Me.mT5Saida <= vNot7) Then

                vNot5 = (1440 - Me.mT5Entrada + Me.mT5Saida)

            ElseIf (Me.mT5Entrada >= (vAux) And Me.mT5Saida <= (1440) And Me.mT5Entrada < Me.mT5Saida) Then

                vNot5 = (Me.mT5Saida - Me.mT5Entrada)

            ElseIf Me.mT5Entrada >= (vAux) And Me.mT5Saida > vNot7 And Me.mT5Entrada > Me.mT5Saida Then
                vNot5 = (1440 - Me.mT5Entrada) + vNot7

            ElseIf (Me.mT5Entrada < vAux And (Me.mT5Saida >= vAux And Me.mT5Saida <= (1440) And Me.mT5Entrada < Me.mT5Saida)) Then
                vNot5 = (Me.mT5Saida - vAux)

            ElseIf Me.mT5Entrada < (vAux) And Me.mT5Saida <= vNot7 Then
                vNot5 = ((1440 - vAux) + Me.mT5Saida)

            ElseIf Me.mT5Entrada < (vAux) And Me.mT5Saida > vNot7 And Me.mT5Entrada > Me.mT5Saida Then
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNot5 = 480
                Else
                    vNot5 = ((1440 - vAux) + vNot7)
                End If
            End If
            If Me.mT6Entrada = 0 Or Me.mT6Saida = 0 Then
                vNot6 = 0

            ElseIf (Me.mT6Entrada >= 1 And Me.mT6Entrada < vNot7) And Me.mT6Saida <= vNot7 Then

                vNot6 = (Me.mT6Saida - Me.mT6Entrada)

            ElseIf (Me.mT6Entrada >= 1 And Me.mT6Entrada < vNot7 And Me.mT6Saida > vNot7) Then

                vNot6 = (vNot7 - Me.mT6Entrada)

            ElseIf (Me.mT6Entrada >= (vAux) And Me.mT6Saida <= vNot7) Then

                vNot6 = (1440 - Me.mT6Entrada + Me.mT6Saida)

            ElseIf (Me.mT6Entrada >= (vAux) And Me.mT6Saida <= (1440) And Me.mT6Entrada < Me.mT6Saida) Then

                vNot6 = (Me.mT6Saida - Me.mT6Entrada)

            ElseIf Me.mT6Entrada >= (vAux) And Me.mT6Saida > vNot7 And Me.mT6Entrada > Me.mT6Saida Then
                vNot6 = (1440 - Me.mT6Entrada) + vNot7

            ElseIf (Me.mT6Entrada < vAux And (Me.mT6Saida >= vAux And Me.mT6Saida <= (1440) And Me.mT6Entrada < Me.mT6Saida)) Then
                vNot6 = (Me.mT6Saida - vAux)

            ElseIf Me.mT6Entrada < (vAux) And Me.mT6Saida <= vNot7 Then
                vNot6 = ((1440 - vAux) + Me.mT6Saida)

            ElseIf Me.mT6Entrada < (vAux) And Me.mT6Saida > vNot7 And Me.mT6Entrada > Me.mT6Saida Then
                If CR77LibLogin.HSIS.CustomID = "CST0078" Then
                    vNot6 = 480
                Else
                    vNot6 = ((1440 - vAux) + vNot7)
                End If
            End If
        End If

        ' The result is the sum of every pair's overlap as a Short. Groups skipped by pModo add 0,
        ' so crTurnoExtra returns only the T3 overlap.
        fExtraiNoturnasNova = vNotE + vNot1 + vNot2 + vNot4 + vNot5 + vNot6

    End Function

    ''' <summary>
    ''' sCarregaRubricas uses this value as the occurrence filter when TipoAbragOcor is not 2.
    ''' </summary>
    Public WriteOnly Property Sindicato() As String

        Set(ByVal Value As String)
            Me.mSindicato = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds vCPTO, the rubric table for predefined occurrences indexed by occurrence code. It
    ''' loads occurrence details through o77CadOcorrenciaNew with the stored connection and database
    ''' class, copies each predefined occurrence into the slot for its code, then flags rubrics
    ''' shared by several codes. BDConexao, BDClasse and Pessoa must be set first, and Sindicato too
    ''' when TipoAbragOcor is not 2.
    ''' </summary>
    Private Sub sCarregaRubricas()

        Dim I As Short
        Dim K As Short
        'Criar Rubricas
        Dim oOcrN As New o77CadOcorrenciaNew

        Dim oOcoppc As New o77Ocorrencia()
        ' ReDim discards any previous table. Slots run from 0 to NroOcorrPreDefinidas + 1, so
        ' codes 1 to NroOcorrPreDefinidas index directly.
        ReDim vCPTO(oOcoppc.NroOcorrPreDefinidas + 1)

        With oOcrN
            .BDClasse = Me.mTipoBanco
            .BDConexao = Me.mCnx
            ' TipoAbragOcor 2 filters occurrences by the person's CodLotDP; any other value
            ' filters by the stored Sindicato. In both cases the person type is derived from
            ' CodPessoa.
            If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                .CarregaDetalheNew(1, 0, Me.mPessoa.CodLotDP, CR77Lib.oModObj.CR_fGetTipoPessoa((Me.mPessoa.CodPessoa)))
            Else
                .CarregaDetalheNew(1, 0, Me.mSindicato, CR77Lib.oModObj.CR_fGetTipoPessoa((Me.mPessoa.CodPessoa)))
            End If

            ' When no occurrence list is returned, nothing is copied into vCPTO.
            If Not .Ocorrencias Is Nothing Then

                For Each oOcoppc In .Ocorrencias
                    'carregar Rubrica pre definidas
                    If oOcoppc.Codigo <= oOcoppc.NroOcorrPreDefinidas Then
                        ' Only codes up to NroOcorrPreDefinidas are copied, and a later occurrence
                        ' with the same code overwrites the slot. Acumula and Tempo start at 0,
                        ' and the loop below sets Acumula.
                        vCPTO(oOcoppc.Codigo).CodRubrica = oOcoppc.CodRubrica
                        vCPTO(oOcoppc.Codigo).Duracao = oOcoppc.Duracao
                        vCPTO(oOcoppc.Codigo).Acumula = 0
                        vCPTO(oOcoppc.Codigo).Opcional = oOcoppc.Opcional
                        vCPTO(oOcoppc.Codigo).GeraExcecao = oOcoppc.CausaExcecao
                        vCPTO(oOcoppc.Codigo).Tempo = 0
                    End If
                Next

            End If
        End With
        ' After the loop, oOcoppc holds the last occurrence visited, or the instance created above
        ' when none were visited. Its NroOcorrPreDefinidas bounds the scan.
        For I = 1 To oOcoppc.NroOcorrPreDefinidas
            ' Marks every slot whose rubric also appears under another code. If codes 3 and 7 both
            ' map to rubric 150, both get Acumula = 1; a rubric used by a single code keeps 0.
            If vCPTO(I).CodRubrica > 0 Then
                For K = 1 To oOcoppc.NroOcorrPreDefinidas
                    If vCPTO(K).CodRubrica = vCPTO(I).CodRubrica And I <> K Then
                        vCPTO(K).Acumula = 1
                    End If
                Next
            End If
        Next
        oOcoppc = Nothing
    End Sub

End Class
