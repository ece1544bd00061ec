' Stands in for the VB6 intrinsic controls of the VB6 migration run-time (label, text box, buttons,
' check and option boxes, frame, lists, combo, picture box, masked edit box, shape, line, drive and
' directory lists, progress bar): Windows Forms controls that keep their VB6 members and events.
Imports System.ComponentModel
Imports System.IO

Namespace Global.VBLibrary

    Public Class VB6Label
        Inherits Label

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

        Public Event Change()
        Private mBackStyle As VB6BackStyleConstants = VB6BackStyleConstants.Opaque

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Change()
        End Sub

        Public Property BackStyle As VB6BackStyleConstants
            Get
                Return mBackStyle
            End Get
            Set(ByVal value As VB6BackStyleConstants)
                mBackStyle = value
                If value = VB6BackStyleConstants.Transparent Then BackColor = Color.Transparent
            End Set
        End Property

        Public Shadows Property BorderStyle As VB6BorderStyleConstants
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, VB6BorderStyleConstants.None, VB6BorderStyleConstants.FixedSingle)
            End Get
            Set(ByVal value As VB6BorderStyleConstants)
                MyBase.BorderStyle = If(value = VB6BorderStyleConstants.None, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property Appearance As VB6AppearanceConstants

        Public Property Alignment As VBRUN.AlignmentConstants
            Get
                Select Case TextAlign
                    Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : Return VBRUN.AlignmentConstants.vbRightJustify
                    Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : Return VBRUN.AlignmentConstants.vbCenter
                    Case Else : Return VBRUN.AlignmentConstants.vbLeftJustify
                End Select
            End Get
            Set(ByVal value As VBRUN.AlignmentConstants)
                Select Case value
                    Case VBRUN.AlignmentConstants.vbRightJustify : TextAlign = ContentAlignment.TopRight
                    Case VBRUN.AlignmentConstants.vbCenter : TextAlign = ContentAlignment.TopCenter
                    Case Else : TextAlign = ContentAlignment.TopLeft
                End Select
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return VB6Support.GetToolTip(Me)
            End Get
            Set(ByVal value As String)
                VB6Support.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' VB6TextBox keeps the inherited Left, Top, Width and Height, which are in pixels in this
    ''' stub, whereas the VB6 text box measures them in its container's scale, twips by default.
    ''' </summary>
    Public Class VB6TextBox
        Inherits TextBox

        Public Sub SetFocus()
            Focus()
        End Sub

        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)

        Public Property HelpContextID As Integer

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then e.Handled = True Else e.KeyChar = ChrW(k)
            MyBase.OnKeyPress(e)
        End Sub

        Public Property Locked As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = value
            End Set
        End Property

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = Math.Min(Math.Max(value, 0), TextLength)
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = Math.Max(value, 0)
            End Set
        End Property

    End Class

    Public Class VB6CommandButton
        Inherits Button

        Public Sub SetFocus()
            Focus()
        End Sub

        Private mPicture As Image
        Private mDisabledPicture As Image

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property Style As VBRUN.ButtonConstants

        Public Property Picture As Image
            Get
                Return mPicture
            End Get
            Set(ByVal value As Image)
                mPicture = value
                ShowPicture()
            End Set
        End Property

        Public Property DisabledPicture As Image
            Get
                Return mDisabledPicture
            End Get
            Set(ByVal value As Image)
                mDisabledPicture = value
                ShowPicture()
            End Set
        End Property

        ''' VB6: setting Value to True presses the button.
        Public Property Value As Boolean
            Get
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then PerformClick()
            End Set
        End Property

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ShowPicture()
        End Sub

        Private Sub ShowPicture()
            If Not Enabled AndAlso mDisabledPicture IsNot Nothing Then
                Image = mDisabledPicture
            ElseIf mPicture IsNot Nothing Then
                Image = mPicture
            End If
        End Sub

    End Class

    ''' VB6 check box: Value 0/1/2, Click raised whenever the value changes (by code too).
    Public Class VB6CheckBox
        Inherits CheckBox

        Public Shadows Event Click()

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property Value As VBRUN.CheckBoxConstants
            Get
                Select Case CheckState
                    Case CheckState.Checked : Return VBRUN.CheckBoxConstants.vbChecked
                    Case CheckState.Indeterminate : Return VBRUN.CheckBoxConstants.vbGrayed
                    Case Else : Return VBRUN.CheckBoxConstants.vbUnchecked
                End Select
            End Get
            Set(ByVal value As VBRUN.CheckBoxConstants)
                ' Any value other than 0 and 2 checks the box in this stub, whereas VB6 rejects a
                ' check box Value outside 0 to 2 with an invalid property value error.
                Select Case CInt(value)
                    Case 0 : CheckState = CheckState.Unchecked
                    Case 2 : CheckState = CheckState.Indeterminate
                    Case Else : CheckState = CheckState.Checked
                End Select
            End Set
        End Property

        Protected Overrides Sub OnCheckStateChanged(ByVal e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Click()
        End Sub

    End Class

    ''' VB6 option button: Value is Checked; Click raised when it becomes selected (by code too).
    Public Class VB6OptionButton
        Inherits RadioButton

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

        Public Shadows Event Click()

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(ByVal value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If Checked AndAlso VB6Support.EventsOn Then RaiseEvent Click()
        End Sub

    End Class

    Public Class VB6Frame
        Inherits GroupBox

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

        Public Property HelpContextID As Integer

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Sub ZOrder(Optional ByVal Position As Integer = 0)
            If Position = 0 Then BringToFront() Else SendToBack()
        End Sub
    End Class

    ''' The VB6 list members (List, ListIndex, ListCount, ItemData, AddItem...) shared by the list controls.
    Friend Class VB6ListData
        Private ReadOnly mOwner As ListControl
        Private ReadOnly mData As New List(Of Integer)

        Public Sub New(ByVal owner As ListControl)
            mOwner = owner
        End Sub

        Private ReadOnly Property Items As IList
            Get
                If TypeOf mOwner Is ListBox Then Return DirectCast(mOwner, ListBox).Items
                Return DirectCast(mOwner, ComboBox).Items
            End Get
        End Property

        Private Sub Sync()
            While mData.Count < Items.Count
                mData.Add(0)
            End While
            While mData.Count > Items.Count
                mData.RemoveAt(mData.Count - 1)
            End While
        End Sub

        Public NewIndex As Integer = -1

        Public Sub AddItem(ByVal Item As String, ByVal Index As Object)
            Sync()
            Dim i As Integer
            If Index Is Nothing OrElse TypeOf Index Is Reflection.Missing OrElse CInt(Index) < 0 Then
                i = Items.Add(Item)
            Else
                i = CInt(Index)
                Items.Insert(i, Item)
            End If
            mData.Insert(i, 0)
            NewIndex = i
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            Sync()
            Items.RemoveAt(Index)
            mData.RemoveAt(Index)
        End Sub

        Public Sub Clear()
            Items.Clear()
            mData.Clear()
            NewIndex = -1
        End Sub

        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Sync()
                Return mData(Index)
            End Get
            Set(ByVal value As Integer)
                Sync()
                mData(Index) = value
            End Set
        End Property

        Public Property List(ByVal Index As Integer) As String
            Get
                If Index < 0 OrElse Index >= Items.Count Then Return ""
                Return CStr(Items(Index))
            End Get
            Set(ByVal value As String)
                If Index = Items.Count Then
                    AddItem(value, Nothing)
                Else
                    Items(Index) = value
                End If
            End Set
        End Property
    End Class

    Public Class VB6ListBoxBase
        Inherits ListBox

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

        Friend ReadOnly mList As VB6ListData
        Public Shadows Event Click()
        Public Event DblClick()

        Public Sub New()
            mList = New VB6ListData(Me)
            IntegralHeight = False
        End Sub

        ''' Designer value of VB6's ItemData list (name and values); nothing to load when empty.
        Public Property ItemDataValues As String

        Public Property List(ByVal Index As Integer) As String
            Get
                Return mList.List(Index)
            End Get
            Set(ByVal value As String)
                mList.List(Index) = value
            End Set
        End Property

        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return mList.ItemData(Index)
            End Get
            Set(ByVal value As Integer)
                mList.ItemData(Index) = value
            End Set
        End Property

        Public Overridable Property Selected(ByVal Index As Integer) As Boolean
            Get
                Return GetSelected(Index)
            End Get
            Set(ByVal value As Boolean)
                If SelectionMode = SelectionMode.One AndAlso Not value Then
                    If SelectedIndex = Index Then SelectedIndex = -1
                Else
                    SetSelected(Index, value)
                End If
            End Set
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                If SelectionMode = SelectionMode.One OrElse value < 0 Then
                    SelectedIndex = value
                Else
                    ' VB6: in a multi-select list ListIndex moves the focus without changing the selection
                    Dim keep As Boolean = GetSelected(value)
                    SelectedIndex = value
                    If Not keep Then SetSelected(value, False)
                End If
            End Set
        End Property

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mList.NewIndex
            End Get
        End Property

        Public Overridable ReadOnly Property SelCount As Integer
            Get
                Return SelectedIndices.Count
            End Get
        End Property

        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            mList.AddItem(Item, Index)
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            mList.RemoveItem(Index)
        End Sub

        Public Sub Clear()
            mList.Clear()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Click()
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick()
        End Sub
    End Class

    Public Class VB6ListBox
        Inherits VB6ListBoxBase

        Public Shadows Function get_List(ByVal Index As Integer) As String
            Return List(Index)
        End Function

        Public Shadows Function get_Selected(ByVal Index As Integer) As Boolean
            Return Selected(Index)
        End Function
    End Class

    ''' VB6 list box with check boxes: Selected and SelCount speak of the checked items.
    Public Class VB6CheckedListBox
        Inherits CheckedListBox

        Private ReadOnly mList As VB6ListData
        Public Shadows Event Click()
        Public Shadows Event ItemCheck(ByRef Item As Short)

        Public Sub New()
            mList = New VB6ListData(Me)
            IntegralHeight = False
        End Sub

        Public Property List(ByVal Index As Integer) As String
            Get
                Return mList.List(Index)
            End Get
            Set(ByVal value As String)
                mList.List(Index) = value
            End Set
        End Property

        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return mList.ItemData(Index)
            End Get
            Set(ByVal value As Integer)
                mList.ItemData(Index) = value
            End Set
        End Property

        Public Property Selected(ByVal Index As Integer) As Boolean
            Get
                Return GetItemChecked(Index)
            End Get
            Set(ByVal value As Boolean)
                SetItemChecked(Index, value)
            End Set
        End Property

        Public ReadOnly Property SelCount As Integer
            Get
                Return CheckedIndices.Count
            End Get
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            mList.AddItem(Item, Index)
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            mList.RemoveItem(Index)
        End Sub

        Public Sub Clear()
            mList.Clear()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Click()
        End Sub

        Protected Overrides Sub OnItemCheck(ByVal ice As ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            Dim item As Short = CShort(ice.Index)
            ' VB6 raises ItemCheck once the check has changed: wait for the new state.
            BeginInvokeSafe(Sub() RaiseEvent ItemCheck(item))
        End Sub

        Private Sub BeginInvokeSafe(ByVal a As Action)
            If IsHandleCreated Then BeginInvoke(a) Else a()
        End Sub
    End Class

    ''' VB6 combo box: Style, List, ListIndex, ItemData; Click when the selection changes.
    Public Class VB6ComboBox
        Inherits ComboBox

        Public Sub SetFocus()
            Focus()
        End Sub

        Private ReadOnly mList As VB6ListData
        Public Shadows Event Click()
        Public Event Change()

        Public Sub New()
            mList = New VB6ListData(Me)
        End Sub

        Public Property Style As VBRUN.ComboBoxConstants
            Get
                Select Case DropDownStyle
                    Case ComboBoxStyle.DropDownList : Return VBRUN.ComboBoxConstants.vbComboDropdownList
                    Case ComboBoxStyle.Simple : Return VBRUN.ComboBoxConstants.vbComboSimple
                    Case Else : Return VBRUN.ComboBoxConstants.vbComboDropdown
                End Select
            End Get
            Set(ByVal value As VBRUN.ComboBoxConstants)
                Select Case value
                    Case VBRUN.ComboBoxConstants.vbComboDropdownList : DropDownStyle = ComboBoxStyle.DropDownList
                    Case VBRUN.ComboBoxConstants.vbComboSimple : DropDownStyle = ComboBoxStyle.Simple
                    Case Else : DropDownStyle = ComboBoxStyle.DropDown
                End Select
            End Set
        End Property

        Public Property List(ByVal Index As Integer) As String
            Get
                Return mList.List(Index)
            End Get
            Set(ByVal value As String)
                mList.List(Index) = value
            End Set
        End Property

        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return mList.ItemData(Index)
            End Get
            Set(ByVal value As Integer)
                mList.ItemData(Index) = value
            End Set
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mList.NewIndex
            End Get
        End Property

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = Math.Max(value, 0)
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = Math.Max(value, 0)
            End Set
        End Property

        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            mList.AddItem(Item, Index)
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            mList.RemoveItem(Index)
        End Sub

        Public Sub Clear()
            mList.Clear()
            If DropDownStyle <> ComboBoxStyle.DropDownList Then Text = ""
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Click()
        End Sub

        Protected Overrides Sub OnTextUpdate(ByVal e As EventArgs)
            MyBase.OnTextUpdate(e)
            If VB6Support.EventsOn Then RaiseEvent Change()
        End Sub
    End Class

    Public Class VB6PictureBox
        Inherits PictureBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Appearance As VB6AppearanceConstants
        ''' <summary>
        ''' AutoRedraw and ScaleMode are only stored in this stub, so nothing is redrawn or rescaled
        ''' by them. In VB6, AutoRedraw keeps a picture box's drawings persistent and ScaleMode
        ''' changes its coordinate units.
        ''' </summary>
        Public Property AutoRedraw As Boolean
        Public Property ScaleMode As VBRUN.ScaleModeConstants

        ' The designers give the VB6 picture as BackgroundImage.
        Public Property Picture As Image
            Get
                Return If(Image, BackgroundImage)
            End Get
            Set(ByVal value As Image)
                Image = value
            End Set
        End Property

        Public Shadows Property BorderStyle As VB6BorderStyleConstants
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, VB6BorderStyleConstants.None, VB6BorderStyleConstants.FixedSingle)
            End Get
            Set(ByVal value As VB6BorderStyleConstants)
                MyBase.BorderStyle = If(value = VB6BorderStyleConstants.None, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property Align As VBRUN.AlignConstants
            Get
                ' This stub always reads back vbAlignNone and only docks the box when Align is
                ' set, while VB6 returns the alignment last given.
                Return VBRUN.AlignConstants.vbAlignNone
            End Get
            Set(ByVal value As VBRUN.AlignConstants)
                Dock = VB6Support.DockOf(value)
            End Set
        End Property
    End Class

    ''' VB6 masked edit box over MaskedTextBox; Mask is written in VB6's form ("##/##/####").
    Public Class VB6MaskEdBox
        Inherits MaskedTextBox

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

        Private mMask As String = ""
        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)
        Public Shadows Event KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)

        ''' <summary>
        ''' ClipMode, AutoTab and Format are only stored in this stub. In the VB6 masked edit box
        ''' they decide whether copied text keeps its literals, move the focus on once the mask is
        ''' full, and format the shown text.
        ''' </summary>
        Public Property ClipMode As MSMask.ClipModeConstants
        Public Property AutoTab As Boolean
        Public Property Format As String = ""

        Public Shadows Property Mask As String
            Get
                Return mMask
            End Get
            Set(ByVal value As String)
                mMask = If(value, "")
                ' Mono's box drops its text when given its own mask again, and its TextMaskFormat
                ' with any new mask: both are kept, as the VB6 control does.
                If MyBase.Mask = ToNetMask(mMask) Then Return
                Dim formato As MaskFormat = TextMaskFormat
                MyBase.Mask = ToNetMask(mMask)
                TextMaskFormat = formato
            End Set
        End Property

        ''' # is a digit, / and : are literals; the escapes (\/) stay as they are.
        Friend Shared Function ToNetMask(ByVal vb6Mask As String) As String
            Dim sb As New Text.StringBuilder
            Dim i As Integer = 0
            While i < vb6Mask.Length
                Dim c As Char = vb6Mask(i)
                Select Case c
                    Case "\"c
                        sb.Append(c)
                        If i + 1 < vb6Mask.Length Then sb.Append(vb6Mask(i + 1))
                        i += 1
                    Case "#"c : sb.Append("0"c)
                    Case "/"c, ":"c, "."c, ","c, "$"c : sb.Append("\"c).Append(c)
                    Case Else : sb.Append(c)
                End Select
                i += 1
            End While
            Return sb.ToString()
        End Function

        ''' The text with its literals, as the box shows it.
        Public ReadOnly Property FormattedText As String
            Get
                If MaskedTextProvider Is Nothing OrElse mMask = "" Then Return MyBase.Text
                Return MaskedTextProvider.ToString(False, True)
            End Get
        End Property

        Public ReadOnly Property ClipText As String
            Get
                If MaskedTextProvider Is Nothing OrElse mMask = "" Then Return MyBase.Text
                Return MaskedTextProvider.ToString(False, False).Replace(" ", "")
            End Get
        End Property

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = Math.Max(value, 0)
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = Math.Max(value, 0)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then e.Handled = True Else e.KeyChar = ChrW(k)
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            Dim code As Short = CShort(e.KeyCode)
            Dim shift As Short = CShort(CInt(e.Modifiers) >> 16)
            RaiseEvent KeyUp(code, shift)
            MyBase.OnKeyUp(e)
        End Sub

    End Class

    ''' VB6 shape: a rectangle drawn with its border colour.
    Public Class VB6Shape
        Inherits Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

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

        Public Property Name6 As String
        Public Property ParentForm As Form
        Public Property BorderColor As Color = Color.Black

        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(ByVal value As Control)
                Parent = value
            End Set
        End Property

        ''' <summary>
        ''' This stub always draws a one-pixel rectangle outline in BorderColor, with no fill. The
        ''' VB6 shape can also be an oval, circle or rounded rectangle and honours its fill and
        ''' border width settings.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(BorderColor)
                e.Graphics.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            End Using
        End Sub
    End Class

    ''' VB6 line: from (X1, Y1) to (X2, Y2) in the container's twips.
    Public Class VB6Line
        Inherits Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private mX1, mY1, mX2, mY2 As Integer
        Public Property Name6 As String
        Public Property ParentForm As Form
        Public Property BorderColor As Color = Color.Black

        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(ByVal value As Control)
                Parent = value
            End Set
        End Property

        Public Property X1 As Single
            Get
                Return mX1
            End Get
            Set(ByVal value As Single)
                mX1 = CInt(value) : Place()
            End Set
        End Property

        Public Property Y1 As Single
            Get
                Return mY1
            End Get
            Set(ByVal value As Single)
                mY1 = CInt(value) : Place()
            End Set
        End Property

        Public Property X2 As Single
            Get
                Return mX2
            End Get
            Set(ByVal value As Single)
                mX2 = CInt(value) : Place()
            End Set
        End Property

        Public Property Y2 As Single
            Get
                Return mY2
            End Get
            Set(ByVal value As Single)
                mY2 = CInt(value) : Place()
            End Set
        End Property

        Private Sub Place()
            Dim t As Integer = VB6Twips.TwipsPerPixel
            SetBounds(Math.Min(mX1, mX2) \ t, Math.Min(mY1, mY2) \ t, Math.Abs(mX2 - mX1) \ t + 1, Math.Abs(mY2 - mY1) \ t + 1)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim t As Integer = VB6Twips.TwipsPerPixel
            Dim x0 As Integer = Math.Min(mX1, mX2), y0 As Integer = Math.Min(mY1, mY2)
            Using p As New Pen(BorderColor)
                ' The line is always drawn one pixel wide in this stub, while the VB6 line also
                ' takes a BorderWidth and a BorderStyle.
                e.Graphics.DrawLine(p, (mX1 - x0) \ t, (mY1 - y0) \ t, (mX2 - x0) \ t, (mY2 - y0) \ t)
            End Using
        End Sub
    End Class

    ''' VB6 drive list: the machine's drives; Change when another is chosen.
    Public Class VB6DriveListBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Event Change()

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As DriveInfo In DriveInfo.GetDrives()
                ' The entries are DriveInfo names such as a letter, colon and backslash. The VB6
                ' drive list shows and returns a lower-case drive letter with its colon, followed
                ' by the volume label in brackets.
                Items.Add(d.Name)
            Next
            If Items.Count > 0 Then SelectedIndex = 0
        End Sub

        Public Property Drive As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                Dim i As Integer = Items.IndexOf(value)
                ' A drive that is not in the list is simply added in this stub, where VB6 raises a
                ' device unavailable error.
                If i < 0 Then i = Items.Add(value)
                SelectedIndex = i
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Change()
        End Sub
    End Class

    ''' VB6 directory list: the folders under Path.
    Public Class VB6DirListBox
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private mPath As String = Directory.GetCurrentDirectory()
        Public Shadows Event Click()

        ''' <summary>
        ''' Setting Path raises no event in this stub, while the VB6 directory list raises Change
        ''' whenever its Path changes.
        ''' </summary>
        Public Property Path As String
            Get
                Return mPath
            End Get
            Set(ByVal value As String)
                mPath = value
                Items.Clear()
                Try
                    ' Only the full paths of the subfolders are listed here. The VB6 directory
                    ' list also shows the path's parent folders above them, reached through
                    ' negative indices.
                    For Each d As String In Directory.GetDirectories(value)
                        Items.Add(d)
                    Next
                Catch ex As IOException
                Catch ex As UnauthorizedAccessException
                End Try
            End Set
        End Property

        Public ReadOnly Property List(ByVal Index As Integer) As String
            Get
                ' Every out-of-range index gives the current Path in this stub. In VB6, List(-1)
                ' is the current folder, and -2, -3 and lower give its parent folders in turn.
                If Index < 0 OrElse Index >= Items.Count Then Return mPath
                Return CStr(Items(Index))
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.EventsOn Then RaiseEvent Click()
        End Sub
    End Class

    Public Class VB6ProgressBar
        Inherits ProgressBar

        Public Property Align As VBRUN.AlignConstants
            Get
                ' As in the picture box above, Align always reads back vbAlignNone here, while the
                ' VB6 progress bar returns the alignment that was set.
                Return VBRUN.AlignConstants.vbAlignNone
            End Get
            Set(ByVal value As VBRUN.AlignConstants)
                Dock = VB6Support.DockOf(value)
            End Set
        End Property

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(ByVal value As Integer)
                ' Out-of-range values are clamped to Minimum..Maximum in this stub. For example,
                ' 150 with a Maximum of 100 shows 100. The VB6 progress bar rejects such a value
                ' with an invalid property value error.
                MyBase.Value = Math.Min(Math.Max(value, Minimum), Maximum)
            End Set
        End Property
    End Class

End Namespace
