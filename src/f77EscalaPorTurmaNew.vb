' Holds a VB6Form-based screen's private state (flags, an o77Horario object, a TD_PtoPeriodo
' value, header numbers) beside public arrays of combo boxes and labels.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f77EscalaPorTurmaNew
    Inherits VBLibrary.VB6Form

	'=============================
	'VARIAVEIS LOCAIS DA TELA
	'=============================

	Dim oHorario As o77Horario

	''' <summary>
	''' Dim without an access modifier makes these class fields Private, so only this form's code
	''' can read or set these flags.
	''' </summary>
	Dim fLoading As Boolean
	Dim fInclusao As Boolean
	Dim fModoExibe As Boolean
	Dim iIndDia As Short
	Dim fTurmaAberta As Boolean

	Dim PTO As TD_PtoPeriodo


	'Dados de Cabecalho na coleção
	Dim mCompetencia As Integer

	Dim mLinhaEscalasNroSeq As Short

	Dim mBloqueia As Boolean

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' These arrays are Public, unlike the Dim fields above, so code outside the form can reach
	''' them.
	''' </summary>
	Public CbDiasFolga As VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)
	Public CbDiasTrab As VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)
	Public cbHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)
	Public lblHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public lblDia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public lblDiaSemana As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public lblCor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)

End Class
