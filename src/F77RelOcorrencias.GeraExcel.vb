' Exports the form's filtered time-clock occurrences to a new Excel workbook, using Excel through
' late binding. sGeraExcelNovo asks for a save path, fills the header row of the shared array
' vlArrayExpXLS, and builds one FROM/WHERE clause from the form's option buttons and list boxes.
' It runs that clause first as a COUNT query, whose total drives the progress bar, and then as the
' data query, handing each row to AdicionaLinhaXLSNovo. The array is then written to the sheet in
' one assignment, and the workbook is formatted and saved. On any exception, sFechaExcel discards
' the workbook and quits Excel.
Imports CrAuditLib.CR77Audit
Imports CrLib.CR77Lib
Imports CrLib.CR77Lib.oLib
Imports CrLicLib.CR77LibLic
Imports CrPtoLib.CR77ApurLib
Imports CrPtoLib.CR77LibPto
Imports CrPtoSubLib.CR77SubLibPonto
Imports CrSegLib.CR77SegLib
Imports ADODB
Imports CRRegLib.CR_RegMgr
Imports CrPtoLib
Imports VBLibrary.VB6Methods

Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form

#Region "Geração de Excel e Insert"

    ''' <summary>
    ''' Builds and saves the export in one pass. It relies on form-level variables that are not
    ''' declared here (b, sAux, sAux2, sOcor, iUltimaMarcada, vlArrayExpXLS), so it resets the ones
    ''' it reuses before filling them.
    ''' </summary>
    Private Sub sGeraExcelNovo()

        Dim oPer As New o77Periodo
        Dim sArquivo As String = ""

        Dim sSelect As String
        Dim sFrom As String
        Dim sSelectCliente As String
        Dim rs As Recordset
        Dim sSelectN As String
        Dim i As Integer
        Dim j As Integer
        Dim ifinal As Integer
        Dim fPorc As Single

        ' Declared As Object so every Excel call is late-bound. The placeholder objects are
        ' replaced by the real application, workbook and sheet right after the dialog.
        Dim oXlApp As New Object
        Dim oXlBook As New Object
        Dim oXlSheet As New Object

        Try

            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salvar arquivo de exportação como"
                .InitDir = HSIS.DiretorioTemp
                ' With CancelError set, cancelling the dialog follows the CommonDialog convention
                ' of raising an error, which lands in the Catch block before Excel is started.
                .CancelError = True
                .Filter = "(*.xlsx) | *.xlsx"
                ' Hour and minute are concatenated without padding, so 9:05 becomes "95" in the
                ' suggested name.
                .FileName = "EMP_" & HSIS.CodEmpresa & "_" & mskCompet.ClipText & "_" & Date.Now.Hour & Date.Now.Minute & ".xlsx"
                ' Action 2 opens the dialog in Save As mode. The chosen path is read back into
                ' sArquivo and used by SaveAs at the end.
                .Action = 2
                sArquivo = .FileName
            End With

            oXlApp = CreateObject6("Excel.Application", "")
            oXlBook = oXlApp.Workbooks.Add()
            oXlSheet = oXlBook.Worksheets(1)

            oXlSheet.Name = "Plan1"

            ' Row 0 of the array holds the 38 captions (columns 0 to 37). This matches the
            ' 38-column range written at the end, so adding a column means changing both.
            vlArrayExpXLS(0, 0) = "Data Inicial"
            vlArrayExpXLS(0, 1) = "Data Final"
            vlArrayExpXLS(0, 2) = "Filial"
            vlArrayExpXLS(0, 3) = "Nome Filial"
            vlArrayExpXLS(0, 4) = "Lotação"
            vlArrayExpXLS(0, 5) = "Nome Lotação"
            vlArrayExpXLS(0, 6) = "Matrícula"
            vlArrayExpXLS(0, 7) = "Colaborador"
            vlArrayExpXLS(0, 8) = "Cargo"
            vlArrayExpXLS(0, 9) = "Descrição do Cargo"
            vlArrayExpXLS(0, 10) = "Data"
            vlArrayExpXLS(0, 11) = "Semana"
            vlArrayExpXLS(0, 12) = "Entrada Prev"
            vlArrayExpXLS(0, 13) = "Saída Prev"
            vlArrayExpXLS(0, 14) = "Entrada Prev"
            vlArrayExpXLS(0, 15) = "Saída Prev"
            vlArrayExpXLS(0, 16) = "Sindicato"
            vlArrayExpXLS(0, 17) = "Tipo Pessoa"
            vlArrayExpXLS(0, 18) = "Centro Custo"
            vlArrayExpXLS(0, 19) = "Denominação"
            vlArrayExpXLS(0, 20) = "Cod. Horário"
            vlArrayExpXLS(0, 21) = "Desc. Horário"
            vlArrayExpXLS(0, 22) = "Ciclo"
            vlArrayExpXLS(0, 23) = "E1"
            vlArrayExpXLS(0, 24) = "S1"
            vlArrayExpXLS(0, 25) = "E2"
            vlArrayExpXLS(0, 26) = "S2"
            vlArrayExpXLS(0, 27) = "E3"
            vlArrayExpXLS(0, 28) = "S3"
            vlArrayExpXLS(0, 29) = "E4"
            vlArrayExpXLS(0, 30) = "S4"
            vlArrayExpXLS(0, 31) = "E5"
            vlArrayExpXLS(0, 32) = "S5"
            vlArrayExpXLS(0, 33) = "E6"
            vlArrayExpXLS(0, 34) = "S6"
            vlArrayExpXLS(0, 35) = "Cod. Ocorrência"
            vlArrayExpXLS(0, 36) = "Descrição"
            vlArrayExpXLS(0, 37) = "Valor"

            ' CInt needs the competence mask to hold digits; an empty or partial entry throws and
            ' ends in the Catch block.
            oPer.Monta(CInt(mskCompet.ClipText), L_LIB.oRegParam.DiaFechamPonto)

            'Atribui o periodo calculado no objeto à variavel local que será passada para a geração da tela
            dtInicioApur = oPer.DataInicio
            dtFinalApur = oPer.DataTermino

            'Carrega os Horarios 
            ListaJornadaDia = oCadHor.GetListaJornadas(P_EmpHorar)

            'define o comando sql select
            sSelect = "Select count(mteCodPessoa) soma "

            sSelectN = "Select MTENOMEEXTENSO, MTECODPESSOA,  MTENROMATREXTERNO,"
            sSelectN = sSelectN & " CPA_IMAGEM_PONTO.DATAMARCADA, CPA_IMAGEM_PONTO.CODHORARIO, CPA_IMAGEM_PONTO.CICLO,"
            sSelectN = sSelectN & " CPA_IMAGEM_PONTO.T1ENTRADA, CPA_IMAGEM_PONTO.T1SAIDA, CPA_IMAGEM_PONTO.T2ENTRADA, CPA_IMAGEM_PONTO.T2SAIDA, CPA_IMAGEM_PONTO.TEENTRADA, CPA_IMAGEM_PONTO.TESAIDA,"
            sSelectN = sSelectN & " CPA_IMAGEM_PONTO.T4ENTRADA, CPA_IMAGEM_PONTO.T4SAIDA, CPA_IMAGEM_PONTO.T5ENTRADA, CPA_IMAGEM_PONTO.T5SAIDA, CPA_IMAGEM_PONTO.T6ENTRADA, CPA_IMAGEM_PONTO.T6SAIDA,"
            sSelectN = sSelectN & " FILNROFILIAL, FILNOMEFILIAL,"
            sSelectN = sSelectN & " CES_CARGO.CODCARGO, CES_CARGO.DENOMINACAO,"
            sSelectN = sSelectN & " MAPA_CUSTO.MAPCODCENTROCUSTO, CENTRO_CUSTO.CCUDENOMINACAO,"
            sSelectN = sSelectN & " LOTCODLOTACAO, LOTDENOMINACAO,"
            sSelectN = sSelectN & " CPA_OCORRENCIA_PONTO.SINDICATO, CPA_OCORRENCIA_PONTO.TPPESSOA,"
            sSelectN = sSelectN & " CPA_OCORRENCIA_PONTO.CODOCORRENCIA, CPA_OCORRENCIA_TMP.Descricao, CPA_OCORRENCIA_PONTO.VALOROCORRENCIA,"
            ' Two Descricao columns are selected, so the schedule description is aliased
            ' NomeHorario to keep it apart from the occurrence description.
            sSelectN = sSelectN & " RGL_HORARIO.Descricao NomeHorario"

            'define o comando sql from
            sFrom = " FROM((((((((((((((MATRICULA_EXTERNA INNER JOIN CPA_IMAGEM_PONTO ON MTECODPESSOA=CPA_IMAGEM_PONTO.CODPESSOA)"
            ' Each join closes one of the fourteen parentheses opened after FROM, the nested form
            ' Access-style SQL needs for chained joins. Adding or removing a join must keep the
            ' open and close counts equal.
            sFrom = sFrom & " INNER Join FILIAL ON MTECODEMPRESA=FILCODEMPRESA And MTENROFILIAL=FILNROFILIAL)"
            sFrom = sFrom & " INNER Join PESSOA_FIS_FUNC ON MTECODPESSOA=PESSOA_FIS_FUNC.PFFCODPESSOA)"
            sFrom = sFrom & " INNER Join CPA_PESSOA ON MTECODPESSOA=CPA_PESSOA.CODPESSOA)"
            sFrom = sFrom & " INNER Join PESSOA_FUNC ON MTECODPESSOA=PESSOA_FUNC.PFUCODPESSOA)"
            sFrom = sFrom & " INNER Join EMPRESA ON FILCODEMPRESA=EMPRESA.EMPCODEMPRESA)"
            sFrom = sFrom & " INNER Join EMPRESA_DESCRITOR ON EMPRESA.EMPCODEMPRESA=EMPRESA_DESCRITOR.DCRCODEMPRESA)"
            sFrom = sFrom & " INNER Join RGL_HORARIO ON CPA_IMAGEM_PONTO.CODHORARIO=RGL_HORARIO.CODHORARIO)"
            sFrom = sFrom & " INNER Join CES_CARGO ON PESSOA_FIS_FUNC.PFFCODCARGO=CES_CARGO.CODCARGO)"
            ' Competence and INDICE, together with the person, tie each occurrence to the day
            ' image it belongs to.
            sFrom = sFrom & " INNER Join CPA_OCORRENCIA_PONTO ON (CPA_IMAGEM_PONTO.CODPESSOA=CPA_OCORRENCIA_PONTO.CODPESSOA And CPA_IMAGEM_PONTO.COMPETENCIA=CPA_OCORRENCIA_PONTO.COMPETENCIA"
            sFrom = sFrom & " And CPA_IMAGEM_PONTO.INDICE=CPA_OCORRENCIA_PONTO.INDICE))"
            ' The description comes from CPA_OCORRENCIA_TMP, matched on code, union and person
            ' type, so an occurrence with no matching entry there is dropped.
            sFrom = sFrom & " INNER Join CPA_OCORRENCIA_TMP ON (CPA_OCORRENCIA_PONTO.CodOcorrencia=CPA_OCORRENCIA_TMP.Codigo And CPA_OCORRENCIA_PONTO.Sindicato=CPA_OCORRENCIA_TMP.Sindicato"
            sFrom = sFrom & " And CPA_OCORRENCIA_PONTO.TpPessoa=CPA_OCORRENCIA_TMP.TpPessoa))"
            sFrom = sFrom & " INNER Join LOTACAO ON PESSOA_FUNC.PFUCODLOTACAO=LOTCODLOTACAO)"
            ' These left joins keep lotações that have no cost-center mapping, with null
            ' cost-center columns. However, the cost-center IN filter further down would exclude
            ' such rows when it is applied.
            sFrom = sFrom & " Left Join MAPA_CUSTO ON LOTCODEMPRESA=MAPA_CUSTO.MAPCODEMPRESA And LOTCODLOTACAO=MAPA_CUSTO.MAPCODLOTACAO)"
            sFrom = sFrom & " Left Join CENTRO_CUSTO ON MAPA_CUSTO.MAPCODCENTROCUSTO=CENTRO_CUSTO.CCUCODCENTROCUSTO)"

            ' Cargo and schedule rows are limited to the companies the company descriptor names
            ' for cargos and schedules.
            sFrom = sFrom & " WHERE  EMPRESA_DESCRITOR.DCRCODEMPCARGO = CES_CARGO.CODEMPRESA AND EMPRESA_DESCRITOR.dcrCodEmpHorar = RGL_HORARIO.CODEMPRESA "

            'Cliente ? Estacao 
            sFrom = sFrom & " And NroEstacao=" & HSIS.NroEstacao

            ' Both ends of the date range are inclusive. CR_fFormatData renders each date in the
            ' literal form for the current database class.
            sFrom = sFrom & " and (CPA_IMAGEM_PONTO.DATAMARCADA >= " & CR77Lib.oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
            sFrom = sFrom & " and CPA_IMAGEM_PONTO.DATAMARCADA <= " & CR77Lib.oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse) & ")"

            ' If neither of the first two options is chosen, no VALORABONADO condition is added
            ' and both kinds are exported.
            If optAbono(0).Value = True Then

                'Monta String para não mostrar abonados
                sFrom = sFrom & " AND CPA_OCORRENCIA_PONTO.VALORABONADO = 0"

            ElseIf optAbono(1).Value = True Then

                'Monta String para mostrar somente abonados
                sFrom = sFrom & " AND CPA_OCORRENCIA_PONTO.VALORABONADO = 1"

            End If

            ' The company and lotação-company restrictions apply only when the first abrangência
            ' option is off. Embedded quotes are doubled to keep the literals intact.
            If optAbrangencia(0).Value = False Then
                sFrom = sFrom & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sFrom = sFrom & " AND LOTCODEMPRESA = '" & Replace(P_EmpLotac, "'", "''") & "'"
            End If

            'Controla string de where para exportação
            b = False
            sAux = ""
            iUltimaMarcada = 0

            'FILTRO DE OCORRENCIAS
            If lstOcorrencias.SelCount > 0 And lstOcorrencias.ListCount <> lstOcorrencias.SelCount Then

                For i = 0 To lstOcorrencias.ListCount - 1

                    ' Each code is handled once, at its first selected entry. The inner loop
                    ' already covers later entries with the same code, which are skipped while the
                    ' code stays the same.
                    If lstOcorrencias.Selected(i) = True And iUltimaMarcada <> Val(Strings.Left(lstOcorrencias.List(i), 4)) Then

                        iUltimaMarcada = Val(Strings.Left(lstOcorrencias.List(i), 4))

                        ' A selected generic entry includes the whole code, then excludes each
                        ' unselected specific variant of that code through AND-ed inequality
                        ' conditions.
                        If Trim(Mid(lstOcorrencias.List(i), 108, 3)) = "XXX" And Strings.Right(lstOcorrencias.List(i), 2) = "XX" Then

                            'Percorre para encontarar quando o proximo iUltimaMarcada for diterente
                            For j = i To lstOcorrencias.ListCount - 1

                                'Se chegar na linha que contem a ocorrencia iUltimaMarcada e selecionada 
                                If j = i Then
                                    If sAux <> "" Then
                                        sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    Else
                                        sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    End If

                                ElseIf iUltimaMarcada = Val(Strings.Left(lstOcorrencias.List(j), 4)) Then

                                    If lstOcorrencias.Selected(j) = False Then

                                        If b = False Then
                                            sAux = sAux & " and ("
                                            b = True
                                        Else
                                            sAux = sAux & " and "
                                        End If

                                        If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(j), 2) <> "XX" Then

                                            sAux = sAux & " (CPA_OCORRENCIA_TMP.Sindicato <> '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"
                                            sAux = sAux & " or CPA_OCORRENCIA_TMP.TpPessoa <> '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "')"

                                        ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then

                                            sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato <> '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"

                                        Else

                                            sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa <> '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "'"

                                        End If

                                    End If
                                End If
                            Next j

                            'fecha o parenteses se b for verdadeiro
                            sAux = sAux & ")"
                            ' Example: "(Codigo = 12 and ( Sindicato <> 'A' or TpPessoa <>
                            ' 'B'))". Without exclusions it is just "(Codigo = 12)".
                            If b = True Then
                                sAux = sAux & ")"
                                b = False
                            End If

                        Else

                            'Percorre para encontarar quando o proximo iUltimaMarcada for diterente
                            For j = i To lstOcorrencias.ListCount - 1

                                'Se chegar na linha que contem a ocorrencia iUltimaMarcada e selecionada 
                                If j = i Then

                                    If sAux <> "" Then
                                        sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    Else
                                        sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    End If

                                    If b = False Then
                                        sAux = sAux & " and ("
                                        b = True
                                    Else
                                        sAux = sAux & " and "
                                    End If

                                    If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(j), 2) <> "XX" Then

                                        sAux = sAux & " (CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"
                                        sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "')"

                                    ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then

                                        sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"

                                    Else

                                        sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "'"

                                    End If

                                ElseIf iUltimaMarcada = Val(Strings.Left(lstOcorrencias.List(j), 4)) Then

                                    If lstOcorrencias.Selected(j) = True Then

                                        If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Strings.Right(lstOcorrencias.List(j), 2) <> "XX" Then

                                            sAux = sAux & " or (CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"
                                            sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "')"

                                        ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then

                                            sAux = sAux & " or CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(lstOcorrencias.List(j), 108, 3)), "'", "''") & "'"

                                        Else

                                            sAux = sAux & " or CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Strings.Right(lstOcorrencias.List(j), 2), "'", "''") & "'"

                                        End If

                                    End If
                                End If
                            Next j

                            'fecha o parenteses se b for verdadeiro
                            sAux = sAux & ")"
                            ' In this branch b is always set at j = i, so both closing parentheses
                            ' are always added.
                            If b = True Then
                                sAux = sAux & ")"
                                b = False
                            End If

                        End If

                    End If

                Next i

            End If

            ' The filter is built against CPA_OCORRENCIA_TMP names. Text replacement retargets it
            ' to the matching CPA_OCORRENCIA_PONTO columns, where the code column is
            ' CodOcorrencia.
            If sAux <> "" Then
                sAux2 = sAux
                sAux2 = Replace(sAux2, "CPA_OCORRENCIA_TMP", "CPA_OCORRENCIA_PONTO")
                sAux2 = Replace(sAux2, "Codigo", "CodOcorrencia")
                sFrom = sFrom & " and (" & sAux2 & ")"
            End If

            sOcor = ""

            ' Filial codes are numeric, taken from the first 4 characters, and are left unquoted.
            If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                For i = 0 To lstFilial.ListCount - 1

                    If lstFilial.Selected(i) = True Then
                        sOcor = sOcor & CStr(Val(Strings.Left(lstFilial.List(i), 4))) & ","
                    End If

                Next i

                ' Drops the trailing comma left by the loop; the same step follows each list
                ' below.
                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sFrom = sFrom & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sOcor & ")"
            End If

            'Monta String com as Lotacoes
            sOcor = ""

            ' Lotação codes come from the first 17 characters, trimmed and quoted.
            If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                For i = 0 To lstLotacao.ListCount - 1

                    If lstLotacao.Selected(i) = True Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(lstLotacao.List(i), 17)), "'", "''") & "',"
                    End If

                Next i

                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sFrom = sFrom & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sOcor & ")"
            End If

            'MONTA STRING COM OS CARGOS
            sOcor = ""

            ' Cargo codes come from the first 8 characters.
            If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                For i = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(i) = True Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(LstCargo.List(i), 8)), "'", "''") & "',"
                    End If
                Next i

                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sFrom = sFrom & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sOcor & ")"
            End If

            'Controla string de where para exportação 
            sOcor = ""

            ' Escala codes come from the first 10 characters.
            If LstEscala.SelCount > 0 And LstEscala.ListCount <> LstEscala.SelCount Then

                For i = 0 To LstEscala.ListCount - 1

                    If LstEscala.Selected(i) = True Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(LstEscala.List(i), 10)), "'", "''") & "',"
                    End If
                Next i

                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sFrom = sFrom & " AND CPA_PESSOA.CodEscala IN (" & sOcor & ")"
            End If

            sOcor = ""

            ' Cost-center codes come from the first 17 characters.
            If LstCentroCusto.SelCount > 0 And LstCentroCusto.ListCount <> LstCentroCusto.SelCount Then

                For i = 0 To LstCentroCusto.ListCount - 1

                    If LstCentroCusto.Selected(i) = True Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(LstCentroCusto.List(i), 17)), "'", "''") & "',"
                    End If
                Next i

                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sFrom = sFrom & " AND MAPA_CUSTO.mapCodCentroCusto IN (" & sOcor & ")"
            End If

            'Monta String com os Clientes
            sOcor = ""

            ' Unlike the other lists, this filter also applies when every client is selected.
            ' Clients are mapped to people through a user field (1012 for custom CST0225, 40
            ' otherwise), excluding situation '3'.
            If lstCliente.SelCount > 0 Then

                For i = 0 To lstCliente.ListCount - 1

                    If lstCliente.Selected(i) = True Then
                        sOcor = sOcor & "'" & Replace(Trim(lstCliente.List(i)), "'", "''") & "',"
                    End If

                Next i

                sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                sSelectCliente = "select mtecodpessoa from CAMPO_USUARIO, MATRICULA_EXTERNA "
                sSelectCliente = sSelectCliente & " Where mteCodPessoa = cusCodPessoa"
                sSelectCliente = sSelectCliente & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSelectCliente = sSelectCliente & " and mteUltSituacao <>'3'"
                If HSIS.CustomID = "CST0225" Then
                    sSelectCliente = sSelectCliente & " and cusUsuNroSeql=1012 "
                Else
                    sSelectCliente = sSelectCliente & " and cusUsuNroSeql=40 "
                End If
                sSelectCliente = sSelectCliente & " and cusString in (" & sOcor & ")"

                rs = HSIS.BDConexao.Execute(sSelectCliente, , 0)

                'Se existir matriculas exportadas -> traz elas
                If rs.EOF = False Then
                    sOcor = ""
                    Do While rs.EOF = False
                        sOcor = sOcor & rs("mteCodPessoa").Value & ","
                        rs.MoveNext()
                    Loop
                    sOcor = Strings.Left(sOcor, Len6(sOcor) - 1)

                    sFrom = sFrom & " AND MATRICULA_EXTERNA.mteCodPessoa IN (" & sOcor & ")"
                End If
            End If

            ' A specific person overrides the situation filter, so that person is exported even in
            ' situation '3'.
            If lCodPessoa > 0 Then
                sFrom = sFrom & " AND MATRICULA_EXTERNA.mteCodPessoa = " & lCodPessoa
            Else
                sFrom = sFrom & " AND MATRICULA_EXTERNA.MTEULTSITUACAO<>'3' "
            End If

            ' "00:00" turns the value limit off; any other entry keeps only occurrences up to the
            ' converted value.
            If Me.MskHora.Text <> "00:00" Then
                sFrom = sFrom & " AND CPA_OCORRENCIA_PONTO.VALOROCORRENCIA <= " & ConverteHora(MskHora.Text)
            End If

            ' Executa uma chamada de "execute" para a busca dos dados do Ponto 
            rs = HSIS.BDConexao.Execute(sSelect & sFrom, CursorTypeEnum.adOpenForwardOnly)

            If rs.EOF = True Then
                Exit Sub
            End If

            ' fPorc is the percentage each record adds: 400 rows give 0.25, so record 200 shows
            ' 50. With a zero count, fPorc and ifinal stay 0.
            If rs.Fields("soma").Value > 0 Then
                fPorc = 100 / rs.Fields("soma").Value
                ifinal = rs.Fields("soma").Value
            End If

            rs = HSIS.BDConexao.Execute(sSelectN & sFrom, CursorTypeEnum.adOpenForwardOnly)

            ' Define os parametros de barra de progresso para a geração do export 
            With CR77Lib.oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Exportação"
                .CR_iTituloProcesso = "Exportando Registros"
            End With

            ' The counter is incremented before each row is added, so the first record gets i = 2,
            ' its row under the header. After n records, i = n + 1, the row count including the
            ' header.
            i = 1
            Do While rs.EOF = False
                CR77Lib.oProgresso.CR_SetProgresso("Registros " & i & "/" & ifinal, CShort(i * fPorc))
                i = i + 1

                ' When record 120000 is reached, i is set back to 120000 and that record is
                ' skipped. The sheet then holds the header plus 119999 records.
                If i > 120000 Then
                    MsgBox6("Rotina restrita a 120000 linhas, informe um intervalo menor para a geração completa!", vbInformation, "Exportação")
                    i = i - 1
                    Exit Do
                End If

                Call AdicionaLinhaXLSNovo(oXlApp, oXlSheet, i, rs)

                rs.MoveNext()

            Loop

            ' A single assignment of the 2-D array is much faster than writing cell by cell. Index
            ' 0 lands on A1, and array rows past i are not written.
            oXlSheet.Range("A1").Resize(i, 38).Value = vlArrayExpXLS

            CR77Lib.oProgresso.CR_Termina()

            ' Formatting covers the data rows only, from row 2 through i.
            Call FormataDocXLS(oXlApp, oXlSheet, 2, i)

            oXlBook.SaveAs(sArquivo)

            oXlApp.Quit()

            MsgBox6("Processo Concluido!", vbInformation, "Exportação")

        Catch ex As Exception
            'Termina o progresso
            CR77Lib.oProgresso.CR_Termina()

            ' Closes Excel without saving, so a failure leaves no partial file at the chosen path.
            Call sFechaExcel(oXlApp, oXlBook)

            MsgBox(ex.Message, vbCritical, "AVISO - sGeraExcelNovo")

        End Try

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure closing the workbook still lets Excel quit.
    ''' Close(False) discards unsaved changes.
    ''' </summary>
    Private Sub sFechaExcel(ByVal oXlApp As Object, ByVal oXlBook As Object)
        Try
            oXlBook.Close(False)
        Catch
        End Try
        Try
            oXlApp.Quit()
        Catch
        End Try
    End Sub

#End Region

End Class
