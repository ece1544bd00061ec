' Fills the per-workstation working table CPA_REL_JORNADA for one competence, in two passes over
' the same joined person, badge and punch-image tables. The first pass sums occurrences with codes
' 8, 9, 10 and 11 per person, competence and index, and keeps only groups whose sum exceeds 120.
' The second pass reads occurrence codes 58 and 65 row by row. Both passes apply the same screen
' filters, and each result row becomes an Insert or an Update keyed by NroEstacao, CodPessoa,
' Competencia and Indice. Because pass one runs first, pass two's Update branch finds rows pass
' one inserted and only changes Aux1, so their Excesso stays intact.
Partial Class F77RelJornada
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' The competence comes from mskCompet through Val. If the second abrangência option is set,
    ''' only the logged-in company is included. A nonzero lCodPessoa limits the query to that one
    ''' person and ignores the lists. Otherwise the filial, lotação and cargo lists filter only when
    ''' some, but not all, items are selected. A filial item contributes Val of its first 4
    ''' characters, so "0003 - Centro" becomes 3. Lotação items use their first 17 characters and
    ''' cargo items their first 8, trimmed and quoted. In each row, exit time is the first
    ''' non-"0000" value among T6Saida, T5Saida, T4Saida, TESaida, T2Saida and T1Saida, or 0 if all
    ''' are "0000". Entry time is T1Entrada. In pass one the excess is the sum minus 120, so a sum
    ''' of 150 gives 30. A sum of exactly 120 is excluded by the HAVING clause. Existing rows are
    ''' updated in place rather than deleted first.
    ''' </summary>
    Sub sGeraCIPLAN()

10000:  On Error GoTo TrataErro

10005:  Dim sSQL As String = ""
10010:
10015:  Dim sCodFil As String = ""
10020:  Dim sSQLTMP As String = ""
10025:
10030:  Dim rsTMP As ADODB.Recordset
10035:  Dim rsRel As ADODB.Recordset
10040:  Dim y As Short
10045:  Dim Z As Integer
10050:  Dim EHCLT As Short
10055:  Dim SApoio As Short
10060:  Dim EST As Short
10065:  Dim iPasso As Integer
10070:
10075:  Dim oContar As Integer

10080:  sSQL = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada,"
10085:  sSQL = sSQL & " T1Entrada, T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, "
10090:  sSQL = sSQL & " CPA_OCORRENCIA_PONTO.Competencia, CodHorario, Ciclo,CPA_OCORRENCIA_PONTO.indice, sum(ValorOcorrencia) as total"
10095:  sSQL = sSQL & " From CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, Filial, PESSOA_FISICA, PESSOA_FUNC, LOTACAO, Empresa, CPA_OCORRENCIA_PONTO"
10100:  sSQL = sSQL & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
10105:  sSQL = sSQL & " AND CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
10110:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
10115:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
10120:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
10125:  sSQL = sSQL & " AND PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
10130:  sSQL = sSQL & " AND PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
10135:  sSQL = sSQL & " AND FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"
10140:  sSQL = sSQL & " AND CPA_OCORRENCIA_PONTO.Competencia= " & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
10145:  If optAbrangencia(1).Value Then
10150:      sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CR77LibLogin.hsis.CodEmpresa, "'", "''") & "'"
10155:  End If
10160:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa=CPA_IMAGEM_PONTO.CodPessoa"
10165:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Competencia=CPA_IMAGEM_PONTO.Competencia"
10170:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Indice=CPA_IMAGEM_PONTO.Indice"
10175:  sSQL = sSQL & " and (CodOcorrencia = 8"
10180:  sSQL = sSQL & " or CodOcorrencia = 9"
10185:  sSQL = sSQL & " or CodOcorrencia = 10"
10190:  sSQL = sSQL & " or CodOcorrencia = 11)"
10195:  If lCodPessoa <> 0 Then
10200:      sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa = " & lCodPessoa
10205:  Else
10210:      sCodFil = ""
10215:      If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
10220:          For y = 0 To lstFilial.ListCount - 1
10225:              If lstFilial.Selected(y) Then
10230:                  sCodFil = sCodFil & Val(Microsoft.VisualBasic.Left(lstFilial.List(y), 4)) & ","
10235:              End If
10240:          Next y
10245:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10250:          sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sCodFil & ")"
10255:      End If
10260:      sCodFil = ""
10265:      If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
10270:          For y = 0 To lstLotacao.ListCount - 1
10275:              If lstLotacao.Selected(y) Then
10280:                  sCodFil = sCodFil & "'" & Replace(Trim(Microsoft.VisualBasic.Left(lstLotacao.List(y), 17)), "'", "''") & "',"
10285:              End If
10290:          Next y
10295:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10300:          sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodFil & ")"
10305:      End If
10310:      sCodFil = ""
10315:      If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
10320:          For y = 0 To LstCargo.ListCount - 1
10325:              If LstCargo.Selected(y) Then
10330:                  sCodFil = sCodFil & "'" & Replace(Trim(Microsoft.VisualBasic.Left(LstCargo.List(y), 8)), "'", "''") & "',"
10335:              End If
10340:          Next y
10345:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10350:          sSQL = sSQL & " AND PESSOA_FUNC.pfuCodPessoa IN (SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodCargo IN (" & sCodFil & "))"
10355:      End If
10360:  End If
10365:  sSQL = sSQL & " group by CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada,"
10370:  sSQL = sSQL & " T1Entrada , T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, CPA_OCORRENCIA_PONTO.Competencia, "
10375:  sSQL = sSQL & " CodHorario, Ciclo, CPA_OCORRENCIA_PONTO.indice"
10380:  sSQL = sSQL & " Having Sum(ValorOcorrencia) > 120"

10385:  rsTMP = CR77LibLogin.hsis.BDConexao.Execute(sSQL, , 0)
10390:  If Not rsTMP.EOF Then
            ' The first query returned at least one row, so the count below is at least 1 and the
            ' division cannot be by zero. Connection.Execute gives a forward-only recordset, so
            ' after counting, the same SQL runs again to start from the first row. For example, 4
            ' rows give a step of 25, and progress goes 25, 50, 75, 100. With 3 rows the step is
            ' 33 and progress goes 33, 66, 100.
            bAchou = True
10395:      oContar = 0
10400:      Do While Not rsTMP.EOF
10405:          oContar = oContar + 1
10410:          rsTMP.MoveNext()
10415:      Loop
10420:      iPasso = CInt(100 / oContar)
10425:      Z = 0
10428:      rsTMP.Close()
10430:      rsTMP = CR77LibLogin.hsis.BDConexao.Execute(sSQL, , 0)
10435:      Do While Not rsTMP.EOF
10440:          Z = Z + 1
                ' processado
10445:          CR77Lib.oProgresso.CR_SetProgresso("Processando...", Z * 100 \ oContar)

10450:          EHCLT = 0
10455:          If rsTMP.Fields("T6Saida").Value <> "0000" Then
10460:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T6Saida").Value)
10465:          ElseIf rsTMP.Fields("T5Saida").Value <> "0000" Then
10470:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T5Saida").Value)
10475:          ElseIf rsTMP.Fields("T4Saida").Value <> "0000" Then
10480:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T4Saida").Value)
10485:          ElseIf rsTMP.Fields("TESaida").Value <> "0000" Then
10490:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("TESaida").Value)
10495:          ElseIf rsTMP.Fields("T2Saida").Value <> "0000" Then
10500:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T2Saida").Value)
10505:          ElseIf rsTMP.Fields("T1Saida").Value <> "0000" Then
10510:              EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T1Saida").Value)
10515:          End If
10520:          SApoio = 0
10525:          SApoio = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T1Entrada").Value)
10530:          EST = Val(0 & rsTMP.Fields("Total").Value) - 120 '<--- Valor das ocorrencias ja somado 
10535:          sSQL = "select * from CPA_REL_JORNADA "
10540:          sSQL = sSQL & " Where NroEstacao = " & CR77LibLogin.hsis.NroEstacao
10545:          sSQL = sSQL & " and CodPessoa = " & rsTMP.Fields("CodPessoa").Value
10550:          sSQL = sSQL & " and Competencia = " & rsTMP.Fields("Competencia").Value
10555:          sSQL = sSQL & " and INDICE = " & rsTMP.Fields("Indice").Value
10560:          rsRel = CR77LibLogin.hsis.BDConexao.Execute(sSQL, , 0)

10565:          If rsRel.EOF Then
10570:              sSQLTMP = "Insert into CPA_REL_JORNADA values (" & CR77LibLogin.hsis.NroEstacao & "," & rsTMP.Fields("CodPessoa").Value & "," & rsTMP.Fields("Competencia").Value & "," & rsTMP.Fields("Indice").Value & ","
10575:              sSQLTMP = sSQLTMP & CR77Lib.oLib.CR_FormatData(rsTMP.Fields("DataMarcada").Value, CR77LibLogin.hsis.BDClasse) & ","
10580:              sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(SApoio, ":") & "',"
10585:              sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(EHCLT, ":") & "',"
10590:              sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(EST, ":") & "','00:00',"
10595:              sSQLTMP = sSQLTMP & "'')"
10600:          Else
10605:              sSQLTMP = "Update CPA_REL_JORNADA set Excesso = '" & oCadHor.ConvInt2Hora(EST, ":") & "'"
10610:              sSQLTMP = sSQLTMP & " Where NroEstacao = " & CR77LibLogin.hsis.NroEstacao
10615:              sSQLTMP = sSQLTMP & " and CodPessoa = " & rsTMP.Fields("CodPessoa").Value
10620:              sSQLTMP = sSQLTMP & " and Competencia = " & rsTMP.Fields("Competencia").Value
10625:              sSQLTMP = sSQLTMP & " and INDICE = " & rsTMP.Fields("Indice").Value
10630:          End If
10632:          rsRel.Close()
10635:          CR77LibLogin.hsis.BDConexao.Execute(sSQLTMP)
10640:          rsTMP.MoveNext()


10645:      Loop
10648:      rsTMP.Close()
10650:  End If

10655:  sSQL = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada,"
10660:  sSQL = sSQL & " T1Entrada, T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, "
10665:  sSQL = sSQL & " CPA_OCORRENCIA_PONTO.Competencia, CodHorario, Ciclo,CPA_OCORRENCIA_PONTO.indice, ValorOcorrencia"
10670:  sSQL = sSQL & " From CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, Filial, PESSOA_FISICA, PESSOA_FUNC, LOTACAO, Empresa, CPA_OCORRENCIA_PONTO"
10675:  sSQL = sSQL & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
10680:  sSQL = sSQL & " AND CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
10685:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
10690:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
10695:  sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
10700:  sSQL = sSQL & " AND PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
10705:  sSQL = sSQL & " AND PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
10710:  sSQL = sSQL & " AND FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"
10715:  sSQL = sSQL & " AND CPA_OCORRENCIA_PONTO.Competencia= " & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
10720:  If optAbrangencia(1).Value Then
10725:      sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CR77LibLogin.hsis.CodEmpresa, "'", "''") & "'"
10730:  End If
10735:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa=CPA_IMAGEM_PONTO.CodPessoa"
10740:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Competencia=CPA_IMAGEM_PONTO.Competencia"
10745:  sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.Indice=CPA_IMAGEM_PONTO.Indice"
10750:  sSQL = sSQL & " and (CodOcorrencia = 58 or CodOcorrencia = 65)"
10755:  If lCodPessoa <> 0 Then
10760:      sSQL = sSQL & " and CPA_OCORRENCIA_PONTO.CodPessoa = " & lCodPessoa
10765:  Else
10770:      sCodFil = ""
10775:      If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
10780:          For y = 0 To lstFilial.ListCount - 1
10785:              If lstFilial.Selected(y) Then
10790:                  sCodFil = sCodFil & Val(Microsoft.VisualBasic.Left(lstFilial.List(y), 4)) & ","
10795:              End If
10800:          Next y
10805:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10810:          sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sCodFil & ")"
10815:      End If
10820:      sCodFil = ""
10825:      If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
10830:          For y = 0 To lstLotacao.ListCount - 1
10835:              If lstLotacao.Selected(y) Then
10840:                  sCodFil = sCodFil & "'" & Replace(Trim(Microsoft.VisualBasic.Left(lstLotacao.List(y), 17)), "'", "''") & "',"
10845:              End If
10850:          Next y
10855:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10860:          sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodFil & ")"
10865:      End If
10870:      sCodFil = ""
10875:      If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
10880:          For y = 0 To LstCargo.ListCount - 1
10885:              If LstCargo.Selected(y) Then
10890:                  sCodFil = sCodFil & "'" & Replace(Trim(Microsoft.VisualBasic.Left(LstCargo.List(y), 8)), "'", "''") & "',"
10895:              End If
10900:          Next y
10905:          sCodFil = Microsoft.VisualBasic.Left(sCodFil, VBLibrary.VB6Methods.Len6(sCodFil) - 1)
10910:          sSQL = sSQL & " AND PESSOA_FUNC.pfuCodPessoa IN (SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodCargo IN (" & sCodFil & "))"
10915:      End If
10920:  End If
10925:  sSQL = sSQL & " order by CPA_IMAGEM_PONTO.CODPESSOA"

10930:  rsTMP = CR77LibLogin.hsis.BDConexao.Execute(sSQL, , 0)
10935:  If rsTMP.EOF Then
            ' No code 58 or 65 rows matched, so the second loop is skipped. bAchou is not cleared
            ' here, so it stays True if pass one found rows. The same exit label is then reached
            ' as after a normal finish.
            GoTo TrataFim
        Else
            ' Flags that this run produced report data. The flag is set on the same condition in
            ' both passes, so either pass alone is enough. This pass has no progress bar because
            ' only the first pass counts its rows. Rows here are not grouped, so a person with
            ' both a 58 and a 65 occurrence on one index is seen twice. The first row inserts and
            ' the second takes the Update branch, overwriting Aux1 with its own value.
            bAchou = True
        End If
10940:  Do While Not rsTMP.EOF

10945:      EHCLT = 0
10950:      If rsTMP.Fields("T6Saida").Value <> "0000" Then
10955:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T6Saida").Value)
10960:      ElseIf rsTMP.Fields("T5Saida").Value <> "0000" Then
10965:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T5Saida").Value)
10970:      ElseIf rsTMP.Fields("T4Saida").Value <> "0000" Then
10975:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T4Saida").Value)
10980:      ElseIf rsTMP.Fields("TESaida").Value <> "0000" Then
10985:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("TESaida").Value)
10990:      ElseIf rsTMP.Fields("T2Saida").Value <> "0000" Then
10995:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T2Saida").Value)
11000:      ElseIf rsTMP.Fields("T1Saida").Value <> "0000" Then
11005:          EHCLT = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T1Saida").Value)
11010:      End If
11015:      SApoio = 0
11020:      SApoio = oCadHor.ConvHora2Inteiro(rsTMP.Fields("T1Entrada").Value)
11025:      sSQL = "select * from CPA_REL_JORNADA "
11030:      sSQL = sSQL & " Where NroEstacao = " & CR77LibLogin.hsis.NroEstacao
11035:      sSQL = sSQL & " and CodPessoa = " & rsTMP.Fields("CodPessoa").Value
11040:      sSQL = sSQL & " and Competencia = " & rsTMP.Fields("Competencia").Value
11045:      sSQL = sSQL & " and INDICE = " & rsTMP.Fields("Indice").Value
11050:      rsRel = CR77LibLogin.hsis.BDConexao.Execute(sSQL, , 0)
11055:      If rsRel.EOF Then
11060:          sSQLTMP = "Insert into CPA_REL_JORNADA values (" & CR77LibLogin.hsis.NroEstacao & "," & rsTMP.Fields("CodPessoa").Value & "," & rsTMP.Fields("Competencia").Value & "," & rsTMP.Fields("Indice").Value & ","
11065:          sSQLTMP = sSQLTMP & CR77Lib.oLib.CR_FormatData(rsTMP.Fields("DataMarcada").Value, CR77LibLogin.hsis.BDClasse) & ","
11070:          sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(SApoio, ":") & "',"
11075:          sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(EHCLT, ":") & "',"
11080:          sSQLTMP = sSQLTMP & "'00:00',"
11085:          sSQLTMP = sSQLTMP & "'00:00',"
11090:          sSQLTMP = sSQLTMP & "'" & oCadHor.ConvInt2Hora(rsTMP.Fields("ValorOcorrencia").Value, ":") & "')"
11095:      Else
11100:          sSQLTMP = "Update CPA_REL_JORNADA set Aux1 = '" & oCadHor.ConvInt2Hora(rsTMP.Fields("ValorOcorrencia").Value, ":") & "'"
11105:          sSQLTMP = sSQLTMP & " Where NroEstacao = " & CR77LibLogin.hsis.NroEstacao
11110:          sSQLTMP = sSQLTMP & " and CodPessoa = " & rsTMP.Fields("CodPessoa").Value
11115:          sSQLTMP = sSQLTMP & " and Competencia = " & rsTMP.Fields("Competencia").Value
11120:          sSQLTMP = sSQLTMP & " and INDICE = " & rsTMP.Fields("Indice").Value
11125:      End If
11127:      rsRel.Close()
11130:      CR77LibLogin.hsis.BDConexao.Execute(sSQLTMP)
11135:      rsTMP.MoveNext()
11140:  Loop
11142:  rsTMP.Close()
11145:
' Single exit point. Execution reaches it by falling through after the second loop, by the GoTo
' when the second query is empty, or from the error handler's Resume TrataFim. Recordsets are
' closed inline after each loop, not here. A jump that lands here from an error raised mid-loop
' leaves rsTMP and rsRel as they were.
TrataFim:
11150:  Exit Sub

11155:
' Any runtime error in the routine lands here. CR_ExibeErros receives the error number and text,
' the value 16, and a label built from the method name and Erl. Erl is the numeric line label of
' the failing statement, which is why every statement carries a label. The returned value,
' converted with CShort, picks what happens next. Any result other than 5 falls through to Resume
' TrataFim, which abandons the rest of the run and leaves any rows already written to
' CPA_REL_JORNADA in place.
TrataErro:
11160:  Select Case CShort(CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sGeraCIPLAN Lin.: " & Erl, 0))
            ' A return value of 5 continues with the statement after the one that failed. Inside a
            ' loop, this means a failed Insert or Update for one person is skipped, and processing
            ' goes on with MoveNext and the next row. A failure while building the query or
            ' opening a recordset also continues, with whatever state the variables hold at that
            ' point.
            Case 5 ' resume next
11165:          Resume Next
        End Select
11170:  Resume TrataFim
11175:  Resume

    End Sub
End Class
