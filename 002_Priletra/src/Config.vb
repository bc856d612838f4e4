''' <summary>
''' The configuration dialog: the window colour follows the system's (automatic) or is chosen
''' here; both are saved with Form1's SaveReg and applied at once.
''' </summary>
Public Class Config
    Inherits System.Windows.Forms.Form

    Public WithEvents AutoColor As New CheckBox
    Public WithEvents ChgColoBtn As New Button
    Public ColorZone As New Panel

    Public Sub New()
        Text = "Configuration"
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ClientSize = New Size(260, 75)
        AutoColor.Text = "Couleur automatique"
        AutoColor.Location = New Point(10, 10)
        AutoColor.Size = New Size(240, 20)
        ChgColoBtn.Text = "Couleur..."
        ChgColoBtn.Location = New Point(10, 40)
        ChgColoBtn.Size = New Size(100, 25)
        ColorZone.Location = New Point(120, 40)
        ColorZone.Size = New Size(130, 25)
        ColorZone.BorderStyle = BorderStyle.FixedSingle
        Controls.AddRange(New Control() {AutoColor, ChgColoBtn, ColorZone})
    End Sub

    Private Sub Config_Load() Handles Me.Load
        ' When the loaded value is True, this raises AutoColor_CheckedChanged, which saves and
        ' applies the same value again.
        AutoColor.Checked = CBool(Form1.LoadReg("AutoColor", "True"))
        ChgColoBtn.Enabled = Not AutoColor.Checked
        ' ColorZone previews the colour Form1 currently uses.
        ColorZone.BackColor = Form1.BackColor
    End Sub

    Private Sub AutoColor_CheckedChanged() Handles AutoColor.CheckedChanged
        ChgColoBtn.Enabled = Not AutoColor.Checked
        Form1.Autocolor = AutoColor.Checked
        Form1.SaveReg("AutoColor", AutoColor.Checked)
        If AutoColor.Checked Then
            Form1.SetCurrentColorFromBorder()
        Else
            ' Manual mode restores the last saved colour, or the default given here when no colour
            ' has been saved.
            Form1.BackColor = Color.FromArgb(Form1.LoadReg("WindowColor", &HFFE9E9E9))
            ColorZone.BackColor = Form1.BackColor
        End If
    End Sub

    Private Sub ChgColoBtn_Click() Handles ChgColoBtn.Click
        Dim dlg As New ColorDialog
        ' The dialog opens on the current colour; Cancel changes nothing.
        dlg.Color = ColorZone.BackColor
        If dlg.ShowDialog = DialogResult.OK Then
            ColorZone.BackColor = dlg.Color
            Form1.BackColor = dlg.Color
            ' Stored as an ARGB integer, which Color.FromArgb reads back when manual mode is
            ' restored.
            Form1.SaveReg("WindowColor", dlg.Color.ToArgb)
        End If
    End Sub
End Class
