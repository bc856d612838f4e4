' Draws the camera tile images and reacts to status changes from the Axis media controls that play
' the main stream, the picture-in-picture stream and the separate sound stream. Each status
' handler moves a progress value through fixed steps and reports it with
' UpdateIdentifiantProgress, then shows or hides the video controls once a stream is up or closed.
' When the main stream connects, Alternativesound moves audio from AxisServ to SoundObject. The
' Load handler creates the working folders, reads registry settings, configures both video
' controls and picks the identifiant to select. The window colour can follow the Windows
' colorization colour through WndProc.
Imports System.Drawing.Drawing2D
Imports AxAXISMEDIACONTROLLib

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Net
Imports Windows7.Multitouch
Imports Windows7.Multitouch.WinForms
Imports System.Net.Sockets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new 73x60 bitmap made of layers: a base picture chosen by Type and Dispo with
    ''' Number printed on it, a lan or wan badge, an optional red-cross layer and the label text
    ''' along the bottom. The caller owns the bitmap.
    ''' </summary>
    Private Function BuildCamPic(ByVal Type As String, ByVal text As String, ByVal Number As String, ByVal Dispo As Boolean, ByVal Connected As Boolean, ByVal lan As Boolean) As Image
        ' Keeps at most 10 characters of the label so it fits the 69-pixel strip at the bottom.
        If text.Length > 10 Then
            text = text.Substring(0, 10)
        End If
        Dim bmp As Bitmap = New Bitmap(73, 60)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        If Dispo Then
            ' Type is matched without regard to case. A type with no matching Case draws no base
            ' picture and no number, so only the badge, cross and label remain.
            Select Case Type.ToLower
                Case "lansato", "innovahd"
                    g.DrawImage(My.Resources.LansatoGreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "optima"
                    g.DrawImage(My.Resources.OptimaGreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "visiona", "visionaip", "visionaiphd"
                    g.DrawImage(My.Resources.visionnagreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 18, 73, 15))
                ' The number's rectangle is placed per picture: "view" and "e-sense" start it at
                ' x=39 instead of 30, and the visiona pictures raise it to y=18.
                Case "view"
                    g.DrawImage(My.Resources.ViewGreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(39, 20, 73, 15))
                Case "adaptation"
                    g.DrawImage(My.Resources.AdaptationGreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "dome"
                    g.DrawImage(My.Resources.dome_green, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 19, 73, 15))
                Case "domerail"
                    g.DrawImage(My.Resources.domerail_green, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 20, 73, 15))
                Case "visionarail", "visionaiprail", "visionaiphdrail"
                    g.DrawImage(My.Resources.visionnarail_green, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 20, 73, 15))
                Case "e-sense", "e-senserail"
                    g.DrawImage(My.Resources.esense_green, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(39, 22, 73, 15))
                ' "avs" and "avsrail" reuse the adaptation pictures, in both the green and red
                ' branches.
                Case "avs", "avsrail"
                    g.DrawImage(My.Resources.AdaptationGreen, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
            End Select
            ' The lan/wan badge sits in the top-right 30x29 corner and is drawn only when Dispo is
            ' True. The red branch below draws no badge.
            If lan = True Then
                g.DrawImage(My.Resources.lan, 41, 0, 30, 29)
            Else
                g.DrawImage(My.Resources.wan, 41, 0, 30, 29)
            End If
        Else
            Select Case Type.ToLower
                Case "lansato", "innovahd"
                    g.DrawImage(My.Resources.innovared, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "optima"
                    g.DrawImage(My.Resources.OptimaRed, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "visiona", "visionaip", "visionaiphd"
                    g.DrawImage(My.Resources.visionnared, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 18, 73, 15))
                Case "view"
                    g.DrawImage(My.Resources.ViewRed, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(39, 20, 73, 15))
                Case "adaptation"
                    g.DrawImage(My.Resources.AdaptationRed, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
                Case "dome"
                    g.DrawImage(My.Resources.dome_red, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 19, 73, 15))
                Case "domerail"
                    g.DrawImage(My.Resources.domerail_red, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 20, 73, 15))
                Case "visionarail", "visionaiprail", "visionaiphdrail"
                    g.DrawImage(My.Resources.visionnarail_red, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 20, 73, 15))
                Case "e-sense", "e-senserail"
                    g.DrawImage(My.Resources.esense_red, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(39, 22, 73, 15))
                Case "avs", "avsrail"
                    g.DrawImage(My.Resources.AdaptationRed, 0, 0, 73, 60)
                    g.DrawString(Number, New Font("Courrier New", 8.75, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Rectangle(30, 22, 73, 15))
            End Select
        End If
        ' The red-cross layer is drawn over the full tile after the base picture, so it covers the
        ' number but not the label drawn next.
        If Connected Then
            g.DrawImage(My.Resources.redcross, 0, 0, 73, 60)
        End If
        ' Right-to-left direction anchors the uppercased label to the right edge of the 0..69
        ' strip at y=50.
        g.DrawString(text.ToUpper, New Font("Courrier New", 6.75, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, New Rectangle(0, 50, 69, 10), _
        New StringFormat(StringFormatFlags.DirectionRightToLeft))
        ' Only the Graphics is released here. The bitmap stays alive because it is returned.
        g.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' Maps the input value to a quality number that drops as the value grows. For example, 200
    ''' falls in 128..255 and gives 70, and 1500 falls in 1024..3071 and gives 10.
    ''' </summary>
    Public Function QualityCalc(ByVal DebitUpload As Integer) As Integer
        Dim quality As Integer = 0

        ' Negative input matches no range and keeps the initial 0, as does anything above
        ' 1000000000.
        If DebitUpload >= 0 AndAlso DebitUpload <= 63 Then
            quality = 95

        ElseIf DebitUpload >= 64 AndAlso DebitUpload <= 127 Then
            quality = 90

        ElseIf DebitUpload >= 128 AndAlso DebitUpload <= 255 Then
            quality = 70

        ElseIf DebitUpload >= 256 AndAlso DebitUpload <= 511 Then
            quality = 60

        ElseIf DebitUpload >= 512 AndAlso DebitUpload <= 1023 Then
            quality = 50
        ElseIf DebitUpload >= 1024 AndAlso DebitUpload <= 3071 Then
            quality = 10

        ElseIf DebitUpload >= 3072 AndAlso DebitUpload <= 1000000000 Then
            quality = 0

        End If
        Return quality
    End Function

    ''' <summary>
    ''' Only the one listed status changes the talk button to its green picture. Every other status
    ''' leaves the button as it is.
    ''' </summary>
    Public Sub soundobjectStatus(ByVal sender As Object, ByVal e As AxAXISMEDIACONTROLLib._IAxisMediaControlEvents_OnStatusChangeEvent) Handles SoundObject.OnStatusChange
        Select Case e.theNewStatus
            Case 524289
                ParlerBtn.Image = My.Resources.parler_green
        End Select
    End Sub

    ''' <summary>
    ''' Each listed status sets Percent (20, 33, 66, 90, then 100) and refreshes the progress of
    ''' CurrentIdentifiant. Statuses not listed are ignored and change nothing.
    ''' </summary>
    Public Sub AxisServStatus(ByVal sender As Object, ByVal e As AxAXISMEDIACONTROLLib._IAxisMediaControlEvents_OnStatusChangeEvent) Handles AxisServ.OnStatusChange
        Select Case e.theNewStatus
            Case 19, 1025
                Percent = 20
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 65555
                Percent = 33
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 66579
                Percent = 66
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 1043, 263187 'RTP packets received over TCP, or audio received and playing
                Percent = 90
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 1027, 263171 ' RTSP connection has been set up
                ' -----------------------Set Volume-------------------------------
                SoundObject.Volume = VolumeTrackBar.Value

                ' The video, the record and photo buttons and the four cross markers appear only
                ' once the connection is set up.
                AxisContainer.Visible = True
                AxisServ.Visible = True
                RecVid.Enabled = True
                Photo.Enabled = True

                CrossA.Visible = True
                CrossB.Visible = True
                CrossC.Visible = True
                CrossD.Visible = True

                ' The flip button is shown only when the picture-in-picture stream is visible too.
                ' AxisServPipStatus applies the same rule from its side.
                Flip_Btn.Visible = AxisServPip.Visible

                CamStatus.RaiseEvents()

                Percent = 100
                UpdateIdentifiantProgress(CurrentIdentifiant, False)
                ' Runs after Percent reaches 100, so the sound switch happens only once video is
                ' live.
                Alternativesound()
            ' Undoes everything the connected case showed and resets Percent to 0.
            Case 1
                CrossA.Visible = False
                CrossB.Visible = False
                CrossC.Visible = False
                CrossD.Visible = False

                Flip_Btn.Visible = False

                AxisContainer.Visible = False
                AxisServ.Visible = False
                RecVid.Enabled = False
                Photo.Enabled = False
                CamStatus.RaiseEvents()

                Percent = 0
                UpdateIdentifiantProgress(CurrentIdentifiant, False)
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors AxisServStatus for the picture-in-picture control, but writes PiPPercent and skips
    ''' the earlier progress steps, so its first reported step is 66.
    ''' </summary>
    Public Sub AxisServPipStatus(ByVal sender As Object, ByVal e As AxAXISMEDIACONTROLLib._IAxisMediaControlEvents_OnStatusChangeEvent) Handles AxisServPip.OnStatusChange
        Select Case e.theNewStatus
            Case 19, 1025
                PiPPercent = 66
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 1043
                PiPPercent = 90
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 1027
                ' AxisServ.Visible is read before the PiP control is made visible, so the flip
                ' button appears only if the main video is already shown.
                Flip_Btn.Visible = AxisServ.Visible
                AxisServPip.Visible = True

                AxisServPipContainer.Visible = True

                CamStatus.RaiseEvents()

                PiPPercent = 100
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

            Case 1

                Flip_Btn.Visible = False

                AxisServPip.Visible = False

                AxisServPipContainer.Visible = False
                CamStatus.RaiseEvents()

                PiPPercent = 0
                UpdateIdentifiantProgress(CurrentIdentifiant, False)

        End Select
    End Sub

    ''' <summary>
    ''' Moves audio playback from the main video control to SoundObject, using the camera given by
    ''' SoundFromNr(CamNr) for its address and web port.
    ''' </summary>
    Public Sub Alternativesound()

        ' CanSound is cleared before any work, so later connection events do not restart the audio
        ' unless CanSound is set True again.
        If CanSound Then
            CanSound = False
            ' Stops the main control's own audio first, so the same camera is not heard twice.
            AxisServ.AudioReceiveStop()
            SoundObject.MediaUsername = Login
            SoundObject.MediaPassword = Pass
            ' The config URL and the receive URL share the same host and port, taken from Endpoint
            ' and WebPort at the SoundFromNr(CamNr) index.
            SoundObject.AudioConfigURL = "http://" & Endpoint(SoundFromNr(CamNr)) & ":" & WebPort(SoundFromNr(CamNr)) & "/axis-cgi/view/param.cgi?action=list&group=Audio,AudioSource.A0&camera=1"
            SoundObject.AudioReceiveURL = "http://" & Endpoint(SoundFromNr(CamNr)) & ":" & WebPort(SoundFromNr(CamNr)) & "/axis-cgi/audio/receive.cgi"
            SoundObject.AudioReceiveStart()
        End If

    End Sub

    ''' <summary>
    ''' Keeps Form2 laid over the video panel. The panel rectangle, 43 pixels narrower than the
    ''' panel, is turned into screen coordinates whenever the panel resizes or the form moves, shows
    ''' or resizes.
    ''' </summary>
    Private Sub PlaceOverlay(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPanel.SizeChanged, Me.Move, Me.Shown, Me.Resize
        Form2.Bounds = Me.RectangleToScreen(New Rectangle(New Point(VideoPanel.Location.X, VideoPanel.Location.Y), New Size((VideoPanel.Width - 43), (VideoPanel.Height))))
    End Sub

    ''' <summary>
    ''' Form2 is a separate window, so hiding or showing this form does not carry over to it by
    ''' itself.
    ''' </summary>
    Private Sub ShowHideOverlay() Handles Me.VisibleChanged
        Form2.Visible = Me.Visible
    End Sub
    ''' <summary>
    ''' Runs once at load. Form2 is shown with this form as owner before any layout, and the
    ''' background workers start before the registry settings are read.
    ''' </summary>
    Private Sub Demarrage() Handles MyBase.Load

        ptzmenupip.Mode = True

        AxisAudioBuffer(2)

        Form2.Show(Me)

        ' BwAutoCon runs on its own thread while the rest of this setup continues.
        BwAutoCon.RunWorkerAsync()

        If Handler.DigitizerCapabilities.IsMultiTouchReady = True Then
            DisablePressAndHold()
        End If

        ' Any failure while getting the shield picture is ignored, and both menu items then keep
        ' their existing images.
        Try
            MiseAJourLansato5Menu.Image = UacStuff.GetUacShieldImage()
            PEMMenu.Image = UacStuff.GetUacShieldImage()
        Catch ex As Exception

        End Try

        ' The default "500" is used when the registry holds no "TimeoutScan" value.
        TimeOut = LoadReg("TimeoutScan", "500")
        AxisServ.Popups = 0
        AxisServPip.Popups = 0
        VersionLabel8.Text = "v" + My.Application.Info.Version.ToString

        BackCamChecker.WorkerSupportsCancellation = True

        ' The recordings, photos and configuration folders are created next to the executable if
        ' they are missing. FileSystemWatch below relies on the Confs folder existing.
        If Not Directory.Exists(Application.StartupPath & "\Enregistrements") Then
            Directory.CreateDirectory(Application.StartupPath & "\Enregistrements")
        End If

        If Not Directory.Exists(Application.StartupPath & "\Photos") Then
            Directory.CreateDirectory(Application.StartupPath & "\Photos")
        End If
        If Not Directory.Exists(Application.StartupPath & "\Confs") Then
            Directory.CreateDirectory(Application.StartupPath & "\Confs")
        End If
        FileSystemWatch.Path = (Application.StartupPath & "\Confs").Replace("\", IO.Path.DirectorySeparatorChar)
        ' Both video controls get the same renderer flag. The registry value "DirectXNeuf" set to
        ' False replaces it with 0, and the default "True" keeps the flag.
        Dim renderflag = &H10000
        If LoadReg("DirectXNeuf", "True") = False Then renderflag = 0
        AxisServ.H264VideoRenderer = renderflag
        AxisServPip.H264VideoRenderer = renderflag

        AxisServ.H264VideoDecodingMode = 3
        AxisServPip.H264VideoDecodingMode = 3

        AxisServPip.MPEG4VideoDecodingMode = 3
        AxisServ.MPEG4VideoDecodingMode = 3
        ConfEditVisible()

        ' On XP the automatic colour is forced off and its checkbox is locked, while the manual
        ' colour button stays enabled.
        If My.Computer.Info.OSFullName.Contains("XP") Then
            Autocolor = False
            Config.AutoColor.Checked = False
            Config.AutoColor.Enabled = False
            Config.ChgColoBtn.Enabled = True
        Else
            Autocolor = LoadReg("AutoColor", "True")
        End If

        If Autocolor = True Then
            SetCurrentColorFromBorder()
        Else
            BackColor = Color.FromArgb(LoadReg("WindowColor", &HFFE9E9E9))
        End If

        ' The autoconnect setting decides which registry name is tried first:
        ' "AutoConnectIdentifiant" when checked, otherwise "LastIdentifiant".
        AutoconnectToolStripMenuItem.Checked = LoadReg("AutoConnectActif", "False")

        PopulateIdentifiant()
        If IdentifiantList.Items.Count > 0 Then

            If AutoconnectToolStripMenuItem.Checked Then

                ' The stored name is selected only if it is non-empty and its .in5 file exists in
                ' Confs. Otherwise the first entry in the list is selected.
                If LoadReg("AutoConnectIdentifiant", "") <> "" AndAlso System.IO.File.Exists(Application.StartupPath & "\Confs\" & LoadReg("AutoConnectIdentifiant", "XHSHDFHE") & ".in5") = True Then
                    IdentifiantList.SelectedItem = LoadReg("AutoConnectIdentifiant", "")

                ElseIf IdentifiantList.Items.Count > 0 Then
                    IdentifiantList.SelectedIndex = 0
                End If
            Else
                If LoadReg("LastIdentifiant", "") <> "" AndAlso System.IO.File.Exists(Application.StartupPath & "\Confs\" & LoadReg("LastIdentifiant", "XHSHDFHE") & ".in5") = True Then

                    IdentifiantList.SelectedItem = LoadReg("LastIdentifiant", "")

                ElseIf IdentifiantList.Items.Count > 0 Then
                    IdentifiantList.SelectedIndex = 0
                End If
            End If

        Else
            ' With no identifiants at all, the download dialog is shown modally and the list is
            ' rebuilt afterwards. The first entry is selected only if the download produced any.
            ConfDownloader.ShowDialog()
            ' The downloader moves its file into place, which raises no Changed for the watcher.
            PopulateIdentifiant()
            If IdentifiantList.Items.Count > 0 Then

                IdentifiantList.SelectedIndex = 0

            End If
        End If

    End Sub

    Protected Overrides Sub WndProc(ByRef msg As Message)
        ' When Autocolor is on, a colorization change message makes the window recolour itself.
        ' The message is still passed to the base handler in every case.
        If msg.Msg = WM_DWMCOLORIZATIONCOLORCHANGED And Autocolor Then
            SetCurrentColorFromBorder()

        End If
        MyBase.WndProc(msg)
    End Sub

    ''' <summary>
    ''' Reads the Windows colorization colour from the current user's registry and applies it,
    ''' without alpha, to this form and to the colour sample in Config.
    ''' </summary>
    Public Sub SetCurrentColorFromBorder()

        ' A registry DWORD comes back as a signed Int32, so its value keeps the same ARGB bits
        ' even when it is negative.
        Dim mycolor As Long = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\DWM", "ColorizationColor", "00000000"), "00000000").ToString()
        ' The If() falls back to "00000000" when GetValue returns Nothing, for example when the
        ' key is absent, so the conversion always has a value.
        Dim currentColor As Color = Color.FromArgb(CInt(mycolor))
        ' The alpha byte is dropped so the background is opaque. For example, ARGB bytes
        ' C4,00,78,D7 become an opaque colour with R=0, G=120, B=215.
        BackColor = Color.FromArgb(currentColor.R, currentColor.G, currentColor.B)
        Config.ColorZone.BackColor = BackColor
    End Sub

End Class
