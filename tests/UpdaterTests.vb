Imports System.Threading
Imports UpdaterForm = Lansato4Updater.Form1

''' <summary>The updater's jobs, through its own Form1 against the stand-in update server.</summary>
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' The updater form that Start showed last, kept so that Dispose can dispose it after the test.
    ''' xUnit builds a new instance of the class for each test, so each test holds only its own
    ''' form.
    ''' </summary>
    Private Form As UpdaterForm

    ''' <summary>
    ''' Writes the offered version into the folder the vendor server serves, then shows the
    ''' updater's form on the UI thread. The tests read the form's texts as soon as Start returns,
    ''' so the file has to be in place before Show.
    ''' </summary>
    Private Function Start(ByVal offered As String) As UpdaterForm
        File.WriteAllText(Path.Combine(VendorFolder, "version.txt"), offered)
        Form = Run(Function()
                       ' My.Forms gives a new instance once the last one has been disposed, so
                       ' each test gets a fresh form after the previous test's Dispose.
                       Dim f As UpdaterForm = Lansato4Updater.My.MyProject.Forms.Form1
                       f.Show()
                       Return f
                   End Function)
        Return Form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The check skips a form that is already disposed, for example one closed by the Quit
        ' test.
        Run(Sub() If Not Form.IsDisposed Then Form.Dispose())
    End Sub

    <Fact>
    Public Sub StartShowsBothVersionsAndOffersTheUpdate()
        Dim f = Start("9.9.9.9")
        Assert.Equal(FileVersionInfo.GetVersionInfo(Path.Combine(Folder, "Lansato 5.exe")).FileVersion, f.verinst.Text)
        Assert.Equal("9.9.9.9", f.verdispo.Text)
        Assert.Equal("Vous pouvez installer la mise à jour...", f.Status.Text)
        Assert.True(f.install.Enabled)
    End Sub

    <Theory>
    <InlineData("1.0.0.0", "Priletra est à jour!")>
    <InlineData("0.9.0.0", "Votre version est supérieure... Vous semblez jouir de certains privilèges!")>
    Public Sub StatusComparesOfferedWithInstalled(ByVal offered As String, ByVal status As String)
        Assert.Equal(status, Start(offered).Status.Text)
    End Sub

    <Fact>
    Public Sub EmptyAnswerIsACriticalProblemAndDisablesInstall()
        ' An empty version.txt makes the server answer with empty text, and the form treats that
        ' the same way as no connection.
        Dim f = Start("")
        Assert.Equal("Problème critique / Pas d'internet...", f.Status.Text)
        Assert.False(f.install.Enabled)
    End Sub

    <Fact>
    Public Sub AnUnreachableServerIsACriticalProblemToo()
        ' The proxy is swapped around the whole body, Start included, so the form's request at
        ' start already fails.
        Unreachable(Sub()
                        Dim f = Start("9.9.9.9")
                        Assert.Equal("Problème critique / Pas d'internet...", f.Status.Text)
                        Assert.False(f.install.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub InstallRefusesWhileTheConsoleRuns()
        Dim f = Start("9.9.9.9")
        ' Clears the registry key and Confs, so the console started next begins from a known
        ' state.
        ConsoleState.Reset()
        ' Under Mono a process is named after its runtime binary: the console runs here under a
        ' copy of the runtime named like the Windows program, "Lansato 5".
        Dim runtime As String = Path.Combine(Path.GetTempPath, "Lansato 5")
        File.Copy(New FileInfo("/proc/self/exe").FullName, runtime, True)
        Dim console As Process = Process.Start(New ProcessStartInfo(runtime, """" & Path.Combine(Folder, "Lansato 5.exe") & """") With {.UseShellExecute = False})
        Try
            ' Gives the console process time to come up before the click checks for it.
            Thread.Sleep(1500)
            ' Post rather than Run: the click opens a modal message box, and its loop would keep
            ' Run from returning until someone answers the box from this thread.
            Post(Sub() f.install.PerformClick())
            Assert.Equal("Vous devez d'abord fermer Priletra", AnswerMsgBox())
            Assert.True(Run(Function() f.install.Enabled))
        Finally
            ' In Finally, so the console process does not outlive a failed assertion.
            console.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub InstallDownloadsAndExtractsBothZips()
        ' Builds update.zip and activex.zip, each holding two entries of one byte (65). The server
        ' then serves them for the download.
        For Each z In {"update", "activex"}
            Using zip As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(Path.Combine(VendorFolder, z & ".zip")))
                For Each n In {z & "_a.txt", z & "_b.txt"}
                    zip.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry(n))
                    zip.Write(New Byte() {65}, 0, 1)
                Next
            End Using
        Next
        ' The current directory is set to a temporary folder because the activex entries are
        ' expected to land there, while the update entries land beside the exe.
        Dim systemDir As String = Path.Combine(Path.GetTempPath, "updater-system")
        Directory.CreateDirectory(systemDir)
        Dim cwd As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = systemDir
        Try
            Dim f = Start("9.9.9.9")
            f.verinst.Text = ""
            Run(Sub() f.install.PerformClick())
            ' 30 seconds, because the wait covers both downloads and both extractions.
            Assert.True(WaitFor(Function() f.Status.Text = "Mise à jour terminée!", 30))
            Assert.True(File.Exists(Path.Combine(Folder, "update_a.txt")) And File.Exists(Path.Combine(Folder, "update_b.txt")))
            Assert.True(File.Exists(Path.Combine(systemDir, "activex_a.txt")) And File.Exists(Path.Combine(systemDir, "activex_b.txt")))
            Assert.False(File.Exists(Path.Combine(Folder, "update.zip")) Or File.Exists(Path.Combine(Folder, "activex.zip")))
            Assert.Equal("1.0.0.0", f.verinst.Text)
            Assert.True(Run(Function() f.Quit.Enabled))
        Finally
            ' Restores the directory and removes the extracted files beside the exe, so that later
            ' tests see the folder as it was.
            Environment.CurrentDirectory = cwd
            File.Delete(Path.Combine(Folder, "update_a.txt"))
            File.Delete(Path.Combine(Folder, "update_b.txt"))
        End Try
    End Sub

    <Fact>
    Public Sub AFailedDownloadExtractsNothingAndGivesTheButtonsBack()
        ' Removes the zip that an earlier test may have left, so the download fails. File.Delete
        ' does not throw when the file is already absent.
        File.Delete(Path.Combine(VendorFolder, "update.zip"))
        Dim f = Start("9.9.9.9")
        Run(Sub() f.install.PerformClick())
        ' The second argument is the failure message: the status text as it stands when the wait
        ' gives up.
        Assert.True(WaitFor(Function() f.Status.Text = "Problème critique / Pas d'internet..."), Run(Function() f.Status.Text))
        Assert.True(Run(Function() f.install.Enabled And f.Quit.Enabled))
    End Sub

    <Fact>
    Public Sub QuitterClosesTheUpdater()
        Dim f = Start("9.9.9.9")
        Run(Sub() f.Quit.PerformClick())
        ' Either a disposed or a hidden form counts as closed.
        Assert.True(WaitFor(Function() f.IsDisposed Or Not f.Visible))
    End Sub
End Class
