' Computes interjornada (rest between workdays) occurrences for the person in oPessoa. It reads
' the person's punch records for the current competencia, plus previous-month rows from the day
' before the period start. sGeraInterjornada walks the days in ascending order, pairs each day's
' first entry with the previous day's last exit, and records the minutes short of 660 (11 hours)
' as an interjornada occurrence. sGeraInterjornadaEQUILIBRIO walks the days in descending order;
' for each day carrying occurrence code 3, it rewrites or removes a delay occurrence from the gap
' to the prior day's last exit. Both read the class members REG, DPP, oCadHor and oPessoa, and
' write through an o77CartaoPonto attached to the login connection.
Option Strict Off
Option Explicit On
Imports VBLibrary
Partial Class o77Processamento

    '    Registro

    Private Sub sGeraInterjornadaEQUILIBRIO()
        ' Joins punch images with their occurrence rows, so a day with several occurrences appears
        ' once per occurrence. Only rows with CodOcorrencia 3 become the reference day whose entry
        ' is compared with the exit of the calendar day before it.
        Dim rsOcor As ADODB.Recordset
        Dim oPeriodo As o77Periodo
        Dim intMinSaida As Short
        Dim intMinEntrada As Short
        ' Holds the ValorOcorrencia of the last code-3 row and is carried to the earlier day's
        ' row, where it is subtracted from the raw gap.
        Dim intValorOcor As Short
        Dim intIntervalo As Short
        Dim intResposta As Short

        On Error GoTo Trata_Erro

        Dim oDiaOcorrencia As New o77DiaOcorrencia
        Dim oCartaoPonto As New o77CartaoPonto
        Dim strSELECT As String
        Dim strFROM As String
        Dim strDtAnterior As String = ""
        Dim lngCompAnterior As Integer
        Dim dtInicio As Object
        Dim lngMesAnoAnterior As Integer
        ' Date text of the last code-3 row; empty until one is seen, so earlier rows cannot
        ' satisfy the pairing test.
        Dim strDtAtual As String = ""
        Dim intIndice As Short

        strFROM = " FROM CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, FILIAL,PESSOA_FISICA, CPA_OCORRENCIA_PONTO,"

        strSELECT = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada, T1Entrada, T2Entrada, "

        oPeriodo = New o77Periodo

        ' dtInicio is the day before the first period day; dtFim is the YYYYMM of the month before
        ' the month of the last period day.
        dtInicio = VB6VariantMethods.DateAdd6("d", -1, DPP(REG.IndInicio).Data)
        Dim dtFim As Object = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, DPP(REG.IndFim).Data), "YYYYMM", 0, 0)

        strSELECT = strSELECT & "T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, CPA_OCORRENCIA_PONTO.Competencia, CodHorario, Ciclo, CPA_OCORRENCIA_PONTO.indice, "
        strSELECT = strSELECT & "CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_OCORRENCIA_PONTO.ValorOcorrencia"

        strFROM = strFROM & " PESSOA_FUNC, Lotacao, Empresa"

        strFROM = strFROM & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"      ' definindo amarraçao das tabelas no CPA

        strFROM = strFROM & " And  CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
        'Inclui a Lotacao (Objetivo: Obter a empresa/obra)
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
        strFROM = strFROM & " And PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
        strFROM = strFROM & " And PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
        strFROM = strFROM & " And FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"


        strFROM = strFROM & " And CPA_IMAGEM_PONTO.CodPessoa = CPA_OCORRENCIA_PONTO.CodPessoa"
        strFROM = strFROM & " And CPA_IMAGEM_PONTO.Competencia = CPA_OCORRENCIA_PONTO.Competencia"
        strFROM = strFROM & " And CPA_IMAGEM_PONTO.Indice = CPA_OCORRENCIA_PONTO.Indice"

        'DO MES ANTERIOR AO ATUAL
        strFROM = strFROM & " And ((CPA_OCORRENCIA_PONTO.Competencia= " & dtFim
        ' Previous-month rows are limited to DataMarcada from dtInicio onward, so the day just
        ' before the period can still pair with the first day. All rows of REG.Competencia pass
        ' through the OR branch.
        strFROM = strFROM & " And DataMarcada>= " & CR77Lib.oLib.CR_fFormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & ") "
        'DO MES ATUAL
        strFROM = strFROM & " Or CPA_OCORRENCIA_PONTO.Competencia= " & REG.Competencia & ")"

        ' Single quotes are doubled so the company codes stay inside their SQL string literals.
        strFROM = strFROM & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        strFROM = strFROM & " AND LOTACAO.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"

        strFROM = strFROM & " and CPA_IMAGEM_PONTO.CodPessoa = " & oPessoa.CodPessoa

        ' Descending order makes each row the earlier day relative to the code-3 row read before
        ' it, which the loop relies on.
        strFROM = strFROM & " order by DataMarcada desc"

        rsOcor = CR77LibLogin.HSIS.BDConexao.Execute(strSELECT & strFROM, , 0)

        ' No punch rows for the person means nothing to evaluate; Sai only closes the recordset.
        If rsOcor.EOF = True Then GoTo Sai

        intIndice = 0

        oCartaoPonto.BDClasse = CR77LibLogin.HSIS.BDClasse
        ' Gives oCartaoPonto the login database class and connection before any GravaOcorrencia or
        ' RemoveOcorrencia call.
        CR77LibLogin.SetaConexao(oCartaoPonto.BDConexao)

        ' Defaults for the occurrence record. CodPessoa and Competencia are replaced with each
        ' code-3 row's values, so writes go to that row's competencia.
        oDiaOcorrencia.CodPessoa = REG.IUP
        oDiaOcorrencia.Competencia = REG.Competencia
        oDiaOcorrencia.Sindicato = REG.Sindicato
        oDiaOcorrencia.TpPessoa = REG.TpPes

        Do While rsOcor.EOF = False

            ' Builds the day after this row as text. The comparison with strDtAtual is a string
            ' comparison between a short-date string and CStr of the field, and it holds when this
            ' row is the calendar day just before the last code-3 day.
            strDtAnterior = CDate(rsOcor.Fields("DataMarcada").Value).AddDays(1).ToShortDateString()
            If strDtAtual = strDtAnterior Then

                intMinSaida = 0
                ' Last exit of the earlier day: the first non-"0000" value, checked from T6Saida
                ' down to T1Saida, with TESaida between T4Saida and T2Saida.
                If rsOcor.Fields("T6Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T6Saida").Value)
                ElseIf rsOcor.Fields("T5Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T5Saida").Value)
                ElseIf rsOcor.Fields("T4Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T4Saida").Value)
                ElseIf rsOcor.Fields("TESaida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("TESaida").Value)
                ElseIf rsOcor.Fields("T2Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T2Saida").Value)
                ElseIf rsOcor.Fields("T1Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Saida").Value)
                End If

                ' A zero exit or entry means the punch is missing, so no gap is measured.
                If intMinSaida <> 0 AndAlso intMinEntrada <> 0 Then

                    ' With values in minutes of the day, an exit later than the next entry means
                    ' the gap spans midnight. For example, exit 1320 and entry 580 give 1440 -
                    ' 1320 + 580 = 700, minus intValorOcor.
                    If intMinSaida > intMinEntrada Then
                        intIntervalo = 1440 - intMinSaida + intMinEntrada - intValorOcor
                    Else
                        intIntervalo = intMinEntrada - intMinSaida - intValorOcor
                    End If

                    'uma batida de entrada e saida deve possuir um intervalo minimo de 660 minutos, 11 horas
                    If intIntervalo <= 660 And intIntervalo > 0 Then
                        ' The new value is intValorOcor - (660 - intIntervalo), which simplifies
                        ' to the raw gap minus 660. For example, a raw gap of 700 with
                        ' intValorOcor 100 gives an interval of 600 and a value of 40.
                        oDiaOcorrencia.Indice = intIndice
                        oDiaOcorrencia.CodOcorrencia = crEnumOcorrenciaPonto.crHorasAtraso
                        oDiaOcorrencia.ValorOcorrencia = CShort(intValorOcor - (660 - intIntervalo))

                        'Se zerar ou ficar negativo, apaga a ocorrência
                        If oDiaOcorrencia.ValorOcorrencia <= 0 Then
                            ' A zero or negative result deletes the delay occurrence on the
                            ' reference day's index instead of storing it.
                            oCartaoPonto.RemoveOcorrencia(oDiaOcorrencia)
                        Else
                            oCartaoPonto.GravaOcorrencia(oDiaOcorrencia, 0)
                        End If

                    End If
                End If

            End If

            ' A code-3 row becomes the new reference day. Its entry, index and occurrence value
            ' wait for the next earlier-day row.
            If rsOcor.Fields("CodOcorrencia").Value = 3 Then
                intValorOcor = CShort(rsOcor.Fields("ValorOcorrencia").Value)
                strDtAtual = CStr(rsOcor.Fields("DataMarcada").Value)
                intIndice = rsOcor.Fields("Indice").Value
                lngCompAnterior = rsOcor.Fields("Competencia").Value
                lngMesAnoAnterior = rsOcor.Fields("CodPessoa").Value
                oDiaOcorrencia.CodPessoa = rsOcor.Fields("CodPessoa").Value
                oDiaOcorrencia.Competencia = rsOcor.Fields("Competencia").Value

                ' Later checks overwrite earlier ones, so T1Entrada takes precedence, then
                ' T1Saida, then T2Entrada. If all are "0000", the entry stays zero and the rest
                ' check is skipped.
                intMinEntrada = 0
                If rsOcor.Fields("T2Entrada").Value <> "0000" Then
                    intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T2Entrada").Value)
                End If
                If rsOcor.Fields("T1Saida").Value <> "0000" Then
                    intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Saida").Value)
                End If

                If rsOcor.Fields("T1Entrada").Value <> "0000" Then
                    intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Entrada").Value)
                End If

                'Pegar a última batida de saída do dia
                'Se não teve batida de saída, ignore o 0000
                intMinSaida = 0
                If rsOcor.Fields("T6Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T6Saida").Value)
                ElseIf rsOcor.Fields("T5Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T5Saida").Value)
                ElseIf rsOcor.Fields("T4Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T4Saida").Value)
                ElseIf rsOcor.Fields("TESaida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("TESaida").Value)
                ElseIf rsOcor.Fields("T2Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T2Saida").Value)
                ElseIf rsOcor.Fields("T1Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Saida").Value)
                End If

                'ZERA CONTADOR DE MINUTOS DA INTERJORNADA
                intIntervalo = 0
            End If

            ' Every row advances once, whether or not it matched or carried code 3.
            rsOcor.MoveNext()
        Loop

Sai:
        ' Errors are ignored here so that closing the recordset cannot jump back into Trata_Erro.
        On Error Resume Next
        If Not rsOcor Is Nothing Then
            If rsOcor.State <> ADODB.ObjectStateEnum.adStateClosed Then rsOcor.Close()
        End If
        Exit Sub

Trata_Erro:
        ' The user's answer from the error dialog decides the path: 5 resumes at the statement
        ' after the failing one, and anything else leaves through Sai.
        intResposta = CShort(CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sGeraInterjornadaEQUILIBRIO", 0))
        If intResposta = 5 Then
            Resume Next
        End If
        Resume Sai
        Resume

    End Sub

    Private Sub sGeraInterjornada()
        ' Walks the person's entry days in ascending order. For each day that follows the previous
        ' row by zero or one calendar day, it measures from the previous row's last exit to this
        ' row's T1Entrada. A gap between 1 and 659 minutes records 660 minus the gap as an
        ' interjornada occurrence, unless the day already has an abono.
        Dim rsOcor As ADODB.Recordset
        Dim oPeriodo As o77Periodo
        Dim intMinSaida As Short
        Dim intMinEntrada As Short
        Dim intIntervalo As Short
        Dim intResposta As Short

        On Error GoTo Trata_Erro

        Dim oDiaOcorrencia As New o77DiaOcorrencia
        Dim oCartaoPonto As New o77CartaoPonto
        Dim strSELECT As String
        Dim strFROM As String
        Dim lngCompAnterior As Integer
        Dim intIndice As Short
        Dim dtInicio As Object
        ' Zero until the first row has been handled, so the first row is never paired with
        ' anything.
        Dim w As Short
        Dim strDtAtual As String = ""
        ' True when the stored last exit is earlier on the clock than that day's entry, meaning
        ' the exit fell after midnight.
        Dim ant As Boolean
        Dim lngCodPessoa As Integer

        strFROM = " FROM CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, FILIAL,PESSOA_FISICA,"

        strSELECT = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, CPA_IMAGEM_PONTO.cracha, DataMarcada, T1Entrada, "

        oPeriodo = New o77Periodo

        dtInicio = VB6VariantMethods.DateAdd6("d", -1, DPP(REG.IndInicio).Data)
        Dim dtFim As Object = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, DPP(REG.IndFim).Data), "YYYYMM", 0, 0)

        ' Unlike the other query, this one has no occurrence join, so each punch day is one row.
        ' Competencia and Indice are unqualified column names.
        strSELECT = strSELECT & "T6Saida, T5Saida, T4Saida, TESaida, T2Saida, T1Saida, Competencia, CodHorario, Ciclo, indice "

        strFROM = strFROM & " PESSOA_FUNC, Lotacao, Empresa"

        strFROM = strFROM & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"      ' definindo amarraçao das tabelas no CPA

        strFROM = strFROM & " And  CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
        'Inclui a Lotacao (Objetivo: Obter a empresa/obra)
        strFROM = strFROM & " And MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
        strFROM = strFROM & " And PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
        strFROM = strFROM & " And PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
        strFROM = strFROM & " And FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"

        'DO MES ANTERIOR AO ATUAL
        strFROM = strFROM & " And ((Competencia= " & dtFim
        strFROM = strFROM & " And DataMarcada>= " & CR77Lib.oLib.CR_fFormatData(CStr(dtInicio), CR77LibLogin.HSIS.BDClasse) & ") "
        'DO MES ATUAL
        strFROM = strFROM & " Or Competencia= " & REG.Competencia & ")"

        'Verificar apenas as batidas de entrada
        strFROM = strFROM & " And T1Entrada <> '0000'"
        ' Only days with a first entry punch are read, so every row has a usable T1Entrada.
        strFROM = strFROM & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        strFROM = strFROM & " AND LOTACAO.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"

        strFROM = strFROM & " and CPA_IMAGEM_PONTO.CodPessoa = " & oPessoa.CodPessoa

        ' Ascending by competencia then date, so each row is compared with the day before it.
        ' Previous-month rows sort first.
        strFROM = strFROM & " order by Competencia, DataMarcada"

        rsOcor = CR77LibLogin.HSIS.BDConexao.Execute(strSELECT & strFROM, , 0)

        If rsOcor.EOF = True Then GoTo Sai

        w = 0
        lngCodPessoa = 0

        oCartaoPonto.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCartaoPonto.BDConexao)

        oDiaOcorrencia.CodPessoa = REG.IUP
        oDiaOcorrencia.Competencia = REG.Competencia
        oDiaOcorrencia.Sindicato = REG.Sindicato
        oDiaOcorrencia.TpPessoa = REG.TpPes

        Do While rsOcor.EOF = False

            'Primeiro registro lido da pessoa
            If lngCodPessoa <> rsOcor.Fields("CodPessoa").Value Then

                ' On the first row for a person, all carried state is seeded from that row. The
                ' query filters a single CodPessoa, so this branch runs only at the start.
                strDtAtual = CStr(rsOcor.Fields("DataMarcada").Value)
                intIndice = rsOcor.Fields("Indice").Value
                lngCompAnterior = rsOcor.Fields("Competencia").Value
                lngCodPessoa = rsOcor.Fields("CodPessoa").Value

                intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Entrada").Value)

                intMinSaida = 0
                If rsOcor.Fields("T6Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T6Saida").Value)
                ElseIf rsOcor.Fields("T5Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T5Saida").Value)
                ElseIf rsOcor.Fields("T4Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T4Saida").Value)
                ElseIf rsOcor.Fields("TESaida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("TESaida").Value)
                ElseIf rsOcor.Fields("T2Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T2Saida").Value)
                ElseIf rsOcor.Fields("T1Saida").Value <> "0000" Then
                    intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Saida").Value)
                End If

                'ZERA CONTADOR DE MINUTOS DA INTERJORNADA
                intIntervalo = 0

                If intMinSaida < intMinEntrada Then
                    ant = True
                Else
                    ant = False
                End If

            End If

            ' Pairs the row with the stored day when that day is yesterday or the same date, and
            ' only after at least one row has been handled.
            If (CDate(strDtAtual) = VB6VariantMethods.DateAdd6("d", -1, rsOcor.Fields("DataMarcada").Value) Or strDtAtual = rsOcor.Fields("DataMarcada").Value) And w > 0 Then

                intIndice = rsOcor.Fields("Indice").Value

                ' Today's first entry is the end of the rest period.
                intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Entrada").Value)
                'ZERA VARIAVEL HORAXTRABALHO
                intIntervalo = 0

                ' Without an exit or an entry the rest cannot be measured, and nothing is written.
                If intMinSaida <> 0 AndAlso intMinEntrada <> 0 Then

                    'Correção Primeira Batida de Entrada(dia+2) - Última Batida de Saída(dia+1)
                    If CDate(strDtAtual) = VB6VariantMethods.DateAdd6("d", -1, rsOcor.Fields("DataMarcada").Value) And ant = False Then
                        ' Used when yesterday's exit did not pass midnight. For example, exit 1380
                        ' and entry 420 give 1440 - 1380 + 420 = 480, which is recorded as 180. If
                        ' ant is true (exit 120, entry 600), the plain difference 480 is used
                        ' instead.
                        intIntervalo = 1440 - intMinSaida + intMinEntrada
                    Else
                        intIntervalo = intMinEntrada - intMinSaida
                    End If

                    'SE AS HORAS TRABALHADAS, INFLUENCIAR NOS 11 HORAS
                    If intIntervalo < 660 And intIntervalo > 0 Then

                        ' An abonada occurrence on this day's index suppresses the interjornada
                        ' record. The lookup uses REG.Competencia even for previous-month rows.
                        If Not (oCartaoPonto.TemOcorrenciaAbonada(REG.IUP, REG.Competencia, CShort(rsOcor.Fields("Indice").Value))) Then
                            oDiaOcorrencia.Indice = rsOcor.Fields("Indice").Value
                            ' The shortfall to 11 hours is stored. Occurrences keep
                            ' REG.Competencia, because oDiaOcorrencia.Competencia is never changed
                            ' in this method.
                            oDiaOcorrencia.ValorOcorrencia = CShort(660 - intIntervalo)
                            oDiaOcorrencia.CodOcorrencia = crEnumOcorrenciaPonto.crHorasInterjornada
                            oCartaoPonto.GravaOcorrencia(oDiaOcorrencia, 0)
                        Else
                            intIntervalo = 0
                        End If
                    Else
                        intIntervalo = 0
                    End If
                End If

            Else
                ' For a non-consecutive day, only the entry is refreshed; the exit and date are
                ' replaced below for the next comparison.
                intMinEntrada = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Entrada").Value)
            End If

            ' From here on, rows are eligible for pairing.
            w = 1
            ' PEGA HORA SAIDA ATUAL
            intMinSaida = 0
            ' This row's last exit, checked from T6Saida down to T1Saida, becomes the start of the
            ' next rest period.
            If rsOcor.Fields("T6Saida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T6Saida").Value)
            ElseIf rsOcor.Fields("T5Saida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T5Saida").Value)
            ElseIf rsOcor.Fields("T4Saida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T4Saida").Value)
            ElseIf rsOcor.Fields("TESaida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("TESaida").Value)
            ElseIf rsOcor.Fields("T2Saida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T2Saida").Value)
            ElseIf rsOcor.Fields("T1Saida").Value <> "0000" Then
                intMinSaida = oCadHor.ConvHora2Inteiro(rsOcor.Fields("T1Saida").Value)
            End If
            intIndice = rsOcor.Fields("Indice").Value
            ' Records whether this row's exit crossed midnight, which selects the formula for the
            ' next day.
            If intMinSaida < intMinEntrada Then
                ant = True
            Else
                ant = False
            End If

            'GUARDA DIA ANTERIOR
            strDtAtual = rsOcor.Fields("DataMarcada").Value

            ' Every row advances once, so each day is compared only with the row directly before
            ' it.
            rsOcor.MoveNext()
        Loop

Sai:
        On Error Resume Next
        If Not rsOcor Is Nothing Then
            If rsOcor.State <> ADODB.ObjectStateEnum.adStateClosed Then rsOcor.Close()
        End If
        Exit Sub

Trata_Erro:
        ' The user's answer from the error dialog decides the path: 5 resumes after the failing
        ' statement, and any other answer closes the recordset and leaves.
        intResposta = CShort(CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sGeraInterjornada", 0))
        If intResposta = 5 Then
            Resume Next
        End If
        Resume Sai
        Resume

    End Sub

End Class
