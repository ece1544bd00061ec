' Handles the form's toolbar clicks for one schedule's per-weekday records by dispatching on the
' clicked button's key. Inclusion, edit and cancel toggle the frEdicao editing frame and the grid,
' while EDITA loads a record through oHorarDia.MontaSet and fills the controls. SALVA validates
' the controls, copies them into oHorarDia and calls Salva, and on success may also write a row to
' an interface table. The shared oHorarDia object, iModoEdicao (1 on inclusion, 0 on edit),
' liDiaSemana and fLoading carry state between clicks. Any runtime error jumps to one handler that
' shows it and resumes at the exit label.
Imports VBLibrary

Partial Friend Class f76HorarioVariavel
	Inherits VBLibrary.VB6Form

#Region "EventosBarra"
	''' <summary>
	''' A single routine serves every toolbar button; a key that matches no Case falls through to
	''' TrataErro, which only resets the mouse pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		' iRet receives the result of the error display; sSql, rsDbAccess and sOpercao are used
		' only by the interface-table branch of SALVA.
		Dim iRet As Short
		Dim sSql As String
		Dim rsDbAccess As ADODB.Recordset
		Dim sOpercao As String
		
		' Errors anywhere below, including conversion overflows and database failures, go to
		' Erro_CRTBAR1_Clicado instead of leaving the form.
		On Error GoTo Erro_CRTBAR1_Clicado
		
		Select Case Button.Key
			
			Case "SAI"
				' The handler exits right after unloading, so TrataErro is skipped on this path.
				VB6Methods.Unload6(Me)
				Exit Sub
			Case "INCLUI"    'Incluir
				' A failed privilege check returns before any control is touched, so the form
				' stays in its current state.
				If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclusao, 0) Then
					Exit Sub
				End If
				frEdicao.Caption = "Inclusão"
				frEdicao.Visible = True
				' ZOrder(0) brings the frame in front of the grid and tabs it overlaps.
				frEdicao.ZOrder(0)
				' The grid stays disabled while the frame is open so the selected row cannot
				' change under the edit; CANCELA enables it again.
				grCot.Enabled = False
				' EDITA sets ListIndex directly from the day value, so index 0 pairs with day 0,
				' which SALVA refuses; the user must pick a day before saving.
				cbDiaSem.ListIndex = 0
				cbDiaSem.Enabled = True
				' EDITA sets the bar to the same state string, so inclusion and editing present
				' identical toolbar buttons.
				CRTBAR1.CR_SetBarra(("2222102"))
				sLimpaTela()
				' iModoEdicao is handed to oHorarDia.Salva in SALVA; 1 here marks an inclusion,
				' while EDITA leaves it at 0.
				iModoEdicao = 1
			Case "EXCLUI"    'EXCLUI
				' Deletion has its own privilege, separate from the inclusion one that SALVA
				' checks.
				If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclusao, 0) Then
					Exit Sub
				End If
				
				' Nothing is deleted unless the confirmation answer is vbYes.
				If oErr.CR_Msg((12), (292), "Exclusão") = vbYes Then
					' The record key is company, schedule code and weekday, the same three values
					' that EDITA and SALVA set before calling the object.
					With oHorarDia
						.CodEmpresa = P_EmpHorar
						.CodHorario = P_horCodHorario
						.DiaSemana = liDiaSemana
						.Exclui()
						' Retorno 0 signals success; only then is the deletion audited and the
						' grid reloaded, so a failed delete leaves the grid as it was.
						If .Retorno = 0 Then
							oAudit.CR_Registra("Horários Dia/Exclui/Horário:" & P_horCodHorario)
							sMostraGrid()
						End If
					End With
				End If
			Case "CANCELA"   'CANCELAR
				' Cancelling discards the frame's contents without saving and returns the form to
				' browsing: grid enabled, mode 0, grid reloaded, first tab shown.
				frEdicao.Visible = False
				grCot.Enabled = True
				iModoEdicao = 0
				sMostraGrid()
				SSTab1.Tab = 0
				' Turning highlighting off leaves no row shown as selected after the reload.
				grCot.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
			Case "EDITA" 'edicao
				' Mode 0 is set before loading so that a later SALVA passes 0 to Salva for this
				' edit.
				iModoEdicao = 0
				With oHorarDia
					.CodEmpresa = P_EmpHorar
					.CodHorario = P_horCodHorario
					.DiaSemana = liDiaSemana
					' TotalSet is cleared before MontaSet loads the record for the key set just
					' above.
					.TotalSet = False
					.MontaSet()
					' If the load fails the frame is not shown and the controls keep their
					' previous values.
					If .Retorno = 0 Then
						grCot.Enabled = False
						CRTBAR1.CR_SetBarra(("2222102"))
						frEdicao.Caption = "Edição"
						frEdicao.Visible = True
						frEdicao.ZOrder(0)
						' fLoading stays True only while the controls are being filled from the
						' record and is reset once the fill ends.
						fLoading = True
						liDiaSemana = .DiaSemana
						' The combo is positioned from the day value and then locked, so the
						' record key cannot be changed while editing.
						cbDiaSem.ListIndex = liDiaSemana
						cbDiaSem.Enabled = False
						txeHoraInicT1.Text = .HoraInicioTurno1
						txeHoraFimT1.Text = .HoraFimTurno1
						txeHoraInicT2.Text = .HoraInicioTurno2
						txeHoraFimT2.Text = .HoraFimTurno2
                        txESdurJornada.Text = CStr(.ESdurJornada)
                        ' HorasDia is shown with four decimals, e.g. 8.5 becomes "8.5000"; SALVA
                        ' reads this text back with CDbl.
                        txHorasDia.Text = VB6Methods.Format6(.HorasDia, "#,##0.0000", 0, 0)
                        ' Descanso is used directly as the option index: 0 selects opDiaDesc(0), 1
                        ' selects opDiaDesc(1), matching the 0/1 that SALVA writes back.
                        opDiaDesc(.Descanso).Value = True

                        ' Type 1 selects the first option and type 2 the second; any other value
                        ' sets each option True and then False, leaving neither selected, which
                        ' SALVA maps back to type 0. Interval 0 has no time or duration fields.
                        If .ESTipoIntervalo0 = 1 Then
                            opTpIntervaloAdc0(0).Value = True
                        ElseIf .ESTipoIntervalo0 = 2 Then
                            opTpIntervaloAdc0(1).Value = True
                        Else
                            opTpIntervaloAdc0(0).Value = True
                            opTpIntervaloAdc0(1).Value = True
                            opTpIntervaloAdc0(0).Value = False
                            opTpIntervaloAdc0(1).Value = False
                        End If
                        ' For intervals 1 to 8, type 1 fills the fixed start and end boxes and
                        ' type 2 fills the duration box; only the fields of the stored kind are
                        ' written here.
                        If .ESTipoIntervalo1 = 1 Then
                            opTpIntervaloAdc1(0).Value = True
                            txeESTpIntervFx1Ini.Text = .ESTpIntervFx1Ini
                            txeESTpIntervFx1Fim.Text = .ESTpIntervFx1Fim
                        ElseIf .ESTipoIntervalo1 = 2 Then
                            opTpIntervaloAdc1(1).Value = True
                            txESTpIntervVariavelDurAdc1.Text = CStr(.ESdurInterv1)
                        Else
                            opTpIntervaloAdc1(0).Value = True
                            opTpIntervaloAdc1(1).Value = True
                            opTpIntervaloAdc1(0).Value = False
                            opTpIntervaloAdc1(1).Value = False
                        End If
                        ' Interval 2 follows the same type-to-option mapping and field filling as
                        ' interval 1.
                        If .ESTipoIntervalo2 = 1 Then
                            opTpIntervaloAdc2(0).Value = True
                            txeESTpIntervFx2Ini.Text = .ESTpIntervFx2Ini
                            txeESTpIntervFx2Fim.Text = .ESTpIntervFx2Fim
                        ElseIf .ESTipoIntervalo2 = 2 Then
                            opTpIntervaloAdc2(1).Value = True
                            txESTpIntervVariavelDurAdc2.Text = CStr(.ESdurInterv2)
                        Else
                            opTpIntervaloAdc2(0).Value = True
                            opTpIntervaloAdc2(1).Value = True
                            opTpIntervaloAdc2(0).Value = False
                            opTpIntervaloAdc2(1).Value = False
                        End If
                        If .ESTipoIntervalo3 = 1 Then
                            opTpIntervaloAdc3(0).Value = True
                            txeESTpIntervFx3Ini.Text = .ESTpIntervFx3Ini
                            txeESTpIntervFx3Fim.Text = .ESTpIntervFx3Fim
                        ElseIf .ESTipoIntervalo3 = 2 Then
                            opTpIntervaloAdc3(1).Value = True
                            txESTpIntervVariavelDurAdc3.Text = CStr(.ESdurInterv3)
                        Else
                            opTpIntervaloAdc3(0).Value = True
                            opTpIntervaloAdc3(1).Value = True
                            opTpIntervaloAdc3(0).Value = False
                            opTpIntervaloAdc3(1).Value = False
                        End If
                        ' Interval 4 is the last one whose controls SALVA treats as being on tab
                        ' 0.
                        If .ESTipoIntervalo4 = 1 Then
                            opTpIntervaloAdc4(0).Value = True
                            txeESTpIntervFx4Ini.Text = .ESTpIntervFx4Ini
                            txeESTpIntervFx4Fim.Text = .ESTpIntervFx4Fim
                        ElseIf .ESTipoIntervalo4 = 2 Then
                            opTpIntervaloAdc4(1).Value = True
                            txESTpIntervVariavelDurAdc4.Text = CStr(.ESdurInterv4)
                        Else
                            opTpIntervaloAdc4(0).Value = True
                            opTpIntervaloAdc4(1).Value = True
                            opTpIntervaloAdc4(0).Value = False
                            opTpIntervaloAdc4(1).Value = False
                        End If
                        ' Intervals 5 to 8 keep the same mapping; their controls are the ones
                        ' SALVA reaches by switching to tab 1.
                        If .ESTipoIntervalo5 = 1 Then
                            opTpIntervaloAdc5(0).Value = True
                            txeESTpIntervFx5Ini.Text = .ESTpIntervFx5Ini
                            txeESTpIntervFx5Fim.Text = .ESTpIntervFx5Fim
                        ElseIf .ESTipoIntervalo5 = 2 Then
                            opTpIntervaloAdc5(1).Value = True
                            txESTpIntervVariavelDurAdc5.Text = CStr(.ESdurInterv5)
                        Else
                            opTpIntervaloAdc5(0).Value = True
                            opTpIntervaloAdc5(1).Value = True
                            opTpIntervaloAdc5(0).Value = False
                            opTpIntervaloAdc5(1).Value = False
                        End If
                        If .ESTipoIntervalo6 = 1 Then
                            opTpIntervaloAdc6(0).Value = True
                            txeESTpIntervFx6Ini.Text = .ESTpIntervFx6Ini
                            txeESTpIntervFx6Fim.Text = .ESTpIntervFx6Fim
                        ElseIf .ESTipoIntervalo6 = 2 Then
                            opTpIntervaloAdc6(1).Value = True
                            txESTpIntervVariavelDurAdc6.Text = CStr(.ESdurInterv6)
                        Else
                            opTpIntervaloAdc6(0).Value = True
                            opTpIntervaloAdc6(1).Value = True
                            opTpIntervaloAdc6(0).Value = False
                            opTpIntervaloAdc6(1).Value = False
                        End If
                        If .ESTipoIntervalo7 = 1 Then
                            opTpIntervaloAdc7(0).Value = True
                            txeESTpIntervFx7Ini.Text = .ESTpIntervFx7Ini
                            txeESTpIntervFx7Fim.Text = .ESTpIntervFx7Fim
                        ElseIf .ESTipoIntervalo7 = 2 Then
                            opTpIntervaloAdc7(1).Value = True
                            txESTpIntervVariavelDurAdc7.Text = CStr(.ESdurInterv7)
                        Else
                            opTpIntervaloAdc7(0).Value = True
                            opTpIntervaloAdc7(1).Value = True
                            opTpIntervaloAdc7(0).Value = False
                            opTpIntervaloAdc7(1).Value = False
                        End If
                        If .ESTipoIntervalo8 = 1 Then
                            opTpIntervaloAdc8(0).Value = True
                            txeESTpIntervFx8Ini.Text = .ESTpIntervFx8Ini
                            txeESTpIntervFx8Fim.Text = .ESTpIntervFx8Fim
                        ElseIf .ESTipoIntervalo8 = 2 Then
                            opTpIntervaloAdc8(1).Value = True
                            txESTpIntervVariavelDurAdc8.Text = CStr(.ESdurInterv8)
                        Else
                            opTpIntervaloAdc8(0).Value = True
                            opTpIntervaloAdc8(1).Value = True
                            opTpIntervaloAdc8(0).Value = False
                            opTpIntervaloAdc8(1).Value = False
                        End If
                        ' The first tab is shown and fLoading is cleared only after every control
                        ' has been filled.
                        SSTab1.Tab = 0
                        fLoading = False
                    End If
                End With
			Case "SALVA"     'SALVAR
				' Saving checks the inclusion privilege in both modes, so a user with edit access
				' but no inclusion right cannot save an edit.
				If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclusao, 0) Then
					Exit Sub
				End If
				' Every failed check below shows the same message, focuses the offending control
				' and exits before oHorarDia is touched, so nothing is saved.
				If liDiaSemana = 0 Then
					oErr.CR_Msg((24), (64), "Crítica")
					cbDiaSem.SetFocus()
					Exit Sub
				End If
				' Each of the four turn times must pass CR_fIsTime on the mask's formatted text
				' before the next one is checked.
				If Not oLib.CR_fIsTime(txeHoraInicT1.FormattedText) Then
					oErr.CR_Msg((24), (64), "Crítica")
					txeHoraInicT1.SetFocus()
					Exit Sub
				End If
				If Not oLib.CR_fIsTime(txeHoraFimT1.FormattedText) Then
					oErr.CR_Msg((24), (64), "Crítica")
					txeHoraFimT1.SetFocus()
					Exit Sub
				End If
				If Not oLib.CR_fIsTime(txeHoraInicT2.FormattedText) Then
					oErr.CR_Msg((24), (64), "Crítica")
					txeHoraInicT2.SetFocus()
					Exit Sub
				End If
				If Not oLib.CR_fIsTime(txeHoraFimT2.FormattedText) Then
					oErr.CR_Msg((24), (64), "Crítica")
					txeHoraFimT2.SetFocus()
					Exit Sub
				End If

                ' A blank hours field is normalised to "0" so the numeric test below does not
                ' reject it for being empty.
                If Trim(txHorasDia.Text) = "" Then
                    txHorasDia.Text = "0"
                End If
                ' The hours are rejected when not numeric, or when they are zero while
                ' opDiaDesc(0) is selected, the option that SALVA saves as Descanso 0.
                If Not VB6Methods.IsNumeric6(txHorasDia.Text) Or (Val(txHorasDia.Text) = 0 And opDiaDesc(0).Value) Then
                    oErr.CR_Msg((24), (64), "Crítica")
                    txHorasDia.SetFocus()
                    Exit Sub
                ElseIf Trim(txESdurJornada.Text) = "" And VB6Methods.IsNumeric6(txHorasDia.Text) And Val(txHorasDia.Text) <> 0 Then
                    txHorasDia.Text = VB6Methods.Format6(txHorasDia.Text, "#,##0.0000", 0, 0)
                    Dim inthoras As Short, intminutos As Short
                    Dim doubleminutos As Double
                    ' Int keeps the whole hours; the fraction is re-rounded to four decimals
                    ' before being scaled to minutes.
                    inthoras = Int(txHorasDia.Text)
                    doubleminutos = CDbl(VB6Methods.Format6(CDbl(txHorasDia.Text) - inthoras, "#,##0.0000", 0, 0))
                    inthoras = inthoras * 60
                    ' Assigning the Double to a Short rounds it: for "7.3333" the fraction gives
                    ' 19.998, stored as 20, for a total of 420 + 20 = 440.
                    intminutos = doubleminutos * 60
                    inthoras = inthoras + intminutos
                    txESdurJornada.Text = CStr(inthoras)
                    ' The user is told the minutes were derived, but saving continues without
                    ' waiting for confirmation.
                    VB6Methods.MsgBox6("Jornada em minutos será gerada a partir da jornada informada em horas!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
                End If
				' Blank minutes become "0" so that the CShort conversion when copying to oHorarDia
				' gets a number.
				If Trim(txESdurJornada.Text) = "" Then
					txESdurJornada.Text = "0"
				End If
				If Not VB6Methods.IsNumeric6(txESdurJornada.Text) Then
					oErr.CR_Msg((24), (64), "Crítica")
					txESdurJornada.SetFocus()
					Exit Sub
				End If

                ' For each interval, the fixed option requires both times to pass CR_fIsTime and
                ' to be non-blank after GetTextBoxValue; the variable option turns a blank
                ' duration into "0" and requires it to be numeric. An interval with neither option
                ' selected is not checked.
                If opTpIntervaloAdc1(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx1Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx1Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        ' Intervals 1 to 4 switch to tab 0 before focusing, so the control is
                        ' visible when SetFocus runs.
                        SSTab1.Tab = 0
                        txeESTpIntervFx1Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx1Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx1Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx1Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc1(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc1.Text) = "" Then txESTpIntervVariavelDurAdc1.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc1.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txESTpIntervVariavelDurAdc1.SetFocus()
                        Exit Sub
                    End If
                End If
                ' Interval 2 uses the same pair of checks as interval 1.
                If opTpIntervaloAdc2(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx2Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx2Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx2Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx2Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx2Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx2Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc2(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc2.Text) = "" Then txESTpIntervVariavelDurAdc2.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc2.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txESTpIntervVariavelDurAdc2.SetFocus()
                        Exit Sub
                    End If
                End If
                If opTpIntervaloAdc3(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx3Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx3Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx3Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx3Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx3Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx3Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc3(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc3.Text) = "" Then txESTpIntervVariavelDurAdc3.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc3.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txESTpIntervVariavelDurAdc3.SetFocus()
                        Exit Sub
                    End If
                End If
                ' Interval 4 is the last interval checked on tab 0.
                If opTpIntervaloAdc4(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx4Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx4Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx4Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx4Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx4Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txeESTpIntervFx4Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc4(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc4.Text) = "" Then txESTpIntervVariavelDurAdc4.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc4.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 0
                        txESTpIntervVariavelDurAdc4.SetFocus()
                        Exit Sub
                    End If
                End If
                ' Intervals 5 to 8 switch to tab 1 before focusing their controls.
                If opTpIntervaloAdc5(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx5Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx5Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx5Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx5Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx5Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx5Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc5(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc5.Text) = "" Then txESTpIntervVariavelDurAdc5.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc5.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txESTpIntervVariavelDurAdc5.SetFocus()
                        Exit Sub
                    End If
                End If
                If opTpIntervaloAdc6(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx6Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx6Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx6Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx6Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx6Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx6Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc6(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc6.Text) = "" Then txESTpIntervVariavelDurAdc6.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc6.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txESTpIntervVariavelDurAdc6.SetFocus()
                        Exit Sub
                    End If
                End If
                If opTpIntervaloAdc7(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx7Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx7Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx7Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx7Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx7Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx7Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc7(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc7.Text) = "" Then txESTpIntervVariavelDurAdc7.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc7.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txESTpIntervVariavelDurAdc7.SetFocus()
                        Exit Sub
                    End If
                End If
                ' Interval 8 is the last check; once it passes, every field is known to be
                ' convertible by the CDbl and CShort calls below.
                If opTpIntervaloAdc8(0).Value Then
					If Not oLib.CR_fIsTime(txeESTpIntervFx8Ini.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx8Ini)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx8Ini.SetFocus()
                        Exit Sub
                    End If
                    If Not oLib.CR_fIsTime(txeESTpIntervFx8Fim.FormattedText) Or Trim(oModObj.GetTextBoxValue(txeESTpIntervFx8Fim)) = "" Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txeESTpIntervFx8Fim.SetFocus()
                        Exit Sub
                    End If
                ElseIf opTpIntervaloAdc8(1).Value Then
                    If Trim(txESTpIntervVariavelDurAdc8.Text) = "" Then txESTpIntervVariavelDurAdc8.Text = "0"
                    If Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc8.Text) Then
                        oErr.CR_Msg((24), (64), "Crítica")
                        SSTab1.Tab = 1
                        txESTpIntervVariavelDurAdc8.SetFocus()
                        Exit Sub
                    End If
                End If
                ' Validation has passed, so the controls are copied into oHorarDia under the same
                ' company, schedule and weekday key used by EDITA and EXCLUI.
                With oHorarDia
                    .CodEmpresa = P_EmpHorar
                    .CodHorario = P_horCodHorario
                    .DiaSemana = liDiaSemana
					' Turn times are read through oModObj.GetTextBoxValue, while the fixed
					' interval times further down are copied from the controls' Text.
					.HoraInicioTurno1 = oModObj.GetTextBoxValue(txeHoraInicT1)
					.HoraFimTurno1 = oModObj.GetTextBoxValue(txeHoraFimT1)
					.HoraInicioTurno2 = oModObj.GetTextBoxValue(txeHoraInicT2)
					.HoraFimTurno2 = oModObj.GetTextBoxValue(txeHoraFimT2)
                    ' opDiaDesc(0) is saved as 0 and any other choice as 1, the same indexing that
                    ' EDITA uses when loading.
                    .Descanso = If(opDiaDesc(0).Value, 0, 1)
                    .HorasDia = CDbl(txHorasDia.Text)
                    ' CShort raises an error for values outside the Short range, which sends
                    ' control to the error handler before Salva is called.
                    .ESdurJornada = CShort(txESdurJornada.Text)

                    ' First option saves type 1, second saves type 2 and no selection saves type
                    ' 0, the reverse of the mapping in EDITA.
                    If opTpIntervaloAdc0(0).Value Then
                        .ESTipoIntervalo0 = 1
                    ElseIf opTpIntervaloAdc0(1).Value Then
                        .ESTipoIntervalo0 = 2
                    Else
                        .ESTipoIntervalo0 = 0
                    End If
                    ' Each interval stores only the data of its chosen kind: fixed sets the times
                    ' and a zero duration, variable clears the times and stores the duration, and
                    ' no choice clears both.
                    If opTpIntervaloAdc1(0).Value Then
                        .ESTipoIntervalo1 = 1
                        .ESTpIntervFx1Ini = txeESTpIntervFx1Ini.Text
                        .ESTpIntervFx1Fim = txeESTpIntervFx1Fim.Text
                        .ESdurInterv1 = 0
                    ElseIf opTpIntervaloAdc1(1).Value Then
                        .ESTipoIntervalo1 = 2
                        .ESTpIntervFx1Ini = ""
                        .ESTpIntervFx1Fim = ""
                        .ESdurInterv1 = CShort(txESTpIntervVariavelDurAdc1.Text)
                    Else
                        .ESTipoIntervalo1 = 0
                        .ESTpIntervFx1Ini = ""
                        .ESTpIntervFx1Fim = ""
                        .ESdurInterv1 = 0
                    End If
                    If opTpIntervaloAdc2(0).Value Then
                        .ESTipoIntervalo2 = 1
                        .ESTpIntervFx2Ini = txeESTpIntervFx2Ini.Text
                        .ESTpIntervFx2Fim = txeESTpIntervFx2Fim.Text
                        .ESdurInterv2 = 0
                    ElseIf opTpIntervaloAdc2(1).Value Then
                        .ESTipoIntervalo2 = 2
                        .ESTpIntervFx2Ini = ""
                        .ESTpIntervFx2Fim = ""
                        .ESdurInterv2 = CShort(txESTpIntervVariavelDurAdc2.Text)
                    Else
                        .ESTipoIntervalo2 = 0
                        .ESTpIntervFx2Ini = ""
                        .ESTpIntervFx2Fim = ""
                        .ESdurInterv2 = 0
                    End If
                    If opTpIntervaloAdc3(0).Value Then
                        .ESTipoIntervalo3 = 1
                        .ESTpIntervFx3Ini = txeESTpIntervFx3Ini.Text
                        .ESTpIntervFx3Fim = txeESTpIntervFx3Fim.Text
                        .ESdurInterv3 = 0
                    ElseIf opTpIntervaloAdc3(1).Value Then
                        .ESTipoIntervalo3 = 2
                        .ESTpIntervFx3Ini = ""
                        .ESTpIntervFx3Fim = ""
                        .ESdurInterv3 = CShort(txESTpIntervVariavelDurAdc3.Text)
                    Else
                        .ESTipoIntervalo3 = 0
                        .ESTpIntervFx3Ini = ""
                        .ESTpIntervFx3Fim = ""
                        .ESdurInterv3 = 0
                    End If
                    If opTpIntervaloAdc4(0).Value Then
                        .ESTipoIntervalo4 = 1
                        .ESTpIntervFx4Ini = txeESTpIntervFx4Ini.Text
                        .ESTpIntervFx4Fim = txeESTpIntervFx4Fim.Text
                        .ESdurInterv4 = 0
                    ElseIf opTpIntervaloAdc4(1).Value Then
                        .ESTipoIntervalo4 = 2
                        .ESTpIntervFx4Ini = ""
                        .ESTpIntervFx4Fim = ""
                        .ESdurInterv4 = CShort(txESTpIntervVariavelDurAdc4.Text)
                    Else
                        .ESTipoIntervalo4 = 0
                        .ESTpIntervFx4Ini = ""
                        .ESTpIntervFx4Fim = ""
                        .ESdurInterv4 = 0
                    End If
                    ' Intervals 5 to 8 are copied with the same rules as intervals 1 to 4.
                    If opTpIntervaloAdc5(0).Value Then
                        .ESTipoIntervalo5 = 1
                        .ESTpIntervFx5Ini = txeESTpIntervFx5Ini.Text
                        .ESTpIntervFx5Fim = txeESTpIntervFx5Fim.Text
                        .ESdurInterv5 = 0
                    ElseIf opTpIntervaloAdc5(1).Value Then
                        .ESTipoIntervalo5 = 2
                        .ESTpIntervFx5Ini = ""
                        .ESTpIntervFx5Fim = ""
                        .ESdurInterv5 = CShort(txESTpIntervVariavelDurAdc5.Text)
                    Else
                        .ESTipoIntervalo5 = 0
                        .ESTpIntervFx5Ini = ""
                        .ESTpIntervFx5Fim = ""
                        .ESdurInterv5 = 0
                    End If
                    If opTpIntervaloAdc6(0).Value Then
                        .ESTipoIntervalo6 = 1
                        .ESTpIntervFx6Ini = txeESTpIntervFx6Ini.Text
                        .ESTpIntervFx6Fim = txeESTpIntervFx6Fim.Text
                        .ESdurInterv6 = 0
                    ElseIf opTpIntervaloAdc6(1).Value Then
                        .ESTipoIntervalo6 = 2
                        .ESTpIntervFx6Ini = ""
                        .ESTpIntervFx6Fim = ""
                        .ESdurInterv6 = CShort(txESTpIntervVariavelDurAdc6.Text)
                    Else
                        .ESTipoIntervalo6 = 0
                        .ESTpIntervFx6Ini = ""
                        .ESTpIntervFx6Fim = ""
                        .ESdurInterv6 = 0
                    End If
                    If opTpIntervaloAdc7(0).Value Then
                        .ESTipoIntervalo7 = 1
                        .ESTpIntervFx7Ini = txeESTpIntervFx7Ini.Text
                        .ESTpIntervFx7Fim = txeESTpIntervFx7Fim.Text
                        .ESdurInterv7 = 0
                    ElseIf opTpIntervaloAdc7(1).Value Then
                        .ESTipoIntervalo7 = 2
                        .ESTpIntervFx7Ini = ""
                        .ESTpIntervFx7Fim = ""
                        .ESdurInterv7 = CShort(txESTpIntervVariavelDurAdc7.Text)
                    Else
                        .ESTipoIntervalo7 = 0
                        .ESTpIntervFx7Ini = ""
                        .ESTpIntervFx7Fim = ""
                        .ESdurInterv7 = 0
                    End If
                    If opTpIntervaloAdc8(0).Value Then
                        .ESTipoIntervalo8 = 1
                        .ESTpIntervFx8Ini = txeESTpIntervFx8Ini.Text
                        .ESTpIntervFx8Fim = txeESTpIntervFx8Fim.Text
                        .ESdurInterv8 = 0
                    ElseIf opTpIntervaloAdc8(1).Value Then
                        .ESTipoIntervalo8 = 2
                        .ESTpIntervFx8Ini = ""
                        .ESTpIntervFx8Fim = ""
                        .ESdurInterv8 = CShort(txESTpIntervVariavelDurAdc8.Text)
                    Else
                        .ESTipoIntervalo8 = 0
                        .ESTpIntervFx8Ini = ""
                        .ESTpIntervFx8Fim = ""
                        .ESdurInterv8 = 0
                    End If
                    ' BuscaChave is called on the filled object before Salva, which receives
                    ' iModoEdicao to tell an inclusion (1) from an edit (0).
                    Dim varAbrirChave As Boolean = .BuscaChave()
                    .Salva(iModoEdicao)
                    ' Only a successful save is audited, returns the toolbar to its consult state
                    ' through CR_ClicaBotao, and can lead to the interface write.
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Horários Dia/Edita/Horário:" & P_horCodHorario)
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbConsulta)
                        ' The interface row is written only when sUsaMegaADO evaluates to 1 and
                        ' the saved weekday value is 2.
                        If Val(sUsaMegaADO) = 1 And liDiaSemana = 2 Then
                            'Rotina para inclusao no cursor de interface
                            sSql = "Select * from " & sOwner & "ADO_INT_TURNO_TRABALHO "
                            ' Single quotes in the schedule code are doubled so the value stays
                            ' inside its SQL string literal.
                            sSql = sSql & "where TUR_ST_ALTERNATIVO = '" & Replace(P_horCodHorario, "'", "''") & "'"
                            rsDbAccess = HSIS.BDConexao.Execute(sSql, , 0)
                            ' No existing interface row for this code yields operation 'I',
                            ' otherwise 'U'; the quotes are kept in sOpercao because it is
                            ' concatenated into the SQL as a literal.
                            If rsDbAccess.EOF Then
                                sOpercao = "'I'"
                            Else
                                sOpercao = "'U'"
                            End If
                            rsDbAccess.Close()

                            'Insert
                            sSql = "Insert into " & sOwner & "ADO_INT_TURNO_TRABALHO"
                            ' The columns are the operation code, the operation date, the
                            ' processing date and four period start/end date-times, followed by
                            ' the schedule code.
                            sSql = sSql & "(INT_ST_OPERACAO,INT_DT_OPERACAO,INT_DT_PROCESSAMENTO,"
                            sSql = sSql & "TUR_DT_INICIO_PERIODO_1,TUR_DT_FIM_PERIODO_1,TUR_DT_INICIO_PERIODO_2,TUR_DT_FIM_PERIODO_2,"
                            sSql = sSql & "TUR_ST_ALTERNATIVO)"
                            sSql = sSql & " values("
                            sSql = sSql & sOpercao & ","
                            ' The operation date is today's date formatted by CR_fFormatDataEdit
                            ' for the connection's database class; the processing date is written
                            ' as Null.
                            sSql = sSql & oLib.CR_fFormatDataEdit(Today, HSIS.BDClasse, "") & ","
                            sSql = sSql & "Null,"
                            Dim dtAuxi1, dtAuxi2, dtAuxi3 As Date
                            ' Every period time is anchored to the first day of the current month
                            ' and sent through TO_DATE with a 'yyyy/mm/dd hh24:mi:ss' pattern.
                            dtAuxi3 = VB6Methods.CDate6("01" & "/" & Month(Today) & "/" & Year(Today))
                            ' A blank time is written as midnight on the current anchor day.
                            If txeHoraInicT1.Text = "" Then
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " 00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
                            Else
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraInicT1.Text & "", "00:00", 0, 0) & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
                            End If
                            If txeHoraFimT1.Text & "" = "" Then
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " 00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
                            Else
                                ' When a period ends earlier than it starts, the anchor moves one
                                ' day forward: with turn 1 from 22:00 to 02:00, the start goes out
                                ' on day 1 at 22:00 and the end on day 2 at 02:00.
                                dtAuxi1 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraInicT1.Text, "00:00", 0, 0)
                                dtAuxi2 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraFimT1.Text, "00:00", 0, 0)
                                If dtAuxi2 < dtAuxi1 Then
                                    dtAuxi3 = VB6VariantMethods.DateAdd6("d", 1, dtAuxi3)
                                End If
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraFimT1.Text & "", "00:00", 0, 0) & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
                            End If
                            If txeHoraInicT2.Text & "" = "" Then
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " 00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
                            Else
                                ' Turn 2's start is compared with turn 1's end on the already
                                ' advanced anchor, so the day shifts accumulate; a 03:00 start
                                ' after a 02:00 end stays on day 2.
                                dtAuxi1 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraFimT1.Text, "00:00", 0, 0)
                                dtAuxi2 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraInicT2.Text, "00:00", 0, 0)
                                If dtAuxi2 < dtAuxi1 Then
                                    dtAuxi3 = VB6VariantMethods.DateAdd6("d", 1, dtAuxi3)
                                End If
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraInicT2.Text & "", "00:00", 0, 0) & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
                            End If
                            If txeHoraFimT2.Text & "" = "" Then
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " 00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
                            Else
                                ' The same comparison between turn 2's start and end may push the
                                ' last value one more day forward.
                                dtAuxi1 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraInicT2.Text, "00:00", 0, 0)
                                dtAuxi2 = VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraFimT2.Text, "00:00", 0, 0)
                                If dtAuxi2 < dtAuxi1 Then
                                    dtAuxi3 = VB6VariantMethods.DateAdd6("d", 1, dtAuxi3)
                                End If
                                sSql = sSql & "(TO_DATE('" & VB6Methods.Format6(dtAuxi3, "yyyy/mm/dd", 0, 0) & " " & VB6Methods.Format6(txeHoraFimT2.Text & "", "00:00", 0, 0) & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
                            End If
                            ' The schedule code closes the values list with its quotes doubled, as
                            ' in the SELECT above.
                            sSql = sSql & "'" & Replace(P_horCodHorario, "'", "''") & "')"
                            ' A failure here reaches the error handler after Salva has already
                            ' succeeded, so the saved record stays in place without an interface
                            ' row.
                            HSIS.BDConexao.Execute(sSql)

                        End If
                    End If
                End With

			Case "IMPRIME"   'imprimir
				' Printing checks lsUsrPrivInd, while the other buttons check P_horUsrPrivInd.
				If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImpressao, 0) Then
					Exit Sub
				End If
				' The hourglass is reset at TrataErro, which runs once Show returns.
				MyBase.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				f76HorJornadaImpVar.Show(0, Nothing)
		End Select

' Every case except SAI falls through to this label, and the error handler resumes here too, so
' the pointer is always reset on those paths.
TrataErro:
		MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Erro_CRTBAR1_Clicado: 
		' The error number and description are shown to the user, then execution continues at
		' TrataErro and the click ends without retrying.
		iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, (16), "Operação", (0))
		Resume TrataErro
		Resume 
	End Sub
#End Region
End Class
