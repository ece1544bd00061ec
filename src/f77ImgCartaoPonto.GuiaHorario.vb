' Shows the expected work schedule for the chosen time-card day. It loads the employee's schedule
' and day journey, sets the daily workload from the grid's per-day data, and feeds the shared
' processor with competence, person, parameters, date and day type. It then fills the labels with
' the shift times, the workload and the cycle. The two checkbox handlers keep the useful-day and
' compensated boxes exclusive and, outside loading, unlock the editing controls.
Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form
	
	Private Sub sMostraGuiaHorario(ByRef pDia As o77DiaPonto)
        On Error GoTo L1
        Dim oH As o77Horario
		Dim horaH1I As String
		Dim horaH1F As String
		Dim horaH2I As String
		Dim horaH2F As String
		Dim Dia As o77DiaPonto
		Dim TMInt As Short
		Dim nD As Short
		Dim sHora As String
		
		Dim oProc As o77Processador
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		
		Dia = New o77DiaPonto
		
		
		oH = oCadHor.BuscaHorario(CR77LibLogin.HSIS.CodEmpresa, oDia.CodHorario)
		oCPonto.BuscaJornada(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), oPessoa.CodPessoa, pDia.Indice)

        'Coloca na propriedade CHDiaria do Horário, a carga horária digitada pelo usuário
        'Ver no método BuscaCH da o77CartaoPonto, o cálculo da CH feita
        oH.CHDiaria = DPP(CInt(pDia.Indice)).CHJornada
		
		lblDiaConsiderado.Caption = Me.grGrid.Text
		
		With oProcessor
            .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia))

            .Pessoa = oPessoa
			.Horario = oH
			.Parametros = L_LIB.oRegParam
			.Data = pDia.Data
			
			' Compensado is tested first, so it wins if both boxes were ticked; with neither
			' ticked the day is treated as extra.
			If chkCompensado.Value = 1 Then
				.TipoDia = crEnumTipoDiaPonto.crDiaCompensado
			ElseIf chkUtil.Value = 1 Then 
				.TipoDia = crEnumTipoDiaPonto.crDiaNormal
			Else
				.TipoDia = crEnumTipoDiaPonto.crDiaExtra
			End If
			
		End With
		
		Dim TabMarcIndex As Integer
		
        ' A day with Ciclo 0 looks up its journey with weekday 0. Any other day passes the weekday
        ' of its date, computed with first-day argument 1, so the journey is chosen within the
        ' cycle.
        If pDia.Ciclo = 0 Then 'PRO-2721
            TMInt = 0
        Else 'PRO-2721
            nD = pDia.Ciclo
            TMInt = VBLibrary.VB6Support.Weekday6(CDate(pDia.Data), 1) 'PRO-2721
        End If 'PRO-2721
        If TabMarcIndex = 0 Then
            oJ = oCadHor.GetJornadaDia(oH.CodEmpHorario, oH.CodHorario, pDia.Ciclo, TMInt) 'PRO-2721
        End If
        horaH1I = ""
        horaH1F = ""
        horaH2I = ""
        horaH2F = ""

        sHora = oCadHor.ConvInt2Hora(oJ.CalculaCHTurno(0), ":")
        ' A turn-0 load that converts to "00:00" is shown as a non-working day instead of a zero
        ' time.
        lblCH.Caption = If(sHora = "00:00", "dia não útil", sHora)

        'Pegando os horarios de entrada e saida
        horaH1I = oCadHor.ConvInt2Hora(oJ.T1Inicio, ":")
		horaH1F = oCadHor.ConvInt2Hora(oJ.T1Fim, ":")
		horaH2I = oCadHor.ConvInt2Hora(oJ.T2Inicio, ":")
		horaH2F = oCadHor.ConvInt2Hora(oJ.T2Fim, ":")
		
		' Each shift boundary that converts to "00:00" is shown as "sem marcação". For example, an
		' empty second turn labels both lblH3 and lblH4 this way.
		lblH1.Caption = If(horaH1I = "00:00", "sem marcação", horaH1I)
		lblH2.Caption = If(horaH1F = "00:00", "sem marcação", horaH1F)
		lblH3.Caption = If(horaH2I = "00:00", "sem marcação", horaH2I)
		lblH4.Caption = If(horaH2F = "00:00", "sem marcação", horaH2F)
		
		lblFase.Visible = pDia.Ciclo > 0
		lblCiclo.Visible = pDia.Ciclo > 0
		lblCiclo.Caption = CStr(pDia.Ciclo)
		
		oProc = Nothing
L0: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

' The error is reported and execution resumes at L0, so the hourglass pointer is still restored.
L1:
        'PRO-3082
        CR77Lib.CR_s77ExibeMsg(Err, "sMostraGuiaHorario")
        Resume L0
    End Sub
	
	Private Sub chkCompensado_Click() Handles chkCompensado.Click
		If Not fLoading Then
			Me.cmdCancelaMarcacao.Enabled = True
			Me.cmdSalvaMarcacao.Enabled = True
			Me.cmdJustifMarcacao.Enabled = True
			Me.txcodJustMarcacao.Enabled = True
			' On tab 1, saving stays disabled while cancel, justify and the justification code
			' remain enabled.
			If Me.SSTab2.Tab = 1 Then
				Me.cmdSalvaMarcacao.Enabled = False
			End If
		End If
	End Sub
	
	Private Sub chkUtil_Click() Handles chkUtil.Click
		' Ticking the useful-day box clears and locks the compensated box, so the precedence test
		' in sMostraGuiaHorario never meets both ticked from here.
		If chkUtil.Value = 1 Then
			Me.chkCompensado.Enabled = False
			chkCompensado.Value = 0
		Else
			Me.chkCompensado.Enabled = True
		End If
		' While fLoading is true, the editing controls are left untouched.
		If Not fLoading Then
			Me.cmdCancelaMarcacao.Enabled = True
			Me.cmdSalvaMarcacao.Enabled = True
			Me.cmdJustifMarcacao.Enabled = True
			Me.txcodJustMarcacao.Enabled = True
			If Me.SSTab2.Tab = 1 Then
				Me.cmdSalvaMarcacao.Enabled = False
			End If
		End If
	End Sub
End Class
