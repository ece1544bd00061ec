' A form that lists folha records for a competence range in the grid grCot, lets the user tick
' rows and choose a rubric group and a scope, then prints a summary through a Crystal report.
' cmdBuscaFolhas_Click fills the grid from o77ParametroCalculo, and grCot_Click toggles a picOk
' picture in column 2 as the tick mark. The shared picklist PL1 is opened by cmdPLst_Click and
' answers in PL1_Change, which stores the chosen lotação, cost center or group in form fields.
' sImprime reads the ticked rows back into the vt arrays and builds the selection formula and the
' numbered report formulas from the fields and option buttons. The option click handlers keep the
' enabled state of dependent options consistent before printing.
Imports VBLibrary
Imports System.Math
Imports CRCustom80
Imports CRCnxMgr80
Imports CRLib80
Imports CtrPto.CR77Lib

Friend Class F77ResumosGrupoRubircasPto
    Inherits VB6Form

    '*********************
    '---- Declaração ----*
    '*********************

    Dim oGrupam As New o76Grupamento
    Dim lsDtCompet As String = ""
    Dim llCompetencia As Integer
    ''' <summary>
    ''' The vt arrays are resized by sImprime to the number of ticked grid rows; slot 0 stays empty
    ''' and data sits in slots 1 to the count, one folha per slot and in the same slot across all
    ''' arrays.
    ''' </summary>
    Dim vtCodFolha() As String
    Dim vtCompetencia() As Integer
    Dim vtCodFolhaSec() As String
    Dim vtDtInicVigencia() As Object
    Dim vtDtFimVigencia() As Object
    Dim vtTpFol() As Short
    Dim vtCaracFolha() As Short
    ''' <summary>
    ''' Lotação code last accepted from the picklist; cleared again when the access check in
    ''' PL1_Change fails.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' Group code picked with picklist index 4; it feeds both the report selection formula and the
    ''' oGrupam subgroup query.
    ''' </summary>
    Dim wgCodGrupo As Short
    Dim nroPrm As Short
    Dim nroPrmCC As Short
    ''' <summary>
    ''' CgcFormat, CgcMask, CeiFormat and CeiMask are passed to CR_fGetMascEdicao in sImprime before
    ''' the format strings are scanned character by character.
    ''' </summary>
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim CeiMask As String = ""
    Dim CeiFormat As String = ""
    ''' <summary>
    ''' Replaced by a fresh instance in Form_Load; sImprime sets its selection formula, formulas and
    ''' report file on each print.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim sLotacAcm As String = ""
    ''' <summary>
    ''' Set from the cost center picklist as the code wrapped in single quotes; sGPSAcm takes the
    ''' raw value of picklist index 6.
    ''' </summary>
    Dim sCCustAcm As String = ""
    Dim sGPSAcm As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        Me.OptAb = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.OptAb_001, Me.OptAb_000})
        Me.optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optOpc_000, Me.optOpc_001, Me.optOpc_002, Me.optOpc_003})
        Me.txDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {Me.txDataPgto_000, Me.txDataPgto_001})
        Me.txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {Me.txeCompet_000, Me.txeCompet_001})
        Me.cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPLst_003, Me.cmdPLst_000, Me.cmdPLst_004})
        Me.opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opCriQbr_000, Me.opCriQbr_002})
        Me.opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opOrdem_003, Me.opOrdem_002, Me.opOrdem_001, Me.opOrdem_000})
        Me.opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opRes_000, Me.opRes_001, Me.opRes_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    '*******************
    '----- Eventos ----*
    '*******************

    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click

        ' Refills grCot with every folha whose competence lies between the two entered
        ' competences, one folha per row starting at row 1 below the header.
        Dim oParam As New o77ParametroCalculo
        Dim iRetorno, iTipoFol As Short
        Dim iCompetIni, iCompetFin As Integer
        Dim nLacoC As Short

        ' CR_fValidaCompetencia returns nonzero for an invalid entry; focus goes back to the
        ' faulty box so the query never runs with a bad range.
        If oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> 0 Then
            iRetorno = oErr.CR_Msg(535, 16, "Crítica")
            txeCompet(0).SetFocus()
            Exit Sub
        End If
        If oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> 0 Then
            iRetorno = oErr.CR_Msg(535, 16, "Crítica")
            txeCompet(1).SetFocus()
            Exit Sub
        End If

        ' Takes characters 1-4 and 6-7 of the "####/##" mask text, skipping the slash, so a
        ' YYYY/MM entry becomes the integer YYYYMM used by the query.
        iCompetIni = Val(Mid(txeCompet(0).Text, 1, 4) + Mid(txeCompet(0).Text, 6, 2))
        iCompetFin = Val(Mid(txeCompet(1).Text, 1, 4) + Mid(txeCompet(1).Text, 6, 2))

        ' The handler is installed only after validation, so the early exits above never reach
        ' TrataSaida.
        On Error GoTo TrataErros

        MousePointer = 11

        ' Setting Rows to 1 discards every old row; the grid is then regrown to fill its visible
        ' height at 235 twips per row, for example 2350 twips gives 10 rows.
        With grCot
            .Rows = 1
            .Rows = (.Height / 235)
        End With

        With oParam
            CR77LibLogin.SetaConexao(.BD)
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CompetInicial = iCompetIni
            .CompetFinal = iCompetFin
            .IntervCompet = 1
            .ValidFolha = 0

            ' MontaSet opens the result set; Retorno stays 0 while a current record exists and
            ' LeProximo advances it.
            .MontaSet()
        End With

        ' Grid row where the next folha is written; row 0 holds the headers set in Form_Load.
        nLacoC = 1
        Do While oParam.Retorno = 0
            ' When the user-profile option is on, folhas failing the profile check jump to
            ' TrataProx so LeProximo still runs and the loop cannot stall on the same record.
            If L_PtoGeral.F_Opcoes.VincEspFolhaUsr Then
                If oModObj.CR_f76VerifPerfilFolha(oParam.CodFolha) = False Then
                    GoTo TrataProx
                End If
            End If

            grCot.Row = nLacoC
            grCot.Col = 0
            grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' The mask puts a dot between two pairs of digits, so code 101 shows as "01.01";
            ' sImprime later removes the dot again to rebuild "0101".
            grCot.Text = VB6Methods.Format6(oParam.CodFolha, "0#\.0#", 0, 0)

            grCot.Col = 1
            grCot.Text = oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, oParam.CodFolha)

            iTipoFol = oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, oParam.CodFolha)

            grCot.Col = 2
            grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' Column 2 starts blank; grCot_Click places or removes the tick picture there and
            ' sImprime selects rows by that picture only.
            grCot.Text = ""

            grCot.Col = 3
            grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' A competence YYYYMM is shown as "YYYY/MM"; sImprime splits the text at the slash to
            ' get the integer back.
            grCot.Text = VB6Methods.Format6(oParam.DataCompetencia, "000#\/0#", 0, 0)

            grCot.Col = 4
            grCot.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            grCot.Text = VB6Methods.Format6(oParam.DtInicVigencia, "dd/mm/yyyy", 0, 0)

            grCot.Col = 5
            grCot.ColAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            grCot.Text = VB6Methods.Format6(oParam.DtFimVigencia, "dd/mm/yyyy", 0, 0)

            grCot.Col = 6
            grCot.ColAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' The characteristic is stored as literal text; sImprime converts it back with
            ' CR_fCaracFolhaNum using the same folha type.
            grCot.Text = CR77Lib.CR_fCaracFolhaLit(oParam.CaracFolha, iTipoFol)

            nLacoC = nLacoC + 1
            ' After each write the grid grows so one empty row always follows the last folha.
            If nLacoC > grCot.Rows - 1 Then
                grCot.Rows = nLacoC + 1
            End If

TrataProx:
            oParam.LeProximo()
        Loop

        ' Only the denomination column gets the empty marker; column 0 stays blank so grCot_Click
        ' will not tick that row.
        If nLacoC = 1 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If

        grCot.Enabled = True

TrataSaida:
        oParam = Nothing
        grCot.Row = 1
        grCot.Col = 0

        MousePointer = 0
        Exit Sub

' A return of 5 from CR_TrataErros resumes at the statement after the failure; any other value
' leaves through TrataSaida, which restores the pointer.
TrataErros:
        iRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If iRetorno = 5 Then
            Resume Next
        End If
        Resume TrataSaida

    End Sub

    ''' <summary>
    ''' Prepares the shared picklist PL1 for the button Index and opens it; the choice comes back in
    ''' PL1_Change with the same Indice, so both methods must agree on index meanings (0 lotação, 2
    ''' economic indicators, 3 cost center, 4 rubric group).
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        MousePointer = 11

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLTodos
        ' Indice is echoed back in PL1_Change, which is how the result is routed to the right
        ' field.
        PL1.Indice = Index

        Select Case Index

            Case 0
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Single quotes in the company code are doubled so the value stays one SQL string
                ' literal; only rows with lotHabilitado=0 are offered.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            ' Economic indicators are listed without a company filter and with no alphabetical
            ' ordering.
            Case 2
                PL1.Titulo = "Indic. Econômicos"
                PL1.Campo1 = "iecCodIndicEconomico"
                PL1.Campo2 = "iecDenominacao"
                PL1.Sql = "INDIC_ECONOMICO"
                PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"

            Case 3
                PL1.Titulo = "Centro de Custo"
                PL1.Campo1 = "ccuCodCentroCusto"
                PL1.Campo2 = "ccuDenominacao"
                PL1.Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & Replace(CR77Lib.P_EmpCCusto, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                PL1.SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"

            Case 4
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"

                ' For module 20 under custom CST0080 the list is limited to groups 16 and 23.
                If (CR77LibLogin.HSIS.NroModulo = 20) And (CR77LibLogin.HSIS.CustomID = "CST0080") Then
                    PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "' and (grpCodGrupo = 16 or grpCodGrupo = 23)"
                Else
                    PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                End If

                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

        End Select

        PL1.Ativa()

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Errors from unloading or printing are ignored here; sImprime has its own handler.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Icon = CR77LibView.FMDI.Icon
        Top = 45
        Left = 45
        ' Maximizes the MDI parent window, not this form.
        CR77LibView.FMDI.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        With oGrupam
            ' The grouping object gets its connection once here; sImprime relies on it already
            ' being connected.
            CR77LibLogin.SetaConexao(.BD)
        End With

        cbGrupo.Visible = False

        ' The all-companies option optOpc(3) is offered only when CR_Restricao is 0; sImprime
        ' drops the company filter only for that option.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optOpc(3).Enabled = True
        Else
            optOpc(3).Enabled = False
        End If

        ' Seven columns: folha, denomination, tick mark, competence, start and end of vigência,
        ' characteristic; sImprime reads them back by these positions.
        grCot.Rows = (grCot.Height / 235)
        grCot.Cols = 7
        grCot.ColWidth(0) = 600
        grCot.ColWidth(1) = 3550
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 850
        grCot.ColWidth(4) = 1125
        grCot.ColWidth(5) = 1125
        grCot.ColWidth(6) = 800

        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

        grCot.Row = 0

        grCot.Col = 0
        grCot.Text = "Folha"

        grCot.Col = 1
        grCot.Text = "Denominação"

        grCot.Col = 2
        grCot.Text = "?"

        grCot.Col = 3
        grCot.Text = "Compet."

        grCot.Col = 4
        grCot.Text = "Inic. Vig."

        grCot.Col = 5
        grCot.Text = "Fim Vig."

        grCot.Col = 6
        grCot.Text = "Carac."

        ' cbFilial's ItemData holds the branch numbers used by PL1_Change and the selection
        ' formula.
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        'Inicializa o relatorio(carrega paths, nome do relatorio e titulo do preview).
        '-----------------------------------------------------------------------------
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        ' Sets the preview for Caption; sImprime repeats this call before each print.
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)
        optOpc(0).Value = True
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub
    ''' <summary>
    ''' Toggles the tick in column 2 of the clicked row, but only when column 0 holds a folha code,
    ''' so empty rows and the "&lt;tabela vazia&gt;" row can't be ticked.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click

        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 2
            ' The test compares picture object identity, the same check sImprime uses to count
            ' ticked rows, so the tick must always be picOk.Picture itself.
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                grCot.CellPicture = picOk.Picture
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 breaks by lotação, 1 by GPS and 2 by cost center; the break changes the captions of
    ''' the specific option and of the third summary level.
    ''' </summary>
    Private Sub opCriQbr_Click(ByRef Index As Short)

        ' Grouping by CPF is only offered for ordering 2 combined with the cost center break;
        ' otherwise it is switched off and cleared.
        If opOrdem(2).Value And Index = 2 Then
            ChkAgrupCPF.Enabled = True
        Else
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = False
        End If

        If Index = 0 Then
            optOpc(2).Caption = "Lotação Específica"
            opRes(2).Caption = "Lotação"
            ' A "specific" scope with no lotação (or cost center) chosen falls back to optOpc(1),
            ' so sImprime never filters on an empty code.
            If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
        ElseIf Index = 2 Then
            optOpc(2).Caption = "C.Custo Específico"
            opRes(2).Caption = "C.Custo"
            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
        ElseIf Index = 1 Then
            optOpc(2).Caption = "GPS Específica"
            opRes(2).Caption = "GPS"
        End If

        ' New page on lotação break is offered only for summary level 2, the analytic option
        ' OptAb(1) and the lotação break; the same block is repeated in opRel_Click, opRes_Click
        ' and OptAb_Click so every change re-evaluates it.
        If opRes(2).Value And OptAb(1).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

    End Sub

    Private Sub opOrdem_Click(ByRef Index As Short)
        ' Keeps ChkAgrupCPF consistent with the same rule as opCriQbr_Click.
        If opOrdem(2).Value And opCriQbr(2).Value Then
            ChkAgrupCPF.Enabled = True
        Else
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = False
        End If
    End Sub

    Private Sub opRel_Click(ByRef Index As Short)

        ' Index 1 forces the analytic option and disables the synthetic one; orderings 2 and 3 are
        ' moved to ordering 0 and disabled.
        If Index = 1 Then
            OptAb(1).Value = True
            OptAb(0).Enabled = False
            If opOrdem(2).Value Then
                opOrdem(0).Value = True
            End If
            If opOrdem(3).Value Then
                opOrdem(0).Value = True
            End If
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
        Else
            ' Orderings 2 and 3 come back only when the analytic option is the one selected.
            OptAb(0).Enabled = True
            If OptAb(1).Value Then
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            End If
        End If

        If opRes(2).Value And OptAb(1).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

    End Sub

    Private Sub opRes_Click(ByRef Index As Short)
        If opRes(2).Value And OptAb(1).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If
    End Sub
    Private Sub OptAb_Click(ByRef Index As Short)

        ' The synthetic option disables every ordering and the CPF grouping; sImprime then sends
        ' ImpNom 'N' and AnaSin 'S' to the report.
        If OptAb(0).Value = True Then
            opOrdem(0).Enabled = False
            opOrdem(1).Enabled = False
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = False
        Else
            opOrdem(0).Enabled = True
            opOrdem(1).Enabled = True
            ' In the analytic case ChkAgrupCPF is re-enabled only when ordering 2 is selected, and
            ' is reset to unchecked.
            If opOrdem(2).Value Then
                ChkAgrupCPF.Enabled = True
                ChkAgrupCPF.Value = False
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            Else
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            End If
        End If

        If opRes(2).Value And OptAb(1).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

    End Sub

    Private Sub optOpc_Click(ByRef Index As Short)

        ' Only under custom CST0003 does cbGrupo follow the all-companies option; Form_Load keeps
        ' it hidden anyway.
        If CR77LibLogin.HSIS.CustomID = "CST0003" Then

            If Index = 3 Then
                cbGrupo.Enabled = True
            Else
                cbGrupo.Enabled = False
            End If

        End If

        If Index = 0 Or Index = 3 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        End If

        ' The branch scope disables the company-level summary and moves a selected opRes(0) to
        ' opRes(1).
        If Index = 1 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            If opRes(0).Value = True Then
                opRes(1).Value = True
            End If
        End If

        ' A specific lotação, cost center or GPS scope allows only the third summary level and
        ' selects it.
        If Index = 2 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True
            opRes(2).Value = True
        End If

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Status False means the picklist was cleared; the matching field is emptied so later
        ' steps see no selection.
        If Status = False Then
            If Indice = 0 Then
                sLotac = ""
                txNomeLotacao.Text = ""
                nroPrm = 0
            ElseIf Indice = 2 Then
            ElseIf Indice = 3 Then
                txNomeCentroCusto.Text = ""
            End If
        Else
            If Indice = 0 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno1
                ' The picked lotação is checked against the user's access for the branch selected
                ' in cbFilial; on refusal message 559 is shown and the choice is undone before the
                ' specific scope is enabled.
                If Not CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, CStr(cbFilial.ItemData(cbFilial.ListIndex)), sLotac, oModObj.CR_TipoRestricao) Then
                    oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                    MousePointer = 0
                    Exit Sub

                End If
                ' A valid lotação enables and selects the specific scope so the print filters on
                ' it.
                optOpc(2).Enabled = True
                optOpc(2).Value = True
            ElseIf Indice = 1 Then
                nroPrm = PL1.Retorno1
            ElseIf Indice = 2 Then
            ElseIf Indice = 3 Then
                txNomeCentroCusto.Text = PL1.Retorno1
                ' The cost center code is trimmed and wrapped in single quotes; the specific scope
                ' is selected only when the break is by cost center.
                sCCustAcm = "'" & Trim(PL1.Retorno1) & "'"
                If opCriQbr(2).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
            ElseIf Indice = 4 Then
                ' Val turns the returned code into the group number; the denomination fills
                ' txDenomGrupo, which sImprime requires to be non-blank.
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
            ElseIf Indice = 5 Then
                nroPrmCC = PL1.Retorno1
            ElseIf Indice = 6 Then
                sGPSAcm = PL1.Retorno1
            End If
        End If

        ' Restores the pointer set to hourglass in cmdPLst_Click.
        MousePointer = 0

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Picklist errors are shown through the common handler and the busy pointer is reset.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = 0

    End Sub

    Private Sub txDataPgto_GotFocus(ByRef Index As Short)
        txDataPgto(Index).Mask = "##\/##\/####"
    End Sub

    Private Sub txeCompet_Change(ByRef Index As Short)
        If Index = 0 Then
            ' Typing the start competence copies it into the end box, so a single competence needs
            ' only one entry.
            txeCompet(1).Text = CRBiblioteca.GetTextBoxValue(txeCompet(0))
        End If
    End Sub

    Private Sub txeCompet_GotFocus(ByRef Index As Short)
        txeCompet(Index).Mask = "####\/##"
    End Sub

    Public Function fMontaFormula(ByVal pNomeBasico As String, ByVal pNroCol As Short, ByVal pTextoFormula As String) As String

        ' Utiliza em algumas impressoes.
        ' Converte numeros sql para numeros do crystal(convert(tlvalor...) = tlvalor...).
        ' tnvalor...:=Truncate( parametro - parametro: {GPS.grpCodCategoriaGPS}:=10;
        ' tlvalor...:=tlvalor... + tnvalor...

        On Error GoTo TrataErro

        Dim iLaco As Short
        Dim sFormula As String
        Dim sDigitos As String
        Dim sNroCol As String

        sFormula = "WhilePrintingRecords;"
        sDigitos = ""
        ' The column number is padded to two digits, so column 3 uses the variables tnvalor03 and
        ' tlvalor03.
        sFormula = sFormula & "numbervar tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
        sFormula = sFormula & "numbervar tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
        sFormula = sFormula & "tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ":=Truncate("

        For iLaco = 1 To VB6Methods.Len6(pTextoFormula)
            If UCase(Mid(pTextoFormula, iLaco, 1)) = "C" Then
                sFormula = sFormula & "{@" & pNomeBasico
                ' The loop counter is advanced inside the For body to consume the digits after the
                ' C, so those digits are not copied again.
                iLaco = iLaco + 1
                sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
                If VB6Methods.IsNumeric6(Mid(pTextoFormula, iLaco + 1, 1)) Then
                    iLaco = iLaco + 1
                    sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
                End If
                ' A single digit is padded to two: when the last two characters aren't numeric,
                ' the final digit is replaced by "0" plus itself, so "{@Col1" becomes "{@Col01";
                ' if pNomeBasico ends in a digit, no padding happens.
                If Not VB6Methods.IsNumeric6(Strings.Right(sFormula, 2)) Then
                    sNroCol = Strings.Right("00" & Strings.Right(sFormula, 1), 2)
                    sFormula = Strings.Left(sFormula, VB6Methods.Len6(sFormula) - 1) & sNroCol
                End If
                sFormula = sFormula & "}"
            Else
                sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
            End If
        Next iLaco

        ' Truncate to 2 decimal places; the running total then adds the truncated value, and
        ' ending with tnvalorNN makes the current truncated value the formula result.
        sFormula = sFormula & ",2);"
        sFormula = sFormula & "tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ":=tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) &
        " + tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
        sFormula = sFormula & "tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"

        fMontaFormula = sFormula

        Exit Function

TrataErro:
        fMontaFormula = ""
        Exit Function

    End Function

    Public Function fMontaFormulaEsp(ByVal pNomeBasico As String, ByVal pNroCol As Short, ByVal pTextoFormula As String) As String

        ' Utiliza em algumas impressoes.
        ' eh uma copia da fMontaFormula so q executa csql(convert(tlvalor...) = cvalor...)
        ' sem o tnvalor...:=Truncate(parametro - parametro: {GPS.grpCodCategoriaGPS}:=10;

        On Error GoTo TrataErro

        Dim iLaco As Short
        Dim sFormula As String
        Dim sDigitos As String
        Dim sNroCol As String

        sFormula = "WhilePrintingRecords;"
        sDigitos = ""
        sFormula = sFormula & "Truncate("

        For iLaco = 1 To VB6Methods.Len6(pTextoFormula)
            If UCase(Mid(pTextoFormula, iLaco, 1)) = "C" Then
                sFormula = sFormula & "{@" & pNomeBasico
                iLaco = iLaco + 1
                sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
                If VB6Methods.IsNumeric6(Mid(pTextoFormula, iLaco + 1, 1)) Then
                    iLaco = iLaco + 1
                    sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
                End If
                If Not VB6Methods.IsNumeric6(Strings.Right(sFormula, 2)) Then
                    sNroCol = Strings.Right("00" & Strings.Right(sFormula, 1), 2)
                    sFormula = Strings.Left(sFormula, VB6Methods.Len6(sFormula) - 1) & sNroCol
                End If
                sFormula = sFormula & "}"
            Else
                sFormula = sFormula & Mid(pTextoFormula, iLaco, 1)
            End If
        Next iLaco

        sFormula = sFormula & ",2);"
        fMontaFormulaEsp = sFormula

        Exit Function

TrataErro:
        fMontaFormulaEsp = ""
        Exit Function

    End Function

    ''' <summary>
    ''' Validates the input, collects the ticked folhas from grCot into the vt arrays, then builds
    ''' the selection formula and the numbered report formulas and runs ptorrgrc.rpt. Requires a
    ''' group chosen through PL1_Change and at least one ticked row.
    ''' </summary>
    Private Sub sImprime()

        Dim iCont, iLaco As Short
        Dim iLacoI As Short
        Dim iLacoC As Short
        Dim iRes, iTipoFol As Short
        Dim iRetorno As Short
        Dim sBuffer, sTit As String
        Dim sRestricao As String
        Dim sCgcMask, sCgcString As String
        Dim sCeiMask, sCeiString As String

        ' The masks are rebuilt from empty on every call, since the loops below only append.
        sCgcMask = ""
        sCeiMask = ""

        On Error GoTo TrataErro


        If (oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> 0) Then
            iRetorno = oErr.CR_Msg(535, 16, "Crítica")
            txeCompet(0).SetFocus()
            Exit Sub
        End If

        If (oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> 0) Then
            iRetorno = oErr.CR_Msg(535, 16, "Crítica")
            txeCompet(1).SetFocus()
            Exit Sub
        End If

        ' Without a group denomination there is no wgCodGrupo to filter on, so focus goes to the
        ' group picklist button.
        If Trim(txDenomGrupo.Text) = "" Then
            iRetorno = oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(4).SetFocus()
            Exit Sub
        End If

        ' A positive return from CR_fGetMascEdicao means the edit mask could not be read; printing
        ' stops with message 30 (CGC) or 31 (CEI).
        If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            iRetorno = oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        End If

        If oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
            iRetorno = oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        End If

        ' Converts at most 30 format characters into a display mask: scanning stops at the first
        ' space, '@' becomes 'X', backslashes are dropped and others are copied, so "@@.@@@" gives
        ' "XX.XXX".
        For iLaco = 1 To 30
            sCgcString = Mid(CgcFormat, iLaco, 1)
            If sCgcString = " " Then
                Exit For
            ElseIf sCgcString = "@" Then
                sCgcMask = sCgcMask & "X"
            ElseIf sCgcString = "\" Then
                'Nada
            Else
                sCgcMask = sCgcMask & Mid(CgcFormat, iLaco, 1)
            End If
        Next iLaco

        For iLaco = 1 To 30
            sCeiString = Mid(CeiFormat, iLaco, 1)
            If sCeiString = " " Then
                Exit For
            ElseIf sCeiString = "@" Then
                sCeiMask = sCeiMask & "X"
            ElseIf sCeiString = "\" Then
                'Nada
            Else
                sCeiMask = sCeiMask & Mid(CeiFormat, iLaco, 1)
            End If
        Next iLaco

        iLacoI = grCot.Rows - 1

        ' First pass only counts ticked rows so the arrays can be sized before they are filled.
        iCont = 0
        For iLaco = 1 To iLacoI
            grCot.Row = iLaco
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                iCont = iCont + 1
            End If
        Next iLaco

        ' ReDim to the count gives slots 0 to iCont; filling starts at slot 1, so slot 0 stays
        ' empty.
        ReDim vtCodFolha(iCont)
        ReDim vtCompetencia(iCont)
        ReDim vtCodFolhaSec(iCont)
        ReDim vtDtInicVigencia(iCont)
        ReDim vtDtFimVigencia(iCont)
        ReDim vtTpFol(iCont)
        ReDim vtCaracFolha(iCont)

        iCont = 0
        For iLaco = 1 To iLacoI
            grCot.Row = iLaco
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                iCont = iCont + 1

                grCot.Col = 0
                ' Rebuilds the code by dropping the dot that cmdBuscaFolhas_Click inserted, so
                ' "01.01" becomes "0101".
                iLacoC = InStr(grCot.Text, ".")
                vtCodFolha(iCont) = Strings.Left(grCot.Text, iLacoC - 1) & Strings.Right(grCot.Text, 2)
                ' sTit ends up holding "code - name" of the last ticked row and becomes the report
                ' subtitle.
                sTit = grCot.Text

                grCot.Col = 1
                sTit = sTit & " - " & grCot.Text

                grCot.Col = 3
                iLacoC = InStr(grCot.Text, "/")
                ' Splits "YYYY/MM" at the slash back into the integer YYYYMM that the report
                ' compares with fihDataCompet.
                vtCompetencia(iCont) = CInt(Strings.Left(grCot.Text, iLacoC - 1) & Strings.Right(grCot.Text, 2))

                grCot.Col = 4
                ' Dates are kept as the grid text; Year, Month and Day parse them when the
                ' selection formula is built.
                vtDtInicVigencia(iCont) = grCot.Text

                grCot.Col = 5
                vtDtFimVigencia(iCont) = grCot.Text

                grCot.Col = 6
                iTipoFol = oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, Trim(vtCodFolha(iCont)))
                vtTpFol(iCont) = iTipoFol
                vtCaracFolha(iCont) = CR77Lib.CR_fCaracFolhaNum(grCot.Text, iTipoFol)
            End If

        Next iLaco

        ' No ticked row stops with message 267; exactly one sets FlUnic to 1 for the report, more
        ' than one to 0.
        If iCont = 0 Then
            iRetorno = oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        ElseIf iCont = 1 Then
            iRes = 1
        Else
            iRes = 0
        End If

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)

        MousePointer = 11
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        sBuffer = ""
        ' The company filter is left out only for the all-companies option, which Form_Load
        ' enables only without restriction.
        If optOpc(3).Value = False Then
            sBuffer = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "' AND"
        End If

        If optOpc(1).Value = True Then
            ' ItemData of the selected branch supplies the branch number; the specific scope adds
            ' the lotação or cost center code on top of the branch.
            sBuffer = sBuffer & " {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
        ElseIf optOpc(2).Value = True Then
            If opCriQbr(0).Value = True Then
                sBuffer = sBuffer & " {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
                sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihCodLotacao} = ['" & Replace(txNomeLotacao.Text, "'", "''") & "']"
            ElseIf opCriQbr(2).Value = True Then
                sBuffer = sBuffer & " {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
                sBuffer = sBuffer & " AND {MAPA_CUSTO.mapCodCentroCusto} = ['" & Replace(txNomeCentroCusto.Text, "'", "''") & "']"
            End If
        End If

        ' Branch and specific scopes end without a joining AND, so one is added before the group
        ' condition.
        If optOpc(0).Value = False And optOpc(3).Value = False Then
            sBuffer = sBuffer & " AND "
        End If

        ' Only subgroups below 20 of the chosen group are selected.
        sBuffer = sBuffer & " {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & CStr(wgCodGrupo)
        sBuffer = sBuffer & " and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 20" ' So calcula subgr < 20 de qq jeito

        If Trim(sBuffer) <> "" And UCase(Strings.Right(Trim(sBuffer), 3)) = "AND" Then
            sBuffer = Mid(sBuffer, 1, VB6Methods.Len6(sBuffer) - 3)
        End If

        If Trim(sBuffer) <> "" Then
            sBuffer = sBuffer & " AND "
        End If

        ' Each ticked folha becomes one parenthesized condition and they are joined by OR; the
        ' first also opens an outer parenthesis closed after the loop, so two folhas give "((A) OR
        ' (B))".
        For iLaco = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
            If iLaco = 1 Then
                sBuffer = sBuffer & " (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(iLaco) & "'"
                sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & CStr(vtCompetencia(iLaco))
                ' Folhas of type 2 are matched without their vigência dates; all others must match
                ' both dates exactly.
                If vtTpFol(iLaco) <> 2 Then
                    sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" &
                    Year(vtDtInicVigencia(iLaco)) & "," & Month(vtDtInicVigencia(iLaco)) & "," &
                    DateAndTime.Day(vtDtInicVigencia(iLaco)) & ")"
                    sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" &
                    Year(vtDtFimVigencia(iLaco)) & "," & Month(vtDtFimVigencia(iLaco)) & "," &
                    DateAndTime.Day(vtDtFimVigencia(iLaco)) & ")"
                End If
                sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(vtCaracFolha(iLaco)) & ")"
            Else
                sBuffer = sBuffer & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(iLaco) & "'"
                sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & CStr(vtCompetencia(iLaco))
                If vtTpFol(iLaco) <> 2 Then
                    sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" &
                    Year(vtDtInicVigencia(iLaco)) & "," & Month(vtDtInicVigencia(iLaco)) & "," &
                    DateAndTime.Day(vtDtInicVigencia(iLaco)) & ")"
                    sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" &
                    Year(vtDtFimVigencia(iLaco)) & "," & Month(vtDtFimVigencia(iLaco)) & "," &
                    DateAndTime.Day(vtDtFimVigencia(iLaco)) & ")"
                End If
                sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(vtCaracFolha(iLaco)) & ")"
            End If
        Next iLaco

        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            sBuffer = sBuffer & ")"
        End If

        ' The payment date range is applied only when both boxes hold valid dates; one filled box
        ' alone is ignored.
        If oLib.CR_fIsDate(txDataPgto(0).Text) And oLib.CR_fIsDate(txDataPgto(1).Text) Then
            sBuffer = sBuffer & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & Year(txDataPgto(0).Text) &
            "," & Month(txDataPgto(0).Text) & "," & DateAndTime.Day(txDataPgto(0).Text) & ")"
            sBuffer = sBuffer & " AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(" & Year(txDataPgto(1).Text) &
            "," & Month(txDataPgto(1).Text) & "," & DateAndTime.Day(txDataPgto(1).Text) & "))"
        End If

        ' The restriction text for the user's branches and lotações is appended as returned, with
        ' no joining AND added here.
        sRestricao = CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sBuffer = sBuffer & sRestricao


        Report1.SelectionFormula = sBuffer

        'Passagem de formulas para o Cristal , relacao das formulas abaixo no arquivo ptorr
        '----------------------------------------------------------------------------------
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0) '0
        ' The second argument of SetFormula is the formula's slot number, shown in the trailing
        ' comments; slot numbers must match the report's formulas.
        Report1.SetFormula("DtCompetAux= '" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 1) '1
        Report1.SetFormula("Cotacao= 1", 2) '2
        Report1.SetFormula("FlUnic= " & CStr(iRes), 3) '3

        If OptAb(0).Value Then
            Report1.SetFormula("ImpNom= 'N'", 4) '4
            Report1.SetFormula("AnaSin= 'S'", 5) '5
        Else
            Report1.SetFormula("ImpNom= 'S'", 4) '4
            Report1.SetFormula("AnaSin= 'A'", 5) '5
        End If

        ' The summary level sets which of branch and lotação are printed and TpRes 0, 1 or 2.
        If opRes(0).Value Then 'Empresa
            Report1.SetFormula("ImpFil= 'N'", 6) '6
            Report1.SetFormula("ImpLot= 'N'", 7) '7
            Report1.SetFormula("TpRes= 0", 8) '8
        ElseIf opRes(1).Value Then 'Filial
            Report1.SetFormula("ImpFil= 'S'", 6) '6
            Report1.SetFormula("ImpLot= 'N'", 7) '7
            Report1.SetFormula("TpRes= 1", 8) '8
        Else 'Lotação
            Report1.SetFormula("ImpFil= 'S'", 6) '6
            Report1.SetFormula("ImpLot= 'S'", 7) '7
            Report1.SetFormula("TpRes= 2", 8) '8
        End If

        ' All three break criteria send the same EstrLot value when summarizing by the third
        ' level.
        If opRes(2).Value Then 'Lotação
            If opCriQbr(0).Value Then 'por lotação
                Report1.SetFormula("EstrLot= 1", 9) '9
                Report1.SetFormula("", 10) '10
            ElseIf opCriQbr(2).Value Then 'por centro de custo
                Report1.SetFormula("EstrLot= 1", 9) '9
                Report1.SetFormula("", 10) '10
            Else 'por gps
                Report1.SetFormula("EstrLot= 1", 9) '9
                Report1.SetFormula("", 10) '10
            End If
        Else
            Report1.SetFormula("", 9) '9
            Report1.SetFormula("", 10) '10
        End If


        ' Ordering options map to OrdemQuebra 1 to 4; with ordering 2 the CPF grouping overrides
        ' the value to 5.
        If opOrdem(0).Value Then
            Report1.SetFormula("OrdemQuebra= 1", 12) '12
        ElseIf opOrdem(1).Value Then
            Report1.SetFormula("OrdemQuebra= 2", 12) '12
        ElseIf opOrdem(2).Value Then
            Report1.SetFormula("OrdemQuebra= 3", 12) '12
            If ChkAgrupCPF.Value = 1 Then
                Report1.SetFormula("OrdemQuebra= 5", 12) '12
            End If
        Else
            Report1.SetFormula("OrdemQuebra= 4", 12) '12
        End If

        Report1.SetFormula("Titulo= '" & Replace(Trim(txDenomGrupo.Text), "'", "''") & "'", 13) '13

        ' Lists the subgroups of the chosen group; a nonzero Retorno right after MontaSet means
        ' the group has none and printing stops.
        With oGrupam
            .CodEmpresa = CR77Lib.P_EmpRubrica
            .CodGrupo = wgCodGrupo
            .TotalSet = True
            .MontaSet()
            If .Retorno <> 0 Then
                VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                MousePointer = 0
                Exit Sub
            End If
            Do While .Retorno = 0
                ' Each subgroup header goes to slot CodSubGrupo + 13, so subgroup 7 becomes
                ' "Cabec07" in slot 20; the loop stops at the first code above 20, and any record
                ' after it is not read.
                If .CodSubGrupo <= 20 Then
                    Report1.SetFormula("Cabec" & Strings.Right("00" & CStr(.CodSubGrupo), 2) & "= '" & Replace(Trim(.DenomGrupamento), "'", "''") & "'", .CodSubGrupo + 13) '14 - 33
                Else
                    Exit Do
                End If
                .LeProximo()
            Loop
        End With

        ' Uses sTit from the last ticked row, so with several folhas only that one is named.
        Report1.SetFormula("subTitulo= '" & Replace(sTit, "'", "''") & "'", 74) '74

        ' Slots 75 to 79 are set for the lotação break; the cost center break sets only slot 75,
        ' with a different formula.
        If opCriQbr(0).Value Then 'por lotação
            Report1.SetFormula("P_CstGlb = '" & CR77LibLogin.HSIS.CustomID & "'", 75) '75
            Report1.SetFormula("PosIniLot = " & CStr(0), 76) '76
            Report1.SetFormula("QtdePosLot = " & CStr(0), 77) '77
            Report1.SetFormula("NPag = " & CStr(chkPagNova.Value), 78) '78
            Report1.SetFormula("OptExporta = 0", 79) '79
        ElseIf opCriQbr(2).Value Then 'por centro de custo
            Report1.SetFormula("QuebraMO = " & CStr(0), 75) '75
        End If


        Report1.SetFormula("DesprezaFilial= 0", 80) '80
        If opCriQbr(0).Value Then 'por lotação
            Report1.SetFormula("opCriQbr = 1", 81) '81
        Else
            Report1.SetFormula("opCriQbr = 2", 81) '81
        End If

        ' The report file name is resolved through CR_f76MontaNomeExterno before running.
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptorrgrc.rpt", True, 0)

        ' Action(1) returns False when the report fails; its error code and message are shown.
        If Report1.Action(1) = False Then
            'impressao
            iRetorno = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

TrataSaida:
        MousePointer = 0
        Exit Sub

TrataErro:
        ' Error 32755 only resets the pointer and the sub ends there; every other error is shown
        ' and leaves through TrataSaida.
        If Err.Number = 32755 Then
            MousePointer = 0
        Else
            iRetorno = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
            Resume TrataSaida
        End If

    End Sub
End Class
