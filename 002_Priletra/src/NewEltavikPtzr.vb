Imports System.Net
Imports System.Threading
Imports System.Collections.Concurrent

''' <summary>
''' The PTZ and relay link to one camera, over the camera server's HTTP API (axis-cgi). Commands
''' are sent in order by one background thread, so a press never waits on the network.
''' </summary>
Public Class NewEltavikPtzr
    ''' <summary>
    ''' Connect raises this from a pool thread, posted to the caller's SynchronizationContext when
    ''' one exists; Disconnect raises it directly on the calling thread.
    ''' </summary>
    Public Event ConnectedChanged(ByVal Connected As Boolean)

    ''' <summary>
    ''' The local record of each relay's latched state, reset to False on every Connect and flipped
    ''' by RelaisInverse before its command is queued; the camera's state is not read back.
    ''' </summary>
    Public Relais1 As Boolean
    Public Relais2 As Boolean
    Private Endpoint As String
    Private Vx As String
    Private WebPort As String
    Private Login As String
    Private Pass As String
    ''' <summary>
    ''' The base speed for pan, tilt and zoom; Lent halves it with integer division, so 25 gives 12.
    ''' </summary>
    Private Speed As Integer = 25
    Private ReadOnly Commands As New BlockingCollection(Of String)
    ''' <summary>
    ''' Counts the commands added but not yet sent: Queue increments it before adding, and the
    ''' sender thread decrements it after each Send, whether that Send succeeded or not.
    ''' </summary>
    Private Pending As Integer
    ''' <summary>
    ''' Created by the first queued command, then kept for the object's life; it blocks on Commands
    ''' while the collection is empty.
    ''' </summary>
    Private Sender As Thread

    Public Sub SetSpeed(ByVal value As Integer)
        Speed = value
    End Sub

    ''' <summary>
    ''' Keeps the camera's link and raises ConnectedChanged(True) once its server answers, False
    ''' when it does not. With cutLight, the lighting is switched off on connect.
    ''' </summary>
    Public Sub Connect(ByVal Endpoint As String, ByVal SerialPort As String, ByVal Vx As String, ByVal WebPort As String, ByVal Protocol As String, ByVal Login As String, ByVal Pass As String, ByVal cutLight As Boolean, ByVal Relais As String)
        Me.Endpoint = Endpoint
        Me.Vx = Vx
        Me.WebPort = WebPort
        Me.Login = Login
        Me.Pass = Pass
        Relais1 = False
        Relais2 = False
        ' Captured on the calling thread so the probe's result can be posted back to it; without a
        ' context the event is raised on the pool thread.
        Dim ui As SynchronizationContext = SynchronizationContext.Current
        ' Built before the pool thread runs, so the probe uses the endpoint, port and camera set
        ' just above.
        Dim link As String = Url("com/ptz.cgi", "info=1")
        ThreadPool.QueueUserWorkItem(Sub(o)
                                         Dim ok As Boolean = Send(link)
                                         Dim report As SendOrPostCallback = Sub(x) RaiseEvent ConnectedChanged(ok)
                                         If ui Is Nothing Then report(Nothing) Else ui.Post(report, Nothing)
                                     End Sub)
        ' Goes through the command queue and does not wait for the probe, so it is queued whatever
        ' the probe later reports.
        If cutLight Then Ptz("auxiliary=eclairageoff")
    End Sub

    ''' <summary>
    ''' With SwitchOff, the camera is also switched off before the link is dropped: the switch-off,
    ''' after the commands queued before it, has been sent when this returns.
    ''' </summary>
    Public Sub Disconnect(ByVal SwitchOff As Boolean)
        If SwitchOff And Endpoint <> "" Then
            Ptz("auxiliary=arret")
            ' Returns only after the sender thread has sent every queued command, the switch-off
            ' included.
            SpinWait.SpinUntil(Function() Pending = 0)
        End If
        ' With an empty Endpoint, Queue ignores every later command until Connect sets a new one.
        Endpoint = ""
        RaiseEvent ConnectedChanged(False)
    End Sub

    Private Function Url(ByVal cgi As String, ByVal query As String) As String
        ' The camera number always comes first as camera=Vx, then the given query after an
        ' ampersand, for example camera=1&info=1.
        Return "http://" & Endpoint & ":" & WebPort & "/axis-cgi/" & cgi & "?camera=" & Vx & "&" & query
    End Function

    Private Function Send(ByVal address As String) As Boolean
        Try
            Dim wc As New WebClient
            wc.Credentials = New NetworkCredential(Login, Pass)
            ' Any failure, such as a network error, an error status or refused credentials, is
            ' caught and gives False; the response text is discarded.
            wc.DownloadString(address)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub Queue(ByVal cgi As String, ByVal query As String)
        If Endpoint = "" Then Exit Sub
        ' Incremented before the add, so Pending is never zero while a command sits in the
        ' collection.
        Interlocked.Increment(Pending)
        Commands.Add(Url(cgi, query))
        If Sender Is Nothing Then
            Sender = New Thread(Sub()
                                    ' Blocks while the collection is empty and sends the commands
                                    ' one at a time, in the order they were added.
                                    For Each c As String In Commands.GetConsumingEnumerable
                                        Send(c)
                                        Interlocked.Decrement(Pending)
                                    Next
                                End Sub)
            Sender.IsBackground = True
            Sender.Start()
        End If
    End Sub

    Private Sub Ptz(ByVal query As String)
        Queue("com/ptz.cgi", query)
    End Sub

    Private Sub Move(ByVal pan As Integer, ByVal tilt As Integer, Optional ByVal Lent As Boolean = False)
        ' Speed 25 up-left gives continuouspantiltmove=-25,25; with Lent, an upward move gives
        ' 0,12.
        Dim s As Integer = If(Lent, Speed \ 2, Speed)
        Ptz("continuouspantiltmove=" & pan * s & "," & tilt * s)
    End Sub

    Public Sub HautStart(ByVal Lent As Boolean)
        Move(0, 1, Lent)
    End Sub
    Public Sub BasStart(ByVal Lent As Boolean)
        Move(0, -1, Lent)
    End Sub
    Public Sub GaucheStart(ByVal Lent As Boolean)
        Move(-1, 0, Lent)
    End Sub
    Public Sub DroiteStart(ByVal Lent As Boolean)
        Move(1, 0, Lent)
    End Sub
    Public Sub HautGaucheStart()
        Move(-1, 1)
    End Sub
    Public Sub HautDroiteStart()
        Move(1, 1)
    End Sub
    Public Sub BasGaucheStart()
        Move(-1, -1)
    End Sub
    Public Sub BasDroiteStart()
        Move(1, -1)
    End Sub
    ''' <summary>
    ''' Every stop sends the same zero move, so any one of them halts both pan and tilt.
    ''' </summary>
    Public Sub HautStop()
        Move(0, 0)
    End Sub
    Public Sub BasStop()
        Move(0, 0)
    End Sub
    Public Sub GaucheStop()
        Move(0, 0)
    End Sub
    Public Sub DroiteStop()
        Move(0, 0)
    End Sub
    Public Sub HautGaucheStop()
        Move(0, 0)
    End Sub
    Public Sub HautDroiteStop()
        Move(0, 0)
    End Sub
    Public Sub BasGaucheStop()
        Move(0, 0)
    End Sub
    Public Sub BasDroiteStop()
        Move(0, 0)
    End Sub

    Public Sub ZoomPlusStart()
        Ptz("continuouszoommove=" & Speed)
    End Sub
    Public Sub ZoomMoinsStart()
        ' A negative value zooms out; either stop sends 0, which halts the zoom in both
        ' directions.
        Ptz("continuouszoommove=" & -Speed)
    End Sub
    Public Sub ZoomPlusStop()
        Ptz("continuouszoommove=0")
    End Sub
    Public Sub ZoomMoinsStop()
        Ptz("continuouszoommove=0")
    End Sub

    Public Sub RailGauche()
        Ptz("auxiliary=railgauche")
    End Sub
    Public Sub RailDroite()
        Ptz("auxiliary=raildroite")
    End Sub
    Public Sub RailStop()
        Ptz("auxiliary=railstop")
    End Sub
    Public Sub Eclairage()
        Ptz("auxiliary=eclairage")
    End Sub
    Public Sub ModeAuto()
        Ptz("auxiliary=auto")
    End Sub

    Public Sub GotoPreset(ByVal Nr As Integer)
        Ptz("gotoserverpresetno=" & Nr)
    End Sub

    ''' <summary>
    ''' Switches a latching relay ("relais") to its other state: "/" is active, "\" inactive.
    ''' </summary>
    Public Sub RelaisInverse(ByVal Nr As Integer)
        ' Any Nr other than 1 toggles relay 2.
        If Nr = 1 Then
            Relais1 = Not Relais1
            ' The flag is flipped before queuing, so two quick presses queue "/" and then "\" in
            ' that order.
            Queue("io/port.cgi", "action=1:" & If(Relais1, "/", "\"))
        Else
            Relais2 = Not Relais2
            Queue("io/port.cgi", "action=2:" & If(Relais2, "/", "\"))
        End If
    End Sub

    ''' <summary>
    ''' A push button ("poussoir", "cornactiv"): the relay is active for 500 ms, then released.
    ''' </summary>
    Public Sub RelaisPulse(ByVal Nr As Integer)
        ' Nr 2 gives action=2:/500\, one request that activates the relay and releases it after
        ' 500 ms; the Relais flags are left unchanged.
        Queue("io/port.cgi", "action=" & Nr & ":/500\")
    End Sub
End Class
