Partial Friend Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"
    Public WithEvents txeESTpIntervFx1Fim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESTpIntervFx1Ini As VBLibrary.VB6MaskEdBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents Frame11 As VBLibrary.VB6Frame
    Public WithEvents opTpIntervaloAdc5_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc5_001 As VBLibrary.VB6OptionButton
    Public WithEvents txESTpIntervVariavelDurAdc5 As VBLibrary.VB6TextBox
    Public WithEvents txeESTpIntervFx5Fim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESTpIntervFx5Ini As VBLibrary.VB6MaskEdBox
    Public WithEvents Label34 As VBLibrary.VB6Label
    Public WithEvents Label33 As VBLibrary.VB6Label
    Public WithEvents Label32 As VBLibrary.VB6Label
    Public WithEvents Label31 As VBLibrary.VB6Label
    Public WithEvents Frame10 As VBLibrary.VB6Frame
    Public WithEvents txESTpIntervVariavelDurAdc6 As VBLibrary.VB6TextBox
    Public WithEvents opTpIntervaloAdc6_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc6_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeESTpIntervFx6Fim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESTpIntervFx6Ini As VBLibrary.VB6MaskEdBox
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents txESTpIntervVariavelDurAdc7 As VBLibrary.VB6TextBox
    Public WithEvents opTpIntervaloAdc7_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc7_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeESTpIntervFx7Fim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESTpIntervFx7Ini As VBLibrary.VB6MaskEdBox
    Public WithEvents Label27 As VBLibrary.VB6Label
    Public WithEvents Label26 As VBLibrary.VB6Label
    Public WithEvents Label25 As VBLibrary.VB6Label
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents txESTpIntervVariavelDurAdc8 As VBLibrary.VB6TextBox
    Public WithEvents opTpIntervaloAdc8_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc8_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeESTpIntervFx8Fim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeESTpIntervFx8Ini As VBLibrary.VB6MaskEdBox
    Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents opDiaDesc_001 As VBLibrary.VB6OptionButton
    Public WithEvents opDiaDesc_000 As VBLibrary.VB6OptionButton
    Public WithEvents cbDiaSem As VBLibrary.VB6ComboBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
#End Region
End Class
