' Maintains the calendar of one schedule group. It lists the groups whose principal group is the
' current group, collects holiday dates, and generates calendar occurrences over a range of years.
' Generation can first delete the whole range, then saves Sundays as type 1 and Saturdays as type
' 3, then saves each listed holiday as type 2, either once or repeated in every year of the range.
' Each save goes through oHorarCal with company and group codes set again first, and a nonzero
' Retorno ends generation at once.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76HorarioCalendario
	Inherits VBLibrary.VB6Form

	Dim PMonth As Short
	Dim PYear As Short
	Dim DiaCorr As Short
	Dim lfCancela As Boolean
	Dim lfLoading As Boolean
	Dim MesAnt As Short
	Dim AnoAnt As Short
	Dim lfAlterou As Boolean
	Dim DiasNoMes As Short
	Dim liTipoDia As Short
	Dim liTabAtiva As Short
	Dim lItemIdx As Integer

	Dim oGrpHor As o76HorarioGrupo
	Dim IdGrupoHorarioPrincipal As Short
	Dim IdGrupoPrincAlterado As Boolean

	Private components As System.ComponentModel.IContainer
	Public optRep As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public lblCor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public L As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)

	Private Sub sMostraGridGrupo()
		On Error GoTo L1

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		With grGrade
			' Setting Rows to 1 clears the previous contents; the grid is then sized to the rows
			' that fit its height, e.g. a height of 2350 gives 10 rows.
			.Rows = 1

			.Rows = .Height / 235
		End With

		Dim i As Short
		With oGrpHor
			.CodEmpresa = CR77Lib.P_EmpHorar
			.TotalSet = True

			' MontaSet positions on the first group and LeProximo advances; a nonzero Retorno ends
			' the set, and if it is nonzero at the start the first tab is disabled.
			Call .MontaSet()

			If .Retorno <> 0 Then
				SSTab1.TabEnabled(0) = False
			Else
				i = 1
				Do While .Retorno = 0

					' Only groups whose principal group is the current group are shown, one per
					' grid row starting at row 1 below the header.
					If .CodGrpHorPrincipal = L_LIB.P_horCodGrupo Then
						grGrade.Row = i
						grGrade.Col = 0
						grGrade.ColAlignment(0) = 2
						grGrade.Text = .CodGrupo
						grGrade.Col = 1
						grGrade.ColAlignment(1) = 2
						grGrade.Text = .Descricao
						i = i + 1
						' When the last row has been filled, one more row is added so the next
						' group has a row to go into.
						If i > grGrade.Rows - 1 Then
							grGrade.Rows = i + 1
						End If
					End If
					.LeProximo()
					VBLibrary.VB6Methods.DoEvents6()
				Loop
			End If

			' i is still 1 only when the set opened but no group matched. When MontaSet fails, i
			' stays 0 and tab 2 stays visible.
			If i = 1 Then
				SSTab1.TabVisible(2) = False
			End If
		End With

L0:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
L1:
		' After the error is shown, Resume L0 restores the normal mouse pointer.
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela de Grupos", 0)

		Resume L0
	End Sub

	Private Sub cmdAdd_Click() Handles cmdAdd.Click
		If Not VBLibrary.VB6Methods.IsDate6(txeDataFeriado.FormattedText) Then
			Call CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Inclusão de Data", 1)
			Exit Sub
		End If

		Dim lData As String
		lData = txeDataFeriado.FormattedText

		If Not VBLibrary.VB6Methods.IsNumeric6(txAnoInicial.Text) Or Not VBLibrary.VB6Methods.IsNumeric6(txAnoFinal.Text) Then
			Call CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Inclusão de Data", 1)
			Exit Sub
		End If
		' The holiday's year must lie within the year range typed in the two year boxes.
		If Year(CDate(lData)) < txAnoInicial.Text Or Year(CDate(lData)) > txAnoFinal.Text Then
			Call CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Inclusão de Data", 1)
			Exit Sub
		End If

		' Dates are kept as yyyy/mm/dd so that the duplicate check compares one format and
		' generation can read year, month and day by position: characters 1–4, 6–7 and 9–10.
		If fJaExiste(VBLibrary.VB6Methods.Format6(lData, "yyyy/mm/dd", 0, 0)) Then
			Exit Sub
		End If

		List1.AddItem(VBLibrary.VB6Methods.Format6(lData, "yyyy/mm/dd", 0, 0), -1)
		List1.Refresh()

		txeDataFeriado.Text = ""
		txeDataFeriado.SetFocus()
	End Sub

	Private Function fJaExiste(ByVal pData As String) As Boolean
		On Error Resume Next

		Dim lfExiste As Boolean
		Dim i As Short

		lfExiste = False

		' A linear scan looks for an exact string match, so the date must already be in yyyy/mm/dd
		' form.
		For i = 0 To List1.ListCount - 1
			If List1.List(i) = pData Then
				lfExiste = True
				Exit For
			End If
		Next i

		fJaExiste = lfExiste
	End Function

	Private Sub cmdCorSai_Click() Handles cmdCorSai.Click
		frCores.Visible = False
	End Sub

	Private Sub cmdGeraCalendario_Click() Handles cmdGeraCalendario.Click
		On Error GoTo L1

		If Not VBLibrary.VB6Methods.IsNumeric6(txAnoInicial.Text) Then
			Call CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
			txAnoInicial.SetFocus()
			Exit Sub
		End If

		If Not VBLibrary.VB6Methods.IsNumeric6(txAnoFinal.Text) Then
			Call CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
			txAnoFinal.SetFocus()
			Exit Sub
		End If

		' The texts are converted to numbers for the subtraction, so a final year earlier than the
		' initial year is rejected.
		If txAnoFinal.Text - txAnoInicial.Text < 0 Then
			Call CR77Lib.oErr.CR_ExibeErros(703, "", 16, "Crítica", 1)
			txAnoInicial.SetFocus()
			Exit Sub
		End If

		Dim lData As String
		Dim lDataIni As String
		Dim lDataFim As String
		Dim Dia As Short
		Dim Mes As Short
		Dim Ano As Short
		Dim iTotal As Short
		Dim iConta As Integer
		Dim iPercentual As Short
		Dim dFator As Double

		iTotal = txAnoFinal.Text - txAnoInicial.Text + 1
		' This is the percent per day, assuming 365 days a year. Two years give 100/730, about
		' 0.137 per day. Leap days can push the total past 100, which is why it is clamped below.
		dFator = 100 / (iTotal * 365)

		If chkLimpaCalendario.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			With oHorarCal
				.CodEmpresa = CR77Lib.P_EmpHorar
				.CodGrupo = L_LIB.P_horCodGrupo

				' The deletion runs from 1 January of the first year to 31 December of the last,
				' in day/month/year form.
				lDataIni = "01/01/" & txAnoInicial.Text
				lDataFim = "31/12/" & txAnoFinal.Text

				Call .Exclui(lDataIni, lDataFim)
			End With
		End If

		If chkMarcaDomingo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Or chkMarcaSabado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			iConta = 0

			For Ano = CShort(txAnoInicial.Text) To CShort(txAnoFinal.Text)
				For Mes = 1 To 12
					For Dia = 1 To CR77Lib.oLib.CR_fUltimoDiaMes(Mes, Ano)
						lData = VBLibrary.VB6Methods.Format6(Dia & "/" & Mes & "/" & Ano, "dd/mm/yyyy", 0, 0)

						If chkMarcaDomingo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
							' With Sunday as the first day of the week, Weekday6 returns 1 for
							' Sunday and 7 for Saturday.
							If VBLibrary.VB6Support.Weekday6(CDate(lData), 1) = 1 Then
								With oHorarCal
									.CodEmpresa = CR77Lib.P_EmpHorar
									.CodGrupo = L_LIB.P_horCodGrupo
									.Data = lData
									.TipoOcorrencia = 1
									Call .Salva()

									If .Retorno <> 0 Then
										Exit Sub
									End If
								End With
							End If
						End If

						If chkMarcaSabado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
							If VBLibrary.VB6Support.Weekday6(CDate(lData), 1) = 7 Then
								With oHorarCal
									.CodEmpresa = CR77Lib.P_EmpHorar
									.CodGrupo = L_LIB.P_horCodGrupo
									.Data = lData
									.TipoOcorrencia = 3
									Call .Salva()

									If .Retorno <> 0 Then
										Exit Sub
									End If
								End With
							End If
						End If
						VBLibrary.VB6Methods.DoEvents6()

						iConta = iConta + 1
						iPercentual = dFator * iConta
						If iPercentual > 100 Then iPercentual = 100

						ProgBar.Value = iPercentual
					Next Dia
					VBLibrary.VB6Methods.DoEvents6()
				Next Mes
				VBLibrary.VB6Methods.DoEvents6()
			Next Ano
		End If

		If List1.ListCount > 0 Then
			dFator = 100 / List1.ListCount

			ProgBar.Value = 0

			Dim i As Short
			For i = 0 To List1.ListCount - 1
				If chkFerTodoInter.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					For Ano = CShort(txAnoInicial.Text) To CShort(txAnoFinal.Text)
						' Years in which the day does not exist are skipped. For example, 29
						' February gives 29, which is greater than 28 in a non-leap year.
						If CShort(Mid(List1.List(i), 9, 2)) > CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Mid(List1.List(i), 6, 2)), Ano) Then Continue For
						' The stored yyyy/mm/dd text is rebuilt as day/month/year with each year
						' of the range substituted.
						lData = VBLibrary.VB6Methods.Format6(Mid(List1.List(i), 9, 2) & "/" & Mid(List1.List(i), 6, 2) & "/" & Ano, "dd/mm/yyyy", 0, 0)

						With oHorarCal
							.CodEmpresa = CR77Lib.P_EmpHorar
							.CodGrupo = L_LIB.P_horCodGrupo
							.Data = lData
							.TipoOcorrencia = 2
							Call .Salva()

							If .Retorno <> 0 Then
								Exit Sub
							End If
						End With
					Next Ano
				Else
					lData = VBLibrary.VB6Methods.Format6(List1.List(i), "dd/mm/yyyy", 0, 0)

					With oHorarCal
						.CodEmpresa = CR77Lib.P_EmpHorar
						.CodGrupo = L_LIB.P_horCodGrupo
						.Data = lData
						.TipoOcorrencia = 2
						Call .Salva()

						If .Retorno <> 0 Then
							Exit Sub
						End If
					End With
				End If

				' The progress is based on the item index; for 4 items dFator is 25, so item 2
				' shows 50.
				iPercentual = i * dFator
				If iPercentual > 100 Then iPercentual = 100

				ProgBar.Value = iPercentual
				VBLibrary.VB6Methods.DoEvents6()
			Next i
		End If

		' The audit entry is written only after every save succeeds, because any failed save
		' leaves the routine earlier.
		Call CR77Lib.oAudit.CR_Registra("Calendário/Geração Automática/Nro:" & L_LIB.P_horCodGrupo)

		ProgBar.Value = 0

		' This records that the principal group's calendar was regenerated.
		If L_LIB.P_horIndGrpHorPrincipal Then
			IdGrupoPrincAlterado = True
		End If

L0:
		Exit Sub
L1:
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Geração do Calendário", 0)

		Resume L0
	End Sub
End Class
