Option Strict Off
Option Explicit On

Partial Friend Class f77CriaHistorico
    Inherits VBLibrary.VB6Form

	Private sUsrPrivInd As String = ""

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
		AddHandler cmdCria.Click, AddressOf cmdCria_Click
		AddHandler cmdCriaSind.Click, AddressOf cmdCriaSind_Click
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo Trata_Erro

		Select Case Button.Key

			' Other toolbar keys do nothing.
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			
		End Select

Trata_Fim: 
		' Reached after normal exit and after any error, so the pointer always returns to the
		' arrow.
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Operação")
		Resume Trata_Fim
		
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		
		Call setaHelpContextID(Me)
		
		Me.Icon = CR77LibView.FMDI.Icon
		
		Call CR_s77SetLeftPos(Me, 0)
		
		sUsrPrivInd = L_LIB.A_Priv.GERAHISHOR
		
		Call CRTBAR1.CR_SetBarra("0")
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		' Errors are ignored so a failure here never stops the form from closing.
		On Error Resume Next
		
		Call CR_s77SetLeftPos(Me, 1)
		
	End Sub

End Class
