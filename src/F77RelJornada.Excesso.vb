' Finds days where the summed values of selected occurrence codes for a competence exceed 120, and
' records the excess per person and day in CPA_REL_JORNADA under the current workstation number.
' sGeraFlex runs the filtered query, then inserts or updates one row per person, competence and
' index. sEmiteRelacaoExcesso reads those rows back for the same workstation and writes them as
' text lines into a summary report. It shows them only if the user accepts the prompt. sGeraFlex
' therefore has to run first for the listing to contain anything, and it sets bAchou when its
' query returns rows.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary

Partial Friend Class F77RelJornada
	Inherits VBLibrary.VB6Form
	
	Private sUsrPrivInd As String = ""
	
	Dim oCPonto As New o77CartaoPonto
	Dim oLot As New o76Lotacao
	Dim oCargo As New o76CadCargos
	Dim oFilial As New o76Filial
	''' <summary>
	''' Converts punch times read as text into integers and converts integers back to text with a
	''' ":" separator. Used for entry, exit and excess values.
	''' </summary>
	Dim oCadHor As New o77CadHorario
	''' <summary>
	''' Set to True by sGeraFlex when its main query returns at least one row. Nothing here resets
	''' it, so it stays True for the rest of this form instance's life.
	''' </summary>
	Dim bAchou As Boolean = False
	
	'Required by the Windows Form Designer
	
	Private Sub sGeraFlex(ByVal lCompet As Long, Optional ByVal pLoadMDI As Boolean = False)
		
		Dim rs As ADODB.Recordset
		Dim rs2 As ADODB.Recordset
		Dim sSQL As String
		Dim sFiltro As String
		Dim sWhere As String
		Dim i As Short
		Dim lCont As Integer
		Dim lNumRegs As Integer
		Dim lReg As Integer
		Dim vHoraSaida As Short
		Dim iTotal As Short
		Dim iEntrada As Short
		Dim iResp As Short
		
10000:	On Error GoTo ERRO
		
10005:	sSQL = ""
10010:
10015:	sFiltro = ""
10020:	sWhere = ""
10025:
10030:
10035:
10040:
10045:
10050:
10055:
10060:
10065:
10070:
10075:
		
10080:	sSQL = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada,"
10085:	sSQL = sSQL & " T1Entrada, T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, "
10090:	sSQL = sSQL & " CPA_OCORRENCIA_PONTO.Competencia, CodHorario, Ciclo,CPA_OCORRENCIA_PONTO.indice, sum(ValorOcorrencia) as total"
10095:	sSQL = sSQL & " From CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, Filial, PESSOA_FISICA, PESSOA_FUNC, LOTACAO, Empresa, CPA_OCORRENCIA_PONTO"
10100:	sSQL = sSQL & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
10105:	sSQL = sSQL & " AND CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
10110:	sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
10115:	sSQL = sSQL & " AND MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
10120:	sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
10125:	sSQL = sSQL & " AND PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
10130:	sSQL = sSQL & " AND PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
10135:	sSQL = sSQL & " AND FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"
10140:	sSQL = sSQL & " AND CPA_OCORRENCIA_PONTO.Competencia= " & lCompet & ""
		
		' When called during MDI loading, the query is always limited to the current company.
		' Otherwise it is limited only when the second abrangência option is chosen. Single quotes
		' in the company code are doubled to keep the SQL literal intact.
		If pLoadMDI Then
			sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		Else
10145:		If optAbrangencia(1).Value Then
10150:			sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
10155:		End If
		End If
		
10156:	sSQL = sSQL & " AND TipoMarcacao=1"
10160:	sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa=CPA_IMAGEM_PONTO.CodPessoa"
10165:	sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Competencia=CPA_IMAGEM_PONTO.Competencia"
10170:	sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Indice=CPA_IMAGEM_PONTO.Indice"
10175:	sSQL = sSQL & " and (CodOcorrencia = 8"
10180:	sSQL = sSQL & " or CodOcorrencia = 9"
10185:	sSQL = sSQL & " or CodOcorrencia = 10"
10190:	sSQL = sSQL & " or CodOcorrencia = 11"
		' For this custom ID, occurrence code 86 joins codes 8 to 11 in the set whose values are
		' summed.
		If HSIS.CustomID = "CST0206" Then
			sSQL = sSQL & " or CodOcorrencia = 86"
		End If
		' Closes the OR group, so the list of codes is tested as one condition alongside the ANDs.
		' The person, filial, lotação and cargo filters are added after it.
		sSQL = sSQL & " )"
		
10195:	If Not pLoadMDI Then
			
			' Não verifica se for chamado na carga do MDI
			If lCodPessoa Then
10200:			sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa = " & lCodPessoa & ""
10205:		Else
				
				' Incluido para retirar o duplicante quando n seleciona itens
				' Filial
10210:			sFiltro = ""
10215:			If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
10220:				For i = 0 To lstFilial.ListCount - 1
10225:					If lstFilial.Selected(i) = True Then
10230:						sFiltro = sFiltro & VB.Val(VB.Left(lstFilial.List(i), 4)) & ","
10235:					End If
10240:				Next i
10245:				sFiltro = VB.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
10250:				sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFiltro & ")"
10255:			End If
				
				'Lotação
10260:			sFiltro = ""
10265:			If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
10270:				For i = 0 To lstLotacao.ListCount - 1
10275:					If lstLotacao.Selected(i) = True Then
10280:						sFiltro = sFiltro & "'" & Replace(Trim(VB.Left(lstLotacao.List(i), 17)), "'", "''") & "',"
10285:					End If
10290:				Next i
10295:				sFiltro = VB.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
10300:				sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sFiltro & ")"
10305:			End If
				
				'Cargo
10310:			sFiltro = ""
10315:			If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
10320:				For i = 0 To LstCargo.ListCount - 1
10325:					If LstCargo.Selected(i) = True Then
10330:						sFiltro = sFiltro & "'" & Replace(Trim(VB.Left(LstCargo.List(i), 8)), "'", "''") & "',"
10335:					End If
10340:				Next i
10345:				sFiltro = VB.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
10350:				sSQL = sSQL & " AND PESSOA_FUNC.pfuCodPessoa IN (SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodCargo IN (" & sFiltro & "))"
10355:			End If
				
10360:		End If
			
		End If
		
10365:	sSQL = sSQL & " group by CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada,"
10370:	sSQL = sSQL & " T1Entrada , T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, CPA_OCORRENCIA_PONTO.Competencia, "
10375:	sSQL = sSQL & " CodHorario, Ciclo, CPA_OCORRENCIA_PONTO.indice"
10380:	sSQL = sSQL & " Having Sum(ValorOcorrencia) > 120"
		
10385:	rs = HSIS.BDConexao.Execute(sSQL, , 0)
10390:	If rs.EOF Then
			' With no rows, the routine leaves before any progress setup or writes. bAchou keeps
			' its previous value and CPA_REL_JORNADA is untouched.
			rs.Close()
			Exit Sub
		Else
			bAchou = True
		End If
		
10395:	lNumRegs = 0
10400:	Do While Not rs.EOF
10405:		lNumRegs = lNumRegs + 1
10410:		rs.MoveNext()
10415:	Loop 
10420:	lCont = 100 / lNumRegs
10425:	lReg = 0
		' The progress window is configured only for interactive calls, and it cannot be
		' interrupted. MDI-load runs process silently.
		If Not pLoadMDI Then
			With oProgresso
				.CR_iPermiteInterromper = False
				.CR_iTituloJanela = "Gerando Informações"
				.CR_iTituloProcesso = "Excesso de Jornada"
			End With
		End If
		' For each row, the exit time comes from the first column not equal to "0000", checked in
		' the order T6, T5, T4, TE, T2, T1. If all are "0000" the exit stays 0. The excess is
		' Total minus 120, with "0" prefixed so a null total reads as 0. For example, a sum of 150
		' gives 30, which is then formatted by ConvInt2Hora.
		rs.Close()
10430:	rs = HSIS.BDConexao.Execute(sSQL, , 0)
10435:	Do While Not rs.EOF
10440:		lReg = lReg + 1
10445:		If Not pLoadMDI Then
				' The progress is lReg * 100 / lNumRegs rounded to Integer. For 4 rows the progress
				' shows 25, 50, 75 and 100. The query runs once to count rows and again to process
				' them.
				Call oProgresso.CR_SetProgresso("Processando Flexível...", CInt(lReg * 100 / lNumRegs))
			End If
			
10450:		vHoraSaida = 0
10455:		If rs.Fields("T6Saida").Value <> "0000" Then
10460:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("T6Saida").Value)
10465:		ElseIf rs.Fields("T5Saida").Value <> "0000" Then 
10470:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("T5Saida").Value)
10475:		ElseIf rs.Fields("T4Saida").Value <> "0000" Then 
10480:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("T4Saida").Value)
10485:		ElseIf rs.Fields("TESaida").Value <> "0000" Then 
10490:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("TESaida").Value)
10495:		ElseIf rs.Fields("T2Saida").Value <> "0000" Then 
10500:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("T2Saida").Value)
10505:		ElseIf rs.Fields("T1Saida").Value <> "0000" Then 
10510:			vHoraSaida = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
10515:		End If
			
10520:		iEntrada = 0
10525:		iEntrada = oCadHor.ConvHora2Inteiro(rs.Fields("T1Entrada").Value)
			
10530:		iTotal = Val(0 & rs.Fields("Total").Value) - 120
			
10535:		sSQL = "select * from CPA_REL_JORNADA "
10540:		sSQL = sSQL & " Where NroEstacao = " & HSIS.NroEstacao
10545:		sSQL = sSQL & " and CodPessoa = " & rs.Fields("CodPessoa").Value
10550:		sSQL = sSQL & " and Competencia = " & rs.Fields("Competencia").Value
10555:		sSQL = sSQL & " and INDICE = " & rs.Fields("Indice").Value
			
10560:		rs2 = HSIS.BDConexao.Execute(sSQL, , 0)
			
10565:		If rs2.EOF Then
10570:			sWhere = "Insert into CPA_REL_JORNADA values (" & HSIS.NroEstacao & "," & rs.Fields("CodPessoa").Value & "," & rs.Fields("Competencia").Value & "," & rs.Fields("Indice").Value & ","
10575:			sWhere = sWhere & oLib.CR_FormatData(rs.Fields("DataMarcada").Value, HSIS.BDClasse) & ","
10580:			sWhere = sWhere & "'" & oCadHor.ConvInt2Hora(iEntrada, ":") & "',"
10585:			sWhere = sWhere & "'" & oCadHor.ConvInt2Hora(vHoraSaida, ":") & "',"
10590:			sWhere = sWhere & "'" & oCadHor.ConvInt2Hora(iTotal, ":") & "','00:00',"
10595:			sWhere = sWhere & "'')"
10600:		Else
10605:			sWhere = "Update CPA_REL_JORNADA set Excesso = '" & oCadHor.ConvInt2Hora(iTotal, ":") & "'"
10610:			sWhere = sWhere & " Where NroEstacao = " & HSIS.NroEstacao
10615:			sWhere = sWhere & " and CodPessoa = " & rs.Fields("CodPessoa").Value
10620:			sWhere = sWhere & " and Competencia = " & rs.Fields("Competencia").Value
10625:			sWhere = sWhere & " and INDICE = " & rs.Fields("Indice").Value
10630:		End If
			' rs2 only tests whether a row with this station, person, competence and index already
			' exists. A new row stores the date, entry, exit and excess, plus '00:00' and an empty
			' text value. An existing row gets only its Excesso replaced, so running twice does
			' not duplicate rows.
			rs2.Close()
			
10635:		HSIS.BDConexao.Execute(sWhere)
10640:		rs.MoveNext()
10645:	Loop 
		' Reached only after every row has been written. The error path leaves through SAIDA
		' without passing here.
		rs.Close()
10650:	Exit Sub
		
11155:
' Reports the error with the number of the last labelled line from Erl. Choosing Ignore resumes at
' the statement after the failing one. Any other answer jumps to SAIDA and ends the routine.
ERRO: 
11160:	iResp = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sGeraFlex Lin.: " & Erl(), 0)
11165:	If iResp = vbIgnore Then
			Resume Next
		End If
11170:	Resume SAIDA
11175:	Resume
SAIDA: 
	End Sub
	
	''' <summary>
	''' Lists the rows that sGeraFlex stored for this workstation. It writes one line per row into a
	''' summary, which is displayed only if rows exist and the user answers Yes.
	''' </summary>
	Private Sub sEmiteRelacaoExcesso()
		
		Dim rs As ADODB.Recordset
		Dim sSQL As String
		Dim sLinha As String
		
		On Error GoTo ERRO
		
		sSQL = ""
		' The summary gets a fixed file name, the temp directory, the station and a title. Three
		' header lines (company, file name, separator) are written before any data, even if the
		' user later declines.
		Dim oResMgr As New CRResMgr80.CRGerenciadorResumos
		With oResMgr
			.CR_DirTemp = HSIS.DiretorioTemp
			.CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_RES_NOME_MANUAL
			.CR_NomeArquivo = "RelacExcesso"
			.CR_NroEstacao = HSIS.NroEstacao
			.CR_Titulo = "Relação de excesso de jornadas"
			.CR_GravaTexto(HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa)
			.CR_GravaTexto("Arquivo: RelacExcesso")
			.CR_GravaTexto("*---------------------------------")
		End With
		
		' Joining on CodPessoa supplies the external registration number and name. Rows are
		' ordered by name, then date, so each person's days appear together.
		sSQL = "SELECT * FROM CPA_REL_JORNADA, MATRICULA_EXTERNA " & "WHERE CodPessoa=mteCodPessoa and NroEstacao = " & HSIS.NroEstacao & " order by mteNomeExtenso, data"
		
		'Verificando a existencia de excessos
		rs = HSIS.BDConexao.Execute(sSQL, , 0)
		' The pointer is reset to an arrow before the message box, so the prompt is not shown
		' under a busy cursor.
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
		If Not rs.EOF Then
			If MessageBox.Show("Há colaboradores com excesso de jornada no período! Você deseja verificar a lista agora?", "AVISO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
				Do While Not rs.EOF
					' The registration is padded to 15 characters and the name to 50, so the
					' "Horas excedidas" and "Data" columns line up. For example, a 6-character
					' registration gets 9 spaces.
					sLinha = "Matrícula: " & rs.Fields("mteNroMatrExterno").Value & Space(15 - VB6Methods.Len6(rs.Fields("mteNroMatrExterno").Value)) & " - " & rs.Fields("mteNomeExtenso").Value & Space(50 - VB6Methods.Len6(rs.Fields("mteNomeExtenso").Value)) & " Horas excedidas: " & rs.Fields("Excesso").Value & " Data: " & rs.Fields("data").Value
					oResMgr.CR_GravaTexto(sLinha)
					rs.MoveNext()
				Loop 
				
				' Called once after the loop, so the summary holds the header plus every listed
				' row.
				oResMgr.CR_ExibeResumo(True)
			End If
		End If
		Exit Sub
		
ERRO: 
		' Reports the error and ends the routine. There is no Ignore or retry path here, unlike
		' sGeraFlex.
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Relação de excesso de jornadas MDI")
		Exit Sub
	End Sub
	
#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		Call InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_000})
		optAbrangencia = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
		optQbr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optQbr_000, optQbr_001, optQbr_003, optQbr_002})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The base Dispose sits in Finally, so it runs even if disposing the designer components
		' throws. Components are released only when disposing is True.
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
#End Region
End Class
