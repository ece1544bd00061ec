' Recomputes an interjornada lateness occurrence for the current person around the date shown in
' lblData. It loads joined time-card and occurrence rows from the day before to the day after,
' newest first, and walks them in one pass. A row with occurrence code 3 becomes the reference
' day: it stores that day's earliest mark and its occurrence value. A later row dated one day
' earlier supplies the previous day's last exit. From these the rest gap is derived, and a
' crHorasAtraso occurrence is written on the reference day through oCP or removed. State passes
' between rows only in local variables, so the query's descending date order is required.
Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form
	
	Private Sub sGeraInterjornadaEQUILIBRIO_Dig()
		Dim bHoraEsco As Short
        Dim bT1E As Short
        Dim hhmm As Short
		On Error GoTo erro
		Dim oOco As o77DiaOcorrencia = New o77DiaOcorrencia
		Dim oCP As o77CartaoPonto = New o77CartaoPonto
		Dim nRes As Short
		Dim sSQL As String = ""
		Dim sWhere As String = ""
		Dim oPeriodo As New o77Periodo
		Dim rs As ADODB.Recordset
		Dim cTEInt As Short
		Dim dDataInterjornada As String = ""
		Dim cIndiceInterjornada As Short
		Dim dData1 As String = ""
		Dim Competencia As Integer
        Dim dDtCompet2, dDtCompetAnterior, dDtCompetPosterior, dData2 As Object

        ' The date window runs from this date minus one day (reassigned below) to this date plus
        ' one day.
        dDtCompet2 = VBLibrary.VB6Methods.CDate6(lblData.Caption)
        ' txCompetencia holds YYYYMM, so "202403" becomes "01/03/2024" and is formatted back to
        ' "202403" as the lowest competence.
        dDtCompetAnterior = VBLibrary.VB6Methods.Format6(VBLibrary.VB6Methods.CDate6(String.Concat("01/", Microsoft.VisualBasic.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2), "/", Microsoft.VisualBasic.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))), "YYYYMM", 0, 0)
		dDtCompet2 = VBLibrary.VB6VariantMethods.DateAdd6("d", -1, dDtCompet2)
        ' With Indice 1 the lower competence moves back a month, "202403" to "202402", so rows
        ' filed under the prior competence are also read.
        If Indice = 1 Then
            dDtCompetAnterior = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", -1, VBLibrary.VB6Methods.CDate6(String.Concat("01/", Microsoft.VisualBasic.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2), "/", Microsoft.VisualBasic.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4)))), "YYYYMM", 0, 0)
        End If
        dData2 = VBLibrary.VB6VariantMethods.DateAdd6("d", 1, VBLibrary.VB6Methods.CDate6(lblData.Caption))
        ' The next competence, "202404" in the example, feeds the second branch of the filter for
        ' rows filed under the following month.
        dDtCompetPosterior = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", 1, VBLibrary.VB6Methods.CDate6(String.Concat("01/", Microsoft.VisualBasic.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2), "/", Microsoft.VisualBasic.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4)))), "YYYYMM", 0, 0)

		' Seleciona CARTAO DE PONTO
		sSQL = sSQL & "Select T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, T1Entrada, T2Entrada, CPA_OCORRENCIA_PONTO.Competencia, "
		sSQL = sSQL & "CodHorario, Ciclo, CPA_OCORRENCIA_PONTO.indice, DataMarcada,  "
		sSQL = sSQL & "CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_OCORRENCIA_PONTO.ValorOcorrencia"

		sWhere = " FROM CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, FILIAL,PESSOA_FISICA, CPA_OCORRENCIA_PONTO,"
		sWhere = sWhere & " PESSOA_FUNC, Lotacao, Empresa"
		sWhere = sWhere & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
		sWhere = sWhere & " And  CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
		sWhere = sWhere & " And MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
		sWhere = sWhere & " And MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
		sWhere = sWhere & " And MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
		sWhere = sWhere & " And PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
		sWhere = sWhere & " And PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
		sWhere = sWhere & " And FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"

		sWhere = sWhere & " And CPA_IMAGEM_PONTO.CodPessoa = CPA_OCORRENCIA_PONTO.CodPessoa"
		sWhere = sWhere & " And CPA_IMAGEM_PONTO.Competencia = CPA_OCORRENCIA_PONTO.Competencia"
		sWhere = sWhere & " And CPA_IMAGEM_PONTO.Indice = CPA_OCORRENCIA_PONTO.Indice"
		' A row qualifies if its competence is at least the lower one and its date lies inside the
		' window, or if it belongs to the next competence with a date no later than the window's
		' end.
		sWhere = sWhere & " And ((CPA_OCORRENCIA_PONTO.Competencia>= " & dDtCompetAnterior
		sWhere = sWhere & " And DataMarcada>= " & CR77Lib.oLib.CR_fFormatData(CStr(dDtCompet2), CR77LibLogin.HSIS.BDClasse)
		sWhere = sWhere & " And DataMarcada<= " & CR77Lib.oLib.CR_fFormatData(CStr(dData2), CR77LibLogin.HSIS.BDClasse) & ") "
        sWhere = sWhere & " Or (CPA_OCORRENCIA_PONTO.Competencia= " & dDtCompetPosterior
		sWhere = sWhere & " And DataMarcada<= " & CR77Lib.oLib.CR_fFormatData(CStr(dData2), CR77LibLogin.HSIS.BDClasse) & ")) "
		' Quotes are doubled because these text values are spliced into the SQL.
		sWhere = sWhere & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"

		sWhere = sWhere & " AND LOTACAO.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
		sWhere = sWhere & " and CPA_IMAGEM_PONTO.CodPessoa = " & oPessoa.CodPessoa

		' Descending order makes each reference day arrive before the day preceding it, which the
		' loop depends on.
		sWhere = sWhere & " order by DataMarcada desc"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL & sWhere)

		' With no rows, nothing is written or removed.
		If rs.EOF Then
			GoTo Sair
		End If

        cIndiceInterjornada = 0
        ' oCP needs the database class and connection before any GravaOcorrencia or
        ' RemoveOcorrencia call.
        With oCP
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        ' Person fields stay fixed for the whole loop; Indice, Competencia, code and value are set
        ' per write.
        With oOco
            .CodPessoa = oPessoa.CodPessoa
            .Sindicato = oPessoa.CodSindicato
            .TpPessoa = oPessoa.TpPes
        End With

		Do While Not rs.EOF
            ' A row whose date plus one day equals the stored reference date is the day before it.
            ' A day with several occurrences yields several rows, so this check and its write can
            ' repeat for the same day.
            dData1 = CStr(CDate(rs.Fields("DataMarcada").Value).AddDays(1).ToShortDateString)
            If dDataInterjornada = dData1 Then
                cTEInt = 0
                ' The previous day's last exit is the first nonzero value from T6Saida down to
                ' T1Saida, where "0000" marks an empty slot.
                If rs.Fields("T6Saida").Value <> "0000" Then
                    cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T6Saida").Value)
                Else
                    If rs.Fields("T5Saida").Value <> "0000" Then
                        cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T5Saida").Value)
                    Else
                        If rs.Fields("T4Saida").Value <> "0000" Then
                            cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T4Saida").Value)
                        Else
                            If rs.Fields("TESaida").Value <> "0000" Then
                                cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("TESaida").Value)
                            Else
                                If rs.Fields("T2Saida").Value <> "0000" Then
                                    cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T2Saida").Value)
                                Else
                                    If rs.Fields("T1Saida").Value <> "0000" Then
                                        cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' ------------------------------------------
                '   I N T E R J O R N A D A
                ' -------------------------------------------
                If cTEInt = 0 Then
                    ' Without an exit on the previous day or a mark on the reference day there is
                    ' no gap to measure.
                    GoTo SeguinteIJ
                End If
                If bHoraEsco = 0 Then
                    GoTo SeguinteIJ
                End If
                ' The 1440 wrap treats the values as minutes of the day. Exit 19:30 (1170), start
                ' 07:00 (420) and bT1E 90 give 270 + 420 - 90 = 600. The else branch covers an
                ' exit earlier on the clock than the start.
                If cTEInt > bHoraEsco Then
                    hhmm = ((1440 - cTEInt) + bHoraEsco) - bT1E
                Else
                    hhmm = ((bHoraEsco - cTEInt) - bT1E)
                End If
                ' Soma nova ocorrencia
                If hhmm <= 660 And hhmm > 0 Then
                    ' ValorOcorrencia reduces to the full rest gap minus 660. With the numbers
                    ' above, 90 - (660 - 600) = 30, the same as 690 - 660. Because hhmm is at most
                    ' 660, the value never exceeds bT1E.
                    oOco.Indice = cIndiceInterjornada
                    oOco.CodOcorrencia = crEnumOcorrenciaPonto.crHorasAtraso
                    oOco.ValorOcorrencia = bT1E - (660 - hhmm)
                    ' A zero or negative result deletes any existing lateness occurrence instead
                    ' of storing it.
                    If oOco.ValorOcorrencia <= 0 Then
                        oCP.RemoveOcorrencia(oOco)
                    Else
                        oCP.GravaOcorrencia(oOco, 0)
                    End If
                End If
            End If
SeguinteIJ:
            ' Each code-3 row replaces the previous reference, so consecutive reference days chain
            ' as the loop moves back in time.
            If rs.Fields("CodOcorrencia").Value = 3 Then
                bT1E = rs.Fields("ValorOcorrencia").Value
                dDataInterjornada = rs.Fields("DataMarcada").Value
                cIndiceInterjornada = rs.Fields("Indice").Value
                Competencia = rs.Fields("Competencia").Value
                oOco.Competencia = rs.Fields("Competencia").Value
                bHoraEsco = 0
                ' These assignments run in order, so T1Entrada wins when present, then T1Saida,
                ' then T2Entrada; all three empty leaves 0, which makes the comparison skip.
                If rs.Fields("T2Entrada").Value <> "0000" Then
                    bHoraEsco = oCadHor.ConvHora2Inteiro(rs.Fields("T2Entrada").Value)
                End If
                If rs.Fields("T1Saida").Value <> "0000" Then
                    bHoraEsco = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
                End If
                If rs.Fields("T1Entrada").Value <> "0000" Then
                    bHoraEsco = oCadHor.ConvHora2Inteiro(rs.Fields("T1Entrada").Value)
                End If
                cTEInt = 0
                If rs.Fields("T6Saida").Value <> "0000" Then
                    cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T6Saida").Value)
                Else
                    If rs.Fields("T5Saida").Value <> "0000" Then
                        cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T5Saida").Value)
                    Else
                        If rs.Fields("T4Saida").Value <> "0000" Then
                            cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T4Saida").Value)
                        Else
                            If rs.Fields("TESaida").Value <> "0000" Then
                                cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("TESaida").Value)
                            Else
                                If rs.Fields("T2Saida").Value <> "0000" Then
                                    cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T2Saida").Value)
                                Else
                                    If rs.Fields("T1Saida").Value <> "0000" Then
                                        cTEInt = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' -------------------------------------------
                '  INTERJORNADA
                ' -------------------------------------------
                hhmm = 0
            End If
			rs.MoveNext()
		Loop 
		
Sair:
		' Both the normal path and the error path end here, closing the recordset only if it is
		' open.
		If Not rs Is Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
		Exit Sub
		
erro: 
		' A result of 5 from the error dialog resumes at the statement after the one that failed;
		' any other answer abandons the loop and closes the recordset.
		nRes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sGeraInterjornadaEQUILIBRIO_Dig", 0)
        If nRes = 5 Then
            Resume Next
        End If
        Resume Sair

    End Sub

End Class
