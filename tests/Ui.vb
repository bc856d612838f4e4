Imports System.Threading
Imports System.Reflection

''' <summary>
''' Runs the forms on one UI thread with its own message loop, as the programs do, and lets a
''' test act on it, wait for it and answer its message boxes. The VB default form instances
''' belong to this thread.
''' </summary>
Public Module Ui
    Private Marshal As Control
    Private ServerProcess As Process
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly VendorFolder As String = Path.Combine(Folder, "vendor-test")
    Public Const VendorPort As Integer = 8099

    Sub New()
        ' Every console window keeps pool threads busy for its lifetime (the auto-connect wait),
        ' so the pool starts with room for the many windows a test run opens.
        ThreadPool.SetMinThreads(64, 64)
        Dim ready As New ManualResetEvent(False)
        Dim created As Control = Nothing
        Dim t As New Thread(Sub()
                                created = New Control
                                created.CreateControl()
                                Dim h As IntPtr = created.Handle
                                ready.Set()
                                ' A program's Application.Exit ends the loop, and the loop's end
                                ' takes its synchronization context with it: both come back here.
                                Do
                                    SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
                                    Application.Run()
                                Loop
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        Marshal = created
        If CameraStandIn.Elsewhere Then Exit Sub
        Directory.CreateDirectory(Path.Combine(VendorFolder, "confs"))
        ServerProcess = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "stubs", "VendorServer.exe") & """ " & VendorPort & " """ & VendorFolder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() ServerProcess.Kill()
        Thread.Sleep(500)
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Public Sub Run(ByVal action As Action)
        Marshal.Invoke(action)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Marshal.Invoke(f), T)
    End Function

    ''' <summary>Starts the action on the UI thread without waiting (for actions that open a modal box).</summary>
    Public Sub Post(ByVal action As Action)
        Marshal.BeginInvoke(Sub()
                                Try
                                    action()
                                Catch ex As Exception
                                    Console.WriteLine(ex)
                                End Try
                            End Sub)
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        While Now < limit
            If Run(condition) Then Return True
            Thread.Sleep(50)
        End While
        Return False
    End Function

    ''' <summary>
    ''' The open forms of every thread, as a copy: the console started on a thread of its own may
    ''' open or close one meanwhile.
    ''' </summary>
    Public Function OpenForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form).ToArray
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    ''' <summary>Waits for the last visible open form that matches and returns it (Nothing if none came).</summary>
    Public Function Opened(ByVal match As Func(Of Form, Boolean), Optional ByVal seconds As Integer = 10) As Form
        Dim found As Form = Nothing
        WaitFor(Function()
                    found = OpenForms().LastOrDefault(Function(f) f.Visible AndAlso match(f))
                    Return found IsNot Nothing
                End Function, seconds)
        Return found
    End Function

    ''' <summary>
    ''' The boxes answered, for CloseConsole to dispose once their loops have ended: left to the
    ''' finalizers at exit, a box lays out its owner, whose fonts may be gone by then (Mono).
    ''' </summary>
    Public ReadOnly Answered As New List(Of Form)

    ''' <summary>
    ''' Waits for the next message box, answers it and returns its text (Nothing if none came).
    ''' </summary>
    Public Function AnswerMsgBox(Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal seconds As Integer = 10) As String
        Dim box As Form = Opened(Function(f) f.GetType.Name = "MessageBoxForm", seconds)
        If box Is Nothing Then Return Nothing
        Dim text As String = CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        box.Invoke(Sub()
                       box.DialogResult = answer
                       box.Close()
                   End Sub)
        Answered.Add(box)
        Return text
    End Function

    ''' <summary>Runs the action with the vendor's servers unreachable: the proxy is a port nothing listens on.</summary>
    Public Sub Unreachable(ByVal action As Action)
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Try
            action()
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    ''' <summary>Waits for the next file dialog and opens the given path with it.</summary>
    Public Sub AnswerFileDialog(ByVal file As String)
        Dim box As Form = Opened(Function(f) f.GetType.Name = "DialogForm")
        Dim dialog As Object = box.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
        Dim t As Type = GetType(FileDialog)
        box.Invoke(Sub()
                       CType(t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = file
                       t.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {Nothing, EventArgs.Empty})
                   End Sub)
    End Sub

    ''' <summary>Runs xdotool (the pointer and the windows on the X display) and returns what it printed.</summary>
    Public Function Xdotool(ParamArray args() As Object) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", String.Join(" ", args)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output As String = p.StandardOutput.ReadToEnd
        p.WaitForExit()
        Return output
    End Function
End Module
