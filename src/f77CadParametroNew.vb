' Edits the time-clock module's 78 numbered parameters and a set of per-union overrides. The grid
' first shows placeholder values, then the values oCadParam loads for code "000" or for the
' current company, as chosen in optAbrang. A grid click stores the parameter number in
' lblNumero.Caption, which the toolbar handler, the editor loader and the picklist callback all
' read. EDITA fills a text, checkbox or path editor, and SALVA validates by code, writes through
' oCadParam.Edita, refreshes oRegParam and audits. The widened panel reads and rewrites
' CPA_PARAMETRO_SIND rows directly for the union chosen in GridSind.
Imports VB = Microsoft.VisualBasic
Imports CR77Lib
Imports CR77LibRelats
Imports CR77Tel
Imports CR77LibLogin
Imports ADODB
Imports System.Windows.Forms

''' <summary>
''' vParam is filled in Form_Load and supplies the name, description and default for each parameter
''' number from 1 to 78; index 0 is never filled.
''' </summary>
Friend Class f77CadParametroNew
    Inherits VBLibrary.VB6Form
    '========================================================================================================================
    '   MÓDULO: PONTO ELETRÔNICO
    '
    '   DATA          : FEVEREIRO DE 2003
    '------------------------------------------------------------------------------------------------------------------------
    Private Const CPTO_NROPARAM As Short = 78
    ''' <summary>
    ''' Loads and saves parameters: Carrega fills its Parametros collection for a company code and a
    ''' parameter number, and Edita writes one o77Parametro.
    ''' </summary>
    Private oCadParam As New o77CadParametro
    ''' <summary>
    ''' One parameter object is reused by every save in the SALVA branch; all four of its fields are
    ''' overwritten before each call to oCadParam.Edita.
    ''' </summary>
    Private oParam As New o77Parametro
    ''' <summary>
    ''' Report manager whose preview dimensions are set from the form title in Form_Load.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Privilege key read from A_Priv.Parametros in Form_Load and passed to CR_f76ChecaUsrPriv
    ''' before every write, edit and print action.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills the editors, so the change and click handlers leave the toolbar state
    ''' alone; each routine that sets it clears it again on its exit label.
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
    ''' <summary>
    ''' Records the selection mode passed to Exibe.
    ''' </summary>
    Private fModoExibe As Boolean
    '
    '-----------------------------------------------------------------------------------
    '   PRIVATE DECLARATIONS
    '-----------------------------------------------------------------------------------
    '
    Private vParam(78) As TD_PtoParam
    Public Event Selecao(ByVal oParam As o77Parametro)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optAbrang = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrang_001, optAbrang_000})
        txParam = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)(New VBLibrary.VB6TextBox() {txParam_033, txParam_032, txParam_024, txParam_023, txParam_008, txParam_009, txParam_012, txParam_010, txParam_004, txParam_011})
        Me.ObjectIsInitializing = False
    End Sub

    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        '
        '   Exibição do título da barra
        '
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Entry point for showing the form. It sets the toolbar title, whether selection is allowed
    ''' and the initial toolbar state, fills the parameter grid, and only then shows the form.
    ''' </summary>
    Public Sub Exibe(Optional ByVal ModoSelecao As Boolean = False)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("0202200")
        fModoExibe = ModoSelecao
        sCarregaParametros()
        Me.Show()
    End Sub


    Private Sub cbDesc_GotFocus() Handles cbDesc.GotFocus
        ' Shows the help text for parameter 22, which the union panel edits through this Não/Sim
        ' combo instead of a txParam box.
        lblDesc.Caption = "INTERVALO EM DIAS SEM JORNADA: Desconta o intervalo nos dias sem jornada quando as horas trabalhadas excederem o valor informado. Padrão é NÃO."
    End Sub

    Private Sub chkValor_Click() Handles chkValor.Click
        ' The toolbar is marked as changed only for user clicks; changes made in code while
        ' fLoading is set are ignored.
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
        End If
    End Sub

    ''' <summary>
    ''' Removes every override row stored for the union selected in GridSind and empties the txParam
    ''' boxes; it needs write privilege and an enabled Frame2.
    ''' </summary>
    Private Sub cmdExclui_Click() Handles cmdExclui.Click
        Dim Sql As String = ""
        Dim ctrleControles

        If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.vbPrivGravar, 0) = False Then
            Exit Sub
        End If

        ' Frame2 is enabled only by GridSind_Click, so a disabled frame means no union row has
        ' been chosen yet.
        If Frame2.Enabled = False Then
            VBLibrary.VB6Methods.MsgBox6("Selecione um sindicato", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
            Exit Sub
        End If

        ' The union code comes from column 0 of the selected GridSind row, with single quotes
        ' doubled before it goes into the SQL text.
        Sql = "delete from CPA_PARAMETRO_SIND where sindicato ='" & Replace(GridSind.TextMatrix(GridSind.RowSel, 0), "'", "''") & "'"

        HSIS.BDConexao.Execute(Sql)
        ' Only text boxes whose name contains txParam are cleared; cbDesc keeps its current
        ' choice.
        For Each ctrleControles In Controls6
            If TypeOf ctrleControles Is VBLibrary.VB6TextBox Then
                If ctrleControles.Name.ToString.Contains("txParam") Then
                    ctrleControles.text = ""
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Opens the PL1 picklist of enabled rubrics of type P, D or A for the P_EmpRubrica company;
    ''' the chosen code comes back through PL1_Change into txValor. The button is made visible only
    ''' while parameter 5 is being edited.
    ''' </summary>
    Private Sub cmdPLRub_Click() Handles cmdPLRub.Click
        Dim sFROM As String = ""

        ' The hourglass stays on until PL1_Change or PL1_TrapError restores the arrow.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.Tipo = (0)
        PL1.Indice = (0)
        PL1.Titulo = "Rubricas"
        PL1.Campo1 = ("rubCodigoRubrica")
        PL1.Campo2 = ("rubDenominacao")
        ' Quotes in P_EmpRubrica are doubled; PL1 receives this table-and-filter text separately
        ' from the two ORDER BY clauses.
        sFROM = "RUBRICA WHERE " & "rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
        sFROM = sFROM & " AND (rubHabilitada=0 or rubHabilitada is Null)"
        sFROM = sFROM & " AND (rubTipo='P' OR rubTipo='D' OR rubTipo='A')"
        PL1.Sql = (sFROM)
        PL1.SqlOrdCod = " ORDER BY rubCodigoRubrica ASC"
        PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Saves the overrides of the selected union. It clamps the boxes and fills blanks with
    ''' defaults, rejects incomplete night-hours and no-workday settings, then replaces all
    ''' CPA_PARAMETRO_SIND rows for that union with one row per txParam box plus one row for code
    ''' 22.
    ''' </summary>
    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        Dim sinalizador As Boolean
        Dim sql As String = ""
        Dim ctrleControles

        If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.vbPrivGravar, 0) = False Then
            Exit Sub
        End If

        If Frame2.Enabled = False Then
            VBLibrary.VB6Methods.MsgBox6("Selecione um sindicato", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
            Exit Sub
        End If

        ' Tolerance boxes 4, 10, 11 and 12 are raised to at least 5; Val of non-numeric text is 0,
        ' so a blank box or "abc" also becomes 5.
        If Val(txParam(4).Text) < 5 Then
            txParam(4).Text = 5
        End If

        If Val(txParam(10).Text) < 5 Then
            txParam(10).Text = 5
        End If

        If Val(txParam(11).Text) < 5 Then
            txParam(11).Text = 5
        End If

        If Val(txParam(12).Text) < 5 Then
            txParam(12).Text = 5
        End If

        ' Blank boxes get defaults before the range checks run: box 8 blank becomes "10" and box 9
        ' blank becomes "5", matching the vParam defaults.
        If txParam(8).Text = "" Then
            txParam(8).Text = "10"
        End If
        If txParam(9).Text = "" Then
            txParam(9).Text = "5"
        End If
        If txParam(23).Text = "" Then
            txParam(23).Text = "0"
        End If
        If txParam(24).Text = "" Then
            txParam(24).Text = "0"
        End If

        If txParam(32).Text = "" Then
            txParam(32).Text = "0"
        End If
        If txParam(33).Text = "" Then
            txParam(33).Text = "0"
        End If

        ' Out-of-range values are reset silently, not rejected: 75 in box 8 becomes 10, and 12 in
        ' box 9 becomes 5.
        If Val(txParam(8).Text) < 0 Or Val(txParam(8).Text) > 60 Then
            txParam(8).Text = 10
        End If

        If Val(txParam(9).Text) < 0 Or Val(txParam(9).Text) > 10 Then
            txParam(9).Text = 5
        End If

        ' When cbDesc is Sim (index 1), both the worked-hours threshold (23) and the interval to
        ' deduct (24) must be nonzero, or nothing is saved.
        If cbDesc.ListIndex = 1 AndAlso (Val(txParam(23).Text) = 0 Or Val(txParam(24).Text) = 0) Then
            VBLibrary.VB6Methods.MsgBox6("Informe os parâmetros de Horas trabalhadas e Intervalo a ser descontado para os dias sem jornada.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
            Exit Sub
        End If

        ' Boxes 32 and 33 hold minutes of the day, so they must be within 0 to 1440; the check
        ' further down also rules out 0, which leaves 1 to 1440 as the accepted range.
        If Val(txParam(32).Text) < 0 Or Val(txParam(32).Text) > 1440 Then
            VBLibrary.VB6Methods.MsgBox6("O valor deve estar entre 0 e 1440 minutos.")
            Exit Sub
        End If

        If Val(txParam(33).Text) < 0 Or Val(txParam(33).Text) > 1440 Then
            VBLibrary.VB6Methods.MsgBox6("O valor deve estar entre 0 e 1440 minutos.")
            Exit Sub
        End If

        ' Because blank boxes 32 and 33 were set to "0" above, an empty night-hours start or end
        ' is caught here.
        If Val(txParam(32).Text) = 0 Or Val(txParam(33).Text) = 0 Then
            VBLibrary.VB6Methods.MsgBox6("Informe nos parâmetros o início e fim do Horário Noturno", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
            Exit Sub
        End If

        ' Set to True once at least one box row has been inserted; it gates the extra row for code
        ' 22.
        sinalizador = False


        ' The old rows are deleted first, so each code is stored only once for the union after the
        ' inserts.
        sql = "delete from CPA_PARAMETRO_SIND where sindicato ='" & Replace(GridSind.TextMatrix(GridSind.RowSel, 0), "'", "''") & "'"

        HSIS.BDConexao.Execute(sql)
        For Each ctrleControles In Controls6
            If TypeOf ctrleControles Is VBLibrary.VB6TextBox Then
                If ctrleControles.Name.ToString.Contains("txParam") Then
                    ' Each row is (code, union, value). The box's Index is its parameter number,
                    ' and Str(Val(text)) turns "12" into " 12" and any non-numeric text into " 0".
                    sql = "Insert into CPA_PARAMETRO_SIND values (" & ctrleControles.Index & ",'" & Replace(GridSind.TextMatrix(GridSind.RowSel, 0), "'", "''") & "'," _
                    & Str(Val(ctrleControles.Text)) & ")"
                    HSIS.BDConexao.Execute(sql)
                    sinalizador = True
                End If
            End If
        Next

        If sinalizador = True Then

            ' Code 22 has no text box; its value is the combo index, 0 for Não and 1 for Sim.
            sql = "Insert into CPA_PARAMETRO_SIND values (22,'" & Replace(GridSind.TextMatrix(GridSind.RowSel, 0), "'", "''") & "'," _
            & cbDesc.ListIndex & ")"


            HSIS.BDConexao.Execute(sql)
        End If
    End Sub

    ''' <summary>
    ''' Toggles between the narrow width 6960 set in Form_Load and the wide width 13860 that reveals
    ''' the union panel; cbDesc and the union list are reloaded only when the form widens.
    ''' </summary>
    Private Sub cmdSindicato_Click() Handles cmdSindicato.Click
        Dim Sql As String = ""
        Dim Rs As ADODB.Recordset
        Dim Qt As Short

        If Width = 13860 Then
            Width = 6960
        Else
            Width = 13860

            ' The item index doubles as the stored value of code 22, so Não must stay at index 0
            ' and Sim at index 1.
            cbDesc.Clear()
            cbDesc.AddItem("Não", 0)
            cbDesc.AddItem("Sim", 1)
            cbDesc.ListIndex = 0

            With GridSind
                .Cols = 2

                .Row = 0
                .Col = 0
                .ColAlignment(0) = 2
                .ColWidth(0) = 800
                .Text = "Código"
                .Col = 1
                .ColAlignment(1) = 2
                .ColWidth(1) = 5100
                .Text = "Denominação"

                ' Row 0 is the header; the grid starts with one data row and grows as records
                ' arrive.
                .Rows = 2

                ' Only unions whose sinHabilitado is null or different from 1 are listed.
                Sql = "Select sinCodSindicato, sinNomeSindicato from sindicato where sinHabilitado is null or sinHabilitado <> 1"

                Rs = HSIS.BDConexao.Execute(Sql, , 0)

                If Not (Rs.EOF) Then

                    Qt = 0
                    Do While Not (Rs.EOF)

                        Qt = Qt + 1

                        ' A row is added only when the counter passes the last existing row: the
                        ' first record fills row 1, and the second sets Rows to 3 and fills row 2.
                        If Qt > .Rows - 1 Then
                            .Rows = Qt + 1
                        End If

                        .Row = Qt
                        .Col = 0
                        .Text = Rs.Fields("sinCodSindicato").Value

                        .Col = 1
                        .Text = Rs.Fields("sinNomeSindicato").Value

                        Rs.MoveNext()
                    Loop
                End If
                Rs.Close()
            End With

        End If
    End Sub

    ''' <summary>
    ''' Browse button of the path editor. For the rubric-list parameters it opens the rubric
    ''' picklist, whose choices PL1_Change appends to TxtCaminho. For any other parameter it opens
    ''' frmSelDir, starting at HSIS.DiretorioTemp, with this form passed as its Form.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim sFROM As String = ""

        ' lblNumero.Caption holds the selected parameter number as text. The same twelve codes are
        ' tested in PL1_Change, so both lists must change together.
        If lblNumero.Caption = 37 Or lblNumero.Caption = 38 Or lblNumero.Caption = 39 Or lblNumero.Caption = 40 Or lblNumero.Caption = 45 Or _
            lblNumero.Caption = 46 Or lblNumero.Caption = 53 Or lblNumero.Caption = 54 Or lblNumero.Caption = 55 Or lblNumero.Caption = 56 Or _
            lblNumero.Caption = 57 Or lblNumero.Caption = 58 Then
            PL1.Tipo = (0)
            PL1.Indice = (0)
            PL1.Titulo = "Rubricas"
            PL1.Campo1 = ("rubCodigoRubrica")
            PL1.Campo2 = ("rubDenominacao")
            sFROM = "RUBRICA WHERE " & "rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
            sFROM = sFROM & " AND (rubHabilitada=0 or rubHabilitada is Null)"
            sFROM = sFROM & " AND (rubTipo='P' OR rubTipo='D' OR rubTipo='A')"
            PL1.Sql = (sFROM)
            PL1.SqlOrdCod = " ORDER BY rubCodigoRubrica ASC"
            PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
            PL1.Ativa()
        Else
            My.Forms.frmSelDir.Diretorio = HSIS.DiretorioTemp
            My.Forms.frmSelDir.Form = Me
            My.Forms.frmSelDir.Show()
        End If

    End Sub

    ''' <summary>
    ''' Dispatches the toolbar buttons by their Key. SAI and SALVA both refresh the global oRegParam
    ''' from CR_f77GetParamPonto so that other screens read current values. Errors jump to CS_ERR,
    ''' which reports them and resumes at CS_SAI to restore the cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo CS_ERR

        Dim sValor As String = ""
        Dim iPARAM As Short
        Dim sTexto As String = ""
        Dim vBtn As Object

        ' Val of an empty caption is 0, which matches none of the per-code checks below.
        iPARAM = Val(lblNumero.Caption)

        vBtn = Button.Key

        Select Case vBtn
            Case "SAI" '===================================================================================
                ' Reloads the company's parameters into oRegParam before the form unloads.
                oRegParam = CR_f77GetParamPonto(HSIS.CodEmpresa)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA" '=================================================================================
                ' Editing needs write privilege; sCarregaObjeto then fills the editor for the
                ' number in lblNumero.Caption.
                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.vbPrivGravar, 0) = False Then Exit Sub
                frEdicao.Enabled = True
                frEdicao.Caption = "Edita"
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("0201100")

            Case "SALVA"
                ' Saving is refused while bTelaAberta is True.
                If bTelaAberta = True Then
                    VBLibrary.VB6Methods.MsgBox6("Feche todas as telas para poder editar os parâmetros", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
                    Exit Sub
                End If

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.vbPrivGravar, 0) = False Then Exit Sub

                ' Per-code validation. Some cases correct the value and carry on; others show a
                ' message and Exit Sub without saving.
                Select Case iPARAM
                    Case 1
                        ' Parameter 1: non-numeric text becomes 10, and any value above 20 raises
                        ' error 965 and puts focus back in the box.
                        If VBLibrary.VB6Methods.IsNumeric6(txValor.Text) = False Then
                            txValor.Text = 10
                        End If
                        If Val(txValor.Text) > 20 Then
                            oErr.CR_ExibeErros(965, "", 16, "Crítica", 1)
                            txValor.SetFocus()
                            Exit Sub
                        End If
                    Case 3
                        ' Parameter 3 asks for confirmation, and answering No cancels the save.
                        If VBLibrary.VB6Methods.MsgBox6("ATENÇÃO : Em caso de troca do período de ponto, todos os arquivos legais (ACJEF e AFD-T) devem ser gerados antes da mudança." & vbNewLine & "Deseja continuar ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    ' Tolerances 4, 11 and 12 are raised to 5. TolerânciasSoma20 receives the
                    ' value as typed, or 0 when it is not numeric, before the raise, and warns
                    ' when the four tolerances add up to less than 20.
                    Case 4, 11, 12
                        If VBLibrary.VB6Methods.IsNumeric6(txValor.Text) = False Then
                            Call TolerânciasSoma20(iPARAM, 0)
                            txValor.Text = 5
                        End If
                        If Val(txValor.Text) < 5 Then
                            Call TolerânciasSoma20(iPARAM, Val(txValor.Text))
                            txValor.Text = 5
                        End If
                    Case 10
                        ' For the one CustomID tested here, parameter 10 skips the minimum of 5
                        ' and the tolerance-sum warning.
                        If HSIS.CustomID <> "CST0002" Then
                            If VBLibrary.VB6Methods.IsNumeric6(txValor.Text) = False Then
                                Call TolerânciasSoma20(iPARAM, 0)
                                txValor.Text = 5
                            End If
                            If Val(txValor.Text) < 5 Then
                                Call TolerânciasSoma20(iPARAM, Val(txValor.Text))
                                txValor.Text = 5
                            End If
                        End If
                    Case 7
                        ' Parameter 7 accepts only 0 to 3; anything else stops the save.
                        If Val(txValor.Text) < 0 Or Val(txValor.Text) > 3 Then
                            VBLibrary.VB6Methods.MsgBox6("Valor deve ser 0, 1, 2 ou 3.", MsgBoxStyle.Critical, "Crítica")
                            Exit Sub
                        End If
                    ' Parameter 8 is reset to 10 outside 0 to 60, and parameter 9 to 5 outside 0
                    ' to 10; in both cases the save continues.
                    Case 8
                        If Val(txValor.Text) < 0 Or Val(txValor.Text) > 60 Then
                            txValor.Text = 10
                        End If
                    Case 9
                        If Val(txValor.Text) < 0 Or Val(txValor.Text) > 10 Then
                            txValor.Text = 5
                        End If
                    Case 13, 30, 31
                        ' A path made only of spaces is stored as an empty string.
                        If Trim(TxtCaminho.Text) = "" Then
                            TxtCaminho.Text = ""
                        End If
                    Case 14
                        ' Parameter 14 outside 10 to 120 minutes is reset to 10 rather than
                        ' rejected.
                        If Val(txValor.Text) < 10 Or Val(txValor.Text) > 120 Then
                            txValor.Text = 10
                        End If
                    Case 15
                        ' Parameter 15 only shows a notice, and the save continues.
                        VBLibrary.VB6Methods.MsgBox6("Em caso de alteração do parâmetro, o módulo deve ser reiniciado.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
                    Case 20
                        ' Parameter 20 above 60 days stops the save.
                        If Val(txValor.Text) > 60 Then
                            VBLibrary.VB6Methods.MsgBox6("O valor deve estar entre 0 e 60 dias.")
                            Exit Sub
                        End If
                    Case 21
                        ' Parameter 21 accepts up to 2. On confirmation, the occurrence rows are
                        ' deleted at once, before the parameter itself is written, and the change
                        ' is audited with today's date.
                        If Val(txValor.Text) > 2 Then
                            VBLibrary.VB6Methods.MsgBox6("O valor informado deve ser 0 - Sindicato / 1 - Tipo de Pessoa / 2 - Lotação")
                            Exit Sub
                        Else
                            If VBLibrary.VB6Methods.MsgBox6("ATENÇÃO : Em caso de troca de abrangência, todas as ocorrências específicas por Sindicato/Tipo Pessoa/Lotação serão excluidas." & vbNewLine & "As ocorrências de usuário não serão excluidas." & vbNewLine & "Deseja continuar ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Exit Sub
                            Else
                                ' Only rows whose SINDICATO is 'XXX' and whose TpPessoa is 'XX'
                                ' are kept; a row that differs in either column is deleted.
                                sTexto = "delete from cpa_ocorrencia where SINDICATO <> 'XXX' or TpPessoa <> 'XX'"
                                HSIS.BDConexao.Execute(sTexto)
                                oAudit.CR_Registra("Alteração de abrangência em " & Today)
                            End If
                        End If
                    Case 26
                        ' Parameter 26 above 30 days stops the save.
                        If Val(txValor.Text) > 30 Then
                            VBLibrary.VB6Methods.MsgBox6("O valor deve estar entre 0 e 30 dias.")
                            Exit Sub
                        End If

                    Case 32, 33
                        ' Night-hours start and end (32 and 33) are minutes of the day and must
                        ' lie within 0 to 1440.
                        If Val(txValor.Text) < 0 Or Val(txValor.Text) > 1440 Then
                            VBLibrary.VB6Methods.MsgBox6("O valor deve estar entre 0 e 1440 minutos.")
                            Exit Sub
                        End If


                End Select

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' Chooses the editor that holds the value. Each number from 1 to 78 appears in
                ' exactly one of these groups, and the groups match the editors that
                ' sCarregaObjeto shows.
                Select Case Val(lblNumero.Caption)
                    Case 1, 3, 4, 5, 7, 8, 9, 10, 11, 12, 14, 20, 21, 23, 24, 26, 29, 32, 33, 43, 44, 48, 49, 62, 66, 67, 69, 75, 78
                        ' Val normalises the text: "12abc" is stored as "12", and an empty box as
                        ' "0".
                        sValor = Val(txValor.Text)
                    Case 2, 6, 15, 16, 17, 18, 19, 22, 25, 27, 28, 34, 35, 41, 42, 47, 50, 51, 52, 59, 60, 61, 63, 64, 65, 68, 70, 71, 72, 73, 74, 76, 77
                        ' The checkbox state is stored as its value converted to text.
                        sValor = chkValor.Value
                    Case 13
                        ' Parameter 13 may not be the working directory; the two are compared
                        ' after trimming and without regard to case, and a match skips the save by
                        ' jumping to CS_SAI.
                        If UCase(Trim(TxtCaminho.Text)) = UCase(HSIS.DiretorioTemp) Then
                            VBLibrary.VB6Methods.MsgBox6("Diretório de coleta das marcações não pode ser o mesmo diretório de trabalho", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
                            GoTo CS_SAI
                        End If
                        sValor = Trim(TxtCaminho.Text)
                    ' Path and rubric-list parameters are stored as the trimmed text, for example
                    ' "101,205" for a list built with the picklist.
                    Case 30, 31, 36, 37, 38, 39, 40, 45, 46, 53, 54, 55, 56, 57, 58
                        sValor = Trim(TxtCaminho.Text)
                End Select

                With oParam
                    ' The first option saves under company code "000" and the second under the
                    ' current company, the same rule sCarregaParametros and sCarregaObjeto use
                    ' when loading.
                    If optAbrang(0).Value = True Then
                        .CodEmpresa = "000"
                    Else
                        .CodEmpresa = HSIS.CodEmpresa
                    End If
                    ' The stored description is the parameter's name from vParam, and the code is
                    ' the caption text.
                    .Descricao = vParam(lblNumero.Caption).Nome
                    .Codigo = lblNumero.Caption
                    .Valor = sValor
                End With

                oCadParam.Edita(oParam)

                ' Refreshes oRegParam after the write, so the rest of the module reads the new
                ' value.
                oRegParam = CR_f77GetParamPonto(HSIS.CodEmpresa)

                oAudit.CR_Registra("Cad. Parametros/Edita/Param: " & lblNumero.Caption & " Valor: " & sValor & " Empresa " & oParam.CodEmpresa)

                ' Presses the toolbar's cancel button, the button whose CANCELA branch clears the
                ' editor and reloads the grid.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTB_CAN)

            Case "CANCELA"
                ' sLimpaTela blanks lblNumero.Caption, so after a cancel no parameter is selected
                ' until the grid is clicked again.
                sLimpaTela() '==============================================================================
                sCarregaParametros()
                frEdicao.Enabled = False
                frEdicao.Caption = "<...>"
                CRTBAR1.CR_SetBarra("0202200")

            Case "IMPRIME"
                ' Printing only checks the print privilege and then yields with DoEvents6.
                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.vbPrivImprimir, 0) = False Then Exit Sub
                VBLibrary.VB6Methods.DoEvents6()
        End Select

' Common exit: paths that set the hourglass end here so the arrow cursor comes back.
CS_SAI:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

CS_ERR:
        ' Reports the error with the context "Operação", then resumes at CS_SAI.
        Call CR_s77ExibeMsg(Err(), "Operação")

        Resume CS_SAI

    End Sub


    ''' <summary>
    ''' Rebuilds the parameter grid. It writes the number, name and placeholder value for every one
    ''' of the CPTO_NROPARAM rows, overlays the values stored for the chosen scope, then restores
    ''' the row that was selected before.
    ''' </summary>
    Private Sub sCarregaParametros()

        '-----------------------------------------------------------------------------------
        '   Carrega dados do Cadastro de <<ROTULO>>
        '-----------------------------------------------------------------------------------
        '
        On Error GoTo MI_ERR
        '
        Dim ctr As Short
        Dim JA As Short = 0
        ' Remembers the selected row so it can be restored after the rebuild.
        JA = grGrid.RowSel
        '
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        '
        fLoading = True
        '
        With grGrid
            .Redraw = False
            ' One header row plus one row per parameter, so row n shows parameter n;
            ' TolerânciasSoma20 relies on this when it reads rows 4, 10, 11 and 12.
            .Rows = CPTO_NROPARAM + 1
            ' Clear also wipes the header text, which is why the header is written again after the
            ' loop.
            .Clear()

            For ctr = 1 To CPTO_NROPARAM
                .Row = ctr
                .Col = 0
                .ColAlignment(0) = 4
                .Text = ctr
                .Col = 1
                .ColAlignment(1) = 2
                .Text = vParam(ctr).Nome
                .Col = 2
                .ColAlignment(2) = 2
                ' Placeholder shown until a stored value overwrites it. Numbers not listed here,
                ' such as 50 or 77, stay blank when nothing is stored for them.
                Select Case ctr
                    Case 1
                        .Text = "10"
                    Case 2, 3, 5, 6, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 32, 33, 34, 35, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 53, 54, 55, 56, 57, 58, 62, 66, 69, 75, 78
                        .Text = "0"
                    Case 4, 8
                        .Text = "10"
                    Case 7
                        .Text = "3"
                    Case 9, 10, 11, 12
                        .Text = "5"
                    Case 13, 30, 31, 36
                        .Text = ""
                    Case 14
                        .Text = "10"
                End Select
            Next

            ' The header is rewritten after Clear, in the same layout Form_Load sets.
            .Cols = 3
            .Row = 0

            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 450
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = 2
            .ColWidth(1) = 4500
            .Text = "Denominação"

            .Col = 2
            .ColAlignment(2) = 2
            .ColWidth(2) = 1000
            .Text = "Valor"
        End With

        With oCadParam
            '
            '   Carrega objeto em memória
            '
            If optAbrang(0).Value = True Then
                ' Loads under "000" or the current company with 0 as the number; each item
                ' returned then overwrites the row that matches its Codigo.
                .Carrega("000", 0)
            Else
                .Carrega(HSIS.CodEmpresa, 0)
            End If
            '
            Dim oParam As o77Parametro
            For Each oParam In .Parametros
                ctr = oParam.Codigo
                With grGrid
                    .Row = ctr
                    .Col = 0
                    .ColAlignment(0) = 4
                    .Text = oParam.Codigo
                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = vParam(oParam.Codigo).Nome
                    .Col = 2

                    ' Numeric values show as stored, checkbox values show "sim" when Val is 1 and
                    ' "não" otherwise, and paths and rubric lists show their stored text; each
                    ' group has its own alignment.
                    Select Case oParam.Codigo
                        Case 1, 3, 4, 5, 7, 8, 9, 10, 11, 12, 20, 21, 23, 24, 26, 29, 32, 33, 43, 44, 48, 49, 62, 66, 67, 69, 75, 78
                            .ColAlignment(2) = 7
                            .Text = oParam.Valor
                        Case 2, 6, 15, 16, 17, 18, 19, 22, 25, 27, 28, 34, 35, 41, 42, 47, 50, 51, 52, 59, 60, 61, 63, 64, 65, 68, 70, 71, 72, 73, 74, 76, 77
                            .ColAlignment(2) = 4
                            If Val(oParam.Valor) = 1 Then
                                .Text = "sim"
                            Else
                                .Text = "não"
                            End If
                        Case 13, 30, 31, 36, 37, 38, 39, 40, 45, 46, 53, 54, 55, 56, 57, 58
                            .Text = oParam.Valor
                        Case 14
                            .Text = oParam.Valor
                    End Select
                End With
            Next
        End With

        ' Restores the previous selection only if that row still exists; a RowSel of -1 is
        ' skipped.
        If grGrid.Rows > JA And JA > -1 Then
            grGrid.Row = JA
        End If

' Reached on both the normal and the error path: turns redraw back on and clears fLoading.
CS_SAI:
        grGrid.Redraw = True
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

MI_ERR:
        ' Reports the error with the context "Carga da Tela".
        Call CR_s77ExibeMsg(Err(), "Carga da Tela")

        Resume CS_SAI
        Resume

    End Sub

    ''' <summary>
    ''' Warns when the four daily tolerances 4, 10, 11 and 12 add up to less than 20 minutes. It
    ''' reads the displayed values from grid column 2, skips the row of the parameter being edited,
    ''' and adds the passed value in its place. Example: editing 4 with 3 while rows 10, 11 and 12
    ''' show 5 gives 15 + 3 = 18, so the message appears.
    ''' </summary>
    Private Sub TolerânciasSoma20(ByRef i As Short, ByRef Valor As Short)
        Dim Soma As Short
        With grGrid
            ' Column 2 holds the displayed value, and row n belongs to parameter n.
            .Col = 2
            If i <> 4 Then
                .Row = 4
                Soma = Soma + IsDBNullToDouble(.Text)
            End If
            If i <> 10 Then
                .Row = 10
                Soma = Soma + IsDBNullToDouble(.Text)
            End If
            If i <> 11 Then
                .Row = 11
                Soma = Soma + IsDBNullToDouble(.Text)
            End If
            If i <> 12 Then
                .Row = 12
                Soma = Soma + IsDBNullToDouble(.Text)
            End If
            ' Valor is the typed value, or 0 when the caller found the text non-numeric.
            Soma = Soma + Valor
        End With
        ' Only a message: the caller still raises the value to 5 and goes on saving.
        If Soma < 20 Then
            VBLibrary.VB6Methods.MsgBox6("A soma das tolerâncias deve ser no mínimo 20 minutos," & vbNewLine & "limitado a 10 minutos de atraso diário (Artigo 58 da CLT).")
        End If
    End Sub

    ''' <summary>
    ''' Loads the single parameter named by lblNumero.Caption into the editor. It first hides the
    ''' rubric button and disables the path controls, then enables only the editor for the
    ''' parameter's group, showing the stored value when one exists and the vParam default
    ''' otherwise.
    ''' </summary>
    Private Sub sCarregaObjeto()

        '-------------------------------------------------------------------------------------------
        '
        '   Exibe valores na tela;
        '   utilizado ao editar e após salvar
        '-------------------------------------------------------------------------------------------
        '
        On Error GoTo MI_ERR
        '
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        '
        fLoading = True
        '
        cmdPLRub.Visible = False
        TxtCaminho.Enabled = False
        Command1.Enabled = False
        '
        Dim oParam As o77Parametro
        With oCadParam
            If optAbrang(0).Value = True Then
                ' Same scope rule as the grid: "000" for the first option, the current company
                ' otherwise.
                .Carrega("000", Val(lblNumero.Caption))
            Else
                .Carrega(HSIS.CodEmpresa, Val(lblNumero.Caption))
            End If
            If .Parametros.Count > 0 Then
                ' Uses the item at position Count, which is the last one returned for this number.
                oParam = .Parametros(.Parametros.Count)
                lblNome.Caption = vParam(oParam.Codigo).Nome
                lblDescricao.Caption = vParam(oParam.Codigo).Descricao
                Select Case oParam.Codigo
                    Case 1, 3, 4, 5, 7, 8, 9, 10, 11, 12, 14, 20, 21, 23, 24, 26, 29, 32, 33, 43, 44, 48, 49, 62, 66, 67, 69, 75, 78
                        txValor.Visible = True
                        frVlrTexto.ZOrder(0)
                        txValor.Text = oParam.Valor
                        ' Only parameter 5 gets the rubric picklist button next to the text box.
                        If oParam.Codigo = 5 Then
                            cmdPLRub.Visible = True
                        End If
                    Case 2, 6, 15, 16, 17, 18, 19, 22, 25, 27, 28, 34, 35, 41, 42, 47, 50, 51, 52, 59, 60, 61, 63, 64, 65, 68, 70, 71, 72, 73, 74, 76, 77
                        frVlrCheck.ZOrder(0)
                        ' The stored text goes through Val, so "1" checks the box and "0" or a
                        ' blank value clears it.
                        chkValor.Value = Val(oParam.Valor)
                    ' Folder parameters 13, 30 and 31 get both the path box and the browse button.
                    Case 13, 30, 31
                        txValor.Visible = False
                        TxtCaminho.Enabled = True
                        Command1.Enabled = True
                        TxtCaminho.Text = oParam.Valor
                    ' Parameter 36 gets the path box but no browse button.
                    Case 36
                        txValor.Visible = False
                        TxtCaminho.Enabled = True
                        TxtCaminho.Text = oParam.Valor
                    ' Rubric-list parameters get the path box and the browse button, which opens
                    ' the rubric picklist in Command1_Click.
                    Case 37, 38, 39, 40, 45, 46, 53, 54, 55, 56, 57, 58
                        txValor.Visible = False
                        TxtCaminho.Enabled = True
                        Command1.Enabled = True
                        TxtCaminho.Text = oParam.Valor
                        TxtCaminho.Enabled = True
                End Select
            Else
                ' fLoading is cleared before the default is written here, so the editors' change
                ' handlers run for it.
                fLoading = False
                Select Case Val(lblNumero.Caption)
                    Case 1, 3, 4, 5, 7, 8, 9, 10, 11, 12, 14, 20, 21, 23, 24, 26, 29, 32, 33, 43, 44, 48, 49, 62, 66, 67, 69, 75, 78
                        txValor.Visible = True
                        frVlrTexto.ZOrder(0)
                        ' With nothing stored, the editor shows the vParam default, and path
                        ' editors start empty.
                        txValor.Text = vParam(Val(lblNumero.Caption)).ValorPadrao
                    Case 2, 6, 15, 16, 17, 18, 19, 22, 25, 27, 28, 34, 35, 41, 42, 47, 50, 51, 52, 59, 60, 61, 63, 64, 65, 68, 70, 71, 72, 73, 74, 76, 77
                        frVlrCheck.ZOrder(0)
                        chkValor.Value = vParam(Val(lblNumero.Caption)).ValorPadrao
                    Case 13, 30, 31, 37, 38, 39, 40, 45, 46, 53, 54, 55, 56, 57, 58
                        TxtCaminho.Enabled = True
                        Command1.Enabled = True
                        TxtCaminho.Text = ""
                    Case 36
                        TxtCaminho.Enabled = True
                        TxtCaminho.Text = ""
                End Select
            End If

            '
        End With

' Shared exit for both paths: clears fLoading and restores the arrow cursor.
CS_SAI:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

MI_ERR:
        Call CR_s77ExibeMsg(Err(), "Busca Dados")

        Resume CS_SAI

    End Sub

    ''' <summary>
    ''' Resets the editor to an empty state with no parameter selected; fLoading keeps the change
    ''' handlers from touching the toolbar while the fields are blanked.
    ''' </summary>
    Private Sub sLimpaTela()
        '-------------------------------------------------------------------------------------------
        '
        '   Limpa Campos da Tela
        '-------------------------------------------------------------------------------------------
        On Error GoTo MI_ERR

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        ' With the number blank, later toolbar actions see no selection until a grid click sets
        ' one again.
        lblNumero.Caption = ""
        lblNome.Caption = ""
        lblDescricao.Caption = ""
        txValor.Text = ""
        chkValor.Value = 0
        TxtCaminho.Text = ""
        TxtCaminho.Enabled = False
        Command1.Enabled = False
        cmdPLRub.Visible = False

        ' Brings the text-value frame to the front as the neutral editor.
        frVlrTexto.ZOrder(0)

CS_SAI:

        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

MI_ERR:
        Call CR_s77ExibeMsg(Err(), "Limpeza da Tela")

        Resume CS_SAI

    End Sub

    ''' <summary>
    ''' Runs when the form loads. It sets help, icon and position, reads the privilege key, builds
    ''' the vParam table, connects PL1 and oCadParam to the database class, lays out the grid header
    ''' and starts at the narrow width.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)
        '==================================================================
        '   Inicializa LOG
        '==================================================================
        Me.Icon = FMDI.Icon
        ' The form opens at a fixed position; Form_Unload passes the form to CR_s77SetLeftPos when
        ' it closes.
        Me.Top = 120
        Me.Left = 240
        '
        '
        '
        Call CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
        '
        sUsrPrivInd = A_Priv.Parametros
        '
        '   Criacao do array vParam
        '
        vParam(1).Nome = "Número de dígitos do Crachá"
        ' Entries 1 to 78 hold the name shown in the grid and stored as the description, the help
        ' text shown by sCarregaObjeto and txParam_GotFocus, and the default sCarregaObjeto uses
        ' when nothing is stored.
        vParam(1).Descricao = "O número de dígitos do Crachá poderá ser até 20 dígitos."
        vParam(1).ValorPadrao = "20"
        '
        vParam(2).Nome = "Usa Dígito Verificador (DV)"
        vParam(2).Descricao = "Se assinalado indica uso de DV no número do crachá. O padrão é desmarcado."
        vParam(2).ValorPadrao = "0"
        '
        vParam(3).Nome = "Dia de fechamento do ponto"
        vParam(3).Descricao = "Dia de fechamento do ponto. Se informado zero, assume período de ponto igual a competência."
        vParam(3).ValorPadrao = "0"
        '
        vParam(4).Nome = "Atraso diário máximo permitido"
        vParam(4).Descricao = "Valor em minutos de atraso máximo permitido por dia. O padrão é 5 minutos."
        vParam(4).ValorPadrao = "5"
        '
        vParam(5).Nome = "Rubrica associada ao contador de faltas (Dias)"
        vParam(5).Descricao = "A rubrica associada ao contador de faltas onde sua referência é gerada em dias."
        vParam(5).ValorPadrao = ""
        '
        vParam(6).Nome = "Identifica DSR perdidos"
        vParam(6).Descricao = "Se assinalado gera a ocorrência de DSR perdido na semana (Domingo). Padrão é desligado."
        vParam(6).ValorPadrao = "0"
        '
        vParam(7).Nome = "Não Utilizado"
        vParam(7).Descricao = ""
        vParam(7).ValorPadrao = "0"
        '
        vParam(8).Nome = "Limite de compensação de entrada e saída dos intervalos"
        vParam(8).Descricao = "Compensa as perdas/excessos entre as marcações de intervalos. O valor padrão é 10 minutos, o máximo é 60. O valor zero desabilita a compensação."
        vParam(8).ValorPadrao = "10"
        '
        vParam(9).Nome = "Intervalo entre marcações válidas"
        vParam(9).Descricao = "Marcações feitas dentro do intervalo mínimo, só a primeira é considerada válida. As demais são descartadas. O máximo é 10 minutos, o padrão é 5."
        vParam(9).ValorPadrao = "5"
        '
        vParam(10).Nome = "Saída antecipada diária máxima permitida"
        vParam(10).Descricao = "Valor em minutos de saída antes do horário permitido por dia. O padrão é 5 minutos."
        vParam(10).ValorPadrao = "5"
        '
        vParam(11).Nome = "Entrada antecipada diária máxima permitida"
        vParam(11).Descricao = "Valor em minutos de entrada antes do horário permitido por dia. O padrão é 5 minutos."
        vParam(11).ValorPadrao = "5"
        '
        vParam(12).Nome = "Saída postergada diária máxima permitida"
        vParam(12).Descricao = "Valor em minutos de saída depois do horário permitido por dia. O padrão é 5 minutos."
        vParam(12).ValorPadrao = "5"
        '
        vParam(13).Nome = "Diretório dos arquivos de marcações coletadas"
        vParam(13).Descricao = "Diretório global onde são gerados os arquivos contendo as marcações dos relógios."
        vParam(13).ValorPadrao = ""
        '
        vParam(14).Nome = "Frequência das coletas"
        vParam(14).Descricao = "Intervalo de Tempo de coleta das marcações nos relógios, O intervalo é de 10 a 120 minutos."
        vParam(14).ValorPadrao = "10"
        '
        vParam(15).Nome = "Importação automática das marcações"
        vParam(15).Descricao = "Se assinalado indica o uso do servidor de importação automática das marcações do(s) REP conforme intervalo definido no parâmetro 14. Padrão é desligado."
        vParam(15).ValorPadrao = "0"
        '
        vParam(16).Nome = "Identifica dia trabalhado em DSR/folga E feriado"
        vParam(16).Descricao = "Identifica quando o funcionário trabalha em um dia que é descanso remunerado ou folga e o mesmo coincide com um feriado cadastrado no calendário (Ocorrências 29 e 30). Padrão é desligado."
        vParam(16).ValorPadrao = "0"
        '
        vParam(17).Nome = "Identifica intervalo não usufruído (Horário Fixo)"
        vParam(17).Descricao = "Identifica as horas de intervalo não usufruídas do funcionário (Ocorrência 31). Padrão é desligado."
        vParam(17).ValorPadrao = "0"
        '
        vParam(18).Nome = "ESCALA: Apura como HE em feriados"
        vParam(18).Descricao = "SOMENTE PARA ESCALAS: Apura as horas trabalhadas em feriados como Horas Extras (Sim) ou como Horas Normais (Não). Padrão é SIM."
        vParam(18).ValorPadrao = "1"
        '
        vParam(19).Nome = "Contador dias trabalhados/faltas em DSR/Feriado"
        vParam(19).Descricao = "Contador de dias trabalhados/faltas em DSR/Feriado (Ocorrência 33 e 34). Padrão é desligado."
        vParam(19).ValorPadrao = "0"
        '
        vParam(20).Nome = "Portal WEB: Prazo Inicial para Edição das Marcações"
        vParam(20).Descricao = "SOMENTE PARA O PORTAL: Prazo inicial em dias a subtrair da data atual para a visualização/abonamento das marcações."
        vParam(20).Descricao += " O valor deve estar entre 0 e 60 dias. Não abrange mais que 2 competências."
        vParam(20).Descricao += " 0-Desabilitado: Permite visualizar/abonar a Competência atual, com final definido no Parâmetro 26."
        vParam(20).ValorPadrao = "0"
        '
        vParam(21).Nome = "Abrangência das Ocorrências"
        vParam(21).Descricao = "Define o tipo de agrupamento a ser seguido para a ocorrência 0 - Sindicato / 1 - Tipo de Pessoa / 2 - Lotação. Padrão é 0 - Sindicato."
        vParam(21).ValorPadrao = "0"
        '
        vParam(22).Nome = "DIA SEM JORNADA: Desconta o Intervalo pré-determinado"
        vParam(22).Descricao = "INTERVALO EM DIAS SEM JORNADA: Desconta o intervalo determinado no parâmetro 24 nos dias sem jornada quando as horas trabalhadas excederem o valor informado no parâmetro 23. Padrão é NÃO."
        vParam(22).ValorPadrao = "0"
        '
        vParam(23).Nome = "DIA SEM JORNADA: Horas trabalhadas "
        vParam(23).Descricao = "INTERVALO EM DIAS SEM JORNADA: Valor em minutos do tempo trabalhado mínimo para inicio do desconto do intervalo."
        vParam(23).ValorPadrao = "0"
        '
        vParam(24).Nome = "DIA SEM JORNADA: Intervalo a ser descontado"
        vParam(24).Descricao = "INTERVALO EM DIAS SEM JORNADA: Valor do intervalo em minutos a ser descontado caso as horas trabalhadas excedam o valor informado no parâmetro 23."
        vParam(24).ValorPadrao = "0"
        '
        vParam(25).Nome = "Usa rateio por lotação"
        vParam(25).Descricao = "Identifica as ocorrências de cada dia associadas a uma lotação vinculada ao relógio."
        vParam(25).ValorPadrao = "0"

        '
        vParam(26).Nome = "Portal WEB: Prazo Final para Edição das Marcações"
        vParam(26).Descricao = "SOMENTE PARA O PORTAL: Prazo final em dias a partir do dia de fechamento do ponto, para a visualização/abonamento das marcações."
        vParam(26).Descricao += " O valor deve estar entre 0 e 30 dias."
        vParam(26).Descricao += " 0-Desabilitado: Permite visualizar/abonar a Competência atual, com início definido no Parâmetro 20."
        vParam(26).ValorPadrao = "0"
        '
        vParam(27).Nome = "Identifica intervalo não usufruído (Horário Flexível)"
        vParam(27).Descricao = "Identifica as horas de intervalo não usufruídas do funcionário (Ocorrência 31). Padrão é desligado."

        vParam(27).ValorPadrao = "0"

        '
        vParam(28).Nome = "Identifica intervalo extrapolado (Horário Flexível)"
        vParam(28).Descricao = "Identifica como atraso as horas de intervalo extrapoladas do funcionário. Padrão é desligado."
        vParam(28).ValorPadrao = "0"
        '
        vParam(29).Nome = "Grupo de Rubricas / Relatório espelho de Ponto"
        vParam(29).Descricao = "Código do grupo de rubricas que contém os subgrupos a serem apurados colunarmente no relatório Espelho de Ponto/Controle de Horas."
        vParam(29).Descricao += " Os códigos dos subgrupos devem ser entre 1 e 9(Espelho de Ponto/Controle de Horas) e de 1 a 14 (Espelho de Ponto/Controle de Horas (Totais))."
        vParam(29).ValorPadrao = "0"
        '
        vParam(30).Nome = "TELEMÁTICA : Owner"
        vParam(30).Descricao = "Owner das tabelas de integração do Conex."
        vParam(30).ValorPadrao = ""
        '
        vParam(31).Nome = "TELEMÁTICA : Diretório Conex"
        vParam(31).Descricao = "Diretório onde são gerados os arquivos de integração do Conex."
        vParam(31).ValorPadrao = ""
        '
        vParam(32).Nome = "Horário Noturno - Início"
        vParam(32).Descricao = "Identifica o início do horário noturno (valor em minutos)."
        vParam(32).ValorPadrao = "1320"
        '
        vParam(33).Nome = "Horário Noturno - Fim"
        vParam(33).Descricao = "Identifica o fim do horário noturno (valor em minutos)."
        vParam(33).ValorPadrao = "300"
        '
        vParam(34).Nome = "Horário Noturno - Horário Estendido"
        vParam(34).Descricao = "Identifica como Adicional Noturno Estendido as horas excedentes ao fim do horário noturno (até a saída do colaborador). Padrão é desligado."
        vParam(34).ValorPadrao = "0"
        '
        vParam(35).Nome = "Função FALTASDSR - Período de Ponto"
        vParam(35).Descricao = "Identifica o período de ponto pesquisado pela função FALTASDSR e BUSCAOCORRENCIASPONTO no cálculo e nos registradores RI0116 e RI0117." & vbNewLine & "NÃO - Período de Ponto correspondente à Competência da Folha " & " SIM - Período de Ponto anterior à Competência da Folha."
        vParam(35).ValorPadrao = "0"
        '
        vParam(36).Nome = "Banco de Horas - Código da Folha e Competência"
        vParam(36).Descricao = "Identifica o código da folha que contém os saldos do banco de horas e se a competência de busca é anterior a informada ou a atual. Exemplo 1: 08011, indica que a folha é a 0801 e que deve buscar da competência anterior a informada" & vbNewLine & "Exemplo 2: 08012, indica que a folha é a 0801 e que deve buscar da competência informada."
        vParam(36).ValorPadrao = "0"
        '
        vParam(37).Nome = "Banco de Horas - Saldo Negativo"
        vParam(37).Descricao = "Identifica a rubrica que armazena o saldo negativo de banco de horas."
        vParam(37).ValorPadrao = ""
        '
        vParam(38).Nome = "Banco de Horas - Saldo Positivo"
        vParam(38).Descricao = "Identifica a rubrica que armazena o saldo positivo de banco de horas."
        vParam(38).ValorPadrao = ""
        '
        vParam(39).Nome = "Banco de Horas - Realizado Negativo"
        vParam(39).Descricao = "Identifica a rubrica que armazena o valor negativo realizado de horas."
        vParam(39).ValorPadrao = ""
        '
        vParam(40).Nome = "Banco de Horas - Realizado Positivo"
        vParam(40).Descricao = "Identifica a rubrica que armazena o valor positivo realizado de horas."
        vParam(40).ValorPadrao = ""
        '
        vParam(41).Nome = "Exclui Ocorrência 34 em abonamentos"
        vParam(41).Descricao = "Exclui Ocorrência 34 - Falta em dia Trabalhado, em caso de Abono da Falta (Ocorrência 6)." & vbNewLine & "NÃO - A ocorrência 34 não é excluída." & vbNewLine & "SIM - A ocorrência 34 é excluída."
        vParam(41).ValorPadrao = "0"
        '
        vParam(42).Nome = "Tolerância em horário Flexível"
        vParam(42).Descricao = "Define se para o horário flexível serão usadas as tolerâncias informadas nos parâmetros 43 e 44 para a geração de atrasos/extras."
        vParam(42).ValorPadrao = "0"
        '
        vParam(43).Nome = "Tolerância em horário Flexível - Atraso"
        vParam(43).Descricao = "A partir de quantos minutos devem ser gerados os atrasos."
        vParam(43).ValorPadrao = "0"
        '
        vParam(44).Nome = "Tolerância em horário Flexível - Extras"
        vParam(44).Descricao = "A partir de quantos minutos devem ser gerados os extras."
        vParam(44).ValorPadrao = "0"
        '
        vParam(45).Nome = "Banco de Horas - Desconto"
        vParam(45).Descricao = "Identifica a rubrica que armazena o desconto do banco de horas."
        vParam(45).ValorPadrao = ""
        '
        vParam(46).Nome = "Banco de Horas - Pagamento"
        vParam(46).Descricao = "Identifica a rubrica que armazena o pagamento do banco de horas."
        vParam(46).ValorPadrao = ""
        '
        vParam(47).Nome = "Tolerância Diária (atrasos/extras)"
        vParam(47).Descricao = "Define se para o horário fixo será usada a tolerância diária informada no parâmetro 48 para a geração de atrasos/extras. Usando essa opção os parâmetros 4, 10, 11 e 12 não são mais considerados."
        vParam(47).ValorPadrao = "0"
        '
        vParam(48).Nome = "Tolerância Diária (atrasos/extras)"
        vParam(48).Descricao = "A partir de quantos minutos do total do dia (entrada e saída) devem ser gerados os atrasos/extras."
        vParam(48).ValorPadrao = "0"
        '
        vParam(49).Nome = "Justificativa Padrão"
        vParam(49).Descricao = "Informe o código da justificativa a ser usada nos casos aonde a mesma não é informada nas manutenções/abonamentos."
        vParam(49).ValorPadrao = "0"
        '
        vParam(50).Nome = "Tolerância Diária Total (atrasos/extras)"
        vParam(50).Descricao = "Define se para o horário fixo será usada a tolerância diária informada no parâmetro 48 para a geração de atrasos/extras (Somente serão geradas as ocorrências se a soma dos atrasos e extras for maior que o valor do parâm. 48 ou maior que o parâm. 4). Usando essa opção os parâm. 10, 11, 12 e 47 não são mais considerados."
        vParam(50).ValorPadrao = "0"
        '
        vParam(51).Nome = "Ponto WEB - Aprovação"
        vParam(51).Descricao = "Define se a marcação realizada via Ponto WEB depende ou não de aprovação."
        vParam(51).ValorPadrao = "0"
        '
        vParam(52).Nome = "Portal - Aprovação"
        vParam(52).Descricao = "Define se a marcação /ajuste informado via Portal depende ou não de aprovação."
        vParam(52).ValorPadrao = "0"
        '
        vParam(53).Nome = "Horas Compensadas - Saldo Negativo"
        vParam(53).Descricao = "Identifica a rubrica que armazena o saldo negativo de Horas Compensadas."
        vParam(53).ValorPadrao = ""
        '
        vParam(54).Nome = "Horas Compensadas - Saldo Positivo"
        vParam(54).Descricao = "Identifica a rubrica que armazena o saldo positivo de Horas Compensadas."
        vParam(54).ValorPadrao = ""
        '
        vParam(55).Nome = "Horas Compensadas - Realizado Negativo"
        vParam(55).Descricao = "Identifica a rubrica que armazena o valor negativo realizado de horas."
        vParam(55).ValorPadrao = ""
        ' Parameter 56's label and help text depend on HSIS.CustomID; its default is empty either
        ' way.
        If HSIS.CustomID = "CST0205" Then
            vParam(56).Nome = "Banco de Horas - Realizado Positivo II"
            vParam(56).Descricao = "Identifica a rubrica que armazena o valor positivo realizado de horas."
            vParam(56).ValorPadrao = ""
        Else
            vParam(56).Nome = "Horas Compensadas - Realizado Positivo"
            vParam(56).Descricao = "Identifica a rubrica que armazena o valor positivo realizado de horas."
            vParam(56).ValorPadrao = ""
        End If
        '
        vParam(57).Nome = "Horas Compensadas - Desconto"
        vParam(57).Descricao = "Identifica a rubrica que armazena o desconto de Horas Compensadas."
        vParam(57).ValorPadrao = ""
        '
        vParam(58).Nome = "Horas Compensadas - Pagamento"
        vParam(58).Descricao = "Identifica a rubrica que armazena o pagamento de Horas Compensadas."
        vParam(58).ValorPadrao = ""
        '
        vParam(59).Nome = "Intervalo Interjornada"
        vParam(59).Descricao = "Gera a ocorrência 635 que apura as horas de intervalo interjornada menores que 11 horas."
        vParam(59).ValorPadrao = "0"
        '
        vParam(60).Nome = "Horas de Intervalo - Adicional Noturno"
        vParam(60).Descricao = "Considera as horas de intervalo noturno como parte da Jornada."
        vParam(60).ValorPadrao = "0"
        '
        vParam(61).Nome = "Ocorrência X Justificativa"
        vParam(61).Descricao = "Desabilitar a funcionalidade de ao abonar uma ocorrência caso exista a justificativa de mesmo código a mesma é preenchida automaticamente."
        vParam(61).ValorPadrao = "0"
        '
        vParam(62).Nome = "Tolerância para Mudança de Flexível para Fixo"
        vParam(62).Descricao = "Caso o atraso na entrada supere o valor informado o horário do dia será calculado como Fixo."
        vParam(62).ValorPadrao = "0"

        vParam(63).Nome = "Intervalo Pré Assinalado Conforme Cadastro"
        vParam(63).Descricao = "Gera o Intervalo Pré Assinalado para o horário flexível exatamente conforme cadastrado."
        vParam(63).ValorPadrao = "0"

        vParam(64).Nome = "Identifica Intervalo Não Usufruído Diurno/Noturno"
        vParam(64).Descricao = "Gera as horas/minutos de intervalo não usufruído em duas ocorrências distintas 31-Diurnas e 639-Noturnas."
        vParam(64).ValorPadrao = "0"

        vParam(65).Nome = "Usa limite de Carga Horária diária (Horário Fixo)"
        vParam(65).Descricao = "Indica se usa ou não o limite de Carga Horária diária."
        vParam(65).ValorPadrao = "0"

        vParam(66).Nome = "Limite de Carga Horária diária (Horário Fixo)"
        vParam(66).Descricao = "Valor em minutos do limite de Carga Horária diária."
        vParam(66).ValorPadrao = "0"


        vParam(67).Nome = "Rubrica de Faltas em Horas Dia"
        vParam(67).Descricao = "Exporta as faltas para o movimento detalhando o dia em horas de cada falta gerada. A alteração afeta somente a exportação para o movimento, nos relatório do ponto a informação continua sendo gerada totalizada."
        vParam(67).Descricao += "Informe a rubrica somente se você deseja que as faltas sejam geradas por dia."
        vParam(67).ValorPadrao = "0"


        vParam(68).Nome = "Gera Hora Noturna estendida para Flexível"
        vParam(68).Descricao = "Indica se gera ou não as horas noturnas estendidas para o horário flexível."
        vParam(68).ValorPadrao = "0"


        vParam(69).Nome = "Grupo de Rubricas / Banco de Horas"
        vParam(69).Descricao = "Código do grupo de rubricas que contém os subgrupos a serem apurados para o banco de horas."
        vParam(69).Descricao += " Os códigos dos subgrupos devem ser de 1 a 4, Realizado 1 - Débito 2 Crédito, Compensadas 3 - Débito 4 Crédito."
        vParam(69).Descricao += vbNewLine & "Usando essa opção os parâm. 39, 40, 55 e 56 não são mais considerados."
        vParam(69).ValorPadrao = "0"
        '
        vParam(70).Nome = "Lista quadro de banco de horas compensadas"
        vParam(70).Descricao = "Indica se deve ou não listar o quadro auxiliar de banco de horas compensadas (Param 53 a 58) no relatório Espelho de Ponto/Controle de Horas (Banco de Horas)."
        vParam(70).ValorPadrao = "0"
        '
        vParam(71).Nome = "Ponto WEB - Rateio por Geolocalização"
        vParam(71).Descricao = "Indica se deve ou não usar o sistema de geolocalização das marcações do Ponto Web para fins de rateio das marcações por lotação."
        vParam(71).ValorPadrao = "0"
        '
        vParam(72).Nome = "Ponto WEB - Restrição por Geolocalização"
        vParam(72).Descricao = "Indica se deve ou não usar o sistema de geolocalização das marcações do Ponto Web para restringir as marcações. Somente será possível registrar uma marcação caso o colaborador esteja dentro de um local mapeado."
        vParam(72).ValorPadrao = "0"
        '
        vParam(73).Nome = "Processamento Dias Futuros"
        vParam(73).Descricao = "Indica se pode ou não realizar o processamento de dias futuros."
        vParam(73).ValorPadrao = "0"
        '
        vParam(74).Nome = "Intervalo Interjornada (Escala)"
        vParam(74).Descricao = "Gera a ocorrência 635 que apura as horas de intervalo interjornada menores que 11 horas."
        vParam(74).ValorPadrao = "0"
        '
        vParam(75).Nome = "Envia Email de Alerta"
        vParam(75).Descricao = "Envia Email de Alerta caso a soma das ocorrências selecionadas seja maior que o valor informado no cadastro."
        vParam(75).Descricao += vbNewLine & "0 - Desligado, 1 - Envia email para o gestor, 2 - Envia email para o colaborador, 3 - Envia email para o gestor e o colaborador"
        vParam(75).ValorPadrao = "0"
        '
        vParam(76).Nome = "Portal - Colaborador edita a própria marcação"
        vParam(76).Descricao = "Define se o subordinado pode editar/ajustar sua propria marcação passível de aprovação."
        vParam(76).ValorPadrao = "0"
        '
        vParam(77).Nome = "Marcações Incompletas"
        vParam(77).Descricao = "Reposiciona as marcações incompletas, sem o intervalo para E1-S1. Exemplo: 08:00 00:00 00:00 18:00 para 08:00 18:00 00:00 00:00"
        vParam(77).ValorPadrao = "0"
        '
        vParam(78).Nome = "Limite mínimo Horas de Adicional Noturno"
        vParam(78).Descricao = "Valor em minutos do limite mínimo diário para a geração do adicional noturno (Soma das ocor 18 e 19)."
        vParam(78).ValorPadrao = "0"
        '
        PL1.DBClasse = HSIS.BDClasse
        ' PL1 and oCadParam both receive the database class and a connection here, before any
        ' picklist or load call uses them.
        SetaConexao(PL1.DBConexao)
        '
        oCadParam.BDClasse = HSIS.BDClasse
        SetaConexao(oCadParam.BDConexao)

        frVlrTexto.ZOrder(0)

        With grGrid
            .Cols = 3

            .Row = 0

            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 450
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = 2
            .ColWidth(1) = 4500
            .Text = "Denominação"

            .Col = 2
            .ColAlignment(2) = 2
            .ColWidth(2) = 1000
            .Text = "Valor"
        End With

        ' Starts narrow, which hides the union panel until cmdSindicato widens the form.
        Me.Width = 6960

        With optAbrang(1)
            ' Appends the current company code to the second option's caption.
            .Caption = .Caption & HSIS.CodEmpresa
        End With

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' With On Error Resume Next, a failure while saving the position does not stop the objects
        ' from being released.
        On Error Resume Next
        '
        CR_s77SetLeftPos(Me, 1)
        '
        oCadParam = Nothing
        oParam = Nothing

    End Sub

    ''' <summary>
    ''' Selects a parameter. Column 0 holds its number, so an empty cell clears the selection.
    ''' Otherwise sLimpaTela runs first, because it also blanks lblNumero, and only then is the new
    ''' number set.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                lblNumero.Caption = ""
                CRTBAR1.CR_SetBarra("0202200")
            Else
                Call sLimpaTela()
                lblNumero.Caption = CShort(grGrid.Text)
                lblNome.Caption = vParam(lblNumero.Caption).Nome
                CRTBAR1.CR_SetBarra("0102100")
                ' Extends the selection to the last column so the whole row is highlighted.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Double-click sets the parameter number and presses the toolbar's edit button
    ''' programmatically.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                lblNumero.Caption = ""
                CRTBAR1.CR_SetBarra("1222220")
            Else
                lblNumero.Caption = CShort(grGrid.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTB_EDT)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Selects a union. The header row is ignored; Frame2, which cmdSalva and cmdExclui test, is
    ''' enabled, the boxes are cleared and then filled from the stored rows.
    ''' </summary>
    Private Sub GridSind_Click() Handles GridSind.Click
        Dim sql As String = ""
        Dim Rs As ADODB.Recordset
        Dim ctrleControles

        If GridSind.Row = 0 Then
            Exit Sub
        End If

        cbDesc.ListIndex = 0
        Frame2.Caption = "Edita : " & GridSind.TextMatrix(GridSind.RowSel, 0)
        Frame2.Enabled = True

        For Each ctrleControles In Controls6
            If TypeOf ctrleControles Is VBLibrary.VB6TextBox Then
                If ctrleControles.Name.ToString.Contains("txParam") Then
                    ctrleControles.text = ""
                End If
            End If
        Next

        ' Each stored row has a Codigo and a Valor: code 22 selects the combo item, and every
        ' other code fills the txParam box with that Index.
        sql = "select * from CPA_PARAMETRO_SIND"
        sql = sql & " Where Sindicato = '" & Replace(GridSind.TextMatrix(GridSind.RowSel, 0), "'", "''") & "'"


        Rs = HSIS.BDConexao.Execute(sql, , 0)

        ' With no stored rows, the boxes stay blank and the combo stays on Não.
        If Rs.EOF Then
            Rs.Close()
            Exit Sub
        End If

        While Not Rs.EOF
            If Rs.Fields("Codigo").Value <> 22 Then
                txParam(Rs.Fields("Codigo").Value).Text = Rs.Fields("Valor").Value
            Else
                cbDesc.ListIndex() = Rs.Fields("Valor").Value
            End If
            Rs.MoveNext()
        End While
        Rs.Close()


    End Sub

    ''' <summary>
    ''' Switching between "000" and the company reloads the grid for that scope.
    ''' </summary>
    Private Sub optAbrang_Click(ByRef Index As Short)
        Call sCarregaParametros()
    End Sub

    ''' <summary>
    ''' Receives the picklist result. For the twelve rubric-list parameters, each confirmed choice
    ''' is appended to TxtCaminho after a comma, so picking 101 and then 205 gives "101,205", and a
    ''' cancel leaves the list as it was. For other parameters the code replaces txValor, and a
    ''' cancel empties it.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If lblNumero.Caption = 37 Or lblNumero.Caption = 38 Or lblNumero.Caption = 39 Or lblNumero.Caption = 40 Or lblNumero.Caption = 45 Or _
              lblNumero.Caption = 46 Or lblNumero.Caption = 53 Or lblNumero.Caption = 54 Or lblNumero.Caption = 55 Or lblNumero.Caption = 56 Or _
              lblNumero.Caption = 57 Or lblNumero.Caption = 58 Then
            If Status Then
                If Trim(TxtCaminho.Text) = "" Then
                    TxtCaminho.Text = PL1.Retorno1
                Else
                    TxtCaminho.AppendText("," & PL1.Retorno1)
                End If
            End If

        Else
            If Status Then
                txValor.Text = PL1.Retorno1
            Else
                txValor.Text = ""
            End If
        End If

        ' Restores the cursor that was set to the hourglass before PL1.Ativa.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go to oErr, and the cursor is reset so the form does not stay busy.
        oErr.CR_TrataErros(CodErro, Descricao, vbCritical + vbOKOnly, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub txData_Change() Handles txData.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
        End If
    End Sub

    ''' <summary>
    ''' As with chkValor, only user edits made outside fLoading mark the toolbar as changed.
    ''' </summary>
    Private Sub TxValor_Change() Handles txValor.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole text so typing replaces it, and shows the help text of the parameter whose
    ''' number equals the box's Index.
    ''' </summary>
    Private Sub txParam_GotFocus(ByRef Index As Short)
        On Error Resume Next

        txParam(Index).SelStart = 0
        txParam(Index).SelLength = VBLibrary.VB6Methods.Len6(txParam(Index).Text)

        lblDesc.Caption = vParam(Index).Descricao
    End Sub

End Class
