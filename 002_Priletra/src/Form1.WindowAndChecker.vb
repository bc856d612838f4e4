' Draws the identifiant progress bar and handles the press and release images of the form's
' buttons, window dragging, the controller column width and talk-back audio. Camera reachability
' is checked in the background: BackCamChecker's worker starts one thread per camera, each thread
' records Endpoint and Lan for its camera and then raises CamStatus under a lock with EventOnCamNr
' set, and CamStatus_Changed redraws the matching camera buttons. When the configured auto-connect
' camera is found reachable, AutoNow is set, which ends BwAutoCon's polling loop so that its
' completion calls CamConnect. The checker worker restarts itself each time it completes, so the
' checks repeat while the form runs. The user's pen and touch press-and-hold settings can also be
' saved and then overwritten in the registry.
Imports AxAXISMEDIACONTROLLib
Imports System.Threading
Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Net
Imports System.Reflection.Emit
Imports System.Security.Permissions
Imports Windows7.Multitouch.WinForms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the 202×28 bar image from Percent and PiPPercent and sets the window title from
    ''' texti. With mousedown the arrow and the text move down one pixel and the text turns grey,
    ''' which shows a press. The mouse handlers below call it with CurrentIdentifiant.
    ''' </summary>
    Sub UpdateIdentifiantProgress(ByVal texti As String, ByVal mousedown As Boolean)
        Try
            ' Names longer than 20 characters are cut to 20. A Nothing texti throws here and is
            ' caught, and the string calls further down then throw and are skipped as well.
            If texti.Length > 20 Then
                texti = texti.Substring(0, 20)
            End If
        Catch ex As Exception

        End Try

        Dim btm As New Bitmap(202, 28)

        Dim g As Graphics = Graphics.FromImage(btm)
        g.CompositingQuality = CompositingQuality.HighQuality
        g.SmoothingMode = SmoothingMode.HighQuality


        Dim textfont As New Font("Courrier New", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        g.DrawImage(My.Resources.fondidentifiant, 0, 0, 202, 28)
        ' The green fill scales Percent, taken as 0–100, to the 202-pixel width. For example, 50
        ' gives 101 pixels and 33 gives Round(66.66) = 67. The background is drawn first, so the
        ' fill covers it.
        g.DrawImage(My.Resources.fondidentifiantgreen, 0, 0, CInt(Math.Round(Percent * 202 / 100)), 28)

        ' PiP progress is a 7-pixel strip along the bottom edge, from y 21 to 28. It is drawn only
        ' when above zero, and at exactly 100 a small marker is added near the middle.
        If PiPPercent > 0 Then
            g.DrawImage(My.Resources.fondidentifiantpipgreen, 0, 21, CInt(Math.Round(PiPPercent * 202 / 100)), 7)
        End If

        If PiPPercent = 100 Then
            g.DrawImage(My.Resources.pip, 98, 22, 9, 4)
        End If
        If Not mousedown Then
            g.DrawImage(My.Resources.identifiantfleche, 180, 10, 14, 8)
            Try
                ' Only the first letter is capitalised, so "cAMERA" is drawn as "Camera". An empty
                ' name makes Substring(0, 1) throw, and then no text is drawn.
                g.DrawString(texti.ToUpper.Substring(0, 1) + texti.ToLower.Substring(1), textfont, Brushes.Black, 5, 4)
            Catch ex As Exception

            End Try

        Else
            g.DrawImage(My.Resources.identifiantfleche, 180, 11, 14, 8)
            Try
                g.DrawString(texti.ToUpper.Substring(0, 1) + texti.ToLower.Substring(1), textfont, Brushes.DimGray, 5, 5)
            Catch ex As Exception

            End Try

        End If

        Dim virtualize As String = ""
        ' A file named "virtualize" next to the executable adds a suffix to the title.
        If File.Exists(Application.StartupPath & "\virtualize") Then
            virtualize = " Live!"
        End If

        Try
            Text = texti.ToUpper.Substring(0, 1) + texti.ToLower.Substring(1) + " - Ralbevan Priletra" + virtualize

        Catch ex As Exception
            ' This title is used when the name cannot be capitalised because it is empty or
            ' Nothing.
            Text = "Ralbevan Priletra" + virtualize
        End Try
        g.Dispose()
        textfont.Dispose()
        ' The old image is swapped out before it is disposed, so the control does not hold a
        ' disposed bitmap. Each redraw releases the bitmap it replaces.
        Dim previous As Image = IdentifiantProgress.BackgroundImage
        IdentifiantProgress.BackgroundImage = btm
        If previous IsNot Nothing Then previous.Dispose()

    End Sub

    Private Sub IdentifiantProgress_MouseDown() Handles IdentifiantProgress.MouseDown
        UpdateIdentifiantProgress(CurrentIdentifiant, True)
    End Sub

    Private Sub IdentifiantProgress_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IdentifiantProgress.MouseUp
        ' Releasing the bar opens FindConf only while neither the main media view nor the PiP view
        ' is visible.
        If Not AxisServ.Visible And Not AxisServPip.Visible Then
            FindConf.Show()
        End If
        UpdateIdentifiantProgress(CurrentIdentifiant, False)
    End Sub

    Private Sub MenuEtoile_MD() Handles MenuEtoile.MouseDown
        MenuEtoile.Image = My.Resources.menustar_i
    End Sub

    Private Sub MenuEtoile_MU() Handles MenuEtoile.MouseUp
        MenuEtoile.Image = My.Resources.menustar
        ' The menu is placed in screen coordinates built from the form, Controleur and button
        ' offsets. Its right edge sits 30 pixels past the button's left edge, and its top sits 50
        ' pixels below the button's top.
        ContextMenuEtoile.Show(Me.Location.X + Controleur.Location.X + MenuEtoile.Location.X - ContextMenuEtoile.Width + 30, Me.Location.Y + Controleur.Location.Y + MenuEtoile.Location.Y + 50)
    End Sub

    Private Sub MaximizeButton_MD(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaximizeButton.MouseDown
        ' X > 7 + Y splits the button along a diagonal: a press at X 20, Y 5 falls above and right
        ' of it, and a press at X 5, Y 20 falls below and left. Column 1 at width 255 means the
        ' controller column is open.
        If e.Location.X > 7 + e.Location.Y Then
            If MainTableLayoutPanel.ColumnStyles(1).Width = 255 Then
                MaximizeButton.Image = My.Resources.max_btn_i
            Else
                MaximizeButton.Image = My.Resources.max_btn_ctrl_i
            End If
        Else
            If MainTableLayoutPanel.ColumnStyles(1).Width = 255 Then
                MaximizeButton.Image = My.Resources.max_btn_i
            Else
                MaximizeButton.Image = My.Resources.max_btn_ctrl_i
            End If
        End If
    End Sub

    Private Sub MaximizeButton_MU(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaximizeButton.MouseUp
        ' The upper-right part maximizes through RealMaximize. The lower-left part reopens the
        ' 255-pixel controller column and raises MinimumSize so the column fits.
        If e.Location.X > 7 + e.Location.Y Then
            If MainTableLayoutPanel.ColumnStyles(1).Width = 255 Then
                MaximizeButton.Image = My.Resources.max_btn
            Else
                MaximizeButton.Image = My.Resources.max_btn_ctrl
            End If

            RealMaximize()

        Else
            MaximizeButton.Image = My.Resources.max_btn
            MainTableLayoutPanel.ColumnStyles(1).Width = 255
            MeResize()
            MinimumSize = New Size(833, 500)
        End If
    End Sub

    Private Sub OpenCloseController_Mousedown() Handles OpenCloseController.MouseDown
        OpenCloseController.Image = My.Resources.openclosectrl_
    End Sub

    Private Sub OpenCloseController_Mouseup() Handles OpenCloseController.MouseUp
        OpenCloseController.Image = My.Resources.openclosectrl
        ' Closing the controller lowers MinimumSize and sets column 1 to 0. The 255 pixels come
        ' off the current width in normal state, or off normsize when the form is maximized.
        MinimumSize = New Size(578, 500)
        MainTableLayoutPanel.ColumnStyles(1).Width = 0
        If WindowState = FormWindowState.Normal Then
            Me.Width = Width - 255

        ElseIf WindowState = FormWindowState.Maximized Then
            normsize = normsize - 255
        End If


        MaximizeButton.Image = My.Resources.max_btn_ctrl
        MeResize()
        Try
            ' The default "True" means the sound plays unless the setting is stored as false. Any
            ' failure in the lookup or in playback is ignored.
            If LoadReg("SoundActivated", "True") Then
                My.Computer.Audio.Play(My.Resources.whip, AudioPlayMode.Background)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RatioLock_MD() Handles RatioLock_Btn.MouseDown
        ' The pressed image is closed while a lock is set and open otherwise. The lock state only
        ' changes on release.
        If RatioLock Then
            RatioLock_Btn.Image = My.Resources.cad_closed_i
        Else
            RatioLock_Btn.Image = My.Resources.cad_open_i
        End If

    End Sub

    Private Sub RatioLock_MU() Handles RatioLock_Btn.MouseUp
        ' The lock cycles False → 43 → 169 → False. Entering 43 divides the width by 1.485 and
        ' entering 169 multiplies it back. For example, 1000 becomes 673 and then 999, because the
        ' integer width is rounded at each step. Leaving 169 changes no size.
        If RatioLock = "False" Then
            RatioLock_Btn.Image = My.Resources.cad_closed43
            RatioLock = "43"
            Width /= 1.485
        ElseIf RatioLock = "43" Then
            RatioLock_Btn.Image = My.Resources.cad_closed169
            RatioLock = "169"
            Width *= 1.485
        ElseIf RatioLock = "169" Then
            RatioLock_Btn.Image = My.Resources.cad_open
            RatioLock = "False"
        End If
    End Sub




    Private Sub PlayVid_MD() Handles PlayVid.MouseDown
        PlayVid.Image = My.Resources.play_i
    End Sub

    Private Sub PlayVid_MU() Handles PlayVid.MouseUp
        PlayVid.Image = My.Resources.play
    End Sub

    Private Sub Photo_MD() Handles Photo.MouseDown
        Photo.Image = My.Resources.photo_i
    End Sub

    Private Sub Photo_MU() Handles Photo.MouseUp
        Photo.Image = My.Resources.photo
    End Sub

    Private Sub RecVid_MD() Handles RecVid.MouseDown
        RecVid.Image = My.Resources.rec_i
    End Sub

    Private Sub RecVid_MU() Handles RecVid.MouseUp
        RecVid.Image = My.Resources.rec
    End Sub

    Private Sub SoundMD() Handles Sound.MouseDown
        ' The pressed image shows the current mute state; the toggle happens on release.
        If SoundObject.Mute = True Then
            Sound.BackgroundImage = My.Resources.sound_mute_i
        Else
            Sound.BackgroundImage = My.Resources.sound_i
        End If
    End Sub

    Private Sub SoundMU() Handles Sound.MouseUp
        ' The image follows the value that Mute holds after the StateInverter call.
        SoundObject.Mute = StateInverter(SoundObject.Mute)

        If SoundObject.Mute Then
            Sound.BackgroundImage = My.Resources.sound_mute
        Else
            Sound.BackgroundImage = My.Resources.sound
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the release handler, but sets a given state instead of toggling it.
    ''' </summary>
    Private Sub SetMute(ByVal muted As Boolean)
        SoundObject.Mute = muted
        If muted Then
            Sound.BackgroundImage = My.Resources.sound_mute
        Else
            Sound.BackgroundImage = My.Resources.sound
        End If
    End Sub


    Private Sub DragWindow() Handles VideoPanel.MouseDown, BtnPanel.MouseDown, Me.MouseDown, Controleur.MouseDown, VersionLabel8.MouseDown
        ' Pressing on any of these surfaces moves the window. Capture is released and a non-client
        ' left-button-down on the caption is sent, so Windows runs its usual move loop. Nothing
        ' happens when the form has no border.
        If Not FormBorderStyle = FormBorderStyle.None Then
            ReleaseCapture()
            SendMessage(Handle.ToInt32, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sends an ARP request to Ip and returns True only when the reply's MAC, written as uppercase
    ''' hex pairs with no separators (bytes 0A 1B … give "0A1B…"), equals Mac. A failed ARP returns
    ''' False, and an exception ends in the function's default result, False.
    ''' </summary>
    Private Function IsGoodServ(ByVal Ip As String, ByVal Mac As String) As Boolean
        Try
            Dim destIP As IPAddress = IPAddress.Parse(Ip)
            Dim macAddr(5) As Byte
            ' SendARP takes this length in and updates it to the number of bytes written, so only
            ' those bytes are formatted.
            Dim macAddrLen As UInteger = macAddr.Length()
            If (SendARP(destIP.Address, 0, macAddr, macAddrLen) <> 0) Then
                Return False
            End If
            Dim macAddrStr(macAddrLen - 1) As String
            For i As Integer = 0 To macAddrLen - 1
                macAddrStr(i) = macAddr(i).ToString("x2")
            Next
            Return String.Join("", macAddrStr).ToUpper = Mac
        Catch ex As Exception
        End Try

    End Function

    Private Sub ParlerBtn_MD() Handles ParlerBtn.MouseDown
        SoundObject.AudioTransmitMute = False
        ' Holding the button streams microphone audio to the camera that SoundFromNr maps CamNr
        ' to, at the level of VolumeMicTrackBar.
        SoundObject.AudioTransmitURL = "http://" & Endpoint(SoundFromNr(CamNr)) & ":" & WebPort(SoundFromNr(CamNr)) & "/axis-cgi/audio/transmit.cgi"
        SoundObject.AudioTransmitVolume = VolumeMicTrackBar.Value
        SoundObject.AudioTransmitStart()
        ParlerBtn.Image = My.Resources.parler_i
    End Sub

    Private Sub ParlerBtn_MU() Handles ParlerBtn.MouseUp
        ' Release mutes and zeroes the transmit volume before stopping, then starts receiving
        ' audio again.
        SoundObject.AudioTransmitMute = True
        SoundObject.AudioTransmitVolume = 0
        SoundObject.AudioTransmitStop()
        SoundObject.AudioReceiveStart()
        ParlerBtn.Image = My.Resources.parler
    End Sub

    ''' <summary>
    ''' Waits at most TimeOut for the connect, and the result is whatever Connected shows after that
    ''' wait. The socket is closed before returning, also when an exception gives False.
    ''' </summary>
    Function CheckPort(ByVal Addr As String, ByVal Port As Integer) As Boolean
        Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        Try
            Dim result As IAsyncResult = s.BeginConnect(Addr, Port, Nothing, Nothing)
            result.AsyncWaitHandle.WaitOne(TimeOut, True)
            Return s.Connected
        Catch ex As Exception
            Return False
        Finally
            s.Close()
        End Try
    End Function



    ''' <summary>
    ''' Runs once per worker pass. It checks every camera from index 1 up to the first empty Ip,
    ''' except the ones shown in the main view or the PiP. Each thread reads its number from its own
    ''' name; threads start 150 ms apart.
    ''' </summary>
    Sub CheckCams() Handles BackCamChecker.DoWork
        Dim i As Integer
        i = 1
        While Ip(i) <> ""
            ' Cameras in the main view and the PiP are skipped, so these checks do not update
            ' their Endpoint and Lan.
            If (CamNr <> i) And (CamNrPiP <> i) Then
                trd = New Thread(AddressOf CheckOneCam)
                trd.Name = i
                trd.IsBackground = True
                trd.Start()
                Thread.Sleep(150)
            End If
            i += 1
        End While
        ' RunWorkerCompleted restarts the worker straight away, so this 6-second sleep sets the
        ' gap between passes.
        Thread.Sleep(6000)
    End Sub

    ''' <summary>
    ''' Each thread reads its camera number from its own name, set before it started. It then sets
    ''' Endpoint and Lan for that camera, where an empty Endpoint means unreachable, and reports
    ''' through CamStatus, one thread at a time, so no report takes another camera's number.
    ''' </summary>
    Private Sub CheckOneCam()
        Dim mynr As Integer
        mynr = Thread.CurrentThread.Name
        ' The LAN check by MAC comes first. Only when it fails is the Dns name tried, with
        ' SerialPort of that camera as the TCP port. The first check that succeeds chooses the
        ' endpoint and the Lan flag.
        If IsGoodServ(Ip(mynr), MacAdress(mynr)) Then
            Endpoint(mynr) = Ip(mynr)
            Lan(mynr) = True
        ElseIf CheckPort(Dns(mynr), SerialPort(mynr)) Then
            Endpoint(mynr) = Dns(mynr)
            Lan(mynr) = False

        Else
            Endpoint(mynr) = ""
            Lan(mynr) = False
        End If
        SyncLock CamStatus
            EventOnCamNr = mynr
            CamStatus.RaiseEvents()
        End SyncLock

    End Sub


    Sub CheckCamsAgain() Handles BackCamChecker.RunWorkerCompleted
        ' Restarting from the completion event keeps the checks running in a loop.
        BackCamChecker.RunWorkerAsync()
    End Sub


    Sub Autocon() Handles TimerAutoCon.Tick
        ' The timer stops on its first tick and does nothing else.
        TimerAutoCon.Stop()

    End Sub


    Sub CamStatus_Changed() Handles CamStatus.Changed
        ' The camera to auto-connect defaults to 0, and the auto-connect switch defaults to False.
        Dim CamNrAutoConLoad As Integer = LoadReg("AutoConnectCamNr", "0")
        Dim BootEnabled As Boolean = LoadReg("AutoConnectActif", "False")
        ' Buttons are matched to cameras by their Name. The reported camera's button is redrawn
        ' with its online state and False as the fifth argument, while the main and PiP buttons
        ' take that argument from whether their containers are visible.
        For Each mybutton In CamContainer.Controls
            If mybutton.name = EventOnCamNr Then
                ' StateInverter(Endpoint = "") passes the online state, since an empty Endpoint
                ' marks the camera as unreachable.
                mybutton.BackgroundImage = BuildCamPic([Type](mybutton.Name), Nom(mybutton.Name), mybutton.Name, StateInverter(Endpoint(mybutton.Name) = ""), False, Lan(mybutton.Name))
                ' While AutoConnectDone is False, a reachable report for the configured
                ' auto-connect camera with the switch on sets AutoNow, which ends BwAutoCon's
                ' wait.
                If (Endpoint(mybutton.Name) <> "") And (CamNrAutoConLoad = mybutton.name) And (BootEnabled = True) And (AutoConnectDone = False) Then
                    Application.DoEvents()
                    AutoNow = True
                End If
            ElseIf mybutton.name = CamNr Then
                mybutton.BackgroundImage = BuildCamPic([Type](mybutton.Name), Nom(mybutton.Name), mybutton.Name, StateInverter(Endpoint(mybutton.Name) = ""), AxisContainer.Visible, Lan(mybutton.Name))
            ElseIf mybutton.name = CamNrPiP Then
                mybutton.BackgroundImage = BuildCamPic([Type](mybutton.Name), Nom(mybutton.Name), mybutton.Name, StateInverter(Endpoint(mybutton.Name) = ""), AxisServPipContainer.Visible, Lan(mybutton.Name))
            End If
        Next
        ' Cleared after each report. The checks start at index 1, so 0 matches no checked camera.
        EventOnCamNr = 0
    End Sub

    Private Sub BwAutoCon_DoWork() Handles BwAutoCon.DoWork
        ' Polls every 1.5 seconds until CamStatus_Changed sets AutoNow; until then the worker
        ' keeps polling.
        Do Until AutoNow
            Thread.Sleep(1500)

        Loop

    End Sub

    Private Sub BwAutoCon_DoneWork() Handles BwAutoCon.RunWorkerCompleted

        ' Runs once the polling loop has ended. The camera number is read again from the registry,
        ' with "z" as its default.
        CamConnect(LoadReg("AutoConnectCamNr", "z"))

    End Sub

    ''' <summary>
    ''' Ends every process with the given name, which is passed without extension. A process that
    ''' has already exited or refuses to end is skipped by the empty Catch.
    ''' </summary>
    Public Shared Sub KillProcess(ByVal NomExeSansExt As String)
        Dim tblProcess() As Process
        Dim i As Integer
        tblProcess = Process.GetProcessesByName(NomExeSansExt)
        For i = 0 To tblProcess.Length - 1
            Try
                tblProcess(i).Kill()
            Catch ex As Exception

            End Try

        Next
    End Sub

    Public Sub DisablePressAndHold()
        ' The current pen and touch values are kept first, and a default is used when a value is
        ' missing. PressAndHoldDisabled records that they were overwritten.
        ' A missing key gives Nothing rather than the default, so the default is put in then too.
        WaitTime = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "WaitTime", "000001f4"), "000001f4").ToString
        HoldTime = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldTime", "00000c80"), "00000c80").ToString
        HoldMode = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldMode", "00000001"), "00000001").ToString
        TouchMode_hold = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchMode_hold", 1), 1).ToString
        TouchModeN_HoldTime_BeforeAnimation = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_BeforeAnimation", "00000043"), "00000043").ToString
        TouchModeN_HoldTime_Animation = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_Animation", "00000043"), "00000043").ToString
        MultiTouchEnabled = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\MultiTouch\", "MultiTouchEnabled", "00000001"), "00000001").ToString

        ' The new values are written as DWords: the pen wait time, hold time and hold mode, then
        ' the touch hold flag and animation times set to 0, then multitouch set to 0.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "WaitTime", 64, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldTime", 238, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldMode", 3, Microsoft.Win32.RegistryValueKind.DWord)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchMode_hold", 0, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_BeforeAnimation", 0, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_Animation", 0, Microsoft.Win32.RegistryValueKind.DWord)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\MultiTouch\", "MultiTouchEnabled", 0, Microsoft.Win32.RegistryValueKind.DWord)

        ' The wisptis processes are ended only after every value is written, so any that start
        ' again find the new values.
        KillProcess("wisptis")
        ' This flag is set last and nothing here catches a failed write, so it becomes True only
        ' if every registry write succeeded.
        PressAndHoldDisabled = True
    End Sub
End Class
