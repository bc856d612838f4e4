Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PlayerPanel = New System.Windows.Forms.Panel
        Me.QualPanel = New System.Windows.Forms.Panel
        Me.QualInfo2 = New System.Windows.Forms.Label
        Me.Perf = New System.Windows.Forms.PictureBox
        Me.DebitVideoTrackBar = New Priletra.gTrackBar
        Me.Qual = New System.Windows.Forms.PictureBox
        Me.BtnPanel = New System.Windows.Forms.Panel
        Me.Photo = New System.Windows.Forms.PictureBox
        Me.PlayVid = New System.Windows.Forms.PictureBox
        Me.RecVid = New System.Windows.Forms.PictureBox
        Me.RatioLock_Btn = New System.Windows.Forms.PictureBox
        Me.CommandeTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Controleur = New System.Windows.Forms.Panel
        Me.PtzBtn = New System.Windows.Forms.PictureBox
        Me.FindConf = New System.Windows.Forms.Panel
        Me.Search = New System.Windows.Forms.TextBox
        Me.IdentifiantList = New Priletra.cListbox
        Me.ZplusBtn = New System.Windows.Forms.PictureBox
        Me.HautBtn = New System.Windows.Forms.PictureBox
        Me.VersionLabel8 = New System.Windows.Forms.Label
        Me.ShowTouchHelp = New System.Windows.Forms.PictureBox
        Me.Flip_Btn = New System.Windows.Forms.PictureBox
        Me.myportbrowser = New System.Windows.Forms.WebBrowser
        Me.MenuEtoile = New System.Windows.Forms.PictureBox
        Me.IdentifiantProgress = New System.Windows.Forms.PictureBox
        Me.Relais1Btn = New System.Windows.Forms.PictureBox
        Me.OpenCloseController = New System.Windows.Forms.PictureBox
        Me.CamZone = New System.Windows.Forms.Panel
        Me.CamContainer = New System.Windows.Forms.Panel
        Me.Relais2Btn = New System.Windows.Forms.PictureBox
        Me.RailGaucheBtn = New System.Windows.Forms.PictureBox
        Me.RailDroiteBtn = New System.Windows.Forms.PictureBox
        Me.RailStopBtn = New System.Windows.Forms.PictureBox
        Me.HautGaucheBtn = New System.Windows.Forms.PictureBox
        Me.GaucheBtn = New System.Windows.Forms.PictureBox
        Me.BasGaucheBtn = New System.Windows.Forms.PictureBox
        Me.HautDroiteBtn = New System.Windows.Forms.PictureBox
        Me.DroiteBtn = New System.Windows.Forms.PictureBox
        Me.BasDroiteBtn = New System.Windows.Forms.PictureBox
        Me.BasBtn = New System.Windows.Forms.PictureBox
        Me.ZmoinsBtn = New System.Windows.Forms.PictureBox
        Me.ParlerBtn = New System.Windows.Forms.PictureBox
        Me.AutoBtn = New System.Windows.Forms.PictureBox
        Me.AmpouleBtn = New System.Windows.Forms.PictureBox
        Me.SlideRight = New System.Windows.Forms.PictureBox
        Me.SlideLeft = New System.Windows.Forms.PictureBox
        Me.SoundObject = New AxAXISMEDIACONTROLLib.AxAxisMediaControl
        Me.VideoPanel = New System.Windows.Forms.Panel
        Me.VolPanel = New System.Windows.Forms.Panel
        Me.MaximizeButton = New System.Windows.Forms.PictureBox
        Me.VolumeMicTrackBar = New Priletra.gTrackBar
        Me.VolumeTrackBar = New Priletra.gTrackBar
        Me.Sound = New System.Windows.Forms.PictureBox
        Me.Mic = New System.Windows.Forms.PictureBox
        Me.CrossD = New System.Windows.Forms.PictureBox
        Me.CrossC = New System.Windows.Forms.PictureBox
        Me.AxisServPipContainer = New System.Windows.Forms.Panel
        Me.AxisServPip = New AxAXISMEDIACONTROLLib.AxAxisMediaControl
        Me.CrossB = New System.Windows.Forms.PictureBox
        Me.CrossA = New System.Windows.Forms.PictureBox
        Me.AxisContainer = New System.Windows.Forms.Panel
        Me.AxisServ = New AxAXISMEDIACONTROLLib.AxAxisMediaControl
        Me.LumAuto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EclairageAutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LireUnEnregistrementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AfficherUnePhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuEtoile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.IdentifiantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MettreAJourIdentifiantMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NouveauIdentifiantWebMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MAJIdentifiantFichierMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SupprimerIdentifiantMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoSauveMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilitairesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurerLeRouteurMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EditerLaConfMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MiseAJourLansato5Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagnosticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PEMMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuelMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.QuitterMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MettreÀJourToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DepuisInternetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DepuisUnFichierToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SupprimerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuellementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagnosticRéseauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AfficherLaConfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MettreÀJourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NouvelIdentifiantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSystemWatch = New System.IO.FileSystemWatcher
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.DepuisUnFichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MettreÀJourLansato5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BwAutoCon = New System.ComponentModel.BackgroundWorker
        Me.PlayerPanel.SuspendLayout()
        Me.QualPanel.SuspendLayout()
        CType(Me.Perf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BtnPanel.SuspendLayout()
        CType(Me.Photo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayVid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecVid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatioLock_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Controleur.SuspendLayout()
        CType(Me.PtzBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FindConf.SuspendLayout()
        CType(Me.ZplusBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HautBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShowTouchHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flip_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuEtoile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdentifiantProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Relais1Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpenCloseController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CamZone.SuspendLayout()
        CType(Me.Relais2Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailGaucheBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailDroiteBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailStopBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HautGaucheBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GaucheBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasGaucheBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HautDroiteBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DroiteBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasDroiteBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZmoinsBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParlerBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmpouleBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlideRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlideLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoundObject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VideoPanel.SuspendLayout()
        Me.VolPanel.SuspendLayout()
        CType(Me.MaximizeButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CrossD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CrossC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AxisServPipContainer.SuspendLayout()
        CType(Me.AxisServPip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CrossB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CrossA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AxisContainer.SuspendLayout()
        CType(Me.AxisServ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LumAuto.SuspendLayout()
        Me.PlayContext.SuspendLayout()
        Me.ContextMenuEtoile.SuspendLayout()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.FileSystemWatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PlayerPanel
        '
        Me.PlayerPanel.Controls.Add(Me.QualPanel)
        Me.PlayerPanel.Controls.Add(Me.BtnPanel)
        resources.ApplyResources(Me.PlayerPanel, "PlayerPanel")
        Me.PlayerPanel.Name = "PlayerPanel"
        '
        'QualPanel
        '
        Me.QualPanel.Controls.Add(Me.QualInfo2)
        Me.QualPanel.Controls.Add(Me.Perf)
        Me.QualPanel.Controls.Add(Me.DebitVideoTrackBar)
        Me.QualPanel.Controls.Add(Me.Qual)
        resources.ApplyResources(Me.QualPanel, "QualPanel")
        Me.QualPanel.Name = "QualPanel"
        '
        'QualInfo2
        '
        Me.QualInfo2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.QualInfo2, "QualInfo2")
        Me.QualInfo2.ForeColor = System.Drawing.Color.White
        Me.QualInfo2.Name = "QualInfo2"
        '
        'Perf
        '
        Me.Perf.BackColor = System.Drawing.Color.Transparent
        Me.Perf.Image = My.Resources.Resources.perf
        resources.ApplyResources(Me.Perf, "Perf")
        Me.Perf.Name = "Perf"
        Me.Perf.TabStop = False
        '
        'DebitVideoTrackBar
        '
        Me.DebitVideoTrackBar.AButColorA = System.Drawing.Color.Transparent
        Me.DebitVideoTrackBar.AButColorB = System.Drawing.Color.Transparent
        Me.DebitVideoTrackBar.AButColorBorder = System.Drawing.Color.Transparent
        Me.DebitVideoTrackBar.ArrowColorDown = System.Drawing.Color.White
        Me.DebitVideoTrackBar.ArrowColorHover = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DebitVideoTrackBar.ArrowColorUp = System.Drawing.Color.White
        Me.DebitVideoTrackBar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.DebitVideoTrackBar, "DebitVideoTrackBar")
        Me.DebitVideoTrackBar.BorderColor = System.Drawing.Color.Transparent
        Me.DebitVideoTrackBar.BorderShow = False
        Me.DebitVideoTrackBar.BrushDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DebitVideoTrackBar.BrushStyle = Priletra.gTrackBar.eBrushStyle.Linear2
        Me.DebitVideoTrackBar.ChangeLarge = 512
        Me.DebitVideoTrackBar.ChangeSmall = 64
        Me.DebitVideoTrackBar.ColorDown = System.Drawing.Color.Silver
        Me.DebitVideoTrackBar.ColorDownBorder = System.Drawing.Color.DimGray
        Me.DebitVideoTrackBar.ColorDownHiLt = System.Drawing.Color.White
        Me.DebitVideoTrackBar.ColorHover = System.Drawing.Color.WhiteSmoke
        Me.DebitVideoTrackBar.ColorHoverBorder = System.Drawing.Color.Silver
        Me.DebitVideoTrackBar.ColorHoverHiLt = System.Drawing.Color.LightGray
        Me.DebitVideoTrackBar.ColorUp = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DebitVideoTrackBar.ColorUpBorder = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DebitVideoTrackBar.ColorUpHiLt = System.Drawing.Color.White
        Me.DebitVideoTrackBar.FloatValue = False
        Me.DebitVideoTrackBar.FloatValueFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.DebitVideoTrackBar.FloatValueFontColor = System.Drawing.Color.MediumBlue
        Me.DebitVideoTrackBar.Label = ""
        Me.DebitVideoTrackBar.LabelAlighnment = System.Drawing.StringAlignment.Far
        Me.DebitVideoTrackBar.LabelColor = System.Drawing.Color.MediumBlue
        Me.DebitVideoTrackBar.LabelFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DebitVideoTrackBar.LabelPadding = New System.Windows.Forms.Padding(3)
        Me.DebitVideoTrackBar.LabelShow = False
        Me.DebitVideoTrackBar.MaxValue = 99
        Me.DebitVideoTrackBar.MinValue = 0
        Me.DebitVideoTrackBar.Name = "DebitVideoTrackBar"
        Me.DebitVideoTrackBar.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.DebitVideoTrackBar.ShowFocus = False
        Me.DebitVideoTrackBar.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.DebitVideoTrackBar.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        Me.DebitVideoTrackBar.SliderColorHigh = System.Drawing.Color.DimGray
        Me.DebitVideoTrackBar.SliderColorLow = System.Drawing.Color.White
        Me.DebitVideoTrackBar.SliderFocalPt = CType(resources.GetObject("DebitVideoTrackBar.SliderFocalPt"), System.Drawing.PointF)
        Me.DebitVideoTrackBar.SliderHighlightPt = CType(resources.GetObject("DebitVideoTrackBar.SliderHighlightPt"), System.Drawing.PointF)
        Me.DebitVideoTrackBar.SliderShape = Priletra.gTrackBar.eShape.Rectangle
        Me.DebitVideoTrackBar.SliderSize = New System.Drawing.Size(6, 18)
        Me.DebitVideoTrackBar.SliderWidth = 2
        Me.DebitVideoTrackBar.TabStop = False
        Me.DebitVideoTrackBar.TickColor = System.Drawing.Color.White
        Me.DebitVideoTrackBar.TickInterval = 1
        Me.DebitVideoTrackBar.TickType = Priletra.gTrackBar.eTickType.None
        Me.DebitVideoTrackBar.TickWidth = 2
        Me.DebitVideoTrackBar.UpDownAutoWidth = False
        Me.DebitVideoTrackBar.UpDownWidth = 16
        Me.DebitVideoTrackBar.Value = 6
        Me.DebitVideoTrackBar.ValueBox = Priletra.gTrackBar.eValueBox.None
        Me.DebitVideoTrackBar.ValueBoxBackColor = System.Drawing.Color.White
        Me.DebitVideoTrackBar.ValueBoxBorder = System.Drawing.Color.MediumBlue
        Me.DebitVideoTrackBar.ValueBoxFont = New System.Drawing.Font("Arial", 8.25!)
        Me.DebitVideoTrackBar.ValueBoxFontColor = System.Drawing.Color.MediumBlue
        Me.DebitVideoTrackBar.ValueBoxShape = Priletra.gTrackBar.eShape.Rectangle
        Me.DebitVideoTrackBar.ValueBoxSize = New System.Drawing.Size(30, 20)
        '
        'Qual
        '
        Me.Qual.BackColor = System.Drawing.Color.Transparent
        Me.Qual.Image = My.Resources.Resources.qual
        resources.ApplyResources(Me.Qual, "Qual")
        Me.Qual.Name = "Qual"
        Me.Qual.TabStop = False
        '
        'BtnPanel
        '
        Me.BtnPanel.Controls.Add(Me.Photo)
        Me.BtnPanel.Controls.Add(Me.PlayVid)
        Me.BtnPanel.Controls.Add(Me.RecVid)
        Me.BtnPanel.Controls.Add(Me.RatioLock_Btn)
        resources.ApplyResources(Me.BtnPanel, "BtnPanel")
        Me.BtnPanel.Name = "BtnPanel"
        '
        'Photo
        '
        Me.Photo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Photo, "Photo")
        Me.Photo.Name = "Photo"
        Me.Photo.TabStop = False
        '
        'PlayVid
        '
        Me.PlayVid.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PlayVid, "PlayVid")
        Me.PlayVid.Name = "PlayVid"
        Me.PlayVid.TabStop = False
        '
        'RecVid
        '
        Me.RecVid.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RecVid, "RecVid")
        Me.RecVid.Name = "RecVid"
        Me.RecVid.TabStop = False
        '
        'RatioLock_Btn
        '
        Me.RatioLock_Btn.BackColor = System.Drawing.Color.Transparent
        Me.RatioLock_Btn.Image = My.Resources.Resources.cad_closed43
        resources.ApplyResources(Me.RatioLock_Btn, "RatioLock_Btn")
        Me.RatioLock_Btn.Name = "RatioLock_Btn"
        Me.RatioLock_Btn.TabStop = False
        '
        'CommandeTip
        '
        Me.CommandeTip.AutomaticDelay = 0
        Me.CommandeTip.AutoPopDelay = 2000
        Me.CommandeTip.ForeColor = System.Drawing.Color.Transparent
        Me.CommandeTip.InitialDelay = 2000
        Me.CommandeTip.ReshowDelay = 2000
        Me.CommandeTip.UseAnimation = False
        Me.CommandeTip.UseFading = False
        '
        'Controleur
        '
        Me.Controleur.BackColor = System.Drawing.Color.Transparent
        Me.Controleur.BackgroundImage = My.Resources.Resources.fondcontroleur
        Me.Controleur.Controls.Add(Me.PtzBtn)
        Me.Controleur.Controls.Add(Me.FindConf)
        Me.Controleur.Controls.Add(Me.ZplusBtn)
        Me.Controleur.Controls.Add(Me.HautBtn)
        Me.Controleur.Controls.Add(Me.VersionLabel8)
        Me.Controleur.Controls.Add(Me.ShowTouchHelp)
        Me.Controleur.Controls.Add(Me.Flip_Btn)
        Me.Controleur.Controls.Add(Me.myportbrowser)
        Me.Controleur.Controls.Add(Me.MenuEtoile)
        Me.Controleur.Controls.Add(Me.IdentifiantProgress)
        Me.Controleur.Controls.Add(Me.Relais1Btn)
        Me.Controleur.Controls.Add(Me.OpenCloseController)
        Me.Controleur.Controls.Add(Me.CamZone)
        Me.Controleur.Controls.Add(Me.Relais2Btn)
        Me.Controleur.Controls.Add(Me.RailGaucheBtn)
        Me.Controleur.Controls.Add(Me.RailDroiteBtn)
        Me.Controleur.Controls.Add(Me.RailStopBtn)
        Me.Controleur.Controls.Add(Me.HautGaucheBtn)
        Me.Controleur.Controls.Add(Me.GaucheBtn)
        Me.Controleur.Controls.Add(Me.BasGaucheBtn)
        Me.Controleur.Controls.Add(Me.HautDroiteBtn)
        Me.Controleur.Controls.Add(Me.DroiteBtn)
        Me.Controleur.Controls.Add(Me.BasDroiteBtn)
        Me.Controleur.Controls.Add(Me.BasBtn)
        Me.Controleur.Controls.Add(Me.ZmoinsBtn)
        Me.Controleur.Controls.Add(Me.ParlerBtn)
        Me.Controleur.Controls.Add(Me.AutoBtn)
        Me.Controleur.Controls.Add(Me.AmpouleBtn)
        Me.Controleur.Controls.Add(Me.SlideRight)
        Me.Controleur.Controls.Add(Me.SlideLeft)
        resources.ApplyResources(Me.Controleur, "Controleur")
        Me.Controleur.Name = "Controleur"
        '
        'PtzBtn
        '
        Me.PtzBtn.BackColor = System.Drawing.Color.Transparent
        Me.PtzBtn.Image = My.Resources.Resources.presets
        resources.ApplyResources(Me.PtzBtn, "PtzBtn")
        Me.PtzBtn.Name = "PtzBtn"
        Me.PtzBtn.TabStop = False
        '
        'FindConf
        '
        Me.FindConf.Controls.Add(Me.Search)
        Me.FindConf.Controls.Add(Me.IdentifiantList)
        resources.ApplyResources(Me.FindConf, "FindConf")
        Me.FindConf.Name = "FindConf"
        '
        'Search
        '
        Me.Search.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Search, "Search")
        Me.Search.Name = "Search"
        '
        'IdentifiantList
        '
        Me.IdentifiantList.BackColor = System.Drawing.Color.White
        Me.IdentifiantList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IdentifiantList.ForeColor = System.Drawing.Color.Black
        Me.IdentifiantList.FormattingEnabled = True
        resources.ApplyResources(Me.IdentifiantList, "IdentifiantList")
        Me.IdentifiantList.Name = "IdentifiantList"
        '
        'ZplusBtn
        '
        Me.ZplusBtn.BackColor = System.Drawing.Color.Transparent
        Me.ZplusBtn.Image = My.Resources.Resources.zplus
        resources.ApplyResources(Me.ZplusBtn, "ZplusBtn")
        Me.ZplusBtn.Name = "ZplusBtn"
        Me.ZplusBtn.TabStop = False
        '
        'HautBtn
        '
        Me.HautBtn.BackColor = System.Drawing.Color.Transparent
        Me.HautBtn.Image = My.Resources.Resources.haut
        resources.ApplyResources(Me.HautBtn, "HautBtn")
        Me.HautBtn.Name = "HautBtn"
        Me.HautBtn.TabStop = False
        '
        'VersionLabel8
        '
        Me.VersionLabel8.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.VersionLabel8, "VersionLabel8")
        Me.VersionLabel8.Name = "VersionLabel8"
        '
        'ShowTouchHelp
        '
        Me.ShowTouchHelp.BackColor = System.Drawing.Color.Transparent
        Me.ShowTouchHelp.BackgroundImage = My.Resources.Resources.touchhelp_
        resources.ApplyResources(Me.ShowTouchHelp, "ShowTouchHelp")
        Me.ShowTouchHelp.Name = "ShowTouchHelp"
        Me.ShowTouchHelp.TabStop = False
        '
        'Flip_Btn
        '
        Me.Flip_Btn.BackColor = System.Drawing.Color.Transparent
        Me.Flip_Btn.Image = My.Resources.Resources.flip
        resources.ApplyResources(Me.Flip_Btn, "Flip_Btn")
        Me.Flip_Btn.Name = "Flip_Btn"
        Me.Flip_Btn.TabStop = False
        '
        'myportbrowser
        '
        resources.ApplyResources(Me.myportbrowser, "myportbrowser")
        Me.myportbrowser.Name = "myportbrowser"
        '
        'MenuEtoile
        '
        resources.ApplyResources(Me.MenuEtoile, "MenuEtoile")
        Me.MenuEtoile.Name = "MenuEtoile"
        Me.MenuEtoile.TabStop = False
        '
        'IdentifiantProgress
        '
        resources.ApplyResources(Me.IdentifiantProgress, "IdentifiantProgress")
        Me.IdentifiantProgress.Name = "IdentifiantProgress"
        Me.IdentifiantProgress.TabStop = False
        '
        'Relais1Btn
        '
        Me.Relais1Btn.BackColor = System.Drawing.Color.Transparent
        Me.Relais1Btn.Image = My.Resources.Resources.r1
        resources.ApplyResources(Me.Relais1Btn, "Relais1Btn")
        Me.Relais1Btn.Name = "Relais1Btn"
        Me.Relais1Btn.TabStop = False
        '
        'OpenCloseController
        '
        Me.OpenCloseController.BackColor = System.Drawing.Color.Transparent
        Me.OpenCloseController.Image = My.Resources.Resources.openclosectrl
        resources.ApplyResources(Me.OpenCloseController, "OpenCloseController")
        Me.OpenCloseController.Name = "OpenCloseController"
        Me.OpenCloseController.TabStop = False
        '
        'CamZone
        '
        Me.CamZone.BackColor = System.Drawing.Color.Transparent
        Me.CamZone.Controls.Add(Me.CamContainer)
        Me.CamZone.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.CamZone, "CamZone")
        Me.CamZone.Name = "CamZone"
        '
        'CamContainer
        '
        resources.ApplyResources(Me.CamContainer, "CamContainer")
        Me.CamContainer.BackColor = System.Drawing.Color.Transparent
        Me.CamContainer.ForeColor = System.Drawing.Color.Black
        Me.CamContainer.Name = "CamContainer"
        '
        'Relais2Btn
        '
        Me.Relais2Btn.BackColor = System.Drawing.Color.Transparent
        Me.Relais2Btn.Image = My.Resources.Resources.r2
        resources.ApplyResources(Me.Relais2Btn, "Relais2Btn")
        Me.Relais2Btn.Name = "Relais2Btn"
        Me.Relais2Btn.TabStop = False
        '
        'RailGaucheBtn
        '
        Me.RailGaucheBtn.BackColor = System.Drawing.Color.Transparent
        Me.RailGaucheBtn.Image = My.Resources.Resources.railgauche
        resources.ApplyResources(Me.RailGaucheBtn, "RailGaucheBtn")
        Me.RailGaucheBtn.Name = "RailGaucheBtn"
        Me.RailGaucheBtn.TabStop = False
        '
        'RailDroiteBtn
        '
        Me.RailDroiteBtn.BackColor = System.Drawing.Color.Transparent
        Me.RailDroiteBtn.Image = My.Resources.Resources.raildroite
        resources.ApplyResources(Me.RailDroiteBtn, "RailDroiteBtn")
        Me.RailDroiteBtn.Name = "RailDroiteBtn"
        Me.RailDroiteBtn.TabStop = False
        '
        'RailStopBtn
        '
        Me.RailStopBtn.BackColor = System.Drawing.Color.Transparent
        Me.RailStopBtn.Image = My.Resources.Resources.railstop
        resources.ApplyResources(Me.RailStopBtn, "RailStopBtn")
        Me.RailStopBtn.Name = "RailStopBtn"
        Me.RailStopBtn.TabStop = False
        '
        'HautGaucheBtn
        '
        Me.HautGaucheBtn.BackColor = System.Drawing.Color.Transparent
        Me.HautGaucheBtn.Image = My.Resources.Resources.diag_haut_gauche
        resources.ApplyResources(Me.HautGaucheBtn, "HautGaucheBtn")
        Me.HautGaucheBtn.Name = "HautGaucheBtn"
        Me.HautGaucheBtn.TabStop = False
        '
        'GaucheBtn
        '
        Me.GaucheBtn.BackColor = System.Drawing.Color.Transparent
        Me.GaucheBtn.Image = My.Resources.Resources.gauche
        resources.ApplyResources(Me.GaucheBtn, "GaucheBtn")
        Me.GaucheBtn.Name = "GaucheBtn"
        Me.GaucheBtn.TabStop = False
        '
        'BasGaucheBtn
        '
        Me.BasGaucheBtn.BackColor = System.Drawing.Color.Transparent
        Me.BasGaucheBtn.Image = My.Resources.Resources.diag_bas_gauche
        resources.ApplyResources(Me.BasGaucheBtn, "BasGaucheBtn")
        Me.BasGaucheBtn.Name = "BasGaucheBtn"
        Me.BasGaucheBtn.TabStop = False
        '
        'HautDroiteBtn
        '
        Me.HautDroiteBtn.BackColor = System.Drawing.Color.Transparent
        Me.HautDroiteBtn.Image = My.Resources.Resources.diag_haut_droite
        resources.ApplyResources(Me.HautDroiteBtn, "HautDroiteBtn")
        Me.HautDroiteBtn.Name = "HautDroiteBtn"
        Me.HautDroiteBtn.TabStop = False
        '
        'DroiteBtn
        '
        Me.DroiteBtn.BackColor = System.Drawing.Color.Transparent
        Me.DroiteBtn.Image = My.Resources.Resources.droite
        resources.ApplyResources(Me.DroiteBtn, "DroiteBtn")
        Me.DroiteBtn.Name = "DroiteBtn"
        Me.DroiteBtn.TabStop = False
        '
        'BasDroiteBtn
        '
        Me.BasDroiteBtn.BackColor = System.Drawing.Color.Transparent
        Me.BasDroiteBtn.Image = My.Resources.Resources.diag_bas_droite
        resources.ApplyResources(Me.BasDroiteBtn, "BasDroiteBtn")
        Me.BasDroiteBtn.Name = "BasDroiteBtn"
        Me.BasDroiteBtn.TabStop = False
        '
        'BasBtn
        '
        Me.BasBtn.BackColor = System.Drawing.Color.Transparent
        Me.BasBtn.Image = My.Resources.Resources.bas
        resources.ApplyResources(Me.BasBtn, "BasBtn")
        Me.BasBtn.Name = "BasBtn"
        Me.BasBtn.TabStop = False
        '
        'ZmoinsBtn
        '
        Me.ZmoinsBtn.BackColor = System.Drawing.Color.Transparent
        Me.ZmoinsBtn.Image = My.Resources.Resources.zmoins
        resources.ApplyResources(Me.ZmoinsBtn, "ZmoinsBtn")
        Me.ZmoinsBtn.Name = "ZmoinsBtn"
        Me.ZmoinsBtn.TabStop = False
        '
        'ParlerBtn
        '
        Me.ParlerBtn.BackColor = System.Drawing.Color.Transparent
        Me.ParlerBtn.Image = My.Resources.Resources.parler
        resources.ApplyResources(Me.ParlerBtn, "ParlerBtn")
        Me.ParlerBtn.Name = "ParlerBtn"
        Me.ParlerBtn.TabStop = False
        '
        'AutoBtn
        '
        Me.AutoBtn.BackColor = System.Drawing.Color.Transparent
        Me.AutoBtn.Image = My.Resources.Resources._auto
        resources.ApplyResources(Me.AutoBtn, "AutoBtn")
        Me.AutoBtn.Name = "AutoBtn"
        Me.AutoBtn.TabStop = False
        '
        'AmpouleBtn
        '
        Me.AmpouleBtn.BackColor = System.Drawing.Color.Transparent
        Me.AmpouleBtn.Image = My.Resources.Resources.amp
        resources.ApplyResources(Me.AmpouleBtn, "AmpouleBtn")
        Me.AmpouleBtn.Name = "AmpouleBtn"
        Me.AmpouleBtn.TabStop = False
        '
        'SlideRight
        '
        Me.SlideRight.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SlideRight, "SlideRight")
        Me.SlideRight.Name = "SlideRight"
        Me.SlideRight.TabStop = False
        '
        'SlideLeft
        '
        resources.ApplyResources(Me.SlideLeft, "SlideLeft")
        Me.SlideLeft.Name = "SlideLeft"
        Me.SlideLeft.TabStop = False
        '
        'SoundObject
        '
        resources.ApplyResources(Me.SoundObject, "SoundObject")
        Me.SoundObject.Name = "SoundObject"
        Me.SoundObject.OcxState = CType(resources.GetObject("SoundObject.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SoundObject.TabStop = False
        '
        'VideoPanel
        '
        Me.VideoPanel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VideoPanel, "VideoPanel")
        Me.VideoPanel.Controls.Add(Me.VolPanel)
        Me.VideoPanel.Controls.Add(Me.CrossD)
        Me.VideoPanel.Controls.Add(Me.CrossC)
        Me.VideoPanel.Controls.Add(Me.AxisServPipContainer)
        Me.VideoPanel.Controls.Add(Me.CrossB)
        Me.VideoPanel.Controls.Add(Me.CrossA)
        Me.VideoPanel.Controls.Add(Me.AxisContainer)
        Me.VideoPanel.Name = "VideoPanel"
        '
        'VolPanel
        '
        Me.VolPanel.Controls.Add(Me.MaximizeButton)
        Me.VolPanel.Controls.Add(Me.VolumeMicTrackBar)
        Me.VolPanel.Controls.Add(Me.VolumeTrackBar)
        Me.VolPanel.Controls.Add(Me.Sound)
        Me.VolPanel.Controls.Add(Me.Mic)
        resources.ApplyResources(Me.VolPanel, "VolPanel")
        Me.VolPanel.Name = "VolPanel"
        '
        'MaximizeButton
        '
        Me.MaximizeButton.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.MaximizeButton, "MaximizeButton")
        Me.MaximizeButton.Image = My.Resources.Resources.max_btn
        Me.MaximizeButton.Name = "MaximizeButton"
        Me.MaximizeButton.TabStop = False
        '
        'VolumeMicTrackBar
        '
        Me.VolumeMicTrackBar.AButColorA = System.Drawing.Color.Transparent
        Me.VolumeMicTrackBar.AButColorB = System.Drawing.Color.Transparent
        Me.VolumeMicTrackBar.AButColorBorder = System.Drawing.Color.Transparent
        Me.VolumeMicTrackBar.ArrowColorDown = System.Drawing.Color.White
        Me.VolumeMicTrackBar.ArrowColorHover = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeMicTrackBar.ArrowColorUp = System.Drawing.Color.White
        Me.VolumeMicTrackBar.BackColor = System.Drawing.Color.Transparent
        Me.VolumeMicTrackBar.BorderColor = System.Drawing.Color.White
        Me.VolumeMicTrackBar.BorderShow = False
        Me.VolumeMicTrackBar.BrushDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.VolumeMicTrackBar.BrushStyle = Priletra.gTrackBar.eBrushStyle.Linear2
        Me.VolumeMicTrackBar.ChangeLarge = 10
        Me.VolumeMicTrackBar.ChangeSmall = 5
        Me.VolumeMicTrackBar.ColorDown = System.Drawing.Color.Silver
        Me.VolumeMicTrackBar.ColorDownBorder = System.Drawing.Color.DimGray
        Me.VolumeMicTrackBar.ColorDownHiLt = System.Drawing.Color.White
        Me.VolumeMicTrackBar.ColorHover = System.Drawing.Color.WhiteSmoke
        Me.VolumeMicTrackBar.ColorHoverBorder = System.Drawing.Color.Silver
        Me.VolumeMicTrackBar.ColorHoverHiLt = System.Drawing.Color.LightGray
        Me.VolumeMicTrackBar.ColorUp = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeMicTrackBar.ColorUpBorder = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeMicTrackBar.ColorUpHiLt = System.Drawing.Color.White
        Me.VolumeMicTrackBar.FloatValue = False
        Me.VolumeMicTrackBar.FloatValueFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.VolumeMicTrackBar.FloatValueFontColor = System.Drawing.Color.MediumBlue
        Me.VolumeMicTrackBar.Label = ""
        Me.VolumeMicTrackBar.LabelAlighnment = System.Drawing.StringAlignment.Far
        Me.VolumeMicTrackBar.LabelColor = System.Drawing.Color.MediumBlue
        Me.VolumeMicTrackBar.LabelFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.VolumeMicTrackBar.LabelPadding = New System.Windows.Forms.Padding(3)
        Me.VolumeMicTrackBar.LabelShow = False
        resources.ApplyResources(Me.VolumeMicTrackBar, "VolumeMicTrackBar")
        Me.VolumeMicTrackBar.MaxValue = 100
        Me.VolumeMicTrackBar.MinValue = 0
        Me.VolumeMicTrackBar.Name = "VolumeMicTrackBar"
        Me.VolumeMicTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VolumeMicTrackBar.ShowFocus = False
        Me.VolumeMicTrackBar.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.VolumeMicTrackBar.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        Me.VolumeMicTrackBar.SliderColorHigh = System.Drawing.Color.DimGray
        Me.VolumeMicTrackBar.SliderColorLow = System.Drawing.Color.White
        Me.VolumeMicTrackBar.SliderFocalPt = CType(resources.GetObject("VolumeMicTrackBar.SliderFocalPt"), System.Drawing.PointF)
        Me.VolumeMicTrackBar.SliderHighlightPt = CType(resources.GetObject("VolumeMicTrackBar.SliderHighlightPt"), System.Drawing.PointF)
        Me.VolumeMicTrackBar.SliderShape = Priletra.gTrackBar.eShape.Rectangle
        Me.VolumeMicTrackBar.SliderSize = New System.Drawing.Size(22, 9)
        Me.VolumeMicTrackBar.SliderWidth = 2
        Me.VolumeMicTrackBar.TabStop = False
        Me.VolumeMicTrackBar.TickColor = System.Drawing.Color.White
        Me.VolumeMicTrackBar.TickInterval = 10
        Me.VolumeMicTrackBar.TickType = Priletra.gTrackBar.eTickType.Middle
        Me.VolumeMicTrackBar.TickWidth = 5
        Me.VolumeMicTrackBar.UpDownAutoWidth = False
        Me.VolumeMicTrackBar.UpDownWidth = 16
        Me.VolumeMicTrackBar.Value = 0
        Me.VolumeMicTrackBar.ValueBox = Priletra.gTrackBar.eValueBox.None
        Me.VolumeMicTrackBar.ValueBoxBackColor = System.Drawing.Color.White
        Me.VolumeMicTrackBar.ValueBoxBorder = System.Drawing.Color.MediumBlue
        Me.VolumeMicTrackBar.ValueBoxFont = New System.Drawing.Font("Arial", 8.25!)
        Me.VolumeMicTrackBar.ValueBoxFontColor = System.Drawing.Color.MediumBlue
        Me.VolumeMicTrackBar.ValueBoxShape = Priletra.gTrackBar.eShape.Rectangle
        Me.VolumeMicTrackBar.ValueBoxSize = New System.Drawing.Size(30, 20)
        '
        'VolumeTrackBar
        '
        Me.VolumeTrackBar.AButColorA = System.Drawing.Color.Transparent
        Me.VolumeTrackBar.AButColorB = System.Drawing.Color.Transparent
        Me.VolumeTrackBar.AButColorBorder = System.Drawing.Color.Transparent
        Me.VolumeTrackBar.ArrowColorDown = System.Drawing.Color.White
        Me.VolumeTrackBar.ArrowColorHover = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeTrackBar.ArrowColorUp = System.Drawing.Color.White
        Me.VolumeTrackBar.BackColor = System.Drawing.Color.Transparent
        Me.VolumeTrackBar.BorderColor = System.Drawing.Color.White
        Me.VolumeTrackBar.BorderShow = False
        Me.VolumeTrackBar.BrushDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.VolumeTrackBar.BrushStyle = Priletra.gTrackBar.eBrushStyle.Linear2
        Me.VolumeTrackBar.ChangeLarge = 10
        Me.VolumeTrackBar.ChangeSmall = 5
        Me.VolumeTrackBar.ColorDown = System.Drawing.Color.Silver
        Me.VolumeTrackBar.ColorDownBorder = System.Drawing.Color.DimGray
        Me.VolumeTrackBar.ColorDownHiLt = System.Drawing.Color.White
        Me.VolumeTrackBar.ColorHover = System.Drawing.Color.WhiteSmoke
        Me.VolumeTrackBar.ColorHoverBorder = System.Drawing.Color.Silver
        Me.VolumeTrackBar.ColorHoverHiLt = System.Drawing.Color.LightGray
        Me.VolumeTrackBar.ColorUp = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeTrackBar.ColorUpBorder = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeTrackBar.ColorUpHiLt = System.Drawing.Color.White
        Me.VolumeTrackBar.FloatValue = False
        Me.VolumeTrackBar.FloatValueFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.VolumeTrackBar.FloatValueFontColor = System.Drawing.Color.MediumBlue
        Me.VolumeTrackBar.Label = ""
        Me.VolumeTrackBar.LabelAlighnment = System.Drawing.StringAlignment.Far
        Me.VolumeTrackBar.LabelColor = System.Drawing.Color.MediumBlue
        Me.VolumeTrackBar.LabelFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.VolumeTrackBar.LabelPadding = New System.Windows.Forms.Padding(3)
        Me.VolumeTrackBar.LabelShow = False
        resources.ApplyResources(Me.VolumeTrackBar, "VolumeTrackBar")
        Me.VolumeTrackBar.MaxValue = 100
        Me.VolumeTrackBar.MinValue = 0
        Me.VolumeTrackBar.Name = "VolumeTrackBar"
        Me.VolumeTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VolumeTrackBar.ShowFocus = False
        Me.VolumeTrackBar.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.VolumeTrackBar.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        Me.VolumeTrackBar.SliderColorHigh = System.Drawing.Color.DimGray
        Me.VolumeTrackBar.SliderColorLow = System.Drawing.Color.White
        Me.VolumeTrackBar.SliderFocalPt = CType(resources.GetObject("VolumeTrackBar.SliderFocalPt"), System.Drawing.PointF)
        Me.VolumeTrackBar.SliderHighlightPt = CType(resources.GetObject("VolumeTrackBar.SliderHighlightPt"), System.Drawing.PointF)
        Me.VolumeTrackBar.SliderShape = Priletra.gTrackBar.eShape.Rectangle
        Me.VolumeTrackBar.SliderSize = New System.Drawing.Size(22, 9)
        Me.VolumeTrackBar.SliderWidth = 2
        Me.VolumeTrackBar.TabStop = False
        Me.VolumeTrackBar.TickColor = System.Drawing.Color.White
        Me.VolumeTrackBar.TickInterval = 10
        Me.VolumeTrackBar.TickType = Priletra.gTrackBar.eTickType.Middle
        Me.VolumeTrackBar.TickWidth = 5
        Me.VolumeTrackBar.UpDownAutoWidth = False
        Me.VolumeTrackBar.UpDownWidth = 16
        Me.VolumeTrackBar.Value = 0
        Me.VolumeTrackBar.ValueBox = Priletra.gTrackBar.eValueBox.None
        Me.VolumeTrackBar.ValueBoxBackColor = System.Drawing.Color.White
        Me.VolumeTrackBar.ValueBoxBorder = System.Drawing.Color.MediumBlue
        Me.VolumeTrackBar.ValueBoxFont = New System.Drawing.Font("Arial", 8.25!)
        Me.VolumeTrackBar.ValueBoxFontColor = System.Drawing.Color.MediumBlue
        Me.VolumeTrackBar.ValueBoxShape = Priletra.gTrackBar.eShape.Rectangle
        Me.VolumeTrackBar.ValueBoxSize = New System.Drawing.Size(30, 20)
        '
        'Sound
        '
        Me.Sound.BackColor = System.Drawing.Color.Transparent
        Me.Sound.BackgroundImage = My.Resources.Resources.sound
        resources.ApplyResources(Me.Sound, "Sound")
        Me.Sound.Name = "Sound"
        Me.Sound.TabStop = False
        '
        'Mic
        '
        Me.Mic.BackColor = System.Drawing.Color.Transparent
        Me.Mic.BackgroundImage = My.Resources.Resources.mic
        resources.ApplyResources(Me.Mic, "Mic")
        Me.Mic.Name = "Mic"
        Me.Mic.TabStop = False
        '
        'CrossD
        '
        resources.ApplyResources(Me.CrossD, "CrossD")
        Me.CrossD.Name = "CrossD"
        Me.CrossD.TabStop = False
        '
        'CrossC
        '
        resources.ApplyResources(Me.CrossC, "CrossC")
        Me.CrossC.Name = "CrossC"
        Me.CrossC.TabStop = False
        '
        'AxisServPipContainer
        '
        Me.AxisServPipContainer.Controls.Add(Me.AxisServPip)
        resources.ApplyResources(Me.AxisServPipContainer, "AxisServPipContainer")
        Me.AxisServPipContainer.Name = "AxisServPipContainer"
        '
        'AxisServPip
        '
        resources.ApplyResources(Me.AxisServPip, "AxisServPip")
        Me.AxisServPip.Name = "AxisServPip"
        Me.AxisServPip.OcxState = CType(resources.GetObject("AxisServPip.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxisServPip.TabStop = False
        '
        'CrossB
        '
        resources.ApplyResources(Me.CrossB, "CrossB")
        Me.CrossB.Name = "CrossB"
        Me.CrossB.TabStop = False
        '
        'CrossA
        '
        resources.ApplyResources(Me.CrossA, "CrossA")
        Me.CrossA.Name = "CrossA"
        Me.CrossA.TabStop = False
        '
        'AxisContainer
        '
        Me.AxisContainer.BackColor = System.Drawing.Color.Transparent
        Me.AxisContainer.Controls.Add(Me.AxisServ)
        resources.ApplyResources(Me.AxisContainer, "AxisContainer")
        Me.AxisContainer.Name = "AxisContainer"
        '
        'AxisServ
        '
        resources.ApplyResources(Me.AxisServ, "AxisServ")
        Me.AxisServ.Name = "AxisServ"
        Me.AxisServ.OcxState = CType(resources.GetObject("AxisServ.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxisServ.TabStop = False
        '
        'LumAuto
        '
        Me.LumAuto.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.LumAuto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EclairageAutoToolStripMenuItem})
        Me.LumAuto.Name = "LumAuto"
        resources.ApplyResources(Me.LumAuto, "LumAuto")
        '
        'EclairageAutoToolStripMenuItem
        '
        Me.EclairageAutoToolStripMenuItem.Name = "EclairageAutoToolStripMenuItem"
        resources.ApplyResources(Me.EclairageAutoToolStripMenuItem, "EclairageAutoToolStripMenuItem")
        '
        'PlayContext
        '
        Me.PlayContext.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.PlayContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LireUnEnregistrementToolStripMenuItem, Me.AfficherUnePhotoToolStripMenuItem})
        Me.PlayContext.Name = "PlayContext"
        resources.ApplyResources(Me.PlayContext, "PlayContext")
        '
        'LireUnEnregistrementToolStripMenuItem
        '
        Me.LireUnEnregistrementToolStripMenuItem.Name = "LireUnEnregistrementToolStripMenuItem"
        resources.ApplyResources(Me.LireUnEnregistrementToolStripMenuItem, "LireUnEnregistrementToolStripMenuItem")
        '
        'AfficherUnePhotoToolStripMenuItem
        '
        Me.AfficherUnePhotoToolStripMenuItem.Name = "AfficherUnePhotoToolStripMenuItem"
        resources.ApplyResources(Me.AfficherUnePhotoToolStripMenuItem, "AfficherUnePhotoToolStripMenuItem")
        '
        'ContextMenuEtoile
        '
        Me.ContextMenuEtoile.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuEtoile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IdentifiantToolStripMenuItem, Me.AutoconnectToolStripMenuItem, Me.UtilitairesToolStripMenuItem, Me.PEMMenu, Me.ConfigurationMenu, Me.AideToolStripMenuItem, Me.QuitterMenu})
        Me.ContextMenuEtoile.Name = "ContextMenuEtoile"
        resources.ApplyResources(Me.ContextMenuEtoile, "ContextMenuEtoile")
        '
        'IdentifiantToolStripMenuItem
        '
        Me.IdentifiantToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MettreAJourIdentifiantMenu, Me.NouveauIdentifiantWebMenu, Me.MAJIdentifiantFichierMenu, Me.SupprimerIdentifiantMenu})
        Me.IdentifiantToolStripMenuItem.Name = "IdentifiantToolStripMenuItem"
        resources.ApplyResources(Me.IdentifiantToolStripMenuItem, "IdentifiantToolStripMenuItem")
        '
        'MettreAJourIdentifiantMenu
        '
        Me.MettreAJourIdentifiantMenu.Name = "MettreAJourIdentifiantMenu"
        resources.ApplyResources(Me.MettreAJourIdentifiantMenu, "MettreAJourIdentifiantMenu")
        '
        'NouveauIdentifiantWebMenu
        '
        Me.NouveauIdentifiantWebMenu.Name = "NouveauIdentifiantWebMenu"
        resources.ApplyResources(Me.NouveauIdentifiantWebMenu, "NouveauIdentifiantWebMenu")
        '
        'MAJIdentifiantFichierMenu
        '
        Me.MAJIdentifiantFichierMenu.Name = "MAJIdentifiantFichierMenu"
        resources.ApplyResources(Me.MAJIdentifiantFichierMenu, "MAJIdentifiantFichierMenu")
        '
        'SupprimerIdentifiantMenu
        '
        Me.SupprimerIdentifiantMenu.Name = "SupprimerIdentifiantMenu"
        resources.ApplyResources(Me.SupprimerIdentifiantMenu, "SupprimerIdentifiantMenu")
        '
        'AutoconnectToolStripMenuItem
        '
        Me.AutoconnectToolStripMenuItem.CheckOnClick = True
        Me.AutoconnectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoSauveMenu})
        Me.AutoconnectToolStripMenuItem.Name = "AutoconnectToolStripMenuItem"
        resources.ApplyResources(Me.AutoconnectToolStripMenuItem, "AutoconnectToolStripMenuItem")
        '
        'AutoSauveMenu
        '
        Me.AutoSauveMenu.Name = "AutoSauveMenu"
        resources.ApplyResources(Me.AutoSauveMenu, "AutoSauveMenu")
        '
        'UtilitairesToolStripMenuItem
        '
        Me.UtilitairesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurerLeRouteurMenu, Me.EditerLaConfMenu, Me.MiseAJourLansato5Menu, Me.DiagnosticsToolStripMenuItem})
        Me.UtilitairesToolStripMenuItem.Name = "UtilitairesToolStripMenuItem"
        resources.ApplyResources(Me.UtilitairesToolStripMenuItem, "UtilitairesToolStripMenuItem")
        '
        'ConfigurerLeRouteurMenu
        '
        Me.ConfigurerLeRouteurMenu.Name = "ConfigurerLeRouteurMenu"
        resources.ApplyResources(Me.ConfigurerLeRouteurMenu, "ConfigurerLeRouteurMenu")
        '
        'EditerLaConfMenu
        '
        Me.EditerLaConfMenu.Name = "EditerLaConfMenu"
        resources.ApplyResources(Me.EditerLaConfMenu, "EditerLaConfMenu")
        '
        'MiseAJourLansato5Menu
        '
        Me.MiseAJourLansato5Menu.Name = "MiseAJourLansato5Menu"
        resources.ApplyResources(Me.MiseAJourLansato5Menu, "MiseAJourLansato5Menu")
        '
        'DiagnosticsToolStripMenuItem
        '
        Me.DiagnosticsToolStripMenuItem.Name = "DiagnosticsToolStripMenuItem"
        resources.ApplyResources(Me.DiagnosticsToolStripMenuItem, "DiagnosticsToolStripMenuItem")
        '
        'PEMMenu
        '
        Me.PEMMenu.Name = "PEMMenu"
        resources.ApplyResources(Me.PEMMenu, "PEMMenu")
        '
        'ConfigurationMenu
        '
        Me.ConfigurationMenu.Name = "ConfigurationMenu"
        resources.ApplyResources(Me.ConfigurationMenu, "ConfigurationMenu")
        '
        'AideToolStripMenuItem
        '
        Me.AideToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManuelMenu, Me.SupportMenu})
        Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
        resources.ApplyResources(Me.AideToolStripMenuItem, "AideToolStripMenuItem")
        '
        'ManuelMenu
        '
        Me.ManuelMenu.Name = "ManuelMenu"
        resources.ApplyResources(Me.ManuelMenu, "ManuelMenu")
        '
        'SupportMenu
        '
        Me.SupportMenu.Name = "SupportMenu"
        resources.ApplyResources(Me.SupportMenu, "SupportMenu")
        '
        'QuitterMenu
        '
        Me.QuitterMenu.Name = "QuitterMenu"
        resources.ApplyResources(Me.QuitterMenu, "QuitterMenu")
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.MainTableLayoutPanel, "MainTableLayoutPanel")
        Me.MainTableLayoutPanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.Controleur, 1, 0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.PlayerPanel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.VideoPanel, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'MettreÀJourToolStripMenuItem1
        '
        Me.MettreÀJourToolStripMenuItem1.Name = "MettreÀJourToolStripMenuItem1"
        resources.ApplyResources(Me.MettreÀJourToolStripMenuItem1, "MettreÀJourToolStripMenuItem1")
        '
        'DepuisInternetToolStripMenuItem1
        '
        Me.DepuisInternetToolStripMenuItem1.Name = "DepuisInternetToolStripMenuItem1"
        resources.ApplyResources(Me.DepuisInternetToolStripMenuItem1, "DepuisInternetToolStripMenuItem1")
        '
        'DepuisUnFichierToolStripMenuItem1
        '
        Me.DepuisUnFichierToolStripMenuItem1.Name = "DepuisUnFichierToolStripMenuItem1"
        resources.ApplyResources(Me.DepuisUnFichierToolStripMenuItem1, "DepuisUnFichierToolStripMenuItem1")
        '
        'SupprimerToolStripMenuItem1
        '
        Me.SupprimerToolStripMenuItem1.Name = "SupprimerToolStripMenuItem1"
        resources.ApplyResources(Me.SupprimerToolStripMenuItem1, "SupprimerToolStripMenuItem1")
        '
        'ManuellementToolStripMenuItem
        '
        Me.ManuellementToolStripMenuItem.Name = "ManuellementToolStripMenuItem"
        resources.ApplyResources(Me.ManuellementToolStripMenuItem, "ManuellementToolStripMenuItem")
        '
        'DiagnosticRéseauToolStripMenuItem
        '
        Me.DiagnosticRéseauToolStripMenuItem.Name = "DiagnosticRéseauToolStripMenuItem"
        resources.ApplyResources(Me.DiagnosticRéseauToolStripMenuItem, "DiagnosticRéseauToolStripMenuItem")
        '
        'AfficherLaConfToolStripMenuItem
        '
        Me.AfficherLaConfToolStripMenuItem.Name = "AfficherLaConfToolStripMenuItem"
        resources.ApplyResources(Me.AfficherLaConfToolStripMenuItem, "AfficherLaConfToolStripMenuItem")
        '
        'MettreÀJourToolStripMenuItem
        '
        Me.MettreÀJourToolStripMenuItem.Name = "MettreÀJourToolStripMenuItem"
        resources.ApplyResources(Me.MettreÀJourToolStripMenuItem, "MettreÀJourToolStripMenuItem")
        '
        'NouvelIdentifiantToolStripMenuItem
        '
        Me.NouvelIdentifiantToolStripMenuItem.Name = "NouvelIdentifiantToolStripMenuItem"
        resources.ApplyResources(Me.NouvelIdentifiantToolStripMenuItem, "NouvelIdentifiantToolStripMenuItem")
        '
        'SupprimerToolStripMenuItem
        '
        Me.SupprimerToolStripMenuItem.Name = "SupprimerToolStripMenuItem"
        resources.ApplyResources(Me.SupprimerToolStripMenuItem, "SupprimerToolStripMenuItem")
        '
        'FileSystemWatch
        '
        Me.FileSystemWatch.EnableRaisingEvents = True
        Me.FileSystemWatch.Filter = "*.in5"
        Me.FileSystemWatch.NotifyFilter = CType((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.LastWrite), System.IO.NotifyFilters)
        Me.FileSystemWatch.SynchronizingObject = Me.Controleur
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        resources.ApplyResources(Me.ToolStripMenuItem11, "ToolStripMenuItem11")
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        resources.ApplyResources(Me.ToolStripMenuItem12, "ToolStripMenuItem12")
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        resources.ApplyResources(Me.ToolStripMenuItem13, "ToolStripMenuItem13")
        '
        'DepuisUnFichierToolStripMenuItem
        '
        Me.DepuisUnFichierToolStripMenuItem.Name = "DepuisUnFichierToolStripMenuItem"
        resources.ApplyResources(Me.DepuisUnFichierToolStripMenuItem, "DepuisUnFichierToolStripMenuItem")
        '
        'MettreÀJourLansato5ToolStripMenuItem
        '
        Me.MettreÀJourLansato5ToolStripMenuItem.Name = "MettreÀJourLansato5ToolStripMenuItem"
        resources.ApplyResources(Me.MettreÀJourLansato5ToolStripMenuItem, "MettreÀJourLansato5ToolStripMenuItem")
        '
        'BwAutoCon
        '
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.MainTableLayoutPanel)
        Me.Controls.Add(Me.SoundObject)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.PlayerPanel.ResumeLayout(False)
        Me.QualPanel.ResumeLayout(False)
        CType(Me.Perf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BtnPanel.ResumeLayout(False)
        CType(Me.Photo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayVid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecVid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatioLock_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controleur.ResumeLayout(False)
        CType(Me.PtzBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FindConf.ResumeLayout(False)
        Me.FindConf.PerformLayout()
        CType(Me.ZplusBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HautBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShowTouchHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flip_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuEtoile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdentifiantProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Relais1Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpenCloseController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CamZone.ResumeLayout(False)
        CType(Me.Relais2Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailGaucheBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailDroiteBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailStopBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HautGaucheBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GaucheBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasGaucheBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HautDroiteBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DroiteBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasDroiteBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZmoinsBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParlerBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmpouleBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlideRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlideLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoundObject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VideoPanel.ResumeLayout(False)
        Me.VolPanel.ResumeLayout(False)
        CType(Me.MaximizeButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CrossD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CrossC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisServPipContainer.ResumeLayout(False)
        CType(Me.AxisServPip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CrossB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CrossA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisContainer.ResumeLayout(False)
        CType(Me.AxisServ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LumAuto.ResumeLayout(False)
        Me.PlayContext.ResumeLayout(False)
        Me.ContextMenuEtoile.ResumeLayout(False)
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.FileSystemWatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Controleur As System.Windows.Forms.Panel
    Friend WithEvents SlideLeft As System.Windows.Forms.PictureBox
    Friend WithEvents SlideRight As System.Windows.Forms.PictureBox
    Friend WithEvents VideoPanel As System.Windows.Forms.Panel
    Friend WithEvents AmpouleBtn As System.Windows.Forms.PictureBox
    Friend WithEvents ParlerBtn As System.Windows.Forms.PictureBox
    Friend WithEvents AutoBtn As System.Windows.Forms.PictureBox
    Friend WithEvents ZplusBtn As System.Windows.Forms.PictureBox
    Friend WithEvents HautBtn As System.Windows.Forms.PictureBox
    Friend WithEvents HautDroiteBtn As System.Windows.Forms.PictureBox
    Friend WithEvents DroiteBtn As System.Windows.Forms.PictureBox
    Friend WithEvents BasDroiteBtn As System.Windows.Forms.PictureBox
    Friend WithEvents BasBtn As System.Windows.Forms.PictureBox
    Friend WithEvents ZmoinsBtn As System.Windows.Forms.PictureBox
    Friend WithEvents RailGaucheBtn As System.Windows.Forms.PictureBox
    Friend WithEvents RailDroiteBtn As System.Windows.Forms.PictureBox
    Friend WithEvents RailStopBtn As System.Windows.Forms.PictureBox
    Friend WithEvents HautGaucheBtn As System.Windows.Forms.PictureBox
    Friend WithEvents GaucheBtn As System.Windows.Forms.PictureBox
    Friend WithEvents BasGaucheBtn As System.Windows.Forms.PictureBox
    Friend WithEvents Relais2Btn As System.Windows.Forms.PictureBox
    Friend WithEvents Relais1Btn As System.Windows.Forms.PictureBox
    Friend WithEvents CamZone As System.Windows.Forms.Panel
    Friend WithEvents CamContainer As System.Windows.Forms.Panel
    Friend WithEvents PlayerPanel As System.Windows.Forms.Panel
    Friend WithEvents Photo As System.Windows.Forms.PictureBox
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
