' Edits one meal-voucher value per month for the group whose code is shown in status-bar panel 1,
' with the grid's rows 1 to 12 standing for January to December. Form_Load labels the grid,
' connects oHorVale to the database and fills column 1 through sMostraGrade. Clicking a row stores
' its month in liMes and lblMes, and EDITA copies that row's value into txValor. SALVA checks the
' text, writes it to the grid, saves it through oHorVale and audits the change, while CANCELA
' clears the edit and reloads the grid.
Partial Friend Class f76HorarioVales
    Inherits VBLibrary.VB6Form
    '==========================================================================
    '= Nome: CR_f76HorarioVales.frm
    '= Objetivo: Tela de associa‡Æo de quantidades de Vales-Refei‡Æo a meses
    '= Data criaá∆o: 30/03/1999
    '==========================================================================
    Private liMes As Short
    Private lvValor As Single
    ''' <summary>
    ''' Set to False on load and to True after each successful save.
    ''' </summary>
    Private lfAlterou As Boolean
    Private oHorVale As New o76HorarioVales
    ''' <summary>
    ''' Privilege indicator taken from L_LIB.A_Priv.CadGrupoHorario; EDITA and SALVA both require
    ''' the alter privilege on it.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    ' Mostra as informacoes da grade de Vales-refeicao
    Private Sub sMostraGrade()
        On Error Resume Next
        With oHorVale
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodGrupo = stBar.Panels.Item(1).Text
            .TotalSet = True
            ' Opens the set of this company and group, and the loop then walks it until Retorno
            ' turns non-zero.
            .MontaSet()

            Do While .Retorno = 0
                ' The stored month number picks the row, so a month with no record keeps whatever
                ' text its cell had.
                grVales.Row = CInt(.NroMes)
                grVales.Col = 1
                grVales.Text = VBLibrary.VB6Methods.Format6(.Valor1, "#,##0.00", 0, 0)
                .LeProximo()
            Loop
        End With
    End Sub


    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim lvValor As Single
    On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivAlterar, 0) Then Exit Sub

                With grVales
                    .Col = 1
                    ' An empty cell counts as 0, so a month with no value starts editing at 0
                    ' formatted as 0.00.
                    If .Text = "" Then
                        lvValor = 0
                    Else
                        ' If the cell text fails to convert, control goes to Trata_Erro.
                        lvValor = CSng(.Text)
                    End If

                    txValor.Enabled = True
                    txValor.Text = VBLibrary.VB6Methods.Format6(lvValor, "#,##0.00", 0, 0)
                    txValor.SetFocus()
                End With
            Case "CANCELA"
                txValor.Text = ""
                txValor.Enabled = False
                lblMes.Caption = ""
                sMostraGrade()
                CRTBAR1.CR_SetBarra("02022")
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivAlterar, 0) Then Exit Sub

                ' Non-numeric text is rejected before either the grid or the database is touched.
                If Not VBLibrary.VB6Methods.IsNumeric6(txValor.Text) Then
                    oErr.CR_Msg(168, 16, "Crítica")
                    txValor.SetFocus()
                    Exit Sub
                End If

                With grVales
                    ' Writes to the row chosen by the last click, not to the current grid
                    ' position.
                    .Row = liMes
                    .Col = 1
                    .Text = VBLibrary.VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)
                End With

                ' Grava o Valor do vale  refeicao
                With oHorVale
                    .CodEmpresa = CR77Lib.P_EmpHorar
                    .CodGrupo = stBar.Panels.Item(1).Text
                    .NroMes = liMes
                    .Valor1 = CDbl(txValor.Text)
                    ' Only Valor1 is edited on this screen, and the other two values are saved as
                    ' zero.
                    .Valor2 = 0
                    .Valor3 = 0
                    .Salva()
                End With
                oAudit.CR_Registra("Grupo de Horários/Vales/Edição/Grupo: " & L_LIB.P_horCodGrupo)

                txValor.Text = ""
                txValor.Enabled = False
                lblMes.Caption = ""
                lfAlterou = True
                ' Clicks Limpa from code once the edit fields have been cleared.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBLIMPA)
        End Select

' The normal path and the error path both end here to reset the mouse pointer.
StsPadrao:
        Me.MousePointer = 0
        Exit Sub

Trata_Erro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        ' After the error message, control resumes at StsPadrao rather than at the failing line.
        Resume StsPadrao
    End Sub


    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        ' sMostraGrade and SALVA read the group code back from this panel, so it must be set
        ' before the grid is filled.
        stBar.Panels.Item(1).Text = L_LIB.P_horCodGrupo
        stBar.Panels.Item(2).Text = L_LIB.P_horDescricao

        CRTBAR1.CR_SetBarra("02021")

        lsUsrPrivInd = L_LIB.A_Priv.CadGrupoHorario
        lfAlterou = False

        With oHorVale
            ' The connection and class must be in place before sMostraGrade runs at the end of the
            ' load.
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        'Informa o logo o nome das colunas
        With grVales
            ' Row 0 holds the headers, column 0 holds the month names and column 1 holds the
            ' values.
            .Row = 0
            .Col = 0
            .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .set_ColWidth(0, 1500)
            .Text = "Mês"
            .Col = 1
            .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .set_ColWidth(1, 1215)
            .Text = "Valor"
            .Col = 0

            ' Month names are placed so that each row index equals its month number.
            .Row = 1
            .Text = "Janeiro"
            .Row = 2
            .Text = "Fevereiro"
            .Row = 3
            .Text = "Março"
            .Row = 4
            .Text = "Abril"
            .Row = 5
            .Text = "Maio"
            .Row = 6
            .Text = "Junho"
            .Row = 7
            .Text = "Julho"
            .Row = 8
            .Text = "Agosto"
            .Row = 9
            .Text = "Setembro"
            .Row = 10
            .Text = "Outubro"
            .Row = 11
            .Text = "Novembro"
            .Row = 12
            .Text = "Dezembro"
        End With

        ' Mostra as informacoes
        sMostraGrade()
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    On Error Resume Next
        ' Drops the form's reference to the data object.
        oHorVale = Nothing
    End Sub


    ' Seleciona Mes e valor do Vale-Refeicao para alteracao
    Private Sub grVales_Click() Handles grVales.Click
        With grVales
            .Col = 0
            lblMes.Caption = .Text
            liMes = .Row
            ' Selecting a row only changes the toolbar state, and editing starts through EDITA.
            CRTBAR1.CR_SetBarra("01021")
        End With
    End Sub

    Private Sub grVales_DblClick() Handles grVales.DblClick
        With grVales
            .Col = 0
            lblMes.Caption = .Text
            liMes = .Row
            ' A double-click selects the month and then starts editing at once through EDITA.
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBEDITA)
        End With
    End Sub


    Private Sub TxValor_Change() Handles txValor.Change
        ' Save is enabled only while the box holds non-blank text.
        If Trim(txValor.Text) = "" Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSALVA, CRToolBar80.crEnumTBBotaoStatus.TBDESATIVADO)
        Else
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSALVA, CRToolBar80.crEnumTBBotaoStatus.TBATIVADO)
        End If
    End Sub


    ' Ao entrar no obj seleciona todo o texto para acelerar a
    ' digitacao.
    Private Sub txValor_GotFocus() Handles txValor.GotFocus
        ' Selecting the whole text means the first key typed replaces the old value.
        txValor.SelStart = 0
        txValor.SelLength = VBLibrary.VB6Methods.Len6(txValor.Text)
    End Sub

    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        ' A typed period (46) is entered as a comma (44).
        If KeyAscii = 46 Then KeyAscii = 44
        ' Enter (13) is swallowed and acts as a click on Save.
        If KeyAscii = 13 Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBSALVA)
        End If
    End Sub


End Class
