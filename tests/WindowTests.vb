Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Priletra

''' <summary>The console's window jobs and tools, through Form1 as the program shows it.</summary>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' The console's main form, shown afresh by the constructor for each test and closed by
    ''' Dispose.
    ''' </summary>
    Private ReadOnly F As Form1

    ''' <summary>
    ''' Starts each test from a reset state with one conf, named Site. StartWithConfs answers the
    ''' licence box that its selection raises.
    ''' </summary>
    Public Sub New()
        Reset()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Site"))
        F = StartWithConfs()
    End Sub

    ''' <summary>
    ''' Closes every window, so the next test's Reset and start find none open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseConsole()
    End Sub

    ''' <summary>
    ''' Calls the form's key handlers directly, down and then up, each as its own call on the UI
    ''' thread.
    ''' </summary>
    Private Sub Key(ByVal k As Keys)
        Run(Sub() F.MeKeyDown(F, New KeyEventArgs(k)))
        Run(Sub() F.MeKeyUp(F, New KeyEventArgs(k)))
    End Sub

    ''' <summary>
    ''' Bracketed because Call is a keyword. Passes the handler name and arguments to CameraSet.Call
    ''' on the UI thread.
    ''' </summary>
    Private Sub [Call](ByVal name As String, ParamArray args() As Object)
        Run(Sub() CameraSet.Call(F, name, args))
    End Sub

    <Fact>
    Public Sub SpaceAndEscapeToggleFullScreen()
        ' Space makes the window borderless and as wide as the screen.
        Key(Keys.Space)
        ' The window manager here makes the window as wide as the screen.
        Assert.True(WaitFor(Function() F.FormBorderStyle = FormBorderStyle.None And F.Width >= Screen.PrimaryScreen.Bounds.Width))
        ' The first Escape restores a sizable, normal window. The second one, below, must change
        ' nothing, since the window is no longer full screen.
        Key(Keys.Escape)
        Assert.True(WaitFor(Function() F.FormBorderStyle = FormBorderStyle.Sizable And F.WindowState = FormWindowState.Normal))
        Key(Keys.Escape)
        Assert.Equal(FormBorderStyle.Sizable, Run(Function() F.FormBorderStyle))
        ' The MouseEventArgs arguments are button, clicks, x, y and delta. With the pointer at x
        ' 30, y 2 this handler enters full screen, while at x 2, y 30 in the controller test it
        ' brings the column back.
        [Call]("MaximizeButton_MU", F.MaximizeButton, New MouseEventArgs(MouseButtons.Left, 1, 30, 2, 0))
        Assert.True(WaitFor(Function() F.FormBorderStyle = FormBorderStyle.None))
    End Sub

    <Fact>
    Public Sub TheControllerColumnHidesAndReturns()
        ' The width before the column hides, so the shrink can be measured.
        Dim width As Integer = Run(Function() F.Width)
        ' Hiding sets column 1 to 0 and the minimum size to 578 by 500. The window then narrows by
        ' the column's 255, within 16 pixels for the window manager.
        [Call]("OpenCloseController_Mouseup")
        Run(Sub()
                Assert.Equal(0, F.MainTableLayoutPanel.ColumnStyles(1).Width)
                Assert.Equal(New Size(578, 500), F.MinimumSize)
            End Sub)
        Assert.True(WaitFor(Function() Math.Abs(F.Width - (width - 255)) < 16))
        ' Restores the column to 255 and the minimum width to 833, which is 578 + 255.
        [Call]("MaximizeButton_MU", F.MaximizeButton, New MouseEventArgs(MouseButtons.Left, 1, 2, 30, 0))
        Run(Sub()
                Assert.Equal(255, F.MainTableLayoutPanel.ColumnStyles(1).Width)
                Assert.Equal(New Size(833, 500), F.MinimumSize)
            End Sub)
    End Sub

    <Fact>
    Public Sub RatioLockCyclesAndSetsTheHeight()
        ' The window manager may still adjust the width by a few pixels: the heights follow it.
        Run(Sub() F.Width = 860)
        ' For example, width 860 gives (860 - 255) / 1.265 + 27, which is about 505.3, so CInt
        ' gives a height of 505. The test uses the actual width because the window manager may
        ' change it.
        Assert.True(WaitFor(Function() F.Height = CInt((F.Width - 255) / 1.265 + 27)))
        Dim w As Integer = Run(Function() F.Width)
        ' The first press sets RatioLock to "169" and widens the window about 1.485 times. From
        ' 860 that is about 1277 wide, and the height becomes (1277 - 255) / 1.75 + 27 = 611.
        [Call]("RatioLock_MU")
        Assert.Equal("169", Run(Function() F.RatioLock))
        Assert.True(WaitFor(Function() Math.Abs(F.Width - w * 1.485) < 16 And F.Height = CInt((F.Width - 255) / 1.75 + 27)), Run(Function() w & " " & F.Size.ToString))
        ' The presses cycle "169", then "False", then "43". Only with the lock off does a height
        ' that is set directly stay.
        [Call]("RatioLock_MU")
        Assert.Equal("False", Run(Function() F.RatioLock))
        ' Unlocked, a height set stays: set once the window manager has answered the last resize.
        Threading.Thread.Sleep(500)
        Run(Sub() F.Height = 600)
        Assert.True(WaitFor(Function() F.Height = 600))
        [Call]("RatioLock_MU")
        Assert.Equal("43", Run(Function() F.RatioLock))
    End Sub

    <Fact>
    Public Sub TheStripSlidesOneThumbnailAStepWithinItsLimits()
        ' Six thumbnails 73 wide, at x 0 to 365, in a container 511 wide (7 × 73) placed at the
        ' left edge.
        Run(Sub()
                For i As Integer = 1 To 6
                    F.CamContainer.Controls.Add(New PictureBox With {.Name = i.ToString, .Size = New Size(73, 60), .Location = New Point(73 * i - 73, 0)})
                Next
                F.CamContainer.Width = 7 * 73
                F.CamContainer.Location = New Point(0, 0)
            End Sub)
        Dim xs As New List(Of Integer)
        ' Each right step moves the container 73 left: -73, -146, -219. The fourth click leaves it
        ' at -219, its lowest position here.
        For i As Integer = 1 To 4
            [Call]("SlideRight_Click")
            xs.Add(Run(Function() F.CamContainer.Location.X))
        Next
        Assert.Equal({-73, -146, -219, -219}, xs.ToArray)
        ' A positive wheel delta of 120 moves one step back to the right, from -219 to -146.
        [Call]("CamContainer_MouseWheel", F.CamContainer, New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
        Assert.Equal(-146, Run(Function() F.CamContainer.Location.X))
        ' Three left steps go -146, -73, 0, and then stay at 0, the upper limit.
        [Call]("SlideLeft_Click")
        [Call]("SlideLeft_Click")
        [Call]("SlideLeft_Click")
        Assert.Equal(0, Run(Function() F.CamContainer.Location.X))
    End Sub

    <Fact>
    Public Sub TouchHelpShowsOnTheOverlayWhilePressed()
        ' The overlay is Form2's default instance, fetched on the UI thread that owns it.
        Dim overlay As Form2 = Run(Function() Priletra.My.MyProject.Forms.Form2)
        [Call]("ShowTouchHelp_Click")
        Run(Sub()
                ' The third argument is the precision: the opacity is compared to two decimal
                ' places.
                Assert.Equal(0.5, overlay.Opacity, 2)
                Assert.NotNull(overlay.Haut.BackgroundImage)
            End Sub)
        [Call]("HideTouchHelp_Click")
        Run(Sub()
                Assert.Equal(0.01, overlay.Opacity, 2)
                Assert.Null(overlay.Haut.BackgroundImage)
            End Sub)
    End Sub

    <Fact>
    Public Sub APressOnTheVideoAreaDragsTheWindow()
        Dim start As Point = Run(Function() F.Location)
        ' The grab point is 100,100 inside the video panel, turned into screen coordinates for
        ' xdotool.
        Dim grab As Point = Run(Function() F.VideoPanel.PointToScreen(New Point(100, 100)))
        ' xdotool presses the real pointer button on the X display, so the drag sees a real button
        ' held down.
        Xdotool("mousemove", grab.X, grab.Y, "mousedown", 1)
        Threading.Thread.Sleep(300)
        ' Posted, so the test thread stays free to move and release the pointer while the handler
        ' runs.
        Post(Sub() CameraSet.Call(F, "DragWindow"))
        Threading.Thread.Sleep(300)
        Xdotool("mousemove", grab.X + 40, grab.Y + 25)
        Threading.Thread.Sleep(300)
        Xdotool("mouseup", 1)
        ' The window must move by exactly the pointer's offset of 40 by 25. The failure message
        ' shows the start and end points.
        Assert.True(WaitFor(Function() F.Location = New Point(start.X + 40, start.Y + 25)), Run(Function() start.ToString & " -> " & F.Location.ToString))
    End Sub

    <Fact>
    Public Sub TheConfigurationDialogSetsAndKeepsTheWindowColour()
        ' Posted because the menu opens the Config dialog as a modal box. Opened then waits for it
        ' to appear.
        Post(Sub() F.ConfigurationMenu.PerformClick())
        Dim dialog As Config = Opened(Function(x) TypeOf x Is Config)
        Assert.NotNull(dialog)
        Run(Sub()
                ' Auto colour is on at start. Turning it off sets the back colour to E9E9E9 and
                ' enables the colour button.
                Assert.True(dialog.AutoColor.Checked)
                dialog.AutoColor.Checked = False
                Assert.Equal(Color.FromArgb(&HFFE9E9E9).ToArgb, F.BackColor.ToArgb)
                Assert.True(dialog.ChgColoBtn.Enabled)
            End Sub)
        Post(Sub() dialog.ChgColoBtn.PerformClick())
        Dim box As Form = Opened(Function(x) x.GetType.Name = "DialogForm")
        Assert.NotNull(box)
        ' The shown box holds the ColorDialog that opened it in its owner field, read through
        ' reflection.
        Dim colours As ColorDialog = CType(box.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), ColorDialog)
        Run(Sub()
                ' Sets the chosen colour in the dialog's panel and calls its OK handler, as a
                ' click on OK would.
                CType(GetType(ColorDialog).GetField("selectedColorPanel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(colours), Panel).BackColor = Color.FromArgb(255, 10, 20, 30)
                GetType(ColorDialog).GetMethod("OnClickOkButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(colours, {Nothing, EventArgs.Empty})
            End Sub)
        Assert.True(WaitFor(Function() F.BackColor.ToArgb = Color.FromArgb(255, 10, 20, 30).ToArgb))
        ' The registry value is the colour's ARGB integer written as decimal text.
        Assert.Equal(CStr(Color.FromArgb(255, 10, 20, 30).ToArgb), Run(Function() F.LoadReg("WindowColor", "")))
        ' Closes and restarts the console; the colour must come back from the registry at start.
        ' Dispose later closes this second window too.
        CloseConsole()
        Dim again As Form1 = StartWithConfs()
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, Run(Function() again.BackColor.ToArgb))
    End Sub

    <Fact>
    Public Sub DiagnosticsListsTheAddressesThatAnswer()
        ' Only inside the test run's own network namespace, where these addresses are this machine's.
        Dim listeners As New List(Of TcpListener)
        ' Each listener answers on port 80, so the diagnostics sees those addresses as present.
        ' The expected lines list their last numbers.
        For Each a In {"192.168.1.1", "192.168.1.117", "192.168.1.118", "192.168.1.161"}
            Dim l As New TcpListener(IPAddress.Parse(a), 80)
            l.Start()
            listeners.Add(l)
        Next
        Try
            ' Sets the form's TimeOut to 3000 before the diagnostics starts.
            Run(Sub() F.TimeOut = 3000)
            Post(Sub() F.DiagnosticsToolStripMenuItem.PerformClick())
            Dim d As Diagnostic = Nothing
            Assert.True(WaitFor(Function()
                                    ' Polled for up to 60 seconds. The Reload button reading
                                    ' "Recommencer" is taken as the end of the run.
                                    d = OpenForms().OfType(Of Diagnostic).FirstOrDefault
                                    Return d IsNot Nothing AndAlso d.Reload.Text = "Recommencer"
                                End Function, 60))
            Dim lines() As String = Run(Function() d.ListDiag.Items.Cast(Of String).ToArray)
            Assert.True(lines.Contains("Routeur visible: OUI"), String.Join("|", lines))
            Assert.Contains("Connection Internet visible: NON", lines)
            Assert.Contains("Bornes Wifi AP EXT Visibles: 117,118.", lines)
            Assert.Contains("Bornes Wifi CL EXT Visibles: Aucune", lines)
            Assert.Contains("Bornes Wifi AP INT Visibles: 161.", lines)
            Assert.Equal(24, Run(Function() d.DiagProgress.Value))
            Run(Sub() d.Quitter.PerformClick())
        Finally
            ' Stopped in Finally, so port 80 is free again for later runs.
            For Each l In listeners
                l.Stop()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TheUpdateMenuStartsTheUpdaterBesideTheConsoleAndCloses()
        File.WriteAllText(Path.Combine(VendorFolder, "version.txt"), "9.9.9.9")
        ' The process ids seen before the click, so the new updater can be picked out by its
        ' command line in /proc.
        Dim before As Integer() = Process.GetProcesses.Select(Function(p) p.Id).ToArray
        Run(Sub() F.MiseAJourLansato5Menu.PerformClick())
        Dim updater As Process = Nothing
        Assert.True(WaitFor(Function()
                                updater = Process.GetProcesses.FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("Lansato5Updater.exe"))
                                Return updater IsNot Nothing
                            End Function))
        ' Starting the updater disposes the console's form.
        Assert.True(Run(Function() F.IsDisposed))
        ' Gives the updater's window time to come up and read its version before the pixels are
        ' compared.
        Threading.Thread.Sleep(4000)
        Try
            Assert.False(updater.HasExited)
            ' Its window shows what the same window shown here, away from it, shows: the installed version.
            Dim here As Lansato4Updater.Form1 = Run(Function()
                                                        ' A second updater form in this process, placed at
                                                        ' 600,600 so it does not cover the other one.
                                                        Dim u As Lansato4Updater.Form1 = Lansato4Updater.My.MyProject.Forms.Form1
                                                        u.Show()
                                                        u.Location = New Point(600, 600)
                                                        Return u
                                                    End Function)
            Threading.Thread.Sleep(1000)
            Assert.Equal(FileVersionInfo.GetVersionInfo(Path.Combine(Folder, "Lansato 5.exe")).FileVersion, Run(Function() here.verinst.Text))
            ' The label's place from the window's outer corner, title bar included.
            Dim label As Rectangle = Run(Function() New Rectangle(here.verinst.Location + CType(here.PointToScreen(Point.Empty), Size) - CType(here.Location, Size), here.verinst.Size))
            ' The label's pixels in this window form the expected picture.
            Dim expected As String = Pixels(Run(Function() here.Location), label)
            ' Disposed before the other window's pixels are read from the screen.
            Run(Sub() here.Dispose())
            ' getwindowgeometry --shell prints KEY=VALUE lines; split on "=", they give the X and
            ' Y of the other process's window.
            Dim values = Xdotool("search", "--name", """logiciel Exemplar Priletra""", "getwindowgeometry", "--shell").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split("="c)).ToDictionary(Function(kv) kv(0), Function(kv) CInt(kv(1)))
            ' The same pixels at the same offset mean the other window shows the same installed
            ' version.
            Assert.Equal(expected, Pixels(New Point(values("X"), values("Y")), label))
        Finally
            If Not updater.HasExited Then updater.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' libc's dup and dup2, used to point file descriptor 1, this process's output, at a file.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer

    ''' <summary>The line the menu's program (the Explorer stand-in) prints on this process's output.</summary>
    Private Function HandedOver(ByVal menu As ToolStripMenuItem) As String
        ' Saves descriptor 1, points it at a temporary file, clicks the menu and waits until the
        ' file is not empty, then restores descriptor 1 in Finally. The program the menu starts
        ' inherits descriptor 1, so its line lands in the file.
        Dim capture As String = Path.GetTempFileName
        Dim saved As Integer = dup(1)
        Using output As New FileStream(capture, FileMode.Open)
            dup2(output.SafeFileHandle.DangerousGetHandle.ToInt32, 1)
            Try
                Run(Sub() menu.PerformClick())
                WaitFor(Function() New FileInfo(capture).Length > 0)
            Finally
                dup2(saved, 1)
            End Try
        End Using
        ' Trim removes the line end the program printed.
        Return File.ReadAllText(capture).Trim
    End Function

    <Fact>
    Public Sub TheManualGoesToExplorerAsTheFileBesideTheExeElseItsUrl()
        ' With the empty file beside the exe, the program hands over its path, joined with a
        ' backslash. Once the file is deleted, it hands over the web address instead.
        Dim manual As String = Path.Combine(Folder, "manuelin6.pdf")
        File.WriteAllText(manual, "")
        Try
            Assert.Equal(Folder & "\manuelin6.pdf", HandedOver(F.ManuelMenu))
        Finally
            File.Delete(manual)
        End Try
        Assert.Equal("http://support.vendor.example/manuelin6.pdf", HandedOver(F.ManuelMenu))
        ' Opening the manual leaves the console open.
        Assert.True(Run(Function() F.Visible And Not F.IsDisposed))
    End Sub

    ''' <summary>
    ''' Copies the area from the screen at the window's corner plus the area's offset. Each pixel's
    ''' ARGB is written as eight hex digits, row by row, so two equal strings mean identical pixels;
    ''' a 2 by 1 area gives 16 characters.
    ''' </summary>
    Private Function Pixels(ByVal window As Point, ByVal area As Rectangle) As String
        Using shot As New Bitmap(area.Width, area.Height)
            Using g As Graphics = Graphics.FromImage(shot)
                g.CopyFromScreen(window + CType(area.Location, Size), Point.Empty, area.Size)
            End Using
            Dim all As New Text.StringBuilder
            For y As Integer = 0 To area.Height - 1
                For x As Integer = 0 To area.Width - 1
                    all.Append(shot.GetPixel(x, y).ToArgb.ToString("X8"))
                Next
            Next
            Return all.ToString
        End Using
    End Function
End Class
