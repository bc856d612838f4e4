' Stand-in for Windows Explorer (a host program, not here): the console hands it a file's path or
' a URL to open (manual, support, remote help). It prints what it was handed on one line.
' Usage: explorer.exe <path or url>
Module Explorer
    Sub Main(ByVal args() As String)
        Console.WriteLine(String.Join(" ", args))
    End Sub
End Module
