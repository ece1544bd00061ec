' Stands in for the helper modules of the VB6 migration run-time (VB6Methods, VB6VariantMethods,
' VB6ArrayMethods, VB6FileMethods, VB6Support, VB6SpecialMethods, VB6IOSupport, VB6Functions):
' the VB6 functions with VB6's semantics (Format masks, Load/Unload of forms, ...) over
' Microsoft.VisualBasic and Windows Forms.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text

Namespace Global.VBLibrary

    Public Module VB6Methods

        ''' VB6 Format: VB6 date masks (dd/mm/yyyy, YYYYMM, hh:mm, "n" for minutes), number masks
        ''' (0#:0#, #,##0.00, ####\/##), named formats (Fixed) and string masks (@@@@/@@).
        Public Function Format6(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As Object = Nothing, Optional ByVal WeekOfYear As Object = Nothing) As String
            ' DayOfWeek and WeekOfYear are never used in this stub, while VB6's Format uses them
            ' for its week tokens (w and ww).
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style Is Nothing Then Style = ""
            If Style.Contains("@") Then Return FormatString(CStr(Expression), Style)
            Dim isDateStyle As Boolean = IsDateMask(Style)
            Dim value As Object = Expression
            If TypeOf value Is String Then
                Dim s As String = CStr(value)
                If Style = "" Then Return s
                If isDateStyle AndAlso Information.IsDate(s) Then
                    value = CDate(s)
                ElseIf Information.IsNumeric(s) Then
                    value = Double.Parse(s, CultureInfo.CurrentCulture)
                Else
                    Return s
                End If
            End If
            If TypeOf value Is DateTime Then
                Dim d As DateTime = CDate(value)
                If Style = "" Then Return Strings.Format(d)
                If isDateStyle Then Return d.ToString(ToNetDate(Style), CultureInfo.CurrentCulture)
                value = d.ToOADate()
            End If
            If TypeOf value Is Boolean Then value = If(CBool(value), -1, 0)
            If Not Information.IsNumeric(value) Then Return CStr(value)
            If isDateStyle Then Return DateTime.FromOADate(CDbl(value)).ToString(ToNetDate(Style), CultureInfo.CurrentCulture)
            Select Case Style.ToLowerInvariant()
                Case "" : Return Convert.ToString(value, CultureInfo.CurrentCulture)
                Case "fixed" : Return CDbl(value).ToString("0.00", CultureInfo.CurrentCulture)
                Case "standard" : Return CDbl(value).ToString("#,##0.00", CultureInfo.CurrentCulture)
                Case "currency" : Return CDbl(value).ToString("C", CultureInfo.CurrentCulture)
                Case "general number" : Return CDbl(value).ToString(CultureInfo.CurrentCulture)
                Case "percent" : Return (CDbl(value) * 100).ToString("0.00", CultureInfo.CurrentCulture) & "%"
            End Select
            Return CDec(value).ToString(Style, CultureInfo.CurrentCulture)
        End Function

        ''' @ takes a character, filled from the right as VB6 does; other characters are literals.
        Private Function FormatString(ByVal s As String, ByVal mask As String) As String
            Dim slots As Integer = mask.Count(Function(c) c = "@"c)
            If s.Length > slots Then
                Dim extra As String = s.Substring(0, s.Length - slots)
                s = s.Substring(s.Length - slots)
                Return extra & FormatString(s, mask)
            End If
            s = s.PadLeft(slots)
            Dim sb As New StringBuilder
            Dim k As Integer = 0
            For i As Integer = 0 To mask.Length - 1
                If mask(i) = "@"c Then
                    sb.Append(s(k)) : k += 1
                ElseIf mask(i) = "\"c AndAlso i + 1 < mask.Length Then
                    i += 1 : sb.Append(mask(i))
                Else
                    sb.Append(mask(i))
                End If
            Next
            Return sb.ToString()
        End Function

        Private Function IsDateMask(ByVal style As String) As Boolean
            Select Case style.ToLowerInvariant()
                Case "fixed", "standard", "currency", "general number", "percent" : Return False
            End Select
            Dim plain As String = Text.RegularExpressions.Regex.Replace(style, "\\.|""[^""]*""", "")
            Select Case plain.ToLowerInvariant()
                Case "general date", "long date", "medium date", "short date", "long time", "medium time", "short time" : Return True
            End Select
            Return Text.RegularExpressions.Regex.IsMatch(plain, "[dDmMyYhHnNsS]") AndAlso Not Text.RegularExpressions.Regex.IsMatch(plain, "^[0#.,:/\\ -]*$")
        End Function

        ''' Translates a VB6 date mask to .NET: m after h (or before s) is minutes, n is minutes,
        ''' / and : are literal.
        Private Function ToNetDate(ByVal style As String) As String
            Select Case style.ToLowerInvariant()
                Case "general date" : Return "G"
                Case "long date" : Return "D"
                Case "short date", "medium date" : Return "d"
                Case "long time", "medium time" : Return "T"
                Case "short time" : Return "HH:mm"
            End Select
            Dim tokens As New List(Of String)
            Dim i As Integer = 0
            While i < style.Length
                Dim c As Char = style(i)
                Dim lc As Char = Char.ToLowerInvariant(c)
                If "dmyhns".IndexOf(lc) >= 0 Then
                    Dim j As Integer = i
                    While j < style.Length AndAlso Char.ToLowerInvariant(style(j)) = lc
                        j += 1
                    End While
                    tokens.Add(New String(lc, j - i))
                    i = j
                ElseIf c = "\"c AndAlso i + 1 < style.Length Then
                    tokens.Add("\" & style(i + 1)) : i += 2
                ElseIf style.Substring(i).StartsWith("AM/PM", StringComparison.OrdinalIgnoreCase) Then
                    tokens.Add("tt") : i += 5
                Else
                    tokens.Add(If(Char.IsLetterOrDigit(c) OrElse c = "/"c OrElse c = ":"c OrElse c = "%"c, "\" & c, c.ToString()))
                    i += 1
                End If
            End While
            Dim hasAmPm As Boolean = tokens.Contains("tt")
            Dim sb As New StringBuilder
            For k As Integer = 0 To tokens.Count - 1
                Dim t As String = tokens(k)
                Select Case t(0)
                    Case "d"c : sb.Append(If(t.Length > 4, "dddd", t))
                    Case "y"c : sb.Append(If(t.Length <= 2, "yy", "yyyy"))
                    Case "h"c : sb.Append(If(hasAmPm, t, t.ToUpperInvariant()))
                    Case "n"c : sb.Append(t.Replace("n"c, "m"c))
                    Case "s"c : sb.Append(t)
                    Case "m"c
                        If t.Length <= 2 AndAlso (NearToken(tokens, k, -1, "h"c) OrElse NearToken(tokens, k, 1, "s"c)) Then
                            sb.Append(t)
                        Else
                            sb.Append(t.Replace("m"c, "M"c))
                        End If
                    Case Else : sb.Append(t)
                End Select
            Next
            Dim r As String = sb.ToString()
            If r.Length = 1 Then r = "%" & r
            Return r
        End Function

        Private Function NearToken(ByVal tokens As List(Of String), ByVal k As Integer, ByVal dirn As Integer, ByVal letter As Char) As Boolean
            Dim j As Integer = k + dirn
            While j >= 0 AndAlso j < tokens.Count
                Dim c As Char = tokens(j)(0)
                If "dmyhns".IndexOf(c) >= 0 Then Return c = letter
                j += dirn
            End While
            Return False
        End Function

        Public Function Len6(ByVal Expression As Object) As Integer
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return 0
            ' VB6 Len of a user-defined type is its size in bytes.
            Dim t As Type = Expression.GetType()
            If t.IsValueType AndAlso Not t.IsPrimitive AndAlso Not t.IsEnum AndAlso t IsNot GetType(Decimal) AndAlso t IsNot GetType(DateTime) Then
                Return Runtime.InteropServices.Marshal.SizeOf(Expression)
            End If
            Return CStr(Expression).Length
        End Function

        Public Function MsgBox6(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing, Optional ByVal HelpFile As Object = Nothing, Optional ByVal Context As Object = Nothing) As MsgBoxResult
            ' HelpFile and Context are dropped in this stub, while VB6's MsgBox uses them to tie a
            ' help topic to the box.
            Return Interaction.MsgBox(Prompt, Buttons, Title)
        End Function

        Public Function DoEvents6() As Integer
            Windows.Forms.Application.DoEvents()
            ' This stub always returns 0, while VB6's DoEvents in a stand-alone program returns
            ' the number of open forms.
            Return 0
        End Function

        ''' VB6 Load: creates the form's window state and runs its Load event. As in VB6, an MDI
        ''' child is shown too, and activated once the calling code is done; any other form stays
        ''' hidden.
        Public Sub Load6(ByVal Form As Object)
            Dim f As VB6Form = TryCast(Form, VB6Form)
            If f Is Nothing Then Return
            f.LoadForm()
            Dim mdi As VB6MdiForm = VB6MdiForm.Current
            If f.MDIChild AndAlso mdi IsNot Nothing AndAlso mdi.IsHandleCreated Then mdi.BeginInvoke(New Action(AddressOf f.Show))
        End Sub

        ''' VB6 Unload: QueryUnload and Unload (either may cancel), then the form is closed and freed.
        Public Sub Unload6(ByVal Form As Object)
            Dim f As VB6Form = TryCast(Form, VB6Form)
            If f IsNot Nothing Then
                f.UnloadForm()
            ElseIf TypeOf Form Is Form Then
                DirectCast(Form, Form).Close()
            End If
        End Sub

        Public Function CDate6(ByVal Expression As Object) As DateTime
            Return CDate(Expression)
        End Function

        Public Function IsNumeric6(ByVal Expression As Object) As Boolean
            Return Information.IsNumeric(Expression)
        End Function

        Public Function IsDate6(ByVal Expression As Object) As Boolean
            Return Information.IsDate(Expression)
        End Function

        Public Function Abs6(ByVal Number As Object) As Object
            If Number Is Nothing OrElse IsDBNull(Number) Then Return Number
            If TypeOf Number Is String Then Return Math.Abs(CDbl(Number))
            Select Case Type.GetTypeCode(Number.GetType())
                Case TypeCode.Int16 : Return Math.Abs(CShort(Number))
                Case TypeCode.Int32 : Return Math.Abs(CInt(Number))
                Case TypeCode.Int64 : Return Math.Abs(CLng(Number))
                Case TypeCode.Decimal : Return Math.Abs(CDec(Number))
                Case TypeCode.Single : Return Math.Abs(CSng(Number))
                Case Else : Return Math.Abs(CDbl(Number))
            End Select
        End Function

        Public Function Dir6(Optional ByVal PathName As String = Nothing, Optional ByVal Attributes As FileAttribute = FileAttribute.Normal) As String
            If PathName Is Nothing Then Return FileSystem.Dir()
            Return FileSystem.Dir(PathName, Attributes)
        End Function

        Public Function Split6(ByVal Expression As String, Optional ByVal Delimiter As String = " ", Optional ByVal Limit As Integer = -1, Optional ByVal Compare As CompareMethod = CompareMethod.Binary) As String()
            Return Strings.Split(Expression, Delimiter, Limit, Compare)
        End Function

        Public Function String6(ByVal Number As Integer, ByVal Character As Object) As String
            If Number <= 0 Then Return ""
            Dim c As Char = If(TypeOf Character Is String, CStr(Character)(0), ChrW(CInt(Character)))
            Return New String(c, Number)
        End Function

        ''' LoadPicture with no file gives no picture (it clears a picture).
        Public Function LoadPicture6(Optional ByVal FileName As Object = Nothing, Optional ByVal Size As Object = Nothing, Optional ByVal ColorDepth As Object = Nothing, Optional ByVal X As Object = Nothing, Optional ByVal Y As Object = Nothing) As Image
            ' Size, ColorDepth, X and Y are ignored in this stub, while VB6 uses them to pick one
            ' image out of an icon or cursor file.
            If FileName Is Nothing OrElse CStr(FileName) = "" Then Return Nothing
            Return Image.FromFile(CStr(FileName))
        End Function

        Public Function FileDateTime6(ByVal PathName As String) As DateTime
            Return File.GetLastWriteTime(PathName)
        End Function

        ''' Seconds since midnight.
        Public Function Timer6() As Single
            Return CSng(DateTime.Now.TimeOfDay.TotalSeconds)
        End Function

        ''' No COM here: makes the program's class whose ProgId attribute or full name is the given one.
        Public Function CreateObject6(ByVal ProgId As String, Optional ByVal ServerName As String = "") As Object
            ' The stand-ins of COM servers are libraries beside the program, loaded on first use.
            For Each sDll As String In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
                Try
                    Assembly.LoadFrom(sDll)
                Catch
                End Try
            Next
            For Each asm As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                Dim types As Type()
                Try
                    types = asm.GetTypes()
                Catch ex As ReflectionTypeLoadException
                    types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
                End Try
                For Each t As Type In types
                    If t.IsAbstract OrElse t.IsInterface Then Continue For
                    Dim pid As Runtime.InteropServices.ProgIdAttribute = CType(Attribute.GetCustomAttribute(t, GetType(Runtime.InteropServices.ProgIdAttribute)), Runtime.InteropServices.ProgIdAttribute)
                    If (pid IsNot Nothing AndAlso String.Equals(pid.Value, ProgId, StringComparison.OrdinalIgnoreCase)) OrElse String.Equals(t.FullName, ProgId, StringComparison.OrdinalIgnoreCase) Then
                        Return Activator.CreateInstance(t)
                    End If
                Next
            Next
            ' ServerName is never used, so nothing is ever created on another machine, unlike
            ' VB6's CreateObject. A failure here is a plain Exception, while VB6 raises run-time
            ' error 429 with this text.
            Throw New Exception("ActiveX component can't create object: " & ProgId)
        End Function

    End Module

    Public Module VB6VariantMethods

        Public Function DateAdd6(ByVal Interval As String, ByVal Number As Double, ByVal DateValue As Object) As DateTime
            Return DateAndTime.DateAdd(Interval, Number, DateValue)
        End Function

        Public Function DateDiff6(ByVal Interval As String, ByVal Date1 As Object, ByVal Date2 As Object, Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As Long
            Return DateAndTime.DateDiff(Interval, Date1, Date2, DayOfWeek, WeekOfYear)
        End Function

        Public Function Chr6(ByVal CharCode As Integer) As String
            Return Strings.Chr(CharCode).ToString()
        End Function

        Public Function Left6(ByVal Str As Object, ByVal Length As Integer) As String
            Return Strings.Left(If(Str Is Nothing OrElse IsDBNull(Str), "", CStr(Str)), Length)
        End Function

        Public Function Right6(ByVal Str As Object, ByVal Length As Integer) As String
            Return Strings.Right(If(Str Is Nothing OrElse IsDBNull(Str), "", CStr(Str)), Length)
        End Function

        Public Function Mid6(ByVal Str As Object, ByVal Start As Integer, Optional ByVal Length As Object = Nothing) As String
            Dim s As String = If(Str Is Nothing OrElse IsDBNull(Str), "", CStr(Str))
            If Length Is Nothing Then Return Strings.Mid(s, Start)
            Return Strings.Mid(s, Start, CInt(Length))
        End Function

    End Module

    Public Module VB6ArrayMethods

        Public Function UBound6(ByVal Array As Object, Optional ByVal Rank As Integer = 1) As Integer
            ' An array that was never dimensioned gives -1 in this stub, while VB6's UBound raises
            ' run-time error 9 (subscript out of range).
            If Array Is Nothing Then Return -1
            Return Information.UBound(DirectCast(Array, System.Array), Rank)
        End Function

        ''' VB6 Erase: a fixed array keeps its size with empty elements; here the array is freed.
        Public Sub Erase6(ByRef Array As Object)
            Array = Nothing
        End Sub

    End Module

    Public Module VB6FileMethods

        Public Function FreeFile6(Optional ByVal RangeNumber As Integer = 0) As Integer
            ' RangeNumber is ignored in this stub, while in VB6 a RangeNumber of 1 makes FreeFile
            ' return a number from 256 to 511 instead of 1 to 255.
            Return FileSystem.FreeFile()
        End Function

        Public Sub FileOpen6(ByVal FileNumber As Integer, ByVal FileName As String, ByVal Mode As OpenMode, Optional ByVal Access As OpenAccess = OpenAccess.Default, Optional ByVal Share As OpenShare = OpenShare.Default, Optional ByVal RecordLength As Integer = -1)
            FileSystem.FileOpen(FileNumber, FileName, Mode, Access, Share, RecordLength)
        End Sub

        Public Sub FileClose6(ByVal ParamArray FileNumbers As Integer())
            FileSystem.FileClose(FileNumbers)
        End Sub

        Public Function FileLineInput6(ByVal FileNumber As Integer) As String
            Return FileSystem.LineInput(FileNumber)
        End Function

        Public Sub FilePrintLine6(ByVal FileNumber As Integer, ByVal ParamArray Output As Object())
            FileSystem.PrintLine(FileNumber, Output)
        End Sub

        Public Function EOF6(ByVal FileNumber As Integer) As Boolean
            Return FileSystem.EOF(FileNumber)
        End Function

    End Module

    Public Module VB6SpecialMethods

        ''' A copy of the value, as VB6's ByVal on an argument gives.
        Public Function ByVal6(ByVal Value As Object) As Object
            Return Value
        End Function

        Public Function ByVal6(Of T)(ByVal Value As T) As T
            Return Value
        End Function

    End Module

    Public Module VB6IOSupport
    End Module

    Public Module VB6Functions
    End Module

    Public Module VB6Support

        Public Function Weekday6(ByVal DateValue As DateTime, Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday) As Integer
            Return DateAndTime.Weekday(DateValue, DayOfWeek)
        End Function

        ''' OLE colour (&HBBGGRR, or a system colour &H800000xx) to a Color.
        Public Function FromOleColor6(ByVal OleColor As Object) As Color
            Return ColorTranslator.FromOle(CInt(CLng(OleColor) And &HFFFFFFFFL))
        End Function

        Public Function ToOleColor6(ByVal Color As Color) As Integer
            Return ColorTranslator.ToOle(Color)
        End Function

        Public Function DateToDouble6(ByVal DateValue As DateTime) As Double
            Return DateValue.ToOADate()
        End Function

        Public Function DoubleToDate6(ByVal Value As Double) As DateTime
            Return DateTime.FromOADate(Value)
        End Function

        ''' A picture's handle: 0 when there is no picture.
        Public Function GetPictureHandle6(ByVal Picture As Image) As Integer
            If Picture Is Nothing Then Return 0
            ' This stub returns a value made from the image's hash code, not a GDI handle like
            ' VB6's Picture.Handle. Or 1 keeps it non-zero, so 0 still means no picture.
            Return Picture.GetHashCode() Or 1
        End Function

        ''' VB6 array assignment copies the array.
        Public Function CloneArray6(ByVal Source As Object, Optional ByVal Deep As Boolean = False) As Object
            If Source Is Nothing Then Return Nothing
            ' Deep is ignored in this stub. Array.Clone is shallow, so the copy shares its
            ' elements when they are objects or nested arrays.
            Return DirectCast(Source, Array).Clone()
        End Function

        ' ---- helpers of the library itself ----

        ''' Forms whose InitializeComponents is running (ObjectIsInitializing): VB6 raises no
        ''' control events while a form is being built from its design.
        Friend InitializingForms As Integer

        Friend ReadOnly Property EventsOn As Boolean
            Get
                Return InitializingForms = 0
            End Get
        End Property

        Friend Function CursorOf(ByVal p As VBRUN.MousePointerConstants) As Cursor
            Select Case p
                Case VBRUN.MousePointerConstants.vbHourglass : Return Cursors.WaitCursor
                Case VBRUN.MousePointerConstants.vbCrosshair : Return Cursors.Cross
                Case VBRUN.MousePointerConstants.vbIbeam : Return Cursors.IBeam
                ' Only the hourglass, crosshair and I-beam pointers are mapped in this stub. Every
                ' other VB6 MousePointer value, such as the sizing or no-drop pointers, gets the
                ' default cursor.
                Case Else : Return Cursors.Default
            End Select
        End Function

        Friend Function DockOf(ByVal a As VBRUN.AlignConstants) As DockStyle
            Select Case a
                Case VBRUN.AlignConstants.vbAlignTop : Return DockStyle.Top
                Case VBRUN.AlignConstants.vbAlignBottom : Return DockStyle.Bottom
                Case VBRUN.AlignConstants.vbAlignLeft : Return DockStyle.Left
                Case VBRUN.AlignConstants.vbAlignRight : Return DockStyle.Right
                Case Else : Return DockStyle.None
            End Select
        End Function

        Friend Function ButtonOf(ByVal b As MouseButtons) As Integer
            Dim r As Integer = 0
            If (b And MouseButtons.Left) <> 0 Then r = r Or 1
            If (b And MouseButtons.Right) <> 0 Then r = r Or 2
            If (b And MouseButtons.Middle) <> 0 Then r = r Or 4
            Return r
        End Function

        ''' The value after "name" in a designer Tag written as "name" CR value LF ...
        Friend Function TagValue(ByVal tag As Object, ByVal name As String) As String
            If tag Is Nothing Then Return ""
            Dim parts As String() = CStr(tag).Split(New Char() {ControlChars.Cr, ControlChars.Lf})
            For i As Integer = 0 To parts.Length - 2
                If String.Equals(parts(i), name, StringComparison.OrdinalIgnoreCase) Then Return parts(i + 1)
            Next
            Return ""
        End Function

        ''' A form's control or component by name: its field first, then the controls by Name.
        Friend Function FindMember(ByVal owner As Control, ByVal name As String) As Object
            Dim f As FieldInfo = owner.GetType().GetField("_" & name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
            If f Is Nothing Then f = owner.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
            If f IsNot Nothing Then Return f.GetValue(owner)
            Dim found As Control() = owner.Controls.Find(name, True)
            If found.Length > 0 Then Return found(0)
            Return Nothing
        End Function

        ''' The form that owns a control or a menu item.
        Friend Function OwnerOf(ByVal item As Object) As Object
            Dim c As Control = TryCast(item, Control)
            If c Is Nothing Then
                Dim t As ToolStripItem = TryCast(item, ToolStripItem)
                While t IsNot Nothing AndAlso t.Owner Is Nothing
                    t = t.OwnerItem
                End While
                If t Is Nothing Then Return Nothing
                Dim strip As ToolStrip = t.Owner
                While TypeOf strip Is ToolStripDropDown AndAlso DirectCast(strip, ToolStripDropDown).OwnerItem IsNot Nothing
                    strip = DirectCast(strip, ToolStripDropDown).OwnerItem.Owner
                End While
                c = strip
            End If
            If c Is Nothing Then Return Nothing
            Dim uc As Control = c.Parent
            While uc IsNot Nothing AndAlso Not TypeOf uc Is Form AndAlso Not TypeOf uc Is UserControl
                uc = uc.Parent
            End While
            Return uc
        End Function

        Private ReadOnly mTip As New ToolTip()

        Friend Function GetToolTip(ByVal c As Control) As String
            Return mTip.GetToolTip(c)
        End Function

        Friend Sub SetToolTip(ByVal c As Control, ByVal text As String)
            mTip.SetToolTip(c, text)
        End Sub

    End Module

End Namespace
