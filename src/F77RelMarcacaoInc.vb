' Builds a report of people whose time-clock pairs are incomplete for a chosen competence and date
' range, plus an optional set of rows with occurrence code 6. Form_Load fills six filter lists
' (filial, lotação, cargo, escala, supervisor, centro de custo) with fixed-width code prefixes.
' sImprime turns partial selections into SQL IN clauses and writes matching person/index rows into
' CPA_REL_MARC under this station's number. It then runs the report with a selection formula on
' that station and competence. A second frame saves the current selections under a named
' consultation through oSalvaFil, and pBuscaFiltros restores them by matching the same code
' prefixes. A person picked in CRMATR1 (lCodPessoa) replaces every list filter.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.Constants
Friend Class F77RelMarcacaoInc
    Inherits VB6Form

    ''' <summary>
    ''' Report manager used by sImprime, which replaces it with a fresh instance before each print.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Person chosen in the CRMATR1 selector, or 0 when none is chosen; any value above 0 makes
    ''' sImprime filter on this person alone and skip all list filters.
    ''' </summary>
    Dim lCodPessoa As Int32

    Dim nroPrm As Short
    ''' <summary>
    ''' Period object; sMontaPeriodo fills it from the competence, and mskCompet_LostFocus copies
    ''' its DataInicio and DataTermino into the date boxes.
    ''' </summary>
    Dim Oper As New o77Periodo
    Dim oLot As New o76Lotacao
    Dim oCargo As New o76CadCargos
    Dim oFilial As New o76Filial
    ''' <summary>
    ''' Saved-filter store shared by the grid, save, delete and reload paths; Form_Load sets its
    ''' connection, so those paths expect Form_Load to have run.
    ''' </summary>
    Dim oSalvaFil As New o77CpaSalvaFiltros
    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' Mode of the save frame: 1 after INCLUI, 2 after EDITA, 0 after SAI, EXCLUI or CANCELA; SALVA
    ''' reads it to decide whether the existing consultation is removed first.
    ''' </summary>
    Public vTpOper As Integer

    Dim oCCusto As New o76CentroCusto

    ''' <summary>
    ''' Reloads the cargo list with Habilitado 0 when the box is checked and 1 when unchecked;
    ''' because the list is cleared and refilled, any cargo selection made before the click is lost.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click

        With oCargo
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = If(Check1.Value = 1, 0, 1)
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                ' Pads the code to 8 characters so the code is a fixed-width prefix, e.g. "AB12"
                ' becomes "AB12    " + " - Name"; sImprime and pBuscaFiltros recover it with
                ' Trim(Left(item, 8)).
                LstCargo.AddItem((VB.Left(.CodCargo & Space(8), 8)) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the lotação list with LotAtiva 0 when the box is checked and 1 when unchecked,
    ''' clearing any current selection; it relies on the connection Form_Load already set on oLot.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click

        With oLot
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                ' Lotação codes are padded to 17 characters, the width used by the Left(…, 17)
                ' lookups in pBuscaFiltros and sImprime.
                lstLotacao.AddItem((VB.Left(.CodLotacao & Space(17), 17)) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Clears every lotação selection; the list is hidden during the loop so it is redrawn once
    ''' rather than after each item.
    ''' </summary>
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim J As Short

        lstLotacao.Visible = False
        For J = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(J) = False
        Next J
        lstLotacao.Visible = True

    End Sub
    ''' <summary>
    ''' Resets the loaded consultation name and all filter selections; the chosen person, competence
    ''' and dates are left as they are.
    ''' </summary>
    Private Sub cmdInicializa_Click() Handles cmdInicializa.Click
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""
        pLimpaTela()
    End Sub
    ''' <summary>
    ''' Selects every lotação, which sImprime treats the same as selecting none: no lotação
    ''' restriction is added.
    ''' </summary>
    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim J As Short

        lstLotacao.Visible = False
        For J = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(J) = True
        Next J
        lstLotacao.Visible = True

    End Sub
    ''' <summary>
    ''' Opens picklist PL1 for the given index; for index 1 it lists the consultations saved for
    ''' this screen. The choice comes back through PL1_Change, which also restores the mouse pointer
    ''' set to hourglass here.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        'determina mouse em modo ampulheta...
        MousePointer = vbHourglass

        'seta os parametros iniciais da picklist...
        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            .Tipo = crEnumTipoPickList.cr0Select
            .Indice = Index
            Select Case Index
                Case 1
                    .Titulo = "Consultas Predefinidas"
                    .Campo1 = "DISTINCT csfCodConsulta"
                    .Campo2 = "csfNomeConsulta"
                    ' The screen name in this filter must match the NomeTela written by
                    ' pSalvaFiltros, or saved consultations will not appear in the picklist.
                    .Sql = "CPA_SALVA_FILTROS where csfNomeTela = 'F77RelMarcacaoInc'"
                    ' Two orderings are supplied, one by code and one by name, so the picklist can
                    ' sort either way.
                    .SqlOrdCod = " ORDER BY csfCodConsulta"
                    .SqlOrdAlfa = " ORDER BY csfNomeConsulta"
            End Select
            .Ativa()

        End With


    End Sub

    ''' <summary>
    ''' Opens the saved-consultation frame and disables the main frames so filters cannot change
    ''' while it is open; the SAI button of CRTBAR2 re-enables them.
    ''' </summary>
    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        CRTBAR1.CR_SetBarra("0000002")
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        frmCompet.Enabled = False
        frmConsulta.Enabled = False
        frmMatr.Enabled = False

        FrameSalvaCons.Visible = True
        ' Positions are scaled by 1.5, giving Top 2160 and Left 1020.
        FrameSalvaCons.Top = 1440 * 1.5
        FrameSalvaCons.Left = 680 * 1.5
        CRTBAR2.CR_SetBarra("122220")
        Call sMontaGrid()

    End Sub

    ''' <summary>
    ''' Lists all consultations saved for this screen in the grid, one per row below the header row
    ''' 0. It also clears the code and name boxes and locks the name box until INCLUI or EDITA.
    ''' </summary>
    Sub sMontaGrid()
        Dim Counter As Short

        TxNome.Text = ""
        TxCodigo.Text = ""
        TxNome.Enabled = False
        CRTBAR2.CR_SetBarra("122220")
        TxNome.Enabled = False
        With Grid
            .Clear()
            .Cols = 2
            ' Initial row count comes from the grid height, e.g. Height 2350 gives 10 rows (header
            ' plus 9 data rows).
            .Rows = .Height / 235
            .set_ColWidth(0, 1500)
            .set_ColWidth(1, 4522)
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descrição"
            With oSalvaFil
                .NomeTela = "F77RelMarcacaoInc"
                .TotalSet = True
                .MontaSet()
                Counter = 0
                Do While .Retorno = 0
                    Counter = Counter + 1
                    Grid.Row = Counter
                    Grid.Col = 0
                    Grid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    Grid.Text = oSalvaFil.CodConsulta
                    Grid.Col = 1
                    Grid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    Grid.Text = oSalvaFil.NomeConsulta
                    ' Adds a row whenever the data reaches the last row, so a blank row always
                    ' remains below the list. With 10 rows, the 9th consultation makes Rows 11.
                    ' Clicking that blank row takes the empty-code branch of Grid_Click.
                    If Counter >= Grid.Rows - 1 Then
                        Grid.Rows = Grid.Rows + 1
                    End If
                    .LeProximo()
                Loop
            End With
        End With

    End Sub

    ''' <summary>
    ''' Selects every cargo; Command2 clears them. Command3/4, Command5/6, Command9/10 and
    ''' Command7/8 do the same for filial, escala, supervisor and centro de custo.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim J As Short

        LstCargo.Visible = False
        For J = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(J) = True
        Next J
        LstCargo.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every cargo selection.
    ''' </summary>
    Private Sub Command2_Click() Handles Command2.Click
        Dim J As Short

        LstCargo.Visible = False
        For J = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(J) = False
        Next J
        LstCargo.Visible = True

    End Sub

    ''' <summary>
    ''' Selects every filial.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click
        Dim J As Short

        lstFilial.Visible = False
        For J = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(J) = True
        Next J
        lstFilial.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every filial selection.
    ''' </summary>
    Private Sub Command4_Click() Handles Command4.Click
        Dim J As Short

        lstFilial.Visible = False
        For J = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(J) = False
        Next J
        lstFilial.Visible = True

    End Sub

    ''' <summary>
    ''' Selects every escala.
    ''' </summary>
    Private Sub Command5_Click() Handles Command5.Click
        Dim J As Short

        LstEscala.Visible = False
        For J = 0 To LstEscala.ListCount - 1
            LstEscala.Selected(J) = True
        Next J
        LstEscala.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every escala selection.
    ''' </summary>
    Private Sub Command6_Click() Handles Command6.Click
        Dim J As Short

        LstEscala.Visible = False
        For J = 0 To LstEscala.ListCount - 1
            LstEscala.Selected(J) = False
        Next J
        LstEscala.Visible = True

    End Sub

    ''' <summary>
    ''' Selects every supervisor.
    ''' </summary>
    Private Sub Command9_Click() Handles Command9.Click
        Dim J As Short

        LstSuperv.Visible = False
        For J = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(J) = True
        Next J
        LstSuperv.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every supervisor selection.
    ''' </summary>
    Private Sub Command10_Click() Handles Command10.Click
        Dim J As Short

        LstSuperv.Visible = False
        For J = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(J) = False
        Next J
        LstSuperv.Visible = True

    End Sub

    ''' <summary>
    ''' Shows an error raised by the person selector; the user's answer is not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim nResp As Short
        'exibe erro...
        nResp = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' Stores the chosen person when Status is true and resets to 0 otherwise, which sends sImprime
    ''' back to the list filters.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        On Error GoTo TrataErro

        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If

        'determina o mouse em modo normal...
        MousePointer = VBRUN.MousePointerConstants.vbArrow

TrataMsg:
        Exit Sub

TrataErro:

        ' A handler result of 5 resumes at the statement after the failing one; 4 and every other
        ' result leave through TrataMsg.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
            Case 4
                GoTo TrataMsg
            Case 5
                Resume Next
            Case Else
                GoTo TrataMsg
        End Select

    End Sub

    ''' <summary>
    ''' Main toolbar: SAI unloads the form and IMPRIME runs sImprime; errors raised directly in this
    ''' handler are ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error Resume Next

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Call sImprime()

        End Select

    End Sub

    ''' <summary>
    ''' Toolbar of the save frame; each button sets vTpOper and drives the include, edit, save,
    ''' delete and cancel steps for saved consultations.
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
                ' In edit mode, clears what is stored under the current code before pSalvaFiltros
                ' writes the current selections again. Without this, rows for items deselected
                ' since the earlier save would remain under the code.
                If vTpOper = 2 And TxNome.Text <> "" Then
                    With oSalvaFil
                        .NomeTela = "F77RelMarcacaoInc"
                        .CodConsulta = TxCodigo.Text
                        .Exclui()
                    End With
                End If
                Call pSalvaFiltros()
                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolbarLimpaFiltros)
            Case "EDITA"
                ' Edit mode keeps the code taken from the grid and unlocks only the name, with its
                ' text preselected for overwriting.
                vTpOper = 2
                CRTBAR2.CR_SetBarra("2221100")
                TxNome.Enabled = True
                TxNome.SelStart = 0
                TxNome.SelLength = VB6Methods.Len6(TxNome.Text)
                TxNome.SetFocus()
            Case "INCLUI"
                vTpOper = 1
                CRTBAR2.CR_SetBarra("2221100")
                With oSalvaFil
                    ' A new consultation gets its code from ConsultaProxIncl; the user only types
                    ' the name.
                    TxCodigo.Text = .ConsultaProxIncl
                    TxNome.Enabled = True
                    TxNome.SetFocus()
                End With
            Case "EXCLUI"
                vTpOper = 0
                ' Deletion needs a code, which is filled only by clicking a grid row.
                If Trim(TxCodigo.Text) = "" Then
                    VB6Methods.MsgBox6("Selecione uma consulta para a exclusão", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
                    Exit Sub
                End If
                ' Deletes only when the user confirms; the toolbar is reset either way.
                If oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
                    With oSalvaFil
                        .NomeTela = "F77RelMarcacaoInc"
                        .CodConsulta = TxCodigo.Text
                        .Exclui()
                    End With
                End If
                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolbarLimpaFiltros)
            Case "CANCELA"
                vTpOper = 0
                CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolbarCancela)
        End Select

    End Sub

    ''' <summary>
    ''' Writes one oSalvaFil row per filter value: both checkboxes, the checked break option and
    ''' each selected item of the six lists. CampoFiltro is the control name and ConteudoFiltro is
    ''' the value or full item text. CampoIndex is taken from CampoProxIncl for every row, so
    ''' several rows for the same list get distinct indexes. BuscaChave chooses Salva(1) when the
    ''' key is absent and Salva(2) when it exists. An empty name aborts before anything is written,
    ''' and the grid is refreshed at the end.
    ''' </summary>
    Private Sub pSalvaFiltros()
        ' Declared as Object but used only as the 1-to-3 counter over the break options.
        Dim wChave As Object
        Dim n As Integer

        If TxNome.Text = "" Then
            VB6Methods.MsgBox6("Informe o nome da Consulta!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            TxNome.SetFocus()
            Exit Sub
        End If

        'Salva os filtros
        With oSalvaFil
            .NomeTela = "F77RelMarcacaoInc"
            .CodConsulta = TxCodigo.Text
            .NomeConsulta = TxNome.Text
            .CampoFiltro = "chkDesabilitadas"
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = CStr(chkDesabilitadas.Value)
            If Not .BuscaChave Then
                .Salva(1)
            Else
                .Salva(2)
            End If

            .CampoFiltro = "Check1"
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = CStr(Check1.Value)
            If Not .BuscaChave Then
                .Salva(1)
            Else
                .Salva(2)
            End If

            ' Only options 1 to 3 are scanned, and the checked one is stored as its index number.
            For wChave = 1 To 3
                If optQbr(wChave).Value Then
                    .CampoFiltro = "Quebra"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = CStr(wChave)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(n) Then
                    .CampoFiltro = "lstFilial"
                    .CampoIndex = .CampoProxIncl
                    ' The whole item text is stored, e.g. "0012 - Name"; pBuscaFiltros compares
                    ' only the code prefix, so a changed description still matches.
                    .ConteudoFiltro = lstFilial.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(n) Then
                    .CampoFiltro = "lstLotacao"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstLotacao.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(n) Then
                    .CampoFiltro = "LstCargo"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstCargo.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To LstEscala.ListCount - 1
                If LstEscala.Selected(n) Then
                    .CampoFiltro = "LstEscala"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstEscala.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To LstSuperv.ListCount - 1
                If LstSuperv.Selected(n) Then
                    .CampoFiltro = "LstSuperv"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstSuperv.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For n = 0 To LstCentroCusto.ListCount - 1
                If LstCentroCusto.Selected(n) Then
                    .CampoFiltro = "LstCentroCusto"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstCentroCusto.List(n)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

        End With
        Call sMontaGrid()
    End Sub

    ''' <summary>
    ''' Loads a saved consultation: it does nothing without a code, clears all filters, then applies
    ''' each stored row by its CampoFiltro. List rows select every item whose code part matches;
    ''' checkbox and break rows set the control's value.
    ''' </summary>
    Private Sub pBuscaFiltros()
        Dim n As Integer

        If TxCodConsulta.Text = "" Then
            Exit Sub
        End If
        Call pLimpaTela()
        With oSalvaFil
            .NomeTela = "F77RelMarcacaoInc"
            .CodConsulta = TxCodConsulta.Text
            .TotalSet = False
            .MontaSet()
            Do While .Retorno = 0
                If .CampoFiltro = "Quebra" Then
                    ' The stored content is the option index written by pSalvaFiltros, so Val
                    ' turns "2" back into option 2.
                    optQbr.Item(Val(.ConteudoFiltro)).Value = True
                ElseIf .CampoFiltro = "lstFilial" Then
                    For n = 0 To lstFilial.ListCount - 1
                        ' Filial codes are compared numerically, so "0012 - A" and a stored "12 -
                        ' A" both give 12 and match.
                        If Val(VB.Left(lstFilial.List(n), 4)) = Val(VB.Left(.ConteudoFiltro, 4)) Then
                            lstFilial.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "lstLotacao" Then
                    For n = 0 To lstLotacao.ListCount - 1
                        ' Lotação, cargo, escala and centro de custo compare the trimmed
                        ' fixed-width prefix (17, 8, 10 and 17 characters) used when the lists
                        ' were filled.
                        If Trim(VB.Left(lstLotacao.List(n), 17)) = Trim(VB.Left(.ConteudoFiltro, 17)) Then
                            lstLotacao.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "LstCargo" Then
                    For n = 0 To LstCargo.ListCount - 1
                        If Trim(VB.Left(LstCargo.List(n), 8)) = Trim(VB.Left(.ConteudoFiltro, 8)) Then
                            LstCargo.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "LstEscala" Then
                    For n = 0 To LstEscala.ListCount - 1
                        If Trim(VB.Left(LstEscala.List(n), 10)) = Trim(VB.Left(.ConteudoFiltro, 10)) Then
                            LstEscala.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "LstSuperv" Then
                    For n = 0 To LstSuperv.ListCount - 1
                        ' Supervisor items end with the person code after a 100-wide name, so the
                        ' last 10 characters are used. For code "4567" they are six spaces of name
                        ' padding plus "4567", which trims to "4567".
                        If Trim(VB.Right(LstSuperv.List(n), 10)) = Trim(VB.Right(.ConteudoFiltro, 10)) Then
                            LstSuperv.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "LstCentroCusto" Then
                    For n = 0 To LstCentroCusto.ListCount - 1
                        If Trim(VB.Left(LstCentroCusto.List(n), 17)) = Trim(VB.Left(.ConteudoFiltro, 17)) Then
                            LstCentroCusto.Selected(n) = True
                        End If
                    Next
                ElseIf .CampoFiltro = "Check1" Then
                    Check1.Value = Val(.ConteudoFiltro)
                ElseIf .CampoFiltro = "chkDesabilitadas" Then
                    chkDesabilitadas.Value = Val(.ConteudoFiltro)
                End If
                .LeProximo()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Fills the lists in order: filial, active lotações, cargo, then the saved-filter connection
    ''' and selector settings, then escala. Next it starts the person selector and unloads the form
    ''' if that fails. Supervisors and cost centers follow. Last, it defaults the competence and
    ''' computes its period.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim sUsrPerfil As String
        Dim rs As ADODB.Recordset
        Call setaHelpContextID(Me)
        sUsrPerfil = ""
        Icon = CType(FMDI, VB6Form).Icon
        CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
        CRTBAR1.CR_SetBarra("0000001")
        CRTBAR2.CR_MostraTitulo((HSIS.MostraTituloTBar))
        CRTBAR2.CR_SetBarra("0000000")

        'Usuários que possuem o perfil "RELOCO" devem visualizar apenas dados de
        'suas filiais.
        sUsrPrivInd = A_Priv.RELOCOR

        ' Fixed position of the form, independent of the MDI parent.
        Top = 20
        Left = 950
        SSTab.Tab = 0

        'seleciona as filiais...
        Call sListaFilial()

        'seleciona os tipos de lotações...
        With oLot
            .BD = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                lstLotacao.AddItem((VB.Left(.CodLotacao & Space(17), 17)) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With
        With oCargo
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = 0
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                LstCargo.AddItem((VB.Left(.CodCargo & Space(8), 8)) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

        ' Must be set before any grid, save or reload call reaches oSalvaFil.
        oSalvaFil.BDConexao = HSIS.BDConexao
        oSalvaFil.BDClasse = HSIS.BDClasse

        With CRLibMatric.MATRIC
            .Candidato = 0
            .Cadastro = kCrAtivoEInativo
            .Pessoa = kCrTpPessFuncionario
            .Situacao = crEntre
            .PermiteSelecao = True
        End With

        ' The company code has its single quotes doubled before being placed inside the SQL
        ' literal.
        Dim sSql As String = "Select distinct " _
        & "CodEscala, " _
        & "Descricao " _
        & "from CPA_ESCALA " _
        & "WHERE CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") _
        & "' order by Descricao"

        rs = HSIS.BDConexao.Execute(sSql)
        With LstEscala
            .Clear()
            While Not rs.EOF
                ' Escala codes are padded to 10 characters, the prefix width read back in sImprime
                ' and pBuscaFiltros.
                .AddItem(VB.Left(rs.Fields("CodEscala").Value & Space(10), 10) & " - " & rs.Fields("Descricao").Value)
                rs.MoveNext()
            End While
        End With
        rs.Close()
        rs = Nothing

        'seleciona pessoas fisicas...
        If Not CR_fStartMATRIC(CRMATR1) Then
            ' If the employee selector cannot start, the form is unloaded and loading stops.
            VB6Methods.Unload6(Me)
            Exit Sub
        End If

        'seleciona os supervisores...
        Call sListaSuperv()

        'seleciona o centro de custo...
        With oCCusto
            ' The cost-center object receives its connection through SetaConexao rather than the
            ' HSIS assignments used for oLot and oCargo.
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCCusto
            .TotalSet = True
            .MontaSet(crEnumCCustoSelectSet.cr0CCusto)
            LstCentroCusto.Clear()
            Do While oCCusto.Retorno = 0
                ' Cost-center codes are padded to 17 characters, matching the Left(…, 17) reads
                ' elsewhere.
                LstCentroCusto.AddItem((VB.Left(.CodCentroCusto & Space(17), 17)) & " - " & .Denominacao)
                .LeProximo(crEnumCCustoSelectSet.cr0CCusto)
            Loop
        End With

        ' The active competence is shown with a slash after its fourth character. The LostFocus
        ' handler is then called directly, because no focus change happens during load to fill the
        ' date boxes.
        mskCompet.Text = VB6Methods.Format6(fBuscaCompAtiva(), "@@@@/@@")
        mskCompet_LostFocus()

    End Sub

    ''' <summary>
    ''' Returns every filter to its default: break option 1, both checkboxes off and no list item
    ''' selected; the person, competence and dates are not touched.
    ''' </summary>
    Private Sub pLimpaTela()
        Dim n As Integer

        optQbr.Item(1).Value = True
        chkDesabilitadas.Value = 0
        Check1.Value = 0
        nroPrm = 0

        For n = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(n) = False
        Next

        For n = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(n) = False
        Next

        For n = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(n) = False
        Next

        For n = 0 To LstEscala.ListCount - 1
            LstEscala.Selected(n) = False
        Next

        For n = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(n) = False
        Next

        For n = 0 To LstCentroCusto.ListCount - 1
            LstCentroCusto.Selected(n) = False
        Next

    End Sub

    ''' <summary>
    ''' Fills the filial list with enabled branches, meaning filHabilitado is 0 or null. When the
    ''' user level is above 0 and the restriction type is above 1, only branches linked to one of
    ''' the current user's profiles are listed; otherwise every enabled branch of the company is
    ''' listed.
    ''' </summary>
    Private Sub sListaFilial()

        On Error GoTo TrataErro

        Dim rs As ADODB.Recordset
        Dim sSQL As String

        sSQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        lstFilial.Clear()
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"
            sSQL = sSQL & " AND F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSQL = sSQL & " AND PF.CodPerfil IN "
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            ' The user name is upper-cased and its quotes doubled before it is compared with
            ' CodUsuario.
            sSQL = sSQL & " WHERE UP.CodUsuario=" & "'" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
        Else
            sSQL = sSQL & " FROM FILIAL F"
            sSQL = sSQL & " WHERE F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        rs = HSIS.BDConexao.Execute(sSQL)

        While Not rs.EOF
            ' Branch numbers are left-padded to 4 digits, e.g. 7 becomes "0007 - Name", which
            ' gives the 4-character prefix read by Val(Left(…, 4)).
            lstFilial.AddItem(VB.Right("0000" & rs.Fields("FilNroFilial").Value, 4) & " - " & rs.Fields("filNomeFilial").Value)
            rs.MoveNext()
        End While

TrataMsg:
        ' The recordset may still be Nothing here when Execute itself failed and the error handler
        ' jumped to TrataMsg.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        rs = Nothing

        Exit Sub

TrataErro:
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
            Case 4
                GoTo TrataMsg
            Case 5
                Resume Next
            Case Else
                GoTo TrataMsg
        End Select

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Copies the clicked consultation into the code and name boxes and locks the name for viewing.
    ''' A row with an empty code, such as the spare blank row, clears both boxes instead.
    ''' </summary>
    Private Sub Grid_Click() Handles Grid.Click

        With Grid
            .Col = 0
            If .Text = "" Then
                TxCodigo.Text = ""
                TxNome.Text = ""
                CRTBAR2.CR_SetBarra("1222200")
                Exit Sub
            End If
            .Row = .RowSel
            TxCodigo.Text = .Text
            .Col = 1
            TxNome.Text = .Text
        End With

        TxNome.Enabled = False
        CRTBAR2.CR_SetBarra("2112100")

    End Sub

    ''' <summary>
    ''' Validates only once all 6 digits are present; an invalid competence shows a message and
    ''' keeps focus in the box.
    ''' </summary>
    Private Sub mskCompet_Change() Handles mskCompet.Change

        With oModObj
            If VB6Methods.Len6(.GetTextBoxValue(mskCompet)) = 6 Then
                If oLib.CR_fValidaCompetencia(.GetTextBoxValue(mskCompet)) <> CRLib80.crEnumValCompetencia.kCrValCompOk Then
                    oErr.CR_Msg(535, 16, "Crítica")
                    mskCompet.SetFocus()
                End If
            End If
        End With

    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus

        ' The mask is applied on focus, giving four digits, a literal slash and two digits.
        mskCompet.Mask = "####\/##"

    End Sub

    ''' <summary>
    ''' A non-empty competence recomputes the period and fills the start and end dates from Oper; an
    ''' empty one clears both dates.
    ''' </summary>
    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            Call sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
        Else
            txDataInicial.Text = ""
            txDataFinal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Builds the period from the competence as an integer and the closing day from oRegParam; an
    ''' empty competence leaves Oper unchanged.
    ''' </summary>
    Private Sub sMontaPeriodo()

        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            Oper.Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)), oRegParam.DiaFechamPonto)
        End If

    End Sub

    ''' <summary>
    ''' A cancelled picklist for index 1 clears the consultation fields. A confirmed pick loads its
    ''' code and name and applies its stored filters. The pointer set by cmdPLst_Click is restored
    ''' in both cases.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = False Then
            If Indice = 1 Then
                TxCodConsulta.Text = ""
                TxNomeConsulta.Text = ""
            End If

        Else
            'pesquisa o retorno de acordo com o indice do controle...

            Select Case Indice

                Case 1
                    TxCodConsulta.Text = PL1.Retorno1
                    TxNomeConsulta.Text = PL1.Retorno2
                    Call pBuscaFiltros()

            End Select

        End If

        MousePointer = VBRUN.MousePointerConstants.vbArrow

    End Sub

    ''' <summary>
    ''' Shows the picklist error and always restores the arrow pointer.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Select Case oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
            Case Else
                MousePointer = VBRUN.MousePointerConstants.vbArrow
        End Select

    End Sub

    ''' <summary>
    ''' Validates the competence and both dates, then deletes this station's rows from CPA_REL_MARC.
    ''' It inserts one row per person and index with an incomplete pair and, if chkIncluiFaltas is
    ''' checked, adds rows with occurrence code 6 that are not already present. Finally it runs the
    ''' report, filtered on this station and competence.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo TrataErro

        Dim nResp As Short
        Dim sRelTitulo As String
        Dim sFiltroGrp As String
        Dim iSelect As Short
        Dim nQuebra As Short

        ' --- Seleciona a populacao de interesse para impressao

        Dim iPop As Short
        Dim Rst As ADODB.Recordset
        Dim sSql As String
        Dim SqlFiltros As String
        Dim Rst_Reg As ADODB.Recordset
        Dim ObjSQL As New System.Text.StringBuilder

        If oLib.CR_fValidaCompetencia(oModObj.GetTextBoxValue(mskCompet)) <> CRLib80.crEnumValCompetencia.kCrValCompOk Then
            nResp = oErr.CR_Msg(535, 16, "Crítica")
            mskCompet.SetFocus()
            ' A bad competence leaves through TrataMsg. Bad dates exit directly, which is fine
            ' because the hourglass is not set until after these checks.
            GoTo TrataMsg
        End If

        If Not VB6Methods.IsDate6(txDataInicial.FormattedText) Then
            nResp = oErr.CR_Msg(22, 16, "Crítica")
            txDataInicial.SetFocus()
            Exit Sub
        End If

        If Not VB6Methods.IsDate6(txDataFinal.FormattedText) Then
            nResp = oErr.CR_Msg(22, 16, "Crítica")
            txDataFinal.SetFocus()
            Exit Sub
        End If

        VisualBasic6_Support.Screen6.MousePointer = vbHourglass

        'Limpa a tabela de trabalho
        sSql = "DELETE FROM CPA_REL_MARC WHERE NroEstacao = " & HSIS.NroEstacao
        ' Rows are keyed by station number, and the report filters on it, so clearing only this
        ' station's rows keeps other stations' results intact.
        HSIS.BDConexao.Execute(sSql, , -1)

        'Seleciona a populacao de interesse, de acordo com os parametros informados
        sSql = "select distinct mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, Indice "
        sSql = sSql & " from CPA_IMAGEM_PONTO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS, PESSOA_FIS_FUNC, CPA_PESSOA "
        sSql = sSql & " Where mteCodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
        sSql = sSql & " and mteCodPessoa=CPA_PESSOA.CodPessoa"
        sSql = sSql & " and mteCodPessoa=pfuCodPessoa"
        sSql = sSql & " and mteCodPessoa=pffCodPessoa"
        sSql = sSql & " and mteCodPessoa=pesCodPessoa"
        sSql = sSql & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSql = sSql & " and mteUltSituacao<>'3'"
        sSql = sSql & " and Competencia = " & oModObj.GetTextBoxValue(mskCompet)
        ' For each of the six pairs (T1, T2, TE, T4, T5, T6), a day matches when exactly one side
        ' equals '0000'. Because AND binds tighter than OR, each group reads as (A and B) or (C
        ' and D). Entry '0800' with exit '0000' matches; both '0000' or both filled does not.
        sSql = sSql & " and ((T1Entrada = '0000' and T1Saida <> '0000' or T1Entrada <> '0000' and T1Saida = '0000')"
        sSql = sSql & " or (T2Entrada = '0000' and T2Saida <> '0000' or T2Entrada <> '0000' and T2Saida = '0000')"
        sSql = sSql & " or (TEEntrada = '0000' and TESaida <> '0000' or TEEntrada <> '0000' and TESaida = '0000')"
        sSql = sSql & " or (T4Entrada = '0000' and T4Saida <> '0000' or T4Entrada <> '0000' and T4Saida = '0000')"
        sSql = sSql & " or (T5Entrada = '0000' and T5Saida <> '0000' or T5Entrada <> '0000' and T5Saida = '0000')"
        sSql = sSql & " or (T6Entrada = '0000' and T6Saida <> '0000' or T6Entrada <> '0000' and T6Saida = '0000'))"
        ' Dates go through CR_fFormatData so the literal matches the SQL dialect of HSIS.BDClasse.
        sSql = sSql & " and DataMarcada >= " & oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
        sSql = sSql & " and DataMarcada <= " & oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse)

        ' --- Matricula
        If lCodPessoa > 0 Then
            ' A chosen person replaces every list filter below.
            sSql = sSql & " AND mteCodPessoa = " & lCodPessoa
        Else
            ' --- Filial
            SqlFiltros = ""
            ' A list restricts the query only when some but not all items are selected; none or
            ' all adds no condition. Selecting 3 of 10 branches gives an IN list of 3 numbers.
            If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                For iPop = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(iPop) Then
                        ' Each selected branch adds its number and a comma, e.g. "0012 - A" and
                        ' "0015 - B" give "12,15,".
                        SqlFiltros = SqlFiltros & Val(VB.Left(lstFilial.List(iPop), 4)) & ","
                    End If
                Next iPop
                ' Drops the trailing comma; this branch runs only with at least one selection, so
                ' the string is never empty here.
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & SqlFiltros & ")"
            End If

            ' --- Lotacao
            SqlFiltros = ""
            If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                For iPop = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(iPop) Then
                        ' Text codes are quoted, with inner quotes doubled, because pfuCodLotacao
                        ' is compared as a string.
                        SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(lstLotacao.List(iPop), 17)), "'", "''") & "',"
                    End If
                Next iPop
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & SqlFiltros & ")"
            End If

            ' --- Cargo
            SqlFiltros = ""
            If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                For iPop = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(iPop) Then
                        SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstCargo.List(iPop), 8)), "'", "''") & "',"
                    End If
                Next iPop
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & SqlFiltros & ")"
            End If

            ' --- Escala
            SqlFiltros = ""
            If LstEscala.SelCount > 0 And LstEscala.ListCount <> LstEscala.SelCount Then
                For iPop = 0 To LstEscala.ListCount - 1
                    If LstEscala.Selected(iPop) Then
                        SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstEscala.List(iPop), 10)), "'", "''") & "',"
                    End If
                Next iPop
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND CPA_PESSOA.CodEscala IN (" & SqlFiltros & ")"
            End If

            ' --- Supervisor
            SqlFiltros = ""
            If LstSuperv.SelCount > 0 And LstSuperv.ListCount <> LstSuperv.SelCount Then
                For iPop = 0 To LstSuperv.ListCount - 1
                    If LstSuperv.Selected(iPop) Then
                        ' Supervisor codes are taken from the last 8 characters and left unquoted.
                        ' For code "4567" this is four spaces plus "4567", trimmed to 4567.
                        SqlFiltros = SqlFiltros & "" & Trim(VB.Right(LstSuperv.List(iPop), 8)) & ","
                    End If
                Next iPop
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & SqlFiltros & ")"
            End If

            '---Centro de Custo
            SqlFiltros = ""
            If LstCentroCusto.SelCount > 0 And LstCentroCusto.ListCount <> LstCentroCusto.SelCount Then
                For iPop = 0 To LstCentroCusto.ListCount - 1
                    If LstCentroCusto.Selected(iPop) Then
                        SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstCentroCusto.List(iPop), 17)), "'", "''") & "',"
                    End If
                Next iPop
                SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                sSql = sSql & " AND pfuCodCentroCusto IN (" & SqlFiltros & ")"
            End If
        End If

        ' CR_GetSqlAplRestricao appends the user's access restriction on the branch and lotação
        ' columns, and it applies even when a person was chosen.
        sSql = sSql & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        sSql = sSql & " order by mteNomeExtenso"

        ' DISTINCT over the person and Indice gives one result row per person and index; each
        ' becomes one CPA_REL_MARC row.
        Rst = HSIS.BDConexao.Execute(sSql)
        'GRAVA AQUI AS MARCAÇÕES INCOMPLETAS EM CPA_REL_MARC
        Do While Not Rst.EOF
            ' Values are positional: station, person, competence, index. They must follow the
            ' column order of CPA_REL_MARC.
            sSql = "Insert into CPA_REL_MARC VALUES (" & HSIS.NroEstacao & "," & Rst.Fields("mteCodPessoa").Value & "," & oModObj.GetTextBoxValue(mskCompet) & "," & Rst.Fields("Indice").Value & ");"
            HSIS.BDConexao.Execute(sSql, , -1)
            Rst.MoveNext()
        Loop
        Rst.Close()
        Rst = Nothing

        ' The occurrence pass repeats the person filters but joins CPA_OCORRENCIA_PONTO on person,
        ' competence and index, and it requires code 6 instead of the pair test.
        If chkIncluiFaltas.Checked Then
            'SE chkIncluiFaltas estiver marcado deve buscar também as faltas
            sSql = "select distinct mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, CPA_IMAGEM_PONTO.Indice "
            sSql = sSql & " from CPA_IMAGEM_PONTO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS, PESSOA_FIS_FUNC, CPA_PESSOA, CPA_OCORRENCIA_PONTO "
            sSql = sSql & " Where mteCodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
            sSql = sSql & " and mteCodPessoa=CPA_PESSOA.CodPessoa"
            sSql = sSql & " and mteCodPessoa=pfuCodPessoa"
            sSql = sSql & " and mteCodPessoa=pffCodPessoa"
            sSql = sSql & " and mteCodPessoa=pesCodPessoa"
            sSql = sSql & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            sSql = sSql & " and mteUltSituacao<>'3'"
            ' Competencia is qualified here because CPA_OCORRENCIA_PONTO in the same join also has
            ' that column.
            sSql = sSql & " and CPA_IMAGEM_PONTO.Competencia = " & oModObj.GetTextBoxValue(mskCompet)
            sSql = sSql & " And CPA_IMAGEM_PONTO.CodPessoa = CPA_OCORRENCIA_PONTO.CodPessoa "
            sSql = sSql & " And CPA_IMAGEM_PONTO.Competencia = CPA_OCORRENCIA_PONTO.Competencia"
            sSql = sSql & " And CPA_IMAGEM_PONTO.Indice = CPA_OCORRENCIA_PONTO.Indice "
            sSql = sSql & " And CPA_OCORRENCIA_PONTO.CodOcorrencia=6"
            sSql = sSql & " and DataMarcada >= " & oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
            sSql = sSql & " and DataMarcada <= " & oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse)

            ' --- Matricula
            If lCodPessoa > 0 Then
                sSql = sSql & " AND mteCodPessoa = " & lCodPessoa
            Else
                ' --- Filial
                SqlFiltros = ""
                If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                    For iPop = 0 To lstFilial.ListCount - 1
                        If lstFilial.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & Val(VB.Left(lstFilial.List(iPop), 4)) & ","
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & SqlFiltros & ")"
                End If

                ' --- Lotacao
                SqlFiltros = ""
                If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                    For iPop = 0 To lstLotacao.ListCount - 1
                        If lstLotacao.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(lstLotacao.List(iPop), 17)), "'", "''") & "',"
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & SqlFiltros & ")"
                End If

                ' --- Cargo
                SqlFiltros = ""
                If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                    For iPop = 0 To LstCargo.ListCount - 1
                        If LstCargo.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstCargo.List(iPop), 8)), "'", "''") & "',"
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & SqlFiltros & ")"
                End If

                ' --- Escala
                SqlFiltros = ""
                If LstEscala.SelCount > 0 And LstEscala.ListCount <> LstEscala.SelCount Then
                    For iPop = 0 To LstEscala.ListCount - 1
                        If LstEscala.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstEscala.List(iPop), 10)), "'", "''") & "',"
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND CPA_PESSOA.CodEscala IN (" & SqlFiltros & ")"
                End If

                ' --- Supervisor
                SqlFiltros = ""
                If LstSuperv.SelCount > 0 And LstSuperv.ListCount <> LstSuperv.SelCount Then
                    For iPop = 0 To LstSuperv.ListCount - 1
                        If LstSuperv.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & "" & Trim(VB.Right(LstSuperv.List(iPop), 8)) & ","
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & SqlFiltros & ")"
                End If

                '---Centro de Custo
                SqlFiltros = ""
                If LstCentroCusto.SelCount > 0 And LstCentroCusto.ListCount <> LstCentroCusto.SelCount Then
                    For iPop = 0 To LstCentroCusto.ListCount - 1
                        If LstCentroCusto.Selected(iPop) Then
                            SqlFiltros = SqlFiltros & "'" & Replace(Trim(VB.Left(LstCentroCusto.List(iPop), 17)), "'", "''") & "',"
                        End If
                    Next iPop
                    SqlFiltros = VB.Left(SqlFiltros, VB6Methods.Len6(SqlFiltros) - 1)
                    sSql = sSql & " AND pfuCodCentroCusto IN (" & SqlFiltros & ")"
                End If
            End If

            ' No ORDER BY is needed because these rows are only inserted; the report does its own
            ' sorting.
            sSql = sSql & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)
            Rst = HSIS.BDConexao.Execute(sSql)
            Do While Not Rst.EOF
                ' The builder is reused for every result row, so it is emptied before each lookup.
                ObjSQL.Clear()
                ObjSQL.Append(String.Format("Select NroEstacao from CPA_REL_MARC where " +
                    "NroEstacao = {0} and " +
                    "CodPessoa = {1} and " +
                    "Competencia = {2} and " +
                    "Indice = {3}",
                    HSIS.NroEstacao,
                    Rst.Fields("mteCodPessoa").Value,
                    oModObj.GetTextBoxValue(mskCompet),
                    Rst.Fields("Indice").Value))
                Rst_Reg = HSIS.BDConexao.Execute(ObjSQL.ToString())
                ' Inserts only when the first pass has not already written this station, person,
                ' competence and index, so a day found by both passes appears once.
                If Rst_Reg.EOF Then
                    sSql = "Insert into CPA_REL_MARC VALUES (" & HSIS.NroEstacao & "," & Rst.Fields("mteCodPessoa").Value & "," & oModObj.GetTextBoxValue(mskCompet) & "," & Rst.Fields("Indice").Value & ");"
                    HSIS.BDConexao.Execute(sSql, , -1)
                End If
                If Not IsNothing(Rst_Reg) Then
                    Rst_Reg.Close()
                End If
                Rst_Reg = Nothing
                Rst.MoveNext()
            Loop
            Rst.Close()
            Rst = Nothing
        End If

        ' --- Prepara impressao

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        ' Sets up the preview window with the report title before the logon and formulas are
        ' applied.
        CR_s77SetRPreviewDim(Report1, "Colaboradores com Marcações Incompletas")

        sRelTitulo = "Colaboradores com Marcações Incompletas"

        ' Logs the report on with the data source and credentials held in CR_oRegConexao.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' nQuebra becomes the first checked option in the scanned range and stays 0 when none is
        ' found; it is passed to the report as OptQbr.
        For iSelect = 1 To optQbr.Count() - 1
            If optQbr.Item(iSelect).Value Then
                nQuebra = iSelect
                Exit For
            End If
        Next

        ' --- Passando formulas

        Report1.SetFormula("Titulo = '" & sRelTitulo & "'", 0)
        ' Formulas go in at positions 0 to 2: title, station number and break option.
        Report1.SetFormula("estacao = " & CStr(HSIS.NroEstacao), 1)
        Report1.SetFormula("OptQbr = " & CStr(nQuebra), 2)

        ' --- String --- Opcao de Seleçao dos Relatorios

        sFiltroGrp = "{CPA_REL_MARC.NROESTACAO} = " & HSIS.NroEstacao
        ' Limits the report to this station and competence, the same keys used for the rows
        ' written above.
        sFiltroGrp = sFiltroGrp & " and {CPA_REL_MARC.Competencia} = " & oModObj.GetTextBoxValue(mskCompet)
        Report1.SelectionFormula = sFiltroGrp

        ' --- Prepara a impressao e imprime

        Report1.ReportFileName = CR_f76MontaNomeExterno("ptoMarcInc.rpt", True, 0)
        ' Action(1) runs the report; on failure the report's own error code and message are shown.
        If Not Report1.Action(1) Then
            nResp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão")
        End If

TrataMsg:
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        ' The error display's answer drives the exit path: 5 resumes at the next statement, and
        ' anything else restores the pointer and leaves.
        nResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime")
        Select Case nResp
            Case 4
                GoTo TrataMsg
            Case 5
                Resume Next
            Case Else
                GoTo TrataMsg
        End Select

    End Sub

    ''' <summary>
    ''' Every edit of the name resets the save toolbar.
    ''' </summary>
    Private Sub TxNome_Change() Handles TxNome.Change

        CRTBAR2.CR_SetBarra("222110")

    End Sub
    ''' <summary>
    ''' Lists the company's supervisors, excluding those whose mteUltSituacao is '3'. Each item is
    ''' the matrícula padded to 8, " - ", the name padded to 100, and then the supervisor's person
    ''' code. sImprime and pBuscaFiltros read that trailing code with Right.
    ''' </summary>
    Sub sListaSuperv()
        Dim rs As ADODB.Recordset
        Dim sSql As String

        sSql = "select distinct pfuCodPessoaSuperv, mteNomeExtenso, mteNroMatrExterno "
        sSql = sSql & " from PESSOA_FUNC, MATRICULA_EXTERNA "
        sSql = sSql & " Where mteCodPessoa = pfuCodPessoaSuperv"
        sSql = sSql & " and mteUltSituacao<>'3'"
        sSql = sSql & " and mteCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSql = sSql & " order by mteNomeExtenso"

        rs = HSIS.BDConexao.Execute(sSql)
        LstSuperv.Clear()
        Do While Not rs.EOF
            LstSuperv.AddItem((VB.Left(rs.Fields("mteNroMatrExterno").Value & Space(8), 8)) & " - " & VB.Left(rs.Fields("mteNomeExtenso").Value & Space(100), 100) & rs.Fields("pfuCodPessoaSuperv").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Clears every cost-center selection.
    ''' </summary>
    Private Sub Command8_Click() Handles Command8.Click
        Dim J As Short

        LstCentroCusto.Visible = False
        For J = 0 To LstCentroCusto.ListCount - 1
            LstCentroCusto.Selected(J) = False
        Next J
        LstCentroCusto.Visible = True

    End Sub

    ''' <summary>
    ''' Selects every cost center, which sImprime treats like no selection.
    ''' </summary>
    Private Sub Command7_Click() Handles Command7.Click
        Dim J As Short

        LstCentroCusto.Visible = False
        For J = 0 To LstCentroCusto.ListCount - 1
            LstCentroCusto.Selected(J) = True
        Next J
        LstCentroCusto.Visible = True

    End Sub
End Class
