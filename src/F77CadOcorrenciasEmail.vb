' Lists occurrence codes in a grid and lets the user mark, for the union picked in a combo box,
' which occurrences carry an e-mail notice and with how many minutes. Exibe stores the mode and
' starting code, fills the grid through sCarregaGrid, which rebuilds the columns with sMontaGrid
' and shades code groups with sBuscaCor2, then loads the combo from the database and shows the
' form. Clicking the combo runs sCarregaEmail, which puts the check image on the rows already
' stored for that union. Clicking a row copies its values into the edit boxes, reloads that
' occurrence through sCarregaObjeto, toggles the check image and saves the row through
' oCadOcorEmail. The grid's column positions 0 to 4 and its "code - name" text are shared by every
' method that reads rows back.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VBRUN
Friend Class F77CadOcorrenciasEmail

#Region "Declaracoes"
    Friend Structure TOcorrencia
        Dim Descricao As String
        Dim Rubrica As Short
    End Structure

    Public Event Selecao(ByVal oOcor As o77Ocorrencia)
    ''' <summary>
    ''' Supplies the occurrence list for the grid and the single record read by sCarregaObjeto.
    ''' </summary>
    Dim oCadOcor As New o77CadOcorrenciaNew
    ''' <summary>
    ''' Reused as the loop variable in sCarregaGrid, which sets it to Nothing afterwards, and as the
    ''' current record in sCarregaObjeto.
    ''' </summary>
    Dim oOcor As New o77Ocorrencia
    Dim oCadOcorEmail As New o77CadOcorrenciaEmail
    ''' <summary>
    ''' Serves as the loop variable in sCarregaEmail and as the record that grid clicks fill and
    ''' save, so a click overwrites whatever entry the last loop left in it.
    ''' </summary>
    Dim oOcorEmail As New o77OcorrenciaEmail

    ''' <summary>
    ''' Used here only to convert an occurrence's stored duration before it is formatted.
    ''' </summary>
    Dim oJ As New o77CadHorario
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' Raised while the grid or edit boxes are being loaded, and lowered in each method's exit
    ''' path.
    ''' </summary>
    Dim fLoading As Boolean

    Dim fInclusao As Boolean
    Dim fModoExibe As Boolean
    ''' <summary>
    ''' Starting code passed to the grid load; sCarregaGrid turns a zero here into 1.
    ''' </summary>
    Dim iCodIni As Short
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Choosing another union re-marks the grid for that union.
    ''' </summary>
    Private Sub cbSindicato_Click() Handles cbSindicato.Click
        sCarregaEmail()
    End Sub

    ''' <summary>
    ''' Only the "SAI" key is handled, and it closes the form; any error is shown and the cursor
    ''' reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Err_Rotina
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
Exit_Rotina:
        MousePointer = MousePointerConstants.vbArrow
        Exit Sub

Err_Rotina:
        CR_s77ExibeMsg(Err, "Operação")
        Resume Exit_Rotina
    End Sub

    ''' <summary>
    ''' Points both collection objects at the shared connection so that their Carrega and Salva
    ''' calls have a database to use.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        Call CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        sUsrPrivInd = A_Priv.CadOcorrPonto

        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""

        With oCadOcor
            .BDClasse = HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadOcorEmail
            .BDClasse = HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        CRTBAR1.CR_SetBarra("0000000")

        ' TipoAbragOcor = 2 makes the third field mean a lotação instead of a union; the same test
        ' picks the column header, the lookup and the label text elsewhere in the form.
        If oRegParam.TipoAbragOcor = 2 Then
            lblNome.Caption = "Lotação"
        End If

    End Sub

    ''' <summary>
    ''' Drops and rebuilds all five columns, so it is safe to call before every reload; other
    ''' methods read cells by index 0 to 4 (code, description, union, person type, check image).
    ''' </summary>
    Private Sub sMontaGrid()
        Me.grGrid1.SuspendLayout()

        grGrid1.Rows.Clear()
        grGrid1.Columns.Clear()

        Dim col1 As New DataGridViewTextBoxColumn
        col1.Name = "col1"
        col1.HeaderText = "Cód."
        col1.Width = 43
        col1.Frozen = True
        grGrid1.Columns.Add(col1)

        Dim col2 As New DataGridViewTextBoxColumn
        col2.Name = "col2"
        col2.HeaderText = "Descricao"
        col2.Width = 253
        col2.Frozen = True
        grGrid1.Columns.Add(col2)

        Dim col3 As New DataGridViewTextBoxColumn
        col3.Name = "col3"
        If oRegParam.TipoAbragOcor = 2 Then
            col3.HeaderText = "Lotação"
        Else
            col3.HeaderText = "Sindicato"
        End If
        col3.Width = 267
        col3.Frozen = True
        grGrid1.Columns.Add(col3)

        Dim col4 As New DataGridViewTextBoxColumn
        col4.Name = "col4"
        col4.HeaderText = "Tipo Pessoa"
        col4.Width = 67
        col4.Frozen = True
        grGrid1.Columns.Add(col4)

        Dim col5 As New DataGridViewImageColumn
        col5.Name = "col5"
        col5.HeaderText = "?"
        col5.Width = 30
        col5.Frozen = True
        ' A null NullValue makes image cells with no picture draw blank rather than the grid's
        ' default missing-image icon.
        col5.DefaultCellStyle.NullValue = Nothing

        grGrid1.Columns.Add(col5)

        Me.grGrid1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Fills the grid with one row per loaded occurrence and then applies the group shading; errors
    ''' are shown in a message box, and the Finally block restores the layout, the flag and the
    ''' cursor.
    ''' </summary>
    Private Sub sCarregaGrid(Optional ByRef pHabilit As Boolean = False)
        Try
            MousePointer = MousePointerConstants.vbHourglass
            fLoading = True

            Call sMontaGrid()

            grGrid1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(230, 230, 230)

            Me.grGrid1.SuspendLayout()

            If iCodIni = 0 Then
                iCodIni = 1
            End If

            With oCadOcor
                Call .Carrega(iCodIni, 0, "", "", pHabilit)

                Dim oView As DataGridViewRow
                Dim i As Short
                For Each oOcor In .Ocorrencias
                    i += 1
                    oView = New DataGridViewRow
                    oView.CreateCells(grGrid1)

                    With grGrid1
                        ' Pads the code to four digits, so 7 shows as "0007" and 123 as "0123";
                        ' sBuscaCor2 and the cell painter compare these strings.
                        oView.Cells(0).Value = VBLibrary.VB6Methods.Format6(oOcor.Codigo, "000#", 0, 0)
                        oView.Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                        oView.Cells(1).Value = oOcor.Descricao
                        oView.Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                        oView.Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If oRegParam.TipoAbragOcor = 2 Then
                            ' "XXX" means no union and shows as a blank cell; otherwise the cell
                            ' reads "code - name", which sCarregaEmail and the click handler split
                            ' at the hyphen.
                            If oOcor.Sindicato <> "XXX" Then
                                oView.Cells(2).Value = oOcor.Sindicato & " - " & oModObj.CR_fGetNomeLotacaoPonto(oOcor.Sindicato)
                            Else
                                oView.Cells(2).Value = ""
                            End If
                        Else
                            If oOcor.Sindicato <> "XXX" Then
                                oView.Cells(2).Value = oOcor.Sindicato & " - " & oModObj.CR_fGetNomeSindicato(oOcor.Sindicato)
                            Else
                                oView.Cells(2).Value = ""
                            End If
                        End If

                        oView.Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' "XX" means no person type and shows blank, so it matches a stored "XX"
                        ' that also loads blank.
                        If oOcor.TpPessoa <> "XX" Then
                            oView.Cells(3).Value = oOcor.TpPessoa
                        Else
                            oView.Cells(3).Value = ""
                        End If
                        oView.Cells(4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        oView.Cells(4).Value = Nothing

                        .Rows.Add(oView)
                    End With
                    ' Lets the window process messages between rows while a long list is added.
                    VBLibrary.VB6Methods.DoEvents6()
                Next
            End With

            ' Runs after all rows exist, because the shading depends on each row's neighbour.
            Call sBuscaCor2()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Carga da Tela", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            fLoading = False
            Me.grGrid1.ResumeLayout()
            oOcor = Nothing
            MousePointer = MousePointerConstants.vbArrow
        End Try
    End Sub

    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short, Optional ByRef pHabilit As Boolean = False)
        Dim sSQL As String = ""

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao

        Call CRTBAR1.CR_SetBarra("0000000")

        fModoExibe = ModoSelecao
        iCodIni = pCodigo

        txCodOcorr.Text = pCodigo

        Call sCarregaGrid(pHabilit)

        sSQL = "select sincodsindicato, sinnomesindicato from sindicato " _
             & "where sinhabilitado=0 or sinhabilitado is null " _
             & "order by sincodsindicato"

        Dim RegS As ADODB.Recordset
        RegS = HSIS.BDConexao.Execute(sSQL, , 0)
        While Not RegS.EOF
            cbSindicato.AddItem(RegS.Fields("sinCodSindicato").Value & " - " & RegS.Fields("sinNomeSindicato").Value, -1)
            RegS.MoveNext()
        End While
        RegS.Close()
        cbSindicato.ListIndex = 0

        Me.Show(0, Nothing)
        Exit Sub
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        Call CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Shades alternate runs of equal codes: the flag flips each time the code changes, and rows
    ''' within a run copy their run's shade. For codes 0001, 0001, 0002, 0003 the first two rows are
    ''' shaded, the third is plain and the fourth is shaded again. The check column stays white.
    ''' </summary>
    Private Sub sBuscaCor2()
        Dim fPinta As Boolean = False
        Dim sParada As String = ""
        Dim oRow As DataGridViewRow

        For Each oRow In grGrid1.Rows
            If oRow.Cells(0).Value <> sParada Then
                sParada = oRow.Cells(0).Value
                If Not fPinta Then
                    oRow.DefaultCellStyle.BackColor = VBLibrary.VB6Support.FromOleColor6(&HC0FFFF)
                    oRow.Cells(4).Style.BackColor = Color.White
                    fPinta = True
                Else
                    fPinta = False
                End If
            Else
                If fPinta Then
                    oRow.DefaultCellStyle.BackColor = VBLibrary.VB6Support.FromOleColor6(&HC0FFFF)
                    oRow.Cells(4).Style.BackColor = Color.White
                End If
            End If
        Next
        grGrid1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reads the typed code, union and person type, loads the matching occurrence and fills the
    ''' edit boxes from the first item returned.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Err_Rotina

        MousePointer = MousePointerConstants.vbHourglass
        fLoading = True

        Call sLimpaTela()

        ' Set before the name lookups below run.
        oModObj.CR_CodEmpTabela = P_EmpRubrica

        With oCadOcor
            ' The typed code is passed twice, with the trimmed union and person type as filters.
            .Carrega(Val(txCodOcorr.Text), Val(txCodOcorr.Text), Trim(txSindicato.Text), Trim(txTpPessoa.Text), False)

            If .Ocorrencias Is Nothing = False Then
                oOcor = .Item(1)

                With oOcor
                    ' Codes below 50 or from 550 upward are labelled Sistema, so 49 and 550 are
                    ' system codes while 50 and 549 are user codes; for user codes the union and
                    ' person type boxes are cleared before the record refills them.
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
                    txDuracao.Text = VBLibrary.VB6Methods.Format6(oJ.ConvInt2QH(.Duracao), "#,##0.00", 0, 0)
                    ' A rubric of 0 shows an empty box, and the lookup below then gets Val("") =
                    ' 0.
                    txCodRubrica.Text = If(.CodRubrica = 0, "", .CodRubrica)
                    lblRubrica.Caption = oModObj.CR_fGetNomeRub(Val(txCodRubrica.Text))

                    If .Sindicato <> "XXX" Then
                        txSindicato.Text = .Sindicato
                        If oRegParam.TipoAbragOcor = 2 Then
                            lblSindicato.Caption = oModObj.CR_fGetNomeLotacaoPonto(.Sindicato)
                        Else
                            lblSindicato.Caption = oModObj.CR_fGetNomeSindicato(.Sindicato)
                        End If
                    End If

                    If .TpPessoa <> "XX" Then
                        txTpPessoa.Text = .TpPessoa
                        lblTpPessoa.Caption = oModObj.CR_fGetNomeTipoPessoa(.TpPessoa)
                    End If
                End With
            End If
        End With

Exit_Rotina:
        fLoading = False
        MousePointer = MousePointerConstants.vbArrow
        Exit Sub

Err_Rotina:
        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume Exit_Rotina
    End Sub

    ''' <summary>
    ''' Clears the description, rubric, duration and name labels but leaves the union and person
    ''' type boxes, because sCarregaObjeto reads those as filters right after this call.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Err_Rotina

        MousePointer = MousePointerConstants.vbHourglass
        fLoading = True

        txCodOcorr.Enabled = False
        txDescrOcorr.Text = ""
        txCodRubrica.Text = ""
        txDuracao.Text = ""
        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""

Exit_Rotina:
        fLoading = False
        MousePointer = MousePointerConstants.vbArrow
        Exit Sub

Err_Rotina:
        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume Exit_Rotina
    End Sub

    ''' <summary>
    ''' Marks the grid rows that have a stored notice for the union chosen in the combo and puts the
    ''' matching minutes in txMinutosEmail.
    ''' </summary>
    Private Sub sCarregaEmail()
        Dim sSindicato As String = ""
        Dim DefaultBack As Drawing.Image

        ' Takes the union code from "code - name" by cutting two characters before the hyphen: in
        ' "012 - Name" the hyphen is at 5, so Left keeps 3 characters, "012".
        Call oCadOcorEmail.Carrega(VB.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2))
        ' Clears every mark first so that switching unions never leaves the previous union's
        ' checks; DefaultBack is never assigned, so each cell gets Nothing and draws blank.
        For Each oRow As DataGridViewRow In grGrid1.Rows
            oRow.Cells(4).Value = DefaultBack
        Next
        txMinutosEmail.Text = ""

        If oCadOcorEmail.Ocorrencias Is Nothing = False Then
            For Each oOcorEmail In oCadOcorEmail.Ocorrencias
                For Each oRow As DataGridViewRow In grGrid1.Rows
                    If oRow.Cells(2).Value <> "" Then
                        sSindicato = VB.Left(oRow.Cells(2).Value, InStr(oRow.Cells(2).Value, "-") - 2)
                    Else
                        sSindicato = ""
                    End If
                    ' A row matches on code, its own union and person type. Rows blanked for "XXX"
                    ' or "XX" match the stored XXX or XX, which load blank. Each match overwrites
                    ' txMinutosEmail, so the single box ends up showing the last match's minutes.
                    If Val(oRow.Cells(0).Value) = oOcorEmail.Codigo And sSindicato = oOcorEmail.SindicatoOcor _
                    And oRow.Cells(3).Value = oOcorEmail.TpPessoa Then
                        oRow.Cells(4).Value = picOk.Picture
                        txMinutosEmail.Text = oOcorEmail.Quantidade
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole combo text on entry; any error from the selection is ignored.
    ''' </summary>
    Private Sub cbSindicato_GotFocus() Handles cbSindicato.GotFocus
        On Error Resume Next
        cbSindicato.SelStart = 0
        cbSindicato.SelLength = VBLibrary.VB6Methods.Len6(cbSindicato.Text)
    End Sub

    ''' <summary>
    ''' Toggles the notice mark on the clicked row and saves it for the union chosen in the combo.
    ''' </summary>
    Private Sub grGrid1_Click(sender As Object, e As EventArgs) Handles grGrid1.Click
        With grGrid1
            Dim DefaultBack As Drawing.Image()

            ' A missing row or an empty code clears the code box and saves nothing.
            If .CurrentRow Is Nothing OrElse .CurrentRow.Cells(0).Value Is Nothing OrElse .CurrentRow.Cells(0).Value.Equals("") Then
                txCodOcorr.Text = ""
                Exit Sub
            End If

            ' CShort turns the padded text back into a number, so "0007" becomes 7.
            txCodOcorr.Text = CShort(.CurrentRow.Cells(0).Value)
            txDescrOcorr.Text = .CurrentRow.Cells(1).Value
            If .CurrentRow.Cells(2).Value.Trim <> "" Then
                ' Cuts one character before the hyphen and trims: "012 - Name" gives "012 ", then
                ' "012".
                txSindicato.Text = Trim(VB.Left(.CurrentRow.Cells(2).Value, InStr(1, .CurrentRow.Cells(2).Value, "-") - 1))
                If oRegParam.TipoAbragOcor = 2 Then
                    lblSindicato.Caption = oModObj.CR_fGetNomeLotacaoPonto(Trim(txSindicato.Text))
                Else
                    lblSindicato.Caption = oModObj.CR_fGetNomeSindicato(Trim(txSindicato.Text))
                End If
            Else
                txSindicato.Text = ""
                lblSindicato.Caption = ""
            End If
            txTpPessoa.Text = .CurrentRow.Cells(3).Value
            lblTpPessoa.Caption = oModObj.CR_fGetNomeTipoPessoa(Trim(txTpPessoa.Text))

            ' Reloads the occurrence using the union and person type boxes filled just above.
            Call sCarregaObjeto()
            ' A row that has the check loses it; a row without one gains it, unless the minutes
            ' box is zero or blank, in which case the mark is undone and nothing is saved.
            If .CurrentRow.Cells(4).Value Is picOk.Picture Then
                .CurrentRow.Cells(4).Value = DefaultBack
            Else
                .CurrentRow.Cells(4).Value = picOk.Picture
                If Val(txMinutosEmail.Text) = 0 Then
                    MsgBox("Informe o campo valor", vbCritical, "Cadastro de Aviso")
                    .CurrentRow.Cells(4).Value = DefaultBack
                    Exit Sub
                End If
            End If
            ' Sindicato takes the combo's union, and SindicatoOcor takes the row's own union,
            ' matching how sCarregaEmail compares them.
            oOcorEmail.Codigo = txCodOcorr.Text
            oOcorEmail.Sindicato = VB.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2)
            oOcorEmail.SindicatoOcor = txSindicato.Text
            oOcorEmail.TpPessoa = txTpPessoa.Text
            oOcorEmail.Quantidade = Val(txMinutosEmail.Text)
            ' This point is reached after removing a mark as well as after adding one with nonzero
            ' minutes.
            Call oCadOcorEmail.Salva(oOcorEmail)

            grGrid1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(230, 230, 230)
            grGrid1.ClearSelection()
        End With
    End Sub

    ''' <summary>
    ''' Paints the code column so that a run of equal codes looks like one merged cell: only the
    ''' first row of the run draws its text, and the bottom border is drawn only where the next
    ''' row's code differs. For two rows with code 0001, the first shows "0001" with no line under
    ''' it and the second shows no text.
    ''' </summary>
    Private Sub grGrid1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grGrid1.CellPainting
        If e.ColumnIndex = 0 AndAlso e.RowIndex <> -1 Then
            Using gridBrush As Brush = New SolidBrush(grGrid1.GridColor), backColorBrush As Brush = New SolidBrush(e.CellStyle.BackColor)
                Using gridLinePen As Pen = New Pen(gridBrush)
                    ' Erase the cell.
                    e.Graphics.FillRectangle(backColorBrush, e.CellBounds)
                    ' Draw the grid lines (only the bottom line and right line are drawn).
                    If e.RowIndex < grGrid1.Rows.Count - 2 AndAlso grGrid1.Rows(e.RowIndex + 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString() Then
                        e.Graphics.DrawLine(gridLinePen, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                    End If
                    e.Graphics.DrawLine(gridLinePen, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)
                    ' Draw the inherited content of the cell.
                    If e.Value Is Nothing = False Then
                        ' The first row always draws its text, and each later row draws it only
                        ' when its code differs from the row above.
                        If e.RowIndex <= 0 OrElse grGrid1.Rows(e.RowIndex - 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString() Then
                            e.Graphics.DrawString(e.Value, e.CellStyle.Font, Brushes.Black, e.CellBounds.X + 2, e.CellBounds.Y + 5, StringFormat.GenericDefault)
                        End If
                    End If
                    ' Handled stops the grid's default painting from drawing the text and borders
                    ' again over this cell.
                    e.Handled = True
                End Using
            End Using
        End If
    End Sub
End Class
