' Loads a camera configuration into this form and wires touch input to its controls. The
' constructor sends touch-down events on each button to the same handlers as mouse-down, so both
' kinds of input share one code path. LoadConf reads an INI-style .in5 file through ReadConf and
' fills the per-camera arrays, one numbered section per camera. It then builds one clickable
' thumbnail per camera inside CamContainer and centres that strip. Finally it restarts
' BackCamChecker, which must not be busy when RunWorkerAsync is called.
Imports System.Net
Imports System.Threading
Imports System.Text
Imports System.Net.Sockets
Imports System.IO
Imports System.ComponentModel
Imports System.Net.Mail
Imports AxAXISMEDIACONTROLLib
Imports System.Threading.Thread
Imports System.IO.File

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents ptz As New NewEltavikPtzr
    Public WithEvents ptzpip As New NewEltavikPtzr
    Public WithEvents ptzmenu As New Presets
    Public WithEvents ptzmenupip As New Presets

#Region "Controls"
#End Region

#Region "MultiTouch"

#End Region

#Region "Public Variables"
    ''' <summary>
    ''' Parallel arrays indexed by camera number, 0 to 128. LoadConf fills them from index 1 and
    ''' stops before 128, so index 0 is left untouched by it.
    ''' </summary>
    Public Nom(128) As String
    Public MacAdress(128) As String
    Public Relais(128) As String
    Public Type(128) As String
    Public Camname(128) As String
    Public Ip(128) As String
    Public Dns(128) As String
    Public WebPort(128) As String
    Public SerialPort(128) As String
    Public RtpPort(128) As String
    Public Vx(128) As String
    Public Quality(128) As String
    Public Endpoint(128) As String
    Public Lan(128) As Boolean
    ''' <summary>
    ''' Defaults to the camera's own index when the config entry is absent or not numeric.
    ''' </summary>
    Public SoundFromNr(128) As Integer
    Public CanSound As Boolean = True
    Public WithEvents SoundTimer As New System.Windows.Forms.Timer
    Dim WithEvents presetblinktimer As New System.Windows.Forms.Timer

    Public Flipped As Boolean = False
    Public CanMove As Boolean = True
    Public WithEvents VideoSettingsTimer As New System.Windows.Forms.Timer
    Public RatioLock As String = "43"
    Public WithEvents BackCamChecker As New BackgroundWorker
    Private WithEvents CamStatus As New CamStatusEvents
    Public WithEvents TimerAutoCon As New System.Windows.Forms.Timer
    Public AutoNow As Boolean = False
    Public WithEvents RecBlink As New System.Windows.Forms.Timer
#End Region

    Public Sub New()
        InitializeComponent()
        ' Touch handlers are created only when the digitizer reports multitouch support; otherwise
        ' the buttons answer to their mouse events alone.
        If Windows7.Multitouch.Handler.DigitizerCapabilities.IsMultiTouchReady Then
            HautGaucheBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(HautGaucheBtn)
            AddHandler HautGaucheBtn_TouchHandler.TouchDown, AddressOf HautGaucheBtn_MouseDown
            HautDroiteBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(HautDroiteBtn)
            AddHandler HautDroiteBtn_TouchHandler.TouchDown, AddressOf HautDroiteBtn_MouseDown
            BasDroiteBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(BasDroiteBtn)
            AddHandler BasDroiteBtn_TouchHandler.TouchDown, AddressOf BasDroiteBtn_MouseDown
            BasGaucheBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(BasGaucheBtn)
            AddHandler BasGaucheBtn_TouchHandler.TouchDown, AddressOf BasGaucheBtn_MouseDown
            HautBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(HautBtn)
            AddHandler HautBtn_TouchHandler.TouchDown, AddressOf HautBtn_MouseDown
            GaucheBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(GaucheBtn)
            AddHandler GaucheBtn_TouchHandler.TouchDown, AddressOf GaucheBtn_MouseDown
            BasBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(BasBtn)
            AddHandler BasBtn_TouchHandler.TouchDown, AddressOf BasBtn_MouseDown
            DroiteBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(DroiteBtn)
            AddHandler DroiteBtn_TouchHandler.TouchDown, AddressOf DroiteBtn_MouseDown
            ParlerBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(ParlerBtn)
            AddHandler ParlerBtn_TouchHandler.TouchDown, AddressOf ParlerBtn_MD
            ZmoinsBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(ZmoinsBtn)
            AddHandler ZmoinsBtn_TouchHandler.TouchDown, AddressOf ZmoinsBtn_MouseDown
            ZplusBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(ZplusBtn)
            AddHandler ZplusBtn_TouchHandler.TouchDown, AddressOf ZplusBtn_MouseDown
            AutoBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(AutoBtn)
            AddHandler AutoBtn_TouchHandler.TouchDown, AddressOf autoBtn_MouseDown
            ampouleBtn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(AmpouleBtn)
            AddHandler ampouleBtn_TouchHandler.TouchDown, AddressOf ampouleBtn_MouseDown
            Relais1Btn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Relais1Btn)
            AddHandler Relais1Btn_TouchHandler.TouchDown, AddressOf relais1Btn_MouseDown
            Relais2Btn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Relais2Btn)
            AddHandler Relais2Btn_TouchHandler.TouchDown, AddressOf relais2Btn_MouseDown
            Flip_Btn_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Flip_Btn)
            AddHandler Flip_Btn_TouchHandler.TouchDown, AddressOf Flip_Btn_MD
            IdentifiantProgress_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(IdentifiantProgress)
            AddHandler IdentifiantProgress_TouchHandler.TouchDown, AddressOf IdentifiantProgress_MouseDown
            Perf_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Perf)
            AddHandler Perf_TouchHandler.TouchDown, AddressOf Perf_MD
            Qual_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Qual)
            AddHandler Qual_TouchHandler.TouchDown, AddressOf Qual_MD
            Sound_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Sound)
            AddHandler Sound_TouchHandler.TouchDown, AddressOf SoundMD
            PlayVid_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(PlayVid)
            AddHandler PlayVid_TouchHandler.TouchDown, AddressOf PlayVid_MD
            RecVid_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(RecVid)
            AddHandler RecVid_TouchHandler.TouchDown, AddressOf RecVid_MD
            Photo_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(Photo)
            AddHandler Photo_TouchHandler.TouchDown, AddressOf Photo_MD
            TouchHelp_TouchHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.TouchHandler)(ShowTouchHelp)
            AddHandler TouchHelp_TouchHandler.TouchDown, AddressOf ShowTouchHelp_Click
        End If
    End Sub

#Region "ReadWriteConfig"
    ''' <summary>
    ''' A key that is missing returns the default text "nothing", which LoadConf uses as its
    ''' end-of-cameras marker. Values are read into a 32768-character buffer, and longer values are
    ''' truncated to fit it.
    ''' </summary>
    Function ReadConf(Entete As String, Variable As String, File As String) As String
        Dim ret As String = "nothing"
        Dim temp As New StringBuilder(32768)
        GetPrivateProfileString(Entete, Variable, ret, temp, 32768, File)
        Return temp.ToString
    End Function

    ''' <summary>
    ''' Returns the success flag reported by the profile-writing call.
    ''' </summary>
    Function WriteConf(Section As String, Cle As String, Valeur As String, File As String) As Boolean
        Return WritePrivateProfileString(Section, Cle, Valeur, File)
    End Function
#End Region

    ''' <summary>
    ''' Resets the credentials so that a failed or partial reload does not keep the previous file's
    ''' values.
    ''' </summary>
    Public Sub ClearStringArrays()
        Login = Nothing
        Pass = Nothing
    End Sub

#Region "Connect TV"

    Public Sub LoadConf(file As String)
        ' CancelAsync only requests cancellation, and the worker may still be running afterwards,
        ' which is why the wait loop further down is needed.
        BackCamChecker.CancelAsync()
        CamContainer.Controls.Clear()
        ' For example, a file argument of "site" resolves to StartupPath\Confs\site.in5.
        Dim s = System.Windows.Forms.Application.StartupPath & "\Confs\" & file & ".in5"
        ' The licence entry, once decrypted, must equal the decrypted login followed by "Lansato5".
        ' Otherwise nothing is loaded and the thumbnail strip stays empty.
        If Crypto.Decrypt(ReadConf("LICENCES", "Lansato5", s)) = Crypto.Decrypt(ReadConf("GENERAL", "Login", s)) & "Lansato5" Then

            ClearStringArrays()
            Dim i As Integer = 1
            ' Cameras must be numbered contiguously from section 1. The first missing Nom ends the
            ' loop, and index 128 ends it regardless. When the loop ends, i is one more than the
            ' number of cameras loaded.
            While i <> 128 And ReadConf(i.ToString, "Nom", s) <> "nothing"
                Nom(i) = ReadConf(i.ToString, "Nom", s)
                ' Login and Pass come from the GENERAL section, so every iteration assigns the
                ' same values.
                Login = Crypto.Decrypt(ReadConf("GENERAL", "Login", s))
                Pass = Crypto.Decrypt(ReadConf("GENERAL", "Pass", s))
                ' Removes dashes, uppercases and keeps the first 12 characters, e.g.
                ' "00-40-8c-12-34-56" becomes "00408C123456". Text shorter than 12 characters
                ' after the dashes are removed makes Substring throw, and nothing in this method
                ' catches that.
                MacAdress(i) = Crypto.Decrypt(ReadConf(i.ToString, "Mac", s)).Replace("-", "").ToUpper.Substring(0, 12)

                Ip(i) = ReadConf(i.ToString, "Ip", s)
                Dns(i) = ReadConf(i.ToString, "Dns", s)
                SerialPort(i) = ReadConf(i.ToString, "SerialPort", s)
                WebPort(i) = ReadConf(i.ToString, "WebPort", s)
                RtpPort(i) = ReadConf(i.ToString, "RtpPort", s)
                Vx(i) = ReadConf(i.ToString, "Vx", s)
                Relais(i) = ReadConf(i.ToString, "Relais", s)
                Type(i) = ReadConf(i.ToString, "Type", s)

                Try
                    ' CInt throws on "nothing" or on non-numeric text, and the Catch then
                    ' substitutes the camera's own index.
                    SoundFromNr(i) = CInt(ReadConf(i.ToString, "SoundFromNr", s))
                Catch ex As Exception
                    SoundFromNr(i) = i
                End Try

                Dim PicBox As New PictureBox
                ' The control's name carries the camera number, which gives the shared mouse
                ' handlers a way to tell thumbnails apart.
                PicBox.Name = i.ToString
                PicBox.BackColor = Color.Transparent
                PicBox.Size = New Size(73, 60)
                ' Thumbnails are 73 pixels wide and laid out left to right: camera 1 sits at x=0
                ' and camera 3 at x=146.
                PicBox.Location = New Point(73 * i - 73, 0)
                PicBox.Margin = New Padding(0)
                CamContainer.Controls.Add(PicBox)
                AddHandler PicBox.MouseDown, AddressOf CamMd
                AddHandler PicBox.MouseUp, AddressOf CamMu
                AddHandler PicBox.MouseHover, AddressOf CamMouseHover
                PicBox.BackgroundImage = BuildCamPic(Type(i), Nom(i), i.ToString, False, False, False)
                i += 1
            End While

            '-------------------------   CENTRAGE  --------------------------------------------

            If i = 2 Then
                ' The container is sized from i, which is the camera count plus one. One camera
                ' (i=2) gives a 73-pixel strip offset by 73. Two cameras (i=3) give 219 pixels
                ' offset by 36. Four cameras (i=5) give 365 pixels at x=0. With no cameras (i=1),
                ' the Else branch sets the width to 73.
                CamContainer.Width = 73
                CamContainer.Location = New Point(73, 0)
            ElseIf i = 3 Then
                CamContainer.Width = i * 73
                CamContainer.Location = New Point(36, 0)
            Else
                CamContainer.Width = i * 73
                CamContainer.Location = New Point(0, 0)
            End If

            ' RunWorkerAsync throws if the worker is still busy, so this loop waits for the
            ' cancelled run to finish. DoEvents keeps the UI thread pumping messages in the
            ' meantime, so the worker's completion notification can be delivered.
            While BackCamChecker.IsBusy
                Thread.Sleep(50)
                Application.DoEvents()
            End While
            BackCamChecker.RunWorkerAsync()
        Else
            ' Reached when the licence check fails. At this point the thumbnails have already been
            ' cleared and the arrays are left unchanged.
            MsgBox("Aucune Licence pour Lansato 6 dans cet identifiant.")
        End If
    End Sub
#End Region
End Class
