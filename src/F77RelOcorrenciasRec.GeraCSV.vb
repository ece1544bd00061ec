' Exports clock-punch occurrences to a semicolon-separated file with one line per person per day.
' fListaAbon and fListaFeriado read abonement and calendar rows for the form's date range into
' lists. sGeraCSV then uses the Sql, SqlNomeOcor, SqlCount and SqlCampos strings, which are read
' only after sMontaSQL has been called. It loads those lists, with the journey, scale and hours
' lists, into form-level fields before any row is written. It then streams ordered records,
' merging each person-day's occurrences into one line whose trailing columns follow the occurrence
' description list.
Imports System.IO
Imports System.Math
Imports ADODB
Imports VBLibrary

Partial Friend Class F77RelOcorrenciasRec
    Inherits VB6Form

#Region "Componentes Criados"
#End Region

#Region "Agrupado"
    ''' <summary>
    ''' Joins CPA_AUDITA_ABONO by caaCodPessoa to four person tables as implicit inner joins, so an
    ''' abonement whose person lacks a row in any of them is left out; with no matching rows the
    ''' empty list is returned.
    ''' </summary>
    Private Function fListaAbon() As List(Of Abonamento)
        Dim oTabApo As Recordset

        Dim lista As New List(Of Abonamento)
        Dim oAbon As New Abonamento

        Dim SqlAux As String

        SqlAux = " SELECT caaCodPessoa, caaDataAbonada, caaCodOcorrOrig, caaDescOcorrOrig, caaCodOcorrDest, caaDescOcorrDest, caaValorHora"
        SqlAux = SqlAux & " FROM CPA_AUDITA_ABONO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, CPA_PESSOA CP"
        ' Both date bounds are inclusive and are formatted by oLib.CR_fFormatData for the database
        ' kind in HSIS.BDClasse.
        SqlAux = SqlAux & " where (caaDataAbonada >= " & oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
        SqlAux = SqlAux & " And caaDataAbonada <= " & oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse) & ")"
        SqlAux = SqlAux & " And caaCodPessoa = mteCodPessoa"
        SqlAux = SqlAux & " And caaCodPessoa=pfuCodPessoa"
        SqlAux = SqlAux & " And caaCodPessoa=pffCodPessoa"
        SqlAux = SqlAux & " And caaCodPessoa=cp.CodPessoa "

        ' When the first optAbrangencia option is not chosen, only the current company's rows are
        ' read; quotes in the code are doubled for the SQL literal.
        If (optAbrangencia(0).Value = False) Then
            SqlAux = SqlAux & " And caaCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        End If

        ' A chosen person overrides every list filter below; the list filters apply only when
        ' lCodPessoa is zero or less.
        If (lCodPessoa > 0) Then
            SqlAux = SqlAux & " AND caaCodPessoa = " & CStr(lCodPessoa)
        Else

            sOcor = ""

            ' A filter is added only when some but not all items are selected, so selecting none
            ' or all gives no restriction; e.g. items "0012 - X" and "0003 - Y" selected among ten
            ' give IN (12,3), since Val of the first 4 characters is used unquoted.
            If (lstFilial.SelCount > 0) And (Not (lstFilial.ListCount = lstFilial.SelCount)) Then
                For N As Integer = 0 To lstFilial.ListCount - 1
                    If (lstFilial.Selected(N)) Then
                        sOcor = sOcor & Val(Strings.Left(lstFilial.List(N), 4)) & ","
                    End If
                Next
                ' Cuts the trailing comma; at least one item was appended because SelCount is
                ' above zero.
                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                SqlAux = SqlAux & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sOcor & ")"
            End If

            sOcor = ""

            If (lstLotacao.SelCount > 0) And (Not (lstLotacao.ListCount = lstLotacao.SelCount)) Then
                For N As Integer = 0 To lstLotacao.ListCount - 1
                    If (lstLotacao.Selected(N)) Then
                        ' The lotação code is the trimmed first 17 characters of the item, quoted
                        ' with inner quotes doubled.
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(lstLotacao.List(N), 17)), "'", "''") & "',"
                    End If
                Next
                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                SqlAux = SqlAux & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sOcor & ")"
            End If

            sOcor = ""

            ' Same pattern as the lists above: cargo, escala and horário codes come from the first
            ' 8, 10 and 8 characters respectively.
            If (LstCargo.SelCount > 0) And (Not (LstCargo.ListCount = LstCargo.SelCount)) Then
                For N As Integer = 0 To LstCargo.ListCount - 1
                    If (LstCargo.Selected(N)) Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(LstCargo.List(N), 8)), "'", "''") & "',"
                    End If
                Next
                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                SqlAux = SqlAux & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sOcor & ")"
            End If

            sOcor = ""

            If (LstEscala.SelCount > 0) And (Not (LstEscala.ListCount = LstEscala.SelCount)) Then
                For N As Integer = 0 To LstEscala.ListCount - 1
                    If (LstEscala.Selected(N)) Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(LstEscala.List(N), 10)), "'", "''") & "',"
                    End If
                Next
                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                SqlAux = SqlAux & " AND CP.CodEscala IN (" & sOcor & ")"
            End If

            sOcor = ""


            If (lstHorario.SelCount > 0) And (Not (lstHorario.ListCount = lstHorario.SelCount)) Then
                For N As Integer = 0 To lstHorario.ListCount - 1
                    If (lstHorario.Selected(N)) Then
                        sOcor = sOcor & "'" & Replace(Trim(Strings.Left(lstHorario.List(N), 8)), "'", "''") & "',"
                    End If
                Next
                sOcor = Strings.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                SqlAux = SqlAux & " AND PESSOA_FIS_FUNC.pffCodHorario  IN (" & sOcor & ")"
            End If

        End If

        oTabApo = HSIS.BDConexao.Execute(SqlAux, Nothing)

        If oTabApo.EOF = False Then

            Do While oTabApo.EOF = False

                ' A new object per row keeps each list entry distinct; reusing one instance would
                ' make every entry hold the last row's values.
                oAbon = New Abonamento

                oAbon.CodPessoa = CLng(oTabApo.Fields("caaCodPessoa").Value)
                oAbon.DataAbonada = CStr(oTabApo.Fields("caaDataAbonada").Value)
                ' CInt and CLng raise an exception on a null field, which ends the method with
                ' that error.
                oAbon.ValorHora = CInt(oTabApo.Fields("caaValorHora").Value)
                oAbon.CodOcorrOrig = CStr(oTabApo.Fields("caaCodOcorrOrig").Value)
                oAbon.CodOcorrDest = CStr(oTabApo.Fields("caaCodOcorrDest").Value)
                oAbon.DescOcorrOrig = CStr(oTabApo.Fields("caaDescOcorrOrig").Value)
                oAbon.DescOcorrDest = CStr(oTabApo.Fields("caaDescOcorrDest").Value)

                lista.Add(oAbon)

                oTabApo.MoveNext()

            Loop

            ' Lets the UI process pending messages once, after the whole recordset is read.
            VB6Methods.DoEvents6()

        End If

        Return lista

    End Function

    ''' <summary>
    ''' Reads every calendar row with TipoOcorrencia=2 in the inclusive date range, keeping CodGrupo
    ''' and Dia as strings; no person filter is applied.
    ''' </summary>
    Private Function fListaFeriado() As List(Of Feriado)

        Dim oTabela As Recordset
        Dim lista As New List(Of Feriado)
        Dim cFer As Feriado
        Dim SqlAux As String
        SqlAux = "SELECT CodGrupo, Dia FROM RGL_HORARIO_CALENDARIO"
        SqlAux = SqlAux & " where (Dia >= " & oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
        SqlAux = SqlAux & " and Dia <= " & oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse) & ")"
        SqlAux = SqlAux & " and TipoOcorrencia=2"

        oTabela = HSIS.BDConexao.Execute(SqlAux, Nothing)

        If oTabela.EOF = False Then

            Do While oTabela.EOF = False

                cFer = New Feriado

                cFer.CodGrupo = CStr(oTabela.Fields("CodGrupo").Value)
                cFer.Dia = CStr(oTabela.Fields("Dia").Value)
                lista.Add(cFer)
                oTabela.MoveNext()

            Loop

            VB6Methods.DoEvents6()

        End If


        Return lista

    End Function

    ' GERA ARQUIVO CSV

    Private Sub sGeraCSV()

        ' Starts as Nothing so the Finally block can test it even if an error comes before the
        ' first query.
        Dim oTabela As Recordset = Nothing
        Dim oPeriodo As New o77Periodo
        Dim sArq As String
        Dim iLinha As Integer

        sArq = ""

        Try

            ' Called before any query here, since every SQL string used below is read after it.
            sMontaSQL()
            Dim iTotRegistros As Integer
            Dim sPercent As Single

            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salvar arquivo de exportação como"
                .InitDir = HSIS.DiretorioTemp
                .CancelError = True
                .Filter = "(*.csv) | *.csv"
                ' Hour and minute are concatenated without padding, so 9:05 gives "95" and 10:15
                ' gives "1015".
                .FileName = "EXP_" & HSIS.CodEmpresa & "_" & mskCompet.ClipText & "_" & Date.Now.Hour & Date.Now.Minute & ".csv"
                ' Iniciar a caixa de diálogo
                .Action = 2 ' cdlACTSave   ' salvar como
                sArq = .FileName
            End With

            Dim sTitulo As String

            sTitulo = ""
            sTitulo = sTitulo & "Cod. Empresa"
            sTitulo = sTitulo & ";Nome Empresa"
            sTitulo = sTitulo & ";Filial"
            sTitulo = sTitulo & ";Nome Filial"
            sTitulo = sTitulo & ";Lotação"
            sTitulo = sTitulo & ";Nome Lotação"
            sTitulo = sTitulo & ";Matrícula"
            sTitulo = sTitulo & ";Colaborador"
            sTitulo = sTitulo & ";Cargo"
            sTitulo = sTitulo & ";Descrição do Cargo"
            sTitulo = sTitulo & ";Salário"
            sTitulo = sTitulo & ";Data"
            sTitulo = sTitulo & ";Semana"
            sTitulo = sTitulo & ";Tipo de Dia"
            sTitulo = sTitulo & ";Dia"
            sTitulo = sTitulo & ";Mês"
            sTitulo = sTitulo & ";Ano"
            sTitulo = sTitulo & ";Entrada Prev"
            sTitulo = sTitulo & ";Saída Prev"
            sTitulo = sTitulo & ";Entrada Prev"
            sTitulo = sTitulo & ";Saída Prev"
            sTitulo = sTitulo & ";Carga Horária Prev"
            sTitulo = sTitulo & ";Sindicato"
            sTitulo = sTitulo & ";Tipo Pessoa"
            sTitulo = sTitulo & ";Centro Custo"
            sTitulo = sTitulo & ";Denominação"
            sTitulo = sTitulo & ";Cod. Horário"
            sTitulo = sTitulo & ";Desc. Horário"
            sTitulo = sTitulo & ";Ciclo"
            sTitulo = sTitulo & ";Escala - Cod Horário"
            sTitulo = sTitulo & ";Escala - Desc. Horário"
            sTitulo = sTitulo & ";E1"
            sTitulo = sTitulo & ";S1"
            sTitulo = sTitulo & ";E2"
            sTitulo = sTitulo & ";S2"
            sTitulo = sTitulo & ";E3"
            sTitulo = sTitulo & ";S3"
            sTitulo = sTitulo & ";E4"
            sTitulo = sTitulo & ";S4"
            sTitulo = sTitulo & ";E5"
            sTitulo = sTitulo & ";S5"
            sTitulo = sTitulo & ";E6"
            sTitulo = sTitulo & ";S6"
            sTitulo = sTitulo & ";Carga Horária Realizada"

            sTitulo = sTitulo & ";" & "Ocor. Origem"
            sTitulo = sTitulo & ";" & "Ocor. Destino"
            sTitulo = sTitulo & ";" & "Valor Abonamento"

            ' Lists the occurrence descriptions; with none, the method stops before the file is
            ' created.
            oTabela = HSIS.BDConexao.Execute(SqlNomeOcor & Sql, Nothing)

            If oTabela.EOF Then
                MsgBox("Nenhum colaborador selecionado com os filtros informados!", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If

            With CR77Lib.oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Exportação"
                .CR_iTituloProcesso = "Exportando Registros, aguarde..."
            End With


            Dim lista As New List(Of String)
            Dim vetor() As String

            Do While oTabela.EOF = False

                sTitulo = sTitulo + (";" & oTabela.Fields("Descricao").Value)
                lista.Add(CStr(oTabela.Fields("Descricao").Value))
                oTabela.MoveNext()

            Loop

            ' ReDim takes an upper bound, so vetor has lista.Count + 1 elements; e.g. 3
            ' descriptions give vetor(0..3) and four ";" fields after each row's prefix.
            ReDim vetor(lista.Count)

            ' Empty strings make unused occurrence columns write as empty fields rather than
            ' nothing.
            For i As Integer = 0 To vetor.Count - 1
                vetor(i) = ""
            Next

            ' Loaded once, before the row loop, into form-level lists so per-row work does not
            ' query again.
            ListaJornadaDia = oCadHor.GetListaJornadas(P_EmpHorar)

            ListaEscala = fListaEscalas()

            ListaHoras = fListaHorasTrab()

            ListaAbonamento = fListaAbon()

            ListaFeriado = fListaFeriado()

            oTabela.Close()
            oTabela = HSIS.BDConexao.Execute(SqlCount & Sql, Nothing)

            If oTabela.EOF Then Exit Sub

            ' sPercent is the progress step per record; e.g. soma = 400 gives 0.25, so record 200
            ' shows 50. When soma is 0, both stay 0.
            If (oTabela.Fields("soma").Value > 0) Then
                sPercent = 100 / oTabela.Fields("soma").Value
                iTotRegistros = oTabela.Fields("soma").Value
            End If

            Sql = Sql & " order by "

            If (optQbr(1).Value = True) Then
                Sql = Sql & " empCodEmpresa, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf (optQbr(2).Value = True) Then
                Sql = Sql & " empCodEmpresa, FILNROFILIAL, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf (optQbr(3).Value = True) Then
                Sql = Sql & " empCodEmpresa, LOTCODLOTACAO, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf (optQbr(4).Value = True) Then
                Sql = Sql & " empCodEmpresa, FILNROFILIAL, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf (optQbr(5).Value = True) Then
                Sql = Sql & " MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf (optQbr(8).Value = True) Then
                Sql = Sql & " CPA_OCORRENCIA_PONTO.CODOCORRENCIA, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            End If

            oTabela.Close()
            oTabela = HSIS.BDConexao.Execute(SqlCampos & Sql, Nothing)

            Dim sLM As String
            Dim iCount As Integer
            Dim iCodOcor As Short

            sLM = ""
            iCount = 0
            iLinhaAnt = 0
            iLinha = 0
            lCodPessoa = 0
            ' Together with lCodPessoa = 0 this sentinel makes the first record always start a new
            ' group; CDate parses it with the current culture.
            sData = "01/01/1999"

            Using fs = New FileStream(sArq, FileMode.Create)

                Using sr = New StreamWriter(fs)

                    sr.WriteLine(sTitulo)
                    ' sTitulo is reused as the prefix of the pending line; empty means no line is
                    ' pending.
                    sTitulo = ""
                    Do While Not oTabela.EOF
                        iCount += 1

                        CR77Lib.oProgresso.CR_SetProgresso("Registros " & iCount & "/" & iTotRegistros, CShort(iCount * sPercent))

                        ' IndexOf gives -1 for a description not in lista; such records are
                        ' reported and skipped.
                        iCodOcor = lista.IndexOf(oTabela.Fields("Descricao").Value)
                        If iCodOcor = -1 Then
                            MsgBox("Ocorrencia com descrição repetida " & oTabela.Fields("Descricao").Value, MsgBoxStyle.Information, "AVISO")
                        Else
                            ' A change of person or date closes the pending line: it is written
                            ' with its occurrence columns, vetor is cleared and the current record
                            ' starts the next line.
                            If (lCodPessoa <> oTabela.Fields("MTECODPESSOA").Value) Or (CDate(sData) <> CDate(oTabela.Fields("DATAMARCADA").Value)) Then

                                ' Nothing is pending before the first group, so nothing is written
                                ' then.
                                If Not sTitulo = "" Then

                                    For i As Integer = 0 To vetor.Count - 1
                                        sLM = sLM & ";" & vetor(i)
                                    Next

                                    sr.WriteLine(sTitulo & sLM)

                                    sTitulo = ""
                                    sLM = ""
                                End If

                                For i As Integer = 0 To vetor.Count - 1
                                    vetor(i) = ""
                                Next

                                ' ValorOcorrencia is in minutes; e.g. 90 gives ConvMin2Hora's
                                ' text, or ((90*100)/60)/100 = 1.5, formatted "1.50". IIf
                                ' evaluates both conversions whatever the checkbox.
                                vetor(iCodOcor) = IIf(chkGeraFormatoDecimal.Checked = False, ConvMin2Hora(CShort(oTabela.Fields("ValorOcorrencia").Value)), VB6Methods.Format6((((oTabela.Fields("ValorOcorrencia").Value * 100) / 60) / 100), "0.00", 0, 0))

                                lCodPessoa = oTabela.Fields("MTECODPESSOA").Value
                                sData = oTabela.Fields("DATAMARCADA").Value
                                iLinha = iLinha + 1

                                ' The line prefix is built from the current record and the running
                                ' line count.
                                sTitulo = AdicionaLinhaCSV(iLinha, oTabela, iCodOcor)

                            Else
                                ' Same person and day: this occurrence fills its own column; a
                                ' second record with the same description overwrites the earlier
                                ' value.
                                vetor(iCodOcor) = IIf(chkGeraFormatoDecimal.Checked = False, ConvMin2Hora(CShort(oTabela.Fields("ValorOcorrencia").Value)), VB6Methods.Format6((((oTabela.Fields("ValorOcorrencia").Value * 100) / 60) / 100), "0.00", 0, 0))

                            End If
                        End If

                        oTabela.MoveNext()

                    Loop

                    ' Writes the last pending line, which the loop only flushes on a change of
                    ' group.
                    If Not sTitulo = "" Then

                        For i As Integer = 0 To vetor.Count - 1
                            sLM = sLM & ";" & vetor(i)
                        Next

                        sr.WriteLine(sTitulo & sLM)
                    End If

                End Using

            End Using


            lCodPessoa = 0

            oProgresso.CR_Termina()

            VB6Methods.MsgBox6("Processo Concluido!", MsgBoxStyle.Information, "Exportação")

        Catch ex As Exception
            ' The Using blocks have already closed the file, so lines written before the error
            ' remain in it.
            CR77Lib.oProgresso.CR_Termina()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "AVISO - sGeraCSV")
        Finally
            If iLinha > 0 Then lCodPessoa = 0
            ' Closes the recordset only if it exists and is still open, whichever path led here.
            If oTabela IsNot Nothing AndAlso oTabela.State <> ObjectStateEnum.adStateClosed Then oTabela.Close()
        End Try


    End Sub
#End Region

End Class
