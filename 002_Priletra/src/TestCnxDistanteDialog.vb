''' <summary>
''' Runs a remote connection test for the camera at Form1.ContextMenuCamNr. A waiting label shows
''' while the hidden browser loads a test page, whose query carries that camera's web, serial and
''' RTP ports and its Dns value. Once navigation completes, the label hides and the page appears.
''' </summary>
Public Class TestCnxDistanteDialog


    Private Sub OK_Button_Click() Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub TestCnxDistanteDialog_Load() Handles MyBase.Load
        Label1.Show()
        TestBrowser.Visible = False
        Me.Text = "Test connexion distante " & Form1.Nom(Form1.ContextMenuCamNr)
        ' If the browser already holds this exact URL, it is reloaded instead of navigated again.
        If TestBrowser.Url = New Uri("http://www.camtest.example/support/testserv/testserv5.php?webport=" & Form1.WebPort(Form1.ContextMenuCamNr) & "&serialport=" & Form1.SerialPort(Form1.ContextMenuCamNr) & "&rtpport=" & Form1.RtpPort(Form1.ContextMenuCamNr) & "&dyndns=" & Form1.Dns(Form1.ContextMenuCamNr)) Then
            TestBrowser.Refresh()
            Exit Sub
        End If
        TestBrowser.Navigate("http://www.camtest.example/support/testserv/testserv5.php?webport=" & Form1.WebPort(Form1.ContextMenuCamNr) & "&serialport=" & Form1.SerialPort(Form1.ContextMenuCamNr) & "&rtpport=" & Form1.RtpPort(Form1.ContextMenuCamNr) & "&dyndns=" & Form1.Dns(Form1.ContextMenuCamNr))
    End Sub

    ''' <summary>
    ''' Fires once a page has loaded, swapping the waiting label for the result page.
    ''' </summary>
    Private Sub TestBrowser_Navigated() Handles TestBrowser.Navigated
        Label1.Hide()
        TestBrowser.Show()
    End Sub
End Class
