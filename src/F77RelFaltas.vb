Option Strict Off
Option Explicit On

''' <summary>
''' Runs an absence report for one date, for one selected person or for everyone. The person comes
''' from the CRMATR1 selector into lCodPessoa, and the date is read from mskCompet. When the toolbar
''' print button is clicked, sImprime validates the date and calls sMontaRel, which clears this
''' station's earlier rows in oCadAus and regenerates them. sImprime then filters the Crystal-style
''' report by station, person and access restriction and runs it. sControlaData and sBuscaJornada
''' write one day's punch and schedule data for a PIS number into CPA_REL_PONTO. Form_Load must
''' finish first, because it gives oCadAus its connection and starts the selector.
''' </summary>
Friend Class F77RelFaltas
	Inherits VBLibrary.VB6Form
	
	
	''' <summary>
	''' Person code chosen in the selector; 0 means none, and sImprime and sMontaRel then cover
	''' every person.
	''' </summary>
	Dim lCodPessoa As Integer
	''' <summary>
	''' Holds the connection set in Form_Load and is used by sMontaRel to delete and regenerate
	''' report rows, so both depend on Form_Load running first.
	''' </summary>
	Dim oCadAus As New o77CadAusencia
	''' <summary>
	''' Filled in Form_Load from A_Priv.RELAUSEN.
	''' </summary>
	Dim sUsrPrivInd As String = ""
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	Private Sub CRDater1_Click() Handles CRDater1.Click
		mskCompet.Text = CRDater1.Data
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim Resposta As Short
		Resposta = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, MsgBoxStyle.Critical, "Seleção de Matrícula", Tipo)
	End Sub
	
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		On Error GoTo TrataErro
		' A failed or cancelled selection resets to 0, so the next print goes back to all people
		' instead of keeping a stale person.
		If Status = True Then
			lCodPessoa = CRMATR1.CR_oCodPessoa
		Else
			lCodPessoa = 0
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
NaiUni: 
		Exit Sub
		
TrataErro: 
		Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
			' An error handler result of 5 resumes at the statement after the one that failed; any
			' other result leaves through NaiUni.
			Case 5
				Resume Next
			Case Else
				Resume NaiUni
		End Select
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		' Errors here are ignored, so a failure in Unload6 or sImprime does not stop the toolbar
		' event.
		On Error Resume Next
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		' The flag string chooses which toolbar buttons are shown; this pattern turns on only the
		' print button.
		CRTBAR1.CR_SetBarra("0000001") 'Mostra Imprime
		sUsrPrivInd = A_Priv.RELAUSEN
		
		Me.Top = 50
		Me.Left = 50
		' Starts with the second grouping option selected; its index is later passed to the report
		' as OptQbr.
		optQbr(1).Value = True
		' The first scope option is offered only to users whose restriction is global; everyone
		' else is left with the other options.
		If CR77Lib.oSegMgr.CR_Restricao = crEnumTipoRestricao.Global_ Then
			optAbrangencia(0).Enabled = True
		Else
			optAbrangencia(0).Enabled = False
		End If
		With CRLibMatric.MATRIC
			.Candidato = crEnumTipoCandidato.Todos
			.Cadastro = CRSelMat80.crEnumTipoCadastro.Todos
			.Pessoa = CRSelMat80.crEnumTipoPessoa.Todos
			.Situacao = CRSelMat80.crEnumUltimaSituacao.Todos
			.PermiteSelecao = True
		End With
		' If the selector cannot start, the form closes at once and the rest of the setup never
		' runs.
		If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then VBLibrary.VB6Methods.Unload6(Me) : Exit Sub
		
		
		With oCadAus
			CR77LibLogin.SetaConexao(.BDConexao)
			.BDClasse = CR77LibLogin.HSIS.BDClasse
		End With
		' Even a global user loses the first scope option when fVerificaParametros returns True.
		If fVerificaParametros = True Then optAbrangencia(0).Enabled = False
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
	End Sub
	
	Private Sub mskCompet_Change() Handles mskCompet.Change

    End Sub
	
	Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
		' The date mask is applied on focus, so FormattedText gives dd/mm/yyyy text, which
		' sImprime checks with CR_fIsDate.
		mskCompet.Mask = "##/##/####"
	End Sub
	
	
	''' <summary>
	''' Reads the first day-of-week schedule (cycle 1) linked to this PIS and journey start date,
	''' and returns its code and two shifts through the ByRef outputs.
	''' </summary>
	Private Sub sBuscaJornada(ByRef pCompetencia As Integer, ByRef NroPIS As String, ByRef pData As String, ByRef CodCJEF As Integer, ByRef E01 As Integer, ByRef S01 As Integer, ByRef E02 As Integer, ByRef S02 As Integer)
		Dim SQL As String
		Dim RdoAux As ADODB.Recordset
		
		On Error GoTo TrataErro
		
		SQL = "SELECT CPA_HORARIO.CodigoCJEF, CPA_HORARIO_JORNADA.*"
		SQL = SQL & " FROM "
		SQL = SQL & "("
		SQL = SQL & "("
		SQL = SQL & "CPA_ACJEF_TR3 INNER JOIN CPA_HORARIO ON CPA_ACJEF_TR3.CodHorario = CPA_HORARIO.CodigoCJEF"
		SQL = SQL & ") "
		SQL = SQL & "INNER JOIN CPA_HORARIO_JORNADA ON "
		SQL = SQL & "CPA_HORARIO.CodHorario = CPA_HORARIO_JORNADA.CodHorario"
		SQL = SQL & " AND "
		SQL = SQL & "CPA_HORARIO.CodEmpHorario = CPA_HORARIO_JORNADA.CodEmpHorario"
		SQL = SQL & ") "
		SQL = SQL & " WHERE "
		' The competence filter is read from the masked box on the form, not from pCompetencia.
		SQL = SQL & "CPA_ACJEF_TR3.Competencia = %" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		SQL = SQL & " AND "
		SQL = SQL & "CPA_ACJEF_TR3.NroPIS = $[" & NroPIS & "]"
		SQL = SQL & " AND "
		SQL = SQL & "CPA_ACJEF_TR3.DataInicioJornada = @" & pData
		SQL = SQL & " AND "
		SQL = SQL & "CPA_HORARIO_JORNADA.Ciclo = %1"
		SQL = SQL & " ORDER BY "
		SQL = SQL & "CPA_HORARIO_JORNADA.DiaSemana ASC"
		
		With CR77Lib.oSQL
			' CR_Traduz turns the %, $[ ] and @ markers into executable SQL in CR_SQLGerado; if
			' translation fails, error 1019 is raised with the message and the generated text.
			If .CR_Traduz(SQL) = True Then
				RdoAux = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "sControlaData", .CR_MsgErro & ControlChars.CrLf & .CR_SQLGerado, "Crítica")
			End If
		End With
		
		' Only the first row (lowest DiaSemana) is used. Prefixing "0" makes a Null field read as
		' 0; for example "0" & 480 gives "0480", which converts to 480.
		If Not RdoAux.EOF Then
			CodCJEF = 0 & RdoAux.Fields("CodigoCJEF").Value
			E01 = 0 & RdoAux.Fields("Turno1Inicio").Value
			S01 = 0 & RdoAux.Fields("Turno1Fim").Value
			E02 = 0 & RdoAux.Fields("Turno2Inicio").Value
			S02 = 0 & RdoAux.Fields("Turno2Fim").Value
		Else
			' -1 on every output tells sControlaData that no schedule was found, and it writes
			' "-1" into the journey columns.
			CodCJEF = -1
			E01 = -1
			S01 = -1
			E02 = -1
			S02 = -1
		End If
		
Sai: 
		' Runs on both the normal and the error path, so the recordset is closed whenever it was
		' opened.
		If Not RdoAux Is Nothing Then
			RdoAux.Close()
		End If
		RdoAux = Nothing
		Exit Sub
		
TrataErro: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "sBuscaJornada")
			Case 5
				Resume Next
			Case Else
				Resume Sai
		End Select
	End Sub
	''' <summary>
	''' Gathers one day's punches for a PIS and writes them to CPA_REL_PONTO together with the
	''' schedule, as one row or as two rows when the first entry is later than the second exit.
	''' </summary>
	Private Sub sControlaData(ByRef pCompetencia As Integer, ByRef NroPIS As String, ByRef pData As String, ByRef pCodPessoa As Integer)
		Dim SQL As String
		Dim RdoAux As ADODB.Recordset
		Dim Coluna As Short
		Dim CodCJEF As Integer
		Dim E01 As Integer
		Dim S01 As Integer
		Dim E02 As Integer
		Dim S02 As Integer
		
		On Error GoTo TrataErro
		' Used only for ConvInt2Hora, to turn schedule integers into time text.
		Dim oJornada As New o77CadHorario
		SQL = "SELECT *"
		Dim Fld_Marcacao_E01 As String = ""
		Dim Fld_Marcacao_E02 As String = ""
		Dim Fld_Marcacao_E03 As String = ""
		Dim Fld_Marcacao_S01 As String = ""
		Dim Fld_Marcacao_S02 As String = ""
		Dim Fld_Marcacao_S03 As String = ""
		SQL = SQL & " FROM "
		SQL = SQL & " CPA_AFDT_TR2"
		SQL = SQL & " WHERE "
		SQL = SQL & " Competencia = %" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
		SQL = SQL & " AND "
		SQL = SQL & " NroPIS = $[" & NroPIS & "]"
		SQL = SQL & " AND "
		SQL = SQL & " DataMarcacao = @" & pData
		SQL = SQL & " ORDER BY "
		' Punches are read in time order, so when two share the same type and sequence number, the
		' later one overwrites the earlier. Sequence numbers other than 1 to 3 are ignored.
		SQL = SQL & " DataMarcacao ASC, HoraMarcacao ASC, TipoMarcacao ASC"
		
		With CR77Lib.oSQL
			If .CR_Traduz(SQL) = True Then
				RdoAux = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "sControlaData", .CR_MsgErro & ControlChars.CrLf & .CR_SQLGerado, "Crítica")
			End If
		End With
		
		If Not RdoAux.EOF Then
			Do While Not RdoAux.EOF
				Select Case UCase(RdoAux.Fields("TipoMarcacao").Value)
					Case "E"
						Select Case RdoAux.Fields("NroSeqEmpregado").Value
							Case 1
								Fld_Marcacao_E01 = "" & RdoAux.Fields("HoraMarcacao").Value
							Case 2
								Fld_Marcacao_E02 = "" & RdoAux.Fields("HoraMarcacao").Value
							Case 3
								Fld_Marcacao_E03 = "" & RdoAux.Fields("HoraMarcacao").Value
						End Select
					Case "S"
						Select Case RdoAux.Fields("NroSeqEmpregado").Value
							Case 1
								Fld_Marcacao_S01 = "" & RdoAux.Fields("HoraMarcacao").Value
							Case 2
								Fld_Marcacao_S02 = "" & RdoAux.Fields("HoraMarcacao").Value
							Case 3
								Fld_Marcacao_S03 = "" & RdoAux.Fields("HoraMarcacao").Value
						End Select
				End Select
				RdoAux.MoveNext()
			Loop
		End If
		' Runs whether or not any punches exist, so a day with no punches still gets a row with
		' blank markings.
		sBuscaJornada(pCompetencia, NroPIS, pData, CodCJEF, E01, S01, E02, S02)
		
		' Val reads only leading digits, so any separator cuts the compare short. For example,
		' entry "2200" and second exit "0600" give 2200 > 600 and take the split path. Blank
		' values always take the single-row path.
		If (Val(Fld_Marcacao_E01) > Val(Fld_Marcacao_S02)) And ((Trim(Fld_Marcacao_E01) <> "") And (Trim(Fld_Marcacao_S02) <> "")) Then
			' In the split case, Indice 2 holds the second and third pairs and Indice 3 holds the
			' first pair, so the day is reported as two rows.
			Coluna = 2
			SQL = "INSERT INTO CPA_REL_PONTO"
			SQL = SQL & "("
			SQL = SQL & "Competencia,"
			SQL = SQL & "DataMarcacao, "
			SQL = SQL & "CodPessoa, "
			SQL = SQL & "Indice, "
			SQL = SQL & "NroPis, "
			SQL = SQL & "Jornada_E01, "
			SQL = SQL & "Jornada_S01, "
			SQL = SQL & "Jornada_E02, "
			SQL = SQL & "Jornada_S02, "
			SQL = SQL & "Marcacao_E02, "
			SQL = SQL & "Marcacao_S02, "
			SQL = SQL & "Marcacao_E03, "
			SQL = SQL & "Marcacao_S03, "
			SQL = SQL & "CodigoCJEF, "
			SQL = SQL & "Ocorrencia, "
			SQL = SQL & "Motivo"
			SQL = SQL & ")"
			SQL = SQL & " VALUES "
			SQL = SQL & "("
			SQL = SQL & "%" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			SQL = SQL & "@" & pData & ", "
			SQL = SQL & "%" & pCodPessoa & ", "
			SQL = SQL & "%" & Coluna & ", "
			SQL = SQL & "$[" & NroPIS & "], "
			' A schedule time is stored as its ConvInt2Hora text with the colons removed; -1 stays
			' as the text "-1".
			SQL = SQL & "$[" & If(E01 > -1, Replace(oJornada.ConvInt2Hora(E01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S01 > -1, Replace(oJornada.ConvInt2Hora(S01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(E02 > -1, Replace(oJornada.ConvInt2Hora(E02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S02 > -1, Replace(oJornada.ConvInt2Hora(S02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E02 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S02 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E03 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S03 & "], "
			SQL = SQL & "$[" & If(CodCJEF > -1, CodCJEF, -1) & "], "
			' Ocorrencia and Motivo always receive the literal "a".
			SQL = SQL & "$[a], "
			SQL = SQL & "$[a]"
			SQL = SQL & ")"
			With CR77Lib.oSQL
				If .CR_Traduz(SQL) = True Then
					' The -1 option value is passed to Execute on these inserts, and 0 on the
					' SELECTs.
					CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , -1)
				Else
					Err.Raise(1019, "sControlaData", .CR_MsgErro & ControlChars.CrLf & .CR_SQLGerado, "Crítica")
				End If
			End With
			
			
			Coluna = 3
			SQL = "INSERT INTO CPA_REL_PONTO"
			SQL = SQL & "("
			SQL = SQL & "Competencia,"
			SQL = SQL & "DataMarcacao, "
			SQL = SQL & "CodPessoa, "
			SQL = SQL & "Indice, "
			SQL = SQL & "NroPis, "
			SQL = SQL & "Jornada_E01, "
			SQL = SQL & "Jornada_S01, "
			SQL = SQL & "Jornada_E02, "
			SQL = SQL & "Jornada_S02, "
			SQL = SQL & "Marcacao_E01, "
			SQL = SQL & "Marcacao_S01, "
			SQL = SQL & "CodigoCJEF, "
			SQL = SQL & "Ocorrencia, "
			SQL = SQL & "Motivo"
			SQL = SQL & ")"
			SQL = SQL & " VALUES "
			SQL = SQL & "("
			SQL = SQL & "%" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			SQL = SQL & "@" & pData & ", "
			SQL = SQL & "%" & pCodPessoa & ", "
			SQL = SQL & "%" & Coluna & ", "
			SQL = SQL & "$[" & NroPIS & "], "
			SQL = SQL & "$[" & If(E01 > -1, Replace(oJornada.ConvInt2Hora(E01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S01 > -1, Replace(oJornada.ConvInt2Hora(S01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(E02 > -1, Replace(oJornada.ConvInt2Hora(E02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S02 > -1, Replace(oJornada.ConvInt2Hora(S02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E01 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S01 & "], "
			SQL = SQL & "$[" & If(CodCJEF > -1, CodCJEF, -1) & "], "
			SQL = SQL & "$[a], "
			SQL = SQL & "$[a]"
			SQL = SQL & ")"
			
			With CR77Lib.oSQL
				If .CR_Traduz(SQL) = True Then
					CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , -1)
				Else
					Err.Raise(1019, "sControlaData", .CR_MsgErro & ControlChars.CrLf & .CR_SQLGerado, "Crítica")
				End If
			End With
		Else
			' Indice 1 holds all three entry/exit pairs in a single row.
			Coluna = 1
			SQL = "INSERT INTO CPA_REL_PONTO"
			SQL = SQL & "("
			SQL = SQL & "Competencia,"
			SQL = SQL & "DataMarcacao, "
			SQL = SQL & "CodPessoa, "
			SQL = SQL & "Indice, "
			SQL = SQL & "NroPis, "
			SQL = SQL & "Jornada_E01, "
			SQL = SQL & "Jornada_S01, "
			SQL = SQL & "Jornada_E02, "
			SQL = SQL & "Jornada_S02, "
			SQL = SQL & "Marcacao_E01, "
			SQL = SQL & "Marcacao_S01, "
			SQL = SQL & "Marcacao_E02, "
			SQL = SQL & "Marcacao_S02, "
			SQL = SQL & "Marcacao_E03, "
			SQL = SQL & "Marcacao_S03, "
			SQL = SQL & "CodigoCJEF, "
			SQL = SQL & "Ocorrencia, "
			SQL = SQL & "Motivo"
			SQL = SQL & ")"
			SQL = SQL & " VALUES "
			SQL = SQL & "("
			SQL = SQL & "%" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			SQL = SQL & "@" & pData & ", "
			SQL = SQL & "%" & pCodPessoa & ", "
			SQL = SQL & "%" & Coluna & ", "
			SQL = SQL & "$[" & NroPIS & "], "
			SQL = SQL & "$[" & If(E01 > -1, Replace(oJornada.ConvInt2Hora(E01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S01 > -1, Replace(oJornada.ConvInt2Hora(S01, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(E02 > -1, Replace(oJornada.ConvInt2Hora(E02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & If(S02 > -1, Replace(oJornada.ConvInt2Hora(S02, ":"), ":", ""), "-1") & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E01 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S01 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E02 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S02 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_E03 & "], "
			SQL = SQL & "$[" & Fld_Marcacao_S03 & "], "
			SQL = SQL & "$[" & If(CodCJEF > -1, CodCJEF, -1) & "], "
			SQL = SQL & "$[a], "
			SQL = SQL & "$[a]"
			SQL = SQL & ")"
			With CR77Lib.oSQL
				If .CR_Traduz(SQL) = True Then
					CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado, , -1)
				Else
					Err.Raise(1019, "sControlaData", .CR_MsgErro & ControlChars.CrLf & .CR_SQLGerado, "Crítica")
				End If
			End With
		End If
		
Sai: 
		If Not RdoAux Is Nothing Then
			RdoAux.Close()
		End If
		RdoAux = Nothing
		Exit Sub
		
TrataErro: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "sControlaData")
			Case 5
				Resume Next
			Case Else
				Resume Sai
		End Select
	End Sub
	
	''' <summary>
	''' Checks the date, rebuilds the report data, then configures and runs the report for this
	''' workstation.
	''' </summary>
	Private Sub sImprime()
		
		Dim Resposta As Short
        Dim OptAux As Short
        Dim STRING_Renamed As String = ""

        On Error GoTo TrataErro
        Dim vOpt As Short
        Dim tTime As Object
		Dim CRRel As CRRelMgr80.CRGerenciadorRelatorios
		
		' An invalid date stops the run before any data is deleted or regenerated.
		If CR77Lib.oLib.CR_fIsDate(mskCompet.FormattedText) = False Then
			Resposta = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			mskCompet.SetFocus()
			GoTo Sai
		End If
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' Must run before the report, because the report reads rows that sMontaRel has just
		' regenerated for this station.
		Call sMontaRel()
		' Filtering by station number keeps the report on this workstation's rows; the person
		' filter is added only when someone is selected.
		STRING_Renamed = "{CPA_REL_AUS.NroEstacao} = " & CR77LibLogin.HSIS.NroEstacao
		If lCodPessoa > 0 Then
			STRING_Renamed = STRING_Renamed & " AND "
			STRING_Renamed = STRING_Renamed & "{CPA_REL_AUS.CodPessoa} = " & lCodPessoa
		End If
		
		' The restriction fragment from CR_GetSqlRelRestricao is appended as-is, so it has to
		' begin with its own joining operator if it is not empty.
		STRING_Renamed = STRING_Renamed & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
		
		CRRel = New CRRelMgr80.CRGerenciadorRelatorios
		With CRRel
			' Definindo a área de impressão, assim como o título inicial do relatório.
			Call CR77LibRelats.CR_s77SetRPreviewDim(CRRel, "Relatório de Ausências")
			
			.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
			
			.SelectionFormula = STRING_Renamed
			
			' vOpt becomes the index of the first checked grouping option, and stays 0 if none is
			' checked.
			For OptAux = 0 To optQbr.Count - 1
				If optQbr(OptAux).Value Then
					vOpt = OptAux
					Exit For
				End If
			Next 
			
			.SetFormula("OptQbr = " & vOpt, 0)
			.SetFormula("TituloSub = 'Data " & mskCompet.FormattedText & "'", 1)
			
			.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoAusen_o.rpt", True, 0)
			
			'Delay para carregar a Visao (mais seguro)
			tTime = VBLibrary.VB6Methods.Timer6()
			Do 
				If VBLibrary.VB6Methods.Timer6() < tTime Then tTime = tTime - 86400
				If VBLibrary.VB6Methods.Timer6() > tTime + 5 Then Exit Do
			Loop 
			' Action(1) runs the report; when it returns False, the manager's own error code and
			' message are shown.
			If .Action(1) = False Then
				Resposta = CR77Lib.oErr.CR_ExibeErros(.CodErro, .MsgErro, MsgBoxStyle.Critical, "Impressão")
			End If
		End With
Sai: 
		' The pointer is restored on every path, including validation failure and errors.
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
TrataErro: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "sImprime")
			Case 5
				Resume Next
			Case Else
				Resume Sai
		End Select
	End Sub
	
	''' <summary>
	''' Clears this station's earlier absence rows, then asks oCadAus to regenerate them for the
	''' chosen date, scope and person.
	''' </summary>
	Private Sub sMontaRel()
		
		Dim oAusencia As New o77Ausencia
		Dim lCodEmp As String = ""
		
		On Error GoTo TrataErro
		
		With oCadAus
			
			oAusencia.NroEstacao = CR77LibLogin.HSIS.NroEstacao
			' Deleting first, keyed only by station number, stops rows from an earlier run
			' reaching the new report.
			Call .Exclui(oAusencia)
			
			' The second scope option limits generation to the logged-in company; otherwise the
			' code "000" is passed.
			If optAbrangencia(1).Value = True Then
				lCodEmp = CR77LibLogin.HSIS.CodEmpresa
			Else
				lCodEmp = "000"
			End If
			
			' Zero asks sGeraDados for every person, and a negative code is also sent as 0.
			If lCodPessoa > 0 Then
				Call .sGeraDados(mskCompet.FormattedText, lCodEmp, lCodPessoa)
			Else
				Call .sGeraDados(mskCompet.FormattedText, lCodEmp, 0)
			End If
		End With
Sai: 
		Exit Sub
		
TrataErro: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "sMontaRel")
			' As in the other handlers, a result of 5 continues after the failed call; anything
			' else ends the method.
			Case 5
				Resume Next
			Case Else
				Resume Sai
		End Select
	End Sub

End Class
