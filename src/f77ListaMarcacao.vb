' Lists one person's AFD type-3 clock punches for a competence period, and deletes those entered
' through the Web or Portal channels. cmdBusca_Click checks the badge and competence fields,
' builds the period dates, finds the person, keeps the CRMATR1 selector in step, and calls
' sCarregaGrade to fill List1. When a person is picked in CRMATR1, its Resposta event fills the
' badge and reruns the search, with fPessoa set. In List1, rows 0 to 2 are headers and punch rows
' ending in "]" are protected. The EXCLUI toolbar action deletes selected unprotected rows,
' records an audit entry for each, and reloads the list.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic

Friend Class f77ListaMarcacao
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Used only for querying punches; deletions go through oAFDMgr, and Form_Load gives each
	''' manager its own connection.
	''' </summary>
	Private oCadMarc As o77AFDGerenciador = New o77AFDGerenciador
	Private oCadPes As o77CadPessoa = New o77CadPessoa
	Private oPessoa As o77PessoaPto = New o77PessoaPto
	''' <summary>
	''' Filled in Form_Load and checked with level 3 before any deletion.
	''' </summary>
	Private sUsrPrivInd As String = ""
	Private fLoading As Boolean
	''' <summary>
	''' True only while a search runs from the CRMATR1 response, so that search does not push the
	''' same person back into the selector.
	''' </summary>
	Private fPessoa As Boolean
	''' <summary>
	''' Shared: sCarregaGrade uses it as its loop variable, and the delete loop fills it as the
	''' record passed to AFDExcluiTR3Web.
	''' </summary>
	Private oMarcacao As o77AFDTR3 = New o77AFDTR3
	Private oAFDMgr As o77AFDGerenciador = New o77AFDGerenciador

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub

	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		CRTBAR1.CR_MostraTitulo(Mostra)
	End Sub

	Public Sub cmdBusca_Click() Handles cmdBusca.Click
		Dim oPer As o77Periodo = New o77Periodo

		Dim sDi As String = ""
		Dim sDf As String = ""

		' The search needs a badge and a competence; if either is missing, an error is shown and
		' nothing is loaded.
		If txCracha.Text = Nothing Then
			CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
			Exit Sub
		End If

		If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
			CR77Lib.oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
			Exit Sub
		End If

		If txCracha.Text = Nothing Then
			CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
			Exit Sub
		End If

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		'Recupera período da Competencia
		oPer.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), L_LIB.oRegParam.DiaFechamPonto)
		With oPer
			sDi = VBLibrary.VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
			sDf = VBLibrary.VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
		End With

		Me.lblPeriodo.Caption = sDi & " / " & sDf

		'Atualiza Pessoa

		oPessoa = oCadPes.BuscaCracha(txCracha.Text)
		' Only a search started by hand pushes the person into the selector.
		If Not fPessoa Then
			Dim iRet As Short = CRMATR1.CR_SetPessoa(oPessoa.CodPessoa)
		End If
		fPessoa = False

		sCarregaGrade(sDi, sDf)

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub

	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
	End Sub

	''' <summary>
	''' A successful response looks the person up by code, copies the badge, and runs the search. A
	''' failed response clears the badge and the list.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

		If Status Then
			'Status OK
			oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
			If Not oPessoa Is Nothing Then
				txCracha.Text = oPessoa.Cracha
				fPessoa = True
				cmdBusca_Click()
				fPessoa = False
			End If
		Else
			'Pessoa indisponivel
			txCracha.Text = ""
			List1.Clear()
			fPessoa = False
		End If

	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo sTratErro
		Dim i As Short

		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "EXCLUI"
				If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, 3, 0) Then
					Exit Sub
				End If
				' The first pass only checks that at least one deletable row (index 3 or more, not
				' ending in "]") is selected, so the warning appears before anything is deleted.
				Dim bHa As Boolean = False
				For i = 0 To List1.ListCount - 1
					If i >= 3 Then
						If List1.Selected(i) Then
							If VB.Right(Trim(List1.List(i)), 1) <> "]" Then
								bHa = True
							End If
						End If
					End If
				Next
				If Not bHa Then
					VBLibrary.VB6Methods.MsgBox6("Nenhuma marcação selecionada." & vbCrLf & "Somente marcações realizadas via ponto Web e/ou Portal podem ser excluídas.", VB.MsgBoxStyle.Information, "AVISO")
					Exit Sub
				End If
				For i = 0 To List1.ListCount - 1
					If i >= 3 Then
						If List1.Selected(i) Then
							If VB.Right(Trim(List1.List(i)), 1) <> "]" Then
								' Fields are cut from the row text built in sCarregaGrade: the
								' 15-character prefix "Data Marcação: " puts the date at position
								' 16 (10 characters), and two spaces then put the hour at position
								' 28.
								oMarcacao.DataMarcacao = Mid(List1.List(i), 16, 10)
								oMarcacao.HoraMarcacao = Mid(List1.List(i), 28, 4)
								oMarcacao.Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
								oMarcacao.NroPIS = oPessoa.NroPIS
								' The origin label ends the row, so "Web" ends in "b" and becomes
								' 1, while "Portal" becomes 2.
								If VB.Right(Trim(List1.List(i)), 1) = "b" Then
									oMarcacao.PontoWEB = 1
								Else
									oMarcacao.PontoWEB = 2
								End If
								oAFDMgr.AFDExcluiTR3Web(oMarcacao, True)
								If oMarcacao.PontoWEB = 1 Then
									CR77Lib.oAudit.CR_Registra("Exclusão de marcação informada no Ponto WEB PIS-Data-Hora " & oMarcacao.NroPIS & "-" & oMarcacao.DataMarcacao & "-" & oMarcacao.HoraMarcacao)
								Else
									CR77Lib.oAudit.CR_Registra("Exclusão de marcação informada no Portal PIS-Data-Hora " & oMarcacao.NroPIS & "-" & oMarcacao.DataMarcacao & "-" & oMarcacao.HoraMarcacao)
								End If
							Else
								' Protected rows that were selected are unselected instead of
								' deleted.
								List1.Selected(i) = False
							End If
						End If
					End If
				Next
				' Reloads the list so the deleted punches disappear and the numbering is rebuilt.
				cmdBusca_Click()
		End Select

sFim:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

' Any error shows a message and jumps to sFim, which restores the cursor.
sTratErro:
		CR77Lib.CR_s77ExibeMsg(Err, "Operação")
		Resume sFim
		Resume
	End Sub

	''' <summary>
	''' Gives the managers their connections and starts the selector before any search can run.
	''' </summary>
	Public Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon

		CR77Lib.CR_s77SetLeftPos(Me, 0)
		sUsrPrivInd = L_LIB.A_Priv.LSTMRCIMP

		'-- Barra de Ferramentas
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_PermiteSelecao = False
		CRTBAR1.CR_SetBarra("0010000")
		fPessoa = False

		With oCadMarc
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With

		With oCadPes
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With

		With oAFDMgr
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With


		With CRLibMatric.MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.Ponto
			.Pessoa = CRSelMat80.crEnumTipoPessoa.Fisica
			.Situacao = CRSelMat80.crEnumUltimaSituacao.Nenhuma
			.PermiteSelecao = True
		End With

		' If the selector cannot start, the form unloads at once and no competence is filled in.
		If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
			VBLibrary.VB6Methods.Unload6(Me)
			Exit Sub
		End If

		'Competência ativa do sistema

		txCompetencia.Text = VBLibrary.VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)

	End Sub

	''' <summary>
	''' Rebuilds List1 for the typed badge within the given period. Index 0 is a title, 1 is the
	''' PIS, 2 is blank, and punches start at index 3, which the click and delete handlers rely on.
	''' </summary>
	Private Sub sCarregaGrade(ByVal pDi As String, ByVal pDf As String)
		On Error GoTo sTratErro
		Dim oLst As Collection = New Collection
		Dim lp As Short = 0
		Dim r As String
		Dim s As String

		r = ""
		s = ""

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		List1.Clear()
		With oCadMarc
			.Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
			.DataInicio = pDi
			.DataFim = pDf
			oLst = .BuscaMarcacoes(txCracha.Text)
		End With
		List1.AddItem("------------- AFD - REGISTRO TIPO 3", -1)
		For Each oMarcacao In oLst
			lp = lp + 1
			' The PIS header is taken from the first punch, so an empty result leaves only the
			' title and a trailing blank row.
			If lp = 1 Then
				List1.AddItem("Número do PIS:" & oMarcacao.NroPIS, -1)
				List1.AddItem("", -1)
			End If

			With oMarcacao
				' Punches with no origin get no label, so their row ends in "[n]" and cannot be
				' deleted.
				If Val(CStr(.PontoWEB) & "") = 0 Then
					r = ""
				Else
					If .PontoWEB = 1 Then
						r = "Web"
					Else
						r = "Portal"
					End If

				End If

				' A disregarded punch gets " *" and other punches get two spaces, so the row text
				' keeps the same width.
				If Val(CStr(.Desconsidera) & "") = 0 Then
					s = "  "
				Else
					s = " *"
				End If

				List1.AddItem("Data Marcação: " & VBLibrary.VB6Methods.Format6(.DataMarcacao, "dd/mm/yyyy", 0, 0) & "  " & .HoraMarcacao & s & " [" & CStr(lp) & "]  " & r, -1)
			End With
			' Lets the form repaint while a long list loads.
			VBLibrary.VB6Methods.DoEvents6()
		Next
		List1.AddItem("", -1)

sFim:
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
sTratErro:
		CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
		Resume sFim
		Resume
	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

		On Error Resume Next
		CR77Lib.CR_s77SetLeftPos(Me, 1)
		oCadMarc = Nothing
		oCadPes = Nothing
		oPessoa = Nothing

	End Sub

	''' <summary>
	''' Cancels a selection on the header rows or on any row ending in "]", so only Web or Portal
	''' punches stay selected.
	''' </summary>
	Private Sub List1_Click() Handles List1.Click
		If List1.ListIndex < 0 Then
			Exit Sub
		ElseIf List1.ListIndex < 3 Then
			List1.Selected(List1.ListIndex) = False
			Exit Sub
		Else
			If VB.Right(Trim(List1.Text), 1) = "]" Then
				List1.Selected(List1.ListIndex) = False
			End If
		End If
	End Sub

	''' <summary>
	''' Clearing the badge also empties the list and resets the selector.
	''' </summary>
	Private Sub txCracha_Change() Handles txCracha.Change
		If txCracha.Text = Nothing Then
			List1.Clear()
			CRMATR1.CR_Reset()
		End If
	End Sub

End Class
