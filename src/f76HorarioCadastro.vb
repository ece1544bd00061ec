Partial Friend Class f76HorarioCadastro
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' One shared data object serves every operation on this form. sMostraGrid walks a result set
    ''' with it, EDITA loads one schedule, and SALVA checks for a duplicate and saves. Each caller
    ''' therefore resets the filter fields that an earlier call may have left set.
    ''' </summary>
    Private oHorar As New o76Horarios
    ''' <summary>
    ''' This is raised around programmatic filling of the edit fields, in sLimpaTela and the EDITA
    ''' load. The change handlers then see the new values without treating them as user edits.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' The mode is 1 after INCLUI, 2 after EDITA and 0 after CANCELA. SALVA reads it to decide
    ''' whether to run the duplicate-code check and which word goes into the audit text.
    ''' </summary>
    Private iModoEdicao As Short
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' This stays False until the first sMostraGrid finishes. It is cleared again in PL1_Change, so
    ''' chkGrpVinc clicks made in those windows do not reload the grid.
    ''' </summary>
    Private bAltera As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
        ' The toolbar handler is attached here instead of through Handles. Every toolbar action,
        ' whether clicked by the user or fired through CR_ClicaBotao, is dispatched by Button.Key
        ' in CRTBAR1_Clicado.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_001, cmdPlist_002})
        opTipoJornada = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTipoJornada_001, opTipoJornada_000, opTipoJornada_002, opTipoJornada_003, opTipoJornada_004, opTipoJornada_005, opTipoJornada_006, opTipoJornada_007})
        optJornada = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optJornada_001, optJornada_000, optJornada_002, optJornada_003})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub chkDesabilitado_Click() Handles chkDesabilitado.Click
        ' While fLoading is set, changes don't enable Save. Every edit-field handler below uses
        ' the same guard.
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub chkDiaVariavel_Click() Handles chkDiaVariavel.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub chkGrpVinc_Click() Handles chkGrpVinc.Click
        ' This refreshes only while bAltera is set. chkHabilitFiltro refreshes on every click.
        If bAltera Then
            sMostraGrid()
        End If
    End Sub

    Private Sub chkHabilitFiltro_Click() Handles chkHabilitFiltro.Click
        sMostraGrid()
    End Sub

    Private Sub chkperHorFlexivel_Click() Handles chkperHorFlexivel.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub cmdJornadas_Click() Handles cmdJornadas.Click
        ' Any error raised while showing the Jornadas form is ignored. Show with 0 opens it
        ' modeless, so this handler returns at once.
        On Error Resume Next
        f76HorarioJornadas.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' This only configures and opens the shared picklist. The user's choice arrives later in
    ''' PL1_Change, not as a return value here.
    ''' </summary>
    Private Sub cmdPList_Click(ByRef Index As Short)
        ' Stored so PL1_Change can tell which group field the choice belongs to.
        PL1.Indice = Index
        With PL1
            .Titulo = "Grupos de Horários"
            .Tipo = CRPLst80.crEnumTipoPickList.plVariavel
            .Campo1 = "CodGrupo"
            .Campo2 = "Descricao"
            ' Single quotes in the company code are doubled so they stay inside the SQL literal.
            ' Groups with a null Habilitado are listed as well as those with 0.
            .Sql = "RGL_GRUPO_HORARIO WHERE CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "' AND (Habilitado is Null or Habilitado = 0)"
            ' Rows are ordered by IndGrpHorPrincipal first under both sort choices. The
            ' alphabetical sort then orders by description and the code sort by CodGrupo.
            .SqlOrdAlfa = "IndGrpHorPrincipal ASC, Descricao"
            .SqlOrdCod = "IndGrpHorPrincipal ASC, CodGrupo ASC"
            .Ativa()
        End With

    End Sub

    Private Sub cmdVincRubr_Click() Handles cmdVincRubr.Click
        ' The hourglass lasts only for the Show call.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        f76HorarioComposicao.Show(0, Nothing)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Left = 45
        Me.Top = 45
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Seta Privilégio
        Select Case HSIS.NroModulo
            ' Modules 4 and 20 share the same privilege. Any other module leaves P_horUsrPrivInd
            ' as it was.
            Case 4
                P_horUsrPrivInd = A_Priv.CadHorario
            Case 20
                P_horUsrPrivInd = A_Priv.CadHorario
        End Select
        ' This is the same bar string CANCELA sets, so the toolbar starts in the same state it
        ' returns to after a cancel.
        CRTBAR1.CR_SetBarra("1220202")

        ' oHorar and PL1 get their connection and class from HSIS here. sMostraGrid, called at the
        ' end of Form_Load, queries through oHorar.
        With oHorar
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        With PL1
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
        End With
        ' Configura Grade 
        With grCot
            ' Six columns match indices 0 to 5, which sMostraGrid fills for each schedule.
            .Cols = 6
            ' The row count comes from the grid height, not from the data. Rows past the loaded
            ' schedules have an empty code column, which is why the click handlers test column 0.
            .Rows = .Height / 230
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1200
            .ColWidth(1) = 3500
            .ColWidth(2) = 875
            .ColWidth(3) = 1200
            .ColWidth(4) = 2000
            .ColWidth(5) = 1200
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descricao"
            .Col = 2
            .Text = "Tipo"
            .Col = 3
            .Text = "Grupo"
            .Col = 4
            .Text = "Regime Revezamento"
            .Col = 5
            .Text = "Desabilitado"
        End With

        ' Configura Grade  Aux
        With grCotAux
            .Cols = 6
            ' This sizes from grCot's height, not its own, so both grids get the same row count.
            .Rows = grCot.Height / 230
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1200
            .ColWidth(1) = 3500
            .ColWidth(2) = 875
            .ColWidth(3) = 1200
            .ColWidth(4) = 2000
            .ColWidth(5) = 1200
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descricao"
            .Col = 2
            .Text = "Tipo"
            .Col = 3
            .Text = "Grupo"
            .Col = 4
            .Text = "Regime Revezamento"
            .Col = 5
            .Text = "Desabilitado"

        End With
        ' This is the first fill. lblGrp is normally still empty here, so no group filter is
        ' applied, and bAltera becomes True afterwards.
        sMostraGrid()
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub


    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            ' Moving to column 0 of the clicked row makes .Text return the schedule code. Later
            ' steps read other columns of the same row the same way.
            .Col = 0
            ' An empty code means a filler row. Clicking it clears the screen instead of
            ' selecting.
            If Trim(.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpar)
                Exit Sub
            End If
            .HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighLightAlways
            ' The selection is copied into the P_hor globals and oHorar before the Jornadas and
            ' Distribution buttons are enabled.
            P_horCodHorario = .Text

            .Col = 1
            P_horDescricao = .Text

            .Col = 3
            P_horCodGrupo = .Text
            ' CodGrupo on oHorar is overwritten here. EDITA, SALVA and sMostraGrid all set it
            ' again before their own MontaSet.
            oHorar.CodGrupo = .Text

            ' Column 0 is restored as the anchor so the ColSel range starts at the code column.
            .Col = 0
            ' Highlights columns 0 to 3 of the clicked row.
            .ColSel = 3

            ' These two buttons depend on the P_hor globals set above. CANCELA disables them
            ' again.
            cmdJornadas.Enabled = True
            cmdVincRubr.Enabled = True

            CRTBAR1.CR_SetBarra("2112101")
        End With
    End Sub

    Private Sub grCot_DblClick() Handles grCot.DblClick
        ' Without the alter privilege, a double-click does nothing, not even the selection done on
        ' a single click.
        If CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crAlterarRegistros, 0) Then

            With grCot
                .Col = 0
                If Trim(grCot.Text) = "" Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpar)
                    Exit Sub
                End If
                .HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighLightAlways
                ' Only the code is copied here. The EDITA branch of CRTBAR1_Clicado loads the
                ' record from P_horCodHorario through oHorar.
                P_horCodHorario = grCot.Text
                .ColSel = 3
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBDetalhe)
            End With
        End If
    End Sub

    Private Sub opTipoJornada_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub optJornada_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub opTpIntervalo_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change
        ' Indice is the value cmdPList_Click stored. Case 1 sets the list filter group (lblGrp)
        ' and refreshes the grid. Case 2 sets the group of the schedule being edited (lblGrupo).
        Select Case Indice
            Case 1
                lblGrp.Caption = PL1.Retorno1
                If Trim(lblGrp.Caption) <> "" Then
                    chkGrpVinc.Enabled = True
                Else
                    ' bAltera is cleared before unchecking, so the Click this raises skips
                    ' sMostraGrid. The grid is then refreshed once, below.
                    bAltera = False
                    chkGrpVinc.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                    chkGrpVinc.Enabled = False
                End If
                sMostraGrid()
            Case 2
                ' Case 2 applies the choice only when Status is True. Case 1 copies Retorno1
                ' whatever Status is, so an empty return clears the group filter.
                If Status Then
                    lblGrupo.Caption = PL1.Retorno1
                    CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
                End If
        End Select
        ' The pointer is reset for every picklist result, including a cancelled one.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError
        Dim oErr As Short
        ' Picklist failures are shown with the picklist's own error type and code, under the title
        ' "Picklist".
        oErr = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txDenom_Change() Handles txDenom.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub TxObs_Change() Handles txObs.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub txRegRevezamento_Change() Handles txRegRevezamento.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    ''' <summary>
    ''' This resets every edit control to its default: empty text and group, the first array
    ''' position in each option group, and all four checkboxes unchecked. Callers wrap it in
    ''' fLoading so these assignments do not enable Save.
    ''' </summary>
    Private Sub sLimpaTela()
        txCodHorar.Text = ""
        txDenom.Text = ""
        lblGrupo.Caption = ""
        txRegRevezamento.Text = ""
        txObs.Text = ""
        ' Both option arrays are built with the _001 control first, so position 0 is
        ' optJornada_001 and opTipoJornada_001, not the _000 controls.
        optJornada(0).Value = True
        opTipoJornada(0).Value = True
        chkDesabilitado.Value = 0
        chkDiaVariavel.Value = 0
        chkperHorFlexivel.Value = 0
        chkHorNoturno.Value = 0
    End Sub

    Private Sub chkHorNoturno_Click() Handles chkHorNoturno.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar, CRToolBar80.crEnumTBBotaoStatus.crTBStatus_Habilitado)
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        Dim i As Short
        ' Any runtime error in a branch shows a message and resumes at StsPadrao, which restores
        ' the pointer and returns.
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                ' INCLUI, EDITA, EXCLUI and SALVA each check their own privilege. SAI, CANCELA and
                ' IMPRIME run without one.
                If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then Exit Sub
                fLoading = True
                sLimpaTela()
                fLoading = False
                iModoEdicao = 1
                ' The code field is editable only when including. EDITA disables it, so an
                ' existing schedule's key cannot be changed on save.
                txCodHorar.Enabled = True
                frEdicao.Text = "Inclusão"
                frEdicao.Visible = True
                CRTBAR1.CR_SetBarra("2222100")
                txCodHorar.SetFocus()
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crAlterarRegistros, 0) Then Exit Sub
                fLoading = True
                sLimpaTela()
                With oHorar
                    .CodEmpresa = P_EmpHorar
                    .CodHorario = P_horCodHorario
                    ' These fields still hold the list filters from sMostraGrid. They are reset
                    ' before MontaSet, the same way SALVA resets them before its duplicate check.
                    .CodGrupo = ""
                    .GrpVinculados = False
                    .Habilitado = 0
                    .TotalSet = False
                    .MontaSet()
                    ' If the lookup returns nonzero, the fields stay as sLimpaTela left them, but
                    ' the panel still opens in edit mode.
                    If .Retorno = 0 Then
                        txCodHorar.Text = .CodHorario
                        txDenom.Text = .Descricao
                        lblGrupo.Caption = .CodGrupo
                        txRegRevezamento.Text = .RegRevezamento
                        txObs.Text = .Observacao
                        ' TipoJornada and ESTipoJornada are used directly as array positions,
                        ' matching how SALVA wrote them.
                        optJornada(.TipoJornada).Value = True
                        opTipoJornada(.ESTipoJornada).Value = True
                        ' The Desabilitado checkbox is bound to Habilitado. The grid likewise
                        ' shows "Sim" under Desabilitado when Habilitado is 1.
                        chkDesabilitado.Value = .Habilitado
                        chkDiaVariavel.Value = .ESHorDiaVariavel
                        chkperHorFlexivel.Value = .ESHorFlexivel
                        chkHorNoturno.Value = .ESHorNoturno
                    End If
                End With
                fLoading = False
                iModoEdicao = 2
                txCodHorar.Enabled = False
                frEdicao.Text = "Edição"
                frEdicao.Visible = True
                CRTBAR1.CR_SetBarra("2212100")
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                ' Nothing is deleted unless the user answers Yes. The audit entry and the screen
                ' clearing follow only in that case.
                If CR77Lib.oErr.CR_Msg(12, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão") = MsgBoxResult.Yes Then
                    With oHorar
                        .CodEmpresa = P_EmpHorar
                        .CodHorario = P_horCodHorario
                        .Exclui()
                    End With
                    oAudit.CR_Registra("Quadro de Horários/Exclusão/Horário: " & P_horCodHorario)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpar)
                End If
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(P_horUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crAlterarRegistros, 0) Then Exit Sub
                ' The checks run in order, code first and then description. The first empty field
                ' gets focus and stops the save.
                If Trim(txCodHorar.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(13, 16, "Crítica")
                    txCodHorar.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenom.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(152, 16, "Crítica")
                    txDenom.SetFocus()
                    Exit Sub
                End If
                With oHorar
                    .CodEmpresa = P_EmpHorar
                    .CodHorario = Trim(txCodHorar.Text)
                    ' Only inclusion checks for an existing code. A Retorno of 0 means MontaSet
                    ' found one, which blocks the insert. In edit mode the record is saved over
                    ' without this lookup.
                    If iModoEdicao = 1 Then
                        .CodGrupo = ""
                        .GrpVinculados = False
                        .Habilitado = 0
                        .TotalSet = False
                        .MontaSet()
                        If .Retorno = 0 Then
                            CR77Lib.oErr.CR_Msg(45, 16, "Crítica")
                            txCodHorar.SetFocus()
                            Exit Sub
                        End If
                    End If
                    .Descricao = Trim(txDenom.Text)
                    ' lblGrupo holds the group chosen through picklist case 2, or the group loaded
                    ' by EDITA.
                    .CodGrupo = Trim(lblGrupo.Caption)
                    .RegRevezamento = txRegRevezamento.Text
                    .Observacao = txObs.Text
                    ' The stored value is the array position of the checked option. For example,
                    ' checking optJornada_002 gives TipoJornada = 2.
                    For i = 0 To 3
                        If optJornada(i).Value Then .TipoJornada = i
                    Next
                    For i = 0 To 7
                        If opTipoJornada(i).Value Then .ESTipoJornada = i
                    Next
                    .Habilitado = chkDesabilitado.Value
                    .ESHorDiaVariavel = chkDiaVariavel.Value
                    .ESHorFlexivel = chkperHorFlexivel.Value
                    .ESHorNoturno = chkHorNoturno.Value
                    .Salva()
                    ' The globals are refreshed from the saved values, so the Jornadas and
                    ' Composicao forms see the saved schedule.
                    P_horCodHorario = .CodHorario
                    P_horCodGrupo = .CodGrupo
                    P_horDescricao = .Descricao
                End With
                ' The audit text says "Inclusão" when iModoEdicao is 1 and "Edição" otherwise.
                oAudit.CR_Registra("Quadro de Horários/" & IIf(iModoEdicao = 1, "Inclusão", "Edição") & "/Horário: " & Trim(txCodHorar.Text))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBLimpar)
            Case "CANCELA"
                ' Cancel closes the edit panel, disables the two buttons that need a selected row,
                ' reloads the grid, and restores the bar set in Form_Load.
                fLoading = True
                sLimpaTela()
                fLoading = False
                iModoEdicao = 0
                frEdicao.Visible = False
                cmdJornadas.Enabled = False
                cmdVincRubr.Enabled = False
                sMostraGrid()
                CRTBAR1.CR_SetBarra("1220202")
            Case "IMPRIME"
                f76HorJornadaImp.Show(0, Nothing)
        End Select

StsPadrao:
        ' Zero is the default pointer. Both the normal and the error path end here.
        Me.MousePointer = 0
        Exit Sub

Trata_Erro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume StsPadrao
    End Sub

    ' Fills the grid with the company's schedules: of the group in lblGrp (and of the groups
    ' linked to it, when chkGrpVinc is checked), only the enabled ones when chkHabilitFiltro is.
    Private Sub sMostraGrid()
        Dim i As Integer = 0
        ' Clear erases every cell, headers included, which is why the headers are rewritten. Rows
        ' added by an earlier fill remain as empty filler rows.
        grCot.Clear()
        With grCot
            .Row = 0
            .Col = 0 : .Text = "Código"
            .Col = 1 : .Text = "Descricao"
            .Col = 2 : .Text = "Tipo"
            .Col = 3 : .Text = "Grupo"
            .Col = 4 : .Text = "Regime Revezamento"
            .Col = 5 : .Text = "Desabilitado"
        End With
        With oHorar
            .CodEmpresa = P_EmpHorar
            .CodGrupo = Trim(lblGrp.Caption)
            ' Linked groups are included only when the checkbox value is exactly 1 (checked).
            .GrpVinculados = (chkGrpVinc.Value = 1)
            .Habilitado = chkHabilitFiltro.Value
            ' With TotalSet True, MontaSet opens the whole filtered set. LeProximo then advances
            ' through it until Retorno is no longer 0.
            .TotalSet = True
            .MontaSet()
            Do While .Retorno = 0
                ' Row 0 holds the headers, so the first schedule goes to row 1.
                i += 1
                ' The grid grows one row at a time past its height-based size. With Rows = 20
                ' (rows 0 to 19), the 20th schedule gives i = 20, so Rows becomes 21.
                If i > grCot.Rows - 1 Then grCot.Rows = i + 1
                grCot.Row = i
                grCot.Col = 0 : grCot.Text = .CodHorario
                grCot.Col = 1 : grCot.Text = .Descricao
                ' Only TipoJornada 0 shows "Integral". Positions 1, 2 and 3 all show "Reduzida".
                grCot.Col = 2 : grCot.Text = IIf(.TipoJornada = 0, "Integral", "Reduzida")
                grCot.Col = 3 : grCot.Text = .CodGrupo
                grCot.Col = 4 : grCot.Text = .RegRevezamento
                grCot.Col = 5 : grCot.Text = IIf(.Habilitado = 1, "Sim", "Não")
                .LeProximo()
            Loop
        End With
        ' Setting bAltera here lets later chkGrpVinc clicks reload the grid.
        bAltera = True
    End Sub
End Class
