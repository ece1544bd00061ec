' Part of the form class f76HorarioJornadas: event handlers for its schedule text boxes, plus
' construction and disposal. Each Change handler switches the crTBGrabar toolbar button to state
' 1, but only when the form-wide fLoading flag is off. Each GotFocus handler preselects the
' field's text so typing replaces it. The KeyPress handlers filter decimal separators.
' Construction runs the designer InitializeComponent before grouping option buttons into control
' arrays, because the arrays reference those button fields.
Imports VBLibrary
Imports ADODB
Imports CRLib80
Imports CRCldar80
Imports CtrPto.VBEnum
Imports CtrPto.VBFuncs
Imports VBLibrary.VB6

Partial Friend Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Created with each form instance; as a class-level field it is reachable from every partial
    ''' file of the class.
    ''' </summary>
    Dim oHorarDia As New o76HorarioDia

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it never meet a null
    ''' reference.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""


    ''' <summary>
    ''' Change also fires when code assigns Text, so the fLoading guard keeps the form's own
    ''' population of fields from touching the crTBGrabar button; only edits made while fLoading is
    ''' False reach CR_SetBotao. Every Change handler below follows this pattern.
    ''' </summary>
    Private Sub txeESTpIntervFx5Fim_Change() Handles txeESTpIntervFx5Fim.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    ''' <summary>
    ''' Selecting from 0 to the full text length (via Len6) makes the first keystroke replace the
    ''' whole value instead of inserting into it.
    ''' </summary>
    Private Sub txeESTpIntervFx5Fim_GotFocus() Handles txeESTpIntervFx5Fim.GotFocus
        txeESTpIntervFx5Fim.SelStart = 0
        txeESTpIntervFx5Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx5Fim.Text)
    End Sub
    Private Sub txeESTpIntervFx5Ini_Change() Handles txeESTpIntervFx5Ini.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx5Ini_GotFocus() Handles txeESTpIntervFx5Ini.GotFocus
        txeESTpIntervFx5Ini.SelStart = 0
        txeESTpIntervFx5Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx5Ini.Text)

    End Sub
    Private Sub txeESTpIntervFx6Fim_Change() Handles txeESTpIntervFx6Fim.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx6Fim_GotFocus() Handles txeESTpIntervFx6Fim.GotFocus
        txeESTpIntervFx6Fim.SelStart = 0
        txeESTpIntervFx6Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx6Fim.Text)
    End Sub
    Private Sub txeESTpIntervFx6Ini_Change() Handles txeESTpIntervFx6Ini.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx6Ini_GotFocus() Handles txeESTpIntervFx6Ini.GotFocus
        txeESTpIntervFx6Ini.SelStart = 0
        txeESTpIntervFx6Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx6Ini.Text)
    End Sub
    Private Sub txeESTpIntervFx7Fim_Change() Handles txeESTpIntervFx7Fim.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx7Fim_GotFocus() Handles txeESTpIntervFx7Fim.GotFocus
        txeESTpIntervFx7Fim.SelStart = 0
        txeESTpIntervFx7Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx7Fim.Text)
    End Sub
    Private Sub txeESTpIntervFx7Ini_Change() Handles txeESTpIntervFx7Ini.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx7Ini_GotFocus() Handles txeESTpIntervFx7Ini.GotFocus
        txeESTpIntervFx7Ini.SelStart = 0
        txeESTpIntervFx7Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx7Ini.Text)
    End Sub
    Private Sub txeESTpIntervFx8Fim_Change() Handles txeESTpIntervFx8Fim.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx8Fim_GotFocus() Handles txeESTpIntervFx8Fim.GotFocus
        txeESTpIntervFx8Fim.SelStart = 0
        txeESTpIntervFx8Fim.SelLength = VB6Methods.Len6(txeESTpIntervFx8Fim.Text)
    End Sub
    Private Sub txeESTpIntervFx8Ini_Change() Handles txeESTpIntervFx8Ini.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeESTpIntervFx8Ini_GotFocus() Handles txeESTpIntervFx8Ini.GotFocus
        txeESTpIntervFx8Ini.SelStart = 0
        txeESTpIntervFx8Ini.SelLength = VB6Methods.Len6(txeESTpIntervFx8Ini.Text)
    End Sub
    Private Sub txeHoraFimT1_Change() Handles txeHoraFimT1.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the interval fields, the hour fields select a fixed five characters rather than the
    ''' text length, so text longer than five characters is only partly selected on focus.
    ''' </summary>
    Private Sub txeHoraFimT1_GotFocus() Handles txeHoraFimT1.GotFocus
        txeHoraFimT1.SelStart = 0
        txeHoraFimT1.SelLength = 5
    End Sub
    Private Sub txeHoraFimT2_Change() Handles txeHoraFimT2.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeHoraFimT2_GotFocus() Handles txeHoraFimT2.GotFocus
        txeHoraFimT2.SelStart = 0
        txeHoraFimT2.SelLength = 5
    End Sub

    Private Sub txeHoraInicT1_Change() Handles txeHoraInicT1.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeHoraInicT1_GotFocus() Handles txeHoraInicT1.GotFocus
        txeHoraInicT1.SelStart = 0
        txeHoraInicT1.SelLength = 5
    End Sub
    Private Sub txeHoraInicT2_Change() Handles txeHoraInicT2.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txeHoraInicT2_GotFocus() Handles txeHoraInicT2.GotFocus
        txeHoraInicT2.SelStart = 0
        txeHoraInicT2.SelLength = 5
    End Sub
    Private Sub txESdurJornada_Change() Handles txESdurJornada.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESdurJornada_GotFocus() Handles txESdurJornada.GotFocus
        txESdurJornada.SelStart = 0
        txESdurJornada.SelLength = VB6Methods.Len6(txESdurJornada.Text)
    End Sub
    ''' <summary>
    ''' Both the period (46) and the comma (44) are swallowed by setting KeyAscii to 0, so this
    ''' field accepts no decimal separator; typing 7.5 leaves 75 in the box.
    ''' </summary>
    Private Sub txESdurJornada_KeyPress(ByRef KeyAscii As Short) Handles txESdurJornada.KeyPress

        If KeyAscii = 46 Then
            KeyAscii = 0
        End If

        If KeyAscii = 44 Then
            KeyAscii = 0
        End If

    End Sub
    ''' <summary>
    ''' The variable-duration fields have only Change handlers, so on focus they keep the control's
    ''' default selection instead of selecting all.
    ''' </summary>
    Private Sub txESTpIntervVariavelDurAdc1_Change() Handles txESTpIntervVariavelDurAdc1.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc2_Change() Handles txESTpIntervVariavelDurAdc2.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc3_Change() Handles txESTpIntervVariavelDurAdc3.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc4_Change() Handles txESTpIntervVariavelDurAdc4.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc5_Change() Handles txESTpIntervVariavelDurAdc5.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc6_Change() Handles txESTpIntervVariavelDurAdc6.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc7_Change() Handles txESTpIntervVariavelDurAdc7.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txESTpIntervVariavelDurAdc8_Change() Handles txESTpIntervVariavelDurAdc8.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txHorasDia_Change() Handles txHorasDia.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBGrabar, 1)
        End If
    End Sub
    Private Sub txHorasDia_GotFocus() Handles txHorasDia.GotFocus
        txHorasDia.SelStart = 0
        txHorasDia.SelLength = VB6Methods.Len6(txHorasDia.Text)
    End Sub
    ''' <summary>
    ''' Enter (13) is discarded so it adds nothing to the field. A period (46) is rewritten to a
    ''' comma (44), so typing 7.5 produces 7,5 and the field only ever holds the comma as its
    ''' separator.
    ''' </summary>
    Private Sub txHorasDia_KeyPress(ByRef KeyAscii As Short) Handles txHorasDia.KeyPress


        If KeyAscii = 13 Then
            KeyAscii = 0
        End If

        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

    End Sub

    ''' <summary>
    ''' New delegates to InitializeComponents, which keeps ObjectIsInitializing True while the
    ''' designer InitializeComponent creates the controls and the option buttons are grouped into
    ''' control arrays. The buttons are passed in the listed order, which for several groups puts
    ''' _001 before _000.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opTpIntervaloAdc0 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc0_001, opTpIntervaloAdc0_000, opTpIntervaloAdc0_002})
        opTpIntervaloAdc5 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc5_000, opTpIntervaloAdc5_001})
        opTpIntervaloAdc6 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc6_001, opTpIntervaloAdc6_000})
        opTpIntervaloAdc7 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc7_001, opTpIntervaloAdc7_000})
        opTpIntervaloAdc8 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc8_001, opTpIntervaloAdc8_000})
        opTpIntervaloAdc4 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc4_000, opTpIntervaloAdc4_001})
        opTpIntervaloAdc3 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc3_000, opTpIntervaloAdc3_001})
        opTpIntervaloAdc2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc2_000, opTpIntervaloAdc2_001})
        opTpIntervaloAdc1 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc1_001, opTpIntervaloAdc1_000})
        opDiaDesc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opDiaDesc_001, opDiaDesc_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Releases the designer components container and then the base form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees MyBase.Dispose runs even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. When the form has no designer components, components is Nothing and is
            ' skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
