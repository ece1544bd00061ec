' Handles the events of a screen that gathers the options for processing time punches: the
' competence period, badge range, registrations, saved queries and filter lists. Entering a
' competence runs sMontaPeriodo, which fills Oper with the period dates, and the handlers then
' copy those dates into the date boxes. The badge search stores the clicked button index in
' IndCracha before opening f77CadCracha, and the chosen badge comes back through its Selecao
' event. The PL1 picker serves both registration search and saved queries. oProc reports progress,
' and the progress window can ask it to stop.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CRCalUnv80.Genericas
Imports CRSql80

Partial Friend Class f77ProcessaMarcacaoNew
    Inherits VB6Form
	Public WithEvents Command8 As VBLibrary.VB6CommandButton
	Public WithEvents Command7 As VBLibrary.VB6CommandButton
	Public WithEvents LstHorario As VBLibrary.VB6ListBox
	Public WithEvents FrameSalvaCons As VBLibrary.VB6Frame
	Public WithEvents TxNome As VBLibrary.VB6TextBox
	Public WithEvents TxCodigo As VBLibrary.VB6TextBox
	Public WithEvents Grid As VBLibrary.VB6MSFlexGrid
	Public WithEvents CRTBAR2 As CRToolBar80.CRTBAR
	Public WithEvents VB6Label1 As VBLibrary.VB6Label
	Public WithEvents VB6Label2 As VBLibrary.VB6Label
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
	Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
	Public WithEvents VB6CommandButton1 As VBLibrary.VB6CommandButton
	Public WithEvents VB6CommandButton2 As VBLibrary.VB6CommandButton
	Public WithEvents ListColab As VBLibrary.VB6ListBox
	Public WithEvents txCrachaF As VBLibrary.VB6TextBox
	Public WithEvents txCrachaI As VBLibrary.VB6TextBox

	''' <summary>
	''' Both are declared WithEvents so that the badge form's Selecao event and the processor's
	''' Progresso event reach the handlers below.
	''' </summary>
	Private WithEvents fCadCracha As f77CadCracha
	Private WithEvents oProc As o77Processamento
	
	
	''' <summary>
	''' A non-zero result from CR_fValidaCompetencia marks the competence as invalid: message 535 is
	''' shown and focus returns to the box. Otherwise Oper.Monta works out the period from the
	''' competence and the point-closing day, and lblPeriodo shows it as "start / end".
	''' </summary>
	Private Sub sMontaPeriodo()
		If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> 0 Then
			Call oErr.CR_Msg(535, 16, "Crítica")
			txCompetencia.SetFocus()
			Exit Sub
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) <> "" Then
			With Oper
				Call .Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), oRegParam.DiaFechamPonto)
				lblPeriodo.Caption = .DataInicio & " / " & .DataTermino
			End With
		End If
	End Sub
	
	''''''''''Verifica se existe ocorrências pendentes de validaçao então não permite processar STC-9
	Private Function TemOcorrenciaSemRubrica() As Boolean
		' A new object is created on every call and is given the session's database class and
		' connection before it is queried.
		Dim x As New o77CadOcorrenciaNew
		x.BDClasse = HSIS.BDClasse
		Call CR77LibLogin.SetaConexao(x.BDConexao)
		TemOcorrenciaSemRubrica = x.TemOcorrenciaSemRubrica
	End Function
	
	''' <summary>
	''' Checking this box forces the reprocess-typed-allowances option off and locks it, so the two
	''' cannot be selected together. Unchecking it only unlocks that option and does not restore its
	''' earlier value.
	''' </summary>
	Private Sub chkDesfazerDigitadas_Click() Handles chkDesfazerDigitadas.Click
		
		If chkDesfazerDigitadas.Value = 1 Then
			chkReprocDigAbon.Value = 0
			chkReprocDigAbon.Enabled = False
		Else
			chkReprocDigAbon.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' IndCracha tells fCadCracha_Selecao which box gets the chosen badge. The search always starts
	''' from the initial badge text, whichever button was pressed.
	''' </summary>
	Private Sub cmdBuscaCracha_Click(ByRef Index As Short)
		IndCracha = Index
		
		fCadCracha = New f77CadCracha
		fCadCracha.txCracha.Text = txCrachaI.Text
		Call fCadCracha.Exibe(True, 0)
		
	End Sub
	
	''' <summary>
	''' Indexes 0 and 1 open the registration picker, which needs a selected branch (message 132
	''' otherwise) and changes Tipo from 0 to 4. Index 2 lists the saved queries for this screen.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		With PL1
			.DBClasse = HSIS.BDClasse
			Call CR77LibLogin.SetaConexao(.DBConexao)
			.Tipo = 0
			.Indice = Index
			Select Case Index
				Case 0 To 1
					If iNroFilial = 0 Then
						Call oErr.CR_Msg(132, 16, "Matrículas")
						Exit Sub
					End If
					PL1.Indice = Index
					PL1.Titulo = "Matrículas"
					PL1.CodEmpresa = HSIS.CodEmpresa
					PL1.NroFilial = iNroFilial
					PL1.CodAgrupMatriculas = sCdAgrMatr
					PL1.Tipo = 4
					PL1.UserID = CR77LibLogin.HSIS.UsrNome
					PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
					PL1.PermiteSelecao = True
					PL1.Sql = "MATRICULA_EXTERNA"
					PL1.ModoSituacao = 0
					' When P_InsNumMatr is 1, the first branch argument is 0 instead of the
					' selected branch.
					PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, iNroFilial), iNroFilial, sCdAgrMatr, 0, False)
				Case 2
					.Titulo = "Consultas Predefinidas"
					.Campo1 = "DISTINCT csfCodConsulta"
					.Campo2 = "csfNomeConsulta"
					' Only filters saved under this form's name are listed, so the table can also
					' hold other screens' filters.
					.Sql = "CPA_SALVA_FILTROS where csfNomeTela = 'f77ProcessaMarcacaoNew'"
					.SqlOrdCod = " ORDER BY csfCodConsulta"
					.SqlOrdAlfa = " ORDER BY csfNomeConsulta"
			End Select
			.Ativa()
		End With
	End Sub
	
	Private Sub CRDater1_Click() Handles CRDater1.Click
		txDataInicial.Text = CRDater1.Data
	End Sub
	
	Private Sub CRDater2_Click() Handles CRDater2.Click
		txDataFinal.Text = CRDater2.Data
	End Sub
	
	Private Sub CRFILIAL1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)
    	oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu , Tipo)
	End Sub
	
	Private Sub CRLOT1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)
		oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
	End Sub
	
	''' <summary>
	''' Any error jumps to Bar_Erro, which shows the message and resumes at Bar_Retornar so that the
	''' mouse pointer is still restored. IMPRIME stops if the user lacks the print privilege for
	''' sUsrPrivInd.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		
		On Error GoTo Bar_Erro
		
		Select Case Button.Key
			Case "SAI"
				Call Unload6(Me)
				Exit Sub
			Case "IMPRIME"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIMPRIMIR, 0) Then
					Exit Sub
				End If
				Call DoEvents6()
		End Select
		
Bar_Retornar: 
		Me.MousePointer = 1
		Exit Sub
		
Bar_Erro: 
		Call CR_s77ExibeMsg(Err, "Operação")
		Resume Bar_Retornar
		
		
	End Sub
	
	Private Sub fCadCracha_Selecao(ByVal oCracha As o77Cracha) Handles fCadCracha.Selecao
		If IndCracha = 0 Then
			txCrachaI.Text = oCracha.Codigo
		Else
			txCrachaF.Text = oCracha.Codigo
		End If
	End Sub
	
	''' <summary>
	''' The privilege index and the database connections of oCadPes and PL1 are set before anything
	''' uses them. The competence box is filled with the active competence in "@@@@/@@" form.
	''' txCompetencia_LostFocus is then called directly to fill the period and the dates. The filter
	''' lists load only when bListaFiltros is set.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
	    setaHelpContextID(Me)
	    Me.Icon = FMDI.Icon
        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
		Me.Top = 1
		Me.Left = 3950
        sUsrPrivInd = A_Priv.PROCESSAM
		
		fCadCracha = New f77CadCracha
		
		CRTBAR1.CR_SetBarra("0000000")
		CRTBAR2.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR2.CR_SetBarra("0000000")
		
		' With zero digits configured, the badge boxes keep their default MaxLength.
		If oRegParam.CrachaNumDigitos > 0 Then
			txCrachaI.MaxLength = oRegParam.CrachaNumDigitos
			txCrachaF.MaxLength = oRegParam.CrachaNumDigitos
		End If
		
		With oCadPes
			.BDClasse = HSIS.BDClasse
			Call CR77LibLogin.SetaConexao(.BDConexao)
		End With
		
		With PL1
			.DBClasse = HSIS.BDClasse
			Call CR77LibLogin.SetaConexao(.DBConexao)
		End With
		
		txCompetencia.Text = Format6(fBuscaCompAtiva(), "@@@@/@@", 0, 0)
		txCompetencia_LostFocus()
		
		'''''controle de cargos, escala etc
		lstFilial.Clear()
		If bListaFiltros Then
			sMontaFiltros()
			frmConsulta.Enabled = True
		Else
			frmConsulta.Enabled = False
		End If
		
		
	End Sub
	
	''' <summary>
	''' Errors during unload are ignored, and the shared Oper object is released.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		On Error Resume Next
		Call CR_s77SetLeftPos(Me, 1)
		Oper = Nothing
	End Sub
	
	''' <summary>
	''' When CR_SetProgresso returns True, Interrompe is set to 1 on the processor, and DoEvents6
	''' lets pending messages run.
	''' </summary>
	Private Sub oProc_Progresso(ByVal Matricula As Integer, ByVal Empresa As String, ByVal Percent As Short) Handles oProc.Progresso
		If oProgresso.CR_SetProgresso("Empresa: " & Empresa & "  Matricula: " & Matricula, Percent) Then
			oProc.Interrompe = 1
			Call DoEvents6()
		End If
	End Sub
	
	''' <summary>
	''' Only confirmed selections act here. Registration picks (0 and 1) need nothing further, while
	''' a saved-query pick copies its code and name and reloads its filters.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Status Then
			Select Case Indice
				Case 0, 1
				Case Else
					Me.TxCodConsulta.Text = PL1.Retorno1
					Me.TxNomeConsulta.Text = PL1.Retorno2
					Call pBuscaFiltros()
			End Select
		End If
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
	End Sub
	
	''' <summary>
	''' Pressing Enter (13) recomputes the period and copies the start and end dates into the date
	''' boxes.
	''' </summary>
	Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress
		If KeyAscii = 13 Then
			Call sMontaPeriodo()
			txDataInicial.Text = Oper.DataInicio
			txDataFinal.Text = Oper.DataTermino
		End If
	End Sub
	
	''' <summary>
	''' It is Public and is also called from Form_Load. An empty competence clears the period label
	''' and both dates.
	''' </summary>
	Public Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
		If txCompetencia.Text <> "" Then
			Call sMontaPeriodo()
			txDataInicial.Text = Oper.DataInicio
			txDataFinal.Text = Oper.DataTermino
		Else
			lblPeriodo.Caption = ""
			txDataInicial.Text = ""
			txDataFinal.Text = ""
		End If
	End Sub
	
	''' <summary>
	''' Selects the whole badge text on focus so typing replaces it; any error is ignored.
	''' </summary>
	Private Sub txCrachaF_GotFocus() Handles txCrachaF.GotFocus
		On Error Resume Next
		txCrachaF.SelStart = 0
		txCrachaF.SelLength = Len6(txCrachaF.Text)
	End Sub
	
	Private Sub txCrachaI_GotFocus() Handles txCrachaI.GotFocus
		On Error Resume Next
		txCrachaI.SelStart = 0
		txCrachaI.SelLength = Len6(txCrachaI.Text)
	End Sub
	
	
	
	''' <summary>
	''' oSalvaFil gets its connection before the lists are filled. The lists load in a fixed order:
	''' branches, scales, lotations, supervisors, job titles, schedules and then collaborators.
	''' </summary>
	Private Sub sMontaFiltros()
		
		''Carrega Horários
		Dim ohorario As o77Horario
		Dim oclshor As o77CadHorario
		
		
		oclshor = New o77CadHorario
		ohorario = New o77Horario
		
		With oSalvaFil
			.BDConexao = HSIS.BDConexao
			.BDClasse = HSIS.BDClasse
		End With
		
		Call sListaFilial()
		
		Call sListaEscalas()
		
		Call sListaLotacao()
		
		Call sListaSuperv()
		
		'''''''''Carrega o combo Cargos
		With oCargo
			Call CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = 0
			Call .MontaSet
			
			LstCargo.Clear()
			' Retorno stays 0 while a record is current. Each code is padded to eight characters,
			' so code "A1" becomes "A1" plus six spaces, then " - " and the name.
			Do While oCargo.Retorno = 0
				LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
				Call .LeProximo()
			Loop 
		End With
		
		''carrega combo Horários
		oclshor.BDClasse = HSIS.BDClasse
		Call CR77LibLogin.SetaConexao(oclshor.BDConexao)
		LstHorario.Clear()
		
		Call oclshor.Carrega(P_EmpHorar, "", "")
		' Horarios can be Nothing after Carrega, and in that case the schedule list stays empty.
		If Not oclshor.Horarios Is Nothing Then
			For	Each ohorario In oclshor.Horarios
				LstHorario.AddItem(VB.Left(ohorario.CodHorario & Space(8), 8) & " - " & ohorario.DescrHorario, -1)
			Next 
		End If
		
		oclshor = Nothing
		
		Call sListaColabs()
	End Sub
	
	Private Sub sListaEscalas()
		Dim sTexto As String
		Dim r2 As ADODB.Recordset
		Dim cmd As ADODB.Command
		sTexto = ""
		' The company code is bound to the ? placeholder as a varchar parameter of up to 255
		' characters, not joined into the SQL text.
		sTexto = "Select distinct CodEscala, Descricao from CPA_ESCALA WHERE CodEmpresa = ? order by Descricao"
		cmd = New ADODB.Command
		cmd.ActiveConnection = HSIS.BDConexao
		cmd.CommandText = sTexto
		cmd.Parameters.Append(cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, HSIS.CodEmpresa))
		r2 = cmd.Execute()
		
		With LstEscala
			.Clear()
			Do While Not r2.EOF
				' Scale codes are padded or cut to ten characters so the descriptions line up.
				.AddItem(VB.Left(r2.Fields("CodEscala").Value & Space(10), 10) & " - " & r2.Fields("Descricao").Value, -1)
				r2.MoveNext()
			Loop 
		End With
		r2.Close()
	End Sub
End Class
