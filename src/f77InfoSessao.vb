' The "Sobre o Sistema" screen of the Ajuda menu: the session's module, version, user, company and
' database.
Option Strict Off
Option Explicit On

''' <summary>
''' Builds its layout in code: the constructor places one label and one OK button, and Load fills
''' the label with the session details.
''' </summary>
Friend Class f77InfoSessao
    Inherits System.Windows.Forms.Form

    Private WithEvents lblInfo As New Label
    Private WithEvents cmdOk As New Button

    Public Sub New()
        Text = "Sobre o Sistema"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New System.Drawing.Size(380, 200)
        lblInfo.SetBounds(12, 12, 356, 140)
        cmdOk.SetBounds(288, 162, 80, 26)
        cmdOk.Text = "OK"
        cmdOk.DialogResult = DialogResult.OK
        ' Enter presses OK, and OK's DialogResult ends a modal ShowDialog.
        AcceptButton = cmdOk
        Controls.Add(lblInfo)
        Controls.Add(cmdOk)
    End Sub

    'Show no estilo VB6: Modal 1 abre como diálogo
    Public Overloads Sub Show(ByVal Modal As Object, ByVal OwnerForm As Object)
        ' Val turns a numeric Modal such as 1 or "1" into 1. Any other value, including
        ' non-numeric text, opens the form modeless.
        If Val(Modal) = 1 Then
            ' OwnerForm must convert to IWin32Window, and this call blocks until the dialog
            ' closes.
            ShowDialog(CType(OwnerForm, IWin32Window))
        Else
            MyBase.Show()
        End If
    End Sub

    Private Sub f77InfoSessao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With HSIS
            ' The text is built once, at Load, as seven lines joined with vbCrLf.
            lblInfo.Text = Application.ProductName & " - Módulo " & .NroModulo & vbCrLf &
                "Versão: " & Application.ProductVersion & vbCrLf &
                "Versão da licença: " & CR77Lib.gVersaoLicenca & vbCrLf &
                "Usuário: " & .UsrNome & " (" & .UsrNomeNivel & ")" & vbCrLf &
                "Empresa: " & .CodEmpresa & " - " & .NomeEmpresa & vbCrLf &
                "Estação: " & .NroEstacao & vbCrLf &
                "Banco de dados: " & My.Settings.BancoDados & " em " & My.Settings.Servidor
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        ' DialogResult alone does not close a modeless form, so Close is also needed.
        Close()
    End Sub

End Class
