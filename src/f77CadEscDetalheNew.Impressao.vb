' Lays out a scheduling period over 31 day slots, colours each slot by its calendar occurrence,
' lets the user put a schedule code picked in GridHorario on checked days, and prints schedule
' reports. sMarcaEscala fills the slots and sets the shared PTO period fields, and sBuscaCores
' reads those fields to map calendar dates to slot numbers, so it needs them set first.
' GridHorario_Click stores the picked code in HorarioGrid, which lblHorario_Click then toggles
' onto a day label. sImprime prints straight from the schedule tables, while sImprimeDet first
' rebuilds this workstation's rows in CPA_REL_ESCALA_DET, one per person per day, and prints from
' those.
Imports VB = Microsoft.VisualBasic
Partial Friend Class f77CadEscDetalheNew
	Inherits VBLibrary.VB6Form
	
	Dim oCadEscDet As New o77CadEscDetalheNew
	Dim oEscDet As New o77EscDetalheNew
	Dim oCadPes As New o77CadPessoa
	
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Dim oHorarCal As New o76HorarioCalendario
	Dim sUsrPrivInd As String = ""
	
	''' <summary>
	''' Set by PL1_Change to the badge picked in the lookup, or to "-1" when the lookup is cleared.
	''' </summary>
	Dim lCracha As String = "" ' crachá atual
	''' <summary>
	''' Per-day buffer for sImprimeDet: slots 1 to 31 each hold one date of the period and the
	''' schedule code found for the person being processed; slot 0 is not used.
	''' </summary>
	Dim Relat(31) As TD_RelatEscala
	Dim bEscalaAlterada As Boolean = False 'flag para indicar que houve alteração na agenda da pessoa
	Private mCodHorario As String = ""
	Private mLotacao As String = ""
	Private mDescricao As String = ""
	Private mDataInicio As String = ""
	Private mDataTermino As String = ""
	Private mCodGrupo As String = ""
	''' <summary>
	''' Schedule code taken from column 0 of the grid row last clicked; stays empty until a row with
	''' a non-empty column 3 is clicked.
	''' </summary>
	Dim HorarioGrid As String = ""
	
	Dim mCodEscala As String = ""
	Dim mCracha As String = ""
	
	''' <summary>
	''' Clears all 31 slots, then writes the day number and weekday initial for each date in the
	''' period and enables only those slots, recording the period split in PTO for sBuscaCores.
	''' </summary>
	Private Sub sMarcaEscala()
		
		Dim sDiaSemana As String = ""
		Dim sDia As String = ""
		Dim sData As String = ""
		Dim z As Short
		Dim dia As Short
		Dim mes As Short
		Dim ano As Short
		' Limpa escala
		For z = 1 To 31
			lblDiaSemana.Item(z).Caption = ""
			lblDia.Item(z).Caption = ""
			chkDia.Item(z).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			chkDia.Item(z).Enabled = False
			lblDiaCal.Item(z).Caption = ""
			lblHorario.Item(z).Caption = ""
			lblHorario.Item(z).Enabled = False
		Next z
		PTO.P1Ano = Year(CDate(mDataInicio))
		PTO.P1DiaI = Microsoft.VisualBasic.DateAndTime.Day(CDate(mDataInicio))
		PTO.P1Mes = Month(CDate(mDataInicio))
		
		PTO.P1DiaF = CR77Lib.oLib.CR_fUltimoDiaMes(PTO.P1Mes, PTO.P1Ano)
		' Counts the days from the start day to the end of its month, e.g. a start of 16/03 gives
		' 31 - 16 + 1 = 16.
		PTO.P1NDias = (PTO.P1DiaF - PTO.P1DiaI) + 1
		Dim contP1 As Short
		' Avalia se tem mais de um mês
		If PTO.P1DiaI > 1 Then
			' A start after day 1 means the period runs into the next month: slots 1 to P1NDias
			' hold the first month, then P2DiaF days of the second. E.g. 16/03 to 15/04 gives
			' UBound = 16 + 15 = 31, and slot 17 is 01/04.
			PTO.P2DiaI = 1
			PTO.P2DiaF = Microsoft.VisualBasic.DateAndTime.Day(CDate(mDataTermino))
			PTO.P2Mes = Month(CDate(mDataTermino))
			PTO.P2Ano = Year(CDate(mDataTermino))
			PTO.UBound = PTO.P1NDias + PTO.P2DiaF
			dia = PTO.P1DiaI
			mes = PTO.P1Mes
			ano = PTO.P1Ano
			
			contP1 = 1
			Me.lblMes1.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
			' Each first-month day takes 300 units of width plus a 45 margin, e.g. 16 days give
			' 4845; lblMes2 takes what is left of the 9255 total.
			Me.lblMes1.Width = 300 * ((CR77Lib.oLib.CR_fUltimoDiaMes(mes, ano) - PTO.P1DiaI) + 1) + 45
			Me.lblMes1.Caption = CR77Lib.oLib.CR_fNomeDoMes(PTO.P1Mes, False)
			Me.lblMes2.Visible = True
			Me.lblMes2.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
			Me.lblMes2.Width = 9255 - lblMes1.Width + 45
			Me.lblMes2.Left = lblMes1.Width + 45
			Me.lblMes2.Caption = CR77Lib.oLib.CR_fNomeDoMes(PTO.P2Mes, False)
			For z = 1 To PTO.UBound
				If contP1 = 1 Then
					' When the first month runs out, the loop switches to the second month; month
					' 12 wraps to 1 and the year comes from the end date, so a December to January
					' period gets the right year.
					If dia > PTO.P1DiaF Then
						mes = mes + 1
						If mes = 13 Then mes = 1
						dia = 1
						ano = PTO.P2Ano
						contP1 = 2
					End If
					
					sData = CStr(dia) & "/" & CStr(mes) & "/" & CStr(ano)
					sData = VBLibrary.VB6Methods.Format6(sData, "dd/mm/yyyy", 0, 0)
					sDiaSemana = UCase(VB.Left(CR77Lib.oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(CDate(sData), 1)), 1))
					sDia = VBLibrary.VB6Methods.Format6(dia, "0#", 0, 0)
				Else
					' Slots past the end date's day stay blank but are still enabled by the lines
					' below.
					If dia > PTO.P2DiaF Then
						sDiaSemana = ""
						sDia = ""
					Else
						
						sData = CStr(dia) & "/" & CStr(mes) & "/" & CStr(ano)
						sData = VBLibrary.VB6Methods.Format6(sData, "dd/mm/yyyy", 0, 0)
						sDiaSemana = UCase(VB.Left(CR77Lib.oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(CDate(sData), 1)), 1))
						sDia = VBLibrary.VB6Methods.Format6(dia, "0#", 0, 0)
					End If
				End If
				lblDiaSemana.Item(z).Caption = sDiaSemana
				lblDia.Item(z).Caption = sDia
				lblDiaCal.Item(z).Caption = sDia
				chkDia.Item(z).Enabled = True
				lblHorario.Item(z).Enabled = True
				dia = dia + 1
				' Lets the form repaint while the slots are filled.
				VBLibrary.VB6Methods.DoEvents6()
			Next z
		Else
			' A start on day 1 means a single month: slot number equals day number, and UBound is
			' the month's last day whatever mDataTermino holds, so slots past it stay cleared and
			' disabled.
			dia = PTO.P1DiaI
			mes = PTO.P1Mes
			ano = PTO.P1Ano
			
			contP1 = 1
			PTO.UBound = CR77Lib.oLib.CR_fUltimoDiaMes(mes, ano)
			' Zeroed P2 fields tell sBuscaCores that there is no second month.
			PTO.P2DiaI = CShort(0)
			PTO.P2DiaF = CShort(0)
			PTO.P2Mes = CShort(0)
			PTO.P2Ano = CShort(0)
			
			Me.lblMes1.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
			Me.lblMes1.Width = 9255
			Me.lblMes1.Caption = CR77Lib.oLib.CR_fNomeDoMes(mes, False)
			Me.lblMes2.Visible = False
			For dia = PTO.P1DiaI To PTO.UBound
				sData = CStr(dia) & "/" & CStr(mes) & "/" & CStr(ano)
				sData = VBLibrary.VB6Methods.Format6(sData, "dd/mm/yyyy", 0, 0)
				lblDiaSemana.Item(dia).Caption = UCase(VB.Left(CR77Lib.oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(CDate(sData), 1)), 1))
				lblDia.Item(dia).Caption = VBLibrary.VB6Methods.Format6(dia, "0#", 0, 0)
				lblDiaCal.Item(dia).Caption = VBLibrary.VB6Methods.Format6(dia, "0#", 0, 0)
				chkDia.Item(dia).Enabled = True
				lblHorario.Item(dia).Enabled = True
				VBLibrary.VB6Methods.DoEvents6()
			Next dia
		End If
	End Sub
	
	Private Sub sBuscaCores()
		' Any failing step, such as a slot index outside the label array, is skipped and the loop
		' goes on with the next calendar day.
		On Error Resume Next
		
		Dim intCounter As Short
		Dim cDiaCalend As New Collection
		Dim oDiaCal As o77DiaCalendario
		Dim lblCont As Short
		Dim sCaption(4) As String
		
		sCaption(0) = "Repouso"
		sCaption(1) = "Feriado"
		sCaption(2) = "Normal"
		sCaption(3) = "Compensação"
		sCaption(4) = "Não trabalhado"
		
		With oHorarCal
			' Legend entries 0 to 3 take their colours from the calendar settings; entry 4 only
			' gets its caption and keeps its current colour.
			For lblCont = 0 To 3
				lblCor.Item(lblCont).BackColor = VBLibrary.VB6Support.FromOleColor6(.GetCorDia(lblCont))
				lblCor.Item(lblCont).Caption = sCaption(lblCont)
				VBLibrary.VB6Methods.DoEvents6()
			Next lblCont
			lblCor.Item(4).Caption = sCaption(4)
		End With
		
		oCadEscDet.CodEmpresa = CR77Lib.P_EmpHorar
		' Returns the group's calendar days between the start and end dates; slot mapping below
		' relies on the PTO fields set by sMarcaEscala.
		cDiaCalend = oCadEscDet.BuscaCalendario(mCodGrupo, mDataInicio, mDataTermino)
		
		For	Each oDiaCal In cDiaCalend
			If PTO.P2Mes <> 0 Then
				If Month(CDate(oDiaCal.Data)) = PTO.P1Mes Then
					' First-month date: slot is the offset from the start day, e.g. 20/03 with a
					' start on day 16 gives 5.
					intCounter = Microsoft.VisualBasic.DateAndTime.Day(CDate(oDiaCal.Data)) - PTO.P1DiaI + 1
				Else 
					' Second-month date: slot follows the first month's days, e.g. 03/04 after 16
					' March days gives 19.
					intCounter = PTO.P1NDias + Microsoft.VisualBasic.DateAndTime.Day(CDate(oDiaCal.Data))
				End If
				' Occurrence 1 takes the Repouso colour, 2 Feriado and 3 Compensação; other
				' positive values use entry Ocorrencia - 1, and 0 or less leaves the slot
				' uncoloured.
				If oDiaCal.Ocorrencia = 3 Then
					lblDiaCal.Item(intCounter).BackColor = lblCor.Item(3).BackColor
				Else
					If oDiaCal.Ocorrencia > 0 Then lblDiaCal.Item(intCounter).BackColor = lblCor.Item(oDiaCal.Ocorrencia - 1).BackColor
				End If
			Else 
				If oDiaCal.Ocorrencia = 3 Then
					' Single month: the slot is the day of the month.
					lblDiaCal.Item(Microsoft.VisualBasic.DateAndTime.Day(CDate(oDiaCal.Data))).BackColor = lblCor.Item(3).BackColor
				Else
					If oDiaCal.Ocorrencia > 0 Then lblDiaCal.Item(Microsoft.VisualBasic.DateAndTime.Day(CDate(oDiaCal.Data))).BackColor = lblCor.Item(oDiaCal.Ocorrencia - 1).BackColor
				End If
			End If
			VBLibrary.VB6Methods.DoEvents6()
		Next oDiaCal
	End Sub
	
	Private Sub GridHorario_Click() Handles GridHorario.Click
		' Rows with an empty column 3 do not change the current selection.
		If GridHorario.get_TextMatrix(GridHorario.RowSel, 3) <> "" Then
			HorarioGrid = GridHorario.get_TextMatrix(GridHorario.RowSel, 0)
		End If
	End Sub
	
	Private Sub lblHorario_Click(ByRef Index As Short)
		' Only checked days accept a code; clicking a label with a code clears it, otherwise it
		' takes HorarioGrid.
		If chkDia.Item(Index).Value <> VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			If HorarioGrid = "" Then
				VBLibrary.VB6Methods.MsgBox6("Clique sobre o horário a ser escalado na guia de horários",MsgBoxStyle.Information + MsgBoxStyle.OKOnly,"AVISO")
				Exit Sub
			End If
			CRTBAR1.CR_SetBarra("2221120")
			If lblHorario.Item(Index).Caption = "" Then
				lblHorario.Item(Index).Caption = HorarioGrid
			Else
				' A second click clears the label even when it holds a code other than the one now
				' selected.
				lblHorario.Item(Index).Caption = ""
			End If
		End If
	End Sub
	
	Private Sub lblHorario_MouseMove(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		Dim intCounter As Short
		
		If lblHorario.Item(Index).Caption <> "" Then
			' Starts at row 1, past the header row; setting Row and Col moves the grid's current
			' cell as a side effect.
			For intCounter = 1 To GridHorario.Rows - 1
				GridHorario.Col = 0
				GridHorario.Row = intCounter
				If GridHorario.Text = lblHorario.Item(Index).Caption Then
					lblHorario.Item(Index).ToolTipText = GridHorario.get_TextMatrix(intCounter, 2)
					Exit Sub
				End If
			Next intCounter
		End If
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status Then
			txCracha.Text = CStr(PL1.Retorno1)
			lblPessoa.Caption = CStr(PL1.Retorno2)
			lCracha = txCracha.Text
		Else 
			txCracha.Text = ""
			lblPessoa.Caption = ""
			' "-1" marks that no person is selected.
			lCracha = CStr(-1)
		End If
	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim lCodErro As Short
		
		lCodErro = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Public Sub sImprime()
		On Error GoTo Trata_Erro
		
		Dim Report As CRRelMgr80.CRGerenciadorRelatorios
		Dim lSQL As String
		Dim lCodErro As Object
		
		Report = New CRRelMgr80.CRGerenciadorRelatorios
		' Builds the report selection formula in {TABLE.FIELD} syntax: the schedule code, the
		' login company and the competence.
		lSQL = "{CPA_PESSOA.CODESCALA} = '" & mCodEscala & "'"
		lCodErro = Nothing
		
		lSQL = lSQL & " and {CPA_ESCALA_DETALHE.CODEMPRESA} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		lSQL = lSQL & " and {CPA_ESCALA_DETALHE.COMPETENCIA} = " & CStr(mCompetencia)
		
		' Appends the branch and lotação restriction fragment for the user's company.
		lSQL = lSQL & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
		
		Call CR77LibRelats.CR_s77SetRPreviewDim(Report, "Relação de Escalas")
		
		Report.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		Report.SelectionFormula = lSQL
		
		Report.SetFormula("OptQbr = 1", 0)
		
		Report.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoEscala.rpt", True, 0)
		' Action(1) runs the report; a false result shows the report manager's own error code and
		' message.
		If Not Report.Action(1) Then
			lCodErro = CR77Lib.oErr.CR_ExibeErros(Report.CodErro, Report.MsgErro, 16, "Impressão", 0)
		End If
		
Termina: 
		Call CR77Lib.oProgresso.CR_Termina()
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
Trata_Erro: 
		lCodErro = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
		' A reply of 5 from the error dialog resumes after the failing statement; any other reply
		' goes to the cleanup at Termina.
		If lCodErro = 5 Then Resume Next
		Resume Termina
	End Sub
	
	''' <summary>
	''' Rebuilds this station's rows for the company and competence in CPA_REL_ESCALA_DET, one per
	''' person per day of the period with that day's schedule code or blank, then prints
	''' ptoEscalaDet.rpt filtered on those rows.
	''' </summary>
	Public Sub sImprimeDet()
10000:	On Error GoTo Trata_Erro
		
10005:	Dim Report As CRRelMgr80.CRGerenciadorRelatorios
10010:	Dim lSQL As String = ""
10015:	Dim lCodErro As Object
10020:	Dim lcmdSql As String = ""
10025:	
10030:	Dim sTextoSql As String '--> Comando sql de pesquisa...
10035:	Dim oPTP As ADODB.Recordset
		' Zero means no person yet; the first row read adopts its own CodPessoa.
		Dim lCodPessoa As Integer
		Dim lcdtDiaEscala As Date
10040:	Dim lCracha As String = ""
10045:	Dim csHorario As String = ""
10050:	Dim lnDias As Long
		Dim z As Short
10055:	Dim scdtDiaEscala As String = ""
10060:	lcmdSql = "Delete from CPA_REL_ESCALA_DET" & " where NroEstacao = " & CStr(CR77LibLogin.HSIS.NroEstacao)
10065:	lcmdSql = lcmdSql & " and CodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
10070:	lcmdSql = lcmdSql & " and Competencia = " & CStr(mCompetencia)
10075:	CR77LibLogin.HSIS.BDConexao.Execute(lcmdSql)
10080:	lcdtDiaEscala = CDate(mDataInicio)
10085:	z = 1 : lnDias = VBLibrary.VB6VariantMethods.DateDiff6("d", mDataInicio, mDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
10090:	lcdtDiaEscala = CDate(mDataInicio)
10095:	For z = 1 To lnDias + 1
			' Fills slots 1 to lnDias + 1 with consecutive dates from mDataInicio, e.g. 16/03 to
			' 15/04 gives lnDias = 30 and 31 slots; Relat holds at most 31 dated slots.
			Relat(z).Data = lcdtDiaEscala
10100:		Relat(z).CodHorario = ""
10105:		lcdtDiaEscala = VBLibrary.VB6VariantMethods.DateAdd6("d", 1, lcdtDiaEscala)
10110:	Next 
		' Blanks the remaining slots so the insert loop skips them.
		For z = lnDias + 2 To VBLibrary.VB6ArrayMethods.UBound6(Relat, 1)
			Relat(z).Data = ""
			Relat(z).CodHorario = ""
		Next
10115:	lCodPessoa = 0
10120:	scdtDiaEscala = ""
10125:	sTextoSql = "select codEmpresa, Competencia, CodPessoa, CPA_PESSOA.Cracha, DataEscalada, CodHorario"
10130:	sTextoSql = sTextoSql & " From CPA_ESCALA_DETALHE, CPA_PESSOA"
10135:	sTextoSql = sTextoSql & " Where CPA_PESSOA.Cracha = CPA_ESCALA_DETALHE.Cracha"
10140:	sTextoSql = sTextoSql & " and CodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
10145:	sTextoSql = sTextoSql & " and CodEscala = '" & Replace(mCodEscala, "'", "''") & "'"
10150:	sTextoSql = sTextoSql & " and Competencia = " & CStr(mCompetencia)
10155:	sTextoSql = sTextoSql & " order by CodPessoa, DataEscalada"
10160:	oPTP = CR77LibLogin.HSIS.BDConexao.Execute(sTextoSql, , 0)
10165:	While Not oPTP.EOF
10170:		If lCodPessoa = 0 Then lCodPessoa = oPTP.Fields("CodPessoa").Value
10175:		If lCodPessoa = oPTP.Fields("CodPessoa").Value Then
10180:			For z = 1 To VBLibrary.VB6ArrayMethods.UBound6(Relat, 1)
10185:				If Relat(z).Data = oPTP.Fields("DataEscalada").Value Then
10190:					Relat(z).CodHorario = oPTP.Fields("CodHorario").Value
10195:					Exit For
10200:				End If
10205:			Next 
10210:			lCracha = oPTP.Fields("Cracha").Value
10215:			lCodPessoa = oPTP.Fields("CodPessoa").Value
10220:			oPTP.MoveNext()
10225:			If oPTP.EOF Then GoTo L1
10230:			GoTo L2
10235:		End If
' Reached after the last row, or when the current row belongs to a new person without consuming
' it. Writes one insert per dated slot, clearing each CodHorario so the next person starts blank.
' BDClasse 0 runs each insert at once, 1 runs them all inside one Begin ... End; block, and 2 runs
' the ;-separated batch as one command.
L1:
10240:		scdtDiaEscala = ""
10245:		For z = 1 To VBLibrary.VB6ArrayMethods.UBound6(Relat, 1)
10250:			If Relat(z).Data <> "" Then
10255:				If Relat(z).CodHorario <> "" Then
10260:					csHorario = Relat(z).CodHorario
10265:					Relat(z).CodHorario = ""
10270:				Else
10275:					csHorario = ""
10280:				End If
10285:				scdtDiaEscala = scdtDiaEscala & "Insert into CPA_REL_ESCALA_DET" & " values " & "(" & CStr(CR77LibLogin.HSIS.NroEstacao) & ",'" & CR77LibLogin.HSIS.CodEmpresa & "'," & CStr(mCompetencia) & "," & CStr(lCodPessoa)
10290:				scdtDiaEscala = scdtDiaEscala & "," & CR77Lib.oLib.CR_FormatData(Relat(z).Data, CR77LibLogin.HSIS.BDClasse) & ",'" & Replace(lCracha, "'", "''") & "','" & Replace(csHorario, "'", "''") & "')"
10295:				If CR77LibLogin.HSIS.BDClasse = 0 Then
10300:					CR77LibLogin.HSIS.BDConexao.Execute(scdtDiaEscala)
10305:					scdtDiaEscala = ""
10310:				Else
10315:					scdtDiaEscala = scdtDiaEscala & ";"
10320:				End If
10325:			End If
10330:		Next 
10335:		If CR77LibLogin.HSIS.BDClasse = 1 Then
10340:			CR77LibLogin.HSIS.BDConexao.Execute("Begin " & scdtDiaEscala & " End;")
10345:		ElseIf CR77LibLogin.HSIS.BDClasse = 2 Then 
10350:			CR77LibLogin.HSIS.BDConexao.Execute(scdtDiaEscala)
10355:		End If
10360:		If Not oPTP.EOF Then
10365:			lCracha = oPTP.Fields("Cracha").Value
10370:			lCodPessoa = oPTP.Fields("CodPessoa").Value
10375:		End If
10380:	
' Rows of the same person jump here and skip the flush. E.g. rows (P1, d1), (P1, d3), (P2, d1):
' both P1 rows fill slots, the P2 row triggers the flush of P1, then the loop rereads it as P2 and
' EOF flushes P2.
L2:
10385:	End While
10390:	lSQL = "{CPA_REL_ESCALA_DET.NROESTACAO} = " & CStr(CR77LibLogin.HSIS.NroEstacao)
10395:	lSQL = lSQL & " AND {MATRICULA_EXTERNA.mteCodEmpresa}='" & CR77LibLogin.HSIS.CodEmpresa & "'"
10400:	lSQL = lSQL & " and {CPA_REL_ESCALA_DET.COMPETENCIA} = " & CStr(mCompetencia)
10405:	lSQL = lSQL & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
10410:	Report = New CRRelMgr80.CRGerenciadorRelatorios
10415:	Call CR77LibRelats.CR_s77SetRPreviewDim(Report, "Relação de Escalas")
10420:	Report.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
10425:	Report.SelectionFormula = lSQL
10430:	Report.SetFormula("OptQbr = 1", 0)
10435:	Report.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoEscalaDet.rpt", True, 0)
10440:	If Not Report.Action(1) Then
10445:		lCodErro = CR77Lib.oErr.CR_ExibeErros(Report.CodErro, Report.MsgErro, 16, "Impressão", 0)
10450:	End If
10455:	
Termina: 
		' The recordset is Nothing when an error occurs before the query runs.
		If Not oPTP Is Nothing Then
			If oPTP.State <> ADODB.ObjectStateEnum.adStateClosed Then oPTP.Close()
		End If
10460:	Call CR77Lib.oProgresso.CR_Termina()
10465:	VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
10470:	Exit Sub
10475:	
' Erl appended to the message gives the last numbered label reached, locating the failing step.
Trata_Erro: 
10480:	lCodErro = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description & Erl, 16, "sImprimeDet", 0)
10485:	If lCodErro = 5 Then Resume Next
10490:	Resume Termina
10495:	Resume
	End Sub
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The form's controls are created here, before any of the handlers above can run.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
#End Region
	
End Class
