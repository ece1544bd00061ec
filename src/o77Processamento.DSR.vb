' Works out the weekly paid rest (DSR) losses for the current person and competency, plus a helper
' that counts night minutes across two clock-in/clock-out pairs. sGeraDSR reads the union's
' configured DSR occurrence codes and walks every day of the apuration period. On each Sunday it
' passes the previous Sunday-to-Saturday week to BuscaFaltasAtrasos. That routine sums the
' matching absence and lateness values for that week and, above the configured quantity, writes
' lost-DSR occurrences through o77CartaoPonto. The running total is handed ByRef between the calls
' and reset inside BuscaFaltasAtrasos, and the result is written to the shared oDiaOcorrencia.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports VBLibrary

Imports VBRUN

Partial Friend Class o77Processamento

    '' Variaveis privadas


    'Tratamento do DSR
    '****************************************************************
    ' Extrair Noturnas
    '****************************************************************
    ' Extrai quantidade de noturnas
    Private Function fExtraiNoturnas(ByVal E1 As Short, ByVal S1 As Short, ByVal E2 As Short, ByVal S2 As Short) As Short
        ' Times are minutes since midnight, and the night window comes from oRegParam, so it may
        ' wrap past midnight (inicio greater than fim). Each pair is classified by the first
        ' matching branch, and a pair that matches no branch adds 0 because a Short starts at 0.
        Dim qNot1 As Short
        Dim qNot2 As Short
        Dim inicio As Short
        Dim fim As Short

        inicio = oRegParam.HoraNotInicio
        fim = oRegParam.HoraNotFim

        ' Hora Noturna 1
        ' Inicio da hora noturno
        If E1 = 0 And S1 = 0 Then
            ' A pair with both values zero counts as no marks. The second pair skips on either
            ' value being zero, so a half-filled second pair adds nothing.
            qNot1 = 0 ' 0h
        ElseIf E1 >= 0 And E1 < fim And S1 <= fim Then
            qNot1 = S1 - E1 ' qde do intervalo das marcacoes
        ElseIf E1 >= 1 And E1 < fim And S1 > fim Then
            qNot1 = fim - E1 ' 5h - E1 
        ElseIf E1 >= inicio And S1 <= fim Then
            ' Example with inicio 1320 and fim 300: E1 1380 and S1 240 fail the earlier branches
            ' (1380 is not below 300) and land here, giving 1440 - 1380 + 240 = 300 minutes.
            qNot1 = 24 * 60 - E1 + S1 ' horaNot - E1 + S1
        ElseIf E1 >= inicio And S1 <= 1440 And E1 < S1 Then
            qNot1 = S1 - E1
        ElseIf E1 >= inicio And S1 > fim And E1 > S1 Then
            qNot1 = 1440 - E1 + fim
        ElseIf E1 < inicio And (S1 >= inicio And S1 <= 1440) And E1 < S1 Then
            qNot1 = S1 - inicio
        ElseIf E1 < inicio And S1 <= fim And S1 > 0 Then
            qNot1 = 1440 - inicio + S1
        ElseIf E1 < inicio And S1 > fim And E1 > S1 Then
            qNot1 = 1440 - inicio + fim
        End If

        ' Hora Noturna 2
        If E2 = 0 Or S2 = 0 Then
            qNot2 = 0 ' 0h
        ElseIf E2 >= 1 And E2 < fim And S2 <= fim Then
            qNot2 = S2 - E2 ' qde do intervalo das marcacoes
        ElseIf E2 >= 1 And E2 < fim And S2 > fim Then
            qNot2 = fim - E2 ' 5h - E1 
        ElseIf E2 >= inicio And S2 <= fim Then
            qNot2 = 24 * 60 - E2 + S2 ' horaNot - E1 + S1
        ElseIf E2 >= inicio And S2 <= 1440 And E2 < S2 Then
            qNot2 = S2 - E2
        ElseIf E2 >= inicio And S2 > fim And E2 > S2 Then
            qNot2 = 1440 - E2 + fim
        ElseIf E2 < inicio And (S2 >= inicio And S2 <= 1440) And E2 < S2 Then
            qNot2 = S2 - inicio
        ElseIf E2 < inicio And S2 <= fim Then
            qNot2 = 1440 - inicio + S2
        ElseIf E2 < inicio And S2 > fim And E2 > S2 Then
            qNot2 = 1440 - inicio + fim
        End If

        ' The result is the sum of both pairs, which still fits in a Short for any pair inside one
        ' day.
        fExtraiNoturnas = qNot1 + qNot2
    End Function


    ' Calculo do D.S.R.
    Public Sub sGeraDSR()
        Dim bDSRProporcional As Boolean

        ' On Error GoTo routes any runtime error to a message box and then to the exit label, so
        ' the recordset is still closed.
        Dim oHistorico As New Stack(Of Integer)

        On Error GoTo sGeraDSR_Error

        Dim oCartao As New o77CartaoPonto
        Dim oDiaOco As New o77DiaOcorrencia
        Dim oRsOcor As ADODB.Recordset
        Dim sOcorrencias As String = ""

        Dim sSQL As String
        Dim iQtdDias As Short
        Dim DataIniSemana, DataFimSemana As Object
        Dim d As Date
        Dim dt_Inicio As Date
        Dim dt_Fim As Date

        Dim sOcor As String = ""
        Dim iMinutos As Double ' Soma de minutos a sere descontado a ser gravada como ocorrência

        Dim iTotMarcadas As Short

        Dim cruColuna1 As ADODB.Field
        Dim cruColuna2 As ADODB.Field
        Dim cruColuna3 As ADODB.Field

        oCartao.BDClasse = HSIS.BDClasse
        SetaConexao(oCartao.BDConexao)

        ' oDiaOco is reused for every occurrence written during this run. Later writes only
        ' overwrite the fields they set, so person and competency stay fixed.
        oDiaOco.CodPessoa = REG.IUP
        oDiaOco.Competencia = REG.Competencia
        sOcorrencias = ""

        ' Single quotes in the union code are doubled so the value stays inside the SQL literal.
        sSQL = "select CodigoOcor, Quantidade, Proporcional from cpa_ocorrencia_dsr" &
            " where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"
        oRsOcor = HSIS.BDConexao.Execute(sSQL)

        ' se tiver ocorrências de DSR cadastradas, ler todas, 
        '       nesta primeira leitura montar string de ocorrências a considerar  com coma para o Select
        If oRsOcor.EOF Then GoTo sGeraDSR_Exit

        ' If the union has no rows here, the routine jumps straight to the exit and computes
        ' nothing.
        cruColuna1 = oRsOcor.Fields(0)
        cruColuna2 = oRsOcor.Fields(1)
        cruColuna3 = oRsOcor.Fields(2)
        Do While Not oRsOcor.EOF
            sOcorrencias = sOcorrencias & cruColuna1.Value & ","
            ' Each row appends its code to the list, but the quantity and proportional flag are
            ' overwritten on every row, so only the last row read decides them.
            iQtdDias = cruColuna2.Value
            If Val("" & cruColuna3.Value) = 0 Then
                bDSRProporcional = False
            Else
                bDSRProporcional = True
            End If
            oRsOcor.MoveNext()
        Loop
        ' Drops the trailing comma, so "10,12," becomes "10,12" for the SQL IN clause used by
        ' BuscaFaltasAtrasos.
        sOcorrencias = VB.Left(sOcorrencias, VB6Methods.Len6(sOcorrencias) - 1)
        ' A closing day of 0 means the calendar month of the competency. The first four characters
        ' give the year and the last two the month, and the end day comes from the month's
        ' last-day helper. Otherwise the stored period start and end are used.
        If CShort(Val(oRegParam.DiaFechamPonto & "")) = 0 Then
            dt_Inicio = VB6Methods.CDate6("01/" & VB.Right(REG.Competencia, 2) & "/" & VB.Left(REG.Competencia, 4))
            dt_Fim = VB6Methods.CDate6(oLib.CR_fUltimoDiaMes(CShort(VB.Right(REG.Competencia, 2)), CShort(VB.Left(REG.Competencia, 4))) & "/" &
                VB.Right(REG.Competencia, 2) & "/" & VB.Left(REG.Competencia, 4))
        Else
            dt_Inicio = CDate(mDataInicio)
            dt_Fim = CDate(mDataTermino)
        End If

        ' iTotMarcadas counts the days visited so far and is passed ByRef to each weekly call.
        iTotMarcadas = 0
        d = dt_Inicio
        ' Every day from start to end inclusive is visited, but only Sundays trigger work. A
        ' period ending on a Saturday therefore leaves its last week unprocessed.
        Do While d <= dt_Fim
            iTotMarcadas = iTotMarcadas + 1

            ' Domingo
            If VB6Support.Weekday6(d, vbSunday) = vbSunday Then
                ' The week is the seven days before the Sunday: a Sunday the 10th gives Sunday the
                ' 3rd to Saturday the 9th. The first week may therefore begin before dt_Inicio.
                DataFimSemana = VB6VariantMethods.DateAdd6("d", -1, d)
                ' The argument order maps the caller's iMinutos to the callee's running total
                ' Valor, and iQtdDias to the callee's threshold iMinutos. The empty sOcor is
                ' passed ByVal as the union, which the callee fills from its rows.
                DataIniSemana = VB6VariantMethods.DateAdd6("d", -7, d)
                ' Buscar soma das faltas no período
                BuscaFaltasAtrasos(DataIniSemana, DataFimSemana, sOcorrencias, iMinutos, iQtdDias, bDSRProporcional,
                            oDiaOco, oPeriodo, iTotMarcadas, dt_Fim, sOcor)
                DataIniSemana = d
                DataFimSemana = VB6VariantMethods.DateAdd6("d", 6, d)
            End If
            d = d.AddDays(1)
        Loop

sGeraDSR_Exit:
        ' This runs both on normal completion and after an error, because the error handler
        ' resumes here.
        If Not oRsOcor Is Nothing Then oRsOcor.Close()
        oRsOcor = Nothing

        Exit Sub

sGeraDSR_Error:
        ' Errors are only shown to the user. Nothing is rethrown, so the caller cannot tell that
        ' the run stopped early.
        VB6Methods.MsgBox6(Err.Number & " - " & Err.Description)
        Resume sGeraDSR_Exit
    End Sub

    'Subrotina para buscar os minutos de Faltas e Atrasos de um determinado período
    'Passa como parametro as datas de inicio e termino do período
    Private Sub BuscaFaltasAtrasos(ByVal dtOcrI As String, ByVal dtOcrF As String, ByVal sOcor As String,
                           ByRef Valor As Double, ByRef iMinutos As Integer, ByVal bDSRProporcional As Boolean,
                           ByRef oDO As o77DiaOcorrencia, ByVal oPeriodo As o77Periodo, ByRef i As Integer,
                           ByVal dtFinalApur As Date, ByVal sind As String)
        ' Valor accumulates across calls and is zeroed before every return except the ContinuaFor
        ' jump. dtOcrI and dtOcrF are date strings formatted through CR_FormatData for the active
        ' database class.
        Dim iVal As Short

        Dim Sql As New StringBuilder
        Dim rs As ADODB.Recordset
        Dim rsTemp As ADODB.Recordset
        Dim bGovernadora As Boolean = False

        Dim DiasSemana As Double
        Dim diasCorrespondentes As Double

        Dim oCartao As New o77CartaoPonto
        Dim oH As New o77Horario

        oCartao.BDClasse = HSIS.BDClasse
        Dim iValorDSR As Integer
        SetaConexao(oCartao.BDConexao)

        Sql.Clear()
        ' Joins the person's occurrences to their clock images so the week filter applies to the
        ' marked date, not to the occurrence row.
        Sql.Append("SELECT ip.Sindicato, CodOcorrencia, ValorOcorrencia FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP")
        Sql.Append(" WHERE OP.CodPessoa = " & oPessoa.CodPessoa)
        Sql.Append(" AND OP.CodPessoa = IP.CodPessoa")
        Sql.Append(" AND OP.Competencia = IP.Competencia")
        Sql.Append(" AND OP.Indice = IP.Indice")
        Sql.Append(" AND IP.DataMarcada BETWEEN " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse))
        Sql.Append(" AND " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse))
        ' sOcor is the comma list built by sGeraDSR and goes into the IN clause as is.
        Sql.Append(" AND OP.CodOcorrencia IN (" & sOcor & ")")

        rs = HSIS.BDConexao.Execute(Sql.ToString)

        If Not rs.EOF Then
            Do While Not rs.EOF
                ' garantir o sindicato da ocorrecia
                sind = "" & rs.Fields("Sindicato").Value
                ' The occurrence's own union is used when present; otherwise the person's union is
                ' used. The last row read decides the union written on the resulting occurrence.
                If sind = "" Then sind = oPessoa.CodSindicato

                Sql.Clear()
                ' Re-reads the DSR configuration for each occurrence row, and the first loop
                ' matches the row's code against it.
                Sql.Append("select CodigoOcor, SindicatoOcor, TpPessoaOcor from cpa_ocorrencia_dsr where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'")
                rsTemp = HSIS.BDConexao.Execute(Sql.ToString)

                Do While Not rsTemp.EOF
                    'Verifica se o Sindicato esta marcado como governadora
                    If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("CodigoOcor").Value And rsTemp.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And rsTemp.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                        bGovernadora = True
                        GoTo continuap
                    ElseIf oRegParam.TipoAbragOcor = 0 Then
                        ' With TipoAbragOcor 0, an entry for the person's union with type XX also
                        ' counts. With any other value, an entry with union XXX and the person's
                        ' type counts instead.
                        If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("CodigoOcor").Value And rsTemp.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And rsTemp.Fields("TpPessoaOcor").Value = "XX" Then
                            bGovernadora = True
                        End If
                    ElseIf rs.Fields("CodOcorrencia").Value = rsTemp.Fields("CodigoOcor").Value And rsTemp.Fields("SindicatoOcor").Value = "XXX" And rsTemp.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                        bGovernadora = True
                    End If

                    ' An entry with both union XXX and type XX counts whatever TipoAbragOcor is.
                    If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("CodigoOcor").Value And
                        rsTemp.Fields("SindicatoOcor").Value = "XXX" And
                        rsTemp.Fields("TpPessoaOcor").Value = "XX" Then
                        bGovernadora = True
                    End If

                    rsTemp.MoveNext()
                Loop

                'Verifica se encontra o Sindicato exceção, se o encontrar e o campo Governadora tiver como não verifica se o sindirato é igual a 
                'algum Sindicato principal
                Sql.Clear()
                ' The left join with the null test keeps only CPA_OCORRENCIA rows in the code list
                ' that have no DSR configuration row with the same code, union and type. These
                ' rows can clear a flag set above.
                Sql.Append("select a.* from CPA_OCORRENCIA a left join cpa_ocorrencia_dsr b")
                Sql.Append(" on a.Codigo=b.CodigoOcor")
                Sql.Append(" and a.Sindicato=b.SindicatoOcor")
                Sql.Append(" and a.TpPessoa=b.TpPessoaOcor")
                Sql.Append(" Where b.CodigoOcor Is Null")
                Sql.Append(" and a.Codigo in (" & sOcor & ")")
                ' The configuration recordset is closed before the variable is reused for the
                ' exception query.
                rsTemp.Close()
                rsTemp = HSIS.BDConexao.Execute(Sql.ToString)
                ' The exception rows are matched in the same order as the first loop. An exact
                ' union and type match clears the flag and stops the scan.
                Do While Not rsTemp.EOF
                    'Verifica se encontra o Sindicato exceção, se o encontrar e o campo Governadora tiver como não verifica se o sindirato é igual a 
                    'algum Sindicato principal
                    If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("Codigo").Value And
                            rsTemp.Fields("Sindicato").Value = oPessoa.CodSindicato And
                            rsTemp.Fields("TpPessoa").Value = oPessoa.TpPes Then
                        bGovernadora = False
                        Exit Do
                    ElseIf oRegParam.TipoAbragOcor = 0 Then
                        If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("Codigo").Value And
                                rsTemp.Fields("Sindicato").Value = oPessoa.CodSindicato And
                                rsTemp.Fields("TpPessoa").Value = "XX" Then
                            bGovernadora = False
                        End If
                    ElseIf rs.Fields("CodOcorrencia").Value = rsTemp.Fields("Codigo").Value And
                            rsTemp.Fields("Sindicato").Value = "XXX" And
                            rsTemp.Fields("TpPessoa").Value = oPessoa.TpPes Then
                        bGovernadora = False
                    End If

                    If rs.Fields("CodOcorrencia").Value = rsTemp.Fields("Codigo").Value And
                            rsTemp.Fields("Sindicato").Value = "XXX" And
                            rsTemp.Fields("TpPessoa").Value = "XX" Then
                        bGovernadora = False
                    End If
                    rsTemp.MoveNext()
                Loop

continuap:
                ' Reached both after the exception scan and from the GoTo above, and both paths
                ' leave rsTemp open, so it is closed here.
                rsTemp.Close()
                ' The flag is reset only when set, which is enough because it starts each row as
                ' False either way.
                If bGovernadora Then
                    bGovernadora = False
                    Valor = Valor + rs.Fields("ValorOcorrencia").Value
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Close()

        ' The total must strictly exceed the threshold. With a threshold of 60, exactly 60 minutes
        ' writes nothing but still resets the total below.
        If Valor > iMinutos Then
            If Not bDSRProporcional Then
                ' The occurrence is indexed on the day after the week's end, the Sunday that
                ' triggered the call.
                oDO.Indice = oPeriodo.GetIndice(VB6VariantMethods.DateAdd6("d", 1, dtOcrF)) ' indice ocorrencia

                ' Item 6 of the person's schedule group is converted from hundredths to minutes
                ' and becomes the value of one lost rest day.
                iValorDSR = fConvCents2Min(oModObj.CR_f77GetInformacaoGrupoHorario(P_EmpHorar, VB6SpecialMethods.ByVal6(oPessoa.Horario.CodGrupo), 6))
                oDO.ValorOcorrencia = iValorDSR

                oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
                oDO.Sindicato = sind
                oDO.TpPessoa = oPessoa.TpPes

                oCartao.GravaOcorrencia(oDO, 0)

                ' Holiday losses are added only when fVerifica602Habilitada returns 0 for the
                ' person's union and type.
                If fVerifica602Habilitada(oPessoa.CodSindicato, oPessoa.TpPes) = 0 Then

                    Sql.Clear()
                    ' Looks for a situation 2 record that starts or ends inside the week. Only the
                    ' first row returned is used to narrow the range.
                    Sql.Append("select sitDatainicio, sitDataFim from SITUACAO_PESSOA")
                    Sql.Append(" Where sitCodPessoa = " & oPessoa.CodPessoa)
                    Sql.Append(" and ((sitDataInicio >= " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse))
                    Sql.Append(" and sitDataInicio <= " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse) & ")")
                    Sql.Append(" or (sitDataFim >= " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse))
                    Sql.Append(" and sitDataFim <= " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse) & "))")
                    Sql.Append(" and sitCodSituacao = 2")
                    rs = HSIS.BDConexao.Execute(Sql.ToString)
                    If Not rs.EOF Then
                        ' A start inside the week ends the range at that start. The end test then
                        ' uses the already shortened dtOcrF, so the order of these two checks
                        ' matters.
                        If (rs.Fields("sitDatainicio").Value >= VB6Methods.CDate6(dtOcrI) And rs.Fields("sitDatainicio").Value <= VB6Methods.CDate6(dtOcrF)) Then
                            dtOcrF = rs.Fields("sitDatainicio").Value
                        End If
                        If (rs.Fields("sitDataFim").Value >= VB6Methods.CDate6(dtOcrI) And rs.Fields("sitDataFim").Value <= VB6Methods.CDate6(dtOcrF)) Then
                            dtOcrI = rs.Fields("sitDataFim").Value
                        End If
                    End If

                    Sql.Clear()
                    ' Counts schedule calendar days of type 2 for the person's schedule in the
                    ' range, and the count goes into iVal.
                    Sql.Append("SELECT Count(HC.Dia) AS Soma FROM RGL_HORARIO_CALENDARIO HC,RGL_HORARIO H,EMPRESA_DESCRITOR")
                    Sql.Append(" WHERE HC.CodEmpresa=H.CodEmpresa")
                    Sql.Append(" AND HC.CodGrupo=H.CodGrupo")
                    Sql.Append(" AND HC.CodEmpresa=dcrCodEmpHorar")
                    Sql.Append(" AND dcrCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'")
                    Sql.Append(" AND H.CodHorario='" & Replace(oPessoa.Horario.CodHorario, "'", "''") & "'")
                    Sql.Append(" AND HC.Dia BETWEEN " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse))
                    Sql.Append(" AND " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse))
                    Sql.Append(" AND HC.TipoOcorrencia=2")
                    rs.Close()
                    rs = HSIS.BDConexao.Execute(Sql.ToString)
                    If Not rs.EOF Then
                        If Not IsDBNull(rs.Fields("soma").Value) Then
                            iVal = Val(rs.Fields("soma").Value)
                        End If
                    End If

                    ' Adds the branch calendar's type 2 days. Only this query is also capped at
                    ' the apuration end date dtFinalApur.
                    Sql.Clear()
                    Sql.Append("select COUNT(CodEmpresa) as Tot from FILIAL_CALENDARIO")
                    Sql.Append(" where CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'")
                    Sql.Append(" and NroFilial = " & oPessoa.NroFilial)
                    Sql.Append(" AND Dia BETWEEN " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse))
                    Sql.Append(" AND " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse))
                    Sql.Append(" AND Dia <= " & oLib.CR_FormatData(dtFinalApur, HSIS.BDClasse))
                    Sql.Append(" AND TipoOcorrencia = 2")
                    rs.Close()
                    rs = HSIS.BDConexao.Execute(Sql.ToString)

                    If Not rs.EOF Then
                        If Not IsDBNull(rs.Fields("Tot").Value) Then
                            iVal = iVal + Val(rs.Fields("Tot").Value)
                        End If
                    End If
                    rs.Close()

                    ' Example: a DSR value of 440 with one schedule holiday and one branch holiday
                    ' writes 440 * 2 = 880. Index, union and type carry over from the previous
                    ' write.
                    If iVal > 0 Then
                        oDO.ValorOcorrencia = iValorDSR * iVal

                        oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidasFeriado
                        oCartao.GravaOcorrencia(oDO, 0)
                    End If

                End If

            Else

                ' nova estrutura com data
                oH = oCadHor.BuscaHorario(REG.CodEmpresa, REG.CodHorario)
                ' Proportional mode takes the schedule from REG rather than from oPessoa. Its
                ' daily load and DSR value drive the calculation.
                DiasSemana = oH.CHDiaria

                ' With no daily load or no DSR value, the jump skips both the write and the reset,
                ' so the total carries into the next Sunday's call.
                If DiasSemana = 0 OrElse oH.ValorDSR = 0 Then
                    GoTo ContinuaFor
                End If
                ' calculo DSR
                Dim sCH() As String = Split(oCadHor.ConvInt2Hora(DiasSemana, ":"), ":")
                ' The daily load is split into hours and minutes and recombined as hours. If the
                ' string is "08:00", the divisor is 8, and a total of 120 with a DSR value of 440
                ' gives 440 * (120 / 8) = 6600.
                diasCorrespondentes = oH.ValorDSR * (Valor / (Val(sCH(0)) + Val(sCH(1)) / 60))

                oDO.Indice = oPeriodo.GetIndice(VB6VariantMethods.DateAdd6("d", 1, dtOcrF)) ' indice ocorrencia

                oDO.ValorOcorrencia = diasCorrespondentes
                oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas

                oDO.TpPessoa = oPessoa.TpPes
                oDO.Sindicato = sind
                oCartao.GravaOcorrencia(oDO, 0)
            End If
            ' The total is cleared after a write so the next week starts from zero.
            Valor = 0
            Exit Sub
        End If
        ' Below or at the threshold, the total is also cleared, so weeks never add up together.
        Valor = 0
ContinuaFor:
    End Sub
End Class
