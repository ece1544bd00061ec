Imports CRLib80
Imports CRSql80
Imports VBLibrary

Partial Friend Class F77RelEspelhoPontoNew
	Inherits VB6Form

    ''' <summary>
    ''' Builds the time-sheet rows in CPA_REL_PONTO for one PIS number on one date. It reads that
    ''' day's clock marks from CPA_AFDT_TR2 and sorts each into one of six entry/exit slots by type
    ''' and sequence number. It then calls sBuscaJornada with the day's keys plus the schedule and
    ''' wSoma variables. When the first entry is numerically greater than the second exit, the marks
    ''' are split across two rows with Indice 2 and 3; otherwise a single row with Indice 1 holds
    ''' all six. Each statement is written in CR_Traduz markup, translated, then run on
    ''' HSIS.BDConexao, and a failed translation raises error 1019 into the handler at Trata_Erro.
    ''' </summary>
    Private Sub sControlaData(ByRef pCompetencia As Integer, ByRef NroPIS As String, ByRef pData As String, ByRef pCodPessoa As Integer)
		Dim rs As ADODB.Recordset
		On Error GoTo Trata_Erro
		Dim oT10 As New o77CadHorario
		Dim vSQL As String
		Dim wJornada_E01, wJornada_E02 As Integer
		Dim wJornada_S01, wJornada_S02 As Integer
		Dim wSoma As Integer
		Dim wIndice As Short
		
		' The competence filter comes from the mskCompet text box, passed through Val, so
		' non-numeric text becomes 0. The %, $[...] and @ prefixes are markup that CR_Traduz
		' rewrites into the statement it exposes as CR_SQLGerado.
		vSQL = "SELECT *"
		vSQL = vSQL & " FROM "
		vSQL = vSQL & " CPA_AFDT_TR2"
		vSQL = vSQL & " WHERE "
		vSQL = vSQL & " Competencia = %" & Val(CRBiblioteca.GetTextBoxValue(mskCompet))
		vSQL = vSQL & " AND "
		vSQL = vSQL & " NroPIS = $[" & NroPIS & "]"
		vSQL = vSQL & " AND "
		vSQL = vSQL & " DataMarcacao = @" & pData
		vSQL = vSQL & " ORDER BY "
		vSQL = vSQL & " DataMarcacao ASC, HoraMarcacao ASC, TipoMarcacao ASC"

		' The slots follow the pattern odd = entry, even = exit: vHora1/2 for sequence 1, vHora3/4
		' for sequence 2, and vHora5/6 for sequence 3. A slot stays empty when no matching mark
		' exists.
		Dim vHora1 As String = ""
		Dim vHora2 As String = ""
		Dim vHora3 As String = ""
		Dim vHora4 As String = ""
		Dim vHora5 As String = ""
		Dim vHora6 As String = ""

		' A failed translation raises 1019, which jumps to Trata_Erro; rs is only assigned on
		' success.
		If CR77Lib.oSQL.CR_Traduz(vSQL) Then
			rs = HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, Options:=0)
		Else
			Err.Raise(1019, "sControlaData", CR77Lib.oSQL.CR_MsgErro & vbCrLf & CR77Lib.oSQL.CR_SQLGerado, "Crítica")
		End If
        ' Rows arrive ordered by hour, so if two marks share a type and sequence number, the later
        ' row overwrites the earlier one. For example, an entry with sequence 1 at "0800" lands in
        ' vHora1. Types other than E or S, and sequence numbers outside 1 to 3, are ignored.
        If rs.EOF = False Then
            Do While rs.EOF = False
                Select Case UCase(rs("TipoMarcacao").Value)
                    Case "E"
                        Select Case rs("NroSeqEmpregado").Value
                            Case 1
                                vHora1 = "" & rs("HoraMarcacao").Value
                            Case 2
                                vHora3 = "" & rs("HoraMarcacao").Value
                            Case 3
                                vHora5 = "" & rs("HoraMarcacao").Value
                        End Select
                    Case "S"
                        Select Case rs("NroSeqEmpregado").Value
                            Case 1
                                vHora2 = "" & rs("HoraMarcacao").Value
                            Case 2
                                vHora4 = "" & rs("HoraMarcacao").Value
                            Case 3
                                vHora6 = "" & rs("HoraMarcacao").Value
                        End Select
                End Select
                rs.MoveNext()
            Loop
        End If

        ' The four wJornada values and wSoma passed here are what every insert below writes.
        Call sBuscaJornada(pCompetencia, NroPIS, pData, wSoma, wJornada_E01, wJornada_S01, wJornada_E02, wJornada_S02)

		' The comparison is numeric through Val. With vHora1 = "2200" and vHora4 = "0600", 2200 >
		' 600, so the split branch runs. The Trim checks keep an empty slot, which Val reads as 0,
		' from triggering it.
		If Val(vHora1) > Val(vHora4) And Trim(vHora1) <> "" And Trim(vHora4) <> "" Then 'Verifica se é OK e gera DUPLICADO
			' The Indice 2 row carries only the second and third pairs (vHora3 to vHora6) in the
			' E02 to S03 columns and leaves E01/S01 out of the column list.
			wIndice = 2
			vSQL = "INSERT INTO CPA_REL_PONTO"
			vSQL = vSQL & "("
			vSQL = vSQL & "Competencia,"
			vSQL = vSQL & "DataMarcacao, "
			vSQL = vSQL & "CodPessoa, "
			vSQL = vSQL & "Indice, "
			vSQL = vSQL & "NroPis, "
			vSQL = vSQL & "Jornada_E01, "
			vSQL = vSQL & "Jornada_S01, "
			vSQL = vSQL & "Jornada_E02, "
			vSQL = vSQL & "Jornada_S02, "
			vSQL = vSQL & "Marcacao_E02, "
			vSQL = vSQL & "Marcacao_S02, "
			vSQL = vSQL & "Marcacao_E03, "
			vSQL = vSQL & "Marcacao_S03, "
			vSQL = vSQL & "CodigoCJEF, "
			vSQL = vSQL & "Ocorrencia, "
			vSQL = vSQL & "Motivo"
			vSQL = vSQL & ")"
			vSQL = vSQL & " VALUES "
			vSQL = vSQL & "("
			vSQL = vSQL & "%" & Val(CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			vSQL = vSQL & "@" & pData & ", "
			vSQL = vSQL & "%" & pCodPessoa & ", "
			vSQL = vSQL & "%" & wIndice & ", "
			vSQL = vSQL & "$[" & NroPIS & "], "
			' Schedule values above -1 are formatted by ConvInt2Hora with ":" and the colon is
			' then stripped, so a result such as "08:00" is stored as "0800". Any value of -1 or
			' lower is stored as the text "-1".
			vSQL = vSQL & "$[" & If(wJornada_E01 > -1, Replace(oT10.ConvInt2Hora(wJornada_E01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S01 > -1, Replace(oT10.ConvInt2Hora(wJornada_S01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_E02 > -1, Replace(oT10.ConvInt2Hora(wJornada_E02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S02 > -1, Replace(oT10.ConvInt2Hora(wJornada_S02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & vHora3 & "], "
			vSQL = vSQL & "$[" & vHora4 & "], "
			vSQL = vSQL & "$[" & vHora5 & "], "
			vSQL = vSQL & "$[" & vHora6 & "], "
			' CodigoCJEF receives wSoma, with anything below -1 written as -1.
			vSQL = vSQL & "$[" & If(wSoma > -1, wSoma, -1) & "], "
			' Ocorrencia and Motivo are always filled with the constant "a".
			vSQL = vSQL & "$[a], "
			vSQL = vSQL & "$[a]"
			vSQL = vSQL & ")"


			If CR77Lib.oSQL.CR_Traduz(vSQL) Then
				HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, Options:=-1)
			Else
				Err.Raise(1019, "sControlaData", CR77Lib.oSQL.CR_MsgErro & vbCrLf & CR77Lib.oSQL.CR_SQLGerado, "Crítica")
			End If

			' The Indice 3 row holds only the first pair (vHora1/vHora2) in Marcacao_E01/S01, with
			' the same schedule and CodigoCJEF values as the Indice 2 row.
			wIndice = 3
			vSQL = "INSERT INTO CPA_REL_PONTO"
			vSQL = vSQL & "("
			vSQL = vSQL & "Competencia,"
			vSQL = vSQL & "DataMarcacao, "
			vSQL = vSQL & "CodPessoa, "
			vSQL = vSQL & "Indice, "
			vSQL = vSQL & "NroPis, "
			vSQL = vSQL & "Jornada_E01, "
			vSQL = vSQL & "Jornada_S01, "
			vSQL = vSQL & "Jornada_E02, "
			vSQL = vSQL & "Jornada_S02, "
			vSQL = vSQL & "Marcacao_E01, "
			vSQL = vSQL & "Marcacao_S01, "
			vSQL = vSQL & "CodigoCJEF, "
			vSQL = vSQL & "Ocorrencia, "
			vSQL = vSQL & "Motivo"
			vSQL = vSQL & ")"
			vSQL = vSQL & " VALUES "
			vSQL = vSQL & "("
			vSQL = vSQL & "%" & Val(CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			vSQL = vSQL & "@" & pData & ", "
			vSQL = vSQL & "%" & pCodPessoa & ", "
			vSQL = vSQL & "%" & wIndice & ", "
			vSQL = vSQL & "$[" & NroPIS & "], "
			vSQL = vSQL & "$[" & If(wJornada_E01 > -1, Replace(oT10.ConvInt2Hora(wJornada_E01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S01 > -1, Replace(oT10.ConvInt2Hora(wJornada_S01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_E02 > -1, Replace(oT10.ConvInt2Hora(wJornada_E02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S02 > -1, Replace(oT10.ConvInt2Hora(wJornada_S02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & vHora1 & "], "
			vSQL = vSQL & "$[" & vHora2 & "], "
			vSQL = vSQL & "$[" & If(wSoma > -1, wSoma, -1) & "], "
			vSQL = vSQL & "$[a], "
			vSQL = vSQL & "$[a]"
			vSQL = vSQL & ")"
			If CR77Lib.oSQL.CR_Traduz(vSQL) Then
				HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, Options:=-1)
			Else
				Err.Raise(1019, "sControlaData", CR77Lib.oSQL.CR_MsgErro & vbCrLf & CR77Lib.oSQL.CR_SQLGerado, "Crítica")
			End If
		Else
			' Without a split, one row with Indice 1 stores all six slots in column order E01,
			' S01, E02, S02, E03, S03; empty slots are written as empty strings.
			wIndice = 1
			vSQL = "INSERT INTO CPA_REL_PONTO"
			vSQL = vSQL & "("
			vSQL = vSQL & "Competencia,"
			vSQL = vSQL & "DataMarcacao, "
			vSQL = vSQL & "CodPessoa, "
			vSQL = vSQL & "Indice, "
			vSQL = vSQL & "NroPis, "
			vSQL = vSQL & "Jornada_E01, "
			vSQL = vSQL & "Jornada_S01, "
			vSQL = vSQL & "Jornada_E02, "
			vSQL = vSQL & "Jornada_S02, "
			vSQL = vSQL & "Marcacao_E01, "
			vSQL = vSQL & "Marcacao_S01, "
			vSQL = vSQL & "Marcacao_E02, "
			vSQL = vSQL & "Marcacao_S02, "
			vSQL = vSQL & "Marcacao_E03, "
			vSQL = vSQL & "Marcacao_S03, "
			vSQL = vSQL & "CodigoCJEF, "
			vSQL = vSQL & "Ocorrencia, "
			vSQL = vSQL & "Motivo"
			vSQL = vSQL & ")"
			vSQL = vSQL & " VALUES "
			vSQL = vSQL & "("
			vSQL = vSQL & "%" & Val(CRBiblioteca.GetTextBoxValue(mskCompet)) & ", "
			vSQL = vSQL & "@" & pData & ", "
			vSQL = vSQL & "%" & pCodPessoa & ", "
			vSQL = vSQL & "%" & wIndice & ", "
			vSQL = vSQL & "$[" & NroPIS & "], "
			vSQL = vSQL & "$[" & If(wJornada_E01 > -1, Replace(oT10.ConvInt2Hora(wJornada_E01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S01 > -1, Replace(oT10.ConvInt2Hora(wJornada_S01, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_E02 > -1, Replace(oT10.ConvInt2Hora(wJornada_E02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & If(wJornada_S02 > -1, Replace(oT10.ConvInt2Hora(wJornada_S02, ":"), ":", ""), "-1") & "], "
			vSQL = vSQL & "$[" & vHora1 & "], "
			vSQL = vSQL & "$[" & vHora2 & "], "
			vSQL = vSQL & "$[" & vHora3 & "], "
			vSQL = vSQL & "$[" & vHora4 & "], "
			vSQL = vSQL & "$[" & vHora5 & "], "
			vSQL = vSQL & "$[" & vHora6 & "], "
			vSQL = vSQL & "$[" & If(wSoma > -1, wSoma, -1) & "], "
			vSQL = vSQL & "$[a], "
			vSQL = vSQL & "$[a]"
			vSQL = vSQL & ")"
			If CR77Lib.oSQL.CR_Traduz(vSQL) Then
				HSIS.BDConexao.Execute(CR77Lib.oSQL.CR_SQLGerado, Options:=-1)
			Else
				Err.Raise(1019, "sControlaData", CR77Lib.oSQL.CR_MsgErro & vbCrLf & CR77Lib.oSQL.CR_SQLGerado, "Crítica")
			End If

		End If
' Reached both on normal completion and from the handler; rs is Nothing when the failure happened
' before the query ran, hence the check before Close.
Trata_Fim: 
		If Not rs Is Nothing Then rs.Close()
		rs = Nothing
		Exit Sub
Trata_Erro: 
		' wIndice is reused to hold the choice returned by CR_ExibeErros. A return of 5 resumes at
		' the statement after the failing one; any other value goes straight to cleanup.
		wIndice = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sControlaData", 0)
		If wIndice = 5 Then Resume Next
		Resume Trata_Fim
	End Sub
End Class
