' Builds a report selection from the form's competence, report-type options and filter lists, then
' picks a report file, sub-reports and formulas and runs the report. The competence is checked
' first. For report types 2 and 5 the hour-bank table is filled (sGeraBH) or cleared for this
' station before any filter is built. The filter draws on form fields shared with the rest of the
' partial class (lCodPessoa, P_sListaCodPessoa), on the L_LIB.oRegParam parameters and on the
' CR77LibLogin.HSIS session. The report file is chosen last, from the report type, the columnar
' checkbox, TipoAbragOcor and the CustomID.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CRCldar80
Imports CRLib80
Imports CRLibFAD80

Imports CR_URLCheck
Imports CRCfgMgr80
Imports System.Management
Imports System.Windows.Forms
Imports VBLibrary
Imports System.Collections.ObjectModel
Imports CRRelMgr80
Imports CRErro80
Imports CRCnxMgr80

Partial Friend Class F77RelEspelhoPontoNew
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Every early exit jumps to LbSaida so the hourglass pointer set before the report is built is
	''' always reset to the arrow.
	''' </summary>
	Private Sub sImprime()
		
		' Runtime errors go to LbErrodesc, where the code returned by CR_ExibeErros decides
		' between resuming at the next statement (5) and leaving the routine.
		On Error GoTo LbErrodesc
		
		Dim rep As CRRelMgr80.CRGerenciadorRelatorios
		Dim iIndice As Short
		Dim iQuebra As Short
		Dim iProxExecucao As Short
		Dim sSelect As String
		Dim sSelAdicional As String
		Dim oSubRelat As CRRelMgr80.CRSubRelatorio
		' Monta turns the competence and the closing day parameter into start and end date
		' strings, used for date ranges and the type 3 subtitle.
		Dim oPeriodo As New o77Periodo
		Dim dDataIni As String
		Dim dDataFim As String
		Dim sSqlAuxJan As String
		Dim oRs As ADODB.Recordset
		Dim sListaLot As String
		Dim oFormulas As Collection
		Dim oFormula As CRRelMgr80.CRObjeto
		' Limpa variaveis de selec
		sSelect = ""
		sSelAdicional = ""
		
		' A True result is treated as rejection: message 535 is shown, focus returns to the
		' competence field and nothing is printed.
		If CR77Lib.oLib.CR_fValidaCompetencia(CRBiblioteca.GetTextBoxValue(Me.mskCompet)) Then
			iProxExecucao = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			Me.mskCompet.SetFocus()
			GoTo LbSaida
			
		End If
		
		' Report types 2 and 5 read hour-bank rows. For CustomIDs other than the four listed, the
		' hour-bank payroll parameter is required and sGeraBH fills the table first. For the
		' listed ones this station's rows for the competence are deleted instead.
		If Me.opTipoRelat(2).Value = True Or Me.opTipoRelat(5).Value = True Then
			If (CR77LibLogin.HSIS.CustomID <> "CST0239") And (CR77LibLogin.HSIS.CustomID <> "CST0247") And (CR77LibLogin.HSIS.CustomID <> "CST0256") And (CR77LibLogin.HSIS.CustomID <> "CST0270") Then
				If L_LIB.oRegParam.BcoHorasFolha = "" Then
					System.Windows.Forms.MessageBox.Show("Parâmetro de Ponto 36 (Banco de Horas Folha) não informado!", "sImprime", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop)
					GoTo LbSaida
				Else
					'Chama a funcao para montar a tabela de calculo de dias e horas do banco de horas do funcionario
					sGeraBH()
				End If
			Else
				'Deleta registros do banco de horas da Estacao
				CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_BANCO_HORAS where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Competencia = " & Val(CRBiblioteca.GetTextBoxValue(Me.mskCompet)))
				
			End If
			
		End If
		
        With oPeriodo
            .Monta(CRBiblioteca.GetTextBoxValue(Me.mskCompet), L_LIB.oRegParam.DiaFechamPonto)
            dDataIni = .DataInicio
            dDataFim = .DataTermino
        End With
		
		'Seleciona Tabela
		If Me.opTipoRelat(0).Value Then
			If CR77LibLogin.HSIS.CustomID = "CST0225" Then
				If CR77Lib.oLib.CR_fValidaCompetencia(CRBiblioteca.GetTextBoxValue(Me.mskCompetFim)) Then
					iProxExecucao = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
					Me.mskCompetFim.SetFocus()
					GoTo LbSaida
					
				End If
				
				' The competences are compared as numbers; an end competence lower than the start
				' cancels printing.
				If Val(CRBiblioteca.GetTextBoxValue(Me.mskCompetFim)) < Val(CRBiblioteca.GetTextBoxValue(Me.mskCompet)) Then
					MsgBox6("Competência final não pode ser maior que a competência inicial", MsgBoxStyle.Information, "AVISO")
					GoTo LbSaida
				End If
				
				sSelect = "({CPA_AFDT_TR2.Competencia} >= " & Val(CRBiblioteca.GetTextBoxValue(Me.mskCompet))
				sSelect = sSelect & " and {CPA_AFDT_TR2.Competencia} <= " & Val(CRBiblioteca.GetTextBoxValue(Me.mskCompetFim)) & ")"
			Else
				sSelect = "{CPA_AFDT_TR2.Competencia} = " & Val(CRBiblioteca.GetTextBoxValue(Me.mskCompet))
				If CR77LibLogin.HSIS.CustomID <> "CST0003" Then
					' Date parts come from Year/Month/Day of the period limits. For example, a
					' start of 16 March 2024 yields "In Date(2024,3,16)".
					sSelect = sSelect & " AND {CPA_AFDT_TR2.DATAMARCACAO} In Date(" & Year(CDate(dDataIni)) & "," & Month(CDate(dDataIni)) & "," & DateAndTime.Day(CDate(dDataIni)) & ")"
					sSelect = sSelect & " To Date(" & Year(CDate(dDataFim)) & "," & Month(CDate(dDataFim)) & "," & DateAndTime.Day(CDate(dDataFim)) & ") "
				End If
			End If
		Else
			' sSelect is still empty here, so this date clause starts the formula without a
			' leading AND. For CST0003 nothing is added, which leaves the next clause leading.
			If CR77LibLogin.HSIS.CustomID <> "CST0003" Then
				sSelect = sSelect & "  {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(" & Year(CDate(dDataIni)) & "," & Month(CDate(dDataIni)) & "," & DateAndTime.Day(CDate(dDataIni)) & ")"
				sSelect = sSelect & " To Date(" & Year(CDate(dDataFim)) & "," & Month(CDate(dDataFim)) & "," & DateAndTime.Day(CDate(dDataFim)) & ") "
			End If
		End If
		
		' ISNULL keeps records that have no hour-bank row; otherwise only rows written for this
		' station are kept.
		If Me.opTipoRelat(2).Value = True Or Me.opTipoRelat(5).Value = True Then
			If (CR77LibLogin.HSIS.CustomID <> "CST0239") And (CR77LibLogin.HSIS.CustomID <> "CST0247") And (CR77LibLogin.HSIS.CustomID <> "CST0256") And (CR77LibLogin.HSIS.CustomID <> "CST0270") Then 
				sSelect = sSelect & " and (ISNULL({CPA_BANCO_HORAS.NROESTACAO}) OR {CPA_BANCO_HORAS.NROESTACAO} =" & CR77LibLogin.HSIS.NroEstacao & ")"
			End If
		End If
		
		' Any choice other than optAbrangencia(0) restricts records to the logged company.
		If Me.optAbrangencia(0).Value = False Then
			sSelect = sSelect & " AND {MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		End If
		
		' A single person takes precedence over a person list, and either one replaces every
		' list-box filter below. "%" characters are stripped from the list before it goes inside
		' the brackets.
		If lCodPessoa > 0 Then
			sSelect = sSelect & " AND {CPA_IMAGEM_PONTO.CODPESSOA} = " & lCodPessoa
		Else
			If P_sListaCodPessoa <> "" Then
				sSelect = sSelect & " AND {CPA_IMAGEM_PONTO.CODPESSOA} IN [" & Replace(P_sListaCodPessoa, "%", "") & "]"
			Else
				'Filial
				sListaLot = ""
				' Each list adds a condition only when some but not all items are selected; none
				' or all selected adds nothing. The branch number comes from Val of the first 4
				' characters, and the trailing comma is cut. For example, items "0001 ..." and
				' "0012 ..." give "1,12".
				If Me.lstFilial.SelCount > 0 And Me.lstFilial.ListCount <> Me.lstFilial.SelCount Then
					For iIndice = 0 To Me.lstFilial.ListCount - 1
						If Me.lstFilial.Selected(iIndice) Then
							sListaLot = sListaLot & Val(Strings.Left(Me.lstFilial.List(iIndice), 4)) & ","
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {MATRICULA_EXTERNA.mteNroFilial} IN [" & sListaLot & "]"
				End If
				
				'Lotacao
				sListaLot = ""
				' The lotação code is the trimmed first 17 characters, quoted as a string.
				If Me.lstLotacao.SelCount > 0 And Me.lstLotacao.ListCount <> Me.lstLotacao.SelCount Then
					For iIndice = 0 To Me.lstLotacao.ListCount - 1
						If Me.lstLotacao.Selected(iIndice) Then
							sListaLot = sListaLot & "'" & Strings.Trim(Strings.Left(Me.lstLotacao.List(iIndice), 17)) & "',"
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {PESSOA_FUNC.pfuCodLotacao} IN [" & sListaLot & "]"
				End If
				
				'Cargo
				sListaLot = ""
				' The cargo code is the trimmed first 8 characters, quoted.
				If Me.LstCargo.SelCount > 0 And Me.LstCargo.ListCount <> Me.LstCargo.SelCount Then
					For iIndice = 0 To Me.LstCargo.ListCount - 1
						If Me.LstCargo.Selected(iIndice) Then
							sListaLot = sListaLot & "'" & Strings.Trim(Strings.Left(Me.LstCargo.List(iIndice), 8)) & "',"
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {PESSOA_FIS_FUNC.pffCodCargo} IN [" & sListaLot & "]"
				End If
				
				'Funcionario
				sListaLot = ""
				' The person code is taken from the last 8 characters and left unquoted, so it is
				' compared as a number.
				If Me.lstColab.SelCount > 0 And Me.lstColab.ListCount <> Me.lstColab.SelCount Then
					For iIndice = 0 To Me.lstColab.ListCount - 1
						If Me.lstColab.Selected(iIndice) Then
							sListaLot = sListaLot & Strings.Trim(Strings.Right(Me.lstColab.List(iIndice), 8)) & ","
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {MATRICULA_EXTERNA.mteCodPessoa} IN [" & sListaLot & "]"
				End If
				
				'Horario
				sListaLot = ""
				' The horário code is the trimmed first 8 characters, quoted.
				If Me.LstHorario.SelCount > 0 And Me.LstHorario.ListCount <> Me.LstHorario.SelCount Then
					For iIndice = 0 To Me.LstHorario.ListCount - 1
						If Me.LstHorario.Selected(iIndice) Then
							sListaLot = sListaLot & "'" & Strings.Trim(Strings.Left(Me.LstHorario.List(iIndice), 8)) & "',"
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {PESSOA_FIS_FUNC.pffCodHorario} IN [" & sListaLot & "]"
				End If
				
				'Supervisor
				sListaLot = ""
				' The supervisor code comes from the last 8 characters, unquoted like the person
				' codes.
				If Me.LstSuperv.SelCount > 0 And Me.LstSuperv.ListCount <> Me.LstSuperv.SelCount Then
					For iIndice = 0 To Me.LstSuperv.ListCount - 1
						If Me.LstSuperv.Selected(iIndice) Then
							sListaLot = sListaLot & Strings.Trim(Strings.Right(Me.LstSuperv.List(iIndice), 8)) & ","
						End If
					Next iIndice
					sListaLot = Strings.Left(sListaLot, Len6(sListaLot) - 1)
					sSelect = sSelect & " AND {PESSOA_FUNC.pfuCodPessoaSuperv} IN [" & sListaLot & "]"
				End If
				
			End If
		End If
		' The user's access restriction on branch and lotação is appended after every other
		' filter.
		sSelect = sSelect & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", CType(CR77Lib.oModObj.CR_TipoRestricao, CRLib80.crEnumTipoRestricao))
		
		' Type 3 joins temporary occurrence rows. The isnull alternatives keep records that have
		' no matching temporary row. With TipoAbragOcor 2, matching on Sindicato is replaced by
		' the lotação mapping for P_EmpLotac.
		If Me.opTipoRelat(3).Value Then
			If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
				sSelect = sSelect & " AND (isnull({CPA_OCORRENCIA_TMP.NROESTACAO}) or {CPA_OCORRENCIA_TMP.NROESTACAO} = " & CR77LibLogin.HSIS.NroEstacao & ")"
				sSelect = sSelect & " AND (isnull({CPA_OCORRENCIA_TMP.TpPessoa}) or {CPA_OCORRENCIA_TMP.TpPessoa} = {PESSOA_PESS.pesTipoPessoa})"
				sSelect = sSelect & " AND (isnull({CPA_OCORRENCIA_TMP.Sindicato}) or {CPA_OCORRENCIA_TMP.Sindicato} = {CPA_OCORRENCIA_PONTO.Sindicato})"
			Else
				sSelect = sSelect & " AND (isnull({CPA_OCORRENCIA_TMP.NROESTACAO}) or {CPA_OCORRENCIA_TMP.NROESTACAO} = " & CR77LibLogin.HSIS.NroEstacao & ")"
				sSelect = sSelect & " AND (isnull({CPA_OCORRENCIA_TMP.TpPessoa}) or {CPA_OCORRENCIA_TMP.TpPessoa} = {PESSOA_PESS.pesTipoPessoa})"
				sSelect = sSelect & " AND (isnull({CPA_LOTACAO.CODEMPLOTAC}) or {CPA_LOTACAO.CODEMPLOTAC} = '" & CR77Lib.P_EmpLotac & "')"
				sSelect = sSelect & " AND (isnull({CPA_LOTACAO.DePara}) or {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara})"
			End If
		End If
		
		' The hourglass stays on until LbSaida restores the arrow, including on every validation
		' exit below.
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		rep = New CRRelMgr80.CRGerenciadorRelatorios
		
		' The preview title and server logon are set before the selection formula and the report
		' file are assigned.
		CR77LibRelats.CR_s77SetRPreviewDim(rep, "Relatório de Imagem do Ponto")
        rep.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		
		' When the first clause was skipped, the formula starts with an AND. After LTrim the first
		' 4 characters are checked case-insensitively and dropped, so "  and (ISNULL..." becomes
		' "(ISNULL...".
		If UCase(Strings.Left(LTrim(sSelect), 4)) = "AND " Then
			sSelect = Mid(LTrim(sSelect), 5)
		End If
		rep.SelectionFormula = sSelect
		
		' iQuebra takes the index of the first checked optQbr option; it stays 0 when none is
		' checked.
		For iIndice = 0 To Me.optQbr.Count - 1
			If Me.optQbr(iIndice).Value = True Then
				iQuebra = iIndice
				Exit For
			End If
		Next iIndice
		
		' iProxExecucao is reused here as the 0/1 ordering flag passed to the OptOrdem formula.
		If OptOrdem(0).Value = True Then
			iProxExecucao = 0
		Else
			iProxExecucao = 1
		End If
		
		' Formula slots in use are 0 and 1 here, 2 and 3 for CST and TituloSub, 4 to 17 for column
		' titles, and 18 for CST or Tipo, which are on exclusive branches.
		rep.SetFormula("OptQbr = " & iQuebra, 0)
		rep.SetFormula("OptOrdem = " & iProxExecucao, 1)
		
		' Type 0 uses ptoEspelho_o.rpt with no sub-reports. Every other type goes through the else
		' branch.
		If Me.opTipoRelat(0).Value Then
			rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoEspelho_o.rpt", True, 0)
		Else
			
			rep.SetFormula("CST = '" & CR77LibLogin.HSIS.CustomID & "'", 2)
			
			' sSelAdicional is the strict occurrence filter, with no isnull alternatives, reused
			' by the "Soma", "Soma.rpt" and "ocor" sub-reports.
			sSelAdicional = "{CPA_OCORRENCIA_TMP.NROESTACAO} = " & CR77LibLogin.HSIS.NroEstacao
			sSelAdicional = sSelAdicional & " AND {CPA_OCORRENCIA_TMP.TpPessoa} = {PESSOA_PESS.pesTipoPessoa}"
			If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
				sSelAdicional = sSelAdicional & " AND {CPA_OCORRENCIA_TMP.Sindicato} = {CPA_OCORRENCIA_PONTO.Sindicato}"
			Else
				sSelAdicional = sSelAdicional & " AND {CPA_LOTACAO.CODEMPLOTAC} = '" & CR77Lib.P_EmpLotac & "'"
				sSelAdicional = sSelAdicional & " AND {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara}"
			End If
			
			' The cargo sub-report keeps salary history up to the end of the competence month. The
			' year comes from the left 4 characters and the month from the right 2, so text
			' "202403" gives "Date(2024,03," followed by CR_fUltimoDiaMes(3, 2024).
			If Not (Me.opTipoRelat(3).Value = True) Then
				oSubRelat = New CRRelMgr80.CRSubRelatorio
				oSubRelat.SeletionFormula = "{RGL_HISTORICO_SALARIAL.DATAALTERACAO} <=  Date(" & Microsoft.VisualBasic.Left(CRBiblioteca.GetTextBoxValue(Me.mskCompet), 4) & "," & Microsoft.VisualBasic.Right(CRBiblioteca.GetTextBoxValue(Me.mskCompet), 2) & "," & CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Microsoft.VisualBasic.Right(CRBiblioteca.GetTextBoxValue(Me.mskCompet), 2)), CShort(Microsoft.VisualBasic.Left(CRBiblioteca.GetTextBoxValue(Me.mskCompet), 4))) & ")"
				oSubRelat.Nome = "cargo.rpt"
				rep.AddSubRelatorio(oSubRelat)
			End If
			
			' Among types 1, 4 and 5, the "Soma" sub-report is added only for type 4 or when
			' opApuracao(0) is chosen.
			If Me.opTipoRelat(1).Value Or Me.opTipoRelat(4).Value Or Me.opTipoRelat(5).Value Then
				oSubRelat = New CRRelMgr80.CRSubRelatorio
				If Me.opApuracao(0).Value Or Me.opTipoRelat(4).Value Then
					oSubRelat.SeletionFormula = sSelAdicional
					oSubRelat.Nome = "Soma"
					rep.AddSubRelatorio(oSubRelat)
				End If
			End If
			
			' Type 3 gets a subtitle with the competence and period, plus a "Soma.rpt" sub-report
			' whose Tipo formula carries the chkCentesimal checkbox value as text.
			If Me.opTipoRelat(3).Value Then
				sListaLot = "Competência " & Me.mskCompet.Text & " (" & dDataIni & " a " & dDataFim & ")"
				rep.SetFormula("TituloSub = '" & sListaLot & "'", 3)
				oSubRelat = New CRRelMgr80.CRSubRelatorio
				oSubRelat.SeletionFormula = sSelAdicional
				oSubRelat.Nome = "Soma.rpt"
				rep.AddSubRelatorio(oSubRelat)
				oFormulas = New Collection
				oFormula = New CRRelMgr80.CRObjeto
				oFormula.Nome = "Tipo"
				oFormula.Valor = CStr(Me.chkCentesimal.Value)
				oFormulas.Add(oFormula)
				oSubRelat.Formulas = oFormulas
			End If
			
			' This path covers the columnar checkbox and types 2, 4 and 5, and needs the rubric
			' group parameter. When that parameter is 0 printing stops.
			If Me.chkColunar.Value = 1 Or Me.opTipoRelat(2).Value = True Or Me.opTipoRelat(4).Value = True Or Me.opTipoRelat(5).Value = True Then
				
				If L_LIB.oRegParam.GrupodeRubricasEspelhoPto = 0 Then
					MsgBox6("Grupo de Rubricas não informado, verifique parâmetro 29", MsgBoxStyle.Information, "AVISO")
					GoTo LbSaida
				End If
				
				sSqlAuxJan = "Select gsgCodSubGrupo, gsgDenomGrupamento from GRUPAMENTO where gsgCodGrupo = " & L_LIB.oRegParam.GrupodeRubricasEspelhoPto
				sSqlAuxJan = sSqlAuxJan & " Order by gsgCodSubGrupo"
				oRs = CR77LibLogin.HSIS.BDConexao.Execute(sSqlAuxJan, , 0)
				
				'colunas das rubricas
				For iIndice = 1 To 14
					rep.SetFormula("Col " & iIndice & " = ''", iIndice + 3)
				Next 
				Do While Not oRs.EOF
					Select Case oRs.Fields("gsgCodSubGrupo").Value
						Case 1
							' Single quotes are doubled so the name stays one string literal; for
							' example, a'b becomes a''b.
							rep.SetFormula("Col 1 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 4)
						Case 2
							rep.SetFormula("Col 2 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 5)
						Case 3
							rep.SetFormula("Col 3 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 6)
						Case 4
							rep.SetFormula("Col 4 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 7)
						Case 5
							rep.SetFormula("Col 5 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 8)
						Case 6
							rep.SetFormula("Col 6 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 9)
						Case 7
							rep.SetFormula("Col 7 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 10)
						Case 8
							rep.SetFormula("Col 8 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 11)
						Case 9
							rep.SetFormula("Col 9 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 12)
						Case 10
							rep.SetFormula("Col 10 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 13)
						Case 11
							rep.SetFormula("Col 11 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 14)
						Case 12
							rep.SetFormula("Col 12 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 15)
						Case 13
							rep.SetFormula("Col 13 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 16)
						Case 14
							rep.SetFormula("Col 14 = '" & Replace("" & oRs.Fields("gsgDenomGrupamento").Value, "'", "''") & "'", 17)
					End Select
					oRs.MoveNext()
				Loop 
				oRs.Close()
				oSubRelat = New CRRelMgr80.CRSubRelatorio
				' The "ocor" sub-report gets the occurrence filter restricted to the configured
				' rubric group, plus the Tipo formula from chkCentesimal.
				oSubRelat.SeletionFormula = sSelAdicional & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & L_LIB.oRegParam.GrupodeRubricasEspelhoPto
				
				oSubRelat.Nome = "ocor"
				
				rep.AddSubRelatorio(oSubRelat)
				oFormulas = New Collection
				oFormula = New CRRelMgr80.CRObjeto
				oFormula.Nome = "Tipo"
				oFormula.Valor = CStr(Me.chkCentesimal.Value)
				oFormulas.Add(oFormula)
				oSubRelat.Formulas = oFormulas
				
				' When TipoAbragOcor is not 2, the file depends on the type. Type 2 adds the
				' "Ocorrencias" sub-report with the quoted CustomID and uses variant 6 for CST0167
				' or when UsaQuadroBHComp is 1, otherwise variant 5.
				If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
					If (Me.opTipoRelat(2).Value = True) Then
						rep.SetFormula("CST = '" & CR77LibLogin.HSIS.CustomID & "'", 18)
						oSubRelat = New CRRelMgr80.CRSubRelatorio
						oSubRelat.Nome = "Ocorrencias"
						rep.AddSubRelatorio(oSubRelat)
						oFormulas = New Collection
						oFormula = New CRRelMgr80.CRObjeto
						oFormula.Nome = "CST"
						oFormula.Valor = "'" & CR77LibLogin.HSIS.CustomID & "'"
						oFormulas.Add(oFormula)
						oSubRelat.Formulas = oFormulas
						
						If CR77LibLogin.HSIS.CustomID = "CST0167" Or L_LIB.oRegParam.UsaQuadroBHComp = 1 Then
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs6_o.rpt", True, 0)
						Else
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs5_o.rpt", True, 0)
						End If
					ElseIf Me.opTipoRelat(4).Value Then 
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs7_o.rpt", True, 0)
						
					ElseIf Me.opTipoRelat(5).Value Then 
						' For type 5, CST0205 uses variant 9. The four CustomIDs that skipped
						' sGeraBH use variant 10 with a "Soma" sub-report filtered by the first 4
						' characters of BcoHorasFolha. All others use variant 8.
						If CR77LibLogin.HSIS.CustomID = "CST0205" Then
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs9_o.rpt", True, 0)
						ElseIf CR77LibLogin.HSIS.CustomID = "CST0239" Or CR77LibLogin.HSIS.CustomID = "CST0247" Or CR77LibLogin.HSIS.CustomID = "CST0256" Or CR77LibLogin.HSIS.CustomID = "CST0270" Then 
							oSubRelat = New CRRelMgr80.CRSubRelatorio
							oSubRelat.SeletionFormula = " {FICHAFINANC_HEADER.FIHTIPOFOLHASECUND}='" & Microsoft.VisualBasic.Left(L_LIB.oRegParam.BcoHorasFolha, 4) & "'"
							oSubRelat.Nome = "Soma"
							rep.AddSubRelatorio(oSubRelat)
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs10_o.rpt", True, 0)
						Else
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs8_o.rpt", True, 0)
						End If
					Else
						' This branch is reached for columnar types 1 and 3. Tipo goes to slot 18
						' as a number, and opApuracao picks variant 3, or variant 4 with a "Soma"
						' sub-report.
						rep.SetFormula("Tipo = " & CDbl(Val(CStr(Me.chkCentesimal.Value))), 18)
						If Me.opApuracao(0).Value Then
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs3_o.rpt", True, 0)
						Else
							oSubRelat = New CRRelMgr80.CRSubRelatorio
							oSubRelat.Nome = "Soma"
							rep.AddSubRelatorio(oSubRelat)
							oFormulas = New Collection
							oFormula = New CRRelMgr80.CRObjeto
							oFormula.Nome = "Tipo"
							oFormula.Valor = CStr(Me.chkCentesimal.Value)
							oFormulas.Add(oFormula)
							oSubRelat.Formulas = oFormulas
							
							rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs4_o.rpt", True, 0)
						End If
					End If
				Else
					' With TipoAbragOcor 2 the _Lot variants are used, and only type 2 adds the
					' "Ocorrencias" sub-report.
					If (Me.opTipoRelat(2).Value = True) Then
						oSubRelat = New CRRelMgr80.CRSubRelatorio
						oSubRelat.Nome = "Ocorrencias"
						rep.AddSubRelatorio(oSubRelat)
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs5_Lot.rpt", True, 0)
					ElseIf Me.opTipoRelat(4).Value Then 
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs7_Lot.rpt", True, 0)
					ElseIf Me.opApuracao(0).Value Then 
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs3_Lot.rpt", True, 0)
					Else
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs4_Lot.rpt", True, 0)
					End If
				End If
				
			Else
				' The non-columnar path handles types 1 and 3, choosing between the occurrence and
				' control files, with _Lot variants when TipoAbragOcor is 2.
				If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
					If Me.opTipoRelat(3).Value Then
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoOcorAnl2.rpt", True, 0)
					ElseIf Me.opApuracao(0).Value Then 
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs_o.rpt", True, 0)
					Else
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs2_o.rpt", True, 0)
					End If
				Else
					If Me.opTipoRelat(3).Value Then
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoOcorAnl2_Lot.rpt", True, 0)
					ElseIf Me.opApuracao(0).Value Then 
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs_Lot.rpt", True, 0)
					Else
						rep.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCtrlHs2_Lot.rpt", True, 0)
					End If
				End If
			End If
		End If
		
		' Action(1) runs the report. On failure the report object's own error code and message are
		' shown.
		If Not rep.Action(1) Then
			iProxExecucao = CR77Lib.oErr.CR_ExibeErros(rep.CodErro, rep.MsgErro, 16, "Impressão", 0)
		End If
		
		
LbSaida: 
		' This is the shared exit for success, validation failures and error handling, and it
		' always restores the arrow pointer.
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
LbErrodesc: 
		' A return value of 5 resumes at the statement after the failing one; any other value
		' leaves through LbSaida.
		iProxExecucao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
		If iProxExecucao = 5 Then
			Resume Next
		Else
			Resume LbSaida
		End If
		Resume
	End Sub
End Class
