' Shows and edits a shift roster, one row per day of a pay period, for one scale code and one
' competence value. Form_Load connects the data-access objects to the shared connection, fills the
' numeric combos and loads the enabled non-cyclic schedules into GridHorario, each with a
' two-letter legend. A competence typed or passed in goes through sAjustaDatas and then
' sMarcaEscala. These fill mDataInicio/mDataTermino and PTO, which sBuscaCores and Carrega later
' rely on to map dates onto the 31 day labels. Carrega reads the values stored by the write-only
' properties, so those must be set before it is called.
Partial Friend Class f77EscalaPorTurmaNew
	Inherits VBLibrary.VB6Form

	Private Sub Form_Load() Handles MyBase.Load
		' This call runs before On Error is set, so an error raised here is not caught by
		' Form_Error.
		Call setaHelpContextID(Me)
10000:	On Error GoTo Form_Error
		
		Dim sSql As String
		Dim I As Short
		Dim Resposta As Integer
		Dim qHorario As ADODB.Recordset
		Dim X As Short
		Dim Y As Short
		Dim Letra As String
		
10015:	sSql = ""
10025:	Letra = ""
10030:	Icon = FMDI.Icon
10035:	Call CR_s76CenterForm(Me)
10040:	Top = 10
		
10045:	sUsrPrivInd = L_LIB.A_Priv.EscServTurma
		
10050:	Call CRTBAR1.CR_SetBarra("0000001")
10055:	fLoading = True
10060:	fTurmaAberta = False
10065:	With PL1
10070:		Call SetaConexao(.DBConexao)
10075:		.DBClasse = HSIS.BDClasse
10080:	End With
		
10085:	With oHorarCal
10090:		Call SetaConexao(.BDConexao)
10095:		.BDClasse = HSIS.BDClasse
10100:	End With
10105:	With oCadPes
10110:		.BDClasse = HSIS.BDClasse
10115:		Call SetaConexao(.BDConexao)
10120:	End With
10125:	With oCadHor
10130:		.BDClasse = HSIS.BDClasse
10135:		Call SetaConexao(.BDConexao)
10140:	End With
10145:	With oCadTrmEsc
10150:		.BDClasse = HSIS.BDClasse
10155:		Call SetaConexao(.BDConexao)
10160:	End With
10165:	With oCadEscDet
10170:		.BDClasse = HSIS.BDClasse
10175:		Call SetaConexao(.BDConexao)
10180:	End With
10185:	With oCadEscala
10190:		.BDClasse = HSIS.BDClasse
10195:		Call SetaConexao(.BDConexao)
10200:	End With

        ' Replica count runs 0 to 12 and starts at 0; lblHorario_Click puts it back to 0 and
        ' disables it after any manual change.
        With Me.CbReplica
10205:		.AddItem("0")
            .AddItem("1")
10210:		.AddItem("2")
            .AddItem("3")
10215:		.AddItem("4")
            .AddItem("5")
10220:		.AddItem("6")
            .AddItem("7")
10225:		.AddItem("8")
            .AddItem("9")
10230:		.AddItem("10")
            .AddItem("11")
10235:		.AddItem("12")
10240:		.ListIndex = 0
        End With

        ' The first worked-days combo lists 1 to 7, and ListIndex 4 selects "5".
        With Me.CbDiasTrab.Item(0)
10245:		.AddItem("1")
            .AddItem("2")
10250:		.AddItem("3")
            .AddItem("4")
10255:		.AddItem("5")
            .AddItem("6")
10260:		.AddItem("7")
10265:		.ListIndex = 4
        End With

        With Me.CbDiasTrab.Item(1)
10270:		.AddItem("0")
10275:		.AddItem("1")
            .AddItem("2")
10280:		.AddItem("3")
            .AddItem("4")
10285:		.AddItem("5")
            .AddItem("6")
10290:		.AddItem("7")
10295:		.ListIndex = 0
        End With

        With Me.CbDiasTrab.Item(2)
10300:		.AddItem("0")
10305:		.AddItem("1")
            .AddItem("2")
10310:		.AddItem("3")
            .AddItem("4")
10315:		.AddItem("5")
            .AddItem("6")
10320:		.AddItem("7")
10325:		.ListIndex = 0
        End With

        ' Each rest-day combo lists 0 to 4 and starts at 0.
        With Me.CbDiasFolga.Item(0)
10330:		.AddItem("0")
10335:		.AddItem("1")
            .AddItem("2")
10340:		.AddItem("3")
            .AddItem("4")
10345:		.ListIndex = 0
        End With

        With Me.CbDiasFolga.Item(1)
10350:		.AddItem("0")
10355:		.AddItem("1")
            .AddItem("2")
10360:		.AddItem("3")
            .AddItem("4")
10365:		.ListIndex = 0
        End With

        With Me.CbDiasFolga.Item(2)
10370:		.AddItem("0")
10375:		.AddItem("1")
            .AddItem("2")
10380:		.AddItem("3")
            .AddItem("4")
10385:		.ListIndex = 0
        End With

10390:	HorarioGrid = ""
10395:	TurmaGrid = ""
		'........................Início dos Horários

10400:	sSql = "select RGL_HORARIO.CodHorario, RGL_HORARIO.Descricao, RGL_HORARIO.CodGrupo"
10405:	sSql = sSql & " from RGL_HORARIO, CPA_HORARIO where"
10410:	sSql = sSql & " RGL_HORARIO.CodHorario = CPA_HORARIO.CodHorario"
10415:	sSql = sSql & " and (RGL_HORARIO.Habilitado = 0 OR RGL_HORARIO.Habilitado Is Null)"
10420:	sSql = sSql & " and CPA_HORARIO.TipoCiclo = 0"

10425:	qHorario = HSIS.BDConexao.Execute(sSql)
		
10430:	If qHorario.EOF Then qHorario.Close() : Exit Sub
		
10435:	With GridHorario
10440:		.Clear()
10445:		.set_TextMatrix(0, 0, "Legenda")
10450:		.set_TextMatrix(0, 1, "Código")
10455:		.set_TextMatrix(0, 2, "Descrição")
10460:		.set_ColWidth(0, 800)
10465:		.set_ColWidth(1, 1500)
10470:		.set_ColWidth(2, 3400)
10475:		.set_ColWidth(3, 0)
10480:		.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterTop)
10485:		.set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
10490:		.set_ColAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
10495:		I = 0
			
10500:		X = 65
			' Legends start at X=65, Y=64, so the first increment gives "AA". Row 26 gets "AZ". On
			' row 27 Y reaches 91, X moves on and Y resets, giving "BA" and then "BB". If the
			' query returned no rows, Form_Load has already exited and the grid and combos stay
			' empty.
			Y = 64
			
10505:		cbHorario(0).Clear()
10510:		cbHorario(1).Clear()
10515:		cbHorario(2).Clear()
			
10520:		Do While Not qHorario.EOF
10525:			.Rows = .Rows + 1
10530:			I = I + 1
				
				Y = Y + 1
				Letra = VBLibrary.VB6VariantMethods.Chr6(X) & VBLibrary.VB6VariantMethods.Chr6(Y)
				If Y = 91 Then
					X = X + 1
					Y = 65
					Letra = VBLibrary.VB6VariantMethods.Chr6(X) & VBLibrary.VB6VariantMethods.Chr6(Y)
				End If
				
10540:			.set_TextMatrix(I, 0, Letra)
10545:			.set_TextMatrix(I, 1, qHorario.Fields("CodHorario").Value)
10550:			.set_TextMatrix(I, 2, qHorario.Fields("Descricao").Value)
10555:			.set_TextMatrix(I, 3, qHorario.Fields("CodGrupo").Value)
				
10560:			cbHorario(0).AddItem(Letra)
10565:			cbHorario(1).AddItem(Letra)
10570:			cbHorario(2).AddItem(Letra)

10575:			qHorario.MoveNext()
10580:		Loop
			' Column 3 holds CodGrupo with width 0. It is hidden, but GridHorario_Click and
			' sBuscaCores read it.
			qHorario.Close()

10585:		cbHorario(0).ListIndex = 0
10590:		cbHorario(1).ListIndex = 0
10595:		cbHorario(2).ListIndex = 0

10600:	End With

Form_Load_Exit: 
10610:	Exit Sub
' CR_ExibeErros returns the user's choice. A return of 5 resumes at the statement after the
' failing one, and anything else leaves the sub. Erl() reports the numbered label where the error
' happened.
Form_Error: 
10620:	Resposta = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Form_Load" + " - " + "Linha: " & Erl(), 0)
10625:	If Resposta = 5 Then
			Resume Next
		End If
10630:	Resume Form_Load_Exit
		
	End Sub
	
	''' <summary>
	''' Does nothing when the competence box is blank, so the previous mDataInicio/mDataTermino stay
	''' in place. Otherwise oPeriodo turns the competence and the closing-day parameter into start
	''' and end dates.
	''' </summary>
	Private Sub sAjustaDatas()
		If Trim(txCompetencia.Text) <> "" Then
			With oPeriodo
				Call .Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), L_LIB.oRegParam.DiaFechamPonto)
				lblDataInicio.Caption = .DataInicio
				lblDataTermino.Caption = .DataTermino
				mDataInicio = lblDataInicio.Caption
				mDataTermino = lblDataTermino.Caption
			End With
		End If
	End Sub
	
	''' <summary>
	''' Needs mDataInicio and a PTO filled by sMarcaEscala for the same period. On Error Resume Next
	''' makes any failure in here silently skip that statement.
	''' </summary>
	Private Sub sBuscaCores()
		
		On Error Resume Next
		Dim colHorCal As New Microsoft.VisualBasic.Collection
		Dim oHorCal As o77DiaCalendario
		Dim vDia As Short
		Dim aDiaOcorrencia(4) As String
		
		
		If mDataInicio = "" Then Exit Sub
		
		aDiaOcorrencia(0) = "Repouso"
		aDiaOcorrencia(1) = "Feriado"
		aDiaOcorrencia(2) = "Normal"
		aDiaOcorrencia(3) = "Compensação"
		aDiaOcorrencia(4) = "Não trabalhado"
		
		vDia = 0
		
		Do 
			With oHorarCal
				' Legend labels 0 to 3 take their colours from GetCorDia. Label 4 only gets a
				' caption and keeps its own colour.
				lblCor(vDia).BackColor = VBLibrary.VB6Support.FromOleColor6(.GetCorDia(vDia))
				lblCor(vDia).Caption = aDiaOcorrencia(vDia)
			End With
			VBLibrary.VB6Methods.DoEvents6()
			vDia = vDia + 1
		Loop Until vDia > 3
		lblCor(4).Caption = aDiaOcorrencia(4)
		
		' Every day label is reset to white first, so days without a positive occurrence stay
		' white.
		For vDia = 1 To 31
			lblDia(vDia).BackColor = System.Drawing.SystemColors.HighlightText
		Next vDia
		
		colHorCal = oCadHor.BuscaCalendario(P_EmpHorar, GridHorario.get_TextMatrix(GridHorario.RowSel, 3), mDataInicio, mDataTermino)
		For	Each oHorCal In colHorCal
			' In a two-month period the label index is relative to the period start. With start
			' day 21 of a 31-day month, day 21 maps to 1 and day 31 to 11. With P1NDias 11, day 5
			' of the next month maps to 16.
			If PTO.P2Mes Then
				If Month(oHorCal.Data) = PTO.P1Mes Then
					vDia = (Microsoft.VisualBasic.DateAndTime.Day(oHorCal.Data) - PTO.P1DiaI) + 1
				Else
					vDia = PTO.P1NDias + Microsoft.VisualBasic.DateAndTime.Day(oHorCal.Data)
				End If
				
				' Occurrence 3 uses lblCor(3). Any other positive value n uses lblCor(n-1), so 1
				' uses lblCor(0) and 5 uses lblCor(4). Zero or negative leaves the label white.
				If oHorCal.Ocorrencia = 3 Then
					lblDia(vDia).BackColor = lblCor(3).BackColor
				ElseIf oHorCal.Ocorrencia > 0 Then
					lblDia(vDia).BackColor = lblCor(oHorCal.Ocorrencia - 1).BackColor
				End If
			Else
				If oHorCal.Ocorrencia = 3 Then
					lblDia(Microsoft.VisualBasic.DateAndTime.Day(oHorCal.Data)).BackColor = lblCor(3).BackColor
				ElseIf oHorCal.Ocorrencia > 0 Then
					lblDia(Microsoft.VisualBasic.DateAndTime.Day(oHorCal.Data)).BackColor = lblCor(oHorCal.Ocorrencia - 1).BackColor
				End If
			End If
			VBLibrary.VB6Methods.DoEvents6()
		Next oHorCal
		
	End Sub
	
	''' <summary>
	''' Rebuilds the day labels from mDataInicio/mDataTermino and fills PTO, which sBuscaCores uses
	''' to map dates. All 31 labels are blanked first, so indexes past the period end stay empty.
	''' </summary>
	Private Sub sMarcaEscala()
		
		Dim sDia As String
		Dim sDiaMes As String
		Dim I As Short
		Dim vMes As Short
		Dim vAno As Short
		Dim sData As String
		Dim vDiaMes2 As Short
		
		sDiaMes = ""
		sDia = ""
		sData = ""
		For I = 1 To 31
			lblDiaSemana(I).Caption = ""
			lblDia(I).Caption = ""
			lblHorario(I).Caption = ""
		Next I
		
		If txCompetencia.Text <> "" Then
			
			PTO.P1Ano = Year(mDataInicio)
			PTO.P1DiaI = Microsoft.VisualBasic.DateAndTime.Day(mDataInicio)
			PTO.P1Mes = Month(mDataInicio)
			
			PTO.P1DiaF = oLib.CR_fUltimoDiaMes(PTO.P1Mes, PTO.P1Ano)
			
			PTO.P1NDias = (PTO.P1DiaF - PTO.P1DiaI) + 1
			
			Dim Parte As Short
			' A start day above 1 means the period crosses into the next month. Example: start 21
			' of a 31-day month, end 20 gives P1NDias 11 and UBound 31. Labels 1-11 show days
			' 21-31 and labels 12-31 show days 1-20 of the next month.
			If PTO.P1DiaI > 1 Then
				PTO.P2DiaI = 1
				PTO.P2DiaF = Microsoft.VisualBasic.DateAndTime.Day(mDataTermino)
				PTO.P2Mes = Month(mDataTermino)
				PTO.P2Ano = Year(mDataTermino)
				
				PTO.UBound = PTO.P1NDias + PTO.P2DiaF
				vDiaMes2 = PTO.P1DiaI
				vMes = PTO.P1Mes
				vAno = PTO.P1Ano
				
				Parte = 1
				
				lblMes1.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
				' Month header widths follow the day count, at 300 per day. With 11 days, lblMes1
				' is 3345 wide, and lblMes2 is 9255-3345+45 = 5955 wide starting at 3390.
				lblMes1.Width = 300 * ((oLib.CR_fUltimoDiaMes(vMes, vAno) - PTO.P1DiaI) + 1) + 45
				lblMes1.Caption = oLib.CR_fNomeDoMes(PTO.P1Mes, False)
				lblMes2.Visible = True
				lblMes2.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
				lblMes2.Width = 9255 - lblMes1.Width + 45
				lblMes2.Left = lblMes1.Width + 45
				
				lblMes2.Caption = oLib.CR_fNomeDoMes(PTO.P2Mes, False)
				For I = 1 To PTO.UBound
					If Parte = 1 Then
						' Past the last day of the first month the counters switch to part 2. The
						' month wraps 13 to 1 and the year comes from P2Ano.
						If vDiaMes2 > PTO.P1DiaF Then
							vMes = vMes + 1
							If vMes = 13 Then
								vMes = 1
							End If
							
							vDiaMes2 = 1
							vAno = PTO.P2Ano
							
							Parte = 2
						End If
						sData = VBLibrary.VB6Methods.Format6(vDiaMes2 & "/" & vMes & "/" & vAno, "dd/mm/yyyy")
						' The weekday letter is the first character of the weekday name, in upper
						' case, with Sunday counted as day 1.
						sDia = UCase(Strings.Left(oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(sData, vbSunday)), 1))
						sDiaMes = VBLibrary.VB6Methods.Format6(vDiaMes2, "0#")
					ElseIf vDiaMes2 > PTO.P2DiaF Then
						sDia = ""
						sDiaMes = ""
					Else
						sData = VBLibrary.VB6Methods.Format6(vDiaMes2 & "/" & vMes & "/" & vAno, "dd/mm/yyyy")
						sDia = UCase(Strings.Left(oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(sData, vbSunday)), 1))
						sDiaMes = VBLibrary.VB6Methods.Format6(vDiaMes2, "0#")
					End If
					lblDiaSemana(I).Caption = sDia
					lblDia(I).Caption = sDiaMes
					vDiaMes2 = vDiaMes2 + 1
				Next I
			Else
				
				' In a single-month period the label index equals the day number, and P2 fields
				' are zeroed so sBuscaCores treats P2Mes as false.
				vDiaMes2 = PTO.P1DiaI
				vMes = PTO.P1Mes
				vAno = PTO.P1Ano
				
				Parte = 1
				
				PTO.UBound = oLib.CR_fUltimoDiaMes(vMes, vAno)
				PTO.P2DiaI = 0
				PTO.P2DiaF = 0
				PTO.P2Mes = 0
				PTO.P2Ano = 0
				lblMes1.Alignment = VBLibrary.VBRUN.AlignmentConstants.vbCenter
				lblMes1.Width = 9255
				lblMes1.Caption = oLib.CR_fNomeDoMes(vMes, False)
				lblMes2.Visible = False
				For vDiaMes2 = PTO.P1DiaI To PTO.UBound
					sData = VBLibrary.VB6Methods.Format6(vDiaMes2 & "/" & vMes & "/" & vAno, "dd/mm/yyyy")
					lblDiaSemana(vDiaMes2).Caption = UCase(Strings.Left(oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(sData, vbSunday)), 1))
					lblDia(vDiaMes2).Caption = VBLibrary.VB6Methods.Format6(vDiaMes2, "0#")
				Next vDiaMes2
			End If
			
			' CbDiaInicio lists the shown day numbers in label order and preselects the first.
			' fLoading is cleared only on this path.
			CbDiaInicio.Clear()
			For I = 1 To 31
				If lblDia(I).Caption <> "" Then
					CbDiaInicio.AddItem(Val(lblDia(I).Caption))
				End If
			Next I
			CbDiaInicio.ListIndex = 0
			fLoading = False
		End If
		
	End Sub
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
		On Error Resume Next
	End Sub
	
	Private Sub GridHorario_Click() Handles GridHorario.Click
		' Rows without a hidden CodGrupo are ignored. Otherwise the row's legend becomes the one
		' placed by lblHorario_Click, and the calendar colours are redrawn.
		If GridHorario.get_TextMatrix(GridHorario.RowSel, 3) <> "" Then
			HorarioGrid = GridHorario.get_TextMatrix(GridHorario.RowSel, 0)
			sBuscaCores()
		End If
	End Sub
	
	''' <summary>
	''' Only labels inside the period, which have a weekday letter, react. A click toggles between
	''' blank and the selected legend, and any manual edit locks the replica combo at 0.
	''' </summary>
	Private Sub lblHorario_Click(ByRef Index As Short)
		If lblDiaSemana(Index).Caption <> "" Then
			If HorarioGrid = "" Then
				VBLibrary.VB6Methods.MsgBox6("Clique sobre o horário a ser escalado na guia de horários", MsgBoxStyle.Information, "AVISO")
				Exit Sub
			End If
			
			If lblHorario(Index).Caption = "" Then
				lblHorario(Index).Caption = HorarioGrid
			Else
				lblHorario(Index).Caption = ""
			End If
			CbReplica.ListIndex = 0
            CbReplica.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Looks up the grid row whose legend matches this label and uses its description as the
	''' tooltip. Setting Row and Col moves the grid's current cell as a side effect.
	''' </summary>
	Private Sub lblHorario_MouseMove(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		
		Dim I As Short
		
		If lblHorario(Index).Caption <> "" Then
			With GridHorario
				For I = 1 To .Rows - 1
					.Col = 0
					.Row = I
					If .Text = lblHorario(Index).Caption Then
						lblHorario(Index).ToolTipText = .get_TextMatrix(I, 2)
						Exit Sub
					End If
				Next I
				
			End With
		End If
		
	End Sub
	
	''' <summary>
	''' Lookup 1 fills code and description on success and clears both on failure.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		Select Case Indice
			
			Case 1 
				If Status Then
					txCodEscala.Text = PL1.Retorno1
					txDescricao.Text = PL1.Retorno2
				Else
					txCodEscala.Text = ""
					txDescricao.Text = ""
				End If
				
		End Select
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim Reset As Short
		
		' The user's choice is ignored here, and the mouse pointer is restored to the arrow.
		Reset = oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub txCompetencia_Change() Handles txCompetencia.Change
		' Only blanking the field acts at once. Non-empty edits wait for Enter or loss of focus.
		If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
			Call sLimpaEscala()
		End If
	End Sub
	
	Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress
		
		' Enter only recomputes the dates. The day labels are redrawn on LostFocus.
		If KeyAscii = Asc(vbCr) Then
			sAjustaDatas()
		End If
		
	End Sub
	
	Public Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
		
		' sAjustaDatas must run first so sMarcaEscala sees the new period.
		sAjustaDatas()
		sMarcaEscala()
		
	End Sub
	
	Private Sub cbHorario_GotFocus(ByRef Index As Short)
		' Selects the whole text on focus. Errors are ignored.
		On Error Resume Next
		cbHorario(Index).SelStart = 0
		cbHorario(Index).SelLength = VBLibrary.VB6Methods.Len6(cbHorario(Index).Text)
	End Sub
	
	Private Sub CbDiasTrab_GotFocus(ByRef Index As Short)
        On Error Resume Next
        With Me.CbDiasTrab.Item(Index)
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
	End Sub
	
	Private Sub CbDiasFolga_GotFocus(ByRef Index As Short)
        On Error Resume Next
        With Me.CbDiasFolga.Item(Index)
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		

	End Sub
	
	''' <summary>
	''' The write-only properties only store their values; Carrega reads them later.
	''' </summary>
	Public WriteOnly Property Competencia() As Integer
		Set(ByVal Value As Integer)
			mCompetencia = Value
		End Set
	End Property
	
	Public WriteOnly Property CodEscala() As String
		Set(ByVal Value As String)
			mCodEscala = Value
		End Set
	End Property
	
	Public WriteOnly Property Descricao() As String
		Set(ByVal Value As String)
			mDescricao = Value
		End Set
	End Property
	
	Public WriteOnly Property Bloqueia() As Boolean
		Set(ByVal Value As Boolean)
			mBloqueia = Value
		End Set
	End Property
	
	Public Sub Carrega()
		
		Dim sSql As String
		Dim rsConsulta As ADODB.Recordset
		Dim X As Short
		Dim Y As Short
		
		sSql = ""
		
		' The fields are reset before the stored values are copied in. fLoading is set before the
		' redraw, and sMarcaEscala clears it again if the competence is non-empty.
		Call sLimpaEscala()
		txCompetencia.Text = mCompetencia
		txCodEscala.Text = mCodEscala
		txDescricao.Text = mDescricao
		
		fLoading = True
		sAjustaDatas()
		sMarcaEscala()
		
		' String values have single quotes doubled. The competence is an Integer and is appended
		' as is.
		sSql = "Select * from CPA_ESCALA_PADRAO where codempresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		sSql = sSql & " and CodEscala = '" & Replace(mCodEscala, "'", "''") & "'"
		sSql = sSql & " and Competencia = " & mCompetencia
		
		sSql = sSql & " order by Data"
		
        rsConsulta = HSIS.BDConexao.Execute(sSql)
		While Not rsConsulta.EOF
			For X = 1 To 31
				' Each stored row goes to the first label whose day number equals the day of Data;
				' the month is not compared. The legend comes from the grid row whose code in
				' column 1 matches CodHorario. Rows with no matching label or schedule are
				' skipped.
				If Val(lblDia(X).Caption) = Microsoft.VisualBasic.DateAndTime.Day(rsConsulta.Fields("Data").Value) Then
					
					For Y = 1 To GridHorario.Rows - 1
						GridHorario.Col = 1
						GridHorario.Row = Y
						If GridHorario.Text = rsConsulta.Fields("CodHorario").Value Then
							lblHorario(X).Caption = GridHorario.get_TextMatrix(Y, 0)
							Exit For
						End If
					Next Y
					Exit For
				End If
			Next X
			rsConsulta.MoveNext()
		End While
		rsConsulta.Close()
		' Once loaded, the scale and competence frames are disabled, so only the day assignments
		' can be edited.
		frEscala.Enabled = False
		frCompet.Enabled = False
	End Sub
End Class
