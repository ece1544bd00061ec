Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Math
Imports VBLibrary

Partial Friend Class MDIPonto
	Inherits VB6MdiForm

    Private Sub mnuCadOpc_Click(ByRef Index As Short)

        picSelEmp.Visible = False

        Select Case Index
            Case 0 'CONTROLE DE PESSOA
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                fCadPessoa = New f77CadPessoa    'cria um novo objeto
                VB6Methods.Load6(fCadPessoa)  'visivel=true
                fCadPessoa.Exibe(False, 0)

            Case 1 'GRUPO DE HORÁRIOS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f76HorarioGrupo.Show()
            Case 2 'QUADRO DE HORÁRIOS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f76HorarioCadastro.Show() 'troca de versão de tela de cadastro de horários

            Case 3 'HORÁRIOS (ANTIGO)
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                fCadHorario = New f77CadHorario    'cria um novo objeto
                VB6Methods.Load6(fCadHorario)  'visivel=true
                fCadHorario.Exibe(False, 0)
            Case 4 'MATRÍCULAS VÁLIDAS

            Case 5 'CRACHÁS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                fCadCracha = New f77CadCracha    'cria um novo objeto
                VB6Methods.Load6(fCadCracha)  'visivel=true
                fCadCracha.Exibe(False, 0)

            Case 6 'LEITORATEC

            Case 7 'LOCAL DE ACESSO
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77CadLocalAcesso.Exibe(False, 0)
            Case 8 ' FABRICANTE
                fCadFabricante = New f77CadFabricante    'cria um novo objeto
                VB6Methods.Load6(fCadFabricante)  'visivel=true
                fCadFabricante.Exibe(False, 0)

            Case 9 'DISPOSITIVO QUE CAPTA MARCAÇÕES
                fCadDispositivo = New f77CadDispositivo    'cria um novo objeto
                VB6Methods.Load6(fCadDispositivo)  'visivel=true
                fCadDispositivo.Exibe(False, 0)

            Case 10 ' cadastro de Motivos de Ocorrência
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                If Not CR77LibView.FMDI.ActiveForm Is Nothing Then
                    bTelaAberta = True
                Else
                    bTelaAberta = False
                End If
                fCadOcorrenciasNew = New f77CadOcorrenciasNew    'cria um novo objeto
                VB6Methods.Load6(fCadOcorrenciasNew)  'visivel=true
                fCadOcorrenciasNew.Exibe(False, 0, False)

            Case 11
                ' <<< CADASTRO CITAÇÃO AFDT 
                fCadAFDTMotivos = New f77CadAFDTMotivos    'cria um novo objeto
                VB6Methods.Load6(fCadAFDTMotivos)  'visivel=true
                fCadAFDTMotivos.Exibe(False, 0)

            Case 12
                fCadDiaPonte = New f77CadDiaPonte
                VB6Methods.Load6(fCadDiaPonte)
                fCadDiaPonte.Exibe(False)

            Case 13 'Tela tempo de serviço (Lotação)
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77CadLotacaoPonto.Show()

            Case 14
                'COTAÇAO DSR
                FCadOcorrenciasDSR = New F77CadOcorrenciasDSR
                VB6Methods.Load6(FCadOcorrenciasDSR)
                FCadOcorrenciasDSR.Exibe(False, 0, True)

            Case 15 ' Valorização de horas
                FValorizaHoras = New F77ValorizaHoras
                VB6Methods.Load6(FValorizaHoras)
                FValorizaHoras.Exibe(False, 0, False)

            Case 16 'GEOLOCALIZAÇÃO
                FGeolocalizacao = New F77Geolocalizacao
                VB6Methods.Load6(FGeolocalizacao)
                FGeolocalizacao.Show()

            Case 17
                ' The e-mail occurrence screen needs column eeeID in EML_EMAIL_ENVIO; without it
                ' the user is told to run update 860 and nothing opens.
                If Not CR77Lib.oModObj.CR_f77ExisteColunaTabela("EML_EMAIL_ENVIO", "eeeID") Then
                    VB6Methods.MsgBox6("Por favor, execute o serviço de atualização Nº 860", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
                Else
                    ''/-----------------ATRIBUI TELA A VARIAVEL
                    FCadOcorrenciasEmail = New F77CadOcorrenciasEmail
                    VB6Methods.Load6(FCadOcorrenciasEmail)
                    ''/-----------------EXIBIR FORMULÁRIO
                    FCadOcorrenciasEmail.Exibe(False, 0, True)
                End If
            Case Else
        End Select
    End Sub

    Private Sub mnuCustomOpc_Click(ByRef Index As Short)

        picSelEmp.Visible = False
        ' The menu item's Tag identifies which customization runs for the current module number.
        Call CR77Lib.CR_s77ExecutaCustomizacao(CR77LibLogin.HSIS.NroModulo, mnuCustomOpc(Index).Tag)

    End Sub

    Private Sub mnuHistOpc_Click(ByRef Index As Short)

        ' Errors in this handler are ignored and execution continues with the next statement.
        On Error Resume Next

        picSelEmp.Visible = False

        Select Case Index

            Case Else
        End Select


    End Sub
    Private Sub mnuHorarioAlt_Click(ByRef Index As Short)
        ' A closed competence blocks every option of this menu, including the adjustments in cases
        ' 2 and 3.
        If Not fVerificaCompetencia(CInt(VB6SpecialMethods.ByVal6(f77ImgCartaoPonto.Compet)), 0) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        Select Case Index

            Case 0 'OPERACIONAL - chamar tela de altercao de horarios a partir do IMGCartaoPonto
                f77AlteraHorarioIMG.Matricula = f77ImgCartaoPonto.CRMATR1.CR_oMatricula
                f77AlteraHorarioIMG.IUP = f77ImgCartaoPonto.CRMATR1.CR_oCodPessoa
                f77AlteraHorarioIMG.Nome = f77ImgCartaoPonto.CRMATR1.CR_oNomePessoa
                f77AlteraHorarioIMG.CodHorario = f77ImgCartaoPonto.CodHor
                f77AlteraHorarioIMG.Descricao = CR77Lib.oModObj.CR_f76GetDescHorario(CR77Lib.P_EmpHorar, f77ImgCartaoPonto.CodHor)
                f77AlteraHorarioIMG.Data = f77ImgCartaoPonto.Data
                f77AlteraHorarioIMG.Compet = f77ImgCartaoPonto.Compet
                f77AlteraHorarioIMG.Cracha = f77ImgCartaoPonto.Cracha
                f77AlteraHorarioIMG.TipoHorario = f77ImgCartaoPonto.TipoHorario
                f77AlteraHorarioIMG.Exibe()

            Case 1 'JUSTIFICATIVA DE MARCAÇÃO 19/11/08
                fCadAFDTMot = New f77CadAFDTMotivos
                ' Punch fields still at "0000" take the scheduled time from the labels, so the
                ' saved punches are never left at "0000" for the first pair.
                If f77ImgCartaoPonto.txE1.Text = "0000" Then f77ImgCartaoPonto.txE1.Text = f77ImgCartaoPonto.lblH1.Caption
                If f77ImgCartaoPonto.txS1.Text = "0000" Then f77ImgCartaoPonto.txS1.Text = f77ImgCartaoPonto.lblH2.Caption
                ' The second pair is filled only when lblH3 holds a 5-character caption; otherwise
                ' txE2 and txS2 keep whatever they hold.
                If VB6Methods.Len6(f77ImgCartaoPonto.lblH3.Caption) = 5 Then
                    If f77ImgCartaoPonto.txE2.Text = "0000" Then f77ImgCartaoPonto.txE2.Text = f77ImgCartaoPonto.lblH3.Caption
                    If f77ImgCartaoPonto.txS2.Text = "0000" Then f77ImgCartaoPonto.txS2.Text = f77ImgCartaoPonto.lblH4.Caption
                End If
                'TROCAR OS HORÁRIOS ***********************
                If f77ImgCartaoPonto.lblJustifMarcacao.Caption = "" Then
                    IndJust = 1
                    fCadAFDTMot.Exibe(True, 0)
                    bExec = True
                End If
                ' This method never clears bExec, so the loop ends only when other code sets it
                ' False. DoEvents keeps the reason screen responsive meanwhile.
                While bExec
                    VB6Methods.DoEvents6()
                End While
                ' Saving runs after the wait whether or not a reason was selected.
                f77ImgCartaoPonto.cmdSalvaMarcacao_Click() '139465-139872
                ' Clearing the WithEvents field also detaches fCadAFDTMot_Selecao, so a later
                ' selection from that screen no longer fills the timecard.
                fCadAFDTMot = Nothing
            Case 2 'AJUSTA MARCAÇÃO E PULA PARA O PRÓXIMO DIA
                ' Both option groups are set before cmdAjuste_Click, pairing MoveProxID with day
                ' option 1; case 3 pairs MoveAntesID with day option 0.
                f77ImgCartaoPonto.OpAjuste(f77ImgCartaoPonto.MoveProxID).Value = True
                f77ImgCartaoPonto.OpDiaAjuste(1).Value = True
                f77ImgCartaoPonto.cmdAjuste_Click()
            Case 3 'AJUSTA MARCAÇÃO E RETORNA PARA O DIA ANTERIOR
                f77ImgCartaoPonto.OpAjuste(f77ImgCartaoPonto.MoveAntesID).Value = True
                f77ImgCartaoPonto.OpDiaAjuste(0).Value = True
                f77ImgCartaoPonto.cmdAjuste_Click()

        End Select
    End Sub
    ''' <summary>
    ''' Fills the justification from the chosen reason and enables save and cancel, which the save
    ''' at the end of case 1 relies on.
    ''' </summary>
    Private Sub fCadAFDTMot_Selecao(oAFDTMot As o77AFDTMotivo) Handles fCadAFDTMot.Selecao
        f77ImgCartaoPonto.txcodJustMarcacao.Text = oAFDTMot.Codigo
        f77ImgCartaoPonto.lblJustifMarcacao.Caption = oAFDTMot.Descricao
        f77ImgCartaoPonto.cmdSalvaMarcacao.Enabled = True
        f77ImgCartaoPonto.cmdCancelaMarcacao.Enabled = True
    End Sub
    Private Sub mnuOperEscOpc_Click(ByRef Index As Short)

        On Error Resume Next

        picSelEmp.Visible = False

        Select Case Index
            Case 0 'PONTO

            Case 1 'DIA DA ESCALA
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                VB6Methods.Load6(f77CadEscalaNew2)
                f77CadEscalaNew2.Exibe(False, 0)
        End Select

    End Sub

    Private Sub mnuOperOpc_Click(ByRef Index As Short)

        ' Any error opening one of these screens is ignored, so a failed open shows no message.
        On Error Resume Next

        picSelEmp.Visible = False

        Select Case Index
            Case 0 'IMPORTAR ARQUIVO AFD/PONTO
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77ImportaAFD.Show()
            Case 1 'GERENCIAR ARQUIVO AFD/PONTO
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77ListaMarcacao.Show()
            Case 2 'PROCESSAMENTO DO PONTO

                ' Customization CST0046 keeps the older processing screen; every other
                ' installation gets the new one with its filter list.
                If CR77LibLogin.HSIS.CustomID = "CST0046" Then
                    '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                    f77ProcessaMarcacao.Show()
                Else
                    f77ProcessaMarcacaoNew.bListaFiltros = True
                    f77ProcessaMarcacaoNew.Show()
                    ' Brings the processing screen to the front in case it was already open behind
                    ' other windows.
                    f77ProcessaMarcacaoNew.ZOrder()
                End If
            Case 3 ' EXPORTAR OCORRÊNCIAS

                f77ListaOcorrenciaAFDT.Show()

            Case 7
                f77ImgCartaoPonto.Show()

            Case 8 ' PARÂMETRO
                If Not CR77LibView.FMDI.ActiveForm Is Nothing Then
                    bTelaAberta = True
                Else
                    bTelaAberta = False
                End If

                VB6Methods.Load6(f77CadParametroNew)
                f77CadParametroNew.Exibe(False)

            Case 10 'ESCALAS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                VB6Methods.Load6(f77CadEscalaNew2)
                f77CadEscalaNew2.Exibe(False, 0)

            Case 12
                VB6Methods.Load6(f77CadHistoricoHorario)  'visivel=true
                f77CadHistoricoHorario.Exibe(False)

            Case 13 'ABONO COLETIVO
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77AbonoColetivoNew.Show()
            Case 15
                'IMPORTA PLANILHA DE CONFIRMAÇÃO DO TIME SHEET 139761-139870
                F77ImportaTimeSheet.Show()
            Case 16
                f77Competencia.Show()
            Case 17 ' Troca de Horário
                F77TrocaHorario.Show()

            Case 18
                f77ListaMarcacaoPend.Show()

            Case 19
                ' < < < Cadastro de Histórico de Sindicato
                VB6Methods.Load6(f77CadHistoricoSindicato)  'visivel=true
                f77CadHistoricoSindicato.Exibe(False)

        End Select

    End Sub

    Private Sub mnuOperProcOpc_Click(ByRef Index As Short)

        Select Case Index
            Case 0 'APURAÇÃO DO PONTO
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77ListaApuracao.Show()
            Case 1 'EXPORTAÇÃO DE DADOS
                '/-------INICIALIZA TELA E CRIA CLASSE OPENTERFACE
                VB6Methods.Load6(f77ExportaMovimentoNew)
                '/-------EXIBE FORMULÁRIO
                f77ExportaMovimentoNew.Exibe(0, "")

            Case 2
                'BANCO DE HORAS
                VB6Methods.Load6(f77BancoHoras)
                f77BancoHoras.Exibe()
        End Select

    End Sub

    Private Sub mnuRelatOpc_Click(ByRef Index As Short)

        On Error GoTo ErrRelOp

        ' The hourglass is reset to the arrow at ExitRelOp, which both the normal path and the
        ' error handler reach.
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        picSelEmp.Visible = False

        Select Case Index

            Case 1
                ' Case 1 builds a fresh instance with iTipoTela 0. Case 9 reuses the default
                ' instance with iTipoTela 1, so the two modes do not share one form.
                FRelOcorrencias = New F77RelOcorrencias
                VB6Methods.Load6(FRelOcorrencias)
                FRelOcorrencias.iTipoTela = 0
                FRelOcorrencias.Show()

            Case 3
                'COLS HR.INTER. RH/PEX OK 30/05/08
                F77RelEspelhoPontoNew.Show()

            Case 5
                'BANCO HORAS RESUMIDO
                If (CR77LibLogin.HSIS.CustomID = "CST0080") Or (CR77LibLogin.HSIS.CustomID = "CST0111") Then
                    F77ResumosGrupoRubircasPto.Show()
                Else
                    F77RelBancoHorasNew2.Show()
                End If

            Case 6
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelFaltas.Show()

            Case 7
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelFreq.Show()

            Case 8
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelJornada.Show()

            Case 9
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelOcorrencias.iTipoTela = 1
                F77RelOcorrencias.Show()

            Case 10
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelAuditaAbono.Show()

            Case 11
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelMarcacoes.Show()

            Case 12
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelValorizaHoras.Show()

            Case 13
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelJornadaTrab.Show()

            Case 14
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                F77RelMarcacaoInc.Show()

            Case 16
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO
                f77DlgRelatEspecial.Show()
            Case 17
                '/----------INSERIR AQUI A SUBROTINA QUE EXECUTA O RELATÓRIO 26/01/08
                FRelOcorrenciasRec = New F77RelOcorrenciasRec
                VB6Methods.Load6(FRelOcorrenciasRec)
                FRelOcorrenciasRec.Show()

        End Select

ExitRelOp:

        MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

ErrRelOp:

        ' Shows the error under the "Relatórios" title, then resumes at ExitRelOp so the pointer
        ' is restored.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Relatórios", 0)
        Resume ExitRelOp


    End Sub

    Function fSeJaExisteTabela(pTabela As String) As Boolean

        Dim sSql As String

        On Error GoTo ErrExisteTabela

        ' Any name with a character outside letters, digits, underscore, dot, # and $ is refused
        ' before it is joined into the SQL text. Names with spaces, quotes, brackets or semicolons
        ' therefore return False without querying.
        If pTabela Like "*[!A-Za-z0-9_.#$]*" Then
            fSeJaExisteTabela = False
            Exit Function
        End If

        ' An empty name passes the pattern check. The statement then has no table, fails, and the
        ' function returns False.
        sSql = "SELECT * FROM " & pTabela
        ' The result is not read; only whether the statement runs without error matters.
        CR77LibLogin.HSIS.BDConexao.Execute(sSql)

        fSeJaExisteTabela = True

ExitExisteTabela:
        Exit Function
ErrExisteTabela:
        ' Any error reports False, not only a missing table. A dropped connection or a denied
        ' permission reads the same as "does not exist".
        fSeJaExisteTabela = False
        Resume ExitExisteTabela

    End Function


    Private Sub mnuUtilOpc_Click(ByRef Index As Short)

        ' Errors while opening utility screens are ignored and the handler carries on.
        On Error Resume Next

        picSelEmp.Visible = False

        Select Case Index
            Case 0 'INICIALIZAR SERVIDOR DE EMAILS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77IniciaServidor.Show()
            Case 1 'GERADOR DE CRACHÁ
                f77GeradorCrachas.Show()
            Case 2 'ATRIBUIÇÃO DE CRACHÁS
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77AtribuicaoCrachas.Show()
            Case 3 'IMPORTAR CRACHÁ
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77ImportaCracha.Show()

            Case 5 ' AFDT
                '/---------------------CHAMAR PROCEDIMENTOS PADRÃO
                f77GeraAFDT.Show()
            Case 6 '13/02/2014 GERAR ARQUIVO DE ACORDO COM O ACORDO DE JORNADA DE TRABALHO ESPECIAL
                f77GeraACJEF.Show()
            Case 7
                'HISTÓRICO DE HORÁRIOS
                f77CriaHistorico.Show()

            Case 9

                f77ImportaNaoAFD.Show()

        End Select

    End Sub


End Class
