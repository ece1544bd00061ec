' Builds a collective work-schedule change: filter lists of branches, lotações, cargos and
' horários feed a collaborator query on tab 4, and the chosen collaborators get a new horário or
' escala when SALVA is pressed. Form_Load fills the filter lists and sets the database connections
' of the shared data objects and PL1, so every other handler depends on it having run first. PL1
' serves two pick lists, told apart by Indice: 1 for the horário and 2 for the escala. List items
' use fixed-width codes that SSTab_Click and sAlteraHorarios later cut back out by position, so
' item formats and parsing widths must change together.
Imports VBLibrary.VB6Methods

Partial Friend Class F77TrocaHorario
	Inherits VBLibrary.VB6Form
	
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	''' <summary>
	''' Set for each selected collaborator inside sAlteraHorarios, from the last 8 characters of the
	''' lstColab item.
	''' </summary>
	Dim lCodPessoa As Integer
	Dim nroPrm As Short
	
	Dim sUsrPrivInd As String = ""
	
	Dim oLot As New o76Lotacao
	Dim oCargo As New o76CadCargos
	Dim oFilial As New o76Filial
	''' <summary>
	''' Result of fBuscaJornada after a horário is chosen in the pick list; it is False when the
	''' horário has no jornada or the lookup failed.
	''' </summary>
	Dim fJornada As Boolean
	
	Private oCadCPess As New o77CadPessoa
	Dim oHorar As New o76Horarios
	
	''' <summary>
	''' Replaced by oCadCPess.BuscaPessoa for each collaborator saved without a return date.
	''' </summary>
	Dim oPessoa As New o77PessoaPto
	Private oCadEscDet As New o77CadEscDetalheNew
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optHorario_001, optHorario_000})
		opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_001, opOrdem_000})
		Me.ObjectIsInitializing = False
	End Sub
	
	Private Sub Check1_Click() Handles Check1.Click
		
		' Rebuilds the cargo list. The checkbox state picks the Habilitado value passed to
		' MontaSet: 0 when checked, 9 when not. Form_Load uses 9.
		With oCargo 
			
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.ZENTATRA.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = If(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 9)
			.MontaSet()
			
			LstCargo.Clear()
			
			' Reads records until Retorno becomes non-zero. Each item is the code padded or cut to
			' 8 characters, then " - ", then the name, e.g. "12      - Name". SSTab_Click reads
			' the code back from the first 8 characters.
			Do While oCargo.Retorno = 0
				LstCargo.AddItem(Microsoft.VisualBasic.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
				.LeProximo()
			Loop 
		End With 
		
	End Sub
	
	Private Sub Check2_Click() Handles Check2.Click
		
		With oHorar 
			
			CR77LibLogin.SetaConexao(.BDConexao)
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			.CodEmpresa = CR77Lib.P_EmpHorar
			.TotalSet = True
			.OrdemSet = 1
			.CodGrupo = ""
			' Checked passes Habilitado 0 and unchecked passes 1, the same 1 that Form_Load uses
			' for the first fill.
			.Habilitado = If(Check2.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet()
			
			lstHorario.Clear()
			
			Do While oHorar.Retorno = 0
				lstHorario.AddItem(Microsoft.VisualBasic.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
				.LeProximo()
			Loop 
			
		End With 
		
	End Sub
	
	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		
		' No connection is set here; this handler relies on the connection and BDClasse that
		' Form_Load gave oLot.
		With oLot
			
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			
			.LotAtiva = If(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			
			lstLotacao.Clear()
			
			Do While oLot.Retorno = 0
				' Lotação codes take 17 characters, matching the Left(…, 17) in SSTab_Click. A
				' longer code would be cut and would then fail to match in the filter.
				lstLotacao.AddItem(Microsoft.VisualBasic.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
		End With 
		
	End Sub
	
	
	Private Sub cmdBuscaEscalas_Click() Handles cmdBuscaEscalas.Click
		
		Dim sSql As String
		
		' The string starts with the table name rather than SELECT, and the columns come from
		' Campo1 and Campo2. DISTINCT is put into Campo1 so that an escala with many rows appears
		' only once.
		sSql = "CPA_ESCALA WHERE CodEmpresa = '" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "'"
		
		With PL1
			' Indice 2 makes PL1_Change write the result into txCodEscala instead of the horário
			' fields.
			.Indice = 2
			.Tipo = CRPLst80.crEnumTipoPickList.crPLEnumSimples
			.Titulo = "Escalas"
			.Campo1 = "distinct CodEscala"
			.Campo2 = "Descricao"
			.Sql = sSql
			.Ativa()
		End With 
		
	End Sub
	
	
	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		
		Dim iCont As Short
		
		' Hiding the list while every item is toggled stops it redrawing once per item; the same
		' pattern is used by all the mark and unmark buttons below.
		lstLotacao.Visible = False
		
		For iCont = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(iCont) = False
		Next iCont 
		
		lstLotacao.Visible = True
		
	End Sub
	
	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		
		Dim iCont As Short
		
		lstLotacao.Visible = False
		
		For iCont = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(iCont) = True
		Next iCont 
		
		lstLotacao.Visible = True
		
	End Sub
	
	
	Private Sub cmdPlist_Click() Handles cmdPlist.Click
		With PL1
			' Indice 1 sends the selection to PL1_Change, which fills txCodHorario and lblHorario
			' and then loads the jornada.
			.Indice = 1
			.Tipo = CRPLst80.crEnumTipoPickList.crPLEnumSimples
			.Titulo = "Horários"
			.TituloCol1 = "Código"
			.TituloCol2 = "Descrição Horário"
			.TituloCol3 = "Grupo"
			.TituloCol4 = "Regime Revezamento"
			.Campo1 = "CodHorario"
			.Campo2 = "Descricao"
			.Campo3 = "CodGrupo"
			.Campo4 = "RegRevezamento"
			.Sql = "RGL_HORARIO WHERE CodEmpresa='" & Replace(CR77Lib.P_EmpHorar, "'", "''") & "' AND (Habilitado = 0 OR Habilitado Is Null)"
			' When horário codes are numeric, ordering must be numeric, or text order puts "10"
			' before "2". Each database gets its own cast, and any database not listed falls back
			' to the Oracle TO_NUMBER form.
			If CR77Lib.oModObj.CR_f76CodHorarioNumerico Then
				If CR77LibLogin.ZENTATRA.BDClasse = TPBanco.rdAccess Then
					.SqlOrdCod = "ORDER BY Val(CodHorario) ASC"
				ElseIf CR77LibLogin.ZENTATRA.BDClasse = TPBanco.rdOracle Then 
					.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
				ElseIf CR77LibLogin.ZENTATRA.BDClasse = TPBanco.rdSQLServer7 Or CR77LibLogin.ZENTATRA.BDClasse = TPBanco.rdSQLServer2000 Or CR77LibLogin.ZENTATRA.BDClasse = TPBanco.rdSQLServer2005 Then 
					.SqlOrdCod = "ORDER BY Cast(CodHorario as int) ASC"
				Else
					.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
				End If 
			Else
				.SqlOrdCod = "ORDER BY CodHorario ASC"
			End If 
			' Alternate ordering by description, used by PL1 in addition to SqlOrdCod.
			.SqlOrdAlfa = "Descricao ASC"
			.Ativa()
		End With 
	End Sub
	
	
	Private Sub Command1_Click() Handles Command1.Click
		
		Dim iCont As Short
		
		LstCargo.Visible = False
		
		For iCont = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(iCont) = True
		Next iCont 
		
		LstCargo.Visible = True
		
	End Sub
	
	
	Private Sub Command2_Click() Handles Command2.Click
		
		Dim iCont As Short
		
		LstCargo.Visible = False
		
		For iCont = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(iCont) = False
		Next iCont 
		
		LstCargo.Visible = True
		
	End Sub
	
	Private Sub Command3_Click() Handles Command3.Click
		
		Dim iCont As Short
		
		lstFilial.Visible = False
		
		For iCont = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(iCont) = True
		Next iCont 
		
		lstFilial.Visible = True
		
	End Sub
	
	
	Private Sub Command4_Click() Handles Command4.Click
		
		Dim iCont As Short
		
		lstFilial.Visible = False
		
		For iCont = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(iCont) = False
		Next iCont 
		
		lstFilial.Visible = True
		
	End Sub
	
	Private Sub Command5_Click() Handles Command5.Click
		
		Dim iCont As Short
		
		lstColab.Visible = False
		
		For iCont = 0 To lstColab.ListCount - 1
			lstColab.Selected(iCont) = False
		Next iCont 
		
		lstColab.Visible = True
		
	End Sub
	
	Private Sub Command6_Click() Handles Command6.Click
		
		Dim iCont As Short
		
		lstColab.Visible = False
		
		For iCont = 0 To lstColab.ListCount - 1
			lstColab.Selected(iCont) = True
		Next iCont 
		
		lstColab.Visible = True
		
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
		Dim iRet As Short
		iRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub
	
	Private Sub Command7_Click() Handles Command7.Click
		
		Dim iCont As Short
		
		lstHorario.Visible = False
		
		For iCont = 0 To lstHorario.ListCount - 1
			lstHorario.Selected(iCont) = False
		Next iCont 
		
		lstHorario.Visible = True
		
	End Sub
	Private Sub Command8_Click() Handles Command8.Click
		
		Dim iCont As Short
		
		lstHorario.Visible = False
		
		For iCont = 0 To lstHorario.ListCount - 1
			lstHorario.Selected(iCont) = True
		Next iCont 
		
		lstHorario.Visible = True
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		' Errors raised while routing the button are ignored. sAlteraHorarios has its own handler
		' and reports its own failures.
		On Error Resume Next
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
			Case "SALVA" 
				sAlteraHorarios()
		End Select 
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.ZENTATRA.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0001000")
		Me.Top = 50
		Me.Left = 50
		SSTab.Tab = 0
		
		' Branches are loaded first, through the global connection rather than a data object.
		sListaFilial()
		
		With oLot 
			
			CR77LibLogin.SetaConexao(.BD)
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			.LotAtiva = 1
			
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			
			lstLotacao.Clear()
			
			Do While oLot.Retorno = 0
				lstLotacao.AddItem(Microsoft.VisualBasic.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
		End With 
		
		With oCargo 
			
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.ZENTATRA.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = 9
			.MontaSet()
			
			LstCargo.Clear()
			
			Do While oCargo.Retorno = 0
				LstCargo.AddItem(Microsoft.VisualBasic.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
				.LeProximo()
			Loop 
		End With 
		
		With oHorar 
			
			CR77LibLogin.SetaConexao(.BDConexao)
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			.CodEmpresa = CR77Lib.P_EmpHorar
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = 1
			.MontaSet()
			
			lstHorario.Clear()
			
			Do While oHorar.Retorno = 0
				lstHorario.AddItem(Microsoft.VisualBasic.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
				.LeProximo()
			Loop 
			
		End With 
		
		lblHorario.Caption = ""
		
		' PL1 needs its connection and database class before any pick list is opened with Ativa.
		With PL1
			CR77LibLogin.SetaConexao(.DBConexao)
			.DBClasse = CR77LibLogin.ZENTATRA.BDClasse
		End With 
		
		' oCadCPess and oCadEscDet get their connections only here. sAlteraHorarios uses them
		' without setting them again.
		With oCadCPess
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With 
		
		With oCadEscDet 
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With 
		
	End Sub
	
	Private Sub sListaFilial()
		
		Dim sSql As String
		Dim RsFilial As ADODB.Recordset
		
		On Error GoTo L1
		
		sSql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
		
		Call lstFilial.Clear()
		
		' Restricted users, with UsrNivel above 0 and CR_TipoRestricao above 1, see only branches
		' linked to one of their profiles. The user name is upper-cased before it is compared with
		' CodUsuario.
		If CR77LibLogin.ZENTATRA.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
			sSql = sSql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
			sSql = sSql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
			sSql = sSql & " AND F.filNroFilial = PF.NroFilial"
			sSql = sSql & " AND F.filCodEmpresa  in ('" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "')"
			sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
			sSql = sSql & " AND PF.CodPerfil IN "
			sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
			sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.ZENTATRA.UsrNome), "'", "''") & "')"
			
		Else
			sSql = sSql & " FROM FILIAL F"
			sSql = sSql & " WHERE F.filCodEmpresa  in ('" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "')"
			sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
		End If 
		sSql = sSql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
		
		RsFilial = CR77LibLogin.ZENTATRA.BDConexao.Execute(sSql, , 0)
		
		Do While Not RsFilial.EOF
			' The branch number is left-padded to 4 digits, so branch 7 becomes "0007 - Name".
			' SSTab_Click turns Left(…, 4) back into 7 with Val.
			lstFilial.AddItem(Microsoft.VisualBasic.Right("0000" & RsFilial.Fields("FilNroFilial").Value, 4) & " - " & RsFilial.Fields("filNomeFilial").Value)
			RsFilial.MoveNext()
		Loop 
		
L0: 
		' RsFilial stays Nothing when Execute failed, so it is closed only if it was opened.
		If Not RsFilial Is Nothing Then RsFilial.Close()
		RsFilial = Nothing
		Exit Sub
L1: 
		' If CR_TrataErros returns 5, execution goes on with the next statement; any other value
		' jumps to the cleanup at L0.
		Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
			Case 5
				Resume Next
			Case Else
				Resume L0
		End Select 
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
	End Sub
	
	''' <summary>
	''' Treats the fraction as hundredths of an hour. For 1.5: iHora is 1, the fraction rounds to
	''' 0.50 and gives 50, 50/100*60 is 30, and the result is 60+30 = 90 minutes.
	''' </summary>
	Function fConvCents2Min(ByVal pValor As Double) As Integer
		
		Dim iHora, iMinuto As Integer
		
		iHora = Int(pValor)
		iMinuto = Format6((Format6((pValor - iHora), "##0.00") * 100), "##0")
		iHora = (iHora * 60) + Format6(((iMinuto / 100) * 60), "0")
		
		fConvCents2Min = iHora
		
	End Function
	
	''' <summary>
	''' Treats the two fraction digits as minutes, so 1.30 gives 60+30 = 90 minutes. The Short
	''' result limits the total to 32767 minutes.
	''' </summary>
	Function fConvHoras2Min(ByVal pValor As Double) As Short
		
		Dim iHora, iMinuto As Short
		
		iHora = Int(pValor)
		iMinuto = Format6((Format6((pValor - iHora), "##0.00") * 100), "##0")
		iHora = (iHora * 60) + iMinuto
		
		fConvHoras2Min = iHora
		
	End Function
	
	Private Sub opOrdem_Click(ByRef Index As Short)
		' Re-running the tab handler rebuilds lstColab in the new order, but only while tab 4 is
		' the current tab.
		Call SSTab_Click(3)
	End Sub
	
	Private Sub optHorario_Click(ByRef Index As Short)
		
		' A return date only goes with option 0. Choosing option 1 while a return date is filled
		' snaps back to option 0 and shows the warning.
		If txDataRetorno.Text <> "" And Index = 1 Then
			optHorario(0).Value = True
			MsgBox6("Alterações temporárias(Data de Retorno) na escala devem ser editadas no cadastro da escala.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
		Else
			' The escala picker is enabled only while option 0 is not selected.
			If optHorario(0).Value = True Then
				cmdBuscaEscalas.Enabled = False
			Else
				cmdBuscaEscalas.Enabled = True
			End If 
		End If 
		
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' Status False means nothing was chosen; only the escala pick list clears its field in
		' that case.
		If Status Then
			If Indice = 1 Then
				txCodHorario.Text = PL1.Retorno1
				lblHorario.Caption = PL1.Retorno2
				' fJornada is filled only after a horário pick; error 956 is shown when no jornada
				' could be loaded for the code.
				fJornada = fBuscaJornada
				If fJornada = False Then
					CR77Lib.oErr.CR_ExibeErros(956, "", 16, "Crítica", 1)
				End If 
			Else
				txCodEscala.Text = PL1.Retorno1
			End If 
		Else
			If Indice = 2 Then
				txCodEscala.Text = ""
			End If 
		End If 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Function fBuscaJornada() As Boolean
		
		Dim oCadH As o77CadHorario
		Dim oH As o77Horario
		
		'Busca ultima jornada vigente
		
		On Error GoTo L1
		
		oCadH = New o77CadHorario
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' The result stays False unless a Horario was found, and this includes the error path
		' through L1.
		fBuscaJornada = False
		
		lblCHDia.Caption = ""
		lblDRSemanal.Caption = ""
		
		With oCadH 
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
			
			' The third argument is empty, and the first entry of the loaded collection (oCadH(1))
			' provides the daily load and the weekly rest shown in the labels.
			.Carrega(CR77Lib.P_EmpHorar, txCodHorario.Text, "")
			
			If Not .Horarios Is Nothing AndAlso .Horarios.Count > 0 Then
				oH = oCadH(1)
				' ConvInt2QH converts the stored value before it is shown with two decimal places.
				lblCHDia.Caption = Format6(oCadH.ConvInt2QH(oH.CHDiaria), "##0.00")
				lblDRSemanal.Caption = Format6(oCadH.ConvInt2QH(oH.RepousoSemanal), "##0.00")
				fBuscaJornada = True
			End If 
		End With 
		
L0: 
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Function
L1: 
		CR77Lib.CR_s77ExibeMsg(Err, "Busca Jornada")
		Resume L0
		Resume
		
	End Function
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim iRet As Short
		iRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
		
		Dim RsPess As ADODB.Recordset = Nothing
		Dim sSql As String = ""
		Dim iCont As Object = Nothing
		Dim sLotacao As String = ""
		
		Dim oPessoas As New o77PessoaPto
		
		' Only tab 4 runs the collaborator query; other tabs change nothing here.
		If SSTab.Tab = 4 Then
			
			lstColab.Clear()
			
			sSql = "select codpessoa, mteNroMatrExterno, mteNomeExtenso "
			sSql = sSql & " from CPA_PESSOA, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA, PESSOA_PESS"
			sSql = sSql & " Where CodPessoa = pfuCodPessoa"
			sSql = sSql & " and CodPessoa = pffCodPessoa"
			sSql = sSql & " and CodPessoa = mteCodPessoa"
			sSql = sSql & " and CodPessoa = pesCodPessoa"
			sSql = sSql & " and mteultsituacao <>'3'"
			sSql = sSql & " and mtecodempresa ='" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "'"
			
			sLotacao = ""
			' A filter is added only when some but not all items are selected, so selecting none
			' and selecting all both leave the filter off. For example, branches 1, 4 and 7 out of
			' five give "IN (1,4,7)". Left(…, Len-1) removes the trailing comma.
			If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
				For iCont = 0 To lstFilial.ListCount - 1
					If lstFilial.Selected(iCont) Then
						sLotacao = sLotacao & Val(Trim(Microsoft.VisualBasic.Left(lstFilial.List(iCont), 4))) & ","
					End If 
				Next iCont 
				
				sLotacao = Microsoft.VisualBasic.Left(sLotacao, Len6(sLotacao) - 1)
				sSql = sSql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sLotacao & ")"
			End If 
			
			sLotacao = ""
			If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
				For iCont = 0 To lstLotacao.ListCount - 1
					If lstLotacao.Selected(iCont) Then
						' Codes are trimmed back from the padded list text and quoted with doubled
						' apostrophes, giving e.g. 'A1','B2'.
						sLotacao = sLotacao & "'" & Replace(Trim(Microsoft.VisualBasic.Left(lstLotacao.List(iCont), 17)), "'", "''") & "',"
					End If 
				Next 
				sLotacao = Microsoft.VisualBasic.Left(sLotacao, Len6(sLotacao) - 1)
				sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sLotacao & ")"
			End If 
			
			sLotacao = ""
			If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
				For iCont = 0 To LstCargo.ListCount - 1
					If LstCargo.Selected(iCont) Then
						sLotacao = sLotacao & "'" & Replace(Trim(Microsoft.VisualBasic.Left(LstCargo.List(iCont), 8)), "'", "''") & "',"
					End If 
				Next 
				sLotacao = Microsoft.VisualBasic.Left(sLotacao, Len6(sLotacao) - 1)
				sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sLotacao & ")"
			End If 
			
			sLotacao = ""
			If lstHorario.SelCount > 0 And lstHorario.ListCount <> lstHorario.SelCount Then
				For iCont = 0 To lstHorario.ListCount - 1
					If lstHorario.Selected(iCont) Then
						sLotacao = sLotacao & "'" & Replace(Trim(Microsoft.VisualBasic.Left(lstHorario.List(iCont), 8)), "'", "''") & "',"
					End If 
				Next 
				sLotacao = Microsoft.VisualBasic.Left(sLotacao, Len6(sLotacao) - 1)
				sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodHorario IN (" & sLotacao & ")"
			End If 
			
			' The access-restriction clause from CR_GetSqlAplRestricao is added after the user
			' filters and before ORDER BY.
			sSql = sSql & CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.ZENTATRA.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)
			' opOrdem(0) orders by name; any other choice orders by matrícula.
			If opOrdem(0).Value = True Then sSql = sSql & " order by mteNomeExtenso" Else sSql = sSql & " order by mteNroMatrExterno"
			
			RsPess = CR77LibLogin.ZENTATRA.BDConexao.Execute(sSql, , 0)
			
			' An empty result leaves lstColab empty (it was cleared above) and stops the handler
			' after closing the recordset.
			If RsPess.EOF = True Then
				MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
				RsPess.Close()
				Exit Sub
			End If 
			
			Do While Not RsPess.EOF
				' Each item is the matrícula in 8 characters, then " - ", then the name padded or
				' cut to exactly 100 characters, then CodPessoa with no padding. sAlteraHorarios
				' reads the last 8 characters, so CodPessoa 123 gives "     123", which trims to
				' 123.
				lstColab.AddItem(Microsoft.VisualBasic.Left(RsPess.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & Microsoft.VisualBasic.Left(RsPess.Fields("mteNomeExtenso").Value & Space(100), 100) & RsPess.Fields("CodPessoa").Value)
				RsPess.MoveNext()
			Loop 
			RsPess.Close()
		End If 
		
	End Sub
	
	Private Sub txDataRetorno_LostFocus() Handles txDataRetorno.LostFocus
		' Entering a return date forces option 0 and clears the escala, keeping the rule enforced
		' in optHorario_Click.
		If txDataRetorno.Text <> "" Then
			optHorario(0).Value = True
			txCodEscala.Text = ""
		End If 
	End Sub
	
	Private Sub txObservacao_GotFocus() Handles txObservacao.GotFocus
		On Error Resume Next
		txObservacao.SelStart = 0
		txObservacao.SelLength = Len6(txObservacao.Text)
	End Sub
	Private Sub txCodHorario_GotFocus() Handles txCodHorario.GotFocus
		On Error Resume Next
		txCodHorario.SelStart = 0
		txCodHorario.SelLength = Len6(txCodHorario.Text)
	End Sub
	
	''' <summary>
	''' Validates in order: the horário code, the escala when option 1 is selected, the alteração
	''' date, a return date later than the alteração date, and at least one selected collaborator.
	''' It then applies the change to each selected collaborator in list order.
	''' </summary>
	Public Sub sAlteraHorarios()
		
		Dim oEscDet As o77EscDetalheNew
		Dim oHoraAlt As o77CadHistoricoHorario
		Dim oHora As o77HistoricoHorario
		
		Dim RsHorarios As ADODB.Recordset
		
		Dim iCont As Short
		Dim sSql As String = ""
		
		On Error GoTo L1
		
		oEscDet = New o77EscDetalheNew
		oHoraAlt = New o77CadHistoricoHorario
		oHora = New o77HistoricoHorario
		
		If txCodHorario.Text = "" Then
			CR77Lib.oErr.CR_Msg(167, 16, "Crítica")
			Exit Sub
		End If 
		
		If optHorario(1).Value = True Then
			If txCodEscala.Text = "" Then
				MsgBox6("Informe a escala.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
				Exit Sub
			End If 
		End If 
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(txDataAlteracao) = "" Then
			CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
			txDataAlteracao.SetFocus()
			Exit Sub
		End If 
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(txDataRetorno) <> "" Then
			' Equal dates are rejected as well: an alteração and a return on the same day fail
			' this check.
			If CDate6(txDataAlteracao.FormattedText) >= CDate6(txDataRetorno.FormattedText) Then
				MsgBox6("Data de retorno não pode ser igual ou menor que a data da alteração.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
				Exit Sub
			End If 
		End If 
		
		If lstColab.SelCount = 0 Then
			MsgBox6("Nenhum colaborador selecionado.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
			Exit Sub
		End If 
		
		With oHoraAlt
			.BDClasse = CR77LibLogin.ZENTATRA.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With 
		
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' An error for one collaborator jumps to L1 and skips the rest, and changes already
		' written for earlier collaborators are not undone here.
		For iCont = 0 To lstColab.ListCount - 1
			If lstColab.Selected(iCont) Then
				lCodPessoa = CInt(Trim(Microsoft.VisualBasic.Right(lstColab.List(iCont), 8)))
				
				' With a return date, only history rows are written: the new horário from the
				' alteração date, and then the code from CR_f76GetCodHorario from the return date.
				If CRLib80.CRBiblioteca.GetTextBoxValue(txDataRetorno) <> "" Then
					With oHora
						.CodPessoa = lCodPessoa
						.CodHorario = txCodHorario.Text
						.DataAlteracao = Format6(txDataAlteracao.FormattedText, "dd/mm/yyyy")
						.Observacao = txObservacao.Text
						.TipoHorario = If(optHorario(0).Value = True, 0, 1)
						oHoraAlt.Inclui(oHora)
						
						' The same oHora object is reused, so the second row keeps the first row's
						' CodPessoa, Observacao and TipoHorario.
						.CodHorario = CR77Lib.oModObj.CR_f76GetCodHorario(lCodPessoa)
						.DataAlteracao = Format6(txDataRetorno.FormattedText, "dd/mm/yyyy")
						oHoraAlt.Inclui(oHora)
					End With 
				Else
					With oHora
						.CodPessoa = lCodPessoa
						.CodHorario = txCodHorario.Text
						.DataAlteracao = Format6(txDataAlteracao.FormattedText, "dd/mm/yyyy")
						.Observacao = txObservacao.Text
						.TipoHorario = If(optHorario(0).Value = True, 0, 1)
					End With 
					
					' Without a return date, the horário is changed at once and the person is
					' reloaded, so the escala logic below sees the current TipoHorario and Cracha.
					oCadCPess.AlteraHorario(oHora)
					
					oPessoa = oCadCPess.BuscaPessoa(lCodPessoa)
					
					' Moving to an escala replaces the person's escala detail: rows from the
					' alteração date onward are deleted by crachá, then refilled from
					' CPA_ESCALA_PADRAO.
					If oHora.TipoHorario = enumTipoHorario.TipoEscala Then
						oPessoa.TipoHorario = enumTipoHorario.TipoEscala
						oPessoa.CodEscala = txCodEscala.Text
						oCadCPess.Salva(oPessoa)
						
						'Apaga Escala
						sSql = "DELETE FROM CPA_ESCALA_DETALHE"
						sSql = sSql & " WHERE CodEmpresa = '" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "'"
						' The >= keeps rows before the alteração date and replaces that date
						' itself.
						sSql = sSql & " AND DataEscalada >= " & CR77Lib.oLib.CR_fFormatData(txDataAlteracao.FormattedText, CR77LibLogin.ZENTATRA.BDClasse)
						sSql = sSql & " AND Cracha = '" & Replace(oPessoa.Cracha, "'", "''") & "'"
						CR77LibLogin.ZENTATRA.BDConexao.Execute(sSql)
						
						'Inclui Escala
						sSql = "select Competencia, CodHorario, data"
						sSql = sSql & " from CPA_ESCALA_PADRAO"
						sSql = sSql & " where CodEmpresa = '" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "'"
						sSql = sSql & " and CodEscala='" & Replace(txCodEscala.Text, "'", "''") & "'"
						sSql = sSql & " and data >=" & CR77Lib.oLib.CR_fFormatData(txDataAlteracao.FormattedText, CR77LibLogin.ZENTATRA.BDClasse)
						RsHorarios = CR77LibLogin.ZENTATRA.BDConexao.Execute(sSql, , 0)
						
						Do While Not RsHorarios.EOF
							With oEscDet 
								.CodEmpresa = CR77LibLogin.ZENTATRA.CodEmpresa
								.Competencia = RsHorarios.Fields("Competencia").Value
								.CodHorario = RsHorarios.Fields("CodHorario").Value
								.Cracha = oPessoa.Cracha
								.DataEscalada = RsHorarios.Fields("Data").Value
								' Each copied day starts with Cumprida 0.
								.Cumprida = 0 'Desmarcada
								
								' CodEmpresa is set on oCadEscDet before every Inclui, along with
								' the detail row's own CodEmpresa.
								oCadEscDet.CodEmpresa = CR77LibLogin.ZENTATRA.CodEmpresa
								oCadEscDet.Inclui(oEscDet)
							End With 
							RsHorarios.MoveNext()
						Loop 
						RsHorarios.Close()
						RsHorarios = Nothing
						
					Else
						' A fixed horário (TipoHorario 0) given to someone currently on an escala
						' clears the escala and deletes the detail rows from the alteração date
						' onward. Other people are left as AlteraHorario set them.
						If oHora.TipoHorario = 0 Then
							If oPessoa.TipoHorario = enumTipoHorario.TipoEscala Then
								oPessoa.TipoHorario = 0
								oPessoa.CodEscala = ""
								oCadCPess.Salva(oPessoa)
								
								'Apaga Escala
								sSql = "DELETE FROM CPA_ESCALA_DETALHE"
								sSql = sSql & " WHERE CodEmpresa = '" & Replace(CR77LibLogin.ZENTATRA.CodEmpresa, "'", "''") & "'"
								sSql = sSql & " AND DataEscalada >= " & CR77Lib.oLib.CR_fFormatData(txDataAlteracao.FormattedText, CR77LibLogin.ZENTATRA.BDClasse)
								sSql = sSql & " AND Cracha = '" & Replace(oPessoa.Cracha, "'", "''") & "'"
								CR77LibLogin.ZENTATRA.BDConexao.Execute(sSql)
							End If 
						End If 
					End If 
					
				End If 
			End If 
			
		Next iCont 
		
		CR77Lib.oErr.CR_HideStaticMsg("")
		
		
		MsgBox6("Alteração Coletiva de horário realizada com sucesso.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
		
L0: 
		' Closes a recordset left open by an error in the escala loop; after a normal pass it is
		' already Nothing.
		If Not RsHorarios Is Nothing Then RsHorarios.Close()
		RsHorarios = Nothing
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1: 
		' The error is reported with a fixed caption, then cleanup at L0 restores the mouse
		' pointer.
		CR77Lib.CR_s77ExibeMsg(Err, "Salva abono Coletivo")
		Resume L0
		Resume
		
	End Sub
End Class
