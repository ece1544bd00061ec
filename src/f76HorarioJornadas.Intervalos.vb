' Lists the daily work-schedule rows of one schedule code in a flex grid and manages the on-screen
' fields for turn times and up to eight additional intervals. Form_Load sets up the shared data
' object oHorarDia, the status bar, the day combo cbDiaSem and the grid headers, decides whether
' the variable-day controls are shown, and then calls sMostraGrid. sMostraGrid reads oHorarDia
' record by record into grid rows. The grid click handlers map a row's day name back to a combo
' index in liDiaSemana. The option and text handlers switch between fixed-time and
' variable-duration fields and enable Save unless fLoading is set.
Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Resets every input to a blank state: turn times, hours per day and the fixed start/end pairs
    ''' of all eight intervals are emptied, and the first tab is shown again.
    ''' </summary>
    Private Sub sLimpaTela()
        txeHoraInicT1.Text = ""
        txeHoraFimT1.Text = ""
        txeHoraInicT2.Text = ""
        txeHoraFimT2.Text = ""
        txHorasDia.Text = ""
        ' Puts the opDiaDesc group back on its first option, so a cleared screen always has one
        ' choice selected there.
        opDiaDesc(0).Value = True
        txESdurJornada.Text = ""
        txeESTpIntervFx1Ini.Text = ""
        txeESTpIntervFx1Fim.Text = ""
        txeESTpIntervFx2Ini.Text = ""
        txeESTpIntervFx2Fim.Text = ""
        txeESTpIntervFx3Ini.Text = ""
        txeESTpIntervFx3Fim.Text = ""
        txeESTpIntervFx4Ini.Text = ""
        txeESTpIntervFx4Fim.Text = ""
        txeESTpIntervFx5Ini.Text = ""
        txeESTpIntervFx5Fim.Text = ""
        txeESTpIntervFx6Ini.Text = ""
        txeESTpIntervFx6Fim.Text = ""
        txeESTpIntervFx7Ini.Text = ""
        txeESTpIntervFx7Fim.Text = ""
        txeESTpIntervFx8Ini.Text = ""
        txeESTpIntervFx8Fim.Text = ""

        ' The variable-duration boxes get "0" rather than an empty string, so a cleared screen
        ' holds a numeric zero duration for each of the eight intervals.
        txESTpIntervVariavelDurAdc1.Text = CStr(0)
        txESTpIntervVariavelDurAdc2.Text = CStr(0)
        txESTpIntervVariavelDurAdc3.Text = CStr(0)
        txESTpIntervVariavelDurAdc4.Text = CStr(0)
        txESTpIntervVariavelDurAdc5.Text = CStr(0)
        txESTpIntervVariavelDurAdc6.Text = CStr(0)
        txESTpIntervVariavelDurAdc7.Text = CStr(0)
        txESTpIntervVariavelDurAdc8.Text = CStr(0)

        ' Only index 0 of group opTpIntervaloAdc0 is reset here. Groups 1 to 8 clear both indexes,
        ' which leaves neither fixed nor variable chosen for those intervals.
        opTpIntervaloAdc0(0).Value = False

        opTpIntervaloAdc1(0).Value = False
        opTpIntervaloAdc1(1).Value = False

        opTpIntervaloAdc2(0).Value = False
        opTpIntervaloAdc2(1).Value = False

        opTpIntervaloAdc3(0).Value = False
        opTpIntervaloAdc3(1).Value = False

        opTpIntervaloAdc4(0).Value = False
        opTpIntervaloAdc4(1).Value = False

        opTpIntervaloAdc5(0).Value = False
        opTpIntervaloAdc5(1).Value = False

        opTpIntervaloAdc6(0).Value = False
        opTpIntervaloAdc6(1).Value = False

        opTpIntervaloAdc7(0).Value = False
        opTpIntervaloAdc7(1).Value = False

        opTpIntervaloAdc8(0).Value = False
        opTpIntervaloAdc8(1).Value = False

        SSTab1.Tab = 0
    End Sub

    ''' <summary>
    ''' The steps run in a set order: oHorarDia must have its connection and BDClasse set before
    ''' sMostraGrid calls MontaSet at the end of this method.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim sSQL As String
        '==================================================================================
        Call setaHelpContextID(Me)
        sSQL = ""
        Call CR_s76CenterForm(Me)
        '==================================================================================
        With oHorarDia
            ' Redefine propriedades
            Call SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With
        '---- Visualização do Setor -----------------------------------------------------
        With stBar.Panels
            ' Status bar panels 1 to 3 show the group code, schedule code and description held in
            ' the P_ globals for the schedule being edited.
            .Item(1).Text = P_horCodGrupo
            .Item(2).Text = P_horCodHorario
            .Item(3).Text = P_horDescricao
        End With
        '==================================================================================
        CRTBAR1.CR_SetBarra("1222202")
        '==================================================================================
        lsUsrPrivInd = P_horUsrPrivInd
        ' iTodas starts at 0. sMostraGrid raises it to 1 when MontaSet finds no record.
        iTodas = 0
        ' Item order is a contract: index 0 is the placeholder and 1 to 7 run from Domingo to
        ' Sábado. sMostraGrid shows List(DiaSemana) and fDiaSemana searches indexes 1 to 7, so a
        ' DiaSemana of 2 displays "Segunda" and maps back to 2. Reordering the items changes both
        ' mappings.
        cbDiaSem.AddItem("<Selecione um Dia>", -1)
        cbDiaSem.AddItem("Domingo", -1)
        cbDiaSem.AddItem("Segunda", -1)
        cbDiaSem.AddItem("Terça", -1)
        cbDiaSem.AddItem("Quarta", -1)
        cbDiaSem.AddItem("Quinta", -1)
        cbDiaSem.AddItem("Sexta", -1)
        cbDiaSem.AddItem("Sábado", -1)
        '=== Monta Grid Conforme Linhas ou Colunas ============================================
        With grCot
            ' Eight columns match the eight headers written below and the columns 0 to 7 that
            ' sMostraGrid fills.
            .Cols = 8
            ' The row count comes from the control height at 230 per row, so a height of 2300
            ' gives 10 rows. sMostraGrid later recomputes it with 235.
            .Rows = grCot.Height / 230
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1350
            .ColWidth(1) = 1250
            .ColWidth(2) = 1250
            .ColWidth(3) = 1250
            .ColWidth(4) = 1250
            .ColWidth(5) = 1250
            .ColWidth(6) = 1400
            .ColWidth(7) = 1400
            ' Headers are written by moving the Row/Col cursor to each cell of row 0 and then
            ' setting Text, which goes into the current cell.
            .Row = 0
            .Col = 0
            .Text = "Dia"
            .Col = 1
            .Text = "Inicio T1"
            .Col = 2
            .Text = "Fim T1"
            .Col = 3
            .Text = "Inicio T2"
            .Col = 4
            .Text = "Fim T2"
            .Col = 5
            .Text = "Descanso"
            .Col = 6
            .Text = "Horas Dia"
            .Col = 7
            .Text = "Minutos Dia"
        End With
        '=== Exibe o Grid =====================================================================
        sSQL = "SELECT * FROM RGL_HORARIO"
        ' Single quotes in the codes are doubled so that each value stays inside its SQL literal;
        ' a code O'B becomes 'O''B'.
        sSQL = sSQL & " WHERE CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "'"
        sSQL = sSQL & " AND CodHorario='" & Replace(P_horCodHorario, "'", "''") & "'"
        ' Only schedules of this company and code that carry the variable-day flag set to 1 match.
        sSQL = sSQL & " AND ESHorDiaVariavel=1"
        ' The recordset is used only to test EOF and is closed straight afterwards.
        With HSIS.BDConexao.Execute(sSQL, , 0)
            ' With no matching row the form is cut to 7200 and the variable-day button and message
            ' are hidden. With a match it grows to 7600 to make room for them.
            If .EOF Then
                Me.Height = 7200
                cmdVariavel.Visible = False
                lblmsg.Visible = False
            Else
                Me.Height = 7600
                cmdVariavel.Visible = True
                lblmsg.Visible = True
            End If
            .Close()
        End With

        ' This check runs after the query and overrides it: when CR_f77ExisteColunaTabela returns
        ' False for RGL_HORARIO_DIA_VARIAVEL, the controls are hidden even if the schedule is
        ' flagged variable.
        If oModObj.CR_f77ExisteColunaTabela("RGL_HORARIO_DIA_VARIAVEL", "*") = False Then
            Me.Height = 7200
            cmdVariavel.Visible = False
            lblmsg.Visible = False
        End If

        ' The grid is filled last, after oHorarDia has its connection and the headers exist.
        Call sMostraGrid()
        '==================================================================================
    End Sub

    ''' <summary>
    ''' Errors are ignored and Cancel is left unchanged, so unloading always proceeds. The pointer
    ''' ends at the default.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

        On Error Resume Next

        '---- Setando o ponteiro do Mouse -----------------------------------------------
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '--------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Column 0 of the clicked row holds the day name. A blank value marks a row beyond the loaded
    ''' data, which starts inclusion through the toolbar instead of selecting a row.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            ' Changing only Col keeps the clicked row as the current row, so .Text reads that
            ' row's day.
            .Col = 0
            If Trim(.Text) = "" Then
                '== Seleciona barra de inclusão ========================================================
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBHabIncluir)
                Exit Sub
            End If
            '============================================================================================
            .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
            '============================================================================================
            liDiaSemana = fDiaSemana((.Text))
            '============================================================================================
            .ColSel = 6
            Call CRTBAR1.CR_SetBarra("2112101")
        End With
    End Sub

    ''' <summary>
    ''' Same selection logic as a single click, but a filled row then triggers the include-item
    ''' toolbar button instead of only changing the toolbar state.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                '== Seleciona barra de inclusão ========================================================
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBHabIncluir)
                Exit Sub
            End If
            '============================================================================================
            .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
            '============================================================================================
            liDiaSemana = fDiaSemana((.Text))
            '============================================================================================
            .ColSel = 6
            Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBHabIncluirItem)
        End With
    End Sub

    ''' <summary>
    ''' Does a linear search of cbDiaSem indexes 1 to 7 for an exact text match, so "Terça" returns
    ''' 3. The placeholder at index 0 is never matched. When nothing matches, the Short result keeps
    ''' its default of 0.
    ''' </summary>
    Private Function fDiaSemana(ByVal pDiaExt As String) As Short
        'Carrega ponteiro na matriz cbDiaSem
        On Error Resume Next
        Dim liCont As Short
        For liCont = 1 To 7
            If cbDiaSem.List(liCont) = pDiaExt Then
                fDiaSemana = liCont
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the grid from oHorarDia: one row per record, starting at row 1 below the header.
    ''' </summary>
    Private Sub sMostraGrid()
        '=== Função que monta o grid=================================================================================================================================
        On Error GoTo LB_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '=== Percorre matriz carregando os itens do grid ====================================
        With grCot
            ' Setting Rows to 1 drops every old data row while keeping the header. Resizing then
            ' adds empty rows, height/235 in total (2350 gives 10). The click handlers rely on
            ' these empty rows having a blank column 0.
            .Rows = 1
            .Rows = .Height / 235
        End With

        SSTab1.Tab = 0

        Dim i As Short
        With oHorarDia
            ' The company and schedule filters must be set before MontaSet, which loads the
            ' records for them.
            .CodEmpresa = P_EmpHorar
            .CodHorario = P_horCodHorario

            '==== Seta todo o conteúdo para que consiga montar a tela
            .TotalSet = True
            '===================================================================
            .MontaSet()
            ' Any non-zero Retorno right after MontaSet is treated as no record. The grid stays
            ' empty and iTodas is set to 1.
            If .Retorno <> 0 Then
                iTodas = 1
                Call CRTBAR1.CR_SetBarra("1222201")
            Else
                i = 1
                ' Each pass writes the current record into row i and then calls LeProximo. The
                ' loop ends as soon as Retorno turns non-zero.
                Do While .Retorno = 0
                    With grCot
                        .Row = i
                        .Col = 0
                        .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        ' Inside the nested With, oHorarDia has to be named in full, because the
                        ' leading dot now refers to grCot.
                        .Text = cbDiaSem.List(oHorarDia.DiaSemana)
                        .Col = 1
                        .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        ' Times are formatted as two digit pairs around a colon, so a stored 730
                        ' is shown as 07:30.
                        .Text = VB6Methods.Format6(oHorarDia.HoraInicioTurno1, "0#\:0#", 0, 0)
                        .Col = 2
                        .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .Text = VB6Methods.Format6(oHorarDia.HoraFimTurno1, "0#\:0#", 0, 0)
                        .Col = 3
                        .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .Text = VB6Methods.Format6(oHorarDia.HoraInicioTurno2, "0#\:0#", 0, 0)
                        .Col = 4
                        .ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .Text = VB6Methods.Format6(oHorarDia.HoraFimTurno2, "0#\:0#", 0, 0)
                        .Col = 5
                        .ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        ' A Descanso of 0 shows "Não". Any other value shows "Sim".
                        If CInt(oHorarDia.Descanso) = 0 Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                        End If
                        .Col = 6
                        .ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        ' Hours and the duration are shown with four decimals and grouping, so 8.8
                        ' becomes 8.8000 under the current locale's separators.
                        .Text = VB6Methods.Format6(oHorarDia.HorasDia, "#,##0.0000", 0, 0)
                        .Col = 7
                        .ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        .Text = VB6Methods.Format6(oHorarDia.ESdurJornada, "#,##0.0000", 0, 0)

                        ' When the next index passes the last row, the grid grows by one row. With
                        ' Rows at 10, filling row 9 makes i 10, which is greater than 9, so Rows
                        ' becomes 11.
                        i = i + 1
                        If i > grCot.Rows - 1 Then
                            .Rows = i + 1
                        End If
                    End With
                    ' Without this advance Retorno never changes and the loop does not end.
                    oHorarDia.LeProximo()
                Loop
                Call CRTBAR1.CR_SetBarra("1222201")
            End If
            '====================================================================
        End With
        '================================================================================

LB_MostraGrid:
        ' Both the normal path and the error handler end here, so the hourglass is always replaced
        ' by the default pointer.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LB_Erro:
        '=== Controle de erros ==========================================================================================
        Dim vRtn As Short
        ' The error number and description are shown to the user, and Resume then jumps to restore
        ' the pointer. Rows written before the error stay in the grid.
        vRtn = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume LB_MostraGrid
    End Sub

    ''' <summary>
    ''' The fLoading guard keeps changes made by code while fields are being filled from enabling
    ''' Save. Only changes made by the user mark the screen as modified.
    ''' </summary>
    Private Sub opDiaDesc_Click(ByRef Index As Short)
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    Private Sub opTpIntervaloAdc0_Click(ByRef Index As Short)
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Option 0 means a fixed interval: the start/end boxes are enabled, and the variable duration
    ''' is emptied and disabled. Any other state, including neither option chosen, clears and
    ''' disables the fixed times and enables the duration. This toggling runs before the fLoading
    ''' check, so it also applies while data is being loaded.
    ''' </summary>
    Private Sub opTpIntervaloAdc1_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc1(0).Value = True Then
            Me.txeESTpIntervFx1Ini.Enabled = True
            Me.txeESTpIntervFx1Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc1.Text = ""
            Me.txESTpIntervVariavelDurAdc1.Enabled = False
        Else
            Me.txeESTpIntervFx1Ini.Text = ""
            Me.txeESTpIntervFx1Fim.Text = ""
            Me.txeESTpIntervFx1Ini.Enabled = False
            Me.txeESTpIntervFx1Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc1.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' A double click sets the clicked option back to False, which leaves neither fixed nor
    ''' variable chosen for interval 1.
    ''' </summary>
    Private Sub opTpIntervaloAdc1_DblClick(ByRef Index As Short)
        opTpIntervaloAdc1(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same fixed-versus-variable toggle as interval 1, applied to the interval 2 controls.
    ''' </summary>
    Private Sub opTpIntervaloAdc2_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc2(0).Value = True Then
            Me.txeESTpIntervFx2Ini.Enabled = True
            Me.txeESTpIntervFx2Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc2.Text = ""
            Me.txESTpIntervVariavelDurAdc2.Enabled = False
        Else
            Me.txeESTpIntervFx2Ini.Text = ""
            Me.txeESTpIntervFx2Fim.Text = ""
            Me.txeESTpIntervFx2Ini.Enabled = False
            Me.txeESTpIntervFx2Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc2.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Lets the user deselect both options of interval 2.
    ''' </summary>
    Private Sub opTpIntervaloAdc2_DblClick(ByRef Index As Short)
        opTpIntervaloAdc2(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 3. Emptying the fixed boxes here fires their Change handlers, which
    ''' obey the same fLoading guard.
    ''' </summary>
    Private Sub opTpIntervaloAdc3_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc3(0).Value = True Then
            Me.txeESTpIntervFx3Ini.Enabled = True
            Me.txeESTpIntervFx3Fim.Enabled = True
            Me.txESTpIntervVariavelDurAdc3.Text = ""
            Me.txESTpIntervVariavelDurAdc3.Enabled = False
        Else
            Me.txeESTpIntervFx3Ini.Text = ""
            Me.txeESTpIntervFx3Fim.Text = ""
            Me.txeESTpIntervFx3Ini.Enabled = False
            Me.txeESTpIntervFx3Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc3.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Clears the clicked option of interval 3, leaving that group without a selection.
    ''' </summary>
    Private Sub opTpIntervaloAdc3_DblClick(ByRef Index As Short)
        opTpIntervaloAdc3(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 4. The field that is not in use is emptied as well as disabled, so
    ''' no leftover value remains in it.
    ''' </summary>
    Private Sub opTpIntervaloAdc4_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc4(0).Value = True Then
            Me.txeESTpIntervFx4Ini.Enabled = True
            Me.txeESTpIntervFx4Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc4.Text = ""
            Me.txESTpIntervVariavelDurAdc4.Enabled = False
        Else
            Me.txeESTpIntervFx4Ini.Text = ""
            Me.txeESTpIntervFx4Fim.Text = ""
            Me.txeESTpIntervFx4Ini.Enabled = False
            Me.txeESTpIntervFx4Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc4.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Deselects the clicked option of interval 4.
    ''' </summary>
    Private Sub opTpIntervaloAdc4_DblClick(ByRef Index As Short)
        opTpIntervaloAdc4(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 5 controls.
    ''' </summary>
    Private Sub opTpIntervaloAdc5_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc5(0).Value = True Then
            Me.txeESTpIntervFx5Ini.Enabled = True
            Me.txeESTpIntervFx5Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc5.Text = ""
            Me.txESTpIntervVariavelDurAdc5.Enabled = False
        Else
            Me.txeESTpIntervFx5Ini.Text = ""
            Me.txeESTpIntervFx5Fim.Text = ""
            Me.txeESTpIntervFx5Ini.Enabled = False
            Me.txeESTpIntervFx5Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc5.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Deselects the clicked option of interval 5.
    ''' </summary>
    Private Sub opTpIntervaloAdc5_DblClick(ByRef Index As Short)
        opTpIntervaloAdc5(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 6 controls.
    ''' </summary>
    Private Sub opTpIntervaloAdc6_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc6(0).Value = True Then
            Me.txeESTpIntervFx6Ini.Enabled = True
            Me.txeESTpIntervFx6Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc6.Text = ""
            Me.txESTpIntervVariavelDurAdc6.Enabled = False
        Else
            Me.txeESTpIntervFx6Ini.Text = ""
            Me.txeESTpIntervFx6Fim.Text = ""
            Me.txeESTpIntervFx6Ini.Enabled = False
            Me.txeESTpIntervFx6Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc6.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Deselects the clicked option of interval 6.
    ''' </summary>
    Private Sub opTpIntervaloAdc6_DblClick(ByRef Index As Short)
        opTpIntervaloAdc6(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 7 controls.
    ''' </summary>
    Private Sub opTpIntervaloAdc7_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc7(0).Value = True Then
            Me.txeESTpIntervFx7Ini.Enabled = True
            Me.txeESTpIntervFx7Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc7.Text = ""
            Me.txESTpIntervVariavelDurAdc7.Enabled = False
        Else
            Me.txeESTpIntervFx7Ini.Text = ""
            Me.txeESTpIntervFx7Fim.Text = ""
            Me.txeESTpIntervFx7Ini.Enabled = False
            Me.txeESTpIntervFx7Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc7.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Deselects the clicked option of interval 7.
    ''' </summary>
    Private Sub opTpIntervaloAdc7_DblClick(ByRef Index As Short)
        opTpIntervaloAdc7(Index).Value = False
    End Sub

    ''' <summary>
    ''' Same toggle for interval 8, the last of the eight interval groups.
    ''' </summary>
    Private Sub opTpIntervaloAdc8_Click(ByRef Index As Short)
        If Me.opTpIntervaloAdc8(0).Value = True Then
            Me.txeESTpIntervFx8Ini.Enabled = True
            Me.txeESTpIntervFx8Fim.Enabled = True

            Me.txESTpIntervVariavelDurAdc8.Text = ""
            Me.txESTpIntervVariavelDurAdc8.Enabled = False
        Else
            Me.txeESTpIntervFx8Ini.Text = ""
            Me.txeESTpIntervFx8Fim.Text = ""
            Me.txeESTpIntervFx8Ini.Enabled = False
            Me.txeESTpIntervFx8Fim.Enabled = False

            Me.txESTpIntervVariavelDurAdc8.Enabled = True
        End If
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Deselects the clicked option of interval 8.
    ''' </summary>
    Private Sub opTpIntervaloAdc8_DblClick(ByRef Index As Short)
        opTpIntervaloAdc8(Index).Value = False
    End Sub

    ''' <summary>
    ''' Any edit to a fixed interval end time enables Save, except while fLoading is set.
    ''' </summary>
    Private Sub txeESTpIntervFx1Fim_Change() Handles txeESTpIntervFx1Fim.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Selects the whole current text on entry, so typing replaces the time instead of inserting
    ''' into it. Len6 gives the length of the text to select.
    ''' </summary>
    Private Sub txeESTpIntervFx1Fim_GotFocus() Handles txeESTpIntervFx1Fim.GotFocus
        txeESTpIntervFx1Fim.SelStart = 0
        txeESTpIntervFx1Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx1Fim.Text)
    End Sub

    ''' <summary>
    ''' Edits to the interval 1 start time enable Save under the same fLoading rule.
    ''' </summary>
    Private Sub txeESTpIntervFx1Ini_Change() Handles txeESTpIntervFx1Ini.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus, as for the end field.
    ''' </summary>
    Private Sub txeESTpIntervFx1Ini_GotFocus() Handles txeESTpIntervFx1Ini.GotFocus
        txeESTpIntervFx1Ini.SelStart = 0
        txeESTpIntervFx1Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx1Ini.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 2 end time unless fields are being loaded.
    ''' </summary>
    Private Sub txeESTpIntervFx2Fim_Change() Handles txeESTpIntervFx2Fim.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 2 end time.
    ''' </summary>
    Private Sub txeESTpIntervFx2Fim_GotFocus() Handles txeESTpIntervFx2Fim.GotFocus
        txeESTpIntervFx2Fim.SelStart = 0
        txeESTpIntervFx2Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx2Fim.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 2 start time, with the same guard.
    ''' </summary>
    Private Sub txeESTpIntervFx2Ini_Change() Handles txeESTpIntervFx2Ini.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 2 start time.
    ''' </summary>
    Private Sub txeESTpIntervFx2Ini_GotFocus() Handles txeESTpIntervFx2Ini.GotFocus
        txeESTpIntervFx2Ini.SelStart = 0
        txeESTpIntervFx2Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx2Ini.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 3 end time, with the same guard.
    ''' </summary>
    Private Sub txeESTpIntervFx3Fim_Change() Handles txeESTpIntervFx3Fim.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 3 end time.
    ''' </summary>
    Private Sub txeESTpIntervFx3Fim_GotFocus() Handles txeESTpIntervFx3Fim.GotFocus
        txeESTpIntervFx3Fim.SelStart = 0
        txeESTpIntervFx3Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx3Fim.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 3 start time, with the same guard.
    ''' </summary>
    Private Sub txeESTpIntervFx3Ini_Change() Handles txeESTpIntervFx3Ini.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 3 start time.
    ''' </summary>
    Private Sub txeESTpIntervFx3Ini_GotFocus() Handles txeESTpIntervFx3Ini.GotFocus
        txeESTpIntervFx3Ini.SelStart = 0
        txeESTpIntervFx3Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx3Ini.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 4 end time, with the same guard.
    ''' </summary>
    Private Sub txeESTpIntervFx4Fim_Change() Handles txeESTpIntervFx4Fim.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 4 end time.
    ''' </summary>
    Private Sub txeESTpIntervFx4Fim_GotFocus() Handles txeESTpIntervFx4Fim.GotFocus
        txeESTpIntervFx4Fim.SelStart = 0
        txeESTpIntervFx4Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx4Fim.Text)
    End Sub

    ''' <summary>
    ''' Save is enabled on edits to the interval 4 start time, with the same guard.
    ''' </summary>
    Private Sub txeESTpIntervFx4Ini_Change() Handles txeESTpIntervFx4Ini.Change
        If fLoading Then Exit Sub
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the interval 4 start time.
    ''' </summary>
    Private Sub txeESTpIntervFx4Ini_GotFocus() Handles txeESTpIntervFx4Ini.GotFocus
        txeESTpIntervFx4Ini.SelStart = 0
        txeESTpIntervFx4Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx4Ini.Text)
    End Sub
End Class
