' Maintains the list of rubrics, each with a reference amount and a value, that make up one
' horário of a group for a chosen folha type. Picking a folha through the picklist PL1 fills the
' grid from the shared oHorRub object. Clicking a row loads that rubric into the edit fields. The
' toolbar handler CRTBAR1_Clicado then drives include, edit, save, delete, cancel and print.
' Group, horário and company codes come from the L_LIB and CR77Lib globals rather than from this
' form. Save and delete both finish by requesting Cancela, whose branch clears the fields and
' rebuilds the grid.
Option Strict Off
Option Explicit On

Imports VBLibrary
Friend Class f76HorarioComposicao
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' A single data-access instance serves the grid listing, the single-record load, the save and
    ''' the delete. Every caller therefore reassigns the key properties before calling MontaSet,
    ''' Salva or Exclui instead of relying on values left by an earlier call.
    ''' </summary>
    Dim oHorRub As New o76HorarioRubrica

    ''' <summary>
    ''' Insert-or-update flag passed to oHorRub.Salva. INCLUI sets it to 1; EDITA and CANCELA set it
    ''' to 0. The audit text in SALVA says "Inclui" only for 1.
    ''' </summary>
    Private iModoEdicao As Short
    ''' <summary>
    ''' Folha code chosen in the picklist. txCodRub_KeyPress uses it to check that a typed rubric is
    ''' allowed for that folha. It is set only in PL1_Change.
    ''' </summary>
    Dim sTpFolha As String = ""
    ''' <summary>
    ''' Privilege key copied from L_LIB in Form_Load and passed to every CR_f76ChecaUsrPriv check on
    ''' this form.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Raised around the programmatic fill in EDITA so txRefer_Change and TxValor_Change do not
    ''' enable Salva merely because a record was loaded.
    ''' </summary>
    Dim fLoading As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_001, cmdPList_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Resets the grid and edit fields but leaves txeCodFol untouched. It runs when the folha code
    ''' is cleared, or when the folha picklist button gets focus while Salva is not enabled.
    ''' </summary>
    Private Sub sLimpaTela()

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Setting Rows to 1 first discards every data row and keeps only the header before the
        ' grid is resized.
        Grid1.Rows = 1
        ' The row count follows the control height: a height of 2300 gives 2300 / 230 = 10 rows.
        ' The Double result is rounded when assigned.
        Grid1.Rows = Grid1.Height / 230

        Me.txCodRub.Text = ""
        Me.lblRubrica.Caption = ""
        Me.txRefer.Text = ""
        Me.txValor.Text = ""

        CRTBAR1.CR_SetBarra("2222202")

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

  
    ''' <summary>
    ''' Configures the shared picklist PL1 and opens it. Index is stored in PL1.Indice so PL1_Change
    ''' knows whether a folha (0) or a rubric (1) was picked. INCLUI also calls this directly with
    ''' 1.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Dim sSql As String = ""

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.txCodRub.Text = ""
        Me.lblRubrica.Text = ""
        Me.txRefer.Text = "0"
        Me.txValor.Text = "0"

        Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PickSql
        Me.PL1.Indice = Index

        Select Case Index

            Case 0
                ' Sql holds only the FROM/WHERE part, and Campo1/Campo2 name the code and
                ' description columns. The two ORDER BY strings serve the code and alphabetical
                ' sorts. Single quotes are doubled so the value stays a valid SQL literal.
                sSql = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "'"
                Me.PL1.Campo1 = "tflCodFolha"
                Me.PL1.Campo2 = "tflDenominRotina"
                Me.PL1.Sql = sSql
                Me.PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"
                Me.PL1.Titulo = "Cadastro de Folhas"

            Case 1
                ' The TIPOFOLHA_RUBRICA join limits rubrics to those linked to the folha currently
                ' in txeCodFol, so this list depends on a folha having been chosen.
                sSql = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                sSql = sSql & " WHERE R.rubCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                sSql = sSql & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                sSql = sSql & " AND TR.ttrTipoFolha='" & Replace(Me.txeCodFol.Text, "'", "''") & "'"
                Me.PL1.Campo1 = "R.rubCodigoRubrica"
                Me.PL1.Campo2 = "R.rubDenominacao"
                Me.PL1.Sql = sSql
                Me.PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"
                Me.PL1.Titulo = "Rubricas"

        End Select

        Me.PL1.Ativa()

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Only the folha button (index 0) reacts. Focusing it wipes the grid and the folha label.
    ''' </summary>
    Private Sub cmdPList_GotFocus(ByRef Index As Short)

        If Index = 0 Then
            If Not CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.Salva) Then 'nao pode limpar, mudando folha
                sLimpaTela()
                Me.lblFolha.Caption = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Dispatches toolbar actions by Button.Key. Any runtime error jumps to Trata_Erro, which
    ''' reports it and resumes at Sai, so the hourglass cursor is reset in both paths. SAI leaves
    ''' before Sai because the form is being unloaded.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Dim iSubInd As Short
        Dim ilRetorno As Short

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub


            ' Insert mode enables the edit frame and the rubric picker. The grid is locked so a
            ' click cannot overwrite the fields. Defaults are zeros formatted like the grid
            ' columns, and the rubric picklist opens immediately.
            Case "INCLUI"
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.ePriv_Inclui, 0) Then
                    Me.frEdicao.Caption = "Inclusão"
                    Me.frEdicao.Enabled = True
                    Me.cmdPList(1).Enabled = True
                    Me.Grid1.Enabled = False
                    CRTBAR1.CR_SetBarra("2222102")
                    Me.iModoEdicao = 1
                    Me.txRefer.Text = VB6Methods.Format6(0, "#,##0.0000", 0, 0)
                    Me.txValor.Text = VB6Methods.Format6(0, "#,##0.00", 0, 0)
                    Me.txCodRub.Text = ""
                    Me.lblRubrica.Caption = ""
                    Me.txCodRub.Enabled = True
                    Call cmdPlist_Click(1)
                End If


            Case "EXCLUI"

                If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.ePriv_Exclui, 0) Then
                    ' Only a return of 6 from the confirmation goes on to delete the rubric
                    ' currently in txCodRub.
                    ilRetorno = oErr.CR_Msg(12, 292, "Exclusão")
                    If ilRetorno = 6 Then
                        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                        With oHorRub
                            .CodEmpresa = CR77Lib.P_EmpHorar
                            .CodGrupo = L_LIB.P_horCodGrupo
                            .CodFolha = Me.txeCodFol.Text
                            .CodHorario = L_LIB.P_horCodHorario
                            .CodEmpresaRubrica = CR77Lib.P_EmpRubrica
                            .CodRubrica = Me.txCodRub.Text
                            .Exclui()
                            ' On success the deletion is audited and Cancela is requested. The
                            ' CANCELA branch is what clears the fields and rebuilds the grid
                            ' without the deleted row.
                            If .Retorno = 0 Then
                                oAudit.CR_Registra("Composição Horário/Exclui/Grupo:" & L_LIB.P_horCodGrupo & " -Horário: " & L_LIB.P_horCodHorario & " -Rubr.:" & Me.txCodRub.Text)
                                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Cancela)
                            End If
                        End With
                    End If
                End If

            ' Edit mode disables the rubric picker and text box, so the rubric in the key stays
            ' fixed and only the reference and value change.
            Case "EDITA"

                Me.cmdPList(1).Enabled = False
                Me.txCodRub.Enabled = False
                Me.Grid1.Enabled = False
                CRTBAR1.CR_SetBarra("2222102")
                Me.iModoEdicao = 0
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                With oHorRub
                    .CodEmpresa = CR77Lib.P_EmpHorar
                    .CodGrupo = L_LIB.P_horCodGrupo
                    .CodFolha = Me.txeCodFol.Text
                    .CodHorario = L_LIB.P_horCodHorario
                    .CodEmpresaRubrica = CR77Lib.P_EmpRubrica
                    .CodRubrica = Me.txCodRub.Text
                    ' Here CodRubrica is set and only the first result is read. sMontaGrid instead
                    ' sets TotalSet True, leaves CodRubrica out and walks the results with
                    ' LeProximo.
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        Me.frEdicao.Caption = "Edição"
                        Me.frEdicao.Enabled = True
                        fLoading = True
                        Me.txCodRub.Text = CStr(.CodRubrica)
                        Me.txRefer.Text = VB6Methods.Format6(.Referencia, "#,##0.0000", 0, 0)
                        Me.txValor.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                        fLoading = False
                    End If
                End With

            Case "SALVA"

                ' Insert and update both require the Altera privilege. Checks run in order:
                ' rubric, reference, value. The first failure shows its message, moves focus to
                ' the offending control and stops.
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.ePriv_Altera, 0) Then
                    If Not VB6Methods.IsNumeric6(Me.txCodRub.Text) Then
                        Call oErr.CR_Msg(47, 16, "Crítica")
                        cmdPList(1).SetFocus()
                        Exit Sub
                    End If

                    If Not VB6Methods.IsNumeric6(Me.txRefer.Text) Then
                        Call oErr.CR_Msg(168, 16, "Crítica")
                        txRefer.SetFocus()
                        Exit Sub
                    End If

                    If Not VB6Methods.IsNumeric6(Me.txValor.Text) Then
                        Call oErr.CR_Msg(168, 16, "Crítica")
                        txValor.SetFocus()
                        Exit Sub
                    End If

                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                    With oHorRub
                        .CodEmpresa = CR77Lib.P_EmpHorar
                        .CodGrupo = L_LIB.P_horCodGrupo
                        .CodFolha = Me.txeCodFol.Text
                        .CodHorario = L_LIB.P_horCodHorario
                        .CodEmpresaRubrica = CR77Lib.P_EmpRubrica
                        .CodRubrica = Me.txCodRub.Text
                        ' Text is assigned directly to these properties through Option Strict Off
                        ' conversion. The KeyPress handlers turn "." into ",", so "1.5" is typed
                        ' as "1,5".
                        .Referencia = Me.txRefer.Text
                        .Valor = Me.txValor.Text
                        iSubInd = CShort(.BuscaChave())
                        ' iModoEdicao selects insert (1) or update (0) for the same key fields.
                        .Salva(iModoEdicao)
                        If .Retorno = 0 Then
                            oAudit.CR_Registra("Composição Horário/" & If(Me.iModoEdicao = 1, "Inclui", "Edita") & "/Grupo:" & L_LIB.P_horCodGrupo & " -Horário: " & L_LIB.P_horCodHorario & " -Rubr.:" & Me.txCodRub.Text)
                            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Cancela)
                        End If
                    End With
                End If

            ' Returns to browse mode: fields are cleared, the frame is disabled, the mode is reset
            ' to 0, and the grid is rebuilt from the database. Every save or delete that requests
            ' Cancela therefore ends with a fresh list.
            Case "CANCELA"

                Me.txCodRub.Text = ""
                Me.lblRubrica.Caption = ""
                Me.txRefer.Text = ""
                Me.txValor.Text = ""
                Me.frEdicao.Caption = "<>"
                Me.frEdicao.Enabled = False
                Me.iModoEdicao = 0
                Me.Grid1.Enabled = True
                Call sMontaGrid()

            Case "IMPRIME"

                If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.ePriv_Imprime, 0) Then
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                    My.Forms.f76HorComposicaoImp.Show(0, Nothing)
                End If

        End Select

Sai:

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Trata_Erro:

        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Sai

    End Sub

    ''' <summary>
    ''' Prepares the form before any folha is chosen: centres it, gives the data object and the
    ''' picklist their connection, shows the horário in the status bar, and builds the empty grid
    ''' header.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.Icon = CR77LibView.FMDI.Icon

        'Centraliza
        Me.Top = (VisualBasic6_Support.Screen6.Height - Me.Height) / 2
        Me.Left = (VisualBasic6_Support.Screen6.Width - Me.Width) / 2

        'Situa barra de botões
        CRTBAR1.CR_SetBarra("2222202")

        'Preenche propriedades comuns a todos os objetos de acesso a dados e picklists
        Call CR77LibLogin.SetaConexao(Me.oHorRub.BDConexao)
        ' The data object and the picklist both receive the login's connection and database class
        ' here, before either runs a query.
        Me.oHorRub.BDClasse = CR77LibLogin.HSIS.BDClasse

        With Me.PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.DBConexao)
        End With

        Me.lblRubrica.Caption = ""
        Me.lblFolha.Caption = ""

        With Me.stBar
            ' Panels 1 to 3 show the group, horário and description being composed.
            .Panels.Item(1).Text = L_LIB.P_horCodGrupo
            .Panels.Item(2).Text = L_LIB.P_horCodHorario
            .Panels.Item(3).Text = L_LIB.P_horDescricao
        End With

        Me.lsUsrPrivInd = L_LIB.P_horUsrPrivInd

        With Grid1
            .Cols = 4
            ' The initial row count is taken from the height, e.g. 2850 / 285 = 10 rows including
            ' the header.
            .Rows = Me.Grid1.Height / 285
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 650
            .ColWidth(1) = 3000
            .ColWidth(2) = 1340
            ' Columns 0 to 2 take 650 + 3000 + 1340 = 4990. The value column gets the width minus
            ' 5275, so a width of 8000 leaves 2725.
            .ColWidth(3) = Me.Grid1.Width - 5275
            .Row = 0
            .Col = 0
            .Text = "Rub."
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Referência"
            .Col = 3
            .Text = "Valor"
        End With

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub


    ''' <summary>
    ''' Loads the clicked row's code and name into the edit fields and highlights the row across all
    ''' four columns via ColSel = 3. A blank row, such as the spare one sMontaGrid leaves at the
    ''' end, requests Cancela instead.
    ''' </summary>
    Private Sub Grid1_Click() Handles Grid1.Click

        With Me.Grid1
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Cancela)
            Else
                Me.txCodRub.Text = .Text
                CRTBAR1.CR_SetBarra("2112101")
                .Col = 1
                Me.lblRubrica.Caption = .Text
                .Col = 0
                .ColSel = 3
            End If
        End With

    End Sub


    ''' <summary>
    ''' Makes the same selection as a single click but requests Exclui, which leads to the delete
    ''' confirmation for that rubric.
    ''' </summary>
    Private Sub Grid1_DblClick() Handles Grid1.DblClick

        With Me.Grid1
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Cancela)
            Else
                Me.txCodRub.Text = .Text
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Exclui)
                .Col = 1
                Me.lblRubrica.Caption = .Text
                .Col = 0
                .ColSel = 3
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills the grid with every rubric of the current group, horário and folha. Both Cancela and a
    ''' folha choice in the picklist rebuild it this way.
    ''' </summary>
    Private Sub sMontaGrid()

        On Error GoTo Trata_Erro

        Dim iLinha As Short
        Dim iRet As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With Grid1
            .Rows = 1
            .Rows = Me.Grid1.Height / 235
        End With


       With oHorRub
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodGrupo = L_LIB.P_horCodGrupo
            .CodHorario = L_LIB.P_horCodHorario
            .CodFolha = Me.txeCodFol.Text
            .TotalSet = True
            .MontaSet()
            iRet = .Retorno
            ' If MontaSet returns nonzero, the grid is left with only the empty rows created
            ' above.
            If iRet = 0 Then
                iLinha = 1
                With oHorRub
                    ' Reading continues while Retorno is 0; LeProximo advances and sets Retorno
                    ' for the next pass.
                    Do While (.Retorno = 0)
                        Me.Grid1.Row = iLinha
                        Me.Grid1.Col = 0
                        Me.Grid1.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        Me.Grid1.Text = CStr(.CodRubrica)
                        Me.Grid1.Col = 1
                        Me.Grid1.Text = .NomeRubrica
                        Me.Grid1.Col = 2
                        Me.Grid1.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        Me.Grid1.Text = VB6Methods.Format6(.Referencia, "#,##0.0000", 0, 0)
                        Me.Grid1.Col = 3
                        Me.Grid1.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        Me.Grid1.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                        iLinha = iLinha + 1
                        ' Keeps one blank row after the last record. With 10 rows, filling row 9
                        ' makes iLinha 10, which exceeds 9, so Rows becomes 11.
                        If iLinha > Me.Grid1.Rows - 1 Then
                            Me.Grid1.Rows = iLinha + 1
                        End If
                        .LeProximo()
                        ' Lets the form process pending events between records, so other handlers
                        ' may run while the grid is still filling.
                        VB6Methods.DoEvents6()
                    Loop
                End With
                Grid1.Enabled = True
            End If
        End With

Sai:

        ' Runs after both a normal fill and an error, leaving the toolbar in browse state.
        CRTBAR1.CR_SetBarra("1222201")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Trata_Erro:

        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Sai

    End Sub

    ''' <summary>
    ''' A Status of False leaves everything unchanged. Indice 1 fills only the rubric fields. Any
    ''' other index is treated as the folha choice: the code goes to txeCodFol and sTpFolha, and the
    ''' grid is rebuilt.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = True Then
            If Indice = 1 Then
                Me.txCodRub.Text = Me.PL1.Retorno1
                Me.lblRubrica.Caption = Me.PL1.Retorno2
            Else
                Me.txeCodFol.Text = Me.PL1.Retorno1
                sTpFolha = Me.PL1.Retorno1
                Me.lblFolha.Caption = Me.PL1.Retorno2
                Call sMontaGrid()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Picklist errors are passed to the common error handler with the "Picklist" title.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

    End Sub

    Private Sub txCodRub_GotFocus() Handles txCodRub.GotFocus

        Me.lblRubrica.Caption = ""

    End Sub

    ''' <summary>
    ''' On Enter, validates the typed rubric. It must be numeric, have a name (an empty name means
    ''' not found, and the field is cleared), and be allowed for folha sTpFolha. Focus moves to
    ''' txRefer only when all three checks pass.
    ''' </summary>
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress

        If KeyAscii = 13 Then
            If Not VB6Methods.IsNumeric6(Me.txCodRub.Text) Then
                Call oErr.CR_Msg(47, 16, "Crítica")
                Exit Sub
            End If
            Me.lblRubrica.Caption = CR77Lib.oModObj.CR_fGetRubNome(CR77Lib.P_EmpRubrica, CShort(Me.txCodRub.Text))
            If Me.lblRubrica.Caption = "" Then
                Call oErr.CR_Msg(93, 16, "Crítica")
                Me.txCodRub.Text = ""
                Exit Sub
            End If

            If Not CR77Lib.oFAD.CR_fGetFolhaRubDef(CR77Lib.P_EmpTpFolha, Me.txCodRub.Text, sTpFolha) Then
                Call oErr.CR_Msg(173, 16, "Folha: " & sTpFolha)
                Me.txCodRub.SetFocus()
                Exit Sub
            End If

            Me.txRefer.SetFocus()

        End If

    End Sub

    ''' <summary>
    ''' An empty folha code resets the screen. Any other text puts the toolbar back in browse state.
    ''' </summary>
    Private Sub txeCodFol_Change() Handles txeCodFol.Change

        If Me.txeCodFol.Text = "" Then
            Call sLimpaTela()
        Else
            CRTBAR1.CR_SetBarra("1222201")
        End If

    End Sub
    ''' <summary>
    ''' Any user edit of the reference enables Salva, except during the load guarded by fLoading.
    ''' </summary>
    Private Sub txRefer_Change() Handles txRefer.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.Salva, CRToolBar80.crEnumTBBotaoStatus.eBtStatus_Habilitado)
        End If

    End Sub
    ''' <summary>
    ''' Selects the whole text so typing replaces the formatted value.
    ''' </summary>
    Private Sub txRefer_GotFocus() Handles txRefer.GotFocus

        Me.txRefer.SelStart = 0
        Me.txRefer.SelLength = VB6Methods.Len6(Me.txRefer.Text)

    End Sub

    ''' <summary>
    ''' "." is converted to "," as the decimal separator. Enter is swallowed by setting KeyAscii to
    ''' 0 and moves focus to the value field.
    ''' </summary>
    Private Sub txRefer_KeyPress(ByRef KeyAscii As Short) Handles txRefer.KeyPress

        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")

        If KeyAscii = 13 Then
            KeyAscii = 0
            Me.txValor.SetFocus()
        End If

    End Sub
    Private Sub TxValor_Change() Handles txValor.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.Salva, CRToolBar80.crEnumTBBotaoStatus.eBtStatus_Habilitado)
        End If

    End Sub
    Private Sub txValor_GotFocus() Handles txValor.GotFocus

        Me.txValor.SelStart = 0
        Me.txValor.SelLength = VB6Methods.Len6(Me.txValor.Text)

    End Sub

    ''' <summary>
    ''' Pressing Enter in the value field keeps focus there and requests Salva, so Enter saves the
    ''' record.
    ''' </summary>
    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress

        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")

        If KeyAscii = 13 Then
            KeyAscii = 0
            Me.txValor.SetFocus()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.Salva)
        End If
    End Sub

End Class
