' Builds the rows of the occurrence report export in the two-dimensional array vlArrayExpXLS, one
' row per report line, and runs the report query on a background worker. AdicionaLinhaXLS fills
' the fixed columns once per row and then adds one occurrence value per call, so several recordset
' rows can share an export row. It reads lookup lists held in fields, which must be loaded before
' rows are added. Schedule, hours and abatement entries are removed once written, so each is used
' at most once. The worker's result recordset is stored in dset only when the query succeeds.
Partial Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

#Region "Declarações"
    ''' <summary>
    ''' Holiday entry, matched by Dia against the marked date whatever its group.
    ''' </summary>
    Structure Feriado
        Property CodGrupo As String
        Property Dia As String
    End Structure

    ''' <summary>
    ''' Worked-hours entry per person; Valor is passed to ConvMin2Hora as minutes.
    ''' </summary>
    Structure HorasTrab
        Property CodPessoa As Long
        Property Data As String
        Property Valor As Int32
    End Structure

    ''' <summary>
    ''' Abatement of one occurrence into another for a person, with its amount in minutes.
    ''' </summary>
    Structure Abonamento
        Property CodPessoa As Long
        Property DataAbonada As String
        Property CodOcorrOrig As String
        Property DescOcorrOrig As String
        Property CodOcorrDest As String
        Property DescOcorrDest As String
        Property ValorHora As Int32
    End Structure

    Partial Structure Escalas
        Property CodHorario As String
    End Structure

    ''' <summary>
    ''' Recordset returned by the last successful background query.
    ''' </summary>
    Private dset As ADODB.Recordset
    Private ListaJornadaDia As List(Of o77HorarioJornada)
    ''' <summary>
    ''' The 1-based row number most recently given its fixed columns; a repeated number means only
    ''' another occurrence column is added.
    ''' </summary>
    Private iLinhaAnt As Int16
    ''' <summary>
    ''' Entries are removed as they are written, so the list shrinks while the export runs.
    ''' </summary>
    Private ListaEscala As List(Of Escalas)
    Private ListaHoras As List(Of HorasTrab)
    Private ListaAbonamento As List(Of Abonamento)
    Private ListaFeriado As List(Of Feriado)

    ''' <summary>
    ''' When checked, occurrence values are written as decimal hours instead of through
    ''' ConvMin2Hora.
    ''' </summary>
    Friend WithEvents chkGeraFormatoDecimal As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Adiciona informações na planilha de exportação
    ''' </summary>
    '''
    Private Sub AdicionaLinhaXLS(ByRef oExcel As Object, ByRef oSheet As Object, pLinha As Integer, ods As ADODB.Recordset, pCol As Int16)
        Try

            ' A new row number fills every fixed column; the same number as the previous call
            ' skips to the occurrence value.
            If iLinhaAnt <> pLinha Then
                ' pLinha is 1-based; the array row is one less, so pLinha 5 writes array row 4.
                pLinha -= 1

                vlArrayExpXLS(pLinha, 0) = "" & ods("empCodEmpresa").Value
                vlArrayExpXLS(pLinha, 1) = "" & ods("empNomeFantasia").Value
                vlArrayExpXLS(pLinha, 2) = "" & ods("FILNROFILIAL").Value
                vlArrayExpXLS(pLinha, 3) = "" & ods("filNomeFilial").Value
                vlArrayExpXLS(pLinha, 4) = "" & ods("LOTCODLOTACAO").Value
                vlArrayExpXLS(pLinha, 5) = "" & ods("lotDenominacao").Value
                vlArrayExpXLS(pLinha, 6) = "" & ods("mteNroMatrExterno").Value
                vlArrayExpXLS(pLinha, 7) = "" & ods("mteNomeExtenso").Value
                vlArrayExpXLS(pLinha, 8) = "" & ods("CODCARGO").Value
                vlArrayExpXLS(pLinha, 9) = "" & ods("Denominacao").Value
                vlArrayExpXLS(pLinha, 10) = "" & String.Format("{0:#,##0.00}", ods("pffValorSalario").Value)
                vlArrayExpXLS(pLinha, 11) = "" & Format(ods("DATAMARCADA").Value, "dd/MM/yyyy")

                ' Weekday name cut to its first three letters and upper-cased.
                vlArrayExpXLS(pLinha, 12) = "" & Strings.Left(CR77Lib.oLib.CR_fDiaDaSemana(Weekday(ods("DATAMARCADA").Value)), 3).ToUpper
                Dim nDsa As Short = Weekday(ods("DATAMARCADA").Value)

                Dim nCiclo As Int16
                ' A cycle of 0 is looked up as cycle 1 with weekday 0 instead of the real weekday.
                If ods("CICLO").Value = 0 Then
                    nCiclo = 1
                    nDsa = 0
                Else
                    nCiclo = ods("CICLO").Value
                End If
                Dim JornadaDiaria As o77HorarioJornada = ListaJornadaDia.Where(Function(p) p.CodHorario = ods("CODHORARIO").Value AndAlso p.Ciclo = nCiclo AndAlso p.DiaSemana = nDsa).FirstOrDefault
                ' A missing or empty match retries with weekday 1 before giving up.
                If JornadaDiaria?.CodHorario = "" Then
                    JornadaDiaria = ListaJornadaDia.Where(Function(p) p.CodHorario = ods("CODHORARIO").Value AndAlso p.Ciclo = nCiclo AndAlso p.DiaSemana = 1).FirstOrDefault
                    If JornadaDiaria?.CodHorario = "" Then
                        MsgBox("Horário sem jornada - " & ods("CODHORARIO").Value & " nca " & nCiclo & " dsa " & nDsa, vbInformation, "AVISO")

                        ' Leaves the row partly filled without setting iLinhaAnt or the occurrence
                        ' value, so a later call with the same row number repeats the lookup.
                        Exit Sub
                    End If
                End If

                If JornadaDiaria.Folga = 0 Then
                    vlArrayExpXLS(pLinha, 13) = "Normal"
                Else
                    vlArrayExpXLS(pLinha, 13) = "Folga"
                End If

                ' Day, month and year are cut from the dd/MM/yyyy text at characters 1–2, 4–5 and
                ' 7–10.
                vlArrayExpXLS(pLinha, 14) = "" & VBLibrary.VB6VariantMethods.Left6(Format(ods("DATAMARCADA").Value, "dd/MM/yyyy"), 2)
                vlArrayExpXLS(pLinha, 15) = "" & VBLibrary.VB6VariantMethods.Mid6(Format(ods("DATAMARCADA").Value, "dd/MM/yyyy"), 4, 2)
                vlArrayExpXLS(pLinha, 16) = "" & VBLibrary.VB6VariantMethods.Right6(Format(ods("DATAMARCADA").Value, "dd/MM/yyyy"), 4)

                vlArrayExpXLS(pLinha, 17) = "" & oCadHor.ConvInt2Hora(JornadaDiaria.T1Inicio, ":")
                vlArrayExpXLS(pLinha, 18) = "" & oCadHor.ConvInt2Hora(JornadaDiaria.T1Fim, ":")
                vlArrayExpXLS(pLinha, 19) = "" & oCadHor.ConvInt2Hora(JornadaDiaria.T2Inicio, ":")
                vlArrayExpXLS(pLinha, 20) = "" & oCadHor.ConvInt2Hora(JornadaDiaria.T2Fim, ":")
                vlArrayExpXLS(pLinha, 21) = "" & oCadHor.ConvInt2Hora(JornadaDiaria.CalculaCHTurno(3), ":")
                vlArrayExpXLS(pLinha, 22) = "" & ods("SINDICATO").Value
                vlArrayExpXLS(pLinha, 23) = "" & ods("TPPESSOA").Value
                vlArrayExpXLS(pLinha, 24) = "" & ods("MAPCODCENTROCUSTO").Value
                vlArrayExpXLS(pLinha, 25) = "" & ods("CCUDENOMINACAO").Value
                vlArrayExpXLS(pLinha, 26) = "" & ods("CODHORARIO").Value
                vlArrayExpXLS(pLinha, 27) = "" & ods("NomeHorario").Value
                vlArrayExpXLS(pLinha, 28) = "" & ods("CICLO").Value

                ' Escalas is a structure, so no match yields a default value whose empty
                ' CodHorario fails the test below.
                Dim Esc As Escalas = ListaEscala.Where(Function(p) p.DataEscalada = ods("DATAMARCADA").Value AndAlso p.Cracha = CInt(ods("mteNroMatrExterno").Value)).FirstOrDefault

                ' A scheduled day overrides the day-off flag of the daily journey and is removed
                ' so it is not matched again.
                If Esc.CodHorario <> "" Then
                    vlArrayExpXLS(pLinha, 29) = "" & Esc.CodHorario
                    vlArrayExpXLS(pLinha, 30) = "" & Esc.DescHorario
                    vlArrayExpXLS(pLinha, 13) = "Normal"
                    ListaEscala.Remove(Esc)
                Else
                    ' Without a schedule entry, a TipoHorario of 1 marks the day as a day off.
                    If ods("TipoHorario").Value = 1 Then
                        vlArrayExpXLS(pLinha, 13) = "Folga"
                    End If
                End If

                ' A holiday on the marked date overrides both Normal and Folga; no match gives an
                ' empty CodGrupo and changes nothing.
                If ListaFeriado.Where(Function(p) p.Dia = ods("DATAMARCADA").Value).FirstOrDefault.CodGrupo <> "" Then
                    vlArrayExpXLS(pLinha, 13) = "Feriado"
                End If


                ' Punch columns that format to "00:00" are left empty.
                vlArrayExpXLS(pLinha, 31) = "" & If(VBLibrary.VB6Methods.Format6(ods("T1ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T1ENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 32) = "" & If(VBLibrary.VB6Methods.Format6(ods("T1SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T1SAIDA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 33) = "" & If(VBLibrary.VB6Methods.Format6(ods("T2ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T2ENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 34) = "" & If(VBLibrary.VB6Methods.Format6(ods("T2SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T2SAIDA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 35) = "" & If(VBLibrary.VB6Methods.Format6(ods("TEENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("TEENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 36) = "" & If(VBLibrary.VB6Methods.Format6(ods("TESAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("TESAIDA").Value, "0#:0#", 0, 0))

                vlArrayExpXLS(pLinha, 37) = "" & If(VBLibrary.VB6Methods.Format6(ods("T4ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T4ENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 38) = "" & If(VBLibrary.VB6Methods.Format6(ods("T4SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T4SAIDA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 39) = "" & If(VBLibrary.VB6Methods.Format6(ods("T5ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T5ENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 40) = "" & If(VBLibrary.VB6Methods.Format6(ods("T5SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T5SAIDA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 41) = "" & If(VBLibrary.VB6Methods.Format6(ods("T6ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T6ENTRADA").Value, "0#:0#", 0, 0))
                vlArrayExpXLS(pLinha, 42) = "" & If(VBLibrary.VB6Methods.Format6(ods("T6SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T6SAIDA").Value, "0#:0#", 0, 0))


                ' Matched by person only, not by date, so successive rows for one person take that
                ' person's entries in list order.
                Dim Hst As HorasTrab = ListaHoras.Where(Function(p) p.CodPessoa = ods("MTECODPESSOA").Value).FirstOrDefault

                ' A default structure has CodPessoa 0, which marks no match.
                If Hst.CodPessoa <> 0 Then
                    ' CShort throws above 32767 minutes; the Catch below reports it.
                    vlArrayExpXLS(pLinha, 43) = "" & ConvMin2Hora(CShort(Hst.Valor))
                    ListaHoras.Remove(Hst)
                End If

                Dim Abon As Abonamento = ListaAbonamento.Where(Function(p) p.CodPessoa = ods("MTECODPESSOA").Value).FirstOrDefault

                If Abon.CodPessoa <> 0 Then
                    vlArrayExpXLS(pLinha, 44) = Abon.CodOcorrOrig & " - " & Abon.DescOcorrOrig
                    vlArrayExpXLS(pLinha, 45) = Abon.CodOcorrDest & " - " & Abon.DescOcorrDest
                    vlArrayExpXLS(pLinha, 46) = "" & ConvMin2Hora(CShort(Abon.ValorHora))
                    ListaAbonamento.Remove(Abon)
                End If
                ' Stores the 1-based number so the next call for the same row adds only its
                ' occurrence column.
                iLinhaAnt = CShort(pLinha + 1)
            Else
                pLinha -= 1
            End If

            ' Decimal form divides minutes by 60 with two decimals: 90 gives 1.50.
            vlArrayExpXLS(pLinha, pCol) = "" & IIf(Not chkGeraFormatoDecimal.Checked, ConvMin2Hora(CShort(ods("ValorOcorrencia").Value)), VBLibrary.VB6Methods.Format6((ods("ValorOcorrencia").Value * 100) / 60 / 100, "0.00", 0, 0))


        Catch excx As Exception
            ' Any failure is only reported; the row keeps whatever was filled before it.
            MsgBox(excx.Message, MsgBoxStyle.Critical, "AVISO - AdicionaLinhaXLS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Runs on the worker thread; the first argument element is the SQL text and the returned
    ''' recordset becomes the result.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim param As Object() = TryCast(e.Argument, Object())
        Dim sql As String = CStr(param(0))
        e.Result = CR77LibLogin.HSIS.BDConexao.Execute(sql)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' On failure dset keeps its previous recordset, so callers must not assume it holds the
        ' new query.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "AVISO")
            Exit Sub
        End If
        dset = CType(e.Result, ADODB.Recordset)
    End Sub
End Class
