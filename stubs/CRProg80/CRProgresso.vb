' Stands in for the maker's progress library CRProg80 (CRProgresso): a small progress window with
' the process title, a message, a bar and, where allowed, a button that interrupts the process.
Namespace CRProg80

    Public Class CRProgresso

        Public CR_iPermiteInterromper As Boolean = True
        Public CR_iTituloJanela As String = ""
        Public CR_iTituloProcesso As String = ""
        ' True keeps the window above every other window of the system.
        Public CR_iAtivaGlobal As Boolean = True

        Private frm As Form
        Private lblProcesso As Label
        Private lblMsg As Label
        Private barra As ProgressBar
        Private WithEvents cmdInterrompe As Button
        Private fInterrompido As Boolean

        ' Shows pMsg (an empty one keeps the last) and pPercentual (0 to 100); True once the user
        ' has interrupted the process.
        Public Function CR_SetProgresso(ByVal pMsg As String, ByVal pPercentual As Double) As Boolean
            If frm Is Nothing OrElse frm.IsDisposed Then CriaJanela()
            frm.Text = CR_iTituloJanela
            frm.TopMost = CR_iAtivaGlobal
            lblProcesso.Text = CR_iTituloProcesso
            If pMsg <> "" Then lblMsg.Text = pMsg
            cmdInterrompe.Visible = CR_iPermiteInterromper
            barra.Value = CInt(Math.Max(0, Math.Min(100, pPercentual)))
            Application.DoEvents()
            Return fInterrompido
        End Function

        Public Sub CR_Termina()
            If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
            frm = Nothing
            fInterrompido = False
        End Sub

        Private Sub CriaJanela()
            fInterrompido = False
            frm = New Form With {.FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False, .ShowInTaskbar = False,
                                 .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(400, 120)}
            lblProcesso = New Label With {.Location = New Point(10, 8), .Size = New Size(380, 18)}
            lblMsg = New Label With {.Location = New Point(10, 30), .Size = New Size(380, 18)}
            barra = New ProgressBar With {.Location = New Point(10, 54), .Size = New Size(380, 20), .Minimum = 0, .Maximum = 100}
            cmdInterrompe = New Button With {.Text = "Interromper", .Location = New Point(150, 84), .Size = New Size(100, 26)}
            frm.Controls.AddRange(New Control() {lblProcesso, lblMsg, barra, cmdInterrompe})
            frm.Show()
        End Sub

        Private Sub cmdInterrompe_Click(sender As Object, e As EventArgs) Handles cmdInterrompe.Click
            fInterrompido = True
        End Sub

    End Class

End Namespace
