''' <summary>
''' A form that prints the schedule composition report through a report manager object. Loading the
''' form creates that manager and sets its preview. The toolbar's print button then logs on, filters
''' by company, and also by schedule unless the first option is chosen, before running the report.
''' </summary>
Friend Class f76HorComposicaoImp
    Inherits VBLibrary.VB6Form
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Private Sub sImprime()

        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Index 0 of optOpc is optOpc_001, the first element passed when the array is built.
        ' Choosing it prints every schedule of the company.
        If optOpc(0).Value Then
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "'"

        Else
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "' and " & "{RGL_HORARIO.CodHorario} = '" & P_horCodHorario & "'"
        End If

        ' Doubling single quotes keeps a company name such as O'Neil from ending the quoted
        ' formula text early.
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
        Report1.ReportFileName = CR_f76MontaNomeExterno("raHrrb", False, 0)

        ' A False result is shown using the manager's own error code and message, not Err.
        If Not Report1.Action(1) Then
            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbOKOnly + vbCritical, "Impressão", 0)
        End If

Sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, vbOKOnly + vbCritical, "Impressão", 0)
        ' Resuming at Sai puts the mouse pointer back after any error.
        Resume Sai

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Call sImprime()

            ' Toolbar keys other than SAI and IMPRIME are ignored.
            Case Else

        End Select
        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, vbOKOnly + vbCritical, "Operação", 0)

    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Call CR_s76CenterForm(Me)

        Call Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

        Call CRTBAR1.CR_SetBarra("0000001")

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, "Composição do Horário")


        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()

        Me.ObjectIsInitializing = True

        InitializeComponent()

        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})

        Me.ObjectIsInitializing = False
    End Sub
End Class
