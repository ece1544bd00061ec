' Runs the main MDI window of the time-clock module. On load it initializes the library, loads the
' companies the user may see, checks updates, customizations and database structure, then shows or
' hides menus by customer ID and parameters before showing the form. Menus and toolbar stay
' disabled until a company is picked in the selection panel; cbEmpresa_Click starts that company,
' saves the choice, passes its code to the shared library objects and re-enables the UI subject to
' an access check. On closing, this workstation's temporary report rows are deleted, and unloading
' closes the shared database connection.
Option Strict Off
Option Explicit On
Imports CtrPto.CR77Lib
Imports CtrPto.CR77LibLogin
Imports CRRegMgr80
Imports CtrPto.CR77LibView
Imports CtrPto.CR77LibHHelp
Imports VBLibrary
Imports VBLibrary.VB6Methods
Partial Friend Class MDIPonto
	Inherits VB6MdiForm
	
	
    Private WithEvents fCadPessoa As f77CadPessoa
    Private WithEvents fCadHorario As f77CadHorario
    Private WithEvents fCadCracha As f77CadCracha
    Private WithEvents fCadFabricante As f77CadFabricante
    Private WithEvents fCadDispositivo As f77CadDispositivo
    Private WithEvents fCadOcorrenciasNew As f77CadOcorrenciasNew
    Private WithEvents fCadAFDTMotivos As f77CadAFDTMotivos
    Private WithEvents fCadDiaPonte As f77CadDiaPonte
    Private WithEvents FCadOcorrenciasDSR As F77CadOcorrenciasDSR
    Private WithEvents FValorizaHoras As F77ValorizaHoras
    Private WithEvents fCadAFDTMot As f77CadAFDTMotivos
    Private WithEvents FRelOcorrencias As F77RelOcorrencias
    Private WithEvents FRelOcorrenciasRec As F77RelOcorrenciasRec
    Private WithEvents FGeolocalizacao As F77Geolocalizacao
    Private WithEvents FCadOcorrenciasEmail As F77CadOcorrenciasEmail

    Private Sub cbEmpresa_Click() Handles cbEmpresa.Click

        ' Clearing the company panel first means a failed start leaves it blank instead of showing
        ' the previous company.
        stBar.Panels.Item(2).Text = ""
        cbEmpresa.ListIndex = cbEmpresa.SelectedIndex
        ' Entries are split at the first hyphen, e.g. "01-Matriz" gives code "01" and name
        ' "Matriz"; the text must contain a hyphen for this split to work.
        HSIS.CodEmpresa = Trim(Strings.Left(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") - 1))
        HSIS.NomeEmpresa = Trim(Mid(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") + 1))
        ' Only when the library accepts the company is any state or UI updated; otherwise nothing
        ' changes and the panel stays open.
        If CR77Lib.CR_f77IniciaEmpresa() Then
            'OK
            stBar.Panels.Item(2).Text = HSIS.CodEmpresa & "-" & HSIS.NomeEmpresa
            ' The "@@@@/@@" mask places each character of the active period in turn, so "202405"
            ' is shown as "2024/05".
            stBar.Panels.Item(3).Text = Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)

            'Grava em Registry
            With CR77Lib.oRegistry
                ' The selection is stored under the current user and a subkey per HSIS.VERSAO, so
                ' each version remembers its own last company; the return code is not checked.
                .CR_HKEY = RegeditHKEY_CURRENT_USER
                .CR_PermanentKey = "SOFTWARE"
                .CR_SubKey = "Mitadex\" & HSIS.VERSAO
                Dim bRet As Short
                bRet = .CR_GravaValor("UltimaSelecao", "Empresa", HSIS.CodEmpresa)
            End With

            'Seta Objetos
            With CR77Lib.oModObj
                ' The workstation, company and that company's restriction type are pushed into the
                ' shared module object so later library calls work on the chosen company.
                .CR_NroWSAtual = HSIS.NroEstacao
                .CR_CodEmpresa = HSIS.CodEmpresa
                .CR_TipoRestricao = CR77Lib.oSegMgr.CR_TipoRestricao(HSIS.CodEmpresa)
            End With

            'Seta o Código da Empresa na Auditoria
            CR77Lib.oAudit.CR_aCodEmpresa = HSIS.CodEmpresa

            'Seta Status do Menu
            Call sSetStatus(-1)

            ' Everything is enabled first with -1, then locked again with 0 if the access check
            ' fails.
            If Not L_LIB.L_fVerificaAcesso() Then Call sSetStatus(0)

            'Verificando a existência da Chave
            Call CR77Lib.fVerificaChaveCripto()
            ' Parameters are per company, so they are reloaded here after the load handler fetched
            ' them for the earlier company.
            L_LIB.oRegParam = L_LIB.CR_f77GetParamPonto(HSIS.CodEmpresa)

            picSelEmp.Visible = False

            ' Clears the flag that File > Selection sets to True while the panel is open.
            L_Main.CalcEmExecucao = False

        Else
            'Cancelado - Não faz nada
        End If

    End Sub


    Private Sub cmdFechaPic_Click() Handles cmdFechaPic.Click
        ' Closing without choosing leaves menus as sSetStatus last left them, which is disabled
        ' after File > Selection.
        picSelEmp.Visible = False
    End Sub
	
    Private Sub MDIForm_Load() Handles MyBase.Load
        'Evento Form_Load
        On Error GoTo TrataErro
        ' The form is registered with the library before any other initialization runs.
        CR_s76SetMDI(Me)
        Dim bCargaOK As Short

        ' Read by QueryUnload, which skips the close confirmation when loading failed.
        fErroCargaMDI = False
        picSelEmp.Visible = False
        mnuArqOpc(4).Checked = HSIS.MostraTituloTBar

        'Seta o Status como Bloqueado até Selecionar Empresa
        Call sSetStatus(0)

        'Rotina Crítica do Sistema
        If CR77Lib.CR_f77Inicializa(CShort(VisualBasic6_Support.App6.PrevInstance), Command(), 0) = False Then
            ' A failed initialization jumps to FechaAqui, which unloads the form.
            GoTo FechaAqui
        Else
            ' The command-line string is kept as the custom privileges value.
            L_LIB.I_sPrivilegiosCustom = Command()
        End If

        'Carrega as Empresas que o Usuário pode ver...
        If CR_f76CarregaEmpresasUsuario() = False Then GoTo FechaAqui

        Call CR77Lib.fBuscaChaveClienteNaMitadex()

        stBar.Panels.Item(5).Text = "Versão: " & CR77Lib.gVersaoLicenca.Replace("777", "800")

        '********************************************************************************************************
        'Essa chamada deve ser executada depois da carga das empresas
        'pois para efetuar esta verificação já é necessário ter acesso ao Banco de Dados.
        '********************************************************************************************************
        bCargaOK = CR77Lib.CR_f77VerificaAtualizacao()
        ' Only a result of 0 or 1 lets loading continue; any other value unloads the form.
        If bCargaOK < 0 Or bCargaOK > 1 Then
            GoTo FechaAqui
        End If

        '********************************************************************************************************
        'Essa chamada deve ser executada depois da carga do sistema
        'pois depende de algumas caracteristicas de execução do mesmo.
        '********************************************************************************************************
        bCargaOK = CR_f77CarregaCustomizacoes()

        ' Loaded for the current HSIS.CodEmpresa; these parameters drive the update-server timer,
        ' a menu item and the night-hours warning below.
        L_LIB.oRegParam = L_LIB.CR_f77GetParamPonto(HSIS.CodEmpresa)

        'DEFINE QUE A BAIXA DO SERVIDOR NAO SOBREDE A FREQ
        L_LIB.DataDesconsiderada = ""
        L_LIB.HoraDesconsiderada = ""
        L_LIB.MotivoDesconsiderada = ""

        L_Main.bImportacaoAutomatica = False
        iTempo = 0

        Dim sValor As String
        ' Only with the update server in use do the collection and device objects get the class
        ' and a connection, and Timer2 starts.
        If L_LIB.oRegParam.UsaServidorAtualizacao = 1 Then
            'INICALIZA OBJETOS

            'Objeto da rotina de coleta de Marcações
            With oAFDMgr
                .BDClasse = HSIS.BDClasse
                Call SetaConexao(.BDConexao)
            End With

            'Objeto que controla os dispositivos
            With oCadDisp
                .BDClasse = HSIS.BDClasse
                Call SetaConexao(.BDConexao)
            End With

            Timer2.Enabled = True
            ' 60000 ms makes Timer2 fire once a minute.
            Timer2.Interval = 60000
        End If

        ' Remove o botão de Geolocalização Web do Navigator quando usar a política V9
        sValor = ""
        CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 26, sValor)
        ' The option value is trimmed so padded values still match "1".
        If sValor.Trim() = "1" Then
            Toolbar_Button99.Visible = False
        End If

        'Seta o Path para o arquivo de Help
        VisualBasic6_Support.App6.HelpFile = CR77Lib.CR_f76SetCaminhoAjuda("CRPto77.chm")

        Call CR77Lib.setaHelpContextID(Me)
        fModuloBloqueado = False
        stBar.Panels.Item(3).Text = Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)
        stBar.Panels.Item(4).Text = "ATIVO"
        mnuArqOpc(3).Tag = "D"
        ' CustomID only adjusts menus here: this branch sets both items either way, while the
        ' following checks only show or only hide items.
        If HSIS.CustomID = "CST0027" Then
            mnuOperOpc_014.Visible = True
            mnuOperOpc(15).Visible = True
        Else
            mnuOperOpc_014.Visible = False
            mnuOperOpc(15).Visible = False
        End If
        If HSIS.CustomID = "CST0002" Then
            mnuRelatOpc(7).Visible = True
        End If
        If HSIS.CustomID = "CST0166" Then
            mnuRelatOpc(11).Visible = True
        End If
        If HSIS.CustomID = "CST0288" Then
            mnuRelatOpc(17).Visible = True
        End If

        If HSIS.CustomID <> "CST0003" Then
            mnuCadOpc(15).Visible = False
            mnuRelatOpc(12).Visible = False
        End If

        ProcessamentosPendentesToolStripMenuItem.Visible = True

        ' Abertura temporária da tela de relatório mensal - Cliente CST0255
        If HSIS.CustomID = "CST0255" Then
            ' Today formatted as "YYYYMM" gives the current month as a number, e.g. 202405, for
            ' the report.
            F77RelJornada.sImprime(CLng(Format6(Today, "YYYYMM", 0, 0)), True)
        End If

        ' The occurrences menu item stays visible only when TipoAbragOcor equals 2.
        If Not L_LIB.oRegParam.TipoAbragOcor = 2 Then
            mnuCadOpc(13).Visible = False
        End If

        'INICIO - PARAMETRO DE INICIO E FIM DO HORARIO NOTURNO
        If L_LIB.oRegParam.HoraNotInicio = 0 And L_LIB.oRegParam.HoraNotFim = 0 Then
            ' Only a warning; loading continues with both night-hour values at zero.
            MsgBox6("Informe nos parâmetros o início e fim do Horário Noturno", MsgBoxStyle.Information, "AVISO")
        End If
        'FIM

        If Not fVerificaSP() Then
            ' An outdated database structure is fatal and the form unloads after the message.
            MsgBox6("Estrutura do Banco de Dados desatualizada, Execute a última versão do Service Pack 642/888.", MsgBoxStyle.Information, "AVISO")
            GoTo FechaAqui
        End If


        'Carrega o indicador do ADO
        bCargaOK = CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 20, L_Main.sUsaMegaADO)
        ' The owner value is read only when the ADO flag is 1; Val returns 0 for non-numeric text.
        If Val(L_Main.sUsaMegaADO) = 1 Then
            bCargaOK = CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 21, L_Main.sOwner)
        End If

        ' The form is shown only after every check above has passed.
        Me.Show(0, Nothing)
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        ' After the message execution falls into FechaAqui, so any runtime error also unloads the
        ' form.
        bCargaOK = oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Carga da MDI", 0)

FechaAqui:
        'Erro crítico
        fErroCargaMDI = True
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Unload6(Me)
        Exit Sub
        Resume
    End Sub
	
    Private Sub MDIForm_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        Dim sq1 As String

        ' A second instance closes without cleanup or confirmation.
        If VisualBasic6_Support.App6.PrevInstance Then Exit Sub

        ' A locked module cannot be closed; Cancel keeps the window open.
        If fModuloBloqueado = True Then
            MsgBox6("Desbloqueie o Módulo para encerrar!", MsgBoxStyle.Critical, "Aviso")
            Cancel = True
            Exit Sub
        End If

        ' The customizations are closed and the rows below deleted before the confirmation, so
        ' these steps have already run even if the user then cancels.
        Call CR_s77FechaCustomizacoes()

        ' Each of these six tables holds rows keyed by workstation number; only this workstation's
        ' rows are removed.
        sq1 = "Delete from CPA_OCORRENCIA_TMP where NroEstacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        sq1 = "Delete from CPA_REL_JORNADA_TRAB where nroestacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        sq1 = "Delete from CPA_REL_FICHAFREQ where nroestacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        sq1 = "Delete from CPA_BANCO_HORAS where NroEstacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        sq1 = "Delete from CPA_REL_JORNADA where nroestacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        sq1 = "Delete from CPA_REL_AUS where NroEstacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(sq1)

        If fErroCargaMDI = False Then
            ' Confirmation is only asked when loading succeeded; its result becomes Cancel.
            Cancel = CR77Lib.CR_f76ConfirmaEncerramento()
        End If

    End Sub
	
	
    Private Sub MDIForm_Unload(ByRef Cancel As Short) Handles Me.Unload
        ' Errors are ignored so an already closed connection does not stop the unload.
        On Error Resume Next
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        HSIS.BDConexao.Close()
        HSIS.BDConexao = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub mnuAjuOpc_Click(ByRef Index As Short)
        On Error Resume Next

        picSelEmp.Visible = False
        ' Index is the position in the Help menu array; 1 is a separator and does nothing.
        Select Case Index
            Case 0 'Conteúdo Ajuda
                Call CR_s77ObtemAjuda(VisualBasic6_Support.App6.HelpFile)
            Case 1 'Separador

            Case 2 'Sobre o Sistema...
                f77InfoSessao.Show(1, Nothing)
        End Select
    End Sub

    Private Sub mnuArqOpc_Click(ByRef Index As Short)
        Dim bRet As Boolean
        Dim oPerf As CRLgnMgr80.CRPerfil

        On Error Resume Next

        Select Case Index
            Case 0 'Seleção...
                'Checa se há chds abertas
                If FMDI.ActiveForm Is Nothing = False Then
                    Dim bReturn As Short
                    bReturn = CR77Lib.oErr.CR_ExibeErros(725, "", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Seleção", 1)
                Else
                    picSelEmp.Visible = True
                    Call sSetStatus(0)
                    ' Marks that a company choice is in progress until cbEmpresa_Click clears it.
                    L_Main.CalcEmExecucao = True
                End If
            Case 1 'Separador

            Case 2 'Troca de Senha...
                bRet = oLogin.CR_TrocaSenha(HSIS.UsrNome)
                If bRet = True Then
                    CR77Lib.oAudit.CR_Registra("Troca de Senha")
                End If
            Case 3 'BLOQUEIA MÓDULO
                ' Tag "D" means unlocked and "B" locked; the load handler starts it at "D".
                If FMDI.mnuArqOpc(3).Tag = "D" Then
                    'Verifica se há alguma Tela aberta
                    If FMDI.ActiveForm Is Nothing = False Then
                        MsgBox6("Feche todas as telas para bloquear o Módulo!", MsgBoxStyle.Critical, "Seleção")
                    Else
                        ' Locking disables all menus first, then re-enables only item 3 so the
                        ' user can unlock.
                        Call sSetStatus(0)
                        FMDI.mnuArqOpc(0).Enabled = False
                        FMDI.mnuArqOpc(5).Enabled = False
                        FMDI.mnuArqOpc(3).Enabled = True
                        FMDI.mnuArqOpc(3).Caption = "&Desbloqueia Módulo..."
                        FMDI.mnuArqOpc(3).Tag = "B"
                        picSelEmp.Visible = False
                        Toolbar.Buttons.Item("EMPRESA").Enabled = False
                        stBar.Panels.Item(4).Text = "BLOQUEADO"
                        fModuloBloqueado = True
                    End If
                Else
                    'Desbloqueia o módulo
                    oPerf = oLogin.CR_LoginInterno(HSIS.UsrNome)
                    ' Unlocking requires the internal login to return a profile; otherwise the
                    ' module stays locked.
                    If oPerf Is Nothing = False Then
                        Call sSetStatus(-1)

                        If Not L_LIB.L_fVerificaAcesso() Then Call sSetStatus(0)

                        FMDI.mnuArqOpc(3).Caption = "&Bloqueia Módulo..."
                        FMDI.mnuArqOpc(3).Tag = "D"
                        FMDI.mnuArqOpc(0).Enabled = True
                        FMDI.mnuArqOpc(3).Enabled = True
                        FMDI.mnuArqOpc(5).Enabled = True
                        fModuloBloqueado = False

                        stBar.Panels.Item(4).Text = "ATIVO"
                    End If
                End If

            Case 4 'Mostra o Título da Toolbar
                ' The toggled state is also stored in HSIS.MostraTituloTBar.
                mnuArqOpc(4).Checked = Not mnuArqOpc(4).Checked
                HSIS.MostraTituloTBar = mnuArqOpc(4).Checked

            Case 6 'sair
                Unload6(Me)
        End Select

    End Sub

    ''' <summary>
    ''' pModo is -1 to enable and 0 to disable; the Short becomes a Boolean, so any non-zero value
    ''' enables.
    ''' </summary>
    Private Sub sSetStatus(ByVal pModo As Short)
        'Este método é chamado:
        'quando já há uma empresa selecionada e deve-se permitir acesso à toolbar
        'e ao menu e quando não há empresa selecionada e o acesso à toolbar
        'e menu deve ser bloqueado
        On Error Resume Next
        Dim i As Short

        ' Only items 2 to 4 are switched, so File > Selection and Exit stay usable while locked.
        mnuArqOpc(2).Enabled = pModo
        mnuArqOpc(3).Enabled = pModo
        mnuArqOpc(4).Enabled = pModo

        'MENU...............................
        mnuCadastros.Enabled = pModo
        mnuRelat.Enabled = pModo
        mnuOperacao.Enabled = pModo
        mnuUtilitarios.Enabled = pModo
        mnuCustom.Enabled = pModo

        ' Buttons are numbered from 1; starting at 2 leaves the first button untouched.
        For i = 2 To Toolbar.Buttons.Count
            Toolbar.Buttons.Item(i).Enabled = pModo
        Next i


    End Sub

End Class
