' Rebuilds a time-punch report table for the period typed in mskCompet and drives the filter
' controls around it. sMontaRel deletes that period's CPA_REL_PONTO rows, reads the punches joined
' to people, and calls sControlaData once per person-and-date group. The option-button handlers
' show, hide, enable or reset dependent controls. opOrdem_Click re-runs SSTab_Click, which on tab
' 5 fills lstColab with people who have occurrence records in the period and match the branch,
' lotação, cargo, horário and supervisor lists. A positive lCodPessoa narrows both queries to a
' single person.
Option Strict Off
Option Explicit On

Imports VBLibrary
Partial Friend Class F77RelEspelhoPontoNew
	Inherits VB6Form
	
#Region "Upgrade Support "
#End Region
	
	''' <summary>
	''' Any runtime error jumps to Rotinterr, so both the SQL translation failures raised below and
	''' database errors end in the same message box and cleanup.
	''' </summary>
	Private Sub sMontaRel()
		Dim hRs As ADODB.Recordset
		
		On Error GoTo Rotinterr
		
		Dim lNumidSaidaExecutada As Short
		Dim objRegParam As New o77RegParametro
		Dim objPeriodo As New o77Periodo
		
		Dim objSql As CRSql80.CRSql
		Dim sSQL1 As String
		Dim sDataAnterior As String
		
		
		' Apaga qualquer inconsistência anterior para esta competência.
		sDataAnterior = ""
		' The "%" before the numeric value is part of the text handed to CR_Traduz, and only the
		' translated CR_SQLGerado is executed.
		sSQL1 = "DELETE"
		sSQL1 = sSQL1 & " FROM "
		sSQL1 = sSQL1 & " CPA_REL_PONTO "
		sSQL1 = sSQL1 & " WHERE "
		sSQL1 = sSQL1 & "Competencia = %" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		
		objSql = CR77Lib.oSQL
		' When translation fails, error 1019 is raised with the message and generated SQL, and the
		' delete does not run.
		If objSql.CR_Traduz(sSQL1, False) Then
			HSIS.BDConexao.Execute(objSql.CR_SQLGerado)
		Else
			Err.Raise(1019, "sControlaData", objSql.CR_MsgErro & vbNewLine & objSql.CR_SQLGerado, "Crítica", Nothing)
		End If
		'UPGRADE_NOTE: The 'Release' method is not supported. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
		objSql = Nothing
		
		' Lê todas as Afds existentes para aposentar as inconsistências
		sSQL1 = "SELECT pfiCodPessoa, CPA_AFDT_TR2.*"
		sSQL1 = sSQL1 & " FROM "
		sSQL1 = sSQL1 & "("
		' The PIS number is the only link between a punch row and a person, so punches with no
		' matching PESSOA_FISICA row are not read.
		sSQL1 = sSQL1 & "PESSOA_FISICA INNER JOIN CPA_AFDT_TR2 ON PESSOA_FISICA.pfiPISNumeroDigito = CPA_AFDT_TR2.NroPIS"
		sSQL1 = sSQL1 & ")"
		sSQL1 = sSQL1 & " WHERE "
		objPeriodo.Monta(Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)), (L_LIB.CR_f77GetParamPonto(HSIS.CodEmpresa).DiaFechamPonto))
		sSQL1 = sSQL1 & "Competencia = %" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		objPeriodo = Nothing
		' Zero or a negative value leaves the query covering every person in the period.
		If lCodPessoa > 0 Then
			sSQL1 = sSQL1 & " AND "
			sSQL1 = sSQL1 & "PESSOA_FISICA.pfiCodPessoa = %" & lCodPessoa
		End If
		sSQL1 = sSQL1 & " ORDER BY "
		' Rows must be ordered by person and date so that one person's punches on a date are
		' consecutive; the loop below relies on this.
		sSQL1 = sSQL1 & "Competencia ASC, pfiCodPessoa ASC, DataMarcacao ASC, HoraMarcacao ASC"
		
		objSql = CR77Lib.oSQL
		If objSql.CR_Traduz(sSQL1, False) Then
			' hRs is assigned only on this path; after error 1019 it stays Nothing, which the
			' cleanup's Nothing check allows for.
			hRs = HSIS.BDConexao.Execute(objSql.CR_SQLGerado, Nothing, ADODB.CommandTypeEnum.adCmdText)
		Else
			Err.Raise(1019, "sMontaRel", objSql.CR_MsgErro & vbNewLine & objSql.CR_SQLGerado, "Crítica", Nothing)
		End If
		'UPGRADE_NOTE: The 'Release' method is not supported. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
		objSql = Nothing
		
		'' Sai caso não exista nenhuma inconsistencia.
		If hRs.EOF = False Then
			sDataAnterior = ""
			
			Do While Not hRs.EOF
				
				' sControlaData is called only when the person or date changes, so it runs once per
				' run of rows sharing a person and date, not once per punch.
				If Format6(hRs.Fields("DataMarcacao").Value, "yyyymmdd") & "|" & CStr(hRs.Fields("pfiCodPessoa").Value) <> sDataAnterior Then
					' Int then CInt drops any fractional part of Competencia before it is passed
					' on.
					sControlaData(CInt(Int((hRs.Fields("Competencia").Value))), CStr(hRs.Fields("NroPIS").Value), CStr(hRs.Fields("DataMarcacao").Value), CInt(hRs.Fields("pfiCodPessoa").Value))
					sDataAnterior = Format6(hRs.Fields("DataMarcacao").Value, "yyyymmdd") & "|" & CStr(hRs.Fields("pfiCodPessoa").Value)
				End If
				
				hRs.MoveNext()
			Loop 
		End If
		
Rotfim: 
		
		' Reached both after a normal finish and through Resume Rotfim from the error handler, so
		' the recordset is closed on either path.
		If Not hRs Is Nothing Then hRs.Close()
		'UPGRADE_NOTE: Object hRs may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		hRs = Nothing
		Exit Sub
		
Rotinterr: 
		' If the user picks Ignore, execution resumes at the statement after the one that failed.
		' Any other choice goes to cleanup and leaves the routine.
		lNumidSaidaExecutada = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "sMontaRel", vbOKOnly)
		Select Case lNumidSaidaExecutada
			Case MsgBoxResult.Ignore
				Resume Next
		End Select
		Resume Rotfim
		
	End Sub
	
	Private Sub opApuracao_Click(ByRef Index As Short)
		' The centesimal option is offered only for apuração option 1 with the columnar layout.
		' Hiding it also unchecks it, so a hidden choice cannot carry into the report.
		If Index = 1 And chkColunar.Value = VBRUN.CheckBoxConstants.vbChecked Then
			chkCentesimal.Visible = True
		Else
			chkCentesimal.Visible = False
			chkCentesimal.Value = VBRUN.CheckBoxConstants.vbUnchecked
		End If
	End Sub

	Private Sub opOrdem_Click(ByRef Index As Short)
		SSTab_Click(3)
	End Sub
	
	
	''' <summary>
	''' For that customer, report type 0 shows an end-period field seeded from the start period and
	''' moves the start field up. Every report type also sets the apuração frame, enabling it only
	''' for type 1.
	''' </summary>
	Private Sub opTipoRelat_Click(ByRef Index As Short)
		
		' 30/01/2013 - Habilitação de campo Competencia fim
		If HSIS.CustomID = "CST0225" Then
			If Index = 0 Then
				mskCompet.Top = 250
				mskCompetFim.Visible = True
				mskCompetFim.Text = mskCompet.Text
			Else
				mskCompet.Top = 375
				mskCompetFim.Visible = False
			End If
		End If
		' 30/01/2013 - Fim - Habilitação de campo Competencia fim
		
		If Index = 1 Then
			FrameApuracao.Enabled = True
		Else
			FrameApuracao.Enabled = False
			chkColunar.Value = VBRUN.CheckBoxConstants.vbUnchecked
		End If
	End Sub
	
	' FIXLIST1 - fixlist autorizado 1
	Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
		'- Define Classe Padrao de campos para posterior identifica
		Dim objVB6Ctl As Object = Nothing
		Dim sSQL As String = ""
		Dim sSFiliais As String = ""
		Dim sSCargos As String = ""
		Dim sSLotacao As String = ""
		Dim objRegLotac As New o77PessoaPto
		
		' Only tab 5 does any work; opOrdem_Click also lands here and rebuilds the list in the new
		' order while that tab is shown.
		If SSTab.Tab = 5 Then
			
			lstColab.Clear()
			Dim hRs As ADODB.Recordset
			' A result of 1 from the validator means the period is invalid, so the list stays
			' empty and focus returns to the field.
			If oLib.CR_fValidaCompetencia(mskCompet.FormattedText) = 1 Then
				oErr.CR_Msg(535, 16, "Crítica")
				mskCompet.SetFocus()
				Exit Sub
			End If
			
			sSQL = "select distinct codpessoa, mteNroMatrExterno, mteNomeExtenso "
			
			sSQL = sSQL & " from CPA_OCORRENCIA_PONTO, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA"
			sSQL = sSQL & " Where CodPessoa = pfuCodPessoa"
			sSQL = sSQL & " and CodPessoa = pffCodPessoa"
			
			sSQL = sSQL & " and CodPessoa = mteCodPessoa"
			
			sSQL = sSQL & " and competencia=" & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
			sSQL = sSQL & " and CodOcorrencia>1"
			'' Código da pessoa selecionada
			If lCodPessoa Then
				sSQL = sSQL & " and CodPessoa = " & lCodPessoa
			End If
			
			sSFiliais = ""
			' Under branch-restricted access the branch filter is always added, using every listed
			' branch when none or all are selected. Otherwise it is added only for a partial
			' selection. Each branch number is Val of an entry's first 4 characters.
			If HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao = 2 Then
				If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
					For objVB6Ctl = 0 To lstFilial.ListCount - 1
						If lstFilial.Selected(objVB6Ctl) Then
							sSFiliais = sSFiliais & Val(Strings.Left(lstFilial.List(objVB6Ctl), 4)) & ","
						End If
					Next 
				Else
					For objVB6Ctl = 0 To lstFilial.ListCount - 1
						sSFiliais = sSFiliais & Val(Strings.Left(lstFilial.List(objVB6Ctl), 4)) & ","
					Next 
				End If
				sSFiliais = Strings.Left(sSFiliais, Len6(sSFiliais) - 1)
				If sSFiliais <> "" Then
					sSQL = sSQL & " AND mteNroFilial in (" & sSFiliais & ")"
				End If
			Else
				If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
					For objVB6Ctl = 0 To lstFilial.ListCount - 1
						If lstFilial.Selected(objVB6Ctl) Then
							sSFiliais = sSFiliais & Val(Strings.Left(lstFilial.List(objVB6Ctl), 4)) & ","
						End If
					Next 
					sSFiliais = Strings.Left(sSFiliais, Len6(sSFiliais) - 1)
					If sSFiliais <> "" Then
						sSQL = sSQL & " AND mteNroFilial in (" & sSFiliais & ")"
					End If
				End If
			End If
			
			sSFiliais = ""
			sSLotacao = ""
			' Under lotação-restricted access, an entry gives its branch from the first 4
			' characters and its lotação from the 17 characters starting at position 8. Otherwise
			' lotação is the first 17 characters. Embedded quotes are doubled before quoting.
			If HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao = 3 Then
				If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
					For objVB6Ctl = 0 To lstLotacao.ListCount - 1
						If lstLotacao.Selected(objVB6Ctl) Then
							sSFiliais = sSFiliais & Val(Strings.Left(lstLotacao.List(objVB6Ctl), 4)) & ","
							sSLotacao = sSLotacao & "'" & Replace(Trim(Mid(lstLotacao.List(objVB6Ctl), 8, 17)), "'", "''") & "',"
						End If
					Next 
				Else
					For objVB6Ctl = 0 To lstLotacao.ListCount - 1
						sSFiliais = sSFiliais & Val(Strings.Left(lstLotacao.List(objVB6Ctl), 4)) & ","
						sSLotacao = sSLotacao & "'" & Replace(Trim(Mid(lstLotacao.List(objVB6Ctl), 8, 17)), "'", "''") & "',"
					Next 
				End If
				sSFiliais = Strings.Left(sSFiliais, Len6(sSFiliais) - 1)
				sSLotacao = Strings.Left(sSLotacao, Len6(sSLotacao) - 1)
				sSQL = sSQL & " AND mteNroFilial in (" & sSFiliais & ")"
				sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sSLotacao & ")"
			Else
				If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
					For objVB6Ctl = 0 To lstLotacao.ListCount - 1
						If lstLotacao.Selected(objVB6Ctl) Then
							sSLotacao = sSLotacao & "'" & Replace(Trim(Strings.Left(lstLotacao.List(objVB6Ctl), 17)), "'", "''") & "',"
						End If
					Next 
					sSLotacao = Strings.Left(sSLotacao, Len6(sSLotacao) - 1)
					sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sSLotacao & ")"
				End If
			End If
			
			sSCargos = ""
			' Cargo and horário codes are the first 8 characters of each entry, quoted. Either
			' filter applies only when some but not all entries are selected.
			If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
				For objVB6Ctl = 0 To LstCargo.ListCount - 1
					If LstCargo.Selected(objVB6Ctl) Then
						sSCargos = sSCargos & "'" & Replace(Trim(Strings.Left(LstCargo.List(objVB6Ctl), 8)), "'", "''") & "',"
					End If
				Next 
				sSCargos = Strings.Left(sSCargos, Len6(sSCargos) - 1)
				sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sSCargos & ")"
			End If
			
			sSCargos = ""
			' Filtro de horário
			If LstHorario.SelCount > 0 And LstHorario.ListCount <> LstHorario.SelCount Then
				For objVB6Ctl = 0 To LstHorario.ListCount - 1
					If LstHorario.Selected(objVB6Ctl) Then
						sSCargos = sSCargos & "'" & Replace(Trim(Strings.Left(LstHorario.List(objVB6Ctl), 8)), "'", "''") & "',"
					End If
				Next 
				sSCargos = Strings.Left(sSCargos, Len6(sSCargos) - 1)
				sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodHorario IN (" & sSCargos & ")"
			End If
			' Fim Filtro de horário
			
			' Filtro de Supervisor
			sSCargos = ""
			' Supervisor person codes come from the last 8 characters and are joined unquoted as
			' numbers.
			If LstSuperv.SelCount > 0 And LstSuperv.ListCount <> LstSuperv.SelCount Then
				For objVB6Ctl = 0 To LstSuperv.ListCount - 1
					If LstSuperv.Selected(objVB6Ctl) Then
						sSCargos = sSCargos & Trim(Strings.Right(LstSuperv.List(objVB6Ctl), 8)) & ","
					End If
				Next 
				sSCargos = Strings.Left(sSCargos, Len6(sSCargos) - 1)
				sSQL = sSQL & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & sSCargos & ")"
			End If
			' Fim Filtro de Supervisor
			
			If opOrdem(0).Value Then
				sSQL = sSQL & " order by mteNomeExtenso"
			Else
				sSQL = sSQL & " order by mteNroMatrExterno"
			End If
			
			hRs = HSIS.BDConexao.Execute(sSQL, Nothing, ADODB.CommandTypeEnum.adCmdText)
			
			' An empty result shows a notice and leaves lstColab cleared.
			If hRs.EOF = True Then
				MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
				hRs.Close()
				Exit Sub
			End If
			
			Do While hRs.EOF = False
				' Each item is the registration padded to 8 characters, " - ", the name padded to
				' 100, then CodPessoa. The code therefore always starts at character 112 (8 + 3 +
				' 100 + 1).
				Call lstColab.AddItem(Strings.Left(hRs.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & Strings.Left(hRs.Fields("mteNomeExtenso").Value & Space(100), 100) & hRs.Fields("CodPessoa").Value)
				hRs.MoveNext()
			Loop 
			hRs.Close()
			
		End If
	End Sub
End Class
