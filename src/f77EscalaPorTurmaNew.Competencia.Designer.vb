Partial Class f77EscalaPorTurmaNew
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	Public WithEvents txCodEscala As VBLibrary.VB6TextBox
	Public WithEvents Frame4 As VBLibrary.VB6Frame
	Public WithEvents lblDataTermino As VBLibrary.VB6Label
	Public WithEvents lblDataInicio As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label0 As VBLibrary.VB6Label
#End Region 
End Class
