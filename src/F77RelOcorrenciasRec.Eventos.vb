' Event handlers for a report-filter form: two checkboxes reload the LstCargo and lstLotacao lists
' from the oCargo and oLot data objects, paired buttons select or clear every item in the filter
' lists, and the CRDater pickers copy their dates into the mask boxes. The second toolbar,
' CRTBAR2, drives a panel of saved queries for this form. cmdSalva disables the main frames, shows
' FrameSalvaCons and fills Grid through sMontaGrid, and CRTBAR2's SAI hides the panel and enables
' the frames again. vTpOper holds the panel's mode, 0 idle, 1 inclusion or 2 editing, and decides
' whether SALVA deletes the old record before saving.
Partial Friend Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents frmCompet As VBLibrary.VB6Frame
    ''' <summary>
    ''' CRDater1 and CRDater2 feed txDataInicial and txDataFinal through their Click handlers below.
    ''' </summary>
    Public WithEvents CRDater2 As CRDater80.CRDater
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataInicial As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents VB6CommandButton1 As VBLibrary.VB6CommandButton
    Public WithEvents VB6CommandButton2 As VBLibrary.VB6CommandButton


    
    ''' <summary>
    ''' Reloads LstCargo from oCargo: the connection and company are set first, then MontaSet opens
    ''' the set, and the loop reads rows with LeProximo until Retorno is no longer 0.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click

        With oCargo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' A checked box sends Habilitado = 0 and an unchecked box sends 1, so the checkbox
            ' chooses which group of rows is listed.
            .Habilitado = If(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                ' The code is padded with spaces and cut to 8 characters so the names line up,
                ' e.g. code "12" gives "12" plus six spaces, then " - " and the denomination.
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
                Call .LeProximo()
            Loop
        End With

        'Fim Check1.Click

    End Sub
    ''' <summary>
    ''' Same reload pattern for lstLotacao using oLot; LotAtiva is 0 when the box is checked and 1
    ''' otherwise.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click

        With oLot
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = If(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()

            Do While oLot.Retorno = 0
                ' Lotação codes use a 17-character column, so longer codes are truncated in the
                ' list text.
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
                Call .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

        'Fim chkDesabilitadas.Click

    End Sub
    ''' <summary>
    ''' Clears the selection of every lotação item; with an empty list the loop body never runs.
    ''' </summary>
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click

        Dim iCont As Short
        ' The list stays hidden while each index is visited and is shown again after the last one.
        lstLotacao.Visible = False
        For iCont = 0 To lstLotacao.ListCount - 1
            lstLotacao.SelectedIndex = iCont
            lstLotacao.Selected(iCont) = False
        Next
        lstLotacao.Visible = True
        'Fim cmdDesmarca.Click

    End Sub
    ''' <summary>
    ''' Blanks the saved-query code and name boxes before pLimpaTela resets the rest of the screen.
    ''' </summary>
    Private Sub cmdInicializa_Click() Handles cmdInicializa.Click

        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        pLimpaTela()

        'Fim cmdInicializa.Click

    End Sub

    
    Private Sub cmdMarca_Click() Handles cmdMarca.Click

        Dim iCont As Short
        lstLotacao.Visible = False
        For iCont = 0 To lstLotacao.ListCount - 1
            lstLotacao.SelectedIndex = iCont
            lstLotacao.Selected(iCont) = True
        Next
        lstLotacao.Visible = True
        'Fim cmdMarca.Click

    End Sub
    ''' <summary>
    ''' Configures the PL1 pick list by Index and opens it with Ativa. Index 0 lists the lotação
    ''' structure and Index 1 lists saved queries stored for this form; any other index keeps
    ''' whatever title and SQL PL1 already held.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        ' The hourglass pointer is set here and this handler does not restore it.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.cr0PickList
        PL1.Indice = Index

        Select Case Index
            Case 0
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
            Case 1
                PL1.Titulo = "Consultas Predefinidas"
                ' DISTINCT is put inside the first field so each saved code appears once, even
                ' though a query may have several filter rows.
                PL1.Campo1 = "DISTINCT csfCodConsulta"
                PL1.Campo2 = "csfNomeConsulta"
                ' Filtering on csfNomeTela limits the list to queries saved by this form, matching
                ' the NomeTela that sMontaGrid and CRTBAR2 use.
                PL1.Sql = "CPA_SALVA_FILTROS where csfNomeTela = 'F77RelOcorrenciasRec'"
                PL1.SqlOrdCod = " ORDER BY csfCodConsulta"
                PL1.SqlOrdAlfa = " ORDER BY csfNomeConsulta"
        End Select

        Call PL1.Ativa()

        'Fim cmdPLst_Click

    End Sub

    ''' <summary>
    ''' Opens the saved-query panel. The three filter frames are disabled so only the panel accepts
    ''' input until CRTBAR2's SAI enables them again.
    ''' </summary>
    Private Sub cmdSalva_Click() Handles cmdSalva.Click

        CRTBAR1.CR_SetBarra("0000002")

        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        frmCompet.Enabled = False
        frmConsulta.Enabled = False
        frmMatr.Enabled = False

        FrameSalvaCons.Visible = True
        ' Top and Left place the panel at a fixed spot on the form.
        FrameSalvaCons.Top = 2160
        FrameSalvaCons.Left = 1020

        CRTBAR2.CR_SetBarra("122220")
        Call sMontaGrid()

        'Fim cmdSalva_Click

    End Sub
    ''' <summary>
    ''' Fills Grid with every saved query for this form: row 0 holds the headers, and each row read
    ''' from oSalvaFil goes into the next row, with the code in column 0 and the name in column 1.
    ''' </summary>
    Sub sMontaGrid()

        Dim iRow As Short
        TxNome.Text = ""
        TxCodigo.Text = ""
        ' The name box stays locked until INCLUI or EDITA on CRTBAR2 enables it.
        TxNome.Enabled = False

        CRTBAR2.CR_SetBarra("122220")

        TxNome.Enabled = False

        With Grid
            .Clear()
            .Cols = 2
            ' The first row count comes from the grid height, 235 units per row; a height of 2350
            ' gives 10 rows, a header plus 9 data rows.
            .Rows = .Height / 235
            .ColWidth(0) = 1500
            .ColWidth(1) = 4522
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descrição"
            oSalvaFil.NomeTela = "F77RelOcorrenciasRec"
            oSalvaFil.TotalSet = True
            oSalvaFil.MontaSet()
            iRow = 0

            Do While oSalvaFil.Retorno = 0
                iRow = iRow + 1
                .Row = iRow
                .Col = 0
                .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                .Text = oSalvaFil.CodConsulta
                .Col = 1
                .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                .Text = oSalvaFil.NomeConsulta

                ' When the row just written is the last one, one row is added, so a spare row
                ' always follows the data; with 10 rows, writing row 9 raises Rows to 11.
                If iRow >= (Grid.Rows - 1) Then
                    Grid.Rows += 1
                End If

                Call oSalvaFil.LeProximo()
            Loop

        End With

        'Fim sMontaGrid

    End Sub

    ''' <summary>
    ''' Selects every LstCargo item; Command2 clears them.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click

        Dim iCont As Short
        LstCargo.Visible = False
        For iCont = 0 To LstCargo.ListCount - 1
            LstCargo.SelectedIndex = iCont
            LstCargo.Selected(iCont) = True
        Next
        LstCargo.Visible = True

        'Fim Command1_Click

    End Sub


    ''' <summary>
    ''' Selects every lstHorario item; Command9 clears them.
    ''' </summary>
    Private Sub Command10_Click() Handles Command10.Click

        Dim iCont As Short
        lstHorario.Visible = False

        For iCont = 0 To lstHorario.ListCount - 1
            lstHorario.SelectedIndex = iCont
            lstHorario.Selected(iCont) = True
        Next

        lstHorario.Visible = True

        'Fim Command10_Click

    End Sub

    Private Sub Command2_Click() Handles Command2.Click

        Dim iCont As Short
        LstCargo.Visible = False
        For iCont = 0 To LstCargo.ListCount - 1
            LstCargo.SelectedIndex = iCont
            LstCargo.Selected(iCont) = False
        Next
        LstCargo.Visible = True

        'Fim Command2_Click

    End Sub
    ''' <summary>
    ''' Selects every lstFilial item; Command4 clears them.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click

        Dim iCont As Short
        lstFilial.Visible = False

        For iCont = 0 To lstFilial.ListCount - 1
            lstFilial.SelectedIndex = iCont
            lstFilial.Selected(iCont) = True
        Next

        lstFilial.Visible = True

        'Fim Command3_Click

    End Sub

    Private Sub Command4_Click() Handles Command4.Click

        Dim iCont As Short
        lstFilial.Visible = False

        For iCont = 0 To lstFilial.ListCount - 1
            lstFilial.SelectedIndex = iCont
            lstFilial.Selected(iCont) = False
        Next

        lstFilial.Visible = True

        'Fim Command4_Click

    End Sub

    ''' <summary>
    ''' Selects every LstEscala item; Command6 clears them.
    ''' </summary>
    Private Sub Command5_Click() Handles Command5.Click

        Dim iCont As Short
        LstEscala.Visible = False
        For iCont = 0 To LstEscala.ListCount - 1
            LstEscala.SelectedIndex = iCont
            LstEscala.Selected(iCont) = True
        Next
        LstEscala.Visible = True

        'Fim Command5_Click

    End Sub

    Private Sub Command6_Click() Handles Command6.Click

        Dim iCont As Short
        LstEscala.Visible = False
        For iCont = 0 To LstEscala.ListCount - 1
            LstEscala.SelectedIndex = iCont
            LstEscala.Selected(iCont) = False
        Next
        LstEscala.Visible = True

        'Fim Command6_Click

    End Sub

    ''' <summary>
    ''' Selects every LstCentroCusto item; Command8 clears them.
    ''' </summary>
    Private Sub Command7_Click() Handles Command7.Click

        Dim iCont As Short
        LstCentroCusto.Visible = False
        For iCont = 0 To LstCentroCusto.ListCount - 1
            LstCentroCusto.SelectedIndex = iCont
            LstCentroCusto.Selected(iCont) = True
        Next
        LstCentroCusto.Visible = True

        'Fim Command7_Click

    End Sub

    Private Sub Command8_Click() Handles Command8.Click

        Dim iCont As Short
        LstCentroCusto.Visible = False
        For iCont = 0 To LstCentroCusto.ListCount - 1
            LstCentroCusto.SelectedIndex = iCont
            LstCentroCusto.Selected(iCont) = False
        Next
        LstCentroCusto.Visible = True

        'Fim Command8_Click

    End Sub


    Private Sub Command9_Click() Handles Command9.Click

        Dim iCont As Short
        lstHorario.Visible = False

        For iCont = 0 To lstHorario.ListCount - 1
            lstHorario.SelectedIndex = iCont
            lstHorario.Selected(iCont) = False
        Next

        lstHorario.Visible = True

        'Fim Command9_Click

    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click

        txDataInicial.Text = CRDater1.Data

        'Fim CRDater1_Click

    End Sub
    Private Sub CRDater2_Click() Handles CRDater2.Click

        txDataFinal.Text = CRDater2.Data

        'Fim CRDater2_Click

    End Sub
    ''' <summary>
    ''' Passes the matrícula control's error to CR_ExibeErros with the fixed value 16 and the title
    ''' "Seleção de Matrícula".
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        Dim iRetorno As Short

        iRetorno = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

        'Fim CRMATR1_Erro

    End Sub

    ''' <summary>
    ''' Stores the chosen person's code in lCodPessoa, or 0 when the selection did not succeed, so 0
    ''' means no person is chosen.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        On Error GoTo L1

        If Status = True Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

L0:
        Exit Sub

L1:

        ' Errors go to CR_TrataErros; a result of 5 resumes at the statement after the failing
        ' one, and any other result leaves through L0.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
            Case 5
                Resume Next
        End Select

        Resume L0

        'Fim CRMATR1_Resposta

    End Sub

    ''' <summary>
    ''' SAI unloads the form and IMPRIME calls sImprime; with On Error Resume Next, an error in
    ''' either call is skipped.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select

        'Fim CRTBAR1_Clicado

    End Sub
    ''' <summary>
    ''' Handles the saved-query panel's toolbar, using and setting vTpOper to track whether a query
    ''' is being added (1) or edited (2).
    ''' </summary>
    Private Sub CRTBAR2_Clicado(ByVal Button As Object) Handles CRTBAR2.Clicado

        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                vTpOper = 0
                FrameSalvaCons.Visible = False
                CRTBAR1.CR_SetBarra("0000001")
                frmCompet.Enabled = True
                frmConsulta.Enabled = True
                frmMatr.Enabled = True

            Case "SALVA"

                ' When editing with a non-empty name, the record under the current code is deleted
                ' before pSalvaFiltros saves it again, so an edit is a delete followed by a new
                ' save.
                If vTpOper = 2 And TxNome.Text <> "" Then
                    With oSalvaFil
                        .NomeTela = "F77RelOcorrenciasRec"
                        .CodConsulta = TxCodigo.Text
                        Call .Exclui()
                    End With
                End If

                Call pSalvaFiltros()
                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_BTN_EXCLUI)

            Case "EDITA"
                vTpOper = 2
                CRTBAR2.CR_SetBarra("2221100")
                TxNome.Enabled = True
                TxNome.SelStart = 0
                TxNome.SelLength = VBLibrary.VB6Methods.Len6(TxNome.Text)
                TxNome.SetFocus()
            Case "INCLUI"
                vTpOper = 1
                CRTBAR2.CR_SetBarra("2221100")

                With oSalvaFil
                    ' INCLUI asks oSalvaFil for the next free code and shows it in TxCodigo before
                    ' the user types a name.
                    TxCodigo.Text = .ConsultaProxIncl()
                End With

                TxNome.Enabled = True
                TxNome.SetFocus()

            Case "EXCLUI"
                vTpOper = 0
                ' Deleting needs a code; an empty or blank code shows a message and leaves the
                ' handler before any confirmation.
                If Trim(TxCodigo.Text) = "" Then
                    VBLibrary.VB6Methods.MsgBox6("Selecione uma consulta para a exclusão", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
                    Exit Sub
                End If

                ' The record is deleted only when the CR_Msg confirmation returns Yes; any other
                ' answer leaves it in place.
                Select Case CR77Lib.oErr.CR_Msg(12, 292, "Exclusão")
                    Case MsgBoxResult.Yes

                        With oSalvaFil
                            .NomeTela = "F77RelOcorrenciasRec"
                            .CodConsulta = TxCodigo.Text
                            Call .Exclui()
                        End With
                End Select

                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_BTN_EXCLUI)

            Case "CANCELA"
                vTpOper = 0
                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_BTN_LIMPA)

        End Select

        'Fim CRTBAR2_Clicado

    End Sub



End Class
