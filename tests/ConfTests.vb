Imports Priletra

''' <summary>
''' The console's configuration jobs (identifiants in Confs), through Form1 and ConfDownloader
''' against the stand-in configuration server. Every conf here has no licence.
''' </summary>
Public Class ConfTests
    Implements IDisposable

    ''' <summary>
    ''' This is the licence check's message text; every conf here ends a selection with it, because
    ''' none carries a licence.
    ''' </summary>
    Private Const NoLicence As String = "Aucune Licence pour Lansato 6 dans cet identifiant."

    ''' <summary>
    ''' xUnit builds a new instance for every test, so Reset runs before each one and Dispose closes
    ''' the console after it.
    ''' </summary>
    Public Sub New()
        Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseConsole()
    End Sub

    Private Function Downloader() As ConfDownloader
        ' Opened waits up to 20 seconds for a ConfDownloader window; without one, the test fails
        ' here.
        Dim d As ConfDownloader = Opened(Function(x) TypeOf x Is ConfDownloader, 20)
        Assert.NotNull(d)
        Return d
    End Function

    ''' <summary>Types the login and password into the downloader and presses Go.</summary>
    Private Sub Submit(ByVal d As ConfDownloader, ByVal login As String, ByVal pass As String)
        ' Shown is not yet on screen: the button takes a press once it can be selected.
        Assert.True(WaitFor(Function() d.OK_Button.CanSelect))
        Run(Sub()
                d.IdentifiantText.Text = login
                d.PassText.Text = pass
            End Sub)
        ' The click is posted rather than run, because it can open the replace question, which the
        ' caller then answers.
        Post(Sub() d.OK_Button.PerformClick())
    End Sub

    Private Function Download(ByVal login As String, ByVal pass As String, ByVal status As String) As ConfDownloader
        Dim d As ConfDownloader = Downloader()
        Submit(d, login, pass)
        ' On failure, the message gives the status text and whether Go is enabled.
        Assert.True(WaitFor(Function() d.Status.Text = status), Run(Function() d.Status.Text & " Go enabled: " & d.OK_Button.Enabled))
        Return d
    End Function

    Private Function Listed(ByVal f As Form1) As String()
        Return Run(Function() f.IdentifiantList.Items.Cast(Of String).ToArray)
    End Function

    <Fact>
    Public Sub WithoutConfsTheDownloaderOpensAndDownloadsByLoginAndPassword()
        ' With an empty Confs folder, ShowConsole leads straight to the downloader. The saved file
        ' takes the conf's name with its space turned into an underscore, so Site Nord becomes
        ' Site_Nord.in5.
        ServeConf("alice", "secret", ConfText("Site Nord"))
        Dim f = ShowConsole()
        Dim d = Download("alice", "secret", "Site_Nord.in5 Téléchargé!")
        Assert.True(File.Exists(Path.Combine(Confs, "Site_Nord.in5")))
        Assert.False(File.Exists(Path.Combine(Confs, "NewConf.in5")))
        Assert.Equal(100, Run(Function() d.DownloadProgress.Value))
        ' Closed, the downloader hands back to the console: the folder watcher has listed the new
        ' conf, which is selected and its licence refused.
        Post(Sub() d.QuitterBtn.PerformClick())
        Assert.True(WaitFor(Function() Not d.Visible), "downloader still open")
        Assert.Equal(NoLicence, AnswerMsgBox())
        Assert.True(WaitFor(Function() f.Visible, 15), "console not shown")
        Assert.Equal({"Site_Nord"}, Listed(f))
        ' The list shows the file name, Site_Nord, but CurrentIdentifiant keeps the conf's own
        ' name, with its space.
        Assert.Equal("Site Nord", Run(Function() f.CurrentIdentifiant))
    End Sub

    <Fact>
    Public Sub DownloadRefusesAWrongPasswordAndAnInvalidName()
        ServeConf("alice", "secret", ConfText("Site"))
        ' This conf's name holds a parent-folder part.
        ServeConf("mallory", "x", ConfText("../Evil"))
        ShowConsole()
        Download("alice", "wrong", "Identifiant ou Mot de passe éronés")
        Download("mallory", "x", "Nom de configuration invalide")
        Assert.Empty(Directory.GetFiles(Confs))
        ' The refused name writes nothing, neither in Confs nor in the folder above it.
        Assert.False(File.Exists(Path.Combine(Folder, "Evil.in5")))
    End Sub

    <Fact>
    Public Sub AFailedDownloadGivesTheButtonsBack()
        ShowConsole()
        Dim d = Downloader()
        ' Unreachable runs the block while the configuration server cannot be reached. Afterwards
        ' both buttons must be enabled again, and no file may be left.
        Unreachable(Sub()
                        Submit(d, "alice", "secret")
                        Assert.True(WaitFor(Function() d.Status.Text = "Connectivité internet inexistante"), Run(Function() d.Status.Text))
                    End Sub)
        Assert.True(Run(Function() d.OK_Button.Enabled And d.QuitterBtn.Enabled))
        Assert.Empty(Directory.GetFiles(Confs))
    End Sub

    <Fact>
    Public Sub DownloadAsksBeforeReplacingAnExistingConf()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Ancien"))
        ServeConf("alice", "secret", ConfText("Site"))
        Dim f = StartWithConfs()
        Post(Sub() f.NouveauIdentifiantWebMenu.PerformClick())
        Dim d = Downloader()
        Submit(d, "alice", "secret")
        ' Answering No keeps the old file, whose name here is Ancien, and gives Go back; a second
        ' try answered Yes replaces it.
        Dim asked As String = AnswerMsgBox(DialogResult.No)
        Assert.Equal("Ce fichier existe déja, voulez vous le remplacer?", asked)
        Assert.Contains("Ancien", File.ReadAllText(Path.Combine(Confs, "Site.in5")))
        Assert.True(WaitFor(Function() d.OK_Button.Enabled))
        Post(Sub() d.OK_Button.PerformClick())
        Assert.Equal("Ce fichier existe déja, voulez vous le remplacer?", AnswerMsgBox(DialogResult.Yes))
        Assert.True(WaitFor(Function() d.Status.Text = "Site.in5 Téléchargé!"))
        Assert.Contains("Nom=Site", File.ReadAllText(Path.Combine(Confs, "Site.in5")))
    End Sub

    <Fact>
    Public Sub UpdateDownloadsAgainWithTheCurrentLoginAndPassword()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Ancien"))
        ServeConf("alice", "secret", ConfText("Site"))
        Dim f = StartWithConfs()
        ' LoadConf keeps these once the licence check has passed.
        Run(Sub()
                f.Login = "alice"
                f.Pass = "secret"
            End Sub)
        ' The update menu downloads again with the stored login and password, without the form
        ' being filled in. The file is replaced in place, then reloaded, so the licence message
        ' follows within 15 seconds.
        Post(Sub() f.MettreAJourIdentifiantMenu.PerformClick())
        Dim d = Downloader()
        Assert.True(WaitFor(Function() d.Status.Text = "Site.in5 mis à jour!"))
        Assert.Contains("Nom=Site", File.ReadAllText(Path.Combine(Confs, "Site.in5")))
        Assert.Equal(NoLicence, AnswerMsgBox(seconds:=15))
    End Sub

    <Fact>
    Public Sub ImportCopiesAConfFileAndRefusesOtherFiles()
        Dim source As String = Path.Combine(Path.GetTempPath, "Import.in5")
        File.WriteAllText(source, ConfText("Import"))
        File.WriteAllText(Path.Combine(Confs, "Autre.in5"), ConfText("Autre"))
        Dim f = StartWithConfs()
        ' Importing copies the chosen .in5 file as it is into Confs and selects it, which leads to
        ' the licence message.
        Post(Sub() f.MAJIdentifiantFichierMenu.PerformClick())
        AnswerFileDialog(source)
        Assert.Equal(NoLicence, AnswerMsgBox())
        Assert.Equal(File.ReadAllText(source), File.ReadAllText(Path.Combine(Confs, "Import.in5")))
        Assert.Equal("Import", Run(Function() f.CurrentIdentifiant))
        ' Importing the same file again asks before overwriting. The folder watcher refills the
        ' list, which clears the selection before the question appears.
        Post(Sub() f.MAJIdentifiantFichierMenu.PerformClick())
        AnswerFileDialog(source)
        ' The folder watcher has filled the list again: the overwritten conf is selected anew.
        Assert.True(WaitFor(Function() f.IdentifiantList.SelectedItem Is Nothing))
        Assert.Equal("Le Fichier Existe Déja, Voulez vous l'écraser?", AnswerMsgBox(DialogResult.Yes))
        Assert.Equal(NoLicence, AnswerMsgBox())
        ' Overwritten while it is the conf selected, it is loaded again too.
        Assert.True(WaitFor(Function() f.IdentifiantList.SelectedItem Is Nothing))
        ' The pause lets the folder watcher's refill finish before Import is selected again.
        Threading.Thread.Sleep(500)
        Post(Sub() f.IdentifiantList.SelectedItem = "Import")
        Assert.Equal(NoLicence, AnswerMsgBox())
        Post(Sub() f.MAJIdentifiantFichierMenu.PerformClick())
        AnswerFileDialog(source)
        Assert.Equal("Le Fichier Existe Déja, Voulez vous l'écraser?", AnswerMsgBox(DialogResult.Yes))
        Assert.Equal(NoLicence, AnswerMsgBox())
        Dim other As String = Path.Combine(Path.GetTempPath, "Import.txt")
        ' A file without the .in5 extension is refused, and the list still holds only the two
        ' confs.
        File.WriteAllText(other, "x")
        Post(Sub() f.MAJIdentifiantFichierMenu.PerformClick())
        AnswerFileDialog(other)
        Assert.Equal("Fichier Incompatible avec Lansato 6", AnswerMsgBox())
        Assert.Equal({"Autre", "Import"}, Listed(f).OrderBy(Function(n) n).ToArray)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedConf()
        File.WriteAllText(Path.Combine(Confs, "Site.in5"), ConfText("Site"))
        Dim f = StartWithConfs()
        ' Shown, the list is filled again and nothing is selected: nothing is deleted then.
        Run(Sub() f.SupprimerIdentifiantMenu.PerformClick())
        Assert.True(File.Exists(Path.Combine(Confs, "Site.in5")))
        ' The user picks one first.
        Post(Sub() f.IdentifiantList.SelectedItem = "Site")
        ' This closes the licence message that the selection opens.
        AnswerMsgBox()
        Post(Sub() f.SupprimerIdentifiantMenu.PerformClick())
        Assert.Contains("a été supprimé avec succès", AnswerMsgBox())
        Assert.False(File.Exists(Path.Combine(Confs, "Site.in5")))
        Assert.Empty(Listed(f))
    End Sub

    <Fact>
    Public Sub SearchFiltersTheListIgnoringCase()
        For Each n In {"Nord", "Sud", "Nordest"}
            File.WriteAllText(Path.Combine(Confs, n & ".in5"), ConfText(n))
        Next
        Dim f = StartWithConfs()
        ' The search keeps names containing the text in any case, so NORD keeps Nord and Nordest
        ' but not Sud; an empty search brings all three back.
        Run(Sub() f.Search.Text = "NORD")
        Assert.Equal({"Nord", "Nordest"}, Listed(f).OrderBy(Function(n) n).ToArray)
        Run(Sub() f.Search.Text = "")
        Assert.Equal(3, Listed(f).Length)
    End Sub

    <Fact>
    Public Sub AConfWrittenWhileRunningIsListedAndItsRowPickedWithTheMouse()
        File.WriteAllText(Path.Combine(Confs, "Bureau.in5"), ConfText("Bureau"))
        Dim f = StartWithConfs()
        ' A conf written after start appears in the list through the folder watcher.
        File.WriteAllText(Path.Combine(Confs, "Maison_Alpha.in5"), ConfText("Maison Alpha"))
        Assert.True(WaitFor(Function() f.IdentifiantList.Items.Contains("Maison_Alpha")))
        Run(Sub() CameraSet.Call(f, "IdentifiantProgress_Mouseup", f.IdentifiantProgress, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Run(Sub() f.Search.Text = "mai")
        Assert.Equal({"Maison_Alpha"}, Listed(f))
        ' The row lies inside the list, below the search box.
        Dim row As Rectangle = Run(Function() f.IdentifiantList.GetItemRectangle(0))
        Run(Sub()
                Assert.True(f.IdentifiantList.ClientRectangle.Contains(row))
                Assert.True(f.IdentifiantList.Top + row.Top >= f.Search.Bottom)
            End Sub)
        Dim at As Point = Run(Function() f.IdentifiantList.PointToScreen(New Point(row.X + 10, row.Y + row.Height \ 2)))
        Xdotool("mousemove", at.X, at.Y, "click", 1)
        Assert.Equal(NoLicence, AnswerMsgBox())
        ' The row shows Maison_Alpha, but the loaded conf's name is Maison Alpha.
        Assert.Equal("Maison Alpha", Run(Function() f.CurrentIdentifiant))
    End Sub

    <Fact>
    Public Sub SelectingAConfChecksItsLicence()
        File.WriteAllText(Path.Combine(Confs, "Nord.in5"), ConfText("Nord"))
        File.WriteAllText(Path.Combine(Confs, "Sud.in5"), ConfText("Sud"))
        Dim f = StartWithConfs()
        Post(Sub() f.IdentifiantList.SelectedItem = "Sud")
        Assert.Equal(NoLicence, AnswerMsgBox())
        ' The refused licence stops loading after the identifiant is set: no thumbnails are built
        ' and Login stays Nothing.
        Run(Sub()
                Assert.Equal("Sud", f.CurrentIdentifiant)
                Assert.Equal(0, f.CamContainer.Controls.Count)
                Assert.Null(f.Login)
            End Sub)
    End Sub
End Class

''' <summary>The INI rules the configuration jobs rest on, through Form1's ReadConf and WriteConf.</summary>
Public Class IniTests
    ''' <summary>
    ''' The temporary file is rewritten at the start of each test, so neither test depends on the
    ''' other's writes.
    ''' </summary>
    Private ReadOnly Conf As String = Path.Combine(Path.GetTempPath, "ini-test.in5")

    ''' <summary>
    ''' Sections and keys match in any case, spaces around the key and value are trimmed, and the
    ''' value is everything after the first equals sign. A missing section, key or file gives the
    ''' literal text nothing.
    ''' </summary>
    <Fact>
    Public Sub ReadsSectionsAndKeysIgnoringCaseAndGivesNothingForTheMissing()
        File.WriteAllText(Conf, "[GENERAL]" & vbCrLf & " Nom = Site Nord " & vbCrLf & "Url=a=b" & vbCrLf & "[1]" & vbCrLf & "Nom=Portail" & vbCrLf)
        Dim f As Form1 = Run(Function() Priletra.My.MyProject.Forms.Form1)
        Assert.Equal("Site Nord", f.ReadConf("general", "NOM", Conf))
        Assert.Equal("a=b", f.ReadConf("GENERAL", "Url", Conf))
        Assert.Equal("Portail", f.ReadConf("1", "Nom", Conf))
        Assert.Equal("nothing", f.ReadConf("2", "Nom", Conf))
        Assert.Equal("nothing", f.ReadConf("1", "Ip", Conf))
        Assert.Equal("nothing", f.ReadConf("1", "Nom", Conf & ".absent"))
    End Sub

    <Fact>
    Public Sub WritesReplaceKeysAndAddKeysAndSections()
        File.WriteAllText(Conf, "[1]" & vbCrLf & "Nom=Portail" & vbCrLf & "Mac=old" & vbCrLf & "[2]" & vbCrLf & "Nom=Cour" & vbCrLf)
        Dim f As Form1 = Run(Function() Priletra.My.MyProject.Forms.Form1)
        ' A key written in another case replaces the existing one, a missing key is added to its
        ' section, and a missing section is appended. The last check confirms that [1] is not
        ' duplicated.
        Assert.True(f.WriteConf("1", "mac", "new", Conf))
        Assert.True(f.WriteConf("1", "Ip", "10.0.0.1", Conf))
        Assert.True(f.WriteConf("3", "Nom", "Jardin", Conf))
        Assert.Equal("new", f.ReadConf("1", "Mac", Conf))
        Assert.Equal("10.0.0.1", f.ReadConf("1", "Ip", Conf))
        Assert.Equal("Cour", f.ReadConf("2", "Nom", Conf))
        Assert.Equal("Jardin", f.ReadConf("3", "Nom", Conf))
        Assert.Equal(1, File.ReadAllLines(Conf).Count(Function(l) l.StartsWith("[1]")))
    End Sub
End Class
