''' <summary>
''' Label that lets the base control handle each message first, then on WM_PAINT (15) fills its
''' client area with FillBlackRegion and draws its Text with DrawTextOnGlass.
''' </summary>
Public Class cLabel
    Inherits Label

    Private txtOnGlass As Priletra.GlassText = New GlassText()

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)

        Select Case m.Msg
            Case 15
                txtOnGlass.FillBlackRegion(CreateGraphics, ClientRectangle)
                txtOnGlass.DrawTextOnGlass(Handle, Text, Font, New Rectangle(0, 0, Width, Height), 6)

        End Select

    End Sub


End Class
