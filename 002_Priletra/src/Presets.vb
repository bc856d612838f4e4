''' <summary>
''' The presets menu of a dome camera: a button per preset, and the "ronde" that goes through the
''' presets one after the other. Mode True drives Form1's PiP camera, else its main camera.
''' </summary>
Public Class Presets
    Inherits System.Windows.Forms.Form

    Public Event RondeChanged()
    Public Mode As Boolean
    Public WithEvents RondeOnOff As New Button
    Private WithEvents RondeTimer As New Timer
    Private Const PresetCount As Integer = 8
    Private RondePreset As Integer

    Public Sub New()
        Text = "Presets"
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ClientSize = New Size(4 * 60 + 10, 3 * 35 + 10)
        For i As Integer = 1 To PresetCount
            Dim b As New Button
            b.Text = i.ToString
            b.Size = New Size(55, 30)
            ' Four buttons per row, 60 pixels apart, with rows 35 apart: preset 5 lands at (5,
            ' 40), so the presets fill two rows and the ronde button takes the third, at y 75.
            b.Location = New Point(5 + ((i - 1) Mod 4) * 60, 5 + ((i - 1) \ 4) * 35)
            AddHandler b.Click, AddressOf Preset_Click
            Controls.Add(b)
        Next
        RondeOnOff.Text = "Off"
        RondeOnOff.Size = New Size(235, 30)
        RondeOnOff.Location = New Point(5, 75)
        Controls.Add(RondeOnOff)
        RondeTimer.Interval = 10000
    End Sub

    Private Function Ptz() As NewEltavikPtzr
        ' Mode is read on each call, so changing it redirects the next click or ronde step.
        Return If(Mode, Form1.ptzpip, Form1.ptz)
    End Function

    Private Sub Preset_Click(ByVal sender As Object, ByVal e As EventArgs)
        Ptz.GotoPreset(CInt(sender.Text))
    End Sub

    Private Sub RondeOnOff_Click() Handles RondeOnOff.Click
        ' The button's caption holds the ronde's state.
        If RondeOnOff.Text = "On" Then
            DisableRonde()
        Else
            RondeOnOff.Text = "On"
            ' Starting from 0 makes the immediate RondeNext go to preset 1 instead of waiting 10
            ' seconds for the first tick.
            RondePreset = 0
            RondeNext()
            RondeTimer.Start()
            RaiseEvent RondeChanged()
        End If
    End Sub

    Private Sub RondeNext() Handles RondeTimer.Tick
        ' Mod binds before +, so preset 8 wraps to 1 and preset 3 becomes 4.
        RondePreset = RondePreset Mod PresetCount + 1
        Ptz.GotoPreset(RondePreset)
    End Sub

    Public Sub DisableRonde()
        RondeTimer.Stop()
        RondeOnOff.Text = "Off"
        RaiseEvent RondeChanged()
    End Sub

    Private Sub Presets_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user close only hides the form, so a running ronde keeps going; other close reasons
        ' let the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
