' Event handlers for a timecard screen: they pick a schedule from a list, take picklist results
' into occurrence and lotação fields, check justification codes, and switch tab content.
' sAbonamento is the heaviest part. It loads the person's punch rows that need attention, compares
' each one with the schedule expected for its cycle and weekday, and lists every time that
' differs. Most edit handlers look at the shared flag fLoading, so values filled in by code are
' not taken as user edits. A user edit enables the cancel, save and justification controls. Shared
' form state such as CodHorario, oPessoa, oDia and txCompetencia connects these handlers to the
' rest of the class.
Imports System.Drawing.Imaging
Imports CR_URLCheck
Imports CRCalUnv80
Imports CRCfgMgr80
Imports ADODB
Imports CRLib80.CRBiblioteca

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Takes the schedule code from between the first "[" and the first "]" of the selected item,
    ''' so every item must carry its code in brackets.
    ''' </summary>
    Private Sub List2_Click() Handles List2.Click
        Dim sValor As String = ""
        Dim iPosIni, iPosFim As Short
        If List2.ListCount > 0 Then
            sValor = List2.List(List2.ListIndex)
            iPosIni = InStr(sValor, "[") + 1
            iPosFim = InStr(sValor, "]")
            ' Example: for "Comercial [A01]" iPosIni is 12 and iPosFim is 15, so Mid takes 15 - 12
            ' = 3 characters and gives "A01".
            CodHorario = Mid(sValor, iPosIni, iPosFim - iPosIni)
            ' While the form is loading, only CodHorario is updated and the day's journey is not
            ' redrawn.
            If Not fLoading Then sMostraDadosJornada(CodHorario)
        End If
    End Sub

    ''' <summary>
    ''' Indice tells which field pair receives the picklist result: 0 is the occurrence, 1 is the
    ''' first lotação and 2 is the lotação on the abonamento tab. Retorno1 goes to the code box and
    ''' Retorno2 to the description.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Select Case Indice
                Case 0
                    lblCodOA.Text = PL1.Retorno1
                    lblOAbDescricao.Caption = PL1.Retorno2
                    ' The justification stays editable only for custom ID "CST0002" together with
                    ' occurrence code "50". Any other combination locks it.
                    If HSIS.CustomID = "CST0002" And lblCodOA.Text = "50" Then
                        lblJustificativa.Locked = False
                    Else
                        lblJustificativa.Locked = True
                    End If
                Case 1
                    txCodLotacao.Text = PL1.Retorno1
                    lblLotacao.Caption = PL1.Retorno2
                Case 2
                    txCodLotacao2.Text = PL1.Retorno1
                    lblLotacao2.Text = PL1.Retorno2
            End Select
        End If
        ' The cursor is reset even when Status is False, so a cancelled picklist also restores the
        ' pointer.
        MousePointer = 1
    End Sub

    ''' <summary>
    ''' Picklist errors go to the shared error handler with "Picklist" as context, and the cursor is
    ''' restored afterwards.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = 1
    End Sub


    ''' <summary>
    ''' Each If is checked in turn against the current tab, so only the block for the newly selected
    ''' tab runs.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If SSTab1.Tab = 0 Then
            ' Going back to tab 0 discards any pending occurrence edit and clears the day labels.
            ' Tabs 1 to 3 are then disabled until other code enables them again.
            cmdCancelaOcor_Click()
            lblData.Caption = ""
            lblDiaSemana.Caption = ""
            SSTab1.Tab = 0
            SSTab1.TabEnabled(1) = False
            SSTab1.TabEnabled(2) = False
            SSTab1.TabEnabled(3) = False
        End If

        If SSTab1.Tab = 3 Then  'Guia Horário
            ' The schedule tab is filled from oDia, so it shows the day that was last selected.
            Call sMostraGuiaHorario(oDia)
        End If

        If SSTab1.Tab = 2 Then  'Marcações
            SSTab2.Tab = 0
        End If
        If SSTab1.Tab = 4 Then  'Abonamento
            ' The abonamento list is rebuilt from the database on every visit to tab 4.
            Call sAbonamento()
        End If
    End Sub


    ''' <summary>
    ''' Clears the abonamento inputs and disables processing, then builds lstMarcacoes from two
    ''' queries when a badge is present. Rows from both queries are merged into oListaMarc and
    ''' sorted by Indice. A row that matches both queries is added twice and can therefore produce
    ''' repeated lines.
    ''' </summary>
    Private Sub sAbonamento()
        Dim strSQL As String
        Dim rs As Recordset
        Dim bExistemMarc As Boolean = False
        Dim sListaCodHorarios As String = ""
        Dim oListaMarc As New List(Of TD_Abonamento)
        Dim oListaHorarios As New List(Of TD_Horario)

        txCodLotacao2.Text = ""
        lblLotacao2.Text = ""
        cmdlotacao2.Text = ""
        txcodJustMarcacao2.Text = ""
        lblJustifMarcacao2.Text = ""
        cmdProcAbonamento.Enabled = False

        If txCracha.Text <> "" Then

            'Seleciona marcações solicitadas para mudança de horário pelo Colaborador
            'As marcações solicitadas para mudança de horário seguem os dados do Colaborador
            strSQL = "select distinct T1Entrada, T1Saida, T2Entrada, T2Saida, Indice, Ciclo, DataMarcada, CodHorario "
            strSQL = strSQL & " from CPA_IMAGEM_PONTO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS "
            strSQL = strSQL & " Where CodPessoa = mteCodPessoa"
            strSQL = strSQL & " and mteCodPessoa=pfuCodPessoa"
            strSQL = strSQL & " and mteCodPessoa=pesCodPessoa"
            strSQL = strSQL & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            strSQL = strSQL & " and mteUltSituacao<>'3'"
            ' Val turns a non-numeric competency into 0.
            strSQL = strSQL & " and Competencia = " & Val(txCompetencia.Text)
            ' In SQL AND binds tighter than OR, so each pair reads (entry blank and exit filled)
            ' or (entry filled and exit blank). Example: T1Entrada '0800' with T1Saida '0000'
            ' matches, while '0000'/'0000' does not match.
            strSQL = strSQL & " and ((T1Entrada = '0000' and T1Saida <> '0000' or T1Entrada <> '0000' and T1Saida = '0000')"
            strSQL = strSQL & " or (T2Entrada = '0000' and T2Saida <> '0000' or T2Entrada <> '0000' and T2Saida = '0000'))"
            strSQL = strSQL & " And mteCodPessoa=" & oPessoa.CodPessoa
            rs = HSIS.BDConexao.Execute(strSQL)
            If Not rs.EOF Then
                bExistemMarc = True
                Do While Not rs.EOF
                    Dim oMarc As New TD_Abonamento
                    oMarc.idx = rs.Fields("Indice").Value
                    oMarc.Ciclo = rs.Fields("Ciclo").Value
                    oMarc.CodHorario = rs.Fields("CodHorario").Value
                    oMarc.Data = rs.Fields("DataMarcada").Value
                    oMarc.T1Entrada = oCadHor.ConvHora2Inteiro(rs.Fields("T1Entrada").Value)
                    oMarc.T1Saida = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
                    oMarc.T2Entrada = oCadHor.ConvHora2Inteiro(rs.Fields("T2Entrada").Value)
                    oMarc.T2Saida = oCadHor.ConvHora2Inteiro(rs.Fields("T2Saida").Value)
                    oListaMarc.Add(oMarc)
                    rs.MoveNext()
                Loop
            End If

            'Seleciona marcações previamente alteradas pelo Gestor, através do cartão de marcação
            strSQL = "Select CPA_IMAGEM_PONTO.Indice, CPA_IMAGEM_PONTO.Ciclo, CPA_IMAGEM_PONTO.DataMarcada, CPA_IMAGEM_PONTO.CodHorario,  "
            strSQL = strSQL & " T1Entrada, T1Saida, T2Entrada, T2Saida"
            strSQL = strSQL & " From CPA_IMAGEM_PONTO, CPA_OCORRENCIA_PONTO  Where CPA_IMAGEM_PONTO.Competencia = " & Val(txCompetencia.Text)
            strSQL = strSQL & " And CPA_IMAGEM_PONTO.CodPessoa = CPA_OCORRENCIA_PONTO.CodPessoa "
            strSQL = strSQL & " And CPA_IMAGEM_PONTO.Competencia = CPA_OCORRENCIA_PONTO.Competencia"
            strSQL = strSQL & " And CPA_IMAGEM_PONTO.Indice = CPA_OCORRENCIA_PONTO.Indice "
            strSQL = strSQL & " And CPA_OCORRENCIA_PONTO.CodOcorrencia=6"
            strSQL = strSQL & " And CPA_IMAGEM_PONTO.CodPessoa=" & oPessoa.CodPessoa
            ' The first recordset is closed before the variable is pointed at the new one.
            rs.Close()
            rs = HSIS.BDConexao.Execute(strSQL)
            If Not rs.EOF Then
                bExistemMarc = True
                Do While Not rs.EOF
                    Dim oMarc As New TD_Abonamento
                    oMarc.idx = rs.Fields("Indice").Value
                    oMarc.Ciclo = rs.Fields("Ciclo").Value
                    oMarc.CodHorario = rs.Fields("CodHorario").Value
                    oMarc.Data = rs.Fields("DataMarcada").Value
                    oMarc.T1Entrada = oCadHor.ConvHora2Inteiro(rs.Fields("T1Entrada").Value)
                    oMarc.T1Saida = oCadHor.ConvHora2Inteiro(rs.Fields("T1Saida").Value)
                    oMarc.T2Entrada = oCadHor.ConvHora2Inteiro(rs.Fields("T2Entrada").Value)
                    oMarc.T2Saida = oCadHor.ConvHora2Inteiro(rs.Fields("T2Saida").Value)
                    oListaMarc.Add(oMarc)
                    rs.MoveNext()
                Loop
            End If

            rs.Close()

            ' The list is cleared before the check, so it ends up empty when no rows were found.
            lstMarcacoes.Items.Clear()

            If bExistemMarc Then
                ' OrderBy keeps the query order for equal Indice values, so duplicates stay next
                ' to each other.
                oListaMarc = oListaMarc.OrderBy(Function(x) x.idx).ToList
                For Each oMarc As TD_Abonamento In oListaMarc
                    ' Doubling quotes keeps a code that contains an apostrophe valid inside the IN
                    ' list.
                    sListaCodHorarios &= "'" & Replace(oMarc.CodHorario, "'", "''") & "',"
                Next
                ' This is only reached when at least one row exists, so the string is never empty
                ' here. Example: codes A1 and B2 give "'A1','B2',", and trimming the last
                ' character leaves "'A1','B2'".
                sListaCodHorarios = sListaCodHorarios.Substring(0, sListaCodHorarios.Length - 1)

                'Pesquisa Horários Relevantes
                strSQL = "Select Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Ciclo, DiaSemana, CodHorario  "
                strSQL = strSQL & " From CPA_HORARIO_JORNADA where CodHorario In (" & sListaCodHorarios & ")"
                rs = HSIS.BDConexao.Execute(strSQL)
                Do While Not rs.EOF
                    Dim oHor As New TD_Horario
                    oHor.CodHorario = rs.Fields("CodHorario").Value
                    oHor.Ciclo = rs.Fields("Ciclo").Value
                    oHor.DiaSemana = rs.Fields("DiaSemana").Value
                    oHor.Turno1Inicio = rs.Fields("Turno1Inicio").Value
                    oHor.Turno1Fim = rs.Fields("Turno1Fim").Value
                    oHor.Turno2Inicio = rs.Fields("Turno2Inicio").Value
                    oHor.Turno2Fim = rs.Fields("Turno2Fim").Value

                    ' A first shift whose end is lower than its start crosses midnight. Example:
                    ' start 1320 and end 360 set S1Cruzada.
                    If rs.Fields("Turno1Fim").Value < rs.Fields("Turno1Inicio").Value Then
                        oHor.S1Cruzada = True
                    Else
                        oHor.S1Cruzada = False
                    End If
                    ' A second shift with start 0 counts as absent, and both of its crossing flags
                    ' stay False.
                    If rs.Fields("Turno2Inicio").Value > 0 Then
                        If rs.Fields("Turno2Inicio").Value < rs.Fields("Turno1Inicio").Value Then
                            oHor.E2Cruzada = True
                        Else
                            oHor.E2Cruzada = False
                        End If
                        ' An end equal to "1440" is also treated as crossing, even though 1440 is
                        ' not lower than the start.
                        If (rs.Fields("Turno2Fim").Value < rs.Fields("Turno1Inicio").Value) Or (rs.Fields("Turno2Fim").Value = "1440") Then
                            oHor.S2Cruzada = True
                        Else
                            oHor.S2Cruzada = False
                        End If
                    Else
                        oHor.E2Cruzada = False
                        oHor.S2Cruzada = False
                    End If
                    oListaHorarios.Add(oHor)
                    rs.MoveNext()
                Loop

                rs.Close()

                'Preenche grid abonamento
                For Each oMarc As TD_Abonamento In oListaMarc
                    Dim sCiclo As Short
                    Dim sDiaSemana As Short
                    ' Ciclo 0 looks up the schedule row with cycle 1 and DiaSemana 0. Any other
                    ' cycle looks up the row for that cycle and the weekday of the punch date.
                    If oMarc.Ciclo = 0 Then
                        sCiclo = 1
                        sDiaSemana = 0
                    Else
                        sCiclo = oMarc.Ciclo
                        sDiaSemana = VBLibrary.VB6Support.Weekday6(CDate(oMarc.Data), 1)
                    End If

                    ' Takes the first schedule row that matches code, cycle and weekday. Its
                    ' values are used directly in the tests below.
                    Dim horario As TD_Horario = (From h As TD_Horario In oListaHorarios Where h.CodHorario = oMarc.CodHorario And h.Ciclo = sCiclo And h.DiaSemana = sDiaSemana).FirstOrDefault
                    ' A schedule whose first shift starts at 0 produces no lines for that row.
                    If CDbl(horario.Turno1Inicio) > 0 Then
                        'Primeiro turno
                        If horario.Turno1Inicio <> oMarc.T1Entrada Then
                            lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno1Inicio, "") & Space(50) & oMarc.Data)
                        End If
                        If horario.Turno1Fim <> oMarc.T1Saida Then
                            ' A crossing exit belongs to the next day. Example: Data 10/03, end
                            ' 360 and S1Cruzada give a trailing date of 11/03. A first shift
                            ' starting at 1440 keeps the same day.
                            If horario.S1Cruzada And horario.Turno1Inicio <> 1440 Then
                                lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno1Fim, "") & Space(50) & CDate(oMarc.Data).AddDays(1))
                            Else
                                lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno1Fim, "") & Space(50) & oMarc.Data)
                            End If
                        End If

                        If CDbl(horario.Turno2Inicio) > 0 Then
                            'Segundo turno
                            If horario.Turno2Inicio <> oMarc.T2Entrada Then
                                ' The next-day test for the second shift also looks at
                                ' Turno1Inicio <> 1440, not at the second shift's own start.
                                If horario.E2Cruzada And horario.Turno1Inicio <> 1440 Then
                                    lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno2Inicio, "") & Space(50) & CDate(oMarc.Data).AddDays(1))
                                Else
                                    lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno2Inicio, "") & Space(50) & oMarc.Data)
                                End If
                            End If
                            If horario.Turno2Fim <> oMarc.T2Saida Then
                                If horario.S2Cruzada And horario.Turno1Inicio <> 1440 Then
                                    lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno2Fim, "") & Space(50) & CDate(oMarc.Data).AddDays(1))
                                Else
                                    lstMarcacoes.Items.Add(oMarc.Data & " - " & oCadHor.ConvInt2Hora(horario.Turno2Fim, "") & Space(50) & oMarc.Data)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save is re-enabled on tab 0 only when cancel is enabled, which is the state the edit
    ''' handlers set. Every other tab disables save.
    ''' </summary>
    Private Sub SSTab2_Click(ByRef PreviousTab As Short) Handles SSTab2.Click
        If SSTab2.Tab = 0 Then  'Marcação única / abononamento
            If cmdCancelaMarcacao.Enabled Then
                cmdSalvaMarcacao.Enabled = True
            End If
        Else
            cmdSalvaMarcacao.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' On Enter, a non-empty code is looked up among the AFDT reasons. The first match replaces the
    ''' typed text with the stored code and fills the description. An unknown code clears both
    ''' fields.
    ''' </summary>
    Private Sub txCodJustificativa_KeyPress(ByRef KeyAscii As Short) Handles txCodJustificativa.KeyPress
        Dim oColecaoMotivos As Microsoft.VisualBasic.Collection
        Dim oMotivo As New o77AFDTMotivo

        If KeyAscii = 13 Then
            If txCodJustificativa.Text <> "" Then
                ' Non-numeric text or values outside the Short range leave the collection empty,
                ' so they are reported as an invalid code.
                Dim iCodJust As Short
                oColecaoMotivos = Nothing
                If Short.TryParse(txCodJustificativa.Text, iCodJust) Then oColecaoMotivos = oAFDMgr.AFDTMotivos(iCodJust)
                If Not oColecaoMotivos Is Nothing Then
                    oMotivo = oColecaoMotivos.Item(1)
                    txCodJustificativa.Text = oMotivo.Codigo
                    lblJustificativa.Text = oMotivo.Descricao
                Else
                    ' bOcultaMsg suppresses only the warning; the fields are still cleared.
                    If Not bOcultaMsg Then VBLibrary.VB6Methods.MsgBox6("Código de justificativa inválido", MsgBoxStyle.Information, "AVISO")
                    txCodJustificativa.Text = ""
                    lblJustificativa.Text = ""
                    Exit Sub
                End If
                oColecaoMotivos = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reuses the Enter path, so leaving the field validates the code the same way.
    ''' </summary>
    Private Sub txCodJustificativa_LostFocus() Handles txCodJustificativa.LostFocus
        txCodJustificativa_KeyPress(13)
    End Sub

    ''' <summary>
    ''' Same lookup as txCodJustificativa_KeyPress, but for the punch justification. The warning
    ''' here cannot be suppressed, and the description goes to a Caption.
    ''' </summary>
    Private Sub txcodJustMarcacao_KeyPress(ByRef KeyAscii As Short) Handles txcodJustMarcacao.KeyPress
        Dim oColecaoMotivos As Microsoft.VisualBasic.Collection
        Dim oMotivo As New o77AFDTMotivo

        If KeyAscii = 13 Then
            If txcodJustMarcacao.Text <> "" Then
                Dim iCodJust As Short
                oColecaoMotivos = Nothing
                ' Text that is not numeric or lies outside the Short range leaves the collection
                ' Nothing and is reported as invalid.
                If Short.TryParse(txcodJustMarcacao.Text, iCodJust) Then oColecaoMotivos = oAFDMgr.AFDTMotivos(iCodJust)
                If Not oColecaoMotivos Is Nothing Then
                    oMotivo = oColecaoMotivos.Item(1)
                    txcodJustMarcacao.Text = oMotivo.Codigo
                    lblJustifMarcacao.Caption = oMotivo.Descricao
                Else
                    VBLibrary.VB6Methods.MsgBox6("Código de justificativa inválido", MsgBoxStyle.Information, "AVISO")
                    txcodJustMarcacao.Text = ""
                    lblJustifMarcacao.Caption = ""
                    Exit Sub
                End If
                oColecaoMotivos = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' A user edit to the lotação, or to any time box below, enables cancel, save and
    ''' justification. Values filled in while fLoading is set do not do this.
    ''' </summary>
    Private Sub txCodLotacao_Change() Handles txCodLotacao.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any change to the competency discards the loaded journey, so stale punches are never shown
    ''' for another period.
    ''' </summary>
    Private Sub txCompetencia_Change() Handles txCompetencia.Change
        sLimpaJornada()
        txCompetencia.SetFocus()
    End Sub

    Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress
        ' Enter starts the search only when a badge has been typed.
        If KeyAscii = 13 And txCracha.Text <> "" Then cmdBusca_Click()
    End Sub

    Private Sub txCracha_Change() Handles txCracha.Change
        ' Clearing the badge clears the journey as well. A non-empty change keeps it until the
        ' next search.
        If txCracha.Text = "" Then sLimpaJornada()
    End Sub

    Private Sub txCracha_KeyPress(ByRef KeyAscii As Short) Handles txCracha.KeyPress
        If KeyAscii = 13 Then cmdBusca_Click()
    End Sub

    Private Sub txE1_Change() Handles txE1.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Selects up to five characters on focus, so typing replaces the whole value.
    ''' </summary>
    Private Sub txE1_GotFocus() Handles txE1.GotFocus
        txE1.SelStart = 0
        txE1.SelLength = 5
    End Sub

    Private Sub txE1_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txE1.KeyUp
        ' For txE1 only the cmdSetaE1D arrow is disabled, while the other boxes disable both of
        ' their arrows.
        If VBLibrary.VB6Methods.Len6(GetTextBoxValue(txE1)) = 4 Then   'Desativada edição após digitação do último dígito, obrigando usar setas p calcular auto tempo concedido
            cmdSetaE1D.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Edit state for the second time box, same pattern as txE1.
    ''' </summary>
    Private Sub txE2_Change() Handles txE2.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txE2_GotFocus() Handles txE2.GotFocus
        txE2.SelStart = 0
        txE2.SelLength = 5
    End Sub

    Private Sub txE2_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txE2.KeyUp
        ' Both arrows of the second box are disabled once four characters are typed.
        If VBLibrary.VB6Methods.Len6(GetTextBoxValue(txE2)) = 4 Then   'Desativada edição após digitação do último dígito, obrigando usar setas p calcular auto tempo concedido
            cmdSetaE2E.Enabled = False
            cmdSetaE2D.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Edit state for the third time box; txcodJustMarcacao is enabled twice, with the same effect
    ''' as once.
    ''' </summary>
    Private Sub txE3_Change() Handles txE3.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txE3_GotFocus() Handles txE3.GotFocus
        txE3.SelStart = 0
        txE3.SelLength = 5
    End Sub

    Private Sub txE3_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txE3.KeyUp
        ' Both arrows of the third box are disabled once four characters are typed.
        If VBLibrary.VB6Methods.Len6(GetTextBoxValue(txE3)) = 4 Then   'Desativada edição após digitação do último dígito, obrigando usar setas p calcular auto tempo concedido
            cmdSetaE3E.Enabled = False
            cmdSetaE3D.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Boxes txE4 to txE6 have no KeyUp handler here, so typing four characters leaves any arrow
    ''' buttons as they are.
    ''' </summary>
    Private Sub txE4_Change() Handles txE4.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txE4_GotFocus() Handles txE4.GotFocus
        txE4.SelStart = 0
        txE4.SelLength = 5
    End Sub


    ''' <summary>
    ''' Edit state for the fifth time box, same pattern as the others.
    ''' </summary>
    Private Sub txE5_Change() Handles txE5.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txE5_GotFocus() Handles txE5.GotFocus
        txE5.SelStart = 0
        txE5.SelLength = 5
    End Sub


    ''' <summary>
    ''' Edit state for the sixth time box, same pattern as the others.
    ''' </summary>
    Private Sub txE6_Change() Handles txE6.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txE6_GotFocus() Handles txE6.GotFocus
        txE6.SelStart = 0
        txE6.SelLength = 5
    End Sub


    ''' <summary>
    ''' Edit state for the first exit box, same pattern as the entry boxes.
    ''' </summary>
    Private Sub txS1_Change() Handles txS1.Change
        If Not fLoading Then
            cmdCancelaMarcacao.Enabled = True
            cmdSalvaMarcacao.Enabled = True
            cmdJustifMarcacao.Enabled = True
            txcodJustMarcacao.Enabled = True
        End If
    End Sub

    Private Sub txS1_GotFocus() Handles txS1.GotFocus
        txS1.SelStart = 0
        txS1.SelLength = 5
    End Sub

    Private Sub txS1_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txS1.KeyUp
        ' Both arrows of the first exit box are disabled once four characters are typed.
        If VBLibrary.VB6Methods.Len6(GetTextBoxValue(txS1)) = 4 Then   'Desativada edição após digitação do último dígito, obrigando usar setas p calcular auto tempo concedido
            cmdSetaS1E.Enabled = False
            cmdSetaS1D.Enabled = False
        End If
    End Sub
End Class
