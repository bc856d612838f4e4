Imports System.Threading

''' <summary>
''' The console's state for a test: an empty registry key, the Confs folder beside the exe, and
''' confs whose licence entry decrypts to something other than a licence (no key is made).
''' </summary>
Public Module ConsoleState
    Public ReadOnly Confs As String = Path.Combine(Folder, "Confs")

    Public Sub Reset()
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\Eltavik\Lansato5", False)
        If Directory.Exists(Confs) Then Directory.Delete(Confs, True)
        Directory.CreateDirectory(Confs)
    End Sub

    Private Function Noise() As String
        Dim b(31) As Byte
        Dim r As New Random
        r.NextBytes(b)
        Return Convert.ToBase64String(b)
    End Function

    Public Function ConfText(ByVal nom As String) As String
        Return "[GENERAL]" & vbCrLf & "Nom=" & nom & vbCrLf & "Login=" & Noise() & vbCrLf & "Pass=" & Noise() & vbCrLf &
               "[LICENCES]" & vbCrLf & "Lansato5=" & Noise() & vbCrLf &
               "[1]" & vbCrLf & "Nom=Portail" & vbCrLf & "Mac=" & Noise() & vbCrLf & "Ip=127.0.0.1" & vbCrLf
    End Function

    ''' <summary>The console's main form on the UI thread, shown as the program shows it.</summary>
    Public Function ShowConsole() As Priletra.Form1
        Dim f As Priletra.Form1 = Run(Function() Priletra.My.MyProject.Forms.Form1)
        Shown = False
        Post(Sub()
                 f.Show()
                 Shown = True
             End Sub)
        Return f
    End Function
    Private Shown As Boolean

    ''' <summary>
    ''' Shows the console with confs in Confs: the first one is selected at start and its licence
    ''' refused; returns once the window is up.
    ''' </summary>
    Public Function StartWithConfs() As Priletra.Form1
        Dim f As Priletra.Form1 = ShowConsole()
        Assert.Equal("Aucune Licence pour Lansato 6 dans cet identifiant.", AnswerMsgBox())
        Assert.True(WaitFor(Function() Shown))
        Return f
    End Function

    ''' <summary>Closes the open windows from the top down, so each modal box ends its own loop.</summary>
    Public Sub CloseConsole()
        For i As Integer = 1 To 30
            Dim top As Form = Run(Function() OpenForms().LastOrDefault(Function(f) f.Visible AndAlso Not f.InvokeRequired))
            If top Is Nothing Then Exit For
            top.BeginInvoke(New MethodInvoker(AddressOf top.Close)).AsyncWaitHandle.WaitOne(2000)
            Thread.Sleep(100)
        Next
        Dim boxes() As Form = Answered.ToArray
        Answered.Clear()
        Run(Sub()
                For Each f In OpenForms().Concat(boxes)
                    If Not f.InvokeRequired Then f.Dispose()
                Next
            End Sub)
    End Sub

    ''' <summary>On the UI thread: volume 7, microphone 9, and the sound button pressed to mute.</summary>
    Public Sub ChangeSound(ByVal f As Priletra.Form1)
        f.VolumeTrackBar.Value = 7
        f.VolumeMicTrackBar.Value = 9
        CameraSet.Call(f, "SoundMD")
        CameraSet.Call(f, "SoundMU")
    End Sub

    Public Sub ServeConf(ByVal login As String, ByVal pass As String, ByVal text As String)
        Directory.CreateDirectory(Path.Combine(VendorFolder, "confs", login))
        File.WriteAllText(Path.Combine(VendorFolder, "confs", login, pass & ".in5"), text)
    End Sub

    ''' <summary>Starts the console through its own start class on a thread of its own.</summary>
    Public Function StartConsole() As Thread
        Dim t As New Thread(Sub() Call New Priletra.My.MyApplication().Run(New String() {}))
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public Function MainForm() As Priletra.Form1
        Return Opened(Function(x) TypeOf x Is Priletra.Form1, 20)
    End Function
End Module

Public Class ConsoleStartTests
    <Fact>
    Public Sub StartsThroughItsOwnStartAndListsTheIdentifiants()
        Reset()
        File.WriteAllText(Path.Combine(Confs, "demo.in5"), ConfText("Demo"))
        Dim t As Thread = StartConsole()
        Assert.Equal("Aucune Licence pour Lansato 6 dans cet identifiant.", AnswerMsgBox(seconds:=20))
        Dim f As Priletra.Form1 = MainForm()
        Assert.NotNull(f)
        ' Lets the start finish showing the window before the test acts on it.
        Thread.Sleep(1000)
        For Each d In {"Confs", "Photos", "Enregistrements"}
            Assert.True(Directory.Exists(Path.Combine(Folder, d)))
        Next
        f.Invoke(Sub()
                     Assert.Equal({"demo"}, f.IdentifiantList.Items.Cast(Of String).ToArray)
                     Assert.Equal("Demo", f.CurrentIdentifiant)
                     Assert.Equal(0, f.CamContainer.Controls.Count)
                     f.Close()
                 End Sub)
        Assert.True(t.Join(10000))
    End Sub
End Class
