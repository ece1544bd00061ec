' Reworks the per-indice time-card occurrences of the current person (oPessoa) for the competence
' in REG, all read from and written to CPA_OCORRENCIA_PONTO. sGeraCHDiaria caps the summed
' overtime codes of each indice at oRegParam.HorasLimiteCHDiaria. It moves the part above the cap
' into "TipoII" occurrences through o77CartaoPonto.GravaOcorrencia and RemoveOcorrencia. Under
' CustomID CST0205 it repeats the split for two more code groups, with fixed limits of 600 and 480
' and a 1.14286 scale on codes 28 and 17. sGeraMinAdcNoturno deletes code 18/19 occurrences whose
' indice total stays within oRegParam.LimiteMinAdcNoturno. Both methods depend on class state
' (HSIS, REG, oPessoa, oRegParam) already being set.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class o77Processamento

    'Local variable(s) to hold property value(s)

    'Gerencia a geração de Ocorrências de pessoas

    Public Sub sGeraCHDiaria()
        ' Any runtime error jumps to Err, which shows the error and resumes at ERRO, so the
        ' recordsets are closed on failure as well.
        On Error GoTo Err
        Dim oPonto As New o77CartaoPonto
        Dim oDiaOc As New o77DiaOcorrencia
        Dim rs As Recordset
        Dim rsPessoa As Recordset
        Dim strSQL As String = ""


        ' oPonto needs the class and an open connection before the GravaOcorrencia and
        ' RemoveOcorrencia calls in the loops below.
        oPonto.BDClasse = HSIS.BDClasse
        Call CR77LibLogin.SetaConexao(oPonto.BDConexao)
        ' These fields are set once for the whole method; the loops only change Indice,
        ' CodOcorrencia and ValorOcorrencia, so every write goes to the same person and
        ' competence.
        oDiaOc.CodPessoa = REG.IUP
        oDiaOc.Competencia = REG.Competencia
        oDiaOc.Sindicato = REG.Sindicato
        oDiaOc.TpPessoa = REG.TpPes

        ' Prefixing "0" lets an empty parameter read as zero, so the method does nothing when no
        ' limit is set: "" becomes "0" and gives 0, while "120" becomes "0120" and gives 120.
        If Val(0 & oRegParam.HorasLimiteCHDiaria) = 0 Then Exit Sub

        ' Only indices whose summed overtime codes are above the limit come back, so indices at or
        ' below the limit are left untouched.
        strSQL = "Select codpessoa, indice, sum(ValorOcorrencia) soma from CPA_OCORRENCIA_PONTO"
        strSQL = strSQL & " Where Competencia = " & REG.Competencia
        strSQL = strSQL & " and (CodOcorrencia=4 or CodOcorrencia=5 or CodOcorrencia=8 or CodOcorrencia=12"
        ' Codes 21 and 35 are added only for CST0205, and the detail query below adds the same
        ' codes so that its rows match this sum.
        If HSIS.CustomID = "CST0205" Then
            strSQL = strSQL & " or CodOcorrencia=21 or CodOcorrencia=35"
        End If
        strSQL = strSQL & ") and CodPessoa= " & oPessoa.CodPessoa
        strSQL = strSQL & " group by codpessoa, indice"
        strSQL = strSQL & " Having Sum(ValorOcorrencia) > " & oRegParam.HorasLimiteCHDiaria
        rsPessoa = HSIS.BDConexao.Execute(strSQL, , 0)
        ' Short accumulators are reset for each indice before its detail rows are read.
        Dim bTemOC5 As Boolean
        Dim lHoraExtraTipoI As Short
        Dim lHoraExtraTipoII As Short
        Dim lHoraExtraNoturna As Short
        Dim lHoraExtraNoturnaTipoII As Short
        Dim lSaldoCH As Short

        If Not rsPessoa.EOF Then
            While Not rsPessoa.EOF
                ' Ordering by CodOcorrencia brings code 5 before code 35, which the bTemOC5 test
                ' below relies on.
                strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia from CPA_OCORRENCIA_PONTO"
                strSQL = strSQL & " Where Competencia = " & REG.Competencia
                strSQL = strSQL & " and (CodOcorrencia=4 or CodOcorrencia=5 or CodOcorrencia=8 or CodOcorrencia=12"
                If HSIS.CustomID = "CST0205" Then
                    strSQL = strSQL & " or CodOcorrencia=21 or CodOcorrencia=35"
                End If
                strSQL = strSQL & ") and CodPessoa= " & oPessoa.CodPessoa
                strSQL = strSQL & " and indice = " & rsPessoa!Indice
                strSQL = strSQL & " order by CodOcorrencia"
                ' Closes the previous indice's detail recordset before the variable is reused.
                If Not rs Is Nothing Then rs.Close() : rs = Nothing
                rs = HSIS.BDConexao.Execute(strSQL, , 0)
                lHoraExtraTipoI = 0
                lHoraExtraNoturna = 0
                lHoraExtraNoturnaTipoII = 0
                lHoraExtraTipoII = 0
                lSaldoCH = 0
                bTemOC5 = False
                While Not rs.EOF
                    If rs!CodOcorrencia = 5 Then
                        bTemOC5 = True
                    End If
                    ' Codes 4, 5 and 21 always add to tipo I, but code 35 adds only when a code 5
                    ' row was already seen for this indice.
                    If rs!CodOcorrencia = 4 Or rs!CodOcorrencia = 5 Or rs!CodOcorrencia = 21 Or (rs!CodOcorrencia = 35 And bTemOC5) Then
                        lHoraExtraTipoI = lHoraExtraTipoI + rs!ValorOcorrencia
                    ElseIf rs!CodOcorrencia = 8 Then
                        ' Codes 8 and 12 are assigned rather than summed, so if an indice has
                        ' several such rows, the last one read wins.
                        lHoraExtraNoturna = rs!ValorOcorrencia
                    ElseIf rs!CodOcorrencia = 12 Then
                        lHoraExtraNoturnaTipoII = rs!ValorOcorrencia
                    End If
                    rs.MoveNext()
                End While

                oDiaOc.Indice = rsPessoa!Indice
                lSaldoCH = oRegParam.HorasLimiteCHDiaria - lHoraExtraTipoI

                '*******************************************
                'Verifica se existe horas extras Tipo I
                If lHoraExtraNoturna > 0 And lSaldoCH > 0 Then
                    ' Example: limit 120 and tipo I 90 give saldo 30. With code 8 at 50, the
                    ' excess is 20 and the night value becomes 30, so 30 is written as
                    ' crHorasExtrasTipoI (flag 0) and 20 as crHorasExtrasTipoII (flag 1).
                    If lHoraExtraNoturna > lSaldoCH Then
                        lHoraExtraTipoII = lHoraExtraNoturna - lSaldoCH
                        lHoraExtraNoturna = lHoraExtraNoturna - lHoraExtraTipoII
                        'Zera saldo
                        lSaldoCH = 0
                        oDiaOc.ValorOcorrencia = lHoraExtraNoturna
                        oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasTipoI
                        oPonto.GravaOcorrencia(oDiaOc, 0)
                        If lHoraExtraTipoII > 0 Then
                            oDiaOc.ValorOcorrencia = lHoraExtraTipoII
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasTipoII
                            oPonto.GravaOcorrencia(oDiaOc, 1)
                        End If

                    Else
                        ' When the night value fits, it only uses up saldo, leaving less room for
                        ' code 12 below.
                        lSaldoCH = lSaldoCH - lHoraExtraNoturna
                    End If
                End If

                '*******************************************
                'Verifica se existe horas extras Tipo I Noturna
                If lHoraExtraNoturnaTipoII > 0 Then
                    ' With no room left, the whole code 12 value is written as NoturnaTipoII and
                    ' the NoturnaTipoI occurrence is removed using the same oDiaOc. When code 12
                    ' fits within a positive saldo, neither branch runs and nothing is written.
                    If lSaldoCH <= 0 Then
                        'Se não existe saldo então exclui a Ocorrencia normal 
                        oDiaOc.ValorOcorrencia = lHoraExtraNoturnaTipoII
                        oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoII
                        oPonto.GravaOcorrencia(oDiaOc, 1)
                        oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoI
                        oPonto.RemoveOcorrencia(oDiaOc)
                    ElseIf lHoraExtraNoturnaTipoII > lSaldoCH Then
                        ' Example: saldo 10 and code 12 at 25 give 15 written as NoturnaTipoII and
                        ' 10 as NoturnaTipoI.
                        lHoraExtraTipoII = lHoraExtraNoturnaTipoII - lSaldoCH
                        lHoraExtraNoturnaTipoII = lHoraExtraNoturnaTipoII - lHoraExtraTipoII
                        'Zera saldo
                        lSaldoCH = 0
                        'Grava as horas extras noturnas de tipo I
                        If lHoraExtraNoturnaTipoII > 0 Then
                            oDiaOc.ValorOcorrencia = lHoraExtraNoturnaTipoII
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoI
                            oPonto.GravaOcorrencia(oDiaOc, 0)
                        End If
                        'Grava as horas extras noturnas de tipo II
                        If lHoraExtraTipoII > 0 Then
                            oDiaOc.ValorOcorrencia = lHoraExtraTipoII
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoII
                            oPonto.GravaOcorrencia(oDiaOc, 1)
                        End If
                    End If
                End If


                rsPessoa.MoveNext()
            End While
        End If

        ' This block runs for CST0205 whether or not the first part found any rows, and it reuses
        ' rsPessoa and rs.
        If HSIS.CustomID = "CST0205" Then
            strSQL = "Select codpessoa, indice, sum(ValorOcorrencia) soma from CPA_OCORRENCIA_PONTO"
            strSQL = strSQL & " Where Competencia = " & REG.Competencia
            strSQL = strSQL & " and (CodOcorrencia=27 or CodOcorrencia=28 or CodOcorrencia=42 or CodOcorrencia=45)"
            strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
            strSQL = strSQL & " group by codpessoa, indice"
            ' The 600 limit is tested on raw sums, but the detail loop scales code 28 up, so the
            ' saldo it computes can differ from this filter.
            strSQL = strSQL & " Having Sum(ValorOcorrencia) > 600"
            ' Closes the first part's recordset before the variable is reassigned.
            If Not rsPessoa Is Nothing Then rsPessoa.Close() : rsPessoa = Nothing
            rsPessoa = HSIS.BDConexao.Execute(strSQL, , 0)

            If Not rsPessoa.EOF Then
                Dim lFolgaCompensado As Short
                Dim lFolgaCompensadoTipoII As Short
                Dim lFolgaCompensadoNoturna As Short
                Dim lFolgaCompensadoNoturnaTipoII As Short
                Dim lSaldoMinFolgaCompensada As Short

                While Not rsPessoa.EOF
                    'Retira 14.28% das horas ( 8.57 min para cada 60 min) 
                    strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia, ValorOcorrencia * 1.14286 valor from CPA_OCORRENCIA_PONTO"
                    strSQL = strSQL & " Where Competencia = " & REG.Competencia
                    strSQL = strSQL & " and (CodOcorrencia=27 or CodOcorrencia=28 or CodOcorrencia=42 or CodOcorrencia=45)"
                    strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
                    strSQL = strSQL & " and indice = " & rsPessoa!Indice
                    strSQL = strSQL & " order by CodOcorrencia"
                    If Not rs Is Nothing Then rs.Close() : rs = Nothing
                    rs = HSIS.BDConexao.Execute(strSQL, , 0)
                    lFolgaCompensado = 0
                    lFolgaCompensadoNoturnaTipoII = 0
                    lFolgaCompensadoNoturna = 0
                    lFolgaCompensadoTipoII = 0
                    lSaldoMinFolgaCompensada = 0

                    While Not rs.EOF
                        If rs!CodOcorrencia = 27 Or rs!CodOcorrencia = 28 Then
                            If rs!CodOcorrencia = 28 Then
                                ' Code 28 adds its scaled valor and code 27 its raw value. The
                                ' total is a Short, so 70 from code 28 adds 80.
                                lFolgaCompensado = lFolgaCompensado + rs!Valor
                            Else
                                lFolgaCompensado = lFolgaCompensado + rs!ValorOcorrencia
                            End If
                        ElseIf rs!CodOcorrencia = 42 Then
                            ' Code 42 goes into the NoturnaTipoII variable and code 45 into the
                            ' Noturna variable, and each is assigned rather than summed.
                            lFolgaCompensadoNoturnaTipoII = rs!ValorOcorrencia
                        ElseIf rs!CodOcorrencia = 45 Then
                            lFolgaCompensadoNoturna = rs!ValorOcorrencia
                        End If
                        rs.MoveNext()
                    End While

                    oDiaOc.Indice = rsPessoa!Indice
                    ' The saldo is 600 minus the combined 27 and scaled 28 total.
                    lSaldoMinFolgaCompensada = 600 - lFolgaCompensado

                    '*******************************************
                    'Verifica se existe Folga Compensado Tipo I
                    If lFolgaCompensadoNoturnaTipoII > 0 And lSaldoMinFolgaCompensada > 0 Then
                        ' This is the same split as the code 8 block: the part within saldo is
                        ' written as crTrabalhoFolgaCompensadoDia (flag 0) and the excess as
                        ' crTrabalhoFolgaCompensadoDiaTipoII (flag 1).
                        If lFolgaCompensadoNoturnaTipoII > lSaldoMinFolgaCompensada Then
                            lFolgaCompensadoTipoII = lFolgaCompensadoNoturnaTipoII - lSaldoMinFolgaCompensada
                            lFolgaCompensadoNoturnaTipoII = lFolgaCompensadoNoturnaTipoII - lFolgaCompensadoTipoII
                            'Zera saldo
                            lSaldoMinFolgaCompensada = 0
                            oDiaOc.ValorOcorrencia = lFolgaCompensadoNoturnaTipoII
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoDia
                            oPonto.GravaOcorrencia(oDiaOc, 0)
                            If lFolgaCompensadoTipoII > 0 Then
                                oDiaOc.ValorOcorrencia = lFolgaCompensadoTipoII
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoDiaTipoII
                                oPonto.GravaOcorrencia(oDiaOc, 1)
                            End If
                        Else
                            lSaldoMinFolgaCompensada = lSaldoMinFolgaCompensada - lFolgaCompensadoNoturnaTipoII
                        End If
                    End If
                    '*******************************************
                    'Verifica se existe Folga compensada Tipo I Noturna
                    If lSaldoMinFolgaCompensada < 0 Then

                        ' This cuts the overrun by 14.286% and rounds it into a Short: -70 minus
                        ' -10.0002 gives -59.9998, stored as -60.
                        lSaldoMinFolgaCompensada = lSaldoMinFolgaCompensada - (lSaldoMinFolgaCompensada * 0.14286)
                        ' The absolute overrun (60 in the example) is subtracted from every code
                        ' 28 row of this indice. The same amount is then recorded as
                        ' crTrabalhoFolgaCompensadoNoiteTipoII.
                        strSQL = "UPDATE CPA_OCORRENCIA_PONTO SET ValorOcorrencia = ValorOcorrencia - " & VB6Methods.Abs6(lSaldoMinFolgaCompensada)
                        strSQL = strSQL & " WHERE CodPessoa = " & oPessoa.CodPessoa
                        strSQL = strSQL & " AND Competencia = " & REG.Competencia
                        strSQL = strSQL & " AND Indice = " & rsPessoa!Indice
                        strSQL = strSQL & " AND CodOcorrencia = 28"
                        HSIS.BDConexao.Execute(strSQL)

                        oDiaOc.ValorOcorrencia = VB6Methods.Abs6(lSaldoMinFolgaCompensada)
                        oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                        oPonto.GravaOcorrencia(oDiaOc, 1)
                    ElseIf lFolgaCompensadoNoturna > 0 Then
                        ' With zero saldo, the whole code 45 value is written as NoiteTipoII (flag
                        ' 0) and the Noite occurrence is removed. When code 45 fits within a
                        ' positive saldo, nothing is written.
                        If lSaldoMinFolgaCompensada = 0 Then
                            'Se não existe saldo então exclui a Ocorrencia normal 
                            oDiaOc.ValorOcorrencia = lFolgaCompensadoNoturna
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                            oPonto.GravaOcorrencia(oDiaOc, 0)
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoite
                            oPonto.RemoveOcorrencia(oDiaOc)
                        ElseIf lFolgaCompensadoNoturna > lSaldoMinFolgaCompensada Then
                            ' Example: saldo 20 and code 45 at 50 give 30 written as NoiteTipoII
                            ' and 20 as Noite.
                            lFolgaCompensadoTipoII = lFolgaCompensadoNoturna - lSaldoMinFolgaCompensada
                            lFolgaCompensadoNoturna = lFolgaCompensadoNoturna - lFolgaCompensadoTipoII
                            'Zera saldo
                            lSaldoMinFolgaCompensada = 0
                            'Grava as horas extras noturnas de tipo I
                            If lFolgaCompensadoNoturna > 0 Then
                                oDiaOc.ValorOcorrencia = lFolgaCompensadoNoturna
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoite
                                oPonto.GravaOcorrencia(oDiaOc, 0)
                            End If
                            'Grava as horas extras noturnas de tipo II
                            If lFolgaCompensadoTipoII > 0 Then
                                oDiaOc.ValorOcorrencia = lFolgaCompensadoTipoII
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                                oPonto.GravaOcorrencia(oDiaOc, 1)
                            End If
                        
                        End If
                    End If
                    '*******************************************

                    rsPessoa.MoveNext()
                End While
            End If

            ' The third group (codes 16, 17, 36, 39) follows the same steps with a fixed 480
            ' limit, where code 17 is scaled and later reduced.
            strSQL = "Select codpessoa, indice, sum(ValorOcorrencia) soma from CPA_OCORRENCIA_PONTO"
            strSQL = strSQL & " Where Competencia = " & REG.Competencia
            strSQL = strSQL & " and (CodOcorrencia=16 or CodOcorrencia=17 or CodOcorrencia=36 or CodOcorrencia=39)"
            strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
            strSQL = strSQL & " group by codpessoa, indice"
            strSQL = strSQL & " Having Sum(ValorOcorrencia) > 480"
            ' Closes the second group's recordset before it is reused.
            If Not rsPessoa Is Nothing Then rsPessoa.Close() : rsPessoa = Nothing
            rsPessoa = HSIS.BDConexao.Execute(strSQL, , 0)
            If Not rsPessoa.EOF Then
                Dim lTrabalhoFolga As Short
                Dim lTrabalhoFolgaTipoII As Short
                Dim lTrabalhoFolgaNoturna As Short
                Dim lTrabalhoFolgaNoturnaTipoII As Short
                Dim lSaldoMinTrabalhoFolga As Short


                While Not rsPessoa.EOF
                    'Retira 14.28% das horas ( 8.57 min para cada 60 min) 
                    strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia, ValorOcorrencia * 1.14286 valor  from CPA_OCORRENCIA_PONTO"
                    strSQL = strSQL & " Where Competencia = " & REG.Competencia
                    strSQL = strSQL & " and (CodOcorrencia=16 or CodOcorrencia=17 or CodOcorrencia=36 or CodOcorrencia=39)"
                    strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
                    strSQL = strSQL & " and indice = " & rsPessoa!Indice
                    strSQL = strSQL & " order by CodOcorrencia"
                    If Not rs Is Nothing Then rs.Close() : rs = Nothing
                    rs = HSIS.BDConexao.Execute(strSQL, , 0)
                    lTrabalhoFolga = 0
                    lTrabalhoFolgaNoturnaTipoII = 0
                    lTrabalhoFolgaNoturna = 0
                    lTrabalhoFolgaTipoII = 0
                    lSaldoMinTrabalhoFolga = 0

                    While Not rs.EOF
                        If rs!CodOcorrencia = 16 Or rs!CodOcorrencia = 17 Then
                            If rs!CodOcorrencia = 17 Then
                                ' Code 17 adds its scaled value, rounded into the Short total,
                                ' while code 16 adds its raw value.
                                lTrabalhoFolga = lTrabalhoFolga + rs!Valor
                            Else
                                lTrabalhoFolga = lTrabalhoFolga + rs!ValorOcorrencia
                            End If
                        ElseIf rs!CodOcorrencia = 36 Then
                            ' Code 36 feeds the NoturnaTipoII variable and code 39 the Noturna
                            ' variable.
                            lTrabalhoFolgaNoturnaTipoII = rs!ValorOcorrencia
                        ElseIf rs!CodOcorrencia = 39 Then
                            lTrabalhoFolgaNoturna = rs!ValorOcorrencia
                        End If
                        rs.MoveNext()
                    End While

                    oDiaOc.Indice = rsPessoa!Indice
                    ' The saldo is 480 minus the combined 16 and scaled 17 total.
                    lSaldoMinTrabalhoFolga = 480 - lTrabalhoFolga

                    '*******************************************
                    'Verifica se existe Folga Compensado Tipo I
                    If lTrabalhoFolgaNoturnaTipoII > 0 And lSaldoMinTrabalhoFolga > 0 Then
                        ' The part of code 36 within saldo is written as crTrabalhoFolgaFeriadoDia
                        ' and the excess as crTrabalhoFolgaFeriadoDiaTipoII.
                        If lTrabalhoFolgaNoturnaTipoII > lSaldoMinTrabalhoFolga Then
                            lTrabalhoFolgaTipoII = lTrabalhoFolgaNoturnaTipoII - lSaldoMinTrabalhoFolga
                            lTrabalhoFolgaNoturnaTipoII = lTrabalhoFolgaNoturnaTipoII - lTrabalhoFolgaTipoII
                            'Zera saldo
                            lSaldoMinTrabalhoFolga = 0
                            oDiaOc.ValorOcorrencia = lTrabalhoFolgaNoturnaTipoII
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoDia
                            oPonto.GravaOcorrencia(oDiaOc, 0)
                            If lTrabalhoFolgaTipoII > 0 Then
                                oDiaOc.ValorOcorrencia = lTrabalhoFolgaTipoII
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoDiaTipoII
                                oPonto.GravaOcorrencia(oDiaOc, 1)
                            End If
                        Else
                            lSaldoMinTrabalhoFolga = lSaldoMinTrabalhoFolga - lTrabalhoFolgaNoturnaTipoII
                        End If
                    End If
                    '*******************************************
                    'Verifica se existe Folga compensada Tipo I Noturna
                    If lSaldoMinTrabalhoFolga < 0 Then
                        ' Example: 16 plus scaled 17 at 550 gives saldo -70, which becomes -60.
                        ' Then 60 is subtracted from the code 17 rows and written as
                        ' crTrabalhoFolgaFeriadoNoiteTipoII.
                        lSaldoMinTrabalhoFolga = lSaldoMinTrabalhoFolga - (lSaldoMinTrabalhoFolga * 0.14286)
                        strSQL = "UPDATE CPA_OCORRENCIA_PONTO SET ValorOcorrencia = ValorOcorrencia - " & VB6Methods.Abs6(lSaldoMinTrabalhoFolga)
                        strSQL = strSQL & " WHERE CodPessoa = " & oPessoa.CodPessoa
                        strSQL = strSQL & " AND Competencia = " & REG.Competencia
                        strSQL = strSQL & " AND Indice = " & rsPessoa!Indice
                        strSQL = strSQL & " AND CodOcorrencia = 17"
                        HSIS.BDConexao.Execute(strSQL)
                        oDiaOc.ValorOcorrencia = VB6Methods.Abs6(lSaldoMinTrabalhoFolga)
                        oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                        oPonto.GravaOcorrencia(oDiaOc, 1)
                    ElseIf lTrabalhoFolgaNoturna > 0 Then
                        ' With zero saldo, the whole code 39 value moves to FeriadoNoiteTipoII and
                        ' the FeriadoNoite occurrence is removed.
                        If lSaldoMinTrabalhoFolga = 0 Then
                            'Se não existe saldo então exclui a Ocorrencia normal 
                            oDiaOc.ValorOcorrencia = lTrabalhoFolgaNoturna
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                            oPonto.GravaOcorrencia(oDiaOc, 0)
                            oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoite
                            oPonto.RemoveOcorrencia(oDiaOc)
                        ElseIf lTrabalhoFolgaNoturna > lSaldoMinTrabalhoFolga Then
                            ' When code 39 exceeds a positive saldo, the saldo part stays as
                            ' FeriadoNoite and the rest is written as FeriadoNoiteTipoII.
                            lTrabalhoFolgaTipoII = lTrabalhoFolgaNoturna - lSaldoMinTrabalhoFolga
                            lTrabalhoFolgaNoturna = lTrabalhoFolgaNoturna - lTrabalhoFolgaTipoII
                            'Zera saldo
                            lSaldoMinTrabalhoFolga = 0
                            'Grava as horas extras noturnas de tipo I
                            If lTrabalhoFolgaNoturna > 0 Then
                                oDiaOc.ValorOcorrencia = lTrabalhoFolgaNoturna
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoite
                                oPonto.GravaOcorrencia(oDiaOc, 0)
                            End If
                            'Grava as horas extras noturnas de tipo II
                            If lTrabalhoFolgaTipoII > 0 Then
                                oDiaOc.ValorOcorrencia = lTrabalhoFolgaTipoII
                                oDiaOc.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                                oPonto.GravaOcorrencia(oDiaOc, 1)
                            End If

                        End If
                    End If
                    rsPessoa.MoveNext()
                End While
            End If
        End If

' Cleanup runs on both the normal path and the error path. Both rs and rsPessoa are closed here.
ERRO:
        If Not rs Is Nothing Then rs.Close()
        If Not rsPessoa Is Nothing Then rsPessoa.Close() : rsPessoa = Nothing
        rs = Nothing
        Exit Sub
Err:
        ' Shows the error number and text, then jumps back to ERRO so both recordsets are closed
        ' before leaving.
        VB6Methods.MsgBox6(Err.Number & " - " & Err.Description)
        Resume ERRO
    End Sub

    Public Sub sGeraMinAdcNoturno()
        On Error GoTo Err
        Dim oPonto As New o77CartaoPonto
        Dim oDiaOc As New o77DiaOcorrencia
        Dim rs As Recordset
        Dim rsPessoa As Recordset
        Dim strSQL As String = ""

        ' Like the guard in sGeraCHDiaria, an empty or zero limit turns the method into a no-op.
        If Val(0 & oRegParam.LimiteMinAdcNoturno) = 0 Then Exit Sub

        strSQL = "Select codpessoa, indice, sum(ValorOcorrencia) soma from CPA_OCORRENCIA_PONTO"
        strSQL = strSQL & " Where Competencia = " & REG.Competencia
        strSQL = strSQL & " and (CodOcorrencia=18 or CodOcorrencia=19)"
        strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
        strSQL = strSQL & " group by codpessoa, indice"
        ' The HAVING clause with <= selects only indices whose code 18 plus 19 total is at or
        ' below the limit.
        strSQL = strSQL & " Having Sum(ValorOcorrencia) <= " & oRegParam.LimiteMinAdcNoturno
        rsPessoa = HSIS.BDConexao.Execute(strSQL, , 0)

        If Not rsPessoa.EOF Then
            While Not rsPessoa.EOF

                ' Both codes are deleted for the matching indice. With limit 30, 18=10 and 19=15
                ' total 25, so both rows go, while a total of 40 keeps them.
                strSQL = "delete from CPA_OCORRENCIA_PONTO"
                strSQL = strSQL & " Where Competencia = " & REG.Competencia
                strSQL = strSQL & " and (CodOcorrencia=18 or CodOcorrencia=19) and CodPessoa= " & oPessoa.CodPessoa
                strSQL = strSQL & " and indice = " & rsPessoa!Indice
                HSIS.BDConexao.Execute(strSQL)
                rsPessoa.MoveNext()
            End While
        End If

ERRO:
        If Not rs Is Nothing Then rs.Close()
        If Not rsPessoa Is Nothing Then rsPessoa.Close() : rsPessoa = Nothing
        rs = Nothing
        Exit Sub
Err:
        ' Reports the error and resumes at ERRO so rsPessoa is closed.
        VB6Methods.MsgBox6(Err.Number & " - " & Err.Description)
        Resume ERRO
    End Sub

End Class
