Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6FileMethods

''' <summary>
''' Reads, saves and deletes time-clock records in the CPA_AFD, CPA_AFDT and CPA_ACJEF tables, their
''' web and pending-work counterparts, and writes two fixed-width text exports from them. The caller
''' sets BDConexao and BDClasse first. For most lookups and deletions the caller also sets
''' Competencia, DataInicio and DataFim, because the methods read these fields instead of taking
''' them as arguments. Most statements are built as marked-up text, with % before numbers, @ before
''' dates and $[...] around text. That text is passed to CR77Lib.oSQL.CR_Traduz, and the statement
''' it leaves in CR_SQLGerado runs on the connection. Save methods select by key first and then
''' insert, update or skip, while ACJEFGeraArquivo rebuilds its two ACJEF tables before writing the
''' file from them.
''' </summary>
Friend Class o77AFDGerenciador

    ' ********************************************************************************
    ' *                                                                              *
    ' * DEFINICAO DE DADOS                                                           *
    ' *                                                                              *
    ' ********************************************************************************
    Dim mCnx As Connection
    ''' <summary>
    ''' Class-level recordset that BuscaMarcacoes, BuscaMarcacoesPendentes,
    ''' BuscaProcessamentosPendentes and BuscaOcorrencias assign directly, since they declare no
    ''' local of this name. Every other method declares its own local mDset, which hides this field.
    ''' </summary>
    Dim mDset As Recordset
    Dim mOrdemSet As Short
    ''' <summary>
    ''' Set through BDClasse. Each method raises error 1020 when it holds -1. As a Short field it
    ''' starts at 0, so the guard trips only after -1 has been assigned explicitly.
    ''' </summary>
    Dim mTipoBanco As Short
    ''' <summary>
    ''' Company code set through CodEmpresa. Only sACJEFGeraTR3 reads it, to keep just the time
    ''' images whose schedules belong to this company. The filial lookups in both exports use
    ''' CR77LibLogin.HSIS.CodEmpresa instead.
    ''' </summary>
    Dim mCodEmpresa As String = ""
    ''' <summary>
    ''' Period key used as a filter by the lookups and deletions, and methods that depend on it
    ''' raise error 535 while it is 0. ACJEFGeraArquivo and sACJEFGeraTR2 overwrite it with the
    ''' current year followed by a two-digit month. AFDTGravaTR2 swaps it temporarily. A caller
    ''' relying on its own value should set it again after ACJEFGeraArquivo.
    ''' </summary>
    Private mCompetencia As Integer
    ''' <summary>
    ''' Start of the reporting period, kept as a date string. Queries place it after the @ date
    ''' marker, and the ACJEF path also formats it as YYYYMM to get the first Competencia of a
    ''' range. mDataFim plays the same two roles for the end of the period.
    ''' </summary>
    Private mDataInicio As String = ""
    Dim mDataFim As String = ""

    ' Padronizacao de msgs de erro e frases
    Private Const ctObj As String = "o77AFDGerenciador:"
    ''' <summary>
    ''' Passed as the fourth argument of every Err.Raise in this class, which is the help-file
    ''' position. The source argument is ctObj followed by the method name, so an error identifies
    ''' both the class and the method.
    ''' </summary>
    Private Const ctErr As String = "MITADEX"

    ' ********************************************************************************
    ' *                                                                              *
    ' * PROPRIEDADES ESPECIFICAS DA CLASSE                                           *
    ' *                                                                              *
    ' ********************************************************************************
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get

        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection
            ' The connection just created is replaced by the caller's object, so the class works
            ' on whatever connection the caller supplies. Nothing in this class opens or closes
            ' it.
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public WriteOnly Property CodEmpresa() As String
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public WriteOnly Property Competencia() As Integer
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    Public Property DataInicio() As String
        Get
            DataInicio = mDataInicio
        End Get
        Set(ByVal value As String)
            mDataInicio = value
        End Set
    End Property

    Public Property DataFim() As String
        Get
            DataFim = mDataFim
        End Get
        Set(ByVal value As String)
            mDataFim = value
        End Set
    End Property

    ' ********************************************************************************
    ' *                                                                              *
    ' * METODOS DE MANIPULACAO DO CONTEUDO DA CLASSE                                 *
    ' *                                                                              *
    ' ********************************************************************************

    Public Sub ACJEFGravaTR3(ByRef pACJEFTR3 As o77ACJEFTR3)

        ' Upserts one ACJEF journey row keyed by Competencia, NroPis and DataInicioJornada. A
        ' select on that key decides between a positional INSERT and an UPDATE of every other
        ' column. sACJEFGeraTR3 calls it once per time image, after it has folded all that day's
        ' occurrences into the record.
        Dim mSQL As String = ""
        ' Local recordset that hides the class field of the same name, so this method leaves the
        ' shared one untouched.
        Dim mDset As Recordset

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            ' Both guards run before any SQL is built, so a missing connection or database class
            ' fails with a numbered error rather than a null reference later. The same pair opens
            ' every method below.
            Err.Raise(1002, ctObj & "ACJEFGravaTR3", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "ACJEFGravaTR3", , ctErr)
        End If

        ' Key lookup in marked-up form, where % precedes a number, $[...] wraps text and @
        ' precedes a date. The text becomes executable SQL only after CR_Traduz has processed it.
        mSQL = "SELECT * FROM CPA_ACJEF_TR3 WHERE Competencia = %" & pACJEFTR3.Competencia & " AND NroPis = $[" & pACJEFTR3.NroPIS & "] AND DataInicioJornada =@" & pACJEFTR3.DataInicio
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                ' The raised description carries the translator's message and whatever SQL it
                ' produced, which shows where the marked-up text went wrong.
                Err.Raise(1019, ctObj & "ACJEFGravaTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            ' No column list is given, so the 22 values must stay in the table's column order.
            ' HoraInicio lands in the column that the UPDATE below calls HoraEntrada, and
            ' HorasFaltas in HorasFaltaAtrazos.
            mSQL = "INSERT INTO CPA_ACJEF_TR3 VALUES ("
            mSQL = mSQL & "%" & pACJEFTR3.Competencia
            mSQL = mSQL & ",$[" & pACJEFTR3.NroPIS
            mSQL = mSQL & "],@" & pACJEFTR3.DataInicio
            mSQL = mSQL & ",$[" & pACJEFTR3.HoraInicio
            mSQL = mSQL & "],%" & pACJEFTR3.CodHorario
            mSQL = mSQL & ",$[" & pACJEFTR3.HorasDiurnas
            mSQL = mSQL & "],$[" & pACJEFTR3.HorasNoturnas
            mSQL = mSQL & "],$[" & pACJEFTR3.HorasFaltas
            mSQL = mSQL & "],$[" & pACJEFTR3.HE1
            mSQL = mSQL & "],$[" & pACJEFTR3.HE1Perc
            mSQL = mSQL & "],$[" & pACJEFTR3.HE1Modo
            mSQL = mSQL & "],$[" & pACJEFTR3.HE2
            mSQL = mSQL & "],$[" & pACJEFTR3.HE2Perc
            mSQL = mSQL & "],$[" & pACJEFTR3.HE2Modo
            mSQL = mSQL & "],$[" & pACJEFTR3.HE3
            mSQL = mSQL & "],$[" & pACJEFTR3.HE3Perc
            mSQL = mSQL & "],$[" & pACJEFTR3.HE3Modo
            mSQL = mSQL & "],$[" & pACJEFTR3.HE4
            mSQL = mSQL & "],$[" & pACJEFTR3.HE4Perc
            mSQL = mSQL & "],$[" & pACJEFTR3.HE4Modo
            mSQL = mSQL & "],$[" & pACJEFTR3.SaldoHoras
            ' Compensacao is numeric, so it takes % and closes the VALUES list with no bracket.
            mSQL = mSQL & "],%" & pACJEFTR3.Compensacao & ")"
        Else
            ' An existing journey has every non-key column rewritten, so generating the same day
            ' again replaces the row instead of adding one.
            mSQL = "UPDATE CPA_ACJEF_TR3 SET"
            mSQL = mSQL & " CodHorario =%" & pACJEFTR3.CodHorario
            mSQL = mSQL & ",HoraEntrada = $[" & pACJEFTR3.HoraInicio
            mSQL = mSQL & "],HorasDiurnas = $[" & pACJEFTR3.HorasDiurnas
            mSQL = mSQL & "],HorasNoturnas = $[" & pACJEFTR3.HorasNoturnas
            mSQL = mSQL & "],HorasFaltaAtrazos = $[" & pACJEFTR3.HorasFaltas
            mSQL = mSQL & "],HorasExtrasI =  $[" & pACJEFTR3.HE1
            mSQL = mSQL & "],HorasExtrasIPerc =$[" & pACJEFTR3.HE1Perc
            mSQL = mSQL & "],HorasExtrasIModo =$[" & pACJEFTR3.HE1Modo
            mSQL = mSQL & "],HorasExtrasII =$[" & pACJEFTR3.HE2
            mSQL = mSQL & "],HorasExtrasIIPerc = $[" & pACJEFTR3.HE2Perc
            mSQL = mSQL & "],HorasExtrasIIModo = $[" & pACJEFTR3.HE2Modo
            mSQL = mSQL & "],HorasExtrasIII = $[" & pACJEFTR3.HE3
            mSQL = mSQL & "],HorasExtrasIIIPerc = $[" & pACJEFTR3.HE3Perc
            mSQL = mSQL & "],HorasExtrasIIIModo = $[" & pACJEFTR3.HE3Modo
            mSQL = mSQL & "],HorasExtrasIV = $[" & pACJEFTR3.HE4
            mSQL = mSQL & "],HorasExtrasIVPerc = $[" & pACJEFTR3.HE4Perc
            mSQL = mSQL & "],HorasExtrasIVModo = $[" & pACJEFTR3.HE4Modo
            mSQL = mSQL & "],SaldoHorasCompensar = $[" & pACJEFTR3.SaldoHoras
            mSQL = mSQL & "],SinalCompensacao = %" & pACJEFTR3.Compensacao
            mSQL = mSQL & " WHERE Competencia = %" & pACJEFTR3.Competencia
            mSQL = mSQL & " AND NroPIS = $[" & pACJEFTR3.NroPIS
            mSQL = mSQL & "] AND DataInicioJornada =@" & pACJEFTR3.DataInicio
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "ACJEFGravaTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' The lookup recordset stays open until the write has run, then it is closed and released.
        mDset.Close()
        mDset = Nothing

    End Sub

    Public Sub AFDTGeraArquivo(ByVal pArqNome As String, ByVal pFilial As Short)

        ' Writes the AFDT text file for one filial. The file holds a TR1 header, one TR2 line per
        ' E, S or D mark of the company's employees in the period, and a TR9 trailer. Any error
        ' jumps to the handler at the end, which closes the file and re-raises.
        Dim mSQL As String = ""
        Dim mDset As Recordset
        ' Progress percentage per exported mark. It stays 0 when the count query returns 0, and
        ' then the progress bar does not advance.
        Dim FatorAtzPrc As Single
        ' Running sequence written as the first nine characters of each line. TR1 takes 1, so the
        ' detail lines start at 2.
        Dim mContAtz As Integer
        Dim i As Integer
        Dim mFilial As Recordset
        Dim mNomeEmpresa As String
        Dim mTipoEmpresa As String
        Dim wCampoTam As Short
        Dim mFileNumber As Short

        ' Error handling
        On Error GoTo GeraArquivoTrata_Err

        ' Seleciona uma FileNumber Livre
        mFileNumber = FreeFile6(0)

        ' Inicializa Variaveis
        mSQL = ""
        ' FileOpen6 uses output mode, so an existing file at pArqNome is replaced. FreeFile6
        ' picked the handle just above.
        mNomeEmpresa = ""

        'Abertura do arquivo .out ( pArqNome )
        FileOpen6(mFileNumber, pArqNome, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        'Geração do TR1
        'A) Seleciona os dados da filial do empregador
        mSQL = "SELECT * FROM filial where filcodempresa='" & CR77LibLogin.HSIS.CodEmpresa & "' and filnrofilial = " & pFilial
        ' Plain ADO query that bypasses CR_Traduz, with the company code quoted by hand and the
        ' filial number inlined. If no row matches, reading the fields below raises, and the
        ' handler closes the file.
        mFilial = mCnx.Execute(mSQL, , 0)
        mNomeEmpresa = CR77LibLogin.HSIS.NomeEmpresa
        mTipoEmpresa = CR77Lib.oModObj.CR_fGetTipoEmpresa(CR77LibLogin.HSIS.CodEmpresa)
        'B) grava arquivo tr1
        mSQL = Format6(1, "00000000#", 0, 0) & "1" & mTipoEmpresa
        'Tratamento deve ser dado ao campo: Número de inscrição do empregador no CPF / CGC
        mSQL = mSQL & Right(String6(14, "0") & mFilial.Fields("filCGCCompleto").Value, 14)
        ' So far TR1 holds sequence 000000001, type 1, the employer type and the CNPJ/CPF
        ' left-padded with zeros to 14 characters, so 12345 becomes 00000000012345. A blank CEI is
        ' written as twelve zeros, and any other CEI is padded the same way to 12 characters.
        If Trim("" & mFilial.Fields("filCEINumero").Value) = "" Then
            mSQL = mSQL & "000000000000"
        Else
            mSQL = mSQL & Right(String6(12, "0") & mFilial.Fields("filCEINumero").Value, 12)
        End If
        ' The filial recordset is closed once both numbers are read, because the header needs
        ' nothing else from it.
        mFilial.Close()
        'Tem que informar o nome da empresa com no maximo 150 caracteres
        'Caso seja menor do que 150, deve-se completar com espacoes em branco
        'Tratamento deve ser dado ao campo: Razão social/Nome do empregador
        wCampoTam = Len6(mNomeEmpresa)
        ' The company name is padded with spaces to a fixed 150 characters, so the dates that
        ' follow start at the same column in every file.
        mSQL = mSQL & mNomeEmpresa & String6(150 - wCampoTam, " ")
        ' The period start and end follow, then today's date and the current time. Each passes
        ' through the library's unformat helpers before it is appended.
        mSQL = mSQL & L_LIB.CR_f77DesformataData(mDataInicio)
        mSQL = mSQL & L_LIB.CR_f77DesformataData(mDataFim)
        mSQL = mSQL & L_LIB.CR_f77DesformataData(Today)
        mSQL = mSQL & L_LIB.CR_f77DesformataHora(TimeOfDay)
        'Faz gravacao do tr1
        FilePrintLine6(mFileNumber, mSQL)

        'Geração do TR2
        'A) Leitura do TR2
        mSQL = "select count(C.nropis) as total from cpa_afdt_tr2 c, pessoa_fisica p, matricula_externa m"
        ' This count uses the same joins and filters as the detail query below and exists only to
        ' scale the progress bar. The two must stay in step, or the percentage drifts from the
        ' real row count.
        mSQL = mSQL & " WHERE (c.DataMarcacao >= @" & mDataInicio
        mSQL = mSQL & " AND c.DataMarcacao <= @" & mDataFim & ")"
        ' Marks are linked to the filial through the PIS. The PIS leads to pessoa_fisica, the
        ' person leads to matricula_externa, and matricula_externa carries the company and filial.
        mSQL = mSQL & " AND c.nropis = p.pfipisnumerodigito"
        mSQL = mSQL & " AND p.pficodpessoa = m.mtecodpessoa"
        mSQL = mSQL & " AND m.mtecodempresa = $" & CR77LibLogin.HSIS.CodEmpresa
        mSQL = mSQL & " AND m.mtenrofilial = %" & pFilial
        ' Only mark types E, S and D are counted and exported. Rows with any other type are left
        ' out of both the count and the file.
        mSQL = mSQL & " AND (c.tipomarcacao = $E or c.tipomarcacao = $S or c.tipomarcacao = $D)"
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "GeraAFDT", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' O que acontece com o o calculo de FatorAtz se o Set nao trouxer nada? Um erro de divisao por zero
        If Val("" & mDset.Fields("Total").Value) > 0 Then
            ' With 50 matching marks the factor is 100 / 50 = 2, so each exported line moves
            ' progress by 2 points.
            FatorAtzPrc = 100 / mDset.Fields("Total").Value
        End If
        mDset.Close()
        ' o que faz TR3
        ' joga na variavel todo o conteudo do registro tr2
        mSQL = "select c.* from cpa_afdt_tr2 c, pessoa_fisica p, matricula_externa m"
        mSQL = mSQL & " WHERE c.DataMarcacao >= @" & mDataInicio
        mSQL = mSQL & " AND c.DataMarcacao <= @" & mDataFim
        mSQL = mSQL & " AND c.nropis = p.pfipisnumerodigito"
        mSQL = mSQL & " AND p.pficodpessoa = m.mtecodpessoa"
        mSQL = mSQL & " AND m.mtecodempresa = $" & CR77LibLogin.HSIS.CodEmpresa
        mSQL = mSQL & " AND m.mtenrofilial = %" & pFilial
        mSQL = mSQL & " AND (c.tipomarcacao = $E or c.tipomarcacao = $S or c.tipomarcacao = $D)"
        ' The sort by PIS, date and hour groups each employee's marks together in time order in
        ' the file.
        mSQL = mSQL & " ORDER BY c.NroPIS, c.DataMarcacao, c.HoraMarcacao"

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "GeraAFDT", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        'Concatena o tipo do registro TR2
        mContAtz = 2
        Do While Not mDset.EOF
            ' o que é feito do TR2
            ' grava sequencialmente TR2
            mSQL = Format6(mContAtz, "00000000#", 0, 0) & "2"
            ' Detail layout: sequence, type 2, date, hour as stored, PIS, REP number, mark type, a
            ' two-digit employee sequence, operation type, then the reason.
            mSQL = mSQL & L_LIB.CR_f77DesformataData(mDset.Fields("DataMarcacao").Value)
            'Atencao encrenca aqui Inicio
            mSQL = mSQL & mDset.Fields("HoraMarcacao").Value
            'Atencao encrenca aqui Fim
            'Número de inscrição do Trabalhador no PIS
            'Tem que informar o PIS com no maximo 12 caracteres
            'Caso seja menor do que 12, deve-se completar com 0
            wCampoTam = Len6(mDset.Fields("NroPIS").Value)
            ' The PIS is left-padded with zeros to 12 characters, so the 11-digit 12345678901
            ' becomes 012345678901.
            mSQL = mSQL & Right(String6(12, "0") & mDset.Fields("NroPIS").Value, 12)
            'Tem que informar o NroFabREP com no maximo 17 caracteres
            'Caso seja menor do que 17, deve-se completar com espacoes em branco
            wCampoTam = Len6("" & mDset.Fields("NroFabREP").Value)
            ' The REP number is right-padded with spaces to 17 characters, and a blank number
            ' becomes 17 spaces.
            mSQL = mSQL & "" & mDset.Fields("NroFabREP").Value & String6(17 - wCampoTam, " ")
            mSQL = mSQL & "" & mDset.Fields("TipoMarcacao").Value
            ' Prefixing 00 and keeping the last two characters turns 7 into 07.
            mSQL = mSQL & Right("00" & mDset.Fields("NroSeqEmpregado").Value, 2)
            mSQL = mSQL & "" & mDset.Fields("TipoOperacao").Value
            wCampoTam = Len6("" & mDset.Fields("Motivo").Value)
            ' The reason is right-padded with spaces to 100 characters.
            mSQL = mSQL & "" & mDset.Fields("Motivo").Value & String6(100 - wCampoTam, " ")
            'Faz gravacao do tr2
            FilePrintLine6(mFileNumber, mSQL)

            ' Incrementa contador de registros
            mContAtz = mContAtz + 1
            'Avanca registro do tr2
            mDset.MoveNext()
            'Devolve o controle do programa para o Windows
            DoEvents6()
            'Atualiza Progresso
            'rotina coloca indicador entre 0 e 100
            CR77Lib.oProgresso.CR_SetProgresso("", CShort(mContAtz * FatorAtzPrc))
        Loop
        ' The detail recordset is closed before the trailer is written.
        mDset.Close()
        mDset = Nothing

        'Geração do TR9
        'A) grava tr9
        mSQL = Format6(mContAtz, "00000000#", 0, 0) & "9"
        ' The trailer uses the counter as it stands after the loop. With three details numbered 2
        ' to 4, the trailer is numbered 5.
        FilePrintLine6(mFileNumber, mSQL)

        'Fecha arquivo
        If mFileNumber > 0 Then FileClose6(mFileNumber)

        ' Normal exit that skips the error handler below, since the file is already closed.
        Exit Sub

GeraArquivoTrata_Err:

        ' The error number is saved first, so the re-raise below uses the original number even
        ' though FileClose6 and MsgBox6 run in between.
        i = Err.Number
        If mFileNumber > 0 Then FileClose6(mFileNumber)
        'So para o diagnostico de erro
        MsgBox6("Erro: " & Err.Description & vbNewLine & mSQL, MsgBoxStyle.Critical, "Mensagem")
        ' Only the number is re-raised. The description and the last SQL reach the user only
        ' through the message box above.
        Err.Raise(i)

    End Sub

    Public Sub ACJEFGeraArquivo(ByVal pArqNome As String, ByVal pFilial As Short)

        ' Builds the ACJEF file. It first rebuilds CPA_ACJEF_TR2 for the current month and
        ' CPA_ACJEF_TR3 for the months from DataInicio to DataFim. It then writes a TR1 header,
        ' the TR2 schedule lines, the TR3 journey lines and a TR9 trailer, all read back from
        ' those two tables.
        Dim mCadHorario As o77CadHorario
        Dim mSQL As String = ""
        Dim mDset As Recordset
        Dim mContAtz As Integer
        Dim i As Integer
        Dim mFileNumber As Short
        Dim mFilial As Recordset
        Dim mNomeEmpresa As String
        Dim mTipoEmpresa As String
        Dim wCampoTam As Short

        ' Error handling
        On Error GoTo GeraArquivoTrata_Err

        ' Instancia Objetos
        mCadHorario = New o77CadHorario

        ' Inicializa Variaveis
        mSQL = ""
        mNomeEmpresa = ""

        ' The current year followed by a two-digit month, so a month of 3 appends 03. The TR2
        ' rebuild and the TR2 read below both filter on this value, whatever Competencia the
        ' caller had set.
        mCompetencia = Year(Today) & Format6(Month(Today), "00", 0, 0)

        'Geração do TR2
        sACJEFGeraTR2()

        'Geração do TR3
        sACJEFGeraTR3(pFilial)

        ' Seleciona uma FileNumber Livre
        mFileNumber = FreeFile6(0)
        'Abertura do arquivo .out ( pArqNome )
        FileOpen6(mFileNumber, pArqNome, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        'Geração do TR1
        'A) Seleciona os dados da filial do empregador
        mSQL = "SELECT * FROM filial where filcodempresa='" & CR77LibLogin.HSIS.CodEmpresa & "' and filnrofilial = " & pFilial
        ' Same filial lookup and header layout as the AFDT export. The header is written only
        ' after both table rebuilds above have finished.
        mFilial = mCnx.Execute(mSQL, , 0)
        mNomeEmpresa = CR77LibLogin.HSIS.NomeEmpresa
        mTipoEmpresa = CR77Lib.oModObj.CR_fGetTipoEmpresa(CR77LibLogin.HSIS.CodEmpresa)
        'B) grava arquivo tr1
        mSQL = Format6(1, "00000000#", 0, 0) & "1" & mTipoEmpresa
        'Tratamento deve ser dado ao campo: Número de inscrição do empregador no CPF / CGC
        mSQL = mSQL & Right(String6(14, "0") & mFilial.Fields("filCGCCompleto").Value, 14)
        If Trim("" & mFilial.Fields("filCEINumero").Value) = "" Then
            mSQL = mSQL & "000000000000"
        Else
            mSQL = mSQL & Right(String6(12, "0") & mFilial.Fields("filCEINumero").Value, 12)
        End If
        mFilial.Close()
        'Tem que informar o nome da empresa com no maximo 150 caracteres
        'Caso seja menor do que 150, deve-se completar com espacoes em branco
        'Tratamento deve ser dado ao campo: Razão social/Nome do empregador
        wCampoTam = Len6(mNomeEmpresa)
        ' The company name is padded with spaces to 150 characters, so the period dates,
        ' generation date and time always start at the same columns.
        mSQL = mSQL & mNomeEmpresa & String6(150 - wCampoTam, " ")
        mSQL = mSQL & L_LIB.CR_f77DesformataData(mDataInicio)
        mSQL = mSQL & L_LIB.CR_f77DesformataData(mDataFim)
        mSQL = mSQL & L_LIB.CR_f77DesformataData(Today)
        mSQL = mSQL & L_LIB.CR_f77DesformataHora(TimeOfDay)
        'Faz gravacao do tr1
        FilePrintLine6(mFileNumber, mSQL)

        'Geração do TR2
        'A) Leitura do TR2
        mContAtz = 1
        ' The counter starts at 1, the header's number, and is incremented before each line is
        ' written, not after as in the AFDT export.
        mSQL = "SELECT * FROM CPA_ACJEF_TR2"
        mSQL = mSQL & " WHERE Competencia =%" & mCompetencia
        mSQL = mSQL & " ORDER BY CodHorario"
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "GeraACJEF", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        Do While Not mDset.EOF
            mContAtz = mContAtz + 1
            'B_grava tr2
            mSQL = Format6(mContAtz, "00000000#", 0, 0) & "2"
            ' Schedule line: sequence, type 2, the schedule code as four digits (12 becomes 0012),
            ' then the entry, interval start, interval end and exit times exactly as sACJEFGeraTR2
            ' stored them.
            mSQL = mSQL & Format6(mDset.Fields("CodHorario").Value, "000#", 0, 0)
            mSQL = mSQL & mDset.Fields("Entrada").Value
            mSQL = mSQL & mDset.Fields("IntervaloInicio").Value
            mSQL = mSQL & mDset.Fields("IntervaloFim").Value
            mSQL = mSQL & mDset.Fields("Saida").Value
            'Faz gravacao do tr2
            FilePrintLine6(mFileNumber, mSQL)
            'Avanca registro do tr2
            mDset.MoveNext()
            'Devolve o controle do programa para o Windows
            DoEvents6()
        Loop
        'B) Fecha o arquivo tr2
        mDset.Close()
        mDset = Nothing

        'Geração do TR3
        'A) Leitura do TR3
        mSQL = "SELECT * FROM CPA_ACJEF_TR3"
        ' Reads journeys for every month from DataInicio to DataFim, the same range sACJEFGeraTR3
        ' has just deleted and refilled. Rows are ordered by PIS, then by journey date.
        mSQL = mSQL & " WHERE Competencia >=%" & Format6(DataInicio, "YYYYMM", 0, 0) & " and Competencia <=% " & Format6(DataFim, "YYYYMM", 0, 0)
        mSQL = mSQL & " ORDER BY NroPIS, DataInicioJornada"
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "GeraACJEF", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        Do While Not mDset.EOF
            mContAtz = mContAtz + 1
            'B_concatena o tipo do registro tr3
            mSQL = Format6(mContAtz, "000000000", 0, 0) & "3"
            'numero de inscricao do trabalhador no pis
            mSQL = mSQL & Right(String6(12, "0") & mDset.Fields("NroPIS").Value, 12)
            ' Journey line: sequence, type 3, PIS padded to 12, journey date, entry time and a
            ' four-digit schedule code. Day, night and overtime amounts then pass through
            ' fTestaValor, and each overtime mode takes one character.
            mSQL = mSQL & L_LIB.CR_f77DesformataData(mDset.Fields("DataInicioJornada").Value)
            mSQL = mSQL & mDset.Fields("HoraEntrada").Value
            'codigo do horario
            mSQL = mSQL & Format6(mDset.Fields("CodHorario").Value, "0000", 0, 0)
            ' fTestaValor writes a blank amount as 0000 and right-fills a short one with zeros, so
            ' 12 becomes 1200.
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasDiurnas").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasNoturnas").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasI").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIPerc").Value)
            ' An empty overtime mode is written as a single space, so the field keeps its
            ' one-character width.
            mSQL = mSQL & IIf("" & mDset.Fields("HorasExtrasIModo").Value = "", " ", mDset.Fields("HorasExtrasIModo").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasII").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIIPerc").Value)
            mSQL = mSQL & IIf("" & mDset.Fields("HorasExtrasIIModo").Value = "", " ", mDset.Fields("HorasExtrasIIModo").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIII").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIIIPerc").Value)
            mSQL = mSQL & IIf("" & mDset.Fields("HorasExtrasIIIModo").Value = "", " ", mDset.Fields("HorasExtrasIIIModo").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIV").Value)
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasExtrasIVPerc").Value)
            mSQL = mSQL & IIf("" & mDset.Fields("HorasExtrasIVModo").Value = "", " ", mDset.Fields("HorasExtrasIVModo").Value)
            ' The absence hours come after the four overtime groups here, even though
            ' ACJEFGravaTR3 stores them before the overtime values.
            mSQL = mSQL & fTestaValor("" & mDset.Fields("HorasFaltaAtrazos").Value)
            ' The compensation sign is written as stored, just before the balance.
            mSQL = mSQL & "" & mDset.Fields("SinalCompensacao").Value
            mSQL = mSQL & fTestaValor("" & mDset.Fields("SaldoHorasCompensar").Value)
            'Faz gravacao do tr3
            FilePrintLine6(mFileNumber, mSQL)
            'Avanca registro do tr3
            mDset.MoveNext()
            'Devolve o controle do programa para o Windows
            DoEvents6()
        Loop
        'B) Fecha o arquivo tr3
        mDset.Close()
        mDset = Nothing

        'Geração do TR9
        'A) grava tr9
        mSQL = Format6(mContAtz + 1, "00000000#", 0, 0) & "9"
        ' The trailer is one past the last line. With two schedule lines and three journey lines
        ' numbered 2 to 6, the trailer is numbered 7.
        FilePrintLine6(mFileNumber, mSQL)

        'Fecha arquivo
        If mFileNumber > 0 Then FileClose6(mFileNumber)

        Exit Sub

GeraArquivoTrata_Err:

        ' The handler closes the file if it is open and re-raises the saved number, with no
        ' message box in this export.
        i = Err.Number
        If mFileNumber > 0 Then FileClose6(mFileNumber)
        Err.Raise(i)
        Resume

    End Sub

    Public Function BuscaMarcacoes(ByVal pCracha As String) As Collection

        ' Returns the marks for one badge in the current Competencia and period as o77AFDTR3
        ' objects, ordered by date and hour. An unknown badge yields an empty collection, not
        ' Nothing.
        Dim mSQL As String = ""
        Dim mAFDTR3 As o77AFDTR3
        Dim mColecao As Collection
        Dim wPIS As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaMarcacoes", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaMarcacoes", , ctErr)
        End If
        If mCompetencia = 0 Then
            ' Competencia must be set first, because the marks query filters on it.
            Err.Raise(535, ctObj & "BuscaMarcacoes", , ctErr)
        Else
            ' Descarrega Recordset local ( Se tiver algo )
            mDset = Nothing
            ' Instancia Recordset
            mDset = New ADODB.Recordset

            ' Instancia Objetos
            mColecao = New Collection

            ' Limpa err object
            Err.Clear()

            'Busca PIS
            mSQL = "SELECT pfiPISNumeroDigito FROM CPA_PESSOA P,PESSOA_FISICA"
            mSQL = mSQL & "  WHERE P.CodPessoa=pfiCodPessoa"
            ' Apostrophes in the badge are doubled here, because this query goes to the database
            ' as written without passing through CR_Traduz.
            mSQL = mSQL & "  AND P.Cracha = '" & Replace(pCracha, "'", "''") & "'"

            ' The PIS lookup uses the login session's connection, while the marks query below uses
            ' mCnx.
            mDset = CR77LibLogin.HSIS.BDConexao.Execute(mSQL, , 0)
            If mDset.EOF Then
                mDset.Close()
                mDset = Nothing
                BuscaMarcacoes = mColecao
                Exit Function
            End If
            ' If the badge matches more than one person, only the first row's PIS is used.
            wPIS = "" & mDset.Fields("pfiPISNumeroDigito").Value
            mDset.Close()

            mSQL = "SELECT * FROM CPA_AFD_TR3"
            mSQL = mSQL & " WHERE Competencia =%" & mCompetencia
            mSQL = mSQL & " AND DataMarcacao >= @" & mDataInicio
            mSQL = mSQL & " AND DataMarcacao <= @" & mDataFim
            mSQL = mSQL & " AND NroPIS = $[" & wPIS & "]"
            mSQL = mSQL & " ORDER BY  DataMarcacao, HoraMarcacao"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "BuscaMarcacoes", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Loop Enquanto nao alcança EOF
            Do While Not mDset.EOF

                ' Cria um novo Objeto
                mAFDTR3 = New o77AFDTR3
                ' Carrega propriedades
                mAFDTR3.Competencia = mCompetencia
                ' The date is reformatted to dd/mm/yyyy for the object. Prefixing 0 turns an empty
                ' Desconsidera or PontoWEB into 0, while 1 becomes "01" and reads as 1.
                mAFDTR3.DataMarcacao = Format6("" & mDset.Fields("DataMarcacao").Value, "dd/mm/yyyy", 0, 0)
                mAFDTR3.HoraMarcacao = "" & mDset.Fields("HoraMarcacao").Value
                mAFDTR3.NroPIS = mDset.Fields("NroPIS").Value
                mAFDTR3.Desconsidera = Val(0 & mDset.Fields("Desconsidera").Value)
                mAFDTR3.PontoWEB = Val(0 & mDset.Fields("PontoWEB").Value)
                ' Adiciona Objeto
                mColecao.Add(mAFDTR3)

                ' Avanca Registro
                mDset.MoveNext()

                ' Devolve o controle ao Windows
                DoEvents6()
            Loop

            ' Fecha e destroi Recordset
            mDset.Close()
            ' The recordset is closed and cleared before the collection is returned.
            mDset = Nothing

            ' retorna objeto
            BuscaMarcacoes = mColecao

        End If

    End Function

    Public Function BuscaMarcacoesPendentes(ByVal pCracha As String, ByVal pTipo As Short) As Collection

        ' Same badge-to-PIS lookup as BuscaMarcacoes, but it reads the web marks in
        ' WEB_CPA_AFD_TR3. It can filter by Situacao, and each object also carries Situacao,
        ' TipoOperacao and the REP number.
        Dim mSQL As String = ""
        Dim mAFDTR3 As o77AFDTR3
        Dim mColecao As Collection
        Dim wPIS As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaMarcacoesPendentes", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaMarcacoesPendentes", , ctErr)
        End If
        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "BuscaMarcacoesPendentes", , ctErr)
        Else
            ' Descarrega Recordset local ( Se tiver algo )
            mDset = Nothing
            ' Instancia Recordset
            mDset = New ADODB.Recordset

            ' Instancia Objetos
            mColecao = New Collection

            ' Limpa err object
            Err.Clear()

            'Busca PIS
            mSQL = "SELECT pfiPISNumeroDigito FROM CPA_PESSOA P,PESSOA_FISICA"
            mSQL = mSQL & "  WHERE P.CodPessoa=pfiCodPessoa"
            mSQL = mSQL & "  AND P.Cracha = '" & Replace(pCracha, "'", "''") & "'"

            mDset = CR77LibLogin.HSIS.BDConexao.Execute(mSQL, , 0)
            ' An unknown badge returns the empty collection created above.
            If mDset.EOF Then
                mDset.Close()
                mDset = Nothing
                BuscaMarcacoesPendentes = mColecao
                Exit Function
            End If
            wPIS = "" & mDset.Fields("pfiPISNumeroDigito").Value
            mDset.Close()

            mSQL = "SELECT * FROM WEB_CPA_AFD_TR3"
            mSQL = mSQL & " WHERE Competencia =%" & mCompetencia
            mSQL = mSQL & " AND DataMarcacao >= @" & mDataInicio
            mSQL = mSQL & " AND DataMarcacao <= @" & mDataFim
            mSQL = mSQL & " AND NroPIS = $[" & wPIS & "]"
            ' A pTipo of 0, 1 or 2 filters on that Situacao. Any other value adds no Situacao
            ' filter, so all web marks in the period are returned.
            Select Case pTipo
                Case 0
                    mSQL = mSQL & " AND Situacao =%0"
                Case 1
                    mSQL = mSQL & " AND Situacao =%1"
                Case 2
                    mSQL = mSQL & " AND Situacao =%2"
            End Select
            ' The column check lets the same code run whether or not the table has
            ' PendenteAprovGestor. When the column exists, rows holding 1 in it are left out.
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("WEB_CPA_AFD_TR3", "PendenteAprovGestor") Then
                ' Só exibe as que tem resposta
                ' Não pode ficar pendente de aconselhamento do RH
                mSQL = mSQL & " and PendenteAprovGestor <>%1"
            End If
            ' Within a day, rows with the higher TipoOperacao come first.
            mSQL = mSQL & " ORDER BY  DataMarcacao, tipooperacao desc"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "BuscaMarcacoesPendentes", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Loop Enquanto nao alcança EOF
            Do While Not mDset.EOF

                ' Cria um novo Objeto
                mAFDTR3 = New o77AFDTR3
                ' Carrega propriedades
                mAFDTR3.Competencia = mCompetencia
                mAFDTR3.DataMarcacao = Format6("" & mDset.Fields("DataMarcacao").Value, "dd/mm/yyyy", 0, 0)
                mAFDTR3.HoraMarcacao = "" & mDset.Fields("HoraMarcacao").Value
                mAFDTR3.NroPIS = mDset.Fields("NroPIS").Value
                mAFDTR3.Desconsidera = Val(0 & mDset.Fields("Desconsidera").Value)
                mAFDTR3.PontoWEB = Val(0 & mDset.Fields("PontoWEB").Value)
                ' Situacao and TipoOperacao use the same 0 prefix, so an empty column reads as 0.
                mAFDTR3.Situacao = Val(0 & mDset.Fields("Situacao").Value)
                mAFDTR3.TipoOperacao = Val(0 & mDset.Fields("TipoOperacao").Value)
                mAFDTR3.NroFabricaREP = "" & mDset.Fields("NroFabricaREP").Value
                ' Adiciona Objeto
                mColecao.Add(mAFDTR3)

                ' Avanca Registro
                mDset.MoveNext()

                ' Devolve o controle ao Windows
                DoEvents6()
            Loop

            ' Fecha e destroi Recordset
            mDset.Close()
            mDset = Nothing

            ' retorna objeto
            BuscaMarcacoesPendentes = mColecao

        End If

    End Function

    Public Function BuscaProcessamentosPendentes(ByVal pCracha As String) As Collection

        ' Lists the pending-processing days for one badge in the current Competencia and period,
        ' ordered by day. The badge is resolved to CodPessoa rather than PIS, and an unknown badge
        ' yields an empty collection.
        Dim mSQL As String = ""
        Dim mObj As o77ProcPendentes
        Dim mColecao As Collection
        Dim wCodPessoa As Long

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaProcessamentosPendentes", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaProcessamentosPendentes", , ctErr)
        End If
        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "BuscaProcessamentosPendentes", , ctErr)
        Else
            ' Descarrega Recordset local ( Se tiver algo )
            mDset = Nothing
            ' Instancia Recordset
            mDset = New ADODB.Recordset

            ' Instancia Objetos
            mColecao = New Collection

            ' Limpa err object
            Err.Clear()

            'Busca Cod Pessoa
            mSQL = "SELECT CodPessoa FROM CPA_PESSOA P,PESSOA_FISICA"
            mSQL = mSQL & "  WHERE P.CodPessoa=pfiCodPessoa"
            mSQL = mSQL & "  AND P.Cracha = '" & Replace(pCracha, "'", "''") & "'"

            mDset = CR77LibLogin.HSIS.BDConexao.Execute(mSQL, , 0)
            If mDset.EOF Then
                mDset.Close()
                mDset = Nothing
                BuscaProcessamentosPendentes = mColecao
                Exit Function
            End If
            ' CodPessoa, not the PIS, is the key of CPA_PROC_PENDENTE.
            wCodPessoa = mDset.Fields("CodPessoa").Value
            mDset.Close()

            mSQL = "SELECT * FROM CPA_PROC_PENDENTE"
            mSQL = mSQL & " WHERE Competencia =%" & mCompetencia
            mSQL = mSQL & " AND DiaPendente >= @" & mDataInicio
            mSQL = mSQL & " AND DiaPendente <= @" & mDataFim
            mSQL = mSQL & " AND CodPessoa = %" & wCodPessoa
            mSQL = mSQL & " ORDER BY DiaPendente "
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "BuscaProcessamentosPendentes", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Loop Enquanto nao alcança EOF
            Do While Not mDset.EOF

                ' Cria um novo Objeto
                mObj = New o77ProcPendentes
                ' Carrega propriedades
                mObj.Competencia = mCompetencia
                mObj.DiaPendente = Format6("" & mDset.Fields("DiaPendente").Value, "dd/mm/yyyy", 0, 0)
                ' Indice, CodPessoa and Origem take the 0 prefix, so an empty column reads as 0.
                mObj.Indice = Val(0 & mDset.Fields("Indice").Value)
                mObj.CodPessoa = Val(0 & mDset.Fields("CodPessoa").Value)
                mObj.Origem = Val(0 & mDset.Fields("Origem").Value)
                ' Adiciona Objeto
                mColecao.Add(mObj)

                ' Avanca Registro
                mDset.MoveNext()

                ' Devolve o controle ao Windows
                DoEvents6()
            Loop

            ' Fecha e destroi Recordset
            mDset.Close()
            mDset = Nothing

            ' retorna objeto
            BuscaProcessamentosPendentes = mColecao

        End If

    End Function

    Public Function BuscaOcorrencias(ByVal pCracha As String) As Collection

        ' Lists the occurrences of the current Competencia and period, ordered by PIS, date and
        ' hour. It reuses the class-level recordset.
        Dim mSQL As String = ""
        Dim mAFDT As o77AFDTTR2
        Dim mColecao As Collection

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaOcorrencias", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaOcorrencias", , ctErr)
        End If
        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "BuscaOcorrencias", , ctErr)
        Else
            ' Descarrega Recordset local ( Se tiver algo )
            mDset = Nothing
            ' Instancia Recordset
            mDset = New ADODB.Recordset

            ' Instancia Objetos
            mColecao = New Collection

            ' Limpa err object
            Err.Clear()

            mSQL = "SELECT * FROM CPA_AFDT_TR2"
            mSQL = mSQL & " WHERE Competencia =%" & mCompetencia
            mSQL = mSQL & " AND DataMarcacao >= @" & mDataInicio
            mSQL = mSQL & " AND DataMarcacao <= @" & mDataFim
            mSQL = mSQL & " AND (TipoMarcacao = $[D] OR TipoOperacao = $[I])"
            mSQL = mSQL & " AND NroPIS IN "
            mSQL = mSQL & "  (SELECT pfiPISNumeroDigito FROM CPA_PESSOA P,PESSOA_FISICA"
            mSQL = mSQL & "  WHERE P.CodPessoa=pfiCodPessoa"
            ' A blank badge drops the badge condition and only closes the subquery. The subquery
            ' then matches every person with a PIS, so occurrences for all employees come back.
            If pCracha <> "" Then
                mSQL = mSQL & "  AND P.Cracha = $[" & pCracha & "])"
            Else
                mSQL = mSQL & ")"
            End If
            mSQL = mSQL & " ORDER BY  NroPIS,DataMarcacao, HoraMarcacao"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "BuscaOcorrencias", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Loop Enquanto nao alcança EOF
            Do While Not mDset.EOF

                ' Cria um novo Objeto
                mAFDT = New o77AFDTTR2
                ' Carrega propriedades
                mAFDT.Competencia = mCompetencia
                mAFDT.DataMarcacao = Format6("" & mDset.Fields("DataMarcacao").Value, "dd/mm/yyyy", 0, 0)
                mAFDT.HoraMarcacao = "" & mDset.Fields("HoraMarcacao").Value
                ' NroPIS, TipoMarcacao, NroSeqEmpregado and TipoOperacao are assigned without the
                ' "" or 0 prefix, so a null in these columns reaches the object as is.
                mAFDT.NroPIS = mDset.Fields("NroPIS").Value
                mAFDT.TipoMarcacao = mDset.Fields("TipoMarcacao").Value
                mAFDT.NroSeqEmpregado = mDset.Fields("NroSeqEmpregado").Value
                mAFDT.TipoOperacao = mDset.Fields("TipoOperacao").Value
                mAFDT.Motivo = "" & mDset.Fields("Motivo").Value
                ' Adiciona Objeto
                mColecao.Add(mAFDT)

                ' Avanca Registro
                mDset.MoveNext()

                ' Devolve o controle ao Windows
                DoEvents6()
            Loop

            ' Fecha e destroi Recordset
            mDset.Close()
            mDset = Nothing

            ' retorna objeto
            BuscaOcorrencias = mColecao

        End If

    End Function

    Public Function BuscaPessoa(ByVal pCracha As String) As o77PessoaPto

        ' The object is created before any query runs, so an unknown badge returns an empty
        ' o77PessoaPto rather than Nothing.
        Dim mOPessoa As o77PessoaPto
        mOPessoa = New o77PessoaPto

        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaPessoa", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaPessoa", , ctErr)
        End If

        mSQL = "SELECT P.*, pesNomeExtenso " & _
        " FROM CPA_PESSOA P, PESSOA_PESS WHERE P.CodPessoa=pesCodPessoa AND P.Cracha = $[" & pCracha & "]"

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaPessoa", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' Only the first matching row fills the object.
        If Not mDset.EOF Then
            mOPessoa.CodPessoa = mDset.Fields("CodPessoa").Value
            mOPessoa.Cracha = mDset.Fields("Cracha").Value
            mOPessoa.Nome = mDset.Fields("pesNomeExtenso").Value
        End If

        ' Fecha Recordset
        mDset.Close()

        ' retorna objeto
        BuscaPessoa = mOPessoa

    End Function

    Public Sub AFDGravaTR1(ByVal oAFDTR1 As o77AFDTR1)

        ' Upserts the TR1 header of a Competencia. Competencia alone is the key, so each period
        ' holds one header and saving again overwrites it.
        Dim mOPessoa As o77PessoaPto

        mOPessoa = New o77PessoaPto

        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR1", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR1", , ctErr)
        End If

        mSQL = "SELECT * FROM CPA_AFD_TR1 WHERE Competencia = %" & oAFDTR1.Competencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR1", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' A positional INSERT with eleven values in the table's column order. The CNPJ/CPF goes
        ' into the column that the UPDATE below calls NroCadRF.
        If mDset.EOF Then
            mSQL = "INSERT INTO CPA_AFD_TR1 "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & oAFDTR1.Competencia
            mSQL = mSQL & ",%" & oAFDTR1.TipoEmpregador & ","
            mSQL = mSQL & "$[" & oAFDTR1.CNPJCPF & "],"
            mSQL = mSQL & "$[" & oAFDTR1.CEI & "],"
            mSQL = mSQL & "$[" & oAFDTR1.RazaoSocial & "],"
            mSQL = mSQL & "$[" & oAFDTR1.NroFabREP & "],"
            mSQL = mSQL & "@" & oAFDTR1.DataInicial & ","
            mSQL = mSQL & "@" & oAFDTR1.DataFinal & ","
            mSQL = mSQL & "@" & oAFDTR1.DataGeracao & ","
            mSQL = mSQL & "$[" & oAFDTR1.HoraGeracao & "],"
            mSQL = mSQL & "%" & oAFDTR1.Sequencia & ")"
        Else
            ' An existing header has every column except Competencia replaced.
            mSQL = "UPDATE CPA_AFD_TR1 "
            mSQL = mSQL & " SET TipoEmpregador = %" & oAFDTR1.TipoEmpregador
            mSQL = mSQL & ", NroCadRF = $[" & oAFDTR1.CNPJCPF
            mSQL = mSQL & "],NroCEI = $[" & oAFDTR1.CEI
            mSQL = mSQL & "],RazaoSocial = $[" & oAFDTR1.RazaoSocial
            mSQL = mSQL & "],NroFabricaREP = $[" & oAFDTR1.NroFabREP
            mSQL = mSQL & "],Datainicial = @" & oAFDTR1.DataInicial
            mSQL = mSQL & ",DataFinal = @" & oAFDTR1.DataFinal
            mSQL = mSQL & ",DataGeracao = @" & oAFDTR1.DataGeracao
            mSQL = mSQL & ",HoraGeracao = $[" & oAFDTR1.HoraGeracao
            mSQL = mSQL & "],Sequencia = %" & oAFDTR1.Sequencia
            mSQL = mSQL & " WHERE Competencia = %" & oAFDTR1.Competencia
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                ' This failure message also includes the marked-up text, next to the translated
                ' SQL.
                Err.Raise(1019, ctObj & "AFDGravaTR1", .CR_MsgErro & vbNewLine & .CR_SQLGerado & vbNewLine & mSQL, ctErr)
            End If
        End With
        mDset.Close()

    End Sub

    Public Sub AFDGravaTR2(ByRef oAFDTR2 As o77AFDTR2)

        ' Inserts a TR2 row only when none exists for the same Competencia and Sequencia. An
        ' existing row is left unchanged, and no update is attempted.
        Dim mObjPessoa As o77PessoaPto
        mObjPessoa = New o77PessoaPto
        Dim mDset As Recordset
        Dim mSQL As System.Text.StringBuilder = New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR2", , ctErr)
        End If

        ' The builder is cleared so the lookup and the insert never share text.
        mSQL.Clear()
        mSQL.Append("SELECT * FROM CPA_AFD_TR2 WHERE Competencia = %" & oAFDTR2.Competencia & " AND Sequencia =%" & oAFDTR2.Sequencia)
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL.ToString, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            mSQL.Clear()
            mSQL.Append("INSERT INTO CPA_AFD_TR2 ")
            mSQL.Append(" VALUES (")
            ' Positional VALUES: Competencia, Sequencia, recording date and hour, employer type,
            ' CNPJ/CPF, CEI, company name and place of work.
            mSQL.Append("%" & oAFDTR2.Competencia & ",")
            mSQL.Append("%" & oAFDTR2.Sequencia & ",")
            mSQL.Append("@" & oAFDTR2.DataGravacao & ",")
            mSQL.Append("$[" & oAFDTR2.HoraGravacao & "],")
            mSQL.Append("%" & oAFDTR2.TipoEmpregador & ",")
            mSQL.Append("$[" & oAFDTR2.CNPJCPF & "],")
            mSQL.Append("$[" & oAFDTR2.CEI & "],")
            mSQL.Append("$[" & oAFDTR2.RazaoSocial & "],")
            mSQL.Append("$[" & oAFDTR2.LocalPrestacao & "])")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDGravaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
        mDset.Close()

    End Sub

    Public Sub AFDTGravaTR2(ByRef oAFDTTR2 As o77AFDTTR2)

        ' Saves one AFDT mark. A new mark is inserted. An existing mark with a non-blank reason is
        ' deleted and inserted again with the new values. An existing mark with a blank reason is
        ' left alone.
        Dim mObjPessoa As o77PessoaPto
        mObjPessoa = New o77PessoaPto
        Dim mDset As Recordset
        Dim mSQL As System.Text.StringBuilder = New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTGravaTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTGravaTR2", , ctErr)
        End If

        ' A blank date turns the call into a no-op.
        If oAFDTTR2.DataMarcacao <> "" Then
            ' An hour of 2400 is stored as 0000, so lookups match. The change is made on the
            ' caller's object itself.
            If oAFDTTR2.HoraMarcacao = "2400" Then oAFDTTR2.HoraMarcacao = "0000"
            mSQL.Clear()
            mSQL.Append("SELECT * FROM CPA_AFDT_TR2 WHERE Competencia = %" & oAFDTTR2.Competencia & " AND DataMarcacao = @" & oAFDTTR2.DataMarcacao & " AND HoraMarcacao = $[" & oAFDTTR2.HoraMarcacao & "] AND NroPIS = $[" & oAFDTTR2.NroPIS & "]")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    ' The marked-up text is shown in a message box before the error is raised.
                    MsgBox6(mSQL, MsgBoxStyle.OkOnly, Nothing)
                    Err.Raise(1019, ctObj & "AFDTGravaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                    Exit Sub
                End If
            End With

            If mDset.EOF Then
                ' No row with this Competencia, date, hour and PIS, so the mark is inserted as
                ' new.
                GoTo NovoMotivo
            Else
                'Caso de alteracao... remove a marcacao anterior
                If oAFDTTR2.Motivo <> "" Then
                    ' AFDTExcluiTR2 filters on the class Competencia. That field is set to the
                    ' record's own value for the delete and then restored, and the insert below
                    ' writes the new reason.
                    Dim mCompetenciaAnt As Integer = mCompetencia
                    mCompetencia = oAFDTTR2.Competencia
                    AFDTExcluiTR2(oAFDTTR2.DataMarcacao, oAFDTTR2.HoraMarcacao, oAFDTTR2.NroPIS)
                    mCompetencia = mCompetenciaAnt
                    GoTo NovoMotivo
                End If
            End If
        End If

        ' Reached when the mark already exists and the reason is blank, so the stored row is kept.
        Exit Sub
NovoMotivo:
        mSQL.Clear()
        ' Positional VALUES in the table's column order, ending with the ACJEF schedule code.
        mSQL.Append("INSERT INTO CPA_AFDT_TR2 ")
        mSQL.Append(" VALUES (")
        mSQL.Append("%" & oAFDTTR2.Competencia & ",")
        mSQL.Append("@" & oAFDTTR2.DataMarcacao & ",")
        mSQL.Append("$[" & oAFDTTR2.HoraMarcacao & "],")
        mSQL.Append("$[" & oAFDTTR2.NroPIS & "],")
        mSQL.Append("$[" & oAFDTTR2.NroFabREP & "],")
        mSQL.Append("$[" & oAFDTTR2.TipoMarcacao & "],")
        mSQL.Append("%" & oAFDTTR2.NroSeqEmpregado & ",")
        mSQL.Append("$[" & oAFDTTR2.TipoOperacao & "],")
        mSQL.Append("$[" & oAFDTTR2.Motivo & "],")
        mSQL.Append("%" & oAFDTTR2.CodHorCJEF & ")")
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL.ToString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                MsgBox6(mSQL, MsgBoxStyle.OkOnly, Nothing)
                Err.Raise(1019, ctObj & "AFDTGravaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub

    Public Sub AFDTAlteraMotivoTR2(ByVal pNroPis As String, ByVal pData As String, ByVal pMotivo As String)

        ' Sets the reason on every mark of the PIS on that date within the class Competencia,
        ' whatever the hour of each mark.
        Dim mObjPessoa As o77PessoaPto
        mObjPessoa = New o77PessoaPto
        Dim mSQL As System.Text.StringBuilder = New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTGravaTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTGravaTR2", , ctErr)
        End If

        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTGravaTR2", , ctErr)
            Exit Sub
        Else
            mSQL.Clear()
            mSQL.Append("UPDATE CPA_AFDT_TR2 SET Motivo = $[" & pMotivo & "] WHERE Competencia = %" & mCompetencia & " AND DataMarcacao = @" & pData & " AND NroPIS = $[" & pNroPis & "]")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTGravaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
    End Sub

    Public Sub AFDTAlteraMarcacaoTR2(ByVal pNroPis As String, ByVal pData As String, ByVal pHora As String, ByVal pES As String, ByVal pSeq As Short)

        ' Changes the mark type and employee sequence of the mark with this date, hour and PIS.
        ' Competencia must be non-zero to get this far, but it is not part of the WHERE clause.
        Dim mObjPessoa As o77PessoaPto
        mObjPessoa = New o77PessoaPto
        Dim mSQL As System.Text.StringBuilder = New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTAlteraMarcacaoTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTAlteraMarcacaoTR2", , ctErr)
        End If

        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTAlteraMarcacaoTR2", , ctErr)
            Exit Sub
        Else
            ' 2400 is rewritten as 0000 so it matches the form in which marks are stored.
            If pHora = "2400" Then pHora = "0000"
            mSQL.Clear()
            mSQL.Append("UPDATE CPA_AFDT_TR2 SET TipoMarcacao = $[" & pES & "], NroSeqEmpregado = %" & pSeq & " WHERE DataMarcacao = @" & pData & " AND HoraMarcacao = $[" & pHora & "] AND NroPIS = $[" & pNroPis & "]")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTAlteraMarcacaoTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
    End Sub

    Public Sub AFDTLimpaTR2(ByVal pDataInicio As String, ByVal pDataFinal As String, ByVal pPIS As String, Optional ByRef pWeb As Short = 0)

        ' Deletes AFDT marks of the class Competencia between two dates, inclusive at both ends.
        Dim mSQL As New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTLimpaTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTLimpaTR2", , ctErr)
        End If

        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTLimpaTR2", , ctErr)
            Exit Sub
        Else
            mSQL.Clear()
            mSQL.Append("DELETE FROM CPA_AFDT_TR2 WHERE Competencia = %" & mCompetencia & " AND DataMarcacao >= @" & pDataInicio & " AND DataMarcacao <= @" & pDataFinal)
            ' A blank PIS keeps the delete across every employee.
            If pPIS <> "" Then mSQL.Append(" AND NroPIS = $[" & pPIS & "]")
            ' A non-zero pWeb keeps the rows whose reason is exactly WEB and deletes the rest of
            ' the range.
            If pWeb <> 0 Then mSQL.Append(" AND Motivo <> $[WEB]")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
    End Sub

    Public Sub AFDTExcluiTR2(ByVal pData As String, ByVal pHora As String, ByVal pNroPis As String)

        ' Deletes the single mark with this date, hour and PIS in the class Competencia.
        ' AFDTGravaTR2 calls it before re-inserting an edited mark.
        Dim mSQL As New System.Text.StringBuilder

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTExcluiTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTExcluiTR2", , ctErr)
        End If

        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTExcluiTR2", , ctErr)
            Exit Sub
        Else
            mSQL.Clear()
            mSQL.Append("DELETE FROM CPA_AFDT_TR2 WHERE Competencia = %" & mCompetencia & " AND DataMarcacao = @" & pData & " AND HoraMarcacao = $[" & pHora & "] AND NroPIS = $[" & pNroPis & "]")
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL.ToString, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTExcluiTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
    End Sub

    Public Sub AFDLimpaTodo()
        ' Clears a whole Competencia: deletes its TR1, TR2, TR3, TR4, TR5 and TR9 rows and resets
        ' the web marks. The statements run one at a time with no transaction opened here, so a
        ' raise partway leaves the earlier deletions in place.
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTLimpaTodo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTLimpaTodo", , ctErr)
        End If

        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTLimpaTodo", , ctErr)
            Exit Sub
        Else
            mSQL = "DELETE FROM CPA_AFD_TR1 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            mSQL = "DELETE FROM CPA_AFD_TR2 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            mSQL = "DELETE FROM CPA_AFD_TR3 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Web marks are not deleted. Their Situacao goes back to 0, so BuscaMarcacoesPendentes
            ' with pTipo 0 lists them again.
            mSQL = "UPDATE WEB_CPA_AFD_TR3 SET SITUACAO = 0 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            'Exclui TR04
            mSQL = "DELETE FROM CPA_AFD_TR4 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            'Exclui TR05
            mSQL = "DELETE FROM CPA_AFD_TR5 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            'Exclui TR09
            mSQL = "DELETE FROM CPA_AFD_TR9 WHERE Competencia = %" & mCompetencia
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDTLimpaTodo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End If
    End Sub

    Public Sub AFDGravaTR3(ByRef oAFDTR3 As o77AFDTR3, ByVal pGravaProcPendente As Boolean)
        ' Both overloads route to sAFDGravaTR3, and the shorter one passes False for the pending
        ' flag.
        sAFDGravaTR3(oAFDTR3, pGravaProcPendente)
    End Sub

    Public Sub AFDGravaTR3(ByRef oAFDTR3 As o77AFDTR3)
        sAFDGravaTR3(oAFDTR3, False)
    End Sub

    Private Sub sAFDGravaTR3(ByRef oAFDTR3 As o77AFDTR3, ByVal pGravaProcPendente As Boolean)

        ' Inserts one TR3 mark when no row has the same Competencia, PIS, date and hour. A
        ' duplicate is skipped, not updated.
        Dim mObjPessoa As o77PessoaPto
        mObjPessoa = New o77PessoaPto
        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR3", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR3", , ctErr)
        End If

        ' A blank REP number is stored as 17 zeros.
        If oAFDTR3.NroFabricaREP = "" Then oAFDTR3.NroFabricaREP = String6(17, "0")

        ' 2400 becomes 0000 before the lookup, so an hour written either way finds the same row.
        If oAFDTR3.HoraMarcacao = "2400" Then oAFDTR3.HoraMarcacao = "0000"
        mSQL = "SELECT * FROM CPA_AFD_TR3 WHERE Competencia = %" & oAFDTR3.Competencia & " AND NroPIS = $[" & oAFDTR3.NroPIS & "] AND DataMarcacao = @" & oAFDTR3.DataMarcacao & " AND HoraMarcacao = $[" & oAFDTR3.HoraMarcacao & "]"
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            ' An explicit column list is used here, unlike the other inserts. A new mark always
            ' starts with Desconsidera set to 0.
            mSQL = "INSERT INTO CPA_AFD_TR3 (Competencia, NroPIS, DataMarcacao, HoraMarcacao, Desconsidera, NroFabricaREP, PontoWEB, CodPessoa) "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & oAFDTR3.Competencia & ","
            mSQL = mSQL & "$[" & oAFDTR3.NroPIS & "],"
            mSQL = mSQL & "@" & oAFDTR3.DataMarcacao & ","
            mSQL = mSQL & "$[" & oAFDTR3.HoraMarcacao & "],"
            mSQL = mSQL & "%0,"
            mSQL = mSQL & "$[" & oAFDTR3.NroFabricaREP & "],"
            ' The 0 prefix turns an empty PontoWEB into 0.
            mSQL = mSQL & "%" & Val(0 & oAFDTR3.PontoWEB) & ","
            mSQL = mSQL & "%" & oAFDTR3.CodPessoa & ")"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDGravaTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
        End If
        mDset.Close()

    End Sub

    Public Sub AFDExcluiTR3Web(ByRef oAFDTR3 As o77AFDTR3, ByRef pLimpa As Boolean)

        ' Deletes TR3 marks of one PIS in the record's Competencia that carry the record's
        ' PontoWEB value.
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDExcluiTR3Web", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDExcluiTR3Web", , ctErr)
        End If

        mSQL = "DELETE FROM CPA_AFD_TR3 WHERE Competencia = %" & oAFDTR3.Competencia & " AND NroPIS = $[" & oAFDTR3.NroPIS & "] AND PontoWEB = %" & oAFDTR3.PontoWEB
        ' With pLimpa True, the delete narrows to the single mark at that date and hour. Otherwise
        ' every such mark of the PIS in the Competencia is removed.
        If pLimpa Then
            mSQL = mSQL & " AND DataMarcacao = @" & oAFDTR3.DataMarcacao & " AND HoraMarcacao = $[" & oAFDTR3.HoraMarcacao & "]"
        End If
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDExcluiTR3Web", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    Public Sub AFDGravaTR4(ByRef oAFDTR4 As o77AFDTR4)

        ' Inserts a TR4 adjustment row, with the date and hour before and after the adjustment,
        ' only if its Competencia and Sequencia are not yet present.
        Dim mObjPessoa As o77PessoaPto

        mObjPessoa = New o77PessoaPto

        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR4", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR4", , ctErr)
        End If

        mSQL = "SELECT * FROM CPA_AFD_TR4 WHERE Competencia = %" & oAFDTR4.Competencia & " AND Sequencia =%" & oAFDTR4.Sequencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR4", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            mSQL = "INSERT INTO CPA_AFD_TR4 "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & oAFDTR4.Competencia & ","
            mSQL = mSQL & "%" & oAFDTR4.Sequencia & ","
            mSQL = mSQL & "@" & oAFDTR4.DataAntesAjuste & ","
            mSQL = mSQL & "$[" & oAFDTR4.HoraAntesAjuste & "],"
            mSQL = mSQL & "@" & oAFDTR4.DataAjustada & ","
            mSQL = mSQL & "$[" & oAFDTR4.HoraAjustada & "])"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDGravaTR4", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End If
        mDset.Close()

    End Sub

    Public Sub AFDGravaTR5(ByRef oAFDTR5 As o77AFDTR5)

        ' Inserts a TR5 employee row, with the recording date and hour, operation, PIS and name,
        ' only if its Competencia and Sequencia are not yet present.
        Dim mObjPessoa As o77PessoaPto

        mObjPessoa = New o77PessoaPto

        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR5", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR5", , ctErr)
        End If

        'seleciona
        mSQL = "SELECT * FROM CPA_AFD_TR5 WHERE Competencia = %" & oAFDTR5.Competencia & " AND Sequencia =%" & oAFDTR5.Sequencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR5", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            'insere
            mSQL = "INSERT INTO CPA_AFD_TR5 "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & oAFDTR5.Competencia & ","
            mSQL = mSQL & "%" & oAFDTR5.Sequencia & ","
            mSQL = mSQL & "@" & oAFDTR5.DataGravacao & ","
            mSQL = mSQL & "$[" & oAFDTR5.HoraGravacao & "],"
            mSQL = mSQL & "$[" & oAFDTR5.TipoOperacao & "],"
            mSQL = mSQL & "$[" & oAFDTR5.NroPIS & "],"
            mSQL = mSQL & "$[" & oAFDTR5.NomeEmpregado & "])"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDGravaTR5", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End If
        mDset.Close()

    End Sub

    Public Sub AFDGravaTR9(ByRef oAFDTR9 As o77AFDTR9)

        ' Inserts a TR9 row of counts for record types 2 to 5, only if its Competencia and
        ' Sequencia are not yet present.
        Dim mObjPessoa As o77PessoaPto

        mObjPessoa = New o77PessoaPto

        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDGravaTR9", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDGravaTR9", , ctErr)
        End If

        'seleciona
        mSQL = "SELECT * FROM CPA_AFD_TR9 WHERE Competencia = %" & oAFDTR9.Competencia & " AND Sequencia =%" & oAFDTR9.Sequencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDGravaTR9", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            'insere
            mSQL = "INSERT INTO CPA_AFD_TR9 "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & oAFDTR9.Competencia & ","
            mSQL = mSQL & "%" & oAFDTR9.Sequencia & ","
            mSQL = mSQL & "%" & oAFDTR9.QuantosTR2 & ","
            mSQL = mSQL & "%" & oAFDTR9.QuantosTR3 & ","
            mSQL = mSQL & "%" & oAFDTR9.QuantosTR4 & ","
            mSQL = mSQL & "%" & oAFDTR9.QuantosTR5 & ")"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mCnx.Execute(.CR_SQLGerado, , -1)
                Else
                    Err.Raise(1019, ctObj & "AFDGravaTR9", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End If
        mDset.Close()

    End Sub

    Public Function BuscaAFDTR1() As o77AFDTR1

        ' Reads the TR1 header of the class Competencia. When none exists, it returns a new
        ' o77AFDTR1 with nothing assigned.
        Dim mDset As Recordset
        Dim mReg As o77AFDTR1 = New o77AFDTR1
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaAFDTR1", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaAFDTR1", , ctErr)
        End If
        ' Limpa err object
        Err.Clear()

        mSQL = "SELECT * FROM CPA_AFD_TR1 WHERE Competencia =%" & mCompetencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaAFDTR1", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        If Not (mDset.EOF) Then
            mReg.Competencia = mCompetencia
            ' With Option Strict Off, "0" & 2 gives "02", which converts to 2. An empty column
            ' gives "0", which converts to 0. Sequencia below uses the same rule.
            mReg.TipoEmpregador = 0 & mDset.Fields("TipoEmpregador").Value
            mReg.CNPJCPF = "" & mDset.Fields("NroCadRF").Value
            mReg.CEI = "" & mDset.Fields("NroCEI").Value
            mReg.RazaoSocial = "" & mDset.Fields("RazaoSocial").Value
            mReg.NroFabREP = "" & mDset.Fields("NroFabricaREP").Value
            mReg.DataInicial = Format6("" & mDset.Fields("DataInicial").Value, "dd/mm/yyyy", 0, 0)
            ' DataFinal is copied as read, while DataInicial and DataGeracao are reformatted to
            ' dd/mm/yyyy.
            mReg.DataFinal = "" & mDset.Fields("DataFinal").Value
            mReg.DataGeracao = Format6("" & mDset.Fields("DataGeracao").Value, "dd/mm/yyyy", 0, 0)
            mReg.HoraGeracao = "" & mDset.Fields("HoraGeracao").Value
            mReg.Sequencia = 0 & mDset.Fields("Sequencia").Value
            DoEvents6()
        End If

        ' Fecha e destroi Recordset
        mDset.Close()
        mDset = Nothing

        ' retorna objeto
        BuscaAFDTR1 = mReg

    End Function

    Public Function BuscaAFDTR9() As o77AFDTR9

        ' Returns the total of QuantRegTipo3 over every TR9 row of the class Competencia, whatever
        ' their Sequencia. Only Competencia and QuantosTR3 are filled.
        Dim mDset As Recordset
        Dim mReg As o77AFDTR9 = New o77AFDTR9
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaAFDTR9", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaAFDTR9", , ctErr)
        End If
        ' Limpa err object
        Err.Clear()

        mSQL = "SELECT SUM(QuantRegTipo3) AS Q FROM CPA_AFD_TR9 WHERE Competencia =%" & mCompetencia
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaAFDTR9", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        If Not (mDset.EOF) Then
            mReg.Competencia = mCompetencia
            ' The 0 prefix and Val give 0 when the sum comes back empty.
            mReg.QuantosTR3 = Val(0 & mDset.Fields("Q").Value)
            DoEvents6()
        End If

        ' Fecha e destroi Recordset
        mDset.Close()
        mDset = Nothing

        ' retorna objeto
        BuscaAFDTR9 = mReg

    End Function

    Public Function AFDTBuscaTR2(ByVal pNroPis As String, ByVal pData As String, ByVal pHora As String) As Collection
        ' Lists AFDT marks of one PIS on one date in the class Competencia, ordered by hour.
        Dim mColecao As Collection
        mColecao = New Collection

        Dim mReg As o77AFDTTR2
        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTBuscaTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTBuscaTR2", , ctErr)
        End If
        If mCompetencia = 0 Then
            Err.Raise(535, ctObj & "AFDTBuscaTR2", , ctErr)
        Else
            ' Limpa err object
            Err.Clear()
            If pHora = "2400" Then pHora = "0000"
            mSQL = "SELECT * FROM CPA_AFDT_TR2"
            mSQL = mSQL & " WHERE Competencia = %" & mCompetencia
            mSQL = mSQL & " AND DataMarcacao = @" & pData
            ' A blank hour returns every mark of that day, and a given hour narrows the result to
            ' that mark.
            If pHora <> "" Then mSQL = mSQL & " AND HoraMarcacao = $[" & pHora & "]"
            mSQL = mSQL & " AND NroPIS = $[" & pNroPis & "]"
            mSQL = mSQL & " ORDER BY HoraMarcacao"
            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "AFDTBuscaTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With
            Do While Not (mDset.EOF)
                mReg = New o77AFDTTR2
                mReg.Competencia = mCompetencia
                ' NroPIS is taken from the argument, not from the row, since the query filters on
                ' it.
                mReg.NroPIS = pNroPis
                mReg.DataMarcacao = Format6("" & mDset.Fields("DataMarcacao").Value, "dd/mm/yyyy", 0, 0)
                mReg.HoraMarcacao = "" & mDset.Fields("HoraMarcacao").Value
                mReg.NroFabREP = "" & mDset.Fields("NroFabREP").Value
                mReg.NroSeqEmpregado = mDset.Fields("NroSeqEmpregado").Value
                mReg.TipoMarcacao = "" & mDset.Fields("TipoMarcacao").Value
                mReg.TipoOperacao = "" & mDset.Fields("TipoOperacao").Value
                mReg.Motivo = "" & mDset.Fields("Motivo").Value
                mColecao.Add(mReg)
                mDset.MoveNext()
                DoEvents6()
            Loop
            ' Fecha e destroi Recordset
            mDset.Close()
            mDset = Nothing

            ' retorna objeto
            AFDTBuscaTR2 = mColecao
        End If

    End Function

    Public Function AFDTMotivos(ByVal pCodigo As Short) As Collection

        ' Lists the reason codes. Unlike the Busca lookups above, it returns Nothing rather than
        ' an empty collection when no code matches, so callers must test for Nothing.
        Dim mColecao As Collection
        Dim mReg As o77AFDTMotivo
        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTMotivos", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTMotivos", , ctErr)
        End If
        ' Limpa err object
        Err.Clear()

        mSQL = "SELECT * FROM CPA_AFDT_MOTIVO"
        ' A positive code selects that single reason, and 0 or a negative code returns all reasons
        ' ordered by code.
        If pCodigo > 0 Then
            mSQL = mSQL & " WHERE Codigo = %" & pCodigo
        Else
            mSQL = mSQL & " ORDER BY  Codigo"
        End If
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDTMotivos", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If Not (mDset.EOF) Then
            mColecao = New Collection
            Do While Not mDset.EOF
                mReg = New o77AFDTMotivo
                mReg.Codigo = mDset.Fields("Codigo").Value
                mReg.Descricao = "" & mDset.Fields("Descricao").Value
                mColecao.Add(mReg)
                ' Avanca Registro
                mDset.MoveNext()
                DoEvents6()
            Loop
        Else
            mColecao = Nothing
        End If

        ' Fecha e destroi Recordset
        mDset.Close()
        mDset = Nothing

        ' retorna objeto
        AFDTMotivos = mColecao

    End Function

    Public Sub AFDTGravaMotivo(ByRef pMotivo As o77AFDTMotivo)
        ' Upserts a reason by Codigo, inserting a new code or replacing the description of an
        ' existing one.
        Dim mDset As Recordset
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTGravaMotivo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTGravaMotivo", , ctErr)
        End If

        mSQL = "SELECT * FROM CPA_AFDT_MOTIVO WHERE Codigo = %" & pMotivo.Codigo
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDTGravaMotivo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        If mDset.EOF Then
            mSQL = "INSERT INTO CPA_AFDT_MOTIVO "
            mSQL = mSQL & " VALUES ("
            mSQL = mSQL & "%" & pMotivo.Codigo & ","
            mSQL = mSQL & "$[" & pMotivo.Descricao & "])"
        Else
            mSQL = "UPDATE CPA_AFDT_MOTIVO"
            mSQL = mSQL & " SET Descricao= $[" & pMotivo.Descricao & "]"
            mSQL = mSQL & " WHERE Codigo = %" & pMotivo.Codigo
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "AFDTGravaMotivo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' The lookup recordset is released without an explicit Close.
        mDset = Nothing

    End Sub

    Public Sub AFDTRemoveMotivo(ByVal pCodigo As Short)

        ' Deletes the reason with this code. No other table is checked before the delete.
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTRemoveMotivo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTRemoveMotivo", , ctErr)
        End If

        mSQL = "DELETE FROM CPA_AFDT_MOTIVO WHERE Codigo = %" & pCodigo

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "AFDTRemoveMotivo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    Public Function AFDTProximoMotivo() As Short
        ' Proposes the next reason code as the highest stored code plus one.
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDTProximoMotivo", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDTProximoMotivo", , ctErr)
        End If
        ' -1 remains the result only if the MAX query returns no row at all.
        AFDTProximoMotivo = -1
        mSQL = "SELECT MAX(Codigo) as M FROM CPA_AFDT_MOTIVO"
        Dim mDset As Recordset
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDTProximoMotivo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        If Not mDset.EOF Then
            ' An empty table makes MAX return null, and the first code becomes 1.
            If IsDBNull(mDset.Fields("m").Value) Then
                AFDTProximoMotivo = 1
            Else
                ' With codes up to 7 stored, the next proposed code is 8.
                AFDTProximoMotivo = mDset.Fields("m").Value + 1
            End If
        End If
        mDset = Nothing

    End Function

    Private Function fTestaValor(ByVal pArg As String) As String

        ' Normalises an hour amount for the ACJEF file. The value is trimmed, a blank becomes
        ' 0000, and a shorter value is filled with zeros on the right, so 12 becomes 1200 and 5
        ' becomes 5000. A value of four or more characters is returned unchanged.
        Dim mArg As String
        mArg = Trim(pArg)
        If mArg = "" Then mArg = "0000"
        If Len6(mArg) < 4 Then mArg = mArg & String6(4 - Len6(mArg), "0")
        fTestaValor = mArg
    End Function

    Private Sub sACJEFGeraTR2()

        ' Rebuilds CPA_ACJEF_TR2 for the current month with one row per CodigoCJEF, taken from the
        ' first matching schedule in the sort below.
        Dim mCadHorario As o77CadHorario = New o77CadHorario()
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "sACJEFGeraTR2", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "sACJEFGeraTR2", , ctErr)
        End If

        ' Recomputes the current-month Competencia on its own, so it works even when the caller
        ' has not called ACJEFGeraArquivo.
        mCompetencia = Year(Today) & Format6(Month(Today), "00", 0, 0)
        ' The month's rows are deleted first, so the loop below refills them from scratch.
        mSQL = "DELETE FROM CPA_ACJEF_TR2 WHERE Competencia =%" & mCompetencia
        Dim mDset As Recordset
        Dim mDset_AUX As Recordset
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "sACJEFGeraTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' Distinct schedule and turn times for every schedule that has at least one non-zero turn
        ' boundary.
        mSQL = "select distinct c.CodHorario,c.CodigoCJEF,j.Turno1Inicio,j.Turno1Fim,j.Turno2Inicio,j.Turno2Fim"

        mSQL = mSQL & " from  CPA_HORARIO c, CPA_HORARIO_JORNADA j"
        mSQL = mSQL & " Where c.CodEmpHorario = j.CodEmpHorario"
        mSQL = mSQL & " and c.CodHorario=j.CodHorario"
        mSQL = mSQL & " and (j.Turno1Inicio>0 or j.Turno1Fim>0 or j.Turno2Inicio>0 or j.Turno2Fim>0)"
        ' The sort decides which row survives for each CodigoCJEF, because only the first is
        ' inserted. Among equal first turns, the later second-turn start wins because of the
        ' descending key.
        mSQL = mSQL & " order by c.CodigoCJEF,j.Turno1Inicio,j.Turno1Fim,j.Turno2Inicio desc ,j.Turno2Fim"

        With CR77Lib.oSQL
            ' This is the one call here that passes True to CR_Traduz.
            If .CR_Traduz(mSQL, True) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "sACJEFGeraTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While Not mDset.EOF
            mSQL = "Select * from CPA_ACJEF_TR2 where Competencia =%" & mCompetencia
            ' Checks whether this CodigoCJEF already has a row for the month.
            mSQL = mSQL & " and CodHorario=$[" & mDset.Fields("CodigoCJEF").Value & "]"

            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset_AUX = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "sACJEFGeraTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' A CodigoCJEF that is already present is skipped, so each code keeps the times of its
            ' first row in the sort.
            If mDset_AUX.EOF Then
                mSQL = "INSERT INTO CPA_ACJEF_TR2 VALUES("
                mSQL = mSQL & "%" & mCompetencia
                mSQL = mSQL & ",%" & mDset.Fields("CodigoCJEF").Value
                ' Turn boundaries are converted by ConvInt2Hora before storage and land in the
                ' Entrada, IntervaloInicio, IntervaloFim and Saida positions that the ACJEF export
                ' reads.
                mSQL = mSQL & ",$[" & mCadHorario.ConvInt2Hora(mDset.Fields("Turno1Inicio").Value, "")
                mSQL = mSQL & "],$[" & mCadHorario.ConvInt2Hora(mDset.Fields("Turno1Fim").Value, "")
                mSQL = mSQL & "],$[" & mCadHorario.ConvInt2Hora(mDset.Fields("Turno2Inicio").Value, "")
                mSQL = mSQL & "],$[" & mCadHorario.ConvInt2Hora(mDset.Fields("Turno2Fim").Value, "") & "])"

                With CR77Lib.oSQL
                    If .CR_Traduz(mSQL, False) Then
                        mCnx.Execute(.CR_SQLGerado, , -1)
                    Else
                        Err.Raise(1019, ctObj & "sACJEFGeraTR2", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                    End If
                End With

            End If
            ' The per-code check recordset is closed on every pass, whether or not a row was
            ' inserted.
            mDset_AUX.Close()

            mDset.MoveNext()
            DoEvents6()

        Loop
        mDset.Close()
        mDset = Nothing

    End Sub

    Private Sub sACJEFGeraTR3(ByVal pFilial As Short)

        ' Rebuilds CPA_ACJEF_TR3 for the DataInicio to DataFim months. It reads each time image of
        ' the company's filial employees in the period and folds that day's occurrences into one
        ' journey record. Each record is saved through ACJEFGravaTR3.
        Dim mCadHorario As o77CadHorario = New o77CadHorario
        Dim mACJEFTR3 As o77ACJEFTR3 = New o77ACJEFTR3
        Dim mSQL As String = ""
        Dim mDset As Recordset
        Dim mDset_OC As Recordset
        Dim mValor As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "sACJEFGeraTR3", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "sACJEFGeraTR3", , ctErr)
        End If

        ' Both ends of the range are formatted as YYYYMM, so whole months are cleared even when
        ' the period starts or ends mid-month.
        mSQL = "DELETE FROM CPA_ACJEF_TR3 WHERE Competencia >=%" & Format6(DataInicio, "YYYYMM", 0, 0) & " and Competencia <=% " & Format6(DataFim, "YYYYMM", 0, 0)
        Dim mFaltas As Short
        Dim mTotal As Integer
        Dim mFatorAtzPrc As Single
        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Err.Raise(1019, ctObj & "sACJEFGeraTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        ' Counts the same rows the loop below will visit, only to scale the progress bar.
        mSQL = "SELECT COUNT(I.CodPessoa) as total "
        mSQL = mSQL & " FROM CPA_IMAGEM_PONTO I, CPA_HORARIO H," & " PESSOA_FISICA P,EMPRESA_DESCRITOR ED, MATRICULA_EXTERNA M"
        mSQL = mSQL & " WHERE I.CodHorario = H.CodHorario"
        mSQL = mSQL & " AND H.CodEmpHorario= ED.dcrCodEmpHorar"
        mSQL = mSQL & " AND I.CodPessoa=P.pfiCodPessoa"
        mSQL = mSQL & " AND I.CodPessoa=M.mteCodPessoa"
        mSQL = mSQL & " AND ED.dcrCodEmpresa=$[" & mCodEmpresa & "]"
        mSQL = mSQL & " AND M.mteNroFilial=%" & pFilial
        mSQL = mSQL & " AND (I.DataMarcada >=@" & DataInicio
        mSQL = mSQL & " AND I.DataMarcada <=@" & DataFim & ")"

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "sACJEFGeraTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        mTotal = 0
        ' With 200 images the factor is 0.5, so each processed image adds half a point of
        ' progress.
        If Val(mDset.Fields("Total").Value) > 0 Then
            mFatorAtzPrc = 100 / mDset.Fields("Total").Value
        End If
        mDset.Close()

        ' Same joins as the count, plus the schedule's CJEF code and the person's PIS, ordered by
        ' person and image index.
        mSQL = "SELECT I.*, H.CodigoCJEF,P.pfiPISNumeroDigito "
        mSQL = mSQL & " FROM CPA_IMAGEM_PONTO I, CPA_HORARIO H," & " PESSOA_FISICA P,EMPRESA_DESCRITOR ED, MATRICULA_EXTERNA M"
        mSQL = mSQL & " WHERE I.CodHorario = H.CodHorario"
        mSQL = mSQL & " AND H.CodEmpHorario= ED.dcrCodEmpHorar"
        mSQL = mSQL & " AND I.CodPessoa=P.pfiCodPessoa"
        mSQL = mSQL & " AND I.CodPessoa=M.mteCodPessoa"
        mSQL = mSQL & " AND ED.dcrCodEmpresa=$[" & mCodEmpresa & "]"
        mSQL = mSQL & " AND M.mteNroFilial=%" & pFilial
        mSQL = mSQL & " AND (I.DataMarcada >=@" & DataInicio
        mSQL = mSQL & " AND I.DataMarcada <=@" & DataFim & ")"
        mSQL = mSQL & " ORDER BY I.CodPessoa,I.Indice"

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "sACJEFGeraTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        Do While Not mDset.EOF

            ' Fetches the occurrences of this image by person, Competencia and index, ordered by
            ' occurrence code.
            mSQL = "SELECT O.*"
            mSQL = mSQL & " FROM CPA_OCORRENCIA_PONTO O"
            mSQL = mSQL & " WHERE O.CodPessoa = %" & mDset.Fields("CodPessoa").Value
            mSQL = mSQL & " AND O.Competencia=%" & mDset.Fields("Competencia").Value
            mSQL = mSQL & " AND O.Indice = %" & mDset.Fields("Indice").Value
            mSQL = mSQL & " ORDER BY O.Indice, O.CodOcorrencia"

            With CR77Lib.oSQL
                If .CR_Traduz(mSQL, False) Then
                    mDset_OC = mCnx.Execute(.CR_SQLGerado, , 0)
                Else
                    Err.Raise(1019, ctObj & "sACJEFGeraTR3", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' The absence total restarts for every image.
            mFaltas = 0
            ' An image with no occurrences produces no journey row.
            If Not mDset_OC.EOF Then
                ' Cada jornada parte de um registro limpo
                mACJEFTR3 = New o77ACJEFTR3
                Do While Not mDset_OC.EOF
                    With mACJEFTR3
                        ' Key and header fields are reassigned on every occurrence pass with the
                        ' same image values, so they hold whatever the last pass wrote.
                        .NroPIS = mDset.Fields("pfiPISNumeroDigito").Value
                        .Competencia = mDset.Fields("Competencia").Value
                        .DataInicio = mDset.Fields("DataMarcada").Value
                        .CodHorario = mDset.Fields("CodigoCJEF").Value
                        .HoraInicio = "" & mDset.Fields("T1Entrada").Value
                        ' The occurrence value is converted once here and reused by every case
                        ' that stores an hour.
                        mValor = mCadHorario.ConvInt2Hora(mDset_OC.Fields("ValorOcorrencia").Value, "")
                        ' Codes 4 and 5 fill the day and night hours. Codes 8 to 11 fill overtime
                        ' slots 1 to 4 with mode D, and codes 12 to 15 fill the same slots with
                        ' mode N. Any other code only refreshes the common fields.
                        Select Case mDset_OC.Fields("CodOcorrencia").Value
                            Case 4
                                .HorasDiurnas = mValor
                            Case 5
                                .HorasNoturnas = mValor
                            Case 3, 6
                                ' Codes 3 and 6 are summed as raw values and converted only once
                                ' after the loop. Values of 30 and 15 give 45, which ConvInt2Hora
                                ' then formats.
                                mFaltas = mFaltas + mDset_OC.Fields("ValorOcorrencia").Value
                            Case 8
                                .HE1 = mValor
                                .HE1Perc = "0"
                                .HE1Modo = "D"
                            Case 9
                                .HE2 = mValor
                                .HE2Perc = "0"
                                .HE2Modo = "D"
                            Case 10
                                .HE3 = mValor
                                .HE3Perc = "0"
                                .HE3Modo = "D"
                            Case 11
                                .HE4 = mValor
                                .HE4Perc = "0"
                                .HE4Modo = "D"
                            Case 12
                                ' Codes 8 and 12 share slot 1, and later codes overwrite earlier
                                ' ones. With both present, the code 12 row comes second in the
                                ' sort, so HE1 ends with mode N.
                                .HE1 = mValor
                                .HE1Perc = "0"
                                .HE1Modo = "N"
                            Case 13
                                .HE2 = mValor
                                .HE2Perc = "0"
                                .HE2Modo = "N"
                            Case 14
                                .HE3 = mValor
                                .HE3Perc = "0"
                                .HE3Modo = "N"
                            Case 15
                                .HE4 = mValor
                                .HE4Perc = "0"
                                .HE4Modo = "N"
                        End Select

                        ' The balance is set to 0000 and the compensation to the crHorasAMaior
                        ' value for every journey.
                        .SaldoHoras = "0000"
                        .Compensacao = crEnumPtoCompensacao.crHorasAMaior
                    End With
                    mDset_OC.MoveNext()
                    DoEvents6()
                Loop
                ' The absence sum is converted after the loop, so all absence codes are counted
                ' before the value is stored.
                mACJEFTR3.HorasFaltas = mCadHorario.ConvInt2Hora(mFaltas, "")
                ' The save is an upsert on Competencia, PIS and journey date, so two images of the
                ' same day for one PIS leave only the later one.
                ACJEFGravaTR3(mACJEFTR3)
            End If
            mDset_OC.Close()

            mDset.MoveNext()
            DoEvents6()

            mTotal = mTotal + 1
            ' Progress moves once per image, including images that had no occurrences.
            CR77Lib.oProgresso.CR_SetProgresso("", CShort(mTotal * mFatorAtzPrc))
        Loop

        mDset.Close()
        mDset = Nothing

    End Sub

    Public Sub AFDAtualizaTR3Web(ByVal oAFDTR3 As o77AFDTR3)
        ' Sets Situacao on the single web mark with this Competencia, PIS, date and hour. The hour
        ' is used exactly as given, with no 2400 rewrite.
        Dim mSQL As String = ""

        ' Testa se os atributos obrigatorios foram definidos
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AFDAtualizaTR3Web", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AFDAtualizaTR3Web", , ctErr)
        End If

        mSQL = "Update WEB_CPA_AFD_TR3 set situacao = %" & oAFDTR3.Situacao
        mSQL = mSQL & " where Competencia = %" & oAFDTR3.Competencia
        mSQL = mSQL & " and NroPIS = $[" & oAFDTR3.NroPIS & "]"
        mSQL = mSQL & " and DataMarcacao = @" & oAFDTR3.DataMarcacao
        mSQL = mSQL & " and HoraMarcacao = $[" & oAFDTR3.HoraMarcacao & "]"

        With CR77Lib.oSQL
            If .CR_Traduz(mSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "AFDAtualizaTR3Web", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub
End Class
