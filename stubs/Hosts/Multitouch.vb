' Stand-in for the Windows7.Multitouch library (a touch digitizer, a device): no multitouch-ready
' digitizer is here, so the console's buttons answer to their mouse events alone.
Namespace Windows7.Multitouch

    Public Class TouchEventArgs
        Inherits EventArgs
    End Class

    Public Class TouchHandler
        Public Event TouchDown As EventHandler(Of TouchEventArgs)
        Public Event TouchMove As EventHandler(Of TouchEventArgs)
    End Class

    Public Class Handler
        Public Class DigitizerCapabilities
            Public Shared ReadOnly Property IsMultiTouchReady As Boolean
                Get
                    Return False
                End Get
            End Property
        End Class
    End Class

End Namespace

Namespace Windows7.Multitouch.WinForms

    Public Class Factory
        Public Shared Function CreateHandler(Of T As {Windows7.Multitouch.TouchHandler, New})(ByVal control As Control) As T
            Return New T
        End Function
    End Class

End Namespace
