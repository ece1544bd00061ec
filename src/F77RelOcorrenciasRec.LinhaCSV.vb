' Turns one recordset row of the occurrences report into a semicolon-separated text line. The
' row's own columns are combined with entries looked up in the form's in-memory lists (day
' schedules, scales, holidays, hours worked and time allowances), keyed by schedule code, badge,
' person, group and marked date. The shared field iLinhaAnt stops the same line number from being
' built twice. The caller must have filled those lists before the first call.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns the CSV text for the row at the recordset's current position, or Nothing in three
    ''' cases: pLinha equals the last line built, no day schedule is found, or an exception occurs.
    ''' pCol is not read.
    ''' </summary>
    Private Function AdicionaLinhaCSV(ByVal pLinha As Integer, ByVal ods As ADODB.Recordset, ByVal pCol As Short) As String

        AdicionaLinhaCSV = Nothing
        Dim sLinha As String
        Try

            ' A repeated pLinha skips the whole block, so sLinha stays unassigned and the result
            ' is Nothing.
            If iLinhaAnt <> pLinha Then
                sLinha = ""
                sLinha += "" & ods.Fields("empCodEmpresa").Value
                sLinha += ";" & ods.Fields("empNomeFantasia").Value
                sLinha += ";" & ods.Fields("FILNROFILIAL").Value
                sLinha += ";" & ods.Fields("filNomeFilial").Value
                sLinha += ";" & ods.Fields("LOTCODLOTACAO").Value

                sLinha += ";" & ods.Fields("lotDenominacao").Value

                sLinha += ";" & ods.Fields("mteNroMatrExterno").Value
                sLinha += ";" & ods.Fields("mteNomeExtenso").Value

                sLinha += ";" & ods.Fields("CODCARGO").Value
                sLinha += ";" & ods.Fields("Denominacao").Value


                ' Applies the grouped two-decimal pattern, so 1234.5 becomes "1,234.50" with the
                ' current culture's separators.
                sLinha += ";" & String.Format("{0:#,##0.00}", (ods.Fields("pffValorSalario").Value))

                sLinha += ";" & Format(ods.Fields("DATAMARCADA").Value, "dd/MM/yyyy")
                ' Weekday gives 1 to 7 with Sunday as 1, and only the first three letters of the
                ' day name are kept, in upper case.
                sLinha += ";" & Strings.Left(CR77Lib.oLib.CR_fDiaDaSemana(Weekday(ods.Fields("DATAMARCADA").Value)), 3).ToUpper

                Dim iCiclo As Short
                Dim iDsa As Short
                iDsa = Weekday(ods.Fields("DATAMARCADA").Value)
                ' A cycle of zero is searched as cycle 1 with day order 0, so such schedules must
                ' store their entry under day order 0 rather than under a weekday.
                If ods.Fields("CICLO").Value = 0 Then
                    iCiclo = 1
                    iDsa = 0
                Else
                    iCiclo = ods.Fields("CICLO").Value
                End If
                Dim OCADHR As o77HorarioJornada = ListaJornadaDia.Where(Function(PP) PP.CodHorario = ods.Fields("CODHORARIO").Value And PP.DJoOrdem = iCiclo And PP.DsaOrdem = iDsa).FirstOrDefault()
                ' An entry with an empty schedule code counts as not found, and the search is
                ' retried with cycle 1 on the same weekday.
                If OCADHR?.CodHorario = "" Then
                    OCADHR = ListaJornadaDia.Where(Function(PP) PP.CodHorario = ods.Fields("CODHORARIO").Value And PP.DJoOrdem = 1 And PP.DsaOrdem = iDsa).FirstOrDefault()
                    If OCADHR?.CodHorario = "" Then
                        MsgBox("Horário sem jornada - " & ods.Fields("CODHORARIO").Value & " nca " & iCiclo & " dsa " & iDsa, MsgBoxStyle.Information, "AVISO")
                        ' Leaving here returns Nothing without updating iLinhaAnt, so a later call
                        ' with the same pLinha tries again.
                        Exit Function
                    End If
                End If

                ' Banco de Horário
                Dim OEscala As Escalas
                ' The badge column is converted with CInt, so a non-numeric value throws and ends
                ' in the Catch block.
                OEscala = ListaEscala.Where(Function(PP) PP.Cracha = CInt(ods.Fields("mteNroMatrExterno").Value) And PP.DataEscalada = ods.Fields("DATAMARCADA").Value).FirstOrDefault()

                Dim OHoras As HorasTrab
                Dim OAbonamento As Abonamento
                Dim OFeriado As Feriado

                OFeriado = ListaFeriado.Where(Function(PP) PP.CodGrupo = ods.Fields("CodGrupo").Value And PP.Dia = ods.Fields("DATAMARCADA").Value).FirstOrDefault()

                ' The day-type column is chosen by priority: a holiday first, then any scale
                ' entry, then a schedule type of 1, which always means day off, and finally the
                ' day schedule's own Folga flag.
                If OFeriado.CodGrupo <> "" Then
                    sLinha += ";" & "Feriado"
                ElseIf OEscala.CodHorario <> "" Then
                    sLinha += ";" & "Normal"
                Else
                    If ods.Fields("TipoHorario").Value = 1 Then
                        sLinha += ";" & "Folga"
                    Else
                        If OCADHR.Folga = 0 Then
                            sLinha += ";" & "Normal"
                        Else
                            sLinha += ";" & "Folga"
                        End If
                    End If
                End If
                '    Horário
                sLinha += ";" & VBLibrary.VB6VariantMethods.Left6(Format(ods.Fields("DATAMARCADA").Value, "dd/MM/yyyy"), 2)
                ' The three fields split the dd/MM/yyyy text into day (characters 1-2), month
                ' (characters 4-5) and year (characters 7-10).
                sLinha += ";" & VBLibrary.VB6VariantMethods.Mid6(Format(ods.Fields("DATAMARCADA").Value, "dd/MM/yyyy"), 4, 2)
                sLinha += ";" & VBLibrary.VB6VariantMethods.Right6(Format(ods.Fields("DATAMARCADA").Value, "dd/MM/yyyy"), 4)

                sLinha += ";" & oCadHor.ConvInt2Hora(OCADHR.T1Inicio, ":")
                sLinha += ";" & oCadHor.ConvInt2Hora(OCADHR.T1Fim, ":")
                sLinha += ";" & oCadHor.ConvInt2Hora(OCADHR.T2Inicio, ":")
                sLinha += ";" & oCadHor.ConvInt2Hora(OCADHR.T2Fim, ":")
                sLinha += ";" & oCadHor.ConvInt2Hora(OCADHR.CalculaCHTurno(3), ":")

                sLinha += ";" & ods.Fields("SINDICATO").Value

                sLinha += ";" & ods.Fields("TPPESSOA").Value
                sLinha += ";" & ods.Fields("MAPCODCENTROCUSTO").Value
                sLinha += ";" & ods.Fields("CCUDENOMINACAO").Value

                sLinha += ";" & ods.Fields("CODHORARIO").Value
                sLinha += ";" & ods.Fields("NomeHorario").Value

                sLinha += ";" & ods.Fields("CICLO").Value

                '------------------------------------------------------------------------------
                'Escala
                If OEscala.CodHorario <> "" Then
                    sLinha += ";" & OEscala.CodHorario
                    sLinha += ";" & OEscala.DescHorario
                Else
                    ' Writes two separators so the two scale columns stay in place when no scale
                    ' matches.
                    sLinha += ";" & ";"
                End If


                ' Each punch is written through the same mask, and a result of "00:00" becomes an
                ' empty field. A true midnight punch is therefore indistinguishable from a missing
                ' one.
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T1ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T1ENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T1SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T1SAIDA").Value, "0#:0#", 0, 0))

                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T2ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T2ENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T2SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T2SAIDA").Value, "0#:0#", 0, 0))

                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("TEENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("TEENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("TESAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("TESAIDA").Value, "0#:0#", 0, 0))

                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T4ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T4ENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T4SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T4SAIDA").Value, "0#:0#", 0, 0))

                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T5ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T5ENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T5SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T5SAIDA").Value, "0#:0#", 0, 0))

                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T6ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T6ENTRADA").Value, "0#:0#", 0, 0))
                sLinha += ";" & If(VBLibrary.VB6Methods.Format6(ods.Fields("T6SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods.Fields("T6SAIDA").Value, "0#:0#", 0, 0))

                ' Hours worked and allowances are matched by person code and marked date, not by
                ' badge like the scale lookup.
                OHoras = ListaHoras.Where(Function(PP) PP.CodPessoa = ods.Fields("MTECODPESSOA").Value And PP.Data = ods.Fields("DATAMARCADA").Value).FirstOrDefault()

                If OHoras.CodPessoa <> 0 Then
                    ' CShort limits the value to 32767, and a larger one throws an overflow that
                    ' the Catch block reports.
                    sLinha += ";" & ConvMin2Hora(CShort(OHoras.Valor))
                Else
                    sLinha += ";"
                End If

                OAbonamento = ListaAbonamento.Where(Function(PP) PP.CodPessoa = ods.Fields("MTECODPESSOA").Value And PP.DataAbonada = ods.Fields("DATAMARCADA").Value).FirstOrDefault()

                If OAbonamento.CodPessoa <> 0 Then
                    sLinha += ";" & OAbonamento.CodOcorrOrig & " - " & OAbonamento.DescOcorrOrig
                    sLinha += ";" & OAbonamento.CodOcorrDest & " - " & OAbonamento.DescOcorrDest
                    sLinha += ";" & ConvMin2Hora(CShort(OAbonamento.ValorHora))
                Else
                    ' Three separators keep the original-occurrence, destination-occurrence and
                    ' allowed-time columns aligned when there is no allowance.
                    sLinha += ";;;"
                End If

                ' This is set only after the whole line is built, so a failure partway leaves the
                ' previous line number in place.
                iLinhaAnt = pLinha
            End If

            AdicionaLinhaCSV = sLinha

        Catch Ex As Exception
            ' The error is only shown to the user. The function then returns Nothing, and the
            ' caller has to tolerate a missing line.
            MsgBox(Ex.Message, vbCritical, "AVISO - AdicionaLinhaCSV")
        End Try

    End Function
End Class
