' Maintains the company's schedule groups: a grid lists them, an edit frame includes or alters
' one, and a toolbar drives include, edit, delete, save, cancel, print and exit. One
' o76HorarioGrupo object, oGrpHor, serves every database step. Each use sets CodEmpresa plus
' either one CodGrupo with TotalSet False or the whole set with TotalSet True, then calls MontaSet
' and reads Retorno, where 0 means a record is current. Clicking a grid row stores that group's
' code, description and principal flag in L_LIB, and EDITA and EXCLUI act on those values.
' fLoading must be raised while code fills the screen so the Change handlers leave the toolbar
' alone, and iModoEdicao tells SALVA whether to check for a duplicate code first.
Imports VBLibrary

Partial Friend Class f76HorarioGrupo
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Shared by the listing, the edit load, delete and save; each caller sets the key fields it
    ''' needs before acting on it.
    ''' </summary>
    Private oGrpHor As o76HorarioGrupo    'objeto desta janela
    ''' <summary>
    ''' Raised around code that fills or clears the edit fields; while it is True the Change and
    ''' Click handlers leave the toolbar alone.
    ''' </summary>
    Private fLoading As Boolean           'True - form sendo carregado
    ''' <summary>
    ''' Set to 1 by INCLUI and to 2 by EDITA. SALVA runs the duplicate-code lookup only when it is
    ''' 1, and the audit text chooses Inclusão or Edição from it.
    ''' </summary>
    Private iModoEdicao As Short          '1-Incl,2-Alter,0-Nenhum
    ''' <summary>
    ''' Report manager used by IMPRIME; Form_Load replaces it with a new instance before setting up
    ''' its preview.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Privilege key chosen in Form_Load from the module number and passed to each
    ''' CR_f76ChecaUsrPriv check; it stays empty for modules other than 4 and 20.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' CRTBAR1_Clicado has no Handles clause, so this wiring is what routes toolbar clicks to
        ' it.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub chkIndGrpPrincipal_Click() Handles chkIndGrpPrincipal.Click
        If Not fLoading Then
            ' Any user change sets the toolbar's crTBBOpAdc button to normal; every field Change
            ' handler below makes the same call.
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
            ' Checking the box makes this a principal group, so the linked group shown in the
            ' labels is dropped and the picklist is disabled; unchecking lets the user pick the
            ' group this one links to.
            If chkIndGrpPrincipal.Value = 1 Then         '1 = Vbchecked
                lblGrupo.Caption = ""
                lblNomeGrupo.Caption = ""
                cmdPlist.Enabled = False
            Else
                cmdPlist.Enabled = True
            End If
        End If
    End Sub
    Private Sub chkOrdemPrinc_Click() Handles chkOrdemPrinc.Click

        ' Refills the grid in a new order: smostragrid passes OrdemSet 1 when this box is checked
        ' and 0 otherwise.
        smostragrid()
    End Sub

    Private Sub cmdCalendario_Click() Handles cmdCalendario.Click

        f76HorarioCalendario.Show(0, Nothing)
    End Sub

    Private Sub cmdPlist_Click() Handles cmdPlist.Click

        Dim iRes As Short

        ' A group code is required before picking, because the picklist query excludes the current
        ' code.
        If Trim(txCodGrupo.Text) = "" Then
            iRes = CR77Lib.oErr.CR_Msg(701, 16, "Crítica")
            txCodGrupo.SetFocus()
            Exit Sub
        End If

        With PL1
            .Titulo = "Grupos de Horários"
            .Tipo = 0
            .Campo1 = "CodGrupo"
            .Campo2 = "Descricao"
            ' Lists the company's groups except the one being edited, so a group cannot be linked
            ' to itself; single quotes in the typed code are doubled for the SQL literal.
            .Sql = "RGL_GRUPO_HORARIO" & " WHERE CodEmpresa='" & CR77Lib.P_EmpHorar & "' AND CodGrupo <> '" & Replace(txCodGrupo.Text, "'", "''") & "'"
            .SqlOrdAlfa = "Descricao"
            .SqlOrdCod = "CodGrupo"
            ' The chosen row comes back through PL1_Change.
            .Ativa()
        End With

    End Sub

    Private Sub cmdVales_Click() Handles cmdVales.Click
        On Error Resume Next
        ' Shown modally (style 1), whereas the calendar form is shown modeless (style 0).
        Call f76HorarioVales.Show(1, Nothing)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        '-----------------------------------
        Call CR77Lib.setaHelpContextID(Me)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.Icon = CR77LibView.FMDI.Icon
        'Os 2 Abaixo falham se o form possui AutoSize (ver prop do form)
        Me.Top = 45
        Me.Left = 45

        Call CRTBAR1.CR_SetBarra("1222201")  'define botoes a exibir

        ' Selects which privilege entry governs this form.
        Select Case CR77LibLogin.HSIS.NroModulo
            Case 4
                lsUsrPrivInd = L_LIB.A_Priv.CadGrupoHorario
            Case 20
                lsUsrPrivInd = L_LIB.A_Priv.GRPHORAR
        End Select

        lblNomeGrupo.Caption = ""
        With PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            ' The picklist and the group object each receive their own connection; fDescricaoGrupo
            ' later borrows oGrpHor's.
            Call CR77LibLogin.SetaConexao(.DBConexao) 'Seta conexao ADODB
        End With
        oGrpHor = New o76HorarioGrupo
        With oGrpHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse  'atribui conexao lib ao obj
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        'Configura, formata e nomeia a grade
        With grGrade
            ' Row count comes from the control height at 230 per row, e.g. a height of 2300 gives
            ' 10 rows, row 0 being the header; smostragrid adds rows when more groups exist.
            .Rows = CInt(.Height / 230)
            ' Nine columns matching what smostragrid writes: code, description, monthly, weekly
            ' and daily hours, VT days, VR days, principal flag and linked group.
            .Cols = 9
            .set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(7, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(8, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            .set_ColWidth(0, 1200)
            .set_ColWidth(1, 3500)
            .set_ColWidth(2, 875)
            .set_ColWidth(3, 875)
            .set_ColWidth(4, 875)
            .set_ColWidth(5, 875)
            .set_ColWidth(6, 875)
            .set_ColWidth(7, 1400)
            .set_ColWidth(8, 1400)

            'Define nomes das colunas
            .Row = 0
            .Col = 0 : .Text = "Código"
            .Col = 1 : .Text = "Descrição"
            .Col = 2 : .Text = "CH Mês"
            .Col = 3 : .Text = "CH Sem"
            .Col = 4 : .Text = "CH Dia"
            .Col = 5 : .Text = "Dias VT"
            .Col = 6 : .Text = "Dias VR"
            .Col = 7 : .Text = "Grupo Principal"
            .Col = 8 : .Text = "Grupo Vinculado"

        End With

        'Configura, formata e nomeia a grade
        With grGradeAux
            ' Same nine-column layout and headings as grGrade.
            .Rows = CInt(.Height / 230)
            .Cols = 9
            .set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(7, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(8, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            .set_ColWidth(0, 1200)
            .set_ColWidth(1, 3500)
            .set_ColWidth(2, 875)
            .set_ColWidth(3, 875)
            .set_ColWidth(4, 875)
            .set_ColWidth(5, 875)
            .set_ColWidth(6, 875)
            .set_ColWidth(7, 1400)
            .set_ColWidth(8, 1400)

            'Define nomes das colunas
            .Row = 0
            .Col = 0 : .Text = "Código"
            .Col = 1 : .Text = "Descrição"
            .Col = 2 : .Text = "CH Mês"
            .Col = 3 : .Text = "CH Sem"
            .Col = 4 : .Text = "CH Dia"
            .Col = 5 : .Text = "Dias VT"
            .Col = 6 : .Text = "Dias VR"
            .Col = 7 : .Text = "Grupo Principal"
            .Col = 8 : .Text = "Grupo Vinculado"

        End With

        ' First fill of the grid, using the initial state of the order and filter check boxes.
        Call smostragrid()

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        ' Sets up the report preview using the form caption.
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '-------------------------------------------------------
        On Error Resume Next

        ' Releases the shared group object when the form closes.
        oGrpHor = Nothing
    End Sub

    Private Sub grGrade_Click() Handles grGrade.Click
        '-----------------------------------------------
        With grGrade
            ' Column 0 holds the code; a blank code means a row below the loaded groups.
            .Col = 0
            If Trim(.Text) = "" Then
                ' Clicking an empty row simulates the toolbar Ir button and leaves the stored
                ' selection unchanged.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBOpIr) : Exit Sub
            Else
                .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
                ' EDITA and EXCLUI read these L_LIB values, so the highlighted row is the one they
                ' act on.
                L_LIB.P_horCodGrupo = Trim(.Text)
                .Col = 1 : L_LIB.P_horDescricao = .Text
                ' The principal flag is recovered from the displayed text: "Sim" gives True, any
                ' other text gives False.
                .Col = 7 : If .Text = "Sim" Then L_LIB.P_horIndGrpHorPrincipal = True Else L_LIB.P_horIndGrpHorPrincipal = False
                ' Selects columns 0 through 8 so the whole row is highlighted.
                .Col = 0 : .ColSel = 8
            End If
            ' Reached only for a non-empty row, because the empty case exits above.
            cmdVales.Enabled = True
            cmdCalendario.Enabled = True
            CRTBAR1.CR_SetBarra("2112101")

        End With

    End Sub

    Private Sub grGrade_DblClick() Handles grGrade.DblClick
        '--------------------------------------------------
        With grGrade
            .Col = 0
            If Trim(.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBOpIr) : Exit Sub
            Else
                .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
                L_LIB.P_horCodGrupo = Trim(.Text)
                .Col = 1 : L_LIB.P_horDescricao = .Text
                .Col = 7 : If .Text = "Sim" Then L_LIB.P_horIndGrpHorPrincipal = True Else L_LIB.P_horIndGrpHorPrincipal = False
                ' Highlights columns 0 to 6 and then simulates the toolbar Ret button, so a double
                ' click selects the row and acts on it in one step.
                .Col = 0 : .ColSel = 6
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBOpRet)
            End If
        End With

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '------------------------------------------------------------------
        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
            ' Status True means a group was chosen, and its code and description come from
            ' Retorno1 and Retorno2. False clears both labels, so SALVA stores an empty linked
            ' group.
            If Status Then
                lblGrupo.Caption = PL1.Retorno1
                lblNomeGrupo.Caption = PL1.Retorno2

            Else
                lblGrupo.Caption = ""
                lblNomeGrupo.Caption = ""
            End If
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim iRes As Short

        ' Picklist errors go through the library error routine, and then the busy cursor is reset.
        iRes = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub txCHDia_Change() Handles txCHDia.Change
        '------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
    End Sub

    Private Sub txCHDia_KeyPress(ByRef KeyAscii As Short) Handles txCHDia.KeyPress
        ' Enter (13) is discarded and a period (46) becomes a comma (44), so hour values are typed
        ' with a comma; SALVA turns it back into a period for Val.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txCHMes_Change() Handles txCHMes.Change
        '------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
    End Sub

    Private Sub txCHMes_KeyPress(ByRef KeyAscii As Short) Handles txCHMes.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txCHSemana_Change() Handles txCHSemana.Change
        '------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
    End Sub

    Private Sub txCHSemana_KeyPress(ByRef KeyAscii As Short) Handles txCHSemana.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txDenom_Change() Handles txDenom.Change
        '------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)

    End Sub

    Private Sub txDiasValeRefeicao_Change() Handles txDiasValeRefeicao.Change
        '-------------------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
    End Sub

    Private Sub txDiasValeRefeicao_KeyPress(ByRef KeyAscii As Short) Handles txDiasValeRefeicao.KeyPress
        ' Day counts take no decimal separator: Enter, comma and period are all discarded.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 44 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 0

    End Sub

    Private Sub txDiasValeTransp_Change() Handles txDiasValeTransp.Change
        '-------------------------------------------------------------
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)

    End Sub

    Private Sub txDiasValeTransp_KeyPress(ByRef KeyAscii As Short) Handles txDiasValeTransp.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 44 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 0

    End Sub

    ''' <summary>
    ''' Resets the edit frame to a new principal group: box checked, picklist off, labels blank,
    ''' disabled box unchecked. Callers raise fLoading first, since these assignments fire the
    ''' Change handlers.
    ''' </summary>
    Private Sub sLimpaTela()
        '----------------
        txCodGrupo.Text = ""
        txDenom.Text = ""
        txCHMes.Text = ""
        txCHSemana.Text = ""
        txCHDia.Text = ""
        txDiasValeTransp.Text = ""
        txDiasValeRefeicao.Text = ""
        chkIndGrpPrincipal.Value = VBRUN.CheckBoxConstants.vbChecked
        cmdPlist.Enabled = False
        lblGrupo.Caption = ""
        lblNomeGrupo.Caption = ""
        chkDesabilitado.Value = VBRUN.CheckBoxConstants.vbUnchecked
    End Sub

    Private Sub chkHabilitFiltro_Click() Handles chkHabilitFiltro.Click

        ' Refills the grid; smostragrid sets SoHabilitados True when this box is checked.
        smostragrid()
    End Sub

    Private Sub chkDesabilitado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDesabilitado.CheckedChanged
        If Not fLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBOpAdc, CRToolBar80.crEnumTBBotaoStatus.crTBStNormal)
    End Sub


    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        ' Any runtime error in a toolbar action jumps to Trata_Erro, which shows it and resumes at
        ' StsPadrao.
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                ' Returns at once and skips StsPadrao, since the form is being unloaded.
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                ' Include, edit, delete and save each check the matching privilege first and
                ' return without acting when it is denied.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then Exit Sub
                fLoading = True
                sLimpaTela()
                fLoading = False
                ' Mode 1 makes SALVA reject a code that already exists.
                iModoEdicao = 1
                txCodGrupo.Enabled = True
                frEdicao.Visible = True
                CRTBAR1.CR_SetBarra("2222101")
                txCodGrupo.SetFocus()
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                ' fLoading stays True through the whole load so filling the fields does not enable
                ' the Adc button.
                fLoading = True
                sLimpaTela()
                With oGrpHor
                    .CodEmpresa = CR77Lib.P_EmpHorar
                    .CodGrupo = L_LIB.P_horCodGrupo
                    ' TotalSet False makes MontaSet look up only the group in CodGrupo, and
                    ' Retorno 0 means it was found; if it is not found, the frame opens with the
                    ' cleared fields.
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        txCodGrupo.Text = .CodGrupo
                        txDenom.Text = .Descricao
                        txCHMes.Text = VBLibrary.VB6Methods.Format6(.CHMensal, "#,##0.00")
                        txCHSemana.Text = VBLibrary.VB6Methods.Format6(.CHSemanal, "#,##0.00")
                        txCHDia.Text = VBLibrary.VB6Methods.Format6(.CHDiaria, "#,##0.00")
                        txDiasValeTransp.Text = CStr(.DiasVT)
                        txDiasValeRefeicao.Text = CStr(.DiasVR)
                        chkIndGrpPrincipal.Value = .IndGrpHorPrincipal
                        ' A linked group can be picked only when this is not a principal group,
                        ' matching chkIndGrpPrincipal_Click.
                        cmdPlist.Enabled = (.IndGrpHorPrincipal <> 1)
                        lblGrupo.Caption = .CodGrpHorPrincipal
                        lblNomeGrupo.Caption = ""
                        ' The description is read through a separate object so oGrpHor keeps its
                        ' current record, whose Habilitado is read on the next line.
                        If .CodGrpHorPrincipal <> "" Then lblNomeGrupo.Caption = fDescricaoGrupo(.CodGrpHorPrincipal)
                        chkDesabilitado.Value = .Habilitado
                    End If
                End With
                fLoading = False
                iModoEdicao = 2
                ' The code is the record key, so it cannot be changed in edit mode.
                txCodGrupo.Enabled = False
                frEdicao.Visible = True
                CRTBAR1.CR_SetBarra("2212101")
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                ' Deletes only when the user answers Yes, and then writes the deleted code to the
                ' audit log.
                If CR77Lib.oErr.CR_Msg(12, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão") = MsgBoxResult.Yes Then
                    With oGrpHor
                        .CodEmpresa = CR77Lib.P_EmpHorar
                        .CodGrupo = L_LIB.P_horCodGrupo
                        .Exclui()
                    End With
                    oAudit.CR_Registra("Grupo de Horários/Exclusão/Grupo: " & L_LIB.P_horCodGrupo)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBOpIr)
                End If
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                ' Code and description are both required; a missing one shows a message and puts
                ' focus on its field.
                If Trim(txCodGrupo.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(701, 16, "Crítica")
                    txCodGrupo.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenom.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(152, 16, "Crítica")
                    txDenom.SetFocus()
                    Exit Sub
                End If
                With oGrpHor
                    .CodEmpresa = CR77Lib.P_EmpHorar
                    .CodGrupo = Trim(txCodGrupo.Text)
                    ' In include mode a successful lookup (Retorno 0) means the code already
                    ' exists, so saving stops.
                    If iModoEdicao = 1 Then
                        .TotalSet = False
                        .MontaSet()
                        If .Retorno = 0 Then
                            CR77Lib.oErr.CR_Msg(45, 16, "Crítica")
                            txCodGrupo.SetFocus()
                            Exit Sub
                        End If
                    End If
                    .Descricao = Trim(txDenom.Text)
                    ' The typed comma becomes a period because Val reads only a period as decimal
                    ' point, e.g. "7,5" becomes "7.5" and gives 7.5; text Val cannot read gives 0.
                    .CHMensal = Val(Replace(txCHMes.Text, ",", "."))
                    .CHSemanal = Val(Replace(txCHSemana.Text, ",", "."))
                    .CHDiaria = Val(Replace(txCHDia.Text, ",", "."))
                    .DiasVT = Val(txDiasValeTransp.Text)
                    .DiasVR = Val(txDiasValeRefeicao.Text)
                    .IndGrpHorPrincipal = chkIndGrpPrincipal.Value
                    ' A principal group stores no linked group; any other group stores the code
                    ' shown in lblGrupo.
                    .CodGrpHorPrincipal = If(chkIndGrpPrincipal.Value = 1, "", Trim(lblGrupo.Caption))
                    .Habilitado = chkDesabilitado.Value
                    .Salva()
                End With
                ' The audit text records inclusion or edition by mode, together with the trimmed
                ' code.
                oAudit.CR_Registra("Grupo de Horários/" & IIf(iModoEdicao = 1, "Inclusão", "Edição") & "/Grupo: " & Trim(txCodGrupo.Text))
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBOpIr)
            Case "CANCELA"
                ' Cancel returns to browsing: it clears and hides the frame, disables the Vales
                ' and Calendário buttons and refreshes the grid.
                fLoading = True
                sLimpaTela()
                fLoading = False
                iModoEdicao = 0
                frEdicao.Visible = False
                cmdVales.Enabled = False
                cmdCalendario.Enabled = False
                smostragrid()
                CRTBAR1.CR_SetBarra("1222201")
            Case "IMPRIME"
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                ' Restricts the report to the current company and passes the company name as the
                ' NomEmpr formula, with single quotes doubled.
                Report1.SelectionFormula = "{RGL_GRUPO_HORARIO.CodEmpresa} = '" & CR77Lib.P_EmpHorar & "'"
                Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.ReportFileName = CR_f76MontaNomeExterno("raHrgr", False, 0)
                ' Action(1) returns False on failure, and the report's own error code and message
                ' are shown.
                If Not Report1.Action(1) Then
                    CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select

' Every path except SAI ends here and resets the mouse pointer, including the path after an error.
StsPadrao:
        Me.MousePointer = 0
        Exit Sub

Trata_Erro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume StsPadrao
    End Sub

    ' Fills the grid with the company's groups, following the order and filter check boxes.
    Private Sub smostragrid()
        ' i counts the data rows written; row 0 is the header.
        Dim i As Integer = 0
        ' Clear also wipes the header texts, so they are written again.
        grGrade.Clear()
        With grGrade
            .Row = 0
            .Col = 0 : .Text = "Código"
            .Col = 1 : .Text = "Descrição"
            .Col = 2 : .Text = "CH Mês"
            .Col = 3 : .Text = "CH Sem"
            .Col = 4 : .Text = "CH Dia"
            .Col = 5 : .Text = "Dias VT"
            .Col = 6 : .Text = "Dias VR"
            .Col = 7 : .Text = "Grupo Principal"
            .Col = 8 : .Text = "Grupo Vinculado"
        End With
        With oGrpHor
            .CodEmpresa = CR77Lib.P_EmpHorar
            ' TotalSet True makes MontaSet open the whole set for the company; LeProximo then
            ' advances, and Retorno stays 0 while a record is current.
            .TotalSet = True
            .OrdemSet = IIf(chkOrdemPrinc.Value = 1, 1, 0)
            .SoHabilitados = (chkHabilitFiltro.Value = 1)
            .MontaSet()
            Do While .Retorno = 0
                i += 1
                ' Grows the grid one row at a time when needed, e.g. with Rows at 10 the tenth
                ' group sets Rows to 11. Rows are never removed, so extra rows left from a longer
                ' earlier list stay blank.
                If i > grGrade.Rows - 1 Then grGrade.Rows = i + 1
                grGrade.Row = i
                grGrade.Col = 0 : grGrade.Text = .CodGrupo
                grGrade.Col = 1 : grGrade.Text = .Descricao
                grGrade.Col = 2 : grGrade.Text = VBLibrary.VB6Methods.Format6(.CHMensal, "#,##0.00")
                grGrade.Col = 3 : grGrade.Text = VBLibrary.VB6Methods.Format6(.CHSemanal, "#,##0.00")
                grGrade.Col = 4 : grGrade.Text = VBLibrary.VB6Methods.Format6(.CHDiaria, "#,##0.00")
                grGrade.Col = 5 : grGrade.Text = CStr(.DiasVT)
                grGrade.Col = 6 : grGrade.Text = CStr(.DiasVR)
                ' IndGrpHorPrincipal 1 is shown as "Sim", which is the text grGrade_Click reads
                ' back.
                grGrade.Col = 7 : grGrade.Text = IIf(.IndGrpHorPrincipal = 1, "Sim", "Não")
                grGrade.Col = 8 : grGrade.Text = .CodGrpHorPrincipal
                .LeProximo()
            Loop
        End With
    End Sub

    Private Function fDescricaoGrupo(ByVal pCodGrupo As String) As String
        ' A fresh object that reuses oGrpHor's connection, so the caller's current record in
        ' oGrpHor is left untouched.
        Dim oGrp As New o76HorarioGrupo
        oGrp.BDClasse = CR77LibLogin.HSIS.BDClasse
        oGrp.BDConexao = oGrpHor.BDConexao
        oGrp.CodEmpresa = CR77Lib.P_EmpHorar
        oGrp.CodGrupo = pCodGrupo
        oGrp.MontaSet()
        ' Returns an empty string when the group is not found.
        If oGrp.Retorno = 0 Then fDescricaoGrupo = oGrp.Descricao Else fDescricaoGrupo = ""
    End Function
End Class
