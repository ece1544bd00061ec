' Stands in for the maker's date button CRDater80.CRDater: a small button that opens a month
' calendar; the date picked goes to Data (dd/mm/yyyy) and Click tells the screen.
Imports System.ComponentModel

Namespace CRDater80

    Public Class CRDater
        Inherits UserControl
        Implements ISupportInitialize

        Public Shadows Event Click()

        Public Property Data As String = Today.ToString("dd'/'MM'/'yyyy")
        Public Property AutoRedraw As Boolean

        Public Sub New()
            Size = New Size(19, 19)
            BackgroundImageLayout = ImageLayout.Stretch
            BorderStyle = BorderStyle.FixedSingle
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            Dim d As Date
            If Date.TryParse(Data, d) Then cal.SetDate(d)
            Using f As New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .Text = "Data",
                    .StartPosition = FormStartPosition.Manual, .ShowInTaskbar = False}
                f.Controls.Add(cal)
                f.ClientSize = cal.Size
                f.Location = PointToScreen(New Point(0, Height))
                AddHandler cal.DateSelected, Sub() f.DialogResult = DialogResult.OK
                If f.ShowDialog(FindForm()) = DialogResult.OK Then
                    Data = cal.SelectionStart.ToString("dd'/'MM'/'yyyy")
                    RaiseEvent Click()
                End If
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' A small calendar sheet over the (blank) picture.
            e.Graphics.DrawRectangle(Pens.DimGray, 3, 4, Width - 8, Height - 9)
            e.Graphics.FillRectangle(Brushes.Firebrick, 3, 4, Width - 8, 3)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
