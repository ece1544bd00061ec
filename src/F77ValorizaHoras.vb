' Edits, for the union picked in cbSindicato, which occurrences in grGrid get a valuation: nature,
' quantity, payment and discount rubric lists, and a compensation code. Exibe builds the grid
' through sCarregaGrade and fills the union combo; sCarregaBH reloads the stored valuations for
' that union and marks the matching rows in column 5. Clicking a row toggles its mark and saves
' the row through oCadValHoras.Salva. The picklist PL1 adds rubric codes to the text boxes, and
' PL1_Change and cmdlimpa_Click write those columns straight to CPA_OCORRENCIA_BH for every row of
' the union.
Imports VBLibrary.VB6Methods

Friend Class F77ValorizaHoras

	''' <summary>
	''' Loads occurrence lists: the whole list for the grid in sCarregaGrade, and a single filtered
	''' occurrence in sCarregaObjeto.
	''' </summary>
	Dim oCadOcor As New o77CadOcorrenciaNew
	''' <summary>
	''' sCarregaGrade uses this field as its For Each variable and releases it once loading ends.
	''' </summary>
	Dim oOcor As New o77Ocorrencia
    Dim oCadValHoras As New o77CadValorizacaoHoras
    ''' <summary>
    ''' sCarregaBH uses this as its loop variable over stored valuations, and grGrid_Click fills it
    ''' as the record passed to Salva.
    ''' </summary>
    Dim oValHoras As New o77ValorizacaoHoras
	Dim oJ As New o77CadHorario
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Dim sUsrPrivInd As String = ""
	Dim fLoading As Boolean
	Dim fInclusao As Boolean
	Dim fModoExibe As Boolean
	''' <summary>
	''' Starting occurrence code given to Exibe; sCarregaGrade turns 0 into 1 before loading.
	''' </summary>
	Dim iCodIni As Short

    Public Event Selecao(ByVal oOcor As o77Ocorrencia)

    Friend Structure TOcorrencia
        Dim Descricao As String
        Dim Rubrica As Short
    End Structure

    ''' <summary>
    ''' Every change of union reloads the marks and text boxes for that union.
    ''' </summary>
    Private Sub cbSindicato_Click() Handles cbSindicato.Click
        sCarregaBH()
    End Sub

    ''' <summary>
    ''' Index 0 clears payment, 1 clears discount, and any other value clears compensation, both on
    ''' screen and in the table for all rows of the selected union.
    ''' </summary>
    Private Sub cmdlimpa_Click(ByRef Index As Short)
        Dim sSql As String = ""
        Select Case Index
            Case 0
                txPag.Text = ""
                sSql = "Update CPA_OCORRENCIA_BH set Pagamento = ''"
                ' The union code is the combo text before " - ": for "012 - Name" InStr finds "-"
                ' at 5, so Left(…, 3) gives "012"; quotes are doubled for the SQL literal.
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            Case 1
                txDesc.Text = ""
                sSql = "Update CPA_OCORRENCIA_BH set Desconto = ''"
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            Case Else
                txCompensacao.Text = ""
                sSql = "Update CPA_OCORRENCIA_BH set Compensacao = ''"
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        End Select
    End Sub

    ''' <summary>
    ''' Opens PL1 over the RUBRICA table; Index is kept in .Indice so PL1_Change knows which text
    ''' box and column the chosen code belongs to.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Dim sSql As String = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .Indice = Index
            .Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
            .Titulo = "Rubricas"
            .TituloCol1 = "Código"
            .TituloCol2 = "Tipo"
            .TituloCol3 = "Denominação"
            .Campo1 = "rubCodigoRubrica"
            .Campo2 = "rubTipo"
            .Campo3 = "rubDenominacao"
            sSql = "RUBRICA" _
            & " WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"

            ' Lists only rubrics whose enabled flag is 0 or null, for the company in P_EmpRubrica.
            sSql = sSql + " AND (rubHabilitada=0 or rubHabilitada is Null)"

            .Sql = sSql
            .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
            .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
            .Ativa()
        End With

    End Sub

    ''' <summary>
    ''' Only the "SAI" key is handled; the handler also resets the cursor, which cmdPlist_Click
    ''' leaves as an hourglass.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
        End Select

TrataFim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Operação")
        Resume TrataFim
        Resume
    End Sub

    ''' <summary>
    ''' Connects the loaders and the picklist to the database before Exibe or any grid event uses
    ''' them.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

		setaHelpContextID(Me)

		Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        sUsrPrivInd = A_Priv.CadOcorrPonto
        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""

        ' Each loader gets its own connection through SetaConexao, while the direct UPDATEs in
        ' this form run on HSIS.BDConexao.
        With oCadOcor
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadValHoras
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With PL1
            .DBClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.DBConexao)
        End With

        CRTBAR1.CR_SetBarra("0000000")
        ' When TipoAbragOcor is 2, the union field holds a lotação, so captions and name lookups
        ' switch to lotação throughout the form.
        If oRegParam.TipoAbragOcor = 2 Then
            lblNome.Caption = "Lotação"
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Toggles the valuation mark on the clicked row and saves that row with the current option,
    ''' quantity and rubric text values.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        Dim sPag As String = ""
        Dim sDesc As String = ""
        Dim sCompensacao As String = ""
        ' PL1_Change leaves a trailing comma after each code, so it is dropped here: "101,205,"
        ' becomes "101,205".
        If Len6(txPag.Text) > 1 Then
            sPag = Strings.Left(txPag.Text, Len6(txPag.Text) - 1)
        Else
            sPag = ""
        End If
        If Len6(txDesc.Text) > 1 Then
            sDesc = Strings.Left(txDesc.Text, Len6(txDesc.Text) - 1)
        Else
            sDesc = ""
        End If
        ' Compensation holds a single code with no trailing comma, so it is saved as it stands.
        If Len6(txCompensacao.Text) > 0 Then
            sCompensacao = txCompensacao.Text
        Else
            sCompensacao = ""
        End If
        With grGrid
            .Col = 0
            If .Text = "" Then
                txCodOcorr.Text = ""
                Exit Sub
            End If
            ' Column 0 is formatted "000#", so "0007" becomes 7.
            txCodOcorr.Text = CShort(.Text)
            .Col = 1
            txDescrOcorr.Text = .Text
            .Col = 2
            If .Text <> "" Then
                txSindicato.Text = Trim(Strings.Left(.Text, InStr(1, .Text, "-") - 1))
                If oRegParam.TipoAbragOcor = 2 Then
                    lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(Trim(txSindicato.Text))
                Else
                    lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(Trim(txSindicato.Text))
                End If
            Else
                txSindicato.Text = ""
                lblSindicato.Caption = ""
            End If
            .Col = 3
            txTpPessoa.Text = .Text
            lblTpPessoa.Caption = CR77Lib.oModObj.CR_fGetNomeTipoPessoa(Trim(txTpPessoa.Text))

            ' Reloads the detail fields for the clicked occurrence, using the code, union and
            ' person type that were just read from the row.
            sCarregaObjeto()

            .Col = 0
            .ColSel = .Cols - 1
            ' A row bound to a different union is not toggled or saved; a row with an empty union
            ' column can be marked under any union.
            If txSindicato.Text <> "" And Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2) <> txSindicato.Text Then
                MsgBox6("Sindicato selecionado é diferente do Sindicato da regra.", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If
            .Col = 5
            ' The mark is a picture in column 5; removing it also blanks column 4, and setting it
            ' writes the nature chosen in OpNatureza.
            If .CellPicture Is picOk.Picture Then
                .CellPicture = LoadPicture6()
                .Col = 4
                .Text = ""
            Else
                .CellPicture = picOk.Picture
                .Col = 4
                .Text = If(OpNatureza(0).Value, "Crédito", "Débito")
            End If
        End With
        With oValHoras
            .Codigo = txCodOcorr.Text
            .Sindicato = Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2)
            .SindicatoOcor = txSindicato.Text
            .TpPessoa = txTpPessoa.Text
            .Quantidade = Val(txPercentual.Text)
            ' Nature is stored as 1 for Crédito and 2 for Débito, the same mapping sCarregaBH
            ' reads back.
            .Natureza = If(OpNatureza(0).Value, 1, 2)
            .Pagamento = sPag
            .Desconto = sDesc
            .Compensacao = sCompensacao
        End With
        ' Salva runs whether the mark was just set or just cleared.
        oCadValHoras.Salva(oValHoras)
    End Sub

    ''' <summary>
    ''' Entry point: sets up the toolbar, stores the mode and start code, loads the grid, fills the
    ''' union combo, then shows the form.
    ''' </summary>
    Public Overloads Sub Exibe(ByVal ModoSelecao As Boolean, _
                                   ByVal pCodigo As Short, _
                                   Optional ByRef pHabilit As Boolean = False)
        Dim sSql As String = ""
        Dim ADODBRS77 As ADODB.Recordset

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("0000000")
        fModoExibe = ModoSelecao
        iCodIni = pCodigo
        txCodOcorr.Text = pCodigo

        ' Header row 0; sCarregaGrade writes the same headers again after each Clear.
        With grGrid
            .Cols = 6
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 650
            .Text = "Cód."
            .Col = 1
            .FixedAlignment(1) = 4
            .ColWidth(1) = 3500
            .Text = "Descrição"
            .Col = 2
            .FixedAlignment(2) = 4
            .ColWidth(2) = 3000
            If oRegParam.TipoAbragOcor = 2 Then
                .Text = "Lotação"
            Else
                .Text = "Sindicato"
            End If

            .Col = 3
            .ColAlignment(3) = 4
            .ColWidth(3) = 1000
            .Text = "Tipo Pessoa"
            .Col = 4
            .FixedAlignment(4) = 4
            .ColWidth(4) = 1000
            .Text = "Natureza"
            .Col = 5
            .ColAlignment(5) = 4
            .ColWidth(5) = 450
            .Text = "?"
        End With

        sCarregaGrade(pHabilit)

        ' Only enabled unions (flag 0 or null) are listed, ordered by code, as "code - name",
        ' which is the form that the "-" parsing throughout expects.
        sSql = "select sincodsindicato, sinnomesindicato from SINDICATO where (SINHABILITADO=0 or SINHABILITADO IS NULL)  order by SINCODSINDICATO"
        ADODBRS77 = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        While Not ADODBRS77.EOF
            cbSindicato.AddItem(ADODBRS77.Fields("sinCodSindicato").Value & " - " & ADODBRS77.Fields("sinNomeSindicato").Value)
            ADODBRS77.MoveNext()
        End While
        ADODBRS77.Close()
        ' Selects the first union so that the combo text always has a code to parse.
        cbSindicato.ListIndex = 0

        Me.Show(0, Nothing)
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Bands the grid by occurrence group: consecutive rows with the same code share a colour, and
    ''' groups alternate. For codes 1,1,2,3,3 the rows with 1 and 3 are coloured and the row with 2
    ''' is not.
    ''' </summary>
    Private Sub sBuscaCor()
        Dim i As Short
        Dim j As Short
        Dim iChecado As Boolean
        Dim sCodigo As String

        iChecado = False
        sCodigo = ""
        With grGrid
            For i = 1 To (.Rows - 1)
                .Row = i
                .Col = 0
                ' A new code flips the band; iChecado starts False, so the first group is
                ' coloured.
                If .Text <> sCodigo Then
                    sCodigo = .Text
                    If Not iChecado Then
                        For j = 0 To (.Cols - 1)
                            .Col = j
                            .CellBackColor = VBLibrary.VB6Support.FromOleColor6(&HC0FFFF)
                        Next
                        iChecado = True
                    Else
                        iChecado = False
                    End If
                Else
                    If iChecado Then
                        For j = 0 To (.Cols - 1)
                            .Col = j
                            .CellBackColor = VBLibrary.VB6Support.FromOleColor6(&HC0FFFF)
                        Next
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Clears and refills the grid with one row per loaded occurrence, then bands the rows and pads
    ''' the grid to at least 15 rows.
    ''' </summary>
    Private Sub sCarregaGrade(Optional ByRef pHabilit As Boolean = False)
        Dim iCont, i As Short

        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        grGrid.Visible = False

        grGrid.Clear()

        With grGrid
            .Cols = 6
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 650
            .Text = "Cód."
            .Col = 1
            .FixedAlignment(1) = 4
            .ColWidth(1) = 3500
            .Text = "Descrição"
            .Col = 2
            .FixedAlignment(2) = 4
            .ColWidth(2) = 3000
            If oRegParam.TipoAbragOcor = 2 Then
                .Text = "Lotação"
            Else
                .Text = "Sindicato"
            End If
            .Col = 3
            .ColAlignment(3) = 4
            .ColWidth(3) = 1000
            .Text = "Tipo Pessoa"
            .Col = 4
            .FixedAlignment(4) = 4
            .ColWidth(4) = 1000
            .Text = "Natureza"
            .Col = 5
            .ColAlignment(5) = 4
            .ColWidth(5) = 450
            .Text = "?"
        End With

        ' A start code of 0 is turned into 1 before loading.
        If iCodIni = 0 Then iCodIni = 1

        With oCadOcor
            .Carrega(iCodIni, 0, "", "", pHabilit)
            iCont = 0

            For Each oOcor In .Ocorrencias
                iCont = iCont + 1
                With grGrid
                    ' Row 0 is the header, so item n goes in row n and the grid grows one row at a
                    ' time when needed.
                    If iCont > (.Rows - 1) Then
                        .Rows = iCont + 1
                    End If
                    .Row = iCont
                    .Col = 0
                    .Text = Format6(oOcor.Codigo, "000#", 0, 0)
                    .MergeCol(0) = True
                    .ColAlignment(0) = 4
                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = oOcor.Descricao
                    .Col = 2
                    .ColAlignment(2) = 2
                    If oRegParam.TipoAbragOcor = 2 Then
                        ' The value "XXX" for union, like "XX" for person type below, is shown as
                        ' a blank cell.
                        If oOcor.Sindicato <> "XXX" Then
                            .Text = oOcor.Sindicato & " - " & CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(oOcor.Sindicato)
                        Else
                            .Text = ""
                        End If
                    Else
                        If oOcor.Sindicato <> "XXX" Then
                            .Text = oOcor.Sindicato & " - " & CR77Lib.oModObj.CR_fGetNomeSindicato(oOcor.Sindicato)
                        Else
                            .Text = ""
                        End If
                    End If

                    .Col = 3
                    .ColAlignment(3) = 4
                    If oOcor.TpPessoa <> "XX" Then
                        .Text = oOcor.TpPessoa
                    Else
                        .Text = ""
                    End If

                    .Col = 4
                    .ColAlignment(4) = 4
                    .Text = ""

                    .Col = 5
                    .ColAlignment(5) = 4
                    .Text = ""
                End With
                DoEvents6()
            Next
            sBuscaCor()
            ' Padding happens after banding, so the filler rows stay uncoloured; with 10 rows the
            ' loop adds 5.
            If grGrid.Rows < 15 Then
                For i = 1 To 15 - grGrid.Rows
                    grGrid.Rows = grGrid.Rows + 1
                Next
            End If
        End With

TrataFim:
        fLoading = False
        grGrid.Visible = True
        ' Releases the field that the For Each loop left pointing at the last occurrence.
        oOcor = Nothing
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume TrataFim
        Resume
    End Sub

    ''' <summary>
    ''' Reloads one occurrence, filtered by the code, union and person type on screen, and shows its
    ''' details.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim oOcor As o77Ocorrencia

        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' sLimpaTela leaves txSindicato and txTpPessoa untouched, because the Carrega call below
        ' still reads them.
        sLimpaTela()

        CR77Lib.oModObj.CR_CodEmpTabela = P_EmpRubrica

        With oCadOcor
            .Carrega(Val(txCodOcorr.Text), Val(txCodOcorr.Text), Trim(txSindicato.Text), Trim(txTpPessoa.Text), False)
            If Not (.Ocorrencias Is Nothing) Then
                ' Only the first item of the loaded collection is shown.
                oOcor = .Ocorrencias.Item(1)
                With oOcor
                    ' Codes below 50 or from 550 up count as system codes; 50 to 549 are user
                    ' codes, and their union and person type are cleared unless the record sets
                    ' them: 49 is Sistema, 50 is Usuário, 550 is Sistema.
                    If .Codigo < 50 Or .Codigo >= 550 Then
                        lblTipo.Caption = "Sistema"
                    Else
                        lblTipo.Caption = "Usuário"
                        txSindicato.Text = ""
                        lblSindicato.Caption = ""
                        txTpPessoa.Text = ""
                        lblTpPessoa.Caption = ""
                    End If
                    txDescrOcorr.Text = .Descricao
                    txDuracao.Text = Format6(oJ.ConvInt2QH(.Duracao), "#,##0.00", 0, 0)
                    ' Rubric 0 is shown as blank, so Val("") passes 0 to the name lookup.
                    txCodRubrica.Text = IIf(.CodRubrica = 0, "", .CodRubrica)
                    lblRubrica.Caption = CR77Lib.oModObj.CR_fGetNomeRub(Val(txCodRubrica.Text))
                    If .Sindicato <> "XXX" Then
                        txSindicato.Text = .Sindicato
                        If oRegParam.TipoAbragOcor = 2 Then
                            lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(.Sindicato)
                        Else
                            lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(.Sindicato)
                        End If
                    End If

                    If .TpPessoa <> "XX" Then
                        txTpPessoa.Text = .TpPessoa
                        lblTpPessoa.Caption = CR77Lib.oModObj.CR_fGetNomeTipoPessoa(.TpPessoa)
                    End If
                End With
            End If
        End With

TrataFim:
        fLoading = False

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume TrataFim
        Resume
    End Sub

    ''' <summary>
    ''' Blanks the detail fields and disables txCodOcorr; the union and person type boxes are left
    ''' for the caller.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo TrataErro
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        txCodOcorr.Enabled = False
        txDescrOcorr.Text = ""
        txCodRubrica.Text = ""
        txDuracao.Text = ""
        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""

TrataFim:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume TrataFim
    End Sub

	''' <summary>
	''' Loads the stored valuations for the selected union, clears every mark, then re-marks each
	''' grid row that matches a stored item.
	''' </summary>
	Private Sub sCarregaBH()
        Dim sTipo As String
        Dim i As Short
		With oCadValHoras
			.Carrega(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2))
			' Starts from a clean state, so marks from the previous union don't survive.
			For i = 1 To grGrid.Rows - 1
				grGrid.Row = i
				grGrid.Col = 4
				grGrid.Text = ""
				grGrid.Col = 5
                grGrid.CellPicture = LoadPicture6()
			Next 
			'Valida as informações preenchidas na grid. A matriz
			'recebe o código da ocorrência e o sindicato
			txPag.Text = ""
			txDesc.Text = ""
			txCompensacao.Text = ""
			txPercentual.Text = ""
			If Not (.Ocorrencias Is Nothing) Then
				' The text boxes end up holding the values of the last matching item that has them
				' set.
				For	Each oValHoras In .Ocorrencias
					With grGrid
						For i = 1 To .Rows - 1
                            If .TextMatrix(i, 2) <> "" Then
                                ' Takes the union code from column 2 the same way as from the
                                ' combo, so "012 - Name" gives "012".
                                sTipo = Strings.Left(.TextMatrix(i, 2), InStr(.TextMatrix(i, 2), "-") - 2)
                            Else
                                sTipo = ""
                            End If
							' A row matches only when all three agree: the numeric code
							' (Val("0007") = 7), the union code, and the person type in column 3.
							If Val(.TextMatrix(i, 0)) = oValHoras.Codigo And sTipo = oValHoras.SindicatoOcor And .TextMatrix(i, 3) = oValHoras.TpPessoa Then 
								.Col = 4
								.Row = CShort(i)
                                ' Any nature other than 1 or 2 leaves column 4 blank, although the
                                ' mark is still set.
                                If oValHoras.Natureza = 1 Then
                                    .Text = "Crédito"
                                ElseIf oValHoras.Natureza = 2 Then
                                    .Text = "Débito"
                                Else
                                    .Text = ""
                                End If
								.Col = 5
                                .CellPicture = picOk.Picture
								' A quantity of 0 leaves the box blank, as debit rows store it
								' once OpNatureza_Click has emptied the box.
								If oValHoras.Quantidade > 0 Then
                                    txPercentual.Text = oValHoras.Quantidade
								End If
                                If oValHoras.Pagamento <> "" Then
                                    ' The trailing comma is put back so that later picklist
                                    ' appends and the comma stripping in grGrid_Click work on the
                                    ' same format.
                                    txPag.Text = oValHoras.Pagamento & ","
                                End If
                                If oValHoras.Desconto <> "" Then
                                    txDesc.Text = oValHoras.Desconto & ","
                                End If
                                If oValHoras.Compensacao <> "" Then
                                    txCompensacao.Text = oValHoras.Compensacao
                                End If
							End If
						Next
					End With
				Next
			End If
		End With
	End Sub

    Private Sub cbSindicato_GotFocus() Handles cbSindicato.GotFocus
        On Error Resume Next
        cbSindicato.SelStart = 0
        cbSindicato.SelLength = Len6(cbSindicato.Text)
    End Sub

    ''' <summary>
    ''' Choosing index 1 (Débito) empties and locks the quantity box, so rows saved as debit get
    ''' Val("") = 0.
    ''' </summary>
    Private Sub OpNatureza_Click(ByRef Index As Short)
        If Index = 1 Then
            txPercentual.Text = ""
            txPercentual.Enabled = False
        Else
            txPercentual.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Status is True when a code was picked; Indice matches the button index from cmdPlist_Click.
    ''' Payment and discount codes are appended, while compensation is replaced.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim sSql As String = ""
        Dim sPag As String = ""
        Dim sDesc As String = ""

        If Status Then
            If Indice = 0 Then
                ' For example, "101," plus pick 205 gives "101,205,", and "101,205" is written to
                ' the table.
                txPag.AppendText(PL1.Retorno1 & ",")
                If Len6(txPag.Text) > 1 Then
                    sPag = Strings.Left(txPag.Text, Len6(txPag.Text) - 1)
                Else
                    sPag = ""
                End If
                sSql = "Update CPA_OCORRENCIA_BH set Pagamento = '" & Replace(sPag, "'", "''") & "'"
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            ElseIf Indice = 1 Then
                txDesc.AppendText(PL1.Retorno1 & ",")
                If Len6(txDesc.Text) > 1 Then
                    sDesc = Strings.Left(txDesc.Text, Len6(txDesc.Text) - 1)
                Else
                    sDesc = ""
                End If
                sSql = "Update CPA_OCORRENCIA_BH set Desconto = '" & Replace(sDesc, "'", "''") & "'"
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            Else
                txCompensacao.Text = CStr(PL1.Retorno1)
                ' Compensation holds one code, so it is written as it is, with quotes doubled.
                sSql = "Update CPA_OCORRENCIA_BH set Compensacao = '" & Replace(txCompensacao.Text, "'", "''") & "'"
                sSql = sSql & " Where Sindicato = '" & Replace(Strings.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            End If
        End If
        ' Resets the hourglass set by cmdPlist_Click, whether or not a code was chosen.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Hands picklist errors to oErr and restores the cursor.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

End Class
