' A print dialog for a report, driven by its toolbar buttons. Loading centers the form, sets the
' toolbar and creates a report manager with preview settings. Print logs on, sets the filter and
' company-name formulas, resolves the report file and runs it.
Imports VBLibrary

Partial Friend Class f77MarcacaoImprime
	Inherits VB6Form

	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_001, optOpc_000})
		Me.ObjectIsInitializing = False
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		Dim cSF As Short
		On Error GoTo Trata_Erro
		Select Case Button.Key
			Case "SAI" : VB6Methods.Unload6(Me) : Exit Sub
			Case "IMPRIME"
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				' Clearing first keeps a filter from an earlier run out of this one.
				Report1.SelectionFormula = ""
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                If optOpc(1).Value Then Report1.SelectionFormula = "{MATRICULAEXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
                ' Doubled apostrophes keep a quote in the company name from ending the formula's
                ' string.
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptomarcacoes", False, 0)
                If Report1.Action(1) = False Then
                    cSF = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
		End Select
Trata_Fim:
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub

' Any runtime error is shown, then control resumes at Trata_Fim so the cursor is restored.
Trata_Erro: 
		cSF = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Trata_Fim

	End Sub

	Private Sub Form_Load() Handles MyBase.Load

		CR77Lib.setaHelpContextID(Me)
		CR77LibView.CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Relação de Características")
        optOpc(1).Enabled = False
	End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub


End Class
