Partial Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents Frame14 As VBLibrary.VB6Frame
	Public WithEvents txESdurJornada As VBLibrary.VB6TextBox
	Public WithEvents txHorasDia As VBLibrary.VB6TextBox
	Public WithEvents Label35 As VBLibrary.VB6Label
	Public WithEvents Label37 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label36 As VBLibrary.VB6Label
	Public WithEvents Frame13 As VBLibrary.VB6Frame
	Public WithEvents txeHoraFimT2 As VBLibrary.VB6MaskEdBox
	Public WithEvents txeHoraInicT2 As VBLibrary.VB6MaskEdBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Frame12 As VBLibrary.VB6Frame
	Public WithEvents txeHoraFimT1 As VBLibrary.VB6MaskEdBox
	Public WithEvents txeHoraInicT1 As VBLibrary.VB6MaskEdBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents SSTab1 As VBLibrary.VB6SSTab
	Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents Frame8 As VBLibrary.VB6Frame
	Public WithEvents opTpIntervaloAdc4_000 As VBLibrary.VB6OptionButton
	Public WithEvents opTpIntervaloAdc4_001 As VBLibrary.VB6OptionButton
	Public WithEvents txESTpIntervVariavelDurAdc4 As VBLibrary.VB6TextBox
	Public WithEvents txeESTpIntervFx4Fim As VBLibrary.VB6MaskEdBox
	Public WithEvents txeESTpIntervFx4Ini As VBLibrary.VB6MaskEdBox
	Public WithEvents Label20 As VBLibrary.VB6Label
	Public WithEvents Label19 As VBLibrary.VB6Label
	Public WithEvents Label22 As VBLibrary.VB6Label
	Public WithEvents Frame7 As VBLibrary.VB6Frame
	Public WithEvents opTpIntervaloAdc3_000 As VBLibrary.VB6OptionButton
	Public WithEvents opTpIntervaloAdc3_001 As VBLibrary.VB6OptionButton
	Public WithEvents txESTpIntervVariavelDurAdc3 As VBLibrary.VB6TextBox
	Public WithEvents txeESTpIntervFx3Fim As VBLibrary.VB6MaskEdBox
	Public WithEvents txeESTpIntervFx3Ini As VBLibrary.VB6MaskEdBox
	Public WithEvents Label18 As VBLibrary.VB6Label
	Public WithEvents Label17 As VBLibrary.VB6Label
	Public WithEvents Label21 As VBLibrary.VB6Label
	Public WithEvents Frame6 As VBLibrary.VB6Frame
	Public WithEvents opTpIntervaloAdc2_000 As VBLibrary.VB6OptionButton
	Public WithEvents opTpIntervaloAdc2_001 As VBLibrary.VB6OptionButton
	Public WithEvents txESTpIntervVariavelDurAdc2 As VBLibrary.VB6TextBox
	Public WithEvents txeESTpIntervFx2Fim As VBLibrary.VB6MaskEdBox
	Public WithEvents txeESTpIntervFx2Ini As VBLibrary.VB6MaskEdBox
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents Label14 As VBLibrary.VB6Label
	Public WithEvents Frame5 As VBLibrary.VB6Frame
	Public WithEvents txESTpIntervVariavelDurAdc1 As VBLibrary.VB6TextBox
	Public WithEvents opTpIntervaloAdc1_001 As VBLibrary.VB6OptionButton
	Public WithEvents opTpIntervaloAdc1_000 As VBLibrary.VB6OptionButton
#End Region 
End Class
