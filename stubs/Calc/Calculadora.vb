' Stands in for the system calculator (calc.exe) that the main window's toolbar starts: a window
' titled "Calculadora" where an expression typed and Enter gives its result.
Namespace Calc

    Public Class Calculadora
        Inherits Form

        Private WithEvents txConta As New TextBox With {.Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 14), .TextAlign = HorizontalAlignment.Right}

        Public Sub New()
            Text = "Calculadora"
            ClientSize = New Size(260, txConta.PreferredHeight)
            FormBorderStyle = FormBorderStyle.FixedSingle
            MaximizeBox = False
            Controls.Add(txConta)
        End Sub

        Private Sub txConta_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txConta.KeyDown
            If e.KeyCode <> Keys.Enter Then Exit Sub
            e.SuppressKeyPress = True
            Try
                txConta.Text = CStr(New DataTable().Compute(txConta.Text.Replace(",", "."), ""))
            Catch ex As Exception
                txConta.Text = "Erro"
            End Try
            txConta.SelectAll()
        End Sub

        <STAThread>
        Public Shared Sub Main()
            Application.EnableVisualStyles()
            Application.Run(New Calculadora)
        End Sub

    End Class

End Namespace
