' Shared by the stand-in servers (VendorServer, CameraServer): serves HTTP connections on
' 127.0.0.1, each on a pool thread, and reads a request's line and headers.
Imports System.Net.Sockets

Public Module HttpStandIn
    Public Sub Listen(ByVal listener As TcpListener, ByVal serve As Action(Of TcpClient))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub(o) serve(client))
        Loop
    End Sub

    ''' <summary>The words of the request line; the headers, by name in any case, go to headers.</summary>
    Public Function ReadRequest(ByVal reader As StreamReader, ByRef headers As Dictionary(Of String, String)) As String()
        Dim request() As String = reader.ReadLine().Split(" "c)
        headers = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim line As String = reader.ReadLine()
        While line <> ""
            Dim colon As Integer = line.IndexOf(":"c)
            If colon > 0 Then headers(line.Substring(0, colon).Trim) = line.Substring(colon + 1).Trim
            line = reader.ReadLine()
        End While
        Return request
    End Function
End Module
