Imports System
Imports System.Security.Cryptography

Public Class ConfMaker

    Private Sub ConfMaker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Editer la conf " & Form1.IdentifiantList.SelectedItem

        ' Registry credentials are escaped and sent both as URL user info and in the query. The
        ' load value joins the minute with the milliseconds twice, so minute 5 with 42 ms gives
        ' 54242.
        WebBrowser1.Navigate("http://" & Uri.EscapeDataString(Form1.LoadReg("SALogin", "")) & ":" & Uri.EscapeDataString(Form1.LoadReg("SAPass", "")) & "@confserver.example/modify.php?log=" & Uri.EscapeDataString(Form1.Login & "") & "&pas=" & Uri.EscapeDataString(Form1.Pass & "") & "&load=" & Now.TimeOfDay.Minutes & Now.TimeOfDay.Milliseconds & Now.TimeOfDay.Milliseconds)
    End Sub
End Class
