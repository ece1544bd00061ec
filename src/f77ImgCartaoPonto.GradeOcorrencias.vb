' Loads one day of a time card into this form and lists that day's occurrences. info_grid fetches
' the day (oDia) from oCPonto by competence, IUP and Indice. It sets the working-day and
' compensated boxes, enables the punch boxes from the day's control string, and records the first
' and last enabled adjustment positions. When car is True it also calls sCarregaOcorrencias to
' rebuild grMovim, and grGrid_MouseDown sets car only around its grGrid_Click call. The other
' handlers read the chosen grMovim row or validate an entered occurrence code, sharing oDia, the
' Move* fields, car and fLoading.
Option Strict Off
Option Explicit On
Imports VBLibrary
Imports ADODB
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Math
Imports System.Management

Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Returns True only when BuscaJornada finds a day; otherwise only the Move* fields are reset
	''' and no control changes.
	''' </summary>
	Private Function info_grid() As Boolean
		Dim s As String = ""
		Dim i, Col As Short
		Dim fAchouHoraAjuste As Boolean
		info_grid = False
		' Clearing these first means a missing day leaves MoveAntesID at 0, which grGrid_MouseDown
		' uses to disable its two move menu items.
		MoveAntes = ""
		MoveProx = ""
		MoveAntesID = 0
		MoveProxID = 0
		oDia = oCPonto.BuscaJornada(CInt(Compet), IUP, Indice)
		If Not IsNothing(oDia) Then
			info_grid = True
			lblData.Caption = VB6Methods.Format6(oDia.Data, "dd/mm/yyyy", 0, 0)
			s = oDia.Controle
			' Weekday6 is called with 1 as the first weekday, and Col is reused as the weekday
			' passed to GetJornadaDia.
			Col = VB6Support.Weekday6(CDate(oDia.Data), 1)
			lblDiaSemana.Caption = CR77Lib.oLib.CR_fDiaDaSemana(Col)
			oH = fBuscaJornada(oDia.CodHorario)
			' With TipoCiclo 0 the calendar decides: a nonzero DiaCalendario result means a
			' non-working day, and 3 also marks it compensated. Otherwise the cycle journey
			' decides: Folga 2 is compensated, Folga 1 is not, and any other value is a working
			' day with the compensated box disabled.
			If oH.TipoCiclo = 0 Then
				i = oCadHor.DiaCalendario(CR77Lib.P_EmpHorar, oH.CodGrupo, VB6Methods.Format6(oDia.Data, "dd/mm/yyyy", 0, 0))
				If i <> 0 Then
					chkUtil.Value = VBRUN.CheckBoxConstants.vbUnchecked
					If i = 3 Then
						chkCompensado.Value = VBRUN.CheckBoxConstants.vbChecked
					Else
						chkCompensado.Value = VBRUN.CheckBoxConstants.vbUnchecked
					End If
				Else
					chkUtil.Value = VBRUN.CheckBoxConstants.vbChecked
					chkCompensado.Value = VBRUN.CheckBoxConstants.vbUnchecked
				End If
			Else
				oJ = oCadHor.GetJornadaDia(CR77Lib.P_EmpHorar, oDia.CodHorario, oDia.Ciclo, Col)
				chkUtil.Value = VBRUN.CheckBoxConstants.vbUnchecked
				chkCompensado.Value = VBRUN.CheckBoxConstants.vbUnchecked
				chkCompensado.Enabled = True
				If oJ.Folga = 2 Then
					chkCompensado.Value = VBRUN.CheckBoxConstants.vbChecked
				ElseIf oJ.Folga = 1 Then
					chkCompensado.Value = VBRUN.CheckBoxConstants.vbUnchecked
				Else
					chkUtil.Value = VBRUN.CheckBoxConstants.vbChecked
					chkCompensado.Enabled = False
				End If
			End If
			' Characters 1 to 12 of Controle pair with E1, S1 … E6, S6, and each must be numeric
			' or CDbl fails. A '1' disables the text box and enables the matching OpAjuste, so
			' "110000000000" locks txE1 and txS1 and enables options 1 and 2.
			txE1.Enabled = If(CDbl(Mid(s, 1, 1)) = 1, 0, 1)
			txS1.Enabled = If(CDbl(Mid(s, 2, 1)) = 1, 0, 1)
			txE2.Enabled = If(CDbl(Mid(s, 3, 1)) = 1, 0, 1)
			txS2.Enabled = If(CDbl(Mid(s, 4, 1)) = 1, 0, 1)
			txE3.Enabled = If(CDbl(Mid(s, 5, 1)) = 1, 0, 1)
			txS3.Enabled = If(CDbl(Mid(s, 6, 1)) = 1, 0, 1)
			txE4.Enabled = If(CDbl(Mid(s, 7, 1)) = 1, 0, 1)
			txS4.Enabled = If(CDbl(Mid(s, 8, 1)) = 1, 0, 1)
			txE5.Enabled = If(CDbl(Mid(s, 9, 1)) = 1, 0, 1)
			txS5.Enabled = If(CDbl(Mid(s, 10, 1)) = 1, 0, 1)
			txE6.Enabled = If(CDbl(Mid(s, 11, 1)) = 1, 0, 1)
			txS6.Enabled = If(CDbl(Mid(s, 12, 1)) = 1, 0, 1)
			txE1.Text = VB6Methods.Format6(oDia.T1Entrada, "0#:0#", 0, 0)
			txS1.Text = VB6Methods.Format6(oDia.T1Saida, "0#:0#", 0, 0)
			txE2.Text = VB6Methods.Format6(oDia.T2Entrada, "0#:0#", 0, 0)
			txS2.Text = VB6Methods.Format6(oDia.T2Saida, "0#:0#", 0, 0)
			txE3.Text = VB6Methods.Format6(oDia.TEEntrada, "0#:0#", 0, 0)
			txS3.Text = VB6Methods.Format6(oDia.TESaida, "0#:0#", 0, 0)
			txE4.Text = VB6Methods.Format6(oDia.T4Entrada, "0#:0#", 0, 0)
			txS4.Text = VB6Methods.Format6(oDia.T4Saida, "0#:0#", 0, 0)
			txE5.Text = VB6Methods.Format6(oDia.T5Entrada, "0#:0#", 0, 0)
			txS5.Text = VB6Methods.Format6(oDia.T5Saida, "0#:0#", 0, 0)
			txE6.Text = VB6Methods.Format6(oDia.T6Entrada, "0#:0#", 0, 0)
			txS6.Text = VB6Methods.Format6(oDia.T6Saida, "0#:0#", 0, 0)
			' Column 16 of the current grGrid row holds a 1-based List2 index; an empty cell
			' leaves lblHorarioRef unchanged.
			grGrid.Col = 16
			If VB6Methods.Len6(grGrid.Text) > 0 Then lblHorarioRef.Caption = List2.List(CInt(CDbl(grGrid.Text) - 1))
			' Adjustment boxes 1 to 12 mirror the punch boxes in E1, S1, E2, S2 … order, matching
			' the Controle positions.
			txHoraAjuste(1).Text = txE1.Text
			txHoraAjuste(2).Text = txS1.Text
			txHoraAjuste(3).Text = txE2.Text
			txHoraAjuste(4).Text = txS2.Text
			txHoraAjuste(5).Text = txE3.Text
			txHoraAjuste(6).Text = txS3.Text
			txHoraAjuste(7).Text = txE4.Text
			txHoraAjuste(8).Text = txS4.Text
			txHoraAjuste(9).Text = txE5.Text
			txHoraAjuste(10).Text = txS5.Text
			txHoraAjuste(11).Text = txE6.Text
			txHoraAjuste(12).Text = txS6.Text
			OpAjuste(1).Enabled = If(CDbl(Mid(s, 1, 1)) = 1, -1, 0)
			OpAjuste(2).Enabled = If(CDbl(Mid(s, 2, 1)) = 1, -1, 0)
			OpAjuste(3).Enabled = If(CDbl(Mid(s, 3, 1)) = 1, -1, 0)
			OpAjuste(4).Enabled = If(CDbl(Mid(s, 4, 1)) = 1, -1, 0)
			OpAjuste(5).Enabled = If(CDbl(Mid(s, 5, 1)) = 1, -1, 0)
			OpAjuste(6).Enabled = If(CDbl(Mid(s, 6, 1)) = 1, -1, 0)
			OpAjuste(7).Enabled = If(CDbl(Mid(s, 7, 1)) = 1, -1, 0)
			OpAjuste(8).Enabled = If(CDbl(Mid(s, 8, 1)) = 1, -1, 0)
			OpAjuste(9).Enabled = If(CDbl(Mid(s, 9, 1)) = 1, -1, 0)
			OpAjuste(10).Enabled = If(CDbl(Mid(s, 10, 1)) = 1, -1, 0)
			OpAjuste(11).Enabled = If(CDbl(Mid(s, 11, 1)) = 1, -1, 0)
			OpAjuste(12).Enabled = If(CDbl(Mid(s, 12, 1)) = 1, -1, 0)
			fAchouHoraAjuste = False

			' Clears every option and keeps the first enabled position in MoveAntes/MoveAntesID
			' and the last in MoveProx/MoveProxID. For example, with positions 3, 4 and 7 enabled,
			' MoveAntesID is 3 and MoveProxID is 7; with one enabled position both hold it.
			For i = 1 To 12
				OpAjuste(i).Value = False
				If OpAjuste(i).Enabled Then
					If Not fAchouHoraAjuste Then
						fAchouHoraAjuste = True
						MoveAntes = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txHoraAjuste(i)))
						MoveAntesID = i
					End If
					MoveProx = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txHoraAjuste(i)))
					MoveProxID = i
				End If
			Next i
			txCodLotacao.Text = oDia.CodLotacao
			' TipoAbragOcor 2 uses the point lotação name lookup; any other value looks the code
			' up under P_EmpLotac.
			If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
				If txCodLotacao.Text <> "" Then lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, txCodLotacao.Text)
			Else
				If txCodLotacao.Text <> "" Then lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(txCodLotacao.Text)
			End If
			' car is True only while grGrid_MouseDown runs grGrid_Click, so occurrences are
			' reloaded only on that path.
			If car = True Then sCarregaOcorrencias()
		End If
	End Function

	''' <summary>
	''' Returns False only when the person's latest schedule type on or before Data is 1 and no
	''' scale row exists for Data. A query that fails to translate shows a message and leaves the
	''' initial True.
	''' </summary>
	Private Function fVerificaDiaUtilEscala() As Boolean
		Dim sSQL As String = ""
		Dim rs As ADODB.Recordset

		Dim TipoHorarioPessoa As Short = 0

		fVerificaDiaUtilEscala = True
		lblDiaEscalado.Text = ""

		' BDClasse picks how to take the single latest row: TOP 1 for 0, 2 and 4, a rownum
		' subquery for 1, LIMIT for 3. The %, @ and $[ ] markers are left for CR_Traduz, and its
		' CR_SQLGerado is what runs.
		Select Case CR77LibLogin.HSIS.BDClasse
			Case 0, 2, 4
				sSQL = "SELECT top 1 TipoHorario FROM RGL_HISTORICO_HORARIO "
				sSQL = sSQL & " WHERE CodPessoa = %" & oPessoa.CodPessoa
				sSQL = sSQL & " AND DataAlteracao <= @" & Data
				sSQL = sSQL & " Order By DataAlteracao desc"
			Case 1
				sSQL = "SELECT TipoHorario FROM (SELECT TipoHorario FROM RGL_HISTORICO_HORARIO "
				sSQL = sSQL & " WHERE CodPessoa = %" & oPessoa.CodPessoa
				sSQL = sSQL & " AND DataAlteracao <= @" & Data
				sSQL = sSQL & " order by DataAlteracao desc)"
				sSQL = sSQL & " WHERE rownum < 2"
			Case 3
				sSQL = "SELECT TipoHorario FROM RGL_HISTORICO_HORARIO "
				sSQL = sSQL & " WHERE CodPessoa = %" & oPessoa.CodPessoa
				sSQL = sSQL & " AND DataAlteracao <= @" & Data
				sSQL = sSQL & " Order By DataAlteracao desc"
				sSQL = sSQL & " Limit 1"
		End Select

		If CR77Lib.oSQL.CR_Traduz(sSQL, False) = True Then
			rs = CR77LibLogin.HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, , 0)
		Else
			MsgBox("Erro consulta : " & sSQL, MsgBoxStyle.OkOnly, "sVerificaDiaUtilEscala")
			Exit Function
		End If

		' Prefixing "0" makes a Null field read as type 0; a stored 1 becomes "01", which converts
		' to 1.
		If rs.EOF = False Then TipoHorarioPessoa = "0" & rs.Fields("TipoHorario").Value
		rs.Close()

		' For type 1 the day counts as working only if CPA_ESCALA_DETALHE has the badge on that
		' date in the competence from txCompetencia. A found row forces the working-day box on and
		' the compensated box off.
		If TipoHorarioPessoa = 1 Then
			sSQL = "Select CodHorario From CPA_ESCALA_DETALHE Where CodEmpresa =$[" & CR77LibLogin.HSIS.CodEmpresa & "]"
			sSQL = sSQL + (" And Competencia=%" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
			sSQL = sSQL & " And Cracha =$[" & oPessoa.Cracha & "]"
			sSQL = sSQL & "and DataEscalada=@" & Data

			If CR77Lib.oSQL.CR_Traduz(sSQL, False) = True Then
				rs = CR77LibLogin.HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, , 0)
			Else
				MsgBox("Erro consulta.: " & sSQL, MsgBoxStyle.OkOnly, "sVerificaDiaUtilEscala")
				Exit Function
			End If

			If rs.EOF = False Then
				fVerificaDiaUtilEscala = True
				lblDiaEscalado.Text = "Dia com escala no horário " & rs.Fields("CodHorario").Value
				chkUtil.Value = VBRUN.CheckBoxConstants.vbChecked
				chkCompensado.Value = VBRUN.CheckBoxConstants.vbUnchecked
			Else
				fVerificaDiaUtilEscala = False
				lblDiaEscalado.Text = "Dia de folga da escala"
			End If
			rs.Close()
		Else
			fVerificaDiaUtilEscala = True
		End If
	End Function

	''' <summary>
	''' Rebuilds grMovim with a header in row 0 and one occurrence per row from row 1. fLoading
	''' stays True for the whole load and is reset on both the normal and the error exit.
	''' </summary>
	Private Sub sCarregaOcorrencias()
		On Error GoTo Err_Begin
		Dim oColOcorrencias As New Collection
		Dim oDiaOc As New o77DiaOcorrencia
		Dim oO As o77Ocorrencia
		Dim iDescricao As Short
		Dim s As String = ""
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		' Tab 3 is left as it is; any other tab switches to tab 1.
		If SSTab1.Tab <> 3 Then SSTab1.Tab = 1
		SSTab1.TabEnabled(1) = True
		' Setting Rows to 0 drops the old rows. The grid is then sized to its height in steps of
		' 230, so a Height of 2300 gives 10 rows, mostly blank.
		grMovim.Rows = 0
		With grMovim
			.Cols = 5
			.Rows = .Height / 230
			.Row = 0
			.Col = 0
			.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(0) = 450
			.Text = "Ok"
			.Col = 1
			.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(1) = 900
			.Text = "Cód"
			.Col = 2
			.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(2) = 2500
			.Text = "Ocorrência "
			.Col = 3
			.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(3) = 950
			.Text = "Valor"
			.Col = 4
			.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(4) = 2500
			.Text = "Justificativa"
		End With
		iDescricao = 0
		With oCPonto
			oColOcorrencias = .BuscaOcorrencias(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), IUP, Indice, 0)
			If oColOcorrencias.Count = 0 Then
				With grMovim
					.Row = 1
					.Col = 2
					.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
					.Text = "Ponto normal (sem ocorrências)."
					.CellFontBold = True
				End With
			Else
				Dim iAbonado As Short = 0
				' iDescricao is the target row, and the grid grows when it passes the last row.
				' With Rows 10 (rows 0–9), the tenth occurrence has iDescricao 10 and Rows becomes
				' 11.
				For Each oDiaOc In oColOcorrencias
					iDescricao = iDescricao + 1
					' With TipoAbragOcor 2 the description comes from CarregaDetalheNew, using the
					' occurrence's lotação and the person type; otherwise the stored description
					' is used.
					If L_LIB.oRegParam.TipoAbragOcor = 2 Then
						oO = oCadOcor.CarregaDetalheNew(oDiaOc.CodOcorrencia, oDiaOc.CodOcorrencia, oDiaOc.CodLotacao,
														oPessoa.TpPes)
						s = oO.Descricao
					Else
						s = oDiaOc.Descricao
					End If
					With grMovim
						If iDescricao > .Rows - 1 Then .Rows = iDescricao + 1
						.Row = iDescricao
						.Col = 0
						.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
						' ValorAbonado 1 puts image 2 in the Ok column, and grMovim_Click later
						' reads that picture handle to decide Marca or Desmarca.
						If oDiaOc.ValorAbonado = 1 Then
							.CellPicture = ImageList1.ListImages(2).Picture
							iAbonado = 1
						Else
							.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
						End If
						.Col = 1
						.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
						.Text = CStr(oDiaOc.CodOcorrencia)
						.Col = 2
						.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
						.Text = s
						.Col = 3
						.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
						' ValorOcorrencia goes through ConvMin2Hora before being shown with two
						' decimals.
						.Text = VB6Methods.Format6(oCadHor.ConvMin2Hora(oDiaOc.ValorOcorrencia), "#,##0.00", 0, 0)
						.Col = 4
						.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
						.Text = oDiaOc.Justificativa
					End With
					VB6Methods.DoEvents6()
				Next
				' Column 15 of the day's grGrid row shows image 2 if any occurrence was abonado
				' and is cleared otherwise; this step runs only when occurrences exist.
				With grGrid
					.Row = Indice
					.Col = 15
					If iAbonado Then
						.CellPicture = ImageList1.ListImages(2).Picture
					Else
						.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
					End If
				End With
			End If
		End With
' Reached both after a normal load and through Resume from the error handler, so the pointer and
' fLoading are always restored.
Err_VerifyOcor_Click:
		fLoading = False
		oO = Nothing
		oDiaOc = Nothing
		MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
' The error is shown, then control resumes at the cleanup label.
Err_Begin:
		CR77Lib.CR_s77ExibeMsg(Err(), "Carga das Ocorrências")
		Resume Err_VerifyOcor_Click
		Resume
	End Sub

	''' <summary>
	''' Handles MouseClick and loads the day at RowSel to fill CodHor, Compet, Cracha and
	''' TipoHorario. Menu item 001 is disabled when lblData is empty, lblH1 is not 5 characters
	''' long, or columns 2–5 of the row join to exactly 20 characters, as four 5-character cells do.
	''' </summary>
	Private Sub grGrid_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grGrid.MouseClick
		grGrid.ContextMenuStrip = Nothing
		oDia = oCPonto.BuscaJornada(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), IUP, grGrid.RowSel)
		car = True
		grGrid_Click()
		car = False
		If Not IsNothing(oDia) Then
			CodHor = oDia.CodHorario
			Compet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
			Cracha = txCracha.Text
			TipoHorario = oPessoa.TipoHorario
			Dim lenAcao As Short = VB6Methods.Len6(lblH1.Caption)
			Dim lenTexto As Short = VB6Methods.Len6(grGrid.TextMatrix(grGrid.RowSel, 2) & grGrid.TextMatrix(grGrid.RowSel, 3) & grGrid.TextMatrix(grGrid.RowSel, 4) & grGrid.TextMatrix(grGrid.RowSel, 5))
			If lblData.Caption = "" Or lenAcao <> 5 Or lenTexto = 20 Then
				mnuHorarioAlt_001.Enabled = False
			Else
				mnuHorarioAlt_001.Enabled = True
				sListaAbaHorario()
			End If
			' MoveAntesID comes from info_grid; 0 means no adjustment position was enabled.
			If MoveAntesID > 0 Then
				mnuHorarioAlt_002.Enabled = True
				mnuHorarioAlt_003.Enabled = True
			Else
				mnuHorarioAlt_002.Enabled = False
				mnuHorarioAlt_003.Enabled = False
			End If

			If oPessoa.TipoHorario = 0 Then
				mnuHorarioAlt_000.Text = "Altera Horário"
			Else
				mnuHorarioAlt_000.Text = "Altera Escala"
			End If
		End If

		' The menu is detached at the start and reattached here, so it opens only after its items
		' are updated.
		grGrid.ContextMenuStrip = mnuAltHorario
	End Sub

	''' <summary>
	''' A row with an empty code column, blank or the "no occurrences" row, cancels instead. The
	''' Ok-cell picture sets fTicado and the Marca/Desmarca caption, and ColSel selects the whole
	''' row.
	''' </summary>
	Private Sub grMovim_Click() Handles grMovim.Click
		With grMovim
			.Col = 1
			If .Text = "" Then
				cmdCancelaOcor_Click()
				Exit Sub
			End If
			.Col = 0
			If VB6Support.GetPictureHandle6(.CellPicture) = 0 Then
				fTicado = False
				cmdMarca.Caption = "Marca"
			Else
				fTicado = True
				cmdMarca.Caption = "Desmarca"
			End If
			.Col = 1
			lblCodO.Caption = .Text
			.Col = 2
			lblODescricao.Caption = .Text
			sBuscaOcorrencia()
			cmdMarca.Enabled = True
			.Col = 0
			.ColSel = .Cols - 1
		End With
	End Sub

	''' <summary>
	''' Does the same as a click without reading the mark state. For CustomID CST0027, a parameter
	''' 5000 value starting with S (trimmed, any case) stops before the occurrence list opens.
	''' </summary>
	Private Sub grMovim_DblClick() Handles grMovim.DblClick
		Dim sRet As String = ""
		With grMovim
			.Col = 1
			If .Text = "" Then
				cmdCancelaOcor_Click()
				Exit Sub
			End If
			lblCodO.Caption = .Text
			.Col = 2
			lblODescricao.Caption = .Text
			sBuscaOcorrencia()
			cmdMarca.Enabled = True
			.Col = 0
			.ColSel = .Cols - 1
			If CR77LibLogin.HSIS.CustomID = "CST0027" Then
				'FAD fixo 5000 - autorização de editar livre
				CR77Lib.oFAD.CR_fGetParametrosSistema(CType(2, CRLibFAD80.crEnumFAD_TipoGEF), CR77LibLogin.HSIS.CodEmpresa, oPessoa.NroFilial, 5000, sRet)
				If Strings.Left(Trim(UCase(sRet)), 1) = "S" Then
					Exit Sub
				End If
			End If
			cmdPListOcor_Click()
		End With
	End Sub

	''' <summary>
	''' Acts only on Enter with non-blank text. Accepted codes are numeric from 50 to 549, so 549
	''' passes and 550 is rejected, and the code must also load through Carrega, whose first item
	''' supplies code and description. Justificativa is editable only for CST0002 with code 50. When
	''' JustificativaAutomatica is 0, the code is copied into txCodJustificativa and its Enter
	''' handler runs with bOcultaMsg set.
	''' </summary>
	Private Sub lblCodOA_KeyPress(ByRef KeyAscii As Short) Handles lblCodOA.KeyPress
		If Trim(lblCodOA.Text) = "" Then Exit Sub
		Dim oO As New o77Ocorrencia

		If KeyAscii = 13 Then
			If Not IsNumeric(lblCodOA.Text) Or Val(lblCodOA.Text) < 50 Or Val(lblCodOA.Text) >= 550 Then
				VB6Methods.MsgBox6("Código de ocorrência inválido", MsgBoxStyle.Information, "AVISO")
				lblCodOA.Text = ""
				cmdSalvaOcor.Enabled = False
				Exit Sub
			End If
			oCadOcor.Carrega(CShort(lblCodOA.Text), CShort(lblCodOA.Text), "", "", False)
			If IsNothing(oCadOcor.Ocorrencias) Then
				VB6Methods.MsgBox6("Código de ocorrência inválido", MsgBoxStyle.Information, "AVISO")
				lblCodOA.Text = ""
				lblOAbDescricao.Caption = ""
				cmdSalvaOcor.Enabled = False
				Exit Sub
			End If
			oO = oCadOcor(1)

			lblCodOA.Text = CStr(oO.Codigo)
			lblOAbDescricao.Caption = oO.Descricao
			cmdSalvaOcor.Enabled = True
			If CR77LibLogin.HSIS.CustomID = "CST0002" And lblCodOA.Text = "50" Then
				lblJustificativa.Locked = False
				lblJustificativa.BackColor = System.Drawing.SystemColors.Window
			Else
				lblJustificativa.Locked = True
				lblJustificativa.BackColor = System.Drawing.SystemColors.Control
			End If
			If L_LIB.oRegParam.JustificativaAutomatica = 0 Then
				txCodJustificativa.Text = CStr(oO.Codigo)
				bOcultaMsg = True
				txCodJustificativa_KeyPress(13)
				bOcultaMsg = False
			End If
		End If

	End Sub

	''' <summary>
	''' Leaving the field runs the same validation as pressing Enter.
	''' </summary>
	Private Sub lblCodOA_LostFocus() Handles lblCodOA.LostFocus
		lblCodOA_KeyPress(13)
	End Sub

End Class
