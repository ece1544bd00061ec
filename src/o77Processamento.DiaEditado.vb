' Collects the days of one person's time sheet that have been edited, for the person and
' competence held in REG. Each day's six entry/exit pairs are read either from the web copy of the
' punch image or from the base copy, depending on the day's edit code. Dates come from the
' class-level DPP array, so DPP must already be filled for the same competence. When a web-edited
' day has no times in its first two pairs, the day is left out and its pending-processing row is
' deleted instead.
Option Strict Off
Option Explicit On
Imports ADODB
Imports CR77LibLogin
Partial Friend Class o77Processamento
	
	Private oAFDMgr As New o77AFDGerenciador
	Private oCadPess As New o77CadPessoa
	Private oCadHor As New o77CadHorario
	Private oOc As New o77Ocorrencia
	Private oParam As New o77RegParametro
	
	''' <summary>
	''' One edited day: Indice is its position in DPP, Tipo is the edit code read from the Editada
	''' column (1 or 2), and the E/S pairs are time strings, empty when the column was null.
	''' </summary>
	Friend Structure TD_DiaEditado
		Public Property Indice As Short
		Public Property Tipo As Short
		Public Property E1 As String
		Public Property S1 As String
		Public Property E2 As String
		Public Property S2 As String
		Public Property E3 As String
		Public Property S3 As String
		Public Property E4 As String
		Public Property S4 As String
		Public Property E5 As String
		Public Property S5 As String
		Public Property E6 As String
		Public Property S6 As String
		Public Property DataEditada As String
	End Structure
	
	''' <summary>
	''' 34 slots, indices 0 to 33. fDiaEditado reads it by the day's Indice, so an Indice above 33
	''' raises an index error.
	''' </summary>
	Private DPP(33) As TD_PtoDiasPeriodo
	
	Private mCodEmpresa As String = ""
	Private mDataInicio As String = ""
	Private mDataTermino As String = ""
	Private mCodAgrupMatr As String = ""
	Private mCrachaInicial As String = ""
	Private mCrachaFinal As String = ""
	Private mCodLotacao As String = ""
	Private mListaCodPessoa As String = ""
	
	Private Tln(33) As TD_TimeLine
	Private TlDpp(33) As TD_TlDpp
	
	Public Delegate Sub ProgressoEventHandler(ByVal Matricula As Integer, ByVal Empresa As String, ByVal Percent As Short)
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Returns one entry per matching day, in the order the recordset delivers the rows. The list
	''' is empty when no day has been edited.
	''' </summary>
	Private Function fDiaEditado() As List(Of TD_DiaEditado)
		Dim z1 As List(Of TD_DiaEditado) = New List(Of TD_DiaEditado)
		Dim rs1 As ADODB.Recordset
		Dim sSQL As String = ""
		Dim DE As TD_DiaEditado
		
		sSQL = "Select CPA_IMAGEM_PONTO.Indice, CPA_IMAGEM_PONTO.Editada"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T1Entrada     wT1E"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T1Saida		 wT1S"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T2Entrada	 wT2E"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T2Saida		 wT2S"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.TEEntrada	 wTEE"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.TESaida		 wTES"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T4Entrada	 wT4E"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T4Saida		 wT4S"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T5Entrada	 wT5E"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T5Saida		 wT5S"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T6Entrada	 wT6E"
		sSQL = sSQL & " ,WEB_CPA_IMAGEM_PONTO.T6Saida		 wT6S"
		
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T1Entrada		 cT1E"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T1Saida	     cT1S"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T2Entrada	 cT2E"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T2Saida		 cT2S"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.TEEntrada	 cTEE"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.TESaida		 cTES"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T4Entrada	 cT4E"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T4Saida		 cT4S"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T5Entrada	 cT5E"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T5Saida		 cT5S"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T6Entrada	 cT6E"
		sSQL = sSQL & " ,CPA_IMAGEM_PONTO.T6Saida		 cT6S"
		
		' The LEFT JOIN keeps base rows that have no web copy. For those rows every w-prefixed
		' column is null.
		sSQL = sSQL & " From CPA_IMAGEM_PONTO LEFT Join WEB_CPA_IMAGEM_PONTO On CPA_IMAGEM_PONTO.CodPessoa= WEB_CPA_IMAGEM_PONTO.CodPessoa And CPA_IMAGEM_PONTO.COMPETENCIA = WEB_CPA_IMAGEM_PONTO.COMPETENCIA "
		sSQL = sSQL & " And CPA_IMAGEM_PONTO.Indice=WEB_CPA_IMAGEM_PONTO.Indice "
		
		' REG.IUP and REG.Competencia are placed unquoted in the SQL, so both must hold numeric
		' values.
		sSQL = sSQL & " Where CPA_IMAGEM_PONTO.CodPessoa = " & REG.IUP
		sSQL = sSQL & " And CPA_IMAGEM_PONTO.Competencia = " & REG.Competencia
		sSQL = sSQL & " And (Editada = 1 Or Editada = 2)"
		rs1 = HSIS.BDConexao.Execute(sSQL, , 0)
		
		If Not rs1.EOF Then
			Do While Not rs1.EOF
				' Code 2 takes its times from the web table, and code 1 takes them from the base
				' table.
				If rs1.Fields.Item("Editada").Value = 2 Then
					
					' Only the first two pairs are checked. If all four of these are empty, the
					' day does not reach the list. Its CPA_PROC_PENDENTE row for this person,
					' competence and index is deleted instead, even if later pairs have times.
					If "" & rs1.Fields.Item("wT1E").Value = "" And "" & rs1.Fields.Item("wT1S").Value = "" And "" & rs1.Fields.Item("wT2E").Value = "" And "" & rs1.Fields.Item("wT2S").Value = "" Then
						HSIS.BDConexao.Execute(String.Format("Delete from CPA_PROC_PENDENTE where competencia = {0} and Codpessoa = {1} and Indice = {2}", REG.Competencia, REG.IUP, rs1.Fields.Item("Indice").Value))
					Else
						DE = New TD_DiaEditado
						DE.Indice = rs1.Fields("Indice").Value
						DE.Tipo = rs1.Fields("Editada").Value
						' The date comes from DPP and not from the recordset.
						DE.DataEditada = DPP(DE.Indice).Data
						' Prefixing "" turns a null field into an empty string rather than an
						' error.
						DE.E1 = "" & rs1.Fields("wT1E").Value
						DE.S1 = "" & rs1.Fields("wT1S").Value
						DE.E2 = "" & rs1.Fields("wT2E").Value
						DE.S2 = "" & rs1.Fields("wT2S").Value
						DE.E3 = "" & rs1.Fields("wTEE").Value
						DE.S3 = "" & rs1.Fields("wTES").Value
						DE.E4 = "" & rs1.Fields("wT4E").Value
						DE.S4 = "" & rs1.Fields("wT4S").Value
						DE.E5 = "" & rs1.Fields("wT5E").Value
						DE.S5 = "" & rs1.Fields("wT5S").Value
						DE.E6 = "" & rs1.Fields("wT6E").Value
						DE.S6 = "" & rs1.Fields("wT6S").Value
						z1.Add(DE)
					End If
					
				Else
					DE = New TD_DiaEditado
					DE.Indice = rs1.Fields("Indice").Value
					DE.Tipo = rs1.Fields("Editada").Value
					DE.DataEditada = DPP(DE.Indice).Data
					DE.E1 = "" & rs1.Fields("cT1E").Value
					DE.S1 = "" & rs1.Fields("cT1S").Value
					DE.E2 = "" & rs1.Fields("cT2E").Value
					DE.S2 = "" & rs1.Fields("cT2S").Value
					DE.E3 = "" & rs1.Fields("cTEE").Value
					DE.S3 = "" & rs1.Fields("cTES").Value
					DE.E4 = "" & rs1.Fields("cT4E").Value
					DE.S4 = "" & rs1.Fields("cT4S").Value
					DE.E5 = "" & rs1.Fields("cT5E").Value
					DE.S5 = "" & rs1.Fields("cT5S").Value
					DE.E6 = "" & rs1.Fields("cT6E").Value
					DE.S6 = "" & rs1.Fields("cT6S").Value
					z1.Add(DE)
				End If

				rs1.MoveNext()
			Loop
			' Runs once after the whole loop, and only when at least one row was found.
			VBLibrary.VB6Methods.DoEvents6()
		End If
		
		' The recordset is closed on both the empty path and the non-empty path before the list is
		' returned.
		rs1.Close()
		
		Return z1
	End Function
End Class
