Partial Friend Class F77RelJornada
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Every step acts on oExcel.Selection, so each Select must come before the formatting that
	''' relies on it.
	''' </summary>
	Private Sub FormataDocXLS(ByRef oExcel As Object, ByRef oSheet As Object, ByVal pLinhaIni As Integer, ByVal pLinhaFim As Integer)

        ' Only the header row is styled here. The data rows below keep the plain format they were
        ' written with.
        oSheet.Range("A1:P1").Select()
        With oExcel.Selection.Interior
            ' In Excel, Pattern 1 is a solid fill and -4105 is the automatic pattern colour.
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
        ' With the panes already frozen, selecting row 1 before AutoFilter makes the header cells
        ' carry the filter drop-downs.
        oExcel.Rows("1:1").Select()
        oExcel.Selection.AutoFilter()
        ' Columns are auto-fitted only after values and filter buttons are in place, so the widths
        ' match the final content. A1 is then reselected so the saved sheet opens at its top-left
        ' corner.
        oSheet.Cells.Select()
        oSheet.Cells.EntireColumn.AutoFit()
        oSheet.Range("A1").Select()

    End Sub
    ' Exports this station's CPA_REL_JORNADA rows (the report's own rows) to a spreadsheet the user names.
    Private Sub sGeraExcel()
        Dim rs As ADODB.Recordset
        Dim oXlApp As Object
        Dim oXlBook As Object
        Dim oXlSheet As Object
        Dim sArquivo As String
        ' The order of these field names sets the column order of every data row. The header
        ' labels added below must follow the same order.
        Dim vCampos() As String = {"mteNroMatrExterno", "mteNomeExtenso", "Competencia", "Data", "HoraInicio", "HoraPonto", "Excesso", "Jornada", "Aux1"}
        Dim vLinhas As New List(Of Object())
        Try
            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salvar arquivo de exportação como"
                .InitDir = HSIS.DiretorioTemp
                ' With CancelError set, cancelling the dialog raises an error. The Catch then
                ' handles it, so no query runs and no file is written.
                .CancelError = True
                .Filter = "(*.xlsx) | *.xlsx"
                .FileName = "JORNADA_" & HSIS.CodEmpresa & "_" & HSIS.NroEstacao & ".xlsx"
                ' Action 2 shows the Save As form of the dialog.
                .Action = 2
                sArquivo = .FileName
            End With

            vLinhas.Add(New Object() {"Matrícula", "Colaborador", "Competência", "Data", "Início", "Ponto", "Excesso", "Jornada", "Auxiliar"})
            ' The join matches each report row to its person's external registration. The rows are
            ' sorted by name and then by date.
            rs = HSIS.BDConexao.Execute("SELECT * FROM CPA_REL_JORNADA, MATRICULA_EXTERNA WHERE CodPessoa=mteCodPessoa and NroEstacao = " & HSIS.NroEstacao & " order by mteNomeExtenso, data")
            Do While Not rs.EOF
                ' Prefixing each value with an empty string turns Null fields into text, so every
                ' cell in the grid is a string.
                vLinhas.Add(Array.ConvertAll(vCampos, Function(c) CObj("" & rs.Fields(c).Value)))
                rs.MoveNext()
            Loop
            rs.Close()

            ' A two-dimensional grid lets the whole block go to Excel in one Range assignment.
            ' With no data rows it is 1 by 9, holding only the header.
            Dim vArray(vLinhas.Count - 1, vCampos.Length - 1) As Object
            For i As Integer = 0 To vLinhas.Count - 1
                For j As Integer = 0 To vCampos.Length - 1
                    vArray(i, j) = vLinhas(i)(j)
                Next
            Next

            oXlApp = CreateObject6("Excel.Application", "")
            oXlBook = oXlApp.Workbooks.Add()
            oXlSheet = oXlBook.Worksheets(1)
            ' Resize gives the target range exactly the grid's shape: vLinhas.Count rows by 9
            ' columns, starting at A1.
            oXlSheet.Range("A1").Resize(vLinhas.Count, vCampos.Length).Value = vArray
            ' The header sits on row 1, so the data rows run from 2 to vLinhas.Count.
            Call FormataDocXLS(oXlApp, oXlSheet, 2, vLinhas.Count)
            oXlBook.SaveAs(sArquivo)
            oXlApp.Quit()
            MsgBox6("Processo Concluido!", vbInformation, "Exportação")

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "AVISO - sGeraExcel")
        End Try
    End Sub

End Class
