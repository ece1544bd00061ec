Option Strict Off
Option Explicit On

Partial Friend Class f76HorarioVariavel
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' The object is created along with the form, so each open copy of the form holds its own
    ''' o76HorarioDiaVariavel for the form's whole life. No handler in this part of the class reads
    ''' or changes it.
    ''' </summary>
    Dim oHorarDia As New o76HorarioDiaVariavel

	''' <summary>
	''' The field is set at declaration, so code that reads it before assigning it gets a String
	''' rather than Nothing.
	''' </summary>
	Private lsUsrPrivInd As String = ""


    ''' <summary>
    ''' Each field gets a pair of handlers: Change turns on saving and GotFocus selects the
    ''' contents. The Ini and Fim boxes of the numbered break fields below all follow this pattern.
    ''' A new box needs both handlers to behave like its neighbours.
    ''' </summary>
    Private Sub txeESTpIntervFx4Ini_Change() Handles txeESTpIntervFx4Ini.Change

        ' While fLoading is True this handler leaves the save button alone, so values written into
        ' the fields by code do not count as an edit. Every Change handler on this form keeps the
        ' same rule, and a new field needs the same guard.
        If fLoading = False Then
            ' Here CR_SetBotao only ever enables the save button and never disables it. After one
            ' user edit has enabled it, later edits leave it enabled, and turning it off again
            ' falls to other code.
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub


    Private Sub txeESTpIntervFx4Ini_GotFocus() Handles txeESTpIntervFx4Ini.GotFocus

        ' Selecting all the text on entry makes the first keystroke replace the old value instead
        ' of inserting into it. Len6 of the current text makes this work for any length, including
        ' an empty field.
        txeESTpIntervFx4Ini.SelStart = 0
        txeESTpIntervFx4Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx4Ini.Text)

    End Sub

    ''' <summary>
    ''' This is the end box of the fifth break field. It keeps the same fLoading guard as the start
    ''' box, so text loaded into either box does not count as an edit.
    ''' </summary>
    Private Sub txeESTpIntervFx5Fim_Change() Handles txeESTpIntervFx5Fim.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    ''' <summary>
    ''' The selection length comes from the current text length. The four shift-time boxes further
    ''' down use a fixed length instead.
    ''' </summary>
    Private Sub txeESTpIntervFx5Fim_GotFocus() Handles txeESTpIntervFx5Fim.GotFocus

        txeESTpIntervFx5Fim.SelStart = 0
        txeESTpIntervFx5Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx5Fim.Text)

    End Sub

    Private Sub txeESTpIntervFx5Ini_Change() Handles txeESTpIntervFx5Ini.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub


    Private Sub txeESTpIntervFx5Ini_GotFocus() Handles txeESTpIntervFx5Ini.GotFocus

        txeESTpIntervFx5Ini.SelStart = 0
        txeESTpIntervFx5Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx5Ini.Text)

    End Sub

    ''' <summary>
    ''' This is the sixth break field, wired the same way as the fifth. Its start and end boxes each
    ''' carry their own copy of the guard.
    ''' </summary>
    Private Sub txeESTpIntervFx6Fim_Change() Handles txeESTpIntervFx6Fim.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    Private Sub txeESTpIntervFx6Fim_GotFocus() Handles txeESTpIntervFx6Fim.GotFocus

        txeESTpIntervFx6Fim.SelStart = 0
        txeESTpIntervFx6Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx6Fim.Text)

    End Sub

    Private Sub txeESTpIntervFx6Ini_Change() Handles txeESTpIntervFx6Ini.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    Private Sub txeESTpIntervFx6Ini_GotFocus() Handles txeESTpIntervFx6Ini.GotFocus

        txeESTpIntervFx6Ini.SelStart = 0
        txeESTpIntervFx6Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx6Ini.Text)

    End Sub


    ''' <summary>
    ''' Fields 7 and 8 repeat the same pattern. No shared routine is used, so any change to how
    ''' edits affect the toolbar must be copied into every one of these handlers.
    ''' </summary>
    Private Sub txeESTpIntervFx7Fim_Change() Handles txeESTpIntervFx7Fim.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub


    Private Sub txeESTpIntervFx7Fim_GotFocus() Handles txeESTpIntervFx7Fim.GotFocus

        txeESTpIntervFx7Fim.SelStart = 0
        txeESTpIntervFx7Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx7Fim.Text)

    End Sub
    Private Sub txeESTpIntervFx7Ini_Change() Handles txeESTpIntervFx7Ini.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If
    End Sub


    ''' <summary>
    ''' The start box of field 7 selects its text by length, like every numbered break box, so a
    ''' value of any length is replaced by the first keystroke.
    ''' </summary>
    Private Sub txeESTpIntervFx7Ini_GotFocus() Handles txeESTpIntervFx7Ini.GotFocus

        txeESTpIntervFx7Ini.SelStart = 0
        txeESTpIntervFx7Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx7Ini.Text)

    End Sub

    Private Sub txeESTpIntervFx8Fim_Change() Handles txeESTpIntervFx8Fim.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txeESTpIntervFx8Fim_GotFocus() Handles txeESTpIntervFx8Fim.GotFocus

        txeESTpIntervFx8Fim.SelStart = 0
        txeESTpIntervFx8Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx8Fim.Text)

    End Sub
    Private Sub txeESTpIntervFx8Ini_Change() Handles txeESTpIntervFx8Ini.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    ''' <summary>
    ''' This is the last numbered start box. Its GotFocus and Change handlers match those of the
    ''' start boxes for fields 4 to 7.
    ''' </summary>
    Private Sub txeESTpIntervFx8Ini_GotFocus() Handles txeESTpIntervFx8Ini.GotFocus

        txeESTpIntervFx8Ini.SelStart = 0
        txeESTpIntervFx8Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx8Ini.Text)

    End Sub

    ''' <summary>
    ''' The shift start and end times for T1 and T2 use the same fLoading guard as the break fields.
    ''' Filling them from code while fLoading is True leaves the save button unchanged.
    ''' </summary>
    Private Sub txeHoraFimT1_Change() Handles txeHoraFimT1.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If
    End Sub
    Private Sub txeHoraFimT1_GotFocus() Handles txeHoraFimT1.GotFocus

        txeHoraFimT1.SelStart = 0
        ' The four shift-time boxes select a fixed 5 characters rather than the text length, so
        ' this number has to follow their mask if its length changes.
        txeHoraFimT1.SelLength = 5

    End Sub

    Private Sub txeHoraFimT2_Change() Handles txeHoraFimT2.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If
    End Sub
    ''' <summary>
    ''' This box uses the same five-character selection as txeHoraFimT1. All four time boxes must
    ''' change together if their selection length is changed.
    ''' </summary>
    Private Sub txeHoraFimT2_GotFocus() Handles txeHoraFimT2.GotFocus

        txeHoraFimT2.SelStart = 0
        txeHoraFimT2.SelLength = 5

    End Sub

    ''' <summary>
    ''' The shift start time for T1 enables saving under the same guard as its end time.
    ''' </summary>
    Private Sub txeHoraInicT1_Change() Handles txeHoraInicT1.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If
    End Sub
    Private Sub txeHoraInicT1_GotFocus() Handles txeHoraInicT1.GotFocus

        txeHoraInicT1.SelStart = 0
        txeHoraInicT1.SelLength = 5

    End Sub
    Private Sub txeHoraInicT2_Change() Handles txeHoraInicT2.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If
    End Sub
    Private Sub txeHoraInicT2_GotFocus() Handles txeHoraInicT2.GotFocus

        txeHoraInicT2.SelStart = 0
        txeHoraInicT2.SelLength = 5

    End Sub

    ''' <summary>
    ''' In the shift-length box, Change enables saving and the KeyPress handler below limits what
    ''' can be typed. Only keys that pass that filter reach the text and raise this event.
    ''' </summary>
    Private Sub txESdurJornada_Change() Handles txESdurJornada.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub


    ''' <summary>
    ''' The whole current text is selected so that a new duration replaces the old one instead of
    ''' being added to it.
    ''' </summary>
    Private Sub txESdurJornada_GotFocus() Handles txESdurJornada.GotFocus

        txESdurJornada.SelStart = 0
        txESdurJornada.SelLength = VBLibrary.VB6Methods.Len6(txESdurJornada.Text)

    End Sub

    Private Sub txESdurJornada_KeyPress(ByRef KeyAscii As Short) Handles txESdurJornada.KeyPress

        ' Setting KeyAscii to 0 drops the key, so neither decimal separator can be typed here and
        ' the shift length can only be keyed as a whole number. Pasted text does not pass through
        ' this handler.
        If KeyAscii = Asc(".") Then KeyAscii = 0
        ' Each separator is checked on its own line. Removing either line would let that key into
        ' the shift length.
        If KeyAscii = Asc(",") Then KeyAscii = 0

    End Sub

    ''' <summary>
    ''' The eight break-duration fields have only a Change handler, so entering them does not select
    ''' their contents.
    ''' </summary>
    Private Sub txESTpIntervVariavelDurAdc1_Change() Handles txESTpIntervVariavelDurAdc1.Change

        ' There are eight copies of this handler, one for each duration box from 1 to 8. They must
        ' stay identical so that an edit to any break duration makes the record savable.
        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    Private Sub txESTpIntervVariavelDurAdc2_Change() Handles txESTpIntervVariavelDurAdc2.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txESTpIntervVariavelDurAdc3_Change() Handles txESTpIntervVariavelDurAdc3.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txESTpIntervVariavelDurAdc4_Change() Handles txESTpIntervVariavelDurAdc4.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txESTpIntervVariavelDurAdc5_Change() Handles txESTpIntervVariavelDurAdc5.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txESTpIntervVariavelDurAdc6_Change() Handles txESTpIntervVariavelDurAdc6.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    Private Sub txESTpIntervVariavelDurAdc7_Change() Handles txESTpIntervVariavelDurAdc7.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub
    ''' <summary>
    ''' This is the last of the eight duration boxes. Like the others, it enables saving only when
    ''' fLoading is False.
    ''' </summary>
    Private Sub txESTpIntervVariavelDurAdc8_Change() Handles txESTpIntervVariavelDurAdc8.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    ''' <summary>
    ''' Change fires for the keys that KeyPress lets through, including a point that is turned into
    ''' a comma, so those keys enable saving. An Enter key that is discarded adds no character and
    ''' leaves the button alone.
    ''' </summary>
    Private Sub txHorasDia_Change() Handles txHorasDia.Change

        If fLoading = False Then
            Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBModSalva, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoHabilitado)
        End If

    End Sub

    ''' <summary>
    ''' The selection uses the text length, as in the break boxes. A value such as 8,5 is selected
    ''' whole however many characters it has.
    ''' </summary>
    Private Sub txHorasDia_GotFocus() Handles txHorasDia.GotFocus

        txHorasDia.SelStart = 0
        txHorasDia.SelLength = VBLibrary.VB6Methods.Len6(txHorasDia.Text)

    End Sub

    Private Sub txHorasDia_KeyPress(ByRef KeyAscii As Short) Handles txHorasDia.KeyPress

        ' 13 is the Enter key; it is discarded so it never reaches the box.
        If KeyAscii = 13 Then KeyAscii = 0
        ' A typed point becomes a comma, so both keys give the same decimal separator: typing 8.5
        ' leaves 8,5 in the box. Unlike txESdurJornada, fractions can be keyed here.
        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")

    End Sub

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base constructor runs first, then InitializeComponents builds the controls and the
		' option-button arrays while ObjectIsInitializing is True.
		MyBase.New()
		InitializeComponents()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Finally makes sure the base form is disposed even if disposing the component container
		' throws.
		Try
			' When Disposing is False the call comes from finalization. In that case the component
			' container is skipped and only the base-class cleanup in Finally runs.
			If Disposing Then
				' The components field is Nothing when the designer has put nothing in it. This
				' check keeps Dispose from failing on a form with no components.
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opTpIntervaloAdc0 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc0_001, opTpIntervaloAdc0_000})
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
#End Region 

End Class
