Partial Friend Class F77RelOcorrencias
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	Public WithEvents Command1 As VBLibrary.VB6CommandButton
	Public WithEvents Command2 As VBLibrary.VB6CommandButton
	Public WithEvents SSTab_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents Command6 As VBLibrary.VB6CommandButton
	Public WithEvents Command5 As VBLibrary.VB6CommandButton
	Public WithEvents LstEscala As VBLibrary.VB6ListBox
	Public WithEvents SSTab_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents Command8 As VBLibrary.VB6CommandButton
	Public WithEvents Command7 As VBLibrary.VB6CommandButton
	Public WithEvents LstCentroCusto As VBLibrary.VB6ListBox
	Public WithEvents SSTab_TabPage6 As System.Windows.Forms.TabPage
	Public WithEvents lstCliente As VBLibrary.VB6ListBox
	Public WithEvents Command10 As VBLibrary.VB6CommandButton
	Public WithEvents Command9 As VBLibrary.VB6CommandButton
	Public WithEvents frmMatr As VBLibrary.VB6Frame
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents frmCompet As VBLibrary.VB6Frame
    Public WithEvents CRDater2 As CRDater80.CRDater
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataInicial As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Friend WithEvents chkExportaXLS As System.Windows.Forms.CheckBox
#End Region 
End Class
