''' <summary>
''' Lists the apurated movement rubrics for one person and one competência in a grid, and lets the
''' user add them, change their reference, delete them and print them. A caller sets Competencia and
''' Cracha and then calls Exibe, which locks both fields and runs the same search as cmdBusca. That
''' search resolves the badge to a person and stores it in oPessoa, and then sCarregaGrade totals
''' and loads the movements. Clicking a grid row copies it into the edit frame and lists the
''' occurrences linked to it; the toolbar handler saves or deletes through oCadMov and then
''' simulates Cancel, which reloads the grid. fLoading keeps fields filled by code from switching
''' the toolbar as if the user had edited them.
''' </summary>
Friend Class f77ListaApuracao
    Inherits VBLibrary.VB6Form

    Private oCadMov As New o77CadMovimentoApurado
    Private oCadOcor As New o77CadOcorrenciaNew
    Private oCadPes As New o77CadPessoa
    ''' <summary>
    ''' Person currently shown. It is set by the badge search or the person selector and cleared
    ''' when the badge is emptied. The grid load, save, delete and print paths read it and expect it
    ''' to be set.
    ''' </summary>
    Private oPessoa As o77PessoaPto

    ''' <summary>
    ''' Privilege key assigned in Form_Load and checked before the include, edit, delete, save and
    ''' print toolbar actions.
    ''' </summary>
    Private sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while the grid is loaded or a clicked row is copied into the edit fields, so that
    ''' txRubReferencia_Change does not treat the fill as a user edit.
    ''' </summary>
    Private fLoading As Boolean
    Private mCompetencia As Integer
    Private mCracha As String = ""

    Private fPessoa As Boolean

#Region " Propriedades "
    ''' <summary>
    ''' Write-only inputs read only by Exibe; set both of them before calling it.
    ''' </summary>
    Public WriteOnly Property Competencia() As Integer
        Set(ByVal Value As Integer)
            mCompetencia = Value

        End Set
    End Property

    Public WriteOnly Property Cracha() As String
        Set(ByVal Value As String)
            mCracha = Value

        End Set
    End Property
#End Region

#Region " Sub / Function "
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Shows the form for a preset person and competência. The fields and the person selector are
    ''' locked so the lookup cannot change, and the search runs right away as if cmdBusca had been
    ''' clicked.
    ''' </summary>
    Public Sub Exibe()
        txCompetencia.Text = CStr(mCompetencia)
        txCracha.Text = mCracha

        txCompetencia.Enabled = False
        txCracha.Enabled = False
        CRMATR1.CR_iBloqueado = True
        MyBase.Show(0, Nothing)
        Me.cmdBusca_Click()
    End Sub

    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        With Me.grGrid
            ' Resizing to the header row first clears the previous result; the grid is then
            ' regrown to fill its height at 230 units per row, so a 2300-high grid gets 10 rows,
            ' header included.
            .Rows = 1
            .Rows = .Height / 230
        End With
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            CR77Lib.oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        ' An empty badge and an unknown badge (CodPessoa 0 below) both show the same error 972.
        If txCracha.Text = "" Then
            CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If
        Dim lErro As Short

        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oCadPes
            oPessoa = .BuscaCracha(txCracha.Text)
            If oPessoa.CodPessoa = 0 Then
                MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
                CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
                Exit Sub
            End If
        End With
        lErro = CRMATR1.CR_SetPessoa(oPessoa.CodPessoa)

        ' The print form gets the person as soon as it is found; Form_Load starts this value at
        ' -1.
        f77ListaApuraImp.CodPessoa = oPessoa.CodPessoa

        sCarregaGrade()

        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub cmdExporta_Click() Handles cmdExporta.Click
        ' Val turns the competência text into a number, so an empty field is passed as 0.
        VBLibrary.VB6Methods.Load6(f77ExportaMovimentoNew)
        f77ExportaMovimentoNew.Exibe(Val(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), Me.txCracha.Text)
    End Sub

    Private Sub cmdRubPList_Click() Handles cmdRubPList.Click
        Dim sSQL As String = ""

        ' The hourglass stays on until PL1_Change fires with the picked result.
        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .Tipo = CRPLst80.crEnumTipoPickList.crPLSql
            .Indice = 1
            .Titulo = "Rubricas"
            .Campo1 = "rubCodigoRubrica"
            .Campo2 = "rubDenominacao"
            ' Offers only rubrics of company P_EmpRubrica whose rubHabilitada is 0 or null and
            ' whose rubTipo is P, D or A; the list can be ordered by code or by name.
            sSQL = "RUBRICA WHERE rubCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
            sSQL &= " AND (rubHabilitada=0 or rubHabilitada is Null)"
            sSQL &= " AND (rubTipo='P' OR rubTipo='D' OR rubTipo='A')"
            .Sql = sSQL
            .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
            .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
            .Ativa()
        End With

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub

    ''' <summary>
    ''' On success, the selected person's badge fills txCracha. On failure the badge is emptied, and
    ''' txCracha_Change then clears the grid, resets the selector and drops oPessoa.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status = True Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
            If Not oPessoa Is Nothing Then
                txCracha.Text = oPessoa.Cracha
                fPessoa = True
            Else
            End If
        Else
            txCracha.Text = ""
            fPessoa = False
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the button key. Any runtime error goes to JN_ERR, which reports it and resumes
    ''' at JN_SAI to restore the arrow cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo JN_ERR

        Dim Botao As Object
        Dim oMov As New o77MovimentoApurado

        Botao = Button.Key

        If Botao = "SAI" Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        ElseIf Botao = "INCLUI" Then
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
            frEdicao.Enabled = True
            frEdicao.Caption = "Inclusão"
            ' Inclusion starts from empty fields, and the rubric can be chosen only through the
            ' picklist button enabled here.
            lblCodRub.Caption = ""
            lblRubNome.Caption = ""
            Me.txRubReferencia.Text = ""
            chkRubSoma.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            cmdRubPList.Enabled = True

            CRTBAR1.CR_SetBarra("2221100")
        ElseIf Botao = "EDITA" Then
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
            ' Editing keeps the rubric loaded by the last grid click; the picklist button is not
            ' enabled here.
            frEdicao.Enabled = True
            frEdicao.Caption = "Edição"
            CRTBAR1.CR_SetBarra("2112100")
        ElseIf Botao = "EXCLUI" Then
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
            If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") <> vbYes Then Exit Sub
            ' The rubric code label must hold a number, and it stays empty until a row is clicked
            ' or a rubric is picked; otherwise error 48 is shown.
            If Not VBLibrary.VB6Methods.IsNumeric6(lblCodRub.Caption) Then
                Dim iErr As Short
                iErr = CR77Lib.oErr.CR_ExibeErros(48, "", 16, "Crítica", 1)
                Exit Sub
            End If

            oCadMov.RemoveRubrica(oPessoa.CodPessoa, CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), lblCodRub.Caption)

            ' The simulated Cancel reloads the grid and clears the edit fields after the removal.
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        ElseIf Botao = "SALVA" Then
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
            If Not VBLibrary.VB6Methods.IsNumeric6(lblCodRub.Caption) Then
                Dim iErr As Short
                iErr = CR77Lib.oErr.CR_ExibeErros(48, "", 16, "Crítica", 1)
                Exit Sub
            End If
            ' A blank or non-numeric reference is saved as 0 instead of being rejected; for
            ' example, "abc" becomes 0.
            If Not VBLibrary.VB6Methods.IsNumeric6(txRubReferencia.Text) Then
                txRubReferencia.Text = CStr(0)
            End If
            With oMov
                .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
                .CodPessoa = oPessoa.CodPessoa
                .CodRubrica = lblCodRub.Caption
                .Referencia = CDbl(txRubReferencia.Text)
                ' Only the reference is supplied and the value is always sent as 0; Salva receives
                ' True when the sum box is checked.
                .Valor = 0
            End With
            oCadMov.Salva(oMov, chkRubSoma.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked)
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        ElseIf Botao = "CANCELA" Then
            ' Cancel is also the common end of save and delete, so this is where the grid is
            ' reloaded and the edit state is reset.
            sCarregaGrade()
            lblCodRub.Caption = ""
            lblRubNome.Caption = ""
            Me.txRubReferencia.Text = ""
            chkRubSoma.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            cmdRubPList.Enabled = False
            Me.List1.Clear()
            CRTBAR1.CR_SetBarra("1222201")
        ElseIf Botao = "IMPRIME" Then
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
            ' The competência must pass CR_fValidaCompetencia (0 means valid) and must also be
            ' exactly six characters long. Without a person, the print form gets code 0 and an
            ' empty badge.
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> 0 Then
                VBLibrary.VB6Methods.MsgBox6("Competência inválida ou faltando!", MsgBoxStyle.Critical, "Crítica")
                txCompetencia.SetFocus()
                Exit Sub
            End If
            If (Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> "" And VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) = 6) Then
                If oPessoa Is Nothing Then
                    f77ListaApuraImp.CodPessoa = 0
                    f77ListaApuraImp.Cracha = ""
                Else
                    f77ListaApuraImp.CodPessoa = oPessoa.CodPessoa
                    f77ListaApuraImp.Cracha = txCracha.Text
                End If
                f77ListaApuraImp.Compet = txCompetencia.Text
                f77ListaApuraImp.Show(0, Nothing)
            Else
                VBLibrary.VB6Methods.MsgBox6("Competência inválida ou faltando!", MsgBoxStyle.Critical, "Crítica")
                txCompetencia.SetFocus()
                Exit Sub
            End If
        End If

JN_SAI:
        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

JN_ERR:
        CR_s77ExibeMsg(Err, "Operação")
        Resume JN_SAI


    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon

        CR_s77SetLeftPos(Me, 0)

        sUsrPrivInd = L_LIB.A_Priv.LISTAAPURA

        With CRTBAR1
            .CR_MostraTitulo(HSIS.MostraTituloTBar)
            .CR_PermiteSelecao = False
            .CR_SetBarra("1222201")
        End With
        ' -1 marks that no person has been searched yet; cmdBusca replaces it with the code it
        ' finds.
        f77ListaApuraImp.CodPessoa = -1
        With PL1
            ' The picklist and the three record objects each receive the database class and a
            ' connection before any query runs.
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)

        End With

        With Me.oCadMov
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With Me.oCadOcor
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With oCadPes
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFichaRegitro
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crColaborador
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
        End With

        ' If the person selector cannot be started, the form closes at once and the rest of the
        ' setup is skipped.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If
        With Me.grGrid
            .Rows = .Height / 230
            .Row = 0
            ' With UsaRateio = 1 a fourth Lotação column is added and the description column is
            ' narrowed; both layouts add up to a width of 7790.
            If L_LIB.oRegParam.UsaRateio = 1 Then
                .Cols = 4
                .ColWidth(0) = 800
                .ColWidth(1) = 4490
                .ColWidth(2) = 1000
                .ColWidth(3) = 1500
                .Col = 3
                .Text = "Lotação"
            Else
                .Cols = 3
                .ColWidth(0) = 1200
                .ColWidth(1) = 5390
                .ColWidth(2) = 1200
            End If
            .Col = 0
            .ColAlignment(0) = 4
            .Text = "Rubrica"
            .Col = 1
            .ColAlignment(1) = 4
            .Text = "Denominação "
            .Col = 2
            .ColAlignment(2) = 4
            .Text = "Referência"
        End With
        ' Export needs the include privilege on EXPFOLHA; sCarregaGrade repeats this check each
        ' time it could enable the button.
        If Not CR_f76ChecaUsrPriv(L_LIB.A_Priv.EXPFOLHA, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then
            Me.cmdExporta.Enabled = False
        End If

        L_LIB.sGeraTabDetalhe(0)
        CR77Lib.oErr.CR_HideStaticMsg("")
        ' A digit count of 0 or less leaves the badge field's length limit unchanged.
        If L_LIB.oRegParam.CrachaNumDigitos > 0 Then
            txCracha.MaxLength = L_LIB.oRegParam.CrachaNumDigitos
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current competência and person: SomaMovimentosNovo runs first,
    ''' then Carrega returns the movements as a collection of o77MovimentoApurado. Export is
    ''' disabled at the start and re-enabled only when at least one row was written and the user
    ''' holds the EXPFOLHA privilege.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo JN_ERR
        Dim oColMov As New Collection
        Dim oMov As New o77MovimentoApurado
        Dim i As Short

        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        Me.cmdExporta.Enabled = False

        With Me.grGrid
            .Rows = 1
            .Rows = .Height / 230
        End With
        ' An empty competência or badge leaves the grid blank; otherwise oPessoa must already be
        ' set by the search or by the selector.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Or txCracha.Text = "" Then GoTo JN_SAI
        i = 0
        With oCadMov
            .SomaMovimentosNovo(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), oPessoa.CodPessoa, "", "")
            oColMov = .Carrega(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), oPessoa.Cracha, "", "", "", "", False)
            ' With no movements, a bold notice goes in the first data row and i stays 0, so export
            ' stays disabled.
            If oColMov.Count = 0 Then
                With Me.grGrid
                    .Row = 1
                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = "Ponto normal - sem ocorrências!"
                    .CellFontBold = True
                End With
            Else
                For Each oMov In oColMov
                    i = i + 1
                    With Me.grGrid
                        ' Rows grow one at a time past the visible count; with 10 rows, the tenth
                        ' movement (i = 10) raises Rows to 11.
                        If i > .Rows - 1 Then
                            .Rows = i + 1
                        End If
                        .Row = i
                        .Col = 0
                        .ColAlignment(0) = 4
                        .Text = CStr(oMov.CodRubrica)
                        .Col = 1
                        .ColAlignment(1) = 2
                        .Text = oMov.NomeRubrica
                        .Col = 2
                        .ColAlignment(2) = 7
                        .Text = VBLibrary.VB6Methods.Format6(oMov.Referencia, "#,##0.00", 0, 0)
                        If L_LIB.oRegParam.UsaRateio = 1 Then
                            .Col = 3
                            ' A lotação made of 17 "X" characters is shown as blank.
                            .Text = If(oMov.CodLotacao = VBLibrary.VB6Methods.String6(17, "X"), "", oMov.CodLotacao)
                        End If
                    End With
                    ' DoEvents keeps the form responsive while long lists are written.
                    VBLibrary.VB6Methods.DoEvents6()
                Next
            End If
        End With
        If i > 0 Then
            If Not CR_f76ChecaUsrPriv(L_LIB.A_Priv.EXPFOLHA, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then
                Me.cmdExporta.Enabled = False
            Else
                Me.cmdExporta.Enabled = True
            End If
        End If

JN_SAI:
        fLoading = False
        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

JN_ERR:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume JN_SAI
        Resume

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored while the person and the movement object are released.
        On Error Resume Next

        oPessoa = Nothing
        oCadMov = Nothing
        CR_s77SetLeftPos(Me, 1)
    End Sub

    ''' <summary>
    ''' Clicking the header or an empty line acts as Cancel. Otherwise the row's code, name and
    ''' reference are copied into the edit frame under fLoading, its occurrences are listed, the
    ''' whole row is highlighted and the toolbar switches to view mode.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With Me.grGrid
            .Col = 0
            If .Row = 0 OrElse .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
                Exit Sub
            End If
            fLoading = True
            Me.lblCodRub.Caption = .Text
            .Col = 1
            Me.lblRubNome.Caption = .Text
            .Col = 2
            Me.txRubReferencia.Text = .Text

            sBuscaOcorrencias()
            .Col = 0
            .ColSel = .Cols - 1
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBVisualiza)
            fLoading = False
        End With
    End Sub

    ''' <summary>
    ''' Fills List1 with the occurrences linked to the rubric in lblCodRub, each written as its code
    ''' padded to two digits, a hyphen and its description; code 5 becomes "05-" followed by the
    ''' text.
    ''' </summary>
    Private Sub sBuscaOcorrencias()
        Dim col As New Collection
        Dim oOcor As o77Ocorrencia
        Me.List1.Clear()
        col = oCadOcor.OcorrenciasAssociadas(lblCodRub.Caption)
        For Each oOcor In col
            Me.List1.AddItem(VBLibrary.VB6Methods.Format6(oOcor.Codigo, "0#", 0, 0) & "-" & oOcor.Descricao, -1)
        Next oOcor
    End Sub

    ''' <summary>
    ''' A confirmed picklist choice fills the rubric code and name; in either case the cursor set by
    ''' cmdRubPList_Click is restored.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Me.lblCodRub.Caption = CStr(PL1.Retorno1)
            Me.lblRubNome.Caption = CStr(PL1.Retorno2)
        End If
        MyBase.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    ''' <summary>
    ''' Emptying the badge clears the grid, resets the person selector and drops the current person,
    ''' so a new search is needed.
    ''' </summary>
    Private Sub txCracha_Change() Handles txCracha.Change
        If txCracha.Text = "" Then
            With Me.grGrid
                .Rows = 1
                .Rows = .Height / 230
            End With
            CRMATR1.CR_Reset()
            oPessoa = Nothing
        End If

    End Sub

    Private Sub txRubReferencia_Change() Handles txRubReferencia.Change
        ' A user edit of the reference switches the toolbar. Cancel and Include also clear this
        ' field, but each sets its own bar afterwards.
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("2111100")
        End If
    End Sub

    Private Sub txRubReferencia_KeyPress(ByRef KeyAscii As Short) Handles txRubReferencia.KeyPress
        ' The period key (ASCII 46) is discarded, so a dot cannot be typed into the reference.
        If KeyAscii = 46 Then
            KeyAscii = 0
            Exit Sub
        End If
    End Sub
#End Region

End Class
