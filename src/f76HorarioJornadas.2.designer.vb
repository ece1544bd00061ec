Partial Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    Public Overridable WithEvents frEdicao As VBLibrary.VB6Frame
	Public Overridable WithEvents Frame14 As VBLibrary.VB6Frame
	Public Overridable WithEvents txESdurJornada As VBLibrary.VB6TextBox
	Public Overridable WithEvents txHorasDia As VBLibrary.VB6TextBox
	Public Overridable WithEvents Label35 As VBLibrary.VB6Label
	Public Overridable WithEvents Label37 As VBLibrary.VB6Label
	Public Overridable WithEvents Label6 As VBLibrary.VB6Label
	Public Overridable WithEvents Label36 As VBLibrary.VB6Label
	Public Overridable WithEvents Frame13 As VBLibrary.VB6Frame
	Public Overridable WithEvents txeHoraFimT2 As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents txeHoraInicT2 As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents Label4 As VBLibrary.VB6Label
	Public Overridable WithEvents Label5 As VBLibrary.VB6Label
	Public Overridable WithEvents Frame12 As VBLibrary.VB6Frame
	Public Overridable WithEvents txeHoraFimT1 As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents txeHoraInicT1 As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents Label2 As VBLibrary.VB6Label
	Public Overridable WithEvents Label3 As VBLibrary.VB6Label
	Public Overridable WithEvents SSTab1 As VBLibrary.VB6SSTab
	Public Overridable WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public Overridable WithEvents Frame2 As VBLibrary.VB6Frame
	Public Overridable WithEvents Frame8 As VBLibrary.VB6Frame
	Public Overridable WithEvents opTpIntervaloAdc4_000 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents opTpIntervaloAdc4_001 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents txESTpIntervVariavelDurAdc4 As VBLibrary.VB6TextBox
	Public Overridable WithEvents txeESTpIntervFx4Fim As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents txeESTpIntervFx4Ini As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents Label20 As VBLibrary.VB6Label
	Public Overridable WithEvents Label19 As VBLibrary.VB6Label
	Public Overridable WithEvents Label22 As VBLibrary.VB6Label
	Public Overridable WithEvents Frame7 As VBLibrary.VB6Frame
	Public Overridable WithEvents opTpIntervaloAdc3_000 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents opTpIntervaloAdc3_001 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents txESTpIntervVariavelDurAdc3 As VBLibrary.VB6TextBox
	Public Overridable WithEvents txeESTpIntervFx3Fim As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents txeESTpIntervFx3Ini As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents Label18 As VBLibrary.VB6Label
	Public Overridable WithEvents Label17 As VBLibrary.VB6Label
	Public Overridable WithEvents Label21 As VBLibrary.VB6Label
	Public Overridable WithEvents Frame6 As VBLibrary.VB6Frame
	Public Overridable WithEvents opTpIntervaloAdc2_000 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents opTpIntervaloAdc2_001 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents txESTpIntervVariavelDurAdc2 As VBLibrary.VB6TextBox
	Public Overridable WithEvents txeESTpIntervFx2Fim As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents txeESTpIntervFx2Ini As VBLibrary.VB6MaskEdBox
	Public Overridable WithEvents Label16 As VBLibrary.VB6Label
	Public Overridable WithEvents Label15 As VBLibrary.VB6Label
	Public Overridable WithEvents Label14 As VBLibrary.VB6Label
	Public Overridable WithEvents Frame5 As VBLibrary.VB6Frame
	Public Overridable WithEvents txESTpIntervVariavelDurAdc1 As VBLibrary.VB6TextBox
	Public Overridable WithEvents opTpIntervaloAdc1_001 As VBLibrary.VB6OptionButton
	Public Overridable WithEvents opTpIntervaloAdc1_000 As VBLibrary.VB6OptionButton
#End Region 
End Class
