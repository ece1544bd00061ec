'
' OBJETIVO...: CLASSE DE ACOES PARA O FORM F77RelOcorrencias (RELATÓRIO DE OCORRÊNCIA CONSOLIDADO NO PONTO)
'
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ADODB
Imports CR77Lib
Imports VBLibrary

Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Validates the screen for one of two modes chosen by iTipoTela, builds a Crystal Reports
    ''' selection formula in sSelFml by appending clauses from every filter list, picks an .rpt file
    ''' from the report type (optRel) and break option (optQbr), and then either previews the report
    ''' or exports it to a file. Each validation failure shows a message, moves focus to the field
    ''' in question and leaves without printing.
    ''' </summary>
    Private Sub sImprime()

        ' DECLARAACOES DE VARIAVEIS LOCAIS
        ' '''''''''''''''''''''''''''''''''
        On Error GoTo L_ErrorHandler

        ' iSel is the shared index for every list scan below, so each loop sets it again from
        ' zero; vRetorno receives each message result and, in the error handler, decides whether
        ' execution resumes.
        Dim iSel, vRetorno, i As Short
        ' vRel and vQbr hold the index of the checked button in optRel and optQbr; vPosLot is
        ' passed to the report as the NroPosLot formula.
        Dim vRel, vQbr, vPosLot As Short
        Dim sTit As String = ""
        Dim sTituloSub As String = ""
        Dim sSelFml As String = ""
        Dim sPessoas As String = ""
        Dim sSelOcorr As String = ""
        Dim sRel As String = ""
        Dim sDataBase As String = ""
        ' bExisteMatriculas records whether the inner "and (" group of union and person-type
        ' conditions is open for the current code, so its closing parenthesis is added exactly
        ' once; it is reset after each code.
        Dim bExisteMatriculas As Boolean
        ' Each new row is compared with the last code handled, so consecutive selected rows of the
        ' same code produce a single group.
        Dim iCodOcorrPai As Short
        Dim sSelOutraOcorr As String = ""
        Dim sSelOcorrFiltro As String = ""

        Dim rsTmp As ADODB.Recordset
        Dim DataInicio, DataFinal As String

        ' iTipoTela = 0 is the period mode, driven by a competence and a date range; any other
        ' value is the retroactive mode, driven by a reference date and a count of consecutive
        ' occurrences.
        If iTipoTela = 0 Then
            ' A nonzero result rejects the competence; this path leaves through L_Exit, which also
            ' restores the mouse pointer, while the date checks below leave with Exit Sub.
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) <> 0 Then
                vRetorno = CR77Lib.oErr.CR_Msg(535, vbCritical + vbOKOnly, "Crítica")

                mskCompet.SetFocus()

                GoTo L_Exit
            End If

            If Not VB6Methods.IsDate6(txDataInicial.FormattedText) Then
                vRetorno = CR77Lib.oErr.CR_Msg(22, vbCritical + vbOKOnly, "Crítica")

                Call txDataInicial.SetFocus()
                Exit Sub
            End If

            If Not VB6Methods.IsDate6(txDataFinal.FormattedText) Then
                vRetorno = CR77Lib.oErr.CR_Msg(22, vbCritical + vbOKOnly, "Crítica")

                Call txDataFinal.SetFocus()
                Exit Sub
            End If

            ' Oper.Monta computes the start and end of the point-closing period for the typed
            ' competence and the closing day; those bounds decide below whether the typed dates
            ' fit inside the competence.
            Call Oper.Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)), L_LIB.oRegParam.DiaFechamPonto)
            DataInicio = VB6Methods.Format6(Oper.DataInicio, "dd/mm/yyyy", 0, 0)
            DataFinal = VB6Methods.Format6(Oper.DataTermino, "dd/mm/yyyy", 0, 0)

            ' If either typed date falls outside the computed period, the competence clause is
            ' dropped and only the date range filters, and the subtitle leaves out the competence.
            ' Example: a period running from the 16th to the 15th of the next month with a typed
            ' start on the 10th leaves sSelFml empty here.
            If (VB6Methods.CDate6(txDataInicial.FormattedText) < VB6Methods.CDate6(DataInicio)) Or (VB6Methods.CDate6(txDataFinal.FormattedText) > VB6Methods.CDate6(DataFinal)) Then
                sTituloSub = "'Competência (" & txDataInicial.FormattedText & " a " & txDataFinal.FormattedText & ")'"
                sSelFml = ""
            Else
                sTituloSub = "'Competência " & mskCompet.Text & " (" & txDataInicial.FormattedText & " a " & txDataFinal.FormattedText & ")'"
                ' Val and then CStr turn the masked competence into a plain number; the trailing "
                ' AND " joins it to the date clause appended next.
                sSelFml = "{CPA_IMAGEM_PONTO.Competencia} = " & CStr(Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)))
                sSelFml = sSelFml & " AND "
            End If

            ' The typed dates are split into year, month and day for Crystal's In Date(y,m,d) To
            ' Date(y,m,d) range; a start on day 5 of month 3 becomes Date(year,3,5).
            sSelFml = sSelFml & " {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(" & CStr(Year(CDate(txDataInicial.FormattedText))) & "," & CStr(Month(CDate(txDataInicial.FormattedText))) & "," & CStr(Microsoft.VisualBasic.DateAndTime.Day(CDate(txDataInicial.FormattedText))) & ")"
            sSelFml = sSelFml & " To Date(" & CStr(Year(CDate(txDataFinal.FormattedText))) & "," & CStr(Month(CDate(txDataFinal.FormattedText))) & "," & CStr(Microsoft.VisualBasic.DateAndTime.Day(CDate(txDataFinal.FormattedText))) & ") "

            ' The Excel export takes its own route in sGeraExcelNovo and returns here, so none of
            ' the list filters or report choices below apply to it.
            If chkExportaXLS.Checked Then
                Call sGeraExcelNovo()
                Exit Sub
            End If

        Else

            ' Retroactive mode: txDataRetroagida is the reference date and txQtdeDias the number
            ' of consecutive occurrences, which must be from 1 to 25.
            If Not VB6Methods.IsDate6(txDataRetroagida.FormattedText) Then
                vRetorno = CR77Lib.oErr.CR_Msg(22, vbCritical + vbOKOnly, "Crítica")

                Call txDataRetroagida.SetFocus()
                Exit Sub
            End If

            If Val(txQtdeDias.Text) = 0 Then
                vRetorno = CR77Lib.oErr.CR_Msg(24, vbCritical + vbOKOnly, "Crítica")

                Call txQtdeDias.SetFocus()
                Exit Sub
            End If

            If Val(txQtdeDias.Text) > 25 Then
                VB6Methods.MsgBox6("Limite máximo é de 25 ocorrências consecutivas", MsgBoxStyle.Critical, "Crítica")
                Call txDataRetroagida.SetFocus()
                Exit Sub
            End If

            ' sDataBase starts as the YYYYMM of the reference date and is moved one month back or
            ' forward when the date falls before or after that month's closing period, so it names
            ' the competence that actually contains the date.
            sDataBase = VB6Methods.Format6(txDataRetroagida.FormattedText, "YYYYMM", 0, 0)
            With Oper
                Call .Monta(sDataBase, L_LIB.oRegParam.DiaFechamPonto)
                DataInicio = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                DataFinal = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            End With
            ' The empty first branch leaves sDataBase as it is when the date lies inside the
            ' computed period.
            If (VB6Methods.CDate6(txDataRetroagida.FormattedText) >= CDate(DataInicio)) And (VB6Methods.CDate6(txDataRetroagida.FormattedText) <= CDate(DataFinal)) Then
            ElseIf VB6Methods.CDate6(txDataRetroagida.FormattedText) < CDate(DataInicio) Then
                sDataBase = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6(txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
            ElseIf VB6Methods.CDate6(txDataRetroagida.FormattedText) > CDate(DataFinal) Then
                sDataBase = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", 1, VB6Methods.CDate6(txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
            End If

            'Limpa a tabela CPA_TEMP, para excluir as matrículas selecionadas anteriormente.
            Call HSIS.BDConexao.Execute("DELETE FROM CPA_TEMP WHERE NroEstacao = " & CStr(HSIS.NroEstacao))

            ' Only the first selected occurrence row is used here; the loop stops on it, leaving
            ' iSel at that row for the next steps.
            For iSel = 0 To lstOcorrencias.ListCount - 1
                If lstOcorrencias.Selected(iSel) = True Then
                    sOcor = CStr(Val(Strings.Left(lstOcorrencias.List(iSel), 4)))
                    Exit For
                End If
            Next iSel

            sPessoas = ""
            ' The code in the first 4 characters of that row goes to fBuscaPessoas, whose result
            ' limits the report to the people it returns.
            iCodOcorrPai = Val(Strings.Left(lstOcorrencias.List(iSel), 4))
            sPessoas = fBuscaPessoas(iCodOcorrPai)

            ' The last character of the returned list is dropped before it goes into the IN [...]
            ' list; a result of one character or less is left as it is.
            If VB6Methods.Len6(Trim(sPessoas)) > 1 Then
                sPessoas = Strings.Left(sPessoas, VB6Methods.Len6(sPessoas) - 1)
            End If
            'monta filtro de pessoas
            sSelFml = ""
            ' The people clause is optional; the competence limit is always added, keeping
            ' occurrences of competences up to sDataBase.
            If sPessoas <> "" Then
                sSelFml = sSelFml & "{MATRICULA_EXTERNA.mteCodPessoa} IN [" & sPessoas & "] and "
            End If
            sSelFml = sSelFml & " {CPA_OCORRENCIA_PONTO.Competencia} <= " & sDataBase
        End If

        ' With subdivision paging checked, a value must already be picked into txSubDvLot;
        ' otherwise focus goes to the picker button.
        If chkSubDivisao.Value = 1 Then
            If txSubDvLot.Text = "" Then
                vRetorno = CR77Lib.oErr.CR_Msg(24, vbCritical + vbOKOnly, "Crítica")

                Call cmdPLst(0).SetFocus()
                Exit Sub
            End If
        End If

        'select para abono
        If optAbono(0).Value Then
            ' Option 0 keeps only rows with VALORABONADO = 0, option 1 only rows with 1, and any
            ' other option adds nothing. The leading " AND " is safe because both modes have
            ' already put at least one clause into sSelFml.
            sSelFml = sSelFml & " AND "
            sSelFml = sSelFml & "{CPA_OCORRENCIA_PONTO.VALORABONADO} = 0"
        ElseIf optAbono(1).Value Then
            sSelFml = sSelFml & " AND "
            sSelFml = sSelFml & "{CPA_OCORRENCIA_PONTO.VALORABONADO} = 1"
        End If

        ' incluir abrangencia ao select.
        If Not optAbrangencia(0).Value Then
            ' Unless the first scope option is chosen, rows are limited to the company in
            ' HSIS.CodEmpresa.
            sSelFml = sSelFml & " AND "
            sSelFml = sSelFml & "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        End If
        ' sSelOcorr will hold one parenthesized group per selected code, joined with OR; it is
        ' also reused later as the subreport's selection.
        bExisteMatriculas = False
        sSelOcorr = ""
        ' variavel que acumula as selecões
        '
        ' variavel critacal paranao repetir os codigos de ocorrencia
        ' no select
        iCodOcorrPai = 0
        ' The code filter is built only for a partial selection; with nothing or everything
        ' selected, no code restriction is added.
        If lstOcorrencias.SelCount > 0 And lstOcorrencias.ListCount <> lstOcorrencias.SelCount Then 'Monta filtro para ocorrências.
            For iSel = 0 To lstOcorrencias.ListCount - 1
                ' Each row carries the code in its first 4 characters, the union in characters 108
                ' to 110 and the person type in its last 2; "XXX" and "XX" in those places mark
                ' the general row that covers any union or type.
                If lstOcorrencias.Selected(iSel) = True And iCodOcorrPai <> Val(Strings.Left(lstOcorrencias.List(iSel), 4)) Then
                    iCodOcorrPai = CShort(Val(Strings.Left(lstOcorrencias.List(iSel), 4)))
                    ' A selected general row for a code includes the code and excludes each
                    ' unselected specific row of that code. For example, code 12 with a row
                    ' for union '001' and type '02' left unselected gives ({Codigo} = 12 and (
                    ' ({Sindicato} <> '001' or {TpPessoa} <> '02'))). With no unselected rows
                    ' it gives just ({Codigo} = 12).
                    If Trim(Mid(lstOcorrencias.List(iSel), 108, 3)) = "XXX" And Strings.Right(lstOcorrencias.List(iSel), 2) = "XX" Then
                        ' Rows from the general row to the end of the list are scanned; only
                        ' unselected rows of the same code add exclusions, and rows of other codes
                        ' are skipped here.
                        For i = iSel To lstOcorrencias.ListCount - 1
                            ' começar com sel
                            If i = iSel Then
                                If sSelOcorr <> "" Then
                                    sSelOcorr = sSelOcorr & " OR ({CPA_OCORRENCIA_TMP.Codigo} = " & CStr(iCodOcorrPai)
                                Else
                                    sSelOcorr = "({CPA_OCORRENCIA_TMP.Codigo} = " & CStr(iCodOcorrPai)
                                End If
                            Else
                                If iCodOcorrPai = Val(Strings.Left(lstOcorrencias.List(i), 4)) Then
                                    If lstOcorrencias.Selected(i) = False Then
                                        If Not bExisteMatriculas Then
                                            sSelOcorr = sSelOcorr & " and ("
                                            bExisteMatriculas = True
                                        Else
                                            sSelOcorr = sSelOcorr & " and "
                                        End If
                                        ' A row with both union and type set excludes only that
                                        ' pair, written as the negation (union <> s or type <> t);
                                        ' a row with one part set to "XXX" or "XX" excludes just
                                        ' the other part.
                                        If Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(i), 2) <> "XX" Then
                                            'Todas
                                            sSelOcorr = sSelOcorr & " ({CPA_OCORRENCIA_TMP.Sindicato} <> '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                            sSelOcorr = sSelOcorr & " or {CPA_OCORRENCIA_TMP.TpPessoa} <> '" & Strings.Right(lstOcorrencias.List(i), 2) & "')"
                                        ElseIf Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" Then
                                            'Somente sindicato
                                            sSelOcorr = sSelOcorr & " {CPA_OCORRENCIA_TMP.Sindicato} <> '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                        Else
                                            'somente tipo de pessoal
                                            sSelOcorr = sSelOcorr & " {CPA_OCORRENCIA_TMP.TpPessoa} <> '" & Strings.Right(lstOcorrencias.List(i), 2) & "'"
                                        End If
                                    End If
                                End If
                            End If
                        Next i
                        ' Closes the "(Codigo = n" group, and then the inner "and (" group when
                        ' exclusions were added, resetting the flag for the next code.
                        sSelOcorr = sSelOcorr & ")"
                        If bExisteMatriculas Then
                            sSelOcorr = sSelOcorr & ")"
                            bExisteMatriculas = False
                        End If
                    Else
                        ' With no general row selected, the first selected row of the code opens
                        ' the group and each later selected row of that code is ORed into it.
                        ' Example: code 12 with the pair ('001','02') and union-only '003'
                        ' selected gives ({Codigo} = 12 and ( ({Sindicato} = '001' and {TpPessoa}
                        ' = '02') or {Sindicato} = '003')).
                        For i = iSel To lstOcorrencias.ListCount - 1
                            If i = iSel Then
                                If sSelOcorr <> "" Then
                                    sSelOcorr = sSelOcorr & " OR ({CPA_OCORRENCIA_TMP.Codigo} = " & CStr(iCodOcorrPai)
                                Else
                                    sSelOcorr = "({CPA_OCORRENCIA_TMP.Codigo} = " & CStr(iCodOcorrPai)
                                End If
                                If Not bExisteMatriculas Then
                                    sSelOcorr = sSelOcorr & " and ("
                                    bExisteMatriculas = True
                                Else
                                    sSelOcorr = sSelOcorr & " and "
                                End If
                                If Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(i), 2) <> "XX" Then
                                    'Todas
                                    sSelOcorr = sSelOcorr & " ({CPA_OCORRENCIA_TMP.Sindicato} = '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                    sSelOcorr = sSelOcorr & " and {CPA_OCORRENCIA_TMP.TpPessoa} = '" & Strings.Right(lstOcorrencias.List(i), 2) & "')"
                                ElseIf Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" Then
                                    'Somente sindicato
                                    sSelOcorr = sSelOcorr & " {CPA_OCORRENCIA_TMP.Sindicato} = '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                Else
                                    'somente tipo de pessoal
                                    sSelOcorr = sSelOcorr & " {CPA_OCORRENCIA_TMP.TpPessoa} = '" & Strings.Right(lstOcorrencias.List(i), 2) & "'"
                                End If
                            Else
                                If iCodOcorrPai = Val(Strings.Left(lstOcorrencias.List(i), 4)) Then
                                    If lstOcorrencias.Selected(i) = True Then
                                        If Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(i), 2) <> "XX" Then
                                            'Todas
                                            sSelOcorr = sSelOcorr & " or ({CPA_OCORRENCIA_TMP.Sindicato} = '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                            sSelOcorr = sSelOcorr & " and {CPA_OCORRENCIA_TMP.TpPessoa} = '" & Strings.Right(lstOcorrencias.List(i), 2) & "')"
                                        ElseIf Trim(Mid(lstOcorrencias.List(i), 108, 3)) <> "XXX" Then
                                            'Somente sindicato
                                            sSelOcorr = sSelOcorr & " or {CPA_OCORRENCIA_TMP.Sindicato} = '" & Trim(Mid(lstOcorrencias.List(i), 108, 3)) & "'"
                                        Else
                                            'somente tipo de pessoal
                                            sSelOcorr = sSelOcorr & " or {CPA_OCORRENCIA_TMP.TpPessoa} = '" & Strings.Right(lstOcorrencias.List(i), 2) & "'"
                                        End If
                                    End If
                                End If
                            End If
                        Next i
                        sSelOcorr = sSelOcorr & ")"
                        If bExisteMatriculas Then
                            sSelOcorr = sSelOcorr & ")"
                            bExisteMatriculas = False
                        End If
                    End If
                End If
            Next iSel
        End If

        ' The groups built for CPA_OCORRENCIA_TMP are reused on the main table by renaming the
        ' table to CPA_OCORRENCIA_PONTO and the field Codigo to CodOcorrencia; sSelOcorr itself
        ' keeps the TMP names for the subreport below.
        If sSelOcorr <> "" Then
            sSelOcorrFiltro = sSelOcorr
            sSelOcorrFiltro = Replace(sSelOcorrFiltro, "CPA_OCORRENCIA_TMP", "CPA_OCORRENCIA_PONTO")
            sSelOcorrFiltro = Replace(sSelOcorrFiltro, "Codigo", "CodOcorrencia")

            sSelFml = sSelFml & " and (" & sSelOcorrFiltro & ")"
        End If

        iCodOcorrPai = 0
        bExisteMatriculas = False
        sSelOutraOcorr = ""
        ' A second, coarser clause on the code alone: each selected code once, ORed together, so
        ' codes 12 and 15 give ({CODOCORRENCIA} = 12 OR {CODOCORRENCIA} = 15).
        If lstOcorrencias.SelCount > 0 And lstOcorrencias.ListCount <> lstOcorrencias.SelCount Then 'Monta filtro para ocorrências.
            For iSel = 0 To lstOcorrencias.ListCount - 1
                If lstOcorrencias.Selected(iSel) = True And iCodOcorrPai <> Val(Strings.Left(lstOcorrencias.List(iSel), 4)) Then
                    iCodOcorrPai = CShort(Val(Strings.Left(lstOcorrencias.List(iSel), 4)))
                    If sSelOutraOcorr <> "" Then
                        sSelOutraOcorr = sSelOutraOcorr & " OR {CPA_OCORRENCIA_PONTO.CODOCORRENCIA} = " & CStr(iCodOcorrPai)
                    Else
                        sSelOutraOcorr = "{CPA_OCORRENCIA_PONTO.CODOCORRENCIA} = " & CStr(iCodOcorrPai)
                    End If
                End If
            Next iSel
            If (sSelOutraOcorr <> "") Then
                sSelFml = sSelFml & " and (" & sSelOutraOcorr & ")"
            End If
        End If

        ' sOcor is the scratch buffer for each list filter below, so it is cleared before each
        ' one.
        sOcor = ""

        ' Branch codes are numeric: the first 4 characters go through Val and are joined with
        ' commas, and the final comma is cut, so rows starting "0001" and "0012" give IN [1,12].
        If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then 'Monta filtro para Filial.
            For iSel = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(iSel) = True Then
                    sOcor = sOcor & CStr(Val(Strings.Left(lstFilial.List(iSel), 4))) & ","
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
            sSelFml = sSelFml & " AND {MATRICULA_EXTERNA.mteNroFilial} IN [" & sOcor & "]"
        End If

        sOcor = ""
        If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then 'Monta filtro para Lotação.
            For iSel = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(iSel) = True Then
                    ' Work-location codes are text: the first 17 characters of each row, trimmed
                    ' and quoted, as with position (8 characters), schedule (10) and cost centre
                    ' (17) below.
                    sOcor = sOcor & "'" & Trim(Strings.Left(lstLotacao.List(iSel), 17)) & "',"
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)


            sSelFml = sSelFml & " AND {PESSOA_FUNC.pfuCodLotacao} IN [" & sOcor & "]"
        End If

        sOcor = ""
        If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then 'Monta filtro para Cargo.
            For iSel = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(iSel) = True Then
                    sOcor = sOcor & "'" & Trim(Strings.Left(LstCargo.List(iSel), 8)) & "',"
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)


            sSelFml = sSelFml & " AND {PESSOA_FIS_FUNC.pffCodCargo} IN [" & sOcor & "]"
        End If

        sOcor = ""
        If LstEscala.SelCount > 0 And LstEscala.ListCount <> LstEscala.SelCount Then 'Monta filtro para Escala.
            For iSel = 0 To LstEscala.ListCount - 1
                If LstEscala.Selected(iSel) = True Then
                    sOcor = sOcor & "'" & Trim(Strings.Left(LstEscala.List(iSel), 10)) & "',"
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)


            sSelFml = sSelFml & " AND {CPA_PESSOA.CodEscala} IN [" & sOcor & "]"
        End If

        sOcor = ""
        If LstCentroCusto.SelCount > 0 And LstCentroCusto.ListCount <> LstCentroCusto.SelCount Then 'Monta filtro para Centro de Custo.
            For iSel = 0 To LstCentroCusto.ListCount - 1
                If LstCentroCusto.Selected(iSel) = True Then
                    sOcor = sOcor & "'" & Trim(Strings.Left(LstCentroCusto.List(iSel), 17)) & "',"
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)


            sSelFml = sSelFml & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sOcor & "]"
            'ao invés de fazer um join com c_custo, utilizaremos a seleção das opções
            sSelFml = sSelFml & " and {EMPRESA_DESCRITOR.DCRCODEMPCCUSTO}={CENTRO_CUSTO.CCUCODEMPRESA} "
        End If

        sOcor = ""
        ' The client filter applies on any selection, even a full one. Client names are looked up
        ' in CAMPO_USUARIO with their quotes doubled, and the matching person codes become an IN
        ' list on mteCodPessoa; if the query finds nobody, no client clause is added.
        If lstCliente.SelCount > 0 Then 'Monta filtro para Cliente.
            For iSel = 0 To lstCliente.ListCount - 1
                If lstCliente.Selected(iSel) = True Then
                    sOcor = sOcor & "'" & Replace(Trim(lstCliente.List(iSel)), "'", "''") & "',"
                End If
            Next iSel

            sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)

            sTit = "select mtecodpessoa from CAMPO_USUARIO, MATRICULA_EXTERNA "
            sTit = sTit & " Where mteCodPessoa = cusCodPessoa"
            sTit = sTit & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            sTit = sTit & " and mteUltSituacao <>'3'"

            ' The user-field sequence number searched depends on the custom ID in HSIS.CustomID.
            If HSIS.CustomID = "CST0225" Then
                sTit = sTit & " and cusUsuNroSeql=1012 "
            Else
                sTit = sTit & " and cusUsuNroSeql=40 "
            End If

            sTit = sTit & " and cusString in (" & sOcor & ")"

            rsTmp = HSIS.BDConexao.Execute(sTit, , 0)
            If Not rsTmp.EOF Then
                sOcor = ""
                Do While Not rsTmp.EOF
                    ' Each person code is followed by a comma; the last comma is cut after the
                    ' loop.
                    sOcor = sOcor & CStr(rsTmp.Fields("mteCodPessoa").Value & ",")
                    rsTmp.MoveNext()
                Loop

                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                sSelFml = sSelFml & " AND {MATRICULA_EXTERNA.mteCodPessoa} in [" & sOcor & "]"
            End If
            rsTmp.Close()
        End If

        ' A chosen person in lCodPessoa limits the report to that person; otherwise people whose
        ' last situation is '3' are left out.
        If lCodPessoa > 0 Then
            sSelFml = sSelFml & " AND {MATRICULA_EXTERNA.mteCodPessoa} = " & CStr(lCodPessoa)
        Else
            sSelFml = sSelFml & " AND {MATRICULA_EXTERNA.MTEULTSITUACAO}<>'3' "
        End If

        ' "00:00" means no limit; any other time is converted by ConverteHora and keeps only
        ' occurrences with a value up to it.
        If MskHora.Text <> "00:00" Then
            sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.VALOROCORRENCIA} <= " & CStr(ConverteHora(MskHora.Text))
        End If

        ' The hourglass stays on until L_Exit sets the pointer back to the arrow.
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' A new report manager is created on each call and logs on with the stored connection data
        ' before formulas, selection and file are set.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        Call CR_s77SetRPreviewDim(Report1, "Relatório de Ocorrências")
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' If no button is checked, vRel and vQbr keep the Short default of 0.
        For iSel = 0 To optRel.Count - 1
            If optRel(iSel).Value = True Then
                vRel = iSel
                Exit For
            End If
        Next iSel

        For iSel = 0 To optQbr.Count - 1
            If optQbr(iSel).Value = True Then
                vQbr = iSel
                Exit For
            End If
        Next iSel

        ' Only break option 3 with subdivision paging asks CR_fNroPosLot for the position; every
        ' other case passes 17.
        If vQbr = 3 Then
            If chkSubDivisao.Value = 1 Then 'pode ser na primeira ou segunda colocação
                vPosLot = oModObj.CR_fNroPosLot(nroPrm)
            Else
                vPosLot = 17
            End If
        Else
            vPosLot = 17
        End If

        ' paginar por lotacao
        Call Report1.SetFormula("OptQbr = " & vQbr, 0)
        Call Report1.SetFormula("NroPosLot = " & vPosLot, 1)
        Call Report1.SetFormula("PaginaNovaLotacao = " & If(chkPaginaNovaLotacao.Value = 1, 1, 0), 2)
        ' sTituloSub already carries its single quotes, so it arrives as a string literal; in
        ' retroactive mode it is empty.
        Call Report1.SetFormula("TituloSub = " & sTituloSub, 3)
        Call Report1.SetFormula("estacao = " & HSIS.NroEstacao, 4)

        ' Break option 4 forces report type 2 before any file is chosen.
        If vQbr = 4 Then vRel = 2

        ' When TipoAbragOcor is other than 2, the block below picks the file and jumps to
        ' L_ROD_REL; when it is 2, execution falls through to the lotação layouts.
        If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
            ' Break option 5 maps report type 1 to 2 and every other type to 0.
            If vQbr = 5 Then
                Select Case vRel
                    Case 1
                        vRel = 2
                    Case Else
                        vRel = 0
                End Select
            End If

            If iTipoTela = 0 Then
                ' For these custom IDs and options, the main selection is tied to this station's
                ' CPA_OCORRENCIA_TMP rows by person type and union.
                If (HSIS.CustomID = "CST0003" And optQbr(6).Value) Or (HSIS.CustomID = "CST0123" And optQbr(6).Value) Or (HSIS.CustomID = "CST0209" And (vRel = 0 And chkExportacao.Value = 0)) Then
                    sSelFml = sSelFml & " AND {CPA_OCORRENCIA_TMP.NROESTACAO} = " & HSIS.NroEstacao
                    sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.TPPESSOA} = {CPA_OCORRENCIA_TMP.TpPessoa}"

                    If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
                        sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.Sindicato} = {CPA_OCORRENCIA_TMP.Sindicato}"
                    Else
                        sSelFml = sSelFml & " AND {CPA_LOTACAO.CODEMPLOTAC} = '" & P_EmpLotac & "'"
                        sSelFml = sSelFml & " AND {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara}"
                    End If
                ElseIf vRel = 1 Or vRel = 2 Or (vRel = 0 And chkExportacao.Value = 0) Then
                    Dim oSubRelocor As New CRRelMgr80.CRSubRelatorio
                    If sSelOcorr <> "" Then
                        oSubRelocor.SeletionFormula = "(" & sSelOcorr & ")"
                    End If
                    oSubRelocor.Nome = "ocor"
                    Call Report1.AddSubRelatorio(oSubRelocor)

                Else
                    sSelFml = sSelFml & " AND {CPA_OCORRENCIA_TMP.NROESTACAO} = " & HSIS.NroEstacao
                    sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.TPPESSOA} = {CPA_OCORRENCIA_TMP.TpPessoa}"
                    If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
                        sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.Sindicato} = {CPA_OCORRENCIA_TMP.Sindicato}"
                    Else
                        sSelFml = sSelFml & " AND {CPA_LOTACAO.CODEMPLOTAC} = '" & P_EmpLotac & "'"
                        sSelFml = sSelFml & " AND {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara}"
                    End If
                End If
                ' Break option 8 chooses the second analytic layout, overriding the type chosen so
                ' far.
                If vQbr = 8 Then
                    vRel = 4
                End If
                ' For the analytic type, chkExportacao switches between the preview layout and the
                ' CSV layout.
                Select Case vRel
                    Case 0
                        If chkExportacao.Value = 0 Then
                            sRel = "ptoOcorrenciaAnalitico.rpt"
                        Else
                            sRel = "ptoOcorACSV.rpt"
                        End If
                    Case 1
                        sRel = "ptoOcorrenciaSintetico.rpt"
                    Case 2
                        sRel = "ptoOcorSintColab.rpt"
                    Case 3
                        sRel = "ptoOcorColab.rpt"
                    Case 4
                        sRel = "ptoOcorrenciaAnalitico2.rpt"
                End Select
            Else
                ' Retroactive mode always joins the station's TMP rows and uses the "OC" layouts.
                sSelFml = sSelFml & " AND {CPA_OCORRENCIA_TMP.NROESTACAO} = " & HSIS.NroEstacao
                sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.TPPESSOA} = {CPA_OCORRENCIA_TMP.TpPessoa}"
                If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
                    sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.Sindicato} = {CPA_OCORRENCIA_TMP.Sindicato}"
                Else
                    sSelFml = sSelFml & " AND {CPA_LOTACAO.CODEMPLOTAC} = '" & P_EmpLotac & "'"
                    sSelFml = sSelFml & " AND {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara}"
                End If
                Select Case vRel
                    Case 0
                        sRel = "ptoOcorrenciaAnaliticoOC.rpt"
                    Case 1
                        sRel = "ptoOcorrenciaSinteticoOC.rpt"
                    Case 2
                        sRel = "ptoOcorSintColabOC.rpt"
                    Case 3
                        sRel = "ptoOcorColabOC.rpt"
                End Select
            End If
            GoTo L_ROD_REL
        End If

        ' Reached only when TipoAbragOcor is 2, so the join below goes through CPA_LOTACAO
        ' filtered by P_EmpLotac.
        sSelFml = sSelFml & " AND {CPA_OCORRENCIA_TMP.NROESTACAO} = " & HSIS.NroEstacao
        sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.TPPESSOA} = {CPA_OCORRENCIA_TMP.TpPessoa}"

        If L_LIB.oRegParam.TipoAbragOcor <> 2 Then
            sSelFml = sSelFml & " AND {CPA_OCORRENCIA_PONTO.Sindicato} = {CPA_OCORRENCIA_TMP.Sindicato}"
        Else
            sSelFml = sSelFml & " AND {CPA_LOTACAO.CODEMPLOTAC} = '" & P_EmpLotac & "'"
            sSelFml = sSelFml & " AND {CPA_IMAGEM_PONTO.CODLOTACAO} = {CPA_LOTACAO.DePara}"
        End If

        If iTipoTela = 0 Then
            Select Case vRel
                Case 0
                    If chkExportacao.Value = 0 Then
                        sRel = "ptoOcorrenciaAnaliticolot.rpt"
                    Else
                        sRel = "ptoOcorALotCSV.rpt"
                    End If
                Case 1
                    sRel = "ptoOcorrenciaSinteticolot.rpt"
                Case 2
                    sRel = "ptoOcorSintColablot.rpt"
            End Select
        Else
            Select Case vRel
                Case 0
                    sRel = "ptoOcorrenciaAnaliticoOClot.rpt"
                Case 1
                    sRel = "ptoOcorrenciaSinteticoOClot.rpt"
                Case 2
                    sRel = "ptoOcorSintColabOClot.rpt"
            End Select
        End If

L_ROD_REL:
        ' The access-restriction clause for the company, over the branch and work-location fields,
        ' is appended last on every path before the whole formula is handed to the report.
        sSelFml = sSelFml & CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        Report1.SelectionFormula = sSelFml

        ' verifica se tem rel customizado
        If HSIS.CustomID = "CST0003" And optQbr(6).Value = True Then
            ' A custom layout for these custom IDs replaces whatever file was chosen above.
            sRel = "ptoOcorBRASAFEN.rpt"
        ElseIf HSIS.CustomID = "CST0123" And optQbr(6).Value = True Then
            sRel = "ptoOcorrenciaCC.rpt"
        ElseIf (HSIS.CustomID = "CST0209" And vRel = 0 And chkExportacao.Value = 0) Then
            sRel = "ptoOcorrenciaAnaliticoRio.rpt"
        End If

        ' CR_f76MontaNomeExterno turns the bare file name into the path the report manager loads.
        Report1.ReportFileName = CR_f76MontaNomeExterno(sRel, True, 0)

        If chkExportacao.Value = 0 Then
            ' Without export, Action(1) runs the report, and a failure shows the manager's error
            ' code and message.
            If Not Report1.Action(1) Then
                vRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        Else
            ' The export subtitle is always built from the competence and date fields, whichever
            ' mode is active.
            Call Report1.SetFormula("TituloSub = 'Competencia " & mskCompet.Text & " (" & txDataInicial.FormattedText & " a " & txDataFinal.FormattedText & ")'", 4)
            Report1.Destination = CRRelMgr80.crExpDestinationType.crExpDestinationFile

            oCmDialog.DialogTitle = "Salva arquivo como"
            oCmDialog.Filter = "*.txt | *.TXT"
            ' The suggested file name carries the current time as HHMMSS, so repeated exports get
            ' different default names.
            oCmDialog.FileName = "Ocorrencias_" & VB6Methods.Format6(TimeOfDay, "HHMMSS", 0, 0)
            oCmDialog.InitDir = ""
            oCmDialog.CancelError = True

            oCmDialog.Action = 2

            If oCmDialog.FileName = "" Then
                Exit Sub
            End If

            ' The chosen file name becomes the export target, and Exporta reports failure through
            ' the same error display as printing.
            Report1.PrintFormatType = 9
            Report1.PrintFileName = oCmDialog.FileName
            If Not Report1.Exporta(False) Then
                vRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

L_Exit:
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

L_ErrorHandler:
        ' Any runtime error shows its number and description with the routine name; a result of 5
        ' resumes at the next statement, and any other result leaves through L_Exit, restoring the
        ' pointer.
        vRetorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)

        If vRetorno = 5 Then
            Resume Next
        Else
            Resume L_Exit
        End If
    End Sub
End Class
