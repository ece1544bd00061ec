' Checks the current person's occurrences in a date range against the e-mail notice rules and,
' when their summed value passes a limit, records a once-a-day notice and queues an HTML alert to
' the employee, the supervisor or both. The same partial form handles the marks list, the second
' justification and lotação choices, and the abonamento run. That run writes a record for each
' selected mark and then drives f77ProcessaMarcacaoNew to reprocess the person's badge. Most
' methods share the form's oPessoa, oRegParam and HSIS connection, and the processing button only
' becomes usable after a justification code is confirmed. The file also shows the person's escala
' details.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CRLib80.CRBiblioteca
Imports ADODB

Partial Class f77ImgCartaoPonto
    Inherits VB6Form

#Region " Declaração de de variáveis locais "

#End Region

    ''' <summary>
    ''' Adds ValorOcorrencia of each notifiable occurrence onto the incoming Valor, not onto zero,
    ''' and compares the total with iMinutos. Valor is reset to 0 at the end, but the three early
    ''' exits for missing e-mail setup leave it unchanged. sOcor is inserted verbatim into SQL IN
    ''' lists, so it must be a comma-separated list of codes.
    ''' </summary>
    Private Sub BuscaOcorEmail(ByVal dtOcrI As String, ByVal dtOcrF As String, ByVal sOcor As String, _
    ByRef Valor As Double, ByRef iMinutos As Integer, ByRef oDO As o77DiaOcorrencia, ByVal oPeriodo As o77Periodo)

        Dim sSql As String
        Dim oRs As ADODB.Recordset
        Dim oRs172 As ADODB.Recordset
        Dim Avisar As Boolean = False
        Dim oPont As New o77CartaoPonto
        Dim oH As New o77Horario
        Dim oEml As New o77EmailNovo

        Dim oCadCadEmail As New o77CadCadastroEmail(HSIS.BDConexao)
        Dim oCadCadEmailParam As o77CadastroEmail
        Dim oCadServ As New o77CadServidor(HSIS.BDConexao)
        Dim oCadEmailCorp As New o77CadEmailCorpor(HSIS.BDConexao)
        Dim oCadEmailServ As o77CadServidor

        Dim sLista As String
        Dim sAssunto As String
        Dim sMsg As String

        oPont.BDClasse = HSIS.BDClasse
        SetaConexao(oPont.BDConexao)

        oEml.BDClasse = HSIS.BDClasse
        SetaConexao(oEml.BDConexao)


        ' Code 13 is also the emlCodAviso value and the queue type used further down. All three
        ' setup checks run before any occurrence query, so missing setup means nothing is summed.
        oCadCadEmailParam = oCadCadEmail.CarregaHabilitado(13)
        If oCadCadEmailParam Is Nothing Then
            MsgBox6("Nenhum tipo de e-mail habilitado!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        oCadEmailServ = oCadServ.CarregaHabilitado

        If oCadEmailServ Is Nothing Then
            MsgBox6("Nenhum servidor de e-mail habilitado!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        oCadEmailCorp.Carrega(oCadCadEmailParam.CodEmailCorp)
        If oCadEmailCorp.EmailsCorpor Is Nothing Then
            MsgBox6("Nenhum e-mail corporativo cadastrado!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        With oCadEmailCorp(1)
        End With

        ' Collects the person's occurrences tied to image-point rows whose DataMarcada falls
        ' between the two dates, limited to the codes in sOcor.
        sSql = "SELECT * FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP"
        sSql += " WHERE OP.CodPessoa = " & oPessoa.CodPessoa
        sSql += " AND OP.CodPessoa = IP.CodPessoa"
        sSql += " AND OP.Competencia = IP.Competencia"
        sSql += " AND OP.Indice = IP.Indice"
        sSql += " AND IP.DataMarcada BETWEEN " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
        sSql += " AND " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse)
        sSql += " AND OP.CodOcorrencia IN (" & sOcor & ")"

        oRs = HSIS.BDConexao.Execute(sSql)
        While Not oRs.EOF
            ' The rule query runs again for every occurrence row. An exact match on code,
            ' sindicato and TpPes jumps straight to VerificaAviso and skips the exclusion pass.
            ' Otherwise wildcard rows also set Avisar: "XX" as person type when TipoAbragOcor is
            ' 0, "XXX" as sindicato when it is not, and both wildcards in either mode. For
            ' example, with TipoAbragOcor 0, a rule row (5, person's sindicato, "XX") marks
            ' occurrence 5, and the loop keeps going.
            sSql = "select * from cpa_ocorrencia_Email where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"
            oRs172 = HSIS.BDConexao.Execute(sSql)
            While Not oRs172.EOF
                If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("CodigoOcor").Value And _
                    oRs172.Fields.Item("SindicatoOcor").Value = oPessoa.CodSindicato And _
                    oRs172.Fields.Item("TpPessoaOcor").Value = oPessoa.TpPes Then
                    Avisar = True
                    GoTo VerificaAviso
                Else
                    If oRegParam.TipoAbragOcor = 0 Then
                        If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("CodigoOcor").Value And _
                             oRs172.Fields.Item("SindicatoOcor").Value = oPessoa.CodSindicato And _
                             oRs172.Fields.Item("TpPessoaOcor").Value = "XX" Then
                            Avisar = True
                        End If
                    Else
                        If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("CodigoOcor").Value And _
                             oRs172.Fields.Item("SindicatoOcor").Value = "XXX" And _
                             oRs172.Fields.Item("TpPessoaOcor").Value = oPessoa.TpPes Then
                            Avisar = True
                        End If
                    End If
                    If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("CodigoOcor").Value And _
                         oRs172.Fields.Item("SindicatoOcor").Value = "XXX" And _
                         oRs172.Fields.Item("TpPessoaOcor").Value = "XX" Then
                        Avisar = True
                    End If
                End If
                oRs172.MoveNext()
            End While
            ' Exclusion pass over occurrences in sOcor that have no e-mail rule row. It is reached
            ' only when no exact rule matched. An exact match here clears Avisar and stops the
            ' loop. Wildcard matches also clear it but let the loop continue, so a later row
            ' cannot turn it back on.
            sSql = "select a.* from CPA_OCORRENCIA a left join cpa_ocorrencia_Email b"
            sSql += " on a.Codigo=b.CodigoOcor"
            sSql += " and a.Sindicato=b.SindicatoOcor"
            sSql += " and a.TpPessoa=b.TpPessoaOcor"
            sSql += " Where b.CodigoOcor Is Null"
            sSql += " and a.Codigo in (" & sOcor & ")"
            oRs172 = HSIS.BDConexao.Execute(sSql)
            While Not oRs172.EOF
                If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("Codigo").Value And _
                    oRs172.Fields.Item("Sindicato").Value = oPessoa.CodSindicato And _
                    oRs172.Fields.Item("TpPessoa").Value = oPessoa.TpPes Then
                    Avisar = False
                    Exit While
                Else
                    If oRegParam.TipoAbragOcor = 0 Then
                        If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("Codigo").Value And _
                             oRs172.Fields.Item("Sindicato").Value = oPessoa.CodSindicato And _
                             oRs172.Fields.Item("TpPessoa").Value = "XX" Then
                            Avisar = False
                        End If
                    Else
                        If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("Codigo").Value And _
                             oRs172.Fields.Item("Sindicato").Value = "XXX" And _
                             oRs172.Fields.Item("TpPessoa").Value = oPessoa.TpPes Then
                            Avisar = False
                        End If
                    End If
                    If oRs.Fields.Item("CodOcorrencia").Value = oRs172.Fields.Item("Codigo").Value And _
                         oRs172.Fields.Item("Sindicato").Value = "XXX" And _
                         oRs172.Fields.Item("TpPessoa").Value = "XX" Then
                        Avisar = False
                    End If
                End If
                oRs172.MoveNext()
            End While

' Avisar is cleared after use so that the next occurrence row starts from False.
VerificaAviso:
            If Avisar = True Then
                Avisar = False
                Valor = Valor + oRs.Fields.Item("ValorOcorrencia").Value
            End If
            oRs.MoveNext()
        End While

        ' Only a strictly greater total triggers a notice. For example, 10.5 against 10 sends, and
        ' 10 against 10 does not.
        If Valor > iMinutos Then
            ' A row for notice 13 dated today means the person was already handled today, so
            ' nothing more is done. This keeps it to at most one notice per person per day.
            sSql = "SELECT * FROM EML_AVISO "
            sSql = sSql & "WHERE emlCodPessoa = " & oPessoa.CodPessoa
            sSql += " AND emlCodAviso = 13"

            sSql = sSql & " AND emlDataEnvio = " & oLib.CR_fFormatData(Today, HSIS.BDClasse)

            If HSIS.BDConexao.Execute(sSql).EOF Then

                ' The delete and then the insert leave a single notice-13 row per person, holding
                ' today's date.
                sSql = "Delete from EML_AVISO WHERE emlCodPessoa = " & oPessoa.CodPessoa
                sSql += " AND emlCodAviso = 13"
                HSIS.BDConexao.Execute(sSql)

                sSql = "INSERT INTO EML_AVISO ( "
                sSql = sSql & "emlCodPessoa, emlCodAviso, emlDataEnvio) "
                sSql = sSql & "VALUES ( "
                sSql = sSql & oPessoa.CodPessoa & ","
                sSql = sSql & "13 ,"
                sSql = sSql & oLib.CR_fFormatData(Date.Today, HSIS.BDClasse) & ")"

                HSIS.BDConexao.Execute(sSql)

                sAssunto = "<Mensagem Automática>: Limite de Horas extrapolado"

                ' EnviaEmail 1 sends to the supervisor with a greeting to the manager. 2 sends to
                ' the employee and addresses them directly. Any other value sends to the employee
                ' and the supervisor joined by ";", or only to the supervisor when the employee
                ' has no e-mail.
                If oRegParam.EnviaEmail = 1 Then
                    sLista = fBuscaEmailSuperv(oPessoa.CodPessoa)
                    sMsg = "<FONT face= ""Courier New""> Prezado(a) gestor(a).<br><br>"
                    sMsg += "Comunicamos que o empregado <font face=""Courier New""><b>" & oPessoa.Nome & "</b></font>"
                ElseIf oRegParam.EnviaEmail = 2 Then
                    sLista = oPessoa.Email
                    sMsg = "<FONT face= ""Courier New""> Prezado(a) <font face=""Courier New""><b>" & oPessoa.Nome & "</b></font><br><br>"
                    sMsg += "Comunicamos que você"
                Else
                    If oPessoa.Email <> "" Then
                        sLista = oPessoa.Email & ";" & fBuscaEmailSuperv(oPessoa.CodPessoa)
                    Else
                        sLista = fBuscaEmailSuperv(oPessoa.CodPessoa)
                    End If
                    sMsg = "<FONT face= ""Courier New""> Prezado(a) gestor(a).<br><br>"
                    sMsg += "Comunicamos que o empregado <font face=""Courier New""><b>" & oPessoa.Nome & "</b></font>"
                End If
                ' This closing text is appended to whichever opening was chosen above.
                sMsg += " excedeu o limite estipulado de <font face=""Courier New""><b>" & iMinutos & "</b></font> horas mensais."
                sMsg += "<br><br><hr><br>Orientamos que até o encerramento da competência seja tratado o saldo excedido."

                Dim MailEnv As New HMailLlib.HMailLib(HSIS.BDConexao)
                ' The list can be empty or end in ";" when the supervisor lookup returns "". A
                ' lone ";" or a blank list queues nothing. The EML_AVISO row is already written by
                ' then, so no new attempt happens that day.
                If sLista.Trim <> "" AndAlso sLista.Trim <> ";" Then MailEnv.AdicionarNaFilaEnvio(HSIS.CodEmpresa, HSIS.NroEstacao, HSIS.NomeEmpresa, sLista, sAssunto, sMsg, 13, HSIS.NroModulo, True)

            End If
        End If
        Valor = 0
    End Sub

    ''' <summary>
    ''' Looks up the supervisor in two steps, first the supervisor code from PESSOA_FUNC and then
    ''' that person's e-mail. It returns "" when there is no PESSOA_FUNC row, the supervisor code is
    ''' null, or there is no pessoa_pess row. Concatenating with "" turns a null e-mail into "".
    ''' </summary>
    Private Function fBuscaEmailSuperv(ByVal pcodpes As Long) As String
        Dim psql As String = ""
        Dim ors As ADODB.Recordset
        Dim scod As Long

        psql = "SELECT pfuCodPessoaSuperv FROM PESSOA_FUNC where pfuCodPessoa=" & pcodpes
        ors = HSIS.BDConexao.Execute(psql)
        If Not ors.EOF Then
            If IsDBNull(ors.Fields("pfuCodPessoaSuperv").Value) Then Return ""
            scod = ors.Fields("pfuCodPessoaSuperv").Value
        Else
            Return ""
        End If
        psql = "select pesemail from pessoa_pess where pescodpessoa=" & scod
        ors = HSIS.BDConexao.Execute(psql)
        If Not ors.EOF Then
            Return "" & ors.Fields("pesemail").Value
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Selects every item in the marks list so that the abonamento run takes them all.
    ''' </summary>
    Private Sub cmdSelTodos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelTodos.Click
        Dim i As Integer

        For i = 0 To lstMarcacoes.Items.Count - 1
            lstMarcacoes.SetSelected(i, True)
        Next i

    End Sub

    ''' <summary>
    ''' Clears the selection of every item in the marks list.
    ''' </summary>
    Private Sub cmdDesmarcaTodos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDesmarcaTodos.Click
        Dim i As Integer
        For i = 0 To lstMarcacoes.Items.Count - 1
            lstMarcacoes.SetSelected(i, False)
        Next i
    End Sub

    ''' <summary>
    ''' IndJust is set to 2 before the motive form opens. The label is cleared so that the
    ''' abonamento check for a missing justification fails until a motive is filled in again.
    ''' </summary>
    Private Sub cmdJustifMarcacao2_Click() Handles cmdJustifMarcacao2.Click

        IndJust = 2
        lblJustifMarcacao2.Text = ""

        fCadAFDTMot = New f77CadAFDTMotivos
        Load6(fCadAFDTMot)
        fCadAFDTMot.Exibe(True, 0)


    End Sub

    ''' <summary>
    ''' The pick list shows only enabled lotações (lotHabilitado=0) of type 0 for company
    ''' P_EmpLotac. Single quotes in the company code are doubled to keep the SQL literal intact.
    ''' </summary>
    Private Sub cmdlotacao2_Click() Handles cmdlotacao2.Click
        PL1.Indice = 2  'Caso tenha os dois botões de lotação, manter a coerencia de índices
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListTabelaBanco

        PL1.Titulo = "Lotações"
        PL1.Campo1 = "lotCodLotacao"
        PL1.Campo2 = "lotDenominacao"
        PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotTipoLotacao = 0 AND lotHabilitado=0"
        PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
        PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        PL1.Ativa()

    End Sub


    ''' <summary>
    ''' Only Enter with a non-empty code does anything. A valid code shows the first matching
    ''' motive, rewrites the text box with its code and enables processing. An unknown code clears
    ''' both fields and disables processing.
    ''' </summary>
    Private Sub txcodJustMarcacao2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txcodJustMarcacao2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim oJustMarcacao2 As New o77AFDTMotivo
        Dim RSJustMarcacao2 As Collection

        If KeyCode = System.Windows.Forms.Keys.Enter Then 'enter
            If txcodJustMarcacao2.Text <> "" Then
                With oAFDMgr
                    IndJust = 2
                    RSJustMarcacao2 = .AFDTMotivos(txcodJustMarcacao2.Text)

                    If RSJustMarcacao2 IsNot Nothing Then
                        oJustMarcacao2 = RSJustMarcacao2.Item(1)

                        With oJustMarcacao2
                            txcodJustMarcacao2.Text = CStr(.Codigo)
                            lblJustifMarcacao2.Text = .Descricao
                            cmdProcAbonamento.Enabled = True
                        End With
                    Else
                        MsgBox6("Código de justificativa inválido", MsgBoxStyle.Information, "AVISO")
                        txcodJustMarcacao2.Text = ""
                        lblJustifMarcacao2.Text = ""
                        cmdProcAbonamento.Enabled = False
                        Exit Sub
                    End If
                End With

                RSJustMarcacao2 = Nothing
                oJustMarcacao2 = Nothing

            End If
        End If
    End Sub

    ''' <summary>
    ''' The checks run in this order: a selection exists, the user has the crDelete privilege, the
    ''' competência is open, a lotação is given when UsaRateio is 1, and a justification is filled.
    ''' Any failure stops the run before anything is written.
    ''' </summary>
    Private Sub cmdProcAbonamento_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProcAbonamento.Click
        Dim oTR3 As New o77AFDTR3
        Dim f As Integer

        If lstMarcacoes.SelectedItems.Count = 0 Then
            MsgBox("Nenhuma marcação selecionada", , "AVISO")
            Exit Sub
        End If

        If CR_f76ChecaUsrPriv(sUsrPrivInd, crDelete, 0) = False Then Exit Sub

        Dim iCompetencia As Integer = GetTextBoxValue(txCompetencia)
        Dim iBloqC As Short = 0
        If fVerificaCompetencia(iCompetencia, iBloqC) = False Then
            MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        If oRegParam.UsaRateio = 1 And txCodLotacao2.Text = "" Then
            MsgBox6("Informe a lotação para fins de Rateio", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        If lblJustifMarcacao2.Text = "" Then
            MsgBox6("Falta a justificativa para a alteração!", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        cmdProcAbonamento.Enabled = False
        grGrid.Visible = False

        ' These shared fields carry the justification and lotação into the processing run and are
        ' cleared again once it finishes.
        MotivoInclusao = lblJustifMarcacao2.Text
        MotivoInclusaoLotac = txCodLotacao2.Text

        oTR3.Competencia = GetTextBoxValue(txCompetencia)
        oTR3.NroPIS = oPessoa.NroPIS
        oTR3.CodPessoa = oPessoa.CodPessoa
        oTR3.PontoWEB = 3
        oTR3.NroFabricaREP = ""
        ' One TR3 object is reused, so every selected mark is written with the same competência
        ' and person and only its own hour and date.
        For f = 0 To lstMarcacoes.Items.Count - 1 Step 1
            If lstMarcacoes.GetSelected(f) = True Then
                ' Hour and date are read by fixed position, 4 characters from index 13 and 10 from
                ' index 67. The list text must keep that layout, and a shorter item makes
                ' Substring throw.
                oTR3.HoraMarcacao = lstMarcacoes.Items(f).ToString.Substring(13, 4)
                oTR3.DataMarcacao = lstMarcacoes.Items(f).ToString.Substring(67, 10)
                oAFDMgr.AFDGravaTR3(oTR3)
            End If
        Next
        ' Runs f77ProcessaMarcacaoNew without user input over this person's badge only, from
        ' txCracha to txCracha, with the three undo options unchecked. DataDesconsiderada stays
        ' "1" for the length of the run.
        DataDesconsiderada = "1"
        f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = False
        f77ProcessaMarcacaoNew.txCompetencia.Text = txCompetencia.Text
        f77ProcessaMarcacaoNew.txCompetencia_LostFocus()
        f77ProcessaMarcacaoNew.txCrachaI.Text = txCracha.Text
        f77ProcessaMarcacaoNew.txCrachaF.Text = txCracha.Text
        f77ProcessaMarcacaoNew.chkDesconsideradas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        f77ProcessaMarcacaoNew.chkDesfazerAbonos.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        f77ProcessaMarcacaoNew.chkDesfazerDigitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        f77ProcessaMarcacaoNew.cmdProcessa_Click()
        f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = True
        Unload6(f77ProcessaMarcacaoNew)

        MotivoInclusao = ""
        MotivoInclusaoLotac = ""
        DataDesconsiderada = ""

        cmdProcAbonamento.Enabled = True
        ' Reloads the form's data so that the reprocessed marks show up.
        Call cmdBusca_Click()

    End Sub

    ''' <summary>
    ''' Needs a selected person. An empty CodEscala, including Nothing, which VB treats as equal to
    ''' "", shows a notice instead of the escala form. Any exception is shown in a message box.
    ''' </summary>
    Private Sub cmdVisualizaEscala_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVisualizaEscala.Click
        Try
            If oPessoa Is Nothing Then
                MsgBox("Selecione um colaborador para a visualização da escala.", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If

            If Not oPessoa.CodEscala = "" Then

                Load6(f77CadEscDetalheNew)
                f77CadEscDetalheNew.Competencia = GetTextBoxValue(txCompetencia)

                f77CadEscDetalheNew.Descricao = fBuscaNomeEscala(oPessoa.CodEscala)

                f77CadEscDetalheNew.DataInicio = Di
                f77CadEscDetalheNew.DataTermino = Df

                f77CadEscDetalheNew.CodEscala = If(oPessoa.CodEscala, "")
                f77CadEscDetalheNew.Cracha = txCracha.Text
                f77CadEscDetalheNew.Exibe()
            Else
                MsgBox("Colaborador não vinculado a uma escala.", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, , "cmdVisualizaEscala_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the description of the escala for the company, the competência typed in
    ''' txCompetencia and the given code, or "" when there is no such row. After an exception it
    ''' shows the message and returns Nothing.
    ''' </summary>
    Private Function fBuscaNomeEscala(ByVal pCodEscala As String) As String
        Try
            Dim oRs As ADODB.Recordset
            Dim sSql As String

            sSql = "SELECT Descricao FROM CPA_ESCALA where CodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' and Competencia=" & GetTextBoxValue(txCompetencia) & " and CodEscala = '" & Replace(pCodEscala, "'", "''") & "'"
            oRs = HSIS.BDConexao.Execute(sSql)
            If Not oRs.EOF Then
                Return oRs.Fields.Item("Descricao").Value
            Else
                Return ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, , "fBuscaNomeEscala")
        End Try
    End Function

End Class
