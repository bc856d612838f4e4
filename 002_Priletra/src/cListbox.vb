''' <summary>
''' ListBox subclass that holds its own GlassText helper and publicly declares gdi32's BitBlt, which
''' copies a block of pixels between device contexts.
''' </summary>
Public Class cListbox
    Inherits ListBox

    Private txtOnGlass As Priletra.GlassText = New GlassText()


    Public Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer


End Class
