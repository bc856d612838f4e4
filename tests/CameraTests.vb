Imports Priletra

''' <summary>The camera jobs, behind the licence check, against camera stand-ins on 127.0.0.1.</summary>
Public Class CameraTests
    ''' <summary>
    ''' Runs the down handler and then the up handler, each in its own Run call, so the press is
    ''' over before the test checks the camera; the same args go to both, for handlers that take a
    ''' sender and event arguments, such as Qual_MD and Qual_MU.
    ''' </summary>
    Private Sub Press(ByVal f As Form1, ByVal down As String, ByVal up As String, ParamArray args() As Object)
        Run(Sub() CameraSet.Call(f, down, args))
        Run(Sub() CameraSet.Call(f, up, args))
    End Sub

    <Fact>
    Public Sub AThumbnailConnectsAndDisconnectsItsCamera()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Run(Sub()
                    Assert.True(s.Form.AxisServ.Visible)
                    Assert.Equal(1, s.Form.CamNr)
                    Assert.True(s.Form.PtzBtn.Visible)
                    Assert.Equal("rtsp://127.0.0.1:" & s.Cams(0).RtpPort & "/axis-media/media.amp?videocodec=h264&resolution=2CIF&compression=50&fps=25&audio=0", s.Form.AxisServ.MediaURL)
                End Sub)
            ' Here the thumbnail is clicked while its camera is the one connected, which takes the
            ' disconnect path rather than a new connection.
            s.Click(1)
            Assert.True(s.Cams(0).Received("auxiliary=arret"))
            ' The disconnect finishes later, so WaitFor polls; And evaluates both sides, and both
            ' must hold at once.
            Assert.True(WaitFor(Function() s.Form.Percent = 0 And s.Form.CamNr = 0))
        End Using
    End Sub

    ''' <summary>
    ''' Each down handler sends a continuous move at speed 25 as pan then tilt (HautBtn gives 0,25
    ''' and BasGaucheBtn gives -25,-25), and each up handler sends the zero move that stops it.
    ''' </summary>
    <Fact>
    Public Sub MovesFromButtonsKeysAndOverlayReachTheCamera()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Dim f = s.Form
            Dim c = s.Cams(0)
            Press(f, "HautBtn_MouseDown", "HautBtn_MouseUp")
            Assert.True(c.Received("continuouspantiltmove=0,25"))
            ' Received removes the line it matches, so this stop is consumed here and the
            ' keyboard's stop below must arrive as a request of its own.
            Assert.True(c.Received("continuouspantiltmove=0,0"))
            Press(f, "BasGaucheBtn_MouseDown", "BasGaucheBtn_MouseUp")
            Assert.True(c.Received("continuouspantiltmove=-25,-25"))
            Press(f, "ZplusBtn_MouseDown", "ZplusBtn_MouseUp")
            Assert.True(c.Received("continuouszoommove=25"))
            Assert.True(c.Received("continuouszoommove=0"))
            Press(f, "RailGaucheBtn_MouseDown", "RailGaucheBtn_MouseUp")
            Assert.True(c.Received("auxiliary=railgauche"))
            Press(f, "autoBtn_MouseDown", "autoBtn_MouseUp")
            Assert.True(c.Received("auxiliary=auto"))
            ' The light button has only a mouse-up handler, called directly with a left click; it
            ' goes out as the auxiliary command eclairage.
            Run(Sub() f.ampouleBtn_MouseUp(f.AmpouleBtn, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.True(c.Received("auxiliary=eclairage"))
            ' The Right arrow key works like DroiteBtn: key down starts a pan of 25, and key up
            ' sends the stop.
            Run(Sub() f.MeKeyDown(f, New KeyEventArgs(Keys.Right)))
            Run(Sub() f.MeKeyUp(f, New KeyEventArgs(Keys.Right)))
            Assert.True(c.Received("continuouspantiltmove=25,0"))
            Assert.True(c.Received("continuouspantiltmove=0,0"))
            ' The overlay's zoom zones are crossed: its ZPlus zone zooms out.
            Dim overlay As Form2 = Run(Function() Priletra.My.MyProject.Forms.Form2)
            Run(Sub() overlay.ZplusMD())
            Assert.True(c.Received("continuouszoommove=-25"))
            ' In the overlay's top-left zone, pan is negative (left) and tilt positive (up),
            ' giving -25,25.
            Run(Sub() overlay.HautgaucheMD())
            Assert.True(c.Received("continuouspantiltmove=-25,25"))
        End Using
    End Sub

    ''' <summary>
    ''' The PiP view connects a second camera beside the main one, and Flip sends the PTZ moves to
    ''' it. DecoWithoutCut leaves it without a switch-off, while a click on its thumbnail switches
    ''' it off.
    ''' </summary>
    <Fact>
    Public Sub PipShowsASecondCameraAndFlippedMovesGoToIt()
        Using s As New CameraSet("Dome/relais", "Optima/poussoir")
            s.Connect(1)
            s.Click(2, MouseButtons.Right)
            ' ContextMenuCamNr is set here as well, so ShowInPiP, reached by reflection, acts on
            ' camera 2.
            Run(Sub()
                    s.Form.ContextMenuCamNr = 2
                    CameraSet.Call(s.Form, "ShowInPiP")
                End Sub)
            ' The second argument is only the failure message, read through Run, with the PiP
            ' state at the moment of failure.
            Assert.True(WaitFor(Function() s.Form.PiPPercent = 100 And s.Form.Flip_Btn.Visible), Run(Function() s.Form.PiPPercent & " " & s.Form.Flip_Btn.Visible & " " & s.Form.AxisServ.Visible & " " & s.Form.AxisServPip.Status))
            ' Opening the PiP stream also sends the info=1 PTZ request to the second camera, as
            ' Connect checks for the main one.
            Assert.True(s.Cams(1).Received("info=1"))
            Run(Sub() CameraSet.Call(s.Form, "Flip_Btn_MU"))
            Assert.True(Run(Function() s.Form.Flipped))
            Press(s.Form, "DroiteBtn_MouseDown", "DroiteBtn_MouseUp")
            ' After the flip, DroiteBtn's pan of 25 reaches camera 2 rather than camera 1.
            Assert.True(s.Cams(1).Received("continuouspantiltmove=25,0"))
            ' Its thumbnail's menu leaves the PiP view without switching it off; the main view stays.
            Run(Sub() CameraSet.Call(s.Form, "DecoWithoutCut"))
            Assert.True(WaitFor(Function() s.Form.CamNrPiP = 0 And s.Form.PiPPercent = 0))
            Assert.Equal(1, Run(Function() s.Form.CamNr))
            ' With a limit of 1 second, this only confirms that no switch-off arrived soon after
            ' the disconnect.
            Assert.False(s.Cams(1).Received(1, "arret"))
            Run(Sub() CameraSet.Call(s.Form, "ShowInPiP"))
            Assert.True(WaitFor(Function() s.Form.PiPPercent = 100))
            ' A left click on the PiP camera's own thumbnail switches it off (auxiliary=arret) and
            ' clears the PiP view.
            s.Click(2)
            Assert.True(s.Cams(1).Received("auxiliary=arret"))
            Assert.True(WaitFor(Function() s.Form.CamNrPiP = 0 And s.Form.PiPPercent = 0))
        End Using
    End Sub

    ''' <summary>
    ''' A relais output latches: the first press sets port 1 with /, and the second resets it with
    ''' %5C, the URL-encoded backslash, while ptz.Relais1 follows the state. A poussoir output sends
    ''' set, 500 and reset in one action.
    ''' </summary>
    <Fact>
    Public Sub RelaysLatchOrPulseByKind()
        Using s As New CameraSet("Optima/relais", "Optima/poussoir")
            s.Connect(1)
            Press(s.Form, "relais1Btn_MouseDown", "relais1Btn_MouseUp")
            Assert.True(s.Cams(0).Received("/axis-cgi/io/port.cgi", "action=1:/"))
            Assert.True(Run(Function() s.Form.ptz.Relais1))
            Press(s.Form, "relais1Btn_MouseDown", "relais1Btn_MouseUp")
            Assert.True(s.Cams(0).Received("/axis-cgi/io/port.cgi", "action=1:%5C"))
            Assert.False(Run(Function() s.Form.ptz.Relais1))
            ' The click disconnects camera 1, so that Connect(2) makes camera 2 the main camera
            ' that the relay buttons act on.
            s.Click(1)
            s.Connect(2)
            Press(s.Form, "relais2Btn_MouseDown", "relais2Btn_MouseUp")
            Assert.True(s.Cams(1).Received("/axis-cgi/io/port.cgi", "action=2:/500%5C"))
        End Using
    End Sub

    ''' <summary>
    ''' Each Qual press adds 10 to DebitVideoTrackBar, saves the new value under Site1 and rebuilds
    ''' the URL with compression 100 minus the value. For example, a start of 40 gives 50 and
    ''' compression=50, which is 90 minus the old value.
    ''' </summary>
    <Fact>
    Public Sub QualityButtonsChangeTheStreamAndAreSavedPerCamera()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Dim before As Integer = Run(Function() s.Form.DebitVideoTrackBar.Value)
            Press(s.Form, "Qual_MD", "Qual_MU", s.Form.Qual, EventArgs.Empty)
            Run(Sub()
                    Assert.Equal(before + 10, s.Form.DebitVideoTrackBar.Value)
                    Assert.Equal(CStr(before + 10), s.Form.LoadReg("Site1", ""))
                    Assert.Contains("compression=" & (90 - before), s.Form.AxisServ.MediaURL)
                    s.Form.DebitVideoTrackBar.Value = 95
                End Sub)
            ' From 95, a further 10 would give 105, but the value stays at 99.
            Press(s.Form, "Qual_MD", "Qual_MU", s.Form.Qual, EventArgs.Empty)
            Assert.Equal(99, Run(Function() s.Form.DebitVideoTrackBar.Value))
        End Using
    End Sub

    ''' <summary>
    ''' Connecting starts audio reception from the camera. The volume trackbar is passed to
    ''' SoundObject, the sound button flips Mute from whatever it was, and the talk button opens an
    ''' audio POST while pressed and mutes transmission when released.
    ''' </summary>
    <Fact>
    Public Sub SoundVolumeMuteAndTalkGoThroughTheSoundPlayer()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Assert.True(s.Cams(0).Received("/axis-cgi/audio/receive.cgi"))
            Run(Sub() s.Form.VolumeTrackBar.Value = 7)
            Assert.Equal(7, Run(Function() s.Form.SoundObject.Volume))
            Dim muted As Boolean = Run(Function() s.Form.SoundObject.Mute)
            Press(s.Form, "SoundMD", "SoundMU")
            Assert.NotEqual(muted, Run(Function() s.Form.SoundObject.Mute))
            Run(Sub() CameraSet.Call(s.Form, "ParlerBtn_MD"))
            Assert.True(s.Cams(0).Received("POST /axis-cgi/audio/transmit.cgi"))
            Run(Sub() CameraSet.Call(s.Form, "ParlerBtn_MU"))
            Assert.True(Run(Function() s.Form.SoundObject.AudioTransmitMute))
        End Using
    End Sub

    ''' <summary>
    ''' Photo_Click writes a JPEG and the first RecVid_Click starts a recording with the blinking
    ''' timer on. The second click stops it and leaves an .asf file, both named from the identifiant
    ''' (Site_).
    ''' </summary>
    <Fact>
    Public Sub RecordingAndPhotoLandInTheirFolders()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            For Each d In {"Photos", "Enregistrements"}
                ' Files from earlier runs are deleted, so Assert.Single counts only what this test
                ' produced.
                For Each old In Directory.GetFiles(Path.Combine(Folder, d))
                    File.Delete(old)
                Next
            Next
            Run(Sub() CameraSet.Call(s.Form, "Photo_Click"))
            Assert.Single(Directory.GetFiles(Path.Combine(Folder, "Photos"), "Site_*.jpg"))
            Run(Sub() CameraSet.Call(s.Form, "RecVid_Click"))
            Assert.True(Run(Function() s.Form.RecBlink.Enabled))
            Run(Sub() CameraSet.Call(s.Form, "RecVid_Click"))
            Assert.False(Run(Function() s.Form.RecBlink.Enabled))
            Assert.Single(Directory.GetFiles(Path.Combine(Folder, "Enregistrements"), "Site_*.asf"))
        End Using
    End Sub

    ''' <summary>
    ''' These are the thumbnail menu's jobs. DecoWithoutCut disconnects without a switch-off,
    ''' RestartServ sends the restart CGI after a message box, and the camera-info dialog's MAC edit
    ''' goes to both the conf file and MacAdress.
    ''' </summary>
    <Fact>
    Public Sub ThumbnailMenuDisconnectsWithoutSwitchingOffRestartsAndEditsTheMac()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            ' The thumbnail's right click names the camera the menu acts on.
            Run(Sub()
                    s.Form.ContextMenuCamNr = 1
                    CameraSet.Call(s.Form, "DecoWithoutCut")
                End Sub)
            Assert.True(WaitFor(Function() s.Form.CamNr = 0))
            Run(Sub() s.Form.SaveReg("SALogin", "admin"))
            ' Post starts the job without waiting, so that AnswerMsgBox can read and close the box
            ' it opens.
            Post(Sub() CameraSet.Call(s.Form, "RestartServ"))
            Assert.Equal("Le serveur de Cam1 va maintenant redémarrer. veuillez patienter...", AnswerMsgBox())
            Assert.True(s.Cams(0).Received("/axis-cgi/admin/restart.cgi"))
            ' With 0 seconds, Received's loop body runs once and exits, because Now is not before
            ' the limit; it checks only the lines already printed, which shows that the restart
            ' sent no switch-off.
            Assert.False(s.Cams(0).Received(0, "arret"))
            Post(Sub() CameraSet.Call(s.Form, "ShowCamInfo"))
            Dim info As ShowCamInfo = Opened(Function(x) TypeOf x Is ShowCamInfo)
            Assert.NotNull(info)
            ' A Base64 text of 32 bytes, 44 characters long, is used as the new MAC value; it must
            ' come back unchanged from both places.
            Dim mac As String = Convert.ToBase64String(New Byte(31) {})
            Run(Sub()
                    info.Mod_Btn.PerformClick()
                    info.MacChange.Text = mac
                    info.OkBtn.PerformClick()
                End Sub)
            Assert.Equal(mac, Run(Function() s.Form.ReadConf("1", "Mac", Path.Combine(Confs, "Site.in5"))))
            Assert.Equal(mac, Run(Function() s.Form.MacAdress(1)))
        End Using
    End Sub

    ''' <summary>
    ''' PtzBtn_Mu opens the presets menu, and a numbered button sends gotoserverpresetno. Turning
    ''' the ronde on starts at preset 1, sets the text to On and makes PtzBtn blink; turning it off
    ''' leaves the button visible and the text Off.
    ''' </summary>
    <Fact>
    Public Sub PresetsGoToAPresetAndTheRondeCyclesAndBlinks()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Run(Sub() CameraSet.Call(s.Form, "PtzBtn_Mu", s.Form.PtzBtn, EventArgs.Empty))
            Dim menu As Presets = s.Form.ptzmenu
            Assert.True(Run(Function() menu.Visible))
            Run(Sub() menu.Controls.OfType(Of Button).First(Function(b) b.Text = "3").PerformClick())
            Assert.True(s.Cams(0).Received("gotoserverpresetno=3"))
            Run(Sub() menu.RondeOnOff.PerformClick())
            Assert.True(s.Cams(0).Received("gotoserverpresetno=1"))
            Assert.Equal("On", Run(Function() menu.RondeOnOff.Text))
            ' Blinking hides PtzBtn for part of each cycle, so the test waits up to 3 seconds for
            ' a hidden phase.
            Assert.True(WaitFor(Function() Not s.Form.PtzBtn.Visible, 3))
            Run(Sub() menu.RondeOnOff.PerformClick())
            Assert.True(WaitFor(Function() s.Form.PtzBtn.Visible And menu.RondeOnOff.Text = "Off"))
        End Using
    End Sub

    ''' <summary>
    ''' AutoSauveMenu saves AutoConnectActif and AutoConnectCamNr. A second console built with
    ''' keepSettings keeps those registry values, recreating only the Confs folder, and connects
    ''' camera 1 on its own within 15 seconds.
    ''' </summary>
    <Fact>
    Public Sub AutoConnectReconnectsTheSavedCameraAtNextStart()
        Using s As New CameraSet("Dome/relais")
            s.Connect(1)
            Run(Sub() s.Form.AutoSauveMenu.PerformClick())
            Run(Sub()
                    Assert.Equal("True", s.Form.LoadReg("AutoConnectActif", ""))
                    Assert.Equal("1", s.Form.LoadReg("AutoConnectCamNr", ""))
                End Sub)
        End Using
        Using s As New CameraSet(True, "Dome/relais")
            Assert.True(WaitFor(Function() s.Form.Percent = 100, 15))
            Assert.Equal(1, Run(Function() s.Form.CamNr))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingSwitchesTheCameraOffAndKeepsTheSoundForTheNextStart()
        ' The close ends the process that runs the console while its camera checker is busy, so the
        ' console runs in processes of its own (this program's Main) against a stand-in of this test.
        Reset()
        CameraSet.NextPort += 10
        Using cam As New CameraStandIn(CameraSet.NextPort)
            ' Given a port, Tests.exe runs ClosingConsole.Main, which connects, changes the sound
            ' and closes the form; that close ends the process, so the test waits up to 60 seconds
            ' for the exit.
            Dim program As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "Tests.exe") & """ " & cam.WebPort) With {.UseShellExecute = False})
            Assert.True(program.WaitForExit(60000))
            Assert.True(cam.Received("/axis-cgi/com/ptz.cgi", "auxiliary=arret"))
        End Using
        ' Run without a port, Tests.exe prints CurrentIdentifiant, LastIdentifiant, Volume,
        ' VolumeMic and Mute, space-separated. The expected text therefore shows that the
        ' identifiant and the sound values set before the close were stored.
        Dim nextStart As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "Tests.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Contains("Site Site 7 9 True", nextStart.StandardOutput.ReadToEnd)
    End Sub

    <Fact>
    Public Sub AnOrdinaryCloseHasTheSettingsOnDiskRightAfterIt()
        ' Without cameras the checker is idle: the close does not end the process, and Mono writes
        ' a changed key to disk only some seconds later, or at the process's end.
        Reset()
        File.WriteAllText(Path.Combine(Confs, "Autre.in5"), ConfText("Autre"))
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Site"))
        Dim f As Form1 = StartWithConfs()
        Post(Sub() f.IdentifiantList.SelectedItem = "Site")
        Assert.Equal("Aucune Licence pour Lansato 6 dans cet identifiant.", AnswerMsgBox())
        Run(Sub()
                ChangeSound(f)
                f.Close()
            End Sub)
        ' The CurrentUser registry that Mono keeps under HOME is read straight from its values.xml
        ' file, which shows what reached the disk.
        Dim saved As String = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono/registry/CurrentUser/software/eltavik/lansato5/values.xml")).Replace(vbLf, " ")
        For Each v In {"LastIdentifiant=Site", "Volume=7", "VolumeMic=9", "Mute=True"}
            Dim kv() As String = v.Split("="c)
            ' Each value must be stored as a string entry whose text is exactly the expected
            ' value.
            Assert.Contains("name=""" & kv(0) & """ type=""string"">" & kv(1) & "<", saved)
        Next
        CloseConsole()
    End Sub
End Class

''' <summary>The rules the camera jobs rest on.</summary>
Public Class CameraRuleTests
    <Fact>
    Public Sub TheCheckerFindsCamerasOnTheLanByArpElseByTheirSerialPort()
        ' Inside the test run's namespace, ARP knows 192.168.1.51 as 00:40:8c:12:34:56.
        Reset()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Site"))
        Dim f As Form1 = StartWithConfs()
        ' The listener on 17001 is the only open serial port, and 17002 has none; the ARP entry
        ' matches only camera 1's MAC.
        Dim wan As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 17001)
        wan.Start()
        Try
            Run(Sub()
                    For i As Integer = 1 To 3
                        f.Ip(i) = "192.168.1.51"
                        f.Dns(i) = "127.0.0.1"
                        f.MacAdress(i) = If(i = 1, "00408C123456", "00408C000000")
                        f.SerialPort(i) = If(i = 3, "17002", "17001")
                    Next
                    f.BackCamChecker.RunWorkerAsync()
                End Sub)
            ' Camera 1's MAC is in ARP, so it gets its LAN address and Lan is set. Camera 2's MAC
            ' is unknown, so it falls back to Dns with open port 17001. Camera 3 has neither;
            ' waiting for a non-Nothing Endpoint(3) means the checker has reached it.
            Assert.True(WaitFor(Function() f.Endpoint(1) = "192.168.1.51" And f.Lan(1) And f.Endpoint(2) = "127.0.0.1" And Not f.Lan(2) And f.Endpoint(3) IsNot Nothing))
            ' A camera found by neither way gets an empty string rather than Nothing.
            Assert.Equal("", Run(Function() f.Endpoint(3)))
        Finally
            wan.Stop()
            ' The worker is replaced before the close, since closing while the checker runs ends
            ' the process.
            Run(Sub() f.BackCamChecker = New ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True})
            CloseConsole()
        End Try
    End Sub

    ''' <summary>
    ''' Each entry reads Type/protocol/PTZ/relay 1/relay 2. Setting Type(5) updates the three
    ''' buttons' visibility, compared as the strings True or False; for example, VisionaIpHD gives
    ''' EPTZ with no button shown.
    ''' </summary>
    <Fact>
    Public Sub TypesGiveTheirProtocolAndButtons()
        Reset()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Site"))
        Dim f As Form1 = StartWithConfs()
        Run(Sub()
                For Each c In {"Optima/ELTAVIK/False/True/True", "LansatoHD/EELTAVIKZ/False/True/True", "Visiona/ELTAVIK/False/False/True",
                               "VisionaIpHD/EPTZ/False/False/False", "Dome/PTZ/True/True/True", "AVSRail/AVS/False/True/True", "E-Sense/PTZ/True/True/True"}
                    Dim k() As String = c.Split("/"c)
                    f.Type(5) = k(0)
                    Assert.Equal(k(1), f.GetTypes(5))
                    Assert.Equal({k(2), k(3), k(4)}, {f.PtzBtn.Visible.ToString, f.Relais1Btn.Visible.ToString, f.Relais2Btn.Visible.ToString})
                Next
            End Sub)
        CloseConsole()
    End Sub

    <Fact>
    Public Sub QualityBandsAndStreamResolutions()
        Dim f As Form1 = Run(Function() Priletra.My.MyProject.Forms.Form1)
        Run(Sub()
                ' The pairs map a measured rate to a trackbar value: 0 gives 95, 512 gives 50,
                ' 1024 gives 10, and 3072 or a negative rate both give 0.
                Assert.Equal({95, 90, 70, 60, 50, 10, 0, 0}, {0, 64, 128, 256, 512, 1024, 3072, -1}.Select(Function(d) f.QualityCalc(d)).ToArray)
                f.Endpoint(5) = "cam"
                f.RtpPort(5) = "554"
                ' Each entry reads trackbar value/HDVideo/resolution, and compression is always
                ' 100 minus the value. For example, 20 without HD gives CIF and compression=80,
                ' and 40 and 70 both give 2CIF.
                For Each c In {"5/False/QCIF", "20/False/CIF", "40/False/2CIF", "70/False/2CIF", "99/False/D1", "5/True/160x90", "20/True/320x180", "99/True/1280x720"}
                    Dim k() As String = c.Split("/"c)
                    f.HDVideo = CBool(k(1))
                    f.DebitVideoTrackBar.Value = CInt(k(0))
                    Assert.Contains("resolution=" & k(2) & "&compression=" & (100 - CInt(k(0))) & "&", f.SynthMediaUrl(5))
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' ShouldCutLight holds only when EclairageAuto is True and the current time lies between the
    ''' start (HD:MD) and end (HF:MF). The window h-1 to h+1 contains now; moving the start to h+1
    ''' puts now before it; switching the mode off gives False inside the window.
    ''' </summary>
    <Fact>
    Public Sub AutoLightingCutsInsideItsWindowOnly()
        Dim f As Form1 = Run(Function() Priletra.My.MyProject.Forms.Form1)
        Run(Sub()
                Dim h As Integer = Now.Hour
                f.SaveReg("EclairageAuto", "True")
                ' Math.Max keeps the start at 0:00 when the test runs during hour 0.
                f.SaveReg("EclairageAutoHD", Math.Max(h - 1, 0))
                f.SaveReg("EclairageAutoMD", "0")
                f.SaveReg("EclairageAutoHF", h + 1)
                f.SaveReg("EclairageAutoMF", "0")
                Assert.True(f.ShouldCutLight())
                f.SaveReg("EclairageAutoHD", h + 1)
                Assert.False(f.ShouldCutLight())
                f.SaveReg("EclairageAutoHD", Math.Max(h - 1, 0))
                f.SaveReg("EclairageAuto", "False")
                Assert.False(f.ShouldCutLight())
            End Sub)
    End Sub
End Class
