' Prints a report of time-clock marks, filtered by a selection formula built from the screen's
' fields. On load the form fills the lotação list from oLot, sets up the matrícula selector and
' proposes the active competence. Leaving the competence field fills the date range from
' Oper.Monta. CRMATR1 stores the chosen person in lCodPessoa. When the toolbar's IMPRIME button
' runs sImprime, it joins the competence, dates, company, selected lotações and person into the
' formula and hands it to the report manager.
Option Strict Off
Option Explicit On

Imports VBLibrary

Friend Class F77RelMarcacoes
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Person code from CRMATR1_Resposta; zero means sImprime adds no person condition.
	''' </summary>
	Dim lCodPessoa As Integer
	Dim nroPrm As Short
	Dim sUsrPrivInd As String = ""
	
	Private oCPonto As New o77CartaoPonto
	Private oLot As New o76Lotacao
	
	Private oCadHor As New o77CadHorario
	Private oJ As o77HorarioJornada
	''' <summary>
	''' Shared by mskCompet_LostFocus and sImprime, which both call Monta with the competence and
	''' the closing day before reading DataInicio and DataTermino.
	''' </summary>
	Private Oper As New o77Periodo
	
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		With oLot
			.CodEmpresa = P_EmpLotac
			.TotalSet = True
			' Unchecked keeps LotAtiva at 1, as in Form_Load; checked sends 0, so the list is
			' rebuilt from a different set.
			.LotAtiva = If(chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			lstLotacao.Clear()
			' MontaSet positions on the first row, and LeProximo advances until Retorno becomes
			' nonzero.
			Do While oLot.Retorno = 0
				' The code is padded to exactly 17 characters so sImprime can recover it with
				' Left(…, 17) and Trim; for example, code "A12" becomes "A12" plus 14 spaces, then
				' " - " and the name.
				lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
		End With
	End Sub
	
	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		Dim i As Short
		
		' The list is hidden while every item is toggled and shown again at the end.
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(i) = False
		Next 
		lstLotacao.Visible = True
	End Sub
	
	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		Dim i As Short
		
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(i) = True
		Next 
		lstLotacao.Visible = True
	End Sub
	
	Private Sub CRDater1_Click() Handles CRDater1.Click
		Me.txDataInicial.Text = Me.CRDater1.Data
	End Sub
	
	Private Sub CRDater2_Click() Handles CRDater2.Click
		Me.txDataFinal.Text = Me.CRDater2.Data
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim nRet As Short
		
		nRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub
	
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		On Error GoTo TrataErro
		
		If Status Then
			lCodPessoa = CRMATR1.CR_oCodPessoa
		Else
			lCodPessoa = 0
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		
saida: 
		Exit Sub
		
TrataErro: 
		' A handler result of 5 resumes at the next statement; any other result leaves through
		' saida.
		If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta") = 5 Then
			Resume Next
		End If
		Resume saida
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error Resume Next
		
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
			Case "IMPRIME"
				Call sImprime()
		End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		Me.Top = 50
		Me.Left = 50
		
		SSTab.Tab = 0
		
		With oCPonto
			.BDClasse = HSIS.BDClasse
			SetaConexao(.BDConexao)
		End With
		
		With MATRIC
			.Candidato = 0
			.Cadastro = 0
			.Pessoa = 0
			.Situacao = 2
			.PermiteSelecao = True
		End With
		
		With oLot
			SetaConexao(.BD)
			.BDClasse = HSIS.BDClasse
			.CodEmpresa = P_EmpLotac
			.TotalSet = True
			.LotAtiva = 1
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			lstLotacao.Clear()
			Do While oLot.Retorno = 0
				lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
		End With
		' If the matrícula selector cannot start, the form unloads right away.
		If Not CR_fStartMATRIC(CRMATR1) Then
			VB6Methods.Unload6(Me)
			Exit Sub
		End If
		
		' The format mask inserts a slash after the fourth character of the active competence.
		mskCompet.Text = VB6Methods.Format6(fBuscaCompAtiva(), "@@@@/@@", 0, 0)
		
		If oRegParam.UsaRateio = 0 Then
			VB6Methods.MsgBox6("Para o correto funcionamento da rotina a importação e processamento das marcações deve ser feita usando a opção de rateio habilitada e configurada.", MsgBoxStyle.Information, "AVISO")
		End If
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		My.Forms.F77RelMarcacoes = Nothing
	End Sub
	
	Private Sub sImprime()
		Dim s As String
		Dim w As CRRelMgr80.CRGerenciadorRelatorios
		Dim lEmpres As Integer
		Dim i As Short
		Dim nErro As Short
		Dim sFormula As String = ""
		Dim OpPonto As New o77Periodo
		Dim pini As String = ""
		Dim pfim As String = ""
		Dim sMatricInt As String = ""
		Dim nCompet As Short
		Dim dDataI As Date
		Dim dDataF As Date
		Dim lfempresa As Integer
		Dim sCodLot As String
		
		On Error GoTo TrataErro
		
		If oLib.CR_fValidaCompetencia(mskCompet.FormattedText) = CRLib80.crEnumValCompetencia.cr1Invalido Then
			nErro = oErr.CR_Msg(535, 16, "Crítica")
			mskCompet.SetFocus()
			GoTo saida
		End If
		
		If Not VB6Methods.IsDate6(txDataInicial.FormattedText) Then
			nErro = oErr.CR_Msg(22, 16, "Crítica")
			txDataInicial.SetFocus()
			' These exits come before the hourglass is set, so skipping the saida cleanup leaves
			' nothing to restore.
			Exit Sub
		End If
		
		If Not VB6Methods.IsDate6(txDataFinal.FormattedText) Then
			nErro = oErr.CR_Msg(22, 16, "Crítica")
			txDataFinal.SetFocus()
			Exit Sub
		End If
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' The period is recomputed from the current competence, because the date fields may have
		' been edited after LostFocus.
		Call Oper.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), oRegParam.DiaFechamPonto)
		
		pini = VB6Methods.Format6(Oper.DataInicio, "dd/mm/yyyy", 0, 0)
		pfim = VB6Methods.Format6(Oper.DataTermino, "dd/mm/yyyy", 0, 0)
		
		' If either typed date falls outside the competence period, the competence condition is
		' dropped and only the date range selects rows. Otherwise both conditions apply, joined by
		' AND.
		If (VB6Methods.CDate6(txDataInicial.FormattedText) < VB6Methods.CDate6(pini)) Or (VB6Methods.CDate6(txDataFinal.FormattedText) > VB6Methods.CDate6(pfim)) Then
			sFormula = ""
		Else
			sFormula = "{CPA_IMAGEM_PONTO.Competencia} = " & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
			sFormula = sFormula & " AND "
		End If
		
		' ...seleciona as marcações conforme o periodo calculado...
		sFormula = sFormula & " {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(" & Year(CDate(txDataInicial.FormattedText)) & "," & Month(CDate(txDataInicial.FormattedText)) & "," & DateAndTime.Day(CDate(txDataInicial.FormattedText)) & ")" & " To Date(" & Year(CDate(txDataFinal.FormattedText)) & "," & Month(CDate(txDataFinal.FormattedText)) & "," & DateAndTime.Day(CDate(txDataFinal.FormattedText)) & ") "
		
		' The company condition is always added.
		sFormula = sFormula & " and {MATRICULA_EXTERNA.MTECODEMPRESA} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		
		sCodLot = ""
		
		' A lotação condition is added only when some items, but not all, are selected. With none
		' or all selected, no lotação filter is applied. For example, selecting 2 of 5 codes gives
		' IN ['A','B'].
		If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
			For i = 0 To lstLotacao.ListCount - 1
				If lstLotacao.Selected(i) = True Then
					sCodLot = sCodLot & "'" & Trim(Strings.Left(lstLotacao.List(i), 17)) & "',"
				End If
			Next 
			' Removes the trailing comma left by the loop.
			sCodLot = Strings.Left(sCodLot, VB6Methods.Len6(sCodLot) - 1)
			sCodLot = " AND {CPA_IMAGEM_PONTO.CODLOTACAO} IN [" & sCodLot & "]"
			sFormula = sFormula & sCodLot
		End If
		
		If lCodPessoa > 0 Then
			sFormula = sFormula & " AND "
			sFormula = sFormula & "{CPA_IMAGEM_PONTO.CODPESSOA} = " & CStr(lCodPessoa)
		End If
		
		' .......................................................................
		' passagem de parametros para o relatorio escolhido
		' .......................................................................
		w = New CRRelMgr80.CRGerenciadorRelatorios
		Call CR_s77SetRPreviewDim(w, "Relatório de Marcações por Lotação")
		' Logon uses the shared connection record before the formula and file name are set.
		w.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		w.SelectionFormula = sFormula
		
		w.ReportFileName = CR_f76MontaNomeExterno("ptoMarcacao.rpt", True, 0)
		' enviando para a tela ou impressora...
		If Not w.Action(1) Then
			' A failed Action shows the manager's own error code and message.
			nErro = oErr.CR_ExibeErros(w.CodErro, w.MsgErro, 16, "Impressão", 0)
		End If
		
saida: 
		
		' Reached both after printing and after a failed competence check.
		oProgresso.CR_Termina()
		
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
TrataErro: 
		nErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
		' Same rule as the other handlers: 5 resumes the next statement, and anything else exits
		' through saida.
		If nErro = 5 Then
			Resume Next
		End If
		
		Resume saida
	End Sub
	
	Private Sub mskCompet_Change() Handles mskCompet.Change
		' Validation runs only once six digits are present. Any nonzero result from
		' CR_fValidaCompetencia shows message 535 and returns focus to the field.
		If VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = 6 Then
			If oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))) Then
				oErr.CR_Msg(535, 16, "Crítica")
				mskCompet.SetFocus()
			End If
		End If
	End Sub
	
	Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
		' The mask is applied on focus, so the slash shows while the user types.
		mskCompet.Mask = "####\/##"
	End Sub
	
	Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
		If mskCompet.Text <> "" Then
			' A filled competence sets both dates to its period, and an empty field clears them.
			Call Oper.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), oRegParam.DiaFechamPonto)
			txDataInicial.Text = Oper.DataInicio
			txDataFinal.Text = Oper.DataTermino
		Else
			txDataInicial.Text = ""
			txDataFinal.Text = ""
		End If
	End Sub
	
End Class
