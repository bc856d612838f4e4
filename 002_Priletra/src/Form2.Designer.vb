<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BasDroite = New System.Windows.Forms.PictureBox()
        Me.BasGauche = New System.Windows.Forms.PictureBox()
        Me.Droite = New System.Windows.Forms.PictureBox()
        Me.Gauche = New System.Windows.Forms.PictureBox()
        Me.HautDroite = New System.Windows.Forms.PictureBox()
        Me.InsidePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Zoompanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ZMoins = New System.Windows.Forms.PictureBox()
        Me.ZPlus = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RailGauche = New System.Windows.Forms.PictureBox()
        Me.RailStop = New System.Windows.Forms.PictureBox()
        Me.RailDroite = New System.Windows.Forms.PictureBox()
        Me.HautGauche = New System.Windows.Forms.PictureBox()
        Me.Haut = New System.Windows.Forms.PictureBox()
        Me.Bas = New System.Windows.Forms.PictureBox()
        Me.MainLayoutPanel1.SuspendLayout()
        CType(Me.BasDroite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasGauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Droite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HautDroite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InsidePanel.SuspendLayout()
        Me.Zoompanel.SuspendLayout()
        CType(Me.ZMoins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.RailGauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailDroite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HautGauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Haut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayoutPanel1
        '
        Me.MainLayoutPanel1.ColumnCount = 3
        Me.MainLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.MainLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.MainLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.MainLayoutPanel1.Controls.Add(Me.BasDroite, 2, 2)
        Me.MainLayoutPanel1.Controls.Add(Me.BasGauche, 0, 2)
        Me.MainLayoutPanel1.Controls.Add(Me.Droite, 2, 1)
        Me.MainLayoutPanel1.Controls.Add(Me.Gauche, 0, 1)
        Me.MainLayoutPanel1.Controls.Add(Me.HautDroite, 2, 0)
        Me.MainLayoutPanel1.Controls.Add(Me.InsidePanel, 1, 1)
        Me.MainLayoutPanel1.Controls.Add(Me.HautGauche, 0, 0)
        Me.MainLayoutPanel1.Controls.Add(Me.Haut, 1, 0)
        Me.MainLayoutPanel1.Controls.Add(Me.Bas, 1, 2)
        Me.MainLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MainLayoutPanel1.Name = "MainLayoutPanel1"
        Me.MainLayoutPanel1.RowCount = 3
        Me.MainLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.MainLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.MainLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.MainLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayoutPanel1.Size = New System.Drawing.Size(555, 415)
        Me.MainLayoutPanel1.TabIndex = 0
        '
        'BasDroite
        '
        Me.BasDroite.BackColor = System.Drawing.Color.Black
        Me.BasDroite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BasDroite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BasDroite.Location = New System.Drawing.Point(447, 335)
        Me.BasDroite.Name = "BasDroite"
        Me.BasDroite.Size = New System.Drawing.Size(105, 77)
        Me.BasDroite.TabIndex = 8
        Me.BasDroite.TabStop = False
        '
        'BasGauche
        '
        Me.BasGauche.BackColor = System.Drawing.Color.Black
        Me.BasGauche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BasGauche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BasGauche.Location = New System.Drawing.Point(3, 335)
        Me.BasGauche.Name = "BasGauche"
        Me.BasGauche.Size = New System.Drawing.Size(105, 77)
        Me.BasGauche.TabIndex = 6
        Me.BasGauche.TabStop = False
        '
        'Droite
        '
        Me.Droite.BackColor = System.Drawing.Color.Black
        Me.Droite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Droite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Droite.Location = New System.Drawing.Point(447, 86)
        Me.Droite.Name = "Droite"
        Me.Droite.Size = New System.Drawing.Size(105, 243)
        Me.Droite.TabIndex = 5
        Me.Droite.TabStop = False
        '
        'Gauche
        '
        Me.Gauche.BackColor = System.Drawing.Color.Black
        Me.Gauche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Gauche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Gauche.Location = New System.Drawing.Point(3, 86)
        Me.Gauche.Name = "Gauche"
        Me.Gauche.Size = New System.Drawing.Size(105, 243)
        Me.Gauche.TabIndex = 4
        Me.Gauche.TabStop = False
        '
        'HautDroite
        '
        Me.HautDroite.BackColor = System.Drawing.Color.Black
        Me.HautDroite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.HautDroite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HautDroite.Location = New System.Drawing.Point(447, 3)
        Me.HautDroite.Name = "HautDroite"
        Me.HautDroite.Size = New System.Drawing.Size(105, 77)
        Me.HautDroite.TabIndex = 3
        Me.HautDroite.TabStop = False
        '
        'InsidePanel
        '
        Me.InsidePanel.ColumnCount = 1
        Me.InsidePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.InsidePanel.Controls.Add(Me.Zoompanel, 0, 0)
        Me.InsidePanel.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.InsidePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InsidePanel.Location = New System.Drawing.Point(111, 83)
        Me.InsidePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.InsidePanel.Name = "InsidePanel"
        Me.InsidePanel.RowCount = 2
        Me.InsidePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.InsidePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.InsidePanel.Size = New System.Drawing.Size(333, 249)
        Me.InsidePanel.TabIndex = 0
        '
        'Zoompanel
        '
        Me.Zoompanel.ColumnCount = 2
        Me.Zoompanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Zoompanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Zoompanel.Controls.Add(Me.ZMoins, 0, 0)
        Me.Zoompanel.Controls.Add(Me.ZPlus, 0, 0)
        Me.Zoompanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zoompanel.Location = New System.Drawing.Point(0, 0)
        Me.Zoompanel.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.Zoompanel.Name = "Zoompanel"
        Me.Zoompanel.RowCount = 1
        Me.Zoompanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Zoompanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.Zoompanel.Size = New System.Drawing.Size(333, 121)
        Me.Zoompanel.TabIndex = 0
        '
        'ZMoins
        '
        Me.ZMoins.BackColor = System.Drawing.Color.Black
        Me.ZMoins.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ZMoins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZMoins.Location = New System.Drawing.Point(3, 3)
        Me.ZMoins.Name = "ZMoins"
        Me.ZMoins.Size = New System.Drawing.Size(160, 115)
        Me.ZMoins.TabIndex = 3
        Me.ZMoins.TabStop = False
        '
        'ZPlus
        '
        Me.ZPlus.BackColor = System.Drawing.Color.Black
        Me.ZPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ZPlus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZPlus.Location = New System.Drawing.Point(169, 3)
        Me.ZPlus.Name = "ZPlus"
        Me.ZPlus.Size = New System.Drawing.Size(161, 115)
        Me.ZPlus.TabIndex = 2
        Me.ZPlus.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RailGauche, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RailStop, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RailDroite, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 124)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(333, 125)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'RailGauche
        '
        Me.RailGauche.BackColor = System.Drawing.Color.Black
        Me.RailGauche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RailGauche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RailGauche.Location = New System.Drawing.Point(3, 3)
        Me.RailGauche.Name = "RailGauche"
        Me.RailGauche.Size = New System.Drawing.Size(110, 119)
        Me.RailGauche.TabIndex = 4
        Me.RailGauche.TabStop = False
        '
        'RailStop
        '
        Me.RailStop.BackColor = System.Drawing.Color.Black
        Me.RailStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RailStop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RailStop.Location = New System.Drawing.Point(119, 3)
        Me.RailStop.Name = "RailStop"
        Me.RailStop.Size = New System.Drawing.Size(93, 119)
        Me.RailStop.TabIndex = 3
        Me.RailStop.TabStop = False
        '
        'RailDroite
        '
        Me.RailDroite.BackColor = System.Drawing.Color.Black
        Me.RailDroite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RailDroite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RailDroite.Location = New System.Drawing.Point(218, 3)
        Me.RailDroite.Name = "RailDroite"
        Me.RailDroite.Size = New System.Drawing.Size(112, 119)
        Me.RailDroite.TabIndex = 2
        Me.RailDroite.TabStop = False
        '
        'HautGauche
        '
        Me.HautGauche.BackColor = System.Drawing.Color.Black
        Me.HautGauche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.HautGauche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HautGauche.Location = New System.Drawing.Point(3, 3)
        Me.HautGauche.Name = "HautGauche"
        Me.HautGauche.Size = New System.Drawing.Size(105, 77)
        Me.HautGauche.TabIndex = 1
        Me.HautGauche.TabStop = False
        '
        'Haut
        '
        Me.Haut.BackColor = System.Drawing.Color.Black
        Me.Haut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Haut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Haut.Location = New System.Drawing.Point(114, 3)
        Me.Haut.Name = "Haut"
        Me.Haut.Size = New System.Drawing.Size(327, 77)
        Me.Haut.TabIndex = 9
        Me.Haut.TabStop = False
        '
        'Bas
        '
        Me.Bas.BackColor = System.Drawing.Color.Black
        Me.Bas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Bas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bas.Location = New System.Drawing.Point(114, 335)
        Me.Bas.Name = "Bas"
        Me.Bas.Size = New System.Drawing.Size(327, 77)
        Me.Bas.TabIndex = 10
        Me.Bas.TabStop = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(555, 415)
        Me.Controls.Add(Me.MainLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Form2"
        Me.Opacity = 0.01R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Lansato5 TouchZone"
        Me.MainLayoutPanel1.ResumeLayout(False)
        CType(Me.BasDroite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasGauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Droite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HautDroite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InsidePanel.ResumeLayout(False)
        Me.Zoompanel.ResumeLayout(False)
        CType(Me.ZMoins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZPlus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.RailGauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailDroite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HautGauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Haut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BasDroite As System.Windows.Forms.PictureBox
    Friend WithEvents BasGauche As System.Windows.Forms.PictureBox
    Friend WithEvents Droite As System.Windows.Forms.PictureBox
    Friend WithEvents Gauche As System.Windows.Forms.PictureBox
    Friend WithEvents HautDroite As System.Windows.Forms.PictureBox
    Friend WithEvents InsidePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Zoompanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ZMoins As System.Windows.Forms.PictureBox
    Friend WithEvents ZPlus As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RailGauche As System.Windows.Forms.PictureBox
    Friend WithEvents RailStop As System.Windows.Forms.PictureBox
    Friend WithEvents RailDroite As System.Windows.Forms.PictureBox
    Friend WithEvents HautGauche As System.Windows.Forms.PictureBox
    Friend WithEvents Haut As System.Windows.Forms.PictureBox
    Friend WithEvents Bas As System.Windows.Forms.PictureBox
End Class
