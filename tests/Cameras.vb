Imports System.Reflection
Imports Priletra

''' <summary>A camera stand-in process on 127.0.0.1, with the lines it printed.</summary>
Public Class CameraStandIn
    Implements IDisposable
    Public ReadOnly Lines As New List(Of String)
    Private ReadOnly Server As Process
    Public ReadOnly WebPort, RtpPort, SerialPort As Integer
    ''' <summary>Set in a console run as a program of its own: the stand-in servers are the calling test's.</summary>
    Public Shared Elsewhere As Boolean

    Public Sub New(ByVal web As Integer)
        WebPort = web : RtpPort = web + 1 : SerialPort = web + 2
        If Elsewhere Then Exit Sub
        Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "stubs", "CameraServer.exe") & """ " & WebPort & " " & RtpPort & " " & SerialPort) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Server.OutputDataReceived, Sub(s, e)
                                                  If e.Data Is Nothing Then Exit Sub
                                                  SyncLock Lines
                                                      Lines.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        Server.BeginOutputReadLine()
        Threading.Thread.Sleep(400)
    End Sub

    ''' <summary>Waits for the first request line, not yet taken, that holds every given part, and takes it.</summary>
    Public Function Received(ParamArray parts() As String) As Boolean
        Return Received(10, parts)
    End Function

    Public Function Received(ByVal seconds As Integer, ParamArray parts() As String) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do
            SyncLock Lines
                Dim l As String = Lines.FirstOrDefault(Function(x) parts.All(Function(p) x.Contains(p)))
                If l IsNot Nothing Then
                    Lines.Remove(l)
                    Return True
                End If
            End SyncLock
            Threading.Thread.Sleep(50)
        Loop While Now < limit
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
    End Sub
End Class

''' <summary>
''' The console with a camera set behind the licence check: LoadConf stops at the check, so the
''' camera arrays and the thumbnail strip are filled here as LoadConf fills them after it.
''' </summary>
Public Class CameraSet
    Implements IDisposable
    Public ReadOnly Cams As New List(Of CameraStandIn)
    Public ReadOnly Form As Form1
    Public Shared NextPort As Integer = 18000

    Public Sub New(ParamArray kinds() As String)
        Me.New(False, kinds)
    End Sub

    ''' <summary>With keepSettings, the console keeps what it saved in the registry before.</summary>
    Public Sub New(ByVal keepSettings As Boolean, ParamArray kinds() As String)
        If keepSettings Then
            If Directory.Exists(Confs) Then Directory.Delete(Confs, True)
            Directory.CreateDirectory(Confs)
        Else
            Reset()
        End If
        Dim conf As String = ConfText("Site")
        For i As Integer = 1 To kinds.Length
            NextPort += 10
            Dim c As New CameraStandIn(NextPort)
            Cams.Add(c)
            conf &= "[" & i & "]" & vbCrLf & "Nom=Cam" & i & vbCrLf & "Mac=" & vbCrLf
        Next
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), conf)
        Form = StartWithConfs()
        ' The user picks the identifiant; LoadConf then stops at the licence check.
        Post(Sub() Form.IdentifiantList.SelectedItem = "Site")
        Assert.Equal("Aucune Licence pour Lansato 6 dans cet identifiant.", AnswerMsgBox())
        Run(Sub() Fill(kinds))
        For i As Integer = 1 To kinds.Length
            Dim n As Integer = i
            Assert.True(WaitFor(Function() Form.Endpoint(n) = "127.0.0.1"), "camera " & n & " not found")
        Next
    End Sub

    Private Sub Fill(ByVal kinds() As String)
        Dim f As Form1 = Form
        f.Login = "alice"
        f.Pass = "secret"
        For i As Integer = 1 To kinds.Length
            Dim k() As String = kinds(i - 1).Split("/"c)
            f.Nom(i) = "Cam" & i
            f.MacAdress(i) = "00408C123456"
            f.Ip(i) = "127.0.0.1"
            f.Dns(i) = "127.0.0.1"
            f.SerialPort(i) = Cams(i - 1).SerialPort
            f.WebPort(i) = Cams(i - 1).WebPort
            f.RtpPort(i) = Cams(i - 1).RtpPort
            f.Vx(i) = "1"
            f.Type(i) = k(0)
            f.Relais(i) = k(1)
            f.SoundFromNr(i) = i
            Dim PicBox As New PictureBox
            PicBox.Name = i.ToString
            PicBox.Size = New Size(73, 60)
            PicBox.Location = New Point(73 * i - 73, 0)
            f.CamContainer.Controls.Add(PicBox)
            AddHandler PicBox.MouseDown, CType([Delegate].CreateDelegate(GetType(MouseEventHandler), f, "CamMd"), MouseEventHandler)
            AddHandler PicBox.MouseUp, CType([Delegate].CreateDelegate(GetType(MouseEventHandler), f, "CamMu"), MouseEventHandler)
            PicBox.BackgroundImage = CType([Call](f, "BuildCamPic", f.Type(i), f.Nom(i), i.ToString, False, False, False), Image)
        Next
        f.CamContainer.Width = (kinds.Length + 1) * 73
        f.BackCamChecker.RunWorkerAsync()
    End Sub

    Public Shared Function [Call](ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType.GetMethods(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).First(Function(x) x.Name = name And x.GetParameters.Length = args.Length)
        Return m.Invoke(target, args)
    End Function

    ''' <summary>A left or right click on camera n's thumbnail.</summary>
    Public Sub Click(ByVal n As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Run(Sub()
                Dim pic As Control = Form.CamContainer.Controls(n.ToString)
                Dim e As New MouseEventArgs(button, 1, 10, 10, 0)
                [Call](Form, "CamMd", pic, e)
                [Call](Form, "CamMu", pic, e)
            End Sub)
    End Sub

    Public Sub Connect(ByVal n As Integer)
        Click(n)
        Assert.True(WaitFor(Function() Form.Percent = 100, 20), Run(Function() "stream not up: " & Form.Percent & " " & Form.AxisServ.Status & " " & Form.CamNr & " " & Form.Endpoint(n) & " " & Form.AxisServ.MediaURL))
        Assert.True(Cams(n - 1).Received("/axis-cgi/com/ptz.cgi", "info=1", "user=alice"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The checker restarts itself for as long as the form lives, and closing the form while it
        ' runs ends the process: a fresh worker takes its place first.
        Run(Sub() Form.BackCamChecker = New ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True})
        CloseConsole()
        For Each c In Cams
            c.Dispose()
        Next
    End Sub
End Class

''' <summary>
''' Run as a program ("mono Tests.exe <web port>"): the console, with the calling test's camera
''' stand-in at that port connected behind the licence check and its sound changed, is closed. The
''' close ends this process. Without a port: the next start prints what it selected and found saved.
''' </summary>
Public Module ClosingConsole
    Public Sub Main(ByVal args() As String)
        CameraStandIn.Elsewhere = True
        If args.Length = 0 Then
            Dim f As Form1 = StartWithConfs()
            Console.WriteLine(Run(Function() String.Join(" ", {f.CurrentIdentifiant}.Concat({"LastIdentifiant", "Volume", "VolumeMic", "Mute"}.Select(Function(k) f.LoadReg(k, ""))))))
            ' An ordinary exit waits long on the threads the console's start leaves running.
            Process.GetCurrentProcess.Kill()
        End If
        CameraSet.NextPort = CInt(args(0)) - 10
        Dim s As New CameraSet("Dome/relais")
        s.Click(1)
        Assert.True(WaitFor(Function() s.Form.Percent = 100, 20))
        Run(Sub()
                ChangeSound(s.Form)
                Assert.True(s.Form.SoundObject.Mute)
                ' Moves still queued for the camera go before its switch-off.
                For i As Integer = 1 To 10
                    CameraSet.Call(s.Form, "HautBtn_MouseDown")
                    CameraSet.Call(s.Form, "HautBtn_MouseUp")
                Next
                s.Form.Close()
            End Sub)
    End Sub
End Module
