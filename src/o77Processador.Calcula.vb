Option Strict Off
Option Explicit On

' O cálculo de um dia (CalculaNOVO), que a apuração (clsPg.Processa.vb, sSomaJornada) e o cartão
' de ponto (sReprocessa) chamam depois de pôr nas propriedades o horário, o tipo do dia e as
' marcações T1 a T6 (minutos desde a meia-noite, 0 = sem marcação). Grava as ocorrências do dia
' em CPA_OCORRENCIA_PONTO: atraso (2), extras (8, 9 acima da duração da 8, 12 noturnas),
' adicional noturno (18) e o trabalho em folga/feriado (36/39) ou em folga compensada (42/45).
Partial Friend Class o77Processador

    Public Sub CalculaNOVO(ByVal pIndice As Short, ByVal pCiclo As Short, ByVal pWDay As Short, ByVal pDiaPonte As Boolean)
        Dim oCadHor As New o77CadHorario
        Dim oJ As o77HorarioJornada
        Dim oDO As New o77DiaOcorrencia
        Dim oOc As New o77Ocorrencia
        Dim vJor() As Integer
        Dim vMar() As Integer
        Dim i, k As Short
        Dim iPrevisto, iDentro, iTrab, iAntes, iDepois, iNotDentro, iNotFora As Integer
        Dim iAtraso As Short
        Dim iFaltas As Short, iHorasAfast As Short, iMinAfast As Short, iCodAfast As Short, bMenorQ50 As Boolean
        Dim iHorasAfast2 As Short, iMinAfast2 As Short, iCodAfast2 As Short, bMenorQ50_2 As Boolean
        Dim iCHDiurna As Short, iCHNoturna As Short, iHrsAfast As Short, iAfastInterv As Short, bPesquisou As Boolean

        ' O cartão de ponto não dá a conexão ao calculador: vale então a do programa.
        If mCnx Is Nothing Then
            mTipoBanco = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(mCnx)
        End If
        oCadHor.BDClasse = mTipoBanco
        oCadHor.BDConexao = mCnx
        oCPonto.BDClasse = mTipoBanco
        oCPonto.BDConexao = mCnx
        ' As rubricas e a geração de cada ocorrência valem por sindicato e tipo de pessoa.
        If mSindicatoAnt <> mSindicato & "|" & mPessoa.CodPessoa Then
            sCarregaRubricas()
            mSindicatoAnt = mSindicato & "|" & mPessoa.CodPessoa
        End If

        ' Horário fixo (ciclo 0): a jornada do ciclo 1, dia 0; escala: a do ciclo e dia da semana.
        If pCiclo = 0 Then
            oJ = oCadHor.GetJornadaDia(mHorario.CodEmpHorario, mHorario.CodHorario, 1, 0)
        Else
            oJ = oCadHor.GetJornadaDia(mHorario.CodEmpHorario, mHorario.CodHorario, pCiclo, pWDay)
        End If
        hT1E = oCadHor.ConvInt2Hora(oJ.T1Inicio, ":")
        hT1S = oCadHor.ConvInt2Hora(oJ.T1Fim, ":")
        hT2E = oCadHor.ConvInt2Hora(oJ.T2Inicio, ":")
        hT2S = oCadHor.ConvInt2Hora(oJ.T2Fim, ":")

        ' Jornada e marcações numa linha de tempo contínua: uma hora menor que a anterior é do dia
        ' seguinte (+1440).
        If mTipoDia = crEnumTipoDiaPonto.crDiaNormal Then
            vJor = fLinhaTempo(New Integer() {oJ.T1Inicio, oJ.T1Fim, oJ.T2Inicio, oJ.T2Fim}, 0)
        Else
            vJor = New Integer() {0, 0, 0, 0}
        End If
        vMar = fLinhaTempo(New Integer() {mT1Entrada, mT1Saida, mT2Entrada, mT2Saida, mTEEntrada, mTESaida, _
                                          mT4Entrada, mT4Saida, mT5Entrada, mT5Saida, mT6Entrada, mT6Saida}, 0)
        ' Marcações que começam de madrugada numa jornada noturna são do dia seguinte ao início dela.
        If vJor(0) > 0 And vMar(0) > 0 And vJor(0) - vMar(0) > 720 Then
            For i = 0 To 11
                If vMar(i) > 0 Then vMar(i) = vMar(i) + 1440
            Next i
        End If

        For k = 0 To 2 Step 2
            If vJor(k + 1) > vJor(k) Then iPrevisto = iPrevisto + vJor(k + 1) - vJor(k)
        Next k
        For i = 0 To 10 Step 2
            If vMar(i) > 0 And vMar(i + 1) > vMar(i) Then
                iTrab = iTrab + vMar(i + 1) - vMar(i)
                For k = 0 To 2 Step 2
                    If vJor(k + 1) > vJor(k) Then
                        iDentro = iDentro + fSobrepoe(vMar(i), vMar(i + 1), vJor(k), vJor(k + 1))
                        iNotDentro = iNotDentro + fNoturnas(Math.Max(vMar(i), vJor(k)), Math.Min(vMar(i + 1), vJor(k + 1)))
                    End If
                Next k
                If iPrevisto > 0 Then
                    iAntes = iAntes + fSobrepoe(vMar(i), vMar(i + 1), 0, vJor(0))
                    iDepois = iDepois + fSobrepoe(vMar(i), vMar(i + 1), Math.Max(vJor(1), vJor(3)), 4320)
                End If
                iNotFora = iNotFora + fNoturnas(vMar(i), vMar(i + 1))
            End If
        Next i
        iNotFora = iNotFora - iNotDentro

        With oDO
            .CodPessoa = mPessoa.CodPessoa
            .Competencia = mCompetencia
            .Indice = pIndice
            .Sindicato = mSindicato
            .TpPessoa = CR77Lib.oModObj.CR_fGetTipoPessoa(mPessoa.CodPessoa)
        End With

        If mTipoDia = crEnumTipoDiaPonto.crDiaNormal Then
            ' O que falta da jornada é atraso, se passa da tolerância (AtrasoMaximo); a parte que
            ' um afastamento registrado cobre é gravada como o afastamento.
            iAtraso = iPrevisto - iDentro
            If iAtraso > mParam.AtrasoMaximo Then
                iCHDiurna = iPrevisto - iNotDentro
                iCHNoturna = iNotDentro
                If VerificaAfastamento(bPesquisou, iHorasAfast, iAtraso, iFaltas, iAfastInterv, iMinAfast, iCodAfast, bMenorQ50, _
                                       iHorasAfast2, iMinAfast2, iCodAfast2, bMenorQ50_2, oCadHor, oDO, oOc, pIndice, _
                                       iCHDiurna, iCHNoturna, iHrsAfast) = -1 Then Exit Sub
                sGravaOcorr(oDO, crEnumOcorrenciaPonto.crHorasAtraso, iAtraso)
            End If
            ' O trabalho fora da jornada é extra: a entrada antecipada e a saída postergada só
            ' contam acima das suas tolerâncias. A extra tipo I vai até a duração da ocorrência 8.
            If iAntes <= mParam.EntradaAntecipadaMáxima Then iAntes = 0
            If iDepois <= mParam.SaídaPostergadaMáxima Then iDepois = 0
            If iAntes + iDepois > 0 Then
                If iNotFora > iAntes + iDepois Then iNotFora = iAntes + iDepois
                sGravaExtras(oDO, iAntes + iDepois - iNotFora, crEnumOcorrenciaPonto.crHorasExtrasTipoI, crEnumOcorrenciaPonto.crHorasExtrasTipoII)
                sGravaExtras(oDO, iNotFora, crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoI, crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoII)
            End If
            sGravaOcorr(oDO, 18, iNotDentro)
        ElseIf mTipoDia = crEnumTipoDiaPonto.crDiaCompensado Then
            sGravaOcorr(oDO, crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoDia, iTrab - iNotFora)
            sGravaOcorr(oDO, crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoite, iNotFora)
        Else
            ' Folga, DSR ou feriado: todo o trabalho do dia.
            sGravaOcorr(oDO, crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoDia, iTrab - iNotFora)
            sGravaOcorr(oDO, crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoite, iNotFora)
        End If
    End Sub

    ' Horas em linha contínua a partir de pBase; zeros ficam zero.
    Private Function fLinhaTempo(ByVal pHoras() As Integer, ByVal pBase As Integer) As Integer()
        Dim i As Short
        Dim iAnt As Integer = pBase
        Dim iDesloc As Integer
        For i = 0 To UBound(pHoras)
            If pHoras(i) > 0 Then
                If pHoras(i) + iDesloc < iAnt Then iDesloc = iDesloc + 1440
                pHoras(i) = pHoras(i) + iDesloc
                iAnt = pHoras(i)
            End If
        Next i
        Return pHoras
    End Function

    Private Function fSobrepoe(ByVal pIni As Integer, ByVal pFim As Integer, ByVal pJIni As Integer, ByVal pJFim As Integer) As Integer
        Return Math.Max(0, Math.Min(pFim, pJFim) - Math.Max(pIni, pJIni))
    End Function

    ' Minutos de pIni a pFim que caem no horário noturno do parâmetro (HoraNotInicio a HoraNotFim).
    Private Function fNoturnas(ByVal pIni As Integer, ByVal pFim As Integer) As Integer
        Dim iDia As Integer
        Dim iFimNot As Integer = L_LIB.oRegParam.HoraNotFim
        If pFim <= pIni Then Return 0
        If iFimNot <= L_LIB.oRegParam.HoraNotInicio Then iFimNot = iFimNot + 1440
        For iDia = -1440 To 2880 Step 1440
            fNoturnas = fNoturnas + fSobrepoe(pIni, pFim, L_LIB.oRegParam.HoraNotInicio + iDia, iFimNot + iDia)
        Next iDia
    End Function

    ' Extras: a ocorrência pTipoI até a sua duração (0 = sem limite), o resto em pTipoII.
    Private Sub sGravaExtras(ByVal pDO As o77DiaOcorrencia, ByVal pMinutos As Integer, ByVal pTipoI As Short, ByVal pTipoII As Short)
        Dim iLimite As Integer = vCPTO(Math.Min(pTipoI, UBound(vCPTO))).Duracao
        If UBound(vCPTO) < pTipoI Then iLimite = 0
        If iLimite > 0 And pMinutos > iLimite Then
            sGravaOcorr(pDO, pTipoI, iLimite)
            sGravaOcorr(pDO, pTipoII, pMinutos - iLimite)
        Else
            sGravaOcorr(pDO, pTipoI, pMinutos)
        End If
    End Sub

    ' Grava a ocorrência do dia, salvo a que o cadastro marca como não gerada (Opcional = 1).
    Private Sub sGravaOcorr(ByVal pDO As o77DiaOcorrencia, ByVal pCodigo As Short, ByVal pMinutos As Integer)
        If pMinutos <= 0 Then Exit Sub
        If pCodigo <= UBound(vCPTO) Then
            If Val("" & vCPTO(pCodigo).Opcional) = 1 Then Exit Sub
        End If
        pDO.CodOcorrencia = pCodigo
        pDO.ValorOcorrencia = pMinutos
        oCPonto.GravaOcorrencia(pDO, 0)
    End Sub

End Class
