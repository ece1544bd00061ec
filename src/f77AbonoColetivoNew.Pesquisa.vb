' Runs the collective abono search screen. The user enters a competência, which fills the period
' in Oper and lblPeriodo, then narrows the search by date range, occurrences, filiais, lotações,
' cargos and a minimum hour. Opening tab 4 lists the collaborators who match the selected
' occurrences. Opening tab 5 lists one row per day-occurrence for the collaborators picked on tab
' 4. The tabs share state through fixed-width list items: List1 holds sindicato at column 101 and
' person type in its last 2 characters, and ListColab holds CodPessoa from column 101. Tab 5
' therefore depends on ListColab having been filled by tab 4.
Partial Class f77AbonoColetivoNew
    Inherits VBLibrary.VB6Form


#Region "Objetos e Variáveis"
    ''' <summary>
    ''' Loads the occurrence catalog in sCarrega and, on tab 5, the occurrence details for each
    ''' distinct code, sindicato and person type.
    ''' </summary>
    Dim oCadOcor As New o77CadOcorrenciaNew
    ''' <summary>
    ''' Shared between sCarrega, which uses it as its loop variable, and SSTab1_Click, which caches
    ''' the last loaded occurrence detail in it.
    ''' </summary>
    Dim oOcor As New o77Ocorrencia
    Dim oCadHor As New o77CadHorario
    Dim oAFDMgr As New o77AFDGerenciador
    ''' <summary>
    ''' Holds the period built from the competência; its start and end dates fill the date boxes,
    ''' and GetIndice maps dates to the indices the search uses.
    ''' </summary>
    Dim Oper As New o77Periodo
    Dim oLot As New o76Lotacao
    Dim oCargo As New o76CadCargos
    Dim sUsrPrivInd As String = ""
    Dim oCadMov As New o77CadMovimentoApurado
    Dim oAudAbono As New o77AuditaAbono

#End Region

    ''' <summary>
    ''' Does nothing on tabs 0 to 3. On later tabs it checks the competência and both dates against
    ''' the start and end dates in lblPeriodo before searching. Selected occurrences go to sVetor
    ''' with 1-based slots, counted by iNumCol. Any runtime error jumps to Trata_Erro2, which
    ''' reports the failing numbered line through Erl.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
10000:  On Error GoTo Trata_Erro2

10005:  Dim oCtrPtoGerenciador As New o77CartaoPonto
10010:  Dim ColCartao As Collection = New Collection
10015:  Dim oPtoDia As o77DiaPonto
10020:  Dim ColDia As Collection = New Collection
        ' Element type of the collections BuscaColabs returns; it carries person, day index,
        ' occurrence code, value and sindicato.
        Dim oDiaOcor As o77DiaOcorrencia
        ' Reused as the row counter for every list box scan in this method.
        Dim iNumLinha As Short
        Dim iNumCol As Short
        ' Period positions of the start and end dates; a zero from GetIndice means the date is
        ' outside the period, and the search is abandoned.
        Dim indice1, indice2 As Short
10060:  Dim sFiltroFil As String = ""
10065:  Dim sFiltroLot As String = ""
10070:  Dim sFiltroCargo As String = ""
10075:  Dim sCodPessoas As String = ""
10080:  Dim ColColab As Collection
10085:  Dim iHora As Short
10090:  Dim cPessoa As Integer
10095:  Dim sColaborador As String = ""
10100:  Dim sSind As String = ""
10105:  Dim sTipoPessoa As String = ""
10110:  Dim sCodPessoa As String = ""

        ' Starts at 0 and empty, so the first tab 5 row reloads the occurrence detail unless its
        ' key matches these initial values.
        Dim iCodOcorrencia As Short = 0
        ' Previous person type, part of the occurrence-detail cache key.
        Dim sTipoPeso As String = ""
        ' Previous sindicato, the third part of the cache key.
        Dim sSindic As String = ""

10115:  If SSTab1.Tab = 0 Or SSTab1.Tab = 1 Or SSTab1.Tab = 2 Or SSTab1.Tab = 3 Then
            ' Tabs 0 to 3 are input tabs, so switching between them must not trigger the checks or
            ' a search.
            Exit Sub
        End If

10120:  If txCompetencia.Text = "" Then
10125:      MsgBox6("Informe a competência", vbInformation, "AVISO")
10130:      txCompetencia.SetFocus()
10135:      Exit Sub
10140:  End If

10145:  If Not IsDate6(txDataInicial.FormattedText) Then
10150:      Call oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
10155:      txDataInicial.SetFocus()
10160:      Exit Sub
10165:  End If

10170:  If Not IsDate6(txDataFinal.FormattedText) Then
10175:      Call oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
10180:      txDataFinal.SetFocus()
10185:      Exit Sub
10190:  End If


10195:  If CDate6(txDataInicial.FormattedText) < CDate6(Strings.Left(lblPeriodo.Caption, 10)) Then
10200:      MsgBox6("Data Inicial não pode ser menor que a data Inicial da competência selecionada", vbInformation, "AVISO")
10205:      txDataInicial.SetFocus()
10210:      Exit Sub
10215:  End If

10220:  If CDate6(txDataInicial.FormattedText) > CDate6(Strings.Right(lblPeriodo.Caption, 10)) Then
10225:      MsgBox6("Data Inicial não pode ser maior que a data Final da competência selecionada", vbInformation, "AVISO")
10230:      txDataInicial.SetFocus()
10235:      Exit Sub
10240:  End If


10245:  If CDate6(txDataFinal.FormattedText) > CDate6(Strings.Right(lblPeriodo.Caption, 10)) Then
10250:      MsgBox6("Data Final não pode ser maior que a data Final da competência selecionada", vbInformation, "AVISO")
10255:      txDataFinal.SetFocus()
10260:      Exit Sub
10265:  End If

10270:  If CDate6(txDataFinal.FormattedText) < CDate6(Strings.Left(lblPeriodo.Caption, 10)) Then
10275:      MsgBox6("Data Final não pode ser menor que a data Inicial da competência selecionada", vbInformation, "AVISO")
10280:      txDataFinal.SetFocus()
10285:      Exit Sub
10290:  End If

10295:  If SSTab1.Tab = 4 Then
10300:      If List1.SelCount = 0 Then
10305:          MsgBox6("Selecione uma ou mais ocorrências para a pesquisa!", vbCritical, "Crítica")
10310:          SSTab1.Tab = 0
10315:          Exit Sub
10320:      End If
10325:  End If

10330:  If SSTab1.Tab = 5 Then
10335:      If ListColab.SelCount = 0 Then
10340:          ListMarcacao.Clear()
10345:          MsgBox6("Selecione uma ou mais pessoas para abonar suas marcações", vbInformation, "AVISO")
10350:          Exit Sub
10355:      End If
10360:  End If

10365:  Me.MousePointer = vbHourglass

10370:  indice1 = Oper.GetIndice(txDataInicial.FormattedText)
10375:  indice2 = Oper.GetIndice(txDataFinal.FormattedText)

10380:  If indice1 = 0 Or indice2 = 0 Then
10385:      MsgBox6("Informe o periodo para a pesquisa", vbInformation, "AVISO")
10390:      GoTo Trata_Erro
10395:  End If


10400:  iNumCol = 0
10405:  For iNumLinha = 0 To List1.ListCount - 1
10410:      If List1.Selected(iNumLinha) Then
10415:          iNumCol += 1
10420:          Call oCtrPtoGerenciador.sVetor(iNumCol, Strings.Left(List1.List(iNumLinha), 4), Mid(List1.List(iNumLinha), 101, 3), Strings.Right(List1.List(iNumLinha), 2))

10425:      End If

10430:  Next iNumLinha


        'filial
10435:  sFiltroFil = ""
10440:  If (HSIS.UsrNivel > 0) And (oModObj.CR_TipoRestricao = 2) Then
10445:      If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
10450:          For iNumLinha = 0 To lstFilial.ListCount - 1
10455:              If lstFilial.Selected(iNumLinha) Then
10460:                  sFiltroFil = sFiltroFil & "%" & Val(Strings.Left(lstFilial.List(iNumLinha), 4)) & ","
10465:              End If
10470:          Next iNumLinha
10475:      Else
10480:          For iNumLinha = 0 To lstFilial.ListCount - 1
10485:              sFiltroFil = sFiltroFil & "%" & Val(Strings.Left(lstFilial.List(iNumLinha), 4)) & ","
10490:          Next iNumLinha

10495:      End If
10500:      sFiltroFil = Strings.Left(sFiltroFil, Len6(sFiltroFil) - 1)

10505:  Else
10510:      If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
10515:          For iNumLinha = 0 To lstFilial.ListCount - 1
10520:              If lstFilial.Selected(iNumLinha) Then
10525:                  sFiltroFil = sFiltroFil & "%" & Val(Strings.Left(lstFilial.List(iNumLinha), 4)) & ","
10530:              End If
10535:          Next iNumLinha
10540:          sFiltroFil = Strings.Left(sFiltroFil, Len6(sFiltroFil) - 1)
10545:      End If
10550:  End If

        'lotacao
10555:  sFiltroLot = ""
10560:  If (HSIS.UsrNivel > 0) And (oModObj.CR_TipoRestricao = 3) Then
10565:      If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
10570:          For iNumLinha = 0 To lstLotacao.ListCount - 1
10575:              If lstLotacao.Selected(iNumLinha) Then
10580:                  sFiltroLot = sFiltroLot & "%" & Val(Strings.Left(lstLotacao.List(iNumLinha), 4)) & ","
10585:                  sFiltroLot = sFiltroLot & "$[" & Trim(Mid(lstLotacao.List(iNumLinha), 8, 17)) & "],"
10590:              End If
10595:          Next iNumLinha
10600:      Else
10605:          For iNumLinha = 0 To lstLotacao.ListCount - 1
10610:              sFiltroLot = sFiltroLot & "%" & Val(Strings.Left(lstLotacao.List(iNumLinha), 4)) & ","
10615:              sFiltroLot = sFiltroLot & "$[" & Trim(Mid(lstLotacao.List(iNumLinha), 8, 17)) & "],"
10620:          Next iNumLinha
10625:      End If
10630:      sFiltroLot = Strings.Left(sFiltroLot, Len6(sFiltroLot) - 1)
10635:  Else
10640:      If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
10645:          For iNumLinha = 0 To lstLotacao.ListCount - 1
10650:              If lstLotacao.Selected(iNumLinha) Then
10655:                  sFiltroLot = sFiltroLot & "$[" & Trim(Strings.Left(lstLotacao.List(iNumLinha), 17)) & "],"
10660:              End If
10665:          Next iNumLinha
10670:          sFiltroLot = Strings.Left(sFiltroLot, Len6(sFiltroLot) - 1)
10675:      End If
10680:  End If

        'cargo
10685:  If LstCargo.SelCount > 0 And LstCargo.SelCount <> LstCargo.ListCount Then
10690:      For iNumLinha = 0 To LstCargo.ListCount - 1
10695:          If LstCargo.Selected(iNumLinha) Then
10700:              sFiltroCargo = sFiltroCargo & "$[" & Trim(Strings.Left(LstCargo.List(iNumLinha), 8)) & "],"
10705:          End If
10710:      Next iNumLinha
10715:      sFiltroCargo = Strings.Left(sFiltroCargo, Len6(sFiltroCargo) - 1)
10720:  End If

10725:  With oCtrPtoGerenciador
10730:      .BDClasse = HSIS.BDClasse
10735:      Call SetaConexao(.BDConexao)
10740:      .CodEmpresa = HSIS.CodEmpresa
10745:      If MskHora.Text <> "0000" Then
10750:          iHora = ConverteHora(MskHora.Text)
10755:      Else
10760:          iHora = 0
10765:      End If

10770:      If SSTab1.Tab = 4 Then
10775:          ColColab = .BuscaColabs(GetTextBoxValue(txCompetencia), indice1, indice2, sFiltroFil, sFiltroLot, sFiltroCargo, 0, iHora, If(opOrdem(0).Value, 0, 1))

10780:          ListColab.Clear()

10785:          If Not ColColab Is Nothing Then
10790:              For Each oDiaOcor In ColColab

10795:                  ListColab.AddItem(Strings.Left(oModObj.CR_fGetMatrExterna(oDiaOcor.CodPessoa) & " - " & oModObj.CR_fGetNomePessoa(oDiaOcor.CodPessoa) & Space(100), 100) & oDiaOcor.CodPessoa, -1)
10800:              Next
10805:          End If

10810:      ElseIf SSTab1.Tab = 5 Then
10815:          sCodPessoas = ""
10820:          For iNumLinha = 0 To ListColab.ListCount - 1
10825:              If ListColab.Selected(iNumLinha) Then
10830:                  sCodPessoas = sCodPessoas & "%" & Mid(ListColab.List(iNumLinha), 101, 10) & ","
10835:              End If
10840:          Next

10845:          If sCodPessoas <> "" Then
                    ' Removes the trailing comma, e.g. "%12,%34," becomes "%12,%34"; the guard
                    ' avoids trimming an empty string.
                    sCodPessoas = Strings.Left(sCodPessoas, Len6(sCodPessoas) - 1)
                End If
10850:          .sCodPessoas(sCodPessoas)

10855:          ColColab = .BuscaColabs(GetTextBoxValue(txCompetencia), indice1, indice2, sFiltroFil, sFiltroLot, sFiltroCargo, 1, iHora, 0)

10860:          ListMarcacao.Clear()
10865:          ListMarcacao.Visible = False

10870:          If Not ColColab Is Nothing Then

10875:              For Each oDiaOcor In ColColab
10880:                  ColCartao = .MontaImagem(GetTextBoxValue(txCompetencia), oDiaOcor.CodPessoa, oDiaOcor.Indice)
10885:                  If ColCartao.Count > 0 Then
                            ' Only the first day of the returned card is used, to supply the date
                            ' shown at the start of the row.
                            oPtoDia = ColCartao.Item(1)

                            'Troca de Colaborador
10890:                      If oDiaOcor.CodPessoa <> cPessoa Then
10895:                          cPessoa = oDiaOcor.CodPessoa
10900:                          sColaborador = Strings.Left(oModObj.CR_fGetNomePessoa(oDiaOcor.CodPessoa) & Space(30), 30)

10905:                          If oRegParam.TipoAbragOcor = 2 Then
                                    'pega a descrição do lotação atual do colaborador (sindicato)
10910:                              sSind = oModObj.CR_fBuscaLotPonto(oModObj.CR_fGetCodLotPessoa(oDiaOcor.CodPessoa))
10915:                          Else
                                    'pega lotação/sindicato armazenada no movimento
10920:                              sSind = oDiaOcor.Sindicato
10925:                          End If

10930:                          sTipoPessoa = oDiaOcor.TpPessoa
10935:                          sCodPessoa = Strings.Left(oModObj.CR_fGetMatrExterna(oDiaOcor.CodPessoa) & Space(12), 12)

10940:                      End If

                            ' With TipoAbragOcor 2 the sindicato comes from the person's current
                            ' lotação, set once per person. Otherwise it is refreshed on every row
                            ' from the stored movement, because it can differ between rows of the
                            ' same person.
                            If oRegParam.TipoAbragOcor <> 2 Then
                                ' Overwrites the value set on person change, so movement rows
                                ' always show their own sindicato.
                                sSind = oDiaOcor.Sindicato
                            End If


                            ' The detail depends on code, sindicato and person type together, so
                            ' it is reloaded only when one of them differs from the previous row.
                            ' This keeps the lookups down when consecutive rows share an
                            ' occurrence.
                            If oDiaOcor.CodOcorrencia <> iCodOcorrencia Or sTipoPeso <> sTipoPessoa Or sSindic <> sSind Then
                                ' Keys are updated before loading, so the next row compares
                                ' against this one.
                                iCodOcorrencia = oDiaOcor.CodOcorrencia
                                sSindic = sSind
                                sTipoPeso = sTipoPessoa

10945:                          oOcor = oCadOcor.CarregaDetalheNew(oDiaOcor.CodOcorrencia, oDiaOcor.CodOcorrencia, sSind, sTipoPessoa)
                            End If

10950:                      ListMarcacao.AddItem(oPtoDia.Data & " - " & sCodPessoa & " - " & sColaborador & " " & Strings.Left(oDiaOcor.CodOcorrencia & Space(3), 3) & " - " & Strings.Left(oOcor.Descricao & Space(19), 19) & " - " & Format6(oCadHor.ConvMin2Hora(oDiaOcor.ValorOcorrencia), "#,##0.00", 0, 0) & Space(30) & Strings.Left(oDiaOcor.CodPessoa & Space(10), 10) & Strings.Left(sSind & Space(3), 3) & Strings.Left(sTipoPessoa & Space(2), 2), -1)

                        End If
10955:              Next

10960:          End If

10965:          ListMarcacao.Visible = True
10970:      End If

10975:  End With

' Both normal completion and the early GoTo for a zero period index pass through here, so the
' hourglass is always reset.
Trata_Erro:
10985:  Me.MousePointer = vbArrow
10990:  Exit Sub

' Shows the error with the numbered line from Erl, then resumes at Trata_Erro to clear the error
' and restore the pointer.
Trata_Erro2:
11000:  Call CR_s77ExibeMsg(Err(), "SSTab1_Click Linha: " & Erl())
11005:  Resume Trata_Erro
11010:  Resume

    End Sub

    ''' <summary>
    ''' Converts a typed time into minutes since midnight; e.g. "0830" becomes "08:30" and returns
    ''' 510, and "7" becomes "07:00" and returns 420.
    ''' </summary>
    Private Function ConverteHora(ByVal pHora As String) As Short
        Dim sRes As String = ""
        Dim iHora As Short
        Dim iMinuto As Short

        ' Set first so that every early Exit Function returns 0, the same value as midnight.
        ConverteHora = 0

        If Trim(pHora) = "" Then
            Exit Function
        End If

        ' Inputs of one or two characters are taken as whole hours.
        If Len6(pHora) = 1 Then
            sRes = "0" + pHora + ":00"

        ElseIf Len6(pHora) = 2 Then
            sRes = pHora + ":00"

        ElseIf (Len6(pHora) < 5) Then
            ' A 4-character value such as "12:3" is rejected. A 3-character value such as "830"
            ' becomes "83:30" and then fails the hour range check, returning 0.
            If Mid(pHora, 3, 1) = ":" Then Exit Function
            sRes = Strings.Left(pHora, 2) & ":" & Strings.Right(pHora, 2)
        ElseIf Len6(pHora) > 5 Then
            ' Extra text is cut off, e.g. "08:30:00" is read as "08:30".
            sRes = Strings.Left(pHora, 5)
        Else
            sRes = pHora
        End If


        ' The hour is always the first 2 characters and the minute the last 2, so only the "HH:MM"
        ' layout is parsed correctly.
        iHora = CShort(Strings.Left(sRes, 2))
        iMinuto = CShort(Strings.Right(sRes, 2))
        ' Out-of-range parts return 0 rather than raising an error.
        If iHora < 0 Or iHora > 24 Then Exit Function
        If iMinuto < 0 Or iMinuto > 59 Then Exit Function
        ' 24 is accepted only as end of day, so "24:45" gives 1440 minutes.
        If iHora = 24 Then
            iMinuto = 0
        End If
        ConverteHora = (iHora * 60) + iMinuto


    End Function

    ''' <summary>
    ''' Typing into a blank competência clears the period and both dates whatever the key. Enter
    ''' checks the competência and rebuilds the period. In this branch a True result from
    ''' CR_fValidaCompetencia is treated as invalid.
    ''' </summary>
    Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress
        Dim sData As String

        If txCompetencia.Text = "" Then
            lblPeriodo.Caption = ""
            txDataInicial.Text = ""
            txDataFinal.Text = ""
            Exit Sub
        End If


        If KeyAscii = 13 Then

            If oLib.CR_fValidaCompetencia(txCompetencia.Text) Then
                MsgBox6("Competência Inválida", vbInformation, "AVISO")
                lblPeriodo.Caption = ""
                txDataInicial.Text = ""
                txDataFinal.Text = ""
                txCompetencia.SetFocus()
                Exit Sub
            End If

            ' The period must be built first, because the date boxes are then filled from Oper, so
            ' the default range is the whole period.
            Call sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino

        End If


    End Sub
    Private Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
        ' Leaving the field acts like pressing Enter, so the period is rebuilt without the user
        ' pressing Enter.
        Call txCompetencia_KeyPress(13)
    End Sub
    ''' <summary>
    ''' Only a malformed date keeps the focus here. A date outside the period only produces a
    ''' warning; SSTab1_Click rejects it when the search runs.
    ''' </summary>
    Private Sub txDataFinal_LostFocus() Handles txDataFinal.LostFocus
        If txDataFinal.Text <> "" Then

            ' Error code 22 is shown through oErr, the same way SSTab1_Click reports a bad date.
            If Not IsDate6(txDataFinal.FormattedText) Then
                Call oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                txDataFinal.SetFocus()
                Exit Sub
            End If

            ' The period end is the last 10 characters of lblPeriodo, as built by sMontaPeriodo.
            If CDate6(txDataFinal.FormattedText) > CDate6(Strings.Right(lblPeriodo.Caption, 10)) Then
                MsgBox6("Data Final não pode ser maior que a data Final da competência selecionada", vbInformation, "AVISO")
            End If

            If CDate6(txDataFinal.FormattedText) < CDate6(Strings.Left(lblPeriodo.Caption, 10)) Then
                MsgBox6("Data Final não pode ser menor que a data Inicial da competência selecionada", vbInformation, "AVISO")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Same checks as for the final date: a bad format keeps the focus here, while an out-of-period
    ''' date only warns.
    ''' </summary>
    Private Sub txDataInicial_LostFocus() Handles txDataInicial.LostFocus
        If txDataInicial.Text <> "" Then

            If Not IsDate6(txDataInicial.FormattedText) Then
                Call oErr.CR_ExibeErros(22, "", 16, "Crítica", 1)
                txDataInicial.SetFocus()
                Exit Sub
            End If

            ' The period start is the first 10 characters of lblPeriodo.
            If CDate6(txDataInicial.FormattedText) < CDate6(Strings.Left(lblPeriodo.Caption, 10)) Then
                MsgBox6("Data Inicial não pode ser menor que a data Inicial da competência selecionada", vbInformation, "AVISO")
            End If

            If CDate6(txDataInicial.FormattedText) > CDate6(Strings.Right(lblPeriodo.Caption, 10)) Then
                MsgBox6("Data Inicial não pode ser maior que a data Final da competência selecionada", vbInformation, "AVISO")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills List1 with fixed-width items: code and description padded to 100 characters, then 3
    ''' for sindicato and 2 for person type. SSTab1_Click reads those exact positions. vOcor is
    ''' filled in parallel from index 1, so item n of List1 matches vOcor(n + 1) and slot 0 stays
    ''' empty.
    ''' </summary>
    Private Sub sCarrega()
        Dim i As Short = 0
        ReDim vOcor(i)

        With oCadOcor
            Call .Carrega(1, 0, "", "", True)
            For Each oOcor In .Ocorrencias

                ' The code is padded to 4 digits, e.g. 7 becomes "0007", which matches the
                ' 4-character Left read in SSTab1_Click.
                List1.AddItem(Strings.Left(Format6(oOcor.Codigo, "000#", 0, 0) & " - " & oOcor.Descricao & Space(100), 100) & Strings.Left(oOcor.Sindicato & Space(3), 3) & Strings.Left(oOcor.TpPessoa & Space(2), 2), -1)

                i += 1
                ReDim Preserve vOcor(i)
                vOcor(i).Ocor = oOcor.Codigo
                vOcor(i).Sind = oOcor.Sindicato
                vOcor(i).TpPes = oOcor.TpPessoa
            Next
        End With
    End Sub
    ''' <summary>
    ''' Builds the period from the competência and the closing day in oRegParam, and writes "start /
    ''' end" into lblPeriodo. Other handlers split that caption by its first and last 10 characters.
    ''' </summary>
    Private Sub sMontaPeriodo()
        If GetTextBoxValue(txCompetencia) = "" Then Exit Sub

        With Oper
            Call .Monta(CInt(GetTextBoxValue(txCompetencia)), oRegParam.DiaFechamPonto)
            lblPeriodo.Caption = .DataInicio & " / " & .DataTermino
        End With
    End Sub


    ''' <summary>
    ''' Selects the whole value on entry, so typing replaces it; errors from the selection are
    ''' ignored.
    ''' </summary>
    Private Sub txValorAbono_GotFocus() Handles txValorAbono.GotFocus
        On Error Resume Next
        txValorAbono.SelStart = 0
        txValorAbono.SelLength = Len6(txValorAbono.Text)
    End Sub

    ''' <summary>
    ''' Converts decimal hours, where the fraction is hundredths of an hour, into minutes. For
    ''' example, "1.50" gives a fraction of 50, which becomes 30 minutes, for 90 in total; "2.25"
    ''' gives 135.
    ''' </summary>
    Public Function fConvCents2Min(ByVal pValor As String) As Integer
        Dim iHora As Integer
        Dim iMin As Integer

        ' An empty value counts as zero minutes.
        If pValor = "" Then
            fConvCents2Min = 0
        Else

            'pega a Hora
            iHora = Int(CDbl(pValor))

            'pega a parte decimal e converte para minutos
            iMin = Format6(CDbl(CDbl(Format6((CDbl(pValor) - iHora), "##0.00", 0, 0)) * 100), "##0", 0, 0)

            ' The hundredths are scaled to minutes and rounded, e.g. 50 / 100 * 60 = 30 and 25 /
            ' 100 * 60 = 15.
            iHora = (iHora * 60) + Format6((iMin / 100 * 60), "0", 0, 0)
            fConvCents2Min = iHora

        End If


    End Function

    ''' <summary>
    ''' Builds the form and the opOrdem option array. The array puts opOrdem_001 at index 0, and
    ''' SSTab1_Click reads index 0 to choose ordering 0 or 1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_001, opOrdem_000})
        MyBase.ObjectIsInitializing = False
    End Sub

End Class
