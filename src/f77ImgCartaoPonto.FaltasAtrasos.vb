Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports ADODB
Partial Friend Class f77ImgCartaoPonto
	Inherits VB6Form

    ''' <summary>
    ''' Adds the qualifying occurrence values for dtOcrI..dtOcrF to Valor and, when the total
    ''' exceeds iMinutos, records lost rest hours; otherwise it removes both loss records at index
    ''' i. Valor, iMinutos and lTotFeriados are ByRef, so the caller sees the sum, the replaced
    ''' minutes and the holiday count.
    ''' </summary>
    Private Sub BuscaFaltasAtrasos(ByVal dtOcrI As String, ByVal dtOcrF As String, ByVal sOcor As String, ByRef Valor As Double, ByRef iMinutos As Integer, ByVal bDSRProporcional As Boolean, ByRef oDO As o77DiaOcorrencia, ByVal oPeriodo As o77Periodo, ByRef i As Integer, ByVal dtFinalApur As Date, ByVal sind As String, ByRef lTotFeriados As Long)
        Dim sSql As String
        Dim ORs As Recordset, rs As Recordset
        Dim Atenderegra As Boolean = False

        sSql = "SELECT * FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP"
        sSql &= " WHERE OP.CodPessoa = " & oPessoa.CodPessoa
        sSql &= " AND OP.CodPessoa = IP.CodPessoa"
        sSql &= " AND OP.Competencia = IP.Competencia"
        sSql &= " AND OP.Indice = IP.Indice"
        sSql &= " AND IP.DataMarcada BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
        sSql &= " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, HSIS.BDClasse)
        sSql &= " AND OP.CodOcorrencia IN (" & sOcor & ")"

        ORs = HSIS.BDConexao.Execute(sSql, , 0)

        If Not ORs.EOF Then
            While Not ORs.EOF

                'Preenche o Sindicato, pois quando o abrangencia do sindicato inclui o sindicato da pessoa
                'o campo sindicato da ocorrência vem nulo, pois a ocorrência pode ser incluida manualmente pelo usuário
                'no controle de tecnologia, no menu de abrangencia de ocorrencias
                sind = "" & ORs.Fields("Sindicato").Value
                ' sind is overwritten on each record, so the loss records take the union of the
                ' last occurrence read.
                If sind = "" Then
                    sind = oPessoa.CodSindicato
                End If
                'Verifica se a ocorrência consta no dsr para testar o sindicato.
                sSql = "select * from cpa_ocorrencia_dsr where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"
                rs = HSIS.BDConexao.Execute(sSql, , 0)

                ' An exact match on code, union and person type jumps to ProximaOcorrencia and
                ' skips the exclusion query below. Otherwise TipoAbragOcor 0 falls back to the
                ' same union with type "XX", and any other value falls back to union "XXX" with
                ' the same type. The "XXX"/"XX" pair matches in either mode.
                While Not rs.EOF
                    If rs.Fields("CodigoOcor").Value = ORs.Fields("CodOcorrencia").Value And rs.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And rs.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                        Atenderegra = True
                        GoTo ProximaOcorrencia
                    ElseIf L_LIB.oRegParam.TipoAbragOcor = 0 Then

                        If rs.Fields("CodigoOcor").Value = ORs.Fields("CodOcorrencia").Value And rs.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And rs.Fields("TpPessoaOcor").Value = "XX" Then
                            Atenderegra = True
                        End If
                    Else
                        If rs.Fields("CodigoOcor").Value = ORs.Fields("CodOcorrencia").Value And rs.Fields("SindicatoOcor").Value = "XXX" And rs.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                            Atenderegra = True
                        End If
                    End If
                    If rs.Fields("CodigoOcor").Value = ORs.Fields("CodOcorrencia").Value And rs.Fields("SindicatoOcor").Value = "XXX" And rs.Fields("TpPessoaOcor").Value = "XX" Then
                        Atenderegra = True
                    End If

                    rs.MoveNext()
                End While

                'Verifica as ocorrências que possuem esta regra na tabela CPA_OCORRENCIA
                sSql = "select a.* from CPA_OCORRENCIA a left join cpa_ocorrencia_dsr b"
                sSql &= " on a.Codigo=b.CodigoOcor"
                sSql &= " and a.Sindicato=b.SindicatoOcor"
                sSql &= " and a.TpPessoa=b.TpPessoaOcor"
                sSql &= " Where b.CodigoOcor Is Null"
                sSql &= " and a.Codigo in (" & sOcor & ")"

                rs.Close()
                rs = HSIS.BDConexao.Execute(sSql, , 0)

                While Not rs.EOF
                    If ORs.Fields("CodOcorrencia").Value = rs.Fields("Codigo").Value And rs.Fields("Sindicato").Value = oPessoa.CodSindicato And rs.Fields("TpPessoa").Value = oPessoa.TpPes Then
                        Atenderegra = False
                        Exit While
                    ElseIf L_LIB.oRegParam.TipoAbragOcor = 0 Then
                        If ORs.Fields("CodOcorrencia").Value = rs.Fields("Codigo").Value And rs.Fields("Sindicato").Value = oPessoa.CodSindicato And rs.Fields("TpPessoa").Value = "XX" Then
                            Atenderegra = False
                        End If
                    Else
                        If ORs.Fields("CodOcorrencia").Value = rs.Fields("Codigo").Value And rs.Fields("Sindicato").Value = "XXX" And rs.Fields("TpPessoa").Value = oPessoa.TpPes Then
                            Atenderegra = False
                        End If
                    End If
                    If ORs.Fields("CodOcorrencia").Value = rs.Fields("Codigo").Value And rs.Fields("Sindicato").Value = "XXX" And rs.Fields("TpPessoa").Value = "XX" Then
                        Atenderegra = False
                    End If
                    rs.MoveNext()
                End While

ProximaOcorrencia:
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
                ' The flag is reset here so a match does not carry over to the next occurrence.
                If Atenderegra Then
                    Atenderegra = False
                    Valor = Valor + ORs.Fields("ValorOcorrencia").Value
                End If
                ORs.MoveNext()
            End While
        End If

        ' The test is strict, so a total equal to the limit still takes the removal branch.
        If CDbl(Valor) > iMinutos Then
            'Controla se o DSR é proporcional. Se não for,ou seja se for integral ao grupo, insere no máximo de 1 falta a ocorrência de perda de DSR
            'e Feriado. Se for proporcional insere o horário no máximo de (CH/30 X Falta) para DSR por Feriado e insere no máximo de (CH/6 X Falta) para DSR
            'A casa decimal é contada em centésimos para ficar mais preciso o corte das faltas e por isto a solução de multiplicar o horário*centésimos.
            If Not bDSRProporcional Then

                ' The loss is recorded on the index of the day after dtOcrF, the rest day that
                ' follows the period.
                oDO.Indice = oPeriodo.GetIndice(VB6VariantMethods.DateAdd6("d", 1, dtOcrF))

                ' iMinutos is replaced by group item 6, converted to minutes. The holiday loss
                ' below multiplies this value.
                iMinutos = fConvCents2Min(CR77Lib.oModObj.CR_f77GetInformacaoGrupoHorario(CR77Lib.P_EmpHorar, VB6SpecialMethods.ByVal6(oPessoa.Horario.CodGrupo), 6))

                oDO.ValorOcorrencia = CShort(iMinutos)
                oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
                oDO.Sindicato = sind
                oCPonto.GravaOcorrencia(oDO, 0)

                'Verifica se já existe lançamento da ocorrencia e permite gravar a ocorrencia de perda de DSR de feriado
                'Se já não houver a ocorrencia de lançamento de faltas no DSR, não entra no looping
                If CR77Lib.fVerifica602Habilitada(oPessoa.CodSindicato, oPessoa.TpPes) = False Then 'Verifica se a 602 está distribuída para a empresa 
                    'Valida se a pessoa estava afastada no dia do feriado para setar a variável data final e afastar a
                    'perca de feriado, se o afastamento foi no meio da semana retroceder os dias que não está afastada e confirmar
                    'no calendário de feriados se existe perca de dsr, inserindo as ocorrências de perca de dsr por feriado
                    sSql = "select * from SITUACAO_PESSOA"
                    sSql &= " Where sitCodPessoa = " & oPessoa.CodPessoa
                    sSql &= " and ((sitDataInicio >= " & CR77Lib.oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
                    sSql &= " and sitDataInicio <= " & CR77Lib.oLib.CR_FormatData(dtOcrF, HSIS.BDClasse) & ")"
                    sSql &= " or (sitDataFim >= " & CR77Lib.oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
                    sSql &= " and sitDataFim <= " & CR77Lib.oLib.CR_FormatData(dtOcrF, HSIS.BDClasse) & "))"
                    sSql &= " and sitCodSituacao = 2"

                    ORs = HSIS.BDConexao.Execute(sSql, , 0)

                    If Not ORs.EOF Then
                        ' Only the first situation-2 record is used. A start inside the range
                        ' pulls the end back to it, and an end inside the range moves the start
                        ' up. The second test uses the already shortened dtOcrF.
                        If ORs.Fields("sitDatainicio").Value >= VB6Methods.CDate6(dtOcrI) And ORs.Fields("sitDatainicio").Value <= VB6Methods.CDate6(dtOcrF) Then
                            dtOcrF = ORs.Fields("sitDatainicio").Value
                        End If
                        If ORs.Fields("sitDataFim").Value >= VB6Methods.CDate6(dtOcrI) And ORs.Fields("sitDataFim").Value <= VB6Methods.CDate6(dtOcrF) Then
                            dtOcrI = ORs.Fields("sitDataFim").Value
                        End If
                    End If

                    sSql = "SELECT Count(HC.Dia) AS Soma FROM RGL_HORARIO_CALENDARIO HC,RGL_HORARIO H,EMPRESA_DESCRITOR"
                    sSql &= " WHERE HC.CodEmpresa=H.CodEmpresa"
                    sSql &= " AND HC.CodGrupo=H.CodGrupo"
                    sSql &= " AND HC.CodEmpresa=dcrCodEmpHorar"
                    sSql &= " AND dcrCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    sSql &= " AND H.CodHorario='" & Replace(oPessoa.Horario.CodHorario, "'", "''") & "'"
                    sSql &= " AND HC.Dia BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
                    sSql &= " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, HSIS.BDClasse)
                    sSql &= " AND HC.TipoOcorrencia=2"

                    ORs = HSIS.BDConexao.Execute(sSql, , 0)

                    If Not ORs.EOF Then
                        If Not IsDBNull(ORs.Fields("soma").Value) Then
                            ' This assignment replaces the incoming lTotFeriados. The branch count
                            ' below adds to it.
                            lTotFeriados = Val(ORs.Fields("soma").Value)
                        End If
                    End If

                    sSql = "select COUNT(CodEmpresa) as Tot from FILIAL_CALENDARIO"
                    sSql &= " where CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    sSql &= " and NroFilial = " & oPessoa.NroFilial
                    sSql &= " AND Dia BETWEEN " & CR77Lib.oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
                    sSql &= " AND " & CR77Lib.oLib.CR_FormatData(dtOcrF, HSIS.BDClasse)
                    ' Only branch holidays are capped at dtFinalApur. Schedule-calendar holidays
                    ' are not.
                    sSql = sSql & " AND Dia <= " & CR77Lib.oLib.CR_FormatData(CDate(dtFinalApur), HSIS.BDClasse)
                    sSql &= " AND TipoOcorrencia = 2"

                    ORs = HSIS.BDConexao.Execute(sSql, , 0)

                    If Not ORs.EOF Then
                        If Not IsDBNull(ORs.Fields("Tot").Value) Then
                            lTotFeriados = lTotFeriados + Val(ORs.Fields("Tot").Value)
                        End If
                    End If

                    If lTotFeriados > 0 Then 'encontrou feriado
                        ' CShort throws OverflowException above 32767. For example, 480 minutes ×
                        ' 2 holidays gives 960.
                        oDO.ValorOcorrencia = CShort(iMinutos * lTotFeriados)
                        oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidasFeriado
                        oCPonto.GravaOcorrencia(oDO, 0)
                    End If
                End If
            Else
                oH = oCadHor.BuscaHorario(HSIS.CodEmpresa, oPessoa.Horario.CodHorario)
                Dim CHDiaria As Double = oH.CHDiaria
                ' Both checks exit without recording or removing anything.
                If CHDiaria = 0 Then
                    VB6Methods.MsgBox6("Carga Horária Diária não informada, Revise o cadastro do Horário.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
                    Exit Sub
                End If

                If oH.ValorDSR = 0 Then
                    VB6Methods.MsgBox6("Valor DSR proporcional não informado, Revise o cadastro do Horário.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
                    Exit Sub
                End If


                ' The daily load becomes "H:MM", which is split into hours and minutes and
                ' turned into decimal hours. For
                ' example, ValorDSR 120, Valor 240 and "8:00" give 120 × 240 / 8 = 3600.
                Dim sCH() As String = Split(oCadHor.ConvInt2Hora(CShort(CHDiaria), ":"), ":")
                Dim Total As Double = (oH.ValorDSR) * (Valor / (Val(sCH(0)) + Val(sCH(1)) / 60))

                oDO.Indice = oPeriodo.GetIndice(VB6VariantMethods.DateAdd6("d", 1, dtOcrF))
                oDO.ValorOcorrencia = CShort(Total)
                oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
                oDO.Sindicato = sind
                oCPonto.GravaOcorrencia(oDO, 0)

            End If
        Else 'aqui faz a correcao para remover o registro que não atinge a regra, na apuração
            ' Removal uses index i, not the day after dtOcrF used when recording.
            oDO.Indice = i
            oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidas
            oCPonto.RemoveOcorrencia(oDO)
            oDO.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDSRPerdidasFeriado
            oCPonto.RemoveOcorrencia(oDO)
        End If

    End Sub

    ''' <summary>
    ''' Turns hours written with hundredths into minutes. For example, "8.50" gives 8×60 + 0.50×60 =
    ''' 510. An empty string returns 0.
    ''' </summary>
    Function fConvCents2Min(ByVal pValor As String) As Integer

        If pValor = "" Then
            fConvCents2Min = 0
            Exit Function
        End If

        Dim vTest1, vTest11, vTest13 As Integer
        Dim vTest12 As Double

        vTest11 = Int(pValor)
        ' Rounding the fraction to two places first keeps binary noise out of the hundredths. For
        ' example, 0.4999… becomes 0.50 and then 30 minutes.
        vTest12 = (VB6Methods.Format6(CDbl(pValor) - vTest11, "##0.00", 0, 0))
        vTest13 = VB6Methods.Format6(100 * vTest12, "##0", 0, 0)
        vTest1 = (vTest11 * 60) + VB6Methods.Format6((vTest13 / 100 * 60), "0", 0, 0)

        fConvCents2Min = vTest1


    End Function

End Class
