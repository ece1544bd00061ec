' Stands in for the VB6 migration run-time's menus, common controls and components: VB6Menu,
' VB6MainMenu, VB6Toolbar and VB6Button, VB6StatusBar, VB6ImageList, VB6Timer, VB6CommonDialog,
' VB6TreeView and VB6SSTab, over the Windows Forms strips, tree, tab control and dialogs.
Imports System.ComponentModel
Imports System.IO

Namespace Global.VBLibrary

    Public Class VB6Menu
        Inherits ToolStripMenuItem

        Public Property HelpContextID As Integer

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        ''' VB6 Visible is the item's own setting, not whether its menu is open.
        Public Shadows Property Visible As Boolean
            Get
                Return Available
            End Get
            Set(ByVal value As Boolean)
                Available = value
            End Set
        End Property
    End Class

    Public Class VB6MainMenu
        Inherits MenuStrip
    End Class

    ''' A toolbar button (or a button of the maker's toolbars): Key is VB6's key of the button.
    Public Class VB6Button
        Private ReadOnly mItem As ToolStripItem
        Private mKey As String = ""
        Private mIndex As Integer

        Public Sub New(ByVal item As ToolStripItem, Optional ByVal Index As Integer = 0)
            mItem = item
            mIndex = Index
            mKey = VB6Support.TagValue(item.Tag, "Key")
        End Sub

        Public Sub New(ByVal Key As String, Optional ByVal Index As Integer = 0)
            mKey = Key
            mIndex = Index
        End Sub

        Public ReadOnly Property Item As ToolStripItem
            Get
                Return mItem
            End Get
        End Property

        Public Property Key As String
            Get
                If mKey = "" AndAlso mItem IsNot Nothing Then mKey = VB6Support.TagValue(mItem.Tag, "Key")
                Return mKey
            End Get
            Set(ByVal value As String)
                mKey = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public Property Enabled As Boolean
            Get
                Return mItem Is Nothing OrElse mItem.Enabled
            End Get
            Set(ByVal value As Boolean)
                If mItem IsNot Nothing Then mItem.Enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mItem Is Nothing OrElse mItem.Available
            End Get
            Set(ByVal value As Boolean)
                If mItem IsNot Nothing Then mItem.Available = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return If(mItem Is Nothing, "", mItem.ToolTipText)
            End Get
            Set(ByVal value As String)
                If mItem IsNot Nothing Then mItem.ToolTipText = value
            End Set
        End Property

        Public Property Value As Boolean
            Get
                Dim b As ToolStripButton = TryCast(mItem, ToolStripButton)
                Return b IsNot Nothing AndAlso b.Checked
            End Get
            Set(ByVal value As Boolean)
                Dim b As ToolStripButton = TryCast(mItem, ToolStripButton)
                If b IsNot Nothing Then b.Checked = value
            End Set
        End Property
    End Class

    ''' VB6 Buttons collection: 1-based, or by key.
    Public Class VB6Buttons
        Implements IEnumerable

        Private ReadOnly mList As New List(Of VB6Button)

        Friend Sub Add(ByVal b As VB6Button)
            mList.Add(b)
        End Sub

        Friend Sub Clear()
            mList.Clear()
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As VB6Button
            Get
                If TypeOf Index Is String Then
                    For Each b As VB6Button In mList
                        If String.Equals(b.Key, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return b
                    Next
                    ' A key that no button has throws ArgumentException here, whereas the VB6
                    ' Buttons collection raises run-time error 35601, which On Error code can test
                    ' by number.
                    Throw New ArgumentException("Element not found: " & CStr(Index))
                End If
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ''' VB6 toolbar: the designer gives it a ToolStrip whose items carry "Key" in their Tag.
    Public Class VB6Toolbar
        Inherits Control
        Implements ISupportInitialize

        Private mStrip As ToolStrip
        Private ReadOnly mButtons As New VB6Buttons
        Public Event ButtonClick(ByVal Button As VB6Button)

        ''' <summary>
        ''' ButtonHeight, ButtonWidth and ImageList are only stored here; the sizes and pictures
        ''' shown come from the ToolStrip's own items.
        ''' </summary>
        Public Property ButtonHeight As Single
        Public Property ButtonWidth As Single
        Public Property ImageList As VB6ImageList

        Public Property ToolStrip As ToolStrip
            Get
                Return mStrip
            End Get
            Set(ByVal value As ToolStrip)
                mStrip = value
                Collect()
            End Set
        End Property

        Public ReadOnly Property Buttons As VB6Buttons
            Get
                If mStrip IsNot Nothing AndAlso mButtons.Count <> mStrip.Items.Count Then Collect()
                Return mButtons
            End Get
        End Property

        Private Sub Collect()
            mButtons.Clear()
            If mStrip Is Nothing Then Return
            Dim i As Integer = 0
            For Each it As ToolStripItem In mStrip.Items
                i += 1
                Dim b As New VB6Button(it, i)
                mButtons.Add(b)
                RemoveHandler it.Click, AddressOf ItemClick
                AddHandler it.Click, AddressOf ItemClick
            Next
        End Sub

        Private Sub ItemClick(ByVal sender As Object, ByVal e As EventArgs)
            For Each b As VB6Button In Buttons
                If b.Item Is sender Then RaiseEvent ButtonClick(b) : Exit For
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Collect()
        End Sub
    End Class

    ''' VB6 status bar: Panels(1..n) are the designer's ToolStripStatusLabels.
    Public Class VB6StatusBar
        Inherits Control
        Implements ISupportInitialize

        Public Property StatusStrip As StatusStrip

        Public ReadOnly Property Panels As VB6Panels
            Get
                Return New VB6Panels(StatusStrip)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6Panels
        Private ReadOnly mStrip As StatusStrip

        Friend Sub New(ByVal strip As StatusStrip)
            mStrip = strip
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As ToolStripItem
            Get
                Return mStrip.Items(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mStrip.Items.Count
            End Get
        End Property
    End Class

    ''' VB6 image list: ListImages(1..n).Picture over the designer's ImageList.
    Public Class VB6ImageList
        Inherits Component
        Implements ISupportInitialize

        Public Property ImageList As ImageList
        Public Property MaskColor As Color
        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Form

        Public ReadOnly Property ListImages As VB6ListImages
            Get
                Return New VB6ListImages(ImageList)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6ListImages
        Private ReadOnly mList As ImageList

        Friend Sub New(ByVal list As ImageList)
            mList = list
        End Sub

        ''' <summary>
        ''' Images are looked up by number only, whereas VB6 ListImages also accepts an image's key.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As VB6ListImage
            Get
                Return New VB6ListImage(mList.Images(Index - 1))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Images.Count
            End Get
        End Property
    End Class

    Public Class VB6ListImage
        Private ReadOnly mPicture As Image

        Friend Sub New(ByVal picture As Image)
            mPicture = picture
        End Sub

        Public ReadOnly Property Picture As Image
            Get
                Return mPicture
            End Get
        End Property
    End Class

    ''' VB6 timer: raises Timer every Interval milliseconds while Enabled.
    Public Class VB6Timer
        Inherits Component

        Private WithEvents mTimer As New System.Windows.Forms.Timer()
        Public Event Timer()

        ''' <summary>
        ''' A new timer starts enabled with the Windows Forms default Interval of 100 ms, so it
        ''' ticks ten times a second until Interval is set; a VB6 Timer starts with Interval 0 and
        ''' does not fire.
        ''' </summary>
        Public Sub New()
            mTimer.Enabled = True
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property Name6 As String
        Public Property ParentForm As Form

        Public Property Enabled As Boolean
            Get
                Return mTimer.Enabled
            End Get
            Set(ByVal value As Boolean)
                mTimer.Enabled = value AndAlso mTimer.Interval > 0
                mWanted = value
            End Set
        End Property
        Private mWanted As Boolean = True

        ''' VB6: an Interval of 0 stops the timer.
        Public Property Interval As Integer
            Get
                Return If(mZero, 0, mTimer.Interval)
            End Get
            Set(ByVal value As Integer)
                mZero = (value <= 0)
                If Not mZero Then mTimer.Interval = value
                mTimer.Enabled = mWanted AndAlso Not mZero
            End Set
        End Property
        Private mZero As Boolean

        ''' As in VB6, a form's timer runs only while its form is loaded.
        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            Dim f As VB6Form = TryCast(ParentForm, VB6Form)
            If f IsNot Nothing AndAlso (f.IsDisposed OrElse Not f.IsLoaded6) Then Return
            RaiseEvent Timer()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' VB6 common dialog over the Windows Forms file dialogs. CancelError raises error 32755.
    Public Class VB6CommonDialog
        Inherits Component

        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Form
        Public Property OpenFileDialog As OpenFileDialog
        Public Property SaveFileDialog As SaveFileDialog
        Public Property ColorDialog As ColorDialog
        Public Property FontDialog As FontDialog
        Public Property PrintDialog As PrintDialog
        Public Property FontSize As Single
        Public Property CancelError As Boolean
        Public Property DialogTitle As String = ""
        Public Property Filter As String = ""
        Public Property InitDir As String = ""
        Public Property FileName As String = ""
        ''' <summary>
        ''' Flags is stored but never given to the dialogs, so VB6 flags such as the overwrite
        ''' prompt or the file-must-exist check are not applied from it.
        ''' </summary>
        Public Property Flags As Integer

        Public ReadOnly Property FileTitle As String
            Get
                Return Path.GetFileName(FileName)
            End Get
        End Property

        ''' VB6 Action: 1 open, 2 save.
        Public Property Action As Integer
            Get
                ' Reading Action always gives 0 here, and only 1 and 2 show a dialog; in VB6,
                ' values 3 to 6 open the color, font, printer and help dialogs, while here they do
                ' nothing.
                Return 0
            End Get
            Set(ByVal value As Integer)
                If value = 1 Then ShowOpen()
                If value = 2 Then ShowSave()
            End Set
        End Property

        Public Sub ShowOpen()
            Using d As New OpenFileDialog
                Run(d)
            End Using
        End Sub

        Public Sub ShowSave()
            Using d As New SaveFileDialog
                Run(d)
            End Using
        End Sub

        Private Sub Run(ByVal d As FileDialog)
            d.Title = DialogTitle
            d.Filter = Filter
            d.InitialDirectory = InitDir
            d.FileName = FileName
            If d.ShowDialog(ParentForm) = DialogResult.OK Then
                FileName = d.FileName
            ElseIf CancelError Then
                Err.Raise(32755, "CommonDialog", "Cancel was selected.")
            End If
        End Sub
    End Class

    ''' A VB6 tree node: Key, Image (1-based in the tree's image list), Bold, Expanded.
    Public Class VB6Node
        Inherits TreeNode

        Public Property Key As String = ""

        Public Property Image As Integer
            Get
                Return ImageIndex + 1
            End Get
            Set(ByVal value As Integer)
                ImageIndex = value - 1
                SelectedImageIndex = value - 1
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return NodeFont IsNot Nothing AndAlso NodeFont.Bold
            End Get
            Set(ByVal value As Boolean)
                Dim f As Font = If(TreeView IsNot Nothing, TreeView.Font, Control.DefaultFont)
                NodeFont = New Font(f, If(value, FontStyle.Bold, FontStyle.Regular))
                Text = Text
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property
    End Class

    ''' VB6 Nodes: Add(Relative, Relationship, Key, Text, Image, SelectedImage), Item by key or 1-based.
    Public Class VB6Nodes
        Private ReadOnly mTree As TreeView

        Friend Sub New(ByVal tree As TreeView)
            mTree = tree
        End Sub

        Private Function Find(ByVal key As String, ByVal nodes As TreeNodeCollection) As VB6Node
            For Each n As TreeNode In nodes
                Dim v As VB6Node = TryCast(n, VB6Node)
                If v IsNot Nothing AndAlso v.Key = key Then Return v
                Dim r As VB6Node = Find(key, n.Nodes)
                If r IsNot Nothing Then Return r
            Next
            Return Nothing
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Object) As VB6Node
            Get
                ' A key that no node has gives Nothing here, where VB6 Nodes raises error 35601. A
                ' number indexes only the top-level nodes, while VB6 numbers every node of the
                ' tree, as Count does here.
                If TypeOf Index Is String Then Return Find(CStr(Index), mTree.Nodes)
                Return DirectCast(mTree.Nodes(CInt(Index) - 1), VB6Node)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mTree.GetNodeCount(True)
            End Get
        End Property

        Public Sub Clear()
            mTree.Nodes.Clear()
        End Sub

        ''' Relationship: 0 first, 1 last, 2 next, 3 previous, 4 child (of Relative).
        Public Function Add(Optional ByVal Relative As Object = Nothing, Optional ByVal Relationship As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Text As Object = Nothing, Optional ByVal Image As Object = Nothing, Optional ByVal SelectedImage As Object = Nothing) As VB6Node
            ' Keys are not checked: a second node with the same key is added, and Find returns the
            ' first one met depth-first, whereas VB6 raises error 35602 for a duplicate key.
            Dim n As New VB6Node With {.Key = If(Key Is Nothing, "", CStr(Key)), .Text = If(Text Is Nothing, "", CStr(Text))}
            ' SelectedImage is ignored, and the Image setter sets both indexes, so a selected node
            ' keeps its picture; in VB6, SelectedImage sets a separate picture for the selected
            ' node.
            If Image IsNot Nothing AndAlso CInt(Image) > 0 Then n.Image = CInt(Image)
            Dim rel As TreeNode = Nothing
            If TypeOf Relative Is TreeNode Then
                rel = DirectCast(Relative, TreeNode)
            ElseIf Relative IsNot Nothing AndAlso CStr(Relative) <> "" Then
                rel = Find(CStr(Relative), mTree.Nodes)
            End If
            Dim how As Integer = If(Relationship Is Nothing, 1, CInt(Relationship))
            If rel Is Nothing Then
                If how = 0 Then mTree.Nodes.Insert(0, n) Else mTree.Nodes.Add(n)
            Else
                Dim siblings As TreeNodeCollection = If(rel.Parent Is Nothing, mTree.Nodes, rel.Parent.Nodes)
                Select Case how
                    Case 4 : rel.Nodes.Add(n)
                    Case 0 : siblings.Insert(0, n)
                    Case 2 : siblings.Insert(rel.Index + 1, n)
                    Case 3 : siblings.Insert(rel.Index, n)
                    Case Else : siblings.Add(n)
                End Select
            End If
            Return n
        End Function
    End Class

    Public Class VB6TreeView
        Inherits TreeView

        Private mImages As VB6ImageList
        Public Shadows Event Click()
        Public Event DblClick()

        Public Shadows Property LabelEdit As MSComctlLib.LabelEditConstants
            Get
                Return If(MyBase.LabelEdit, MSComctlLib.LabelEditConstants.tvwAutomatic, MSComctlLib.LabelEditConstants.tvwManual)
            End Get
            Set(ByVal value As MSComctlLib.LabelEditConstants)
                MyBase.LabelEdit = (value = MSComctlLib.LabelEditConstants.tvwAutomatic)
            End Set
        End Property

        ''' <summary>
        ''' Style is only stored and never changes how the tree draws, unlike VB6, where for example
        ''' tvwTextOnly hides the lines, buttons and pictures.
        ''' </summary>
        Public Property Style As MSComctlLib.TreeStyleConstants

        Public Property Indentation As Integer
            Get
                Return Indent
            End Get
            Set(ByVal value As Integer)
                Indent = Math.Max(value, 1)
            End Set
        End Property

        Public Shadows Property ImageList As VB6ImageList
            Get
                Return mImages
            End Get
            Set(ByVal value As VB6ImageList)
                mImages = value
                MyBase.ImageList = If(value Is Nothing, Nothing, value.ImageList)
            End Set
        End Property

        Public Shadows ReadOnly Property Nodes As VB6Nodes
            Get
                Return New VB6Nodes(Me)
            End Get
        End Property

        Public ReadOnly Property SelectedItem As VB6Node
            Get
                Return TryCast(SelectedNode, VB6Node)
            End Get
        End Property

        Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
            SelectedNode = e.Node
            MyBase.OnNodeMouseClick(e)
            RaiseEvent Click()
        End Sub

        Protected Overrides Sub OnNodeMouseDoubleClick(ByVal e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseDoubleClick(e)
            RaiseEvent DblClick()
        End Sub
    End Class

    ''' VB6 tab control: Tab is the selected tab; TabCaption, TabEnabled and TabVisible by index;
    ''' Click(PreviousTab) when the tab changes.
    Public Class VB6SSTabBase
        Inherits TabControl
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private mPrevious As Integer
        Private ReadOnly mDisabled As New HashSet(Of TabPage)
        Private mPorCodigo As Boolean
        Private ReadOnly mPages As New List(Of TabPage)
        Public Shadows Event Click(ByRef PreviousTab As Short)

        Public Property TabMaxWidth As Integer
        Public Property TabCaptionAlignment As StringAlignment

        ''' Every page the designer added, hidden ones too, in order.
        Private Function AllPages() As List(Of TabPage)
            For Each p As TabPage In TabPages
                If Not mPages.Contains(p) Then mPages.Add(p)
            Next
            Return mPages
        End Function

        Public Property Tab As Short
            Get
                Dim p As TabPage = SelectedTab
                Return CShort(If(p Is Nothing, 0, AllPages().IndexOf(p)))
            End Get
            Set(ByVal value As Short)
                Dim p As TabPage = AllPages()(value)
                ' Code may show a tab that the user can't click yet.
                mPorCodigo = True
                If TabPages.Contains(p) Then SelectedTab = p
                mPorCodigo = False
            End Set
        End Property

        Public Property TabCaption(ByVal Index As Integer) As String
            Get
                Return AllPages()(Index).Text
            End Get
            Set(ByVal value As String)
                AllPages()(Index).Text = value
            End Set
        End Property

        Public Property TabEnabled(ByVal Index As Integer) As Boolean
            Get
                Return Not mDisabled.Contains(AllPages()(Index))
            End Get
            Set(ByVal value As Boolean)
                Dim p As TabPage = AllPages()(Index)
                If value Then mDisabled.Remove(p) Else mDisabled.Add(p)
                For Each c As Control In p.Controls
                    c.Enabled = value
                Next
            End Set
        End Property

        Public Property TabVisible(ByVal Index As Integer) As Boolean
            Get
                Return TabPages.Contains(AllPages()(Index))
            End Get
            Set(ByVal value As Boolean)
                Dim all As List(Of TabPage) = AllPages()
                Dim p As TabPage = all(Index)
                If value = TabPages.Contains(p) Then Return
                If Not value Then
                    TabPages.Remove(p)
                Else
                    Dim pos As Integer = 0
                    For i As Integer = 0 To Index - 1
                        If TabPages.Contains(all(i)) Then pos += 1
                    Next
                    TabPages.Insert(pos, p)
                End If
            End Set
        End Property

        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            If e.TabPage IsNot Nothing AndAlso mDisabled.Contains(e.TabPage) AndAlso Not mPorCodigo Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim prev As Short = CShort(mPrevious)
            mPrevious = Tab
            If prev <> mPrevious AndAlso VB6Support.EventsOn Then RaiseEvent Click(prev)
        End Sub
    End Class

    Public Class VB6SSTab
        Inherits VB6SSTabBase

        Public Shadows Sub set_TabCaption(ByVal Index As Integer, ByVal value As String)
            TabCaption(Index) = value
        End Sub

        Public Shadows Sub set_TabEnabled(ByVal Index As Integer, ByVal value As Boolean)
            TabEnabled(Index) = value
        End Sub
    End Class

End Namespace
