' Colours the day rows of the timecard grid grGrid by calendar occurrence, and loads a clicked day
' into the punch editing controls. sBuscaCores first fills the legend labels lblCor, because every
' later cell colour is copied from them. It then walks each schedule entry in List2, fetches that
' schedule's calendar days for Di..Df and paints column 0, shades a fixed set of columns, and last
' lays the branch calendar from FILIAL_CALENDARIO over the result. grGrid_Click reads the clicked
' row's date from column 17, loads the day through info_grid into oDia, and copies its twelve
' times into the edit boxes, arrow buttons and disregard options. Form_Unload releases the form's
' shared objects.
Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Uses the form fields Di, Df, idx, P_EmpHorar and oPessoa, and for customer CST0003 it
    ''' overwrites Di and Df. Any error is shown with the routine name and line, then control jumps
    ''' to the cleanup at Saida_Renamed.
    ''' </summary>
    Private Sub sBuscaCores()

        On Error GoTo Erro_Renamed
        Dim oHFE As o76HorarioCalendario
        Dim oDetalhe As o77CadEscDetalheNew
        Dim oDiaC As o77DiaCalendario
        Dim colDiaC As Collection
        Dim x As Short

        ' Six legend captions. Indexes 0 to 3 take colours from GetCorDia(0..3), index 4 takes the
        ' window colour, and index 5 takes GetCorDia(4).
        Dim arrOcos(5) As String
        Dim y As Short, z As String, [aS] As String
        Dim rs As ADODB.Recordset
        Dim SQL As String
        Dim oPeriodo As o77Periodo

        z = ""
        [aS] = ""

        oHFE = New o76HorarioCalendario

        With oHFE
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        oDetalhe = New o77CadEscDetalheNew

        With oDetalhe
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        arrOcos(0) = "Repouso"
        arrOcos(1) = "Feriado"
        arrOcos(2) = "Normal"
        arrOcos(3) = "Compensação"
        arrOcos(4) = "Não trab."
        arrOcos(5) = "Feriado Trab"

        'colocar abaixo somente os customizados
        If HSIS.CustomID = "CST0080" Then
            ' Only this customer sees the lblCor(5) legend. Its colour is still set below and used
            ' for occurrence 4 for every customer.
            lblCor(5).Visible = True
        End If

        For x = 0 To 3
            With oHFE
                lblCor(x).BackColor = VB6Support.FromOleColor6(.GetCorDia(x))
                lblCor(x).Caption = arrOcos(x)
            End With
            VB6Methods.DoEvents6()
        Next

        lblCor(4).Caption = arrOcos(4)
        lblCor(4).BackColor = System.Drawing.SystemColors.Window
        lblCor(5).Caption = arrOcos(5)
        lblCor(5).BackColor = VB6Support.FromOleColor6(oHFE.GetCorDia(4))


        ' Each List2 entry is one schedule that applies from the date embedded in its text. The
        ' entries are processed in list order, so a later entry overrides an earlier one from its
        ' own date onward.
        For y = 1 To List2.ListCount

            ' Selecting the item makes List2.Text equal to it, so the InStr positions taken on
            ' Text index into the same string that Mid slices.
            List2.ListIndex = y - 1

            z = Mid(List2.List(y - 1), InStr(1, List2.Text, "[") + 1, InStr(12, List2.Text, "]") - InStr(12, List2.Text, "[") - 1)
            ' aS is the ten characters after the first hyphen and is read as the date from which
            ' this entry applies.
            [aS] = Mid(List2.List(y - 1), InStr(1, List2.Text, "-") + 1, 10)

            With oDetalhe
                .CodEmpresa = P_EmpHorar
                z = oModObj.CR_f76GetCodGrupoHorario(P_EmpHorar, z)

                If HSIS.CustomID = "CST0003" Then
                    ' The period runs from the date in row 1, column 17 to one day short of a
                    ' month later; for example Di 15/03 gives Df 14/04.
                    Di = grGrid.TextMatrix(1, 17)
                    Df = CStr(VB6VariantMethods.DateAdd6("m", 1, Di))
                    Df = CStr(VB6VariantMethods.DateAdd6("d", -1, Df))
                End If
                colDiaC = .BuscaCalendario(z, Di, Df)
            End With

            ' From the second entry onward, column 0 of rows dated on or after aS is reset to
            ' white, so colours left by the previous entry do not remain. Only rows 1 to Rows-2
            ' are checked.
            If y > 1 Then
                grGrid.Col = 17
                For x = 1 To grGrid.Rows - 2
                    grGrid.Row = x
                    grGrid.Col = 17
                    If grGrid.Text <> "" Then
                        If VB6Methods.CDate6(grGrid.Text) >= VB6Methods.CDate6([aS]) Then
                            grGrid.Col = 0
                            grGrid.CellBackColor = System.Drawing.Color.White
                        End If
                    End If
                Next
            End If

            ' Calendar days before aS are skipped, leaving them to the entry that covers them.
            For Each oDiaC In colDiaC
                If VB6Methods.CDate6([aS]) <= VB6Methods.CDate6(oDiaC.Data) Then
                    ' When the period crosses a month, the row offset counts days from Di. For
                    ' example, with Di = 21/01 the date 25/01 gives 25-21+1 = 5, and 03/02 gives
                    ' 31-21+1+3 = 14.
                    If Month(CDate(Di)) <> Month(CDate(Df)) Then
                        If Month(CDate(oDiaC.Data)) = Month(CDate(Di)) Then
                            x = DateAndTime.Day(CDate(oDiaC.Data)) - DateAndTime.Day(CDate(Di)) + 1
                        Else
                            x = oLib.CR_fUltimoDiaMes(Month(CDate(Di)), Year(CDate(Di))) - DateAndTime.Day(CDate(Di)) + 1 + DateAndTime.Day(CDate(oDiaC.Data))
                        End If
                        grGrid.Row = x + idx
                        grGrid.Col = 0
                        ' Occurrence 3 uses the Compensação colour and 4 the Feriado Trab colour.
                        ' Any other positive value n uses lblCor(n-1), so 1 maps to Repouso and 2
                        ' to Feriado. Zero or negative leaves the cell unchanged.
                        If oDiaC.Ocorrencia = 3 Then
                            grGrid.CellBackColor = lblCor(3).BackColor
                        ElseIf oDiaC.Ocorrencia = 4 Then
                            grGrid.CellBackColor = lblCor(5).BackColor
                        ElseIf oDiaC.Ocorrencia > 0 Then
                            grGrid.CellBackColor = lblCor(oDiaC.Ocorrencia - 1).BackColor
                        End If
                    Else
                        ' Within a single month, the row is simply the day of the month plus idx.
                        x = DateAndTime.Day(CDate(oDiaC.Data))
                        grGrid.Row = x + idx
                        grGrid.Col = 0
                        If oDiaC.Ocorrencia = 3 Then
                            grGrid.CellBackColor = lblCor(3).BackColor
                        ElseIf oDiaC.Ocorrencia = 4 Then
                            grGrid.CellBackColor = lblCor(5).BackColor
                        ElseIf oDiaC.Ocorrencia > 0 Then
                            grGrid.Row = DateAndTime.Day(CDate(oDiaC.Data)) + idx
                            grGrid.CellBackColor = lblCor(oDiaC.Ocorrencia - 1).BackColor
                        End If
                    End If
                    VB6Methods.DoEvents6()
                End If
            Next

        Next

        ' Shades columns 4, 5, 8, 9, 12 and 13 of every row below row 0 with one fixed colour. The
        ' day colouring above only touches column 0, so the two never overlap.
        For x = 1 To grGrid.Rows - 1
            grGrid.Row = x
            grGrid.Col = 4
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
            grGrid.Col = 5
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
            grGrid.Col = 8
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
            grGrid.Col = 9
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
            grGrid.Col = 12
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
            grGrid.Col = 13
            grGrid.CellBackColor = VB6Support.FromOleColor6(&HF8E8DE)
        Next
        'aqui termina a limpa

        'BUSCANDO AGORA O DESCANSO SEMANAL
        SQL = "Select * from FILIAL_CALENDARIO"
        ' Single quotes in the company code are doubled, and the dates are formatted for the
        ' database kind given by BDClasse.
        SQL = SQL & " where CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        SQL = SQL & " and NroFilial = " & CStr(oPessoa.NroFilial)
        SQL = SQL & " and Dia >= " & oLib.CR_FormatData(Di, HSIS.BDClasse)
        SQL = SQL & " and Dia <= " & oLib.CR_FormatData(Df, HSIS.BDClasse)

        oPeriodo = New o77Periodo

        ' This query runs after the schedule loop, so branch calendar days override any colour a
        ' schedule set for the same row.
        rs = HSIS.BDConexao.Execute(SQL, , 0)

        While Not rs.EOF

            ' GetIndice gives the day's position relative to Di, and adding 1 skips row 0, which
            ' the loops above also never paint.
            oPeriodo.DataInicio = Di
            x = oPeriodo.GetIndice(rs.Fields("dia").Value)

            grGrid.Col = 0
            grGrid.Row = x + 1

            ' TipoOcorrencia 2 takes the Feriado legend colour; any other value takes the
            ' Compensação colour.
            If rs.Fields("TipoOcorrencia").Value = 2 Then
                grGrid.CellBackColor = lblCor(1).BackColor
            Else
                grGrid.CellBackColor = lblCor(3).BackColor
            End If

            rs.MoveNext()

        End While


Saida_Renamed:
        ' rs is still Nothing if the error happened before the query, hence the check before
        ' closing.
        If Not rs Is Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs = Nothing
        oHFE = Nothing
        oDetalhe = Nothing
        Exit Sub
Erro_Renamed:
        Call CR_s77ExibeMsg(Err, "sBuscaCores  " & "Lin.: " & CStr(Erl()))
        Resume Saida_Renamed
        Resume

    End Sub
    ''' <summary>
    ''' Errors are ignored so that every reference is released and the people-list form is unloaded
    ''' even if one step fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        oAFDMgr = Nothing
        oCadPes = Nothing
        oCPonto = Nothing
        oCadHist = Nothing
        oCadHor = Nothing
        oDia = Nothing
        fCadAFDTMot = Nothing
        VB6Methods.Unload6(My.Forms.frmListaPessoas)
    End Sub

    ''' <summary>
    ''' Acts only when the clicked row has a date in column 17 and car is True. It then loads the
    ''' day into the edit controls and refreshes the schedule tab.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        Dim axn As String

        axn = ""

        Data = grGrid.TextMatrix(grGrid.RowSel, 17)
        If Data <> "" Then
            If car Then
                With grGrid
                    .Col = 0
                    ' The grid stays disabled and fLoading stays True until loading ends; both are
                    ' restored together further down.
                    .Enabled = False
                    If .Text <> "" Then
                        fLoading = True
                        frOcorrencia.Enabled = True
                        cmdCancelaOcor.Enabled = True

                        ' The cancel handler runs before the new day's values are loaded.
                        Call cmdCancelaOcor_Click()

                        Indice = grGrid.RowSel
                        Compet = CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))

                        SSTab1.TabEnabled(2) = True
                        SSTab1.TabEnabled(3) = True

                        If info_grid() Then
                            axn = oDia.Controle

                            VB6Support.Weekday6(CDate(oDia.Data), FirstDayOfWeek.Sunday)

                            ' Every arrow button is disabled first, so only the ones switched on
                            ' by the checks below end up active.
                            cmdSetaE1D.Enabled = False
                            cmdSetaS1E.Enabled = False
                            cmdSetaS1D.Enabled = False
                            cmdSetaE2E.Enabled = False
                            cmdSetaE2D.Enabled = False
                            cmdSetaS2E.Enabled = False
                            cmdSetaS2D.Enabled = False
                            cmdSetaE3E.Enabled = False
                            cmdSetaE3D.Enabled = False
                            cmdSetaS3E.Enabled = False
                            cmdSetaS3D.Enabled = False

                            cmdSetaE4D.Enabled = False
                            cmdSetaE4E.Enabled = False
                            cmdSetaS4D.Enabled = False
                            cmdSetaS4E.Enabled = False
                            cmdSetaE5D.Enabled = False
                            cmdSetaE5E.Enabled = False
                            cmdSetaS5D.Enabled = False
                            cmdSetaS5E.Enabled = False
                            cmdSetaE6D.Enabled = False
                            cmdSetaE6E.Enabled = False
                            cmdSetaS6E.Enabled = False

                            ' The twelve boxes run in order E1, S1, E2 ... S6. For each enabled
                            ' box, the arrow on the previous box's D side and the arrow on the
                            ' next box's E side are enabled when that neighbour is not
                            ' isHabilitado.
                            txE1.Text = VB6Methods.Format6(oDia.T1Entrada, "0#:0#", 0, 0)
                            If txE1.Enabled Then
                                cmdSetaS1E.Enabled = Not isHabilitado(txS1)
                            End If

                            txS1.Text = VB6Methods.Format6(oDia.T1Saida, "0#:0#", 0, 0)
                            If txS1.Enabled Then
                                cmdSetaE1D.Enabled = Not isHabilitado(txE1)
                                cmdSetaE2E.Enabled = Not isHabilitado(txE2)
                            End If

                            txE2.Text = VB6Methods.Format6(oDia.T2Entrada, "0#:0#", 0, 0)
                            If txE2.Enabled Then
                                cmdSetaS1D.Enabled = Not isHabilitado(txS1)
                                cmdSetaS2E.Enabled = Not isHabilitado(txS2)
                            End If

                            txS2.Text = VB6Methods.Format6(oDia.T2Saida, "0#:0#", 0, 0)
                            If txS2.Enabled Then
                                cmdSetaE2D.Enabled = Not isHabilitado(txE2)
                                cmdSetaE3E.Enabled = Not isHabilitado(txE3)
                            End If

                            ' The third pair is filled from TEEntrada and TESaida rather than a T3
                            ' property.
                            txE3.Text = VB6Methods.Format6(oDia.TEEntrada, "0#:0#", 0, 0)
                            If txE3.Enabled Then
                                cmdSetaS2D.Enabled = Not isHabilitado(txS2)
                                cmdSetaS3E.Enabled = Not isHabilitado(txS3)
                            End If

                            txS3.Text = VB6Methods.Format6(oDia.TESaida, "0#:0#", 0, 0)
                            If txS3.Enabled Then
                                cmdSetaE3D.Enabled = Not isHabilitado(txE3)
                                cmdSetaE4E.Enabled = Not isHabilitado(txE4)
                            End If

                            txE4.Text = VB6Methods.Format6(oDia.T4Entrada, "0#:0#", 0, 0)
                            If txE4.Enabled Then
                                cmdSetaS3D.Enabled = Not isHabilitado(txS3)
                                cmdSetaS4E.Enabled = Not isHabilitado(txS4)
                            End If

                            txS4.Text = VB6Methods.Format6(oDia.T4Saida, "0#:0#", 0, 0)
                            If txS4.Enabled Then
                                cmdSetaE4D.Enabled = Not isHabilitado(txE4)
                                cmdSetaE5E.Enabled = Not isHabilitado(txE5)
                            End If

                            txE5.Text = VB6Methods.Format6(oDia.T5Entrada, "0#:0#", 0, 0)
                            If txE5.Enabled Then
                                cmdSetaS4D.Enabled = Not isHabilitado(txS4)
                                cmdSetaS5E.Enabled = Not isHabilitado(txS5)
                            End If

                            txS5.Text = VB6Methods.Format6(oDia.T5Saida, "0#:0#", 0, 0)
                            If txS5.Enabled Then
                                cmdSetaE5D.Enabled = Not isHabilitado(txE5)
                                cmdSetaE6E.Enabled = Not isHabilitado(txE6)
                            End If

                            txE6.Text = VB6Methods.Format6(oDia.T6Entrada, "0#:0#", 0, 0)
                            If txE6.Enabled Then
                                cmdSetaS5D.Enabled = Not isHabilitado(txS5)
                                cmdSetaS6E.Enabled = Not isHabilitado(txS6)
                            End If

                            txS6.Text = VB6Methods.Format6(oDia.T6Saida, "0#:0#", 0, 0)
                            ' S6 has no following box. cmdSetaS6E is set here again, replacing the
                            ' value from the txE6 check, and then replaced once more when txS6 is
                            ' enabled.
                            cmdSetaS6E.Enabled = Not txS6.Enabled

                            If txS6.Enabled Then
                                cmdSetaS6E.Enabled = Not isHabilitado(txE6)
                            End If

                            Call HabilitaSetasNew()

                            ' Character i of oDia.Controle enables option i. For example, "101"
                            ' enables option 1, disables option 2 and enables option 3.
                            OpDesconsidera(1).Enabled = (Mid(axn, 1, 1) = 1)
                            OpDesconsidera(2).Enabled = (Mid(axn, 2, 1) = 1)
                            OpDesconsidera(3).Enabled = (Mid(axn, 3, 1) = 1)
                            OpDesconsidera(4).Enabled = (Mid(axn, 4, 1) = 1)
                            OpDesconsidera(5).Enabled = (Mid(axn, 5, 1) = 1)
                            OpDesconsidera(6).Enabled = (Mid(axn, 6, 1) = 1)
                            OpDesconsidera(7).Enabled = (Mid(axn, 7, 1) = 1)
                            OpDesconsidera(8).Enabled = (Mid(axn, 8, 1) = 1)
                            OpDesconsidera(9).Enabled = (Mid(axn, 9, 1) = 1)
                            OpDesconsidera(10).Enabled = (Mid(axn, 10, 1) = 1)
                            OpDesconsidera(11).Enabled = (Mid(axn, 11, 1) = 1)
                            OpDesconsidera(12).Enabled = (Mid(axn, 12, 1) = 1)

                            ' All twelve disregard options start unchecked for each newly loaded
                            ' day.
                            For y As Short = 1 To 12
                                OpDesconsidera(y).Value = 0
                            Next

                            ' Index i here matches OpDesconsidera(i) and character i of Controle,
                            ' in the same E1..S6 order.
                            txHoraDesconsiderada(1).Text = txE1.Text
                            txHoraDesconsiderada(2).Text = txS1.Text
                            txHoraDesconsiderada(3).Text = txE2.Text
                            txHoraDesconsiderada(4).Text = txS2.Text
                            txHoraDesconsiderada(5).Text = txE3.Text
                            txHoraDesconsiderada(6).Text = txS3.Text
                            txHoraDesconsiderada(7).Text = txE4.Text
                            txHoraDesconsiderada(8).Text = txS4.Text
                            txHoraDesconsiderada(9).Text = txE5.Text
                            txHoraDesconsiderada(10).Text = txS5.Text
                            txHoraDesconsiderada(11).Text = txE6.Text
                            txHoraDesconsiderada(12).Text = txS6.Text
                        Else
                            ' When info_grid fails, the two day tabs stay disabled.
                            SSTab1.TabEnabled(2) = False
                            SSTab1.TabEnabled(3) = False
                        End If
                    End If
                    .Col = 0
                    ' Selects the whole row from column 0 to the last column before the grid is
                    ' re-enabled.
                    .ColSel = .Cols - 1
                    .Enabled = True
                    fLoading = False
                End With

                ' Runs whenever the row has a date and car is True, even when column 0 was empty
                ' and no day was loaded.
                sListaAbaHorario()
            End If
        End If
    End Sub

End Class
