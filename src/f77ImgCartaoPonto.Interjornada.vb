' Finds short rests between consecutive workdays for the person on screen, handles four schedule
' menu actions, and gathers the union's email occurrence codes for the current period. The rest
' check reads time-card rows for the date in lblData and the days next to it, then walks them in
' date order. Each row's last exit is carried over to the next row, and an interjornada occurrence
' is written or removed for that day through o77CartaoPonto. The menu handlers first refuse to act
' when fVerificaCompetencia rejects Compet; they then open a form, fill blank punches and save, or
' run cmdAjuste_Click. The email routine turns the union's codes into a list and a date range for
' BuscaOcorEmail.
Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Compares each row's first entry with the previous row's last exit, using state carried
    ''' through iHSaida, iVlrH1, Tem24, DataMarc and HE.
    ''' </summary>
    Private Sub sGeraInterjornada_Dig()
        On Error GoTo Erro_sGeraInterjornada_Dig

        Dim iVlrH1 As Short
        Dim iHSaida As Short
        Dim InicioInter As Short
        Dim Tem24 As Boolean
        Dim oOcor As New o77DiaOcorrencia
        Dim oAFD As New o77CartaoPonto
        Dim Sql, sSql As String
        Dim oPer As New o77Periodo
        Dim rstMarc As ADODB.Recordset
        Dim HE As Short
        Dim iIndice As Short
        Dim DataMarc As String
        Dim lValorOcorrencia As Short
        Dim Competencia As Integer
        Dim CompetAnt As Integer
        Dim CodPess As Integer

        sSql = ""

        Dim dDataMenos1 As Object
        Dim dCompet As Object
        Dim dDataMais1 As Object
        Dim dCompetMais As Object

        dDataMenos1 = VB6Methods.CDate6(lblData.Caption)
        dCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
        dCompetMais = Nothing
        dDataMais1 = Nothing

        ' The lower bound of the window is one day before the shown date; the upper bound,
        ' dDataMais1, is one day after it.
        dDataMenos1 = VB6VariantMethods.DateAdd6("d", -1, dDataMenos1)

        ' When Indice is 1, the competence filter moves back one month, so that last month's rows
        ' can be read. txCompetencia is read as YYYYMM and rebuilt as "01/MM/YYYY": "202403"
        ' becomes "202402".
        If Indice = 1 Then
            dCompet = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6("01" & "/" & _
                Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & _
                Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))), "YYYYMM")
        End If

        dDataMais1 = VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(lblData.Caption))
        ' The next competence is computed the same way, so it rolls over the year: "202412" gives
        ' "202501".
        dCompetMais = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", 1, VB6Methods.CDate6("01" & "/" & _
            Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & _
            Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))), "YYYYMM")

        Sql = "SELECT CPA_IMAGEM_PONTO.CODPESSOA, mtenomeextenso, " & _
                "CPA_IMAGEM_PONTO.cracha, DataMarcada, T1Entrada, " & _
                "T6Saida, T5Saida, T4Saida, TESaida, T2Saida, " & _
                "T1Saida, Competencia, " & _
                "CodHorario, Ciclo, indice "

        sSql = " FROM CPA_IMAGEM_PONTO, CPA_PESSOA, MATRICULA_EXTERNA, FILIAL," & _
               "PESSOA_FISICA," & _
               " PESSOA_FUNC, Lotacao, Empresa"
        sSql = sSql & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_PESSOA.CodPessoa"
        sSql = sSql & " AND  CPA_PESSOA.CODPESSOA=MATRICULA_EXTERNA.MTECODPESSOA"
        sSql = sSql & " AND MATRICULA_EXTERNA.MTECODEMPRESA=FILIAL.FILCODEMPRESA"
        sSql = sSql & " AND MATRICULA_EXTERNA.MTENROFILIAL=FILIAL.FILNROFILIAL"
        sSql = sSql & " AND MATRICULA_EXTERNA.MTECODPESSOA=PESSOA_FISICA.PFICODPESSOA"
        sSql = sSql & " AND PESSOA_FISICA.PFICODPESSOA=PESSOA_FUNC.PFUCODPESSOA"
        sSql = sSql & " AND PESSOA_FUNC.PFUCODLOTACAO=LOTACAO.lotCodlotacao"
        sSql = sSql & " AND FILIAL.FILCODEMPRESA=EMPRESA.EMPCODEMPRESA"
        ' Rows qualify if they fall between the day before and the day after in competence dCompet
        ' or later, or if they are in the next competence and dated no later than the day after.
        sSql = sSql & " AND ((Competencia>= " & Val(dCompet)
        sSql = sSql & " AND DataMarcada>= " & oLib.CR_fFormatData(dDataMenos1, HSIS.BDClasse)
        sSql = sSql & " AND DataMarcada<= " & oLib.CR_fFormatData(dDataMais1, HSIS.BDClasse) & ") "
        sSql = sSql & " OR (Competencia= " & dCompetMais
        sSql = sSql & " AND DataMarcada<= " & oLib.CR_fFormatData(dDataMais1, HSIS.BDClasse) & ")) "

        ' Rows with no first entry are never fetched, so they never take part in a comparison.
        sSql = sSql & " AND T1Entrada <> '0000'"

        ' The company codes are quoted with embedded apostrophes doubled; the person code is
        ' appended without quotes.
        sSql = sSql & " AND MATRICULA_EXTERNA.MTECODEMPRESA = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSql = sSql & " AND LOTACAO.lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "'"
        sSql = sSql & " and CPA_IMAGEM_PONTO.CodPessoa = " & oPessoa.CodPessoa
        ' The loop relies on this order: each row is compared with the row just before it.
        sSql = sSql & " order by Competencia, DataMarcada"

        rstMarc = HSIS.BDConexao.Execute(Sql & sSql)

        ' With no rows, control goes straight to the cleanup label and nothing is written or
        ' removed.
        If rstMarc.EOF Then
            GoTo Sair_sGeraInterjornada_Dig
        End If
        ' HE stays 0 until the first row has been processed, so the first row only sets up the
        ' state and is never compared.
        CodPess = 0
        HE = 0


        oAFD.BDClasse = HSIS.BDClasse
        SetaConexao(oAFD.BDConexao)

        With oOcor
            .CodPessoa = oPessoa.CodPessoa
            .Sindicato = oPessoa.CodSindicato
            .TpPessoa = oPessoa.TpPes
        End With

        Do While Not rstMarc.EOF

            ' The query is limited to one CodPessoa, so this branch runs only on the first row.
            If CodPess <> rstMarc.Fields("CodPessoa").Value Then

                DataMarc = rstMarc.Fields("DataMarcada").Value
                iIndice = rstMarc.Fields("Indice").Value
                Competencia = rstMarc.Fields("Competencia").Value
                CodPess = rstMarc.Fields("CodPessoa").Value

                iVlrH1 = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T1Entrada").Value)

                iHSaida = 0

                ' The last exit is the first field not equal to "0000" in the order T6, T5, T4,
                ' TE, T2, T1. If all of them are "0000", iHSaida stays 0.
                If rstMarc.Fields("T6Saida").Value <> "0000" Then
                    iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T6Saida").Value)
                Else

                    If rstMarc.Fields("T5Saida").Value <> "0000" Then
                        iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T5Saida").Value)
                    Else

                        If rstMarc.Fields("T4Saida").Value <> "0000" Then
                            iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T4Saida").Value)
                        Else

                            If rstMarc.Fields("TESaida").Value <> "0000" Then
                                iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("TESaida").Value)
                            Else

                                If rstMarc.Fields("T2Saida").Value <> "0000" Then
                                    iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T2Saida").Value)
                                Else
                                    If rstMarc.Fields("T1Saida").Value <> "0000" Then
                                        iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T1Saida").Value)
                                    End If
                                End If

                            End If

                        End If

                    End If

                End If


                InicioInter = 0

                ' An exit earlier than the entry means the shift ran past midnight. Tem24 records
                ' this for the gap calculation on the next row.
                If iHSaida < iVlrH1 Then
                    Tem24 = True
                Else
                    Tem24 = False
                End If

            End If

            ' A comparison is made only when the current row is dated the same day as the previous
            ' row, or the day after it, and a previous row exists.
            If (CDate(DataMarc) = VB6VariantMethods.DateAdd6("d", -1, rstMarc.Fields("DataMarcada").Value) Or _
                DataMarc = rstMarc.Fields("DataMarcada").Value) And HE > 0 Then

                iIndice = rstMarc.Fields("Indice").Value
                iVlrH1 = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T1Entrada").Value)
                InicioInter = 0

                ' A missing previous exit or current entry skips the calculation. It still goes to
                ' proximo, so this row becomes the previous one.
                If iHSaida = 0 Then
                    GoTo proximo
                End If

                If iVlrH1 = 0 Then
                    GoTo proximo
                End If


                ' For a next-day row after a shift that did not pass midnight, the gap wraps
                ' around 1440. Example: exit 1320 and entry 420 give 1440 - 1320 + 420 = 540. In
                ' every other case the two times are on the same day, and the gap is entry minus
                ' exit.
                If CDate(DataMarc) = VB6VariantMethods.DateAdd6("d", -1, rstMarc.Fields("DataMarcada").Value) And Tem24 = False Then
                    InicioInter = 1440 - iHSaida + iVlrH1
                Else
                    InicioInter = iVlrH1 - iHSaida
                End If

                ' A gap between 1 and 659 records a shortfall of 660 minus the gap; a gap of 540
                ' stores 120. If the day already has an abonada occurrence, the interjornada
                ' occurrence is removed instead.
                If InicioInter < 660 And InicioInter > 0 Then
                    If oAFD.TemOcorrenciaAbonada(oPessoa.CodPessoa, _
                                                rstMarc.Fields("Competencia").Value, _
                                                rstMarc.Fields("Indice").Value) = False Then
                        oOcor.Competencia = rstMarc.Fields("Competencia").Value
                        oOcor.Indice = rstMarc.Fields("Indice").Value
                        oOcor.ValorOcorrencia = 660 - InicioInter
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasInterjornada
                        oAFD.GravaOcorrencia(oOcor)

                    Else
                        InicioInter = 0
                        oOcor.Competencia = rstMarc.Fields("Competencia").Value
                        oOcor.Indice = rstMarc.Fields("Indice").Value
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasInterjornada
                        oAFD.RemoveOcorrencia(oOcor)

                    End If
                Else
                    ' A gap of zero or less, or of 660 or more, removes any interjornada
                    ' occurrence left from an earlier run for this competence and Indice.
                    InicioInter = 0
                    oOcor.Competencia = rstMarc.Fields("Competencia").Value
                    oOcor.Indice = rstMarc.Fields("Indice").Value
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasInterjornada
                    oAFD.RemoveOcorrencia(oOcor)
                End If

            Else
                ' When the rows are not next to each other, only the entry is refreshed and no
                ' occurrence is written or removed.
                iVlrH1 = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T1Entrada").Value)
            End If

' Every row, whether compared or skipped, becomes the previous row here: HE is set to 1 and its
' last exit, Tem24 and date are stored.
proximo:
            HE = 1

            iHSaida = 0

            If rstMarc.Fields("T6Saida").Value <> "0000" Then
                iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T6Saida").Value)
            Else

                If rstMarc.Fields("T5Saida").Value <> "0000" Then
                    iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T5Saida").Value)
                Else

                    If rstMarc.Fields("T4Saida").Value <> "0000" Then
                        iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T4Saida").Value)
                    Else

                        If rstMarc.Fields("TESaida").Value <> "0000" Then
                            iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("TESaida").Value)
                        Else

                            If rstMarc.Fields("T2Saida").Value <> "0000" Then
                                iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T2Saida").Value)
                            Else
                                If rstMarc.Fields("T1Saida").Value <> "0000" Then
                                    iHSaida = oCadHor.ConvHora2Inteiro(rstMarc.Fields("T1Saida").Value)
                                End If
                            End If

                        End If

                    End If

                End If

            End If

            iIndice = rstMarc.Fields("Indice").Value

            If iHSaida < iVlrH1 Then
                Tem24 = True
            Else
                Tem24 = False
            End If

            DataMarc = rstMarc.Fields("DataMarcada").Value

            rstMarc.MoveNext()

        Loop
' Both the normal end and the error path close the recordset here.
Sair_sGeraInterjornada_Dig:
        If Not (rstMarc Is Nothing) Then
            rstMarc.Close()
        End If
        rstMarc = Nothing
        Exit Sub
' If CR_ExibeErros returns 5, execution resumes at the statement after the one that failed. Any
' other reply ends the method through cleanup.
Erro_sGeraInterjornada_Dig:
        Dim iResp As Short
        iResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sGeraInterjornada_Dig")
        If iResp = 5 Then
            Resume Next
        Else
            Resume Sair_sGeraInterjornada_Dig
        End If

    End Sub

    ''' <summary>
    ''' For an open competence, this opens the schedule change form, filled from the matricula
    ''' control and the form's current day fields.
    ''' </summary>
    Private Sub MnuHorarioAlt_000_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHorarioAlt_000.Click
        If Not fVerificaCompetencia(VB6SpecialMethods.ByVal6(Compet)) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Return
        End If

        fAlteraHorarioIMG = New f77AlteraHorarioIMG
        fAlteraHorarioIMG.Matricula = CRMATR1.CR_oMatricula
        fAlteraHorarioIMG.IUP = CRMATR1.CR_oCodPessoa
        fAlteraHorarioIMG.Nome = CRMATR1.CR_oNomePessoa
        fAlteraHorarioIMG.CodHorario = CodHor
        fAlteraHorarioIMG.Descricao = oModObj.CR_f76GetDescHorario(P_EmpHorar, CodHor)
        fAlteraHorarioIMG.Data = Data
        fAlteraHorarioIMG.Compet = Compet
        fAlteraHorarioIMG.Cracha = Cracha
        fAlteraHorarioIMG.TipoHorario = TipoHorario
        fAlteraHorarioIMG.Exibe()
    End Sub

    ''' <summary>
    ''' Fills blank punches from the schedule labels, asks for a justification if none exists, and
    ''' then saves.
    ''' </summary>
    Private Sub MnuHorarioAlt_001_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHorarioAlt_001.Click
        If Not fVerificaCompetencia(VB6SpecialMethods.ByVal6(Compet)) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Return
        End If

        fCadAFDTMot = New f77CadAFDTMotivos
        VB6Methods.Load6(fCadAFDTMot)

        ' A first entry or exit equal to "0000" takes the scheduled time from lblH1 or lblH2.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txE1) = "0000" Then
            txE1.Text = lblH1.Caption
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txS1) = "0000" Then
            txS1.Text = lblH2.Caption
        End If

        ' The second pair is filled only when lblH3 holds exactly five characters.
        If VB6Methods.Len6(lblH3.Caption) = 5 Then

            If CRLib80.CRBiblioteca.GetTextBoxValue(txE2) = "0000" Then
                txE2.Text = lblH3.Caption
            End If

            If CRLib80.CRBiblioteca.GetTextBoxValue(txS2) = "0000" Then
                txS2.Text = lblH4.Caption
            End If
        End If

        ' With no justification, the reasons form is opened and bExec is set, so the loop below
        ' waits for it.
        If lblJustifMarcacao.Caption = "" Then
            IndJust = 1

            fCadAFDTMot.Exibe(True, 0)
            bExec = True
        End If

        ' Spins with DoEvents until bExec is set to False elsewhere. Only after that does the save
        ' run.
        Do While bExec = True
            VB6Methods.DoEvents6()
        Loop

        cmdSalvaMarcacao_Click()
        fCadAFDTMot = Nothing
        Return
    End Sub

    Private Sub MnuHorarioAlt_002_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHorarioAlt_002.Click

        If Not fVerificaCompetencia(VB6SpecialMethods.ByVal6(Compet)) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Return
        End If

        ' Selects the MoveProxID adjustment with day option 1, then runs the shared adjustment
        ' handler.
        OpAjuste(MoveProxID).Value = True
        OpDiaAjuste(1).Value = True
        cmdAjuste_Click()

    End Sub

    Private Sub MnuHorarioAlt_003_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHorarioAlt_003.Click

        If Not fVerificaCompetencia(VB6SpecialMethods.ByVal6(Compet)) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Return
        End If

        ' The same as the previous handler, but with MoveAntesID and day option 0.
        OpAjuste(MoveAntesID).Value = True
        OpDiaAjuste(0).Value = True

        cmdAjuste_Click()
    End Sub


    ''' <summary>
    ''' Builds a comma-separated list of occurrence codes for the person's union. It works out the
    ''' period from DiaFechamPonto, then passes the list, the dates and Quantidade to
    ''' BuscaOcorEmail.
    ''' </summary>
    Public Sub sGeraEmail_Dig()
        Dim oAFD As o77CartaoPonto
        Dim oOcor As o77DiaOcorrencia
        Dim oPer As o77Periodo
        Dim rstOcor As ADODB.Recordset
        Dim sSql, sOcor As String
        Dim DataIni, DataFin As Date
        Dim DiaFechamPonto, Competencia As Short
        Dim Quantidade As Short
        Dim Valor As Double
        Dim pilha As New Stack(Of Integer)


        On Error GoTo Erro_sGeraEmail_Dig

        oAFD = New o77CartaoPonto
        oOcor = New o77DiaOcorrencia
        oPer = New o77Periodo

        oAFD.BDClasse = HSIS.BDClasse
        SetaConexao(oAFD.BDConexao)

        With oOcor
            .CodPessoa = oPessoa.CodPessoa
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
        End With

        sOcor = ""

        sSql = "select * from cpa_ocorrencia_Email where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"

        rstOcor = HSIS.BDConexao.Execute(sSql)

        ' A union with no configured codes exits before the list is built. This keeps the trim
        ' below from running on an empty string.
        If rstOcor.EOF Then
            GoTo Sair_sGeraEmail_Dig
        End If

        Do While Not rstOcor.EOF
            ' Codes are joined with a trailing comma, and Quantidade is overwritten on each row,
            ' so the last row's value is the one used.
            sOcor = sOcor & rstOcor.Fields("CodigoOcor").Value & ","
            Quantidade = rstOcor.Fields("Quantidade").Value
            rstOcor.MoveNext()
        Loop

        ' Removes the trailing comma: "12,15," becomes "12,15".
        sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)

        DiaFechamPonto = Val(oRegParam.DiaFechamPonto & "")

        ' A closing day of 0 uses the calendar month, from the 1st to the last day given by
        ' CR_fUltimoDiaMes. Any other closing day takes its bounds from oPer.Monta.
        If DiaFechamPonto = 0 Then
            oPer.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), DiaFechamPonto)
            DataIni = VB6Methods.CDate6("01" & "/" & _
                Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & _
                Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))
            DataFin = VB6Methods.CDate6(oLib.CR_fUltimoDiaMes(Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2), _
                                                Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4)) & "/" & _
                                                Strings.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & _
                                                Strings.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))
        Else
            oPer.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), DiaFechamPonto)
            DataIni = oPer.DataInicio
            DataFin = oPer.DataTermino
        End If

        BuscaOcorEmail(DataIni, DataFin, sOcor, Valor, Quantidade, oOcor, oPer)

Sair_sGeraEmail_Dig:
        If Not (rstOcor Is Nothing) Then
            rstOcor.Close()
        End If
        rstOcor = Nothing
        Exit Sub

' Any error is shown as number and description, and the method then leaves through cleanup.
Erro_sGeraEmail_Dig:
        VB6Methods.MsgBox6(Err.Number & " - " & Err.Description)
        Resume Sair_sGeraEmail_Dig

    End Sub
End Class
