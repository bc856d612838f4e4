<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configure_Serv
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBr = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'WebBr
        '
        Me.WebBr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBr.Location = New System.Drawing.Point(0, 0)
        Me.WebBr.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBr.Name = "WebBr"
        Me.WebBr.Size = New System.Drawing.Size(752, 549)
        Me.WebBr.TabIndex = 0
        '
        'Configure_Serv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 549)
        Me.Controls.Add(Me.WebBr)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configure_Serv"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration du serveur : "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBr As System.Windows.Forms.WebBrowser
End Class
