' Stands in for the maker's calendar library CRCalUnv80 (CRCalendarioUniversal): a calendar
' window where the user looks up and picks a date.
Namespace CRCalUnv80

    Public Class CRCalendarioUniversal

        ' Opens on pData (today when empty or not a date); the chosen date, or "" when cancelled.
        Public Function CR_GetData(ByVal pData As String) As Object
            Dim frm As New Form With {.Text = "Calendário", .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                      .StartPosition = FormStartPosition.CenterScreen, .ShowInTaskbar = False}
            Dim cal As New MonthCalendar With {.Location = New Point(10, 10), .MaxSelectionCount = 1}
            If IsDate(pData) Then cal.SetDate(CDate(pData))
            Dim cmdOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim cmdCancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            frm.Controls.AddRange(New Control() {cal, cmdOk, cmdCancela})
            frm.ClientSize = New Size(cal.Width + 20, cal.Height + 55)
            cmdOk.Location = New Point(frm.ClientSize.Width - 170, cal.Bottom + 12)
            cmdCancela.Location = New Point(frm.ClientSize.Width - 85, cal.Bottom + 12)
            frm.AcceptButton = cmdOk
            frm.CancelButton = cmdCancela
            If frm.ShowDialog() <> DialogResult.OK Then Return ""
            Return cal.SelectionStart.Date
        End Function

    End Class

End Namespace
