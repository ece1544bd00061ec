' Stands in for the forms part of the VB6 migration run-time: VB6Form, VB6MdiForm, VB6UserControl,
' VB6Control and VB6ControlArray, written over Windows Forms with the VB6 life cycle
' (Load, QueryUnload, Unload, Activate) that the migrated forms handle.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Diagnostics

Namespace Global.VBLibrary

    ''' The measures a VB6 control gives in twips (15 twips a pixel).
    Public Interface VB6Control
        Property Width() As Integer
        Property Height() As Integer
    End Interface

    Friend Module VB6Twips
        ''' <summary>
        ''' Fixed at 15 in this stub, so every pixel-to-twip conversion here assumes 96 DPI; VB6
        ''' itself takes twips per pixel from the display (Screen.TwipsPerPixelX), which is 15 only
        ''' at 96 DPI.
        ''' </summary>
        Public Const TwipsPerPixel As Integer = 15
    End Module

    ''' The base of every migrated form.
    Public Class VB6Form
        Inherits Form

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

        Private mLoaded As Boolean
        Private mUnloadMode As Short = -1
        Private mUnloaded As Boolean
        Private mMousePointer As VBRUN.MousePointerConstants

        Public Event QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short)
        Public Shadows Event Unload(ByRef Cancel As Short)
        Public Event Activate()

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Overridable Sub InitializeComponents()
        End Sub

        Private mInitializing As Boolean

        <Browsable(False)>
        Public Property ObjectIsInitializing As Boolean
            Get
                Return mInitializing
            End Get
            Set(ByVal value As Boolean)
                If value = mInitializing Then Return
                mInitializing = value
                VB6Support.InitializingForms += If(value, 1, -1)
            End Set
        End Property

        Public Property MDIChild As Boolean
        Public Property HelpContextID As Integer
        ''' <summary>
        ''' ScaleMode is only stored and nothing here reads it. In VB6 it sets the units of
        ''' ScaleWidth, ScaleHeight and the coordinates passed to the form's events.
        ''' </summary>
        Public Property ScaleMode As VBRUN.ScaleModeConstants = VBRUN.ScaleModeConstants.vbTwips

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property MaxButton As Boolean
            Get
                Return MaximizeBox
            End Get
            Set(ByVal value As Boolean)
                MaximizeBox = value
            End Set
        End Property

        Public Property MinButton As Boolean
            Get
                Return MinimizeBox
            End Get
            Set(ByVal value As Boolean)
                MinimizeBox = value
            End Set
        End Property

        Public Property BorderStyle As VBRUN.FormBorderStyleConstants
            Get
                Select Case FormBorderStyle
                    Case FormBorderStyle.None : Return VBRUN.FormBorderStyleConstants.vbBSNone
                    Case FormBorderStyle.FixedSingle : Return VBRUN.FormBorderStyleConstants.vbFixedSingle
                    Case FormBorderStyle.FixedDialog : Return VBRUN.FormBorderStyleConstants.vbFixedDouble
                    Case FormBorderStyle.FixedToolWindow : Return VBRUN.FormBorderStyleConstants.vbFixedToolWindow
                    Case FormBorderStyle.SizableToolWindow : Return VBRUN.FormBorderStyleConstants.vbSizableToolWindow
                    Case Else : Return VBRUN.FormBorderStyleConstants.vbSizable
                End Select
            End Get
            Set(ByVal value As VBRUN.FormBorderStyleConstants)
                Select Case value
                    Case VBRUN.FormBorderStyleConstants.vbBSNone : FormBorderStyle = FormBorderStyle.None
                    Case VBRUN.FormBorderStyleConstants.vbFixedSingle : FormBorderStyle = FormBorderStyle.FixedSingle
                    Case VBRUN.FormBorderStyleConstants.vbFixedDouble : FormBorderStyle = FormBorderStyle.FixedDialog
                    Case VBRUN.FormBorderStyleConstants.vbFixedToolWindow : FormBorderStyle = FormBorderStyle.FixedToolWindow
                    Case VBRUN.FormBorderStyleConstants.vbSizableToolWindow : FormBorderStyle = FormBorderStyle.SizableToolWindow
                    Case Else : FormBorderStyle = FormBorderStyle.Sizable
                End Select
            End Set
        End Property

        Public Property MousePointer As VBRUN.MousePointerConstants
            Get
                Return mMousePointer
            End Get
            Set(ByVal value As VBRUN.MousePointerConstants)
                mMousePointer = value
                Cursor = VB6Support.CursorOf(value)
            End Set
        End Property

        Public ReadOnly Property hWnd As IntPtr
            Get
                Return Handle
            End Get
        End Property

        ''' VB6's Controls collection: every control of the form; a control by its name.
        Public ReadOnly Property Controls6 As VB6Controls
            Get
                Return New VB6Controls(Me)
            End Get
        End Property

        ''' VB6's Forms collection: the program's open forms.
        Public ReadOnly Property Forms6 As IEnumerable
            Get
                Return VisualBasic6_Support.VB6Globals.Forms6
            End Get
        End Property

        Private mToolTip As ToolTip

        ''' The form's tool tips (the controls' ToolTipText).
        Public ReadOnly Property ToolTip1 As ToolTip
            Get
                If mToolTip Is Nothing Then mToolTip = New ToolTip()
                Return mToolTip
            End Get
        End Property

        ''' VB6 Show: 1 is modal; an MDI child goes into the program's MDI form.
        Public Overloads Sub Show(ByVal Modal As Integer, Optional ByVal OwnerForm As Object = Nothing)
            If Modal = 1 Then
                LoadForm()
                mUnloaded = False
                If TypeOf OwnerForm Is IWin32Window Then ShowDialog(DirectCast(OwnerForm, IWin32Window)) Else ShowDialog()
                ' An unloaded modal form is freed once its dialog has ended; a hidden one stays.
                If mUnloaded AndAlso Not IsDisposed Then Dispose()
            Else
                Show()
            End If
        End Sub

        Public Overloads Sub Show()
            If IsDisposed Then Return
            ' Here a child is attached only when an undisposed MDI form already exists; otherwise
            ' it shows as a standalone window. VB6 instead loads the MDI form first when an MDI
            ' child is shown before it.
            If MDIChild AndAlso MdiParent Is Nothing AndAlso VB6MdiForm.Current IsNot Nothing AndAlso Not VB6MdiForm.Current.IsDisposed Then
                MdiParent = VB6MdiForm.Current
            End If
            MyBase.Show()
            MyBase.Activate()
        End Sub

        ''' VB6 ZOrder: 0 brings the form to the front, 1 sends it back.
        Public Sub ZOrder(Optional ByVal Position As Integer = 0)
            If Position = 0 Then BringToFront() Else SendToBack()
        End Sub

        Friend ReadOnly Property IsLoaded6 As Boolean
            Get
                Return mLoaded
            End Get
        End Property

        ''' VB6's Load event: raised once, when the form is loaded (Load6) or first shown.
        Public Shadows Event Load(ByVal sender As Object, ByVal e As EventArgs)

        ''' VB6 Load: runs the Load event once, without showing the form.
        Friend Sub LoadForm()
            If mLoaded Then Return
            mLoaded = True
            ' A form that failed while being built leaves no events switched off.
            If Not mInitializing Then VB6Support.InitializingForms = 0
            RaiseEvent Load(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            LoadForm()
        End Sub

        Protected Overrides Sub OnActivated(ByVal e As EventArgs)
            MyBase.OnActivated(e)
            RaiseEvent Activate()
        End Sub

        ''' VB6 Unload: QueryUnload, then Unload; either may cancel. Returns False when cancelled.
        Friend Function RunUnload(ByVal UnloadMode As Short) As Boolean
            If Not RunQueryUnload(UnloadMode) Then Return False
            Dim Cancel As Short = 0
            RaiseEvent Unload(Cancel)
            Return Cancel = 0
        End Function

        Friend Overridable Function RunQueryUnload(ByVal UnloadMode As Short) As Boolean
            Dim Cancel As Short = 0
            RaiseEvent QueryUnload(Cancel, UnloadMode)
            Return Cancel = 0
        End Function

        Friend Sub UnloadForm()
            If IsDisposed Then Return
            If IsHandleCreated AndAlso Visible Then
                mUnloadMode = VBRUN.QueryUnloadConstants.vbFormCode
                Close()
                mUnloadMode = -1
                If Not Modal AndAlso Not IsDisposed AndAlso Not Visible Then Dispose()
            Else
                If mLoaded AndAlso Not RunUnload(VBRUN.QueryUnloadConstants.vbFormCode) Then Return
                Dispose()
            End If
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            Dim mode As Short = mUnloadMode
            ' Mono gives a child's own close the MDI form's reason: only the MDI form's close is one.
            Dim parent As VB6MdiForm = TryCast(MdiParent, VB6MdiForm)
            Dim porMdi As Boolean = e.CloseReason = CloseReason.MdiFormClosing AndAlso parent IsNot Nothing AndAlso parent.Fechando
            If mode < 0 AndAlso e.CloseReason = CloseReason.MdiFormClosing AndAlso Not porMdi Then mode = VBRUN.QueryUnloadConstants.vbFormControlMenu
            If mode < 0 Then
                Select Case e.CloseReason
                    Case CloseReason.MdiFormClosing : mode = VBRUN.QueryUnloadConstants.vbFormMDIForm
                    Case CloseReason.FormOwnerClosing : mode = VBRUN.QueryUnloadConstants.vbFormOwner
                    Case CloseReason.TaskManagerClosing : mode = VBRUN.QueryUnloadConstants.vbAppTaskManager
                    Case CloseReason.WindowsShutDown, CloseReason.ApplicationExitCall : mode = VBRUN.QueryUnloadConstants.vbAppWindows
                    Case Else : mode = VBRUN.QueryUnloadConstants.vbFormControlMenu
                End Select
            End If
            ' VB6 asks the MDI form's QueryUnload before its children's.
            If Not e.Cancel AndAlso porMdi AndAlso Not parent.AskFirst() Then e.Cancel = True
            If Not e.Cancel AndAlso Not RunUnload(mode) Then e.Cancel = True
            MyBase.OnFormClosing(e)
            If Not e.Cancel Then mUnloaded = True
        End Sub

    End Class

    ''' The base of the program's MDI form.
    Public Class VB6MdiForm
        Inherits VB6Form

        Private Shared mCurrent As VB6MdiForm

        Public Sub New()
            MyBase.New()
            IsMdiContainer = True
            mCurrent = Me
        End Sub

        ' The answer of QueryUnload while the MDI form and its children close: 0 not asked yet.
        Private mAnswer As Integer
        ' True while the MDI form handles its own close (its children close with it).
        Friend Fechando As Boolean

        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg <> &H10 Then
                MyBase.WndProc(m)
                Return
            End If
            Fechando = True
            Try
                MyBase.WndProc(m)
            Finally
                Fechando = False
            End Try
        End Sub

        Friend Function AskFirst() As Boolean
            If mAnswer = 0 Then mAnswer = If(MyBase.RunQueryUnload(VBRUN.QueryUnloadConstants.vbFormControlMenu), 1, 2)
            Return mAnswer = 1
        End Function

        Friend Overrides Function RunQueryUnload(ByVal UnloadMode As Short) As Boolean
            If mAnswer <> 0 Then Return mAnswer = 1
            Return MyBase.RunQueryUnload(UnloadMode)
        End Function

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            mAnswer = 0
        End Sub

        Public Shared ReadOnly Property Current As VB6MdiForm
            Get
                Return mCurrent
            End Get
        End Property

        Public Shadows ReadOnly Property ActiveForm As Form
            Get
                Return ActiveMdiChild
            End Get
        End Property
    End Class

    Public Class VB6Controls
        Implements IEnumerable

        Private ReadOnly mForm As Form

        Friend Sub New(ByVal form As Form)
            mForm = form
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As Object
            Get
                Return VB6Support.FindMember(mForm, Name)
            End Get
        End Property

        Private Shared Sub Collect(ByVal c As Control, ByVal all As List(Of Control))
            For Each child As Control In c.Controls
                all.Add(child)
                Collect(child, all)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Dim all As New List(Of Control)
                Collect(mForm, all)
                Return all.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim all As New List(Of Control)
            Collect(mForm, all)
            Return all.GetEnumerator()
        End Function
    End Class

    ''' The base of the user controls (the maker's controls).
    Public Class VB6UserControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Property ScaleMode As VBRUN.ScaleModeConstants = VBRUN.ScaleModeConstants.vbTwips
        Private mBackStyle As VB6BackStyleConstants = VB6BackStyleConstants.Opaque

        Public Property BackStyle As VB6BackStyleConstants
            Get
                Return mBackStyle
            End Get
            Set(ByVal value As VB6BackStyleConstants)
                mBackStyle = value
                If value = VB6BackStyleConstants.Transparent Then BackColor = Color.Transparent
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property AutoRedraw As Boolean
        Public Property Name6 As String

        Public Property Align As VBRUN.AlignConstants
            Get
                Select Case Dock
                    Case DockStyle.Top : Return VBRUN.AlignConstants.vbAlignTop
                    Case DockStyle.Bottom : Return VBRUN.AlignConstants.vbAlignBottom
                    Case DockStyle.Left : Return VBRUN.AlignConstants.vbAlignLeft
                    Case DockStyle.Right : Return VBRUN.AlignConstants.vbAlignRight
                    Case Else : Return VBRUN.AlignConstants.vbAlignNone
                End Select
            End Get
            Set(ByVal value As VBRUN.AlignConstants)
                Dock = VB6Support.DockOf(value)
            End Set
        End Property
    End Class

    ''' A VB6 control array: the items are indexed by the number in their names (mnuArqOpc_004 is 4),
    ''' and an item's event calls the owner form's method <array>_<Event> with that index.
    Public Class VB6ControlArray(Of T As Class)
        Implements IEnumerable(Of T)

        Private ReadOnly mItems As New SortedDictionary(Of Short, T)
        Private ReadOnly mNames As New Dictionary(Of Object, Short)
        Private mArrayName As String

        Public Sub New(ByVal items As T())
            For Each item As T In items
                If item Is Nothing Then Continue For
                Dim name As String = NameOf6(item)
                Dim p As Integer = name.LastIndexOf("_"c)
                Dim idx As Short = 0
                If p > 0 AndAlso IsNumeric(name.Substring(p + 1)) Then
                    idx = CShort(name.Substring(p + 1))
                    mArrayName = name.Substring(0, p)
                Else
                    idx = CShort(mItems.Count)
                    mArrayName = name
                End If
                mItems(idx) = item
                mNames(item) = idx
                Hook(item)
            Next
        End Sub

        Private Shared Function NameOf6(ByVal item As Object) As String
            If TypeOf item Is Control Then Return DirectCast(item, Control).Name
            If TypeOf item Is ToolStripItem Then Return DirectCast(item, ToolStripItem).Name
            Return ""
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Integer) As T
            Get
                ' A missing index throws the SortedDictionary's KeyNotFoundException here, and an
                ' index above 32767 fails in CShort. VB6 raises run-time error 340 for an element
                ' that does not exist.
                Return mItems(CShort(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public ReadOnly Property UBound As Integer
            Get
                Return If(mItems.Count = 0, -1, mItems.Keys.Last())
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return mItems.Values.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>
        ''' Only Click, DblClick, GotFocus, LostFocus, Change, KeyUp, KeyPress and MouseMove reach
        ''' the owner's handlers. An array item's KeyDown, MouseDown and MouseUp are not forwarded,
        ''' unlike VB6, where those events reach the array's handlers with the Index.
        ''' </summary>
        Private Sub Hook(ByVal item As T)
            If TypeOf item Is ToolStripItem Then
                AddHandler DirectCast(DirectCast(item, Object), ToolStripItem).Click, Sub(s, e) Fire(s, "Click")
                Return
            End If
            Dim c As Control = TryCast(item, Control)
            If c Is Nothing Then Return
            If TypeOf c Is VB6OptionButton Then
                AddHandler DirectCast(c, VB6OptionButton).Click, Sub() Fire(c, "Click")
            ElseIf TypeOf c Is VB6CheckBox Then
                AddHandler DirectCast(c, VB6CheckBox).Click, Sub() Fire(c, "Click")
            ElseIf TypeOf c Is VB6ComboBox Then
                AddHandler DirectCast(c, VB6ComboBox).Click, Sub() Fire(c, "Click")
            ElseIf TypeOf c Is VB6ListBoxBase Then
                AddHandler DirectCast(c, VB6ListBoxBase).Click, Sub() Fire(c, "Click")
            Else
                AddHandler c.Click, Sub(s, e) Fire(s, "Click")
            End If
            AddHandler c.DoubleClick, Sub(s, e) Fire(s, "DblClick")
            AddHandler c.GotFocus, Sub(s, e) Fire(s, "GotFocus")
            AddHandler c.LostFocus, Sub(s, e) Fire(s, "LostFocus")
            AddHandler c.TextChanged, Sub(s, e)
                                          If TypeOf s Is TextBoxBase OrElse TypeOf s Is ComboBox Then Fire(s, "Change")
                                      End Sub
            AddHandler c.KeyUp, Sub(s As Object, e As KeyEventArgs) Fire(s, "KeyUp", CShort(e.KeyCode), CShort(CInt(e.Modifiers) >> 16))
            AddHandler c.KeyPress, Sub(s As Object, e As KeyPressEventArgs)
                                       Dim k As Short = CShort(AscW(e.KeyChar))
                                       Fire(s, "KeyPress", k)
                                       If k = 0 Then e.Handled = True Else e.KeyChar = ChrW(k)
                                   End Sub
            ' X and Y are always converted to twips at 15 per pixel, whatever the container's
            ' ScaleMode. VB6 passes these coordinates in the container's ScaleMode units.
            AddHandler c.MouseMove, Sub(s As Object, e As MouseEventArgs) Fire(s, "MouseMove", CShort(VB6Support.ButtonOf(e.Button)), CShort(CInt(Control.ModifierKeys) >> 16), CSng(e.X * VB6Twips.TwipsPerPixel), CSng(e.Y * VB6Twips.TwipsPerPixel))
        End Sub

        ''' Calls the owner's <array>_<Event>(Index, args...) when it has one; ByRef arguments come back.
        Private Sub Fire(ByVal sender As Object, ByVal eventName As String, ByVal ParamArray args As Object())
            If Not VB6Support.EventsOn Then Return
            Dim owner As Object = VB6Support.OwnerOf(sender)
            If owner Is Nothing Then Return
            Dim m As MethodInfo = owner.GetType().GetMethod(mArrayName & "_" & eventName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
            If m Is Nothing Then Return
            Dim all As New List(Of Object)
            all.Add(mNames(sender))
            all.AddRange(args)
            Dim ps As ParameterInfo() = m.GetParameters()
            If ps.Length <> all.Count Then Return
            Dim values As Object() = all.ToArray()
            For i As Integer = 0 To ps.Length - 1
                Dim pt As Type = ps(i).ParameterType
                If pt.IsByRef Then pt = pt.GetElementType()
                values(i) = Convert.ChangeType(values(i), pt)
            Next
            Try
                m.Invoke(owner, values)
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
            If args.Length > 0 Then
                For i As Integer = 1 To values.Length - 1
                    args(i - 1) = values(i)
                Next
            End If
        End Sub
    End Class

End Namespace

Namespace Global.VisualBasic6_Support

    ''' VB6's Forms collection: the program's own open forms (not the dialogs of the stand-ins).
    Public Module VB6Globals
        Public ReadOnly Property Forms6 As IEnumerable
            Get
                Dim open As New List(Of Form)
                For Each f As Form In Windows.Forms.Application.OpenForms
                    If TypeOf f Is VBLibrary.VB6Form Then open.Add(f)
                Next
                Return open
            End Get
        End Property
    End Module

    ''' VB6's App object.
    Public NotInheritable Class App6
        Private Sub New()
        End Sub

        Public Shared Property HelpFile As String = ""

        ''' Another process runs the same program: the same runner (mono, or the program itself)
        ''' with the same program file, read from the command lines in /proc; elsewhere the
        ''' processes' own files.
        Public Shared ReadOnly Property PrevInstance As Boolean
            Get
                Dim entry As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
                If entry Is Nothing Then Return False
                Dim exe As String = IO.Path.GetFileName(entry.Location)
                Dim self As Process = Process.GetCurrentProcess()
                Dim ownArgs As String() = CommandLineOf(self)
                For Each p As Process In Process.GetProcesses()
                    If p.Id = self.Id Then Continue For
                    Try
                        Dim args As String() = CommandLineOf(p)
                        If args.Length = 0 OrElse Not String.Equals(IO.Path.GetFileName(args(0)), IO.Path.GetFileName(ownArgs(0)), StringComparison.OrdinalIgnoreCase) Then Continue For
                        For Each a As String In args
                            If a <> "" AndAlso String.Equals(IO.Path.GetFileName(a), exe, StringComparison.OrdinalIgnoreCase) Then Return True
                        Next
                    Catch ex As Exception
                        ' a process that ended or can't be read is not the program
                    End Try
                Next
                Return False
            End Get
        End Property

        Private Shared Function CommandLineOf(ByVal p As Process) As String()
            Dim procFile As String = "/proc/" & p.Id & "/cmdline"
            If IO.File.Exists(procFile) Then Return IO.File.ReadAllText(procFile).Split(New Char() {ChrW(0)}, StringSplitOptions.RemoveEmptyEntries)
            Return New String() {p.MainModule.FileName}
        End Function
    End Class

    ''' VB6's Screen object: sizes in twips as the forms' Left/Width are, MousePointer for the whole program.
    Public NotInheritable Class Screen6
        Private Sub New()
        End Sub

        Private Shared mPointer As VBLibrary.VBRUN.MousePointerConstants

        Public Shared Property MousePointer As VBLibrary.VBRUN.MousePointerConstants
            Get
                Return mPointer
            End Get
            Set(ByVal value As VBLibrary.VBRUN.MousePointerConstants)
                mPointer = value
                Dim c As Cursor = VBLibrary.VB6Support.CursorOf(value)
                Cursor.Current = c
                Windows.Forms.Application.UseWaitCursor = (value = VBLibrary.VBRUN.MousePointerConstants.vbHourglass)
            End Set
        End Property

        Public Shared ReadOnly Property Width As Integer
            Get
                ' Uses the same fixed 15 twips per pixel, so a 1920-pixel-wide primary screen
                ' gives 28800, whatever the display's DPI.
                Return Windows.Forms.Screen.PrimaryScreen.Bounds.Width * 15
            End Get
        End Property

        Public Shared ReadOnly Property Height As Integer
            Get
                Return Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 15
            End Get
        End Property

        Public Shared ReadOnly Property ActiveForm As Form
            Get
                Dim f As Form = Form.ActiveForm
                If f IsNot Nothing AndAlso f.IsMdiContainer AndAlso f.ActiveMdiChild IsNot Nothing Then Return f.ActiveMdiChild
                Return f
            End Get
        End Property

        ''' The caller only needs a window handle (hWnd): the active form gives it.
        Public Shared ReadOnly Property ActiveControl As Object
            Get
                ' Returns a Form (the active MDI child, or the active form), never the focused
                ' control itself. VB6's Screen.ActiveControl gives the control that has the focus,
                ' so Name, Text or other control members read through this come from the form.
                Return ActiveForm
            End Get
        End Property
    End Class

End Namespace
