' Lets the user mark, for each union in the combo, the occurrences whose DSR rows are kept in
' CPA_OCORRENCIA_DSR, with the minutes value and a proportional flag. Exibe fills the grid with
' occurrences through oCadOcor and lists the unions. A union change runs sCarregaDSR, which reads
' that union's rows through oCadOcorDSR and ticks the matching grid rows. A grid click reloads the
' clicked occurrence through sCarregaObjeto, then toggles its tick and its database row, while the
' checkbox rewrites the flag for all of the union's rows. fLoading is raised while code fills
' controls, so chkProporcional_Click writes nothing then.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary
Imports VBLibrary
Imports ADODB
Friend Class F77CadOcorrenciasDSR
	Inherits VBLibrary.VB6Form
	
	Friend Structure TOcorrencia
		Dim Descricao As String
		Dim Rubrica As Short
	End Structure
	
	Event Selecao(ByVal oOcor As o77Ocorrencia)
	
	''' <summary>
	''' Occurrence catalogue: sCarregaGrid fills the grid from it and sCarregaObjeto reloads one
	''' occurrence into the detail fields.
	''' </summary>
	Private oCadOcor As New o77CadOcorrenciaNew
	''' <summary>
	''' Shared current occurrence: sCarregaGrid uses it as its loop variable and clears it
	''' afterwards, and sCarregaObjeto sets it to the first loaded item.
	''' </summary>
	Private oOcor As New o77Ocorrencia
    ''' <summary>
    ''' Holds the stored DSR rows of the union in the combo, read by sCarregaDSR, which uses
    ''' oOcorDSR as its loop variable.
    ''' </summary>
    Private oCadOcorDSR As New o77CadOcorrenciaDSR
    Private oOcorDSR As New o77OcorrenciaDSR
	''' <summary>
	''' Used here only to turn the stored duration into the text shown in txDuracao.
	''' </summary>
	Private oJ As New o77CadHorario
	
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	Dim sUsrPrivInd As String = ""
	
	''' <summary>
	''' While True, chkProporcional_Click ignores the click, so a checkbox value set by code never
	''' reaches the database.
	''' </summary>
	Dim fLoading As Boolean
	Dim fInclusao As Boolean
	Dim fModoExibe As Boolean
	''' <summary>
	''' Starting code handed to Carrega when filling the grid; zero becomes 1 in sCarregaGrid.
	''' </summary>
	Dim iCodIni As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' The grid click is wired here rather than with Handles, so grGrid1_Click takes no
        ' arguments and reads the current row itself.
        AddHandler grGrid1.Click, AddressOf grGrid1_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        ObjectIsInitializing = False
    End Sub
	
	''' <summary>
	''' Each union change re-reads the ticks for the newly chosen union.
	''' </summary>
	Private Sub cbSindicato_Click() Handles cbSindicato.Click
        sCarregaDSR()
	End Sub
	
	Private Sub chkProporcional_Click() Handles chkProporcional.Click
        Dim sSQL As String
        ' sCarregaDSR sets the checkbox from the stored flag, which is no user's click.
        If fLoading Then Exit Sub
        ' The value is written to every DSR row of the chosen union at once, not to a single
        ' occurrence.
        sSQL = "Update CPA_OCORRENCIA_DSR set Proporcional = " & chkProporcional.Value
        ' The union code is the combo text up to two characters before the hyphen: for "123 -
        ' NAME" the hyphen is at 5 and Left keeps "123"; single quotes are doubled for the SQL
        ' literal.
        sSQL = sSQL & " Where Sindicato = '" & Replace(VB.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2), "'", "''") & "'"
        HSIS.BDConexao.Execute(sSQL)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo L1

        ' Only the exit key acts; any error is shown, and L0 restores the pointer.
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
        End Select

L0:
        MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

L1:
        CR_s77ExibeMsg(Err, "Operação")
        Resume L0
        Resume
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Icon = CR77LibView.FMDI.Icon

        CR_s77SetLeftPos(Me, 0)
        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        sUsrPrivInd = L_LIB.A_Priv.CadOcorrPonto
        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""
        With oCadOcor
            .BDClasse = HSIS.BDClasse
            ' Both catalogues get the class and connection that their Carrega calls read through.
            SetaConexao(.BDConexao)
        End With
        With oCadOcorDSR
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        CRTBAR1.CR_SetBarra("0000000")

        ' With TipoAbragOcor 2 occurrences are scoped by lotação, so the caption, the third grid
        ' column and the name lookups switch from union to lotação.
        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
            lblNome.Caption = "Lotação"
        End If
    End Sub
	
    Private Sub sMontaGrid()
        grGrid1.SuspendLayout()
        grGrid1.Rows.Clear()
        grGrid1.Columns.Clear()

        ' Columns are rebuilt on every load, and all five are frozen so they stay put on
        ' horizontal scroll.
        Dim column1 As New DataGridViewTextBoxColumn
        With column1
            .Name = "col1"
            .HeaderText = "Cód."
            .Width = 43
            .Frozen = True
        End With
        grGrid1.Columns.Add(column1)

        column1 = New DataGridViewTextBoxColumn
        With column1
            .Name = "col2"
            .HeaderText = "Descricao"
            .Width = 253
            .Frozen = True
        End With
        grGrid1.Columns.Add(column1)

        column1 = New DataGridViewTextBoxColumn
        With column1
            .Name = "col3"
            If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                .HeaderText = "Lotação"
            Else
                .HeaderText = "Sindicato"
            End If
            .Width = 267
            .Frozen = True
        End With
        grGrid1.Columns.Add(column1)

        column1 = New DataGridViewTextBoxColumn
        With column1
            .Name = "col4"
            .HeaderText = "Tipo Pessoa"
            .Width = 67
            .Frozen = True
        End With
        grGrid1.Columns.Add(column1)

        Dim column2 As New DataGridViewImageColumn
        With column2
            .Name = "col5"
            .HeaderText = "?"
            .Width = 30
            .Frozen = True

            ' A null NullValue makes cells without a tick show nothing instead of the image
            ' column's default placeholder.
            .DefaultCellStyle.NullValue = Nothing
        End With
        grGrid1.Columns.Add(column2)
        grGrid1.ResumeLayout()
    End Sub

    Private Sub sCarregaGrid(Optional ByRef pHabilit As Boolean = False)
        Dim iCont As Short

        Try
            MousePointer = VBRUN.MousePointerConstants.vbHourglass
            ' Raised for the whole load; the Finally block lowers it even when an exception ends
            ' the load early.
            fLoading = True

            sMontaGrid()
            grGrid1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(230, 230, 230)
            grGrid1.SuspendLayout()

            If iCodIni = 0 Then
                iCodIni = 1
            End If

            With oCadOcor

                ' Loads from iCodIni with empty union and tipo-pessoa arguments and the caller's
                ' habilitation flag.
                .Carrega(iCodIni, 0, "", "", pHabilit)
                iCont = 0
                For Each oOcor In .Ocorrencias
                    iCont = iCont + 1

                    Dim row As New DataGridViewRow()

                    row.CreateCells(grGrid1)

                    With grGrid1
                        ' Codes are padded to four digits, so 7 becomes "0007"; painting and
                        ' banding compare these strings between neighbouring rows.
                        row.Cells(0).Value = VB6Methods.Format6(oOcor.Codigo, "000#")
                        row.Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                        row.Cells(1).Value = oOcor.Descricao
                        row.Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                        row.Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                            ' XXX means the occurrence has no union of its own and shows as a
                            ' blank cell; otherwise the cell holds "code - name", which
                            ' sCarregaDSR and grGrid1_Click parse back.
                            If oOcor.Sindicato <> "XXX" Then
                                row.Cells(2).Value = oOcor.Sindicato & " - " & oModObj.CR_fGetNomeLotacaoPonto(oOcor.Sindicato)
                            Else
                                row.Cells(2).Value = ""
                            End If
                        Else
                            If oOcor.Sindicato <> "XXX" Then
                                row.Cells(2).Value = oOcor.Sindicato & " - " & oModObj.CR_fGetNomeSindicato(oOcor.Sindicato)
                            Else
                                row.Cells(2).Value = ""
                            End If
                        End If

                        row.Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' XX likewise stands for no tipo pessoa and shows blank.
                        If oOcor.TpPessoa <> "XX" Then
                            row.Cells(3).Value = oOcor.TpPessoa
                        Else
                            row.Cells(3).Value = ""
                        End If

                        row.Cells(4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        row.Cells(4).Value = Nothing

                        .Rows.Add(row)
                        ' Lets the window repaint between rows of a long load.
                        VB6Methods.DoEvents6()
                    End With
                Next
            End With

            ' Banding runs after all rows exist, because it compares each row with the one before.
            sBuscaCor2()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Carga da Tela", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Finally
            fLoading = False
            grGrid1.ResumeLayout()

            ' The loop left oOcor on the last occurrence; clearing it stops that item from being
            ' taken as current.
            oOcor = Nothing
            MousePointer = VBRUN.MousePointerConstants.vbArrow
        End Try
    End Sub
	
    Public Overloads Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short, Optional ByRef pHabilit As Boolean = False)
        Dim sSQL As String = ""
        Dim rsTemp As ADODB.Recordset

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("0000000")

        fModoExibe = ModoSelecao

        ' The given code becomes the grid's starting code and is shown in txCodOcorr.
        iCodIni = pCodigo
        txCodOcorr.Text = CStr(pCodigo)

        sCarregaGrid(pHabilit)

        'Carregando o Combo do Sindicato---------------------
        sSQL = "select sincodsindicato, sinnomesindicato from sindicato where sinhabilitado=0 or sinhabilitado is null order by sincodsindicato"
        ' Only unions whose sinhabilitado is 0 or null are offered, in code order, each as "code -
        ' name".
        rsTemp = HSIS.BDConexao.Execute(sSQL, , 0)
        While Not rsTemp.EOF
            cbSindicato.AddItem(rsTemp.Fields("sinCodSindicato").Value & " - " & rsTemp.Fields("sinNomeSindicato").Value)
            rsTemp.MoveNext()
        End While
        ' The first union is preselected, giving the combo the "code - name" text that the DSR
        ' methods parse.
        cbSindicato.ListIndex = 0


        Me.Show()
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
	
	''' <summary>
	''' Bands the grid by code: rows sharing a code share a colour, and groups alternate, starting
	''' tinted. With 0001, 0001, 0002, 0003, both 0001 rows and the 0003 row are tinted while 0002
	''' keeps the default; the tick column stays white in tinted rows.
	''' </summary>
	Private Sub sBuscaCor2()
        Dim iCor As Boolean
        Dim sCodOcorr As String = ""

        iCor = False
        For Each gRow As DataGridViewRow In grGrid1.Rows
            If gRow.Cells(0).Value <> sCodOcorr Then
                sCodOcorr = gRow.Cells(0).Value

                If iCor = False Then
                    gRow.DefaultCellStyle.BackColor = VB6Support.FromOleColor6(12648447)
                    gRow.Cells(4).Style.BackColor = Color.White
                    iCor = True
                Else
                    iCor = False
                End If
            Else
                If iCor = True Then
                    gRow.DefaultCellStyle.BackColor = VB6Support.FromOleColor6(12648447)
                    gRow.Cells(4).Style.BackColor = Color.White
                End If
            End If
        Next gRow

        grGrid1.ClearSelection()
    End Sub
	
	''' <summary>
	''' Reads one occurrence, keyed by the code, union and tipo-pessoa boxes that grGrid1_Click
	''' fills first, into the detail fields.
	''' </summary>
	Private Sub sCarregaObjeto()
		
		On Error GoTo L1
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
		sLimpaTela()
		
		' Rubric names are looked up in the company table set here.
		oModObj.CR_CodEmpTabela = P_EmpRubrica
		With oCadOcor
			.Carrega(CShort(Val(txCodOcorr.Text)), CShort(Val(txCodOcorr.Text)), Trim(txSindicato.Text), Trim(txTpPessoa.Text), False)
			If Not .Ocorrencias Is Nothing Then
				oOcor = .Item(1)
				With oOcor
					' Codes below 50 or from 550 up are system occurrences: 49 and 550 show
					' Sistema, 50 and 549 Usuário. For user ones the union and tipo fields are
					' cleared, then refilled below if the occurrence has its own.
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
                    txDuracao.Text = VB6Methods.Format6(oJ.ConvInt2QH(.Duracao), "#,##0.00")

                    ' A zero rubric shows blank; Val of the blank box is 0, and that is what the
                    ' name lookup then receives.
                    txCodRubrica.Text = If(.CodRubrica = 0, "", .CodRubrica)
					lblRubrica.Caption = oModObj.CR_fGetNomeRub(CLng(Val(txCodRubrica.Text)))
					
                    If .Sindicato <> "XXX" Then
                        txSindicato.Text = .Sindicato
                        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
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
		
L0: 
		fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
L1: 
		CR_s77ExibeMsg(Err, "Busca Dados")
		Resume L0
		Resume
		
	End Sub
	
	''' <summary>
	''' Clears the description, rubric, duration and name labels and locks the code box, but leaves
	''' txSindicato and txTpPessoa, which sCarregaObjeto reads right after calling this.
	''' </summary>
	Private Sub sLimpaTela()
		On Error GoTo L1
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
        txCodOcorr.Enabled = False
		
		txDescrOcorr.Text = ""
		txCodRubrica.Text = ""
        txDuracao.Text = ""

        lblRubrica.Caption = ""
        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""
		
L0: 
		fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
L1: 
		CR_s77ExibeMsg(Err, "Limpeza da Tela")
		Resume L0
	End Sub

    ''' <summary>
    ''' Every tick is cleared first: oImage is never assigned, so cells get Nothing. Then each
    ''' stored row of the union ticks the grid rows matching its code, own union and tipo pessoa.
    ''' </summary>
    Private Sub sCarregaDSR()
        Dim sSindicato As String = ""
        Dim oImage As Image

        With oCadOcorDSR
            .Carrega(VB.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2))
            ' Raised after Carrega and before the checkbox reset, so resetting it to 0 writes
            ' nothing.
            fLoading = True
            chkProporcional.Value = 0

            For Each gRow As DataGridViewRow In grGrid1.Rows
                gRow.Cells(4).Value = oImage
            Next gRow

            txMinutosDSR.Text = ""

            If Not .Ocorrencias Is Nothing Then
                For Each oOcorDSR In .Ocorrencias
                    For Each gRow As DataGridViewRow In grGrid1.Rows
                        If gRow.Cells(2).Value <> "" Then
                            ' Takes the own-union code from the "code - name" in the third column;
                            ' a blank cell means none.
                            sSindicato = VB.Left(gRow.Cells(2).Value, InStr(gRow.Cells(2).Value, "-") - 2)
                        Else
                            sSindicato = ""
                        End If

                        ' The grid code is compared through Val, so "0007" matches 7.
                        If Val(gRow.Cells(0).Value) = oOcorDSR.Codigo And sSindicato = oOcorDSR.SindicatoOcor And gRow.Cells(3).Value = oOcorDSR.TpPessoa Then
                            gRow.Cells(4).Value = picOk.Picture
                            ' Minutes and flag come from the matching row; with several matches,
                            ' the last one processed stays on screen.
                            txMinutosDSR.Text = oOcorDSR.Quantidade
                            chkProporcional.Value = Val(oOcorDSR.Proporcional)
                        End If
                    Next gRow
                Next oOcorDSR
            End If
            fLoading = False
        End With
    End Sub
	
	Private Sub cbSindicato_GotFocus() Handles cbSindicato.GotFocus
        On Error Resume Next
        cbSindicato.SelStart = 0
        cbSindicato.SelLength = VB6Methods.Len6(cbSindicato.Text)
	End Sub

    ''' <summary>
    ''' Draws the code column so a run of equal codes looks like one merged cell. It fills the
    ''' background and always draws the right border, shows the text only on a run's first row and
    ''' draws a bottom line where the next code differs. For 0001, 0001, 0002 the text appears on
    ''' rows 0 and 2. Handled stops default painting.
    ''' </summary>
    Private Sub grGrid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grGrid1.CellPainting
        If e.ColumnIndex = 0 AndAlso e.RowIndex <> -1 Then
            Using gridBrush As Brush = New SolidBrush(Me.grGrid1.GridColor), _
                backColorBrush As Brush = New SolidBrush(e.CellStyle.BackColor), _
            borderPen As Pen = New Pen(gridBrush)

                e.Graphics.FillRectangle(backColorBrush, e.CellBounds)

                ' Only rows before Count - 2 are checked, so the last two rows get no bottom line
                ' from here.
                If (e.RowIndex < Me.grGrid1.Rows.Count - 2 AndAlso _
                    Me.grGrid1.Rows(e.RowIndex + 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString()) Then

                    e.Graphics.DrawLine(borderPen, e.CellBounds.Left, _
                        e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, _
                        e.CellBounds.Bottom - 1)
                End If

                e.Graphics.DrawLine(borderPen, e.CellBounds.Right - 1, _
                    e.CellBounds.Top, e.CellBounds.Right - 1, _
                    e.CellBounds.Bottom)

                If e.Value IsNot Nothing Then
                    ' Row 0 or a code change from the previous row starts a run, and only there is
                    ' the text drawn, 2 pixels in and 5 down.
                    If (e.RowIndex <= 0 OrElse Me.grGrid1.Rows(e.RowIndex - 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString()) Then
                        e.Graphics.DrawString(CType(e.Value, String), e.CellStyle.Font, Brushes.Black, e.CellBounds.X + 2, e.CellBounds.Y + 5, StringFormat.GenericDefault)
                    End If
                End If

                e.Handled = True
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Marks or unmarks the clicked occurrence for the DSR of the union chosen in the combo, with
    ''' the minutes and the proportional flag on screen.
    ''' </summary>
    Private Sub grGrid1_Click()
        Dim oImage As Image
        Dim sSindicato As String
        Dim sChave As String

        With grGrid1
            ' With no row or a blank code, only the code box is cleared.
            If .CurrentRow Is Nothing OrElse .CurrentRow.Cells(0).Value = "" Then
                txCodOcorr.Text = ""
                Exit Sub
            End If

            txCodOcorr.Text = CShort(.CurrentRow.Cells(0).Value)
            txDescrOcorr.Text = .CurrentRow.Cells(1).Value
            If .CurrentRow.Cells(2).Value <> "" Then
                ' Here the union is cut one character before the hyphen and trimmed: "123 - NAME"
                ' gives "123 ", then "123".
                txSindicato.Text = Trim(VB.Left(.CurrentRow.Cells(2).Value, InStr(1, .CurrentRow.Cells(2).Value, "-") - 1))
            Else
                txSindicato.Text = ""
            End If
            txTpPessoa.Text = .CurrentRow.Cells(3).Value
            sCarregaObjeto()

            ' A cell counts as ticked only when it holds picOk.Picture by reference.
            If .CurrentRow.Cells(4).Value Is picOk.Picture Then
                .CurrentRow.Cells(4).Value = oImage
            Else
                ' A mark needs the minutes from which the DSR is lost.
                If Val(txMinutosDSR.Text) = 0 Then
                    ' Leaving here skips both the tick and the database change.
                    VB6Methods.MsgBox6("Informe o campo valor", MsgBoxStyle.Critical, "Cotação DSR")
                    Exit Sub
                End If
                .CurrentRow.Cells(4).Value = picOk.Picture
            End If

            ' The union chosen in the combo counts this occurrence (code, its own union and tipo
            ' pessoa, XXX and XX for a general occurrence, as in CPA_OCORRENCIA) for its DSR;
            ' clicking it again removes it.
            sSindicato = VB.Left(cbSindicato.Text, InStr(cbSindicato.Text, "-") - 2)
            Dim sSindOcor As String = If(txSindicato.Text = "", "XXX", txSindicato.Text)
            Dim sTpPessoa As String = If(txTpPessoa.Text = "", "XX", txTpPessoa.Text)
            sChave = " WHERE Sindicato = ? AND CodigoOcor = ? AND SindicatoOcor = ? AND TpPessoaOcor = ?"
            ' Insert or delete is chosen by counting the stored row with this four-part key, not
            ' by the tick; values bind to the placeholders in order.
            If fBDValor(HSIS.BDConexao, "SELECT COUNT(*) FROM CPA_OCORRENCIA_DSR" & sChave, sSindicato, Val(txCodOcorr.Text), sSindOcor, sTpPessoa) > 0 Then
                sBDExecuta(HSIS.BDConexao, "DELETE FROM CPA_OCORRENCIA_DSR" & sChave, sSindicato, Val(txCodOcorr.Text), sSindOcor, sTpPessoa)
            Else
                ' A new row stores the minutes box and the checkbox as they stand at this click.
                sBDExecuta(HSIS.BDConexao, "INSERT INTO CPA_OCORRENCIA_DSR (Sindicato, CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade, Proporcional) VALUES (?, ?, ?, ?, ?, ?)",
                           sSindicato, Val(txCodOcorr.Text), sSindOcor, sTpPessoa, Val(txMinutosDSR.Text), CShort(chkProporcional.Value))
            End If

            .ClearSelection()
        End With
    End Sub

    Private Sub grGrid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grGrid1.CellContentClick

    End Sub
End Class
