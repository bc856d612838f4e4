' Managed replacements of the Windows API calls the console makes and Mono cannot load:
' kernel32's INI profile functions, user32's window drag (ReleaseCapture / SendMessage) and
' iphlpapi's SendARP, which reads the ARP table from /proc/net/arp.
Imports System.IO
Imports System.Text
Imports System.Net

Namespace NativeStandIns

    Public Module Kernel32

        Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
            For i As Integer = 0 To lines.Count - 1
                Dim l As String = lines(i).Trim
                If l.StartsWith("[") AndAlso l.EndsWith("]") AndAlso String.Equals(l.Substring(1, l.Length - 2).Trim, section, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ' Index of the key's line inside the section starting at 'start', or -1; 'after' is the
        ' line where the section ends.
        Private Function FindKey(ByVal lines As List(Of String), ByVal start As Integer, ByVal key As String, ByRef after As Integer) As Integer
            after = start + 1
            While after < lines.Count AndAlso Not lines(after).Trim.StartsWith("[")
                Dim eq As Integer = lines(after).IndexOf("="c)
                If eq > 0 AndAlso String.Equals(lines(after).Substring(0, eq).Trim, key, StringComparison.OrdinalIgnoreCase) Then Return after
                after += 1
            End While
            Return -1
        End Function

        Private Function ReadLines(ByVal file As String) As List(Of String)
            If Not IO.File.Exists(file) Then Return New List(Of String)
            Return New List(Of String)(IO.File.ReadAllLines(file, Encoding.Default))
        End Function

        Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
            Dim value As String = lpDefault
            Dim lines As List(Of String) = ReadLines(lpFileName)
            ' A Nothing section or key simply finds no match and gives the default, whereas the
            ' Windows function then lists the section or key names.
            Dim s As Integer = FindSection(lines, lpApplicationName)
            If s >= 0 Then
                Dim after As Integer
                Dim k As Integer = FindKey(lines, s, lpKeyName, after)
                If k >= 0 Then value = lines(k).Substring(lines(k).IndexOf("="c) + 1).Trim
            End If
            If value Is Nothing Then value = ""
            If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
            lpReturnedString.Length = 0
            lpReturnedString.Append(value)
            Return value.Length
        End Function

        Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
            Try
                Dim lines As List(Of String) = ReadLines(lpFileName)
                Dim s As Integer = FindSection(lines, lpApplicationName)
                If s < 0 Then
                    lines.Add("[" & lpApplicationName & "]")
                    s = lines.Count - 1
                End If
                Dim after As Integer
                Dim k As Integer = FindKey(lines, s, lpKeyName, after)
                If k >= 0 Then
                    ' A Nothing lpString writes "key=" here, where Windows deletes the key.
                    lines(k) = lpKeyName & "=" & lpString
                Else
                    lines.Insert(after, lpKeyName & "=" & lpString)
                End If
                IO.File.WriteAllLines(lpFileName, lines, Encoding.Default)
                Return 1
            Catch ex As Exception
                Return 0
            End Try
        End Function

    End Module

    Public Module User32

        Private Const WM_NCLBUTTONDOWN As Integer = &HA1
        Private Const HTCAPTION As Integer = 2

        Public Function ReleaseCapture() As Integer
            ' This reports success without releasing any mouse capture.
            Return 1
        End Function

        ' A caption press moves the window with the mouse until the left button is released, as
        ' the system's own title-bar drag does.
        Public Function SendMessage(ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
            Dim f As Form = TryCast(Control.FromHandle(New IntPtr(hwnd)), Form)
            ' Every other message is dropped and gives 0, unlike user32, which delivers it to the
            ' window.
            If f Is Nothing OrElse wMsg <> WM_NCLBUTTONDOWN OrElse wParam <> HTCAPTION Then Return 0
            Dim startMouse As Point = Cursor.Position
            Dim startForm As Point = f.Location
            While (Control.MouseButtons And MouseButtons.Left) = MouseButtons.Left
                f.Location = New Point(startForm.X + Cursor.Position.X - startMouse.X, startForm.Y + Cursor.Position.Y - startMouse.Y)
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Return 0
        End Function

    End Module

    Public Module Iphlpapi

        ' 0 and the MAC bytes when the ARP table holds a complete entry for the address, else
        ' ERROR_BAD_NET_NAME (67).
        Public Function SendARP(ByVal destIp As Int32, ByVal srcIP As Int32, ByVal macAddr() As Byte, ByRef physicalAddrLen As UInt32) As Int32
            Dim ip As String = New IPAddress(BitConverter.GetBytes(destIp)).ToString
            ' Only the cached table is read, and no ARP request is sent, whereas the Windows
            ' function sends one for an address that is not cached.
            If Not File.Exists("/proc/net/arp") Then Return 67
            For Each line As String In File.ReadAllLines("/proc/net/arp")
                Dim f() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If f.Length >= 4 AndAlso f(0) = ip AndAlso (Convert.ToInt32(f(2), 16) And 2) = 2 Then
                    Dim b() As String = f(3).Split(":"c)
                    For i As Integer = 0 To Math.Min(b.Length, macAddr.Length) - 1
                        macAddr(i) = Convert.ToByte(b(i), 16)
                    Next
                    physicalAddrLen = CUInt(Math.Min(b.Length, macAddr.Length))
                    Return 0
                End If
            Next
            Return 67
        End Function

    End Module

End Namespace
