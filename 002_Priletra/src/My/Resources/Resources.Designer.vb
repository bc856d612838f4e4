Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Priletra.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _auto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_auto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _auto1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_auto1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AdaptationGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AdaptationGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AdaptationRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AdaptationRed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property amp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("amp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property amp_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("amp_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property auto_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bas_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bas_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bdhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bdhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bghelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bghelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cad_closed_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cad_closed_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cad_closed169() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cad_closed169", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cad_closed43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cad_closed43", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cad_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cad_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cad_open_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cad_open_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property camdegradee() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camdegradee", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property eltaviklogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eltaviklogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property combo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("combo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cornopen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cornopen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cornopen_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cornopen_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property corntimer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("corntimer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property corntimer_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("corntimer_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_bas_droite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_bas_droite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_bas_droite_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_bas_droite_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_bas_gauche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_bas_gauche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_bas_gauche_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_bas_gauche_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_haut_droite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_haut_droite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_haut_droite_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_haut_droite_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_haut_gauche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_haut_gauche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_haut_gauche_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_haut_gauche_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property diag_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diag_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dome_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dome_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dome_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dome_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property domerail_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("domerail_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property domerail_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("domerail_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property droite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("droite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property droite_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("droite_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property esense_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("esense_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property esense_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("esense_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fillcamselect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fillcamselect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flecheD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flecheD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flecheD_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flecheD_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flecheG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flecheG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flecheG_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flecheG_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flip() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flip", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property flip_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flip_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fondcontroleur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fondcontroleur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fondidentifiant() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fondidentifiant", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fondidentifiantgreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fondidentifiantgreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fondidentifiantpipgreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fondidentifiantpipgreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fondperfqual() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fondperfqual", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gauche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gauche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gauche_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gauche_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ghelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ghelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property grey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("grey", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property haut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("haut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property haut_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("haut_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hdhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hdhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hghelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hghelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property identifiantfleche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("identifiantfleche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LansatoGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LansatoGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property innovared() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("innovared", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property lan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property max_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("max_btn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property max_btn_ctrl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("max_btn_ctrl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property max_btn_ctrl_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("max_btn_ctrl_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property max_btn_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("max_btn_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menustar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menustar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property menustar_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menustar_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mic", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property moins() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moins", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property openclosectrl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("openclosectrl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property openclosectrl_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("openclosectrl_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OptimaGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OptimaGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OptimaRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OptimaRed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property parler() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parler", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property parler_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parler_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property parler_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parler_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property perf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("perf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property photo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("photo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property photo_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("photo_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property photo1() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("photo1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pip() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pip", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("play", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property play_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("play_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property presets() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("presets", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property presets_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("presets_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property qual() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("qual", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r1_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r1_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r1_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r2_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r2_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r2_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r2_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property raildhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("raildhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property raildroite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("raildroite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property raildroite_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("raildroite_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Byte[].
        '''</summary>
        Friend ReadOnly Property raildroitecur() As Byte()
            Get
                Return CType(ResourceManager.GetObject("raildroitecur", resourceCulture),Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railgauche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railgauche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railgauche_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railgauche_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Byte[].
        '''</summary>
        Friend ReadOnly Property railgauchecur() As Byte()
            Get
                Return CType(ResourceManager.GetObject("railgauchecur", resourceCulture),Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railghelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railghelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railshelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railshelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railstop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railstop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property railstop_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("railstop_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Byte[].
        '''</summary>
        Friend ReadOnly Property railstop1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("railstop1", resourceCulture),Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rec() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rec_blink() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec_blink", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rec_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rec_square() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec_square", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property redcross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("redcross", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sound() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sound", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sound_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sound_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sound_mute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sound_mute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sound_mute_i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sound_mute_i", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property targetgrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("targetgrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property touchhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("touchhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property touchhelp_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("touchhelp_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ViewGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ViewRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewRed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visionnagreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("visionnagreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visionnarail_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("visionnarail_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visionnarail_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("visionnarail_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property visionnared() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("visionnared", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property whip() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("whip", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zmhelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zmhelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zmoins() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zmoins", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zmoins_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zmoins_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Byte[].
        '''</summary>
        Friend ReadOnly Property zoom_in() As Byte()
            Get
                Return CType(ResourceManager.GetObject("zoom_in", resourceCulture),Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Byte[].
        '''</summary>
        Friend ReadOnly Property zoom_out() As Byte()
            Get
                Return CType(ResourceManager.GetObject("zoom_out", resourceCulture),Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zphelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zphelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zplus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zplus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée du type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zplus_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zplus_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
