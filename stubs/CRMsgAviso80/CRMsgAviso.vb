' Stands in for the maker's notice control CRMsgAviso80.CRMsgAviso: a "please wait" panel that the
' screen shows in its middle (Exibe) while a long task runs and closes afterwards (Fecha).
Imports System.ComponentModel

Namespace CRMsgAviso80

    Public Class CRMsgAviso
        Inherits Label

        Public Sub New()
            Visible = False
            AutoSize = False
            BorderStyle = BorderStyle.FixedSingle
            TextAlign = ContentAlignment.MiddleCenter
            Font = New Font("Microsoft Sans Serif", 10.0!, FontStyle.Bold)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ' Hidden until a message is shown.
        Public Sub Inicializa()
            Visible = False
            Text = ""
        End Sub

        Public Sub Exibe(ByVal sMensagem As String)
            Text = sMensagem
            Size = New Size(Math.Max(320, TextRenderer.MeasureText(sMensagem, Font).Width + 40), 60)
            If Parent IsNot Nothing Then
                Location = New Point(Math.Max(0, (Parent.ClientSize.Width - Width) \ 2), Math.Max(0, (Parent.ClientSize.Height - Height) \ 2))
            End If
            Visible = True
            BringToFront()
            Refresh()
            Application.DoEvents()
        End Sub

        Public Sub Fecha()
            Visible = False
        End Sub
    End Class

End Namespace
