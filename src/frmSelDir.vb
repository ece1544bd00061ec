' Directory picker: on load it points the drive list, directory list and text box at the preset
' directory, or at HSIS.DiretorioTemp when none is set. Clicking a directory copies its
' upper-cased path into the text box. OK writes that text into txtCaminho on the form given
' through Form, then unloads. Diretorio and Form must be set before the form loads and OK is
' pressed.
Imports CR77Lib
Partial Class frmSelDir
    Dim lForm As VBLibrary.VB6Form
    ''' <summary>
    ''' Reading returns the text box content, while writing only stores the start directory that
    ''' Form_Load uses.
    ''' </summary>
    Public Property Diretorio() As String
        Get
            Diretorio = txtDir.Text
        End Get
        Set(ByVal Value As String)
            sDiretorio = Value
        End Set
    End Property

    Private sDiretorio As String = ""
    Private Sub cmdOK_Click() Handles cmdOk.Click
        sDiretorio = txtDir.Text
        ' The call is late-bound, so the target form only needs a txtCaminho control; lForm must
        ' already be set.
        CType(lForm, Object).txtCaminho.Text = sDiretorio
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Erro_Clicado
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "INCLUI"
            Case "EXCLUI"
            Case "EDITA"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
        End Select
Sai_Clicado:
        Exit Sub
Erro_Clicado:
        ' A result of 5 resumes at the failed statement's successor; anything else leaves the sub.
        Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, vbOKOnly + vbCritical, "Sub: CRTBAR1_Clicado - Botão: " & Button.Key & " - Linha: " & Erl(), 0)
            Case 5
                Resume Next
        End Select
        Resume Sai_Clicado
    End Sub
    Private Sub Dir1_Click() Handles Dir1.Click
        txtDir.Text = UCase(Dir1.List(Dir1.ListIndex))
    End Sub

    Private Sub Drive1_Change() Handles Drive1.Change
        On Error GoTo Erro_Drive
        Dir1.Path = Drive1.Drive
        Exit Sub
Erro_Drive:
        ' Error 68 is "Device unavailable"; after the message Dir1 keeps its previous path.
        If Err.Number = 68 Then
            MsgBox("Insira um disco na unidade " & Drive1.Drive)
        End If
        Resume Next
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CRTBAR1.CR_SetBarra("000000000")
        If Trim(sDiretorio) = "" Then
            ' The first three characters give the drive root, e.g. "C:\TEMP" yields "C:\".
            Drive1.Drive = Strings.Left(UCase(HSIS.DiretorioTemp), 3)
            Dir1.Path = UCase(HSIS.DiretorioTemp)
            txtDir.Text = UCase(HSIS.DiretorioTemp)
        Else
            Drive1.Drive = Strings.Left(UCase(sDiretorio), 3)
            Dir1.Path = UCase(sDiretorio)
            txtDir.Text = UCase(sDiretorio)
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    Private Sub txtDir_Change() Handles txtDir.Change
        ' "C:\DADOS" becomes "C:\DADOS\"; the Change raised by AppendText then finds the backslash
        ' and stops.
        If Strings.Right(txtDir.Text, 1) <> "\" Then
            txtDir.AppendText("\")
        End If
    End Sub
    Public WriteOnly Property Form() As VBLibrary.VB6Form
        Set(ByVal Value As VBLibrary.VB6Form)
            lForm = Value
        End Set
    End Property
End Class
