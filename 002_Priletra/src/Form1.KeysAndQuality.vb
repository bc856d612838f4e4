' Handles keyboard control of the camera turret, rail, lighting and auto mode, derives the video
' stream URL from a quality slider, and sets the form's tooltips. Each KeyDown sets a button's
' pressed image and sends a start command. The command goes to ptz, or to ptzpip when Flipped is
' true. KeyUp restores the image and, for movement and zoom, sends the matching stop command. The
' shared IsKeyDown flag means only the first KeyDown of a hold is acted on. SynthMediaUrl and the
' slider handler share one mapping from slider value to resolution and compression.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps each key to one button and one controller call. Arrow keys and numpad 8/4/6/2 move
    ''' along one axis, numpad 9/7/1/3 move diagonally, and PageUp/PageDown or numpad +/- zoom. I, P
    ''' and O (or numpad /, *, 0) drive the rail, E toggles lighting and A or numpad 5 selects auto
    ''' mode.
    ''' </summary>
    Public Sub MeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Held keys repeat KeyDown. This guard drops every repeat until MeKeyUp clears IsKeyDown,
        ' so a start command is sent once per press rather than many times a second.
        If IsKeyDown = False Then
            Select Case e.KeyCode
                ' The pressed image is set before the call, so it shows even if the command
                ' throws. The empty Catch swallows any failure so the flag below is still set.
                Case Keys.Right, Keys.NumPad6
                    DroiteBtn.Image = My.Resources.droite_
                    Try
                        ' Flipped picks which controller gets the command. The same check is
                        ' repeated in every case of both key handlers, so a press and its release
                        ' reach the same controller only if Flipped does not change while the key
                        ' is held.
                        If Flipped = False Then
                            ptz.DroiteStart(False)
                        Else
                            ptzpip.DroiteStart(False)
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.Left, Keys.NumPad4
                    GaucheBtn.Image = My.Resources.gauche_
                    Try
                        If Flipped = False Then
                            ptz.GaucheStart(False)
                        Else
                            ptzpip.GaucheStart(False)
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.Up, Keys.NumPad8
                    HautBtn.Image = My.Resources.haut_
                    Try
                        If Flipped = False Then
                            ptz.HautStart(False)
                        Else
                            ptzpip.HautStart(False)
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.Down, Keys.NumPad2
                    BasBtn.Image = My.Resources.bas_
                    Try
                        If Flipped = False Then
                            ptz.BasStart(False)
                        Else
                            ptzpip.BasStart(False)
                        End If
                    Catch ex As Exception
                    End Try
                ' The diagonal and zoom start calls take no argument, unlike the four straight
                ' moves above, which pass False.
                Case Keys.NumPad9
                    HautDroiteBtn.Image = My.Resources.diag_haut_droite_
                    Try
                        If Flipped = False Then
                            ptz.HautDroiteStart()
                        Else
                            ptzpip.HautDroiteStart()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.NumPad7
                    HautGaucheBtn.Image = My.Resources.diag_haut_gauche_
                    Try
                        If Flipped = False Then
                            ptz.HautGaucheStart()
                        Else
                            ptzpip.HautGaucheStart()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.NumPad1
                    BasGaucheBtn.Image = My.Resources.diag_bas_gauche_
                    Try
                        If Flipped = False Then
                            ptz.BasGaucheStart()
                        Else
                            ptzpip.BasGaucheStart()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.NumPad3
                    BasDroiteBtn.Image = My.Resources.diag_bas_droite_
                    Try
                        If Flipped = False Then
                            ptz.BasDroiteStart()
                        Else
                            ptzpip.BasDroiteStart()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.PageDown, Keys.Subtract
                    ZmoinsBtn.Image = My.Resources.zmoins_
                    Try
                        If Flipped = False Then
                            ptz.ZoomMoinsStart()
                        Else
                            ptzpip.ZoomMoinsStart()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.PageUp, Keys.Add
                    ZplusBtn.Image = My.Resources.zplus_
                    Try
                        If Flipped = False Then
                            ptz.ZoomPlusStart()
                        Else
                            ptzpip.ZoomPlusStart()
                        End If
                    Catch ex As Exception
                    End Try
                ' Rail, lighting and auto mode send their command only on press. MeKeyUp only
                ' restores their images and sends no stop, so the rail keeps moving until O or
                ' numpad 0 sends RailStop.
                Case Keys.I, Keys.Divide
                    RailGaucheBtn.Image = My.Resources.railgauche_
                    Try
                        If Flipped = False Then
                            ptz.RailGauche()
                        Else
                            ptzpip.RailGauche()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.P, Keys.Multiply
                    RailDroiteBtn.Image = My.Resources.raildroite_
                    Try
                        If Flipped = False Then
                            ptz.RailDroite()
                        Else
                            ptzpip.RailDroite()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.O, Keys.NumPad0
                    RailStopBtn.Image = My.Resources.railstop_
                    Try
                        If Flipped = False Then
                            ptz.RailStop()
                        Else
                            ptzpip.RailStop()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.E
                    AmpouleBtn.Image = My.Resources.amp_
                    Try
                        If Flipped = False Then
                            ptz.Eclairage()
                        Else
                            ptzpip.Eclairage()
                        End If
                    Catch ex As Exception
                    End Try
                Case Keys.A, Keys.NumPad5
                    AutoBtn.Image = My.Resources.auto_
                    Try
                        If Flipped = False Then
                            ptz.ModeAuto()
                        Else
                            ptzpip.ModeAuto()
                        End If
                    Catch ex As Exception
                    End Try
            End Select
            ' The flag is set for any key, including ones matched by no case, so any held key
            ' blocks other keys' KeyDown until some key is released.
            IsKeyDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors MeKeyDown key for key, sending the stop that matches each start. It also handles
    ''' Escape and Space, which have no KeyDown action.
    ''' </summary>
    Public Sub MeKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Cleared before the Select and for every key, so releasing any key re-arms KeyDown
        ' handling.
        IsKeyDown = False
        Select Case e.KeyCode
            Case Keys.Right, Keys.NumPad6
                DroiteBtn.Image = My.Resources.droite
                Try
                    If Flipped = False Then
                        ptz.DroiteStop()
                    Else
                        ptzpip.DroiteStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.Left, Keys.NumPad4
                GaucheBtn.Image = My.Resources.gauche
                Try
                    If Flipped = False Then
                        ptz.GaucheStop()
                    Else
                        ptzpip.GaucheStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.Up, Keys.NumPad8
                HautBtn.Image = My.Resources.haut
                Try
                    If Flipped = False Then
                        ptz.HautStop()
                    Else
                        ptzpip.HautStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.Down, Keys.NumPad2
                BasBtn.Image = My.Resources.bas
                Try
                    If Flipped = False Then
                        ptz.BasStop()
                    Else
                        ptzpip.BasStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.NumPad9
                HautDroiteBtn.Image = My.Resources.diag_haut_droite
                Try
                    If Flipped = False Then
                        ptz.HautDroiteStop()
                    Else
                        ptzpip.HautDroiteStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.NumPad7
                HautGaucheBtn.Image = My.Resources.diag_haut_gauche
                Try
                    If Flipped = False Then
                        ptz.HautGaucheStop()
                    Else
                        ptzpip.HautGaucheStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.NumPad1
                BasGaucheBtn.Image = My.Resources.diag_bas_gauche
                Try
                    If Flipped = False Then
                        ptz.BasGaucheStop()
                    Else
                        ptzpip.BasGaucheStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.NumPad3
                BasDroiteBtn.Image = My.Resources.diag_bas_droite
                Try
                    If Flipped = False Then
                        ptz.BasDroiteStop()
                    Else
                        ptzpip.BasDroiteStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.PageDown, Keys.Subtract
                ZmoinsBtn.Image = My.Resources.zmoins
                Try
                    If Flipped = False Then
                        ptz.ZoomMoinsStop()
                    Else
                        ptzpip.ZoomMoinsStop()
                    End If
                Catch ex As Exception
                End Try
            Case Keys.PageUp, Keys.Add
                ZplusBtn.Image = My.Resources.zplus
                Try
                    If Flipped = False Then
                        ptz.ZoomPlusStop()
                    Else
                        ptzpip.ZoomPlusStop()
                    End If
                Catch ex As Exception
                End Try
            ' No controller call here: these commands are one-shot on press, so release only puts
            ' back the normal image.
            Case Keys.I, Keys.Divide
                RailGaucheBtn.Image = My.Resources.railgauche
            Case Keys.P, Keys.Multiply
                RailDroiteBtn.Image = My.Resources.raildroite
            Case Keys.O, Keys.NumPad0
                RailStopBtn.Image = My.Resources.railstop

            Case Keys.E
                AmpouleBtn.Image = My.Resources.amp
            Case Keys.A, Keys.NumPad5
                AutoBtn.Image = My.Resources._auto
            ' RealMaximize is called only when the form is borderless, so Escape does nothing to
            ' the window while it has a border. Either way the FindConf control is hidden.
            Case Keys.Escape
                If FormBorderStyle = FormBorderStyle.None Then
                    RealMaximize()
                End If
                FindConf.Visible = False
            ' Space calls RealMaximize unconditionally, whatever the border style.
            Case Keys.Space
                RealMaximize()
        End Select
    End Sub

    ''' <summary>
    ''' Builds the RTSP URL for camera index nr from the current slider position, with H.264 at 25
    ''' fps and audio off. For example, slider 30 gives ideal 70, which is "320x180" in HD or "CIF"
    ''' otherwise, with compression=70.
    ''' </summary>
    Public Function SynthMediaUrl(ByVal nr As Integer) As String
        ' The slider is inverted: 0 gives ideal 100, the smallest picture at the highest
        ' compression, and 100 gives ideal 0, which is "1280x720" or "D1".
        Dim ideal As Integer = 100 - DebitVideoTrackBar.Value
        Dim r As String = ""

        ' HDVideo picks 16:9 pixel sizes, otherwise named CIF-family formats. Cases are tested
        ' top-down, so each threshold covers up to the one above it. In both tables 25 to 69 yield
        ' the same resolution, and only the compression figure changes.
        If HDVideo = True Then
            Select Case ideal
                Case Is >= 90
                    r = "160x90"
                Case Is >= 70
                    r = "320x180"
                Case Is >= 50
                    r = "640x360"
                Case Is >= 25
                    r = "640x360"
                Case Is >= 0
                    r = "1280x720"
            End Select
        Else
            Select Case ideal
                Case Is >= 90
                    r = "QCIF"
                Case Is >= 70
                    r = "CIF"
                Case Is >= 50
                    r = "2CIF"
                Case Is >= 25
                    r = "2CIF"
                Case Is >= 0
                    r = "D1"
            End Select
        End If

        ' nr indexes both Endpoint and RtpPort, so the two arrays must hold the same camera at
        ' the same index.
        Return "rtsp://" & Endpoint(nr) & ":" & RtpPort(nr) & "/axis-media/media.amp?videocodec=h264&resolution=" & r & "&compression=" & ideal & "&fps=25&audio=0"
    End Function

    ''' <summary>
    ''' Runs on every slider change. It refreshes the tooltip, pushes the new URLs to the main and
    ''' PiP viewers, restarts playback after a delay, and stores the slider value.
    ''' </summary>
    Private Sub DebitVideoTrackBar_Scroll() Handles DebitVideoTrackBar.ValueChanged
        ' Repeats the mapping in SynthMediaUrl only to label the tooltip. If one table is changed,
        ' the other must change with it or the tooltip will not match the stream.
        Dim ideal As Integer = 100 - DebitVideoTrackBar.Value
        Dim compression As String = ""

        If HDVideo = True Then
            Select Case ideal
                Case Is >= 90
                    compression = "160x90"
                Case Is >= 70
                    compression = "320x180"
                Case Is >= 50
                    compression = "640x360"
                Case Is >= 25
                    compression = "640x360"
                Case Is >= 0
                    compression = "1280x720"
            End Select
        Else
            Select Case ideal
                Case Is >= 90
                    compression = "QCIF"
                Case Is >= 70
                    compression = "CIF"
                Case Is >= 50
                    compression = "2CIF"
                Case Is >= 25
                    compression = "2CIF"
                Case Is >= 0
                    compression = "D1"
            End Select
        End If

        ' Shows, for example, "Resolution: CIF / Compression:70% / Ips:25[h264]" for slider 30
        ' with HDVideo false.
        CommandeTip.SetToolTip(DebitVideoTrackBar, "Resolution: " & compression & " / Compression:" & ideal & "% / Ips:25[h264]")

        ' Credentials are set before MediaURL so they are in place when AutoStart opens the new
        ' URL.
        If AxisServ.Created = True Then
            AxisServ.MediaUsername = Login
            AxisServ.MediaPassword = Pass
            ' A camera number of 0 is skipped, so the main or PiP viewer keeps its current URL
            ' when nothing is selected there.
            If CamNr <> 0 Then
                AxisServ.AutoStart = True
                AxisServ.MediaURL = SynthMediaUrl(CamNr)
            End If
            If CamNrPiP <> 0 Then
                AxisServPip.AutoStart = True
                AxisServPip.MediaURL = SynthMediaUrl(CamNrPiP)
            End If
            ' For these two status values the main viewer is stopped and replayed later. Only
            ' AxisServ is stopped and replayed here. The PiP viewer just receives its new URL with
            ' AutoStart on.
            If AxisServ.Status = 263171 Or AxisServ.Status = 1027 Then
                AxisServ.Stop()
                ' Stop then Start resets the countdown. Dragging the slider fires many changes,
                ' but Play runs once, 500 ms after the last one.
                VideoSettingsTimer.Interval = 500
                VideoSettingsTimer.Stop()
                VideoSettingsTimer.Start()
            End If
        End If

        ' The value is saved under a key made from CurrentIdentifiant and CamNr, so each
        ' identifier and camera pair keeps its own quality. For example, identifier "X" and camera
        ' 3 give key "X3".
        SaveReg(CurrentIdentifiant & CamNr, CStr(DebitVideoTrackBar.Value))
    End Sub

    ''' <summary>
    ''' Sets the QualInfo2 label text. Any exception from the assignment is swallowed, so callers
    ''' never see a failure.
    ''' </summary>
    Sub SetQualinfo(ByVal val As String)
        Try
            QualInfo2.Text = val
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One-shot: the timer stops itself on the first tick, then resumes the main stream that
    ''' DebitVideoTrackBar_Scroll stopped.
    ''' </summary>
    Sub videosettings_apply() Handles VideoSettingsTimer.Tick
        VideoSettingsTimer.Stop()
        AxisServ.Play()
    End Sub

    Private Sub Configuration_Click() Handles ConfigurationMenu.Click
        Config.Show()
    End Sub

    Private Sub FlipBtn_Hover() Handles Flip_Btn.MouseHover
        CommandeTip.SetToolTip(Flip_Btn, "Intervertir Plein Ecran & PiP")
    End Sub
    Private Sub SlideRightBtn_Hover() Handles SlideRight.MouseHover
        CommandeTip.SetToolTip(SlideRight, "Caméras suivantes")
    End Sub
    Private Sub SlideLeftBtn_Hover() Handles SlideLeft.MouseHover
        CommandeTip.SetToolTip(SlideLeft, "Caméras précédentes")
    End Sub

    ''' <summary>
    ''' Expects the sender control's Name to be numeric, since CInt throws otherwise. Moving focus
    ''' to CamContainer keeps keyboard input away from the hovered control.
    ''' </summary>
    Public Sub CamMouseHover(ByVal sender As Object, ByVal e As EventArgs)
        Dim SelectedCam As Integer = CInt(sender.name.ToString)
        CommandeTip.SetToolTip(sender, "Cliquez pour vous connecter")
        CamContainer.Select()
    End Sub

    ''' <summary>
    ''' Also handles MouseHover, so hovering refreshes the tooltip and re-applies the same volume to
    ''' SoundObject.
    ''' </summary>
    Private Sub Volume_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VolumeTrackBar.ValueChanged, VolumeTrackBar.MouseHover
        SoundObject.Volume = VolumeTrackBar.Value
        CommandeTip.SetToolTip(VolumeTrackBar, "Volume: " & VolumeTrackBar.Value & " %")
    End Sub
    ''' <summary>
    ''' Only the tooltip is updated here. The microphone slider's value is not applied to anything
    ''' in this handler.
    ''' </summary>
    Private Sub VolumeMic_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VolumeMicTrackBar.ValueChanged, VolumeMicTrackBar.MouseHover

        CommandeTip.SetToolTip(VolumeMicTrackBar, "Volume Micro: " & VolumeMicTrackBar.Value & " %")

    End Sub

    Private Sub Qual_Hover() Handles Qual.MouseHover
        CommandeTip.SetToolTip(Qual, "Qualité")
    End Sub
    Private Sub Perf_Hover() Handles Perf.MouseHover
        CommandeTip.SetToolTip(Perf, "Fluidité")
    End Sub

    'Mise en place des tooltips

    Private Sub DroiteBtn_Hover() Handles DroiteBtn.MouseHover
        CommandeTip.SetToolTip(DroiteBtn, "Tourelle Droite")
    End Sub
    Private Sub GaucheBtn_Hover() Handles GaucheBtn.MouseHover
        CommandeTip.SetToolTip(GaucheBtn, "Tourelle Gauche")
    End Sub
    Private Sub HautBtn_Hover() Handles HautBtn.MouseHover
        CommandeTip.SetToolTip(HautBtn, "Tourelle Haut")
    End Sub
    Private Sub BasBtn_Hover() Handles BasBtn.MouseHover
        CommandeTip.SetToolTip(BasBtn, "Tourelle Bas")
    End Sub
    Private Sub BasDroiteBtn_Hover() Handles BasDroiteBtn.MouseHover
        CommandeTip.SetToolTip(BasDroiteBtn, "Tourelle Bas Droite")
    End Sub
    Private Sub BasGaucheBtn_Hover() Handles BasGaucheBtn.MouseHover
        CommandeTip.SetToolTip(BasGaucheBtn, "Tourelle Bas Gauche")
    End Sub
    Private Sub HautDroiteBtn_Hover() Handles HautDroiteBtn.MouseHover
        CommandeTip.SetToolTip(HautDroiteBtn, "Tourelle Haut Droite")
    End Sub
    Private Sub HautGaucheBtn_Hover() Handles HautGaucheBtn.MouseHover
        CommandeTip.SetToolTip(HautGaucheBtn, "Tourelle Haut Gauche")
    End Sub
    Private Sub RailGaucheBtn_Hover() Handles RailGaucheBtn.MouseHover
        CommandeTip.SetToolTip(RailGaucheBtn, "Rail Gauche")
    End Sub
    Private Sub RailDroiteBtn_Hover() Handles RailDroiteBtn.MouseHover
        CommandeTip.SetToolTip(RailDroiteBtn, "Rail Droite")
    End Sub
    Private Sub RailStopBtn_Hover() Handles RailStopBtn.MouseHover
        CommandeTip.SetToolTip(RailStopBtn, "Rail Stop")
    End Sub
    Private Sub AutoBtn_Hover() Handles AutoBtn.MouseHover
        CommandeTip.SetToolTip(AutoBtn, "Mode Auto")
    End Sub
    Private Sub AmpouleBtn_Hover() Handles AmpouleBtn.MouseHover
        CommandeTip.SetToolTip(AmpouleBtn, "Eclairage")
    End Sub
    Private Sub parlerBtn_Hover() Handles ParlerBtn.MouseHover
        CommandeTip.SetToolTip(ParlerBtn, "Parler")
    End Sub
    Private Sub ZPlusBtn_Hover() Handles ZplusBtn.MouseHover
        CommandeTip.SetToolTip(ZplusBtn, "Zoom Plus")
    End Sub
    Private Sub ZMoinsBtn_Hover() Handles ZmoinsBtn.MouseHover
        CommandeTip.SetToolTip(ZmoinsBtn, "Zoom Moins")
    End Sub

    ''' <summary>
    ''' Uses MouseMove rather than MouseHover so the tip can change as the pointer crosses the
    ''' button's diagonal.
    ''' </summary>
    Private Sub Maximize_Btn(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaximizeButton.MouseMove
        ' The line X = 7 + Y splits the button in two. For example, X=20, Y=5 gives 20 > 12, the
        ' full-screen side. X=5, Y=10 gives 5 > 17, false, the other side.
        If e.Location.X > (7 + e.Location.Y) Then
            CommandeTip.SetToolTip(MaximizeButton, "Plein Ecran")
        Else
            ' On the lower-left side a tip is set only while the Controleur panel has zero width,
            ' meaning the controls are hidden. Otherwise the previous tip stays.
            If Controleur.Width = 0 Then
                CommandeTip.SetToolTip(MaximizeButton, "Afficher les commandes")
            End If
        End If
    End Sub

    Private Sub OpenCloseController_Hover() Handles OpenCloseController.MouseHover
        CommandeTip.SetToolTip(OpenCloseController, "Masquer les commandes")
    End Sub

    ''' <summary>
    ''' RatioLock is converted with CBool, so any value that converts to True shows the unlock text.
    ''' </summary>
    Private Sub RatioLock_Hover() Handles RatioLock_Btn.MouseHover
        If CBool(RatioLock) Then
            CommandeTip.SetToolTip(RatioLock_Btn, "Débloquer l'affichage proportionnel")
        Else
            CommandeTip.SetToolTip(RatioLock_Btn, "Bloquer l'affichage proportionnel")
        End If
    End Sub

    ''' <summary>
    ''' Each change reported by the watcher rebuilds the identifier list through
    ''' PopulateIdentifiant. A single save can raise more than one Changed event, so this may run
    ''' several times for one edit.
    ''' </summary>
    Sub FileSystem_Changed() Handles FileSystemWatch.Changed
        PopulateIdentifiant()
    End Sub

End Class
