' Event handlers for a calendar form that marks each day of a month, for the current schedule
' group, with an occurrence type and stores those marks through oHorarCal. grCot holds one row per
' day, where row n is day n, with a text code in column 1. cmdDiaOk writes a code, MarcaCal turns
' the codes into calendar colours, and sGravaGrid replaces the month's stored records with the
' grid's non-blank rows. The navigation buttons and CRCalendar1 keep PMonth, PYear and the
' txeDataInicio/txeDataFinal range in step before redrawing through sMostraGrid. For a principal
' group, cmdPropHorario copies its records over a date range to every group listed in grGrade, and
' IdGrupoPrincAlterado records whether that copy is still owed when the form closes.
Imports VBLibrary

Partial Friend Class f76HorarioCalendario
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Copies the principal group's records in the chosen range to every group code in column 0 of
    ''' grGrade. The targets' records in the range are removed first. The principal's set is then
    ''' read twice: once to count records for the progress bar and once to save each record under
    ''' every target group. Any runtime error is shown and ends the routine.
    ''' </summary>
    Private Sub cmdPropHorario_Click() Handles cmdPropHorario.Click
        On Error GoTo TrataErro
        Dim CodEmpresa As String
        Dim CodGrupo As String
        Dim CodTipoOc As Short
        Dim Data As String
        Dim Contador As Double
        Dim NumReg As Short
        Dim i As Short
        Dim Percentual As Short

        CodEmpresa = ""
        CodGrupo = ""

        ' Both dates must parse; otherwise message 22 is shown and focus returns to the bad field.
        If Not VB6Methods.IsDate6(txeDataInicialProp.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
            txeDataInicialProp.SetFocus()
            Exit Sub
        End If

        If Not VB6Methods.IsDate6(txeDataFinalProp.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
            txeDataFinalProp.SetFocus()
            Exit Sub
        End If

        ' The day difference is negative only when the final date is before the initial one; equal
        ' dates give 0, so a one-day range is accepted.
        If VB6VariantMethods.DateDiff6("d", txeDataInicialProp.FormattedText, txeDataFinalProp.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            CR77Lib.oErr.CR_Msg(238, vbCritical, "Crítica")
            txeDataInicialProp.SetFocus()
            Exit Sub
        End If

        ' Row 0 is the header, so rows start at 1; blank code cells are skipped here and in the
        ' save loop below.
        For i = 1 To grGrade.Rows - 1
            grGrade.Row = i
            grGrade.Col = 0
            If Trim(grGrade.Text) <> "" Then
                With oHorarCal
                    .CodEmpresa = CR77Lib.P_EmpHorar
                    .CodGrupo = grGrade.Text
                    .Exclui(txeDataInicialProp.FormattedText, txeDataFinalProp.FormattedText)
                End With
            End If
        Next i

        With oHorarCal
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodGrupo = L_LIB.P_horCodGrupo
            .MontaSet(txeDataInicialProp.FormattedText, txeDataFinalProp.FormattedText)
            ' By this point the linked groups' records in the range have already been removed.
            If .Retorno <> 0 Then
                Exit Sub
            End If

            'controle para atualizador a PROGRESS BAR
            NumReg = 0
            ' This pass only counts records, and it ends with Retorno non-zero; the set is
            ' therefore built again below before the records are saved.
            While .Retorno = 0
                NumReg = NumReg + 1
                .LeProximo()
                ' Lets the form process pending events while the set is read.
                VB6Methods.DoEvents6()
            End While
        End With

        'controle para atualizador a PROGRESS BAR
        Contador = 100 / NumReg
        ProgBarProp.Value = 0

        With oHorarCal
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodGrupo = L_LIB.P_horCodGrupo
            .MontaSet(txeDataInicialProp.FormattedText, txeDataFinalProp.FormattedText)

            If .Retorno <> 0 Then
                Exit Sub
            End If

            NumReg = 0
            While .Retorno = 0
                ' The current record is copied into locals before the inner loop, because that
                ' loop writes the same oHorarCal properties to save each linked group.
                CodEmpresa = .CodEmpresa
                CodGrupo = .CodGrupo
                Data = CStr(.Data)
                CodTipoOc = .TipoOcorrencia

                NumReg = NumReg + 1

                For i = 1 To grGrade.Rows - 1
                    grGrade.Row = i
                    grGrade.Col = 0
                    If Trim(grGrade.Text) <> "" Then
                        With oHorarCal
                            .CodEmpresa = CodEmpresa
                            .CodGrupo = grGrade.Text
                            .Data = Data
                            .TipoOcorrencia = CodTipoOc
                            .Salva()
                            ' One audit entry is written per linked group for every record copied.
                            CR77Lib.oAudit.CR_Registra("Calendário/Propagação Horário/Principal: " & CodGrupo & "  Vinculado: " & grGrade.Text)
                        End With
                    End If
                Next i

                'controle para atualizador a PROGRESS BAR
                Percentual = NumReg * Contador
                ' Percentual is a Short, so the product is rounded: with 8 records, record 1 gives
                ' 12.5, which becomes 12, and record 3 gives 37.5, which becomes 38; the clamp
                ' keeps the bar within 100.
                If Percentual > 100 Then Percentual = 100
                ProgBarProp.Value = Percentual

                .LeProximo()
                VB6Methods.DoEvents6()
            End While
        End With

        ProgBarProp.Value = 0
        ' Clearing the flag stops the exit handler from asking to update the linked groups again.
        IdGrupoPrincAlterado = False
Sair:
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Propagação do Calendário", 0)
        Resume Sair
    End Sub

    Private Sub cmdTira_Click() Handles cmdTira.Click
        ' A non-zero ListCount is treated as True, so the selected entry is removed only when the
        ' list has items.
        If List1.ListCount Then
            List1.RemoveItem(List1.ListIndex)
            cmdTira.Enabled = False
        End If
    End Sub

    Private Sub CRCalendar1_Change() Handles CRCalendar1.Change
        ' Skipped while lfLoading is set, so calendar changes made during Form_Load do not redraw
        ' the grid.
        If lfLoading Then Exit Sub

        'Movimenta CRCalendar para a data corrente
        PMonth = CRCalendar1.Mes
        PYear = CRCalendar1.Ano
        txAno.Text = CStr(PYear)
        txMes.Text = CStr(PMonth)
        ' The weekday is counted with Sunday as day 1 before CR_fDiaDaSemana turns it into the
        ' label text.
        Label6.Caption = CR77Lib.oLib.CR_fDiaDaSemana(VB6Support.Weekday6(CDate(CRCalendar1.Data), 1))
        DiasNoMes = CRCalendar1.DiasNoMes
        ' The range runs from the 1st to the calendar's day count, with "0#" padding the month;
        ' for PMonth 3 and DiasNoMes 31 the fields read 01/03/ and 31/03/, each followed by the
        ' year.
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        sMostraGrid()
    End Sub

    Private Sub CRCalendar1_TrapErro(ByVal CodErro As Integer, ByVal Descricao As String) Handles CRCalendar1.TrapErro
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, MsgBoxStyle.Critical, "Calendário")
    End Sub

    ''' <summary>
    ''' Marks the selected day with the code of the chosen option, recolours the calendar and saves
    ''' the whole month at once; write privilege is required.
    ''' </summary>
    Private Sub cmdDiaOk_Click() Handles cmdDiaOk.Click
        'Verifica se o picote foi alterado
        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivGravar, 0) = False Then Exit Sub

        lfAlterou = True
        ' Row n of grCot is day n of the month, since row 0 holds the headers.
        grCot.Row = Microsoft.VisualBasic.DateAndTime.Day(CDate(CRCalendar1.Data))
        grCot.Col = 1
        grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        ' optRep(2) has no code of its own, so choosing it leaves the cell blank; sGravaGrid does
        ' not store a blank cell, and MarcaCal shows it in lblCor(2)'s colour.
        If optRep(0).Value = True Then
            grCot.Text = "DSR"
        ElseIf optRep(1).Value = True Then
            grCot.Text = "FER"
        ElseIf optRep(3).Value = True Then
            grCot.Text = "JCP"
        ElseIf optRep(4).Value = True Then
            grCot.Text = "FTR"
        ElseIf optRep(5).Value = True Then
            grCot.Text = "NULO"
        Else
            grCot.Text = ""
        End If

        MarcaCal()
        sGravaGrid()
        lfAlterou = False

        ' Changing a principal group's calendar flags its linked groups as out of date for the
        ' exit prompt.
        If L_LIB.P_horIndGrpHorPrincipal = True Then
            IdGrupoPrincAlterado = True
        End If
    End Sub

    Private Sub cmdSP1Dir_Click() Handles cmdSP1Dir.Click
        'Avanca 1 Mes
        PMonth += 1
        ' Wraps December to January of the next year.
        If PMonth > 12 Then
            PMonth = 1
            PYear += 1
        End If
        txMes.Text = CStr(PMonth)
        txAno.Text = CStr(PYear)
        ' DiaCorr is set to 1 in Form_Load, so the built day exists in every month.
        CRCalendar1.Data = VB6Methods.Format6(DiaCorr & "/" & PMonth & "/" & PYear, "dd/mm/yyyy", 0, 0)
        CRCalendar1.Refresh()
        DiasNoMes = CRCalendar1.DiasNoMes
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        sMostraGrid()
    End Sub

    Private Sub cmdSp1Esq_Click() Handles cmdSp1Esq.Click
        'Retrocede 1 Mes
        PMonth -= 1
        ' Wraps January back to December of the previous year.
        If PMonth < 1 Then
            PMonth = 12
            PYear -= 1
        End If
        txMes.Text = CStr(PMonth)
        txAno.Text = CStr(PYear)
        CRCalendar1.Data = VB6Methods.Format6(DiaCorr & "/" & PMonth & "/" & PYear, "dd/mm/yyyy", 0, 0)
        CRCalendar1.Refresh()
        DiasNoMes = CRCalendar1.DiasNoMes
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        sMostraGrid()
    End Sub

    Private Sub cmdSP2Dir_Click() Handles cmdSP2Dir.Click
        'Avanca 1 Ano
        PYear += 1
        txAno.Text = CStr(PYear)
        CRCalendar1.Data = VB6Methods.Format6(DiaCorr & "/" & PMonth & "/" & PYear, "dd/mm/yyyy", 0, 0)
        CRCalendar1.Refresh()
        DiasNoMes = CRCalendar1.DiasNoMes
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        sMostraGrid()
    End Sub

    Private Sub cmdSP2Esq_Click() Handles cmdSP2Esq.Click
        'Retrocede um ano
        PYear -= 1
        txAno.Text = CStr(PYear)
        CRCalendar1.Data = VB6Methods.Format6(DiaCorr & "/" & PMonth & "/" & PYear, "dd/mm/yyyy", 0, 0)
        CRCalendar1.Refresh()
        DiasNoMes = CRCalendar1.DiasNoMes
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        sMostraGrid()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Select Case Button.Key
            Case "SAI"
                ' Asked only when tab 2 is visible, which Form_Load allows only for a principal
                ' group. Answering Yes keeps the form open on tab 2 so the propagation can run;
                ' answering No closes the form without it.
                If IdGrupoPrincAlterado = True And SSTab1.TabVisible(2) = True Then
                    If VB6Methods.MsgBox6("Grupo de horários principal alterado! Deseja atualizar os grupos vinculados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação") = MsgBoxResult.Yes Then
                        SSTab1.Tab = 2
                        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "CANCELA"
                lfCancela = True
                ' Unloading still passes through Form_QueryUnload and Form_Unload, so pending
                ' marks are confirmed and saved as on a normal exit.
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                ' Pending marks are saved even if the print privilege check that follows fails.
                If lfAlterou Then
                    sGravaGrid()
                End If

                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprimir, 0) = False Then GoTo Sair

                ' Shown modeless (0), so this handler returns while the print form stays open.
                My.Forms.f76HorCalendImp.Show(0, Nothing)
                VB6Methods.DoEvents6()
        End Select
Sair:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Exibição da Tela", 0)
        Resume Sair
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        ' Called before On Error Resume Next, so an error here still reaches the caller.
        CR77Lib.setaHelpContextID(Me)
        On Error Resume Next

        'Seta o ícone
        Me.Icon = CR77LibView.FMDI.Icon

        'Seta Geometria da Tela
        Me.Top = 15
        ' The form is pinned near the top of the screen and centred horizontally.
        Me.Left = VisualBasic6_Support.Screen6.Width / 2 - Me.Width / 2

        liTabAtiva = 0
        IdGrupoHorarioPrincipal = 0 'Guarda Código do Grupo principal antes de propa/estende calendário caso mude o horário principal
        IdGrupoPrincAlterado = False

        'Instancia Classes
        CRTBAR1.CR_SetBarra("0000001")
        ' oHorarCal serves the reads, deletes and saves for the whole form; sGravaGrid replaces
        ' both objects with fresh ones on each save.
        oHorarCal = New CtrPto.o76HorarioCalendario
        With oHorarCal
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
        oGrpHor = New CtrPto.o76HorarioGrupo
        With oGrpHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        'Privilegio
        lsUsrPrivInd = L_LIB.A_Priv.CadGrupoHorario

        'Grupo de Horário/Principal
        stBar.Panels.Item(1).Text = L_LIB.P_horCodGrupo
        stBar.Panels.Item(2).Text = L_LIB.P_horDescricao

        'Seta o tamanho do Grid
        grCot.Cols = 2
        ' The row count is the grid's height divided by 285, so the number of day rows depends on
        ' the control's size.
        grCot.Rows = CType(grCot, VBLibrary.VB6Control).Height / 285
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.ColWidth(0) = 1250
        grCot.ColWidth(1) = CType(grCot, VBLibrary.VB6Control).Width - 1535
        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Data"
        grCot.Col = 1
        grCot.Text = "Tipo"

        'Seta as cores do Grid
        Dim i As Short
        ' L(0) to L(15) show the 16 QBColor palette entries as swatches.
        For i = 0 To 15
            L(i).Caption = ""
            L(i).BackColor = VB6Support.FromOleColor6(QBColor(i))
        Next i
        ' Called after oHorarCal is connected, since the colours are read through it.
        sBuscaCores()

        'Initcializa Controles
        optRep(0).Value = True
        ' Set before the calendar's day, month and year are assigned, so any Change events those
        ' assignments raise are ignored.
        lfLoading = True

        PMonth = Month(Today) 'Pega o Mês do Sistema
        PYear = Year(Today) 'Pega o Ano do Sistema
        DiaCorr = 1

        CRCalendar1.Dia = DiaCorr
        CRCalendar1.Mes = PMonth
        CRCalendar1.Ano = PYear
        CRCalendar1.Refresh()

        txAno.Text = CStr(PYear)
        txMes.Text = CStr(PMonth)
        DiasNoMes = CRCalendar1.DiasNoMes
        txeDataInicio.Text = "01/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
        txeDataFinal.Text = CStr(DiasNoMes) & "/" & VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)

        Label6.Caption = CR77Lib.oLib.CR_fDiaDaSemana(VB6Support.Weekday6(CDate(CRCalendar1.Data), 1))
        MesAnt = 0
        AnoAnt = 0

        'Mostra o Grid
        sMostraGrid()

        With grGrade
            .Rows = CType(grGrade, VBLibrary.VB6Control).Height / 230
            .Cols = 2
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1200
            .ColWidth(1) = 3500
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descrição"
        End With

        If L_LIB.P_horIndGrpHorPrincipal Then
            sMostraGridGrupo()
        Else
            SSTab1.TabVisible(2) = False
        End If

        ' For installations other than CST0080 and CST0088, the first four options and their
        ' colour labels are moved to fixed positions.
        If CR77LibLogin.HSIS.CustomID <> "CST0080" And CR77LibLogin.HSIS.CustomID <> "CST0088" Then
            optRep(0).Top = 300
            lblCor(0).Top = 300

            optRep(1).Top = 700
            lblCor(1).Top = 700

            optRep(2).Top = 1100
            lblCor(2).Top = 1100

            optRep(3).Top = 1490
            lblCor(3).Top = 1490

            lblCompensado.Top = 1670
        End If

        ' Option 4 (FTR) stays visible only for CST0080 and option 5 (NULO) only for CST0088; the
        ' Select Case below shows them again for the matching ID.
        If CR77LibLogin.HSIS.CustomID <> "CST0080" Then
            optRep(4).Visible = False
            lblFerTrab.Visible = False
            lblCor(4).Visible = False
        End If

        If CR77LibLogin.HSIS.CustomID <> "CST0088" Then
            optRep(5).Visible = False
            lblCor(5).Visible = False
        End If

        Select Case CR77LibLogin.HSIS.CustomID
            Case "CST0080"
                optRep(4).Visible = True
                lblFerTrab.Visible = True
                lblCor(4).Visible = True
            Case "CST0088"
                optRep(5).Visible = True
                lblCor(5).Visible = True
        End Select

        ' The flags are reset last, so the setup above never counts as a user change.
        lfAlterou = False
        lfCancela = False
        lfLoading = False
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        If lfAlterou Then         'Oco107933
            ' When there are pending marks, message 702 asks for confirmation. No clears lfAlterou
            ' so Form_Unload skips the save, while Yes leaves it set; Cancel is never set, so the
            ' form closes either way.
            If CR77Lib.oErr.CR_ExibeErros(702, "", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação", 1) = MsgBoxResult.No Then
                lfAlterou = False
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Errors while saving are skipped so that the unload continues.
        On Error Resume Next
        If lfAlterou Then
            sGravaGrid()
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Colours each calendar day from its grCot code, using lblCor index 0 for DSR, 1 for FER, 3
    ''' for JCP, 4 for FTR, 5 for NULO, and 2 for anything else, including blank.
    ''' </summary>
    Private Sub MarcaCal()
        Dim x As Short
        For x = 1 To grCot.Rows - 1
            grCot.Row = x
            grCot.Col = 1
            If grCot.Text = "DSR" Then
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(0).BackColor)
            ElseIf grCot.Text = "FER" Then
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(1).BackColor)
            ElseIf grCot.Text = "JCP" Then
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(3).BackColor)
            ElseIf grCot.Text = "FTR" Then
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(4).BackColor)
            ElseIf grCot.Text = "NULO" Then
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(5).BackColor)
            Else
                CRCalendar1.MarcaCor(x) = VB6Support.ToOleColor6(lblCor(2).BackColor)
            End If
        Next x
    End Sub

    ''' <summary>
    ''' Replaces the group's stored marks for the displayed month. It deletes every record between
    ''' txeDataInicio and txeDataFinal, then saves one record for each grCot row that has a
    ''' recognised code.
    ''' </summary>
    Private Sub sGravaGrid()
        On Error GoTo TrataErro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Fresh objects are created on each save, so any set still open on the old ones is
        ' dropped.
        oHorarCal = New CtrPto.o76HorarioCalendario
        With oHorarCal
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
        oGrpHor = New CtrPto.o76HorarioGrupo
        With oGrpHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        Dim Data As String
        Dim CodTipoOc As Short
        With oHorarCal
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodGrupo = L_LIB.P_horCodGrupo
            .Exclui(txeDataInicio.FormattedText, txeDataFinal.FormattedText)

            If .Retorno = 0 Then
                Dim i As Short
                For i = 1 To grCot.Rows - 1
                    grCot.Row = i
                    grCot.Col = 0
                    Data = grCot.Text
                    grCot.Col = 1
                    ' Codes map to TipoOcorrencia 1 DSR, 2 FER, 3 JCP, 4 FTR and 5 NULO; a blank
                    ' row gives 0 and is not saved, which leaves that day unmarked after the
                    ' delete above.
                    If Trim(grCot.Text) = "DSR" Then
                        CodTipoOc = 1
                    ElseIf Trim(grCot.Text) = "FER" Then
                        CodTipoOc = 2
                    ElseIf Trim(grCot.Text) = "JCP" Then
                        CodTipoOc = 3
                    ElseIf Trim(grCot.Text) = "FTR" Then
                        CodTipoOc = 4
                    ElseIf Trim(grCot.Text) = "NULO" Then
                        CodTipoOc = 5
                    Else
                        CodTipoOc = 0
                    End If
                    If CodTipoOc Then
                        With oHorarCal
                            .CodEmpresa = CR77Lib.P_EmpHorar
                            .CodGrupo = L_LIB.P_horCodGrupo
                            .Data = Data
                            .TipoOcorrencia = CodTipoOc
                            .Salva()
                            ' The first failed save ends the loop; later rows are not saved and no
                            ' audit entry is written.
                            If .Retorno <> 0 Then
                                GoTo Sair
                            End If
                        End With
                    End If
                    VB6Methods.DoEvents6()
                Next i
                'Oco109778
                CR77Lib.oAudit.CR_Registra("Marcação do Calendário alterada/Grupo: " & L_LIB.P_horCodGrupo)
            End If
        End With
Sair:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        ' lfAlterou is cleared after a full save, after a failed save and after an error alike, so
        ' Form_Unload does not save again.
        lfAlterou = False
        Exit Sub
TrataErro:
        CodTipoOc = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Atualização", 0)
        Resume Sair
    End Sub


    ''' <summary>
    ''' Loads the six day-type colours into lblCor(0) to lblCor(5); under On Error Resume Next, a
    ''' colour that fails to load leaves its label unchanged.
    ''' </summary>
    Private Sub sBuscaCores()
        On Error Resume Next
        Dim i As Short
        For i = 0 To 5
            With oHorarCal
                lblCor(i).BackColor = VB6Support.FromOleColor6(.GetCorDia(i))
            End With
            VB6Methods.DoEvents6()
        Next i
    End Sub
End Class
