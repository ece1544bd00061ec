' Prints a report of the variable-schedule workdays through a report manager. On load, the form is
' centred, its toolbar is configured, and the report manager's preview size and title are set. A
' toolbar click either closes the form or calls sImprime. sImprime logs on using shared connection
' settings, filters by company (and by the current schedule when the second option is chosen), and
' runs the report. Any error is shown through oErr.
Partial Friend Class f76HorJornadaImpVar
    Inherits VBLibrary.VB6Form
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Private Sub sImprime()
        Dim W_CR_Ret As Short
        On Error GoTo L1
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        ' The first option selects every schedule of company P_EmpHorar; any other choice also
        ' restricts the report to P_horCodHorario.
        If optOpc(0).Value = True Then
            'Selecao Padrao
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "'"
        Else
            'Selecao Corrente
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "' and {RGL_HORARIO.CodHorario} = '" & P_horCodHorario & "'"
        End If
        'Nome da Empresa
        Call Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
        Report1.ReportFileName = CR_f76MontaNomeExterno("raHrva", False, 0)
        ' A False result means the run failed, so the manager's own error code and message are
        ' displayed.
        If Report1.Action(1) = False Then
            W_CR_Ret = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", Nothing)
        End If
' Reached both normally and through Resume from L1, so the hourglass pointer is always reset.
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        W_CR_Ret = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", Nothing)
        Resume L0
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim W_CR_Ret As Short
        On Error GoTo L0
        ' Keys other than SAI and IMPRIME fall through and do nothing.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                ' Chamada do Relatório
                Call sImprime()
        End Select
        Exit Sub
L0:
        W_CR_Ret = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", Nothing)
End Sub
    Private Sub Form_Load() Handles MyBase.Load
	setaHelpContextID(Me)
        'Centra o Formulário
        Call CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        ' Replaces the instance created by the field initializer before its preview dimensions are
        ' set.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        ' Seta Dimensões do Relatório
        Call CR_s77SetRPreviewDim(Report1, "Jornadas do Horário Variável")
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Clearing the default instance makes the next access to this form create a fresh one.
        My.Forms.f76HorJornadaImpVar = Nothing
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
        Me.ObjectIsInitializing = False
    End Sub
End Class
