' Loads the day-by-day schedule and union history for one person into the 32 DPP day slots, then
' turns confirmed typed punches into TR3 records. sCarregaHistorico first calls sLimpaHHs to empty
' HHs, then adds one schedule to HHs for each history record, so a slot's HHsPtr value j points to
' HHs item j. sCarregaHistoricoSindicato stamps union codes onto the same slots in the same way.
' fSaidaDiaSeguinte reads a slot's exit and entry minutes to decide whether a punch belongs to the
' previous day. Load failures set mInterrompe to 1 to stop the run.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class o77Processamento

    'Variavel de estrutura de resumo de ponto.
    'Variaveis de apoio para desfazer marcações digitadas, executar apenas 1 vez.

    Private Function fSaidaDiaSeguinte(ByRef pHorario As o77Horario, ByVal pPtr As Short, ByVal pMarca As Short) As Boolean
        'Variavel para calculo do intervalo de intrajornada.
        Dim vInterjornada As Short
        'Variavel para calculo da data de refência para a marcação a ser processada.
        Dim vDiaAberto As Short
        Dim vUsaS2 As Short

        ' Times here are minutes from midnight on a 1440 scale. When TurnoUnico is nonzero the
        ' day's last exit is S1; otherwise it is S2.
        If pHorario.TurnoUnico = 0 Then
            vUsaS2 = DPP(pPtr).S2
        Else
            vUsaS2 = DPP(pPtr).S1
        End If

        'Calculo da data de referência.
        If pHorario.Interjornada = 0 Then
            ' With no fixed interjornada, the gap runs from the last exit to the first entry E1
            ' and is halved. When the exit is later than E1, the gap crosses midnight. Example: S2
            ' = 1320 and E1 = 480 give (120 + 480) / 2 = 300.
            If vUsaS2 > DPP(pPtr).E1 Then
                vInterjornada = ((1440 - vUsaS2) + DPP(pPtr).E1) / 2
            Else
                vInterjornada = (DPP(pPtr).E1 - vUsaS2) / 2
            End If
        Else
            ' A configured interjornada is simply halved. Storing the quotient in a Short rounds
            ' any half minute to a whole number.
            vInterjornada = pHorario.Interjornada / 2
        End If

        ' The cut-off is the exit plus half the rest. Continuing the example, 1320 + 300 = 1620,
        ' which wraps to 180. A sum of exactly 1440 is not wrapped.
        vDiaAberto = vUsaS2 + vInterjornada
        If vDiaAberto > 1440 Then vDiaAberto = vDiaAberto - 1440

        ' With a cut-off of 180, a punch at 120 returns True and a punch at 200 returns False.
        If pMarca < vDiaAberto Then
            'Se a marcacao foi feita ate 'diaaberto' desacumula o dia, logo, marcacao e do dia anterior
            fSaidaDiaSeguinte = True
        Else
            fSaidaDiaSeguinte = False
        End If

    End Function

    ''' <summary>
    ''' Fills HHs with one schedule per history record and points every DPP slot at the schedule in
    ''' force. HHs is emptied first so that its numbering starts at 1 and matches the record counter
    ''' j.
    ''' </summary>
    Private Sub sCarregaHistorico()

        On Error GoTo TrataErro

        Dim mHHs As o77HistoricoHorario
        Dim Res As Collection
        Dim mHorarioAtu As o77Horario
        Dim i As Short
        Dim j As Short
        Dim vPos As Short
        'nas situacoes em que o processamento for posterior a movimentacao
        'em que foi alterado o horario, e necessario verificar se a data de
        'termino e superior, ja que e mexido no historico somente se a data
        'de efetivo for antes da data de termino do periodo

        Dim oHHs As o77CadHistoricoHorario
        oHHs = New o77CadHistoricoHorario
        Res = New Collection
        'inicializa as ocorrencias fixas para o perido, retirando as variaveis
        Call sLimpaHHs()

        With oHHs
            .BDClasse = mTipoBanco
            .BDConexao = mCnx
            ' For one specific customer ID the search end moves one day past mDataTermino. All
            ' other customers search up to mDataTermino.
            If CR77LibLogin.HSIS.CustomID = "CST0095" Then
                '*** 16/01/2014 - Tarefa: 7972 - Adiciona Intervalo ***

                Res = .BuscaIntervalo(REG.IUP, DateAdd6("d", 1, mDataTermino))
            Else
                Res = .BuscaIntervalo(REG.IUP, mDataTermino)
            End If
        End With

        ' With no history, the person's current schedule becomes HHs item 1. Every slot points to
        ' it, with TipoHorario 0.
        If Res.Count = 0 Then
            mHorarioAtu = oCadHor.BuscaHorario(REG.CodEmpresa, REG.CodHorario)
            HHs.Add(mHorarioAtu)
            For i = 1 To 32
                DPP(i).HHsPtr = 1
                DPP(i).TipoHorario = 0 'nenhum (Var1.Ver)
            Next
        Else
            j = 0
            For Each mHHs In Res 'cria somente 1 por vez na memoria
                j = j + 1
                mHorarioAtu = oCadHor.BuscaHorario(REG.CodEmpresa, mHHs.CodHorario)
                HHs.Add(mHorarioAtu)
                ' An empty CodHorario from BuscaHorario means the schedule is not registered. The
                ' message is written unless the command line contains /S, and the run stops. By
                ' then the empty schedule has already been added to HHs.
                If mHorarioAtu.CodHorario = "" Then
                    If InStr(CR77Lib.gsCommand, "/S") = 0 Then
                        oResPto.CR_GravaTexto("* Horário " + mHHs.CodHorario + " não cadastrado no Ponto, Processo Cancelado.")
                    End If
                    mInterrompe = 1
                    Exit Sub 'sem horario cadastrado, processo encerra p/ todos registros
                End If

                ' GetIndice maps the change date to a day slot, and returns -9999 on failure. The
                ' failure is reported both to the log and, in interactive runs, on screen.
                vPos = oPeriodo.GetIndice(mHHs.DataAlteracao)

                If vPos = -9999 Then
                    'erro na captura do indice
                    If InStr(CR77Lib.gsCommand, "/S") = 0 Then
                        oResPto.CR_GravaTexto("Erro na carga do histórico, data de referência: " & mHHs.DataAlteracao)
                    End If
                    If (L_Main.bProcessamentoAutomatico = False) Then
                        MsgBox6("Erro na carga do histórico, data de referência: " & mHHs.DataAlteracao & vbNewLine & "Matricula: " & REG.Matricula)
                    End If
                    mInterrompe = 1
                    Exit Sub 'sem horario cadastrado, processo encerra p/ todos registros
                Else
                    'atualização do array que controla o processamento
                    If vPos <= 0 Then
                        vPos = 1
                    ElseIf j = 1 Then
                        vPos = 1
                    End If

                    ' A change dated before the period (index 0 or less) starts at slot 1. The
                    ' first record always starts at slot 1, so no slot is left without a schedule.
                    ' Each record then overwrites the slots from its start through 32, so the
                    ' outcome depends on the collection's order. Example: records starting at
                    ' slots 1 and 10 leave slots 1 to 9 with pointer 1 and slots 10 to 32 with
                    ' pointer 2.
                    For i = vPos To 32
                        DPP(i).HHsPtr = j
                        DPP(i).TipoHorario = mHHs.TipoHorario
                        DoEvents6()
                    Next
                End If
            Next
        End If

        oHHs = Nothing
        Res = Nothing

        Exit Sub

' Any runtime error from the query or the lookups lands here. Entries already added to HHs and
' values already written to DPP stay as they are.
TrataErro:
        If (L_Main.bProcessamentoAutomatico = False) Then
            MsgBox6(Err.Description)
        End If
        ' After the message is closed, processing stops for all records.
        mInterrompe = 1
        Exit Sub

    End Sub

    ''' <summary>
    ''' Uses the same pattern as sCarregaHistorico, but for the union code. All slots are cleared
    ''' first. With no history every slot gets REG.Sindicato; otherwise each record's CodSindicato
    ''' is stamped from its start slot through 32. An unknown union code does not stop the run; only
    ''' a failed date index does.
    ''' </summary>
    Private Sub sCarregaHistoricoSindicato()

        On Error GoTo TrataErro

        Dim mSindicato As o77HistoricoSindicato
        Dim Res As Collection
        Dim i As Short
        Dim j As Short
        Dim vPos As Short
        'nas situacoes em que o processamento for posterior a movimentacao
        'em que foi alterado o horario, e necessario verificar se a data de
        'termino e superior, ja que e mexido no historico somente se a data
        'de efetivo for antes da data de termino do periodo

        Dim oHSs As o77CadHistoricoSindicato
        oHSs = New o77CadHistoricoSindicato
        Res = New Collection
        'inicializa as ocorrencias fixas para o perido, retirando as variaveis
        For i = 1 To 32
            DPP(i).Sindicato = ""
        Next

        With oHSs
            .BDClasse = mTipoBanco
            .BDConexao = mCnx
            If CR77LibLogin.HSIS.CustomID = "CST0095" Then
                '*** 16/01/2014 - Tarefa: 7972 - Adiciona Intervalo ***
                Res = .BuscaIntervalo(REG.IUP, DateAdd6("d", 1, mDataTermino))
            Else
                Res = .BuscaIntervalo(REG.IUP, mDataTermino)
            End If
        End With

        If Res.Count = 0 Then
            For i = 1 To 32
                DPP(i).Sindicato = REG.Sindicato
            Next
        Else

            For Each mSindicato In Res 'cria somente 1 por vez na memoria
                ' j starts at the Short default of 0, so the first record counts as 1 and is
                ' forced to start at slot 1.
                j = j + 1

                vPos = oPeriodo.GetIndice(mSindicato.DataAlteracao)

                If vPos = -9999 Then
                    'erro na captura do indice
                    If InStr(CR77Lib.gsCommand, "/S") = 0 Then
                        oResPto.CR_GravaTexto("Erro na carga do histórico de sindicatos, data de referência: " & mSindicato.DataAlteracao)
                    End If
                    If (L_Main.bProcessamentoAutomatico = False) Then
                        MsgBox6("Erro na carga do histórico de sindicatos, data de referência: " & mSindicato.DataAlteracao & vbNewLine & "Matricula: " & REG.Matricula)
                    End If
                    mInterrompe = 1
                    Exit Sub 'sem horario cadastrado, processo encerra p/ todos registros
                Else
                    'atualização do array que controla o processamento
                    If vPos <= 0 Then
                        vPos = 1
                    ElseIf j = 1 Then
                        vPos = 1
                    End If

                    For i = vPos To 32
                        DPP(i).Sindicato = mSindicato.CodSindicato
                        DoEvents6()
                    Next
                End If
            Next

        End If

        oHSs = Nothing
        Res = Nothing

        Exit Sub

' As in the schedule load, slots already stamped keep their union codes when the run is stopped
' here.
TrataErro:
        If (L_Main.bProcessamentoAutomatico = False) Then
            MsgBox6(Err.Description)
        End If
        mInterrompe = 1
        Exit Sub

    End Sub

    'Utilizada sempre que rotina de Processar for utilizada novamente, nunca sera ao mesmo tempo com a função p/ consistencia
    'Executar inserção de marcações a partir das marcações digitadas no wsbo, que foram confirmadas no controle de pontos.
    Private Sub sInsereDigitadas(ByVal pIni As String, ByVal pFim As String)

        On Error GoTo TrataErro
        Dim rs As ADODB.Recordset
        Dim sql As String
        Dim sHoraPto As String
        Dim oRegistro As o77AFDTR3

        sql = ""
        sHoraPto = ""
        oRegistro = New o77AFDTR3

        ' Reads the person's typed punches for the competence between pIni and pFim. Only rows
        ' marked Processado = 1 whose Controle contains a 2 are read. The dates are formatted for
        ' the login's database class.
        sql = "Select DATAMARCADA, Controle, T1Entrada, T1Saida, T2Entrada, T2Saida, TEEntrada, TESaida, T4Entrada, T4Saida, T5Entrada, T5Saida, T6Entrada, T6Saida from CPA_IMAGEM_PONTO"
        sql = sql & " Where CodPessoa = " & REG.IUP & " and Competencia = " & REG.Competencia
        sql = sql & " and DATAMARCADA >= " & CR77Lib.oLib.CR_fFormatData(pIni, CR77LibLogin.HSIS.BDClasse)
        sql = sql & " and DATAMARCADA <= " & CR77Lib.oLib.CR_fFormatData(pFim, CR77LibLogin.HSIS.BDClasse)
        sql = sql & " and Processado = 1 And Controle Like '%2%'"

        ' Unless mDesfazDigitadas is nonzero, rows flagged as edited are left out. When it is
        ' nonzero, edited rows are included too.
        If mDesfazDigitadas = 0 Then
            sql = sql & " and (Editada=0 or Editada is null)"
        End If

        rs = CR77LibLogin.HSIS.BDConexao.Execute(sql)

        ' The Field objects are bound once, before the loop. After each MoveNext they report the
        ' current row's values, so the loop never looks fields up again.
        Dim oData As Field : oData = rs.Fields(0)
        Dim mControle As Field : mControle = rs.Fields(1)
        Dim mT1Entrada As Field : mT1Entrada = rs.Fields(2)
        Dim mT1Saida As Field : mT1Saida = rs.Fields(3)
        Dim mT2Entrada As Field : mT2Entrada = rs.Fields(4)
        Dim mT2Saida As Field : mT2Saida = rs.Fields(5)
        Dim mTEEntrada As Field : mTEEntrada = rs.Fields(6)
        Dim mTESaida As Field : mTESaida = rs.Fields(7)
        Dim mT4Entrada As Field : mT4Entrada = rs.Fields(8)
        Dim mT4Saida As Field : mT4Saida = rs.Fields(9)
        Dim mT5Entrada As Field : mT5Entrada = rs.Fields(10)
        Dim mT5Saida As Field : mT5Saida = rs.Fields(11)
        Dim mT6Entrada As Field : mT6Entrada = rs.Fields(12)
        Dim mT6Saida As Field : mT6Saida = rs.Fields(13)

        ' An empty result closes the recordset and returns without writing anything.
        If rs.EOF Then
            rs.Close()
            Exit Sub
        End If

        While rs.EOF = False

            ' oRegistro is reused for every row and every slot. These fields are reset at the
            ' start of each row, while HoraMarcacao and possibly DataMarcacao change per slot.
            oRegistro.Competencia = REG.Competencia
            oRegistro.NroPIS = REG.PIS
            oRegistro.DataMarcacao = oData.Value
            oRegistro.CodPessoa = REG.IUP
            oRegistro.PontoWEB = 3
            oRegistro.NroFabricaREP = ""

            ' Each of the 12 Controle characters flags one time column, in field order; a 2 marks
            ' that column as typed. A TR3 record is written only when fTemMarcacaoAFDTR3 finds no
            ' punch with the same competence, PIS, date and time, so running this again adds no
            ' duplicates.
            If Mid(mControle.Value, 1, 1) = "2" Then 'T1 Entrada
                sHoraPto = mT1Entrada.Value
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 2, 1) = "2" Then 'T1 Saída
                sHoraPto = mT1Saida.Value
                ' A time lower than T1 entrada is treated as falling after midnight and is dated
                ' the following day. Example: entrada 22:00 and saida 06:00 on day D writes the
                ' saida on D + 1. Every later column is compared with T1 entrada in the same way.
                If mT1Saida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 3, 1) = "2" Then 'T2 Entrada
                sHoraPto = mT2Entrada.Value
                If mT2Entrada.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 4, 1) = "2" Then 'T2 Saída
                sHoraPto = mT2Saida.Value
                If mT2Saida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 5, 1) = "2" Then 'TE Entrada
                sHoraPto = mTEEntrada.Value
                If mTEEntrada.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 6, 1) = "2" Then 'TE Saída
                sHoraPto = mTESaida.Value
                If mTESaida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 7, 1) = "2" Then 'T4 Entrada
                sHoraPto = mT4Entrada.Value
                If mT4Entrada.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 8, 1) = "2" Then 'T4 Saída
                sHoraPto = mT4Saida.Value
                If mT4Saida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 9, 1) = "2" Then 'T5 Entrada
                sHoraPto = mT5Entrada.Value
                If mT5Entrada.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 10, 1) = "2" Then 'T5 Saida
                sHoraPto = mT5Saida.Value
                If mT5Saida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 11, 1) = "2" Then 'T6 Entrada
                sHoraPto = mT6Entrada.Value
                If mT6Entrada.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            If Mid(mControle.Value, 12, 1) = "2" Then ' T6 Saída
                sHoraPto = mT6Saida.Value
                If mT6Saida.Value < mT1Entrada.Value Then
                    oRegistro.DataMarcacao = DateAdd6("d", 1, oData.Value)
                End If
                If fTemMarcacaoAFDTR3(REG.Competencia, REG.PIS, oRegistro.DataMarcacao, sHoraPto) = False Then
                    oRegistro.HoraMarcacao = sHoraPto
                    oAFDMgr.AFDGravaTR3(oRegistro)
                End If
            End If

            rs.MoveNext()
        End While

        rs.Close()
        rs = Nothing

Sair:
        Exit Sub

' Errors are logged unless the command line contains /S, and the recordset is closed if it is
' still open. Control then returns through Sair without setting mInterrompe, so the run continues.
TrataErro:
        If InStr(CR77Lib.gsCommand, "/S") = 0 Then
            oResPto.CR_GravaTexto("Erro:   " & Err.Number & " - " & Err.Description)
        End If

        If Not rs Is Nothing Then
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        End If

        Resume Sair

    End Sub

    Private Sub sLimpaHHs()

        On Error GoTo TrataErro

        Dim i As Short
        Dim j As Short

        ' Each pass removes only item 1, because the For loop exits after its first Remove. The
        ' While therefore runs once per item until HHs is empty.
        While HHs.Count > 0 'apaga item de grupo
            i = HHs.Count
            For j = 1 To i
                HHs.Remove(j)
                Exit For
            Next
        End While

        Exit Sub

' A failure shows a critical message and can leave items in HHs, which would shift the numbering
' that HHsPtr relies on.
TrataErro:
        MsgBox6(Err.Number & " - " & Err.Description, MsgBoxStyle.Critical, "sLimpaHHs")
    End Sub

End Class
