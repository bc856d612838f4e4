''' <summary>
''' Text drawn over the glass frame, with GDI+: the region is filled black (transparent on glass)
''' and the text drawn on a light glow so it stays readable.
''' </summary>
Public Class GlassText
    Public Sub FillBlackRegion(ByVal g As Graphics, ByVal rect As Rectangle)
        g.FillRectangle(Brushes.Black, rect)
        g.Dispose()
    End Sub

    Public Sub DrawTextOnGlass(ByVal hwnd As IntPtr, ByVal text As String, ByVal font As Font, ByVal ctlrect As Rectangle, ByVal iglowSize As Integer)
        Using g As Graphics = Graphics.FromHwnd(hwnd)
            Using glow As New SolidBrush(Color.FromArgb(160, Color.White))
                For dx As Integer = -iglowSize \ 2 To iglowSize \ 2 Step Math.Max(iglowSize \ 2, 1)
                    For dy As Integer = -iglowSize \ 2 To iglowSize \ 2 Step Math.Max(iglowSize \ 2, 1)
                        g.DrawString(text, font, glow, ctlrect.X + dx, ctlrect.Y + dy)
                    Next
                Next
            End Using
            g.DrawString(text, font, Brushes.Black, ctlrect.X, ctlrect.Y)
        End Using
    End Sub
End Class
