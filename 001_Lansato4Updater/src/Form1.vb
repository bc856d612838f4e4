Imports System.Net
Imports System.IO
Imports System.ComponentModel
Imports ICSharpCode.SharpZipLib.Zip


Public Class Form1

    ''' <summary>
    ''' DownloadClient is shared by both download steps. Its completion handler starts the second
    ''' download, so Etape tells the handlers which step an event belongs to.
    ''' </summary>
    Public WithEvents DownloadClient As New WebClient
    Public xp As Boolean
    ''' <summary>
    ''' Etape is 1 while update.zip downloads and 2 while activex.zip downloads. It goes back to 1
    ''' after the last step or after a failure.
    ''' </summary>
    Public Etape As Integer = 1

    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Long

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The installed version is taken from the file version of the program in the startup
        ' folder, and is compared with the offered version below.
        verinst.Text = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Lansato 5.exe").FileVersion


        Dim WC As New WebClient

        ' Unreachable, the server leaves the offered version empty: the no-internet branch below.
        Try
            verdispo.Text = WC.DownloadString("http://support.exemplar.example/upd/lansato5")
        Catch ex As WebException
        End Try
        If (verdispo.Text) <> "" Then

            ' Compared part by part as numbers, so 1.10 is newer than 1.9.
            Dim dispo As New Version(verdispo.Text), inst As New Version(verinst.Text)
            If dispo > inst Then
                Status.Text = "Vous pouvez installer la mise à jour..."
            ElseIf dispo = inst Then
                Status.Text = "Priletra est à jour!"
                ' If the program is already up to date and a process named priletra_inst_fr is
                ' running, the updater closes instead of waiting.
                If IsRunning("priletra_inst_fr") Then Application.Exit()
            ElseIf dispo < inst Then
                Status.Text = "Votre version est supérieure... Vous semblez jouir de certains privilèges!"
            End If
        Else
            Status.Text = "Problème critique / Pas d'internet..."
            ' Install is disabled because no offered version was received.
            install.Enabled = False
            If IsRunning("priletra_inst_fr") Then Application.Exit()
        End If
    End Sub

    Private Sub install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles install.Click
        ' The main program must be closed first, since extraction overwrites its files in the
        ' startup folder.
        If IsRunning("Lansato 5") = True Then
            MsgBox("Vous devez d'abord fermer Priletra")
        Else
            Quit.Enabled = False
            install.Enabled = False
            ' A leftover update.zip is removed before the download; File.Delete does nothing if
            ' the file is absent.
            File.Delete(Application.StartupPath & "\update.zip")
            Dim DownloadFile As New Uri("http://support.exemplar.example/upd/lansato5/update.zip")
            ' This call returns at once, and progress and completion arrive through the handlers
            ' below.
            DownloadClient.DownloadFileAsync(DownloadFile, Application.StartupPath & "\update.zip")
        End If
    End Sub

#Region "Download"


    ''' <summary>
    ''' Each step's percentage is halved so the bar spans both downloads: for example, 60% of
    ''' activex.zip in step 2 shows 60 / 2 + 50 = 80%.
    ''' </summary>
    Private Sub ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles DownloadClient.DownloadProgressChanged
        If Etape = 1 Then
            Progress.Value = e.ProgressPercentage / 2
            Status.Text = "Téléchargement... " & Math.Round(e.ProgressPercentage / 2) & "%"
        ElseIf Etape = 2 Then
            Progress.Value = e.ProgressPercentage / 2 + 50
            Status.Text = "Téléchargement... " & Math.Round(e.ProgressPercentage / 2 + 50) & "%"
        End If
    End Sub


    Private Sub ProgressFinished(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles DownloadClient.DownloadFileCompleted
        ' A failed download extracts nothing: the buttons come back for another try, from the start.
        If e.Error IsNot Nothing Then
            Status.Text = "Problème critique / Pas d'internet..."
            Quit.Enabled = True
            install.Enabled = True
            Etape = 1
        ElseIf Etape = 1 Then
            Status.Text = "Téléchargement Priletra terminé"
            ' extraction de Update.ZIP
            Dim FastZip As New FastZip
            ' The empty filter extracts every entry into the startup folder, replacing existing
            ' program files.
            FastZip.ExtractZip(Application.StartupPath & "\\update.zip", Application.StartupPath, "")
            File.Delete(Application.StartupPath & "\update.zip")

            ' ActiveX
            Quit.Enabled = False
            install.Enabled = False
            File.Delete(Application.StartupPath & "\activex.zip")
            Dim DownloadFile As New Uri("http://support.exemplar.example/upd/lansato5/activex.zip")
            DownloadClient.DownloadFileAsync(DownloadFile, Application.StartupPath & "\activex.zip")
            ' Setting Etape to 2 makes the events of the download just started fall into the
            ' second branch.
            Etape = 2
        ElseIf Etape = 2 Then
            Status.Text = "Téléchargement ActiveX terminé"
            Dim FastZip As New FastZip
            ' The ActiveX files go to the system directory, or to the current directory when that
            ' path comes back empty.
            FastZip.ExtractZip(Application.StartupPath & "\\activex.zip", If(Environment.SystemDirectory = "", CurDir(), Environment.SystemDirectory), "")
            File.Delete(Application.StartupPath & "\activex.zip")
            Status.Text = "Mise à jour terminée!"
            ' Reading the version again shows the newly extracted program's version.
            verinst.Text = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Lansato 5.exe").FileVersion
            Quit.Enabled = True
            ' Only Quit is re-enabled here, so install stays disabled after a successful update.
            Etape = 1
        End If
    End Sub

#End Region

    Private Sub Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Every process is checked by name, which has no .exe extension. A match sets True; with no
    ''' match the function returns without ever setting a value.
    ''' </summary>
    Function IsRunning(ByVal ProcessName As String)
        Dim p() As Process, n As Integer
        p = Process.GetProcesses
        For n = 0 To p.Length - 1
            If p(n).ProcessName = ProcessName Then IsRunning = True
        Next n
    End Function


End Class
