''' <summary>
''' Downloads a configuration file for the typed identifier and password into Confs\NewConf.in5,
''' then renames it after the GENERAL/Nom value it contains. OK_Button_Click starts an asynchronous
''' download, CL_Prog reports progress, and CL_Finish checks the result in order: a transfer error,
''' an empty file, a name that would leave the Confs folder, then an existing file with the same
''' name. On success fnametoload receives the saved name and CloseTimer counts the Quitter button
''' down before closing. In Form1.UpdateMode, Load fills in Form1's stored credentials and starts
''' the download without user input.
''' </summary>
Public Class ConfDownloader
    ''' <summary>
    ''' Declared WithEvents so CL_Prog and CL_Finish receive its events; the same client serves
    ''' every attempt.
    ''' </summary>
    Public WithEvents WebCL As New System.Net.WebClient
    ''' <summary>
    ''' Seconds shown on the Quitter button; set to 3 on success and lowered by CloseTimer_Tick.
    ''' </summary>
    Public QuitCount As Integer
    ''' <summary>
    ''' Saved configuration name, with spaces already replaced by underscores; Nothing until a
    ''' download completes all checks.
    ''' </summary>
    Public fnametoload As String
    ''' <summary>
    ''' Parameterless so that Load can call it directly. Disabling both buttons keeps a second
    ''' download from starting while one is running.
    ''' </summary>
    Private Sub OK_Button_Click() Handles OK_Button.Click
        OK_Button.Enabled = False
        QuitterBtn.Enabled = False
        '-- Download the File
        Try
            ' Clears attributes such as read-only on a leftover file so Delete can remove it; the
            ' error raised when there is no file is ignored.
            System.IO.File.SetAttributes(Application.StartupPath & "\Confs\NewConf.in5", System.IO.FileAttributes.Normal)
        Catch ex As Exception

        End Try
        System.IO.File.Delete(Application.StartupPath & "\Confs\NewConf.in5")
        WebCL.Credentials = New System.Net.NetworkCredential("YOUR_USERNAME", "YOUR_PASSWORD")

        Try
            ' The call returns at once and the result arrives in CL_Finish. Only errors raised
            ' while starting the request reach this Catch; later failures come through e.Error.
            WebCL.DownloadFileAsync(New Uri("http://config-server.example/get/?log=" & Uri.EscapeDataString(IdentifiantText.Text) & "&pas=" & Uri.EscapeDataString(PassText.Text)), Application.StartupPath & "\Confs\NewConf.in5")
        Catch ex As Exception
            Status.Text = "Connectivité internet inexistante"
        End Try
    End Sub
    Private Sub CL_Prog(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles WebCL.DownloadProgressChanged
        DownloadProgress.Value = e.ProgressPercentage
        Status.Text = Math.Round(e.ProgressPercentage) & " %"
    End Sub

    Private Sub CL_Finish(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebCL.DownloadFileCompleted
        ' Cleared first, so a run that stops at any check leaves no name behind.
        fnametoload = Nothing
        ' A failed download leaves no file to read: the buttons come back for another try.
        If e.Error IsNot Nothing Then
            Status.Text = "Connectivité internet inexistante"
            OK_Button.Enabled = True
            QuitterBtn.Enabled = True
            ' Removes whatever partial file the failed transfer left.
            System.IO.File.Delete(Application.StartupPath & "\Confs\NewConf.in5")
            Exit Sub
        End If

        Dim TMPCName As String
        ' Spaces become underscores, so "Site Nord" is saved as Site_Nord.in5.
        TMPCName = Form1.ReadConf("GENERAL", "Nom", Application.StartupPath & "\Confs\NewConf.in5").Replace(" ", "_")
        ' An empty reply is taken to mean the credentials were rejected.
        If GetFileSize(Application.StartupPath & "\Confs\NewConf.in5") = 0 Then
            Status.Text = "Identifiant ou Mot de passe éronés"
            OK_Button.Enabled = True
            QuitterBtn.Enabled = True
            Try
                System.IO.File.SetAttributes(Application.StartupPath & "\Confs\NewConf.in5", System.IO.FileAttributes.Normal)
            Catch ex As Exception

            End Try
            System.IO.File.Delete(Application.StartupPath & "\Confs\NewConf.in5")
            Exit Sub
        End If

        ' A name such as "..\Autre" or "sous\x" would resolve outside Confs itself, so it is
        ' refused.
        If Not StaysInConfsFolder(TMPCName) Then
            Status.Text = "Nom de configuration invalide"
            OK_Button.Enabled = True
            QuitterBtn.Enabled = True
            Try
                System.IO.File.SetAttributes(Application.StartupPath & "\Confs\NewConf.in5", System.IO.FileAttributes.Normal)
            Catch ex As Exception

            End Try
            System.IO.File.Delete(Application.StartupPath & "\Confs\NewConf.in5")
            Exit Sub
        End If

        If System.IO.File.Exists(Application.StartupPath & "\Confs\" & TMPCName & ".in5") Then
            ' Update mode overwrites the existing file without asking.
            If Form1.UpdateMode = True Then

                Try
                    System.IO.File.SetAttributes(Application.StartupPath & "\Confs\" & TMPCName & ".in5", System.IO.FileAttributes.Normal)
                Catch ex As Exception

                End Try
                System.IO.File.Delete(Application.StartupPath & "\Confs\" & TMPCName & ".in5")
            Else
                If MsgBox("Ce fichier existe déja, voulez vous le remplacer?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Try
                        System.IO.File.SetAttributes(Application.StartupPath & "\Confs\" & TMPCName & ".in5", System.IO.FileAttributes.Normal)
                    Catch ex As Exception

                    End Try
                    System.IO.File.Delete(Application.StartupPath & "\Confs\" & TMPCName & ".in5")
                Else
                    ' On No the old file is kept and NewConf.in5 stays until the next OK click
                    ' deletes it.
                    OK_Button.Enabled = True
                    QuitterBtn.Enabled = True
                    Exit Sub
                End If
            End If
        End If

        Try
            System.IO.File.SetAttributes(Application.StartupPath & "\Confs\NewConf.in5", System.IO.FileAttributes.Normal)
        Catch ex As Exception

        End Try
        ' Move needs the destination to be absent, which is why it was deleted above.
        System.IO.File.Move(Application.StartupPath & "\Confs\NewConf.in5", Application.StartupPath & "\Confs\" & TMPCName.Replace(" ", "_") & ".in5")

        ' Waits in 500 ms steps, blocking the UI thread, until the renamed file reports a non-zero
        ' size.
        Do Until GetFileSize(Application.StartupPath & "\Confs\" & TMPCName.Replace(" ", "_") & ".in5") > 0
            System.Threading.Thread.Sleep(500)
        Loop
        OK_Button.Enabled = True
        QuitterBtn.Enabled = True
        If Form1.UpdateMode = True Then
            Status.Text = TMPCName.Replace(" ", "_") & ".in5 mis à jour!"
        Else
            Status.Text = TMPCName.Replace(" ", "_") & ".in5 Téléchargé!"
        End If
        fnametoload = TMPCName
        QuitterBtn.Select()
        ' The countdown shows 3, then each tick shows 2, 1 and 0, and the tick after that closes
        ' the form.
        QuitCount = 3
        QuitterBtn.Text = "Quitter(3)"
        CloseTimer.Start()
    End Sub
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Return New System.IO.FileInfo(MyFilePath).Length
    End Function

    ''' <summary>
    ''' Only a file placed directly in Confs passes. Both paths are made absolute, and the target's
    ''' folder plus a separator must equal the base folder, ignoring case. Any exception, such as
    ''' from invalid path characters, returns False.
    ''' </summary>
    Private Function StaysInConfsFolder(ByVal ConfName As String) As Boolean
        Try
            Dim sep As String = System.IO.Path.DirectorySeparatorChar
            Dim baseDir As String = System.IO.Path.GetFullPath((Application.StartupPath & "\Confs\").Replace("\", sep))
            Dim target As String = System.IO.Path.GetFullPath((baseDir & ConfName & ".in5").Replace("\", sep))
            Return String.Equals(System.IO.Path.GetDirectoryName(target) & sep, baseDir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Sub CheckBox1_CheckedChanged() Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            PassText.PasswordChar = "*"
        Else
            PassText.PasswordChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs on every load and resets the status, the progress bar and the fields.
    ''' </summary>
    Private Sub ConfDownloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        QuitterBtn.Text = "Quitter"
        IdentifiantText.Select()
        Status.Text = "Prêt..."
        DownloadProgress.Value = 0
        CheckBox1.Checked = True
        If Form1.UpdateMode = True Then
            CheckBox1.Visible = False
            IdentifiantText.Text = Form1.Login
            PassText.Text = Form1.Pass
            OK_Button_Click()
        Else
            CheckBox1.Visible = True
            IdentifiantText.Text = ""
            PassText.Text = ""
        End If
    End Sub

    Private Sub Quit_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterBtn.Click
        Me.Close()
    End Sub

    Private Sub CloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTimer.Tick
        ' Stops the timer before closing so it does not tick again.
        If QuitCount = 0 Then
            CloseTimer.Stop()
            Me.Close()
            Exit Sub
        End If
        QuitCount -= 1
        QuitterBtn.Text = "Quitter(" & QuitCount & ")"
    End Sub
End Class
