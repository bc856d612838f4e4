' Stand-in for the Axis Media Control (an ActiveX video player: a renderer, not rebuilt here).
' A plain control with the members the console calls: Play opens a TCP connection to the media
' URL's host and port and reports the stream statuses the console follows (19, 65555, 66579,
' then 1027, or 1 when the connection fails); Stop closes it (1). Photos and recordings are
' written as files; audio start requests the audio URLs from the camera.
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace AxAXISMEDIACONTROLLib

    Public Class _IAxisMediaControlEvents_OnStatusChangeEvent
        Public theNewStatus As Integer
        Public theOldStatus As Integer
        Public Sub New(ByVal theNewStatus As Integer, ByVal theOldStatus As Integer)
            Me.theNewStatus = theNewStatus
            Me.theOldStatus = theOldStatus
        End Sub
    End Class

    Public Delegate Sub _IAxisMediaControlEvents_OnStatusChangeEventHandler(ByVal sender As Object, ByVal e As _IAxisMediaControlEvents_OnStatusChangeEvent)

    Public Class AxAxisMediaControl
        Inherits Control
        Implements ISupportInitialize

        Public Event OnStatusChange As _IAxisMediaControlEvents_OnStatusChangeEventHandler

        Private _MediaURL As String = ""
        Private _Status As Integer = 1
        Private Stream As TcpClient
        Private Record As IO.FileStream

        Public Property AutoStart As Boolean
        Public Property MediaUsername As String
        Public Property MediaPassword As String
        Public Property OcxState As AxHost.State
        Public Property Popups As Integer
        Public Property H264VideoRenderer As Integer
        Public Property H264VideoDecodingMode As Integer
        Public Property MPEG4VideoDecodingMode As Integer
        Public Property EnableRecording As Integer
        ''' <summary>
        ''' Volume and Mute are only stored, and no sound is played here.
        ''' </summary>
        Public Property Volume As Integer
        Public Property Mute As Boolean
        Public Property AudioConfigURL As String
        Public Property AudioReceiveURL As String
        Public Property AudioTransmitURL As String
        Public Property AudioTransmitMute As Boolean
        Public Property AudioTransmitVolume As Integer

        Public ReadOnly Property Status As Integer
            Get
                Return _Status
            End Get
        End Property

        Public Property MediaURL As String
            Get
                Return _MediaURL
            End Get
            Set(ByVal value As String)
                _MediaURL = value
                If AutoStart Then Play()
            End Set
        End Property

        Private Sub SetStatus(ByVal value As Integer)
            Dim old As Integer = _Status
            _Status = value
            RaiseEvent OnStatusChange(Me, New _IAxisMediaControlEvents_OnStatusChangeEvent(value, old))
        End Sub

        Public Sub Play()
            CloseStream()
            Dim url As New Uri(_MediaURL)
            Dim ui As SynchronizationContext = SynchronizationContext.Current
            Dim client As New TcpClient
            Stream = client
            SetStatus(19)
            Dim t As New Thread(Sub()
                                    Dim ok As Boolean
                                    Try
                                        ' Only a TCP connection is made here, and no RTSP or video
                                        ' data is exchanged, whereas the Axis control renders the
                                        ' stream.
                                        client.Connect(url.Host, If(url.Port > 0, url.Port, 554))
                                        ok = True
                                    Catch ex As Exception
                                    End Try
                                    Dim report As SendOrPostCallback = Sub(o)
                                                                           If Stream IsNot client Then Exit Sub
                                                                           If ok Then
                                                                               SetStatus(65555)
                                                                               SetStatus(66579)
                                                                               SetStatus(1027)
                                                                           Else
                                                                               Stream = Nothing
                                                                               SetStatus(1)
                                                                           End If
                                                                       End Sub
                                    If ui Is Nothing Then report(Nothing) Else ui.Post(report, Nothing)
                                End Sub)
            t.IsBackground = True
            t.Start()
        End Sub

        Private Sub CloseStream()
            If Stream IsNot Nothing Then Stream.Close()
            Stream = Nothing
        End Sub

        Public Sub [Stop]()
            CloseStream()
            StopRecord()
            SetStatus(1)
        End Sub

        Public Sub SaveCurrentImage(ByVal theOptions As Integer, ByVal theFileName As String)
            ' theOptions is ignored, and the JPEG is a blank bitmap the size of the control (at
            ' least 1×1), where the Axis control saves the frame on screen.
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1)), file As New IO.FileStream(theFileName, IO.FileMode.Create)
                bmp.Save(file, Imaging.ImageFormat.Jpeg)
            End Using
        End Sub

        Public Sub StartRecord(ByVal theFile As String)
            StopRecord()
            ' This only creates an empty file, and nothing is ever written to it, unlike the Axis
            ' control's recording.
            Record = New IO.FileStream(theFile, IO.FileMode.Create)
        End Sub

        Public Sub StopRecord()
            If Record IsNot Nothing Then Record.Close()
            Record = Nothing
        End Sub

        Private Sub Request(ByVal url As String, ByVal method As String)
            If String.IsNullOrEmpty(url) Then Exit Sub
            Dim user As String = MediaUsername, pass As String = MediaPassword
            ThreadPool.QueueUserWorkItem(Sub(o)
                                             Try
                                                 Dim wc As New WebClient
                                                 wc.Credentials = New NetworkCredential(user, pass)
                                                 If method = "POST" Then wc.UploadData(url, New Byte() {}) Else wc.DownloadData(url)
                                             Catch ex As Exception
                                             End Try
                                         End Sub)
        End Sub

        Public Sub AudioReceiveStart()
            Request(AudioConfigURL, "GET")
            Request(AudioReceiveURL, "GET")
        End Sub

        ''' <summary>
        ''' This is empty in the stub, as is AudioTransmitStop, whereas the Axis control stops its
        ''' audio there.
        ''' </summary>
        Public Sub AudioReceiveStop()
        End Sub

        Public Sub AudioTransmitStart()
            Request(AudioTransmitURL, "POST")
        End Sub

        Public Sub AudioTransmitStop()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' The player is made at the end of the designer's set-up, as an ActiveX host makes its
        ' control, so it counts as created while its container is still hidden.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            CreateHandle()
        End Sub

        Public Shadows ReadOnly Property Created As Boolean
            Get
                Return IsHandleCreated
            End Get
        End Property
    End Class

End Namespace
