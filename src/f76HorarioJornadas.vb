Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form

    Private liDiaSemana As Short 'Numero do dia da semana 1 a 7
    Private iModoEdicao As Short 'Td = 0, 1 por Dia (p.e. = 1 Seg ou 2 Ter ...)
    Private iTodas As Short      'Forma como vai procurar os horários de Segunda a Sexta
    Private fLoading As Boolean

    Private mTipoIntervalo As Short 'Fixo = 0 , Variável = 1, Flexível = 2 Variável sem horas = 2, variável com horas = 3

    ''' <summary>
    ''' Container for the designer-created components. It is released when the form is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each opTpIntervaloAdcN array stands for the option buttons declared below with the same
    ''' prefix and a _000 or _001 suffix. Opting one button in a group clears the others, so each
    ''' group holds one break choice.
    ''' </summary>
    Public opTpIntervaloAdc5 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' This is the only group with a third button, opTpIntervaloAdc0_002. That gives the three
    ''' break kinds, fixed, variable and flexible, where the other groups offer two choices.
    ''' </summary>
    Public opTpIntervaloAdc0 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc6 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc7 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc8 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc4 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc3 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc1 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' Groups opDiaDesc_000 and opDiaDesc_001, the two choices for whether the selected day is a
    ''' rest day.
    ''' </summary>
    Public opDiaDesc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Private Sub cbDiaSem_Click() Handles cbDiaSem.Click
        ' Only the list position is stored here. No field of the chosen day is reloaded in this
        ' handler, so whatever reads liDiaSemana gets the combo's position as it is.
        liDiaSemana = cbDiaSem.ListIndex

    End Sub

    Private Sub cmdVariavel_Click() Handles cmdVariavel.Click
        ' The first argument 0 follows the VB6 Show convention for a modeless window, so this
        ' screen stays usable while the variable-break screen is open. No owner form is passed.
        f76HorarioVariavel.Show(0, Nothing)
    End Sub

End Class
