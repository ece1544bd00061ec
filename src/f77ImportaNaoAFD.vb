' Converts a text file of time punches, in a per-device column layout, into the standard record
' set stored through o77AFDGerenciador for one competence. Picking the file derives a layout code
' from its name or falls back to a built-in layout; sMontaLayout turns that layout into the vLOut
' field table, and ExtraiCampo cuts each line by it. cmdConverte_Click checks each line's person,
' date and hour, records accepted punches as T3s and marks their days pending, then writes one T1
' and one T9. Form_Load must run first to connect the layout and manager objects. Rejected lines
' go to a log shown at the end.
Option Strict Off
Option Explicit On
Friend Class f77ImportaNaoAFD
	Inherits VBLibrary.VB6Form
	' Objetivo..: Conversao de marcoes em modelo nao padronizado para modelo padrao,
	' onde os dados do empregador sao lancados no programa  e as marcacoes, que estao
	' em arquivo texto, sao importadas para o banco do SAP.

    Private WithEvents fCadLayout As f77CadLayout
    ''' <summary>
    ''' Log writer created anew on each conversion; the cleanup at SAI checks it for Nothing because
    ''' an error can reach SAI before it is created.
    ''' </summary>
    Private oResumo As CRResMgr80.CRGerenciadorResumos
    ''' <summary>
    ''' Receives the T3, T1 and T9 records; it is connected to the database in Form_Load.
    ''' </summary>
    Private oAFDMgr As New o77AFDGerenciador
    Private oCadLayout As New o77CadLayout
    Private oCadJor As New o77CadHorario
    ''' <summary>
    ''' Filled from index 1 by sMontaLayout; index 0 is left empty and every reader loops from 1 to
    ''' the upper bound.
    ''' </summary>
    Private vLOut() As TD_PtoLayout 'Vetor com o layout de leitura
    ''' <summary>
    ''' True when the file name gave no numeric layout code; cleared when a numeric code is found or
    ''' a layout is chosen in f77CadLayout.
    ''' </summary>
    Private fLOutPadrao As Boolean  'Determina a setagem de um layout padrão, para arquivo gerado pela maioria das grandes empresas.
    ''' <summary>
    ''' Privilege identifier set in Form_Load and checked at the start of each conversion.
    ''' </summary>
    Private sUsrPrivInd As String = ""
	''' <summary>
	''' One entry per accepted punch: the person, the period index of its date and the date itself,
	''' used after reading to mark pending days.
	''' </summary>
	Private Structure TD_DiasProc
		Public Property CodPes As Integer
		Public Property Indice As Short
		Public Property Data As String
	End Structure

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
	
	''' <summary>
	''' Asks for the source file and fills the file labels. CancelError makes a cancelled dialog
	''' raise an error at ShowOpen, so control jumps to DeuErro before any label changes.
	''' </summary>
	Private Sub cmdArqOrigem_Click() Handles cmdArqOrigem.Click
		
        On Error GoTo DeuErro
		Dim iTam As Integer 'Tamanho do arquivo a importar
        Dim sNome As String = ""
		
        With CR77LibConfig.oCmdDialog
            .CancelError = True
            .DialogTitle = "Arquivo movimentos do ponto"
            .Filter = "Texto (*.txt)|*.txt"
            .ShowOpen()
            lblArquivo.Caption = .FileName
            sNome = .FileTitle
        End With
		lblDataArq.Caption = CStr(VBLibrary.VB6Methods.FileDateTime6(lblArquivo.Caption))
		iTam = CInt(FileLen(lblArquivo.Caption))
		lblTamArq.Caption = CStr(iTam)
        ' Estimated record count is the size divided by 25, integer part: a file of 1000 bytes
        ' shows 40.
        lblNroRegs.Caption = CStr(Int(iTam / 25))
        ' Characters 4 to 7 of the file name are taken as the layout code: for a name like
        ' REP0012.txt the text is 0012.
        lblLayout.Caption = Mid(sNome, 4, 4)
		
		' A non-numeric code switches to the built-in layout; a numeric one is looked up to show
		' its device name, and an empty name later blocks the conversion.
		If Not VBLibrary.VB6Methods.IsNumeric6(lblLayout.Caption) Then
            CR77Lib.oErr.CR_ExibeErros(983, "", 16, "Importação", 1)
			lblNomeEquip.Caption = "Setado layout padrão!"
			lblLayout.Caption = ""
			fLOutPadrao = True
		Else
            lblNomeEquip.Caption = fGetNomeLayout(CShort(lblLayout.Caption))
			fLOutPadrao = False
		End If
		
SAI: 
		Exit Sub
		
DeuErro: 
        If Err.Number <> 32755 Then
            CR77Lib.CR_s77ExibeMsg(Err, "Conversão")
        End If

    End Sub
	
	''' <summary>
	''' Code 0 gives an empty name; otherwise the first loaded layout's device name is returned, and
	''' when LayOuts is Nothing no value is assigned, so the function's default value is returned.
	''' </summary>
	Private Function fGetNomeLayout(ByVal pCodigo As Short) As String
		
		If pCodigo = 0 Then
			fGetNomeLayout = ""
		Else
			With oCadLayout
                .Carrega(pCodigo)
                If Not .LayOuts Is Nothing Then
                    fGetNomeLayout = CType(.LayOuts(1), o77Layout).NomeEquipamento
                End If
            End With
		End If
		
	End Function
	
	''' <summary>
	''' Runs the conversion: validates inputs, reads the whole file checking each line, then writes
	''' the pending days, T1 and T9. T3 records are handed to oAFDMgr as lines are accepted, before
	''' the header and trailer.
	''' </summary>
	Private Sub cmdConverte_Click() Handles cmdConverte.Click
		
        Dim tDia As TD_DiasProc
        On Error GoTo DeuErro

		Dim oCadPes As New o77CadPessoa
		Dim oPer As New o77Periodo
		Dim oHorario As New o77Horario
		
		Dim oCadPto As New o77PessoaPto
		Dim oCadFil As New o76Filial
		
        Dim oTR1 As New o77AFDTR1
        Dim oTR3 As New o77AFDTR3
        Dim oTR9 As New o77AFDTR9
		
		Dim lRegsLidos As Integer 'Qtos movimentos lidos.
		Dim iArqOrig As Short 'Arquivo original, sem tratamento.
		Dim sTexto As String = "" 'linha lida.
		Dim iTamArq As Integer 'Tam. do arquivo.
		Dim lTotRegs As Integer 'Qtos registros estimados no arquivo.
		Dim fTamLn As Double 'Tamanho da linha, para o progresso.
		
		Dim bCriticou As Boolean 'Criticou?
		Dim bInterrompe As Boolean
		Dim lRegsLidosOK As Integer
		
		Dim sCEI As String = ""
		Dim sPIS As String = "" 'Texto do PIS
        Dim sData As String = "" 'dd/mm/aaaa
		Dim sHoraGeracao As String = ""
		Dim sItem As String = ""
		Dim sTexto1 As String = "" 'Último item pesquisado.
		
		'Texto do cabeçalho
		Dim sCGCCompleto As String = "" 'CGC formatado
		Dim sCEINumero As String = "" 'CEI numérico
		Dim sRaza As String = ""
		Dim sDiPerIni As String = "" 'Inicio do periodo
		Dim sDiPerFim As String = "" 'Fim do periodo
		Dim iPos1 As Short 'Posicões da tarefa.
		
		Dim vDiasProc As New List(Of TD_DiasProc) 'Lista para processar os pendentes de automático.
		
		' Checa o privilégio do usuário
		If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CType(4, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
		
		' Checks run in order; the first failure shows its message and leaves before anything is
		' opened or written.
		If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            CR77Lib.oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
			Exit Sub
		End If
		
		If lblArquivo.Caption = "" Then
            CR77Lib.oErr.CR_ExibeErros(984, "", 16, "Crítica", 1)
			Exit Sub
		End If
		
		If lblNomeEquip.Caption = "" Then
            CR77Lib.oErr.CR_ExibeErros(985, "", 16, "Crítica", 1)
			Exit Sub
		End If

        Dim oRSTmp As ADODB.Recordset
        Dim oSB As System.Text.StringBuilder
        Dim iCodPessoa As Long
        Dim iIndice As Short
		
		'Carrega competência e dia de corte.
        With oPer
            ' Builds the period from the competence and the closing day; its start and end, as
            ' dd/mm/yyyy, bound every punch date read below.
            .Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), L_LIB.oRegParam.DiaFechamPonto)
            sDiPerIni = VBLibrary.VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            sDiPerFim = VBLibrary.VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With 'oPer
		
		' The log is named after the competence; the same settings are applied again at SAI before
		' it is displayed.
		oResumo = New CRResMgr80.CRGerenciadorResumos
		With oResumo
            .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpREPLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .CR_Formato = CType(0, CRResMgr80.crEnumRESNomeArquivo)
            .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
        End With
		
        lblDataArq.Caption = CStr(VBLibrary.VB6Methods.FileDateTime6(lblArquivo.Caption))
        ' The size comes from the label filled when the file was picked.
        iTamArq = CInt(lblTamArq.Caption)
        If iTamArq = 0 Then
            CR77Lib.oErr.CR_ExibeErros(974, "", 16, "Crítica", 1)
            Exit Sub
        End If
		
		' -1 marks the file as not yet open, so SAI closes it only after FileOpen6 has given a
		' positive number.
		iArqOrig = -1
		
		lTotRegs = CInt(Int(iTamArq / 25))
		If lTotRegs = 0 Then lTotRegs = 1 'Evita fTamLn = Infinity.
		' Progress per line in percent: 40 estimated records give 2.5, so the 10th line read shows
		' 25.
		fTamLn = 100 / lTotRegs

        'Inicializações.
        lRegsLidosOK = 0
        lRegsLidos = 0

        List1.Clear()
        sTexto1 = ""
        ' Seventeen zeros stand until a device-code field is read, so a layout without that field,
        ' such as the built-in one, writes this value as the device number in T3 and T1.
        sCEI = "00000000000000000"

        'Mostra o progresso do processo
        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Conversão dos Movimentos"
            .CR_iTituloProcesso = "Convertendo..."
        End With

        stBar.Panels.Item(1).Text = "Importando..."

        'Conecta, monta o repositório e verifica o REP.
        With oCadFil
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .TotalSet = True
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .MontaSet()
            ' A failed company lookup stops before the file is opened; the CNPJ, CEI and company
            ' name for T1 come from here.
            If .Retorno = 0 Then
                sCGCCompleto = .CGCCompleto
                sCEINumero = .CEINumero
                sRaza = CR77LibLogin.HSIS.NomeEmpresa
            Else 'Sistema inconsistente.
                CR77Lib.oErr.CR_ExibeErros(986, "", 16, "Conversão", 1)
                GoTo SAI
            End If
        End With 'oFil

		With oCadPes
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
		
		'Se abortar o processo, as gravações serão executadas.
		'Como no AFD as gravações devem obedecer certa ordem
		'e a cada T3 deve corresponder um T4, os resumos terão
		'que checar se o movimento foi criticado para, depois
		'de gerados, excluí-los, consistindo, portanto.
        With oAFDMgr
            .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            ' When the box is ticked, AFDLimpaTodo clears the manager's stored data before any
            ' record is written.
            If chkLimpaTudo.Value = 1 Then .AFDLimpaTodo()
        End With

        List1.AddItem("** Período: " & sDiPerIni & " - " & sDiPerFim, -1)
        List1.AddItem("** Log: " & CR77LibLogin.HSIS.DiretorioTemp & "ImpREPLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) & CR77LibLogin.HSIS.NroEstacao, -1)
		oResumo.CR_GravaTexto("Período: " & sDiPerIni & " - " & sDiPerFim)
		' The field table must exist before the loop, since ExtraiCampo reads vLOut.
		sMontaLayout()
		
		'Lê o arquivo original.
		iArqOrig = CShort(VBLibrary.VB6FileMethods.FreeFile6(0))
		VBLibrary.VB6FileMethods.FileOpen6(iArqOrig, lblArquivo.Caption, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		Do While Not VBLibrary.VB6FileMethods.EOF6(iArqOrig)
            sTexto = VBLibrary.VB6FileMethods.FileLineInput6(iArqOrig)
			lRegsLidos = lRegsLidos + 1
			
			' Per line: bInterrompe stays True only if every field passed, and only then is the
			' line recorded; bCriticou becomes True only when a check fails with the stop box
			' ticked, which ends the whole run.
			bCriticou = False
			bInterrompe = True
			
            'Executa para todos os itens do layout.
            For iPos1 = 1 To VBLibrary.VB6ArrayMethods.UBound6(vLOut, 1)

                ' Significado selects each field's role: identifier cases fill sPIS and oCadPto,
                ' date cases fill sData and hour cases fill sHoraGeracao.
                Select Case vLOut(iPos1).Significado

                    'Código do equipamento
                    Case 1
                        sCEI = ExtraiCampo(crEnumLayOutSignificado.crCodigoEquipamento, sTexto)

                    'Crachá
                    Case 2
                        sItem = ExtraiCampo(crEnumLayOutSignificado.crNumeroCracha, sTexto)
                        '2008-2-28 - Checa a existência do crachá, excluindo pessoa e matricula.
                        If sItem <> sTexto1 Then
                            oCadPto = oCadPes.BuscaCracha(sItem)
                            If oCadPto.CodPessoa <> 0 Then
                                sPIS = oCadPto.NroPIS
                            Else
                                oResumo.CR_GravaTexto("Cracha inexistente: " & sItem & "  (" & sTexto & ")")
                                If chkInterrompe.Value = 1 Then bCriticou = True
                                bInterrompe = False
                                ' A failed check leaves the remaining fields unread and goes
                                ' straight to the line's final checks at Proxima.
                                GoTo Proxima
                            End If
                            sTexto1 = sItem
                        End If

                    'Matrícula
                    Case 3
                        sItem = ExtraiCampo(crEnumLayOutSignificado.crNumeroMatricula, sTexto)
                        '2008-2-28 - Checa a existência do crachá, excluindo pessoa e matricula.
                        If sItem <> sTexto1 Then
                            oCadPto = oCadPes.BuscaMatricula(CInt(sItem))
                            If oCadPto.CodPessoa <> 0 Then
                                sPIS = oCadPto.NroPIS
                            Else
                                oResumo.CR_GravaTexto("Matrícula inexistente: " & sItem & "  (" & sTexto & ")")
                                If chkInterrompe.Value = 1 Then bCriticou = True
                                bInterrompe = False
                                GoTo Proxima
                            End If
                            sTexto1 = sItem
                        End If

                    'PIS
                    Case 4
                        sItem = ExtraiCampo(crEnumLayOutSignificado.crNumeroPIS, sTexto)
                        '2008-2-28 - Checa a existência do crachá, excluindo pessoa e matricula.
                        If sItem <> sTexto1 Then
                            '2008-2-12 - Coloca zeros à esquerda para "esticar" o tamanho do PIS a 11 dígitos.
                            sPIS = L_LIB.CR_f77TrataPIS(sItem)
                            ' The PIS is normalised before the search, and the normalised value is
                            ' the one logged and stored in T3.
                            oCadPto = oCadPes.BuscaPIS(sPIS)
                            If oCadPto Is Nothing OrElse oCadPto.CodPessoa = 0 Then
                                oResumo.CR_GravaTexto("PIS inexistente: " & sPIS & "  (" & sTexto & ")")
                                If chkInterrompe.Value = 1 Then bCriticou = True
                                bInterrompe = False
                                GoTo Proxima
                            End If
                            sTexto1 = sItem
                        End If

                    Case 5, 6
                        sItem = ExtraiCampo(vLOut(iPos1).Significado, sTexto)

                    'Data marcação.
                    Case 7
                        ' Raw date text goes through CR_f77FormataData before validation; case 9
                        ' takes already formatted text as it is.
                        sData = L_LIB.CR_f77FormataData(ExtraiCampo(crEnumLayOutSignificado.crDataMarcacao, sTexto))
                        If CR77Lib.oLib.CR_fIsDate(sData) = False Then
                            oResumo.CR_GravaTexto("Data mal formada: " & sData & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If

                        ' Rejects dates outside the period: with a period starting 16/01, a date
                        ' of 10/01 has a day difference of 6 to the start, above 0; a date after
                        ' the end has a negative difference to the end.
                        If VBLibrary.VB6VariantMethods.DateDiff6("d", CType(sData, Object), CType(sDiPerIni, Object), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) > 0 Or VBLibrary.VB6VariantMethods.DateDiff6("d", CType(sData, Object), CType(sDiPerFim, Object), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) < 0 Then
                            oResumo.CR_GravaTexto("Marcação fora do período: " & sData & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If

                    'Hora marcação.
                    Case 8
                        sHoraGeracao = ExtraiCampo(crEnumLayOutSignificado.crHoraMarcacao, sTexto)

                        ' The hour text is validated by oCadJor before the line can be accepted.
                        If Not oCadJor.ValidaHora(sHoraGeracao) Then
                            oResumo.CR_GravaTexto("Hora mal formada: " & sHoraGeracao & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If

                    'Data marcação formatada.
                    Case 9
                        sData = ExtraiCampo(crEnumLayOutSignificado.crDataMarcacaoFormatada, sTexto)
                        If CR77Lib.oLib.CR_fIsDate(sData) = False Then
                            oResumo.CR_GravaTexto("Data mal formada: " & sData & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If

                        If VBLibrary.VB6VariantMethods.DateDiff6("d", CType(sData, Object), CType(sDiPerIni, Object), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) > 0 Or VBLibrary.VB6VariantMethods.DateDiff6("d", CType(sData, Object), CType(sDiPerFim, Object), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) < 0 Then
                            oResumo.CR_GravaTexto("Marcação fora do período: " & sData & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If

                    'Hora marcação formatada.
                    Case 10
                        sHoraGeracao = ExtraiCampo(crEnumLayOutSignificado.crHoraMarcacaoFormatada, sTexto)

                        If Not oCadJor.ValidaHora(sHoraGeracao) Then
                            oResumo.CR_GravaTexto("Hora mal formada: " & sHoraGeracao & "  (" & sTexto & ")")
                            If chkInterrompe.Value = 1 Then bCriticou = True
                            bInterrompe = False
                            GoTo Proxima
                        End If
                        ' Formatted hours are stored without the separator: 08:30 becomes 0830.
                        sHoraGeracao = Strings.Left(sHoraGeracao, 2) & Mid(sHoraGeracao, 4, 2)

                    Case Else
                        sItem = ExtraiCampo(vLOut(iPos1).Significado, sTexto)
                End Select
                ' Lets the form and the progress window process pending events between fields.
                VBLibrary.VB6Methods.DoEvents6()
            Next iPos1

' Reached by every line, including those that jumped here. sPIS survives from earlier lines; when
' it is blank the line is logged with the matrícula held in oCadPto and is not recorded.
Proxima: 
			'A faxina.
            If Trim(sPIS) = "" Then
                oResumo.CR_GravaTexto("Nro PIS não cadastrado, Matricula: " & CStr(oCadPto.Matricula) & "  (" & sTexto & ")")
                If chkInterrompe.Value = 1 Then bCriticou = True
                bInterrompe = False
            End If

            ' Stopping goes to SAI, so the pending days, T1 and T9 are not written, while T3
            ' records already handed to oAFDMgr remain.
            If bCriticou = True Then
                stBar.Panels.Item(1).Text = ""
                List1.AddItem(" ", -1)
                List1.AddItem("Processo interrompido!", -1)
                oResumo.CR_GravaTexto("** Processo interrompido!")
                GoTo SAI
            End If

            ' Accepted line: one T3 is recorded, counted for T9, and its day queued for the
            ' pending list.
            If bInterrompe = True Then
                'Gravações do processo só serão efetuadas ao final.
                With oTR3
                    .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
                    .DataMarcacao = sData
                    .HoraMarcacao = sHoraGeracao
                    .NroPIS = sPIS
                    ' Left keeps at most 17 characters of the device code.
                    .NroFabricaREP = Strings.Left(sCEI, 17)
                    .CodPessoa = oCadPto.CodPessoa
                End With
                oAFDMgr.AFDGravaTR3(oTR3)
                lRegsLidosOK = lRegsLidosOK + 1

                ' Passa o código da pessoa para a lista de pendentes em automático.
                tDia.CodPes = oCadPto.CodPessoa
                tDia.Indice = oPer.GetIndice(sData)
                tDia.Data = sData

                vDiasProc.Add(tDia)

                ' Progress advances only on accepted lines; a True return means the user asked to
                ' stop, and the loop ends but the pending days, T1 and T9 are still written.
                If CR77Lib.oProgresso.CR_SetProgresso("Lendo dados... " & CStr(lRegsLidos), CShort(Fix(fTamLn * lRegsLidos))) Then
                    CR77Lib.oErr.CR_ExibeErros(952, "", 16, "Crítica", 1)
                    List1.AddItem(" ", -1)
                    List1.AddItem("** Processo interrompido!", -1)
                    Exit Do
                End If
            End If
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        ' Marca os dias pendentes no SIS.
        oSB = New System.Text.StringBuilder
        iCodPessoa = 0
        iIndice = 0
        ' Consecutive entries with the same person and period index are checked once; the SELECT
        ' then keeps a row from being inserted again for repeats that are not consecutive or that
        ' came from earlier runs.
        If vDiasProc.Count > 0 Then
            For iLin As Integer = 0 To vDiasProc.Count - 1
                tDia = vDiasProc(iLin)
                If iCodPessoa <> tDia.CodPes Or iIndice <> tDia.Indice Then
                    iCodPessoa = tDia.CodPes
                    iIndice = tDia.Indice
                    oSB.Clear()
                    ' oTR3.Competencia is the value set on the last recorded T3, taken from the
                    ' text box; the list has entries only if at least one T3 was set.
                    oSB.Append(String.Format("Select indice FROM CPA_PROC_PENDENTE WHERE CodPessoa = {0} And Competencia = {1} And Indice = {2}", tDia.CodPes, oTR3.Competencia, tDia.Indice))
                    oRSTmp = CR77LibLogin.HSIS.BDConexao.Execute(oSB.ToString, , 0)
                    If oRSTmp.EOF Then
                        oSB.Clear()
                        ' The date is formatted for the database class in use before it is placed
                        ' in the statement.
                        oSB.Append(String.Format("INSERT INTO CPA_PROC_PENDENTE (Competencia, CodPessoa, Indice, DiaPendente, Origem) VALUES ({0}, {1},{2}, {3}, 3)", _
                                                 oTR3.Competencia, _
                                                 tDia.CodPes, _
                                                 tDia.Indice, _
                                                 CR77Lib.oLib.CR_fFormatData(tDia.Data, CR77LibLogin.HSIS.BDClasse)))
                        CR77LibLogin.HSIS.BDConexao.Execute(oSB.ToString)
                    End If
                End If
            Next
        End If

        'Grava T1
        With oTR1
            ' The header is written after the T3s, with the company data read earlier, the period
            ' bounds and the current date and hour; Sequencia and TipoEmpregador are fixed at 1.
            .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            .Sequencia = 1
            .TipoEmpregador = 1
            .CNPJCPF = sCGCCompleto
            .CEI = sCEINumero
            .RazaoSocial = sRaza
            .NroFabREP = Strings.Left(sCEI, 17)
            .DataInicial = sDiPerIni
            .DataFinal = sDiPerFim
            .DataGeracao = VBLibrary.VB6Methods.Format6(Today, "dd/mm/yyyy", 0, 0)
            ' Current time as hh:mm, passed through CR_f77DesformataHora before storing.
            .HoraGeracao = L_LIB.CR_f77DesformataHora(VBLibrary.VB6Methods.Format6(TimeOfDay, "hh:mm", 0, 0))
        End With
        oAFDMgr.AFDGravaTR1(oTR1)

        'Grava T9
        With oTR9
            .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            .Sequencia = 1
            .QuantosTR2 = 0
            ' Only T3 records are counted, one per accepted line; no T2, T4 or T5 is produced
            ' here.
            .QuantosTR3 = lRegsLidosOK
            .QuantosTR4 = 0
            .QuantosTR5 = 0
        End With
        oAFDMgr.AFDGravaTR9(oTR9)

        'Coloca mensagem na barra de status.
        stBar.Panels.Item(1).Text = "Conversão concluída com sucesso!"

        'Grava fim de processamento no arquivo de log.
        oResumo.CR_GravaTexto("** Conversão concluída com sucesso!")

SAI:

        ' Common exit for success, stop and error: the log is shown if it was created, the file is
        ' closed if it was opened and the progress window is ended.
        If Not oResumo Is Nothing Then
        With oResumo
            .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpREPLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .CR_Formato = CType(0, CRResMgr80.crEnumRESNomeArquivo)
            .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
            .CR_Titulo = "Log da Importação do AFD"
            .CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
            .CR_ExibeResumo(True)
        End With
        End If

        If iArqOrig > 0 Then VBLibrary.VB6FileMethods.FileClose6(iArqOrig)
        'Libera os objetos da memória.
        oCadPes = Nothing
        oCadFil = Nothing
        oPer = Nothing
        CR77Lib.oProgresso.CR_Termina()
        MousePointer = 1

        Exit Sub


' Shows the error, logs it when the log exists and resumes at SAI so the cleanup still runs.
DeuErro:
        CR77Lib.CR_s77ExibeMsg(Err, "Importação")
        Me.stBar.Panels.Item(1).Text = "Conversão interrompido por erro!"
        If Not oResumo Is Nothing Then oResumo.CR_GravaTexto("** Conversão interrompido por erro!")
        Resume SAI
        Resume
		
	End Sub
	
	''' <summary>
	''' Opens the layout form on the current code, 0 when the label is empty since Val returns 0; a
	''' choice made there comes back through fCadLayout_Selecao.
	''' </summary>
	Private Sub cmdLayout_Click() Handles cmdLayout.Click

        fCadLayout = New f77CadLayout
        VBLibrary.VB6Methods.Load6(fCadLayout)
        fCadLayout.Exibe(True, CShort(Val(lblLayout.Caption)))
		
	End Sub
	
	''' <summary>
	''' Only the SAI key acts, unloading the form; any other key falls through to reset the pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		
		On Error GoTo DeuErro
		
		Select Case Button.Key
			
			Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
				
		End Select
		
SAI: 
		MousePointer = 1
		Exit Sub
		
DeuErro: 
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume SAI
		
	End Sub
	
	''' <summary>
	''' Applies the layout chosen in f77CadLayout and drops the built-in layout, so sMontaLayout
	''' will read the stored details of this code.
	''' </summary>
	Private Sub fCadLayout_Selecao(ByVal oLayout As o77Layout) Handles fCadLayout.Selecao
		
		On Error Resume Next
		
		lblLayout.Caption = CStr(oLayout.CodLayout)
		lblNomeEquip.Caption = oLayout.NomeEquipamento
		fLOutPadrao = False
		
SAI: 
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Connects oCadLayout and oAFDMgr to the session database, which fGetNomeLayout, sMontaLayout
	''' and the conversion rely on; no layout is set until a file is picked or one is chosen.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)
		
        fCadLayout = New f77CadLayout
		Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon
		CR77Lib.CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.CONVNAOREP
		
		' Seta os botões da ToolBar
		CRTBAR1.CR_SetBarra("0000000")
		lblLayout.Caption = ""
		fLOutPadrao = False
		With oCadLayout
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With
		With oAFDMgr
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With
		
	End Sub
	
	Private Sub sMontaLayout()
		
		Dim oColDetalhes As New Collection
		Dim oDetLayout As o77LayoutDetalhe
        Dim iLin As Short
		
        ' Rebuilds vLOut on each call, keeping only the empty index 0 before filling.
        ReDim vLOut(0)
		
		'Monta o vetor de leitura.
        If fLOutPadrao Then
            'Layout padrão.
            ReDim Preserve vLOut(5)
            ' Built-in layout: role 2 at positions 1 to 10, role 6 at 11 to 20, role 7 at 21 to 24
            ' and role 8 at 25; index 5 is allocated but keeps default values.
            vLOut(1).PosInicial = 1
            vLOut(1).NroPosicoes = 10
            vLOut(1).Significado = 2
            vLOut(2).PosInicial = 11
            vLOut(2).NroPosicoes = 10
            vLOut(2).Significado = 6
            vLOut(3).PosInicial = 21
            vLOut(3).NroPosicoes = 4
            vLOut(3).Significado = 7
            vLOut(4).PosInicial = 25
            vLOut(4).NroPosicoes = 1
            vLOut(4).Significado = 8
            Exit Sub
        Else
            iLin = 1
            ' Details of the chosen layout are copied in the order the collection returns them,
            ' starting at index 1.
            oColDetalhes = oCadLayout.DetalhesBusca(CShort(lblLayout.Caption), 0)
            For Each oDetLayout In oColDetalhes
                ReDim Preserve vLOut(iLin)
                vLOut(iLin).PosInicial = oDetLayout.PosicaoInicial
                vLOut(iLin).NroPosicoes = oDetLayout.NroPosicoes
                vLOut(iLin).Significado = oDetLayout.Significado

                iLin = iLin + 1
            Next
        End If
		
		oColDetalhes = Nothing
		
	End Sub
	
	''' <summary>
	''' Returns the substring described by the first vLOut entry with the requested role; start 11
	''' and length 10 give characters 11 to 20. A blank line, crSemSignificado or a role absent from
	''' the layout gives an empty string.
	''' </summary>
	Private Function ExtraiCampo(ByVal pIdCampo As crEnumLayOutSignificado, ByVal pTexto As String) As Object
        
		Dim iIndice As Short
        Dim sValor As String = ""
		
		If Trim(pTexto) = "" Or pIdCampo = crEnumLayOutSignificado.crSemSignificado Then
			ExtraiCampo = ""
			Exit Function
		End If
		
		For iIndice = 1 To VBLibrary.VB6ArrayMethods.UBound6(vLOut, 1)
			If vLOut(iIndice).Significado = pIdCampo Then
                sValor = Mid(pTexto, vLOut(iIndice).PosInicial, vLOut(iIndice).NroPosicoes)
                Exit For
            End If
        Next iIndice
        ExtraiCampo = sValor
		
	End Function
	
	''' <summary>
	''' Closes the layout form and releases the managers; errors are ignored so unloading always
	''' completes.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		
		VBLibrary.VB6Methods.Unload6(My.Forms.f77CadLayout)
		oAFDMgr = Nothing
		oCadLayout = Nothing
		
	End Sub
End Class
