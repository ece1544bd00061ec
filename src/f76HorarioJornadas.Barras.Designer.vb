Partial Class f76HorarioJornadas
	Inherits VBLibrary.VB6Form
  
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Frame15 As VBLibrary.VB6Frame
    Public WithEvents opTpIntervaloAdc0_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc0_000 As VBLibrary.VB6OptionButton
    Public WithEvents lblmsg As VBLibrary.VB6Label
    Public WithEvents cmdVariavel As VBLibrary.VB6CommandButton
	Public WithEvents opTpIntervaloAdc0_002 As VBLibrary.VB6OptionButton
End Class
