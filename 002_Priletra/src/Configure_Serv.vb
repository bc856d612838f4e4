Imports System

Public Class Configure_Serv
    
    Private Sub Configure_Navigated() Handles WebBr.Navigated
        ' Each occurrence of the login and the password in the shown URL becomes xxxx.
        Me.Text = "Configuration du serveur " & WebBr.Url.ToString.Replace(Form1.Login, "xxxx").Replace(Form1.Pass, "xxxx")
    End Sub

End Class
