' Moves one clock punch from the day on screen to the previous or the next day and recalculates
' both days. The click handler checks privilege, the open competence and the justification, then
' steps the form-level Indice and Compet to the neighbouring day, crossing into the adjacent
' competence at a month boundary. It finds the selected punch in CPA_AFD_TR3, removes it from the
' source day's twelve hour slots and control string, saves and reprocesses that day, and deletes
' its TR2 record. When info_grid succeeds it inserts the punch into the target day, writes a new
' TR2 record and saves and reprocesses again. It then reruns the optional DSR, interjornada,
' daily-limit and email generators and the movement totals, once for each competence involved.
Imports ADODB
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CRLib80.CRBiblioteca

Partial Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

#Region "Methods"

    ''' <summary>
    ''' Work runs in a fixed order: validations, locating the target day, removing the punch from
    ''' the source day, then adding it to the target day. Every early Exit Sub comes before the
    ''' first save, although by then Indice and Compet may already point at the neighbouring day.
    ''' </summary>
    Sub cmdAjuste_Click() Handles cmdAjuste.Click
        On Error GoTo Trata_Erro
        Dim tA As Short, A As Short
        Dim rstemp As Recordset, sSQL As String = ""
        Dim intComp As Integer
        Dim [oF] As New o77DiaPonto
        Dim Marcacao As Boolean, AlocaData As Boolean
        Dim sMarcacao As String = ""
        Dim tAulasSemana(12) As String
        Dim sCtrl As String = ""
        Dim ContaMarc As String = ""
        Dim NumRep As String = ""
        Dim tData As String = ""
        Dim DataMarcCor As String = ""
        Dim CompetImg As String = ""

        ' AlocaData becomes True whenever the target day lies in another competence. CompetImg
        ' then keeps the source competence so that both competences can be recalculated at the
        ' end.
        AlocaData = False

        CompetImg = ""

        ' Returns without any message when CR_f76ChecaUsrPriv rejects the user's privileges.
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, 2, 0) Then Exit Sub

        ' Only the competence typed in txCompetencia is passed to fVerificaCompetencia; the
        ' neighbouring competence reached below is only located.
        intComp = GetTextBoxValue(txCompetencia)
        If Not fVerificaCompetencia(intComp, 0) Then
            MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", vbInformation + vbOKOnly, "AVISO")
            Exit Sub
        End If

        ' With apportionment on (UsaRateio = 1) a lotação code is required, because txCodLotacao
        ' is copied into oF.CodLotacao for both saves.
        If oRegParam.UsaRateio = 1 And txCodLotacao.Text = "" Then
            MsgBox6("Informe a lotação para fins de Rateio", vbInformation + vbOKOnly, "AVISO")
            Exit Sub
        End If

        ' Accepting the prompt puts the default justification code into txcodJustMarcacao and
        ' simulates Enter (13) through its KeyPress handler. The next check still stops the move
        ' if lblJustifMarcacao stays empty.
        If oRegParam.JustificativaPadrao <> 0 And lblJustifMarcacao.Caption = "" Then
            If MsgBox6("Falta a justificativa para a alteração!" & vbNewLine &
                      "Deseja usar a justificativa padrão cadastrada ?", vbQuestion + vbYesNo, "AVISO") = vbYes Then
                txcodJustMarcacao.Text = oRegParam.JustificativaPadrao
                Call txcodJustMarcacao_KeyPress(13)
            End If
        End If

        If lblJustifMarcacao.Caption = "" Then
            MsgBox6("Falta a justificativa para a alteração!", vbInformation + vbOKOnly, "AVISO")
            Exit Sub
        End If

        ' OpDiaAjuste(0) moves the punch back one day; otherwise it moves forward. Indice is the
        ' day inside Compet, and the Boolean from BuscaChave decides whether the target day has
        ' been processed.
        If OpDiaAjuste(0).Value = True Then
            Indice = Indice - 1
            ' Day 0 means the source was the first of the month, so the target is the last day of
            ' the previous competence.
            If Indice = 0 Then
                AlocaData = True
                CompetImg = Compet
                ' Builds 01/MM/YYYY from the YYYYMM competence, subtracts a month and formats the
                ' result back. For example, 202401 gives 01/01/2024, then 01/12/2023, then 202312.
                Compet = Format6(VB6VariantMethods.DateAdd6("m", -1, CDate6("01/" & Strings.Right(oDia.Competencia, 2) & "/" & Strings.Left(oDia.Competencia, 4))), "YYYYMM", 0, 0)
                Indice = 31
                ' The month length is found by probing days 31, 30, 29 and 28 in that order, and
                ' the first day that exists becomes the target. A 30-day month fails at 31 and
                ' stops at 30; if none of the four exists, the move is cancelled.
                If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                    Indice = 30
                    If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                        Indice = 29
                        If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                            Indice = 28
                            If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                                MsgBox6("Competência anterior não processada, processo cancelado.", vbInformation, "AVISO")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Else
                If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                    MsgBox6("Dia anterior não processado, processo cancelado.", vbInformation, "AVISO")
                    Exit Sub
                End If
            End If
        Else
            Indice = Indice + 1
            ' Day 32 is past any month, so the target is day 1 of the next competence, built the
            ' same way with one month added: 202312 gives 202401.
            If Indice = 32 Then
                AlocaData = True
                CompetImg = Compet
                Indice = 1
                Compet = Format6(VB6VariantMethods.DateAdd6("m", 1, CDate6("01/" & Strings.Right(oDia.Competencia, 2) & "/" & Strings.Left(oDia.Competencia, 4))), "YYYYMM", 0, 0)

                If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                    MsgBox6("Próxima Competência não processada, processo cancelado.", vbInformation, "AVISO")
                    Exit Sub
                End If
            Else
                ' Inside the month, a missing next day is taken as the month end. For example, day
                ' 30 of a 30-day month asks for day 31, which is not found, so the target becomes
                ' day 1 of the next competence.
                If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                    AlocaData = True
                    CompetImg = Compet
                    Indice = 1
                    Compet = Format6(VB6VariantMethods.DateAdd6("m", 1, CDate6("01/" & Strings.Right(oDia.Competencia, 2) & "/" & Strings.Left(oDia.Competencia, 4))), "YYYYMM", 0, 0)
                    If Not oCPonto.BuscaChave(Compet, oDia.CodPessoa, Indice) Then
                        MsgBox6("Próximo dia não processado, processo cancelado.", vbInformation, "AVISO")
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' sCtrl is the source day's control string, one character per hour slot. The code writes 0
        ' at a slot it empties and 1 at a slot it fills. tData starts as the source date shown in
        ' lblData.
        sCtrl = oDia.Controle
        tData = lblData.Caption
        NumRep = ""
        ' DataMarcCor captures the first nonzero hour of the day, scanning up to the selected
        ' slot, so that a punch made after midnight can be recognised.
        DataMarcCor = "0000"
        Marcacao = False
        For A = 1 To 12
            If GetTextBoxValue(txHoraAjuste(A)) <> "0000" And DataMarcCor = "0000" Then
                DataMarcCor = GetTextBoxValue(txHoraAjuste(A))
            End If
            If OpAjuste(A).Value = True Then
                Marcacao = True
                sMarcacao = GetTextBoxValue(txHoraAjuste(A))
                ' 2400 is turned into 0000 for both values, so midnight compares as the smallest
                ' time.
                If sMarcacao = "2400" Then sMarcacao = "0000"
                If DataMarcCor = "2400" Then DataMarcCor = "0000"
                ' If the day's first punch is later than the selected one, the selected punch was
                ' made after midnight and its calendar date is the next day. For example, a first
                ' punch of 2200 and a selected 0600 move tData from the label date to the
                ' following date.
                If oCadHor.ConvHora2Inteiro(DataMarcCor) > oCadHor.ConvHora2Inteiro(sMarcacao) Then tData = VB6VariantMethods.DateAdd6("d", 1, tData)
                ' Looks up the raw punch in CPA_AFD_TR3 by PIS, date and time, with single quotes
                ' doubled in the text values. Its NroFabricaREP goes into ContaMarc and later into
                ' the new TR2 record.
                sSQL = "select * from CPA_AFD_TR3 Where NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                sSQL = sSQL & " and DataMarcacao = " & oLib.CR_fFormatData(tData, HSIS.BDClasse)
                sSQL = sSQL & " and HoraMarcacao = '" & Replace(sMarcacao, "'", "''") & "'"
                rstemp = HSIS.BDConexao.Execute(sSQL, , 0)
                ContaMarc = ""
                ' When the punch is not found on tData, one more date is tried: a day earlier when
                ' moving back, a day later when moving forward. Failing both cancels the move.
                If rstemp.EOF Then
                    rstemp.Close()
                    If OpDiaAjuste(0).Value = True Then
                        tData = VB6VariantMethods.DateAdd6("d", -1, tData)
                        sSQL = "select * from CPA_AFD_TR3 Where NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                        sSQL = sSQL & " and DataMarcacao = " & oLib.CR_fFormatData(tData, HSIS.BDClasse)
                        sSQL = sSQL & " and HoraMarcacao = '" & Replace(sMarcacao, "'", "''") & "'"
                        rstemp = HSIS.BDConexao.Execute(sSQL, , 0)
                        If Not rstemp.EOF Then
                            ContaMarc = "" & rstemp.Fields("NroFabricaREP").Value
                            ' NumRep holds the date on which the raw punch was actually found.
                            ' When it is set, it replaces tData as the date of the TR2 records
                            ' deleted and written below, while tData goes back to the label date.
                            NumRep = tData
                            tData = lblData.Caption
                        Else
                            rstemp.Close()
                            MsgBox6("Marcação não encontrada no dia " & tData, vbInformation, "AVISO")
                            Exit Sub
                        End If
                    Else
                        tData = VB6VariantMethods.DateAdd6("d", 1, tData)
                        sSQL = "select * from CPA_AFD_TR3 Where NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                        sSQL = sSQL & " and DataMarcacao = " & oLib.CR_fFormatData(tData, HSIS.BDClasse)
                        sSQL = sSQL & " and HoraMarcacao = '" & Replace(sMarcacao, "'", "''") & "'"
                        rstemp = HSIS.BDConexao.Execute(sSQL, , 0)
                        If Not rstemp.EOF Then
                            ContaMarc = "" & rstemp.Fields("NroFabricaREP").Value
                            NumRep = tData
                            tData = lblData.Caption
                        Else
                            rstemp.Close()
                            MsgBox6("Marcação não encontrada no dia " & tData, vbInformation, "AVISO")
                            Exit Sub
                        End If
                    End If
                Else
                    ContaMarc = "" & rstemp.Fields("NroFabricaREP").Value
                End If
                rstemp.Close()

                ' Empties the selected slot and sets its control character to 0. Left(A-1) and
                ' Right(12-A) keep the other eleven characters; for example, A = 3 keeps
                ' characters 1-2 and 4-12. Exit For means only the first selected slot is handled.
                txHoraAjuste(A).Text = "0000"
                sCtrl = Strings.Left(sCtrl, A - 1) & "0" & Strings.Right(sCtrl, 12 - A)
                Exit For
            End If
        Next

        ' Marcacao stays False when no OpAjuste option is selected, and at this point no slot has
        ' been changed.
        If Not Marcacao Then
            MsgBox6("Informe a marcação a ser desconsiderada", vbInformation, "AVISO")
            Exit Sub
        End If

        ' The grid stays hidden until the end of the routine; the error handler shows it again on
        ' failure.
        grGrid.Visible = False

        ' oF is filled from oDia and the form for the save of the source day.
        With [oF]
            .CodPessoa = oDia.CodPessoa
            .Cracha = txCracha.Text
            .Competencia = oDia.Competencia
            .Indice = oDia.Indice
            .CodLotacao = txCodLotacao.Text
            .Feriado = oDia.Feriado
            .Sindicato = oDia.Sindicato

            ' One forward pass closes the gap left at slot A: each empty slot takes the next
            ' slot's hour, so the gap travels to slot 12. For example, 0800,1200,1300,1700 with
            ' slot 2 removed become 0800,1300,1700,0000. sCtrl is not shifted by this loop.
            For tA = A To 11
                If GetTextBoxValue(txHoraAjuste(tA)) = "0000" And GetTextBoxValue(txHoraAjuste(tA + 1)) <> "0000" Then
                    txHoraAjuste(tA).Text = GetTextBoxValue(txHoraAjuste(tA + 1))
                    txHoraAjuste(tA + 1).Text = "0000"
                End If
            Next

            .T1Entrada = GetTextBoxValue(txHoraAjuste(1))
            .T1Saida = GetTextBoxValue(txHoraAjuste(2))
            .T2Entrada = GetTextBoxValue(txHoraAjuste(3))
            .T2Saida = GetTextBoxValue(txHoraAjuste(4))
            .TEEntrada = GetTextBoxValue(txHoraAjuste(5))
            .TESaida = GetTextBoxValue(txHoraAjuste(6))
            .T4Entrada = GetTextBoxValue(txHoraAjuste(7))
            .T4Saida = GetTextBoxValue(txHoraAjuste(8))
            .T5Entrada = GetTextBoxValue(txHoraAjuste(9))
            .T5Saida = GetTextBoxValue(txHoraAjuste(10))
            .T6Entrada = GetTextBoxValue(txHoraAjuste(11))
            .T6Saida = GetTextBoxValue(txHoraAjuste(12))
            .Controle = sCtrl

            'Alterado para ajustar pois não estava alterando o controle     *29/10/2015*
            'As falhas anteriores estavam funcionando corretamente
            Select Case Strings.Left(sCtrl, 6)
                ' The control is realigned only for these two patterns, which remain after the
                ' first of five or the first of three filled slots is removed. The remaining hours
                ' now sit in slots 1-4 or 1-2, and their TR2 records on tData are rewritten as
                ' entry and exit pairs 1 and 2.
                Case "011110"
                    .Controle = "111100000000"
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(1)), "E", 1)
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(2)), "S", 1)
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(3)), "E", 2)
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(4)), "S", 2)
                Case "011000"
                    .Controle = "110000000000"
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(1)), "E", 1)
                    oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(2)), "S", 1)
            End Select

        End With

        ' Saves the source day without the punch, then reprocesses it through sReprocessa with
        ' oDia.
        oCPonto.SalvaMarcacao([oF])
        sReprocessa(oDia)

        ' Marks one occurrence row of the day as justified, with ValorAbonado = 1. The one-row
        ' limit depends on BDClasse: 2 uses update top(1), 4 uses update top 1, 3 joins to a LIMIT
        ' 1 subquery matched on all key columns including codocorrencia, and any other class
        ' filters on rownum = 1.
        If HSIS.BDClasse = 2 Or HSIS.BDClasse = 4 Then
            sSQL = $"update top{If(HSIS.BDClasse = 2, "(1)", " 1 ")} CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
            sSQL = sSQL & " , ValorAbonado = 1"
            sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
            sSQL = sSQL & " and Competencia = " & [oF].Competencia
            sSQL = sSQL & " and Indice = " & [oF].Indice
        ElseIf HSIS.BDClasse = 3 Then
            sSQL = "update CPA_OCORRENCIA_PONTO c, (select * from CPA_OCORRENCIA_PONTO"
            sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
            sSQL = sSQL & " and Competencia = " & [oF].Competencia
            sSQL = sSQL & " and Indice = " & [oF].Indice
            sSQL = sSQL & " limit 1) sub "
            sSQL = sSQL & " set c.Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
            sSQL = sSQL & " , c.ValorAbonado = 1"
            sSQL = sSQL & " Where c.Codpessoa = sub.CodPessoa"
            sSQL = sSQL & " and c.Competencia = sub.Competencia"
            sSQL = sSQL & " and c.Indice = sub.Indice"
            sSQL = sSQL & " and c.codocorrencia = sub.codocorrencia"
        Else
            sSQL = "update CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
            sSQL = sSQL & " , ValorAbonado = 1"
            sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
            sSQL = sSQL & " and Competencia = " & [oF].Competencia
            sSQL = sSQL & " and Indice = " & [oF].Indice
            sSQL = sSQL & " and rownum = 1"
        End If
        HSIS.BDConexao.Execute(sSQL, , -1)

        oAFDTTR2.Competencia = [oF].Competencia
        oAFDTTR2.DataMarcacao = tData
        oAFDTTR2.HoraMarcacao = sMarcacao
        oAFDTTR2.NroPIS = Me.oPessoa.NroPIS
        ' Removes the punch's TR2 record from its source date, which is NumRep when the raw punch
        ' was found on another date.
        oAFDMgr.AFDTExcluiTR2(If(NumRep <> "", NumRep, tData), sMarcacao, Me.oPessoa.NroPIS)

        ' Only when info_grid returns True is the punch added to the target day. sCtrl and oF are
        ' rebuilt from oDia and from the hour boxes as they stand after info_grid.
        If Me.info_grid() Then
            sCtrl = oDia.Controle
            With [oF]

                .CodPessoa = oDia.CodPessoa
                .Cracha = txCracha.Text
                .Competencia = oDia.Competencia
                .Indice = oDia.Indice
                .CodLotacao = txCodLotacao.Text
                .Feriado = oDia.Feriado
                .Sindicato = oDia.Sindicato

                ' Moving forward, the punch becomes the first entry of the next day.
                If OpDiaAjuste(1).Value = True Then

                    If GetTextBoxValue(txHoraAjuste(1)) = "0000" Then

                        txHoraAjuste(1).Text = sMarcacao
                        sCtrl = "1" & Strings.Right(sCtrl, 11)

                    Else
                        ' A single descending pass shifts every hour one slot to the right. Each
                        ' move leaves an empty slot just below it, which the next iteration fills,
                        ' until slot 1 is free. For example, 0800,1200 become 0000,0800,1200.
                        For tA = 12 To 2 Step -1
                            If GetTextBoxValue(txHoraAjuste(tA)) = "0000" And GetTextBoxValue(txHoraAjuste(tA - 1)) <> "0000" Then
                                txHoraAjuste(tA).Text = GetTextBoxValue(txHoraAjuste(tA - 1))
                                txHoraAjuste(tA - 1).Text = "0000"
                                ' Sets control character tA to 1, then character tA-1 to 0. With
                                ' tA = 3 this is Left(2)&1&Right(9), then Left(1)&0&Right(10).
                                sCtrl = Strings.Left(sCtrl, tA - 1) & "1" & Strings.Right(sCtrl, 12 - tA)
                                sCtrl = Strings.Left(sCtrl, tA - 2) & "0" & Strings.Right(sCtrl, 13 - tA)
                                ' Each moved hour's TR2 record is rewritten with the role of its
                                ' new slot: odd slots are entries, even slots are exits, and the
                                ' pair number is (tA+1)\2. Slot 5, for example, becomes entry 3.
                                Select Case tA
                                    Case 2
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 1)
                                    Case 3
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "E", 2)
                                    Case 4
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 2)
                                    Case 5
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "E", 3)
                                    Case 6
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 3)
                                    Case 7
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "E", 4)
                                    Case 8
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 4)
                                    Case 9
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "E", 5)
                                    Case 10
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 5)
                                    Case 11
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "E", 6)
                                    Case 12
                                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(tA)), "S", 6)
                                End Select
                            End If
                        Next

                        txHoraAjuste(1).Text = sMarcacao
                    End If

                    ' The TR2 record written below describes the inserted punch as entry 1, and
                    ' control character 1 is forced to 1.
                    oAFDTTR2.NroSeqEmpregado = 1
                    oAFDTTR2.TipoMarcacao = "E"
                    sCtrl = "1" & Strings.Right(sCtrl, 11)
                    ' Pattern 111010 leaves slot 4 empty and slot 5 filled. Slot 5 moves back to
                    ' slot 4 as exit 2, and the control becomes 111100.
                    If Strings.Left(sCtrl, 6) = "111010" Then
                        oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(5)), "S", 2)
                        txHoraAjuste(4).Text = GetTextBoxValue(txHoraAjuste(5))
                        txHoraAjuste(5).Text = "0000"
                        sCtrl = Strings.Left(sCtrl, 3) & "10" & Strings.Right(sCtrl, 7)
                    End If

                    'varifica e ajusta caso a consistência de reposicionamento de marcações esteja marcada nas condições
                    If oRegParam.ReposicionaMarcIncompletas = 1 Then

                        ' Covers slots 1 and 4 filled with 2 and 3 empty, each filled flag being 1
                        ' or 2. Slot 4 moves to slot 2 as exit 1 and keeps its flag value; for
                        ' example, 200100 becomes 210000.
                        If Strings.Left(sCtrl, 6) = "100100" Or Strings.Left(sCtrl, 6) = "200100" Or Strings.Left(sCtrl, 6) = "100200" Or Strings.Left(sCtrl, 6) = "200200" Then
                            oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, tData, GetTextBoxValue(txHoraAjuste(4)), "S", 1)
                            txHoraAjuste(2).Text = GetTextBoxValue(txHoraAjuste(4))
                            txHoraAjuste(4).Text = "0000"
                            Select Case sCtrl.Substring(0, 6)
                                Case "100100"
                                    sCtrl = "110000" & Strings.Right(sCtrl, 6)
                                Case "200100"
                                    sCtrl = "210000" & Strings.Right(sCtrl, 6)
                                Case "100200"
                                    sCtrl = "120000" & Strings.Right(sCtrl, 6)
                                Case "200200"
                                    sCtrl = "220000" & Strings.Right(sCtrl, 6)
                            End Select
                        End If
                    End If


                Else
                    ' Moving back, the punch is appended after the last hour. Scanning down from
                    ' slot 12, the first empty slot whose predecessor holds an hour receives it.
                    ' The slot number decides the TR2 pair and role: odd slots are entries, even
                    ' slots are exits.
                    For tA = 12 To 2 Step -1
                        If GetTextBoxValue(txHoraAjuste(tA)) = "0000" And GetTextBoxValue(txHoraAjuste(tA - 1)) <> "0000" Then
                            txHoraAjuste(tA).Text = sMarcacao
                            sCtrl = Strings.Left(sCtrl, tA - 1) & "1" & Strings.Right(sCtrl, 12 - tA)
                            Select Case tA
                                Case 2
                                    oAFDTTR2.NroSeqEmpregado = 1
                                    oAFDTTR2.TipoMarcacao = "S"
                                Case 3
                                    oAFDTTR2.NroSeqEmpregado = 2
                                    oAFDTTR2.TipoMarcacao = "E"
                                Case 4
                                    oAFDTTR2.NroSeqEmpregado = 2
                                    oAFDTTR2.TipoMarcacao = "S"
                                Case 5
                                    oAFDTTR2.NroSeqEmpregado = 3
                                    oAFDTTR2.TipoMarcacao = "E"
                                Case 6
                                    oAFDTTR2.NroSeqEmpregado = 3
                                    oAFDTTR2.TipoMarcacao = "S"
                                Case 7
                                    oAFDTTR2.NroSeqEmpregado = 4
                                    oAFDTTR2.TipoMarcacao = "E"
                                Case 8
                                    oAFDTTR2.NroSeqEmpregado = 4
                                    oAFDTTR2.TipoMarcacao = "S"
                                Case 9
                                    oAFDTTR2.NroSeqEmpregado = 5
                                    oAFDTTR2.TipoMarcacao = "E"
                                Case 10
                                    oAFDTTR2.NroSeqEmpregado = 5
                                    oAFDTTR2.TipoMarcacao = "S"
                                Case 11
                                    oAFDTTR2.NroSeqEmpregado = 6
                                    oAFDTTR2.TipoMarcacao = "E"
                                Case 12
                                    oAFDTTR2.NroSeqEmpregado = 6
                                    oAFDTTR2.TipoMarcacao = "S"
                            End Select
                            Exit For
                        End If
                    Next
                    ' When the first six control characters are still all 0, the punch is placed
                    ' in slot 4 as exit 2, with control 000100000000. tData then returns to the
                    ' label date.
                    If Strings.Left(sCtrl, 6) = "000000" Then
                        oAFDTTR2.NroSeqEmpregado = 2
                        oAFDTTR2.TipoMarcacao = "S"
                        sCtrl = "000100000000"
                        txHoraAjuste(4).Text = sMarcacao
                        tData = lblData.Caption
                    End If
                End If

                oAFDTTR2.Competencia = [oF].Competencia
                ' The new TR2 record uses the date on which the raw punch was found, when that
                ' differs from tData. It also carries operation type O, the schedule's CJEF code
                ' from oH and the REP factory number read earlier.
                If NumRep <> "" Then
                    oAFDTTR2.DataMarcacao = NumRep
                Else
                    oAFDTTR2.DataMarcacao = tData
                End If
                oAFDTTR2.HoraMarcacao = sMarcacao
                oAFDTTR2.NroPIS = Me.oPessoa.NroPIS
                oAFDTTR2.TipoOperacao = "O"
                oAFDTTR2.CodHorCJEF = oH.CodigoCJEF
                oAFDTTR2.NroFabREP = ContaMarc
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)

                ' oF now carries the target day's hours and control, read back from the boxes
                ' after all shifts.
                .Controle = sCtrl
                .T1Entrada = GetTextBoxValue(txHoraAjuste(1))
                .T1Saida = GetTextBoxValue(txHoraAjuste(2))
                .T2Entrada = GetTextBoxValue(txHoraAjuste(3))
                .T2Saida = GetTextBoxValue(txHoraAjuste(4))
                .TEEntrada = GetTextBoxValue(txHoraAjuste(5))
                .TESaida = GetTextBoxValue(txHoraAjuste(6))
                .T4Entrada = GetTextBoxValue(txHoraAjuste(7))
                .T4Saida = GetTextBoxValue(txHoraAjuste(8))
                .T5Entrada = GetTextBoxValue(txHoraAjuste(9))
                .T5Saida = GetTextBoxValue(txHoraAjuste(10))
                .T6Entrada = GetTextBoxValue(txHoraAjuste(11))
                .T6Saida = GetTextBoxValue(txHoraAjuste(12))
            End With

            oCPonto.SalvaMarcacao([oF])
            ' For a move across competences, txCompetencia shows the target competence before
            ' reprocessing.
            If AlocaData Then
                txCompetencia.Text = Compet
            End If
            sReprocessa(oDia)
            ' Applies the same one-row justification update as for the source day, now keyed on
            ' the target day's oF values.
            If HSIS.BDClasse = 2 Or HSIS.BDClasse = 4 Then
                sSQL = $"update top{If(HSIS.BDClasse = 2, "(1)", " 1 ")} CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                sSQL = sSQL & " , ValorAbonado = 1"
                sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
                sSQL = sSQL & " and Competencia = " & [oF].Competencia
                sSQL = sSQL & " and Indice = " & [oF].Indice
            ElseIf HSIS.BDClasse = 3 Then
                sSQL = "update CPA_OCORRENCIA_PONTO c, (select * from CPA_OCORRENCIA_PONTO"
                sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
                sSQL = sSQL & " and Competencia = " & [oF].Competencia
                sSQL = sSQL & " and Indice = " & [oF].Indice
                sSQL = sSQL & " limit 1) sub "
                sSQL = sSQL & " set c.Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                sSQL = sSQL & " , c.ValorAbonado = 1"
                sSQL = sSQL & " Where c.Codpessoa = sub.CodPessoa"
                sSQL = sSQL & " and c.Competencia = sub.Competencia"
                sSQL = sSQL & " and c.Indice = sub.Indice"
                sSQL = sSQL & " and c.codocorrencia = sub.codocorrencia"
            Else
                sSQL = "update CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                sSQL = sSQL & " , ValorAbonado = 1"
                sSQL = sSQL & " Where Codpessoa = " & [oF].CodPessoa
                sSQL = sSQL & " and Competencia = " & [oF].Competencia
                sSQL = sSQL & " and Indice = " & [oF].Indice
                sSQL = sSQL & " and rownum = 1"
            End If
            HSIS.BDConexao.Execute(sSQL, , -1)
        End If

        ' Without a competence change, the optional generators run once, and the grid, the
        ' occurrences and the movement totals reload for the competence on screen. Interjornada
        ' runs for TipoHorario 0 under GeraInterjornada and for TipoHorario 1 under
        ' GeraInterjornadaEscala.
        If AlocaData = False Then
            If oRegParam.GeraPerdaDSR = 1 Then
                Call sGeraDSR_Dig()
            End If
            If oRegParam.GeraInterjornada = 1 And oPessoa.TipoHorario = 0 Then
                Call sGeraInterjornada_Dig()
            End If
11776:
            If oRegParam.GeraInterjornadaEscala = 1 And oPessoa.TipoHorario = 1 Then
                Call sGeraInterjornada_Dig()
            End If
11780:
            If oRegParam.UsaLimiteCHDiaria = 1 Then
                Call sGeraCHDiaria_Dig()
            End If
            If oRegParam.EnviaEmail > 0 Then
                Call sGeraEmail_Dig()
            End If
            Call sCarregaGrade()
            Call sCarregaOcorrencias()
            oCadMov.SomaMovimentosNovo(GetTextBoxValue(txCompetencia), IUP, "", "")
        Else

            ' Across competences the generators run twice: first with lblData at tData and
            ' txCompetencia at the source competence, then for the target competence, so movement
            ' totals are summed for both.
            lblData.Caption = tData
            txCompetencia.Text = CompetImg

            If oRegParam.GeraPerdaDSR = 1 Then
                Call sGeraDSR_Dig()
            End If
            If oRegParam.GeraInterjornada = 1 And oPessoa.TipoHorario = 0 Then
                Call sGeraInterjornada_Dig()
            End If
11821:
            If oRegParam.GeraInterjornadaEscala = 1 And oPessoa.TipoHorario = 1 Then
                Call sGeraInterjornada_Dig()
            End If
11825:
            If oRegParam.UsaLimiteCHDiaria = 1 Then
                Call sGeraCHDiaria_Dig()
            End If
            If oRegParam.EnviaEmail > 0 Then
                Call sGeraEmail_Dig()
            End If
            oCadMov.SomaMovimentosNovo(GetTextBoxValue(txCompetencia), IUP, "", "")

            ' Only a forward move advances the label by one day before the second pass; a backward
            ' move leaves it at tData.
            If OpDiaAjuste(0).Value = True Then
            Else
                lblData.Caption = VB6VariantMethods.DateAdd6("d", 1, lblData.Caption)
            End If

            ' The second pass runs with the target competence, and its grid and occurrences stay
            ' on screen.
            txCompetencia.Text = Compet
            If oRegParam.GeraPerdaDSR = 1 Then
                Call sGeraDSR_Dig()
            End If
            If oRegParam.GeraInterjornada = 1 And oPessoa.TipoHorario = 0 Then
                Call sGeraInterjornada_Dig()
            End If
11866:
            If oRegParam.GeraInterjornadaEscala = 1 And oPessoa.TipoHorario = 1 Then
                Call sGeraInterjornada_Dig()
            End If
11870:
            If oRegParam.UsaLimiteCHDiaria = 1 Then
                Call sGeraCHDiaria_Dig()
            End If
            If oRegParam.EnviaEmail > 0 Then
                Call sGeraEmail_Dig()
            End If
            Call sCarregaGrade()
            Call sCarregaOcorrencias()
            oCadMov.SomaMovimentosNovo(GetTextBoxValue(txCompetencia), IUP, "", "")

        End If

        grGrid.Visible = True

        ' A move that crossed competences always ends with this warning.
        If AlocaData = True Then
            MsgBox6("ATENÇÃO: Como o posicionamento da marcação afetou mais de uma competência, revise a apuração das duas competências envolvidas.", vbOKOnly + vbInformation, "AVISO")
        End If

Exit_Procedure:
        Exit Sub

' Shows the hidden grid again and reports the error with Erl, which holds the most recent numbered
' label reached, or 0 before the first one. It then leaves through Exit_Procedure.
Trata_Erro:
        grGrid.Visible = True
        CR_s77ExibeMsg(Err, "Posiciona Marcação Lin.: " & Erl)
        Resume Exit_Procedure
        Resume

    End Sub

#End Region

End Class
