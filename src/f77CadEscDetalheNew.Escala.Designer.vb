Partial Class f77CadEscDetalheNew
#Region "Windows Form Designer generated code "
	Inherits VBLibrary.VB6Form
	Public WithEvents Frame4 As VBLibrary.VB6Frame
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents lblEscala As VBLibrary.VB6Label
	Public WithEvents lblPeriodo As VBLibrary.VB6Label
	Public WithEvents lblLotacao As VBLibrary.VB6Label
	Public WithEvents Frame6 As VBLibrary.VB6Frame
	Public WithEvents GridHorario As VBLibrary.VB6MSFlexGrid
	Public WithEvents frEscala As VBLibrary.VB6Frame
	Public WithEvents cmdCracha As VBLibrary.VB6CommandButton
	Public WithEvents txCracha As VBLibrary.VB6TextBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
#End Region 
End Class
