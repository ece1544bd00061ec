Partial Class f77ProcessaMarcacaoNew
    Inherits VBLibrary.VB6Form

	Public WithEvents FrameProcessamento As VBLibrary.VB6Frame
	Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
	Public WithEvents chkDesfazerAbonos As VBLibrary.VB6CheckBox
	Public WithEvents chkInterrompe As VBLibrary.VB6CheckBox
	Public WithEvents chkDesconsideradas As VBLibrary.VB6CheckBox
	Public WithEvents chkDesfazerDigitadas As VBLibrary.VB6CheckBox
	Public WithEvents CRDater2 As CRDater80.CRDater
	Public WithEvents CRDater1 As CRDater80.CRDater
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents txDataFinal As VBLibrary.VB6MaskEdBox
	Public WithEvents txDataInicial As VBLibrary.VB6MaskEdBox
	Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents lblPeriodo As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
	Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents chkReprocDigAbon As VBLibrary.VB6CheckBox
	Public WithEvents frmConsulta As VBLibrary.VB6Frame
	Public WithEvents cmdInicializa As VBLibrary.VB6CommandButton
	Public WithEvents TxNomeConsulta As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
	Public WithEvents TxCodConsulta As VBLibrary.VB6TextBox
	Public WithEvents cmdSalva As VBLibrary.VB6CommandButton
	Public WithEvents SSTab As VBLibrary.VB6SSTab
	Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lstFilial As VBLibrary.VB6ListBox
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents Command4 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstLotacao As VBLibrary.VB6ListBox
    Public WithEvents chkDesabilitadas As VBLibrary.VB6CheckBox
    Public WithEvents cmdMarca As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents LstCargo As VBLibrary.VB6ListBox
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents Command2 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Command6 As VBLibrary.VB6CommandButton
    Public WithEvents Command5 As VBLibrary.VB6CommandButton
    Public WithEvents LstEscala As VBLibrary.VB6ListBox
    Public WithEvents SSTab_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents LstSuperv As VBLibrary.VB6ListBox
    Public WithEvents Command9 As VBLibrary.VB6CommandButton
    Public WithEvents Command10 As VBLibrary.VB6CommandButton

End Class
