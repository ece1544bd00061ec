' Formats a report worksheet through late-bound Excel objects and turns minute counts into
' hour:minute text. FormataDocXLS works by selecting a range on oSheet and then changing
' oExcel.Selection, so each formatting block depends on the Select just before it and on oSheet
' being the sheet shown in oExcel's active window. It styles header row 1 over columns A to AL,
' freezes and filters that row, shades fixed column groups and sets number formats from row 2 down
' to pLinhaFim, then leaves A1 selected. ConvMin2Hora is a separate helper that shares no state
' with the formatting code.
Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form


    '==============================================================================================
    '   Data       : 02/06/2015.
    '   Objetivo   : Formata a planilha Excel por completo
    '   Parâmetros : oSheet -> Aba do Excel (plan1, plan2, ...)
    '                pLinhaIni e pLinhaFim -> Iniciar e Fim do preenchimento da planilha  
    '   Retorno    : Sem Retorno.
    '==============================================================================================
    Private Sub FormataDocXLS(ByRef oExcel As Object, ByRef oSheet As Object, ByVal pLinhaIni As Integer, ByVal pLinhaFim As Integer)
        Dim sMsg As String

        Try
            '-- Formata as linhas do cabeçalho 1:1
            oSheet.Range("A1:AL1").Select()

            ' Each With oExcel.Selection block acts on whatever the preceding Select chose, so the
            ' Select calls must stay directly before their blocks or the wrong range gets
            ' formatted. A TintAndShade of about -0.15 darkens theme colour 1 by roughly 15%,
            ' giving the grey header fill.
            With oExcel.Selection.Interior
                .Pattern = 1 'xlPatternSolid
                .PatternColorIndex = -4105 ' xlAutomatic
                .ThemeColor = 1 'xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            ' Border indexes 5 to 12 are the Excel border constants named beside each: the two
            ' diagonals are cleared, and the four edges and both inside borders get thin
            ' continuous lines, so every header cell is boxed.
            With oExcel.Selection.Borders(5) 'xlDiagonalDown
                .LineStyle = -4142 'xlNone
            End With

            With oExcel.Selection.Borders(6) 'xlDiagonalUp
                .LineStyle = -4142 'xlNone
            End With

            With oExcel.Selection.Borders(7) 'xlEdgeLeft
                .LineStyle = 1 ' xlContinuous
                .ColorIndex = 0 'xlAutomatic
                .TintAndShade = 0
                .Weight = 2 'xlThin
            End With

            With oExcel.Selection.Borders(8) 'xlEdgeTop
                .LineStyle = 1 'xlContinuous
                .ColorIndex = 0 'xlAutomatic
                .TintAndShade = 0
                .Weight = 2 'xlThin
            End With

            With oExcel.Selection.Borders(9) 'xlEdgeBottom 
                .LineStyle = 1 'xlContinuous
                .ColorIndex = 0 'xlAutomatic
                .TintAndShade = 0
                .Weight = 2 'xlThin
            End With

            With oExcel.Selection.Borders(10) 'xlEdgeRight
                .LineStyle = 1 'xlContinuous
                .ColorIndex = 0 ' xlAutomatic
                .TintAndShade = 0
                .Weight = 2 'xlThin
            End With


            With oExcel.Selection.Borders(11) 'xlInsideVertical
                .LineStyle = 1 ' xlContinuous
                .ColorIndex = 0 'xlAutomatic
                .TintAndShade = 0
                .Weight = 2 ' xlThin
            End With

            With oExcel.Selection.Borders(12) 'xlInsideHorizontal
                .LineStyle = 1 ' xlContinuous
                .ColorIndex = 0 'xlAutomatic
                .TintAndShade = 0
                .Weight = 2 'xlThin
            End With

            ' SplitRow 1 with SplitColumn 0 puts the split just under row 1, and FreezePanes then
            ' keeps the header visible while rows scroll, without freezing any column.
            With oExcel.ActiveWindow
                .SplitColumn = 0
                .SplitRow = 1
            End With
            oExcel.ActiveWindow.FreezePanes = True

            oExcel.Rows("1:1").Select()

            ' AutoFilter on the selected row 1 adds filter drop-downs to the header cells over the
            ' data below them.
            oExcel.Selection.AutoFilter()

            '-- linha do cabeçalho, com cor 
            oSheet.Range("A1:AL1").Select()
            ' Reapplies the same grey fill to the header after the filter has been added.
            With oExcel.Selection.Interior
                .Pattern = 1 '-> xlSolid
                .PatternColorIndex = -4105 '-> xlAutomatic
                .ThemeColor = 1 ' -> xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            'M;N;O;P;X;Y;AB;AC;AF;AG
            oSheet.Range(String.Format("M2:P{0}", pLinhaFim)).Select()
            ' The column groups M:P, X:Y, AB:AC and AF:AG get the header's grey fill from row 2
            ' down to pLinhaFim; with pLinhaFim = 50 the first range is "M2:P50".
            With oExcel.Selection.Interior
                .Pattern = 1 '-> xlSolid
                .PatternColorIndex = -4105 '-> xlAutomatic
                .ThemeColor = 1 ' -> xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            oSheet.Range(String.Format("X2:Y{0}", pLinhaFim)).Select()
            With oExcel.Selection.Interior
                .Pattern = 1 '-> xlSolid
                .PatternColorIndex = -4105 '-> xlAutomatic
                .ThemeColor = 1 ' -> xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            oSheet.Range(String.Format("AB2:AC{0}", pLinhaFim)).Select()
            With oExcel.Selection.Interior
                .Pattern = 1 '-> xlSolid
                .PatternColorIndex = -4105 '-> xlAutomatic
                .ThemeColor = 1 ' -> xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            oSheet.Range(String.Format("AF2:AG{0}", pLinhaFim)).Select()
            With oExcel.Selection.Interior
                .Pattern = 1 '-> xlSolid
                .PatternColorIndex = -4105 '-> xlAutomatic
                .ThemeColor = 1 ' -> xlThemeColorDark1
                .TintAndShade = -0.149998474074526
                .PatternTintAndShade = 0
            End With

            '-- Definir a largura da coluna para coluna com o tamanho exato do texto digitado.
            oSheet.Cells.Select()
            ' AutoFit sizes every column to its content as it is formatted at this point, before
            ' the number formats below are applied.
            oSheet.Cells.EntireColumn.AutoFit()

            '--volta situação normal
            oSheet.Range("A1").Select()

            '-- Negrito da linha 1 
            oSheet.Range("A1:AL1").Select()
            oExcel.Selection.Font.Bold = True

            '-- Formata as colunas (colocando sempre 2 linhas de seleção para identificar)
            '-- 1
            oSheet.Range(String.Format("A2:A{0}", pLinhaFim)).Select()
            ' Columns A, B and K first get the text format "@" and then "dd/mm/yyyy"; only the
            ' last NumberFormat assigned stays in effect, so these cells end up with the date
            ' format.
            oExcel.Selection.NumberFormat = "@"
            oExcel.Selection.NumberFormat = "dd/mm/yyyy"

            '-- 2
            oSheet.Range(String.Format("B2:B{0}", pLinhaFim)).Select()
            oExcel.Selection.NumberFormat = "@"
            oExcel.Selection.NumberFormat = "dd/mm/yyyy"

            '-- 3
            oSheet.Range(String.Format("C2:C{0}", pLinhaFim)).Select()
            ' The "0" format shows columns C, G and W as whole numbers, with no decimals and no
            ' thousands separator.
            oExcel.Selection.NumberFormat = "0"

            '-- 4
            oSheet.Range(String.Format("G2:G{0}", pLinhaFim)).Select()
            oExcel.Selection.NumberFormat = "0"

            '-- 5
            oSheet.Range(String.Format("W2:W{0}", pLinhaFim)).Select()
            oExcel.Selection.NumberFormat = "0"

            '-- Formata colunas, para que eles fique tipo data 
            oSheet.Range(String.Format("K2:K{0}", pLinhaFim)).Select()
            oExcel.Selection.NumberFormat = "@"
            oExcel.Selection.NumberFormat = "dd/mm/yyyy"

            '-- volta posição
            oSheet.Range("A1").Select()

            Exit Sub

        Catch ex As Exception
            ' Any error from the late-bound Excel calls, such as Select failing because oSheet is
            ' not the active sheet, ends up here; the message is shown, the remaining formatting
            ' is skipped, and nothing is rethrown.
            sMsg = ex.Message
            MsgBox(sMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "AVISO - FormataDocXLS")
        End Try
    End Sub

    ''' <summary>
    ''' Turns a count of minutes into "hours:minutes" text for display.
    ''' </summary>
    Private Function ConvMin2Hora(ByVal pMinutos As Short) As String

        ' Zero or negative minutes give an empty string rather than a zero time, leaving the cell
        ' blank.
        If (pMinutos <= 0) Then
            Return ""
        End If

        If (pMinutos < 60) Then
            ' Under 60 minutes the padding is done by hand: 5 gives "00:05" and 45 gives "00:45".
            If (pMinutos < 10) Then
                Return "00:0" & pMinutos
            Else
                Return "00:" & pMinutos
            End If
        Else
            ' For 125 minutes, Int(125 / 60) = 2 hours and 125 Mod 60 = 5 minutes; each part goes
            ' through Format6 with the pattern "0#" and the two are joined with a colon.
            Return VBLibrary.VB6Methods.Format6((Int(pMinutos / 60)), "0#", 0, 0) & ":" & VBLibrary.VB6Methods.Format6((pMinutos Mod 60), "0#", 0, 0)
        End If

    End Function
    '=====================================================================
End Class
