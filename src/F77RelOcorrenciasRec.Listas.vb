' Builds the data lists behind the occurrence report on this form by querying the database through
' HSIS.BDConexao and mapping each recordset row into a small typed object. Three of the functions
' build SQL from the form's date range, scope option and list-box selections: the schedule and
' worked-hours queries apply the same person, branch, lotação, cargo, escala and horário filters.
' The worked-hours query also turns the occurrence list's selections into a boolean expression.
' The filter text is assembled in fields shared by these methods (sOcor, sAux, sAux2, b,
' iUltimaMarcada), so each method clears them before use.
Imports VBLibrary.VB6Methods

Partial Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Turns a minute count into "HH:MM" text and returns an empty string for zero or negative
    ''' input.
    ''' </summary>
    Private Function ConvMin2Hora(ByVal pMinutos As Short) As String
        If pMinutos <= 0 Then
            ConvMin2Hora = ""
        Else
            ' Under an hour the hour part is fixed at "00" and single-digit minutes get a leading
            ' zero, so 5 gives "00:05" and 45 gives "00:45".
            If pMinutos < 60 Then
                If pMinutos < 10 Then
                    ConvMin2Hora = "00" & ":" & "0" & CStr(pMinutos)
                Else
                    ConvMin2Hora = "00" & ":" & pMinutos
                End If
            Else
                ' The "/" operator divides as a floating-point value, so Int truncates the hour
                ' part. For example, 135 gives hour 2 and minute 15, each formatted with the
                ' two-digit mask, which gives "02:15". Hours past 99 keep all their digits.
                ConvMin2Hora = Format6(Int(pMinutos / 60), "0#", 0, 0) & ":" & Format6(pMinutos Mod 60, "0#", 0, 0)
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads every row of SINDICATO with no filter and returns one Sindicatos object per row,
    ''' holding its code and name. An empty table gives an empty list.
    ''' </summary>
    Private Function fListaSindicatos() As List(Of Sindicatos)

        Dim rsSindicato As ADODB.Recordset
        Dim sSql As String
        Dim Sindicatos As New List(Of Sindicatos)
        Dim oSindicato As Sindicatos

        sSql = "SELECT sinCodSindicato, sinNomeSindicato FROM SINDICATO"

        rsSindicato = HSIS.BDConexao.Execute(sSql)

        If rsSindicato.EOF = False Then
            While rsSindicato.EOF = False
                oSindicato = New Sindicatos
                oSindicato.CodSindicato = rsSindicato.Fields.Item("sinCodSindicato").Value
                oSindicato.NomeSindicato = rsSindicato.Fields.Item("sinNomeSindicato").Value

                Sindicatos.Add(oSindicato)

                rsSindicato.MoveNext()
            End While
            ' DoEvents6 runs once after the whole loop, not once per row.
            DoEvents6()
        End If

        ' The recordset is closed before the list is returned, so the list objects keep only the
        ' copied field values.
        rsSindicato.Close()
        Return Sindicatos

    End Function

    ''' <summary>
    ''' Loads the schedules of the company in P_EmpHorar into oCadHor and copies its Horarios
    ''' collection into a new list.
    ''' </summary>
    Private Function fListaHorarios() As List(Of o77Horario)

        On Error GoTo erro_fListaHorarios

        Dim oHorario As New o77Horario
        Dim oListaHorarios As New List(Of o77Horario)

        ' The two empty strings are passed through to Carrega unchanged. The loop below only reads
        ' what this call leaves in oCadHor.Horarios.
        oCadHor.Carrega(P_EmpHorar, "", "")

        If Not oCadHor Is Nothing Then
            For Each oHorario In oCadHor.Horarios
                oListaHorarios.Add(oHorario)
            Next
        End If

        ' A normal run returns here and never reaches the error label below.
        Return oListaHorarios

' On any runtime error the message is shown, and control resumes at the exit label without a
' Return, so the caller receives Nothing instead of a list.
erro_fListaHorarios:
        CR_s77ExibeMsg(Err(), "Busca Jornada Selecionada. - ")
        Resume Exit_Function

Exit_Function:
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the scheduled day and horário for each badge within the form's date range. It joins
    ''' the schedule detail to the horário description and to the person's registration tables, so
    ''' the same person filters can narrow the rows.
    ''' </summary>
    Private Function fListaEscalas() As List(Of Escalas)

        Dim rsEscala As ADODB.Recordset
        Dim sSql As String
        Dim iCont As Integer
        Dim Escalas As New List(Of Escalas)
        Dim oEscala As Escalas

        sSql = "SELECT CPA_ESCALA_DETALHE.DataEscalada, CPA_ESCALA_DETALHE.Cracha, CPA_ESCALA_DETALHE.CodHorario, Descricao"
        sSql = sSql & " From CPA_ESCALA_DETALHE, RGL_HORARIO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, CPA_PESSOA CP "
        sSql = sSql & " Where CPA_ESCALA_DETALHE.CodHorario = RGL_HORARIO.CodHorario"
        sSql = sSql & " And CPA_ESCALA_DETALHE.cracha = cp.cracha"
        sSql = sSql & " And cp.CodPessoa=mteCodPessoa"
        sSql = sSql & " And cP.CodPessoa=pfuCodPessoa"
        sSql = sSql & " And cP.CodPessoa=pffCodPessoa "

        ' Single quotes are doubled so that a value is kept inside its SQL string literal.
        sSql = sSql & " And RGL_HORARIO.CodEmpresa = '" & Replace(P_EmpHorar, "'", "''") & "'"

        ' Both bounds use >= and <=, so the range includes the first and last day. Dates are
        ' formatted for the database type given by HSIS.BDClasse.
        sSql = sSql & " And (DataEscalada >= " & oLib.CR_fFormatData(Me.txDataInicial.FormattedText, HSIS.BDClasse)
        sSql = sSql & " And DataEscalada <= " & oLib.CR_fFormatData(Me.txDataFinal.FormattedText, HSIS.BDClasse) & ")"

        ' With option 0 chosen, the company filter is left out and registrations of every company
        ' are included. Any other choice restricts rows to HSIS.CodEmpresa.
        If Not Me.optAbrangencia(0).Value Then
            sSql = sSql & " And MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        End If

        '##############################  VALIDAÇÕES DE FILTROS ESPECIFICOS ##############################
        If Me.lCodPessoa > 0 Then
            ' A chosen person replaces all the list-box filters below, which are then ignored.
            sSql = sSql & " AND MATRICULA_EXTERNA.mteCodPessoa = " & CStr(Me.lCodPessoa)
        Else
            sOcor = ""

            ' A list filters only when some but not all of its items are selected. No selection,
            ' or a full selection, means no restriction, which also keeps the IN list from being
            ' empty.
            If Me.lstFilial.SelCount > 0 And Me.lstFilial.ListCount <> Me.lstFilial.SelCount Then
                For iCont = 0 To Me.lstFilial.ListCount - 1
                    If Me.lstFilial.Selected(iCont) Then
                        ' The branch number is read as a number from the first 4 characters of the
                        ' item, so it is written without quotes.
                        sOcor = sOcor & CStr(Val(Microsoft.VisualBasic.Left(Me.lstFilial.List(iCont), 4))) & ","
                    End If
                Next
                ' Drops the trailing comma, for example "'A','B'," becomes "'A','B'".
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sOcor & ")"
            End If

            sOcor = ""

            If Me.lstLotacao.SelCount > 0 And Me.lstLotacao.ListCount <> Me.lstLotacao.SelCount Then
                For iCont = 0 To Me.lstLotacao.ListCount - 1
                    If Me.lstLotacao.Selected(iCont) Then
                        ' Lotação codes are the trimmed first 17 characters of each item. Cargo
                        ' and horário use 8 characters and escala uses 10.
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.lstLotacao.List(iCont), 17)), "'", "''") & "',"
                    End If
                Next
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sOcor & ")"
            End If

            sOcor = ""

            If Me.LstCargo.SelCount > 0 And Me.LstCargo.ListCount <> Me.LstCargo.SelCount Then
                For iCont = 0 To Me.LstCargo.ListCount - 1
                    If Me.LstCargo.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.LstCargo.List(iCont), 8)), "'", "''") & "',"
                    End If
                Next
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sOcor & ")"
            End If

            sOcor = ""
            If Me.LstEscala.SelCount > 0 And Me.LstEscala.ListCount <> Me.LstEscala.SelCount Then
                For iCont = 0 To Me.LstEscala.ListCount - 1
                    If Me.LstEscala.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.LstEscala.List(iCont), 10)), "'", "''") & "',"
                    End If
                Next
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND CP.CodEscala IN (" & sOcor & ")"
            End If


            sOcor = ""

            If Me.lstHorario.SelCount > 0 And Me.lstHorario.ListCount <> Me.lstHorario.SelCount Then
                For iCont = 0 To Me.lstHorario.ListCount - 1
                    If Me.lstHorario.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.lstHorario.List(iCont), 8)), "'", "''") & "',"
                    End If
                Next
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodHorario  IN (" & sOcor & ")"
            End If

        End If

        ' The query runs once with every filter already embedded in the text.
        rsEscala = HSIS.BDConexao.Execute(sSql)


        If rsEscala.EOF = False Then
            While rsEscala.EOF = False
                oEscala = New Escalas
                oEscala.Cracha = rsEscala.Fields.Item("Cracha").Value
                oEscala.DataEscalada = rsEscala.Fields.Item("DataEscalada").Value
                oEscala.CodHorario = rsEscala.Fields.Item("CodHorario").Value
                oEscala.DescHorario = rsEscala.Fields.Item("Descricao").Value

                Escalas.Add(oEscala)

                rsEscala.MoveNext()
            End While
            DoEvents6()
        End If


        rsEscala.Close()
        Return Escalas

    End Function


    ''' <summary>
    ''' Sums valorocorrencia per person and marked date for a fixed set of occurrence codes. It uses
    ''' the same scope and person filters as fListaEscalas, plus a filter built from the occurrence
    ''' list.
    ''' </summary>
    Private Function fListaHorasTrab() As List(Of HorasTrab)
        Dim rsHorasTrab As ADODB.Recordset
        Dim sSql As String
        Dim iCont As Integer
        Dim HorasTrab As New List(Of HorasTrab)
        Dim oHorasTrab As HorasTrab


        sSql = " SELECT SUM(valorocorrencia) soma, IP.CodPessoa, IP.DataMarcada"
        sSql = sSql & " FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, CPA_PESSOA CP "
        sSql = sSql & " where IP.CodPessoa=OP.CodPessoa"
        sSql = sSql & " And IP.CodPessoa=mteCodPessoa"
        sSql = sSql & " And IP.CodPessoa=pfuCodPessoa"
        sSql = sSql & " And IP.CodPessoa=pffCodPessoa"
        sSql = sSql & " And IP.CodPessoa = cp.CodPessoa"

        sSql = sSql & " and IP.Competencia=OP.Competencia"
        sSql = sSql & " and IP.Indice=OP.Indice"

        ' Only these occurrence codes are counted. A filter from the list can narrow this set
        ' further but never widen it.
        sSql = sSql & " and OP.CodOcorrencia in (4,5,8,9,10,11,12,13,14,15,16,17,27,28,29,30,31,36,37,38,39,40,41,42,43,44,45,46,47,52,54,55,56,57,58,59,60)"

        sSql = sSql & " and (IP.DataMarcada >= " & oLib.CR_fFormatData(Me.txDataInicial.FormattedText, HSIS.BDClasse)
        sSql = sSql & " and IP.DataMarcada <= " & oLib.CR_fFormatData(Me.txDataFinal.FormattedText, HSIS.BDClasse) & ")"

        ' b records whether a nested "and (" group has been opened for the current occurrence
        ' code. It is reset after each group closes.
        b = False

        If Not Me.optAbrangencia(0).Value Then
            sSql = sSql & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        End If

        ' iUltimaMarcada holds the last code that produced a group. Starting at 0 means the first
        ' selected item always opens one.
        sAux = ""
        iUltimaMarcada = 0

        If Me.lstOcorrencias.SelCount > 0 And Me.lstOcorrencias.ListCount <> Me.lstOcorrencias.SelCount Then
            For iCont = 0 To Me.lstOcorrencias.ListCount - 1
                ' Each list item carries its code in the first 4 characters, a sindicato in
                ' columns 108-110 and a person type in the last 2 characters. Selected items that
                ' repeat the previous code are skipped, because the inner loops below already scan
                ' the later items with that code.
                If Me.lstOcorrencias.Selected(iCont) And iUltimaMarcada <> Val(Microsoft.VisualBasic.Left(Me.lstOcorrencias.List(iCont), 4)) Then
                    iUltimaMarcada = CShort(Val(Microsoft.VisualBasic.Left(Me.lstOcorrencias.List(iCont), 4)))

                    ' An item whose sindicato is "XXX" and whose type is "XX" selects the whole
                    ' code. Items with the same code that are left unselected are then excluded
                    ' from it.
                    If Trim(Mid(Me.lstOcorrencias.List(iCont), 108, 3)) = "XXX" And Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont), 2) = "XX" Then
                        Dim iCont2 As Integer
                        For iCont2 = iCont To Me.lstOcorrencias.ListCount - 1
                            If iCont2 = iCont Then
                                If sAux <> "" Then
                                    sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & CStr(iUltimaMarcada)
                                Else
                                    sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & CStr(iUltimaMarcada)
                                End If
                            Else
                                ' The inner scan runs to the end of the list and keeps only later,
                                ' unselected items with the same code. Each one adds a condition
                                ' joined with "and".
                                If iUltimaMarcada = Val(Microsoft.VisualBasic.Left(Me.lstOcorrencias.List(iCont2), 4)) AndAlso Me.lstOcorrencias.Selected(iCont2) = False Then
                                    If b = False Then
                                        sAux = sAux & " and ("
                                        b = True
                                    Else
                                        sAux = sAux & " and "
                                    End If

                                    ' When both fields are specific, the pair is excluded
                                    ' together, for example " NOT (Sindicato = 'ABC' and TpPessoa
                                    ' = 'PF')".
                                    If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2) <> "XX" Then
                                        sAux = sAux & " NOT (CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                        sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "')"
                                    Else
                                        ' When only one field is specific, the condition is a
                                        ' single <> on that field.
                                        If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" Then
                                            sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato <> '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                        Else
                                            sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa <> '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "'"
                                        End If

                                    End If
                                End If
                            End If
                        Next
                        ' This closes "(Codigo = N". The second parenthesis closes the exclusion
                        ' group only if one was opened, for example "(Codigo = 12 and ( NOT
                        ' (...)))".
                        sAux = sAux & ")"
                        If b Then
                            sAux = sAux & ")"
                            b = False
                        End If
                    Else
                        ' When the first selected item for a code is not a full wildcard, the
                        ' group starts with that item's own condition, and other selected items
                        ' with the same code are joined with "or".
                        Dim iCont2 As Integer
                        For iCont2 = iCont To Me.lstOcorrencias.ListCount - 1
                            If iCont2 = iCont Then
                                If sAux <> "" Then
                                    sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & CStr(iUltimaMarcada)
                                Else
                                    sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & CStr(iUltimaMarcada)
                                End If
                                ' b was reset after the previous group, so this always opens " and
                                ' (" and both closing parentheses below are written.
                                If b = False Then
                                    sAux = sAux & " and ("
                                    b = True
                                Else
                                    sAux = sAux & " and "
                                End If

                                If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2) <> "XX" Then
                                    sAux = sAux & " (CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                    sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "')"
                                Else
                                    If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" Then
                                        sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                    Else
                                        sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "'"
                                    End If
                                End If
                            Else
                                ' Only selected items with the same code are added here.
                                ' Unselected ones are left out, which restricts the code to the
                                ' chosen sindicato and type combinations.
                                If iUltimaMarcada = Val(Microsoft.VisualBasic.Left(Me.lstOcorrencias.List(iCont2), 4)) AndAlso Me.lstOcorrencias.Selected(iCont2) Then
                                    If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2) <> "XX" Then
                                        sAux = sAux & " or (CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                        sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "')"
                                    Else
                                        If Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)) <> "XXX" Then
                                            sAux = sAux & " or CPA_OCORRENCIA_TMP.Sindicato = '" & Replace(Trim(Mid(Me.lstOcorrencias.List(iCont2), 108, 3)), "'", "''") & "'"
                                        Else
                                            sAux = sAux & " or CPA_OCORRENCIA_TMP.TpPessoa = '" & Replace(Microsoft.VisualBasic.Right(Me.lstOcorrencias.List(iCont2), 2), "'", "''") & "'"
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        DoEvents6()
                        ' The groups for different codes are joined with " OR ", and each group is
                        ' closed here.
                        sAux = sAux & ")"
                        If b Then
                            sAux = sAux & ")"
                            b = False
                        End If

                    End If
                End If
            Next
            DoEvents6()
        End If

        ' The expression was written with CPA_OCORRENCIA_TMP column names. Replace maps them onto
        ' the OP alias and its CodOcorrencia column, then adds the result as one parenthesized
        ' condition.
        If sAux <> "" Then
            sAux2 = sAux

            sAux2 = Replace(sAux2, "CPA_OCORRENCIA_TMP", "OP")
            sAux2 = Replace(sAux2, "Codigo", "CodOcorrencia")

            sSql = sSql & " and (" & sAux2 & ")"
        End If

        '##############################  VALIDAÇÕES DE FILTROS ESPECIFICOS ##############################
        If Me.lCodPessoa > 0 Then
            ' As in fListaEscalas, a chosen person replaces the list filters. The occurrence
            ' filter above still applies.
            sSql = sSql & " AND MATRICULA_EXTERNA.mteCodPessoa = " & CStr(Me.lCodPessoa)
        Else
            sOcor = ""

            If Me.lstFilial.SelCount > 0 And Me.lstFilial.ListCount <> Me.lstFilial.SelCount Then
                For iCont = 0 To Me.lstFilial.ListCount - 1
                    If Me.lstFilial.Selected(iCont) Then
                        sOcor = sOcor & CStr(Val(Microsoft.VisualBasic.Left(Me.lstFilial.List(iCont), 4))) & ","
                    End If
                Next
                DoEvents6()
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sOcor & ")"
            End If

            sOcor = ""

            If Me.lstLotacao.SelCount > 0 And Me.lstLotacao.ListCount <> Me.lstLotacao.SelCount Then
                For iCont = 0 To Me.lstLotacao.ListCount - 1
                    If Me.lstLotacao.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.lstLotacao.List(iCont), 17)), "'", "''") & "',"
                    End If
                Next
                DoEvents6()
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sOcor & ")"
            End If

            sOcor = ""

            If Me.LstCargo.SelCount > 0 And Me.LstCargo.ListCount <> Me.LstCargo.SelCount Then
                For iCont = 0 To Me.LstCargo.ListCount - 1
                    If Me.LstCargo.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.LstCargo.List(iCont), 8)), "'", "''") & "',"
                    End If
                Next
                DoEvents6()
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sOcor & ")"
            End If

            sOcor = ""
            If Me.LstEscala.SelCount > 0 And Me.LstEscala.ListCount <> Me.LstEscala.SelCount Then
                For iCont = 0 To Me.LstEscala.ListCount - 1
                    If Me.LstEscala.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.LstEscala.List(iCont), 10)), "'", "''") & "',"
                    End If
                Next
                DoEvents6()

                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND CP.CodEscala IN (" & sOcor & ")"
            End If

            sOcor = ""

            If Me.lstHorario.SelCount > 0 And Me.lstHorario.ListCount <> Me.lstHorario.SelCount Then
                For iCont = 0 To Me.lstHorario.ListCount - 1
                    If Me.lstHorario.Selected(iCont) Then
                        sOcor = sOcor & "'" & Replace(Trim(Microsoft.VisualBasic.Left(Me.lstHorario.List(iCont), 8)), "'", "''") & "',"
                    End If
                Next
                DoEvents6()
                sOcor = Microsoft.VisualBasic.Left(sOcor, Len6(sOcor) - 1)
                sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodHorario  IN (" & sOcor & ")"
            End If

        End If

        ' Grouping by person and date gives one summed row per person per day.
        sSql = sSql & " group by IP.CodPessoa, IP.DataMarcada"

        rsHorasTrab = HSIS.BDConexao.Execute(sSql)

        If rsHorasTrab.EOF = False Then
            While rsHorasTrab.EOF = False
                oHorasTrab = New HorasTrab
                oHorasTrab.CodPessoa = rsHorasTrab.Fields.Item("CodPessoa").Value
                oHorasTrab.Data = rsHorasTrab.Fields.Item("DataMarcada").Value
                ' The value read is the SUM computed by the query under the alias "soma".
                oHorasTrab.Valor = rsHorasTrab.Fields.Item("soma").Value

                HorasTrab.Add(oHorasTrab)
                rsHorasTrab.MoveNext()
            End While
            DoEvents6()
        End If
        rsHorasTrab.Close()
        Return HorasTrab
    End Function

End Class
