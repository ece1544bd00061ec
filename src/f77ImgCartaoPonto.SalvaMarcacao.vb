' Saves the manually edited time-clock markings for one employee day when the save button is
' clicked. It first checks the user's privilege, whether the competence is open and whether the
' day has pending processing, then validates the twelve entry/exit boxes and builds a per-slot
' control string. The day is saved through oCPonto and reprocessed, and the justification is
' written onto one occurrence row with SQL chosen by ZENTATRA.BDClasse. A TR2 record and an audit
' entry are then written for each marking that was newly entered. Last, optional follow-up
' generations run according to oRegParam, and the grid and occurrences are reloaded. The handler
' works on form-level state (oDia, oPessoa, oRegParam, oAFDTTR2, ZENTATRA) and relies on save,
' then reprocess, then justification update, in that order.
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports VBLibrary.VB6SpecialMethods

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    Sub cmdSalvaMarcacao_Click() Handles cmdSalvaMarcacao.Click
        ' Any runtime error from here on jumps to Erro, which shows the message and resumes at
        ' Sair.
        On Error GoTo Erro
        Dim oAux As New o77DiaPonto
        Dim oAuxHor As New o77Horario
        ' Indices 1 to 12 map in order to E1, S1, E2, S2, … E6, S6, and index 0 is never used.
        ' Each slot ends as "1" when its box is disabled, "2" when it holds a valid non-zero time,
        ' or "0" when it is enabled and blank ("0000").
        Dim ControleExc(12) As String
        Dim sSql, sEventoAud As String
        sEventoAud = ""
        sSql = ""
        'Se o usuário não tiver privilégio para Criar não prossegue
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivilAlterar, 0) Then Exit Sub

        Dim rsPend As ADODB.Recordset
        Dim compet As Integer
        ' The competence is read once here for the open/closed check and read again further down
        ' for the pending query and the movement totals.
        compet = ByVal6(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
        Dim flag As Short
        flag = 0
        ' A closed competence stops the save through Sair before anything is written.
        If fVerificaCompetencia(compet, flag) = False Then
            MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            GoTo Sair
        End If

        ' Competence, person and day index are inserted as plain numbers, so the query matches
        ' exactly the row of pending processing for the day shown on the form.
        sSql = String.Format("Select * from CPA_PROC_PENDENTE where Competencia = {0} and codpessoa = {1} and indice = {2}", CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), oDia.CodPessoa, oDia.Indice)
        'Verificar se esta competência esta com processamento pendente
        rsPend = ZENTATRA.BDConexao.Execute(sSql, , 0)
        ' One returned row is enough to block the edit. The recordset is closed on both branches
        ' before moving on.
        If Not rsPend.EOF Then
            rsPend.Close()
            MsgBox6("Colaborador com processamento pendente nesse dia, reprocesse o dia para futuras alterações!", MsgBoxStyle.Information, "AVISO")
            GoTo Sair
        End If
        rsPend.Close()
        ' This prefix starts every audit entry written below, so each entry can be traced to the
        ' badge and competence.
        sEventoAud = "Crachá/Competência : " & txCracha.Text & " / " & txCompetencia.Text

        ' Every slot starts as "1" (untouched). The two passes below overwrite only the slots
        ' whose box is enabled.
        ControleExc(1) = "1"
        ControleExc(2) = "1"
        ControleExc(3) = "1"
        ControleExc(4) = "1"
        ControleExc(5) = "1"
        ControleExc(6) = "1"
        ControleExc(7) = "1"
        ControleExc(8) = "1"
        ControleExc(9) = "1"
        ControleExc(10) = "1"
        ControleExc(11) = "1"
        ControleExc(12) = "1"

        ' The first pass validates each enabled, non-blank time in E1..S6 order and stops at the
        ' first invalid one, putting focus on it. Nothing has been saved yet, so leaving here
        ' loses no data.
        If txE1.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE1) <> "0000" Then
            If Not oCadHor.ValidaHora(txE1.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE1.SetFocus()
                Exit Sub
            End If
            ControleExc(1) = "2"
        End If
        If txS1.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS1) <> "0000" Then
            If Not oCadHor.ValidaHora(txS1.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS1.SetFocus()
                Exit Sub
            End If
            ControleExc(2) = "2"
        End If
        If txE2.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE2) <> "0000" Then
            If Not oCadHor.ValidaHora(txE2.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE2.SetFocus()
                Exit Sub
            End If
            ControleExc(3) = "2"
        End If
        If txS2.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS2) <> "0000" Then
            If Not oCadHor.ValidaHora(txS2.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS2.SetFocus()
                Exit Sub
            End If
            ControleExc(4) = "2"
        End If
        If txE3.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE3) <> "0000" Then
            If Not oCadHor.ValidaHora(txE3.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE3.SetFocus()
                Exit Sub
            End If
            ControleExc(5) = "2"
        End If
        If txS3.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS3) <> "0000" Then
            If Not oCadHor.ValidaHora(txS3.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS3.SetFocus()
                Exit Sub
            End If
            ControleExc(6) = "2"
        End If
        If txE4.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE4) <> "0000" Then
            If Not oCadHor.ValidaHora(txE4.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE4.SetFocus()
                Exit Sub
            End If
            ControleExc(7) = "2"
        End If
        If txS4.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS4) <> "0000" Then
            If Not oCadHor.ValidaHora(txS4.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS4.SetFocus()
                Exit Sub
            End If
            ControleExc(8) = "2"
        End If
        If txE5.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE5) <> "0000" Then
            If Not oCadHor.ValidaHora(txE5.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE5.SetFocus()
                Exit Sub
            End If
            ControleExc(9) = "2"
        End If
        If txS5.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS5) <> "0000" Then
            If Not oCadHor.ValidaHora(txS5.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS5.SetFocus()
                Exit Sub
            End If
            ControleExc(10) = "2"
        End If
        If txE6.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE6) <> "0000" Then
            If Not oCadHor.ValidaHora(txE6.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txE6.SetFocus()
                Exit Sub
            End If
            ControleExc(11) = "2"
        End If
        If txS6.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS6) <> "0000" Then
            If Not oCadHor.ValidaHora(txS6.FormattedText) Then
                oErr.CR_Msg(963, vbInformation, "Crítica")
                txS6.SetFocus()
                Exit Sub
            End If
            ControleExc(12) = "2"
        End If

        ' The second pass marks enabled boxes left at "0000" with "0". Since the first pass skips
        ' "0000", no slot is set by both passes.
        If txE1.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE1) = "0000" Then
            ControleExc(1) = "0"
        End If
        If txS1.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS1) = "0000" Then
            ControleExc(2) = "0"
        End If
        If txE2.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE2) = "0000" Then
            ControleExc(3) = "0"
        End If
        If txS2.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS2) = "0000" Then
            ControleExc(4) = "0"
        End If
        If txE3.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE3) = "0000" Then
            ControleExc(5) = "0"
        End If
        If txS3.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS3) = "0000" Then
            ControleExc(6) = "0"
        End If
        If txE4.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE4) = "0000" Then
            ControleExc(7) = "0"
        End If
        If txS4.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS4) = "0000" Then
            ControleExc(8) = "0"
        End If
        If txE5.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE5) = "0000" Then
            ControleExc(9) = "0"
        End If
        If txS5.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS5) = "0000" Then
            ControleExc(10) = "0"
        End If
        If txE6.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txE6) = "0000" Then
            ControleExc(11) = "0"
        End If
        If txS6.Enabled And CRLib80.CRBiblioteca.GetTextBoxValue(txS6) = "0000" Then
            ControleExc(12) = "0"
        End If

        ' When apportionment is enabled, a lotação code is mandatory because it is stored on the
        ' day and audited below.
        If oRegParam.UsaRateio = 1 And txCodLotacao.Text = "" Then
            MsgBox6("Informe a lotação para fins de Rateio", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' When a default justification is configured and none is chosen, the user can accept it.
        ' Its code is put in the box and key code 13 (Enter) is fed to the box's KeyPress handler,
        ' the same path as pressing Enter there.
        If oRegParam.JustificativaPadrao <> 0 And lblJustifMarcacao.Caption = "" Then
            If MsgBox6("Falta a justificativa para a alteração!" & vbNewLine & "Deseja usar a justificativa padrão cadastrada ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "AVISO") = MsgBoxResult.Yes Then
                txcodJustMarcacao.Text = oRegParam.JustificativaPadrao
                flag = 13
                txcodJustMarcacao_KeyPress(flag)
            End If
        End If
        ' This check runs even after the default was offered, so a declined prompt or a code that
        ' left the label empty still stops the save.
        If lblJustifMarcacao.Caption = "" Then
            MsgBox6("Falta a justificativa para a alteração!", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' Every Exit Sub above runs before this point, so only the paths through Sair have to
        ' bring the grid and button back.
        grGrid.Visible = False
        cmdSalvaMarcacao.Enabled = False

        ' oAux carries the edited day to SalvaMarcacao. Identity, holiday and union come from
        ' oDia, while the twelve times and lotação come from the form.
        With oAux
            .CodPessoa = oDia.CodPessoa
            .Cracha = txCracha.Text
            .Competencia = oDia.Competencia
            .Indice = oDia.Indice
            .T1Entrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE1)
            .T1Saida = CRLib80.CRBiblioteca.GetTextBoxValue(txS1)
            .T2Entrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE2)
            .T2Saida = CRLib80.CRBiblioteca.GetTextBoxValue(txS2)
            .TEEntrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE3)
            .TESaida = CRLib80.CRBiblioteca.GetTextBoxValue(txS3)
            .T4Entrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE4)
            .T4Saida = CRLib80.CRBiblioteca.GetTextBoxValue(txS4)
            .T5Entrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE5)
            .T5Saida = CRLib80.CRBiblioteca.GetTextBoxValue(txS5)
            .T6Entrada = CRLib80.CRBiblioteca.GetTextBoxValue(txE6)
            .T6Saida = CRLib80.CRBiblioteca.GetTextBoxValue(txS6)
            ' Joins the twelve flags in slot order. Example: E1=0800 and S1=1200 valid, E2 enabled
            ' but "0000", all other boxes disabled gives "22" & "0" & "111111111" =
            ' "220111111111".
            .Controle = ControleExc(1) & ControleExc(2) & ControleExc(3) & ControleExc(4) & ControleExc(5) & ControleExc(6) & ControleExc(7) & ControleExc(8) & ControleExc(9) & ControleExc(10) & ControleExc(11) & ControleExc(12)
            .CodLotacao = txCodLotacao.Text
            .Feriado = oDia.Feriado
            .Sindicato = oDia.Sindicato
            ' Editada = 1 marks the day as manually edited for SalvaMarcacao.
            .Editada = 1
        End With

        ' The save must come before reprocessing so that sReprocessa works from the edited
        ' markings.
        oCPonto.SalvaMarcacao(oAux)                                     'Salva marcação editada
        sReprocessa(oDia)                                               'Reprocessa as horas da marcação editada
        ' The justification is written only when at least one slot is "2", meaning a time was
        ' actually entered. The label is already known to be non-empty from the check above.
        If InStr(oAux.Controle, "2") > 0 And lblJustifMarcacao.Caption <> "" Then
            With ZENTATRA
                ' Each database class gets its own row-limiting syntax, so only one occurrence row
                ' of the day receives the justification. Single quotes in the text are doubled to
                ' keep the SQL literal intact.
                If .BDClasse = 2 Or .BDClasse = 4 Then
                    ' For class 2 the format produces "update top(1) …", and for class 4 it
                    ' produces "update top 1 …".
                    sSql = String.Format("update top{0} CPA_OCORRENCIA_PONTO set Justificativa = '", If(.BDClasse = 2, "(1)", " 1 ")) & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                    sSql = sSql & " Where Codpessoa = " & oAux.CodPessoa
                    sSql = sSql & " and Competencia = " & oAux.Competencia
                    sSql = sSql & " and Indice = " & oAux.Indice
                ' For class 3, a derived table picks one occurrence of the day (limit 1) and the
                ' update is joined back on person, competence, day index and occurrence code.
                ElseIf .BDClasse = 3 Then
                    sSql = "update CPA_OCORRENCIA_PONTO c, (select * from CPA_OCORRENCIA_PONTO"
                    sSql = sSql & " Where Codpessoa = " & oAux.CodPessoa
                    sSql = sSql & " and Competencia = " & oAux.Competencia
                    sSql = sSql & " and Indice = " & oAux.Indice
                    sSql = sSql & " limit 1) sub set c.Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                    sSql = sSql & " Where c.Codpessoa = sub.CodPessoa"
                    sSql = sSql & " and c.Competencia = sub.Competencia"
                    sSql = sSql & " and c.Indice = sub.Indice"
                    sSql = sSql & " and c.codocorrencia = sub.codocorrencia"
                Else
                    ' For any other class the single-row limit is the rownum = 1 condition.
                    sSql = "update CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(lblJustifMarcacao.Caption, "'", "''") & "'"
                    sSql = sSql & " Where Codpessoa = " & oAux.CodPessoa
                    sSql = sSql & " and Competencia = " & oAux.Competencia
                    sSql = sSql & " and Indice = " & oAux.Indice
                    sSql = sSql & " and rownum = 1"
                End If
                .BDConexao.Execute(sSql)
            End With
        End If
        'Grava tr2 
        With oAFDTTR2
            ' These TR2 fields are shared by every record written below. Each marking block
            ' overwrites only TipoMarcacao, NroSeqEmpregado, DataMarcacao and HoraMarcacao.
            .Competencia = oAux.Competencia         'Competencia da marcação inclusa
            .NroPIS = oPessoa.NroPIS                'Pis do empregado
            ' The REP factory number is filled with 17 zeros.
            .NroFabREP = String6(17, "0")           'REP ponto capturado
            .TipoOperacao = "I"                     'Tipo de Operação do TR2
            .Motivo = lblJustifMarcacao.Caption     'Justificativa
            ' Audit entries for apportionment, justification and day flags are written once per
            ' save, before any per-marking entry.
            If oRegParam.UsaRateio = 1 And txCodLotacao.Text <> "" Then
                oAudit.CR_Registra(sEventoAud & " Lotação Rateio : " & txCodLotacao.Text & " Dia : " & lblData.Caption)
            End If
            oAudit.CR_Registra(sEventoAud & " Motivo/Justificativa : " & lblJustifMarcacao.Caption & " Dia : " & lblData.Caption)
            oAudit.CR_Registra(sEventoAud & " Dia Útil : " & If(chkUtil.Value = 1, "Sim", "Não") & " Compensado : " & If(chkCompensado.Value = 1, "Sim", "Não") & " Dia : " & lblData.Caption)

            ' The employee's schedule is looked up before any TR2 write, so every record carries
            ' the same CodHorCJEF.
            oAuxHor = oCadHor.BuscaHorario(ZENTATRA.CodEmpresa, oPessoa.Horario.CodHorario)
            oAFDTTR2.CodHorCJEF = oAuxHor.CodigoCJEF

            ' The string flag is compared numerically with 2. Each block writes one TR2 record and
            ' one audit line for a newly entered marking, in E1, S1, … S6 order.
            If ControleExc(1) = 2 And oAux.T1Entrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 1ª marcação inclusa
                .NroSeqEmpregado = 1                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption         'Data da marcação incluida
                .HoraMarcacao = oAux.T1Entrada
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E1 - " & txE1.FormattedText & " Dia : " & lblData.Caption)
            End If
            ' DataMarcacao is reset to the day's date in every block, so at most one day is ever
            ' added and rollovers never pile up across markings.
            If ControleExc(2) = 2 And oAux.T1Saida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 1ª marcação inclusa
                .NroSeqEmpregado = 1                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption         'Data da marcação incluida
                .HoraMarcacao = oAux.T1Saida
                ' HHMM values compare in clock order, so a time earlier than E1 is taken as the
                ' next day. Example: E1=2200 and S1=0600 makes "0600" < "2200" true, and the S1
                ' record is dated the following day.
                If oAux.T1Saida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S1 - " & txS1.FormattedText & " Dia : " & lblData.Caption)
            End If

            If ControleExc(3) = 2 And oAux.T2Entrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 2ª marcação inclusa
                .NroSeqEmpregado = 2                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T2Entrada
                ' Later markings are compared with E1, not with the marking before them. When E1
                ' is "0000", no time is below it and no day is added.
                If oAux.T2Entrada < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E2 - " & txE2.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(4) = 2 And oAux.T2Saida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 2ª marcação inclusa
                .NroSeqEmpregado = 2                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T2Saida
                ' Same rule as above: an S2 earlier than E1 is dated the next day.
                If oAux.T2Saida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S2 - " & txS2.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(5) = 2 And oAux.TEEntrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 3ª marcação inclusa
                .NroSeqEmpregado = 3                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.TEEntrada
                ' NroSeqEmpregado 3 pairs E3 with S3, which are stored in the TEEntrada/TESaida
                ' fields.
                If oAux.TEEntrada < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E3 - " & txE3.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(6) = 2 And oAux.TESaida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 3ª marcação inclusa
                .NroSeqEmpregado = 3                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.TESaida
                ' An S3 earlier than E1 is dated the next day.
                If oAux.TESaida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S3 - " & txS3.FormattedText & " Dia : " & lblData.Caption)
            End If

            If ControleExc(7) = 2 And oAux.T4Entrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 4ª marcação inclusa
                .NroSeqEmpregado = 4                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T4Entrada
                ' An E4 earlier than E1 is dated the next day.
                If oAux.T4Entrada < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E4 - " & txE4.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(8) = 2 And oAux.T4Saida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 4ª marcação inclusa
                .NroSeqEmpregado = 4                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T4Saida
                ' Only S4 also rolls over when it is earlier than its own E4. Example: E1=0100,
                ' E4=2300 and S4=0500 fails the first test (0500 ≥ 0100) but passes the second
                ' (0500 < 2300), so one day is added. Both branches add at most one day.
                If oAux.T4Saida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                ElseIf oAux.T4Saida < oAux.T4Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S4 - " & txS4.FormattedText & " Dia : " & lblData.Caption)
            End If

            If ControleExc(9) = 2 And oAux.T5Entrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 5ª marcação inclusa
                .NroSeqEmpregado = 5                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T5Entrada
                ' An E5 earlier than E1 is dated the next day.
                If oAux.T5Entrada < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E5 - " & txE5.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(10) = 2 And oAux.T5Saida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 5ª marcação inclusa
                .NroSeqEmpregado = 5                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T5Saida
                ' An S5 earlier than E1 is dated the next day.
                If oAux.T5Saida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S5 - " & txS5.FormattedText & " Dia : " & lblData.Caption)
            End If

            If ControleExc(11) = 2 And oAux.T6Entrada <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "E"                     'Entrada da 6ª marcação inclusa
                .NroSeqEmpregado = 6                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T6Entrada
                ' An E6 earlier than E1 is dated the next day.
                If oAux.T6Entrada < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação E6 - " & txE6.FormattedText & " Dia : " & lblData.Caption)
            End If
            If ControleExc(12) = 2 And oAux.T6Saida <> "0000" Then 'se marcação foi inserida
                .TipoMarcacao = "S"                     'Saída da 6ª marcação inclusa
                .NroSeqEmpregado = 6                    'Cod da marcação inclusa
                .DataMarcacao = lblData.Caption
                .HoraMarcacao = oAux.T6Saida
                ' An S6 earlier than E1 is dated the next day. This is the last TR2 record written
                ' for the save.
                If oAux.T6Saida < oAux.T1Entrada Then
                    oAFDTTR2.DataMarcacao = DateAdd6("d", 1, oAFDTTR2.DataMarcacao)
                End If
                'Escreve o arquivo TR2 com a nova marcação
                oAFDMgr.AFDTGravaTR2(oAFDTTR2)
                'Registra a auditoria para marcações incluídas.
                oAudit.CR_Registra(sEventoAud & " Inclusão de Marcação S6 - " & txS6.FormattedText & " Dia : " & lblData.Caption)
            End If

        End With

        ' These generations run after the day has been saved and reprocessed, each only when its
        ' parameter is on.
        If oRegParam.GeraPerdaDSR = 1 Then
            sGeraDSR_Dig()
        End If

        ' The same interjornada routine runs for TipoHorario 0 under GeraInterjornada and for
        ' TipoHorario 1 under GeraInterjornadaEscala. It never runs twice in one save.
        If oRegParam.GeraInterjornada = 1 And oPessoa.TipoHorario = 0 Then
            sGeraInterjornada_Dig()
        End If

        If oRegParam.GeraInterjornadaEscala = 1 And oPessoa.TipoHorario = 1 Then
            sGeraInterjornada_Dig()
        End If

        If oRegParam.UsaLimiteCHDiaria = 1 Then
            sGeraCHDiaria_Dig()
        End If

        ' This routine runs only when the installation's CustomID equals this exact code.
        If ZENTATRA.CustomID = "CST0245" Then
            sGeraInterjornadaEQUILIBRIO_Dig()
        End If

        If oRegParam.EnviaEmail > 0 Then
            sGeraEmail_Dig()
        End If

        ' The grid and occurrences are reloaded after all writes, so the form shows the
        ' reprocessed day.
        sCarregaGrade()
        sCarregaOcorrencias()
        'somo os movimentos para o caso o registro já exista
        oCadMov.SomaMovimentosNovo(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), IUP, "", "")

        grGrid.Visible = True
        cmdSalvaMarcacao.Enabled = True

' Every exit after validation passes here, including the error handler, so the arrow cursor,
' the grid and the save button are always restored.
Sair:
        MyBase.MousePointer = VBRUN.MousePointerConstants.vbArrow
        grGrid.Visible = True
        cmdSalvaMarcacao.Enabled = True
        Exit Sub
Erro:
        ' The error is shown under the "Salva alteração" title, and execution then resumes at Sair
        ' to restore the form.
        CR_s77ExibeMsg(Err(), "Salva alteração")
        Resume Sair
        Resume
    End Sub

End Class
