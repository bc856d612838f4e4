''' <summary>
''' Lets the camera checker's threads report a change: RaiseEvents may be called from any thread,
''' and Changed is raised on the thread that created this object (the UI thread), one report at a
''' time, before RaiseEvents returns.
''' </summary>
Public Class CamStatusEvents
    Public Event Changed()
    Private ReadOnly UiControl As New Control

    Public Sub New()
        UiControl.CreateControl()
        Dim h As IntPtr = UiControl.Handle
    End Sub

    Public Sub RaiseEvents()
        If UiControl.InvokeRequired Then
            Try
                UiControl.Invoke(New MethodInvoker(AddressOf RaiseChanged))
            Catch ex As Exception
            End Try
        Else
            RaiseChanged()
        End If
    End Sub

    Private Sub RaiseChanged()
        RaiseEvent Changed()
    End Sub
End Class
