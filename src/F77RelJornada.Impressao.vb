' Builds the excess-working-hours report for one pay competence. It reads time-clock records for
' that competence and for the tail of the previous one, and writes per-employee rows into
' CPA_REL_JORNADA keyed by the workstation number. It then calls sGeraFlex, followed by either
' sEmiteRelacaoExcesso (unattended mode) or the Crystal report. Two checks run over the records,
' ordered by person and date: a rest shorter than 11 hours between one day's last exit and the
' next entry, and an exit more than two hours past the scheduled end. Times are handled as
' minutes, with 1440 added to wrap past midnight. When pLoadMDI is set, validation, the user
' filters, the rest check and the progress window are skipped.
Imports VBLibrary

Partial Class F77RelJornada
    Inherits VB6Form

    ''' <summary>
    ''' lCompet is the competence number accepted by CR_fValidaCompetencia and oPer.Monta. pLoadMDI
    ''' True forces the company filter, skips the rest check, and ends after sEmiteRelacaoExcesso
    ''' without showing the Crystal report.
    ''' </summary>
    Sub sImprime(ByVal lCompet As Long, Optional ByVal pLoadMDI As Boolean = False)
        Dim iOpt As Short
        Dim iChk As Short
        Dim iRes As Short
        Dim sSelFormula As String = ""
        Dim sSQL As String = "", sSQLCampos As String = ""
        Dim oRs As ADODB.Recordset, oRsTot As ADODB.Recordset
        Dim oPer As New o77Periodo
        Dim iPosLot As Short, iHorIni As Short
        Dim iHorPonto As Short
        Dim sDataIni As String = ""
        Dim iJornada As Short, iExcesso As Short
        Dim iDiaSemana As Short, lNroCiclo As Short, iHorFim As Short
        Dim sSQLInsertFlex As String = ""
        Dim sFiltro As String = ""
        Dim iPessoaIni As Integer
        Dim dDtIni As Integer
        Dim iIndice As Short
        Dim iDataIni As Object = Nothing
        Dim iDataFim As Object = Nothing
        Dim lNroTot As Integer
        Dim fPer As Single
        Dim lc As Integer
        Dim oRelat As CRRelMgr80.CRGerenciadorRelatorios
        ' True when the compared times cross midnight; the rest check and the excess check each
        ' set it by their own rule.
        Dim passou As Boolean

        On Error GoTo ErrHandler

        ' Both helpers get the current database class and connection before any hour conversion or
        ' schedule lookup below uses them.
        With oCPonto
            .BDClasse = HSis.BDClasse
            SetaConexao(.BDConexao)
        End With

        With oCadHor
            .BDClasse = HSis.BDClasse
            SetaConexao(.BDConexao)
        End With

        'Validação da Competência
        If Not pLoadMDI Then
            ' Only the interactive path validates; an invalid competence shows message 535,
            ' returns focus to the field and leaves through SaiRotina.
            If oLib.CR_fValidaCompetencia(CStr(lCompet)) = CRLib80.crEnumValCompetencia.crCompetenciaInvalida Then
                iRes = oErr.CR_Msg(535, 16, "Crítica")
                'Competencia inválida!
                mskCompet.SetFocus()
                GoTo SaiRotina
            End If
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' oPer spans the competence using the configured closing day. iDataIni is the day before
        ' that span starts, and iDataFim is the month before it ends, formatted YYYYMM, which
        ' matches the previous competence.
        oPer.Monta(lCompet, oRegParam.DiaFechamPonto)
        iDataIni = VB6VariantMethods.DateAdd6("d", -1, oPer.DataInicio)
        iDataFim = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, oPer.DataTermino), "YYYYMM", 0, 0)

        ' Counts first with the same FROM/WHERE that the main query reuses later, so lNroTot
        ' equals the number of rows the loop will visit.
        sSQLCampos = "select count(*) as total "

        sSQL = " FROM CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, FILIAL,PESSOA_FISICA," _
                    & " PESSOA_FUNC, Lotacao, Empresa"
        sSQL = sSQL & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
        sSQL = sSQL & " AND  CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
        sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
        sSQL = sSQL & " AND MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
        sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
        sSQL = sSQL & " AND PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
        sSQL = sSQL & " AND PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
        sSQL = sSQL & " AND FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"

        ' Takes rows of the previous competence from the day before the period starts, plus every
        ' row of the requested competence, so the first day's rest can be measured against the
        ' preceding day's exit.
        sSQL = sSQL & " AND ((Competencia= " & iDataFim

        sSQL = sSQL & " AND DataMarcada>= " & oLib.CR_fFormatData(CStr(iDataIni), HSis.BDClasse)
        sSQL = sSQL & ") "
        sSQL = sSQL & " OR Competencia= " & lCompet
        sSQL = sSQL & ")"

        ' Records whose first entry is '0000' carry no marking and are left out of both the count
        ' and the main query.
        sSQL = sSQL & " AND T1Entrada <> '0000'"

        If pLoadMDI Then
            ' Values are quoted with embedded apostrophes doubled, as in every text filter below.
            sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CStr(HSis.CodEmpresa), "'", "''") & "'"
            sSQL = sSQL & " AND LOTACAO.lotCodEmpresa = '" & Replace(CStr(P_EmpLotac), "'", "''") & "'"
        Else
            'Filtros do Relat
            If optAbrangencia(1).Value = True Then
                sSQL = sSQL & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CStr(HSis.CodEmpresa), "'", "''") & "'"
                sSQL = sSQL & " AND LOTACAO.lotCodEmpresa = '" & Replace(CStr(P_EmpLotac), "'", "''") & "'"
            End If

            ' A single selected person replaces the filial, lotation and job-list filters
            ' entirely.
            If Not lCodPessoa = 0 Then
                sSQL = sSQL & " and CPA_IMAGEM_PONTO.CodPessoa = " & lCodPessoa
            Else
                'Nro Filial
                '---------------------------------------------------------
                sFiltro = "" ' Filial

                ' Filters only when some but not all items are selected; with none or all
                ' selected, no restriction is added. SelCount > 0 guarantees a trailing comma to
                ' trim. For example, items starting "0003" and "0012" give IN (3,12).
                If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                    For iOpt = 0 To lstFilial.ListCount - 1
                        If lstFilial.Selected(iOpt) Then
                            sFiltro = sFiltro & CStr(Val(Strings.Left(lstFilial.List(iOpt), 4))) & ","
                        End If
                    Next
                    sFiltro = Strings.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
                    sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFiltro & ")"
                End If

                'cod da Lotação
                '---------------------------------------------------------
                sFiltro = "" ' Lotacao

                If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                    For iOpt = 0 To lstLotacao.ListCount - 1
                        If lstLotacao.Selected(iOpt) Then
                            ' The lotation code is the first 17 characters of the list item,
                            ' trimmed and quoted.
                            sFiltro = sFiltro & "'" & Replace(Trim(Strings.Left(lstLotacao.List(iOpt), 17)), "'", "''") & "',"
                        End If
                    Next
                    sFiltro = Strings.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
                    sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sFiltro & ")"
                End If

                'cod do Cargo
                '---------------------------------------------------------
                sFiltro = "" ' Cargo Func

                If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                    For iOpt = 0 To LstCargo.ListCount - 1
                        If LstCargo.Selected(iOpt) Then
                            ' The job code is the first 8 characters of the item, matched to
                            ' people through PESSOA_FIS_FUNC.
                            sFiltro = sFiltro & "'" & Replace(Trim(Strings.Left(LstCargo.List(iOpt), 8)), "'", "''") & "',"
                        End If
                    Next

                    sFiltro = Strings.Left(sFiltro, VB6Methods.Len6(sFiltro) - 1)
                    sSQL = sSQL & " AND PESSOA_FUNC.pfuCodPessoa IN (SELECT pffCodPessoa FROM PESSOA_FIS_FUNC WHERE pffCodCargo IN (" & sFiltro & "))"
                End If
            End If
        End If

        oRs = HSis.BDConexao.Execute(sSQLCampos & sSQL, , 0)

        ' No row from the count leaves at once, without sGeraFlex.
        If oRs.EOF Then GoTo SaiRotina

        lNroTot = oRs.Fields("Total").Value

        ' A zero count skips the loop but still runs sGeraFlex; bAchou False later triggers the
        ' "no employee" message.
        If lNroTot = 0 Then
            bAchou = False
            GoTo GeraFlex
        End If

        '* Select principal
        sSQLCampos = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, " _
                  & "mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada, " _
                  & "T1Entrada, T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, " _
                  & "Competencia, CodHorario, Ciclo, TipoMarcacao, Indice"

        ' The ordering is required: the loop detects a new person by a change of CodPessoa and
        ' compares each row's date with the previous row's.
        sSQL = sSQL & " order by CPA_IMAGEM_PONTO.CODPESSOA, Competencia, DataMarcada"

        'Executa o Sql
        oRs = HSis.BDConexao.Execute(sSQLCampos & sSQL, , 0)

        ' Clears only this station's earlier output, so repeated runs do not mix rows while other
        ' stations' rows are untouched.
        HSis.BDConexao.Execute("delete from CPA_REL_JORNADA where nroestacao=" & HSis.NroEstacao, , -1)

        sSQLInsertFlex = ""
        iPessoaIni = 0
        iIndice = 0
        bAchou = True

        'Defino a Progressão da janela com o número de registros encontrados na query principal
        fPer = 100 / lNroTot
        ' fPer is the percentage per row: for example, 400 rows give 0.25 each, so lc * fPer
        ' reaches 100 on the last row.
        lc = 0

        If Not pLoadMDI Then
            With oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Gerando Informações"
                .CR_iTituloProcesso = "Excesso de Jornada"
            End With
        End If

        Do While Not oRs.EOF

            If Not pLoadMDI Then
                lc += 1
                oProgresso.CR_SetProgresso("Processando Fixo...", lc * fPer)
            End If

            ' A new person resets the baseline from this first row; iOpt = 0 marks that no
            ' previous row exists, so the rest check skips it.
            If iPessoaIni <> oRs.Fields("CodPessoa").Value Then

                sDataIni = CStr(oRs.Fields("DataMarcada").Value)
                iIndice = oPer.GetIndice(oRs.Fields("DataMarcada").Value)
                dDtIni = oRs.Fields("Competencia").Value

                sSQLInsertFlex = ""
                iPessoaIni = oRs.Fields("CodPessoa").Value
                iOpt = 0

                ' Busca o Horário do Func para pegar o rigor da entrada
                iHorIni = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Entrada").Value)

                ' Verifica a Saída
                iHorPonto = 0
                ' The day's last exit is the first value that is not '0000' among T6, T5, T4, TE,
                ' T2 and T1, checked in that order; if all are '0000', it stays 0.
                If oRs.Fields("T6Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T6Saida").Value)
                ElseIf oRs.Fields("T5Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T5Saida").Value)
                ElseIf oRs.Fields("T4Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T4Saida").Value)
                ElseIf oRs.Fields("TESaida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("TESaida").Value)
                ElseIf oRs.Fields("T2Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T2Saida").Value)
                ElseIf oRs.Fields("T1Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Saida").Value)
                End If

                iJornada = 0
                iExcesso = 0
                ' An exit earlier than the entry means the shift ran past midnight.
                If iHorPonto < iHorIni Then
                    passou = True
                Else
                    passou = False
                End If

            End If

            If Not pLoadMDI Then
                ' The rest check applies when this row's date equals the previous row's date
                ' (sDataIni) or is one day after it, and the person already had a row. At this
                ' point iHorPonto still holds the previous row's exit.
                If (CDate(sDataIni) = VB6VariantMethods.DateAdd6("d", -1, oRs.Fields("DataMarcada").Value) Or sDataIni = oRs.Fields("DataMarcada").Value) And iOpt > 0 Then
                    iIndice = oRs.Fields("Indice").Value
                    iHorIni = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Entrada").Value)
                    iJornada = 0

                    ' Missing times skip the calculation, but ProxLinha still loads this row's
                    ' exit for the next comparison.
                    If iHorPonto = 0 Then GoTo ProxLinha
                    If iHorIni = 0 Then GoTo ProxLinha

                    ' If the previous day's exit is 22:00 (1320) with no midnight crossing and the
                    ' entry is 07:00 (420), the rest is 1440 - 1320 + 420 = 540. Otherwise both
                    ' times are on the same clock day: an exit at 02:00 (120) and an entry at
                    ' 09:00 (540) give 420.
                    If CDate(sDataIni) = VB6VariantMethods.DateAdd6("d", -1, oRs.Fields("DataMarcada").Value) And Not passou Then
                        iJornada = 1440 - iHorPonto + iHorIni
                    Else
                        iJornada = iHorIni - iHorPonto
                    End If

                    ' Only rests of 1 to 659 minutes are stored. Columns are station, person,
                    ' competence, index, date, entry, previous exit, iExcesso (its last value for
                    ' this person, 0 until an excess is found), rest and a blank.
                    If iJornada < 660 And iJornada > 0 Then
                        sSQLInsertFlex = "insert into CPA_REL_JORNADA values (" & HSis.NroEstacao & "," & oRs.Fields("CodPessoa").Value & "," & oRs.Fields("Competencia").Value & "," & iIndice & ","
                        sSQLInsertFlex = sSQLInsertFlex & oLib.CR_FormatData(CStr(oRs.Fields("DataMarcada").Value), HSis.BDClasse) & ","
                        sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iHorIni, ":") & "',"
                        sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iHorPonto, ":") & "',"
                        sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iExcesso, ":") & "',"
                        sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iJornada, ":") & "','')"

                        HSis.BDConexao.Execute(sSQLInsertFlex, , -1)
                    Else
                        ' Zeroing keeps a rejected rest out of the Jornada value that the excess
                        ' insert below writes.
                        iJornada = 0
                    End If
                Else
                    ' When the row is not on the same or the next day, only the entry is
                    ' refreshed.
                    iHorIni = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Entrada").Value)
                End If
' Both branches meet here to load this row's exit, index and midnight flag as the baseline for the
' next row.
ProxLinha:

                'Carrega a Entrada para a próxima Marcação

                'Rigoroso

                iOpt = 1

                iHorPonto = 0
                If oRs.Fields("T6Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T6Saida").Value)
                ElseIf oRs.Fields("T5Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T5Saida").Value)
                ElseIf oRs.Fields("T4Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T4Saida").Value)
                ElseIf oRs.Fields("TESaida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("TESaida").Value)
                ElseIf oRs.Fields("T2Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T2Saida").Value)
                ElseIf oRs.Fields("T1Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Saida").Value)
                End If

                iIndice = oRs.Fields("Indice").Value

                If iHorPonto < iHorIni Then
                    passou = True
                Else
                    passou = False
                End If

                'Fim rigoroso
            End If

            ' The excess check runs for marking type 0 except under CST0046, which instead calls
            ' sGeraCIPLAN after the loop. Here the index is recomputed from the period rather than
            ' taken from the row.
            If HSis.CustomID <> "CST0046" And oRs.Fields("TipoMarcacao").Value = 0 Then
                'O HTMarca ja calcula apenas as batidas que sao fora da jornada. Não existe horas extras entre um periodo e outro

                iIndice = oPer.GetIndice(oRs.Fields("DataMarcada").Value)
                iHorIni = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Entrada").Value)

                ' A blank or zero cycle means cycle 1 with weekday 0; otherwise the weekday is
                ' passed with Sunday = 1.
                If Val("" & oRs.Fields("Ciclo").Value) = 0 Then
                    lNroCiclo = 1
                    iDiaSemana = 0
                Else
                    lNroCiclo = oRs.Fields("Ciclo").Value
                    iDiaSemana = VB6Support.Weekday6(oRs.Fields("DataMarcada").Value, 1)
                End If

                ' oJ holds the scheduled times for this schedule, cycle and weekday. T2Fim is
                ' taken as the day's end when set, else T1Fim; with neither, the end is 0 and no
                ' excess is computed.
                oJ = oCadHor.GetJornadaDia(P_EmpHorar, oRs.Fields("CodHorario").Value, lNroCiclo, iDiaSemana)

                passou = False

                If oJ.T2Fim <> 0 Then
                    iHorFim = oJ.T2Fim

                    ' A schedule that starts after it ends runs past midnight: 22:00-06:00 gives
                    ' an end of 360 + 1440 = 1800.
                    If oJ.T1Inicio > oJ.T2Fim Then
                        iHorFim = oJ.T2Fim + 1440
                        passou = True
                    End If
                ElseIf oJ.T1Fim <> 0 Then
                    iHorFim = oJ.T1Fim

                    If oJ.T1Inicio > oJ.T1Fim Then
                        iHorFim = oJ.T1Fim + 1440
                        passou = True
                    End If
                Else
                    iHorFim = 0
                End If


                iOpt = 1
                iHorPonto = 0
                If oRs.Fields("T6Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T6Saida").Value)
                ElseIf oRs.Fields("T5Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T5Saida").Value)
                ElseIf oRs.Fields("T4Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T4Saida").Value)
                ElseIf oRs.Fields("TESaida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("TESaida").Value)
                ElseIf oRs.Fields("T2Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T2Saida").Value)
                ElseIf oRs.Fields("T1Saida").Value <> "0000" Then
                    iHorPonto = oCadHor.ConvHora2Inteiro(oRs.Fields("T1Saida").Value)
                End If

                ' With no exit, the row goes straight to ProxReg, so sDataIni still advances.
                If iHorPonto = 0 Then GoTo ProxReg

                ' An exit earlier than the entry also counts as crossing midnight, even if the
                ' schedule does not.
                If iHorIni > iHorPonto And Not passou Then passou = True

                If passou Then
                    ' When crossing, exits before noon (720) move to the next day so they compare
                    ' with an end above 1440; for example, 07:30 (450) becomes 1890.
                    If iHorPonto < 720 Then iHorPonto = iHorPonto + 1440
                End If

                ' The excess is the exit minus the scheduled end and counts only beyond a
                ' 120-minute margin, stored net of it. An end at 17:00 (1020) and an exit at 20:30
                ' (1230) give 210, stored as 90.
                If iHorFim < iHorPonto And iHorFim > 0 Then
                    iExcesso = iHorPonto - iHorFim
                    'Se formado marcação maior que 2h -> tbm n considerar
                    If iExcesso > 120 Then
                        iExcesso = iExcesso - 120
                        ' Brings the exit back to clock time before it is written.
                        If passou Then iHorPonto = iHorPonto - 1440
                        sSQL = "select * from CPA_REL_JORNADA "
                        sSQL = sSQL & " Where NroEstacao = " & HSis.NroEstacao
                        sSQL = sSQL & " and CodPessoa = " & oRs.Fields("CodPessoa").Value
                        sSQL = sSQL & " and Competencia = " & oRs.Fields("Competencia").Value
                        sSQL = sSQL & " and INDICE = " & iIndice
                        ' Keeps one row per station, person, competence and index. If the rest
                        ' check already wrote one, only its Excesso is updated; otherwise a row is
                        ' inserted carrying the last rest value in iJornada.
                        oRsTot = HSis.BDConexao.Execute(sSQL, , 0)
                        If oRsTot.EOF Then
                            sSQLInsertFlex = "Insert into CPA_REL_JORNADA values (" & HSis.NroEstacao & ","
                            sSQLInsertFlex = sSQLInsertFlex & oRs.Fields("CodPessoa").Value & "," & oRs.Fields("Competencia").Value & ","
                            sSQLInsertFlex = sSQLInsertFlex & iIndice & ","

                            sSQLInsertFlex = sSQLInsertFlex & oLib.CR_FormatData(CStr(oRs.Fields("DataMarcada").Value), HSis.BDClasse) & ","
                            sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iHorIni, ":") & "',"
                            sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iHorPonto, ":") & "',"
                            sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iExcesso, ":") & "',"
                            sSQLInsertFlex = sSQLInsertFlex & "'" & oCadHor.ConvInt2Hora(iJornada, ":") & "','')"
                        Else
                            sSQLInsertFlex = "Update CPA_REL_JORNADA set Excesso = '" & oCadHor.ConvInt2Hora(iExcesso, ":") & "'"
                            sSQLInsertFlex = sSQLInsertFlex & " Where NroEstacao = " & HSis.NroEstacao
                            sSQLInsertFlex = sSQLInsertFlex & " and CodPessoa = " & oRs.Fields("CodPessoa").Value
                            sSQLInsertFlex = sSQLInsertFlex & " and Competencia = " & oRs.Fields("Competencia").Value
                            sSQLInsertFlex = sSQLInsertFlex & " and INDICE = " & iIndice
                        End If
                        oRsTot.Close()

                        HSis.BDConexao.Execute(sSQLInsertFlex, , -1)
                    End If
                End If
                ' Normalizes the exit below 1440 because the next row's rest check reads iHorPonto
                ' as clock time.
                If iHorPonto >= 1440 Then iHorPonto = iHorPonto - 1440
            End If

ProxReg:
            ' Reached by every path, including the early jumps, so the next row's day comparison
            ' always sees this row's date.
            sDataIni = oRs.Fields("DataMarcada").Value
            oRs.MoveNext()
        Loop

        oRs.Close()
        sSQLInsertFlex = ""

GeraFlex:
        ' Runs after a full loop and after a zero count alike.
        Call sGeraFlex(lCompet, pLoadMDI)

        ' The unattended path returns here; its progress window was never opened.
        If pLoadMDI Then
            sEmiteRelacaoExcesso()
            VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
            Exit Sub
        End If

        If HSis.CustomID = "CST0046" Then
            sGeraCIPLAN()
        End If

        ' bAchou was set False on a zero count and True once rows were found.
        If Not bAchou Then
            VB6Methods.MsgBox6("Nenhum Colaborador selecionado com os filtros Informados", MsgBoxStyle.Information, "AVISO")
            GoTo SaiRotina
        End If

        If CType(chkGeraXLS, CheckBox).Checked Then
            Call sGeraExcel()
        End If

        '---------------------------------------------------------
        'Chamada ao Crystal Report
        '---------------------------------------------------------

        'Montagem da Fórmula de Seleção
        sSelFormula = "{CPA_REL_JORNADA.NroEstacao} = " & HSis.NroEstacao
        ' The selection keeps only this station's rows and ties the company descriptor to the
        ' lotation's company.
        sSelFormula = sSelFormula & " AND {EMPRESA_DESCRITOR.dcrCodEmpLotac}={LOTACAO.lotCodEmpresa}"

        If lCodPessoa > 0 Then
            sSelFormula = sSelFormula & " AND "
            sSelFormula = sSelFormula & "{CPA_REL_JORNADA.CodPessoa} = " & lCodPessoa
        End If

        'Filtro de Restrição
        sSelFormula = sSelFormula & CR_GetSqlRelRestricao(HSis.CodEmpresa, _
                                    "{MATRICULA_EXTERNA.MTENROFILIAL}", _
                                    "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)

        oRelat = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(oRelat, "Relatório Excesso de Jornada")

        oRelat.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        oRelat.SelectionFormula = sSelFormula

        'Apagando das Fórmulas de Extração
        For iOpt = 0 To optQbr.Count - 1
            ' iChk is the index of the first checked break option; if none is checked, it keeps
            ' its initial 0.
            If optQbr(iOpt).Value = True Then
                iChk = iOpt
                Exit For
            End If
        Next

        'Getting the Number Pos of the Level 
        If iChk = 3 Then
            ' A lotation break (option 3) with subdivision checked takes the level position from
            ' CR_fNroPosLot; every other case uses 17.
            If chkSubDivisao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                iPosLot = oModObj.CR_fNroPosLot(nroPrm)
            Else
                iPosLot = 17
            End If
        Else
            iPosLot = 17
        End If

        ' Formula slots 0 to 3 receive the break option, the period text, the level position and
        ' the new-page-per-lotation flag.
        oRelat.SetFormula("OptQbr = " & iChk, 0)
        oRelat.SetFormula("Compet = 'Período: " & oPer.DataInicio & " até " & oPer.DataTermino & "'", 1)
        oRelat.SetFormula("NroPosLot = " & iPosLot, 2)
        oRelat.SetFormula("PaginaNovaLotacao = " & If(chkPaginaNovaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), 3)
        'Nome do arquivo a ser chamado
        If HSis.CustomID <> "CST0046" Then
            ' CST0046 uses its own report layout; every other customization uses the standard one.
            oRelat.ReportFileName = CR_f76MontaNomeExterno("ptoExcJor.rpt", True, 0)
        Else
            oRelat.ReportFileName = CR_f76MontaNomeExterno("ptoExcJorCIP.rpt", True, 0)
        End If

        ' Inicializa o Crystal Report
        If Not oRelat.Action(1) Then
            iRes = oErr.CR_ExibeErros(oRelat.CodErro, oRelat.MsgErro, 16, "Impressão", 0)
        End If

SaiRotina:
        ' Shared exit for a validation failure, an empty count, no employees found and errors; it
        ' closes the progress window and restores the pointer.
        oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

ErrHandler:
        iRes = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
        ' A reply of 5 from the error dialog resumes at the statement after the failing one; any
        ' other reply leaves through SaiRotina.
        If iRes = 5 Then
            Resume Next
        End If
        Resume SaiRotina
    End Sub
End Class
