' Lays out and drives the main form's two video views and routes its control buttons to one of two
' controller objects, ptz or ptzpip. The Flipped flag decides both which video control fills
' VideoPanel and which controller each button acts on: ptzpip when True, ptz otherwise. MeResize
' sizes a container first and then calls the matching FormatSize method, which reads that
' container's size to oversize the video control inside it. Movement and zoom buttons call a Start
' method on MouseDown and a Stop method on MouseUp. Relay, rail, auto and light buttons only swap
' images on MouseDown and act on MouseUp. Saved volume and mute settings are reapplied one second
' after AxisServ gets its handle, through SoundTimer.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a one-shot delay, which reruns each time the AxisServ handle is created.
    ''' SetTheSoundInTime stops the timer on its first tick, so the settings are applied once per
    ''' creation.
    ''' </summary>
    Private Sub AxisServ_Created() Handles AxisServ.HandleCreated
        SoundTimer.Interval = 1000
        SoundTimer.Start()
    End Sub
    ''' <summary>
    ''' Stops the timer before anything else so a slow or failing reload can't repeat every second.
    ''' </summary>
    Private Sub SetTheSoundInTime() Handles SoundTimer.Tick 'otherwise the volume won't be set immediately enough :-(
        SoundTimer.Stop()

        'Reload the default sound
        Try
            ' Stored values come back as strings and are converted to the trackbar's Integer on
            ' assignment. A value outside the trackbar's Minimum..Maximum range throws. The Catch
            ' below swallows that and skips every later step.
            VolumeTrackBar.Value = LoadReg("Volume", "30")
            SoundObject.AudioTransmitVolume = 0
            VolumeMicTrackBar.Value = LoadReg("VolumeMic", "30")
            ' The stored text, "False" if nothing is saved, is handed to SetMute as it is.
            SetMute(LoadReg("Mute", "False"))

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Runs on every handle creation, so a PiP control whose handle is recreated is muted again.
    ''' </summary>
    Private Sub AxisServPip_Created() Handles AxisServPip.HandleCreated
        AxisServPip.AudioTransmitMute = True 'setting this to true stops the PIP voice
    End Sub


    ''' <summary>
    ''' Runs on Resize and on Shown. RatioLock is a string: "43" and "169" force a height from the
    ''' width, and maximizing sets it to "False" so the height is no longer forced. normsize is only
    ''' updated while the window is Normal.
    ''' </summary>
    Private Sub MeResize() Handles Me.Resize, Me.Shown
        If Me.WindowState = FormWindowState.Maximized Then
            RatioLock_Btn.Image = My.Resources.cad_open
            RatioLock = "False"
        ElseIf Me.WindowState = FormWindowState.Normal Then
            normsize = Me.Width
        End If

        If RatioLock = "43" Then
            ' Height comes from the width minus column 1 of MainTableLayoutPanel, plus 27.
            ' Example: width 1000 and column 200 give 800 / 1.265 = 632.4, plus 27 = 659.4, stored
            ' as 659. Setting Height raises Resize again, and that nested pass computes the same
            ' height from the unchanged width.
            Me.Height = ((Me.Width - MainTableLayoutPanel.ColumnStyles.Item(1).Width) / 1.265) + 27
        ElseIf RatioLock = "169" Then
            ' Same formula with 1.75. Example: width 1000 and column 200 give 800 / 1.75 = 457.1,
            ' plus 27, so height 484.
            Me.Height = ((Me.Width - MainTableLayoutPanel.ColumnStyles.Item(1).Width) / 1.75) + 27
        End If

        ' The lock button is hidden while maximized or minimized, since the ratio is only enforced
        ' in the Normal state.
        RatioLock_Btn.Visible = Me.WindowState = FormWindowState.Normal

        If Flipped = True Then
            AxisContainer.BorderStyle = BorderStyle.FixedSingle
            AxisServPipContainer.BorderStyle = BorderStyle.None
            AxisServPipContainer.Size = New Drawing.Size(VideoPanel.Width - 45, VideoPanel.Height - 4)
            AxisServPipContainer.Location = New Point(2, 2)
            FormatSizeServPipChanged()
            ' The inset is 1/2.2 of the large control and is placed at 1/1.9 of the large
            ' container, which keeps it inside the lower right. Example: an 800x600 container
            ' gives location (421,316) and size about 372x277 from the slightly larger
            ' AxisServPip, ending at 793 and 593.
            AxisContainer.Size = New System.Drawing.Size(AxisServPip.Width / 2.2, AxisServPip.Height / 2.2)
            AxisContainer.Location = New System.Drawing.Point(AxisServPipContainer.Width / 1.9, AxisServPipContainer.Height / 1.9)
            FormatSizeServChanged()
            AxisServ.BringToFront()
        Else
            ' Unflipped mirror of the branch above: AxisContainer fills the panel, and the PiP
            ' inset is derived from AxisContainer's own size, not from AxisServ's.
            AxisContainer.BorderStyle = BorderStyle.None
            AxisServPipContainer.BorderStyle = BorderStyle.FixedSingle
            AxisContainer.Size = New Drawing.Size(VideoPanel.Width - 45, VideoPanel.Height - 4)
            AxisContainer.Location = New Point(2, 2)
            FormatSizeServChanged()
            AxisServPipContainer.Location = New System.Drawing.Point(AxisContainer.Width / 1.9, AxisContainer.Height / 1.9)
            AxisServPipContainer.Size = New System.Drawing.Size(AxisContainer.Width / 2.2, AxisContainer.Height / 2.2)
            FormatSizeServPipChanged()
            AxisServPip.BringToFront()
        End If

        ' The four cross pieces sit around the centre of the panel width minus 43. Example: an
        ' 843x600 panel has its centre at (400,300), giving A (399,273) above, B (399,307) below,
        ' D (373,299) left and C (407,299) right. They are brought to front after the video
        ' controls so they stay on top.
        CrossA.Location = New Point(((VideoPanel.Width - 43) / 2) - 1, (VideoPanel.Height / 2) - 27)
        CrossB.Location = New Point(((VideoPanel.Width - 43) / 2) - 1, (VideoPanel.Height / 2) + 7)
        CrossD.Location = New Point(((VideoPanel.Width - 43) / 2) - 27, (VideoPanel.Height / 2) - 1)
        CrossC.Location = New Point(((VideoPanel.Width - 43) / 2) + 7, (VideoPanel.Height / 2) - 1)
        CrossA.BringToFront()
        CrossB.BringToFront()
        CrossC.BringToFront()
        CrossD.BringToFront()

    End Sub
    ''' <summary>
    ''' Makes AxisServ larger than its container and shifts it up and left, so margins fall outside
    ''' the container and are clipped: 0.71% left, 1.43% right, 0.67% top, 0.38% bottom. Example:
    ''' for 800x600, the width is 800 + 5.68 + 11.44 → 817, the height is 600 + 4.02 + 2.28 → 606,
    ''' and the location is (-6,-4). It reads the container size, so call it after the container is
    ''' resized.
    ''' </summary>
    Public Sub FormatSizeServChanged()
        Dim tmpw As Integer, tmph As Integer, tmpx As Integer, tmpy As Integer
        tmpw = CInt(AxisContainer.Width + (AxisContainer.Width * 0.71 / 100) + (AxisContainer.Width * 1.43 / 100))
        tmph = CInt(AxisContainer.Height + (AxisContainer.Height * 0.67 / 100) + (AxisContainer.Height * 0.38 / 100))
        tmpx = CInt(0 - (AxisContainer.Width * 0.71 / 100))
        tmpy = CInt(0 - (AxisContainer.Height * 0.67 / 100))
        AxisServ.Location = New Point(tmpx, tmpy)
        AxisServ.Size = New Size(tmpw, tmph)

    End Sub
    ''' <summary>
    ''' Same clipping margins as FormatSizeServChanged, applied to AxisServPip inside
    ''' AxisServPipContainer.
    ''' </summary>
    Public Sub FormatSizeServPipChanged()
        Dim tmpw As Integer, tmph As Integer, tmpx As Integer, tmpy As Integer
        tmpw = CInt(AxisServPipContainer.Width + (AxisServPipContainer.Width * 0.71 / 100) + (AxisServPipContainer.Width * 1.43 / 100))
        tmph = CInt(AxisServPipContainer.Height + (AxisServPipContainer.Height * 0.67 / 100) + (AxisServPipContainer.Height * 0.38 / 100))
        tmpx = CInt(0 - (AxisServPipContainer.Width * 0.71 / 100))
        tmpy = CInt(0 - (AxisServPipContainer.Height * 0.67 / 100))
        AxisServPip.Location = New Point(tmpx, tmpy)
        AxisServPip.Size = New Size(tmpw, tmph)

    End Sub
    ''' <summary>
    ''' Clears the panel with the form's back colour at alpha 180, then centres the 326x165 logo in
    ''' the panel minus its 40 px right strip. ptx holds the vertical position and pty the
    ''' horizontal one. 82.5 and 163 are half the logo's height and width. Example: an 840x600 panel
    ''' gives x = 400 - 163 = 237 and y = 300 - 82.5 = 217.5, stored as 218.
    ''' </summary>
    Private Sub videopanel_paint(sender As Object, e As Windows.Forms.PaintEventArgs) Handles VideoPanel.Paint
        Dim panelheight As Integer = VideoPanel.Height
        Dim panelwidth As Integer = VideoPanel.Width
        Dim ptx As Integer = (panelheight / 2) - 82.5
        Dim pty As Integer = ((panelwidth - 40) / 2) - 163
        e.Graphics.Clear(Color.FromArgb(180, Me.BackColor.R, Me.BackColor.G, Me.BackColor.B))
        e.Graphics.DrawImage(My.Resources.eltaviklogo, pty, ptx, 326, 165)
        Dim pen As Pen = New Pen(Color.White, 2.0F)
        ' White 2 px border. The top line stops 40 px short of the right edge and the right line
        ' starts 40 px down, which leaves the top right 40x40 corner open.
        e.Graphics.DrawLine(pen, 0, 1, panelwidth - 40, 1)
        e.Graphics.DrawLine(pen, 1, 0, 1, panelheight)
        e.Graphics.DrawLine(pen, panelwidth - 1, 40, panelwidth - 1, panelheight)
        e.Graphics.DrawLine(pen, 0, panelheight - 1, panelwidth, panelheight - 1)
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Handles ConnectedChanged from both controllers. It only acts when s is True and always
    ''' redraws from whichever controller Flipped selects, whatever object raised the event. The
    ''' relay type is looked up in Relais by camera number and compared case-insensitively. "relais"
    ''' shows the live Relais1/Relais2 state, "poussoir" always shows the on image, "cornactiv"
    ''' shows its own icons, and any other value leaves the images unchanged. This handler has no
    ''' Try, so a bad index throws out of the event.
    ''' </summary>
    Public Sub RelaisManagement(ByVal s As Boolean) Handles ptz.ConnectedChanged, ptzpip.ConnectedChanged
        If s = True Then
            If Flipped = False Then
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNr).ToLower = "relais" Then
                    If ptz.Relais1 = True Then
                        Relais1Btn.Image = My.Resources.r1
                    Else
                        Relais1Btn.Image = My.Resources.r1_off
                    End If
                ElseIf Relais(CamNr).ToLower = "poussoir" Then
                    Relais1Btn.Image = My.Resources.r1
                ElseIf Relais(CamNr).ToLower = "cornactiv" Then
                    Relais1Btn.Image = My.Resources.corntimer
                End If

                If Relais(CamNr).ToLower = "relais" Then
                    If ptz.Relais2 = True Then
                        Relais2Btn.Image = My.Resources.r2
                    Else
                        Relais2Btn.Image = My.Resources.r2_off
                    End If
                ElseIf Relais(CamNr).ToLower = "poussoir" Then
                    Relais2Btn.Image = My.Resources.r2
                ElseIf Relais(CamNr).ToLower = "cornactiv" Then
                    Relais2Btn.Image = My.Resources.cornopen
                End If
            Else
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNrPiP).ToLower = "relais" Then
                    If ptzpip.Relais1 = True Then
                        Relais1Btn.Image = My.Resources.r1
                    Else
                        Relais1Btn.Image = My.Resources.r1_off
                    End If
                ElseIf Relais(CamNrPiP).ToLower = "poussoir" Then
                    Relais1Btn.Image = My.Resources.r1
                ElseIf Relais(CamNrPiP).ToLower = "cornactiv" Then
                    Relais1Btn.Image = My.Resources.corntimer
                End If

                If Relais(CamNrPiP).ToLower = "relais" Then
                    If ptzpip.Relais2 = True Then
                        Relais2Btn.Image = My.Resources.r2
                    Else
                        Relais2Btn.Image = My.Resources.r2_off
                    End If
                ElseIf Relais(CamNrPiP).ToLower = "poussoir" Then
                    Relais2Btn.Image = My.Resources.r2
                ElseIf Relais(CamNrPiP).ToLower = "cornactiv" Then
                    Relais2Btn.Image = My.Resources.cornopen
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every move button works the same way. MouseDown shows the pressed image and starts the move,
    ''' and MouseUp restores the image and stops it. Flipped is read separately on down and on up,
    ''' so if it changes while the button is held, Stop goes to the other object than Start.
    ''' </summary>
    Public Sub HautGaucheBtn_MouseDown() Handles HautGaucheBtn.MouseDown
        HautGaucheBtn.Image = My.Resources.diag_haut_gauche_
        If Flipped = True Then
            ptzpip.HautGaucheStart()
        Else
            ptz.HautGaucheStart()
        End If

    End Sub
    Public Sub HautGaucheBtn_MouseUp() Handles HautGaucheBtn.MouseUp
        HautGaucheBtn.Image = My.Resources.diag_haut_gauche
        If Flipped = True Then
            ptzpip.HautGaucheStop()
        Else
            ptz.HautGaucheStop()
        End If
    End Sub

    Public Sub HautDroiteBtn_MouseDown() Handles HautDroiteBtn.MouseDown
        HautDroiteBtn.Image = My.Resources.diag_haut_droite_
        If Flipped = True Then
            ptzpip.HautDroiteStart()
        Else
            ptz.HautDroiteStart()
        End If
    End Sub
    Public Sub HautDroiteBtn_MouseUp() Handles HautDroiteBtn.MouseUp
        HautDroiteBtn.Image = My.Resources.diag_haut_droite
        If Flipped = True Then
            ptzpip.HautDroiteStop()
        Else
            ptz.HautDroiteStop()
        End If
    End Sub

    Public Sub BasGaucheBtn_MouseDown() Handles BasGaucheBtn.MouseDown
        BasGaucheBtn.Image = My.Resources.diag_bas_gauche_
        If Flipped = True Then
            ptzpip.BasGaucheStart()
        Else
            ptz.BasGaucheStart()
        End If
    End Sub
    Public Sub BasGaucheBtn_MouseUp() Handles BasGaucheBtn.MouseUp
        BasGaucheBtn.Image = My.Resources.diag_bas_gauche
        If Flipped = True Then
            ptzpip.BasGaucheStop()
        Else
            ptz.BasGaucheStop()
        End If
    End Sub

    Public Sub BasDroiteBtn_MouseDown() Handles BasDroiteBtn.MouseDown
        BasDroiteBtn.Image = My.Resources.diag_bas_droite_
        If Flipped = True Then
            ptzpip.BasDroiteStart()
        Else
            ptz.BasDroiteStart()
        End If
    End Sub
    Public Sub BasDroiteBtn_MouseUp() Handles BasDroiteBtn.MouseUp
        BasDroiteBtn.Image = My.Resources.diag_bas_droite
        If Flipped = True Then
            ptzpip.BasDroiteStop()
        Else
            ptz.BasDroiteStop()
        End If
    End Sub

    ''' <summary>
    ''' The four straight directions pass False to their Start method. The diagonal Start methods
    ''' take no argument.
    ''' </summary>
    Public Sub HautBtn_MouseDown() Handles HautBtn.MouseDown
        HautBtn.Image = My.Resources.haut_
        If Flipped = True Then
            ptzpip.HautStart(False)
        Else
            ptz.HautStart(False)
        End If
    End Sub
    Public Sub HautBtn_MouseUp() Handles HautBtn.MouseUp
        HautBtn.Image = My.Resources.haut
        If Flipped = True Then
            ptzpip.HautStop()
        Else
            ptz.HautStop()
        End If
    End Sub

    Public Sub BasBtn_MouseDown() Handles BasBtn.MouseDown
        BasBtn.Image = My.Resources.bas_
        If Flipped = True Then
            ptzpip.BasStart(False)
        Else
            ptz.BasStart(False)
        End If
    End Sub
    Public Sub BasBtn_MouseUp() Handles BasBtn.MouseUp
        BasBtn.Image = My.Resources.bas
        If Flipped = True Then
            ptzpip.BasStop()
        Else
            ptz.BasStop()
        End If
    End Sub

    Public Sub GaucheBtn_MouseDown() Handles GaucheBtn.MouseDown
        GaucheBtn.Image = My.Resources.gauche_
        If Flipped = True Then
            ptzpip.GaucheStart(False)
        Else
            ptz.GaucheStart(False)
        End If
    End Sub
    Public Sub GaucheBtn_MouseUp() Handles GaucheBtn.MouseUp
        GaucheBtn.Image = My.Resources.gauche
        If Flipped = True Then
            ptzpip.GaucheStop()
        Else
            ptz.GaucheStop()
        End If
    End Sub

    Public Sub DroiteBtn_MouseDown() Handles DroiteBtn.MouseDown
        DroiteBtn.Image = My.Resources.droite_
        If Flipped = True Then
            ptzpip.DroiteStart(False)
        Else
            ptz.DroiteStart(False)
        End If
    End Sub
    Public Sub DroiteBtn_MouseUp() Handles DroiteBtn.MouseUp
        DroiteBtn.Image = My.Resources.droite
        If Flipped = True Then
            ptzpip.DroiteStop()
        Else
            ptz.DroiteStop()
        End If
    End Sub

    Public Sub relais1Btn_MouseDown() Handles Relais1Btn.MouseDown
        ' Only swaps in the pressed image of the camera the relay goes to; the relay itself is
        ' acted on at MouseUp. Errors, such as a camera number beyond Relais, are swallowed, so the
        ' button then does nothing.
        Try

            ' "relais" and "poussoir" share the r1_ pressed image. "cornactiv" uses corntimer_i,
            ' and any other type leaves the image as it is.
            If Relais(SendPtzrToCam).ToLower = "relais" Then
                Relais1Btn.Image = My.Resources.r1_
            ElseIf Relais(SendPtzrToCam).ToLower = "poussoir" Then
                Relais1Btn.Image = My.Resources.r1_
            ElseIf Relais(SendPtzrToCam).ToLower = "cornactiv" Then
                Relais1Btn.Image = My.Resources.corntimer_i
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For "relais", the image is picked from the state read before RelaisInverse, so it shows the
    ''' state the relay is expected to reach. Example: Relais1 True gives r1_off. "poussoir" and
    ''' "cornactiv" both pulse relay 1 and only differ in the image. Any exception, from the Relais
    ''' lookup or from the controller call, is swallowed.
    ''' </summary>
    Public Sub relais1Btn_MouseUp() Handles Relais1Btn.MouseUp
        Try
            If Flipped = True Then
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNrPiP).ToLower = "relais" Then
                    'inverse l'état du relais
                    If ptzpip.Relais1 Then
                        Relais1Btn.Image = My.Resources.r1_off
                    Else
                        Relais1Btn.Image = My.Resources.r1
                    End If
                    ptzpip.RelaisInverse(1)
                ElseIf Relais(CamNrPiP).ToLower = "poussoir" Then
                    'génère une impulsion sur le relais
                    Relais1Btn.Image = My.Resources.r1
                    ptzpip.RelaisPulse(1)
                ElseIf Relais(CamNrPiP).ToLower = "cornactiv" Then
                    'génère une impulsion sur le relais
                    Relais1Btn.Image = My.Resources.corntimer
                    ptzpip.RelaisPulse(1)
                End If
            Else
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNr).ToLower = "relais" Then
                    'inverse l'état du relais
                    If ptz.Relais1 Then
                        Relais1Btn.Image = My.Resources.r1_off
                    Else
                        Relais1Btn.Image = My.Resources.r1
                    End If
                    ptz.RelaisInverse(1)
                ElseIf Relais(CamNr).ToLower = "poussoir" Then
                    'génère une impulsion sur le relais
                    Relais1Btn.Image = My.Resources.r1
                    ptz.RelaisPulse(1)
                ElseIf Relais(CamNr).ToLower = "cornactiv" Then
                    'génère une impulsion sur le relais
                    Relais1Btn.Image = My.Resources.corntimer
                    ptz.RelaisPulse(1)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pressed-image logic as relais1Btn_MouseDown, for relay 2, using cornopen_i for the
    ''' "cornactiv" type.
    ''' </summary>
    Public Sub relais2Btn_MouseDown() Handles Relais2Btn.MouseDown
        Try

            If Relais(SendPtzrToCam).ToLower = "relais" Then
                Relais2Btn.Image = My.Resources.r2_
            ElseIf Relais(SendPtzrToCam).ToLower = "poussoir" Then
                Relais2Btn.Image = My.Resources.r2_
            ElseIf Relais(SendPtzrToCam).ToLower = "cornactiv" Then
                Relais2Btn.Image = My.Resources.cornopen_i
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of relais1Btn_MouseUp for relay 2, with cornopen as the image for the "cornactiv"
    ''' type.
    ''' </summary>
    Public Sub relais2Btn_MouseUp() Handles Relais2Btn.MouseUp
        Try
            If Flipped = True Then
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNrPiP).ToLower = "relais" Then
                    'inverse l'état du relais
                    If ptzpip.Relais2 Then
                        Relais2Btn.Image = My.Resources.r2_off
                    Else
                        Relais2Btn.Image = My.Resources.r2
                    End If
                    ptzpip.RelaisInverse(2)
                ElseIf Relais(CamNrPiP).ToLower = "poussoir" Then
                    'génère une impulsion sur le relais
                    Relais2Btn.Image = My.Resources.r2
                    ptzpip.RelaisPulse(2)
                ElseIf Relais(CamNrPiP).ToLower = "cornactiv" Then
                    'génère une impulsion sur le relais
                    Relais2Btn.Image = My.Resources.cornopen
                    ptzpip.RelaisPulse(2)
                End If
            Else
                'verifier si il s'agit d'un relais ou d'un poussoir
                If Relais(CamNr).ToLower = "relais" Then
                    'inverse l'état du relais
                    If ptz.Relais2 Then
                        Relais2Btn.Image = My.Resources.r2_off
                    Else
                        Relais2Btn.Image = My.Resources.r2
                    End If
                    ptz.RelaisInverse(2)
                ElseIf Relais(CamNr).ToLower = "poussoir" Then
                    'génère une impulsion sur le relais
                    Relais2Btn.Image = My.Resources.r2
                    ptz.RelaisPulse(2)
                ElseIf Relais(CamNr).ToLower = "cornactiv" Then
                    'génère une impulsion sur le relais
                    Relais2Btn.Image = My.Resources.cornopen
                    ptz.RelaisPulse(2)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ampouleBtn_MouseDown() Handles AmpouleBtn.MouseDown
        AmpouleBtn.Image = My.Resources.amp_
    End Sub
    ''' <summary>
    ''' A left click calls Eclairage on the active controller. A right click loads the saved
    ''' auto-light flag, True if nothing is saved, into the menu item and shows LumAuto. Other
    ''' buttons only restore the image. The menu position adds up form, Controleur and button
    ''' locations. Example: form (100,50), Controleur (600,0), button (20,100) and width 40 give
    ''' (100 + 600 + 20 - 40 + 6, 50 + 0 + 100 + 58) = (686,208).
    ''' </summary>
    Public Sub ampouleBtn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AmpouleBtn.MouseUp
        AmpouleBtn.Image = My.Resources.amp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Flipped = True Then
                ptzpip.Eclairage()
            Else
                ptz.Eclairage()
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            'Affichage des options d'éclairage auto
            EclairageAutoToolStripMenuItem.Checked = LoadReg("EclairageAuto", "True")
            LumAuto.Show(Me.Location.X + Controleur.Location.X + AmpouleBtn.Location.X - AmpouleBtn.Width + 6, Me.Location.Y + Controleur.Location.Y + AmpouleBtn.Location.Y + 58)
        End If
    End Sub
    Public Sub autoBtn_MouseDown() Handles AutoBtn.MouseDown
        AutoBtn.Image = My.Resources.auto_
    End Sub
    ''' <summary>
    ''' Acts only on release, like the light and rail buttons. The released image resource is _auto.
    ''' </summary>
    Public Sub autoBtn_MouseUp() Handles AutoBtn.MouseUp
        AutoBtn.Image = My.Resources._auto
        If Flipped = True Then
            ptzpip.ModeAuto()
        Else
            ptz.ModeAuto()
        End If
    End Sub

    ''' <summary>
    ''' Zoom follows the move buttons' pattern: it starts on press and stops on release, with the
    ''' target chosen by Flipped each time.
    ''' </summary>
    Public Sub ZplusBtn_MouseDown() Handles ZplusBtn.MouseDown

        ZplusBtn.Image = My.Resources.zplus_
        If Flipped = True Then
            ptzpip.ZoomPlusStart()
        Else
            ptz.ZoomPlusStart()
        End If
    End Sub
    Public Sub ZplusBtn_MouseUp() Handles ZplusBtn.MouseUp
        ZplusBtn.Image = My.Resources.zplus
        If Flipped = True Then
            ptzpip.ZoomPlusStop()
        Else
            ptz.ZoomPlusStop()
        End If
    End Sub
    Public Sub ZmoinsBtn_MouseDown() Handles ZmoinsBtn.MouseDown
        ZmoinsBtn.Image = My.Resources.zmoins_
        If Flipped = True Then
            ptzpip.ZoomMoinsStart()
        Else
            ptz.ZoomMoinsStart()
        End If
    End Sub
    Public Sub ZmoinsBtn_MouseUp() Handles ZmoinsBtn.MouseUp
        ZmoinsBtn.Image = My.Resources.zmoins
        If Flipped = True Then
            ptzpip.ZoomMoinsStop()
        Else
            ptz.ZoomMoinsStop()
        End If

    End Sub

    Public Sub RailGaucheBtn_MouseDown() Handles RailGaucheBtn.MouseDown
        RailGaucheBtn.Image = My.Resources.railgauche_
    End Sub
    ''' <summary>
    ''' Rail commands are single calls sent on release, not start/stop pairs. Left, right and stop
    ''' each send one command.
    ''' </summary>
    Public Sub RailGaucheBtn_MouseUp() Handles RailGaucheBtn.MouseUp
        RailGaucheBtn.Image = My.Resources.railgauche
        If Flipped = True Then
            ptzpip.RailGauche()
        Else
            ptz.RailGauche()
        End If
    End Sub

    Public Sub RailDroiteBtn_MouseDown() Handles RailDroiteBtn.MouseDown
        RailDroiteBtn.Image = My.Resources.raildroite_
    End Sub
    Public Sub RailDroiteBtn_MouseUp() Handles RailDroiteBtn.MouseUp
        RailDroiteBtn.Image = My.Resources.raildroite
        If Flipped = True Then
            ptzpip.RailDroite()
        Else
            ptz.RailDroite()
        End If
    End Sub
    Public Sub RailStopBtn_MouseDown() Handles RailStopBtn.MouseDown
        RailStopBtn.Image = My.Resources.railstop_
    End Sub
    Public Sub RailStopBtn_MouseUp() Handles RailStopBtn.MouseUp
        RailStopBtn.Image = My.Resources.railstop
        If Flipped = True Then
            ptzpip.RailStop()
        Else
            ptz.RailStop()
        End If

    End Sub

    ''' <summary>
    ''' Toggles among three states. Borderless goes to sizable Normal, sizable Normal goes to
    ''' borderless Maximized, and sizable Maximized goes to sizable Normal. Each WindowState change
    ''' raises Resize, so MeResize runs, and maximizing sets RatioLock to "False".
    ''' </summary>
    Private Sub RealMaximize()
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.WindowState = Windows.Forms.FormWindowState.Normal
        Else
            If Me.WindowState = Windows.Forms.FormWindowState.Normal Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                Me.WindowState = Windows.Forms.FormWindowState.Normal
            End If
        End If
    End Sub
End Class
