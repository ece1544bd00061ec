' Builds the expected work schedule for each day of the processing period, marks days covered by
' disciplinary suspensions, and places a punch time in the next free slot of a day. All three
' routines read and write the shared day table DPP. Row 0 holds the day count in Cont, and rows 1
' onward hold date, weekday, schedule pointer, expected shift times, flags and punches.
' sMontaJornadasNew takes schedules from HHs and day rows from JornadaDia, and it stores the cycle
' number it reaches for each schedule and competence so that the next month can continue the
' rotation. sVerificaPosLivre passes each placed punch to sGravaAFDTTR2, and sends it through row
' DPPPtr when the target row lies before that row.
Imports VBLibrary

Partial Friend Class o77Processamento

    ''' <summary>
    ''' Walks the period day by day. Each time the schedule pointer changes, it loads the schedule
    ''' and its starting cycle. It then fills E1/S1/E2/S2, CHJornada, Cruzada, Ciclo and the workday
    ''' flags from that day onward, using one fixed JornadaDia row or the row that matches the cycle
    ''' number and weekday. A later schedule change fills its own tail again, so each day keeps the
    ''' values of the last schedule that starts on or before it.
    ''' </summary>
    Private Sub sMontaJornadasNew()

        On Error GoTo Err_sMontaJornadasNew

        Dim oHorario As o77Horario
        Dim oCadHor As New o77CadHorario
        Dim oCARTAO As New o77CartaoPonto
        Dim oCadIniCiclo As New o77CadIniCiclo
        Dim oIniCiclo As New o77IniCiclo
        Dim DS As Short
        Dim hh As Short
        Dim i As Short
        Dim PtrHH As Short
        Dim LastCodHor As String = ""
        Dim j As Short
        Dim WDayLimite As Short
        Dim k As Short
        Dim Ciclo, CicloCompCar As Short
        Dim AnoMes As String
        Dim Mes As Short
        Dim Ano As Integer
        Dim NDC As Short
        Dim LastCodHorIniCiclo As String = ""
        Dim NroCicloAtual As Short
        Dim kx As Short
        Dim BemFormado As Short
        Dim DiaCal As Short
        Dim T1 As Short
        Dim t2 As Short

        ' Each register object gets the current database class and a connection before the Carrega
        ' and DiaCalendario calls below use it.
        oCadHor.BDClasse = HSIS.BDClasse : SetaConexao(oCadHor.BDConexao)
        oCARTAO.BDClasse = HSIS.BDClasse : SetaConexao(oCARTAO.BDConexao)
        oCadIniCiclo.BDClasse = HSIS.BDClasse : SetaConexao(oCadIniCiclo.BDConexao)

        ''********************************************************************
        ''MONTO A TABELA DE JORNADAS NAS LINHAS DO RESUMO
        ''********************************************************************

        ''MES/ANO COMPETENCIA ANTERIOR
        AnoMes = VB6Methods.Format6(REG.Competencia, "00000#", 0, 0)
        ' Competencia is a yyyymm number that is rebuilt here as the previous month, which is
        ' where the starting cycle is read. For example, 202401 gives Mes 1, which drops to 0,
        ' wraps to 12 and decrements the year, so AnoMes becomes 202312.
        Mes = CShort(Right(CStr(REG.Competencia), 2))
        Ano = CInt(Left(AnoMes, 4))
        Mes = CShort(Mes - 1)
        If Mes = 0 Then
            Mes = 12
            Ano = Ano - 1
        End If
        AnoMes = Ano & VB6Methods.Format6(Mes, "0#", 0, 0)

        ''AQUI, O SISTEMA PERCORRE OS DIAS DO PERIODO PROCURANDO
        ''JORNADAS, OU HORARIOS COM JORNADA

        NDC = 0

        ' PtrHH starts at -1 so the first day always differs from it and loads oHorario. oHorario
        ' is only reassigned on a pointer change, so later days with the same pointer reuse it.
        PtrHH = -1

        ''VARREDURA PELOS DIAS DO PERIODO DE PROCESSAMENTO
        LastCodHor = ""
        LastCodHorIniCiclo = ""
        For k = 1 To DPP(0).Cont
            If DPP(k).HHsPtr <> PtrHH Then
                ''CODIGO DE HORARIO
                oHorario = CType(HHs.Item(DPP(k).HHsPtr), o77Horario)
                PtrHH = DPP(k).HHsPtr
                ' Pointers 0 and 1, and a change on the first day, skip the calendar refresh.
                ' Otherwise, for a cycle schedule, every remaining day gets its flags again from
                ' the calendar of the new schedule's group: DiaCalendario 0 is a workday, any
                ' other value is not, and only 2 sets Feriado to 2.
                If PtrHH <= 1 Then
                Else
                    NDC = 0
                    If k <= 1 Then

                    Else
                        If oHorario.TipoCiclo = 0 Then
                        Else
                            For hh = k To DPP(0).Cont
                                DPP(hh).Compensado = False
                                ''VERIFICO SE O DIA E UTIL
                                DiaCal = oCadHor.DiaCalendario(CR77Lib.P_EmpHorar, oHorario.CodGrupo, DPP(hh).Data)
                                If DiaCal = 0 Then
                                    DPP(hh).Util = True
                                Else
                                    ''DIA NAO UTIL
                                    DPP(hh).Util = False
                                End If
                                If DiaCal = 2 Then
                                    DPP(hh).Feriado = 2
                                Else
                                    DPP(hh).Feriado = 0
                                End If
                            Next
                        End If
                    End If
                End If
                ' NDC is looked up only while it is zero, either because a change to a pointer
                ' above 1 reset it or because it was never set. The first stored start record of
                ' the previous month gives the cycle, and with no records NDC stays 0.
                If NDC = 0 Then
                    ''OBTENDO O CICLO INICIAL PARA O NOVO HORARIO
                    With oCadIniCiclo
                        .Carrega(CR77Lib.P_EmpHorar, oHorario.CodHorario, CInt(AnoMes))
                        If .InicCiclos Is Nothing Then
                        Else
                            oIniCiclo = .Item(1)
                            NDC = oIniCiclo.Ciclo
                        End If
                    End With
                End If
            End If

            ' TipoCiclo 0 is a fixed schedule that uses a single JornadaDia row for every day. Any
            ' other value is a rotating cycle counted in weeks, and CicloCompCar holds the same
            ' length in days.
            If oHorario.TipoCiclo = 0 Then

                ' An empty schedule code ends the whole day walk, so the remaining days keep
                ' whatever they held before. The message is suppressed when the command line
                ' contains /S.
                If oHorario.CodHorario = "" Then
                    If InStr(gsCommand, "/S") = 0 Then
                        oResPto.CR_GravaTexto("* Colaborador [crachá: " & REG.Cracha & "], [Matrícula: " & oPessoa.Matricula & "],[Horário: " & oHorario.CodHorario & "] sem jornada")
                    End If
                    Exit For
                End If

                ' The lookup runs only when the schedule code changes; otherwise i still points at
                ' the row found for an earlier day. The fixed row is the one with Ciclo 1 and
                ' DiaSemana 0.
                If oHorario.CodHorario <> LastCodHor Then
                    For i = 1 To CShort(UBound(JornadaDia) - 1)
                        If JornadaDia(i).CodHorario = oHorario.CodHorario Then
                            If JornadaDia(i).Ciclo = 1 And JornadaDia(i).DiaSemana = 0 Then
                                Exit For
                            End If
                        End If
                    Next
                    ' When no row matches, the loop leaves i at UBound(JornadaDia), a slot the
                    ' search never inspects, and this test relies on that slot having an empty
                    ' code.
                    If JornadaDia(i).CodHorario = "" Then
                        If InStr(gsCommand, "/S") = 0 Then
                            oResPto.CR_GravaTexto("* Colaborador [crachá: " & REG.Cracha & "], [Matrícula: " & oPessoa.Matricula & "],[Horário: " & oHorario.CodHorario & "] sem jornada")
                        End If
                        Exit For
                    End If
                    LastCodHor = oHorario.CodHorario
                End If

                ' Copies the same times into every day from k up to Cont + 1, one row past the
                ' last counted day. Ciclo, calendar dispensation, compensation and holiday are all
                ' cleared for these rows.
                For hh = k To CShort(DPP(0).Cont + 1)
                    ''E o horário não é por ciclo mas por jornada fixa dias na posição 1
                    ''JORNADA FIXA
                    DPP(hh).E1 = JornadaDia(i).T1Inicio
                    DPP(hh).S1 = JornadaDia(i).T1Fim
                    DPP(hh).E2 = JornadaDia(i).T2Inicio
                    DPP(hh).S2 = JornadaDia(i).T2Fim
                    DPP(hh).Ciclo = 0

                    DPP(hh).DispCalendario = 0

                    DPP(hh).Compensado = False

                    DPP(hh).Feriado = 0

                    ''Primeira Meia-jornada
                    If JornadaDia(i).T1Inicio = 0 Then T1 = 0

                    ' Each half-shift length is end minus start, and a first half with no end or a
                    ' second half with no start counts as 0. For example, 22:00 to 06:00 stored as
                    ' 1320 and 360 gives T1 = 360 - 1320 = -960, which becomes 480 below.
                    If JornadaDia(i).T1Fim <> 0 Then
                        T1 = CShort(JornadaDia(i).T1Fim - JornadaDia(i).T1Inicio)
                    Else
                        T1 = 0
                    End If

                    ''Segunda Meia-jornada
                    If JornadaDia(i).T2Inicio <> 0 Then
                        t2 = CShort(JornadaDia(i).T2Fim - JornadaDia(i).T2Inicio)
                    Else
                        t2 = 0
                    End If

                    ' A negative difference means the half crosses midnight, so a full day of 1440
                    ' is added back.
                    If T1 < 0 Then
                        T1 = CShort(T1 + 1440)
                    End If

                    If t2 < 0 Then
                        t2 = CShort(t2 + 1440)
                    End If

                    DPP(hh).CHJornada = CShort(T1 + t2)

                    ' Cruzada marks a shift that crosses midnight. This happens when the first
                    ' half ends before it starts, when the second half ends before it starts or
                    ' exactly at 1440, or when the first half starts after the second half ends.
                    DPP(hh).Cruzada = False

                    ''Esta Cruzada!!!!!!!!!!!!!!!!!!!!
                    If JornadaDia(i).T1Fim < JornadaDia(i).T1Inicio Then
                        DPP(hh).Cruzada = True
                    End If

                    If JornadaDia(i).T2Inicio <> 0 Then
                        If JornadaDia(i).T2Fim < JornadaDia(i).T2Inicio Or JornadaDia(i).T2Fim = 1440 Then
                            DPP(hh).Cruzada = True
                        ElseIf JornadaDia(i).T1Inicio > JornadaDia(i).T2Fim Then
                            DPP(hh).Cruzada = True
                        End If
                    End If


                Next

            Else    ''Jornadas do Usuario sao da Posicao 2 em Diante............
                ''CICLO
                ''****MONTANDO JORNADAS NAS LINHAS DA PLANILHA


                Ciclo = oHorario.TipoCiclo
                CicloCompCar = CShort(oHorario.TipoCiclo * 7)

                DS = oHorario.DiaSemanaInicioCiclo

                ' When the cycle starts on a weekday after 1, the counter gets one extra value and
                ' resets on the weekday just before the start day; for example, TipoCiclo 2 with
                ' DiaSemanaInicioCiclo 4 gives Ciclo 3 and WDayLimite 3. Otherwise WDayLimite is
                ' TipoCiclo * 7, which equals a Weekday6 value (1 to 7) only when TipoCiclo is 1.
                If DS > 1 Then
                    Ciclo = CShort(Ciclo + 1)
                    WDayLimite = CShort(DS - 1)
                Else
                    WDayLimite = CicloCompCar
                End If

                ''Comeco por um ciclo em que o horario mudou
                If PtrHH = 1 Then
                    If k = 1 Then ''Iniciando Marcacoes pela Parte Final do Ciclo
                        If NDC = 0 Then
                            NroCicloAtual = 1
                        Else
                            NroCicloAtual = NDC

                            If DPP(1).WDay = 1 Then
                                NroCicloAtual = CShort(NroCicloAtual + 1)
                                If NroCicloAtual > Ciclo Then
                                    NroCicloAtual = 1
                                End If
                            End If
                        End If
                    Else
                        If DPP(k).WDay > DS Then
                            NroCicloAtual = 1
                        Else
                            NroCicloAtual = Ciclo
                        End If
                    End If
                Else
                    ''Nao estamos mudando de horario no 1o. dia de processamento
                    If NDC = 0 And Ciclo = 1 Then NDC = 1

                    ' Otherwise the counter starts from NDC, which becomes 1 for a one-week cycle
                    ' with nothing stored. It is then replayed over days 1 to k with the same
                    ' reset rule, advancing on weekday 1, so that day k ends at its place in the
                    ' rotation.
                    NroCicloAtual = NDC
                    For j = 1 To k
                        kx = DPP(j).WDay
                        ''VAMOS VER SE EH UM NOVO CICLO
                        If NroCicloAtual = Ciclo And kx = WDayLimite Then
                            NroCicloAtual = 1
                        Else
                            If DPP(j).WDay = 1 Then
                                NroCicloAtual = CShort(NroCicloAtual + 1)
                                If NroCicloAtual > Ciclo Then
                                    NroCicloAtual = 1
                                End If
                            End If
                        End If
                    Next
                End If

                BemFormado = 0

                For hh = k To DPP(0).Cont

                    ''APROVEITANDO PARA DEFINIR WDAY PARA O PROITEM DA PLANILHA
                    If DPP(hh).WDay = 0 Then DPP(hh).WDay = CShort(VB6Support.Weekday6(VB6VariantMethods.DateAdd6("d", 1, DPP(hh - 1).Data), 1))

                    kx = DPP(hh).WDay

                    ''PARA CADA DIA DE PROCESSAMENTO PROCURAR A JORNADA CORRESPONDENTE
                    ''VOU PEGAR TODAS AS CARACTERISTICAS DO DIA
                    For i = 1 To CShort(UBound(JornadaDia) - 1)
                        If JornadaDia(i).CodHorario = oHorario.CodHorario Then
                            If JornadaDia(i).Ciclo = NroCicloAtual And JornadaDia(i).DiaSemana = kx Then
                                Exit For
                            End If
                        End If
                    Next

                    ''CICLO
                    DPP(hh).Ciclo = NroCicloAtual

                    ' A missing row counts as a badly formed cycle and stops filling days. This
                    ' also skips saving the cycle and the skip-ahead after the loop.
                    If JornadaDia(i).CodHorario = "" Then
                        If InStr(gsCommand, "/S") = 0 Then
                            oResPto.CR_GravaTexto("* Colaborador [crachá: " & REG.Cracha & "], [Matrícula: " & oPessoa.Matricula & "], [Horário: " & oHorario.CodHorario & "] sem jornada ou ciclo mal formado")
                        End If
                        BemFormado = 1
                        Exit For
                    End If

                    DPP(hh).E1 = JornadaDia(i).T1Inicio
                    DPP(hh).S1 = JornadaDia(i).T1Fim
                    DPP(hh).E2 = JornadaDia(i).T2Inicio
                    DPP(hh).S2 = JornadaDia(i).T2Fim

                    ''Primeira Meia-jornada

                    If JornadaDia(i).T1Inicio = 0 Then T1 = 0
                    If JornadaDia(i).T1Fim <> 0 Then
                        T1 = CShort(JornadaDia(i).T1Fim - JornadaDia(i).T1Inicio)
                    Else
                        T1 = 0
                    End If

                    ''Segunda Meia-jornada
                    If JornadaDia(i).T2Inicio <> 0 Then
                        t2 = CShort(JornadaDia(i).T2Fim - JornadaDia(i).T2Inicio)
                    Else
                        t2 = 0
                    End If

                    If T1 < 0 Then
                        T1 = CShort(T1 + 1440)
                    End If

                    If t2 < 0 Then
                        t2 = CShort(t2 + 1440)
                    End If

                    DPP(hh).CHJornada = CShort(T1 + t2)

                    DPP(hh).Cruzada = False

                    ''Esta Cruzada!!!!!!!!!!!!!!!!!!!!
                    If JornadaDia(i).T1Fim < JornadaDia(i).T1Inicio Then
                        DPP(hh).Cruzada = True
                    End If

                    If JornadaDia(i).T2Inicio <> 0 Then
                        If JornadaDia(i).T2Fim < JornadaDia(i).T2Inicio Or JornadaDia(i).T2Fim = 1440 Then
                            DPP(hh).Cruzada = True
                        ElseIf JornadaDia(i).T1Inicio > JornadaDia(i).T2Fim Then
                            DPP(hh).Cruzada = True
                        End If
                    End If

                    ' A nonzero Folga makes the day a non-workday, compensated unless Folga is 1.
                    ' Otherwise the day is a workday unless the calendar set Feriado 2, and
                    ' DispensaCalendario 1 turns it back into a non-compensated workday even then.
                    If JornadaDia(i).Folga <> 0 Then
                        DPP(hh).Util = False
                        If JornadaDia(i).Folga = 1 Then DPP(hh).Compensado = False Else DPP(hh).Compensado = True
                    Else
                        If DPP(hh).Feriado <> 2 Then DPP(hh).Util = True

                        If JornadaDia(i).DispensaCalendario = 1 And Not DPP(hh).Util Then
                            DPP(hh).Util = True
                            DPP(hh).Compensado = False
                        End If
                    End If


                    ' NroCiclo keeps the cycle of the day just filled, so after the loop it holds
                    ' the cycle of the last filled day. The counter then resets to 1 after the
                    ' WDayLimite day of the last cycle, and otherwise advances after weekday 7 and
                    ' wraps past Ciclo to 1. For example, with Ciclo 3 and WDayLimite 3, cycle 3
                    ' ends on weekday 3.
                    NroCiclo = NroCicloAtual

                    ''VAMOS VER SE EH UM NOVO CICLO

                    If NroCicloAtual = Ciclo And kx = WDayLimite Then
                        NroCicloAtual = 1
                    ElseIf kx = 7 Then
                        NroCicloAtual = CShort(NroCicloAtual + 1)
                        If NroCicloAtual > Ciclo Then
                            NroCicloAtual = 1
                        End If
                    End If

                Next

                ' Only a well-formed cycle is saved, and once per schedule code in this run. The
                ' cycle of the last filled day is written for the current competence, inserted
                ' when Carrega finds no record and edited otherwise, and this is the value the
                ' next month reads back as NDC.
                If BemFormado = 0 Then
                    If LastCodHorIniCiclo <> oHorario.CodHorario Then
                        oIniCiclo.CodEmpHorario = CR77Lib.P_EmpHorar
                        oIniCiclo.CodHorario = oHorario.CodHorario
                        oIniCiclo.Compet = REG.Competencia
                        oIniCiclo.Ciclo = NroCiclo
                        oCadIniCiclo.Carrega(CR77Lib.P_EmpHorar, oHorario.CodHorario, REG.Competencia)
                        If oCadIniCiclo.InicCiclos Is Nothing Then
                            oCadIniCiclo.Inclui(oIniCiclo)
                        Else
                            oCadIniCiclo.Edita(oIniCiclo)
                        End If
                        LastCodHorIniCiclo = oHorario.CodHorario
                    End If
                    ' Moves k to the last day that still uses this pointer and sets PtrHH to -1,
                    ' so the next outer step loads the schedule again. When no later day differs,
                    ' k becomes 32 so the outer loop ends after its increment, which matches the
                    ' 32 day rows used elsewhere in this file.
                    hh = k
                    Do
                        hh = CShort(hh + 1)
                        If hh > DPP(0).Cont Then
                            k = 32
                            Exit Do
                        End If
                        If DPP(hh).HHsPtr <> PtrHH Then
                            k = CShort(hh - 1)
                            PtrHH = -1
                            Exit Do
                        End If
                    Loop
                End If

            End If

            ' Lets pending interface events run between days of the walk.
            VB6Methods.DoEvents6()
        Next

        ''########################################################################
        ''CORRECAO - INDEPENDENTE DE CICLO
        ''########################################################################

        If HSIS.CustomID = "CST0152" Then
            ' For this one custom installation, a crossing shift on day 3 also marks day 1 as
            ' crossing, provided the period has at least three days.
            If DPP(0).Cont > 2 Then
                If DPP(3).Cruzada Then DPP(1).Cruzada = True
            End If
        End If

        ''########################################################################
        ''VERIFICANDO SE A DATA ULTIMO DIA NAO UTIL ANTERIOR A ADMISSAO
        ''########################################################################

        hh = CShort(oPeriodo.GetIndice(REG.DataAdmin) - 1)

        ' GetIndice gives the row of the admission date, and every row before it becomes a
        ' non-workday. A result of 1 or less leaves the flags as computed.
        If hh > 0 Then

            For k = 1 To hh
                DPP(k).Util = False
            Next

        End If

L0:

        oCadHor = Nothing

        Exit Sub

Err_sMontaJornadasNew:

        ' Any runtime error shows its number and description and resumes at L0, so the routine
        ' returns without filling the remaining days.
        VB6Methods.MsgBox6(Err.Number & "-" & Err.Description, MsgBoxStyle.OkOnly, Nothing)

        Resume L0
        Resume

    End Sub
    ''' <summary>
    ''' Steps the cycle counters back ind - 1 days. dfc counts down within a week, and each time it
    ''' reaches 0 it wraps to 7 and ndc drops by one. Both ByRef arguments are updated and the new
    ''' ndc is returned; for example, ind 10, ndc 3 and dfc 2 end with dfc 7 and return 1. An ind of
    ''' 1 or less changes nothing.
    ''' </summary>
    Public Function fRegrideContadordeCiclo(ByVal ind As Short, ByRef ndc As Short, ByRef dfc As Short) As Short

        Dim k As Short

        For k = 1 To CShort(ind - 1)
            dfc = CShort(dfc - 1)
            If dfc = 0 Then
                dfc = 7
                ndc = CShort(ndc - 1)
            End If
        Next

        fRegrideContadordeCiclo = ndc

    End Function
    ''' <summary>
    ''' Sets HistDisciplinar on each day row covered by a disciplinary occurrence of the current
    ''' person, where the occurrence type suspends activity and the occurrence is on or before the
    ''' period end. All 32 row flags are cleared first, so only marks from this query remain.
    ''' </summary>
    Public Sub sGeraHistDisciplinares()

        On Error GoTo Err_sGeraHistDisciplinares

        Dim k, hh As Short
        Dim IS80 As String
        Dim RSDisc As ADODB.Recordset
        Dim dDataInicio, dDatafim As Date

        IS80 = ""

        For k = 1 To 32
            DPP(k).HistDisciplinar = False
        Next k

        IS80 = "SELECT RGL_HISTORICO_DISCIPLINAR.*"
        IS80 = IS80 & " From RGL_HISTORICO_DISCIPLINAR, RGL_TIPOOCORR_DISCIPLINAR"
        IS80 = IS80 & " Where hdcCodTipo = todCodTipo"
        IS80 = IS80 & "   and todSuspendeAtividade = 1"
        IS80 = IS80 & "   and hdcCodPessoa = " & REG.IUP
        ' CR_fFormatData formats the period end in the date form of the active database class
        ' before it is added to the SQL text.
        IS80 = IS80 & "   and hdcDataOcorrencia <= " & CR77Lib.oLib.CR_fFormatData(oPeriodo.DataTermino, HSIS.BDClasse)

        RSDisc = HSIS.BDConexao.Execute(IS80, , 0)

        If Not RSDisc.EOF Then

            Do While Not RSDisc.EOF

                dDataInicio = CDate(RSDisc.Fields("hdcDataOcorrencia").Value)
                ' Val(0 & value) turns a Null or empty day count into 0. A count of N covers the
                ' occurrence day and the N - 1 days after it, so 3 days from the 10th covers the
                ' 10th to the 12th, while zero covers only the occurrence day.
                If Val(0 & RSDisc.Fields("hdcNroDias").Value) > 0 Then
                    dDatafim = VB6VariantMethods.DateAdd6("d", Val(0 & RSDisc.Fields("hdcNroDias").Value) - 1, RSDisc.Fields("hdcDataOcorrencia").Value)
                Else
                    dDatafim = CDate(RSDisc.Fields("hdcDataOcorrencia").Value)
                End If

                ' Each covered date is compared by value with the day rows. Rows with an empty
                ' date are skipped, and dates outside the period match no row.
                Do While dDataInicio <= dDatafim

                    For hh = 1 To 32
                        If DPP(hh).Data <> "" Then
                            If VB6Methods.CDate6(DPP(hh).Data) = dDataInicio Then
                                DPP(hh).HistDisciplinar = True
                                Exit For
                            End If
                        End If
                    Next

                    dDataInicio = VB6VariantMethods.DateAdd6("d", 1, dDataInicio)

                Loop

                RSDisc.MoveNext()

            Loop

        End If

        RSDisc.Close()

        RSDisc = Nothing

L0:

        Exit Sub

Err_sGeraHistDisciplinares:

        ' Errors are written through oResPto unless the command line has /S. The recordset is then
        ' closed if it is still open, and the routine returns.
        If InStr(gsCommand, "/S") = 0 Then oResPto.CR_GravaTexto("Erro: " & Err.Number & " - " & Err.Description)

        If Not RSDisc Is Nothing Then
            If RSDisc.State = ADODB.ObjectStateEnum.adStateOpen Then RSDisc.Close()
        End If

        Resume L0
        Resume

    End Sub
    ''' <summary>
    ''' Appends punch time pMarca to day row pLin in the slot just after the highest slot in use, so
    ''' gaps below that slot are not filled. pWeb selects the origin code passed on: 0 gives O, 3
    ''' gives U and anything else gives W. Ctrl is set to 2 only for pWeb 3 and to 1 otherwise.
    ''' </summary>
    Public Sub sVerificaPosLivre(ByVal pLin As Integer, ByRef pMarca As Integer, ByRef pWeb As Short)

        Dim UltPos As Short
        Dim P_Livre As Short = 0
        Dim I As Short
        Dim pOrigem As String = ""
        Dim TipoWeb As Short

        ' Scans Ctrl from slot 11 down, so UltPos is one past the highest nonzero slot, or 0 when
        ' no slot is used. For example, slots 0 to 2 in use give UltPos 3, which writes T2Saida.
        ' With slot 11 in use UltPos is 12, no case matches and nothing is written.
        For I = 11 To 0 Step -1
            If DPP(pLin).Marcacao.Ctrl(I) > 0 Then
                UltPos = CShort(I + 1)
                Exit For
            End If
        Next

        ' Slots 6 to 11 get Sequencia 1 and the first six get 0. Sequencia is set on the row
        ' before sGravaAFDTTR2 is called, and the second group passes positions 0 to 5 again.
        If UltPos > 5 Then P_Livre = 1

        DPP(pLin).Marcacao.Sequencia = P_Livre
        ' When pLin lies before DPPPtr, the same flag is copied to row DPPPtr because the write
        ' goes through that row below. The copy is reset to 0 at the end.
        If pLin < DPPPtr Then DPP(DPPPtr).Marcacao.Sequencia = P_Livre

        If pWeb = 0 Then
            pOrigem = "O"
            TipoWeb = 1
        ElseIf pWeb = 3 Then
            pOrigem = "U"
            TipoWeb = 2
        Else
            pOrigem = "W"
            TipoWeb = 1
        End If

        Select Case UltPos

            Case 0
                DPP(pLin).Marcacao.T1Entrada = CShort(pMarca)
                ' For a row before DPPPtr, the slot's Ctrl is set on pLin, and the time is placed
                ' in the same field of row DPPPtr for the sGravaAFDTTR2 call on that row. That
                ' field and its Ctrl on DPPPtr are then set back to 0. For other rows the call
                ' uses pLin directly, and Ctrl is not set here; the later cases follow the same
                ' pattern.
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(0) = TipoWeb
                    DPP(DPPPtr).Marcacao.T1Entrada = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 0, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T1Entrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(0) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 0, pOrigem, "", CShort(pMarca))
                End If
            Case 1
                DPP(pLin).Marcacao.T1Saida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(1) = TipoWeb
                    DPP(DPPPtr).Marcacao.T1Saida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 1, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T1Saida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(1) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 1, pOrigem, "", CShort(pMarca))
                End If
            Case 2
                DPP(pLin).Marcacao.T2Entrada = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(2) = TipoWeb
                    DPP(DPPPtr).Marcacao.T2Entrada = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 2, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T2Entrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(2) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 2, pOrigem, "", CShort(pMarca))
                End If
            Case 3
                DPP(pLin).Marcacao.T2Saida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(3) = TipoWeb
                    DPP(DPPPtr).Marcacao.T2Saida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 3, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T2Saida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(3) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 3, pOrigem, "", CShort(pMarca))
                End If
            Case 4
                DPP(pLin).Marcacao.TEEntrada = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(4) = TipoWeb
                    DPP(DPPPtr).Marcacao.TEEntrada = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 4, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.TEEntrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(4) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 4, pOrigem, "", CShort(pMarca))
                End If
            Case 5
                DPP(pLin).Marcacao.TESaida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(5) = TipoWeb
                    DPP(DPPPtr).Marcacao.TESaida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 5, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.TESaida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(5) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 5, pOrigem, "", CShort(pMarca))
                End If
            Case 6
                DPP(pLin).Marcacao.T4Entrada = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(6) = TipoWeb
                    DPP(DPPPtr).Marcacao.T4Entrada = CShort(pMarca)
                    ' Slot 6 reaches sGravaAFDTTR2 as position 0, and each later slot likewise
                    ' passes its index minus 6.
                    sGravaAFDTTR2(CShort(DPPPtr), 0, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T4Entrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(6) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 0, pOrigem, "", CShort(pMarca))
                End If
            Case 7
                DPP(pLin).Marcacao.T4Saida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(7) = TipoWeb
                    DPP(DPPPtr).Marcacao.T4Saida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 1, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T4Saida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(7) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 1, pOrigem, "", CShort(pMarca))
                End If
            Case 8
                DPP(pLin).Marcacao.T5Entrada = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(8) = TipoWeb
                    DPP(DPPPtr).Marcacao.T5Entrada = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 2, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T5Entrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(8) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 2, pOrigem, "", CShort(pMarca))
                End If
            Case 9
                DPP(pLin).Marcacao.T5Saida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(9) = TipoWeb
                    DPP(DPPPtr).Marcacao.T5Saida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 3, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T5Saida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(9) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 3, pOrigem, "", CShort(pMarca))
                End If
            Case 10
                DPP(pLin).Marcacao.T6Entrada = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(10) = TipoWeb
                    DPP(DPPPtr).Marcacao.T6Entrada = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 4, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T6Entrada = 0
                    DPP(DPPPtr).Marcacao.Ctrl(10) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 4, pOrigem, "", CShort(pMarca))
                End If
            Case 11
                DPP(pLin).Marcacao.T6Saida = CShort(pMarca)
                If pLin < DPPPtr Then
                    DPP(pLin).Marcacao.Ctrl(11) = TipoWeb
                    DPP(DPPPtr).Marcacao.T6Saida = CShort(pMarca)
                    sGravaAFDTTR2(CShort(DPPPtr), 5, pOrigem, "", CShort(pMarca))
                    DPP(DPPPtr).Marcacao.T6Saida = 0
                    DPP(DPPPtr).Marcacao.Ctrl(11) = 0
                Else
                    sGravaAFDTTR2(CShort(pLin), 5, pOrigem, "", CShort(pMarca))
                End If

        End Select

        ' Clears only the flag copied to DPPPtr, so the Sequencia set on pLin stays.
        If pLin < DPPPtr Then DPP(DPPPtr).Marcacao.Sequencia = 0

    End Sub
End Class
