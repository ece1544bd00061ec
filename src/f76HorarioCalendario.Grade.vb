' Shows a work-schedule calendar for a company and group, with one grid row per day of the current
' month. Each day in the chosen date range is labelled with an occurrence code and coloured on the
' calendar control by its type. Clicking a colour label opens a palette; the picked colour is
' stored through oHorarCal for that day type, and the calendar is repainted. The month and year
' boxes move the calendar when Enter is pressed. oHorarCal is shared by the grid fill and the
' colour choice, and sMostraGrid replaces it with a new instance each time it runs.
Option Strict Off
Option Explicit On
Partial Friend Class f76HorarioCalendario
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Replaced in sMostraGrid, so L_Click saves colours through whichever instance was loaded
	''' last.
	''' </summary>
	Private oHorarCal As New o76HorarioCalendario
	Private lsUsrPrivInd As String = ""

	'Required by the Visual Basic Form Designer
	
	Private Sub sMostraGrid()


		' Any error shows a message, then resumes at L0 so redraw and the pointer are still
		' restored.
		On Error GoTo L1

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		Dim iRow As Short
		Dim DiaCorr As Short

		grCot.Redraw = False
		

		With grCot
			' Setting one row first drops the old day rows; a 30-day month then gets 31 rows, the
			' header row plus days 1 to 30.
			.Rows = 1
			.Rows = DiasNoMes + 1
		End With


		For iRow = 1 To DiasNoMes
			
			grCot.Row = iRow
			grCot.Col = 0
			grCot.ColAlignment(0) = 2
			' Day 5 of month 3 in 2024 shows as "05/03/2024".
			grCot.Text = VBLibrary.VB6Methods.Format6(CStr(iRow) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
			
			' Every day first gets the lblCor(2) colour, which the occurrences read below may
			' overwrite.
			CRCalendar1.MarcaCor(iRow) = VBLibrary.VB6Support.ToOleColor6(lblCor(2).BackColor)
			
			VBLibrary.VB6Methods.DoEvents6()
			
		Next iRow

		MesAnt = PMonth
		AnoAnt = PYear

		oHorarCal = New o76HorarioCalendario
		
		With oHorarCal
			SetaConexao(.BDConexao)
			.BDClasse = HSIS.BDClasse
		End With

		oGrpHor = New o76HorarioGrupo

		With oGrpHor
			.BDClasse = HSIS.BDClasse
			SetaConexao(.BDConexao)
		End With

		
		With oHorarCal
			
			.CodEmpresa = P_EmpHorar
			.CodGrupo = P_horCodGrupo
			
			.MontaSet(txeDataInicio.FormattedText, txeDataFinal.FormattedText)
			
			' Retorno 0 means a record is current; LeProximo advances until it turns nonzero.
			If .Retorno = 0 Then
				
				iRow = 1
				
				While .Retorno = 0
					
					
					DiaCorr = Microsoft.VisualBasic.DateAndTime.Day(.Data)
					
					' The row is the day number, because row 0 is the header.
					grCot.Row = DiaCorr
					grCot.Col = 1
					grCot.ColAlignment(1) = 2
					
					' Types 1 to 5 use lblCor indexes 0, 1, 3, 4 and 5, leaving index 2 as the
					' plain-day colour; any other type leaves the cell and colour unchanged.
					Select Case .TipoOcorrencia
						
						Case 1
							
							grCot.Text = "DSR"
							
							CRCalendar1.MarcaCor(DiaCorr) = VBLibrary.VB6Support.ToOleColor6(lblCor(0).BackColor)
							
						Case 2
							
							grCot.Text = "FER"
							
							CRCalendar1.MarcaCor(DiaCorr) = VBLibrary.VB6Support.ToOleColor6(lblCor(1).BackColor)
							
						Case 3
							
							
							grCot.Text = "JCP"
							
							CRCalendar1.MarcaCor(DiaCorr) = VBLibrary.VB6Support.ToOleColor6(lblCor(3).BackColor)
							
						Case 4
							
							grCot.Text = "FTR"
							
							CRCalendar1.MarcaCor(DiaCorr) = VBLibrary.VB6Support.ToOleColor6(lblCor(4).BackColor)
							
						Case 5
							
							grCot.Text = "NULO"
							
							CRCalendar1.MarcaCor(DiaCorr) = VBLibrary.VB6Support.ToOleColor6(lblCor(5).BackColor)
					End Select
					
					.LeProximo()
					
					VBLibrary.VB6Methods.DoEvents6()
					
				End While
				
			End If
		End With

L0: 
		
		grCot.Redraw = True

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		Exit Sub
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
		Resume L0

	End Sub

	
	Private Sub L_Click(ByRef Index As Short)


		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		
		' liTipoDia was set by lblCor_Click, so the colour goes to the day type clicked last.
		lblCor(liTipoDia).BackColor = L(Index).BackColor
		
		oHorarCal.SetCorDia(liTipoDia, VBLibrary.VB6Support.ToOleColor6(L(Index).BackColor))
		
		frCores.Visible = False
		
		MarcaCal()
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub lblCor_Click(ByRef Index As Short)

		
		liTipoDia = Index
		
		frCores.Visible = True
		
		frCores.ZOrder(0)
		
	End Sub

	
	Private Sub List1_Click() Handles List1.Click


		' Any nonzero count counts as True.
		If Me.List1.ListCount Then Me.cmdTira.Enabled = True


	End Sub

	
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		
		If SSTab1.Tab = 0 Then
			
			CRCalendar1.Refresh()
			
		End If
		
		If SSTab1.Tab = 2 Then
			' Copies the period so the third tab starts with the same dates.
			txeDataInicialProp.Text = txeDataInicio.Text
			txeDataFinalProp.Text = txeDataFinal.Text
		End If
		
	End Sub

	Private Sub txAno_KeyPress(ByRef KeyAscii As Short) Handles txAno.KeyPress


		If KeyAscii = 13 Then

			If VBLibrary.VB6Methods.IsNumeric6(txAno.Text) Then
				PYear = CType(txAno.Text, Short)
				' Only the year changes; the day comes from DiaCorr and the month from PMonth.
				CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
				CRCalendar1.Refresh()
			Else
				CR77Lib.oErr.CR_Msg(22, 16, "Calendário")
			End If

		End If

	End Sub

	Private Sub txeDataFeriado_Change() Handles txeDataFeriado.Change


		If CR77Lib.oModObj.GetTextBoxValue(txeDataFeriado) = "" Then
			cmdAdd.Enabled = False
		Else
			cmdAdd.Enabled = True
		End If

	End Sub

	Private Sub txeDataFeriado_GotFocus() Handles txeDataFeriado.GotFocus


		txeDataFeriado.SelStart = 0

		' 10 is the length of dd/mm/yyyy, so the whole date is selected.
		txeDataFeriado.SelLength = 10

	End Sub

	Private Sub txeDataFeriado_KeyPress(ByRef KeyAscii As Short) Handles txeDataFeriado.KeyPress


		If KeyAscii = 13 Then
			' Enter works like pressing Add.
			cmdAdd_Click()
		End If

	End Sub

	Private Sub txMes_KeyPress(ByRef KeyAscii As Short) Handles txMes.KeyPress


		If KeyAscii = 13 Then

			If VBLibrary.VB6Methods.IsNumeric6(txMes.Text) Then
				PMonth = CType(txMes.Text, Short)
				CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
				CRCalendar1.Refresh()
			Else
				CR77Lib.oErr.CR_Msg(22, 16, "Calendário")
			End If

		End If


	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optRep = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRep_005, optRep_004, optRep_000, optRep_001, optRep_002, optRep_003})
		lblCor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblCor_005, lblCor_004, lblCor_000, lblCor_001, lblCor_002, lblCor_003})
		L = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {L_015, L_014, L_013, L_012, L_011, L_010, L_009, L_008, L_007, L_006, L_005, L_004, L_003, L_002, L_001, L_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
