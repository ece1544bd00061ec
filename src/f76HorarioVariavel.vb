' Partial form class that keeps the list position most recently clicked in the cbDiaSem combo in
' liDiaSemana, alongside other per-form state fields and arrays of option buttons.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76HorarioVariavel
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Only cbDiaSem_Click writes this, so it holds the ListIndex from the last click rather than
	''' the combo's live selection.
	''' </summary>
	Dim liDiaSemana As Short
	Dim iModoEdicao As Short
	Dim fLoading As Boolean
	
	Dim mTipoIntervalo As Short
	
	Dim components As System.ComponentModel.IContainer
	''' <summary>
	''' Each field groups several option buttons into one indexed array, so a button is reached by
	''' its index.
	''' </summary>
	Public opTpIntervaloAdc0 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc5 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc6 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc7 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc8 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc4 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc3 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpIntervaloAdc1 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opDiaDesc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	
	''' <summary>
	''' Copies the combo's position into the field on every click, so code elsewhere in the form can
	''' read the choice from liDiaSemana instead of from the control.
	''' </summary>
	Private Sub cbDiaSem_Click() Handles cbDiaSem.Click
        liDiaSemana = cbDiaSem.ListIndex
    End Sub
    
    
End Class
