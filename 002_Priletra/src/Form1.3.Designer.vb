Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RecVid As System.Windows.Forms.PictureBox
    Friend WithEvents PlayVid As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPanel As System.Windows.Forms.Panel
    Friend WithEvents MaximizeButton As System.Windows.Forms.PictureBox
    Friend WithEvents OpenCloseController As System.Windows.Forms.PictureBox
    Friend WithEvents AxisServ As AxAXISMEDIACONTROLLib.AxAxisMediaControl
    Friend WithEvents VolumeTrackBar As Priletra.gTrackBar
    Friend WithEvents VolumeMicTrackBar As Priletra.gTrackBar
    Friend WithEvents DebitVideoTrackBar As Priletra.gTrackBar
    Friend WithEvents Perf As System.Windows.Forms.PictureBox
    Friend WithEvents Qual As System.Windows.Forms.PictureBox
    Friend WithEvents IdentifiantProgress As System.Windows.Forms.PictureBox
    Friend WithEvents CommandeTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuEtoile As System.Windows.Forms.PictureBox
    Friend WithEvents CrossA As System.Windows.Forms.PictureBox
    Friend WithEvents CrossB As System.Windows.Forms.PictureBox
    Friend WithEvents CrossD As System.Windows.Forms.PictureBox
    Friend WithEvents CrossC As System.Windows.Forms.PictureBox
    Friend WithEvents MettreÀJourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouvelIdentifiantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSystemWatch As System.IO.FileSystemWatcher
    Friend WithEvents Sound As System.Windows.Forms.PictureBox
    Friend WithEvents Mic As System.Windows.Forms.PictureBox
    Friend WithEvents RatioLock_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepuisUnFichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AxisServPip As AxAXISMEDIACONTROLLib.AxAxisMediaControl
    Friend WithEvents Flip_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents AfficherLaConfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MettreÀJourToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepuisInternetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepuisUnFichierToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LumAuto As System.Windows.Forms.ContextMenuStrip
End Class
