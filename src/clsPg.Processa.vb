' Recalculates a person's time card for one competencia, day slot by day slot, in sSomaJornada.
' The method walks the DPP day slots from REG.IndInicio to REG.IndFim and reapplies edited punches
' from DiaEditado. For each day it decides from the abono and edit flags whether to skip the day
' or clear and rebuild it. It then records absence and leave occurrences, or fills pre-assigned
' interval punches and runs the o77Processador calculation, and saves the day through
' o77CartaoPonto. After the loop it runs the DSR, interjornada, daily-limit, portal, night-minute,
' movement-sum and e-mail steps, and finally resets every DPP slot. DPP therefore has to be filled
' for the person before the call, and it is empty again afterwards.
Option Strict Off
Option Explicit On

Imports CR77Lib
Imports CR77LibLogin
Imports CRCNT77LIB
Imports CRPto80.CR77Lib
Imports CRPto80.LIB
Imports CRLibFAD80
Imports CRSelMat80.ModuloInterface
Imports VBLibrary

Imports VB = Microsoft.VisualBasic

Imports ADODB

Partial Friend Class o77Processamento
#Region "Acerta jornada destoante"

    ''' <summary>
    ''' Takes its inputs from shared state rather than parameters: DPP, REG, PTO, HHs, oParam,
    ''' DiaEditado and the flags mDesfazDigitadas, mDesfazAbonos, mProcDigitadasAbono and
    ''' bImportacaoAutomatica. Its output is database rows written through o77CartaoPonto and the
    ''' later post-processing routines. oDPWeb, oDiaOc and oCalc are created once and reused for
    ''' every day, so any field not set again for a day keeps the value from the previous day.
    ''' </summary>
    Private Sub sSomaJornada()
        Dim oCalc As New o77Processador
        Dim o77CP As New o77CartaoPonto
        Dim oHor As New o77CadHorario
        Dim oHorario As o77Horario
        Dim oCD As New Collection
        Dim oDPWeb As New o77DiaPonto
        Dim oDPTMP As New o77DiaPonto
        Dim oDiaOc As New o77DiaOcorrencia
        Dim sDtRef As String = ""
        Dim sSitFunc As String = ""
        Dim iCHD(32) As Short
        Dim i As Short
        Dim iCHDN As Short
        Dim iCHDJ0 As Short
        Dim iCalend As Short
        Dim iProcess As Short
        Dim sDiaProcess As String = ""
        Dim iTotNoturnas As Short
        Dim oDP As New o77CadDiaPonte
        Dim oDPTE As New o77DiaPonte
        Dim sDiaPonte As String = ""
        Dim iHorasAfast As Short
        Dim iMinAfast As Short
        Dim bAfast As Boolean
        Dim iCodAfast As Short
        Dim iHorasAfast2 As Short
        Dim iMinAfast2 As Short
        Dim bAfast2 As Boolean
        Dim iCodAfast2 As Short

        ' o77CP reads and writes the card, occurrences and web image, so it gets the system
        ' database class and connection before any day is touched.
        o77CP.BDClasse = HSIS.BDClasse
        SetaConexao(o77CP.BDConexao)

        ' The person and competencia keys on oDPWeb and oDiaOc are fixed for the whole run. Inside
        ' the loop only the per-day fields such as Indice, Data, values and codes are overwritten.
        oDPWeb.CodPessoa = REG.IUP
        oDPWeb.Competencia = REG.Competencia
        oDiaOc.CodPessoa = REG.IUP
        oDiaOc.Competencia = REG.Competencia
        oDiaOc.TpPessoa = oModObj.CR_fGetTipoPessoa(REG.IUP)
        ' oDP is only used to ask whether a given date is registered as a bridge day for this
        ' person.
        oDP.BDClasse = HSIS.BDClasse
        SetaConexao(oDP.BDConexao)

        ' The calculator is configured once with the module-level bank type and connection. Per
        ' day it only receives the schedule, day type and punches before CalculaNOVO.
        With oCalc
            .BDClasse = mTipoBanco
            .BDConexao = mCnx
            .Competencia = REG.Competencia
            .Pessoa = oPessoa
            .Parametros = oParam
        End With

        ' Picks the reference date. It is today when future processing is not allowed, otherwise
        ' the period end mDataTermino. Days after this date are excluded from calculation below.
        If L_LIB.oRegParam.PermiteProcFuturo = 0 Then
            sDtRef = Today
        Else
            sDtRef = mDataTermino
        End If
        ' A negative day difference means the reference date is after mDataTermino, for example
        ' when the period has already closed. The date is then clamped to the period end.
        iCalend = VB6VariantMethods.DateDiff6("d", sDtRef, mDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If iCalend < 0 Then
            sDtRef = mDataTermino
        End If
        ' Turns the reference date into a DPP slot index. In month PTO.P1Mes the index is day -
        ' P1DiaI + 1; in any other month it is day + P1NDias. With P1DiaI = 21, the 25th of P1Mes
        ' gives slot 5. With P1NDias = 10, the 3rd of the next month gives slot 13.
        iCalend = VB6VariantMethods.DateDiff6("d", sDtRef, mDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If iCalend >= 0 Then
            If Month(sDtRef) = PTO.P1Mes Then
                iCalend = (VB.Day(sDtRef) - PTO.P1DiaI) + 1
            Else
                iCalend = VB.Day(sDtRef) + PTO.P1NDias
            End If
            ' Slots after the reference slot get Processado = 0. They are still saved at the end
            ' of the loop but get neither occurrences nor a calculation. The reset loop after
            ' processing sets every slot back to 1.
            If iCalend <= REG.IndFim Then
                For i = iCalend + 1 To 32
                    DPP(i).Processado = 0
                Next i
            End If
        End If

        ' The first slot with an empty Data ends the walk, so slots after a gap in the range are
        ' never processed.
        For i = REG.IndInicio To REG.IndFim
            If DPP(i).Data = "" Then Exit For
            ' Edited punches are reapplied only when typed entries are not being undone. With
            ' mDesfazDigitadas = 1 the card is cleared further down instead.
            If mDesfazDigitadas = 0 Then

                ' Takes the first edit entry whose DataEditada equals this slot's date. Its Tipo
                ' and Indice drive the rest of this block and the Editada flag saved later.
                oDiaEditado = DiaEditado.Where(Function(w) w.DataEditada = DPP(i).Data).FirstOrDefault
                ' An edit of Tipo 1 makes the whole day jump to ProxDia while mProcDigitadasAbono
                ' is 0. Nothing is cleared, recalculated or saved for that day.
                If (oDiaEditado.Tipo = 1 And mProcDigitadasAbono = 0) Then
                    GoTo ProxDia
                End If
                ' The situation letter chosen here is passed to every sGravaAFDTTR2 call for the
                ' edited punches of this entry.
                If oDiaEditado.Tipo = 2 Then 'Dsr editado
                    sSitFunc = "W"
                Else
                    sSitFunc = "U"
                End If
                ' The edit names its own target slot in Indice, which is used instead of i. That
                ' slot is marked as worked so it is not treated as an absence further down.
                If oDiaEditado.Indice > 0 Then
                    iProcess = oDiaEditado.Indice
                    DPP(iProcess).Trabalhado = True
                    ' Each of the twelve edited times is applied the same way. A non-zero
                    ' converted value replaces the punch, its Ctrl position becomes crEditada, and
                    ' sGravaAFDTTR2 records it. The first entry is not checked for crossing
                    ' midnight, because every later punch is compared against it.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E1) <> 0 Then
                        DPP(iProcess).Marcacao.T1Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E1)
                        DPP(iProcess).Marcacao.Ctrl(0) = crEnumControleMarcacao.crEditada
                        DPP(iProcess).Marcacao.Sequencia = 0
                        sGravaAFDTTR2(iProcess, 0, sSitFunc, "", 0)
                    End If

                    ' A time smaller than the day's first entry counts as crossing midnight. For
                    ' example, with an entry of 22:00 and an exit of 06:00 the exit is the smaller
                    ' value. It is then placed briefly in slot iProcess + 1 so that sGravaAFDTTR2
                    ' records it against the next day. That slot's field and Ctrl are then cleared
                    ' so the next day's own punches are not mixed in.
                    If oHor.ConvHora2Inteiro(oDiaEditado.S1) <> 0 Then
                        DPP(iProcess).Marcacao.T1Saida = oHor.ConvHora2Inteiro(oDiaEditado.S1)
                        DPP(iProcess).Marcacao.Sequencia = 0
                        DPP(iProcess).Marcacao.Ctrl(1) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T1Saida Then
                            DPP(iProcess + 1).Marcacao.T1Saida = oHor.ConvHora2Inteiro(oDiaEditado.S1)
                            sGravaAFDTTR2(iProcess + 1, 1, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T1Saida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(1) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 1, sSitFunc, "", 0)
                        End If
                    End If

                    ' The second pair follows the same rule as the first exit. The comparison is
                    ' always against T1Entrada, not against the previous punch.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E2) <> 0 Then
                        DPP(iProcess).Marcacao.T2Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E2)
                        DPP(iProcess).Marcacao.Sequencia = 0
                        DPP(iProcess).Marcacao.Ctrl(2) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T2Entrada Then
                            DPP(iProcess + 1).Marcacao.T2Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E2)
                            sGravaAFDTTR2(iProcess + 1, 2, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T2Entrada = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(2) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 2, sSitFunc, "", 0)
                        End If
                    End If

                    If oHor.ConvHora2Inteiro(oDiaEditado.S2) <> 0 Then
                        DPP(iProcess).Marcacao.T2Saida = oHor.ConvHora2Inteiro(oDiaEditado.S2)
                        DPP(iProcess).Marcacao.Sequencia = 0
                        DPP(iProcess).Marcacao.Ctrl(3) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T2Saida Then
                            DPP(iProcess + 1).Marcacao.T2Saida = oHor.ConvHora2Inteiro(oDiaEditado.S2)
                            sGravaAFDTTR2(iProcess + 1, 3, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T2Saida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(3) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 3, sSitFunc, "", 0)
                        End If
                    End If

                    ' The third pair uses Ctrl positions 4 and 5 and the same next-slot handling
                    ' when the time is below T1Entrada.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E3) <> 0 Then
                        DPP(iProcess).Marcacao.TEEntrada = oHor.ConvHora2Inteiro(oDiaEditado.E3)
                        DPP(iProcess).Marcacao.Sequencia = 0
                        DPP(iProcess).Marcacao.Ctrl(4) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.TEEntrada Then
                            DPP(iProcess + 1).Marcacao.TEEntrada = oHor.ConvHora2Inteiro(oDiaEditado.E3)
                            sGravaAFDTTR2(iProcess + 1, 4, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.TEEntrada = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(4) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 4, sSitFunc, "", 0)
                        End If
                    End If

                    If oHor.ConvHora2Inteiro(oDiaEditado.S3) <> 0 Then
                        DPP(iProcess).Marcacao.TESaida = oHor.ConvHora2Inteiro(oDiaEditado.S3)
                        DPP(iProcess).Marcacao.Sequencia = 0
                        DPP(iProcess).Marcacao.Ctrl(5) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.TESaida Then
                            DPP(iProcess + 1).Marcacao.TESaida = oHor.ConvHora2Inteiro(oDiaEditado.S3)
                            sGravaAFDTTR2(iProcess + 1, 5, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.TESaida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(5) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 5, sSitFunc, "", 0)
                        End If
                    End If

                    ' Pairs four to six set Sequencia to 1 and reuse Ctrl positions and record
                    ' positions 0 to 5. So sGravaAFDTTR2 gets the same position numbers as for
                    ' pairs one to three, with only Sequencia telling them apart.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E4) <> 0 Then
                        DPP(iProcess).Marcacao.T4Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E4)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(0) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T4Entrada Then
                            DPP(iProcess + 1).Marcacao.T4Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E4)
                            sGravaAFDTTR2(iProcess + 1, 0, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T4Entrada = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(0) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 0, sSitFunc, "", 0)
                        End If
                    End If

                    ' Same rule as the other edited exits. A value below T1Entrada is recorded on
                    ' the next slot and then removed from it.
                    If oHor.ConvHora2Inteiro(oDiaEditado.S4) <> 0 Then
                        DPP(iProcess).Marcacao.T4Saida = oHor.ConvHora2Inteiro(oDiaEditado.S4)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(1) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T4Saida Then
                            DPP(iProcess + 1).Marcacao.T4Saida = oHor.ConvHora2Inteiro(oDiaEditado.S4)
                            sGravaAFDTTR2(iProcess + 1, 1, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T4Saida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(1) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 1, sSitFunc, "", 0)
                        End If
                    End If

                    ' Fifth pair: Sequencia 1, Ctrl and record positions 2 and 3.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E5) <> 0 Then
                        DPP(iProcess).Marcacao.T5Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E5)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(2) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T5Entrada Then
                            DPP(iProcess + 1).Marcacao.T5Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E5)
                            sGravaAFDTTR2(iProcess + 1, 2, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T5Entrada = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(2) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 2, sSitFunc, "", 0)
                        End If
                    End If

                    If oHor.ConvHora2Inteiro(oDiaEditado.S5) <> 0 Then
                        DPP(iProcess).Marcacao.T5Saida = oHor.ConvHora2Inteiro(oDiaEditado.S5)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(3) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T5Saida Then
                            DPP(iProcess + 1).Marcacao.T5Saida = oHor.ConvHora2Inteiro(oDiaEditado.S5)
                            sGravaAFDTTR2(iProcess + 1, 3, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T5Saida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(3) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 3, sSitFunc, "", 0)
                        End If
                    End If

                    ' Sixth pair: Sequencia 1, Ctrl and record positions 4 and 5. The midnight
                    ' rule is the same.
                    If oHor.ConvHora2Inteiro(oDiaEditado.E6) <> 0 Then
                        DPP(iProcess).Marcacao.T6Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E6)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(4) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T6Entrada Then
                            DPP(iProcess + 1).Marcacao.T6Entrada = oHor.ConvHora2Inteiro(oDiaEditado.E6)
                            sGravaAFDTTR2(iProcess + 1, 4, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T6Entrada = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(4) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 4, sSitFunc, "", 0)
                        End If
                    End If

                    If oHor.ConvHora2Inteiro(oDiaEditado.S6) <> 0 Then
                        DPP(iProcess).Marcacao.T6Saida = oHor.ConvHora2Inteiro(oDiaEditado.S6)
                        DPP(iProcess).Marcacao.Sequencia = 1
                        DPP(iProcess).Marcacao.Ctrl(5) = crEnumControleMarcacao.crEditada
                        If DPP(iProcess).Marcacao.T1Entrada > DPP(iProcess).Marcacao.T6Saida Then
                            DPP(iProcess + 1).Marcacao.T6Saida = oHor.ConvHora2Inteiro(oDiaEditado.S6)
                            sGravaAFDTTR2(iProcess + 1, 5, sSitFunc, "", 0)
                            DPP(iProcess + 1).Marcacao.T6Saida = 0
                            DPP(iProcess + 1).Marcacao.Ctrl(5) = 0
                        Else
                            sGravaAFDTTR2(iProcess, 5, sSitFunc, "", 0)
                        End If
                    End If
                End If
            End If

            ' The day's union is copied onto the occurrence object before any occurrence for this
            ' day can be written.
            oDiaOc.Sindicato = DPP(i).Sindicato

            ' sDiaPonte holds this day's date only when a bridge-day record covers exactly this
            ' date. Both absence paths compare against it, so no falta is generated on such a day.
            sDiaPonte = ""
            With oDPTE
                .CodPessoa = REG.IUP
                .inicio = DPP(i).Data
                .FIM = DPP(i).Data
            End With
            If oDP.ExisteDiaPonte(oDPTE) Then
                sDiaPonte = DPP(i).Data
            End If

            ' When abonos are kept, a day with an abonada occurrence or control is left untouched.
            ' The exception is a day whose control text contains "2" while mProcDigitadasAbono is
            ' non-zero. Days without such an occurrence go on to be cleared and rebuilt.
            If mDesfazAbonos = 0 Then

                If o77CP.TemOcorrenciaAbonadaEControle(REG.IUP, REG.Competencia, i, sDiaProcess) Then
                    If InStr(1, sDiaProcess, "2") Then
                        If mProcDigitadasAbono = 0 Then
                            GoTo ProxDia
                        End If
                    Else
                        GoTo ProxDia
                    End If
                Else
                    GoTo ApagaOcor
                End If

            Else

                ' Even when abonos are being undone, a day whose control text contains "2" is
                ' still skipped if neither reprocessing flag is set.
                If mProcDigitadasAbono = 0 And mDesfazDigitadas = 0 Then
                    If o77CP.TemOcorrenciaAbonadaEControle(REG.IUP, REG.Competencia, i, sDiaProcess) Then
                        If InStr(1, sDiaProcess, "2") Then
                            GoTo ProxDia
                        End If
                    End If
                End If

            End If


' Every day that reaches this label is rebuilt from scratch. The old occurrences are removed
' first, so the writes below do not add duplicates.
ApagaOcor:

            ' In an interactive run the day's occurrences are deleted. When typed entries are
            ' being undone, the card punches for the slot are deleted too, and the day is marked
            ' as worked.
            If Not bImportacaoAutomatica Then

                If mDesfazDigitadas = 1 Then
                    o77CP.LimpaCartaoPonto(REG.Competencia, REG.IUP, i, 0)
                    DPP(i).Trabalhado = True
                End If

                o77CP.LimpaOcorrencias(REG.Competencia, REG.IUP, i, 0)

            Else

                ' During automatic import nothing is deleted. Instead, if any record in the day
                ' image has the crEditada value in its control text, the whole day is skipped, so
                ' an import cannot overwrite a manual edit.
                oCD = o77CP.MontaImagem(REG.Competencia, REG.IUP, i)
                For Each oDPTMP In oCD
                    If InStr(1, oDPTMP.Controle, CStr(crEnumControleMarcacao.crEditada)) >= 1 Then
                        GoTo ProxDia
                    End If
                Next

            End If

            ' Removes the pending-processing row for this person, competencia and slot on the
            ' system connection. The values are formatted straight into the SQL text.
            Dim cn5 As Connection

            cn5 = HSIS.BDConexao
            cn5.Execute(String.Format("Delete from CPA_PROC_PENDENTE where competencia = {0} and Codpessoa = {1} and Indice = {2}", REG.Competencia, REG.IUP, i))

            ' The slot's schedule comes from HHs through HHsPtr. Its CHDiaria is set to the day's
            ' CHJornada, which is later the default size of an absence occurrence.
            oHorario = HHs(DPP(i).HHsPtr)
            oHorario.CHDiaria = DPP(i).CHJornada

            ' oDPWeb is the record saved for the slot. Every time field is blanked first and then
            ' refilled from DPP, so a time that is zero in DPP is saved in whatever form
            ' ConvInt2Hora gives for zero.
            With oDPWeb
                .Indice = i
                .Data = DPP(i).Data
                .CodHorario = oHorario.CodHorario
                .Processado = DPP(i).Processado
                .Ciclo = DPP(i).Ciclo
                ' NroCiclo is a class-level value set from the current day's cycle as a side
                ' effect of building the record.
                NroCiclo = DPP(i).Ciclo
                .T1Entrada = ""
                .T1Saida = ""
                .T2Entrada = ""
                .T2Saida = ""
                .TEEntrada = ""
                .TESaida = ""
                .T4Entrada = ""
                .T4Saida = ""
                .T5Entrada = ""
                .T5Saida = ""
                .T6Entrada = ""
                .T6Saida = ""
                .Controle = ""
                .Cracha = "" & REG.Cracha
                .Feriado = DPP(i).Feriado
                .Sindicato = DPP(i).Sindicato
                ' The saved record is flagged as edited when the edit entry held in oDiaEditado
                ' has a positive Tipo.
                If oDiaEditado.Tipo > 0 Then
                    .Editada = 1
                Else
                    .Editada = 0
                End If
                If DPP(i).Data <> "" Then
                    .T1Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T1Entrada, "")
                    .T1Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, "")
                    .T2Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, "")
                    .T2Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, "")
                    .TEEntrada = oHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, "")
                    .TESaida = oHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, "")
                    .T4Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, "")
                    .T4Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, "")
                    .T5Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T5Entrada, "")
                    .T5Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T5Saida, "")
                    .T6Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T6Entrada, "")
                    .T6Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T6Saida, "")
                    ' Controle is the concatenation of Ctrl(0) to Ctrl(11), in order, as text.
                    ' Later checks read positions of this text, so the order of the Ctrl array has
                    ' to stay as it is.
                    For iCHDN = 0 To 11
                        .Controle = .Controle & CStr(DPP(i).Marcacao.Ctrl(iCHDN))
                    Next iCHDN
                    .Faltas = DPP(i).Marcacao.Faltas
                    ' Chooses the cost-center code. TipoAbragOcor 2 takes it from the day.
                    ' Otherwise, with rateio on, it is looked up from the day's clock number,
                    ' unless that number is empty or the 17-zero text. In that case it falls back
                    ' to MotivoInclusaoLotac or to the person's own code. With neither option it
                    ' is left empty.
                    If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                        .CodLotacao = DPP(i).CodLotacao
                    ElseIf L_LIB.oRegParam.UsaRateio = 1 Then
                        If DPP(i).NroRep <> "" AndAlso DPP(i).NroRep <> "00000000000000000" Then
                            .CodLotacao = L_LIB.fBuscaLotREP(DPP(i).NroRep)
                        Else
                            If MotivoInclusaoLotac = "" Then
                                .CodLotacao = REG.CodLotacao
                            Else
                                .CodLotacao = MotivoInclusaoLotac
                            End If
                        End If
                    Else
                        .CodLotacao = ""
                    End If
                End If
                ' A control text starting with six zeros, as happens when Ctrl(0) to Ctrl(5) are
                ' all 0, marks the day as not worked. This can send an edited or cleared day into
                ' the absence path below.
                If Left(.Controle, 6) = "000000" Then
                    DPP(i).Trabalhado = False
                End If
            End With

            ' Only slots not cut off by the reference date get occurrences or a calculation.
            ' Unprocessed slots fall through to the save at the end of the loop.
            If DPP(i).Processado = 1 Then

                ' The justification is cleared because oDiaOc is shared by all days and not every
                ' occurrence below sets one.
                oDiaOc.justificativa = ""

                ' A working day with no valid punches is handled as an absence unless this is an
                ' automatic import. The occurrence value starts as the day's full CHDiaria.
                If DPP(i).Util And DPP(i).Trabalhado = False And bImportacaoAutomatica = False Then
                    oDiaOc.Indice = i
                    oDiaOc.ValorOcorrencia = oHorario.CHDiaria

                    ' The person's situation code for the date selects the occurrence. "01" goes
                    ' through the leave and absence checks below. Each other listed code writes
                    ' one fixed leave occurrence for the full CHDiaria, with the predefined name
                    ' as justification. Codes not listed here, such as "03", write nothing.
                    sSitFunc = L_LIB.CR_f77GetSituacaoPessoa(REG.IUP, DPP(i).Data)
                    Select Case sSitFunc
                        Case "01"
                            ' The leave codes are reset first so values from a previous day cannot
                            ' leak in. All the hour, minute, flag and code values read after the
                            ' call come from it.
                            iCodAfast = 0
                            iCodAfast2 = 0
                            If L_LIB.CR_fSePessTemAfast_Ponto(REG.IUP, DPP(i).Data, DPP(i).Data, iHorasAfast, iMinAfast, bAfast, iCodAfast, iHorasAfast2, iMinAfast2, bAfast2, iCodAfast2) = 1 Then
                                ' Each leave length is the converted hour part plus its minutes.
                                ' When a second leave exists, its length is added to the total in
                                ' iHorasAfast, while iHorasAfast2 keeps the second leave's own
                                ' length.
                                iHorasAfast = oCadHor.ConvHora2Inteiro(CStr(iHorasAfast))
                                iHorasAfast = iHorasAfast + iMinAfast
                                If iCodAfast2 > 0 Then
                                    iHorasAfast2 = oCadHor.ConvHora2Inteiro(CStr(iHorasAfast2))
                                    iHorasAfast2 = iHorasAfast2 + iMinAfast2
                                    iHorasAfast = iHorasAfast + iHorasAfast2
                                End If
                                ' Partial leave. Suppose CHDiaria is 480, the first leave is 120
                                ' and the second is 60, so the total is 180. The remaining 300 is
                                ' written as faltas, or as atraso for the two CustomID values
                                ' listed. The value is then set to 120 for the first leave code,
                                ' and the second code gets 60.
                                If iHorasAfast > 0 Then
                                    If iHorasAfast < oDiaOc.ValorOcorrencia Then
                                        oDiaOc.ValorOcorrencia = oDiaOc.ValorOcorrencia - iHorasAfast
                                        If HSIS.CustomID = "CST0194" Or HSIS.CustomID = "CST0174" Then
                                            oDiaOc.CodOcorrencia = crHorasAtraso
                                        Else
                                            oDiaOc.CodOcorrencia = crHorasFaltas
                                        End If
                                        o77CP.GravaOcorrencia(oDiaOc, 0)
                                        oDiaOc.ValorOcorrencia = iHorasAfast - iHorasAfast2
                                    ElseIf iHorasAfast - iHorasAfast2 < iHorasAfast Then
                                        oDiaOc.ValorOcorrencia = iHorasAfast - iHorasAfast2
                                    End If
                                End If
                                ' Leave codes from 551 to 599 take their justification from
                                ' L_Main.sDescrAfast. Any other code uses its predefined
                                ' occurrence name.
                                oDiaOc.CodOcorrencia = iCodAfast
                                If iCodAfast > 550 And iCodAfast < 600 Then
                                    oDiaOc.justificativa = "" & L_Main.sDescrAfast
                                Else
                                    oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(iCodAfast)
                                End If
                                o77CP.GravaOcorrencia(oDiaOc, 0)
                                ' The second leave is written with its own length when that length
                                ' is positive. Otherwise it reuses the value left from the first
                                ' write.
                                If iCodAfast2 > 0 Then
                                    If iHorasAfast2 > 0 Then
                                        oDiaOc.ValorOcorrencia = iHorasAfast2
                                    End If
                                    oDiaOc.CodOcorrencia = iCodAfast2
                                    If iCodAfast2 > 550 And iCodAfast2 < 600 Then
                                        oDiaOc.justificativa = "" & L_Main.sDescrAfast2
                                    Else
                                        oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(iCodAfast2)
                                    End If
                                    o77CP.GravaOcorrencia(oDiaOc, 0)
                                End If
                            ElseIf DPP(i).HistDisciplinar Then
                                oDiaOc.CodOcorrencia = crSuspensao
                                oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crSuspensao)
                                o77CP.GravaOcorrencia(oDiaOc, 0)
                            ElseIf sDiaPonte <> DPP(i).Data Then
                                If REG.RegraOIT Then
                                    If CR_f77PessFeriasNaoRetornou(REG.IUP, DPP(i).Data) Then
                                        oDiaOc.CodOcorrencia = crHorasFerias
                                        oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crHorasFerias)
                                        o77CP.GravaOcorrencia(oDiaOc, 0)
                                    Else
                                        ' For this CustomID, the value fExtraiNoturnas returns for
                                        ' the scheduled punches is multiplied by 0.14286 and added
                                        ' to the falta value when it is positive.
                                        If HSIS.CustomID = "CST0205" Then
                                            iCHDJ0 = 0
                                            iCHDJ0 = fExtraiNoturnas(DPP(i).E1, DPP(i).S1, DPP(i).E2, DPP(i).S2)
                                            If iCHDJ0 > 0 Then
                                                oDiaOc.ValorOcorrencia = oDiaOc.ValorOcorrencia + (iCHDJ0 * 0.14286)
                                            End If
                                        End If
                                        oDiaOc.CodOcorrencia = crHorasFaltas
                                        o77CP.GravaOcorrencia(oDiaOc, 0)
                                    End If
                                Else
                                    If HSIS.CustomID = "CST0205" Then
                                        iCHDJ0 = 0
                                        iCHDJ0 = fExtraiNoturnas(DPP(i).E1, DPP(i).S1, DPP(i).E2, DPP(i).S2)
                                        If iCHDJ0 > 0 Then
                                            oDiaOc.ValorOcorrencia = oDiaOc.ValorOcorrencia + (iCHDJ0 * 0.14286)
                                        End If
                                    End If
                                    oDiaOc.CodOcorrencia = crHorasFaltas
                                    o77CP.GravaOcorrencia(oDiaOc, 0)
                                End If
                                ' With the DSR and folga day counter turned on, each falta also
                                ' writes a crNroDiasFalta occurrence with the fixed value 60.
                                If oParam.UsaContadorDiasDSRFolga = 1 Then
                                    oDiaOc.CodOcorrencia = crNroDiasFalta
                                    oDiaOc.ValorOcorrencia = 60
                                    o77CP.GravaOcorrencia(oDiaOc, 0)
                                End If
                            End If
                        ' From here on each situation code maps to exactly one leave occurrence.
                        ' The value is still the full CHDiaria set before the Select.
                        Case "02"
                            oDiaOc.CodOcorrencia = crHorasFerias
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crHorasFerias)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "04"
                            oDiaOc.CodOcorrencia = crAfastServMilitar
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastServMilitar)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "05"
                            oDiaOc.CodOcorrencia = crAfastPrevidenciario
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastPrevidenciario)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "06"
                            oDiaOc.CodOcorrencia = crAfastAcidentario
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAcidentario)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "07"
                            oDiaOc.CodOcorrencia = crAfastMaternidade
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastMaternidade)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "08"
                            oDiaOc.CodOcorrencia = crAfastamento
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastamento)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "09"
                            oDiaOc.CodOcorrencia = crAfastLicComRemuneracao
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicComRemuneracao)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "10"
                            oDiaOc.CodOcorrencia = crAtestadoMedico
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAtestadoMedico)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "11"
                            oDiaOc.CodOcorrencia = crAfastAcTrabalho
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAcTrabalho)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "12"
                            oDiaOc.CodOcorrencia = crHorasLicencaRemunerada
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crHorasLicencaRemunerada)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "15"
                            oDiaOc.CodOcorrencia = crAfastLicencaMaternidade
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicencaMaternidade)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "16"
                            oDiaOc.CodOcorrencia = crAfastLicPaternidade
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicPaternidade)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "17"
                            oDiaOc.CodOcorrencia = crAfastAborto
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAborto)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "18"
                            oDiaOc.CodOcorrencia = crAfastMandatoSindical
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastMandatoSindical)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "19"
                            oDiaOc.CodOcorrencia = crAfastMandatoEleitoralSemRemuneracao
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastMandatoEleitoralSemRemuneracao)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "20"
                            oDiaOc.CodOcorrencia = crAfastQualificacaodeCurso
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastQualificacaodeCurso)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "21"
                            oDiaOc.CodOcorrencia = crAfastAposentadoriaInvalidez
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAposentadoriaInvalidez)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "22"
                            oDiaOc.CodOcorrencia = crAfastCessaoTrabalhador
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastCessaoTrabalhador)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "23"
                            oDiaOc.CodOcorrencia = crAfastCarcere
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastCarcere)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "24"
                            oDiaOc.CodOcorrencia = crAfastOutrosMotivosAfastTemporario
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastOutrosMotivosAfastTemporario)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "25"
                            oDiaOc.CodOcorrencia = crAfastFamiliarEnfermo
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastFamiliarEnfermo)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "26"
                            oDiaOc.CodOcorrencia = crAfastLicPaternidadeEstendida
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicPaternidadeEstendida)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "27"
                            oDiaOc.CodOcorrencia = crAfastConselhoCuradorFGTS
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastConselhoCuradorFGTS)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "28"
                            oDiaOc.CodOcorrencia = crAfastCeletistas
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastCeletistas)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "29"
                            oDiaOc.CodOcorrencia = crAfastNaoCeletistas
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastNaoCeletistas)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "30"
                            oDiaOc.CodOcorrencia = crAfastLicRemunerada
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicRemunerada)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "31"
                            oDiaOc.CodOcorrencia = crAfastLicencaMaternidadeAdocao
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicencaMaternidadeAdocao)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "32"
                            oDiaOc.CodOcorrencia = crAfastMandatoEleitoralComRemuneracao
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastMandatoEleitoralComRemuneracao)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "33"
                            oDiaOc.CodOcorrencia = crAfastMariadaPenha
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastMariadaPenha)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "34"
                            oDiaOc.CodOcorrencia = crAfastCNPS
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastCNPS)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "35"
                            oDiaOc.CodOcorrencia = crAfastRepresentanteSindical
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastRepresentanteSindical)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "36"
                            oDiaOc.CodOcorrencia = crAfastSuspensaodisciplinar
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastSuspensaodisciplinar)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "37"
                            oDiaOc.CodOcorrencia = crAfastServidorPublicoDisponibilidade
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastServidorPublicoDisponibilidade)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "38"
                            oDiaOc.CodOcorrencia = crAfastNovoAfEm60dias
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastNovoAfEm60dias)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "39"
                            oDiaOc.CodOcorrencia = crAfastNovoAfnaorel60dias
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastNovoAfnaorel60dias)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "40"
                            oDiaOc.CodOcorrencia = crAfastAfastRegProprioSemRemun
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAfastRegProprioSemRemun)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "41"
                            oDiaOc.CodOcorrencia = crAfastAfastRegProprioComRemun
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastAfastRegProprioComRemun)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "42"
                            oDiaOc.CodOcorrencia = crAfastLicMaternidade180diasLei2016
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicMaternidade180diasLei2016)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "43"
                            oDiaOc.CodOcorrencia = crAfastInatTrabAvulso90dias
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastInatTrabAvulso90dias)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "44"
                            oDiaOc.CodOcorrencia = crAfastLicMaternidadeAntecipaçãopror
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastLicMaternidadeAntecipaçãopror)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                        Case "45"
                            oDiaOc.CodOcorrencia = crAfastPrimeiros15DiasCovid19
                            oDiaOc.justificativa = "" & oOc.GetNomeOcorrPreDefinida(crAfastPrimeiros15DiasCovid19)
                            o77CP.GravaOcorrencia(oDiaOc, 0)
                    End Select
                ElseIf DPP(i).Trabalhado = True Then

                    ' Interval filling applies only to split shifts whose schedule marks the
                    ' interval as pre-assigned. TipoMarcacao 0 or 2 uses the scheduled interval
                    ' times; any other marking type centers the interval in the worked span.
                    If oHorario.TurnoUnico = 0 And oHorario.IntervPreAssinalado = 1 Then
                        If REG.TipoMarcacao = 0 Or REG.TipoMarcacao = 2 Then
                            ' Requires a schedule with both an interval start and an interval end.
                            If DPP(i).S1 > 0 And DPP(i).E2 > 0 Then
                                ' Entry and final exit were punched but the interval was not. The
                                ' scheduled S1 and E2 are inserted and marked as pre-assigned.
                                ' They are recorded on the next slot when the entry is later than
                                ' the scheduled S1, meaning the shift crosses midnight.
                                If DPP(i).Marcacao.T1Entrada <> 0 And DPP(i).Marcacao.T2Saida <> 0 Then
                                    If DPP(i).Marcacao.T1Saida = 0 And DPP(i).Marcacao.T2Entrada = 0 Then
                                        DPP(i).Marcacao.T1Saida = DPP(i).S1
                                        DPP(i).Marcacao.T2Entrada = DPP(i).E2
                                        DPP(i).Marcacao.Ctrl(1) = crEnumControleMarcacao.crInterPreAssinalado
                                        DPP(i).Marcacao.Ctrl(2) = crEnumControleMarcacao.crInterPreAssinalado
                                        If DPP(i).Marcacao.T1Entrada > DPP(i).Marcacao.T1Saida Then
                                            sGravaAFDTTR2(i + 1, 1, "P", "", 0)
                                            sGravaAFDTTR2(i + 1, 2, "P", "", 0)
                                        Else
                                            sGravaAFDTTR2(i, 1, "P", "", 0)
                                            sGravaAFDTTR2(i, 2, "P", "", 0)
                                        End If
                                        ' The saved record gets the new interval times and a
                                        ' rebuilt Controle so that it matches DPP after the
                                        ' change.
                                        oDPWeb.T1Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, "")
                                        oDPWeb.T2Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, "")
                                        oDPWeb.Controle = ""
                                        For iCHDN = 0 To 11
                                            oDPWeb.Controle = oDPWeb.Controle & CStr(DPP(i).Marcacao.Ctrl(iCHDN))
                                        Next iCHDN
                                    End If
                                Else
                                    ' Only the first pair was punched, and the recorded exit is
                                    ' later than the scheduled E2. That exit is taken as the real
                                    ' final exit.
                                    If DPP(i).Marcacao.T1Entrada <> 0 And DPP(i).Marcacao.T1Saida <> 0 And DPP(i).Marcacao.T2Entrada = 0 And DPP(i).Marcacao.T2Saida = 0 Then
                                        If DPP(i).Marcacao.T1Saida > DPP(i).E2 Then
                                            ' For a shift that crosses midnight this is done only
                                            ' when the exit is at most 300 minutes after the
                                            ' scheduled S2. Otherwise the punches are left as they
                                            ' are.
                                            If Not DPP(i).Cruzada OrElse DPP(i).Marcacao.T1Saida <= DPP(i).S2 + 300 Then
                                                ' Moves the clock record of that exit to the
                                                ' final-exit position first, then rewrites the DPP
                                                ' punches. Example: a schedule of 480, 720, 780 and
                                                ' 1020 with punches 480 and 1030 gives T2Saida 1030,
                                                ' T1Saida 720 and T2Entrada 780.
                                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "S", 2)
                                                DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.T1Saida
                                                DPP(i).Marcacao.Ctrl(1) = crEnumControleMarcacao.crInterPreAssinalado
                                                DPP(i).Marcacao.Ctrl(2) = crEnumControleMarcacao.crInterPreAssinalado
                                                ' The final exit is flagged crNaoFoiMarcado while
                                                ' both interval positions become pre-assigned.
                                                DPP(i).Marcacao.Ctrl(3) = crEnumControleMarcacao.crNaoFoiMarcado
                                                DPP(i).Marcacao.T1Saida = DPP(i).S1
                                                DPP(i).Marcacao.T2Entrada = DPP(i).E2
                                                sGravaAFDTTR2(i, 1, "P", "", 0)
                                                sGravaAFDTTR2(i, 2, "P", "", 0)
                                                oDPWeb.T1Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, "")
                                                oDPWeb.T2Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, "")
                                                oDPWeb.T2Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, "")
                                                oDPWeb.Controle = ""
                                                For iCHDN = 0 To 11
                                                    oDPWeb.Controle = oDPWeb.Controle & CStr(DPP(i).Marcacao.Ctrl(iCHDN))
                                                Next iCHDN
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' For this CustomID, a schedule with no interval of its own
                                ' borrows S1 and E2 from the first slot, between 1 and 30, that
                                ' has both.
                                If HSIS.CustomID = "CST0046" Then
                                    If DPP(i).Marcacao.T1Entrada > 0 And DPP(i).Marcacao.T2Saida > 0 And DPP(i).Marcacao.T1Saida = 0 And DPP(i).Marcacao.T2Entrada = 0 Then
                                        For iCHDN = 1 To 30
                                            If DPP(iCHDN).S1 > 0 And DPP(iCHDN).E2 > 0 Then
                                                Exit For
                                            End If
                                        Next iCHDN
                                        DPP(i).Marcacao.T1Saida = DPP(iCHDN).S1
                                        DPP(i).Marcacao.T2Entrada = DPP(iCHDN).E2
                                        DPP(i).Marcacao.Ctrl(1) = crEnumControleMarcacao.crInterPreAssinalado
                                        DPP(i).Marcacao.Ctrl(2) = crEnumControleMarcacao.crInterPreAssinalado
                                        If DPP(i).Marcacao.T1Entrada > DPP(i).Marcacao.T1Saida Then
                                            sGravaAFDTTR2(i + 1, 1, "P", "", 0)
                                            sGravaAFDTTR2(i + 1, 2, "P", "", 0)
                                        Else
                                            sGravaAFDTTR2(i, 1, "P", "", 0)
                                            sGravaAFDTTR2(i, 2, "P", "", 0)
                                        End If
                                        oDPWeb.T1Saida = oHor.ConvInt2Hora(DPP(iCHDN).S1, "")
                                        oDPWeb.T2Entrada = oHor.ConvInt2Hora(DPP(iCHDN).E2, "")
                                        oDPWeb.Controle = ""
                                        For iCHDN = 0 To 11
                                            oDPWeb.Controle = oDPWeb.Controle & CStr(DPP(i).Marcacao.Ctrl(iCHDN))
                                        Next iCHDN
                                    End If
                                End If
                            End If
                        Else
                            ' iTotNoturnas is the interval length in minutes, wrapping at 60*24.
                            ' Scheduled S1 1380 and E2 60 give 1440 - 1380 + 60 = 120.
                            If DPP(i).S1 > 0 And DPP(i).E2 > 0 Then
                                If DPP(i).E2 > DPP(i).S1 Then
                                    iTotNoturnas = DPP(i).E2 - DPP(i).S1
                                Else
                                    iTotNoturnas = (60 * 24) - DPP(i).S1 + DPP(i).E2
                                End If
                                ' Only the first pair was punched. Its exit becomes the final
                                ' exit, and the clock record is altered on the next date when the
                                ' exit is before the entry.
                                If DPP(i).Marcacao.T1Entrada > 0 And DPP(i).Marcacao.T1Saida > 0 And DPP(i).Marcacao.T2Entrada = 0 And DPP(i).Marcacao.T2Saida = 0 Then
                                    If oHorario.IntervPreAssinalado = 1 Then
                                        If DPP(i).Marcacao.T1Entrada > DPP(i).Marcacao.T1Saida Then
                                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, DPP(i).Data), oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "S", 2)
                                        Else
                                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "S", 2)
                                        End If
                                        DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.T1Saida
                                        DPP(i).Marcacao.Ctrl(1) = crEnumControleMarcacao.crInterPreAssinalado
                                        DPP(i).Marcacao.Ctrl(2) = crEnumControleMarcacao.crInterPreAssinalado
                                        DPP(i).Marcacao.Ctrl(3) = crEnumControleMarcacao.crNaoFoiMarcado
                                        ' Centers the interval in the worked span. With entry 480,
                                        ' exit 1020 and an interval of 60, the result is 480 + 270
                                        ' - 30 = 720, so T1Saida is 720 and T2Entrada is 780. The
                                        ' divisions give fractional values that are rounded when
                                        ' stored in the Short.
                                        If DPP(i).Marcacao.T2Saida > DPP(i).Marcacao.T1Entrada Then
                                            iCHDN = DPP(i).Marcacao.T1Entrada + ((DPP(i).Marcacao.T2Saida - DPP(i).Marcacao.T1Entrada) / 2) - (iTotNoturnas / 2)
                                        Else
                                            ' Across midnight, for example entry 1320, exit 360
                                            ' and interval 60, the span is 1440 - 1320 + 360 =
                                            ' 480. The start is 1320 + 240 - 30 = 1530, which
                                            ' wraps to 90, and T2Entrada becomes 150.
                                            iCHDN = DPP(i).Marcacao.T1Entrada + (((60 * 24) - DPP(i).Marcacao.T1Entrada + DPP(i).Marcacao.T2Saida) / 2) - (iTotNoturnas / 2)
                                        End If
                                        If iCHDN > (60 * 24) Then
                                            iCHDN = iCHDN - (60 * 24)
                                        End If
                                        ' TipoInterPreAssinalado 0 uses the centered interval. Any
                                        ' other value uses the scheduled S1 and E2.
                                        If L_LIB.oRegParam.TipoInterPreAssinalado = 0 Then
                                            DPP(i).Marcacao.T1Saida = iCHDN
                                            DPP(i).Marcacao.T2Entrada = If(iCHDN + iTotNoturnas > (60 * 24), iCHDN + iTotNoturnas - (60 * 24), iCHDN + iTotNoturnas)
                                        Else
                                            DPP(i).Marcacao.T1Saida = DPP(i).S1
                                            DPP(i).Marcacao.T2Entrada = DPP(i).E2
                                        End If
                                        sGravaAFDTTR2(i, 1, "P", "", 0)
                                        sGravaAFDTTR2(i, 2, "P", "", 0)
                                        oDPWeb.T1Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, "")
                                        oDPWeb.T2Entrada = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, "")
                                        oDPWeb.T2Saida = oHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, "")
                                        oDPWeb.Controle = ""
                                        For iCHDN = 0 To 11
                                            oDPWeb.Controle = oDPWeb.Controle & CStr(DPP(i).Marcacao.Ctrl(iCHDN))
                                        Next iCHDN
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Day type priority: a compensated day comes first, then any non-working day
                    ' as extra, then normal. The two checks below can still turn the day into
                    ' extra.
                    With oCalc
                        .Horario = oHorario
                        If DPP(i).Compensado = True Then
                            .TipoDia = crEnumTipoDiaPonto.crDiaCompensado
                        ElseIf DPP(i).Util = False Then
                            .TipoDia = crEnumTipoDiaPonto.crDiaExtra
                        Else
                            .TipoDia = crEnumTipoDiaPonto.crDiaNormal
                        End If
                        If HSIS.CustomID = "CST0046" Then
                            If DPP(i).Compensado = True Then
                                If DPP(i).Feriado = 2 Then
                                    .TipoDia = crEnumTipoDiaPonto.crDiaExtra
                                End If
                            End If
                        End If
                        ' For a scale schedule on a type-2 holiday, the parameter turns normal
                        ' hours into extra hours.
                        If DPP(i).TipoHorario = 1 And DPP(i).Feriado = 2 Then 'Tipo Escala e feriado tipo normal
                            If L_LIB.oRegParam.ESCALAHorasNormalExtra = 1 Then  'Parâmetro que converte horas normais de feriado em extras 24/10/16
                                .TipoDia = crEnumTipoDiaPonto.crDiaExtra       ' PORQUE o piso do DSR não paga hora-extra no dsr e no feriado 
                            End If
                        End If
                        ' The punches are passed in DPP order. The third pair, TE, goes into the
                        ' calculator's T3 fields.
                        .T1E = DPP(i).Marcacao.T1Entrada
                        .T1S = DPP(i).Marcacao.T1Saida
                        .T2E = DPP(i).Marcacao.T2Entrada
                        .T2S = DPP(i).Marcacao.T2Saida
                        .T3E = DPP(i).Marcacao.TEEntrada
                        .T3S = DPP(i).Marcacao.TESaida
                        .T4E = DPP(i).Marcacao.T4Entrada
                        .T4S = DPP(i).Marcacao.T4Saida
                        .T5E = DPP(i).Marcacao.T5Entrada
                        .T5S = DPP(i).Marcacao.T5Saida
                        .T6E = DPP(i).Marcacao.T6Entrada
                        .T6S = DPP(i).Marcacao.T6Saida
                        .Data = DPP(i).Data
                        .Faltas = DPP(i).Marcacao.Faltas
                        .MarcouAntes = DPP(i).MarcouAntes
                        .InterPreAssinalado = oHorario.IntervPreAssinalado
                        .Sindicato = DPP(i).Sindicato
                        ' For this CustomID, a FAD system parameter is read into the sDiaProcess
                        ' variable. The day is not calculated when its trimmed value starts with
                        ' "S", ignoring case.
                        If HSIS.CustomID = "CST0027" Then
                            Call oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.crFADGerenciaFM, HSIS.CodEmpresa, oPessoa.NroFilial, crEnumFadAtivCreche.crPROVANome, sDiaProcess)
                            If Left(Trim(UCase(sDiaProcess)), 1) <> "S" Then
                                .CalculaNOVO(i, DPP(i).Ciclo, DPP(i).WDay, DPP(i).DiaPonte)
                            End If
                        Else
                            .CalculaNOVO(i, DPP(i).Ciclo, DPP(i).WDay, DPP(i).DiaPonte)
                        End If
                    End With
                Else
                    If oParam.UsaContadorDiasDSRFolga = 1 And bImportacaoAutomatica = False Then
                        If DPP(i).Util Then
                            If sDiaPonte <> DPP(i).Data Then
                                If oCadHor.DiaCalendario(P_EmpHorar, _
                                                         oHorario.CodGrupo, _
                                                         DPP(i).Data) = _
                                                         crEnumTipoDia.crDiaFolga Then
                                    oDiaOc.Indice = i
                                    oDiaOc.ValorOcorrencia = oHorario.CHDiaria
                                    If HSIS.CustomID = "CST0205" Then
                                        iCHDJ0 = 0
                                        iCHDJ0 = fExtraiNoturnas(DPP(i).E1, DPP(i).S1, DPP(i).E2, DPP(i).S2)
                                        If iCHDJ0 > 0 Then
                                            oDiaOc.ValorOcorrencia = oDiaOc.ValorOcorrencia + (iCHDJ0 * 0.14286)
                                        End If
                                    End If
                                    oDiaOc.CodOcorrencia = crHorasFaltas
                                    o77CP.GravaOcorrencia(oDiaOc, 0)
                                    oDiaOc.CodOcorrencia = crNroDiasFalta
                                    oDiaOc.ValorOcorrencia = 60
                                    o77CP.GravaOcorrencia(oDiaOc, 0)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Every slot that was not skipped is saved, whether it was processed or not, and its
            ' web image is cleared. Skipped slots jump past both calls.
            o77CP.Grava(oDPWeb)
            o77CP.LimpaWebCartaoPonto(REG.Competencia, REG.IUP, i, 0)

' Skipped days land here. DoEvents lets the interface respond between days.
ProxDia:

            VB6Methods.DoEvents6()

        Next i

        ' For the two Oracle bank types, an extra GravaDireto call is made once after all days are
        ' saved.
        If mTipoBanco = crEnumBD.crOracle9 Or mTipoBanco = crEnumBD.crOracle12 Then
            o77CP.GravaDireto()
        End If

        ' The post-steps run after every day is saved, in this order. Perda de DSR and the
        ' daily-limit step depend on their parameters.
        If oParam.GeraPerdaDSR = 1 Then
            sGeraDSR()
        End If

        If HSIS.CustomID = "CST0245" Then
            sGeraInterjornadaEQUILIBRIO()
        End If

        ' Interjornada runs for fixed schedules when GeraInterjornada is on, and for scale
        ' schedules when GeraInterjornadaEscala is on.
        If oParam.GeraInterjornada = 1 And REG.TipoHorario = 0 Then
            sGeraInterjornada()
        End If

        If oParam.GeraInterjornadaEscala = 1 And REG.TipoHorario = 1 Then
            sGeraInterjornada()
        End If

        If oParam.UsaLimiteCHDiaria = 1 Then
            sGeraCHDiaria()
        End If

        sGeraJustPortal()
        sGeraMinAdcNoturno()

        ' Movement totals are summed only in interactive runs, never during automatic import.
        If Not bImportacaoAutomatica Then
            oCadMov.SomaMovimentosNovo(REG.Competencia, REG.IUP, "", "")
        End If

        If oParam.EnviaEmail > 0 Then
            sGeraEmail()
        End If

        ' All 32 slots are reset so that the next person's load starts from empty days. Processado
        ' goes back to 1, undoing the future-day cut, and HHsPtr goes back to -1.
        For i = 1 To 32
            DPP(i).Trabalhado = False
            DPP(i).Processado = 1
            DPP(i).Marcacao.T1Entrada = 0
            DPP(i).Marcacao.T1Saida = 0
            DPP(i).Marcacao.T2Entrada = 0
            DPP(i).Marcacao.T2Saida = 0
            DPP(i).Marcacao.TEEntrada = 0
            DPP(i).Marcacao.TESaida = 0
            DPP(i).Marcacao.T4Entrada = 0
            DPP(i).Marcacao.T4Saida = 0
            DPP(i).Marcacao.T5Entrada = 0
            DPP(i).Marcacao.T5Saida = 0
            DPP(i).Marcacao.T6Entrada = 0
            DPP(i).Marcacao.T6Saida = 0
            For iProcess = 0 To 12
                DPP(i).Marcacao.Ctrl(iProcess) = 0
            Next iProcess
            DPP(i).Data = ""
            DPP(i).Cont = 0
            DPP(i).Ciclo = 0
            DPP(i).HHsPtr = -1
            DPP(i).TipoHorario = 0
            DPP(i).MarcouAntes = False
            DPP(i).Compensado = False
            DPP(i).NroRep = ""
            DPP(i).HistDisciplinar = False
            DPP(i).DiaPonte = False
            DPP(i).CodLotacao = ""
            DPP(i).Feriado = 0
            DPP(i).Sindicato = ""
        Next i

    End Sub

#End Region
End Class
