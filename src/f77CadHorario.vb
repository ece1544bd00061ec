' Maintains work schedules (horários) for one schedule company code and checks the wider registry
' for schedule inconsistencies. Exibe sets up the toolbar, grid and database connections, then
' sCarregaGrade fills the grid through oCadJor, filtered by cycle type. Clicking a row loads that
' schedule into the edit controls through sCarregaObjeto, and CRTBAR1_Clicado sends the toolbar
' actions (include, edit, delete, save, cancel, print) to that shared oCadJor. The shared fLoading
' flag is raised during every programmatic fill so the change handlers do not switch on saving for
' values the form wrote itself. cmdHorarios runs a separate scan of employees and writes its
' findings to a text summary.
Imports ADODB
Imports CRRelMgr80
Imports CRPLst80
Imports CRToolBar80
Imports CRResMgr80

Partial Friend Class f77CadHorario
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Collection/manager for schedules; Carrega replaces its contents, and the grid load, the
    ''' record load and the duplicate check in SALVA all reuse it.
    ''' </summary>
    Dim oCadJor As New o77CadHorario
    ''' <summary>
    ''' Schedule currently shown for editing; set by sCarregaObjeto and handed to the journeys form,
    ''' while EXCLUI and SALVA replace it with a new instance built from the screen.
    ''' </summary>
    Dim oHorario As New o77Horario
    ''' <summary>
    ''' Base schedule data returned for the code picked in the pick list, used only to prefill the
    ''' daily hours.
    ''' </summary>
    Dim oGrpHor As New o77GrupoHorario
    Dim Report1 As New CRGerenciadorRelatorios
    ''' <summary>
    ''' Privilege index read in Form_Load and passed to every privilege check in CRTBAR1_Clicado.
    ''' </summary>
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while the form fills controls itself; every Change/Click handler that turns on the save
    ''' button checks it first.
    ''' </summary>
    Dim fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui or Edita in SALVA and turns on the duplicate-code check; set by INCLUI,
    ''' cleared by EDITA and CANCELA.
    ''' </summary>
    Dim fInclusao As Boolean
    ''' <summary>
    ''' Stores the ModoSelecao flag received by Exibe.
    ''' </summary>
    Dim fModoExibe As Boolean
    ''' <summary>
    ''' Set when the cycle type is changed by the user and reset after each record load in
    ''' sCarregaObjeto.
    ''' </summary>
    Dim fAlterou As Boolean

    ''' <summary>
    ''' Wires the toolbar event by hand, because CRTBAR1_Clicado carries no Handles clause.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Lets a caller turn the toolbar title on or off after the form exists.
    ''' </summary>
    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    Private Sub cbDiaSemana_Click() Handles cbDiaSemana.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If

    End Sub

    ''' <summary>
    ''' Changing the cycle filter reloads the grid at once, unless the form is filling itself.
    ''' </summary>
    Private Sub cbFiltroCiclos_Click() Handles cbFiltroCiclos.Click
        If Not fLoading Then sCarregaGrade()
    End Sub


    ''' <summary>
    ''' A normal cycle (index 0) has no starting weekday, so the day list is locked on its
    ''' placeholder; any cyclic type defaults to index 1 (Domingo). sCarregaObjeto sets the cycle
    ''' type before the weekday, so a stored weekday overrides this default.
    ''' </summary>
    Private Sub cbTipoCiclo_Click() Handles cbTipoCiclo.Click

        If cbTipoCiclo.ListIndex = 0 Then
            cbDiaSemana.Enabled = False
            Label14.Enabled = False
            cbDiaSemana.ListIndex = 0
        Else
            cbDiaSemana.ListIndex = 1
            cbDiaSemana.Enabled = True
            Label14.Enabled = True
        End If
        If Not fLoading Then
            fAlterou = True
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    Private Sub chkDescontaIntervaloTunico_Click() Handles chkDescontaIntervaloTunico.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If

    End Sub


    Private Sub chkIntervaloAdicional_Click() Handles chkIntervaloAdicional.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    Private Sub chkMudaFlexFixo_Click() Handles chkMudaFlexFixo.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    ''' <summary>
    ''' Opens the cycle form for the code in the text box; the button is enabled only for cyclic
    ''' schedule types.
    ''' </summary>
    Private Sub cmdCiclos_Click() Handles cmdCiclos.Click
        VBLibrary.VB6Methods.Load6(f77IniCiclo)
        f77IniCiclo.Horario = txCodHorario.Text
        f77IniCiclo.Exibe(False, 0)
    End Sub

    ''' <summary>
    ''' Walks every active employee with a badge in the current company and writes one summary line
    ''' per problem found: missing or unregistered schedule codes, missing schedule, union or (when
    ''' TipoAbragOcor is 2) location history, and history codes absent from their tables. The
    ''' summary is shown at the end; any error closes the progress window and reports through the
    ''' error handler.
    ''' </summary>
    Private Sub cmdHorarios_Click() Handles cmdHorarios.Click
        Dim Rs As Recordset
        Dim Rs2 As Recordset
        Dim Rs3 As Recordset
        Dim oGeraResumo As New CRResMgr80.CRGerenciadorResumos
        Dim sNomeArquivo As String
        Dim Txt As New System.Text.StringBuilder
        Dim sSql As String = ""
        Dim Vazio As Boolean = False
        Dim PDone As Single
        Dim i As Integer
        ' Timestamped summary file name, e.g. at 9:05 the name becomes "Horario_905".
        sNomeArquivo = "Horario_" & VBLibrary.VB6Methods.Format6(TimeOfDay, "hmm", 0, 0)
        oGeraResumo.CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
        oGeraResumo.CR_NomeArquivo = sNomeArquivo
        oGeraResumo.CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_GRNomeDefault
        oGeraResumo.CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
        Try

            oGeraResumo.CR_GravaTexto("")
            Txt.Clear()
            Txt.Append("select * from CPA_OCORRENCIA where codigo=50")
            ' An empty occurrence table is reported as a finding but does not stop the scan.
            Rs = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)
            If Rs.EOF Then
                Vazio = True
                oGeraResumo.CR_GravaTexto("Nenhuma ocorrência de usuário cadastrada, cadastre no mínimo uma.")
            End If
            Txt.Clear()
            ' Housekeeping deletes run before the scan, removing occurrence rows with index zero
            ' or below and scale rows whose code is empty or null.
            Txt.Append("delete from CPA_OCORRENCIA_PONTO where Indice<=0")
            CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , -1)
            Txt.Clear()
            Txt.Append("delete from cpa_escala where CodEscala='' or CodEscala is null")
            CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , -1)
            Txt.Clear()
            Txt.Append("delete from cpa_escala_padrao where CodEscala='' or CodEscala is null")
            CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , -1)
            Txt.Clear()
            Txt.Append("delete from cpa_escala_detalhe where CodHorario ='' or CodHorario is null")
            CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , -1)
            ' The same FROM/WHERE text is used twice, first with a count for the progress step and
            ' then with "Select *" for the rows themselves, so both see the same employee set.
            sSql = "select count(CodPessoa) as Tot"
            Txt.Clear()
            Txt.Append(" from CPA_PESSOA, MATRICULA_EXTERNA, PESSOA_FIS_FUNC")
            Txt.Append(" Where mteCodPessoa = CodPessoa")
            Txt.Append(" and mteCodPessoa=pffcodpessoa")
            Txt.Append(" and mteCodEmpresa='" & SqlTexto(CR77LibLogin.HSIS.CodEmpresa) & "'")
            Txt.Append(" and mteUltSituacao <>'3'")
            Txt.Append(" and cracha <>'0'") 'Nao é terminal??
            FechaDset(Rs)
            Rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql & Txt.ToString, , 0)
            ' PDone is the percentage per employee, e.g. 250 employees give 0.4, so the 125th row
            ' shows 50. With a count of zero PDone stays 0 and the loop below finds no rows.
            If Rs.Fields("Tot").Value > 0 Then
                PDone = 100 / Rs.Fields("Tot").Value
                i = 0
            End If
            sSql = "Select * "
            FechaDset(Rs)
            Rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql & Txt.ToString, , 0)
            ' Only the progress properties are taken from the With block; the calls inside use
            ' full names.
            With CR77Lib.oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Analisando"
                .CR_iTituloProcesso = "Analisando cadastros e históricos."
                Do While Not Rs.EOF
                    i += 1
                    CR77Lib.oProgresso.CR_SetProgresso("Registros ", PDone * i)

                    FechaDset(Rs2)
                    Txt.Clear()
                    Txt.Append("select * from CPA_HORARIO_JORNADA where CodEmpHorario='" & SqlTexto(CR77Lib.P_EmpHorar) & "'")
                    Txt.Append(" and CodHorario='" & SqlTexto(Rs.Fields("pffCodHorario").Value) & "'")
                    Rs2 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)
                    ' The employee's current schedule code must exist among the journey schedules
                    ' of the schedule company; an empty code and an unregistered code are reported
                    ' with different messages.
                    If Rs2.EOF Then
                        Vazio = True
                        ' Prefixing "" turns a Null field into an empty string before Trim.
                        If Trim("" & Rs.Fields("pffCodHorario").Value) = "" Then

                            oGeraResumo.CR_GravaTexto("Colaborador sem Horário: " & Rs.Fields("mteNomeExtenso").Value)
                        Else
                            ' Code padded or cut to 10 characters so the summary columns line up,
                            ' e.g. "A1" plus 8 spaces.
                            oGeraResumo.CR_GravaTexto("Código de Horário não cadastrado no ponto: " & Strings.Left(Rs.Fields("pffCodHorario").Value & Space(10), 10) & " Colaborador: " & Rs.Fields("mteNomeExtenso").Value)
                        End If
                    End If
                    FechaDset(Rs3)
                    Txt.Clear()
                    Txt.Append("select *  from RGL_HISTORICO_HORARIO Where CodPessoa = " & Rs.Fields("CodPessoa").Value)
                    Rs3 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)

                    ' Every schedule history row is checked against the same journey table as the
                    ' current code.
                    If Rs3.EOF Then
                        Vazio = True
                        oGeraResumo.CR_GravaTexto("Colaborador sem Histórico de Horário: " & Rs.Fields("mteNomeExtenso").Value)
                    Else

                        Do While Not Rs3.EOF
                            'Verifica se o codigo do horario informado esta cadastrado na tabela PONTO de horario de Jornada
                            FechaDset(Rs2)
                            Txt.Clear()
                            Txt.Append("select * from CPA_HORARIO_JORNADA where CodEmpHorario='" & SqlTexto(CR77Lib.P_EmpHorar) & "'")
                            Txt.Append(" and CodHorario='" & SqlTexto(Rs3.Fields("CodHorario").Value) & "'")
                            Rs2 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)
                            If Rs2.EOF Then
                                Vazio = True
                                oGeraResumo.CR_GravaTexto("Código de Horário de histórico não cadastrado no ponto: " & Strings.Left(Rs3.Fields("CodHorario").Value & Space(10), 10) & " Colaborador: " & Rs.Fields("mteNomeExtenso").Value)
                            End If

                            Rs3.MoveNext()
                        Loop
                    End If

                    FechaDset(Rs3)
                    'Verifica de cada colaborador exportado possui histórico de Sindicato cadastrado
                    Txt.Clear()
                    Txt.Append("select *  from RGL_HISTORICO_SINDICATO Where CodPessoa = " & Rs.Fields("CodPessoa").Value)
                    Rs3 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)

                    If Rs3.EOF Then
                        Vazio = True
                        oGeraResumo.CR_GravaTexto("Colaborador sem histórico de sindicato: " & Rs.Fields("mteNomeExtenso").Value)
                    Else
                        ' Each union history code is looked up in the union table; codes are
                        ' padded or cut to 3 characters in the message.
                        Do While Not Rs3.EOF
                            'Verifica se o codigo do sindicato informado esta cadastrado na tabela de sindicato
                            FechaDset(Rs2)
                            Txt.Clear()
                            Txt.Append("select * from sindicato where sinCodSindicato='" & SqlTexto(Rs3.Fields("CodSindicato").Value) & "'")
                            Rs2 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)
                            If Rs2.EOF Then
                                Vazio = True
                                oGeraResumo.CR_GravaTexto("Código do sindicato informado no histórico não encontrado no cadastrado de sindicatos: " & Strings.Left(Rs3.Fields("CodSindicato").Value & Space(3), 3) & " Colaborador: " & Rs.Fields("mteNomeExtenso").Value)
                            End If
                            Rs3.MoveNext()
                        Loop
                    End If
                    'Verifica de cada colaborador exportado possui histórico de lotação cadastrado
                    If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                        FechaDset(Rs3)

                        Txt.Clear()
                        Txt.Append("select * from HIST_LOTACAO Where hltCodPessoa = " & Rs.Fields("CodPessoa").Value)
                        Rs3 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)

                        If Rs3.EOF Then
                            Vazio = True
                            oGeraResumo.CR_GravaTexto("Colaborador sem histórico de lotação: " & Rs.Fields("mteNomeExtenso").Value)
                        Else
                            Do While Not Rs3.EOF
                                'Verifica se o codigo do lotacao informado esta cadastrada
                                FechaDset(Rs2)
                                Txt.Clear()
                                Txt.Append("select * from lotacao where lotcodlotacao='" & SqlTexto(Rs3.Fields("hltcodlotacao").Value) & "' and lotcodempresa = '" & SqlTexto(CR77Lib.P_EmpLotac) & "'")
                                Rs2 = CR77LibLogin.HSIS.BDConexao.Execute(Txt.ToString, , 0)
                                If Rs2.EOF Then
                                    Vazio = True
                                    oGeraResumo.CR_GravaTexto("Código da lotação informado no histórico não encontrado no cadastrado de lotações: " & Strings.Left(Rs3.Fields("hltcodlotacao").Value & Space(17), 17) & " Colaborador: " & Rs.Fields("mteNomeExtenso").Value)
                                End If
                                Rs3.MoveNext()
                            Loop

                        End If
                    End If
                    Rs.MoveNext()
                Loop
            End With
            ' Vazio is True once any finding has been written; only when nothing was found is the
            ' clean result line added.
            If Not Vazio Then
                oGeraResumo.CR_GravaTexto("Nenhuma inconsistência encontrada.")
            End If
            CR77Lib.oProgresso.CR_Termina()
            ' The output settings are applied again before the summary is displayed.
            oGeraResumo.CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
            oGeraResumo.CR_NomeArquivo = sNomeArquivo
            oGeraResumo.CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_GRNomeDefault
            oGeraResumo.CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
            oGeraResumo.CR_Titulo = "Situação dos horários cadastrados"
            oGeraResumo.CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
            oGeraResumo.CR_ExibeResumo(True)
        Catch Exc As Exception
            CR77Lib.oProgresso.CR_Termina()
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Verifica Cadastro Horário", 0)
        Finally
            ' Closes whichever recordsets are still open when the scan ends or fails.
            If Not IsNothing(Rs2) Then Rs2.Close()
            If Not IsNothing(Rs3) Then Rs3.Close()
            If Not IsNothing(Rs) Then Rs.Close()
            Rs2 = Nothing
            Rs3 = Nothing
            Rs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Closes the recordset if there is one and clears the caller's variable, because the parameter
    ''' is ByRef; calling it on Nothing does nothing.
    ''' </summary>
    Private Sub FechaDset(ByRef pRs As ADODB.Recordset)
        If Not IsNothing(pRs) Then pRs.Close()
        pRs = Nothing
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing or Null becomes an empty string.
    ''' </summary>
    Private Function SqlTexto(ByVal Valor As Object) As String
        Return Replace("" & Valor, "'", "''")
    End Function


    ''' <summary>
    ''' Passes the currently loaded schedule object, not just its code, to the journeys form.
    ''' </summary>
    Private Sub cmdJornadas_Click() Handles cmdJornadas.Click
        VBLibrary.VB6Methods.Load6(f77HorarioJornadasNew)
        f77HorarioJornadasNew.Horario = oHorario
        f77HorarioJornadasNew.Exibe(False, 0)
    End Sub

    Private Sub txCHDia_Change() Handles txCHDia.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed, and a typed dot (46) becomes a comma (44), so decimals are always
    ''' entered with a comma; SALVA turns the comma back into a dot before Val.
    ''' </summary>
    Private Sub txCHDia_KeyPress(ByRef KeyAscii As Short) Handles txCHDia.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub


    Private Sub chkCompensatoria_Click() Handles chkCompensatoria.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    Private Sub chkIntervPreAssinalado_Click() Handles chkIntervPreAssinalado.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub
    Private Sub chkTurnoUnico_Click() Handles chkTurnoUnico.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    ''' <summary>
    ''' The pick list shows only schedules of the schedule company that are not disabled (Habilitado
    ''' 0 or null); a selection arrives through PL1_Change.
    ''' </summary>
    Private Sub cmdCodHorario_Click() Handles cmdCodHorario.Click
        PL1.Indice = 1
        PL1.Tipo = CRPLst80.crEnumTipoPickList.CR_PKLST_SIMPLES
        PL1.Titulo = "Horários"
        PL1.TituloCol1 = "Código"
        PL1.TituloCol2 = "Descrição Horário"
        PL1.TituloCol3 = "Grupo"
        PL1.Campo1 = "CodHorario"
        PL1.Campo2 = "Descricao"
        PL1.Campo3 = "CodGrupo"
        PL1.Sql = "RGL_HORARIO WHERE CodEmpresa='" & SqlTexto(CR77Lib.P_EmpHorar) & "' AND (Habilitado = 0 OR Habilitado Is Null)"
        PL1.SqlOrdAlfa = "Descricao"
        PL1.SqlOrdCod = "CodHorario"
        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Asks oCadJor for the next code; writing the label fires lblCodCJEF_Change, which switches on
    ''' saving.
    ''' </summary>
    Private Sub cmdGeraCJEF_Click() Handles cmdGeraCJEF.Click
        lblCodCJEF.Caption = oCadJor.ProximoCJEF()
    End Sub

    ''' <summary>
    ''' Rebuilds the report object on every print, logs on with the stored connection data and
    ''' passes company name and code as formulas. An error shown with Ignore chosen resumes at the
    ''' next statement; any other choice jumps to the exit label that restores the mouse pointer.
    ''' </summary>
    Private Sub sImprime()
        On Error GoTo Erro
        Dim iErr As Object


        Report1 = New CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Horários/Jornadas")

        '... conecta o banco de dados...
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        Report1.SelectionFormula = ""
        ' Only the company name goes through SqlTexto; quotes in it are doubled before it becomes
        ' a report formula literal.
        Report1.SetFormula("Empresa = '" & SqlTexto(CR77LibLogin.HSIS.NomeEmpresa) & "'", 0)
        Report1.SetFormula("CodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'", 1)

        ' define o relatorio a ser rodado
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoCadHorar.rpt", True, 0)

        ' imprime
        If Not Report1.Action(1) Then
            iErr = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If

FimImprimir:
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Erro:
        iErr = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sImprime", 0)
        If iErr = vbIgnore Then Resume Next
        Resume FimImprimir
    End Sub

    ''' <summary>
    ''' Connects the pick list and oCadJor to the shared database and fills the combo lists. The
    ''' cycle list positions (0 Normal, then 7 to 35 days) are the TipoCiclo values stored on save,
    ''' and the weekday list keeps index 0 as a placeholder, so Domingo is 1.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        Me.Top = 100
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.lblTitulo.Caption)
        With PL1
            CR77LibLogin.SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With
        With oCadJor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        sUsrPrivInd = L_LIB.A_Priv.CadJornada
        SSTab1.Tab = 0
        ' The edit tab stays disabled until INCLUI or EDITA opens it.
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        lblHNormal.Caption = ""
        lblGrupo.Caption = ""
        cbDiaSemana.AddItem("<Selecione um Dia>", -1)
        cbDiaSemana.AddItem("Domingo", -1)
        cbDiaSemana.AddItem("Segunda", -1)
        cbDiaSemana.AddItem("Terça", -1)
        cbDiaSemana.AddItem("Quarta", -1)
        cbDiaSemana.AddItem("Quinta", -1)
        cbDiaSemana.AddItem("Sexta", -1)
        cbDiaSemana.AddItem("Sábado", -1)
        cbDiaSemana.ListIndex = 0

        cbTipoCiclo.AddItem("Normal", -1)
        cbTipoCiclo.AddItem("7 dias", -1)
        cbTipoCiclo.AddItem("14 dias", -1)
        cbTipoCiclo.AddItem("21 dias", -1)
        cbTipoCiclo.AddItem("28 dias", -1)
        cbTipoCiclo.AddItem("35 dias", -1)
        cbTipoCiclo.ListIndex = 0

        cbFiltroCiclos.AddItem("Normal", -1)
        cbFiltroCiclos.AddItem("7 dias", -1)
        cbFiltroCiclos.AddItem("14 dias", -1)
        cbFiltroCiclos.AddItem("21 dias", -1)
        cbFiltroCiclos.AddItem("28 dias", -1)
        cbFiltroCiclos.AddItem("35 dias", -1)
        cbFiltroCiclos.AddItem("Todos", -1)
        cbFiltroCiclos.ListIndex = 6
        chkMudaFlexFixo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkHorCargaReduzida.Checked = False
        ' The fixed/flexible toggle is shown only for one particular custom installation ID.
        If CR77LibLogin.HSIS.CustomID = "CST0234" Then chkMudaFlexFixo.Visible = True
    End Sub

    ''' <summary>
    ''' Closes the child forms this form may have opened; errors are ignored so closing always goes
    ''' ahead.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        VBLibrary.VB6Methods.Unload6(f77HorarioJornadasNew)
        VBLibrary.VB6Methods.Unload6(f77IniCiclo)
        CR77Lib.CR_s77SetLeftPos(Me, 1)
    End Sub

    ''' <summary>
    ''' An empty first cell means a blank grid row, so the click acts as the toolbar's new button
    ''' instead of loading a record.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_NOVO)
                Exit Sub
            Else
                ' Setting the code fires txCodHorario_Change, which may switch on saving; the
                ' CR_SetBarra call after the load replaces that state.
                txCodHorario.Text = .Text
            End If
            sCarregaObjeto()

            CRTBAR1.CR_SetBarra("2112111")
            ' Extends the selection to the last column so the whole row appears selected.
            .ColSel = .Cols - 1
        End With
    End Sub

    ''' <summary>
    ''' Like a single click, but after loading it presses the toolbar's next button instead of
    ''' setting the bar directly.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_NOVO)
                Exit Sub
            Else
                txCodHorario.Text = .Text
            End If
            sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_PROXIMO)
            .ColSel = .Cols - 1
        End With
    End Sub


    ''' <summary>
    ''' Entry point for showing the form: stores the selection mode, sets up the toolbar, grid
    ''' headers and connections, loads the grid and shows the form. fLoading is raised here and
    ''' lowered again at the end of sCarregaGrade.
    ''' </summary>
    Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        fLoading = True

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        ' barra de ferramentas
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")

        fModoExibe = ModoSelecao

        'configura o grid
        With grGrid
            .Cols = 4
            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 450
            .Text = "Tipo"
            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(2) = 1800
            .Text = "Horário"
            .Col = 3
            .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(3) = 750
            .Text = "CH"

        End With
        With PL1
            CR77LibLogin.SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With
        With oCadJor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Clears the grid, rewrites the headers that Clear erased and fills one row per schedule from
    ''' oCadJor using the cycle filter. The grid is hidden during the fill, and fLoading and the
    ''' mouse pointer are restored at Final even after an error.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Erro
        Dim i As Short
        Dim oHorario As o77Horario

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        grGrid.Clear()

        With grGrid
            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 450
            .Text = "Tipo"
            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' The description column takes the grid width minus 2495, which covers the 2150 used
            ' by the other three columns plus 345; a 6000-wide grid gives 3505.
            .ColWidth(2) = grGrid.Width - 2495
            .Text = "Horário"
            .Col = 3
            .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(3) = 750
            .Text = "CH"
        End With

        grGrid.Visible = False
        i = 0
        With oCadJor
            .Carrega(CR77Lib.P_EmpHorar, "", VBLibrary.VB6SpecialMethods.ByVal6(cbFiltroCiclos.ListIndex))
            If Not .Horarios Is Nothing Then
                ' The loop uses a local oHorario, so the form-level schedule loaded by
                ' sCarregaObjeto is kept for cmdJornadas.
                For Each oHorario In .Horarios
                    With grGrid
                        i += 1
                        ' Rows are only added, never removed, so after a smaller reload the extra
                        ' rows stay but are empty; grGrid_Click treats such rows as a request for
                        ' a new record.
                        If i > .Rows - 1 Then
                            .Rows = i + 1
                        End If
                        .Row = i
                        .Col = 0
                        .Text = oHorario.CodHorario
                        .Col = 1
                        ' Tipo shows "N" when TurnoUnico is 0 and "U" for any other value.
                        If oHorario.TurnoUnico = 0 Then
                            .Text = "N"
                        Else
                            .Text = "U"
                        End If

                        .Col = 2
                        .Text = oHorario.DescrHorario
                        .Col = 3
                        .ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        ' Daily hours are stored as an integer and converted back for display with
                        ' ConvInt2QH.
                        .Text = VBLibrary.VB6Methods.Format6(oCadJor.ConvInt2QH(oHorario.CHDiaria), "#,##0.00", 0, 0)
                    End With
                    VBLibrary.VB6Methods.DoEvents6()
                Next

            End If
        End With

        ' The tab control is enabled once at least one schedule was listed; it is not disabled
        ' here when the list is empty.
        If i > 0 Then
            SSTab1.Enabled = True

        End If

Final:
        grGrid.Visible = True
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume Final
        Resume
    End Sub
    ''' <summary>
    ''' Loads the schedule whose code is in txCodHorario, takes the first item of oCadJor as the
    ''' form-level oHorario and copies its fields into the controls. fLoading keeps the change
    ''' handlers quiet throughout, and Final clears both flags even after an error.
    ''' </summary>
    Private Sub sCarregaObjeto()

        On Error GoTo Erro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadJor
            .Carrega(CR77Lib.P_EmpHorar, txCodHorario.Text, "")

            If Not .Horarios Is Nothing Then
                oHorario = oCadJor(1)
                With oHorario
                    CR77Lib.oModObj.CR_CodEmpTabela = CR77Lib.P_EmpHorar
                    lblHNormal.Caption = .DescrHorario
                    chkTurnoUnico.Value = .TurnoUnico
                    txCHDia.Text = VBLibrary.VB6Methods.Format6(oCadJor.ConvInt2QH(.CHDiaria), "#,##0.00", 0, 0)
                    txDRSemanal.Text = VBLibrary.VB6Methods.Format6(oCadJor.ConvInt2QH(.RepousoSemanal), "#,##0.00", 0, 0)
                    ' Cycle type must be set before the weekday, because cbTipoCiclo_Click resets
                    ' the weekday to its own default.
                    cbTipoCiclo.ListIndex = .TipoCiclo
                    cbDiaSemana.ListIndex = .DiaSemanaInicioCiclo
                    chkCompensatoria.Value = .Compensatoria
                    txInterJornada.Text = VBLibrary.VB6Methods.Format6(oCadJor.ConvInt2QH(.Interjornada), "#,##0.00", 0, 0)
                    chkIntervPreAssinalado.Value = .IntervPreAssinalado
                    lblCodCJEF.Caption = .CodigoCJEF
                    lblGrupo.Caption = .CodGrupo & "-" & .DescrGrupo
                    Me.cmdJornadas.Enabled = True
                    If .TipoCiclo = 0 Then
                        cmdCiclos.Enabled = False
                    Else
                        cmdCiclos.Enabled = True
                    End If
                    ' Prefixing 0 makes a Null value show as "0".
                    txValorDSR.Text = 0 & .ValorDSR
                    chkIntervaloAdicional.Value = .IntervaloAdicional
                    chkDescontaIntervaloTunico.Value = .DescontaIntervaloTunico
                    chkMudaFlexFixo.Value = .MudaFlexFixo
                    ' Prefixing 0 lets Val handle Null: Null gives 0 (unchecked) and "1" becomes
                    ' "01", which is 1 (checked).
                    chkHorCargaReduzida.Checked = IIf(Val(0 & .HorarCargaReduzida) = 1, True, False)

                End With
            End If
        End With

Final:
        fLoading = False
        fAlterou = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
        Resume Final
        Resume
    End Sub

    ''' <summary>
    ''' Resets every edit control to empty or unchecked, with fLoading raised so the resets do not
    ''' switch on saving. The code pick button is disabled here, so INCLUI must enable it after
    ''' calling this routine.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo Erro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        cmdCodHorario.Enabled = False

        txCodHorario.Text = ""
        chkTurnoUnico.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkCompensatoria.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkIntervPreAssinalado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        lblHNormal.Caption = ""
        lblGrupo.Caption = ""

        txDRSemanal.Text = ""
        txCHDia.Text = ""
        txInterJornada.Text = ""
        cbTipoCiclo.ListIndex = 0
        cbDiaSemana.ListIndex = 0
        txValorDSR.Text = ""
        chkIntervaloAdicional.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkDescontaIntervaloTunico.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkMudaFlexFixo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkHorCargaReduzida.Checked = False


FimLimpar:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume FimLimpar
    End Sub


    Private Sub lblCodCJEF_Change() Handles lblCodCJEF.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub


    ''' <summary>
    ''' On a confirmed pick, fills code and description from the list and daily hours from the base
    ''' schedule. Unlike sCarregaObjeto, this value is formatted as returned, without ConvInt2QH.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            txCodHorario.Text = PL1.Retorno1
            lblHNormal.Caption = PL1.Retorno2
            oGrpHor = oCadJor.BuscaHorarioBase(CR77Lib.P_EmpHorar, txCodHorario.Text)
            txCHDia.Text = VBLibrary.VB6Methods.Format6(oGrpHor.CHDiaria, "#,##0.00", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows pick list errors and restores the mouse pointer the list may have left busy.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, OndeOcorreu, Tipo)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub
    ''' <summary>
    ''' Leaving the edit tab (index 1) closes the journeys form and resets the screen through the
    ''' toolbar's new button.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            VBLibrary.VB6Methods.Unload6(f77HorarioJornadasNew)
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_NOVO)
        End If
    End Sub
    Private Sub txDRSemanal_Change() Handles txDRSemanal.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub
    Private Sub txCodHorario_Change() Handles txCodHorario.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub


    Private Sub txDRSemanal_KeyPress(ByRef KeyAscii As Short) Handles txDRSemanal.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txInterJornada_Change() Handles txInterJornada.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    Private Sub txInterJornada_KeyPress(ByRef KeyAscii As Short) Handles txInterJornada.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txValorDSR_Change() Handles txValorDSR.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    ''' <summary>
    ''' Reformats a non-empty value to two decimals when the field loses focus; an empty field is
    ''' left empty.
    ''' </summary>
    Private Sub txValorDSR_LostFocus() Handles txValorDSR.LostFocus
        If txValorDSR.Text <> "" Then

            txValorDSR.Text = VBLibrary.VB6Methods.Format6(txValorDSR.Text, "#0.00", 0, 0)

        End If
    End Sub

    Private Sub chkHorCargaReduzida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHorCargaReduzida.CheckedChanged
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121") 'liga o botao grava
        End If
    End Sub

    ''' <summary>
    ''' Dispatches toolbar buttons by key; each action except SAI and CANCELA first checks the
    ''' matching privilege and returns silently if it is missing. Any runtime error is reported and
    ''' the pointer restored at Trata_Fim.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then Exit Sub
                ' Clears the screen before the include flag is set and before the code controls
                ' are enabled again.
                sLimpaTela()
                fInclusao = True
                cmdCodHorario.Enabled = True
                txCodHorario.Enabled = True
                cmdJornadas.Enabled = False
                cmdCiclos.Enabled = False
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
                SSTab1.Tab = 1
                CRTBAR1.CR_SetBarra("2222121")
            ' Editing does not reload; it works on whatever sCarregaObjeto last put on screen,
            ' with the code locked.
            Case "EDITA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                fInclusao = False
                cmdCodHorario.Enabled = False
                txCodHorario.Enabled = False
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.Tab = 1
                CRTBAR1.CR_SetBarra("2212121")
            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                ' Deletion needs only company and code, so a fresh object carries just those two
                ' before Exclui; the action is audited and the screen reset.
                If CR77Lib.oErr.CR_Msg(12, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão") = MsgBoxResult.Yes Then
                    oHorario = New o77Horario
                    oHorario.CodEmpHorario = CR77Lib.P_EmpHorar
                    oHorario.CodHorario = txCodHorario.Text
                    oCadJor.Exclui(oHorario)
                    CR77Lib.oAudit.CR_Registra("Cad. Horários/Exclusão/Horário: " & txCodHorario.Text)
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_NOVO)
                End If
            Case "SALVA"
                ' Saving requires the change privilege for both include and edit.
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                If Trim(txCodHorario.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(13, 16, "Crítica")
                    Exit Sub
                End If
                If fInclusao Then
                    ' Duplicate check for new records: if Carrega finds the code, message 45 is
                    ' shown and nothing is saved; this also leaves oCadJor holding that lookup.
                    oCadJor.Carrega(CR77Lib.P_EmpHorar, Trim(txCodHorario.Text), "")
                    If Not oCadJor.Horarios Is Nothing Then
                        CR77Lib.oErr.CR_Msg(45, 16, "Crítica")
                        Exit Sub
                    End If
                End If
                oHorario = New o77Horario
                With oHorario
                    .CodEmpHorario = CR77Lib.P_EmpHorar
                    .CodHorario = Trim(txCodHorario.Text)
                    .TurnoUnico = chkTurnoUnico.Value
                    ' Val reads only a dot as the decimal separator, so the comma typed in the box
                    ' is swapped first, e.g. "8,48" becomes 8.48 before ConvQH2Inteiro stores it
                    ' as an integer.
                    .CHDiaria = oCadJor.ConvQH2Inteiro(Val(Replace(txCHDia.Text, ",", ".")), False)
                    .RepousoSemanal = oCadJor.ConvQH2Inteiro(Val(Replace(txDRSemanal.Text, ",", ".")), False)
                    .TipoCiclo = cbTipoCiclo.ListIndex
                    .DiaSemanaInicioCiclo = cbDiaSemana.ListIndex
                    .Compensatoria = chkCompensatoria.Value
                    .Interjornada = oCadJor.ConvQH2Inteiro(Val(Replace(txInterJornada.Text, ",", ".")), False)
                    .IntervPreAssinalado = chkIntervPreAssinalado.Value
                    ' The CJEF code is read back from the label text; a blank label gives 0.
                    .CodigoCJEF = Val(lblCodCJEF.Caption)
                    .ValorDSR = Val(Replace(txValorDSR.Text, ",", "."))
                    .IntervaloAdicional = chkIntervaloAdicional.Value
                    .DescontaIntervaloTunico = chkDescontaIntervaloTunico.Value
                    .MudaFlexFixo = chkMudaFlexFixo.Value
                    .HorarCargaReduzida = IIf(chkHorCargaReduzida.Checked, 1, 0)
                End With
                If fInclusao Then
                    oCadJor.Inclui(oHorario)
                Else
                    oCadJor.Edita(oHorario)
                End If
                ' The audit line records include or edit by the same flag that chose Inclui or
                ' Edita.
                CR77Lib.oAudit.CR_Registra("Cad. Horários/" & If(fInclusao, "Inclusão", "Edição") & "/Horário: " & txCodHorario.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TB_NOVO)
            ' Returns to the list: closes the edit tab, clears the controls, reloads the grid and
            ' disables the buttons that need a loaded schedule.
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222221")
                fInclusao = False
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                sLimpaTela()
                sCarregaGrade()
                cmdJornadas.Enabled = False
                cmdCiclos.Enabled = False
            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
                sImprime()
        End Select

Trata_Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Trata_Fim
    End Sub
End Class
