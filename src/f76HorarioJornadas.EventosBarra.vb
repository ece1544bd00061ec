' Handles every toolbar click on the weekday-schedule form. Each button key either closes the
' form, opens the edit panel empty, deletes the selected day, abandons editing, loads a day record
' into the panel, validates and saves the panel, or opens the print form. Data moves between the
' panel's controls and oHorarDia, keyed by P_EmpHorar, P_horCodHorario and liDiaSemana.
' iModoEdicao (1 on insert, 0 on edit or cancel) and iTodas are form state read by the save. After
' a successful save with L_Main.sUsaMegaADO equal to 1 and weekday 2, control jumps to
' GravaddmTurnoTrabalho, which writes an ADO_INT_TURNO_TRABALHO row and returns to VoltaHabitual
' through a stack marker.
Imports VBLibrary

Partial Friend Class f76HorarioJornadas
  Inherits VB6Form

  Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

    ' Acts as a return address for the GoTo-based block at GravaddmTurnoTrabalho. The save pushes
    ' 1 before jumping, and the block pops it to return to VoltaHabitual. An empty stack there
    ' raises error 3 instead of returning.
    Dim lPilhaRetorno As New Stack(Of Integer)
    ' Any runtime error, including one inside the interface-table block, goes to LbErro. LbErro
    ' reports the error and resumes at LbFinal, so the mouse pointer is always restored.
    On Error GoTo LbErro
    Dim lRsSQL As ADODB.Recordset
    Dim lCmdSQL As ADODB.Command
    Dim lsSQL As String
    Dim lsSQLOpe As String
    Dim liRetorno As Short
    Dim lsMensagem As String
    ' The three Bi_dt dates are used only by the interface-table block to build the four period
    ' timestamps of the turn.
    Dim Bi_dt_atual As Date
    Dim Bi_dt_inicio As Date
    Dim Bi_dt_fim As Date
    ' These three hold the parts of the decimal hours-per-day value while SALVA converts it to
    ' whole minutes.
    Dim ldDecHrsFracio As Double
    Dim liDecHrsHora As Short
    Dim liMinutosFracio As Short

    lsMensagem = ""
    lsSQLOpe = ""
    liRetorno = 0
    Select Case Button.Key
      'Cancelar
      Case "SAI"
        ' Exits straight after unloading, skipping LbFinal, since there is no pointer change to
        ' undo on this path.
        VB6Methods.Unload6(Me)
        Exit Sub

        'Inclui
      Case "INCLUI"
        ' A failed privilege check ends the handler without touching the panel.
        If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_SEG_INSERE, 0) Then Exit Sub
        '
        frEdicao.Caption = "Inclusão"
        frEdicao.Visible = True
        frEdicao.ZOrder(0)
        ' The grid is disabled while the panel is open, so the selected day cannot change under an
        ' edit.
        grCot.Enabled = False
        ' EDITA sets ListIndex to the weekday number, so index 0 corresponds to weekday 0, which
        ' SALVA rejects until the user picks a real day.
        cbDiaSem.ListIndex = 0
        cbDiaSem.Enabled = True
        CRTBAR1.CR_SetBarra("2222102")
        '
        sLimpaTela()
        ' Set after clearing the screen. The value 1 is passed to Salva as the insert mode, while
        ' EDITA and CANCELA set 0.
        iModoEdicao = 1

        'Exclui
      Case "EXCLUI"
        If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_SEG_DELETA, 0) Then Exit Sub
        '
        If oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
          With oHorarDia
            .CodEmpresa = P_EmpHorar
            .CodHorario = P_horCodHorario
            ' liDiaSemana is the day currently selected for the form, so the delete targets that
            ' single weekday of the schedule.
            .DiaSemana = liDiaSemana
            .Exclui()

            ' Retorno 0 means the delete succeeded. Only then is it audited and the grid reloaded,
            ' so a failed delete leaves the grid as it was.
            If .Retorno = 0 Then
              oAudit.CR_Registra("Horários Dia/Exclui/Horário:" & P_horCodHorario)
              sMostraGrid()
            End If
          End With

        End If

        'Abandona Edicao'
      Case "CANCELA"
        frEdicao.Visible = False
        grCot.Enabled = True
        ' Back to mode 0 so a later save cannot be taken as an insert. The grid is reloaded to
        ' show anything saved meanwhile.
        iModoEdicao = 0
        sMostraGrid()
        SSTab1.Tab = 0
        grCot.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever

        'Edita
      Case "EDITA"
        ' Mode 0 tells Salva to update the existing record for this company, schedule and weekday.
        iModoEdicao = 0
        '
        With oHorarDia
          .CodEmpresa = P_EmpHorar
          .CodHorario = P_horCodHorario
          .DiaSemana = liDiaSemana
          ' TotalSet is cleared before MontaSet loads the record. If Retorno is not 0, the panel
          ' stays closed and no control changes.
          .TotalSet = False
          .MontaSet()
          
          If .Retorno = 0 Then
            grCot.Enabled = False
            CRTBAR1.CR_SetBarra("2222102")
            frEdicao.Caption = "Edição"
            frEdicao.Visible = True
            frEdicao.ZOrder(0)
            ' fLoading stays True from here until every control has been filled from the record,
            ' and is set back to False at the end of this branch.
            fLoading = True
            liDiaSemana = .DiaSemana
            ' The combo index equals the weekday number. The combo is disabled because the weekday
            ' is part of the record key and cannot change while editing.
            cbDiaSem.ListIndex = liDiaSemana
            cbDiaSem.Enabled = False
            '
            txeHoraInicT1.Text = .HoraInicioTurno1
            txeHoraFimT1.Text = .HoraFimTurno1
            '
            txeHoraInicT2.Text = .HoraInicioTurno2
            txeHoraFimT2.Text = .HoraFimTurno2
            '
            txESdurJornada.Text = CStr(.ESdurJornada)
            ' Four decimals, the same format SALVA applies before deriving minutes, so a reload
            ' shows the value as it was stored.
            txHorasDia.Text = VB6Methods.Format6(.HorasDia, "#,##0.0000")
            '
            opDiaDesc(.Descanso).Value = True
            '
            'Tipos de Intervalo
            '0 - nenhum selecionado
            '1 - Fixo
            '2 - Variável
            If .ESTipoIntervalo0 = 1 Then
              opTpIntervaloAdc0(0).Value = True
            ElseIf .ESTipoIntervalo0 = 2 Then
              opTpIntervaloAdc0(1).Value = True
            Else
              opTpIntervaloAdc0(0).Value = True
              opTpIntervaloAdc0(1).Value = True
              opTpIntervaloAdc0(0).Value = False
              opTpIntervaloAdc0(1).Value = False
              opTpIntervaloAdc0(2).Value = True
            End If
            '
            If .ESTipoIntervalo1 = 1 Then 'Fixo
              opTpIntervaloAdc1(0).Value = True
              txeESTpIntervFx1Ini.Text = .ESTpIntervFx1Ini
              txeESTpIntervFx1Fim.Text = .ESTpIntervFx1Fim
            ElseIf .ESTipoIntervalo1 = 2 Then 'Variável
              opTpIntervaloAdc1(1).Value = True
              txESTpIntervVariavelDurAdc1.Text = CStr(.ESdurInterv1)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc1(0).Value = True
              opTpIntervaloAdc1(1).Value = True
              opTpIntervaloAdc1(0).Value = False
              opTpIntervaloAdc1(1).Value = False
            End If
            '
            If .ESTipoIntervalo2 = 1 Then 'Fixo
              opTpIntervaloAdc2(0).Value = True
              txeESTpIntervFx2Ini.Text = .ESTpIntervFx2Ini
              txeESTpIntervFx2Fim.Text = .ESTpIntervFx2Fim
            ElseIf .ESTipoIntervalo2 = 2 Then 'Variável
              opTpIntervaloAdc2(1).Value = True
              txESTpIntervVariavelDurAdc2.Text = CStr(.ESdurInterv2)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc2(0).Value = True
              opTpIntervaloAdc2(1).Value = True
              opTpIntervaloAdc2(0).Value = False
              opTpIntervaloAdc2(1).Value = False
            End If
            '
            If .ESTipoIntervalo3 = 1 Then 'Fixo
              opTpIntervaloAdc3(0).Value = True
              txeESTpIntervFx3Ini.Text = .ESTpIntervFx3Ini
              txeESTpIntervFx3Fim.Text = .ESTpIntervFx3Fim
            ElseIf .ESTipoIntervalo3 = 2 Then 'Variável
              opTpIntervaloAdc3(1).Value = True
              txESTpIntervVariavelDurAdc3.Text = CStr(.ESdurInterv3)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc3(0).Value = True
              opTpIntervaloAdc3(1).Value = True
              opTpIntervaloAdc3(0).Value = False
              opTpIntervaloAdc3(1).Value = False
            End If
            '
            If .ESTipoIntervalo4 = 1 Then 'Fixo
              opTpIntervaloAdc4(0).Value = True
              txeESTpIntervFx4Ini.Text = .ESTpIntervFx4Ini
              txeESTpIntervFx4Fim.Text = .ESTpIntervFx4Fim
            ElseIf .ESTipoIntervalo4 = 2 Then 'Variável
              opTpIntervaloAdc4(1).Value = True
              txESTpIntervVariavelDurAdc4.Text = CStr(.ESdurInterv4)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc4(0).Value = True
              opTpIntervaloAdc4(1).Value = True
              opTpIntervaloAdc4(0).Value = False
              opTpIntervaloAdc4(1).Value = False
            End If
            '
            If .ESTipoIntervalo5 = 1 Then 'Fixo
              opTpIntervaloAdc5(0).Value = True
              txeESTpIntervFx5Ini.Text = .ESTpIntervFx5Ini
              txeESTpIntervFx5Fim.Text = .ESTpIntervFx5Fim
            ElseIf .ESTipoIntervalo5 = 2 Then 'Variável
              opTpIntervaloAdc5(1).Value = True
              txESTpIntervVariavelDurAdc5.Text = CStr(.ESdurInterv5)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc5(0).Value = True
              opTpIntervaloAdc5(1).Value = True
              opTpIntervaloAdc5(0).Value = False
              opTpIntervaloAdc5(1).Value = False
            End If
            '
            If .ESTipoIntervalo6 = 1 Then 'Fixo
              opTpIntervaloAdc6(0).Value = True
              txeESTpIntervFx6Ini.Text = .ESTpIntervFx6Ini
              txeESTpIntervFx6Fim.Text = .ESTpIntervFx6Fim
            ElseIf .ESTipoIntervalo6 = 2 Then 'Variável
              opTpIntervaloAdc6(1).Value = True
              txESTpIntervVariavelDurAdc6.Text = CStr(.ESdurInterv6)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc6(0).Value = True
              opTpIntervaloAdc6(1).Value = True
              opTpIntervaloAdc6(0).Value = False
              opTpIntervaloAdc6(1).Value = False
            End If
            '
            If .ESTipoIntervalo7 = 1 Then 'Fixo
              opTpIntervaloAdc7(0).Value = True
              txeESTpIntervFx7Ini.Text = .ESTpIntervFx7Ini
              txeESTpIntervFx7Fim.Text = .ESTpIntervFx7Fim
            ElseIf .ESTipoIntervalo7 = 2 Then 'Variável
              opTpIntervaloAdc7(1).Value = True
              txESTpIntervVariavelDurAdc7.Text = CStr(.ESdurInterv7)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc7(0).Value = True
              opTpIntervaloAdc7(1).Value = True
              opTpIntervaloAdc7(0).Value = False
              opTpIntervaloAdc7(1).Value = False
            End If
            '
            If .ESTipoIntervalo8 = 1 Then 'Fixo
              opTpIntervaloAdc8(0).Value = True
              txeESTpIntervFx8Ini.Text = .ESTpIntervFx8Ini
              txeESTpIntervFx8Fim.Text = .ESTpIntervFx8Fim
            ElseIf .ESTipoIntervalo8 = 2 Then 'Variável
              opTpIntervaloAdc8(1).Value = True
              txESTpIntervVariavelDurAdc8.Text = CStr(.ESdurInterv8)
            Else 'Tipo de intervalo não selecionado ou intervalo não usado!
              opTpIntervaloAdc8(0).Value = True
              opTpIntervaloAdc8(1).Value = True
              opTpIntervaloAdc8(0).Value = False
              opTpIntervaloAdc8(1).Value = False
            End If
            '
            SSTab1.Tab = 0
            fLoading = False
            '
          End If
        End With

        'Salva o Registro'
      Case "SALVA"
        '
        If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_SEG_INSERE, 0) Then Exit Sub
        '
        If liDiaSemana = 0 Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          cbDiaSem.SetFocus()
          Exit Sub
        ElseIf Not oLib.CR_fIsTime(txeHoraInicT1.FormattedText) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txeHoraInicT1.SetFocus()
          Exit Sub
        ElseIf Not oLib.CR_fIsTime(txeHoraFimT1.FormattedText) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txeHoraFimT1.SetFocus()
          Exit Sub
        ElseIf Not oLib.CR_fIsTime(txeHoraInicT2.FormattedText) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txeHoraInicT2.SetFocus()
          Exit Sub
        ElseIf Not oLib.CR_fIsTime(txeHoraFimT2.FormattedText) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txeHoraFimT2.SetFocus()
          Exit Sub

        ElseIf Trim$(txHorasDia.Text) = "" Then 'Horas do Dia
          txHorasDia.Text = "0"
        End If
        '
        If Not VB6Methods.IsNumeric6(txHorasDia.Text) Or (Val(txHorasDia.Text) = 0 And opDiaDesc(0).Value) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txHorasDia.SetFocus()
          Exit Sub
        End If


        ' When minutes are blank but hours are non-zero, the minutes are derived. For example, 8.5
        ' hours gives 8 × 60 + 0.5 × 60 = 480 + 30 = 510 minutes.
        If Trim$(txESdurJornada.Text) = "" And VB6Methods.IsNumeric6(txHorasDia.Text) And Val(txHorasDia.Text) <> 0 Then
          txHorasDia.Text = VB6Methods.Format6(txHorasDia.Text, "#,##0.0000")
          liDecHrsHora = Int(txHorasDia.Text) 'Hora
          ' The fraction is cut to four decimals first. For example, 7.3333 gives 0.3333, then
          ' 0.3333 × 60 = 19.998, which assigns to a Short as 20, for a total of 440 minutes.
          ldDecHrsFracio = CDbl(VB6Methods.Format6(CDbl(txHorasDia.Text) - liDecHrsHora, "#,##0.0000")) 'Fração de hora
          liDecHrsHora = liDecHrsHora * 60 'Convertendo as horas em minutos
          liMinutosFracio = ldDecHrsFracio * 60 'Convertendo a fração de hora em minutos
          liDecHrsHora = liDecHrsHora + liMinutosFracio
          txESdurJornada.Text = CStr(liDecHrsHora)
          VB6Methods.MsgBox6("Jornada em minutos será gerada a partir da jornada informada em horas!", MsgBoxStyle.Critical, "Aviso")
        End If


        ' Blank minutes can remain here only when hours are 0, and they are then stored as 0.
        If Trim$(txESdurJornada.Text) = "" Then 'Duração Jornada
          txESdurJornada.Text = "0"

        ElseIf Not VB6Methods.IsNumeric6(txESdurJornada.Text) Then
          liRetorno = oErr.CR_Msg(24, 64, "Crítica")
          txESdurJornada.SetFocus()
          Exit Sub
        End If
        '
        If opTpIntervaloAdc1(0).Value Then 'Hora Início 1 Intervalo Fixo Periodo 1
          ' Both tests are joined with Or, so the time check and the trimmed-value check are both
          ' evaluated, and either one failing rejects the field.
          If Not oLib.CR_fIsTime(txeESTpIntervFx1Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx1Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            ' Intervals 1 to 4 switch to tab 0 before focusing, so the control that receives focus
            ' is on the visible page.
            SSTab1.Tab = 0
            txeESTpIntervFx1Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx1Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx1Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx1Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc1(1).Value Then 'Duração Intervalo Adicional 1
          If Trim$(txESTpIntervVariavelDurAdc1.Text) = "" Then
            txESTpIntervVariavelDurAdc1.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc1.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txESTpIntervVariavelDurAdc1.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc2(0).Value Then 'Hora Início 2 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx2Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx2Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx2Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx2Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx2Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx2Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc2(1).Value Then 'Duração Intervalo Adicional 2
          If Trim$(txESTpIntervVariavelDurAdc2.Text) = "" Then
            txESTpIntervVariavelDurAdc2.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc2.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txESTpIntervVariavelDurAdc2.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc3(0).Value Then 'Hora Início 3 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx3Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx3Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx3Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx3Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx3Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx3Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc3(1).Value Then 'Duração Intervalo Adicional 3
          If Trim$(txESTpIntervVariavelDurAdc3.Text) = "" Then
            txESTpIntervVariavelDurAdc3.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc3.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txESTpIntervVariavelDurAdc3.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc4(0).Value Then 'Hora Início 4 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx4Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx4Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx4Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx4Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx4Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txeESTpIntervFx4Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc4(1).Value Then 'Duração Intervalo Adicional 4
          If Trim$(txESTpIntervVariavelDurAdc4.Text) = "" Then
            txESTpIntervVariavelDurAdc4.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc4.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 0
            txESTpIntervVariavelDurAdc4.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc5(0).Value Then 'Hora Início 5 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx5Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx5Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            ' Intervals 5 to 8 switch to tab 1 for the same reason.
            SSTab1.Tab = 1
            txeESTpIntervFx5Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx5Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx5Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx5Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc5(1).Value Then 'Duração Intervalo Adicional 5
          If Trim$(txESTpIntervVariavelDurAdc5.Text) = "" Then
            txESTpIntervVariavelDurAdc5.Text = "0"

          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc5.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txESTpIntervVariavelDurAdc5.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc6(0).Value Then 'Hora Início 6 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx6Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx6Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx6Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx6Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx6Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx6Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc6(1).Value Then 'Duração Intervalo Adicional 6
          If Trim$(txESTpIntervVariavelDurAdc6.Text) = "" Then
            txESTpIntervVariavelDurAdc6.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc6.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txESTpIntervVariavelDurAdc6.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc7(0).Value Then 'Hora Início 7 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx7Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx7Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx7Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx7Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx7Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx7Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc7(1).Value Then 'Duração Intervalo Adicional 7
          If Trim$(txESTpIntervVariavelDurAdc7.Text) = "" Then
            txESTpIntervVariavelDurAdc7.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc7.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txESTpIntervVariavelDurAdc7.SetFocus()
            Exit Sub
          End If
        End If
        '

        If opTpIntervaloAdc8(0).Value Then 'Hora Início 8 Intervalo Fixo Periodo 1
          If Not oLib.CR_fIsTime(txeESTpIntervFx8Ini.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx8Ini)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx8Ini.SetFocus()
            Exit Sub
          ElseIf Not oLib.CR_fIsTime(txeESTpIntervFx8Fim.FormattedText) Or Trim$(oModObj.GetTextBoxValue(txeESTpIntervFx8Fim)) = "" Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txeESTpIntervFx8Fim.SetFocus()
            Exit Sub
          End If

        ElseIf opTpIntervaloAdc8(1).Value Then 'Duração Intervalo Adicional 8
          If Trim$(txESTpIntervVariavelDurAdc8.Text) = "" Then
            txESTpIntervVariavelDurAdc8.Text = "0"
          ElseIf Not VB6Methods.IsNumeric6(txESTpIntervVariavelDurAdc8.Text) Then
            liRetorno = oErr.CR_Msg(24, 64, "Crítica")
            SSTab1.Tab = 1
            txESTpIntervVariavelDurAdc8.SetFocus()
            Exit Sub
          End If
        End If
        '
        With oHorarDia
          .CodEmpresa = P_EmpHorar
          .CodHorario = P_horCodHorario
          .DiaSemana = liDiaSemana
          ' Turn times are read through oModObj.GetTextBoxValue, while the fixed-interval bounds
          ' further down take the controls' Text directly.
          .HoraInicioTurno1 = oModObj.GetTextBoxValue(txeHoraInicT1)
          .HoraFimTurno1 = oModObj.GetTextBoxValue(txeHoraFimT1)
          .HoraInicioTurno2 = oModObj.GetTextBoxValue(txeHoraInicT2)
          .HoraFimTurno2 = oModObj.GetTextBoxValue(txeHoraFimT2)
          .Descanso = If(opDiaDesc(0).Value, 0, 1)
          ' These conversions follow the numeric checks above. A minutes value beyond the Short
          ' range makes CShort raise an overflow, which goes to LbErro.
          .HorasDia = CDbl(txHorasDia.Text)
          .ESdurJornada = CShort(txESdurJornada.Text)

          'Tipos de Intervalo
          '0 - nenhum selecionado
          '1 - Fixo
          '2 - Variável
          If opTpIntervaloAdc0(0).Value Then 'Ambos os Intervalos são automáticos Periodo 1
            .ESTipoIntervalo0 = 1
          ElseIf opTpIntervaloAdc0(1).Value Then 'Ambos os Intervalos são fixos Periodo 1
            .ESTipoIntervalo0 = 2
          Else
            .ESTipoIntervalo0 = 0
          End If

          ' For every interval, only the fields of the chosen type are kept. The other type's
          ' fields are blanked or zeroed, so no value from a previous type stays in the record.
          If opTpIntervaloAdc1(0).Value Then 'Hora Início 1 Intervalo Fixo
            .ESTipoIntervalo1 = 1
            .ESTpIntervFx1Ini = txeESTpIntervFx1Ini.Text
            .ESTpIntervFx1Fim = txeESTpIntervFx1Fim.Text
            .ESdurInterv1 = 0
          ElseIf opTpIntervaloAdc1(1).Value Then 'Duração Intervalo Adicional 1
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

          If opTpIntervaloAdc2(0).Value Then 'Hora Início 2 Intervalo Fixo
            .ESTipoIntervalo2 = 1
            .ESTpIntervFx2Ini = txeESTpIntervFx2Ini.Text
            .ESTpIntervFx2Fim = txeESTpIntervFx2Fim.Text
            .ESdurInterv2 = 0
          ElseIf opTpIntervaloAdc2(1).Value Then 'Duração Intervalo Adicional 2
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

          If opTpIntervaloAdc3(0).Value Then 'Hora Início 3 Intervalo Fixo
            .ESTipoIntervalo3 = 1
            .ESTpIntervFx3Ini = txeESTpIntervFx3Ini.Text
            .ESTpIntervFx3Fim = txeESTpIntervFx3Fim.Text
            .ESdurInterv3 = 0
          ElseIf opTpIntervaloAdc3(1).Value Then 'Duração Intervalo Adicional 3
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

          If opTpIntervaloAdc4(0).Value Then 'Hora Início 4 Intervalo Fixo
            .ESTipoIntervalo4 = 1
            .ESTpIntervFx4Ini = txeESTpIntervFx4Ini.Text
            .ESTpIntervFx4Fim = txeESTpIntervFx4Fim.Text
            .ESdurInterv4 = 0
          ElseIf opTpIntervaloAdc4(1).Value Then 'Duração Intervalo Adicional 4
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

          If opTpIntervaloAdc5(0).Value Then 'Hora Início 5 Intervalo Fixo
            .ESTipoIntervalo5 = 1
            .ESTpIntervFx5Ini = txeESTpIntervFx5Ini.Text
            .ESTpIntervFx5Fim = txeESTpIntervFx5Fim.Text
            .ESdurInterv5 = 0
          ElseIf opTpIntervaloAdc5(1).Value Then 'Duração Intervalo Adicional 5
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

          If opTpIntervaloAdc6(0).Value Then 'Hora Início 6 Intervalo Fixo
            .ESTipoIntervalo6 = 1
            .ESTpIntervFx6Ini = txeESTpIntervFx6Ini.Text
            .ESTpIntervFx6Fim = txeESTpIntervFx6Fim.Text
            .ESdurInterv6 = 0
          ElseIf opTpIntervaloAdc6(1).Value Then 'Duração Intervalo Adicional 6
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

          If opTpIntervaloAdc7(0).Value Then 'Hora Início 7 Intervalo Fixo
            .ESTipoIntervalo7 = 1
            .ESTpIntervFx7Ini = txeESTpIntervFx7Ini.Text
            .ESTpIntervFx7Fim = txeESTpIntervFx7Fim.Text
            .ESdurInterv7 = 0
          ElseIf opTpIntervaloAdc7(1).Value Then 'Duração Intervalo Adicional 7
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

          If opTpIntervaloAdc8(0).Value Then 'Hora Início 8 Intervalo Fixo
            .ESTipoIntervalo8 = 1
            .ESTpIntervFx8Ini = txeESTpIntervFx8Ini.Text
            .ESTpIntervFx8Fim = txeESTpIntervFx8Fim.Text
            .ESdurInterv8 = 0
          ElseIf opTpIntervaloAdc8(1).Value Then 'Duração Intervalo Adicional 8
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
          'Fim dos intervalos'
          liRetorno = .BuscaChave()

          ' When iTodas is 1, the user is asked whether to replicate the day to Monday through
          ' Friday. No is the default button. A second Salva argument of 1 asks for replication,
          ' and 0 saves this day only.
          If iTodas = 1 Then
            ' lsMensagem was emptied at entry, so the prompt holds only this question.
            lsMensagem = lsMensagem & "Deseja que o horário a ser cadastrado replique para os demais horários de Segunda a Sexta?"
            If VB6Methods.MsgBox6(lsMensagem, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
              .Salva(iModoEdicao, 1)
            Else
              .Salva(iModoEdicao, 0)
            End If
          Else
            .Salva(iModoEdicao, 0)
          End If
          ' On success, the save is audited and the toolbar's abandon-edit button is clicked.
          If .Retorno = 0 Then
            oAudit.CR_Registra("Horários Dia/Edita/Horário:" & P_horCodHorario)
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_EDICAO_Abandona)
            ' The interface table is written only when sUsaMegaADO evaluates to 1 and the saved
            ' weekday is 2.
            If Val(L_Main.sUsaMegaADO) = 1 And liDiaSemana = 2 Then
              ' The marker must be pushed before the jump, because the block raises error 3 when
              ' it finds the stack empty.
              lPilhaRetorno.Push(1)
              GoTo GravaddmTurnoTrabalho
            End If
          End If
        End With
' Reached by falling through the save or by returning from the interface block. iTodas is reset
' after every save attempt, whether or not it succeeded.
VoltaHabitual:
        iTodas = 0
        'Imprime'
      Case "IMPRIME"
        ' Printing checks lsUsrPrivInd for access, unlike the other buttons, which check
        ' P_horUsrPrivInd.
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_SEG_ACESSA, 0) Then Exit Sub
        ' The hourglass set here is cleared at LbFinal once Show returns.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        f76HorJornadaImp.Show(0, Nothing)
    End Select
' Every path that does not exit early ends here, including error recovery, so the pointer is
' always restored to the default.
LbFinal:
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    Exit Sub
LbErro:
    '
    liRetorno = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    Resume LbFinal
    Resume
GravaddmTurnoTrabalho:
    ' Looks up whether an interface row already exists for this schedule code. Its absence selects
    ' the 'I' operation and its presence selects 'U'. The code is bound as a parameter.
    lsSQL = "Select * from " & sOwner & "ADO_INT_TURNO_TRABALHO where TUR_ST_ALTERNATIVO = ?"
    lCmdSQL = New ADODB.Command
    lCmdSQL.ActiveConnection = ZENTATRA.BDConexao
    lCmdSQL.CommandText = lsSQL
    lCmdSQL.Parameters.Append(lCmdSQL.CreateParameter("TUR_ST_ALTERNATIVO", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, P_horCodHorario))
    lRsSQL = lCmdSQL.Execute()
    
    If lRsSQL.EOF Then
      lsSQLOpe = "'I'"
    Else
      lsSQLOpe = "'U'"
    End If
    lRsSQL.Close()

    ' A new row is always inserted. The operation flag, not an update, records whether the code
    ' was already present. The processing date is left Null.
    lsSQL = "Insert into " & sOwner & "ADO_INT_TURNO_TRABALHO(INT_ST_OPERACAO,INT_DT_OPERACAO,INT_DT_PROCESSAMENTO,"
    lsSQL = lsSQL & "TUR_DT_INICIO_PERIODO_1,TUR_DT_FIM_PERIODO_1,TUR_DT_INICIO_PERIODO_2,TUR_DT_FIM_PERIODO_2,TUR_ST_ALTERNATIVO) values("
    lsSQL = lsSQL & lsSQLOpe & ","
    lsSQL = lsSQL & oLib.CR_fFormatDataEdit(Today, ZENTATRA.BDClasse, "")
    lsSQL = lsSQL & "," & "Null" & ","
    ' All four period timestamps start from the first day of the current month.
    Bi_dt_atual = VB6Methods.CDate6("01/" & Month(Today) & "/" & Year(Today))

    ' A blank time is written as midnight of the current base date.
    If txeHoraInicT1.Text = "" Then
      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & "00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
    Else
      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraInicT1.Text, "00:00") & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
    End If

    If txeHoraFimT1.Text = "" Then
      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & "00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
    Else
      ' If the end time falls before the start on the same date, the turn crosses midnight and the
      ' base date moves forward one day. For example, 22:00 to 06:00 on the 1st writes the end as
      ' 06:00 on the 2nd.
      Bi_dt_inicio = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraInicT1.Text, "00:00"))
      Bi_dt_fim = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraFimT1.Text, "00:00"))

      If Bi_dt_fim < Bi_dt_inicio Then
        ' The advanced date stays in Bi_dt_atual, so every later period is written on that day or
        ' a later one.
        Bi_dt_atual = VB6VariantMethods.DateAdd6("d", 1, Bi_dt_atual)
      End If

      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraFimT1.Text, "00:00") & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
    End If

    If txeHoraInicT2.Text = "" Then
      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & "00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
    Else
      ' The second turn's start is compared with the first turn's end, so a gap across midnight
      ' also advances the date.
      Bi_dt_inicio = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraFimT1.Text, "00:00"))
      Bi_dt_fim = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraInicT2.Text, "00:00"))

      If Bi_dt_fim < Bi_dt_inicio Then
        Bi_dt_atual = VB6VariantMethods.DateAdd6("d", 1, Bi_dt_atual)
      End If

      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraInicT2.Text, "00:00") & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
    End If

    If txeHoraFimT2.Text = "" Then
      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & "00:00:00', 'yyyy/mm/dd hh24:mi:ss')),"
    Else
      ' The same rollover test is applied within the second turn. For example, 23:00 to 02:00
      ' moves its end to the next day.
      Bi_dt_inicio = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraInicT2.Text, "00:00"))
      Bi_dt_fim = CDate(VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraFimT2.Text, "00:00"))

      If Bi_dt_fim < Bi_dt_inicio Then
        Bi_dt_atual = VB6VariantMethods.DateAdd6("d", 1, Bi_dt_atual)
      End If

      lsSQL = lsSQL & "(TO_DATE('" & VB6Methods.Format6(Bi_dt_atual, "yyyy/mm/dd") & " " & VB6Methods.Format6(txeHoraFimT2.Text, "00:00") & ":00', 'yyyy/mm/dd hh24:mi:ss')),"
    End If

    ' The schedule code is the only bound parameter. Every other value is already part of the SQL
    ' text.
    lsSQL = lsSQL & "?)"
    lCmdSQL = New ADODB.Command
    lCmdSQL.ActiveConnection = ZENTATRA.BDConexao
    lCmdSQL.CommandText = lsSQL
    lCmdSQL.Parameters.Append(lCmdSQL.CreateParameter("TUR_ST_ALTERNATIVO", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, P_horCodHorario))
    lCmdSQL.Execute()

    ' Entering this block without a pushed marker raises error 3, which LbErro reports.
    If lPilhaRetorno.Count = 0 Then
      Err.Raise(3)
    End If
    ' Marker 1, the only value pushed, returns control to VoltaHabitual to reset iTodas and finish
    ' through LbFinal.
    If lPilhaRetorno.Pop() = 1 Then
      GoTo VoltaHabitual
    End If
  End Sub


End Class
