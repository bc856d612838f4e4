Imports System.Windows.Forms

''' <summary>
''' A TextBox subclass that declares the gdi32 BitBlt function and creates a GlassText instance with
''' each control.
''' </summary>
Public Class ctextbox
    Inherits TextBox
    Public Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer

    Dim txtOnGlass As New GlassText


End Class
