' Stands in for the VB6 migration run-time's MSFlexGrid (VB6MSFlexGrid) over a DataGridView:
' every VB6 row is a grid row (the fixed rows and columns are drawn as headers), Row/Col name the
' current cell, ColWidth is in twips as VB6 gives it.
Imports System.ComponentModel

Namespace Global.VBLibrary

    Public Class VB6FlexGridBase
        Inherits DataGridView
        Implements VB6Control

        ' VB6 measures: Left, Top, Width and Height in twips.
        Public Shadows Property Left As Single
            Get
                Return MyBase.Left * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Left = CInt(value / VB6Twips.TwipsPerPixel)
            End Set
        End Property
        Public Shadows Property Top As Single
            Get
                Return MyBase.Top * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Top = CInt(value / VB6Twips.TwipsPerPixel)
            End Set
        End Property
        Public Shadows Property Width As Single
            Get
                Return MyBase.Width * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Width = CInt(value / VB6Twips.TwipsPerPixel)
            End Set
        End Property
        Public Shadows Property Height As Single
            Get
                Return MyBase.Height * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Height = CInt(value / VB6Twips.TwipsPerPixel)
            End Set
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        Public Sub BeginInit()
            DirectCast(Me, ISupportInitialize).BeginInit()
        End Sub

        Public Sub EndInit()
            DirectCast(Me, ISupportInitialize).EndInit()
        End Sub

        Private mRow, mCol As Integer
        Private mRowSel, mColSel As Integer
        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer = 1
        Private ReadOnly mPictures As New Dictionary(Of DataGridViewCell, Image)
        Private mBackColorFixed As Color = SystemColors.Control
        Private mForeColorFixed As Color = SystemColors.ControlText
        Private mBackColorSel As Color = SystemColors.Highlight
        Private mForeColorSel As Color = SystemColors.HighlightText
        Private mHighLight As MSFlexGridLib.HighLightSettings = MSFlexGridLib.HighLightSettings.flexHighlightAlways
        Public Shadows Event Click()
        Public Event DblClick()

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AllowUserToOrderColumns = False
            RowHeadersVisible = False
            ColumnHeadersVisible = False
            [ReadOnly] = True
            MultiSelect = False
            EditMode = DataGridViewEditMode.EditProgrammatically
            MyBase.SelectionMode = DataGridViewSelectionMode.CellSelect
            BackgroundColor = SystemColors.AppWorkspace
            RowTemplate.Height = 19
            Rows = 2
            Cols = 2
        End Sub

        ' ---- size ----
        Public Shadows Property Rows As Integer
            Get
                Return MyBase.Rows.Count
            End Get
            Set(ByVal value As Integer)
                While MyBase.Rows.Count > value
                    MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
                End While
                Dim first As Integer = MyBase.Rows.Count
                If first < value AndAlso ColumnCount > 0 Then MyBase.Rows.Add(value - first)
                If mRow >= value Then mRow = Math.Max(value - 1, 0)
                StyleFixed(If(first > mFixedRows, first, 0))
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return ColumnCount
            End Get
            Set(ByVal value As Integer)
                Dim rowsWanted As Integer = Math.Max(MyBase.Rows.Count, If(ColumnCount = 0, 2, 0))
                While ColumnCount > value
                    Columns.RemoveAt(ColumnCount - 1)
                End While
                While ColumnCount < value
                    Dim c As New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable, .MinimumWidth = 2, .Width = 64}
                    Columns.Add(c)
                End While
                If MyBase.Rows.Count < rowsWanted AndAlso ColumnCount > 0 Then MyBase.Rows.Add(rowsWanted - MyBase.Rows.Count)
                If mCol >= value Then mCol = Math.Max(value - 1, 0)
                StyleFixed(0)
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(ByVal value As Integer)
                mFixedRows = value
                StyleFixed(0)
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(ByVal value As Integer)
                mFixedCols = value
                StyleFixed(0)
            End Set
        End Property

        ''' Draws the fixed rows and columns (from row firstRow on) as VB6's grey headers.
        Private Sub StyleFixed(ByVal firstRow As Integer)
            For r As Integer = firstRow To MyBase.Rows.Count - 1
                Dim fixedRow As Boolean = r < mFixedRows
                MyBase.Rows(r).Frozen = fixedRow AndAlso r < MyBase.Rows.Count - 1
                If Not fixedRow AndAlso mFixedCols = 0 Then Continue For
                For c As Integer = 0 To ColumnCount - 1
                    Dim cell As DataGridViewCell = MyBase.Rows(r).Cells(c)
                    If fixedRow OrElse c < mFixedCols Then
                        cell.Style.BackColor = mBackColorFixed
                        cell.Style.ForeColor = mForeColorFixed
                        cell.Style.SelectionBackColor = mBackColorFixed
                        cell.Style.SelectionForeColor = mForeColorFixed
                    End If
                Next
            Next
        End Sub

        ' ---- cells ----
        Public Property TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
            Get
                Dim v As Object = MyBase.Rows(Row).Cells(Col).Value
                Return If(v Is Nothing, "", v.ToString())
            End Get
            Set(ByVal value As String)
                MyBase.Rows(Row).Cells(Col).Value = value
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= MyBase.Rows.Count Then Throw New ArgumentOutOfRangeException("Row")
                mRow = value
                mRowSel = value
                ShowSelection()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= ColumnCount Then Throw New ArgumentOutOfRangeException("Col")
                mCol = value
                ' Unlike Row, this setter does not call ShowSelection, so the highlighted cell
                ' stays where it was; in VB6 setting Col moves the highlight to the new current
                ' cell.
                mColSel = value
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(ByVal value As Integer)
                mRowSel = value
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(ByVal value As Integer)
                mColSel = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If MyBase.Rows.Count = 0 OrElse ColumnCount = 0 Then Return ""
                Return TextMatrix(mRow, mCol)
            End Get
            Set(ByVal value As String)
                If MyBase.Rows.Count = 0 OrElse ColumnCount = 0 Then Return
                TextMatrix(mRow, mCol) = value
            End Set
        End Property

        Private ReadOnly Property Current As DataGridViewCell
            Get
                Return MyBase.Rows(mRow).Cells(mCol)
            End Get
        End Property

        Public Property CellBackColor As Color
            Get
                Return Current.Style.BackColor
            End Get
            Set(ByVal value As Color)
                Current.Style.BackColor = value
                Current.Style.SelectionBackColor = value
            End Set
        End Property

        Public Property CellFontBold As Boolean
            Get
                Return If(Current.Style.Font, Font).Bold
            End Get
            Set(ByVal value As Boolean)
                Current.Style.Font = New Font(If(Current.Style.Font, Font), If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property

        Public Property CellAlignment As MSFlexGridLib.AlignmentSettings
            Get
                Return ToFlex(Current.Style.Alignment)
            End Get
            Set(ByVal value As MSFlexGridLib.AlignmentSettings)
                Current.Style.Alignment = ToNet(value)
            End Set
        End Property

        ''' Merging is not drawn; the setting is kept.
        Public Property MergeCol(ByVal Index As Integer) As Boolean
            Get
                Return mMergeCols.Contains(Index)
            End Get
            Set(ByVal value As Boolean)
                If value Then mMergeCols.Add(Index) Else mMergeCols.Remove(Index)
            End Set
        End Property
        Private ReadOnly mMergeCols As New HashSet(Of Integer)

        ''' A picture shown in the current cell; the same object is given back.
        Public Property CellPicture As Image
            Get
                Dim p As Image = Nothing
                mPictures.TryGetValue(Current, p)
                Return p
            End Get
            Set(ByVal value As Image)
                If value Is Nothing Then mPictures.Remove(Current) Else mPictures(Current) = value
                InvalidateCell(Current)
            End Set
        End Property

        ''' In twips, as VB6 gives it.
        Public Property ColWidth(ByVal Index As Integer) As Integer
            Get
                Return Columns(Index).Width * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 64 * VB6Twips.TwipsPerPixel
                Dim px As Integer = value \ VB6Twips.TwipsPerPixel
                Columns(Index).Visible = px > 0
                If px > 0 Then Columns(Index).Width = Math.Max(px, 2)
            End Set
        End Property

        Public Property ColAlignment(ByVal Index As Integer) As MSFlexGridLib.AlignmentSettings
            Get
                Return ToFlex(Columns(Index).DefaultCellStyle.Alignment)
            End Get
            Set(ByVal value As MSFlexGridLib.AlignmentSettings)
                Columns(Index).DefaultCellStyle.Alignment = ToNet(value)
            End Set
        End Property

        Public Property FixedAlignment(ByVal Index As Integer) As MSFlexGridLib.AlignmentSettings
            Get
                If mFixedRows = 0 OrElse MyBase.Rows.Count = 0 Then Return MSFlexGridLib.AlignmentSettings.flexAlignGeneral
                Return ToFlex(MyBase.Rows(0).Cells(Index).Style.Alignment)
            End Get
            Set(ByVal value As MSFlexGridLib.AlignmentSettings)
                For r As Integer = 0 To Math.Min(mFixedRows, MyBase.Rows.Count) - 1
                    MyBase.Rows(r).Cells(Index).Style.Alignment = ToNet(value)
                Next
            End Set
        End Property

        Private Shared Function ToNet(ByVal a As MSFlexGridLib.AlignmentSettings) As DataGridViewContentAlignment
            Select Case a
                Case MSFlexGridLib.AlignmentSettings.flexAlignLeftTop : Return DataGridViewContentAlignment.TopLeft
                Case MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter : Return DataGridViewContentAlignment.MiddleLeft
                Case MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom : Return DataGridViewContentAlignment.BottomLeft
                Case MSFlexGridLib.AlignmentSettings.flexAlignCenterTop : Return DataGridViewContentAlignment.TopCenter
                Case MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom : Return DataGridViewContentAlignment.BottomCenter
                Case MSFlexGridLib.AlignmentSettings.flexAlignRightTop : Return DataGridViewContentAlignment.TopRight
                Case MSFlexGridLib.AlignmentSettings.flexAlignRightCenter : Return DataGridViewContentAlignment.MiddleRight
                Case MSFlexGridLib.AlignmentSettings.flexAlignRightBottom : Return DataGridViewContentAlignment.BottomRight
                Case Else : Return DataGridViewContentAlignment.NotSet
            End Select
        End Function

        Private Shared Function ToFlex(ByVal a As DataGridViewContentAlignment) As MSFlexGridLib.AlignmentSettings
            For Each f As MSFlexGridLib.AlignmentSettings In [Enum].GetValues(GetType(MSFlexGridLib.AlignmentSettings))
                If ToNet(f) = a Then Return f
            Next
            Return MSFlexGridLib.AlignmentSettings.flexAlignGeneral
        End Function

        ''' VB6 Clear: empties every cell, keeps the size.
        Public Sub Clear()
            ' Only values and pictures are emptied here; colours, fonts and alignments set through
            ' the Cell properties stay, whereas VB6 Clear also removes cell formatting.
            For Each r As DataGridViewRow In MyBase.Rows
                For Each c As DataGridViewCell In r.Cells
                    c.Value = Nothing
                Next
            Next
            mPictures.Clear()
        End Sub

        ''' VB6 AddItem: a tab-separated row, at the end or at Index.
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            Dim parts As String() = Item.Split(ControlChars.Tab)
            Dim r As Integer
            ' Rows added here are not passed through StyleFixed, so their fixed-column cells keep
            ' the default colours instead of the fixed colours VB6 draws for every row.
            If Index Is Nothing Then
                r = MyBase.Rows.Add()
            Else
                r = CInt(Index)
                MyBase.Rows.Insert(r, 1)
            End If
            For c As Integer = 0 To Math.Min(parts.Length, ColumnCount) - 1
                MyBase.Rows(r).Cells(c).Value = parts(c)
            Next
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            MyBase.Rows.RemoveAt(Index)
        End Sub

        ' ---- appearance set by the designers ----
        Public Property AllowBigSelection As Boolean
        ''' <summary>
        ''' Only stored, like the other properties in this group; user resizing follows the
        ''' DataGridView's own settings instead, and the constructor turns row resizing off.
        ''' </summary>
        Public Property AllowUserResizing As MSFlexGridLib.AllowUserResizeSettings
        Public Property Appearance As MSFlexGridLib.AppearanceSettings
        Public Property FocusRect As MSFlexGridLib.FocusRectSettings
        Public Property GridLinesFixed As MSFlexGridLib.GridLineSettings
        Public Property GridColorFixed As Color
        Public Property GridLineWidth As Integer
        ''' <summary>
        ''' Only stored; VB6 also parses it into header text, column widths and alignments, but here
        ''' it changes nothing in the grid.
        ''' </summary>
        Public Property FormatString As String
        Public Property MergeCells As MSFlexGridLib.MergeCellsSettings
        ''' <summary>
        ''' Only stored; setting it to False does not hold back painting, unlike VB6, where drawing
        ''' waits until Redraw is True again.
        ''' </summary>
        Public Property Redraw As Boolean = True

        Public Property BackColorBkg As Color
            Get
                Return BackgroundColor
            End Get
            Set(ByVal value As Color)
                If Not value.IsEmpty Then BackgroundColor = value
            End Set
        End Property

        Public Property BackColorFixed As Color
            Get
                Return mBackColorFixed
            End Get
            Set(ByVal value As Color)
                If value.IsEmpty Then Return
                mBackColorFixed = value
                StyleFixed(0)
            End Set
        End Property

        Public Property ForeColorFixed As Color
            Get
                Return mForeColorFixed
            End Get
            Set(ByVal value As Color)
                If value.IsEmpty Then Return
                mForeColorFixed = value
                StyleFixed(0)
            End Set
        End Property

        Public Property BackColorSel As Color
            Get
                Return mBackColorSel
            End Get
            Set(ByVal value As Color)
                If value.IsEmpty Then Return
                mBackColorSel = value
                DefaultCellStyle.SelectionBackColor = value
            End Set
        End Property

        Public Property ForeColorSel As Color
            Get
                Return mForeColorSel
            End Get
            Set(ByVal value As Color)
                If value.IsEmpty Then Return
                mForeColorSel = value
                DefaultCellStyle.SelectionForeColor = value
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return DefaultCellStyle.BackColor
            End Get
            Set(ByVal value As Color)
                If Not value.IsEmpty Then DefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Shadows Property GridColor As Color
            Get
                Return MyBase.GridColor
            End Get
            Set(ByVal value As Color)
                If Not value.IsEmpty Then MyBase.GridColor = value
            End Set
        End Property

        Public Property GridLines As MSFlexGridLib.GridLineSettings
            Get
                Return If(CellBorderStyle = DataGridViewCellBorderStyle.None, MSFlexGridLib.GridLineSettings.flexGridNone, MSFlexGridLib.GridLineSettings.flexGridFlat)
            End Get
            Set(ByVal value As MSFlexGridLib.GridLineSettings)
                ' flexGridInset and flexGridRaised both become plain single borders here, so the
                ' getter gives back flexGridFlat for them instead of the value that was set.
                CellBorderStyle = If(value = MSFlexGridLib.GridLineSettings.flexGridNone, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.Single)
            End Set
        End Property

        Public Property HighLight As MSFlexGridLib.HighLightSettings
            Get
                Return mHighLight
            End Get
            Set(ByVal value As MSFlexGridLib.HighLightSettings)
                mHighLight = value
                ShowSelection()
            End Set
        End Property

        Public Shadows Property BorderStyle As MSFlexGridLib.BorderStyleSettings
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, MSFlexGridLib.BorderStyleSettings.flexBorderNone, MSFlexGridLib.BorderStyleSettings.flexBorderSingle)
            End Get
            Set(ByVal value As MSFlexGridLib.BorderStyleSettings)
                MyBase.BorderStyle = If(value = MSFlexGridLib.BorderStyleSettings.flexBorderNone, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Shadows Property ScrollBars As MSFlexGridLib.ScrollBarsSettings
            Get
                Return CType(CInt(MyBase.ScrollBars), MSFlexGridLib.ScrollBarsSettings)
            End Get
            Set(ByVal value As MSFlexGridLib.ScrollBarsSettings)
                MyBase.ScrollBars = CType(CInt(value), Windows.Forms.ScrollBars)
            End Set
        End Property

        Public Shadows Property SelectionMode As MSFlexGridLib.SelectionModeSettings
            Get
                Select Case MyBase.SelectionMode
                    Case DataGridViewSelectionMode.FullRowSelect : Return MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
                    Case DataGridViewSelectionMode.FullColumnSelect : Return MSFlexGridLib.SelectionModeSettings.flexSelectionByColumn
                    Case Else : Return MSFlexGridLib.SelectionModeSettings.flexSelectionFree
                End Select
            End Get
            Set(ByVal value As MSFlexGridLib.SelectionModeSettings)
                Select Case value
                    Case MSFlexGridLib.SelectionModeSettings.flexSelectionByRow : MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    ' flexSelectionByColumn falls to cell selection here, so this setter never
                    ' selects whole columns and the getter never returns flexSelectionByColumn,
                    ' unlike VB6.
                    Case Else : MyBase.SelectionMode = DataGridViewSelectionMode.CellSelect
                End Select
            End Set
        End Property

        Private Sub ShowSelection()
            If MyBase.Rows.Count = 0 OrElse ColumnCount = 0 Then Return
            ClearSelection()
            ' Only flexHighlightNever is checked; flexHighlightWithFocus shows the selection even
            ' when the grid does not have focus, where VB6 hides it.
            If mHighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever Then Return
            If MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                MyBase.Rows(mRow).Selected = True
            Else
                MyBase.Rows(mRow).Cells(mCol).Selected = True
            End If
        End Sub

        ' ---- VB6Control: measures in twips ----
        Private Property TwipsWidth As Integer Implements VB6Control.Width
            Get
                Return MyBase.Width * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Integer)
                MyBase.Width = value \ VB6Twips.TwipsPerPixel
            End Set
        End Property

        Private Property TwipsHeight As Integer Implements VB6Control.Height
            Get
                Return MyBase.Height * VB6Twips.TwipsPerPixel
            End Get
            Set(ByVal value As Integer)
                MyBase.Height = value \ VB6Twips.TwipsPerPixel
            End Set
        End Property

        ' ---- events ----
        Protected Overrides Sub OnCellMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                mRow = e.RowIndex : mRowSel = e.RowIndex
                mCol = e.ColumnIndex : mColSel = e.ColumnIndex
            End If
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If CurrentCell IsNot Nothing Then
                mRow = CurrentCell.RowIndex : mRowSel = mRow
                mCol = CurrentCell.ColumnIndex : mColSel = mCol
            End If
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            RaiseEvent Click()
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            RaiseEvent DblClick()
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim p As Image = Nothing
            If mPictures.TryGetValue(MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex), p) AndAlso p IsNot Nothing Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim x As Integer = e.CellBounds.X + (e.CellBounds.Width - p.Width) \ 2
                Dim y As Integer = e.CellBounds.Y + (e.CellBounds.Height - p.Height) \ 2
                e.Graphics.DrawImage(p, x, y, p.Width, p.Height)
                e.Handled = True
            End If
        End Sub
    End Class

    Public Class VB6MSFlexGrid
        Inherits VB6FlexGridBase

        Public Shadows Function get_TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
            Return TextMatrix(Row, Col)
        End Function

        Public Shadows Sub set_TextMatrix(ByVal Row As Integer, ByVal Col As Integer, ByVal value As String)
            TextMatrix(Row, Col) = value
        End Sub

        Public Shadows Sub set_ColAlignment(ByVal Index As Integer, ByVal value As MSFlexGridLib.AlignmentSettings)
            ColAlignment(Index) = value
        End Sub

        Public Shadows Sub set_ColWidth(ByVal Index As Integer, ByVal value As Integer)
            ColWidth(Index) = value
        End Sub

        Public Shadows Sub set_FixedAlignment(ByVal Index As Integer, ByVal value As MSFlexGridLib.AlignmentSettings)
            FixedAlignment(Index) = value
        End Sub
    End Class

End Namespace
