Imports VBLibrary

Partial Friend Class F77CalculadoraNew
    ''' <summary>
    ''' Shared by every row's calculation: Form_Load gives it its BDClasse and connection, and
    ''' prod2_LostFocus uses it to validate times and to convert them to and from integers.
    ''' </summary>
    Private oCadHor As New o77CadHorario
    Public Intervalo As VB6ControlArray(Of VB6Frame)
    ''' <summary>
    ''' One Index names a row, and the handlers below use that same value to select its prod1,
    ''' prod2, cmdSinal and result controls.
    ''' </summary>
    Public cmdSinal As VB6ControlArray(Of VB6CommandButton)
    Public prod1 As VB6ControlArray(Of VB6MaskEdBox)
    Public prod2 As VB6ControlArray(Of VB6MaskEdBox)
    Public result As VB6ControlArray(Of VB6MaskEdBox)
    Public Label1 As VB6ControlArray(Of VB6Label)

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        Intervalo = New VB6ControlArray(Of VB6Frame)(New VB6Frame() {Intervalo_001})
        cmdSinal = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdSinal_006, cmdSinal_005, cmdSinal_004, cmdSinal_003, cmdSinal_002, cmdSinal_001})
        prod1 = New VB6ControlArray(Of VB6MaskEdBox)(New VB6MaskEdBox() {prod1_001, prod1_002, prod1_003, prod1_004, prod1_005, prod1_006})
        prod2 = New VB6ControlArray(Of VB6MaskEdBox)(New VB6MaskEdBox() {prod2_001, prod2_002, prod2_003, prod2_004, prod2_005, prod2_006})
        result = New VB6ControlArray(Of VB6MaskEdBox)(New VB6MaskEdBox() {result_001, result_002, result_003, result_004, result_005, result_006})
        Label1 = New VB6ControlArray(Of VB6Label)(New VB6Label() {Label1_005, Label1_004, Label1_003, Label1_002, Label1_001, Label1_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    Private Sub cmdSinal_Click(ByRef Index As Short)
        ' Only an exact "-" flips to "+"; any other caption becomes "-".
        If cmdSinal(Index).Caption = "-" Then
            cmdSinal(Index).Caption = "+"
        Else
            cmdSinal(Index).Caption = "-"
        End If
        ' Recalculates the row at once so the result matches the new sign.
        prod2_LostFocus(Index)
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo L1
        ' Only the "SAI" key is handled, and it unloads the form; any other key falls through to
        ' restore the arrow pointer.
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
        End Select
    L0:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
    ' Any error shows a message and then restores the arrow pointer.
    L1:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume L0
    End Sub
    Private Sub Form_Activate() Handles MyBase.Activate
        ' Puts the cursor in the row with Index 1 each time the form is activated, not only on the
        ' first load.
        prod1.Item(1).SetFocus()
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Icon = CR77LibView.FMDI.Icon

        CRTBAR1.CR_SetBarra("0000000")

        With oCadHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
    End Sub

    ''' <summary>
    ''' Selects the whole value so typing replaces it.
    ''' </summary>
    Private Sub prod1_GotFocus(ByRef Index As Short)
        prod1.Item(Index).SelStart = 0
        prod1.Item(Index).SelLength = VB6Methods.Len6(prod1.Item(Index).FormattedText)
    End Sub
    Private Sub prod1_KeyUp(ByRef Index As Short, ByRef KeyCode As Short, ByRef Shift As Short)
        ' Text excludes the mask's prompt and colon, so a length of 4 means hh and mm are both
        ' filled.
        If VB6Methods.Len6(prod1.Item(Index).Text) = 4 And KeyCode = Keys.Subtract Then
            ' For example, typing 0830 and then the keypad minus key marks the row as a
            ' subtraction and jumps to its second time, with no click on the sign button.
            cmdSinal.Item(Index).Caption = "-"
            prod2.Item(Index).SetFocus()
        End If
        If VB6Methods.Len6(prod1.Item(Index).Text) = 4 And KeyCode = Keys.Add Then
            cmdSinal.Item(Index).Caption = "+"
            prod2.Item(Index).SetFocus()
        End If
    End Sub

    Private Sub prod2_GotFocus(ByRef Index As Short)
        prod2.Item(Index).SelStart = 0
        prod2.Item(Index).SelLength = VB6Methods.Len6(prod2.Item(Index).FormattedText)
    End Sub
    ''' <summary>
    ''' Recalculates one row: it validates both times, converts them to integers through oCadHor,
    ''' adds or subtracts them by the sign button's caption, and converts the result back to hours.
    ''' It runs both on lost focus and from cmdSinal_Click.
    ''' </summary>
    Private Sub prod2_LostFocus(ByRef Index As Short)
        Dim pHora1 As Short, pHora2 As Short, pHorario As Short
        ' An empty field leaves the previous result on screen.
        If prod1.Item(Index).Text = "" Then Exit Sub
        If prod2.Item(Index).Text = "" Then Exit Sub
        ' A failed check shows a notice and leaves the old result in place.
        If Not oCadHor.ValidaHora(prod1.Item(Index).Text) Then
            VB6Methods.MsgBox6("horário inválido", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        If Not oCadHor.ValidaHora(prod2.Item(Index).Text) Then
            VB6Methods.MsgBox6("horário inválido", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        pHora1 = oCadHor.ConvHora2Inteiro(prod1.Item(Index).Text)
        pHora2 = oCadHor.ConvHora2Inteiro(prod2.Item(Index).Text)
        ' Abs keeps the shown result positive, so a minus row shows the gap whichever value is
        ' larger.
        If cmdSinal.Item(Index).Caption = "+" Then pHorario = VB6Methods.Abs6(pHora1 + pHora2) Else pHorario = VB6Methods.Abs6(pHora1 - pHora2)
        ' The converted value is shaped by the 00:00 pattern before it replaces the row's result.
        result(Index).Text = VB6Methods.Format6(oCadHor.ConvInt2Hora(pHorario, ""), "00:00")
    End Sub
End Class
