Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports ADODB

' O processamento do ponto (botão Processa) e as listas de filtro da tela (filial, lotação,
' cargo, escala, supervisor, horário e colaboradores), no modelo das telas de relatório que têm
' as mesmas abas (F77RelEspelhoPontoNew).
Partial Friend Class f77ProcessaMarcacaoNew

	' O cartão de ponto e as telas de horário e escala também chamam este botão, para reprocessar
	' um colaborador (crachá inicial = final) depois de uma alteração.
	Public Sub cmdProcessa_Click() Handles cmdProcessa.Click
		' Any error jumps to Trata, which shows the message and resumes at Fim, so the button and
		' mouse pointer are restored; the early exits before the hourglass have nothing to
		' restore.
		On Error GoTo Trata
		If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> 0 Then
			Call oErr.CR_Msg(535, 16, "Crítica")
			Exit Sub
		End If
		' Ocorrências sem rubrica pendentes de validação impedem o processamento (STC-9).
		If TemOcorrenciaSemRubrica() Then
			VB6Methods.MsgBox6("Existem ocorrências sem rubrica pendentes de validação: o processamento não pode ser feito.", MsgBoxStyle.Critical, "Processamento")
			Exit Sub
		End If
		' Both dates are checked as dates first, because the CDate6 comparisons below would raise
		' on text that is not a date.
		If Not IsDate6(txDataInicial.FormattedText) Or Not IsDate6(txDataFinal.FormattedText) Then
			Call oErr.CR_Msg(22, 16, "Crítica")
			Exit Sub
		End If
		' The run is refused when the start is before the period that sMontaPeriodo built into
		' Oper, when the end is after it, or when the start is after the end; e.g. with a period
		' of 01/03 to 31/03, typing 15/03 to 10/03 fails only the third test.
		If CDate6(txDataInicial.FormattedText) < CDate6(Oper.DataInicio) Or CDate6(txDataFinal.FormattedText) > CDate6(Oper.DataTermino) Or CDate6(txDataInicial.FormattedText) > CDate6(txDataFinal.FormattedText) Then
			VB6Methods.MsgBox6("As datas devem estar dentro do período da competência.", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If

		' The button stays disabled during ProcessaReg, because oProc_Progresso calls DoEvents6
		' and clicks can be handled mid-run.
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		cmdProcessa.Enabled = False
		' oProc is declared WithEvents, so this assignment connects oProc_Progresso; it is set
		' back to Nothing at Fim.
		oProc = New o77Processamento
		With oProc
			.BDClasse = HSIS.BDClasse
			Call CR77LibLogin.SetaConexao(.BDConexao)
			.Parametros = oRegParam
			.CodEmpresa = HSIS.CodEmpresa
			.DataInicio = txDataInicial.FormattedText
			.DataTermino = txDataFinal.FormattedText
			' A faixa de crachás é comparada com zero: sem crachá vai "0" (todos).
			.CrachaInicial = If(Trim(txCrachaI.Text) = "", "0", Trim(txCrachaI.Text))
			.CrachaFinal = If(Trim(txCrachaF.Text) = "", "0", Trim(txCrachaF.Text))
			' This is a comma-separated list of person codes, or "" when nothing limits the run.
			.ListaCodPessoa = fListaColabs()
			.DesfazAbonos = chkDesfazerAbonos.Value
			.DesfazDigitadas = chkDesfazerDigitadas.Value
			.ProcDesconsideradas = chkDesconsideradas.Value
			.ProcDigitadasAbono = chkReprocDigAbon.Value
			' The flag is cleared before the run; oProc_Progresso sets it to 1 when the user
			' interrupts from the progress display.
			.Interrompe = 0
			.ProcessaReg(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
		End With

' Fim is reached on success and after an error, so the progress display is always closed.
Fim:
		oProgresso.CR_Termina()
		oProc = Nothing
		cmdProcessa.Enabled = True
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Trata:
		Call CR_s77ExibeMsg(Err, "Processamento")
		Resume Fim
	End Sub

	' Os colaboradores a processar: os marcados na aba Colaboradores; sem marca, os que os filtros
	' listaram quando algum filtro foi escolhido; senão "" (todos).
	Private Function fListaColabs() As String
		Dim i As Integer
		Dim sLista As String = ""
		' Each item holds an 8-character registration, " - " and a 100-character name, which is
		' 111 characters, so the person code starts at character 112.
		For i = 0 To ListColab.ListCount - 1
			If ListColab.Selected(i) Then sLista = sLista & "," & Trim(Mid(ListColab.List(i), 112))
		Next
		' If nothing is selected but some filter is active, every listed employee is sent; when
		' the filters list nobody, ",0" makes the result "0" rather than "", which would mean
		' everyone.
		If sLista = "" And fFiltroWhere() <> "" Then
			For i = 0 To ListColab.ListCount - 1
				sLista = sLista & "," & Trim(Mid(ListColab.List(i), 112))
			Next
			If sLista = "" Then sLista = ",0"
		End If
		' Mid from 2 drops the leading comma, e.g. ",12,15" becomes "12,15".
		Return Mid(sLista, 2)
	End Function

	' As condições dos filtros marcados (códigos como a tela os lista, no início de cada item).
	Private Function fFiltroWhere() As String
		Dim sW As String = ""
		' Each width matches the padding used when that list was filled: branch 4, allocation 17,
		' position 8, scale 10 and schedule 8.
		sW = sW & fLista(lstFilial, 4, "MTE.mteNroFilial", False)
		sW = sW & fLista(lstLotacao, 17, "FU.pfuCodLotacao", True)
		sW = sW & fLista(LstCargo, 8, "PFF.pffCodCargo", True)
		sW = sW & fLista(LstEscala, 10, "PC.CodEscala", True)
		sW = sW & fLista(LstHorario, 8, "PFF.pffCodHorario", True)
		' With an empty field name, fLista returns only the raw values, so here it just tests
		' whether any supervisor is selected; the codes are then read from character 112.
		If fLista(LstSuperv, 0, "", False) <> "" Then
			Dim i As Integer
			Dim s As String = ""
			For i = 0 To LstSuperv.ListCount - 1
				If LstSuperv.Selected(i) Then s = s & "," & Val(Mid(LstSuperv.List(i), 112))
			Next
			sW = sW & " AND FU.pfuCodPessoaSuperv IN (" & Mid(s, 2) & ")"
		End If
		Return sW
	End Function

	''' <summary>
	''' Takes the first pTam characters of each selected item; text codes are trimmed, have quotes
	''' doubled and are quoted, numeric ones go through Val, e.g. "0012 - Name" with width 4 gives
	''' 12.
	''' </summary>
	Private Function fLista(ByVal pLista As Object, ByVal pTam As Short, ByVal pCampo As String, ByVal pTexto As Boolean) As String
		Dim i As Integer
		Dim s As String = ""
		For i = 0 To pLista.ListCount - 1
			If pLista.Selected(i) Then
				If pTexto Then
					s = s & ",'" & Replace(Trim(VB.Left(pLista.List(i), pTam)), "'", "''") & "'"
				Else
					s = s & "," & Val(VB.Left(pLista.List(i), pTam))
				End If
			End If
		Next
		' With nothing selected, no condition is added at all, so that list does not restrict the
		' query.
		If s = "" Then Return ""
		If pCampo = "" Then Return s
		Return " AND " & pCampo & " IN (" & Mid(s, 2) & ")"
	End Function

	' Lista os colaboradores da empresa que os filtros marcados escolhem, na ordem da opção.
	Private Sub sListaColabs()
		Dim rs As Recordset
		Dim sSql As String
		sSql = "SELECT DISTINCT PF.pfiCodPessoa, MTE.mteNroMatrExterno, MTE.mteNomeExtenso"
		sSql = sSql & " FROM PESSOA_FISICA PF, PESSOA_FUNC FU, CPA_PESSOA PC, MATRICULA_EXTERNA MTE, PESSOA_FIS_FUNC PFF"
		sSql = sSql & " WHERE PF.pfiCodPessoa = FU.pfuCodPessoa AND PF.pfiCodPessoa = MTE.mteCodPessoa"
		sSql = sSql & " AND PF.pfiCodPessoa = PFF.pffCodPessoa AND PF.pfiCodPessoa = PC.CodPessoa"
		' Rows with situation '3' and rows whose VIP is not 0 are never listed.
		sSql = sSql & " AND MTE.mteUltSituacao <> '3' AND PC.VIP = 0"
		sSql = sSql & " AND MTE.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		' Every condition from fFiltroWhere begins with " AND ", so it can be appended after the
		' fixed WHERE clause.
		sSql = sSql & fFiltroWhere()
		' The second option orders by registration number; otherwise the list is ordered by name.
		sSql = sSql & If(opOrdem_001.Checked, " ORDER BY MTE.mteNroMatrExterno", " ORDER BY MTE.mteNomeExtenso")
		rs = HSIS.BDConexao.Execute(sSql)
		' Clearing the list also drops any selections the user had made in it.
		ListColab.Clear()
		Do While Not rs.EOF
			' Como LstSuperv: o código da pessoa começa no caractere 112.
			ListColab.AddItem(VB.Left(rs.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & VB.Left(rs.Fields("mteNomeExtenso").Value & Space(100), 100) & rs.Fields("pfiCodPessoa").Value)
			rs.MoveNext()
		Loop
		rs.Close()
	End Sub

	Private Sub sListaSuperv()
		Dim rs As Recordset
		Dim sSql As String
		sSql = "select distinct pfuCodPessoaSuperv, mteNomeExtenso, mteNroMatrExterno "
		sSql = sSql & " from PESSOA_FUNC, MATRICULA_EXTERNA "
		sSql = sSql & " Where mteCodPessoa = pfuCodPessoaSuperv"
		sSql = sSql & " and mteUltSituacao<>'3'"
		sSql = sSql & " and mteCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		sSql = sSql & " order by mteNomeExtenso"
		rs = HSIS.BDConexao.Execute(sSql)
		LstSuperv.Clear()
		Do While Not rs.EOF
			' Items use the same layout as ListColab, so fFiltroWhere finds the supervisor code at
			' character 112.
			LstSuperv.AddItem(VB.Left(rs.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & VB.Left(rs.Fields("mteNomeExtenso").Value & Space(100), 100) & rs.Fields("pfuCodPessoaSuperv").Value)
			rs.MoveNext()
		Loop
		rs.Close()
	End Sub

	Private Sub sListaLotacao()
		With oLot
			.CodEmpresa = P_EmpLotac
			.TotalSet = True
			' A checked box sends 0 and an unchecked box sends 1.
			.LotAtiva = If(chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			lstLotacao.Clear()
			Do While oLot.Retorno = 0
				lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop
		End With
	End Sub

	Private Sub sListaFilial()
		Dim rs As Recordset
		Dim sSql As String
		sSql = "SELECT DISTINCT F.filNroFilial, F.filNomeFilial FROM FILIAL F"
		sSql = sSql & " WHERE F.filCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
		sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) ORDER BY F.filNroFilial"
		rs = HSIS.BDConexao.Execute(sSql)
		lstFilial.Clear()
		Do While Not rs.EOF
			' Branch numbers are padded with zeros to 4 characters, e.g. 7 becomes "0007",
			' matching the width of 4 that fFiltroWhere reads back through Val.
			lstFilial.AddItem(VB.Right("0000" & rs.Fields("filNroFilial").Value, 4) & " - " & rs.Fields("filNomeFilial").Value)
			rs.MoveNext()
		Loop
		rs.Close()
	End Sub

	' As consultas salvas desta tela na grade do painel de salvar.
	Private Sub sMontaGrid()
		Dim rs As Recordset
		rs = HSIS.BDConexao.Execute("SELECT DISTINCT csfCodConsulta, csfNomeConsulta FROM CPA_SALVA_FILTROS WHERE csfNomeTela = 'f77ProcessaMarcacaoNew' ORDER BY csfCodConsulta")
		With Grid
			' Setting Rows to 1 discards earlier rows and keeps only the header row filled below.
			.Rows = 1
			.Cols = 2
			.set_TextMatrix(0, 0, "Código")
			.set_TextMatrix(0, 1, "Consulta")
			Do While Not rs.EOF
				.Rows = .Rows + 1
				.set_TextMatrix(.Rows - 1, 0, "" & rs.Fields("csfCodConsulta").Value)
				.set_TextMatrix(.Rows - 1, 1, "" & rs.Fields("csfNomeConsulta").Value)
				rs.MoveNext()
			Loop
		End With
		rs.Close()
	End Sub

	Private Sub sMarca(ByVal pLista As Object, ByVal pMarca As Boolean)
		Dim i As Integer
		' The list is hidden while every item is set and shown again afterwards.
		pLista.Visible = False
		For i = 0 To pLista.ListCount - 1
			pLista.Selected(i) = pMarca
		Next
		pLista.Visible = True
	End Sub

	Private Sub Check1_Click() Handles Check1.Click
		' This reuses the connection that sMontaFiltros gave oCargo, so it relies on the filters
		' having been loaded first.
		With oCargo
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			' A checked box sends Habilitado 0 and an unchecked box sends 1, and the list is
			' rebuilt from scratch.
			.Habilitado = If(Check1.Value = VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet()
			LstCargo.Clear()
			Do While oCargo.Retorno = 0
				LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
				.LeProximo()
			Loop
		End With
	End Sub

	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		sListaLotacao()
	End Sub

	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		sMarca(lstLotacao, True)
	End Sub

	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		sMarca(lstLotacao, False)
	End Sub

	Private Sub Command1_Click() Handles Command1.Click
		sMarca(LstCargo, True)
	End Sub

	Private Sub Command2_Click() Handles Command2.Click
		sMarca(LstCargo, False)
	End Sub

	Private Sub Command3_Click() Handles Command3.Click
		sMarca(lstFilial, True)
	End Sub

	Private Sub Command4_Click() Handles Command4.Click
		sMarca(lstFilial, False)
	End Sub

	Private Sub Command5_Click() Handles Command5.Click
		sMarca(LstEscala, True)
	End Sub

	Private Sub Command6_Click() Handles Command6.Click
		sMarca(LstEscala, False)
	End Sub

	Private Sub Command7_Click() Handles Command7.Click
		sMarca(LstHorario, True)
	End Sub

	Private Sub Command8_Click() Handles Command8.Click
		sMarca(LstHorario, False)
	End Sub

	Private Sub Command9_Click() Handles Command9.Click
		sMarca(LstSuperv, True)
	End Sub

	Private Sub Command10_Click() Handles Command10.Click
		sMarca(LstSuperv, False)
	End Sub

	Private Sub VB6CommandButton1_Click() Handles VB6CommandButton1.Click
		sMarca(ListColab, False)
	End Sub

	Private Sub VB6CommandButton2_Click() Handles VB6CommandButton2.Click
		sMarca(ListColab, True)
	End Sub

	' A aba Colaboradores (6) lista os colaboradores com os filtros das outras abas.
	Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
		' The lists are filled only when bListaFiltros is set, so tab 6 and the order options
		' rebuild the employee list only in that case.
		If SSTab.Tab = 6 And bListaFiltros Then sListaColabs()
	End Sub

	Private Sub opOrdem_000_Click() Handles opOrdem_000.Click
		If bListaFiltros Then sListaColabs()
	End Sub

	Private Sub opOrdem_001_Click() Handles opOrdem_001.Click
		If bListaFiltros Then sListaColabs()
	End Sub

End Class
