' Lets a user choose a payroll sheet and a person, then lists that person's entries for the typed
' competence in a four-column grid. Form_Load connects the picklist and oBcoHoras to the same
' database and sets up the person selector and the grid headers. Choosing a sheet runs through
' cmdPList_Click, PL1 and PL1_Change, which fill the sheet labels. A successful person selection
' stores lIUP and calls sBuscaRubricas, which reads those labels and txCompetencia to load the
' rows. Exibe sets the toolbar and shows the form.
Option Explicit On

Friend Class f77BancoHoras
    Inherits VBLibrary.VB6Form
    '-- Classe do Banco de Horas
    Private oBcoHoras As New o77BancoHoras
    '-- Privilegio de permissao 
    Private sUsrPrivInd As String = ""
    Private fLoading As Boolean
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    ''' <summary>
    ''' Person code from the last selector answer; set to -1 when the selection fails, and passed to
    ''' BuscaRubricas as the person filter.
    ''' </summary>
    Private lIUP As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_000})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub cmdPList_Click(ByRef Index As Short)
        With PL1
            .Tipo = CRPLst80.crEnumTipoPickList.crLista
            ' PL1 hands this index back to PL1_Change as Indice, so the handler knows which button
            ' opened the list; only index 0 is configured here.
            .Indice = Index
            If Index = 0 Then
                .Titulo = "Folhas de Pagamento"
                .Campo1 = "tflCodFolha"
                .Campo2 = "tflDenominFolha"
                ' Single quotes in the company code are doubled so they stay inside the SQL string
                ' literal, e.g. O'X becomes O''X; only sheets whose tflHabilitado is 0 or null are
                ' offered.
                .Sql = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "' AND (tflHabilitado = 0 OR tflHabilitado Is Null)"
            End If
            .Ativa()
        End With
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status Then
            ' The grid reloads on every successful selection, so a new person replaces the
            ' previous rows.
            lIUP = CRMATR1.CR_oCodPessoa

            sBuscaRubricas()
        Else
            lIUP = -1
        End If
    End Sub

    Private Sub sBuscaRubricas()
        On Error GoTo TrataErro

        Dim oColecao As New Collection
        Dim oRubrica As o77RubricaPonto
        Dim iCont As Short

        fLoading = True

        ' Competence is checked before the sheet, so a missing competence is reported first and
        ' nothing is loaded.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            CR77Lib.oErr.CR_ExibeErros(535, "", 16, "Crítica", crAvisoServidor)
            Exit Sub
        End If

        If lblCodFolha.Caption = "" Then
            VBLibrary.VB6Methods.MsgBox6("Folha de Pagamento não selecionada!", vbCritical, "Critica")
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With grGrid
            .Row = 1
            ' Cutting Rows to 1 leaves only the header row and drops old data.
            .Rows = 1
            ' The grid is re-padded with blank rows to fill its height at 230 twips per row; e.g.
            ' a height of 2300 gives 10 rows, the header plus 9 empty ones.
            .Rows = .Height / 230
        End With

        With oBcoHoras
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .CodFolha = lblCodFolha.Caption

            For Each oRubrica In .BuscaRubricas(lIUP)
                iCont = iCont + 1

                With grGrid
                    ' Rows grow only once the results pass the pre-padded blank rows; e.g. with 10
                    ' rows, the 10th entry sets Rows to 11.
                    If iCont > .Rows - 1 Then
                        .Rows = iCont + 1
                    End If
                    .Row = iCont
                    .Col = 0
                    .Text = oRubrica.CodRubrica

                    .Col = 1
                    .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
                    .Text = oRubrica.Descricao

                    .Col = 2
                    .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                    ' Numbers show two decimals with thousands grouping, e.g. 1234.5 becomes
                    ' 1,234.50 with the current locale's separators.
                    .Text = VBLibrary.VB6Methods.Format6(oRubrica.Referencia, "#,##0.00")

                    .Col = 3
                    .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                    .Text = VBLibrary.VB6Methods.Format6(oRubrica.Valor, "#,##0.00")
                End With
            Next oRubrica
        End With

SaidaRotina:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
TrataErro:
        ' Any error inside the load is shown with this caption, then control resumes at
        ' SaidaRotina so fLoading and the cursor are reset.
        CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume SaidaRotina
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "CANCELA"
                ' Puts the toolbar back in the same state that Exibe sets when the form opens.
                CRTBAR1.CR_SetBarra("1222200")
                fInclusao = False
                Call sLimpaTela()
        End Select

SaidaRotina:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume SaidaRotina
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.BancoHoras

        ' The picklist and oBcoHoras both get the login's database class and connection here,
        ' before any query runs.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        oBcoHoras.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oBcoHoras.BDConexao)

        With CRLibMatric.MATRIC
            .Cadastro = crEmpresa
            .Pessoa = crTipoFisica
            .Situacao = crSitTodas
            .Candidato = crNaoCandidato
            .PermiteSelecao = True
        End With
        ' The selector starts only after the MATRIC filters above are set.
        Call CRLibMatric.CR_fStartMATRIC(CRMATR1)

        With grGrid
            .Cols = 4
            ' Pre-sizes rows to the visible height with the same 230-twip rule that sBuscaRubricas
            ' uses when it reloads.
            .Rows = .Height / 230

            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 650
            .Text = "Rubrica"

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 5400
            .Text = "Denominação "

            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 1200
            .Text = "Referência"

            .Col = 3
            .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(3) = 1200
            .Text = "Valor"
        End With
    End Sub

    Public Sub Exibe()
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("1222200")
        ' A style of 0 opens the form modeless.
        Me.Show(0, Nothing)
    End Sub

    Private Sub sLimpaTela()

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' On Error Resume Next keeps a failure while saving the position from blocking the unload.
        CR77Lib.CR_s77SetLeftPos(Me, 1)
    End Sub

    Private Sub PL1_Change(ByVal Indice As System.Int16, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Select Case Indice
                Case 0
                    ' These labels hold the sheet code and name that sBuscaRubricas reads as
                    ' CodFolha.
                    lblCodFolha.Caption = PL1.Retorno1
                    lblNomeFolha.Caption = PL1.Retorno2
            End Select
        End If

        ' The cursor is reset whether or not a choice was made.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As System.Int16, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

End Class
