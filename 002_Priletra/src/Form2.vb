' Lays a grid of control regions over Form1 so that clicks and touches on them drive Form1's
' movement, zoom and rail commands. Each region's MouseDown and MouseUp call the matching Form1
' method, its MouseEnter sets a directional cursor, and the keyboard events go to Form1 unchanged.
' When a multitouch digitizer is present, the constructor also routes each region's TouchDown to
' its MouseDown sub and TouchMove to its MouseEnter sub. ShowHelp and HideHelp switch the form
' between a half-opaque help overlay and an almost invisible black layer; neither restores
' anything else, so they are meant to be called as a pair.
Imports Windows7.Multitouch
Imports Windows7.Multitouch.WinForms
Public Class Form2
#Region "Menu movments"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Windows7.Multitouch.Handler.DigitizerCapabilities.IsMultiTouchReady Then
            '' This section initializes factory objects for touch manipulation.

            Bas_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(Bas)

            AddHandler Bas_TouchDownHandler.TouchDown, AddressOf BasMD
            AddHandler Bas_TouchDownHandler.TouchMove, AddressOf BasME
            Haut_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(Haut)

            AddHandler Haut_TouchDownHandler.TouchDown, AddressOf HautMD
            AddHandler Haut_TouchDownHandler.TouchMove, AddressOf HautME
            HautGauche_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(HautGauche)

            AddHandler HautGauche_TouchDownHandler.TouchDown, AddressOf HautgaucheMD
            AddHandler HautGauche_TouchDownHandler.TouchMove, AddressOf HautgaucheME
            BasGauche_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(BasGauche)

            AddHandler BasGauche_TouchDownHandler.TouchDown, AddressOf BasgaucheMD
            AddHandler BasGauche_TouchDownHandler.TouchMove, AddressOf BasgaucheME
            Gauche_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(Gauche)

            AddHandler Gauche_TouchDownHandler.TouchDown, AddressOf GaucheMD
            AddHandler Gauche_TouchDownHandler.TouchMove, AddressOf GaucheME
            BasDroite_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(BasDroite)

            AddHandler BasDroite_TouchDownHandler.TouchDown, AddressOf BasDroiteMD
            AddHandler BasDroite_TouchDownHandler.TouchMove, AddressOf BasDroiteME
            HautDroite_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(HautDroite)

            AddHandler HautDroite_TouchDownHandler.TouchDown, AddressOf HautDroiteMD
            AddHandler HautDroite_TouchDownHandler.TouchMove, AddressOf HautDroiteME
            Droite_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(Droite)

            AddHandler Droite_TouchDownHandler.TouchDown, AddressOf DroiteMD
            AddHandler Droite_TouchDownHandler.TouchMove, AddressOf DroiteME

            ' ZPlus touches go to ZplusMD, which calls Form1's Zmoins method, so touch and mouse
            ' keep the same swapped zoom pairing.
            ZPlus_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(ZPlus)

            AddHandler ZPlus_TouchDownHandler.TouchDown, AddressOf ZplusMD
            AddHandler ZPlus_TouchDownHandler.TouchMove, AddressOf ZplusME
            ZMoins_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(ZMoins)

            AddHandler ZMoins_TouchDownHandler.TouchDown, AddressOf ZMoinsMD
            AddHandler ZMoins_TouchDownHandler.TouchMove, AddressOf ZMoinsME
            RailStop_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(RailStop)

            AddHandler RailStop_TouchDownHandler.TouchDown, AddressOf RailstopMD
            AddHandler RailStop_TouchDownHandler.TouchMove, AddressOf RailstopME
            ' RailDroite touches reach RailDroiteMD, which in turn calls Form1's RailGauche
            ' method.
            RailDroite_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(RailDroite)

            AddHandler RailDroite_TouchDownHandler.TouchDown, AddressOf RailDroiteMD
            AddHandler RailDroite_TouchDownHandler.TouchMove, AddressOf RailDroiteME
            RailGauche_TouchDownHandler = Factory.CreateHandler(Of TouchHandler)(RailGauche)

            AddHandler RailGauche_TouchDownHandler.TouchDown, AddressOf RailGaucheMD
            AddHandler RailGauche_TouchDownHandler.TouchMove, AddressOf RailGaucheME
        End If


    End Sub
    ''' <summary>
    ''' Keys pressed while this overlay has focus are passed to Form1's own handlers with the
    ''' original sender and arguments, so the keyboard controls still work whatever form is active.
    ''' </summary>
    Private Sub MeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Form1.MeKeyDown(sender, e)
    End Sub

    Private Sub MeKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Form1.MeKeyUp(sender, e)
    End Sub
#End Region
    ''' <summary>
    ''' Each mouse-down sub calls the Form1 method for the same region, with no arguments, on the
    ''' default Form1 instance. The region's position in the grid alone decides which command
    ''' starts.
    ''' </summary>
    Sub HautgaucheMD() Handles HautGauche.MouseDown
        Form1.HautGaucheBtn_MouseDown()
    End Sub
    Sub GaucheMD() Handles Gauche.MouseDown
        Form1.GaucheBtn_MouseDown()
    End Sub
    Sub BasgaucheMD() Handles BasGauche.MouseDown
        Form1.BasGaucheBtn_MouseDown()
    End Sub
    Sub HautDroiteMD() Handles HautDroite.MouseDown
        Form1.HautDroiteBtn_MouseDown()
    End Sub
    Sub DroiteMD() Handles Droite.MouseDown
        Form1.DroiteBtn_MouseDown()
    End Sub
    Sub BasDroiteMD() Handles BasDroite.MouseDown
        Form1.BasDroiteBtn_MouseDown()
    End Sub
    Sub HautMD() Handles Haut.MouseDown
        Form1.HautBtn_MouseDown()
    End Sub
    Sub BasMD() Handles Bas.MouseDown
        Form1.BasBtn_MouseDown()
    End Sub

    ''' <summary>
    ''' The zoom regions cross over: ZPlus calls Form1's Zmoins method and ZMoins calls Zplus. The
    ''' same crossing recurs in the mouse-up subs, in the cursors and in the help images, so
    ''' changing one pairing means changing all four.
    ''' </summary>
    Sub ZplusMD() Handles ZPlus.MouseDown
        Form1.ZmoinsBtn_MouseDown()
    End Sub
    Sub ZMoinsMD() Handles ZMoins.MouseDown
        Form1.ZplusBtn_MouseDown()
    End Sub
    ''' <summary>
    ''' The rail regions cross over the same way, RailGauche calling Form1's RailDroite method and
    ''' RailDroite calling RailGauche.
    ''' </summary>
    Sub RailGaucheMD() Handles RailGauche.MouseDown
        Form1.RailDroiteBtn_MouseDown()
    End Sub
    Sub RailDroiteMD() Handles RailDroite.MouseDown
        Form1.RailGaucheBtn_MouseDown()
    End Sub
    Sub RailstopMD() Handles RailStop.MouseDown
        Form1.RailStopBtn_MouseDown()
    End Sub
    ''' <summary>
    ''' Each mouse-up sub calls the Form1 release method with the same name as the one its
    ''' mouse-down sub called, so every press Form1 starts is ended by its own counterpart.
    ''' </summary>
    Sub HautgaucheMU() Handles HautGauche.MouseUp
        Form1.HautGaucheBtn_MouseUp()
    End Sub
    Sub GaucheMU() Handles Gauche.MouseUp
        Form1.GaucheBtn_MouseUp()
    End Sub
    Sub BasgaucheMU() Handles BasGauche.MouseUp
        Form1.BasGaucheBtn_MouseUp()
    End Sub
    Sub HautDroiteMU() Handles HautDroite.MouseUp
        Form1.HautDroiteBtn_MouseUp()
    End Sub
    Sub DroiteMU() Handles Droite.MouseUp
        Form1.DroiteBtn_MouseUp()
    End Sub
    Sub BasDroiteMU() Handles BasDroite.MouseUp
        Form1.BasDroiteBtn_MouseUp()
    End Sub
    Sub HautMU() Handles Haut.MouseUp
        Form1.HautBtn_MouseUp()
    End Sub
    Sub BasMU() Handles Bas.MouseUp
        Form1.BasBtn_MouseUp()
    End Sub
    ''' <summary>
    ''' Release keeps the zoom crossing, so ZPlus ends the Zmoins action it started.
    ''' </summary>
    Sub ZplusMU() Handles ZPlus.MouseUp
        Form1.ZmoinsBtn_MouseUp()
    End Sub
    Sub ZMoinsMU() Handles ZMoins.MouseUp
        Form1.ZplusBtn_MouseUp()
    End Sub
    Sub RailGaucheMU() Handles RailGauche.MouseUp
        Form1.RailDroiteBtn_MouseUp()
    End Sub
    Sub RailDroiteMU() Handles RailDroite.MouseUp
        Form1.RailGaucheBtn_MouseUp()
    End Sub
    Sub RailstopMU() Handles RailStop.MouseUp
        Form1.RailStopBtn_MouseUp()
    End Sub
    ''' <summary>
    ''' Setting Cursor sets the cursor of the whole form, not of the control, so the shape stays
    ''' until another region is entered.
    ''' </summary>
    Sub HautgaucheME() Handles HautGauche.MouseEnter
        Cursor = Cursors.PanNW
    End Sub
    Sub GaucheME() Handles Gauche.MouseEnter
        Cursor = Cursors.PanWest
    End Sub
    Sub BasgaucheME() Handles BasGauche.MouseEnter
        Cursor = Cursors.PanSW
    End Sub
    Sub HautDroiteME() Handles HautDroite.MouseEnter
        Cursor = Cursors.PanNE
    End Sub
    Sub DroiteME() Handles Droite.MouseEnter
        Cursor = Cursors.PanEast
    End Sub
    Sub BasDroiteME() Handles BasDroite.MouseEnter
        Cursor = Cursors.PanSE
    End Sub
    Sub HautME() Handles Haut.MouseEnter
        Cursor = Cursors.PanNorth
    End Sub
    Sub BasME() Handles Bas.MouseEnter
        Cursor = Cursors.PanSouth
    End Sub
    ''' <summary>
    ''' Custom cursors are read from resource bytes through a MemoryStream, and a new Cursor object
    ''' is built on every MouseEnter or touch move. ZMoins shows zoom_in and ZPlus zoom_out,
    ''' following the zoom crossing.
    ''' </summary>
    Sub ZMoinsME() Handles ZMoins.MouseEnter
        Cursor = New System.Windows.Forms.Cursor(New System.IO.MemoryStream(My.Resources.zoom_in))
    End Sub
    Sub ZplusME() Handles ZPlus.MouseEnter
        Cursor = New System.Windows.Forms.Cursor(New System.IO.MemoryStream(My.Resources.zoom_out))
    End Sub
    ''' <summary>
    ''' RailGauche uses the raildroitecur cursor and RailDroite railgauchecur, in line with the rail
    ''' crossing.
    ''' </summary>
    Sub RailGaucheME() Handles RailGauche.MouseEnter
        Cursor = New System.Windows.Forms.Cursor(New System.IO.MemoryStream(My.Resources.raildroitecur))
    End Sub
    Sub RailDroiteME() Handles RailDroite.MouseEnter
        Cursor = New System.Windows.Forms.Cursor(New System.IO.MemoryStream(My.Resources.railgauchecur))
    End Sub
    Sub RailstopME() Handles RailStop.MouseEnter
        Cursor = New System.Windows.Forms.Cursor(New System.IO.MemoryStream(My.Resources.railstop1))
    End Sub
    ''' <summary>
    ''' The constructor fills these fields only on a multitouch-ready device. They keep each handler
    ''' referenced for as long as the form exists.
    ''' </summary>
    Private HautGauche_TouchDownHandler As TouchHandler
    Private Gauche_TouchDownHandler As TouchHandler
    Private BasGauche_TouchDownHandler As TouchHandler
    Private HautDroite_TouchDownHandler As TouchHandler
    Private Droite_TouchDownHandler As TouchHandler
    Private BasDroite_TouchDownHandler As TouchHandler
    Private Haut_TouchDownHandler As TouchHandler
    Private Bas_TouchDownHandler As TouchHandler
    Private ZPlus_TouchDownHandler As TouchHandler
    Private ZMoins_TouchDownHandler As TouchHandler
    Private RailStop_TouchDownHandler As TouchHandler
    Private RailGauche_TouchDownHandler As TouchHandler
    Private RailDroite_TouchDownHandler As TouchHandler
    ''' <summary>
    ''' The form becomes half opaque, and its Magenta background is also the TransparencyKey, so
    ''' that background is cut out entirely. Only the region help images remain, shown at fifty
    ''' percent.
    ''' </summary>
    Sub ShowHelp()

        Me.Opacity = 0.5
        Me.BackColor = Color.Magenta
        Me.TransparencyKey = Color.Magenta
        HautGauche.BackgroundImage = My.Resources.hghelp
        Gauche.BackgroundImage = My.Resources.ghelp
        BasGauche.BackgroundImage = My.Resources.bghelp
        Haut.BackgroundImage = My.Resources.hhelp
        Bas.BackgroundImage = My.Resources.bhelp
        HautDroite.BackgroundImage = My.Resources.hdhelp
        Droite.BackgroundImage = My.Resources.dhelp
        BasDroite.BackgroundImage = My.Resources.bdhelp
        ' The help images follow the same crossing: ZPlus shows zmhelp and ZMoins zphelp,
        ' RailGauche raildhelp and RailDroite railghelp.
        ZPlus.BackgroundImage = My.Resources.zmhelp
        ZMoins.BackgroundImage = My.Resources.zphelp
        RailGauche.BackgroundImage = My.Resources.raildhelp
        RailStop.BackgroundImage = My.Resources.railshelp
        RailDroite.BackgroundImage = My.Resources.railghelp


    End Sub

    ''' <summary>
    ''' Undoes ShowHelp by clearing every region image, then returns the form to its idle state.
    ''' </summary>
    Sub HideHelp()
        HautGauche.BackgroundImage = Nothing
        Gauche.BackgroundImage = Nothing
        BasGauche.BackgroundImage = Nothing
        Haut.BackgroundImage = Nothing
        Bas.BackgroundImage = Nothing
        HautDroite.BackgroundImage = Nothing
        Droite.BackgroundImage = Nothing
        BasDroite.BackgroundImage = Nothing
        ZPlus.BackgroundImage = Nothing
        ZMoins.BackgroundImage = Nothing
        RailGauche.BackgroundImage = Nothing
        RailStop.BackgroundImage = Nothing
        RailDroite.BackgroundImage = Nothing
        ' An opacity of 0.01 leaves the black layer all but invisible over the content beneath it,
        ' yet not fully transparent. Setting TransparencyKey to Nothing gives Color.Empty, so no
        ' colour is cut out any more.
        Me.Opacity = 0.01
        Me.BackColor = Color.Black
        Me.TransparencyKey = Nothing

    End Sub

End Class
