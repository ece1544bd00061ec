' Converts the period's daily punch times into one continuous minute timeline and loads day-level
' data for the period from the database. The DPP, TlDpp and Tln arrays hold days 1 to 32, and in
' the main loops the first day with an empty Data ends the period. sMontaTimeLine must run after
' DPP holds the day's E1/S1/E2/S2 minutes: it first fills TlDpp with absolute minutes and then
' derives the Tln windows from TlDpp. The other routines set DiaPonte, CodLotacao, Util, Feriado
' and Compensado on DPP, or answer single lookups against the AFD tables and the previous day's
' schedule.
Imports VBLibrary

Partial Class o77Processamento

    ''' <summary>
    ''' Builds two tables in turn: TlDpp holds each day's entry and exit marks as minutes counted
    ''' from the start of day 1, and Tln splits the timeline into consecutive windows per day, each
    ''' running from the minute after the previous window up to a midpoint between marks.
    ''' </summary>
    Private Sub sMontaTimeLine()

        Dim X As Short
        Dim x2 As Integer

        ' Clears all 32 slots first, so days past the end of the period keep zero marks and
        ' windows from an earlier run do not survive.
        For x2 = 1 To 32
            Tln(x2).Indice = x2
            For X = 0 To 3
                Tln(x2).Marcacao(X).inicio = 0
                Tln(x2).Marcacao(X).FIM = 0
            Next X
            TlDpp(x2).E1 = 0
            TlDpp(x2).E2 = 0
            TlDpp(x2).S1 = 0
            TlDpp(x2).S2 = 0
        Next x2

        Dim tmp As Short
        'Soma das horas trabalhadas
        For x2 = 1 To 32

            ' The period ends at the first day without a date, so days after a gap are not
            ' processed.
            If DPP(x2).Data = "" Then Exit For

            ' Day 1 has no offset (1440 * 0), so its DPP minutes are used as they stand.
            If x2 = 1 Then
                With TlDpp(x2)
                    If DPP(x2).E1 <> 0 Then
                        .E1 = DPP(x2).E1
                    Else
                        ' An entry of zero is replaced by minute 1 so that the nonzero checks in
                        ' the second loop still treat day 1 as having an entry, and a 1440
                        ' (midnight) entry is folded to the same minute.
                        .E1 = 1
                    End If
                    If TlDpp(x2).E1 = 1440 Then
                        TlDpp(x2).E1 = 1
                    End If
                    ' With neither exit recorded, day 1 is taken to run until minute 1440; the
                    ' customer-specific branches move that end point.
                    If DPP(x2).S1 = 0 And DPP(x2).S2 = 0 Then
                        TlDpp(x2).S2 = 1440
                        If HSIS.CustomID = "CST0218" And DPP(3).Cruzada = True And DPP(3).S2 <> 0 Then
                            TlDpp(x2).S2 += ((DPP(3).S2 + 1440 - DPP(3).E1) / 2)
                        ElseIf HSIS.CustomID = "CST0288" And DPP(2).E1 = 1 Then
                            TlDpp(x2).S2 = (24 * 60) - 12
                        End If
                    Else
                        ' When day 1 has exits, control jumps into the shared code below, so its
                        ' S1/E2/S2 are normalised exactly like those of the other days.
                        GoTo Proximo
                    End If
                End With
            Else
                If DPP(x2).E1 <> 0 Then
                    If DPP(x2).E1 = 1440 Then
                        DPP(x2).E1 = 1
                    End If
                    ' Example: day 3 with E1 = 480 gives 480 + 1440 * 2 = 3360.
                    TlDpp(x2).E1 = DPP(x2).E1 + (1440 * (x2 - 1))
Proximo:
                    TlDpp(x2).S1 = DPP(x2).S1
                    ' Each later mark is pushed forward a whole day at a time until it is not
                    ' before the preceding mark. Example: S1 = 720 against E1 = 3360 becomes 2160
                    ' and then 3600, and E2 = 780 and S2 = 1020 then become 3660 and 3900.
                    Do While TlDpp(x2).S1 < TlDpp(x2).E1
                        TlDpp(x2).S1 = TlDpp(x2).S1 + 1440
                    Loop

                    If DPP(x2).E2 <> 0 Then
                        TlDpp(x2).E2 = DPP(x2).E2
                        Do While TlDpp(x2).E2 < TlDpp(x2).S1
                            TlDpp(x2).E2 = TlDpp(x2).E2 + 1440
                        Loop
                        TlDpp(x2).S2 = DPP(x2).S2
                        Do While TlDpp(x2).S2 < TlDpp(x2).E2
                            TlDpp(x2).S2 = TlDpp(x2).S2 + 1440
                        Loop
                    End If
                Else
                    ' A day without an entry gets a synthetic entry exactly one day after the
                    ' previous entry, plus one synthetic exit that depends on the neighbouring
                    ' days.
                    TlDpp(x2).E1 = TlDpp(x2 - 1).E1 + 1440
                    If DPP(x2 + 1).E1 <> 0 Then
                        If DPP(x2 + 1).E2 <> 0 Then
                            If DPP(x2 + 1).E1 = 1440 Then
                                DPP(x2 + 1).E1 = 1
                            End If
                            ' The exit is placed 240 minutes before the next day's entry on that
                            ' day's offset. Example: day 3 with next E1 = 480 gives 480 + 4320 -
                            ' 240 = 4560.
                            TlDpp(x2).S2 = DPP(x2 + 1).E1 + (1440 * (x2)) - 4 * 60
                        Else
                            TlDpp(x2).S1 = TlDpp(x2 - 1).S1 + 1440 - (4 * 60)
                        End If
                    ElseIf DPP(x2 - 1).E2 <> 0 Then
                        If HSIS.CustomID = "CST0003" Or HSIS.CustomID = "CST0218" Then
                            ' Two customers get 480 extra minutes after the previous exit instead
                            ' of 240.
                            TlDpp(x2).S2 = TlDpp(x2 - 1).S2 + 1440 + (4 * 60 * 2)
                        Else
                            TlDpp(x2).S2 = TlDpp(x2 - 1).S2 + 1440 + (4 * 60)
                        End If
                    ElseIf TlDpp(x2 - 1).S2 <> 0 Then
                        TlDpp(x2).S2 = TlDpp(x2 - 1).S2 + 1440
                    Else
                        ' Day 31 advances S1 by 900 minutes instead of a full day.
                        If x2 = 31 Then
                            TlDpp(x2).S1 = TlDpp(x2 - 1).S1 + 900
                        Else
                            TlDpp(x2).S1 = TlDpp(x2 - 1).S1 + 1440
                        End If
                    End If
                End If
            End If
        Next

        ' Holds the first minute not yet covered by a window, so each day's first window starts
        ' right after the previous day's last window.
        Dim limite As Integer
        limite = 0

        For x2 = 1 To 32

            If DPP(x2).Data = "" Then Exit For
            Tln(x2).Indice = x2

            If TlDpp(x2).E1 <> 0 And TlDpp(x2).S2 <> 0 Then
                ' With one work span, a single window runs from limite to the exit.
                If TlDpp(x2).E2 = 0 Then 'Sem Intervalo
                    Tln(x2).Marcacao(0).inicio = limite
                    If HSIS.CustomID <> "CST0198" Then
                        Tln(x2).Marcacao(0).FIM = TlDpp(x2).S2
                    Else
                        If TlDpp(x2 + 1).E1 <> 0 Then
                            If x2 = 1 Then
                                ' For this customer, on day 1 only, the window ends halfway
                                ' between the exit and the next day's entry. Example: S2 = 1440
                                ' and next E1 = 1920 give 1680.
                                Tln(x2).Marcacao(0).FIM = TlDpp(x2).S2 + ((TlDpp(x2 + 1).E1 - TlDpp(x2).S2) / 2)
                            Else
                                Tln(x2).Marcacao(0).FIM = TlDpp(x2).S2
                            End If
                        Else
                            Tln(x2).Marcacao(0).FIM = TlDpp(x2).S2
                        End If
                    End If
                    limite = Tln(x2).Marcacao(0).FIM + 1
                Else
                    ' Length of the break. When the times cross midnight the difference goes
                    ' negative and 1440 is added: S1 = 1380 and E2 = 60 give 60 - 1380 = -1320,
                    ' then 120.
                    tmp = DPP(x2).E2 - DPP(x2).S1
                    If tmp < 0 Then
                        tmp = 1440 + DPP(x2).E2 - DPP(x2).S1
                    End If
                    If x2 = 1 Then
                        Tln(x2).Marcacao(0).inicio = 0
                    Else
                        Tln(x2).Marcacao(0).inicio = limite
                    End If
                    ' Window 0 ends halfway through the first turn. With E1 = 3360 and S1 = 3600
                    ' it ends at 3480.
                    Tln(x2).Marcacao(0).FIM = TlDpp(x2).E1 + ((TlDpp(x2).S1 - TlDpp(x2).E1) / 2)
                    limite = Tln(x2).Marcacao(0).FIM + 1
                    ' Window 1 runs from that midpoint to one break length past the return (3660 +
                    ' 60 = 3720). Window 2 covers the same end but starts at the first exit, so
                    ' the two windows overlap.
                    Tln(x2).Marcacao(1).inicio = limite
                    Tln(x2).Marcacao(1).FIM = TlDpp(x2).E2 + tmp
                    Tln(x2).Marcacao(2).inicio = TlDpp(x2).S1
                    Tln(x2).Marcacao(2).FIM = TlDpp(x2).E2 + tmp
                    limite = Tln(x2).Marcacao(2).FIM + 1
                    Tln(x2).Marcacao(3).inicio = limite
                    ' Window 3 ends halfway to the next day's entry. Example: S2 = 3900 and next
                    ' E1 = 4800 give 4350. When no later entry exists, it ends 660 minutes after
                    ' the exit.
                    If TlDpp(x2 + 1).E1 <> 0 Then
                        If TlDpp(x2 + 1).E1 - TlDpp(x2).S2 > 0 Then
                            Tln(x2).Marcacao(3).FIM = TlDpp(x2).S2 + ((TlDpp(x2 + 1).E1 - TlDpp(x2).S2) / 2)
                        Else
                            Tln(x2).Marcacao(3).FIM = TlDpp(x2).S2 + 660
                        End If
                    Else
                        Tln(x2).Marcacao(3).FIM = TlDpp(x2).S2 + 660
                    End If
                    limite = Tln(x2).Marcacao(3).FIM + 1
                End If
            ElseIf TlDpp(x2).E1 <> 0 And TlDpp(x2).E2 = 0 Then
                If x2 = 1 Then
                    Tln(x2).Marcacao(0).inicio = 0
                Else
                    Tln(x2).Marcacao(0).inicio = limite
                End If
                Tln(x2).Marcacao(0).FIM = TlDpp(x2).E1 + ((TlDpp(x2).S1 - TlDpp(x2).E1) / 2)
                limite = Tln(x2).Marcacao(0).FIM + 1
                Tln(x2).Marcacao(1).inicio = limite
                If TlDpp(x2 + 1).E1 <> 0 Then
                    Tln(x2).Marcacao(1).FIM = TlDpp(x2).S1 + ((TlDpp(x2 + 1).E1 - TlDpp(x2).S1) / 2)
                Else
                    Tln(x2).Marcacao(1).FIM = TlDpp(x2).S1 + 660
                End If
                limite = Tln(x2).Marcacao(1).FIM + 1
            ElseIf TlDpp(x2).E1 = 0 Then
                ' A day that reaches this point with no entry only raises a message box and gets
                ' no windows, and limite is left unchanged.
                VB6Methods.MsgBox6("nao tem jornada " & x2, MsgBoxStyle.OkOnly, Nothing)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets DiaPonte on every period day whose date falls inside any CPA_DIA_PONTE range stored for
    ''' the person.
    ''' </summary>
    Public Sub sDiaPonte()

        On Error GoTo Erro

        Dim RR As ADODB.Recordset
        Dim X As Short
        Dim Y As Short
        Dim sSql As String

        sSql = ""

        For X = 1 To 32
            DPP(X).DiaPonte = False
        Next X

        ' A range is selected when it overlaps the period: it starts no later than the period's
        ' end and ends no earlier than its start.
        sSql = "SELECT inicio, fim From CPA_DIA_PONTE"
        sSql = sSql & " Where CodPessoa = " & REG.IUP
        sSql = sSql & "   and inicio <= " & oLib.CR_fFormatData(oPeriodo.DataTermino, HSIS.BDClasse)
        sSql = sSql & "   and fim >= " & oLib.CR_fFormatData(oPeriodo.DataInicio, HSIS.BDClasse)
        RR = HSIS.BDConexao.Execute(sSql)

        While Not RR.EOF
            Dim dIni As Date
            Dim dFim As Date

            dIni = RR.Fields("inicio").Value
            dFim = RR.Fields("FIM").Value

            ' Ranges add to each other. A day covered by any range stays flagged, and the reset
            ' loop above clears flags left by an earlier run.
            For Y = 1 To 32
                If DPP(Y).Data <> "" Then
                    If VB6Methods.CDate6(DPP(Y).Data) >= VB6Methods.CDate6(dIni) And VB6Methods.CDate6(DPP(Y).Data) <= VB6Methods.CDate6(dFim) Then
                        DPP(Y).DiaPonte = True
                    End If
                End If
            Next Y

            RR.MoveNext()
        End While

        RR.Close()
        RR = Nothing

Sair:

        Exit Sub
Erro:
        ' Errors are written to the result text unless the command line contains /S; the recordset
        ' is closed if it is still open, and the routine leaves through Sair.
        If InStr(gsCommand, "/S") = 0 Then
            oResPto.CR_GravaTexto("Erro: " & Err.Number & " - " & Err.Description)
        End If
        If Not RR Is Nothing Then
            If RR.State = ADODB.ObjectStateEnum.adStateOpen Then RR.Close()
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Gives each period day the DePara value of the lotação in effect on that day, taken from the
    ''' person's history up to the period's end.
    ''' </summary>
    Public Sub sHistoricoLotacao()
        Dim RR As ADODB.Recordset
        Dim Y As Short
        Dim iOcorrencia As Short
        Dim bCruzaMes As Short
        Dim sSql As String

        'Preparando o array
        sSql = ""
        For Y = 1 To 32
            DPP(Y).CodLotacao = ""
        Next Y

        ' The statement uses markers that oSQL.CR_Traduz rewrites, and the SQL it generates is
        ' what gets executed.
        sSql = "SELECT hltDataEntrada, hltCodLotacao, DePara FROM HIST_LOTACAO, CPA_LOTACAO"
        sSql = sSql & " where CodEmpLotac = $[" & P_EmpLotac & "]"
        sSql = sSql & " AND hltCodLotacao = CodLotacao"
        sSql = sSql & " AND hltCodPessoa = %" & REG.IUP
        sSql = sSql & " AND hltDataEntrada <= @" & mDataTermino
        ' Ascending dates matter: each row overwrites every day from its own index to the end of
        ' the period, so the last change on or before a day wins.
        sSql = sSql & " Order By hltDataEntrada"
        With oSQL
            If .CR_Traduz(sSql, False) Then
                RR = HSIS.BDConexao.Execute(.CR_SQLGerado)
            End If
        End With
        While Not RR.EOF
            iOcorrencia = oPeriodo.GetIndice(RR.Fields("hltDataEntrada").Value)
            ' An index of -9999 aborts the load: the error is reported, mInterrompe is set to 1,
            ' and DPP is left partly filled.
            If iOcorrencia = -9999 Then
                If InStr(gsCommand, "/S") = 0 Then
                    oResPto.CR_GravaTexto("Erro na carga do histórico de lotação, data de referência: " & RR.Fields("hltCodLotacao").Value)

                End If
                If Not bProcessamentoAutomatico Then
                    VB6Methods.MsgBox6("Erro na carga do histórico de lotação, data de referência: " & RR.Fields("hltCodLotacao").Value & vbCrLf & "Matricula: " & REG.Matricula, MsgBoxStyle.OkOnly, Nothing)
                End If
                mInterrompe = 1
                RR.Close()
                RR = Nothing

                Exit Sub
            ElseIf iOcorrencia <= 0 Then
                iOcorrencia = 1
            ElseIf bCruzaMes = 1 Then
                iOcorrencia = 1
            End If

            For Y = iOcorrencia To 32
                DPP(Y).CodLotacao = RR.Fields("DePara").Value
            Next

            RR.MoveNext()
        End While
        RR.Close()
        RR = Nothing
    End Sub

    ''' <summary>
    ''' Marks branch pFil's calendar days inside the period on DPP. Each calendar row is either a
    ''' holiday or a compensated day.
    ''' </summary>
    Public Sub sFeriadosFilial(ByVal pFil As Short)
        Dim sSql As String
        Dim RR As ADODB.Recordset
        Dim iIndice As Short

        sSql = "Select dia, TipoOcorrencia from FILIAL_CALENDARIO"
        sSql = sSql & " where CodEmpresa = '" & HSIS.CodEmpresa & "'"
        sSql = sSql & " and NroFilial = " & pFil
        sSql = sSql & " and Dia >= " & oLib.CR_FormatData(mDataInicio, HSIS.BDClasse)
        sSql = sSql & " and Dia <= " & oLib.CR_FormatData(mDataTermino, HSIS.BDClasse)

        RR = HSIS.BDConexao.Execute(sSql)
        While Not RR.EOF
            iIndice = oPeriodo.GetIndice(RR.Fields("dia").Value)
            ' A holiday clears Util only on days whose TipoHorario is 0.
            If DPP(iIndice).TipoHorario = 0 Then
                DPP(iIndice).Util = False
            End If
            ' TipoOcorrencia 2 sets Feriado to 2, and any other value sets Compensado instead.
            If RR.Fields("TipoOcorrencia").Value = 2 Then '2-feriado
                DPP(iIndice).Feriado = 2
            Else
                DPP(iIndice).Compensado = True
            End If
            RR.MoveNext()
        End While
        RR.Close()
        RR = Nothing
    End Sub

    ''' <summary>
    ''' True when cpa_afd_tr3 has at least one row for the competência, PIS and date with PontoWEB =
    ''' 2.
    ''' </summary>
    Private Function fTemMarcacaoWEB(ByVal pCompet As Integer, ByVal pNroPis As String, ByVal pData As String) As Boolean
        Dim sSql As String
        Dim RR As ADODB.Recordset

        'Buscando a marcação salva na cpa_afd_tr3
        sSql = "select distinct DataMarcacao from cpa_afd_tr3"
        sSql = sSql & " Where Competencia = " & pCompet
        ' Single quotes are doubled so a quote inside the value stays part of the SQL string
        ' literal.
        sSql = sSql & " and NroPIS='" & Replace(pNroPis, "'", "''") & "'"
        sSql = sSql & " and PontoWEB = 2"
        sSql = sSql & " and DataMarcacao = " & oLib.CR_fFormatDataEdit(pData, HSIS.BDClasse, "")
        RR = HSIS.BDConexao.Execute(sSql)
        If RR.EOF Then
            fTemMarcacaoWEB = False
        Else
            fTemMarcacaoWEB = True
        End If
        RR.Close()
    End Function

    ''' <summary>
    ''' True when cpa_afd_tr3 holds a punch at exactly this date and hour text for the competência
    ''' and PIS, whatever its PontoWEB value.
    ''' </summary>
    Private Function fTemMarcacaoAFDTR3(ByVal pCompet As Integer, ByVal pNroPis As String, ByVal pData As String, ByVal pHora As String) As Boolean
        Dim sSql As String
        Dim RR As ADODB.Recordset

        'Buscando a marcação salva na cpa_afd_tr3
        sSql = "select DataMarcacao from cpa_afd_tr3"
        sSql = sSql & " Where Competencia = " & pCompet
        sSql = sSql & " and NroPIS='" & Replace(pNroPis, "'", "''") & "'"
        sSql = sSql & " and HoraMarcacao = '" & Replace(pHora, "'", "''") & "'"
        sSql = sSql & " and DataMarcacao = " & oLib.CR_fFormatDataEdit(pData, HSIS.BDClasse, "")
        RR = HSIS.BDConexao.Execute(sSql)
        If RR.EOF Then
            fTemMarcacaoAFDTR3 = False
        Else
            fTemMarcacaoAFDTR3 = True
        End If
        RR.Close()
    End Function

    ''' <summary>
    ''' Returns the Motivo of the first CPA_AFDT_TR2 row matching competência, PIS, date and hour,
    ''' or an empty string when no row matches.
    ''' </summary>
    Private Function fBuscaJustificativaAFDTTR2(ByVal pCompet As Integer, ByVal pNroPis As String, ByVal pData As String, ByVal pHora As String) As String
        Dim sSql As String
        Dim RR As ADODB.Recordset

        'Buscando o motivo salvo na CPA_AFDT_TR2
        sSql = "select Motivo from CPA_AFDT_TR2"
        sSql = sSql & " Where Competencia = " & pCompet
        sSql = sSql & " and NroPIS='" & Replace(pNroPis, "'", "''") & "'"
        sSql = sSql & " and HoraMarcacao = '" & Replace(pHora, "'", "''") & "'"
        sSql = sSql & " and DataMarcacao = " & oLib.CR_fFormatDataEdit(pData, HSIS.BDClasse, "")
        RR = HSIS.BDConexao.Execute(sSql)
        If Not RR.EOF Then
            ' Concatenating with an empty string returns a Null Motivo as an empty string.
            fBuscaJustificativaAFDTTR2 = "" & RR.Fields("Motivo").Value
        Else
            fBuscaJustificativaAFDTTR2 = ""
        End If
        RR.Close()
    End Function

    ''' <summary>
    ''' Tells whether the schedule of the day before DPP(DPPPtr) crosses midnight. It looks up that
    ''' day's schedule code and cycle in CPA_IMAGEM_PONTO and then the matching CPA_HORARIO_JORNADA
    ''' row, and returns False when either lookup finds nothing.
    ''' </summary>
    Private Function fVerificaDiaAnterior() As Boolean
        Dim RR As ADODB.Recordset
        Dim sSql As String
        Dim dDataTmp As Date

        fVerificaDiaAnterior = False


        sSql = "Select codhorario, ciclo from CPA_IMAGEM_PONTO Where CodPessoa = " & REG.IUP
        sSql = sSql & " And DATAMARCADA = " & oLib.CR_fFormatData(CStr(VB6VariantMethods.DateAdd6("d", -1, DPP(DPPPtr).Data)), HSIS.BDClasse)
        RR = HSIS.BDConexao.Execute(sSql)
        If RR.EOF Then
            fVerificaDiaAnterior = False
            RR.Close()
        Else
            'Achou
            sSql = "select Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim from CPA_HORARIO_JORNADA where CodHorario='" & RR.Fields("codhorario").Value & "'"
            ' Cycle 0 reads the cycle 1 row without a weekday filter. Any other cycle also filters
            ' by the previous day's weekday, counted with Sunday = 1.
            If RR.Fields("ciclo").Value = 0 Then
                sSql = sSql & " And Ciclo = 1"
            Else
                sSql += " And Ciclo = " & RR.Fields("ciclo").Value
                dDataTmp = VB6VariantMethods.DateAdd6("d", -1, DPP(DPPPtr).Data)
                sSql = sSql + " And DiaSemana = " & CStr(VB6Support.Weekday6(dDataTmp, FirstDayOfWeek.Sunday))
            End If

            RR.Close()
            RR = HSIS.BDConexao.Execute(sSql)
            If RR.EOF Then
                fVerificaDiaAnterior = False
            Else
                'Achou
                'Se não tiver segundo turno este campo é 0, pois está zerado, porém está sendo mostrado 1440 como se fosse maaior que zero.
                If RR.Fields("Turno1Fim").Value < RR.Fields("Turno1Inicio").Value Then
                    fVerificaDiaAnterior = True
                ElseIf RR.Fields("Turno2Inicio").Value > 0 Then
                    If RR.Fields("Turno2Inicio").Value < RR.Fields("Turno1Inicio").Value Then
                        fVerificaDiaAnterior = True
                    ElseIf RR.Fields("Turno2Fim").Value < RR.Fields("Turno1Inicio").Value Or RR.Fields("Turno2Fim").Value = "1440" Then
                        fVerificaDiaAnterior = True
                    End If
                Else
                    fVerificaDiaAnterior = False
                End If
            End If
            RR.Close()
        End If
    End Function

End Class
