' Collects the filters for an hours-bank report and prints it through a report manager. Typing a
' full competence validates it and fills grid grCot with the payroll sheets of the companies
' found, and clicking grid rows marks which sheets to include. The picklist PL1 is shared by both
' cmdPLst buttons, and its Indice decides which field PL1_Change fills. CRMATR1_Resposta and
' PL1_Change leave lCodPessoa and nroPrm for sImprime to read. sImprime checks the filters and
' builds a selection formula. It then runs ptoBancoHoras_o.rpt directly, or runs ptoHoras.rpt with
' that formula handed to it as a subreport.
Imports VBRUN = VBLibrary.VBRUN
Imports VBLibrary
Imports ADODB
Imports CtrPto.CR77Lib
Imports CR77System

Partial Friend Class F77RelBancoHoras
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Replaced by a new manager at each sImprime, so formulas and subreports from an earlier print
    ''' do not carry over.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private oGrupam As New o76Grupamento
    ''' <summary>
    ''' Person chosen in the matrícula selector. Zero means no person, and sImprime adds a person
    ''' filter only when this is greater than zero.
    ''' </summary>
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Sequence number of the chosen lotação structure. sImprime passes it to CR_fNroPosLot only
    ''' for break option 3 with subdivision checked.
    ''' </summary>
    Private nroPrm As Short
    Private sUsrPrivInd As String = ""

    ''' <summary>
    ''' Sets up the one shared picklist for the button pressed. Index is stored in PL1.Indice so
    ''' PL1_Change knows which field to fill. The hourglass set here is restored by PL1_Change or
    ''' PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crTabela
        PL1.Indice = Index

        Select Case Index
            Case 0
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

            Case 1
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                ' Only the lotação list gets an alphabetical ordering besides the ordering by
                ' code.
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

        End Select
        PL1.Ativa()
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' A failed or cancelled selection resets the person to 0, so the report goes back to covering
    ''' everyone.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        On Error GoTo Trata_Erro

        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
Trata_Saida:
        Exit Sub

Trata_Erro:
        ' A handler result of 5 resumes at the statement after the error. Any other result leaves
        ' through Trata_Saida.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
            Case 5
                Resume Next
            Case Else
                Resume Trata_Saida
        End Select
    End Sub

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
    ''' Order of setup: the grid is built, then break option 1 is made the default, so the lotação
    ''' picklist starts disabled.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        sUsrPrivInd = A_Priv.RELBCOHORA
        Me.Top = 50
        Me.Left = 50

        Call sMontaGridFolha(grCot)
        Me.optQbr(1).Value = True
        Me.cmdPLst(1).Enabled = False

        ' The abrangência option 0 is usable only without a user restriction. It is disabled again
        ' below if fVerificaParametros returns True.
        If oSegMgr.CR_Restricao = 0 Then
            Me.optAbrangencia(0).Enabled = True
        Else
            Me.optAbrangencia(0).Enabled = False
        End If

        With MATRIC
            .Candidato = 0
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crSemCadastro
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crSemPessoa
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crSemLimiteSituacao
            .PermiteSelecao = True
        End With

        ' The form cannot work without the matrícula selector, so it unloads when the selector
        ' fails to start.
        If CR_fStartMATRIC(CRMATR1) = False Then
            VB6Methods.Unload6(Me)
        End If

        If fVerificaParametros() Then
            Me.optAbrangencia(0).Enabled = False
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Only rows with a company code in column 0 react, so the "&lt;tabela vazia&gt;" row and blank
    ''' rows are ignored. Column 3 toggles between the check picture and an empty picture. The form
    ''' is then passed to sCarregaVetorFolha, and sImprime later reads the chosen sheets through
    ''' fQtdVetorFolha and fGetVetorFolha.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click

        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 3
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VB6Methods.LoadPicture6()
            Else
                grCot.CellPicture = picOk.Picture
            End If

            sCarregaVetorFolha(Me)

        End If

    End Sub

    ''' <summary>
    ''' Acts only once six characters are present, year then month as the #### and ## parts of the
    ''' mask. An invalid competence shows message 535, returns focus to the field and leaves the
    ''' grid untouched. A valid one reloads the grid. Any shorter value empties the grid.
    ''' </summary>
    Private Sub mskCompet_Change() Handles mskCompet.Change

        If VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = 6 Then
            Select Case oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)))
                Case CRLib80.crEnumValCompetencia.crOK
                    'ok
                Case Else
                    Call oErr.CR_Msg(535, 16, "Crítica")
                    mskCompet.SetFocus()
                    Exit Sub
            End Select

            Call sBuscaFolhas()
        Else
            CR_sLimpaGrid(Me.grCot)
        End If


    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        mskCompet.Mask = "####\/##"
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' A cleared or cancelled pick resets only the lotação side (index 1). A group already
        ' chosen keeps its text.
        If Status = False Then

            If Indice = 1 Then
                nroPrm = 0
                txSubDvLot.Text = ""
                chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbUnchecked
            End If

        Else

            Select Case Indice

                Case 0
                    ' Stored as "code - name" because sImprime reads the code back from the text
                    ' before the first hyphen. For example, "12 - Horas" gives Mid length 3, "12
                    ' ", trimmed to 12.
                    txDenomGrupo.Text = PL1.Retorno1 & " - " & PL1.Retorno2

                Case 1
                    ' Choosing a lotação also checks the subdivision box, which makes sImprime
                    ' require txSubDvLot to be filled.
                    nroPrm = PL1.Retorno1
                    txSubDvLot.Text = PL1.Retorno2
                    chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbChecked

            End Select
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub

    ''' <summary>
    ''' Only option 3, the lotação break, enables the lotação picklist and the grouping checks. Any
    ''' other option clears and disables them, so they cannot leak into the report formulas.
    ''' </summary>
    Private Sub optQbr_Click(ByRef Index As Short)

        If Index <> 3 Then
            Me.cmdPLst(1).Enabled = False
            txSubDvLot.Text = ""
            chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkAgrupaLotacao.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkPaginaNovaLotacao.Value = VBRUN.CheckBoxConstants.vbUnchecked

            Me.chkSubDivisao.Enabled = False
            Me.chkAgrupaLotacao.Enabled = False
            Me.chkPaginaNovaLotacao.Enabled = False

            Exit Sub

        End If

        Me.cmdPLst(1).Enabled = True
        Me.cmdPLst(1).SetFocus()

        ' When BDClasse is above 2, subdivision stays unchecked and disabled. In that case
        ' sImprime uses the fixed lotação position instead of CR_fNroPosLot.
        If HSIS.BDClasse > 2 Then
            chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkSubDivisao.Enabled = False
        Else
            chkSubDivisao.Enabled = True
        End If

        Me.chkAgrupaLotacao.Enabled = True
        Me.chkPaginaNovaLotacao.Enabled = True
        ' Choosing the lotação break turns on a new page per lotação by default.
        chkPaginaNovaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked

    End Sub

    ''' <summary>
    ''' Lists every payroll sheet of the typed competence. Without a user restriction it covers all
    ''' companies; with one, it covers only the session company. Each company's calculation
    ''' parameters are read one sheet per grid row.
    ''' </summary>
    Private Sub sBuscaFolhas()
        Dim lItemGrid As Short
        On Error GoTo Trata_Erro
        Dim oEmps As New CREmpMgr80.CRGerenciadorEmpresas
        Dim oPrm As New o77ParametroCalculo
        Dim lRetorno As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Call CR_sLimpaGrid(grCot)

        With oEmps
            .CR_BDClasse = HSIS.BDClasse
            SetaConexao(.CR_BDConexao)
            .CR_TempPath = HSIS.DiretorioTemp
        End With

        If oSegMgr.CR_Restricao = 0 Then
            oEmps.CR_TotalSet = True
        Else
            oEmps.CR_CodEmpresa = HSIS.CodEmpresa
            oEmps.CR_TotalSet = False
        End If
        oEmps.CR_BuscaEmpresas()
        Do Until oEmps.CR_Retorno
            With oPrm
                SetaConexao(.BD)
                .CodEmpresa = oEmps.CR_CodEmpresa
                .DataCompetencia = Val(CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet))
                .ValidFolha = 0
                .MontaSet()
                ' lItemGrid is 0 only on the first pass, so row filling starts at 1 and continues
                ' across companies without restarting.
                If lItemGrid = 0 Then
                    lItemGrid = 1
                End If
                Do Until .Retorno
                    Me.grCot.Row = lItemGrid
                    Me.grCot.Col = 0
                    Me.grCot.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
                    Me.grCot.Text = .CodEmpresa
                    Me.grCot.Col = 1
                    Me.grCot.set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
                    Me.grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#")
                    Me.grCot.Col = 2
                    Me.grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                    Me.grCot.Col = 3
                    Me.grCot.set_ColAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    ' Column 3 is left blank here; it holds the check picture that grCot_Click
                    ' toggles.
                    Me.grCot.Text = ""
                    Me.grCot.Col = 4
                    Me.grCot.set_ColAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    Me.grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy")
                    Me.grCot.Col = 5
                    Me.grCot.set_ColAlignment(5, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    Me.grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy")
                    Me.grCot.Col = 6
                    Me.grCot.Text = CR_fCaracFolhaLit(.CaracFolha, oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha))
                    lItemGrid = lItemGrid + 1
                    ' The grid grows by one row whenever the next index passes the last row, so a
                    ' spare row always stays at the end.
                    If lItemGrid > grCot.Rows - 1 Then
                        Me.grCot.Rows = lItemGrid + 1
                    End If

                    .LeProximo()
                Loop
            End With
            oEmps.CR_LeProximo()
        Loop
        ' lItemGrid still at 1 means no sheet was written. Column 0 stays empty, so clicking this
        ' row does nothing.
        If lItemGrid = 1 Then
            Me.grCot.Row = 1
            Me.grCot.Col = 1
            Me.grCot.Text = "<tabela vazia>"
        End If
        Me.grCot.Enabled = True

Trata_Saida:
        ' Reached on success and after errors, so the grid position and mouse pointer are always
        ' restored.
        oPrm = Nothing
        Me.grCot.Row = 1
        Me.grCot.Col = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        lRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sBuscaFolhas")
        Select Case lRetorno
            Case 5
                Resume Next
            Case Else
                Resume Trata_Saida
        End Select

    End Sub

    ''' <summary>
    ''' Checks, in order, the competence, the rubric group, the subdivision and at least one chosen
    ''' sheet. It then builds formula sSl and prints one of two reports.
    ''' </summary>
    Private Sub sImprime()
        Dim lIndRel As Short
        On Error GoTo Trata_Erro
        Dim sSl As String = ""
        Dim sSl1 As String = ""
        Dim lRet As Short
        Dim eFolhas() As TFolha
        Dim lNroPos As Short
        Dim lIndice As Short
        Dim lGrupoRubrica As Integer
        Dim SubRelatorio As CRRelMgr80.CRSubRelatorio
        Dim lLinha As Short

        If oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))) <> CRLib80.crEnumValCompetencia.crOK Then
            lRet = oErr.CR_Msg(535, 16, "Crítica")
            mskCompet.SetFocus()
            GoTo Trata_Saida
        End If

        ' The code is taken from the text before the first hyphen written by PL1_Change. An empty
        ' or zero code stops with message 126.
        lGrupoRubrica = Trim(Mid(txDenomGrupo.Text, 1, InStr(1, txDenomGrupo.Text, "-") - 1))

        If Val(lGrupoRubrica) = 0 Then
            lRet = oErr.CR_Msg(126, 16, "Crítica")
            cmdPLst(0).SetFocus()
            ' These two checks leave with Exit Sub rather than Trata_Saida. The pointer has not
            ' been changed yet at this point.
            Exit Sub
        End If

        If chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbChecked Then
            If Me.txSubDvLot.Text = "" Then
                lRet = oErr.CR_Msg(24, 16, "Crítica")
                Me.cmdPLst(1).SetFocus()
                Exit Sub
            End If
        End If

        If fQtdVetorFolha() = 0 Then
            lRet = oErr.CR_Msg(267, 16, "Crítica")
            GoTo Trata_Saida
        End If
        eFolhas = fGetVetorFolha()

        sSl = "{GRUPAMENTO_RUBRICA.grrCodGrupo} = " & lGrupoRubrica
        sSl = sSl & " AND "

        ' The sheet vector is read from index 1. Each sheet adds one parenthesised clause followed
        ' by " OR ". Left then drops the last four characters, " OR ", before the group is closed.
        ' For example, two sheets give "((A) OR (B))".
        If VB6ArrayMethods.UBound6(eFolhas, 1) > 0 Then

            sSl = sSl & "{FICHAFINANC_HEADER.fihDataCompet} = " & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
            sSl = sSl & " AND "

            sSl = sSl & "("
            For lIndice = 1 To VB6ArrayMethods.UBound6(eFolhas, 1)
                With eFolhas(lIndice)
                    ' Sheets whose TipoFolha is 2 match on company, secondary type and
                    ' characteristic only. All others must also match start and end of validity,
                    ' written as report-language CDate(year, month, day).
                    If .TipoFolha <> 2 Then
                        sSl = sSl & "("
                        sSl = sSl & "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & .CodEmpresa & "'"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (" & Year(.DtInicVigencia) & "," & Month(.DtInicVigencia) & "," & DateAndTime.Day(.DtInicVigencia) & ")"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (" & Year(.DtFimVigencia) & "," & Month(.DtFimVigencia) & "," & DateAndTime.Day(.DtFimVigencia) & ")"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihCaracFolha} = " & .CaracFolha
                        sSl = sSl & ")"
                    Else
                        sSl = sSl & "("
                        sSl = sSl & "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & .CodEmpresa & "'"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
                        sSl = sSl & " AND "
                        sSl = sSl & "{FICHAFINANC_HEADER.fihCaracFolha} = " & .CaracFolha
                        sSl = sSl & ")"
                    End If
                End With
                sSl = sSl & " OR "
            Next lIndice
            sSl = Microsoft.VisualBasic.Left(sSl, VB6Methods.Len6(sSl) - 4)
            sSl = sSl & ")"

        End If

        If lCodPessoa > 0 Then
            sSl = sSl & " AND "
            sSl = sSl & "{FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
        End If

        ' Appends the user's branch and lotação restriction, using the header table's fields.
        sSl = sSl & CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass


        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        If OpBancoHoras.Value = True Then

            CR_s77SetRPreviewDim(Report1, "Banco de Horas")

            Report1.SelectionFormula = sSl

            ' Takes the index of the selected break option. If none is selected, lIndRel stays 0.
            For lLinha = 0 To optQbr.Count - 1
                If optQbr(lLinha).Value = True Then
                    lIndRel = lLinha
                    Exit For
                End If
            Next

            ' The lotação position comes from CR_fNroPosLot only for break 3 with subdivision.
            ' Every other case uses 17.
            If lIndRel = 3 Then
                If chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    lNroPos = oModObj.CR_fNroPosLot(nroPrm)
                Else
                    lNroPos = 17
                End If
            Else
                lNroPos = 17
            End If

            ' Options reach the report as numbered formulas 0 to 3. The checkboxes are passed as 1
            ' or 0.
            Report1.SetFormula("OptQbr = " & lIndRel, 0)
            Report1.SetFormula("NroPosLot = " & lNroPos, 1)
            Report1.SetFormula("AgrupaLotacao = " & If(chkAgrupaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), 2)
            Report1.SetFormula("PaginaNovaLotacao = " & If(chkPaginaNovaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), 3)
            Report1.ReportFileName = CR_f76MontaNomeExterno("ptoBancoHoras_o.rpt", True, 0)

        Else

            ' The hours report filters by competence, by the session company unless abrangência
            ' option 0 is chosen, and by person. Its restriction clause uses the external
            ' matrícula and employee lotação fields.
            sSl1 = "{CPA_AFDT_TR2.Competencia} = " & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))

            If Me.optAbrangencia(0).Value = False Then
                sSl1 = sSl1 & " AND {MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
            End If

            If lCodPessoa > 0 Then
                sSl1 = sSl1 & " AND {MATRICULA_EXTERNA.mteCodPessoa} = " & lCodPessoa
            End If
            sSl1 = sSl1 & CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)

            Report1.ReportFileName = CR_f76MontaNomeExterno("ptoHoras.rpt", True, 0)

            Report1.SelectionFormula = sSl1

            ' The hours-bank formula sSl is not used on the main report here. It goes to the
            ' embedded ptoBancoHoras_o.rpt subreport instead.
            SubRelatorio = New CRRelMgr80.CRSubRelatorio
            SubRelatorio.SeletionFormula = sSl
            SubRelatorio.Nome = "ptoBancoHoras_o.rpt"

            Report1.AddSubRelatorio(SubRelatorio)

        End If


        ' A failed run shows the report manager's own error code and message.
        If Not Report1.Action(1) Then
            lRet = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

Trata_Saida:
        ' The mouse pointer is restored here, which is also the exit path for a bad competence or
        ' no chosen sheet.
        oGrupam = Nothing
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        ' A result of 5 resumes at the statement after the error. Any other result leaves through
        ' Trata_Saida.
        lRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
        Select Case lRet
            Case 5
                Resume Next
            Case Else
                Resume Trata_Saida
        End Select

    End Sub
End Class
