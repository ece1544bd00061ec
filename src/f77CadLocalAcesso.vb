' Maintains the access locations of the current company (HSIS.CodEmpresa): a grid on the first tab
' lists them, and the second tab edits one. Every toolbar action goes through CRTBAR1_Clicado,
' which checks the user's privilege, copies the controls into oLocAcc and passes it to oCadLocAcc
' to insert, update or delete, then writes an audit entry. The form is opened through Exibe, which
' builds the grid header and loads the rows before showing it. Form_Load gives oCadLocAcc the
' database class and connection that every Carrega call uses. The flags fLoading, fInclusao and
' fModoExibe, and the fields iCodigo and oLocAcc, carry state between the handlers.
Option Strict Off
Option Explicit On
Friend Class f77CadLocalAcesso
	Inherits VBLibrary.VB6Form
	'    Funcao.......: Cadastro de Locais de Acesso
	'    Sistema......: CONTROLE DE PONTO - Portaria 1510

	Dim oCadLocAcc As New o77CadLocalAcesso
	''' <summary>
	''' This is the current record that gets saved, deleted or raised through Selecao. The For Each
	''' in sCarregaGrade also reuses it as its loop variable, so after a grid load it holds the last
	''' listed location until sCarregaObjeto replaces it.
	''' </summary>
	Dim oLocAcc As New o77LocalAcesso

	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	Dim sUsrPrivInd As String = ""
	''' <summary>
	''' Stays True while code fills the controls, so their Change and Click handlers leave the
	''' toolbar state alone.
	''' </summary>
	Dim fLoading As Boolean
	''' <summary>
	''' Chooses between Inclui and Edita on save, and sets the wording of the audit entry.
	''' </summary>
	Dim fInclusao As Boolean
	''' <summary>
	''' Set by Exibe. The first grid load with a positive code opens that record, and then clears
	''' this flag so later reloads do not.
	''' </summary>
	Dim fModoExibe As Boolean
	''' <summary>
	''' Holds the code of the selected location. An empty grid row sets it to -1, and sCarregaGrade
	''' uses it to find the row to highlight.
	''' </summary>
	Dim iCodigo As Short

	Event Selecao(ByVal oLocAcc As o77LocalAcesso)

	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		Me.CRTBAR1.CR_MostraTitulo(Mostra)
	End Sub

	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		Me.CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
		Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
		Me.CRTBAR1.CR_SetBarra("1222220")
		fModoExibe = ModoSelecao
		iCodigo = pCodigo
		txCodigo.Text = CStr(iCodigo)
		With Me.grGrid
			.Cols = 2
			.Row = 0
			.Col = 0
			.set_ColAlignment(0, 7) 'central
			.set_ColWidth(0, 950)
			.Text = "Cód."
			.Col = 1
			.set_ColAlignment(1, 2)
			' Column 1 takes the grid width minus 1265, which is the 950 given to column 0 plus a
			' 315 margin.
			.set_ColWidth(1, CInt(.Width - 1265))
			.Text = "Denominação"
		End With
		Call sCarregaGrade()
		Me.Show(0, Nothing)
	End Sub

	Private Sub chkEntrada_Click() Handles chkEntrada.Click
		If Not fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub

	Private Sub chkSaida_Click() Handles chkSaida.Click
		If Not fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo trata_erro

		Dim Botao As Object

		Botao = Button.Key
		If Botao = "SAI" Then
			VBLibrary.VB6Methods.Unload6(Me)
			Exit Sub
		ElseIf Botao = "SELECT" Then
			RaiseEvent Selecao(oLocAcc)
			VBLibrary.VB6Methods.Unload6(Me)
			Exit Sub
		ElseIf Botao = "EDITA" Then
			' All privilege checks use the key loaded in Form_Load.
			If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CType(2, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
			fInclusao = False
			Me.SSTab1.Tab = 1
			Me.SSTab1.set_TabCaption(1, "Edição")
			Me.SSTab1.set_TabEnabled(1, True)
			Me.CRTBAR1.CR_SetBarra("2112110")
		ElseIf Botao = "INCLUI" Then
			If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CType(2, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
			Call sLimpaTela()
			fInclusao = True
			' A new record takes the next code that Proximo returns for the company.
			iCodigo = oCadLocAcc.Proximo(HSIS.CodEmpresa)
			txCodigo.Text = CStr(iCodigo)
			Me.CRTBAR1.CR_SetBarra("2222120")
			Me.SSTab1.Enabled = True
			Me.SSTab1.Tab = 1
			Me.SSTab1.set_TabEnabled(1, True)
			Me.SSTab1.set_TabCaption(1, "Inclusão")
		ElseIf Botao = "EXCLUI" Then
			If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CType(3, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
			' With no code on screen there is nothing to delete.
			If Me.txCodigo.Text = "" Then Exit Sub
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			oLocAcc.CodEmpresa = HSIS.CodEmpresa
			oLocAcc.Codigo = CShort(Me.txCodigo.Text)
			oCadLocAcc.Exclui(oLocAcc)
			Call oAudit.CR_Registra("Cad. Locais/Exclusão Código: " & Me.txCodigo.Text)
			Me.CRTBAR1.CR_ClicaBotao(CType(7, CRToolBar80.crEnumTBBotoes))
		ElseIf Botao = "SALVA" Then
			If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CType(2, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
			' At least one of entry or exit must be ticked; otherwise error 964 is shown and
			' nothing is saved.
			If (Me.chkEntrada.Value = 0 And Me.chkSaida.Value = 0) Then
				Call oErr.CR_ExibeErros(964, "", 16, "Crítica", 1)
				Exit Sub
			End If
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			With oLocAcc
				.CodEmpresa = HSIS.CodEmpresa
				.Codigo = CShort(Me.txCodigo.Text)
				.Denominacao = Me.txDenominacao.Text
				' The stored usage type is the combo index, and Form_Load adds only one item.
				.TipoUso = CShort(Me.cbTipo.ListIndex)
				' Both ticked gives 2, entry only gives 0 and exit only gives 1. sCarregaObjeto
				' reverses this mapping and treats any other value as both.
				If (Me.chkEntrada.Value = 1 And Me.chkSaida.Value = 0) Then
					.TipoAcesso = 0
				ElseIf (Me.chkEntrada.Value = 0 And Me.chkSaida.Value = 1) Then
					.TipoAcesso = 1
				Else
					.TipoAcesso = 2
				End If
			End With
			If fInclusao Then
				oCadLocAcc.Inclui(oLocAcc)
			Else
				oCadLocAcc.Edita(oLocAcc)
			End If
			' For edits this logs iCodigo, the code last chosen in the grid or passed to Exibe,
			' rather than the text box.
			Call oAudit.CR_Registra("Cad. Locais/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodigo))
			Me.CRTBAR1.CR_ClicaBotao(CType(7, CRToolBar80.crEnumTBBotoes))
		ElseIf Botao = "CANCELA" Then
			Me.CRTBAR1.CR_SetBarra("1222220")
			Me.SSTab1.Tab = 0
			Me.SSTab1.set_TabCaption(1, "...")
			Me.SSTab1.set_TabEnabled(1, False)
			fInclusao = False
			Call sLimpaTela()
			Call sCarregaGrade()
		ElseIf Botao = "IMPRIME" Then
			If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CType(4, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
			' The report is filtered to the company. Single quotes in the company name are doubled
			' so the formula literal stays intact, so A'B becomes A''B.
			Report1.SelectionFormula = "{CPA_LOCAL.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
			Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
			Report1.ReportFileName = CR_f76MontaNomeExterno("ptolocaisacesso", False, 0)

			If Not Report1.Action(1) Then
				Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
			End If
			VBLibrary.VB6Methods.DoEvents6()
		End If

' Both normal exit and error recovery pass through here, so the hourglass pointer is always reset.
saida:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

trata_erro:
		Call CR_s77ExibeMsg(Err, "Operação")
		Resume saida
	End Sub

	Private Sub sCarregaObjeto()
		On Error GoTo trata_erro

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True

		With oCadLocAcc
			' Only the first item is used. If LocaisAcesso is Nothing, the controls keep their
			' previous values.
			Call .Carrega(HSIS.CodEmpresa, CShort(Me.txCodigo.Text))
			If Not .LocaisAcesso Is Nothing Then
				oLocAcc = .Item(1)
				With oLocAcc
					Me.txDenominacao.Text = .Denominacao
					Me.cbTipo.ListIndex = .TipoUso
					If .TipoAcesso = 0 Then
						Me.chkEntrada.Value = 1
						Me.chkSaida.Value = 0
					ElseIf .TipoAcesso = 1 Then
						Me.chkEntrada.Value = 0
						Me.chkSaida.Value = 1
					Else
						Me.chkEntrada.Value = 1
						Me.chkSaida.Value = 1
					End If
				End With
			End If
		End With

saida:
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

trata_erro:
		Call CR_s77ExibeMsg(Err, "Busca Dados")
		Resume saida
	End Sub

	Private Sub sCarregaGrade()
		Dim kLinha As Short
		On Error GoTo trata_erro

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True

		With Me.grGrid
			' Setting Rows to 1 drops the old data, then the row count is sized to the visible
			' height at 230 per row: a height of 2300 gives 10 rows, header included. The loop
			' below adds rows when there are more locations than that.
			.Rows = 1
			.Rows = (.Height / 230)
		End With

		Dim iLin As Short = 0
		With oCadLocAcc
			' Passing code 0 loads the list that fills the grid.
			Call .Carrega(HSIS.CodEmpresa, 0)
			For Each oLocAcc In .LocaisAcesso
				iLin = iLin + 1
				With Me.grGrid
					If iLin > (.Rows - 1) Then
						.Rows = iLin + 1
					End If
					.Row = iLin
					.Col = 0
					' The code is padded to four digits, so 7 shows as 0007. The click handlers
					' read it back with CShort.
					.Text = VBLibrary.VB6Methods.Format6(oLocAcc.Codigo, "000#", 0, 0)
					If iCodigo = oLocAcc.Codigo Then
						kLinha = iLin
					End If
					.Col = 1
					.Text = oLocAcc.Denominacao
				End With
				VBLibrary.VB6Methods.DoEvents6()
			Next oLocAcc
		End With
		' The tabs are enabled only when at least one location exists. The preselected record is
		' loaded and its row highlighted only once, in display mode.
		If iLin > 0 Then
			Me.SSTab1.Enabled = True
			If (fModoExibe And iCodigo > 0) Then
				Call sCarregaObjeto()
				Me.grGrid.Row = kLinha
				Me.grGrid.Col = 0
				Me.grGrid.ColSel = Me.grGrid.Cols - 1
				Me.CRTBAR1.CR_ClicaBotao(CType(4, CRToolBar80.crEnumTBBotoes))
				fModoExibe = False
			End If
		End If

saida:
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

trata_erro:
		Call CR_s77ExibeMsg(Err, "Carga da Tela")
		Resume saida
	End Sub

	Private Sub sLimpaTela()
		On Error GoTo trata_erro

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True

		' A cleared screen defaults to both boxes ticked, which saves as TipoAcesso 2.
		Me.txCodigo.Text = ""
		Me.txDenominacao.Text = ""
		Me.cbTipo.ListIndex = 0
		Me.chkEntrada.Value = 1
		Me.chkSaida.Value = 1

saida:
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

trata_erro:
		Call CR_s77ExibeMsg(Err, "Limpeza da Tela")
		Resume saida
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		Call setaHelpContextID(Me)
		Me.Icon = FMDI.Icon
		Call CR_s77SetLeftPos(Me, 0)
		Call CR_s77SetRPreviewDim(Report1, Me.lblTitulo.Caption)
		sUsrPrivInd = L_LIB.A_Priv.CadLocais

		Me.SSTab1.Tab = 0
		Me.SSTab1.set_TabCaption(1, "...")
		Me.SSTab1.set_TabEnabled(1, False)
		Me.cbTipo.AddItem("Padrão", -1)
		Me.cbTipo.ListIndex = 0

		With oCadLocAcc
			.BDClasse = HSIS.BDClasse
			Call SetaConexao(.BDConexao)
		End With

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		' Errors are ignored during teardown.
		On Error Resume Next

		Call CR_s77SetLeftPos(Me, 1)
		oCadLocAcc = Nothing
		oLocAcc = Nothing
	End Sub

	Private Sub grGrid_Click() Handles grGrid.Click
		With Me.grGrid
			.Col = 0
			' An empty code cell means a blank filler row, which clears the selection.
			If .Text = "" Then
				iCodigo = -1
				Me.CRTBAR1.CR_SetBarra("1222220")
			Else
				iCodigo = CShort(.Text)
				Me.txCodigo.Text = CStr(iCodigo)
				Call sCarregaObjeto()
				Me.CRTBAR1.CR_SetBarra("2112110")
				.ColSel = .Cols - 1
			End If
		End With
	End Sub

	Private Sub grGrid_DblClick() Handles grGrid.DblClick
		With Me.grGrid
			.Col = 0
			' Same as a single click, except that a toolbar button is pressed programmatically
			' instead of setting the bar.
			If .Text = "" Then
				iCodigo = -1
				Me.CRTBAR1.CR_SetBarra("1222220")
			Else
				iCodigo = CShort(.Text)
				Me.txCodigo.Text = CStr(iCodigo)
				Call sCarregaObjeto()
				Me.CRTBAR1.CR_ClicaBotao(CType(4, CRToolBar80.crEnumTBBotoes))
				.ColSel = .Cols - 1
			End If
		End With
	End Sub

	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		' Leaving the edit tab presses the toolbar button with index 7.
		If PreviousTab = 1 Then Me.CRTBAR1.CR_ClicaBotao(CType(7, CRToolBar80.crEnumTBBotoes))
	End Sub

	Private Sub txDenominacao_Change() Handles txDenominacao.Change
		' A user edit of the name switches the toolbar to the same state as ticking the
		' checkboxes.
		If Not fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
End Class
