' Opens the diagnostics dialog, swaps the presets button image while it is pressed and then shows
' a presets menu, and disposes the form's components.
Imports System.Math
Imports System.Diagnostics
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DiagnosticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagnosticsToolStripMenuItem.Click
        ' ShowDialog is modal, so the main form is blocked until the dialog closes.
        My.Forms.Diagnostic.ShowDialog()
    End Sub

    Private Sub PtzBtn_Md(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtzBtn.MouseDown
        PtzBtn.BackgroundImage = My.Resources.presets_i
    End Sub

    Private Sub PtzBtn_Mu(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtzBtn.MouseUp
        ' Restores the normal image that the MouseDown handler replaced.
        PtzBtn.BackgroundImage = My.Resources.presets
        ' When Flipped is set, ptzmenupip is shown instead of ptzmenu.
        If Flipped Then
            ptzmenupip.Show()
        Else
            ptzmenu.Show()
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if components.Dispose throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
