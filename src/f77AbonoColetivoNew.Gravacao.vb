Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRLib80

Partial Friend Class f77AbonoColetivoNew
    Inherits VB6Form

    ''' <summary>
    ''' Saves a collective allowance for each selected line of ListMarcacao, reading the line by
    ''' fixed columns: the date in the first ten characters, the original code at 60, its
    ''' description at 65, the quantity at 88 and the person at 122. For each line it records the
    ''' allowing code, keeps the uncovered balance under the original code or deletes that code,
    ''' sets the justification in CPA_AFDT_TR2, redoes the rest-day loss when GeraPerdaDSR is 1 and
    ''' saves an audit row. Example: a quantity of 05:00 with an allowance of 03:00 leaves the
    ''' difference under the original code, while 02:00 clamps the difference to 0, so only 02:00 is
    ''' allowed and the original code is deleted.
    ''' </summary>
    Private Sub cmdSalva_Click() Handles cmdSalva.Click
10000:  On Error GoTo LeErro
10005:  Dim oAFDT As New o77DiaOcorrencia
10010:  Dim oCOpa As New o77CartaoPonto
10015:  Dim lFIndice As Integer
10020:  Dim lPerc As Single
10025:  Dim lCont As Integer
10030:  Dim Matricula As Integer
10035:  Dim mSigla As String = ""
10040:  Dim DataMarcacao As String = ""
10045:  Dim mGuardaGrupoO As String = ""
10050:  Dim mGuardaGrupo As String = ""
10055:  Dim mGuardaFiltalHorario As Short
10060:  Dim HDFormatado As String = ""
10065:  Dim shdrTotal As Short
10070:  Dim mGrava As Short
10075:  Dim lQtdMarca As Integer
10080:  'Comandos SQL acumulados para execução em lote
10085:  Dim mIF As String = ""
10090:  Dim mSQL As String = ""
10095:  Dim sSQL As String = ""
10100:  With oCOpa
10105:      .BDClasse = HSIS.BDClasse
10110:      SetaConexao(.BDConexao)
10115:  End With

10120:  If L_LIB.fVerificaCompetencia(ByVal6(CRBiblioteca.GetTextBoxValue(txCompetencia)), 0) = False Then
10125:      MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
10130:      GoTo SaiNaHora
10135:  End If

10140:  If Not IsNumeric6(txValorAbono.Text) Then
10145:      MsgBox6("Falta o valor abonado", vbCritical, "crítica")
10150:      Exit Sub
10155:  End If

10160:  If lblJustificativa.Caption = "" Then
10165:      MsgBox6("Falta a justificativa de abono!", vbCritical, "crítica")
10170:      Exit Sub
10175:  End If

10180:  If lblCodOA.Caption = "" Then
10185:      MsgBox6("Selecione uma Ocorrência Abonadora!", vbCritical, "crítica")
10190:      Exit Sub
10195:  End If

10200:  mIF = ""
10205:  mSQL = ""
10210:  lSeq = CR77Lib.oModObj.f77SequenciaGenerica("CPA_AUDITA_ABONO", "caaIndex")

10215:  MousePointer = VBRUN.MousePointerConstants.vbHourglass
10220:  lQtdMarca = 0
10225:  For lCont = 0 To ListMarcacao.ListCount - 1
10230:      If ListMarcacao.Selected(lCont) = True Then
10235:          lQtdMarca = lQtdMarca + 1
10240:      End If
10245:  Next lCont

10250:  If lQtdMarca > 0 Then
10255:      lPerc = 100 / lQtdMarca
10260:      lFIndice = 0
10265:  End If

10270:  With CR77Lib.oProgresso
10275:      .CR_iPermiteInterromper = False
10280:      .CR_iTituloJanela = "Processando"
10285:      .CR_iTituloProcesso = "Abonamento Coletivo"
10290:  End With

10295:  For lCont = 0 To ListMarcacao.ListCount - 1
10300:      If ListMarcacao.Selected(lCont) = True Then
10305:          lFIndice = lFIndice + 1
10310:          CR77Lib.oProgresso.CR_SetProgresso("Registros " & CStr(lFIndice) & "/" & CStr(lQtdMarca), CShort(lFIndice * lPerc))
                'Finaliza a marcação e atribuição da ocorrência ao dia
                'Calcula a quantidade em decimal para pagamento - saco de areia
10315:          shdrTotal = oCadHor.ConvQH2Inteiro(CDbl(Trim(Mid(ListMarcacao.List(lCont), 88, 5))), False) - oCadHor.ConvQH2Inteiro(CDbl(txValorAbono.Text), False)
10320:          If shdrTotal < 0 Then
10325:              shdrTotal = 0
10330:          End If

10335:          mGrava = 1
10340:          If chkSubstitui.Value = VBRUN.CheckBoxConstants.vbChecked Then
10345:              mGrava = 0 '-> Não grava as marcações
10350:          End If

10355:          With oAFDT
10360:              .CodPessoa = Trim(Mid(ListMarcacao.List(lCont), 122, 10))
10365:              .Competencia = CType(CRBiblioteca.GetTextBoxValue(txCompetencia), Integer)
10370:              .Indice = Oper.GetIndice(VB.Left(ListMarcacao.List(lCont), 10))
10375:              .CodOcorrencia = lblCodOA.Caption
10380:              If shdrTotal = 0 Then
10385:                  .ValorOcorrencia = oCadHor.ConvQH2Inteiro(CDbl(Trim(Mid(ListMarcacao.List(lCont), 88, 5))), False)
10390:              Else
10395:                  .ValorOcorrencia = oCadHor.ConvQH2Inteiro(CDbl(txValorAbono.Text), False)
10400:              End If
10405:              HDFormatado = .ValorOcorrencia
10410:              .ValorAbonado = 1
10415:              .Justificativa = lblJustificativa.Caption
                    ' The person type is the last two characters of the list line and the union is
                    ' characters 132 to 134, so any change to the line layout must keep both at
                    ' those positions.
                    .TpPessoa = VB.Right(ListMarcacao.List(lCont), 2)
                    ' This same union text is later passed to sGeraDSR_AbnCol as the union whose
                    ' rest-day absence codes are checked for the line.
                    .Sindicato = Trim(Mid(ListMarcacao.List(lCont), 132, 3))
10420:          End With
                'Novas asssinaturas do Método GravaOcorrencia
10425:          oCOpa.GravaOcorrencia(oAFDT, mGrava)

10430:          With oAFDT
10435:              .CodPessoa = Trim(Mid(ListMarcacao.List(lCont), 122, 10))
10440:              .Competencia = CType(CRBiblioteca.GetTextBoxValue(txCompetencia), Integer)
10445:              .Indice = Oper.GetIndice(VB.Left(ListMarcacao.List(lCont), 10))
10450:              .CodOcorrencia = Trim(Mid(ListMarcacao.List(lCont), 60, 3))
10455:              .ValorOcorrencia = shdrTotal
10460:              .ValorAbonado = 1
                    ' The same object is reused for the original code. Every field set for the
                    ' allowing record is overwritten here and the justification is blanked, so no
                    ' value from the first record carries into this one.
                    .TpPessoa = VB.Right(ListMarcacao.List(lCont), 2)
                    .Sindicato = Trim(Mid(ListMarcacao.List(lCont), 132, 3))
                    'Vários abonos
10465:              .Justificativa = ""
10470:          End With

10475:          If shdrTotal > 0 Then
10480:              oCOpa.GravaOcorrencia(oAFDT, 0)
10485:          Else
10490:              sSQL = "DELETE FROM CPA_OCORRENCIA_PONTO"
10495:              sSQL = sSQL & " WHERE CodPessoa = " & oAFDT.CodPessoa
10500:              sSQL = sSQL & " AND Competencia = " & oAFDT.Competencia
10505:              sSQL = sSQL & " AND Indice = " & oAFDT.Indice
10510:              sSQL = sSQL & " AND CodOcorrencia = " & oAFDT.CodOcorrencia
10515:              If HSIS.BDClasse = 1 Or HSIS.BDClasse = 2 Then
10520:                  mIF = mIF & sSQL & ";"
10525:              Else
10530:                  HSIS.BDConexao.Execute(sSQL)
10535:              End If
10540:              If Len6(mIF) > 11000 Then
10545:                  mSQL = ""
10550:                  If HSIS.BDClasse = 1 Then
10555:                      mSQL = "BEGIN " & mIF & " END;"
10560:                  Else
10565:                      mSQL = mIF
10570:                  End If
10575:                  HSIS.BDConexao.Execute(mSQL)
10580:                  mIF = ""
10585:              End If

10590:              If L_LIB.oRegParam.ExcluiOcor34 = 1 Then
10595:                  If Trim(Mid(ListMarcacao.List(lCont), 60, 3)) = "6" Then 'se o abono for de Faltas esta ocorrencia eh feita
10600:                      oAFDT.CodOcorrencia = crEnumOcorrenciaPonto.crNroDiasFalta
10605:                      sSQL = "DELETE FROM CPA_OCORRENCIA_PONTO"
10610:                      sSQL = sSQL & " WHERE CodPessoa = " & oAFDT.CodPessoa
10615:                      sSQL = sSQL & " AND Competencia = " & oAFDT.Competencia
10620:                      sSQL = sSQL & " AND Indice = " & oAFDT.Indice
10625:                      sSQL = sSQL & " AND CodOcorrencia = " & oAFDT.CodOcorrencia
10630:                      If HSIS.BDClasse = 1 Or HSIS.BDClasse = 2 Then
10635:                          mIF = mIF & sSQL & ";"
10640:                      Else
10645:                          HSIS.BDConexao.Execute(sSQL)
10650:                      End If
10655:                      If Len6(mIF) > 11000 Then
10660:                          mSQL = ""
10665:                          If HSIS.BDClasse = 1 Then
10670:                              mSQL = "BEGIN " & mIF & " END;"
10675:                          Else
10680:                              mSQL = mIF
10685:                          End If
10690:                          HSIS.BDConexao.Execute(mSQL)
10695:                          mIF = ""
10700:                      End If
10705:                  End If
10710:              End If
10715:          End If
10720:          sSQL = "UPDATE CPA_AFDT_TR2 SET Motivo = '" & Replace(lblJustificativa.Caption, "'", "''") & "'"
10725:          sSQL = sSQL & " WHERE Competencia = " & CRBiblioteca.GetTextBoxValue(txCompetencia)
10730:          sSQL = sSQL & " AND DataMarcacao = " & CR77Lib.oLib.CR_FormatData(VB.Left(ListMarcacao.List(lCont), 10), HSIS.BDClasse)
10735:          sSQL = sSQL & " AND NroPIS = '" & CR77Lib.oModObj.CR_fBuscaPIS(Trim(Mid(ListMarcacao.List(lCont), 122, 10))) & "'"
10740:          If HSIS.BDClasse = 1 Or HSIS.BDClasse = 2 Then
10745:              mIF = mIF & sSQL & ";"
10750:          Else
10755:              HSIS.BDConexao.Execute(sSQL)
10760:          End If
10765:          If Len6(mIF) > 11000 Then
10770:              mSQL = ""
10775:              If HSIS.BDClasse = 1 Then
10780:                  mSQL = "BEGIN " & mIF & " END;"
10785:              Else
10790:                  mSQL = mIF
10795:              End If
10800:              HSIS.BDConexao.Execute(mSQL)
10805:              mIF = ""
10810:          End If

10815:          If L_LIB.oRegParam.GeraPerdaDSR = 1 Then
10820:              Matricula = oAFDT.CodPessoa
10825:              mSigla = Trim(Mid(ListMarcacao.List(lCont), 132, 3)) 'Sigla
10830:              DataMarcacao = VB.Left(ListMarcacao.List(lCont), 10)
10835:              mGuardaGrupoO = CR77Lib.oModObj.CR_f76GetCodHorario(oAFDT.CodPessoa)
10840:              mGuardaGrupo = BuscaGrupoHorario(CR77Lib.P_EmpHorar, mGuardaGrupoO)
10845:              mGuardaFiltalHorario = CR77Lib.oModObj.CR_fGetFilialPessoa(oAFDT.CodPessoa)
10850:              sGeraDSR_AbnCol(Matricula, mSigla, DataMarcacao, mGuardaGrupo, mGuardaGrupoO, mGuardaFiltalHorario)
10855:          End If

                'GRAVA O LOG DE ALTERAÇÕES
10860:          pSalvaLogAuditoriaAbonamento(ByVal6(oAFDT.CodPessoa), Trim(Mid(ListMarcacao.List(lCont), 60, 3)), Trim(Mid(ListMarcacao.List(lCont), 65, 20)), _
                    ByVal6(lblCodOA.Caption), ByVal6(lblOAbDescricao.Caption), Val(HDFormatado), lCodJust, ByVal6(lblJustificativa.Caption), VB.Left(ListMarcacao.List(lCont), 10))
10865:          lSeq = lSeq + 1
10875:      End If
10880:  Next lCont

10885:  If Len6(mIF) > 0 Then
10890:      mSQL = ""
10895:      If HSIS.BDClasse = 1 Then
10900:          mSQL = "BEGIN " & mIF & " END;"
10905:      Else
10910:          mSQL = mIF
10915:      End If
10920:      HSIS.BDConexao.Execute(mSQL)
10925:      mIF = ""
10930:  End If

10935:  Dim NPessoa As Integer = 0
10940:  For lCont = 0 To ListMarcacao.ListCount - 1
10945:      If ListMarcacao.Selected(lCont) = True Then
10950:          If NPessoa <> Trim(Mid(ListMarcacao.List(lCont), 122, 10)) Then
10955:              oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), CType(Trim(Mid(ListMarcacao.List(lCont), 122, 10)), Integer), "", "")
10960:              NPessoa = Trim(Mid(ListMarcacao.List(lCont), 122, 10))
10965:          End If
10970:      End If
10975:  Next lCont

10980:  SSTab1_Click(4)
10981:  CR77Lib.oAudit.CR_Registra("Abonamento Coletivo realizado " & txCompetencia.FormattedText & " Detalhes em Log do Abonamento Coletivo.")

10985:  MsgBox6("Abonamento Coletivo realizado com sucesso", vbInformation + vbOKOnly, "AVISO")

10990:
' Reached after a normal run, from the closed-competence check and, through LeErro, after any
' failure. Delete and update statements for database classes 1 and 2 are queued in mIF and sent
' once the text passes 11000 characters and again after the loop. This block sends whatever is
' still queued, wrapped in BEGIN ... END for class 1 only and joined by semicolons as they stand
' for class 2.
SaiNaHora:
        If Len6(mIF) > 0 Then
            mSQL = mIF
            mIF = ""
            If HSIS.BDClasse = 1 Then
                mSQL = "BEGIN " & mSQL & " END;"
            End If
            HSIS.BDConexao.Execute(mSQL)
        End If
10995:  CR77Lib.oProgresso.CR_Termina()

11000:  MousePointer = VBRUN.MousePointerConstants.vbArrow
11005:  Exit Sub

11010:
' Shows the error with the numbered label where it happened, read from Erl, then resumes at
' SaiNaHora so queued statements are sent, the progress window is closed and the pointer is
' restored.
LeErro:
11015:  CR77Lib.CR_s77ExibeMsg(Err, "Salva abono Coletivo Linha: " & Erl())
11020:  Resume SaiNaHora
11025:  Resume
    End Sub

    ''' <summary>
    ''' Builds one audit row in oAudAbono for an allowed line and saves it with Salva on each path
    ''' that completes. The union and person type stored for the original code are chosen by
    ''' matching vOcor in the order TipoAbragOcor sets, with the wildcards XXX and XX as the
    ''' fallback.
    ''' </summary>
    Private Sub pSalvaLogAuditoriaAbonamento(ByRef pCodPessoaAbonada As Integer, ByRef pCodOcorrencia As Integer, ByRef pDescOcorrencia As String, ByRef pCodOcorrenciaAb As Integer, ByRef pDescOcorrenciaAB As String, ByRef pValor As Integer, ByRef pCodJustificativa As Integer, ByRef pDescJustificativa As String, ByRef pDataAbonada As Object)
        Dim vMatricula As Integer
        Dim vNomePessoa As String = ""
        Dim vSigla As String = ""
        Dim vFilial As Short
        Dim sSQL As String = ""
        Dim vSiglaPessoa As String = ""
        Dim vTpPessoa As String = ""
        Dim vTpPessCond As String = ""
        Dim vCodLotacao As String = ""
        Dim vDescLotacao As String = ""
        Dim Ind As Short

        On Error GoTo LeErro

        'Verifica se tem algo parametrizado para alguma ocorrencia
        With oAudAbono
            Dim lRetOk As Short
            ' A non-zero return from CR_fGetDadosPessoa is treated as failure. Every person field
            ' is then blanked, so the audit row carries no partial person data.
            lRetOk = CR77Lib.oModObj.CR_fGetDadosPessoa(pCodPessoaAbonada, vMatricula, vNomePessoa, vFilial, vTpPessoa, vCodLotacao, vDescLotacao, vSigla)
            If lRetOk <> 0 Then
                vMatricula = 0
                vNomePessoa = ""
                vFilial = 0
                vTpPessoa = ""
                vCodLotacao = ""
                vDescLotacao = ""
                vSigla = ""
            End If

            .CodEmpresa = HSIS.CodEmpresa
            .Filial = vFilial
            ' The operation date and time are the machine's current date and time, stored as text.
            ' The allowed date is the first ten characters of the list line, reformatted day
            ' first.
            .DataOper = Format6(Today, "dd/mm/yyyy")
            .HoraOper = Format6(TimeOfDay, "HH:MM:SS")
            .DataAbonada = Format6(pDataAbonada, "dd/mm/yyyy")
            .Estacao = HSIS.NroEstacao
            .Competencia = Val(CRBiblioteca.GetTextBoxValue(txCompetencia))
            ' lSeq is shared with the caller and is only read here. The caller draws it from the
            ' CPA_AUDITA_ABONO sequence before its loop and increments it after each call, so the
            ' rows of one run get consecutive indexes.
            .Index = lSeq
            .CodUser = HSIS.UsrNome
            .NomeUser = lblNomeUser.Caption
            .TpPessAbonado = vTpPessoa
            .MatriculaAbonado = vMatricula
            .NomeAbonado = vNomePessoa
            .CodEmpLotac = CR77Lib.P_EmpLotac
            .CodLotacao = vCodLotacao
            .DescLotacao = vDescLotacao
            .CodOcorrOrig = pCodOcorrencia
            .DescOcorrOrig = pDescOcorrencia
            .CodOcorrDest = pCodOcorrenciaAb
            .DescOcorrDest = pDescOcorrenciaAB
            .ValorHora = pValor
            ' pValor is Val of HDFormatado in the caller, which is the ValorOcorrencia of the
            ' allowing record, so text and number describe the same amount.
            .ValorHoraTexto = oCadHor.ConvInt2Hora(pValor, ":") 'Para hh:mm
            .CodJustificativa = pCodJustificativa
            .Justificativa = pDescJustificativa
            .CodPessoa = pCodPessoaAbonada

            ' Matching uses the person's union and person type. After a failed lookup both are
            ' empty, so only entries with empty keys could match in the exact pass.
            vSiglaPessoa = vSigla
            vTpPessCond = .TpPessAbonado
            'Procura o sindicato e o tipo de pessoa
            For Ind = 1 To UBound6(vOcor)
                ' An exact match on code, union and person type wins. The scan starts at index 1,
                ' so an entry at index 0 is never examined by any of these loops.
                If pCodOcorrencia = vOcor(Ind).Ocor And vSiglaPessoa = vOcor(Ind).Sind And vTpPessCond = vOcor(Ind).TpPes Then
                    .CodSindOcorrOrig = vSiglaPessoa
                    .CodTpPessOcorrOrig = vTpPessCond
                    .Salva()
                    Exit Sub
                End If
            Next Ind
            ' Mode 0 widens the search to the person's union with any person type. If that also
            ' fails, the row is saved with XXX and XX without another lookup.
            If L_LIB.oRegParam.TipoAbragOcor = 0 Then
                'Procura o sindicato com qualquer tipo de pessoa "XX"
                For Ind = 1 To UBound6(vOcor)
                    If pCodOcorrencia = vOcor(Ind).Ocor And vSiglaPessoa = vOcor(Ind).Sind And vOcor(Ind).TpPes = "XX" Then
                        .CodSindOcorrOrig = vSiglaPessoa
                        .CodTpPessOcorrOrig = "XX"
                        .Salva()
                        Exit Sub
                    End If
                Next Ind
                'Sindicato não existe
                .CodSindOcorrOrig = "XXX"
                ' XXX in the union and XX in the person type are the wildcard pair, the same
                ' convention BuscaFaltasAtrasos matches against.
                .CodTpPessOcorrOrig = "XX"
                .Salva()
            Else
                ' Mode 1 widens instead to any union with the person's own type. Any other mode
                ' value goes to the database query below.
                If L_LIB.oRegParam.TipoAbragOcor = 1 Then
                    'Sindicato QUALQUER "XXX" Tipo Pessoa igual no parametro
                    For Ind = 1 To UBound6(vOcor)
                        If pCodOcorrencia = vOcor(Ind).Ocor And vOcor(Ind).Sind = "XXX" And vTpPessCond = vOcor(Ind).TpPes Then
                            .CodSindOcorrOrig = "XXX"
                            .CodTpPessOcorrOrig = vTpPessCond
                            .Salva()
                            Exit Sub
                        End If
                    Next Ind
                    'Sindicato Tipo Pessoa QUALQUER
                    .CodSindOcorrOrig = "XXX"
                    .CodTpPessOcorrOrig = "XX"
                    .Salva()
                    Exit Sub
                Else
                    ' Looks up the code under the union that CR_fBuscaLotPonto returns for the
                    ' person's lotação code, with type XX. The result only decides which union is
                    ' stored.
                    sSQL = ""
                    sSQL = sSQL & " SELECT Codigo FROM CPA_OCORRENCIA"
                    sSQL = sSQL & " WHERE Codigo = " & pCodOcorrencia
                    sSQL = sSQL & " AND Sindicato = '" & CR77Lib.oModObj.CR_fBuscaLotPonto(CR77Lib.oModObj.CR_fGetCodLotPessoa(pCodPessoaAbonada)) & "'"
                    sSQL = sSQL & " AND TpPessoa = 'XX'"
                    Dim vRs As ADODB.Recordset
                    vRs = HSIS.BDConexao.Execute(sSQL, , 0)

                    ' If a row is found, that union is stored with XX. If none is found, both
                    ' wildcards are stored. Either way Salva runs once, after the recordset is
                    ' closed.
                    If Not vRs.EOF Then
                        'Sindicato da Lotação e Ocorrencia para todos os tipos
                        .CodSindOcorrOrig = CR77Lib.oModObj.CR_fBuscaLotPonto(CR77Lib.oModObj.CR_fGetCodLotPessoa(pCodPessoaAbonada))
                        .CodTpPessOcorrOrig = "XX"
                    Else
                        'Deu tudo errado
                        .CodSindOcorrOrig = "XXX"
                        .CodTpPessOcorrOrig = "XX"
                    End If
                    vRs.Close()
                    .Salva()
                End If
            End If
        End With
' Errors, including a failing Salva, end here with no message. The caller's loop carries on, and
' that line may then have no audit row.
Sai:
        Exit Sub
LeErro:
        Resume Sai
    End Sub

    ''' <summary>
    ''' Reports whether a table can be queried by running SELECT * FROM on the given name and
    ''' discarding the result. Any error, not only a missing table, yields False, and the name goes
    ''' into the SQL as given.
    ''' </summary>
    Function fSeJaExisteTabela(ByVal pTabela As String) As Boolean
        Dim sSQL As String
        On Error GoTo Naoexiste
        sSQL = "SELECT * FROM " & pTabela
        HSIS.BDConexao.Execute(sSQL, , 0)
        fSeJaExisteTabela = True
Sai:
        Exit Function
Naoexiste:
        fSeJaExisteTabela = False
        ' Resume Sai clears the error state before the function returns False.
        Resume Sai
    End Function

End Class
