Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
		Public WithEvents txHoraDesconsiderada_008 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_007 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_006 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_005 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_004 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_003 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_002 As VB6MaskEdBox
		Public WithEvents txHoraDesconsiderada_001 As VB6MaskEdBox
        Public WithEvents cmdDesconsidera As VB6CommandButton
		Public WithEvents Frame4 As VB6Frame
		Public WithEvents OpDia_002 As VB6OptionButton
		Public WithEvents OpDia_000 As VB6OptionButton
		Public WithEvents OpDia_001 As VB6OptionButton
        Public WithEvents OpDesconsidera_001 As VB6CheckBox
		Public WithEvents OpDesconsidera_002 As VB6CheckBox
		Public WithEvents OpDesconsidera_003 As VB6CheckBox
		Public WithEvents OpDesconsidera_004 As VB6CheckBox
		Public WithEvents OpDesconsidera_005 As VB6CheckBox
		Public WithEvents OpDesconsidera_006 As VB6CheckBox
		Public WithEvents OpDesconsidera_007 As VB6CheckBox
		Public WithEvents OpDesconsidera_008 As VB6CheckBox
		Public WithEvents OpDesconsidera_009 As VB6CheckBox
		Public WithEvents OpDesconsidera_010 As VB6CheckBox
		Public WithEvents OpDesconsidera_011 As VB6CheckBox
        Public WithEvents OpDesconsidera_012 As VB6CheckBox
        Public WithEvents SSTab2_TabPage2 As System.Windows.Forms.TabPage
		Public WithEvents Label48 As VB6Label
		Public WithEvents Label49 As VB6Label
		Public WithEvents Label50 As VB6Label
		Public WithEvents Label51 As VB6Label
		Public WithEvents Label52 As VB6Label
		Public WithEvents Label53 As VB6Label
		Public WithEvents Label54 As VB6Label
		Public WithEvents Label55 As VB6Label
		Public WithEvents Label56 As VB6Label
		Public WithEvents Label57 As VB6Label
		Public WithEvents Label58 As VB6Label
		Public WithEvents Label59 As VB6Label
		Public WithEvents txHoraAjuste_012 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_011 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_010 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_009 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_008 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_007 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_006 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_005 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_004 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_003 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_002 As VB6MaskEdBox
		Public WithEvents txHoraAjuste_001 As VB6MaskEdBox
        Public WithEvents Frame1 As VB6Frame
		Public WithEvents OpDiaAjuste_001 As VB6OptionButton
		Public WithEvents OpDiaAjuste_000 As VB6OptionButton
        Public WithEvents cmdAjuste As VB6CommandButton
        Public WithEvents opAjuste_001 As VB6OptionButton
		Public WithEvents opAjuste_002 As VB6OptionButton
		Public WithEvents opAjuste_003 As VB6OptionButton
		Public WithEvents opAjuste_004 As VB6OptionButton
		Public WithEvents opAjuste_005 As VB6OptionButton
		Public WithEvents opAjuste_006 As VB6OptionButton
		Public WithEvents opAjuste_007 As VB6OptionButton
		Public WithEvents opAjuste_008 As VB6OptionButton
		Public WithEvents opAjuste_009 As VB6OptionButton
		Public WithEvents opAjuste_010 As VB6OptionButton
		Public WithEvents opAjuste_011 As VB6OptionButton
        Public WithEvents opAjuste_012 As VB6OptionButton
        Public WithEvents lblNomeUser As VB6Label
        Public WithEvents mnuAltHorario As System.Windows.Forms.ContextMenuStrip
        Public WithEvents mnuHorarioAlt_000 As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
