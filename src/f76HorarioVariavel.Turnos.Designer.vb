Imports VBLibrary

Partial Class f76HorarioVariavel
    Inherits VBLibrary.VB6Form
#Disable Warning BC2001 ' File contains source character(s) that cannot be represented...
    Public WithEvents frEdicao As VB6Frame
    Public WithEvents Frame15 As VB6Frame
    Public WithEvents opTpIntervaloAdc0_001 As VB6OptionButton
    Public WithEvents opTpIntervaloAdc0_000 As VB6OptionButton
    Public WithEvents Frame14 As VB6Frame
    Public WithEvents txESdurJornada As VB6TextBox
    Public WithEvents txHorasDia As VB6TextBox
    Public WithEvents Label35 As VB6Label
    Public WithEvents Label37 As VB6Label
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label36 As VB6Label
    Public WithEvents Frame13 As VB6Frame
    Public WithEvents txeHoraFimT2 As VB6MaskEdBox
    Public WithEvents txeHoraInicT2 As VB6MaskEdBox
    Public WithEvents Label4 As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents Frame12 As VB6Frame
    Public WithEvents txeHoraFimT1 As VB6MaskEdBox
    Public WithEvents txeHoraInicT1 As VB6MaskEdBox
    Public WithEvents Label2 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents Frame8 As VB6Frame
    Public WithEvents opTpIntervaloAdc4_000 As VB6OptionButton
    Public WithEvents opTpIntervaloAdc4_001 As VB6OptionButton
    Public WithEvents txESTpIntervVariavelDurAdc4 As VB6TextBox
    Public WithEvents txeESTpIntervFx4Fim As VB6MaskEdBox
    Public WithEvents txeESTpIntervFx4Ini As VB6MaskEdBox
    Public WithEvents Label20 As VB6Label
    Public WithEvents Label19 As VB6Label
    Public WithEvents Label22 As VB6Label
    Public WithEvents Frame7 As VB6Frame
    Public WithEvents opTpIntervaloAdc3_000 As VB6OptionButton
    Public WithEvents opTpIntervaloAdc3_001 As VB6OptionButton
    Public WithEvents txESTpIntervVariavelDurAdc3 As VB6TextBox
    Public WithEvents txeESTpIntervFx3Fim As VB6MaskEdBox
    Public WithEvents txeESTpIntervFx3Ini As VB6MaskEdBox
    Public WithEvents Label18 As VB6Label
    Public WithEvents Label17 As VB6Label
    Public WithEvents Label21 As VB6Label
    Public WithEvents Frame6 As VB6Frame
    Public WithEvents opTpIntervaloAdc2_000 As VB6OptionButton
    Public WithEvents opTpIntervaloAdc2_001 As VB6OptionButton
    Public WithEvents txESTpIntervVariavelDurAdc2 As VB6TextBox
    Public WithEvents txeESTpIntervFx2Fim As VB6MaskEdBox
    Public WithEvents txeESTpIntervFx2Ini As VB6MaskEdBox
    Public WithEvents Label16 As VB6Label
    Public WithEvents Label15 As VB6Label
    Public WithEvents Label14 As VB6Label
    Public WithEvents Frame5 As VB6Frame
#Enable Warning BC2001 ' File contains source character(s) that cannot be represented...
End Class
