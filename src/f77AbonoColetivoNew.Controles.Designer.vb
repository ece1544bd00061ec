Imports VBLibrary

Partial Class f77AbonoColetivoNew
    Inherits VB6Form
#Region "Código gerado pelo Windows Form Designer"
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents txCompetencia As VB6MaskEdBox
    Public WithEvents txDataFinal As VB6MaskEdBox
    Public WithEvents txDataInicial As VB6MaskEdBox
    Public WithEvents lblPeriodo As VB6Label
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label7 As VB6Label
    Public WithEvents Frame5 As VB6Frame
    Public WithEvents MskHora As VB6MaskEdBox
    Public WithEvents Label4 As VB6Label
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents List1 As VB6CheckedListBox
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstFilial As VB6ListBox
    Public WithEvents Command5 As VB6CommandButton
    Public WithEvents Command6 As VB6CommandButton
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca As VB6CommandButton
    Public WithEvents cmdMarca As VB6CommandButton
    Public WithEvents chkDesabilitadas As VB6CheckBox
    Public WithEvents lstLotacao As VB6ListBox
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents LstCargo As VB6ListBox
    Public WithEvents Command1 As VB6CommandButton
    Public WithEvents Command2 As VB6CommandButton
    Public WithEvents Check1 As VB6CheckBox
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents opOrdem_001 As VB6OptionButton
    Public WithEvents opOrdem_000 As VB6OptionButton
    Public WithEvents ListColab As VB6CheckedListBox
    Public WithEvents Command3 As VB6CommandButton
    Public WithEvents Command4 As VB6CommandButton
    Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents ListMarcacao As VB6ListBox
    Public WithEvents chkSubstitui As VB6CheckBox
    Public WithEvents cmdPListOcor As VB6CommandButton
    Public WithEvents txValorAbono As VB6TextBox
    Public WithEvents cmdJustificativa As VB6CommandButton
    Public WithEvents cmdSalva As VB6CommandButton
    Public WithEvents cmdSelTodas As VB6CommandButton
    Public WithEvents cmdDesmTodas As VB6CommandButton
    Public WithEvents lblOAbDescricao As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents lblCodOA As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents Label9 As VB6Label
    Public WithEvents lblJustificativa As VB6Label
    Public WithEvents picTitulo As VB6PictureBox
    Public WithEvents lblSubtitulo As VB6Label
    Public WithEvents Imprita As VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblNomeUser As VB6Label
    Public WithEvents lstTipoPes As VB6ListBox
    Public WithEvents lblCarregando As VB6Label
#End Region
End Class
