Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text


Module Pathing
    ''' <summary>
    ''' With CharSet.Unicode this binds WNetGetConnectionW. Zero means the drive is a network
    ''' connection and remoteName holds its share path; length is the buffer size in characters.
    ''' </summary>
    <DllImport("mpr.dll", EntryPoint:="WNetGetConnection", CharSet:=CharSet.Unicode, SetLastError:=True)> _
   Public Function WNetGetConnection _
    ( _
        <MarshalAs(UnmanagedType.LPTStr)> ByVal localName As String, _
        <MarshalAs(UnmanagedType.LPTStr)> ByVal remoteName As StringBuilder, _
        ByRef length As Integer _
    ) _
    As Integer
    End Function

    ''' <summary>
    ''' Local drives, non-letter prefixes and failed lookups all return originalPath unchanged.
    ''' </summary>
    Public Function GetUNCPath2(ByVal originalPath As String) As String

        Dim sb As New StringBuilder(512)
        ' A share name over 512 characters fails the lookup, so the path comes back unchanged.
        Dim size As Integer = sb.Capacity

        ' Check to see if the path starts with a drive (i.e. - "C:")
        If originalPath.Length >= 2 AndAlso originalPath(1) = ":"c Then

            Dim lp As Char = originalPath(0)
            ' Check to see if the drive is a letter
            If lp >= "a"c AndAlso lp <= "z"c OrElse lp >= "A"c AndAlso lp <= "Z"c Then

                ' ... then look up the UNC path.
                If Pathing.WNetGetConnection(originalPath.Substring(0, 2), sb, size) = 0 Then

                    Dim di As New DirectoryInfo(originalPath)

                    ' Get the full path and remove the drive root
                    Dim dir As String = Path.GetFullPath(originalPath).Substring(Path.GetPathRoot(Path.GetFullPath(originalPath)).Length)
                    ' Combine the parent path with the local path.
                    Return Path.Combine(sb.ToString().Trim(), dir)
                End If
            End If
        End If

        ' If all else fails, return the original path (this can happen if it's a local path on the machine)
        Return originalPath

    End Function

End Module
