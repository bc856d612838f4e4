''' <summary>
''' Shows one camera's details for the index held in Nr, which the caller must set before showing
''' the form, and offers an edit mode for its Mac value. Clicking Mod_Btn swaps the detail controls
''' for an edit box prefilled from the per-identifier .in5 config file. OK writes the new value both
''' to that file and to Form1.MacAdress(Nr).
''' </summary>
Public Class ShowCamInfo
    Public Nr As Integer
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Mod_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mod_Btn.Click
        ' The detail controls are disposed, not hidden, so this instance cannot return to the
        ' detail view.
        Mod_Btn.Dispose()
        TypeCam.Dispose()
        Mac.Dispose()
        Dns.Dispose()
        Ip.Dispose()
        PortVideo.Dispose()
        PortCommandes.Dispose()
        PortWeb.Dispose()
        Me.Size = New Size(326, 129)
        avert1.Show()
        avert2.Show()
        MacChange.Show()
        OkBtn.Show()
        AnnulerBtn.Show()
        ' This path must match the one OkBtn_Click writes to, or edits would go to a different
        ' file.
        MacChange.Text = Form1.ReadConf(Nr.ToString, "Mac", Application.StartupPath & "\Confs\" & Form1.CurrentIdentifiant & ".in5")
    End Sub

    Private Sub OkBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkBtn.Click
        Form1.WriteConf(Nr.ToString, "Mac", MacChange.Text, Application.StartupPath & "\Confs\" & Form1.CurrentIdentifiant & ".in5")
        ' Keeps Form1's in-memory copy in step with the file without a reread.
        Form1.MacAdress(Nr) = MacChange.Text
        Me.Close()
    End Sub

    Private Sub AnnulerBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnulerBtn.Click
        Me.Close()
    End Sub

    Private Sub MacChange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MacChange.TextChanged
        ' Only a length of exactly 44 enables OK; 43 or 45 characters disable it.
        If MacChange.Text.Length = 44 Then
            OkBtn.Enabled = True
        Else
            OkBtn.Enabled = False
        End If
    End Sub
End Class
