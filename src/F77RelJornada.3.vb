Partial Friend Class F77RelJornada
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Every step acts on oExcel.Selection, so each Select must come before the formatting that
	''' relies on it.
	''' </summary>
	Private Sub FormataDocXLS(ByRef oExcel As Object, ByRef oSheet As Object, ByVal pLinhaIni As Integer, ByVal pLinhaFim As Integer)

        oSheet.Range("A1:P1").Select()
        With oExcel.Selection.Interior
            .Pattern = 1
            .PatternColorIndex = -4105
            .ThemeColor = 1
            ' A negative tint darkens the theme colour by about 15%, giving grey shading.
            .TintAndShade = -0.149998474074526
            .PatternTintAndShade = 0
        End With
        ' Borders 5 and 6 are the diagonals; -4142 removes them.
        oExcel.Selection.Borders(5).LineStyle = -4142
        oExcel.Selection.Borders(6).LineStyle = -4142
        ' Indices 7 to 12 are the outer edges and inner lines, drawn thin and continuous.
        With oExcel.Selection.Borders(7)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        With oExcel.Selection.Borders(8)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        With oExcel.Selection.Borders(9)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        With oExcel.Selection.Borders(10)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        With oExcel.Selection.Borders(11)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        With oExcel.Selection.Borders(12)
            .LineStyle = 1
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 2
        End With
        ' The split must sit below row 1 before FreezePanes, so only the header stays fixed.
        With oExcel.ActiveWindow
            .SplitColumn = 0
            .SplitRow = 1
        End With
        oExcel.ActiveWindow.FreezePanes = True
        oExcel.Rows("1:1").Select()
        oExcel.Selection.AutoFilter()
        oSheet.Cells.Select()
        oSheet.Cells.EntireColumn.AutoFit()
        oSheet.Range("A1").Select()

    End Sub
End Class
