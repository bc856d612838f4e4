' Handles the main form's menus, buttons and closing, and keeps user settings as strings under one
' registry key through SaveReg and LoadReg, which many handlers use for folders, flags and times.
' Identifiant configurations are .in5 files in the Confs folder beside the executable.
' PopulateIdentifiant fills IdentifiantList from them, and changing the selection stops running
' viewers and loads the chosen conf through Select_Another_Identifiant. The record and photo
' buttons build time-stamped file names from the selected identifiant and hand them to AxisServ.
' On closing, press-and-hold values are written back when flagged, viewers are stopped, and the
' last selection and audio levels are saved and flushed.
Imports System.Net
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the saved pen, touch and multi-touch values held in the class fields back to their
    ''' registry keys as DWORDs. It then ends the wisptis process through KillProcess and clears
    ''' PressAndHoldDisabled, so Form_Closing calls it only while that flag is set.
    ''' </summary>
    Public Sub RestorePressAndHold()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "WaitTime", WaitTime, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldTime", HoldTime, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Pen\SysEventParameters\", "HoldMode", HoldMode, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchMode_hold", TouchMode_hold, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_BeforeAnimation", TouchModeN_HoldTime_BeforeAnimation, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\Touch\", "TouchModeN_HoldTime_Animation", TouchModeN_HoldTime_Animation, Microsoft.Win32.RegistryValueKind.DWord)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Wisp\MultiTouch\", "MultiTouchEnabled", MultiTouchEnabled, Microsoft.Win32.RegistryValueKind.DWord)
        KillProcess("wisptis")
        PressAndHoldDisabled = False
    End Sub

    ''' <summary>
    ''' The order matters: touch settings are restored and the background checker is told to stop
    ''' before anything is saved. The final kill check comes after the flush, so no setting is lost
    ''' if the process is ended.
    ''' </summary>
    Private Sub Form_Closing() Handles Me.FormClosing
        If (PressAndHoldDisabled) Then RestorePressAndHold()
        BackCamChecker.CancelAsync()
        If AxisServ.Visible Then
            ptz.Disconnect(True)
            AxisServ.Stop()
        End If
        If AxisServPip.Visible Then
            ptzpip.Disconnect(True)
            AxisServPip.Stop()
            ptzmenupip.Visible = False
            ptzmenupip.DisableRonde()
        End If
        ' SelectedItem is Nothing when no identifiant is selected, so ToString would throw; the
        ' failure only skips saving LastIdentifiant.
        Try
            SaveReg("LastIdentifiant", IdentifiantList.SelectedItem.ToString)
        Catch ex As Exception
        End Try
        SaveReg("Volume", VolumeTrackBar.Value)
        SaveReg("VolumeMic", VolumeMicTrackBar.Value)
        SaveReg("Mute", SoundObject.Mute)
        ' The saved settings are written to disk here, on both paths below: neither the kill nor
        ' the end of the process is sure to write them.
        My.Computer.Registry.CurrentUser.OpenSubKey("Software\Eltavik\Lansato5").Flush()
        ' CancelAsync above only asks the worker to stop. If it is still running at this point,
        ' the process is ended outright instead of being left to exit normally.
        If BackCamChecker.IsBusy Then
            'like it says.
            Process.GetCurrentProcess.Kill()
        End If
    End Sub

    ''' <summary>
    ''' The interval itself serves as the toggle state: 1000 and 1001 alternate, so each tick swaps
    ''' between the two images while the blink period stays about one second.
    ''' </summary>
    Public Sub RecBlinkInverter() Handles RecBlink.Tick
        If RecBlink.Interval = 1000 Then
            RecBlink.Interval = 1001
            RecVid.Image = My.Resources.rec_blink
        Else
            RecBlink.Interval = 1000
            RecVid.Image = My.Resources.rec_square
        End If
    End Sub

    ''' <summary>
    ''' RecBlink.Enabled doubles as the "recording in progress" flag: a click while it runs stops
    ''' the recording, and a click while it is stopped starts a new one.
    ''' </summary>
    Private Sub RecVid_Click() Handles RecVid.Click
        If RecBlink.Enabled Then
            RecVid.Image = My.Resources.rec
            RecBlink.Stop()
            AxisServ.StopRecord()
        Else
            AxisServ.EnableRecording = -1
            Dim Minutes As String
            Dim Hour As String
            Dim Day As String
            Dim Month As String
            ' Each date part is zero-padded to two digits, so the month 3 becomes "03", and the
            ' hour 9 with the minute 5 gives "09h05" in the file name.
            If Now.Hour < 10 Then
                Hour = "0" & (Now.Hour)
            Else
                Hour = (Now.Hour)
            End If
            If Now.Minute < 10 Then
                Minutes = "0" & (Now.Minute)
            Else
                Minutes = (Now.Minute)
            End If
            If (Now.Month < 10) Then
                Month = "0" & (Now.Month)
            Else
                Month = (Now.Month)
            End If
            If Now.Day < 10 Then
                Day = "0" & Now.Day
            Else
                Day = Now.Day
            End If

            ' The file name is folder\Identifiant_Year_MM_DD-HHhMM.asf. The folder comes from
            ' DossierEnreg, or the Enregistrements folder beside the executable when that setting
            ' is absent.
            AxisServ.StartRecord(LoadReg("DossierEnreg", Application.StartupPath & "\Enregistrements") & "\" & IdentifiantList.SelectedItem & "_" & Now.Year & "_" & Month & "_" & Day & "-" & Hour & "h" & Minutes & ".asf")
            RecBlink.Interval = 1000
            RecBlink.Start()
        End If

    End Sub

    ''' <summary>
    ''' Builds the same time-stamped name as RecVid_Click with seconds added, for example
    ''' "-09h05-07s", under DossierPhoto or the Photos folder.
    ''' </summary>
    Private Sub Photo_Click() Handles Photo.Click
        Dim Minutes As String
        Dim Hour As String
        Dim Day As String
        Dim Month As String
        Dim Seconds As String
        If Now.Hour < 10 Then
            Hour = "0" & (Now.Hour)
        Else
            Hour = (Now.Hour)
        End If
        If Now.Minute < 10 Then
            Minutes = "0" & (Now.Minute)
        Else
            Minutes = (Now.Minute)
        End If
        If (Now.Month < 10) Then
            Month = "0" & (Now.Month)
        Else
            Month = (Now.Month)
        End If
        If Now.Day < 10 Then
            Day = "0" & Now.Day
        Else
            Day = Now.Day
        End If
        If Now.Second < 10 Then
            Seconds = "0" & Now.Second
        Else
            Seconds = Now.Second
        End If
        Dim PictureName As String = LoadReg("DossierPhoto", Application.StartupPath & "\Photos") & "\" & IdentifiantList.SelectedItem & "_" & Now.Year & "_" & Month & "_" & Day & "-" & Hour & "h" & Minutes & "-" & Seconds & "s"
        ' A second click within the same second would produce an existing name, so it is ignored
        ' instead of overwriting the earlier photo.
        If Not IO.File.Exists(PictureName & ".jpg") Then
            AxisServ.SaveCurrentImage(0, PictureName & ".jpg")
            Try
                If CBool(LoadReg("SoundActivated", True)) Then
                    ' WaitToComplete blocks this handler until the shutter sound has finished
                    ' playing.
                    My.Computer.Audio.Play(My.Resources.photo1, AudioPlayMode.WaitToComplete)
                End If
            Catch ex As Exception
                'sound playing failed but we can ignore if it doesn't work..
            End Try
        End If
    End Sub

    Private Sub PlayVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayVid.Click
        ' The sender is used late-bound here, so this line relies on Option Strict being off.
        sender.enabled = True
        ' Opens the context menu just inside the button's top-left corner, at offset 2,2 in the
        ' button's coordinates.
        PlayContext.Show(sender, 2, 2)
    End Sub

    Private Sub QuitterMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterMenu.Click
        Application.Exit()
    End Sub

    Public Sub AxisAudioBuffer(ByVal Value As Integer)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Axis Communications\AXIS Media Control\", "audio_buffer_level", Value)
    End Sub

    ''' <summary>
    ''' Value is a String, so integers and booleans passed in are stored as their text, for example
    ''' "True" or "75". Callers convert them back with CBool or CInt.
    ''' </summary>
    Public Sub SaveReg(ByVal Setting As String, ByVal Value As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Eltavik\Lansato5\", Setting, Value)
    End Sub
    ''' <summary>
    ''' GetValue returns Defaut when the value is missing. When the key itself is missing it returns
    ''' Nothing, and ToString then throws, so the Catch also returns Defaut. Callers passing True or
    ''' 8 get "True" or "8".
    ''' </summary>
    Public Function LoadReg(ByVal Setting As String, ByVal Defaut As String) As String
        Try
            LoadReg = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Eltavik\Lansato5\", Setting, Defaut).ToString
        Catch ex As Exception
            LoadReg = Defaut
        End Try
    End Function

    Public Sub ConfEditVisible()
        ' The edit-conf menu item is shown only when both SALogin and SAPass are non-empty.
        If LoadReg("SALogin", "") <> "" And LoadReg("SAPass", "") <> "" Then
            AfficherLaConfToolStripMenuItem.Visible = True
        Else
            AfficherLaConfToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' UpdateMode is False for a new download and True in MettreAJourIdentifiantMenu_Click, and it
    ''' is set before the modal dialog opens. After the dialog, the list is rebuilt and its first
    ''' entry selected, which loads that conf through SelectedValueChanged.
    ''' </summary>
    Private Sub Download_Another_Identifiant() Handles NouveauIdentifiantWebMenu.Click
        UpdateMode = False
        ConfDownloader.ShowDialog()
        PopulateIdentifiant()
        If IdentifiantList.Items.Count > 0 Then
            IdentifiantList.SelectedIndex = 0
        End If
    End Sub

    Private Sub MAJIdentifiantFichierMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAJIdentifiantFichierMenu.Click
        Dim openFileDialog1 As New OpenFileDialog
        ' DefaultExt sets no filter, so any file can be picked; the suffix check below is what
        ' rejects other files.
        openFileDialog1.DefaultExt = "*.in5"
        openFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim FileS() As String
            FileS = openFileDialog1.FileNames
            Dim Name As String = My.Computer.FileSystem.GetName(FileS(0))
            ' Only the last four characters are compared, case-sensitively, so "Nom.in5" passes
            ' and "Nom.IN5" is refused.
            If FileS(0).Substring(FileS(0).Length - 4) = ".in5" Then
                If IO.File.Exists(Application.StartupPath & "\Confs\" & Name) Then
                    If MsgBox("Le Fichier Existe Déja, Voulez vous l'écraser?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        IO.File.Copy(FileS(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(FileS(0)), True)
                        ' No repopulate is needed because the name is already listed. Selecting it
                        ' reloads the conf through SelectedValueChanged, after the selection is
                        ' cleared, so that the conf selected already changes selection too.
                        IdentifiantList.SelectedIndex = -1
                        ' Name without its last four characters, ".in5", is the form the list
                        ' shows.
                        IdentifiantList.SelectedItem = Name.Substring(0, Name.Length - 4)
                    End If
                Else
                    ' Copying without overwrite is safe here because the name was just checked as
                    ' absent. The list is then rebuilt so that the new name exists before it is
                    ' selected.
                    IO.File.Copy(FileS(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(FileS(0)), False)
                    PopulateIdentifiant()
                    IdentifiantList.SelectedItem = Name.Substring(0, Name.Length - 4)
                End If
            Else
                MsgBox("Fichier Incompatible avec Lansato 6", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub SupprimerIdentifiantMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprimerIdentifiantMenu.Click
        ' With no row selected there is nothing to delete.
        If IdentifiantList.SelectedItem Is Nothing Then Exit Sub

        ' The background checker is stopped and the camera views removed before the conf file is
        ' deleted and the state cleared.
        Dim FileName As String = Application.StartupPath & "\Confs\" & IdentifiantList.SelectedItem.ToString & ".in5"
        BackCamChecker.CancelAsync()
        CamContainer.Controls.Clear()
        Try
            ' Clearing attributes such as read-only lets File.Delete succeed on a protected conf
            ' file.
            IO.File.SetAttributes(FileName, IO.FileAttributes.Normal)
        Catch ex As Exception
            'too bad...
        End Try
        IO.File.Delete(FileName)
        ClearStringArrays()
        CurrentIdentifiant = ""
        UpdateIdentifiantProgress("", False)
        PopulateIdentifiant()
        Try
            IdentifiantList.SelectedIndex = 0
        Catch ex As Exception
            'index property != 0 if no other identifiants.
        End Try

        ' The success message appears only if the file is really gone.
        If Not IO.File.Exists(FileName) Then
            MsgBox("L'identifiant " & FileName & " a été supprimé avec succès")
        End If
    End Sub

    Private Sub MettreAJourIdentifiantMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MettreAJourIdentifiantMenu.Click
        UpdateMode = True
        ConfDownloader.ShowDialog()
        PopulateIdentifiant()
        If IdentifiantList.Items.Count > 0 Then
            IdentifiantList.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when EclairageAuto is on and the current time lies between the start HD:MD
    ''' and the end HF:MF, both inclusive to the minute. With the defaults 8:00 and 17:00, 12:30
    ''' gives True, 17:01 gives False because 0 &gt;= 1 fails, and 7:59 gives False because 8 &lt; 7
    ''' fails. When the setting is off, both flags stay False.
    ''' </summary>
    Public Function ShouldCutLight() As Boolean
        Dim TooEarly As Boolean
        Dim TooLate As Boolean
        If CBool(LoadReg("EclairageAuto", True)) Then
            If CInt(LoadReg("EclairageAutoHD", 8)) = Now.Hour Then
                If CInt(LoadReg("EclairageAutoMD", 0)) <= Now.Minute Then
                    TooEarly = True
                End If
            ElseIf CInt(LoadReg("EclairageAutoHD", 8)) < Now.Hour Then
                TooEarly = True
            End If
            If CInt(LoadReg("EclairageAutoHF", 17)) = Now.Hour Then
                If CInt(LoadReg("EclairageAutoMF", 0)) >= Now.Minute Then
                    TooLate = True
                End If
            ElseIf CInt(LoadReg("EclairageAutoHF", 17)) > Now.Hour Then
                TooLate = True
            End If
        End If
        Return TooLate And TooEarly
    End Function
    Private Sub EclairageAutoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EclairageAutoToolStripMenuItem.Click
        ' Stores StateInverter's result for the current EclairageAuto value, which defaults to
        ' True.
        SaveReg("EclairageAuto", StateInverter(CBool(LoadReg("EclairageAuto", True))))
    End Sub

    Private Sub AutoSauveMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoSauveMenu.Click
        ' A Status of 1 is the case the message reports as not connected. Otherwise the current
        ' identifiant and camera number are saved as the auto-connect target and the feature is
        ' switched on.
        If AxisServ.Status <> 1 Then
            SaveReg("AutoConnectIdentifiant", CurrentIdentifiant)
            SaveReg("AutoConnectCamNr", CamNr)
            AutoconnectToolStripMenuItem.Checked = True
            SaveReg("AutoConnectActif", "True")
        Else
            MsgBox("Vous devez d'abord vous connecter à une caméra!")
        End If

    End Sub

    ''' <summary>
    ''' The only way to turn auto-connect on is AutoSauveMenu. Clicking this item always stores
    ''' False, and if it was checked, it is unchecked with a hint about how to re-enable it.
    ''' </summary>
    Private Sub AutoconnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoconnectToolStripMenuItem.Click
        If AutoconnectToolStripMenuItem.Checked Then
            If AxisServ.Status <> 1 Then
                MsgBox("Sauvegardez l'état actuel pour activer l'autoconnect!")
            Else
                MsgBox("Vous devez d'abord vous connecter à une caméra!")
            End If
            AutoconnectToolStripMenuItem.Checked = False
        End If
        SaveReg("AutoConnectActif", "False")

    End Sub

    Private Sub PEMMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PEMMenu.Click

        ' When the helper is present beside the executable it is run elevated through UacStuff;
        ' otherwise its download address is opened through explorer.
        If IO.File.Exists(Application.StartupPath & "\pem.exe") Then
            UacStuff.RunAsAdmin(Application.StartupPath & "\pem.exe", False, "")
        Else
            Shell("explorer.exe http://support.vendor.example/pem.exe")
        End If
    End Sub

    Private Sub LireUnEnregistrementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LireUnEnregistrementToolStripMenuItem.Click
        Dim openfileDialog1 As New OpenFileDialog
        openfileDialog1.Filter = "Enregistrements Lansato 6 (*.asf)|*.asf"
        openfileDialog1.InitialDirectory = LoadReg("DossierEnreg", Application.StartupPath & "\Enregistrements")
        Try
            If openfileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen file is wrapped in quotes so that paths with spaces reach the player
                ' as one argument. If the player is missing, Shell throws and the message is
                ' shown.
                Shell(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Windows Media Player\wmplayer.exe """ & openfileDialog1.FileName & """")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AfficherUnePhotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AfficherUnePhotoToolStripMenuItem.Click
        Dim openfileDialog1 As New OpenFileDialog
        openfileDialog1.Filter = "Photos Lansato 6 (*.jpg)|*.jpg"
        openfileDialog1.InitialDirectory = LoadReg("DossierPhoto", Application.StartupPath & "\Photos")
        Try
            If openfileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Shell(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Windows Media Player\wmplayer.exe """ & openfileDialog1.FileName & """")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DebitVideoTrackBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebitVideoTrackBar.ValueChanged

    End Sub

    Private Sub ManuelMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManuelMenu.Click
        If IO.File.Exists(Application.StartupPath & "\manuelin6.pdf") Then
            Shell("explorer.exe " & Application.StartupPath & "\manuelin6.pdf", AppWinStyle.NormalFocus, False, -1)
        Else
            Shell("explorer.exe http://support.vendor.example/manuelin6.pdf")
        End If

    End Sub

    Private Sub SupportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportMenu.Click
        Shell("explorer.exe http://www.vendor.example/support-technique/logiciel-videosurveillance.html")
    End Sub

    ''' <summary>
    ''' Clearing the image on press and restoring it on release gives visual feedback for the click.
    ''' </summary>
    Private Sub Qual_MD(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qual.MouseDown
        Qual.Image = Nothing
    End Sub

    Private Sub Qual_MU(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qual.MouseUp
        Qual.Image = My.Resources.qual
        Try
            ' Raises the bitrate bar by 10. If that assignment throws, as when it passes the bar's
            ' limit, the bar is set to MaxValue; for example, 95 with a maximum of 100 ends at
            ' 100.
            DebitVideoTrackBar.Value += 10
        Catch ex As Exception
            DebitVideoTrackBar.Value = DebitVideoTrackBar.MaxValue
        End Try

    End Sub

    Private Sub Perf_MD(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Perf.MouseDown
        Perf.Image = Nothing
    End Sub

    Private Sub Perf_MU(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Perf.MouseUp
        Perf.Image = My.Resources.perf
        Try
            ' The mirror of Qual_MU: lowers by 10 and falls back to MinValue when the step fails.
            DebitVideoTrackBar.Value += -10
        Catch ex As Exception
            DebitVideoTrackBar.Value = DebitVideoTrackBar.MinValue
        End Try
    End Sub

    Private Sub ConfigurerLeRouteurMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurerLeRouteurMenu.Click
        Dim localHostIP As String = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName()).AddressList.GetValue(0).ToString()
        Shell("c:\program files\Internet Explorer\iexplore.exe http://" & localHostIP.Substring(0, localHostIP.LastIndexOf(".") + 1) & "1", AppWinStyle.NormalFocus, False, -1)
    End Sub
    Private Sub MiseAJourLansato5Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiseAJourLansato5Menu.Click
        ' The form closes right after launching the updater, so Form_Closing still saves settings
        ' and stops the viewers.
        UacStuff.RunAsAdmin(Application.StartupPath & "\Lansato5Updater.exe", False, "")
        Close()
    End Sub
    Private Sub EditerLaConfMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditerLaConfMenu.Click
        ConfMaker.ShowDialog()
    End Sub

    ''' <summary>
    ''' Puts keyboard focus in the search box whenever FindConf is shown or hidden.
    ''' </summary>
    Public Sub FindConfShow() Handles FindConf.VisibleChanged
        Search.Select()
    End Sub

    Private Sub Select_Another_Identifiant() Handles IdentifiantList.SelectedValueChanged
        ' A selection cleared, as when the list is emptied to be filled again, loads nothing.
        If IdentifiantList.SelectedItem Is Nothing Then Exit Sub

        FindConf.Hide()
        ' When the main viewer reports either of these two Status values, its camera is
        ' disconnected and stopped, the PTZ menus and tours are switched off, and its camera
        ' number is moved to EventOnCamNr before CamNr is reset to 0.
        If AxisServ.Status = 263171 Or AxisServ.Status = 1027 Then
            ptz.Disconnect(True)
            AxisServ.Stop()
            ptzmenu.Visible = False
            ptzmenupip.Visible = False
            ptzmenu.DisableRonde()
            ptzmenupip.DisableRonde()
            EventOnCamNr = CamNr
            CamNr = 0
        End If
        ' The picture-in-picture viewer is stopped the same way. When both viewers were active,
        ' EventOnCamNr ends up holding the PiP camera number.
        If AxisServPip.Status = 1027 Then
            ptzpip.Disconnect(True)
            EventOnCamNr = CamNrPiP
            AxisServPip.Stop()
            ptzmenupip.Visible = False
            ptzmenupip.DisableRonde()
            CamNrPiP = 0
        End If
        ' The display name is read from the Nom key of the GENERAL section in the selected .in5
        ' file. LoadConf then receives the bare identifiant name.
        CurrentIdentifiant = ReadConf("GENERAL", "Nom", Application.StartupPath & "\Confs\" & IdentifiantList.SelectedItem.ToString & ".in5")
        UpdateIdentifiantProgress(CurrentIdentifiant, False)
        LoadConf(IdentifiantList.SelectedItem.ToString)
    End Sub

    Public Sub SearchClick() Handles Search.Click
        FindConf.Hide()
    End Sub

    Public Sub Searchtext() Handles Search.TextChanged
        If Search.Text <> "" Then
            PopulateIdentifiant()
        End If
    End Sub

    Public Sub PopulateIdentifiant() Handles Search.TextChanged
        ' Clearing the list also clears its selection, which Select_Another_Identifiant ignores
        ' through its Nothing check.
        IdentifiantList.Items.Clear()
        For Each ConfFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Confs")
            ConfFile = My.Computer.FileSystem.GetName(ConfFile)
            Dim LastPointLocation As Integer = ConfFile.LastIndexOf(".")
            ' Files whose names contain "in5" are listed, and the search text matches
            ' case-insensitively anywhere in the file name. For example, "Maison.in5" with the
            ' search "mai" is listed as "Maison", cut at the last dot.
            If ConfFile.Contains("in5") Then
                If ConfFile.ToLower.Contains(Search.Text.ToLower) Or Search.Text = "" Then
                    IdentifiantList.Items.Add(ConfFile.Substring(0, LastPointLocation))
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' When the form becomes visible, the selection is remembered and the search reset, which
    ''' rebuilds the list. When it is hidden with nothing selected, the remembered entry is put
    ''' back; a Nothing item compares equal to "" in Visual Basic, so the check covers an empty
    ''' selection.
    ''' </summary>
    Public Sub RememberIdentifiant() Handles Me.VisibleChanged
        If Visible Then
            LastIdentifiant = IdentifiantList.SelectedItem
            Search.Text = ""
            Search.Select()
            PopulateIdentifiant()
        ElseIf IdentifiantList.SelectedItem = "" Then
            IdentifiantList.SelectedItem = LastIdentifiant
        End If

    End Sub

    ''' <summary>
    ''' The help stays visible only while the button is held down; the release handler below swaps
    ''' the image back and hides it.
    ''' </summary>
    Private Sub ShowTouchHelp_Click() Handles ShowTouchHelp.MouseDown
        ShowTouchHelp.BackgroundImage = My.Resources.touchhelp
        Form2.ShowHelp()
    End Sub
    Private Sub HideTouchHelp_Click() Handles ShowTouchHelp.MouseUp
        ShowTouchHelp.BackgroundImage = My.Resources.touchhelp_
        Form2.HideHelp()
    End Sub
    Private Sub Select_Another_Identifiant(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
