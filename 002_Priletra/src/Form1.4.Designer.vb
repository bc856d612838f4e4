Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents EclairageAutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AxisContainer As System.Windows.Forms.Panel
    Friend WithEvents AxisServPipContainer As System.Windows.Forms.Panel
    Friend WithEvents PlayContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LireUnEnregistrementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AfficherUnePhotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoundObject As AxAXISMEDIACONTROLLib.AxAxisMediaControl
    Friend WithEvents myportbrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents DiagnosticRéseauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionLabel8 As System.Windows.Forms.Label
    Friend WithEvents QualInfo2 As System.Windows.Forms.Label
    Friend WithEvents ManuellementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MettreÀJourLansato5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuEtoile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents IdentifiantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MettreAJourIdentifiantMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouveauIdentifiantWebMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MAJIdentifiantFichierMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerIdentifiantMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoconnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoSauveMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitairesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurerLeRouteurMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditerLaConfMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiseAJourLansato5Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PEMMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuelMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindConf As System.Windows.Forms.Panel
    Friend WithEvents Search As System.Windows.Forms.TextBox
    Friend WithEvents IdentifiantList As cListbox
    Friend WithEvents ShowTouchHelp As System.Windows.Forms.PictureBox
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents QualPanel As System.Windows.Forms.Panel
    Friend WithEvents VolPanel As System.Windows.Forms.Panel
    Friend WithEvents BwAutoCon As System.ComponentModel.BackgroundWorker
    Friend WithEvents DiagnosticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PtzBtn As System.Windows.Forms.PictureBox
End Class
