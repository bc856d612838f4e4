' Runs the form's strip of camera thumbnails and the two video views (main and picture-in-picture)
' fed from it. Mouse down darkens a thumbnail and mouse up restores it, then either connects or
' tears down a view or opens a context menu whose actions read the camera saved in
' ContextMenuCamNr. CamNr and CamNrPiP hold the cameras shown in the main and PiP views, with 0
' meaning none, and the connect and teardown paths set or clear them along with the ptz
' controllers, the stream objects and the quality controls. The slide buttons and the mouse wheel
' scroll the strip one 73-pixel thumbnail at a time, and Flip swaps which view container lies on
' top.
Imports AxAXISMEDIACONTROLLib


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sender is late-bound, and its Name holds the camera number compared against CamNr and
    ''' CamNrPiP; the image CamMd saved in cammdmu is put back before acting on the button.
    ''' </summary>
    Private Sub CamMu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.enabled = True
        sender.backgroundimage = cammdmu

        If e.Button = System.Windows.Forms.MouseButtons.Left Then 'left click
            'pip
            If sender.name = CamNrPiP Then
                ptzpip.Disconnect(True)
                EventOnCamNr = CamNrPiP
                AxisServPip.Stop()
                ptzmenupip.Visible = False
                ptzmenupip.DisableRonde()
                CamNrPiP = 0
            Else
                If Endpoint(sender.name) <> "" Then
                    ' A camera with an endpoint connects only when the main view is empty or holds
                    ' this same camera; CamConnect then picks connect or teardown from
                    ' AxisServ.Status.
                    If CamNr = 0 Or CamNr = sender.name Then
                        CamConnect(sender.name)
                    End If
                End If
            End If
        Else 'right click
            Dim MyStrip As New ContextMenuStrip
            ' The menu actions take no arguments and read this field when clicked, so it must be
            ' set before the menu is shown.
            ContextMenuCamNr = sender.name
            If CamNr = sender.name Or CamNrPiP = sender.name Then
                MyStrip.Items.Add("Déconnecter sans éteindre la caméra", Nothing, Sub() DecoWithoutCut())
            End If
            ' PiP is offered only for a reachable camera that is in neither view, and only while
            ' no PiP is open.
            If Endpoint(sender.name) <> "" AndAlso (Not sender.name = CamNrPiP And Not sender.name = CamNr And CamNrPiP = 0) Then
                MyStrip.Items.Add("Voir en PiP", Nothing, Sub() ShowInPiP())
            End If
            ' Server administration entries appear only when the SALogin registry value is
            ' non-empty.
            If LoadReg("SALogin", "") <> "" Then
                MyStrip.Items.Add("Configurer le serveur", Nothing, Sub() ConfigServ())
                MyStrip.Items.Add("Redémarrer le serveur", Nothing, Sub() RestartServ())
                MyStrip.Items.Add("Afficher les informations", Nothing, Sub() ShowCamInfo())
            End If
            MyStrip.Items.Add("Tester la connexion distante", Nothing, Sub() TestCnxDistante())
            MyStrip.Show(sender, 10, 50)
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips PtzBtn's visibility, making it blink.
    ''' </summary>
    Sub presetblink() Handles presetblinktimer.Tick
        If PtzBtn.Visible = True Then
            PtzBtn.Hide()
        Else
            PtzBtn.Show()
        End If
    End Sub

    Sub StartStopPresetBlink() Handles ptzmenu.RondeChanged, ptzmenupip.RondeChanged
        ' Blinking runs while either PTZ menu has its round set to On; at 1000 ms the button is
        ' hidden one second and shown the next.
        If ptzmenu.RondeOnOff.Text = "On" Or ptzmenupip.RondeOnOff.Text = "On" Then
            presetblinktimer.Interval = 1000
            presetblinktimer.Start()
        Else
            presetblinktimer.Stop()
            ' Shown on stop so the button isn't left hidden by the last tick.
            PtzBtn.Show()
        End If
    End Sub

    ''' <summary>
    ''' Sends the restart request to the chosen camera's web port using Login and Pass; any error
    ''' from the request is swallowed and the notice below appears either way.
    ''' </summary>
    Sub RestartServ()
        Dim wc As New Net.WebClient

        wc.Credentials = New Net.NetworkCredential(Login, Pass)
        Try
            wc.DownloadString("http://" & Endpoint(ContextMenuCamNr) & ":" & WebPort(ContextMenuCamNr) & "/axis-cgi/admin/restart.cgi")
        Catch ex As Exception
        End Try
        MsgBox("Le serveur de " & Nom(ContextMenuCamNr) & " va maintenant redémarrer. veuillez patienter...")
    End Sub

    Private Sub DecoWithoutCut()
        ' The menu is offered on the PiP camera's thumbnail too: that one leaves the PiP view.
        If ContextMenuCamNr = CamNrPiP Then
            ' Passes False where the left-click close in CamMu passes True.
            ptzpip.Disconnect(False)
            EventOnCamNr = CamNrPiP
            AxisServPip.Stop()
            ptzmenupip.Visible = False
            ptzmenupip.DisableRonde()
            CamNrPiP = 0
            Exit Sub
        End If
        ' For the main view the stream and sound stop, the round is disabled and the bitrate and
        ' quality controls are hidden.
        EventOnCamNr = CamNr
        AxisServ.Stop()
        SoundObject.Stop()
        ptzmenu.Visible = False
        ptzmenu.DisableRonde()
        CamNr = 0
        DebitVideoTrackBar.Hide()
        QualInfo2.Hide()
        Perf.Hide()
        Qual.Hide()
    End Sub

    ''' <summary>
    ''' Keeps the current image in cammdmu for CamMu to restore, then shows a 73x60 copy whose lower
    ''' half (y 30 to 60) is covered by the grey resource.
    ''' </summary>
    Private Sub CamMd(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        sender.enabled = True
        cammdmu = sender.backgroundimage
        Dim mdbmp As New Bitmap(73, 60)
        Dim g As Graphics = Graphics.FromImage(mdbmp)
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.DrawImage(sender.backgroundimage, 0, 0, 73, 60)
        g.DrawImage(My.Resources.grey, 0, 30, 73, 30)
        g.Dispose()
        sender.backgroundimage = mdbmp

    End Sub

    Sub TestCnxDistante()
        TestCnxDistanteDialog.ShowDialog()
    End Sub

    Private Sub ShowInPiP()
        ' PiP progress restarts at 10 percent; the stream credentials and AutoStart are set before
        ' MediaURL, and ptzpip gets the same connection data as the main controller.
        CamNrPiP = ContextMenuCamNr
        PiPPercent = 10
        UpdateIdentifiantProgress(CurrentIdentifiant, False)
        AxisServPip.MediaUsername = Login
        AxisServPip.MediaPassword = Pass
        AxisServPip.AutoStart = True
        AxisServPip.MediaURL = SynthMediaUrl(CamNrPiP)
        ptzpip.SetSpeed(25)
        ptzpip.Connect(Endpoint(CamNrPiP), SerialPort(CamNrPiP), Vx(CamNrPiP), WebPort(CamNrPiP), GetTypes(CamNrPiP), Login, Pass, ShouldCutLight, Relais(CamNrPiP))
        MeResize()
    End Sub

    Private Sub Flip_Btn_MD() Handles Flip_Btn.MouseDown
        Flip_Btn.Image = My.Resources.flip_i

    End Sub

    Private Sub Flip_Btn_MU() Handles Flip_Btn.MouseUp
        Flip_Btn.Image = My.Resources.flip
        ' The container brought to front last ends on top: AxisContainer when Flipped is True, the
        ' PiP container otherwise.
        Flipped = StateInverter(Flipped)
        If Flipped Then
            AxisServPipContainer.BringToFront()
            AxisContainer.BringToFront()
        Else
            AxisContainer.BringToFront()
            AxisServPipContainer.BringToFront()
        End If
        MeResize()
        RelaisManagement(True)
    End Sub

    Private Sub ConfigServ()
        Configure_Serv.Show()
        ' Login and Pass are escaped with Uri.EscapeDataString because they sit in the URL's
        ' user-info part, where a ':' or '@' in them would split the address wrongly.
        Configure_Serv.WebBr.Navigate("http://" & Uri.EscapeDataString(Login) & ":" & Uri.EscapeDataString(Pass) & "@" & Endpoint(ContextMenuCamNr) & ":" & WebPort(ContextMenuCamNr) & "/admin/users.shtml?id=73")
    End Sub

    Private Sub ShowCamInfo()
        Dim InfoForm As New ShowCamInfo
        InfoForm.Nr = ContextMenuCamNr
        InfoForm.Text = "Camera " & ContextMenuCamNr
        InfoForm.TypeCam.Text = "Type: " & Type(ContextMenuCamNr)
        InfoForm.Mac.Text = "Mac: " & MacAdress(ContextMenuCamNr)
        InfoForm.Dns.Text = "Dns: " & Dns(ContextMenuCamNr)
        InfoForm.Ip.Text = "Ip: " & Ip(ContextMenuCamNr)
        InfoForm.PortVideo.Text = "Port Video: " & RtpPort(ContextMenuCamNr)
        InfoForm.PortCommandes.Text = "Port Commandes: " & SerialPort(ContextMenuCamNr)
        InfoForm.PortWeb.Text = "Port Web: " & WebPort(ContextMenuCamNr)
        InfoForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' CamNr is assigned before the status test, so both branches act on the requested camera.
    ''' </summary>
    Private Sub CamConnect(ByVal nr As Integer)
        Dim debval As Integer
        CamNr = nr
        If AxisServ.Status = 1 Then
            AutoConnectDone = True
            Percent = 10
            UpdateIdentifiantProgress(CurrentIdentifiant, False)
            ' HD is detected from the type name in any case, e.g. "OptimaHD" gives True and "Dome"
            ' False.
            If Type(CamNr).ToLower.Contains("hd") Then
                HDVideo = True
            Else
                HDVideo = False
            End If
            debval = DebitVideoTrackBar.Value
            ' "xyxyxyxy" serves as a not-found marker for the key made of the identifiant and
            ' camera number (identifiant "abc", camera 3 gives "abc3"); without a stored value the
            ' bitrate comes from DebitUpload in the .in5 config file, and 50 is used if reading it
            ' or assigning the trackbar throws.
            If LoadReg(CurrentIdentifiant & CamNr, "xyxyxyxy") <> "xyxyxyxy" Then
                DebitVideoTrackBar.Value = LoadReg(CurrentIdentifiant & CamNr, 50)
            Else
                Try
                    DebitVideoTrackBar.Value = QualityCalc(ReadConf(CamNr, "DebitUpload", Application.StartupPath & "\Confs\" & CurrentIdentifiant & ".in5"))
                Catch ex As Exception
                    DebitVideoTrackBar.Value = 50
                End Try

            End If
            ' When the new value equals the old one, DebitVideoTrackBar_Scroll is invoked
            ' directly.
            If debval = DebitVideoTrackBar.Value Then DebitVideoTrackBar_Scroll()
            ptz.SetSpeed(25)
            ' GetTypes is evaluated here as an argument, so it also sets the PTZ and relay button
            ' visibility for this camera.
            ptz.Connect(Endpoint(CamNr), SerialPort(CamNr), Vx(CamNr), WebPort(CamNr), GetTypes(CamNr), Login, Pass, ShouldCutLight, Relais(CamNr))
            UpdateIdentifiantProgress(CurrentIdentifiant, False)
            MeResize()
            CanSound = True
            DebitVideoTrackBar.Show()
            QualInfo2.Show()
            Perf.Show()
            Qual.Show()
        Else
            ' Teardown path: EventOnCamNr captures the camera before CamNr returns to 0.
            ptz.Disconnect(True)
            AxisServ.Stop()
            SoundObject.Stop()
            ptzmenu.Visible = False
            ptzmenu.DisableRonde()
            EventOnCamNr = CamNr
            CamNr = 0
            DebitVideoTrackBar.Hide()
            QualInfo2.Hide()
            Perf.Hide()
            Qual.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Maps the camera type to the protocol string passed to Connect and shows or hides PtzBtn and
    ''' the two relay buttons for it; e.g. "Visiona" gives "ELTAVIK" with only relay 2 shown, and a
    ''' type matching no case returns "" and leaves the buttons as they were.
    ''' </summary>
    Function GetTypes(ByVal thecamnr As Integer) As String
        Dim ReturnValue As String = ""

        Select Case Type(thecamnr)
            Case "Optima", "Lansato" 'eltavik
                ReturnValue = "ELTAVIK"
                PtzBtn.Visible = False
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "OptimaHD", "LansatoHD" 'eeltavik
                ReturnValue = "EELTAVIKZ"
                PtzBtn.Visible = False
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "Adaptation" 'eltavik
                ReturnValue = "ELTAVIK"
                PtzBtn.Visible = False
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "Visiona" 'eltavik
                ReturnValue = "ELTAVIK"
                PtzBtn.Visible = False
                Relais1Btn.Visible = False
                Relais2Btn.Visible = True
            Case "VisionaRail" 'eltavik
                ReturnValue = "ELTAVIK"
                PtzBtn.Visible = False
                Relais1Btn.Visible = False
                Relais2Btn.Visible = True
            Case "View" 'eltavik
                ReturnValue = "ELTAVIK"
                PtzBtn.Visible = False
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "VisionaIp", "VisionaIpHD" 'eptz
                ReturnValue = "EPTZ"
                PtzBtn.Visible = False
                Relais1Btn.Visible = False
                Relais2Btn.Visible = False
            Case "VisionaIpRail", "VisionaIpHDRail" 'eptz
                ReturnValue = "EPTZ"
                PtzBtn.Visible = False
                Relais1Btn.Visible = False
                Relais2Btn.Visible = False
            Case "Dome" 'ptz
                ReturnValue = "PTZ"
                PtzBtn.Visible = True
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "DomeRail" 'ptz
                ReturnValue = "PTZ"
                PtzBtn.Visible = True
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "AVS", "AVSRail"
                ReturnValue = "AVS"
                PtzBtn.Visible = False
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
            Case "E-Sense", "E-SenseRail"
                ReturnValue = "PTZ"
                PtzBtn.Visible = True
                Relais1Btn.Visible = True
                Relais2Btn.Visible = True
        End Select
        Return ReturnValue

    End Function

    Private Sub CamContainer_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CamContainer.MouseWheel
        ' Wheel up scrolls the strip left, wheel down right.
        If e.Delta > 0 Then
            SlideLeft_Click()
        Else
            SlideRight_Click()
        End If
    End Sub

    Private Sub SlideRight_Click() Handles SlideRight.Click

        ' One thumbnail is 73 pixels; with 5 thumbnails the limit is (5-3)*-73+73 = -73, so X
        ' moves 0 to -73 to -146 and then stops, leaving the last three visible.
        If (CamContainer.Controls.Count - 3) * -73 + 73 <= CamContainer.Location.X And CamContainer.Controls.Count > 3 And CanMove Then
            ' CanMove blocks a second slide while DoEvents lets the pressed arrow image paint.
            CanMove = False
            SlideRight.Image = My.Resources.flecheD_i
            Application.DoEvents()
            ' Seven steps of 10 plus one of 3 move the strip exactly 73 pixels.
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X - 3, 0)
            SlideRight.Image = My.Resources.flecheD
            CanMove = True
        End If
    End Sub

    Private Sub SlideLeft_Click() Handles SlideLeft.Click
        ' Sliding left needs at least one thumbnail hidden to the left; from -73 the strip returns
        ' to 0 and then stops.
        If CamContainer.Location.X < -71 And CamContainer.Controls.Count > 3 And CanMove Then
            CanMove = False
            SlideLeft.Image = My.Resources.flecheG_i
            Application.DoEvents()
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 10, 0)
            CamContainer.Location = New Point(CamContainer.Location.X + 3, 0)
            CanMove = True
            SlideLeft.Image = My.Resources.flecheG
        End If
    End Sub

    ''' <summary>
    ''' Returns the negation of value; with no As clause the result is typed Object.
    ''' </summary>
    Function StateInverter(ByVal value As Boolean)
        If value Then
            value = False
        Else
            value = True
        End If
        Return value
    End Function

    ''' <summary>
    ''' Gives the camera that PTZ commands target: the PiP camera when Flipped, otherwise the main
    ''' one, each 0 when that view is empty.
    ''' </summary>
    Function SendPtzrToCam()
        If Flipped Then
            Return CamNrPiP
        Else
            Return CamNr
        End If
    End Function


End Class
