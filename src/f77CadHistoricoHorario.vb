' Maintains a selected person's schedule history. A registration selector picks the person, the
' grid lists every history record that oCadHistHr returns for that person, and the second tab
' edits one record. Toolbar clicks run insertion, editing, deletion and saving through oCadHistHr,
' each behind a privilege check and an audit entry, and then trigger a refresh. Handlers share
' state through lCodPessoa, fInclusao and fLoading: lCodPessoa stays -1 until a person is chosen,
' fInclusao picks Inclui or Edita on save, and fLoading keeps field updates made by code from
' changing the toolbar state.
Imports VBLibrary
Friend Class f77CadHistoricoHorario
    Inherits VBLibrary.VB6Form

    Public Shadows Event Selecao(ByVal oHistHr As o77HistoricoHorario)
    Private oCadHistHr As New o77CadHistoricoHorario
    ''' <summary>
    ''' Holds the record sent to Inclui, Edita and Exclui, and is also the loop variable in
    ''' sCarregaGrade and the record shown by sCarregaObjeto, so its contents depend on which of
    ''' these ran last.
    ''' </summary>
    Private oHistHr As New o77HistoricoHorario
    ''' <summary>
    ''' Privilege key set in Form_Load and passed to every privilege check in the toolbar handler.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills the fields, so the change and option-click handlers leave the toolbar
    ''' state alone.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Set by INCLUI so that SALVA calls Inclui instead of Edita; EDITA and CANCELA clear it.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    ''' <summary>
    ''' -1 means no person is selected, and sCarregaGrade then only resets the grid.
    ''' </summary>
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Registration number of the selected person, used only in the audit texts.
    ''' </summary>
    Private lMatricula As Integer
    Private fJornada As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optHorario = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optHorario_001, optHorario_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        Me.CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Sets up the toolbar and the grid headers, fills the grid and shows the form modelessly;
    ''' ModoSelecao turns on selection in the toolbar and is kept in fModoExibe.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean)
        Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
        Me.CRTBAR1.CR_SetBarra("0202200")
        Me.fModoExibe = ModoSelecao
        With Me.grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 1000
            .Text = "Data"
            .Col = 1
            .ColAlignment(1) = 2
            .ColWidth(1) = 650
            .Text = "Cód."
            .Col = 2
            .ColAlignment(2) = 2
            .ColWidth(2) = 2600
            .Text = "Horario"
            .Col = 3
            .ColAlignment(3) = 2
            .ColWidth(3) = 2400
            .Text = "Observação"
            .Col = 4
            .ColAlignment(4) = 2
            ' The last column takes the rest of the grid width: the other four use
            ' 1000+650+2600+2400 = 6650, so a grid 9000 wide gives it 9000 - 6945 = 2055.
            .ColWidth(4) = (.Width - 6945)
            .Text = "Tipo Horário"
        End With
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub


    Private Sub cmdPlist_Click() Handles cmdPlist.Click
        Me.PL1.Indice = 1
        Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstFixa
        Me.PL1.Titulo = "Horários"
        Me.PL1.TituloCol1 = "Código"
        Me.PL1.TituloCol2 = "Descrição Horário"
        Me.PL1.TituloCol3 = "Grupo"
        Me.PL1.TituloCol4 = "Regime Revezamento"
        Me.PL1.Campo1 = "CodHorario"
        Me.PL1.Campo2 = "Descricao"
        Me.PL1.Campo3 = "CodGrupo"
        Me.PL1.Campo4 = "RegRevezamento"
        ' Lists only enabled schedules (Habilitado 0 or null) of the company in P_EmpHorar; single
        ' quotes in the company code are doubled so the SQL literal stays intact.
        Me.PL1.Sql = "RGL_HORARIO WHERE CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "' AND (Habilitado = 0 OR Habilitado Is Null)"
        ' Numeric schedule codes are sorted by value, so "10" comes after "9" and not after "1";
        ' each database class gets its own conversion syntax, and unknown classes fall back to
        ' TO_NUMBER.
        If (oModObj.CR_f76CodHorarioNumerico() = True) Then
            If (CR77LibLogin.HSIS.BDClasse = 0) Then
                Me.PL1.SqlOrdCod = "ORDER BY Val(CodHorario) ASC"
            ElseIf (CR77LibLogin.HSIS.BDClasse = 1) Then
                Me.PL1.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
            ElseIf (CR77LibLogin.HSIS.BDClasse = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4) Then
                Me.PL1.SqlOrdCod = "ORDER BY Cast(CodHorario as int) ASC"
            Else
                Me.PL1.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
            End If
        Else
            Me.PL1.SqlOrdCod = "ORDER BY CodHorario ASC"
        End If
        Me.PL1.SqlOrdAlfa = "Descricao ASC"
        Me.PL1.Ativa()
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Runs when the registration selector answers. Everything is reset first, so a failed or
    ''' cancelled selection leaves the tab control empty and disabled.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Me.CRTBAR1.CR_SetBarra("020220")
        lCodPessoa = -1
        lMatricula = -1
        Call sLimpaTela()

        With Me.grGrid
            .Rows = 1
            ' Setting Rows to 1 drops the old rows, then blank rows are added to fill the grid's
            ' height, e.g. 4600 / 230 = 20 rows.
            .Rows = CInt(.Height / 230)
        End With
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaption(1) = "..."
        Me.SSTab1.TabEnabled(1) = False
        Me.SSTab1.Enabled = False
        If (Status) Then
            lCodPessoa = Me.CRMATR1.CR_oCodPessoa
            lMatricula = Me.CRMATR1.CR_oMatricula
            Me.SSTab1.Enabled = True
            Call sCarregaGrade()
        End If

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Any error jumps to L1, which shows a message and resumes at L0 so the cursor is
        ' restored.
        On Error GoTo L1
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                ' Leaves at once because the form has just been unloaded.
                Exit Sub
            Case "EDITA"
                If (Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cprPrivEdita, 0)) Then Exit Sub
                fInclusao = False
                Me.SSTab1.Tab = 1
                Me.SSTab1.TabCaption(1) = "Edição"
                Me.SSTab1.TabEnabled(1) = True
                Me.CRTBAR1.CR_SetBarra("020210")
                ' Reloads the record whose date and code a grid click put in the text boxes; EDITA
                ' does not enable those key fields.
                sCarregaObjeto()
            Case "INCLUI"
                If (Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cprPrivEdita, 0)) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                ' Date and code form the record key, so only an insertion makes them editable;
                ' CANCELA disables them again.
                Me.txDataAlteracao.Enabled = True
                Me.txCodHorario.Enabled = True
                Me.SSTab1.Tab = 1
                Me.SSTab1.TabCaption(1) = "Inclusão"
                Me.SSTab1.TabEnabled(1) = True
                Me.CRTBAR1.CR_SetBarra("020210")
            Case "EXCLUI"
                If (Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cprPrivExclui, 0)) Then Exit Sub
                ' The record to delete is identified by the person and by the key now shown in the
                ' text boxes.
                With oHistHr
                    .CodPessoa = lCodPessoa
                    .DataAlteracao = Me.txDataAlteracao.FormattedText
                    .CodHorario = Me.txCodHorario.Text
                End With
                Me.oCadHistHr.Exclui(Me.oHistHr)
                oAudit.CR_Registra("Hist.Horário/Exclui/Matricula/Data/CodHor. " & lMatricula & "-" & Me.txDataAlteracao.FormattedText & "-" & Me.txCodHorario.Text)
                Me.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cprBtRefresh)
            Case "SALVA"
                If (Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cprPrivEdita, 0)) Then Exit Sub
                ' Saving needs a valid date and a non-empty code; otherwise the user is warned and
                ' nothing is written.
                If (Not VB6Methods.IsDate6(Me.txDataAlteracao.FormattedText)) Then
                    VB6Methods.MsgBox6("Informe a data do histórico", MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                ElseIf (Me.txCodHorario.Text = "") Then
                    VB6Methods.MsgBox6("Informe o código do horário do histórico", MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                Else
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                    With oHistHr
                        .CodPessoa = lCodPessoa
                        .DataAlteracao = Me.txDataAlteracao.FormattedText
                        .CodHorario = Me.txCodHorario.Text
                        .Observacao = Me.txObservacao.Text
                        ' TipoHorario is 0 when option 0 is chosen and 1 otherwise; index 0 of the
                        ' array is optHorario_001, as built in InitializeComponents.
                        .TipoHorario = If(Me.optHorario(0).Value = True, 0, 1)
                    End With
                    If (Me.fInclusao) Then
                        Me.oCadHistHr.Inclui(Me.oHistHr)
                        oAudit.CR_Registra("Hist.Horário/Inclui/Matricula: " & lMatricula & " Data: " & Me.txDataAlteracao.FormattedText & " Tipo Hor.:" & If(Me.optHorario(0).Value = True, 0, 1))
                    Else
                        Me.oCadHistHr.Edita(Me.oHistHr)
                        oAudit.CR_Registra("Hist.Horário/Edita/Matricula: " & lMatricula & " Data: " & Me.txDataAlteracao.FormattedText & " Tipo Hor.:" & If(Me.optHorario(0).Value = True, 0, 1))
                    End If
                    Me.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cprBtRefresh)
                End If
            Case "CANCELA"
                ' Returns to the list tab, locks the key fields and ends insertion mode before
                ' reloading the grid.
                Me.CRTBAR1.CR_SetBarra("120220")
                Me.SSTab1.Tab = 0
                Me.SSTab1.TabCaption(1) = "..."
                Me.SSTab1.TabEnabled(1) = False
                Me.txDataAlteracao.Enabled = False
                Me.txCodHorario.Enabled = False
                Me.fInclusao = False
                Call sLimpaTela()
                Call sCarregaGrade()

            Case "IMPRIME"
                If (Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cprPrivImprime, 0)) Then Exit Sub
                VB6Methods.DoEvents6()
        End Select
L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err(), "Operação")
        Resume L0
    End Sub

    ''' <summary>
    ''' Loads the record that matches lCodPessoa and the date and code in the text boxes, and copies
    ''' it into the edit fields; if nothing matches, the fields keep their current values.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.fLoading = True

        With Me.oCadHistHr
            .Carrega(lCodPessoa, Me.txDataAlteracao.FormattedText, Me.txCodHorario.Text)
            If (.HistHorarios.Count > 0) Then
                ' The result collection is 1-based, so this takes its first record.
                Me.oHistHr = Me.oCadHistHr(1)
                With Me.oHistHr
                    Me.txDataAlteracao.Text = .DataAlteracao
                    Me.txCodHorario.Text = .CodHorario
                    ' The description is looked up in the company's schedule table, not read from
                    ' the history record.
                    Me.lblHorario.Caption = oModObj.CR_f76GetDescHorario(P_EmpHorar, .CodHorario)
                    Me.txObservacao.Text = .Observacao
                    ' A TipoHorario of 0 selects option 0 and any other value selects option 1,
                    ' which mirrors how SALVA stores it.
                    If (.TipoHorario = 0) Then
                        Me.optHorario(0).Value = True
                    Else
                        Me.optHorario(1).Value = True
                    End If
                End With
            End If
        End With
L0:
        Me.fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err(), "Busca Dados")
        Resume L0
    End Sub

    ''' <summary>
    ''' Resets the grid to blank rows and then, if a person is selected, writes one row per history
    ''' record, adding rows beyond the padded height when needed.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo L1
        Dim iItem As Short
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.fLoading = True

        With Me.grGrid
            .Rows = 1
            .Rows = CInt(.Height / 230)
            iItem = 0
            If (Me.lCodPessoa <> -1) Then
                With Me.oCadHistHr
                    .Carrega(Me.lCodPessoa, "", "")
                    ' The loop variable is the oHistHr field itself, so afterwards the field holds
                    ' the last record listed.
                    For Each oHistHr In .HistHorarios
                        iItem = iItem + 1
                        With Me.grGrid
                            ' With 20 padded rows (0 to 19), the 20th record raises Rows to 21.
                            If (iItem > .Rows - 1) Then
                                .Rows = iItem + 1
                            End If
                            .Row = iItem
                            .Col = 0
                            .Text = VB6Methods.Format6(Me.oHistHr.DataAlteracao, "dd/mm/yyyy", 0, 0)
                            .Col = 1
                            .Text = Me.oHistHr.CodHorario
                            .Col = 2
                            .Text = oModObj.CR_f76GetDescHorario(P_EmpHorar, Me.oHistHr.CodHorario)
                            .Col = 3
                            .Text = Me.oHistHr.Observacao
                            .Col = 4
                            .Text = CStr(CInt(Me.oHistHr.TipoHorario))
                        End With
                        ' Yields between rows so the form keeps responding during long loads.
                        VB6Methods.DoEvents6()
                    Next
                End With
                Me.CRTBAR1.CR_SetBarra("1000000")
            End If
        End With
L0:
        Me.fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err(), "Carga da Tela")
        Resume L0
    End Sub

    ''' <summary>
    ''' Clears the edit fields while fLoading is set, so their change handlers leave the toolbar
    ''' alone.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.fLoading = True

        Me.txDataAlteracao.Text = ""
        Me.txCodHorario.Text = ""
        Me.txObservacao.Text = ""
        Me.lblHorario.Caption = ""

L0:
        Me.fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err(), "Limpeza da Tela")
        Resume L0
    End Sub

    ''' <summary>
    ''' Prepares the form before the selector runs: lCodPessoa starts at -1, the pick list and the
    ''' data object get the session's connection and database class, and the form unloads itself if
    ''' the registration selector cannot start.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        Me.sUsrPrivInd = A_Priv.HISTHORAR
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaption(1) = "..."
        Me.SSTab1.TabEnabled(1) = False
        Me.lblHorario.Caption = ""
        Me.lCodPessoa = -1
        With Me.PL1
            SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With
        With Me.oCadHistHr
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadastroBasico
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoaFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crAdmitidos
            .PermiteSelecao = True
        End With
        If Not (CR_fStartMATRIC(Me.CRMATR1)) Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that every cleanup step runs.
        On Error Resume Next
        CR_s77SetLeftPos(Me, 1)
        Me.lCodPessoa = -1
        Me.oCadHistHr = Nothing
        Me.oHistHr = Nothing
    End Sub

    ''' <summary>
    ''' Copies the clicked row's date and code into the edit tab and reloads the full record;
    ''' clicking a blank filler row clears the fields instead.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With Me.grGrid
            .Col = 0
            If (.Text = "") Then
                Call sLimpaTela()
                Me.CRTBAR1.CR_SetBarra("1000000")
            Else
                Me.txDataAlteracao.Text = .Text
                .Col = 1
                Me.txCodHorario.Text = .Text
                Me.SSTab1.Tab = 1
                Me.SSTab1.TabCaption(1) = "Edição"
                Me.SSTab1.TabEnabled(1) = True
                Call sCarregaObjeto()
                Me.CRTBAR1.CR_SetBarra("001210")
                .Col = 0
                ' Extends the selection to the last column so the whole row is highlighted.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Changes the toolbar state only when the user clicks, not when sCarregaObjeto sets the
    ''' option.
    ''' </summary>
    Private Sub optHorario_Click(ByRef Index As Short)
        If (Not Me.fLoading) Then
            Me.CRTBAR1.CR_SetBarra("020110")
        End If
    End Sub

    ''' <summary>
    ''' On a confirmed pick, the code and description returned by the list fill the code box and its
    ''' label; the cursor is reset in either case.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If (Status) Then
            Me.CRTBAR1.CR_SetBarra("000110")
            Me.txCodHorario.Text = PL1.Retorno1
            Me.lblHorario.Caption = Me.PL1.Retorno2
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iErros As Short
        iErros = oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
    End Sub

    ''' <summary>
    ''' Leaving the edit tab triggers a refresh of the list.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If (PreviousTab = 1) Then
            Me.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cprBtRefresh)
        End If
    End Sub


    ''' <summary>
    ''' Follows the same rule as optHorario_Click: only typing by the user changes the toolbar
    ''' state.
    ''' </summary>
    Private Sub txObservacao_Change() Handles txObservacao.Change
        If (Not Me.fLoading) Then
            Me.CRTBAR1.CR_SetBarra("020110")
        End If
    End Sub

End Class
