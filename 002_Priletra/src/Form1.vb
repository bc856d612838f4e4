' Holds the main form's declared state: Win32 message constants for moving the window from any
' point on it, user32 focus functions, one multitouch TouchHandler field per touch control, and
' public settings and live-view values.
Imports System
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Threading
Imports System.Net.Dns
Imports System.Environment
Imports System.Text
Imports System.Net
Imports System.Net.NetworkInformation
Imports AxAXISMEDIACONTROLLib
Imports Windows7.Multitouch
Imports Windows7.Multitouch.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'FORM MOVEMENT
    ''' <summary>
    ''' Hit-test code for the caption area. Passed as wParam, it tells Windows the button went down
    ''' on the title bar even when the click was on a control.
    ''' </summary>
    Private Const HTCAPTION = 2
    ''' <summary>
    ''' The non-client left-button-down message. Sent with HTCAPTION as wParam, it makes Windows run
    ''' its own window-move loop, as if the title bar had been grabbed.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN = &HA1


    'focus inits
    Private Declare Function SetFocus Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
    ''' <summary>
    ''' SetFocus gives keyboard focus to a window of the calling thread. SetForegroundWindow brings
    ''' a window to the foreground. Both take a raw window handle.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Boolean


    ''' <summary>
    ''' These are declared without New, so each stays Nothing until a TouchHandler is assigned to
    ''' it.
    ''' </summary>
    Private HautGaucheBtn_TouchHandler As TouchHandler
    Private HautDroiteBtn_TouchHandler As TouchHandler
    Private BasDroiteBtn_TouchHandler As TouchHandler
    Private BasGaucheBtn_TouchHandler As TouchHandler
    Private BasBtn_TouchHandler As TouchHandler
    Private HautBtn_TouchHandler As TouchHandler
    Private GaucheBtn_TouchHandler As TouchHandler
    Private DroiteBtn_TouchHandler As TouchHandler
    Private ParlerBtn_TouchHandler As TouchHandler
    Private ZmoinsBtn_TouchHandler As TouchHandler
    Private ZplusBtn_TouchHandler As TouchHandler
    Private AutoBtn_TouchHandler As TouchHandler
    Private ampouleBtn_TouchHandler As TouchHandler


    Private Relais1Btn_TouchHandler As TouchHandler
    Private Relais2Btn_TouchHandler As TouchHandler
    Private Flip_Btn_TouchHandler As TouchHandler
    Private IdentifiantProgress_TouchHandler As TouchHandler
    Private Perf_TouchHandler As TouchHandler
    Private Qual_TouchHandler As TouchHandler
    Private Sound_TouchHandler As TouchHandler

    Private PlayVid_TouchHandler As TouchHandler
    Private RecVid_TouchHandler As TouchHandler
    Private Photo_TouchHandler As TouchHandler


    Private TouchHelp_TouchHandler As TouchHandler

    'INI PARAMS GLOBALS
    Public CurrentIdentifiant As String
    ''' <summary>
    ''' These are public fields, so any code holding a reference to the form can read or change
    ''' them.
    ''' </summary>
    Public Login As String
    Public Pass As String
    'LIVE PARAMS GLOBALS
    Public CamNr As Integer
    Public CamNrPiP As Integer
    ''' <summary>
    ''' Boolean fields start as False until assigned.
    ''' </summary>
    Public Autocolor As Boolean
    'autocolor stuff
    Private Const WM_DWMCOLORIZATIONCOLORCHANGED As Integer = &H320

    Public cammdmu As Bitmap
    Public ContextMenuCamNr As Integer
    Public IsKeyDown As Boolean
    Public HDVideo As Boolean

    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Public Percent As Integer
    Public PiPPercent As Integer
    Public normsize As Integer
    Public TimeOut As Integer
    Public EventOnCamNr As Integer
    ''' <summary>
    ''' The field is private and starts as Nothing until a Thread is stored in it.
    ''' </summary>
    Private trd As Thread
    Public AutoConnectDone As Boolean
    ''' <summary>
    ''' These wait, hold and touch timing values are Strings, so they must be converted before any
    ''' numeric use.
    ''' </summary>
    Public WaitTime As String
    Public HoldTime As String
    Public HoldMode As String
    Public TouchMode_hold As String
    Public TouchModeN_HoldTime_BeforeAnimation As String
    Public TouchModeN_HoldTime_Animation As String
    Public MultiTouchEnabled As String
    ''' <summary>
    ''' Unlike MultiTouchEnabled just above, this flag is a real Boolean.
    ''' </summary>
    Public PressAndHoldDisabled As Boolean
    Public UpdateMode As Boolean
    Public LastIdentifiant As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
