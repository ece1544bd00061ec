' Lets the user choose a competence, a date period and filters (branch, lotação, person type, and
' a badge or registration range), then runs the time-mark processing through o77Processamento
' while showing progress. The branch, lotação, person-type and grouping values live in form fields
' that the lookup controls' Resposta events fill. The registration pick list and cmdProcessa_Click
' read those fields later. Form_Load must give every lookup control a database class and
' connection first, then fills the competence, whose LostFocus handler derives the period and date
' boxes. IndCracha records which badge box a lookup started from, so the selection event can fill
' the right one.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class f77ProcessaMarcacao
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Report1 is only handed to the preview-size setup in Form_Load; printing from the toolbar
	''' goes no further than a privilege check.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Dim oResumo As CRResMgr80.CRGerenciadorResumos
    Private WithEvents fCadCracha As f77CadCracha
    Private WithEvents oProc As o77Processamento

	Dim oCadPes As New o77CadPessoa
	Dim oPessoa As o77PessoaPto
	Dim Oper As New o77Periodo
    Dim sUsrPrivInd As String = ""
	Dim fLoading As Boolean

    ''' <summary>
    ''' iNroFilial stays 0 while no branch is selected, and cmdPlist_Click refuses to open the
    ''' registration list in that state.
    ''' </summary>
    Dim iNroFilial As Short
    Dim sCodLotacao As String = ""
    Dim sCodPessoa As String = ""
    ''' <summary>
    ''' The grouping code comes trimmed from the person-type control and feeds both the pick list
    ''' and the processing object.
    ''' </summary>
    Dim sCdAgrMatr As String = ""
    ''' <summary>
    ''' IndCracha is 0 when the lookup was started for the initial badge and any other value for the
    ''' final one.
    ''' </summary>
    Dim IndCracha As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' cmdProcessa_Click has no Handles clause, so it is attached here and runs only through
        ' this AddHandler.
        AddHandler cmdProcessa.Click, AddressOf cmdProcessa_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdBuscaCracha = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdBuscaCracha_000, cmdBuscaCracha_001})
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_000, cmdPlist_001})
        MyBase.ObjectIsInitializing = False
    End Sub
	
	Private Sub sMontaPeriodo()
		
		' A competence that fails validation shows message 535 and returns focus without touching
		' Oper, so the period label keeps its previous value.
		If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> CRLib80.crEnumValCompetencia.OK Then
			Call CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			txCompetencia.SetFocus()
			Exit Sub
		End If
		
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) <> "" Then
            With Oper
                ' Oper derives the start and end dates from the competence and the configured
                ' closing day; the callers then copy them into the date boxes.
                .Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), L_LIB.oRegParam.DiaFechamPonto)
                lblPeriodo.Caption = .DataInicio & " / " & .DataTermino
            End With
        End If
	End Sub
	
	Private Function TemOcorrenciaSemRubrica() As Boolean
		
		' Each call builds a fresh object bound to the current session's database class and
		' connection, so nothing is cached between runs.
		Dim oLib As New o77CadOcorrenciaNew
        oLib.BDClasse = CR77LibLogin.HSIS.BDClasse
		
		Call CR77LibLogin.SetaConexao(oLib.BDConexao)
		
		TemOcorrenciaSemRubrica = oLib.TemOcorrenciaSemRubrica()
		
	End Function
	
    ''' <summary>
    ''' Undoing typed entries disables reprocessing of typed allowances, so processing never
    ''' receives both as checked.
    ''' </summary>
    Private Sub chkDesfazerDigitadas_Click() Handles chkDesfazerDigitadas.Click
        If chkDesfazerDigitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            chkReprocDigAbon.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkReprocDigAbon.Enabled = False
        Else
            chkReprocDigAbon.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The registration and badge ranges exclude each other: switching clears the other range's
    ''' boxes, and cmdProcessa_Click then sends 0 for the cleared registrations or "0" for the
    ''' cleared badges.
    ''' </summary>
    Sub chkPorMatricula_Click() Handles chkPorMatricula.Click
        If chkPorMatricula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            frMatriculas.Enabled = True
            Label9.Enabled = True
            Label10.Enabled = True
            Label11.Enabled = True
            frCrachas.Enabled = False
            txCrachaI.Text = ""
            txCrachaF.Text = ""
            txMatrI.SetFocus()
        Else
            frMatriculas.Enabled = False
            Label9.Enabled = False
            Label10.Enabled = False
            Label11.Enabled = False
            frCrachas.Enabled = True
            txMatrI.Text = ""
            txMatrF.Text = ""
            ' Focus moves only when FrameProcessamento is enabled, because SetFocus on a control
            ' inside a disabled container can fail.
            If FrameProcessamento.Enabled Then txCrachaI.SetFocus()
        End If
    End Sub

    Private Sub cmdBuscaCracha_Click(ByRef Index As Short)
        ' Stored so fCadCracha_Selecao can tell which badge box the chosen badge belongs in.
        IndCracha = Index
        fCadCracha.txCracha.Text = txCrachaI.Text
        fCadCracha.Exibe(True, 0)
    End Sub

    Private Sub cmdPlist_Click(ByRef Index As Short)
        On Error GoTo ErrorHandler

        ' A branch must be chosen first, because the list is scoped by branch and grouping code.
        If iNroFilial = 0 Then
            Call CR77Lib.oErr.CR_Msg(132, 16, "Matrículas")
            GoTo Saida
        End If

        With PL1
            ' The index travels with the list and returns in PL1_Change, which uses it to choose
            ' between the initial and final registration box.
            .Indice = Index
            .Titulo = "Matrículas"
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .NroFilial = iNroFilial
            .CodAgrupMatriculas = sCdAgrMatr
            .Tipo = CRPLst80.crEnumTipoPickList.crPLModoLetras
            .UserID = CR77LibLogin.HSIS.UsrNome
            .UserGrupo = CR77LibLogin.HSIS.UsrNivel
            .PermiteSelecao = True
            .Sql = "MATRICULA_EXTERNA"
            .ModoSituacao = CRPLst80.crEnumPLModoSituacao.crEnumPLModoSitTodos
            ' When P_InsNumMatr is 1, 0 goes as the second argument instead of the branch number,
            ' while the third argument always carries the branch.
            .MatrInicial = CR77Lib.oModObj.CR_fGetMatrInicial(CR77LibLogin.HSIS.CodEmpresa, If(CR77Lib.P_InsNumMatr = 1, 0, iNroFilial), iNroFilial, sCdAgrMatr, 0, False)
            .Ativa()
        End With

Saida:
        On Error GoTo 0
        Exit Sub

ErrorHandler:
        Call CR77Lib.oErr.CR_Handler(Err.Number, Err.Source, Err.Description, "cmdPlist_Click", Me.Name)
        GoTo Saida
    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click
        txDataInicial.Text = CRDater1.Data
    End Sub

    Private Sub CRDater2_Click() Handles CRDater2.Click
        txDataFinal.Text = CRDater2.Data
    End Sub

    Private Sub CRFILIAL1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short) Handles CRFILIAL1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
    End Sub

	Private Sub CRFILIAL1_Resposta(ByVal pModo As Boolean) Handles CRFILIAL1.Resposta
        If pModo Then
            ' pModo False means no valid branch, so the field drops to 0 instead of keeping a
            ' stale number.
            iNroFilial = CRFILIAL1.CR_NroFilial
        Else
            iNroFilial = 0
        End If
    End Sub

    Private Sub CRLOT1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short) Handles CRLOT1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
    End Sub

    Private Sub CRLOT1_Resposta(ByVal pModo As Boolean) Handles CRLOT1.Resposta
        If pModo Then
            sCodLotacao = CRLOT1.CR_CodLotacao
        Else
            sCodLotacao = ""
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo ErrorHandler
        ' Only "SAI" and "IMPRIME" are handled. Any error jumps to the handler, and Saida then
        ' restores the arrow pointer.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                If CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivRe, 0) = False Then Exit Sub
                VBLibrary.VB6Methods.DoEvents6()
        End Select

Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

ErrorHandler:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Saida
    End Sub

    ' Processa a competência para a faixa de crachás ou de matrículas (com a filial, o tipo de
    ' pessoa e a lotação escolhidos), como f77ProcessaMarcacaoNew faz com os seus filtros.
    Private Sub cmdProcessa_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo Trata
        ' Validated again here because the user can start processing without the competence losing
        ' focus.
        If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)) <> CRLib80.crEnumValCompetencia.OK Then
            Call CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            Exit Sub
        End If
        ' Processing is refused while any occurrence without a rubric awaits validation.
        If TemOcorrenciaSemRubrica() Then
            VBLibrary.VB6Methods.MsgBox6("Existem ocorrências sem rubrica pendentes de validação: o processamento não pode ser feito.", MsgBoxStyle.Critical, "Processamento")
            Exit Sub
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        oProc = New o77Processamento
        With oProc
            .BDClasse = HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
            .Parametros = L_LIB.oRegParam
            .CodEmpresa = HSIS.CodEmpresa
            .DataInicio = txDataInicial.FormattedText
            .DataTermino = txDataFinal.FormattedText
            ' A faixa de crachás é comparada com zero: sem crachá vai "0" (todos).
            .CrachaInicial = If(Trim(txCrachaI.Text) = "", "0", Trim(txCrachaI.Text))
            .CrachaFinal = If(Trim(txCrachaF.Text) = "", "0", Trim(txCrachaF.Text))
            ' Val turns a blank box into 0 and reads only leading digits, so "12a" becomes 12.
            .MatriculaInicial = Val(txMatrI.Text)
            .MatriculaFinal = Val(txMatrF.Text)
            .NroFilial = iNroFilial
            .CodAgrupMatricula = sCdAgrMatr
            .CodLotacao = sCodLotacao
            ' The check boxes pass their numeric state: 0 unchecked, 1 checked.
            .DesfazAbonos = chkDesfazerAbonos.Value
            .DesfazDigitadas = chkDesfazerDigitadas.Value
            .ProcDesconsideradas = chkDesconsideradas.Value
            .ProcDigitadasAbono = chkReprocDigAbon.Value
            .ProcessaReg(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        End With
Fim:
        ' Reached on success and after any error, so the progress display is closed, the
        ' processing object released and the pointer reset either way.
        CR77Lib.oProgresso.CR_Termina()
        oProc = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata:
        CR77Lib.CR_s77ExibeMsg(Err, "Processamento")
        Resume Fim
    End Sub

    Private Sub CRTPES1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short) Handles CRTPES1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
    End Sub

	
	Private Sub CRTPES1_Resposta(ByVal pModo As Boolean) Handles CRTPES1.Resposta
        ' pModo is ignored: the type and trimmed grouping code are copied whether or not the
        ' control reports a selection.
        sCodPessoa = CRTPES1.CR_CodTipoPessoa
        sCdAgrMatr = Trim(CRTPES1.CR_CodAgrupMatr)
    End Sub
	
    Private Sub fCadCracha_Selecao(ByVal oCracha As o77Cracha) Handles fCadCracha.Selecao

        ' For example, a lookup started with IndCracha 1 writes the chosen code into txCrachaF.
        If IndCracha = 0 Then
            txCrachaI.Text = oCracha.Codigo
        Else
            txCrachaF.Text = oCracha.Codigo
        End If

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call CR77Lib.CR_s77SetLeftPos(Me, 0)
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        ' This privilege key is what the "IMPRIME" toolbar button checks.
        sUsrPrivInd = L_LIB.A_Priv.PROCESSAM

        fCadCracha = New f77CadCracha

        CRTBAR1.CR_SetBarra("0000000")

        lblDiaPonto.Caption = CStr(L_LIB.oRegParam.DiaFechamPonto)
        lblRubFaltas.Caption = CStr(L_LIB.oRegParam.RubricaContFaltas)

        ' MaxLength is changed only for a positive digit count; 0 or less leaves the designer
        ' limits.
        If L_LIB.oRegParam.CrachaNumDigitos > 0 Then txCrachaI.MaxLength = L_LIB.oRegParam.CrachaNumDigitos : txCrachaF.MaxLength = L_LIB.oRegParam.CrachaNumDigitos

        With CRFILIAL1
            .CR_DBClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.CR_DBConexao)
            .CR_CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CR_UsrNome = CR77LibLogin.HSIS.UsrNome
            .CR_UsrNivel = CR77LibLogin.HSIS.UsrNivel
            .CR_IncluiMsgSelecao = True
            .CR_Carrega()
        End With

        With CRLOT1
            .CR_DBClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.CR_DBConexao)
            .CR_CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CR_IncluiMsgSelecao = True
            .CR_UsrID = CR77LibLogin.HSIS.UsrNome
            .CR_UsrNivel = CR77LibLogin.HSIS.UsrNivel
            .CR_Inicializa()
        End With

        With CRTPES1
            .CR_DBClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.CR_DBConexao)
            .CR_CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CR_IncluiTODAS = False
            .CR_CodTpPessoaDefault = CR77LibLogin.HSIS.TipoPessoaPadrao
            .CR_Carrega()
        End With

        With oCadPes
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.DBConexao)
        End With

        ' With no initial badge, the form starts in registration mode.
        If txCrachaI.Text = "" Then
            chkPorMatricula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        End If

        ' The mask puts a slash after the fourth character, so "123456" becomes "1234/56". The
        ' LostFocus handler is then called directly to fill the period and date boxes.
        txCompetencia.Text = VBLibrary.VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)
        txCompetencia_LostFocus()
    End Sub

	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Errors are ignored so that saving the position cannot stop the form from closing.
        On Error Resume Next

        CR77Lib.CR_s77SetLeftPos(Me, 1)

        Oper = Nothing
    End Sub
	
    Private Sub oProc_Progresso(ByVal Matricula As Integer, ByVal Empresa As String, ByVal Percent As Short) Handles oProc.Progresso
        ' Shows the company and registration reached so far. A True return sets Interrompe to 1 on
        ' the running object, and DoEvents6 lets the UI process pending messages.
        If CR77Lib.oProgresso.CR_SetProgresso("Empresa: " & Empresa & "  Matricula: " & Matricula, Percent) Then
            oProc.Interrompe = 1
            VBLibrary.VB6Methods.DoEvents6()
        End If

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A False status leaves both registration boxes unchanged.
        If Status Then
            If Indice = 0 Then
                txMatrI.Text = CStr(PL1.Retorno1)
            Else
                txMatrF.Text = CStr(PL1.Retorno1)
            End If
        End If
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
    End Sub


    Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress
        ' Enter (13) recalculates the period without leaving the field.
        If KeyAscii = 13 Then
            sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
        End If
    End Sub

    Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
        ' An empty competence clears the label and both dates instead of computing a period.
        If txCompetencia.Text <> "" Then
            sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
        Else
            lblPeriodo.Caption = ""
            txDataInicial.Text = ""
            txDataFinal.Text = ""
        End If
    End Sub

    Private Sub txCrachaF_GotFocus() Handles txCrachaF.GotFocus
        ' Selects the whole text on entry so typing replaces it; errors from the selection calls
        ' are ignored.
        On Error Resume Next
        With txCrachaF
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
    End Sub

    Private Sub txCrachaI_GotFocus() Handles txCrachaI.GotFocus
        On Error Resume Next
        With txCrachaI
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
    End Sub

    Private Sub txMatrI_GotFocus() Handles txMatrI.GotFocus
        On Error Resume Next
        With txMatrI
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
    End Sub

    Private Sub txMatrF_GotFocus() Handles txMatrF.GotFocus
        On Error Resume Next
        With txMatrF
            .SelStart = 0
            .SelLength = VBLibrary.VB6Methods.Len6(.Text)
        End With
    End Sub
End Class
