' Stand-in for a camera: the video server that drives a PTZ head, a rail, the lighting and two
' relays (a device, not rebuilt here). It listens on 127.0.0.1 on the ports of a conf: the web
' port answers every HTTP request (ptz.cgi, io/port.cgi, param.cgi, audio, restart) with 200
' once the client has sent its user, and prints each request on its own line as
' "<method> <path> <query> user=<user>"; the other ports (RTSP, serial) accept TCP connections.
' Usage: CameraServer.exe <webPort> [<otherPort> ...]
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module CameraServer
    Sub Main(ByVal args() As String)
        Dim web As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        web.Start()
        For Each port In args.Skip(1)
            Dim other As New TcpListener(IPAddress.Loopback, CInt(port))
            other.Start()
            Dim t As New Threading.Thread(Sub()
                                              Do
                                                  Dim held As TcpClient = other.AcceptTcpClient()
                                              Loop
                                          End Sub)
            t.IsBackground = True
            t.Start()
        Next
        Console.WriteLine("listening on 127.0.0.1:" & String.Join(",", args))
        Listen(web, AddressOf Serve)
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim headers As Dictionary(Of String, String) = Nothing
                Dim request() As String = ReadRequest(reader, headers)
                Dim user As String = Nothing
                If headers.ContainsKey("Authorization") AndAlso headers("Authorization").StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then
                    user = Encoding.UTF8.GetString(Convert.FromBase64String(headers("Authorization").Substring(6).Trim)).Split(":"c)(0)
                End If
                Dim length As Integer = If(headers.ContainsKey("Content-Length"), CInt(headers("Content-Length")), 0)
                If length > 0 Then reader.ReadBlock(New Char(length - 1) {}, 0, length)
                Dim answer As String
                If user Is Nothing Then
                    answer = "HTTP/1.1 401 Unauthorized" & vbCrLf & "WWW-Authenticate: Basic realm=""camera""" & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                Else
                    Dim uri As New Uri(New Uri("http://camera"), request(1))
                    Console.WriteLine(request(0) & " " & uri.AbsolutePath & " " & uri.Query.TrimStart("?"c) & " user=" & user)
                    answer = "HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 2" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "OK"
                End If
                Dim bytes() As Byte = Encoding.ASCII.GetBytes(answer)
                stream.Write(bytes, 0, bytes.Length)
            End Using
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
        End Try
    End Sub
End Module
