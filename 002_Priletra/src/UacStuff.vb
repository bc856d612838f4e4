''' <summary>
''' Elevation helpers for the menus that start other programs as administrator.
''' </summary>
Public Class UacStuff
    Public Shared Function GetUacShieldImage() As Image
        Return SystemIcons.Shield.ToBitmap
    End Function

    ''' <summary>
    ''' Starts the program from its own folder with the "runas" verb; with wait, returns once it has
    ''' exited.
    ''' </summary>
    Public Shared Sub RunAsAdmin(ByVal path As String, ByVal wait As Boolean, ByVal args As String)
        path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dim psi As New ProcessStartInfo(path, args)
        psi.Verb = "runas"
        psi.UseShellExecute = True
        psi.WorkingDirectory = IO.Path.GetDirectoryName(path)
        Dim p As Process = Process.Start(psi)
        If wait AndAlso p IsNot Nothing Then p.WaitForExit()
    End Sub
End Class
