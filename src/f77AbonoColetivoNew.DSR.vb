' Form logic that checks, for one person, whether absences in the week before a Sunday exceed a
' union's configured limit, and records or removes lost-DSR occurrences for that Sunday.
' sGeraDSR_AbnCol reads the union's settings from cpa_ocorrencia_dsr and works out the competence
' period. It then finds the first Sunday from the given date and hands the seven days before it to
' BuscaFaltasAtrasos. That routine sums the qualifying occurrences and writes through
' o77CartaoPonto, sharing the accumulator and the minute threshold with its caller by reference.
' BuscaGrupoHorario looks up a schedule's group, and the click handlers bulk-select or clear list
' boxes.
Partial Friend Class f77AbonoColetivoNew
    Inherits VBLibrary.VB6Form

	''' <summary>
	''' Returns the CodGrupo of the first RGL_HORARIO row for the company and schedule, or "" when
	''' there is no row. The $[...] markers are rewritten by CR_Traduz into CR_SQLGerado; if
	''' translation fails, only a message is shown, rs stays Nothing and the guard below leaves the
	''' result empty.
	''' </summary>
	Private Function BuscaGrupoHorario(ByVal pCodEmp As String, ByVal pCodHorario As String) As String
		Dim sSQL As String
		Dim rs As ADODB.Recordset
		
		sSQL = "SELECT * FROM RGL_HORARIO"
		BuscaGrupoHorario = ""
		
		sSQL = sSQL & " WHERE CodEmpresa =$[" & pCodEmp & "]"
		sSQL = sSQL & " AND CodHorario =$[" & pCodHorario & "]"
		
		With CR77Lib.oSQL
			If .CR_Traduz(sSQL, False) Then
				rs = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado)
			Else
				VBLibrary.VB6Methods.MsgBox6(Err.Description & vbNewLine & .CR_SQLGerado)
			End If
		End With
		
		If Not rs Is Nothing AndAlso Not rs.EOF Then
			BuscaGrupoHorario = BuscaGrupoHorario & rs.Fields("CodGrupo").Value()
		End If
		If Not rs Is Nothing Then
			rs.Close()
		End If
	End Function

	''' <summary>
	''' Settings come from the union's cpa_ocorrencia_dsr rows. The period end is either the
	''' calendar month or the oPeriodo range. Only the first Sunday on or after pData and not after
	''' that end is processed, because the loop exits after the call.
	''' </summary>
	Private Sub sGeraDSR_AbnCol(ByRef pCodPes As Integer, ByRef pSind As String, ByRef pData As String, ByRef pGrupo As String, ByRef pHorario As String, ByRef pFilial As Short)
	
		Dim oCP As o77CartaoPonto
		Dim oDO As o77DiaOcorrencia
		Dim oPeriodo As o77Periodo
		
		Dim dDataIni As Date
		Dim dDataFim As Date
		Dim s As String
		Dim sSQL As String
		Dim rs As ADODB.Recordset
		Dim Sind As String
		Dim iDiaFechamento As Short
		Dim j As Short
		Dim dData As Date
		Dim sDataIni As String
		Dim sDataFim As String
		Dim sListaCodOcorreciae As String
		Dim iValor As Double
		Dim iMinutos As Short

		Dim bDSRProporcional As Boolean
		Dim Pilha As New Stack(Of Integer)
		
		' Any runtime error shows its number and description, then resumes at Erro so the
		' recordset is still closed.
		On Error GoTo erro_Renamed
		
		oCP = New o77CartaoPonto
		oDO = New o77DiaOcorrencia
		oPeriodo = New o77Periodo
		
		s = ""
		Sind = ""
		j = 0
		sDataIni = ""
		sDataFim = ""
		sListaCodOcorreciae = ""
		iMinutos = 0
		
		oCP.BDClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(oCP.BDConexao)
		
		With oDO
			.CodPessoa = pCodPes
			' The competence text is read as an integer here. Below, its first four characters are
			' taken as the year and its last two as the month.
			.Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
		End With
		
		sListaCodOcorreciae = ""
		
		' Doubling single quotes keeps pSind inside one SQL string literal.
		sSQL = "select * from cpa_ocorrencia_dsr where sindicato='" & Replace(pSind, "'", "''") & "'"
		rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
		
		' With no settings row for the union, control jumps straight to cleanup: nothing is
		' generated and no message appears.
		If rs.EOF Then
			GoTo Erro
		Else
			Do While Not rs.EOF
				' Codes are joined with a trailing comma, e.g. "10,20,", so the Left call after
				' the loop can trim the result to "10,20" for the IN clauses.
				sListaCodOcorreciae = sListaCodOcorreciae & rs.Fields("CodigoOcor").Value() & ","
				' Quantidade and Proporcional are overwritten on every row, so with several rows
				' the last row's values are the ones passed on.
				iMinutos = rs.Fields("Quantidade").Value()
				If rs.Fields("Proporcional").Value() = 0 Then
					bDSRProporcional = False
				Else
					bDSRProporcional = True
				End If
				
				rs.MoveNext()
			Loop 
		End If
		
		' The list cannot be empty here, because the empty case already jumped to Erro.
		sListaCodOcorreciae = Strings.Left(sListaCodOcorreciae, VBLibrary.VB6Methods.Len6(sListaCodOcorreciae) - 1)
		
		' Appending "" turns a missing parameter into text, so Val yields 0 for it.
		iDiaFechamento = Val(L_LIB.oRegParam.DiaFechamPonto & "")
		
		' A closing day of 0 means the full calendar month. Otherwise oPeriodo supplies start and
		' end dates. Monta runs in both branches because GetIndice relies on it later.
		If iDiaFechamento = 0 Then
			oPeriodo.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), iDiaFechamento)
			dDataIni = VBLibrary.VB6Methods.CDate6("01/" & Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))
			dDataFim = VBLibrary.VB6Methods.CDate6(CR77Lib.oLib.CR_fUltimoDiaMes(Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2), Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4)) & "/" & Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))
		Else
			oPeriodo.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), iDiaFechamento)
			dDataIni = CDate(oPeriodo.DataInicio)
			dDataFim = CDate(oPeriodo.DataTermino)
		End If
		
		j = 0
		
		dData = CDate(pData)
		Do While dData <= dDataFim
			' Weekday6 with Sunday as the first day returns 1 for Sundays.
			If VBLibrary.VB6Support.Weekday6(dData, FirstDayOfWeek.Sunday) = 1 Then
				' j is replaced by the Sunday's period index, which BuscaFaltasAtrasos uses when
				' it removes occurrences.
				j = oPeriodo.GetIndice(dData)
				
				'REALIZA A BUSCA DE FALTAS
				sDataFim = VBLibrary.VB6VariantMethods.DateAdd6("d", -1, dData)
				' The window runs from the previous Sunday (dData - 7) to the Saturday (dData -
				' 1), seven days inclusive.
				sDataIni = VBLibrary.VB6VariantMethods.DateAdd6("d", -7, dData)
				' iValor starts at 0 and is accumulated by reference. iMinutos may come back
				' changed when the non-proportional branch reassigns it.
				Call BuscaFaltasAtrasos(pCodPes, pSind, pGrupo, pHorario, pFilial, sDataIni, sDataFim, sListaCodOcorreciae, iValor, iMinutos, bDSRProporcional, oDO, oPeriodo, j, dDataFim)
				
				Exit Do
			End If
			j = j + 1
			dData = dData.AddDays(1)
		Loop

' Reached on normal completion too, so the recordset is closed on every path.
Erro:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing

Exit_Sub: 
		Exit Sub
erro_Renamed: 
		VBLibrary.VB6Methods.MsgBox6(Err.Number & " - " & Err.Description)
		Resume Erro
	End Sub

	''' <summary>
	''' Adds the ValorOcorrencia of each qualifying occurrence in the window to Valor. If the total
	''' exceeds iMinutos, it writes a lost-DSR occurrence at the index of the day after dtOcrF.
	''' Otherwise it removes both DSR occurrence codes at index i. Valor is reset to 0 afterwards,
	''' except on the early exit for a zero daily load or zero ValorDSR.
	''' </summary>
	Private Sub BuscaFaltasAtrasos(ByVal pCodPes As Integer, ByVal pSind As String, ByVal pGrupo As String, ByVal pHorario As String, ByVal pFilial As Short, ByVal dtOcrI As String, ByVal dtOcrF As String, ByVal sOcor As String, ByRef Valor As Double, ByRef iMinutos As Integer, ByVal bDSRProporcional As Boolean, ByRef oDO As o77DiaOcorrencia, ByVal oPeriodo As o77Periodo, ByRef i As Integer, ByVal dtFinalApur As Date)
	
		Dim sSQL As String
		Dim rs As ADODB.Recordset
		Dim rs1 As ADODB.Recordset
		Dim oCP As o77CartaoPonto
		Dim oHor As o77Horario
		Dim bAchou As Boolean
		Dim iOcorParc As Double
		Dim iOcorHrs As Double
		Dim iQteDias As Short
		
		oCP = New o77CartaoPonto
		oHor = New o77Horario
		
		bAchou = False
		iQteDias = 0
		
		oCP.BDClasse = CR77LibLogin.HSIS.BDClasse
		With oCP
			CR77LibLogin.SetaConexao(.BDConexao)
		End With
		
		'GERA DSR
		sSQL = "SELECT * FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP"
		' Occurrences are joined to their day records by person, competence and index, keeping
		' marked dates between dtOcrI and dtOcrF inclusive.
		sSQL = sSQL & " WHERE OP.CodPessoa = " & pCodPes
		sSQL = sSQL & " AND OP.CodPessoa = IP.CodPessoa"
		sSQL = sSQL & " AND OP.Competencia = IP.Competencia"
		sSQL = sSQL & " AND OP.Indice = IP.Indice"
		sSQL = sSQL & " AND IP.DataMarcada BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, CR77LibLogin.HSIS.BDClasse)
		sSQL = sSQL & " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, CR77LibLogin.HSIS.BDClasse)
		sSQL = sSQL & " AND OP.CodOcorrencia IN (" & sOcor & ")"
		rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
		
		If rs.EOF Then
			'SE NÃO TEVE OCOR COM SITUAÇAO DESLIG EM FÉRIAS, SEGURA
		Else
			Do While Not rs.EOF
				' Each occurrence is compared with the union's settings. An exact match on code,
				' union and person type sets bAchou and jumps to Prox, skipping the exclusion
				' query. Looser matches on the literal values "XX" and "XXX" also set bAchou, with
				' the "XX" or "XXX" check chosen by TipoAbragOcor.
				sSQL = "select * from cpa_ocorrencia_dsr where sindicato='" & Replace(pSind, "'", "''") & "'"
				rs1 = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
				Do While Not rs1.EOF
					If rs.Fields("CodOcorrencia").Value = rs1.Fields("CodigoOcor").Value And rs1.Fields("SindicatoOcor").Value = pSind And rs1.Fields("TpPessoaOcor").Value = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes) Then
						bAchou = True
						GoTo Prox
					End If
					If L_LIB.oRegParam.TipoAbragOcor = 0 Then
						If rs.Fields("CodOcorrencia").Value = rs1.Fields("CodigoOcor").Value And rs1.Fields("SindicatoOcor").Value = pSind And rs1.Fields("TpPessoaOcor").Value = "XX" Then
							bAchou = True
						End If
					Else
						If rs.Fields("CodOcorrencia").Value = rs1.Fields("CodigoOcor").Value And rs1.Fields("SindicatoOcor").Value = "XXX" And rs1.Fields("TpPessoaOcor").Value = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes) Then
							bAchou = True
						End If
					End If
					If rs.Fields("CodOcorrencia").Value = rs1.Fields("CodigoOcor").Value And rs1.Fields("SindicatoOcor").Value = "XXX" And rs1.Fields("TpPessoaOcor").Value = "XX" Then
						bAchou = True
					End If
					
					rs1.MoveNext()
				Loop 
				
				rs1.Close()
				'Verificação se a ocorrencia existe no cálculo.
				sSQL = "select a.* from CPA_OCORRENCIA a left join cpa_ocorrencia_dsr b"
				sSQL = sSQL & " on a.Codigo=b.CodigoOcor"
				sSQL = sSQL & " and a.Sindicato=b.SindicatoOcor"
				sSQL = sSQL & " and a.TpPessoa=b.TpPessoaOcor"
				sSQL = sSQL & " Where b.CodigoOcor Is Null"
				sSQL = sSQL & " and a.Codigo in (" & sOcor & ")"
				rs1 = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
				
				Do While Not rs1.EOF
					If rs.Fields("CodOcorrencia").Value = rs1.Fields("Codigo").Value And rs1.Fields("Sindicato").Value = pSind And rs1.Fields("TpPessoa").Value = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes) Then
						bAchou = False
						Exit Do
					End If
					
					If L_LIB.oRegParam.TipoAbragOcor = 0 Then
						If rs.Fields("CodOcorrencia").Value = rs1.Fields("Codigo").Value And rs1.Fields("Sindicato").Value = pSind And rs1.Fields("TpPessoa").Value = "XX" Then
							bAchou = False
						End If
					Else
						If rs.Fields("CodOcorrencia").Value = rs1.Fields("Codigo").Value And rs1.Fields("Sindicato").Value = "XXX" And rs1.Fields("TpPessoa").Value = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes) Then
							bAchou = False
						End If
					End If
					If rs.Fields("CodOcorrencia").Value = rs1.Fields("Codigo").Value And rs1.Fields("Sindicato").Value = "XXX" And rs1.Fields("TpPessoa").Value = "XX" Then
						bAchou = False
					End If
					
					rs1.MoveNext()
				Loop 
' Both paths arrive here with rs1 still open, so it is closed once here.
Prox: 
				rs1.Close()
				' bAchou is reset so each occurrence row is judged on its own.
				If bAchou = True Then
					bAchou = False
					Valor = Valor + rs.Fields("ValorOcorrencia").Value
				End If
				rs.MoveNext()
			Loop 
		End If
		
		rs.Close()
		' The comparison is strict. With iMinutos 60, a total of 60 removes the occurrences and a
		' total of 61 generates one.
		If Valor > iMinutos Then
			If bDSRProporcional = False Then
				' The day after dtOcrF is the Sunday itself. The index is fixed here, before the
				' vacation step below can narrow dtOcrF.
				oDO.Indice = oPeriodo.GetIndice(VBLibrary.VB6VariantMethods.DateAdd6("d", 1, dtOcrF))
				
				' iMinutos is replaced by the group-schedule value, converted by fConvCents2Min.
				' Because the parameter is ByRef, the caller's variable changes too. The same
				' amount is the per-day value used for the holiday occurrence below.
				iMinutos = fConvCents2Min(CR77Lib.oModObj.CR_f77GetInformacaoGrupoHorario(CR77Lib.P_EmpHorar, pGrupo, 6))
				oDO.ValorOcorrencia = iMinutos
				oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
				oDO.TpPessoa = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes)
				oDO.Sindicato = pSind
				oCP.GravaOcorrencia(oDO, 0)
				
				' The holiday extension runs only when fVerifica602Habilitada returns 0.
				If CR77Lib.fVerifica602Habilitada(pSind, oDO.TpPessoa) = 0 Then
					'VERIFICA SITUACAO DO COLABORADOR DE FÉRIAS
					sSQL = "select * from SITUACAO_PESSOA"
					sSQL = sSQL & " Where sitCodPessoa = " & pCodPes
					sSQL = sSQL & " and ((sitDataInicio >= " & CR77Lib.oLib.CR_FormatData(dtOcrI, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " and sitDataInicio <= " & CR77Lib.oLib.CR_FormatData(dtOcrF, CR77LibLogin.HSIS.BDClasse) & ")"
					sSQL = sSQL & " or (sitDataFim >= " & CR77Lib.oLib.CR_FormatData(dtOcrI, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " and sitDataFim <= " & CR77Lib.oLib.CR_FormatData(dtOcrF, CR77LibLogin.HSIS.BDClasse) & "))"
					sSQL = sSQL & " and sitCodSituacao = 2" 'FÉRIAS
					rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
					' Only the first vacation row is used. A vacation starting inside the window
					' moves its end to that start, and one ending inside moves its start to that
					' end. The second test uses the already-narrowed end.
					If Not rs.EOF Then
						If rs.Fields("sitDatainicio").Value >= VBLibrary.VB6Methods.CDate6(dtOcrI) And rs.Fields("sitDatainicio").Value <= VBLibrary.VB6Methods.CDate6(dtOcrF) Then
							dtOcrF = rs.Fields("sitDatainicio").Value
						End If
						If rs.Fields("sitDataFim").Value >= VBLibrary.VB6Methods.CDate6(dtOcrI) And rs.Fields("sitDataFim").Value <= VBLibrary.VB6Methods.CDate6(dtOcrF) Then
							dtOcrI = rs.Fields("sitDataFim").Value
						End If
					End If

					rs.Close()
					'CÁLCULO DAS OCORRENCIAS PAGAS EM FERIADO
					sSQL = "SELECT Count(HC.Dia) AS Soma FROM RGL_HORARIO_CALENDARIO HC,RGL_HORARIO H,EMPRESA_DESCRITOR"
					sSQL = sSQL & " WHERE HC.CodEmpresa=H.CodEmpresa"
					sSQL = sSQL & " AND HC.CodGrupo=H.CodGrupo"
					sSQL = sSQL & " AND HC.CodEmpresa=dcrCodEmpHorar"
					sSQL = sSQL & " AND dcrCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
					sSQL = sSQL & " AND H.CodHorario='" & Replace(pHorario, "'", "''") & "'"
					sSQL = sSQL & " AND HC.Dia BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " AND HC.TipoOcorrencia=2"
					rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
					If Not rs.EOF Then
						If Not IsDBNull(rs.Fields("soma").Value) Then
							iQteDias = Val(rs.Fields("soma").Value)
						End If
					End If

					rs.Close()
					'DEVEMOS OLHAR TMB A TABELA DE FILIAL_CALENDÁRIO. O DIA PODE ESTAR EM UMA OU NA OUTRA TABELA.
					sSQL = "select COUNT(CodEmpresa) as Tot from FILIAL_CALENDARIO"
					sSQL = sSQL & " where CodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
					sSQL = sSQL & " and NroFilial = " & pFilial
					sSQL = sSQL & " AND Dia BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " AND Dia <= " & CR77Lib.oLib.CR_FormatData(dtFinalApur, CR77LibLogin.HSIS.BDClasse)
					sSQL = sSQL & " AND TipoOcorrencia = 2"
					rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
					If Not rs.EOF Then
						If Not IsDBNull(rs.Fields("Tot").Value) Then
							iQteDias = iQteDias + Val(rs.Fields("Tot").Value)
						End If
					End If
					rs.Close()
					If iQteDias > 0 Then
						' For example, 480 minutes and 2 days give 960. oDO keeps the Indice,
						' TpPessoa and Sindicato set above.
						oDO.ValorOcorrencia = iMinutos * iQteDias
						oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidasFeriado
						oCP.GravaOcorrencia(oDO, 0)
					End If
				End If
			Else
				oHor = oCadHor.BuscaHorario(CR77LibLogin.HSIS.CodEmpresa, pHorario)
				
				iOcorHrs = oHor.CHDiaria
				
				' A zero daily load would divide by zero below. This exit leaves Valor unchanged.
				If iOcorHrs = 0 OrElse oHor.ValorDSR = 0 Then
					GoTo Exit_Sub
				End If
				
				' Daily minutes are turned into decimal hours. Example: ValorDSR 100, Valor 120 and
				' 480 minutes (8:00) give 100 * (120 / 8) = 1500.
				iOcorParc = oHor.ValorDSR * (Valor / (iOcorHrs / 60))
				
				' Uses the same Sunday index as the non-proportional branch.
				oDO.Indice = oPeriodo.GetIndice(VBLibrary.VB6VariantMethods.DateAdd6("d", 1, dtOcrF))
				oDO.ValorOcorrencia = iOcorParc
				oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
				oDO.TpPessoa = CR77Lib.oModObj.CR_fGetTipoPessoa(pCodPes)
				oDO.Sindicato = pSind
				oCP.GravaOcorrencia(oDO, 0)
				
			End If
			
			Valor = 0
		Else
			' i is the caller's Sunday index. Removing both codes means results from an earlier
			' run for that Sunday do not remain when the total falls to the limit or below.
			oDO.Indice = i
			oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
			oCP.RemoveOcorrencia(oDO)
			oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidasFeriado
			oCP.RemoveOcorrencia(oDO)
			Valor = 0
		End If
		
Exit_Sub: 
		Exit Sub
	End Sub

	''' <summary>
	''' Takes the two characters at column 60 of the first selected entry and selects every entry
	''' carrying the same text there. Nothing happens when no entry is selected.
	''' </summary>
	Private Sub cmdSelTodas_Click() Handles cmdSelTodas.Click
		Dim s As String
		Dim sCod As String
		Dim i As Short
		
		s = ""
		sCod = ""
		
		If ListMarcacao.SelCount < 1 Then Exit Sub
		s = ""
		For i = 0 To ListMarcacao.ListCount - 1
			If ListMarcacao.Selected(i) = True Then
				sCod = Trim(Mid(ListMarcacao.List(i), 60, 2))
				Exit For
			End If
		Next 
		
		For i = 0 To ListMarcacao.ListCount - 1
			If sCod = Trim(Mid(ListMarcacao.List(i), 60, 2)) Then
				ListMarcacao.Selected(i) = True
			End If
		Next
	End Sub

	''' <summary>
	''' Selects every entry of LstCargo. The list is hidden during the loop and shown again
	''' afterwards.
	''' </summary>
	Private Sub Command1_Click() Handles Command1.Click
		Dim i As Short
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(i) = True
		Next 
		LstCargo.Visible = True
	End Sub

	''' <summary>
	''' Clears every selection in LstCargo, hiding the list while looping.
	''' </summary>
	Private Sub Command2_Click() Handles Command2.Click
		Dim i As Short
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(i) = False
		Next 
		LstCargo.Visible = True
	End Sub

	''' <summary>
	''' Clears every selection in ListColab, hiding the list while looping.
	''' </summary>
	Private Sub Command3_Click() Handles Command3.Click
		Dim i As Short
		ListColab.Visible = False
		For i = 0 To ListColab.ListCount - 1
			ListColab.Selected(i) = False
		Next 
		ListColab.Visible = True
	End Sub
End Class
