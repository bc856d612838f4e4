' Stand-in for the vendor's web servers: the update server (support.exemplar.example) and the
' configuration server (config-server.example). The programs reach it as their HTTP proxy
' (http_proxy=http://127.0.0.1:<port>), so the URLs in their code stay as they are.
' Usage: VendorServer.exe <port> <folder>
'   /upd/lansato5                 -> <folder>/version.txt
'   /upd/lansato5/<file>          -> <folder>/<file> (update.zip, activex.zip)
'   /get/?log=<login>&pas=<pass>  -> <folder>/confs/<login>/<pass>.in5, an empty body when the
'                                    pair is unknown. No licence is made or served here.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Web

Module VendorServer
    Private Folder As String

    Sub Main(ByVal args() As String)
        Folder = Path.GetFullPath(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(0))
        Listen(listener, AddressOf Serve)
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim headers As Dictionary(Of String, String) = Nothing
                Dim target As String = ReadRequest(reader, headers)(1)
                Dim host As String = If(headers.ContainsKey("Host"), headers("Host"), "")
                Dim uri As New Uri(If(target.StartsWith("/"), "http://" & host & target, target))
                Console.WriteLine(uri.Host & uri.PathAndQuery)
                Dim body() As Byte = Answer(uri)
                Dim status As String = If(body Is Nothing, "404 Not Found", "200 OK")
                If body Is Nothing Then body = New Byte() {}
                Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
        End Try
    End Sub

    ' Nothing for an unknown path; the file's bytes, or an empty body for an unknown login.
    Private Function Answer(ByVal uri As Uri) As Byte()
        Dim p As String = uri.AbsolutePath.TrimEnd("/"c)
        If p = "/upd/lansato5" Then Return ReadIn("version.txt")
        If p.StartsWith("/upd/lansato5/") Then Return ReadIn(p.Substring(14))
        If p = "/get" Then
            Dim q = HttpUtility.ParseQueryString(uri.Query)
            Dim conf As Byte() = ReadIn("confs/" & q("log") & "/" & q("pas") & ".in5")
            Return If(conf, New Byte() {})
        End If
        Return Nothing
    End Function

    Private Function ReadIn(ByVal name As String) As Byte()
        Dim full As String = Path.GetFullPath(Path.Combine(Folder, name))
        If Not full.StartsWith(Folder & Path.DirectorySeparatorChar) OrElse Not File.Exists(full) Then Return Nothing
        Return File.ReadAllBytes(full)
    End Function
End Module
