' Imports a fixed-width time-clock text file into the database and hosts the main MDI window's
' menu setup and screen tracking. fImporta reads the file twice. The first pass only checks the
' header line and derives the competence (year and month) and the pay period. The second pass
' writes the header and every type-3 punch record through the shared oAFDMgr, logging problems to
' an oResumo summary file. It then inserts one pending-processing row per person and period index
' that is not already in CPA_PROC_PENDENTE.
Option Strict Off
Option Explicit On

Imports CR77Lib
Imports VBLibrary.VB6FileMethods
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class MDIPonto
    Inherits VBLibrary.VB6MdiForm
    Private mNroTela As Short = 0

    ''' <summary>
    ''' Shared by fImporta: its Competencia must be set before BuscaAFDTR1 and the record writes, so
    ''' all of them use the same competence.
    ''' </summary>
    Private oAFDMgr As New o77AFDGerenciador
    Private oCadDisp As New o77CadDispositivo
    ''' <summary>
    ''' Holds the summary log file name built in fImporta, which also assigns it to
    ''' oResumo.CR_NomeArquivo.
    ''' </summary>
    Private sArquivo As String = ""

    'Exigido pelo Windows Form Designer

    Public WithEvents mnuCadOpc_016 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuOperProcOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuOperProcOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuOperProcOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_010 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_012 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_013 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_015 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_016 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_017 As VBLibrary.VB6Menu
    Public WithEvents mnuOperOpc_018 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_010 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_011 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_012 As VBLibrary.VB6Menu
    Public WithEvents mnuCustomOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_002 As VBLibrary.VB6Menu

    ''' <summary>
    ''' The constructor runs InitializeComponents, which groups the individual menu items into
    ''' control arrays. ObjectIsInitializing is set while that happens.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        mnuArqOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuArqOpc_000, mnuArqOpc_002, mnuArqOpc_003, mnuArqOpc_004, mnuArqOpc_006})
        mnuCadOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCadOpc_000, mnuCadOpc_001, mnuCadOpc_002, mnuCadOpc_003, mnuCadOpc_005, mnuCadOpc_007, mnuCadOpc_008, mnuCadOpc_009, mnuCadOpc_010, mnuCadOpc_011, mnuCadOpc_012, mnuCadOpc_013, mnuCadOpc_014, mnuCadOpc_015, mnuCadOpc_016, mnuCadOpc_017})
        mnuOperOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuOperOpc_000, mnuOperOpc_001, mnuOperOpc_002, mnuOperOpc_003, mnuOperOpc_005, mnuOperOpc_007, mnuOperOpc_008, mnuOperOpc_010, mnuOperOpc_012, mnuOperOpc_013, mnuOperOpc_015, mnuOperOpc_016, mnuOperOpc_017, mnuOperOpc_018, mnuOperOpc_019})
        mnuOperProcOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuOperProcOpc_000, mnuOperProcOpc_001, mnuOperProcOpc_002})
        mnuUtilOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuUtilOpc_000, mnuUtilOpc_001, mnuUtilOpc_002, mnuUtilOpc_003, mnuUtilOpc_005, mnuUtilOpc_006, mnuUtilOpc_007, mnuUtilOpc_009})
        mnuRelatOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuRelatOpc_001, mnuRelatOpc_003, mnuRelatOpc_005, mnuRelatOpc_006, mnuRelatOpc_007, mnuRelatOpc_008, mnuRelatOpc_009, mnuRelatOpc_010, mnuRelatOpc_011, mnuRelatOpc_012, mnuRelatOpc_013, mnuRelatOpc_014, mnuRelatOpc_016, mnuRelatOpc_017})
        mnuCustomOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCustomOpc_000})
        mnuAjuOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuAjuOpc_000, mnuAjuOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the whole file has been read and the pending rows step has run. It returns
    ''' False if the first line is not a header, if the header date cannot be formatted, or if any
    ''' runtime error occurs. Records before a failure are already written, because each one is
    ''' saved as it is read.
    ''' </summary>
    Function fImporta(ByRef sCaminho As String) As Boolean
        Dim oPessoa As o77PessoaPto
        Dim oCadPessoa As New o77CadPessoa
        Dim cPeriodo As New o77Periodo
        Dim oCadHorario As New o77CadHorario
        Dim oAFD1 As New o77AFDTR1
        Dim oAFD2 As New o77AFDTR2
        Dim oAFD3 As New o77AFDTR3
        Dim oAFD4 As New o77AFDTR4
        Dim oAFD5 As New o77AFDTR5
        Dim oAFD9 As New o77AFDTR9

        'SCC0029
        On Error GoTo ERRO

        fImporta = False

        ' Gets a free file number for the first pass. The same variable receives a new number for
        ' the second pass.
        Dim iArq As Short = FreeFile6(0)

        Dim sLinha As String = ""
        Dim sTir1 As String = ""
        Dim sTipoReg As String = ""
        Dim dDataMarcacao As String = ""
        Dim sHoraMarcacao As String = ""
        Dim sPIS As String = ""
        Dim iLin As Integer
        Dim iSeq, iLinTR3 As Integer
        Dim dAux As String = ""
        Dim dAux1 As String = ""
        Dim dAux2 As String = ""

        Dim lstDias As New List(Of TD_DiasProc)
        Dim itDias As TD_DiasProc
        Dim lstComp As New List(Of Integer)

        'Testar o arquivo e obter a competência

        FileOpen6(iArq, sCaminho, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        'Começa a leitura do arquivo para detectar qual competência
        sLinha = FileLineInput6(iArq)
        ' A valid file must start with nine zeros on its first line. Otherwise the file is closed
        ' and the import stops with False.
        If Strings.Left(sLinha, 9) <> "000000000" Then
            'Caso o arquivo seja inválido fecha o arquivo
            fImporta = False
            FileClose6(iArq)
            Exit Function
        End If

        'Getting the month of the report
        dAux2 = CR_f77FormataData(Mid(sLinha, 205, 8))

        ' An empty formatted header date means the date at columns 205 to 212 could not be read,
        ' so the import stops.
        If dAux2 = "" Then
            fImporta = False
            FileClose6(iArq)
            Exit Function
        End If

        'Estiver usando competência, calcula o período conforme competência
        Dim iCompAtual As Integer
        ' Competence as a year-month integer. For example, a header date in March 2015 gives
        ' 201503.
        iCompAtual = Format6(dAux2, "YYYYMM", 0, 0)

        'Fecha o arquivo
        FileClose6(iArq)

        Dim rRS As ADODB.Recordset
        Dim sSQL As System.Text.StringBuilder
        Dim lCodPessoa As Long
        Dim iIndice As Short

        ' The person lookup shares the application's database connection and database class.
        With oCadPessoa
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        'Buscando o período de apuração
        cPeriodo.Monta(iCompAtual, oRegParam.DiaFechamPonto)

        ' Text forms of the period bounds built by cPeriodo.Monta from the competence and the
        ' closing day. They are reused in comparisons and in the log.
        Dim sDataFechIni As String = Format6(cPeriodo.DataInicio, "dd/mm/yyyy", 0, 0)
        Dim sDataFechFin As String = Format6(cPeriodo.DataTermino, "dd/mm/yyyy", 0, 0)

        'Validando o período do ponto, conforme global
        If CDate6(dAux2) >= CDate6(sDataFechIni) And CDate6(dAux2) <= CDate6(sDataFechFin) Then
        ElseIf CDate6(dAux2) < CDate6(sDataFechIni) Then
            ' The header date falls before the period, so the previous month's competence is used
            ' and the period is rebuilt. Only one shift is made, and the result is not checked
            ' again.
            iCompAtual = Format6(DateAdd6("m", -1, dAux2), "YYYYMM", 0, 0)
            cPeriodo.Monta(iCompAtual, oRegParam.DiaFechamPonto)

            sDataFechIni = Format6(cPeriodo.DataInicio, "dd/mm/yyyy", 0, 0)
            sDataFechFin = Format6(cPeriodo.DataTermino, "dd/mm/yyyy", 0, 0)
        ElseIf CDate6(dAux2) > CDate6(sDataFechFin) Then
            ' The header date falls after the period, so the next month's competence and its
            ' period are used instead.
            iCompAtual = Format6(DateAdd6("m", 1, dAux2), "YYYYMM", 0, 0)
            cPeriodo.Monta(iCompAtual, oRegParam.DiaFechamPonto)

            sDataFechIni = Format6(cPeriodo.DataInicio, "dd/mm/yyyy", 0, 0)
            sDataFechFin = Format6(cPeriodo.DataTermino, "dd/mm/yyyy", 0, 0)
        End If

        oResumo = New CRResMgr80.CRGerenciadorResumos
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp

            ' Log name is "Log", the competence, an underscore and the current time, for example
            ' "Log201503_" followed by the time digits.
            sArquivo = "Log" & iCompAtual & "_" & Format6(TimeOfDay, "HHMMSS", 0, 0)
            .CR_NomeArquivo = sArquivo

            .CR_Formato = 0
            .CR_NroEstacao = HSIS.NroEstacao
        End With

        oResumo.CR_GravaTexto("* Período do Ponto: " & sDataFechIni & " - " & sDataFechFin)

        ' Must come before BuscaAFDTR1 so the header object belongs to this competence.
        oAFDMgr.Competencia = iCompAtual

        'Montando o objeto pai de arquivo
        oAFD1 = oAFDMgr.BuscaAFDTR1

        ' The sequence stays 1 for the whole run. It is stored on the header and shown in the
        ' error log.
        iSeq = 1
        iArq = FreeFile6(0)

        FileOpen6(iArq, sCaminho, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        iLinTR3 = 0
        sTir1 = ""
        ' Second pass. The header line is stored and skipped, lines whose column 10 is not "3" are
        ' ignored, and punch lines become TR3 records.
        Do While Not EOF6(iArq)
            sLinha = FileLineInput6(iArq)
            iLin = iLin + 1
            dAux = Strings.Left(sLinha, 9)

            ' Header fields are read from fixed columns: employer type at 11, document at 12 to
            ' 25, and so on up to the generation time at 229 to 232.
            If dAux = "000000000" Then
                With oAFD1
                    .TipoEmpregador = Mid(sLinha, 11, 1)
                    .CNPJCPF = Mid(sLinha, 12, 14)
                    .CEI = Mid(sLinha, 26, 12)
                    .RazaoSocial = Trim(Mid(sLinha, 38, 150))
                    .NroFabREP = Mid(sLinha, 188, 17)
                    .DataInicial = CR_f77FormataData(Mid(sLinha, 205, 8))
                    .DataFinal = CR_f77FormataData(Mid(sLinha, 213, 8))
                    .DataGeracao = CR_f77FormataData(Mid(sLinha, 221, 8))
                    .HoraGeracao = Mid(sLinha, 229, 4)
                    .Competencia = iCompAtual
                    .Sequencia = iSeq
                End With

                oAFDMgr.AFDGravaTR1(oAFD1)
                GoTo ProxLinha
            End If

            'Buscando apenas os registros TR3 para montar a Prévia
            sTipoReg = Mid(sLinha, 10, 1)

            If sTipoReg <> "3" Then GoTo ProxLinha

            ' The punch date is read from columns 11 to 18.
            dDataMarcacao = CR_f77FormataData(Mid(sLinha, 11, 8))

            ' A malformed date is logged and the record is skipped.
            If Not CR77Lib.oLib.CR_fIsDate(dDataMarcacao) Then
                oResumo.CR_GravaTexto("* Data mal formada: " & dDataMarcacao & "  (" & sLinha & ")")
                GoTo ProxLinha
            End If

            ' The punch time is read from columns 19 to 22. An invalid time is still saved with
            ' the record.
            sHoraMarcacao = Mid(sLinha, 19, 4)

            ' A malformed time is only logged.
            If Not oCadHorario.ValidaHora(sHoraMarcacao) Then
                oResumo.CR_GravaTexto("* Hora mal formada: " & sHoraMarcacao & "  (" & sLinha & ")")
            End If

            ' The PIS is read from columns 23 to 34 and normalized before lookup.
            sPIS = CR_f77TrataPIS(Mid(sLinha, 23, 12))

            ' sTir1 holds the last PIS looked up. Consecutive lines for the same PIS do only one
            ' database search, and a missing person is logged once per run of such lines.
            If sPIS <> sTir1 Then
                oPessoa = oCadPessoa.BuscaPIS(sPIS)
                If oPessoa Is Nothing Then
                    oResumo.CR_GravaTexto("* PIS inexistente: " & sPIS & "  (" & sLinha & ")")
                End If
                sTir1 = sPIS
            End If
            ' Lines whose person was not found are skipped. They produce neither a TR3 record nor
            ' a pending entry.
            If oPessoa Is Nothing Then GoTo ProxLinha

            With oAFD3
                .Competencia = iCompAtual
                .DataMarcacao = dDataMarcacao

                '27/04/2015
                '10/2014 não mostra processamentos de abril em maio (a partir de 25/04, por exemplo
                'Caso a competência for diferente do mês de apuração, faz os ajustes necessários
                If CDate6(.DataMarcacao) >= CDate6(sDataFechIni) And CDate6(.DataMarcacao) <= CDate6(sDataFechFin) Then
                    'Tudo bem
                ElseIf CDate6(.DataMarcacao) < CDate6(sDataFechIni) Then
                    ' Each punch gets its own competence. A date before the period moves to the
                    ' previous month, and a date after it moves to the next month.
                    .Competencia = Format6(DateAdd6("m", -1, .DataMarcacao), "YYYYMM", 0, 0)
                ElseIf CDate6(.DataMarcacao) > CDate6(sDataFechFin) Then
                    .Competencia = Format6(DateAdd6("m", 1, .DataMarcacao), "YYYYMM", 0, 0)
                End If

                .HoraMarcacao = sHoraMarcacao
                .NroPIS = sPIS
                .CodPessoa = oPessoa.CodPessoa
            End With

            oAFDMgr.AFDGravaTR3(oAFD3)
            iLinTR3 = iLinTR3 + 1

            ' Keeps the person, the period index from cPeriodo.GetIndice and the date. lstComp is
            ' filled at the same position with that punch's competence.
            itDias.CodPes = oPessoa.CodPessoa
            itDias.Indice = cPeriodo.GetIndice(dDataMarcacao)
            itDias.Data = dDataMarcacao

            lstDias.Add(itDias)
            lstComp.Add(oAFD3.Competencia)
ProxLinha:
        Loop

        fImporta = True

        ' Compares the TR3 count reported by oAFD9 with the number of TR3 lines actually saved.
        oResumo.CR_GravaTexto("AFD-R3 informados: " & oAFD9.QuantosTR3 & " Lidos: " & iLinTR3)

        sSQL = New System.Text.StringBuilder
        lCodPessoa = 0
        iIndice = 0

        If lstDias.Count > 0 Then
            For i As Integer = 0 To lstDias.Count - 1
                itDias = lstDias.Item(i)

                ' Only the first entry of each consecutive run with the same person and index is
                ' checked. For example, entries (10,3), (10,3), (10,4) lead to two queries, each
                ' using that entry's competence.
                If lCodPessoa <> itDias.CodPes Or iIndice <> itDias.Indice Then
                    lCodPessoa = itDias.CodPes
                    iIndice = itDias.Indice
                    'Verificando se já existe essa pendência na tabela
                    sSQL.Clear()
                    sSQL.Append(String.Format("Select indice FROM CPA_PROC_PENDENTE WHERE CodPessoa = {0} And Competencia = {1} And Indice = {2}", itDias.CodPes, lstComp.Item(i), itDias.Indice))
                    rRS = HSIS.BDConexao.Execute(sSQL.ToString, , 0)
                    ' The pending row is inserted only when none exists for that person,
                    ' competence and index. Its origin is fixed at 3.
                    If rRS.EOF Then
                        sSQL.Clear()
                        sSQL.Append(String.Format("INSERT INTO CPA_PROC_PENDENTE (Competencia, CodPessoa, Indice, DiaPendente, Origem) VALUES ({0}, {1},{2}, {3}, 3)", lstComp.Item(i), itDias.CodPes, itDias.Indice, CR77Lib.oLib.CR_fFormatData(itDias.Data, HSIS.BDClasse)))
                        Call HSIS.BDConexao.Execute(sSQL.ToString)
                    End If
                    rRS.Close()
                End If
            Next
        End If

SAIDA:
        ' Shared exit for success and error. It closes the second-pass file.
        If iArq > 0 Then FileClose6(iArq)

        Exit Function

        'Isso não deve ocorrer, mas caso ocorra, vai sair com mensagem
        'genérica de erro
        'SCC0029
ERRO:
        ' Shows the error, logs the values being processed at the time of the failure, then
        ' resumes at SAIDA so the file is closed.
        fImporta = False
        CR_s77ExibeMsg(Err, "Importação")
        If Not oResumo Is Nothing Then oResumo.CR_GravaTexto("*  Seq: " & iSeq & ", PIS: " & sPIS & ", DataMarcacao: " & dDataMarcacao & ", Hora: " & sHoraMarcacao)
        Resume SAIDA
        Resume
    End Function

    ''' <summary>
    ''' True only when the CPA_PROC_PENDENTE table exists.
    ''' </summary>
    Function fVerificaSP() As Boolean
        fVerificaSP = True
        If Not fSeJaExisteTabela("CPA_PROC_PENDENTE") Then fVerificaSP = False
        Exit Function
    End Function

    ''' <summary>
    ''' Probes for a column by running a SELECT on it. Any error, including a missing table, makes
    ''' the result False.
    ''' </summary>
    Function fSeJaExisteColuna(ByVal pTabela As String, ByVal pColuna As String) As Boolean
        'SCC0029
        On Error GoTo ERRO
        Dim sSQL As String
        sSQL = "SELECT " & pColuna & " FROM " & pTabela
        HSIS.BDConexao.Execute(sSQL)
        fSeJaExisteColuna = True
SAIDA:
        Exit Function
ERRO:
        fSeJaExisteColuna = False
        Resume SAIDA
    End Function

    ''' <summary>
    ''' Moving the window can change which monitor it is on.
    ''' </summary>
    Private Sub MDIPonto_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        GetPosMonitor()
    End Sub

    ''' <summary>
    ''' A resize also reapplies the background image for the current custom ID.
    ''' </summary>
    Private Sub MDIPonto_Resize() Handles MyBase.Resize
        GetPosMonitor()

        CR77LibView.CR_s76SetaImgFundo(HSIS.CustomID)
    End Sub

    ''' <summary>
    ''' With two or more screens, a window whose center lies past the first screen's width is on
    ''' screen 1. For example, with a first screen 1920 wide, X = 1800 and width 400 give a center
    ''' of 2000, so the result is 1.
    ''' </summary>
    Private Sub GetPosMonitor()
        If Screen.AllScreens.Count >= 2 Then
            If Me.Location.X + Me.Size.Width \ 2 > Screen.AllScreens(0).Bounds.Width Then
                FMDINroTela = 1
            Else
                FMDINroTela = 0
            End If
        Else
            FMDINroTela = 0
        End If
    End Sub

    ''' <summary>
    ''' A wait message stays visible while sGeraTabDetalhe runs with account code 0, and it is
    ''' closed afterwards.
    ''' </summary>
    Private Sub MDIPonto_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CrMsgAviso1.Inicializa()
        CrMsgAviso1.Exibe("Aguarde! Gerando chave de acesso...")

        Dim iCodConta As Integer = 0

        sGeraTabDetalhe(iCodConta)

        CrMsgAviso1.Fecha()

    End Sub

    ''' <summary>
    ''' Opens the list of pending processings, which fImporta fills through CPA_PROC_PENDENTE.
    ''' </summary>
    Private Sub ProcessamentosPendentesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessamentosPendentesToolStripMenuItem.Click
        'Apresenta a tela de processamentos pendentes
        f77ListaProcPend.Show()
    End Sub
End Class
