' Stand-in for the third-party gTrackBar slider control (served by no registry): a working
' slider on the framework's TrackBar, with the members the console's designer sets. The looks
' the designer gives it are kept as plain properties.
Imports System.Drawing.Drawing2D

Namespace Priletra

    Public Class gTrackBar
        Inherits TrackBar

        Public Enum eBrushStyle
            Solid
            Linear
            Linear2
            Path
        End Enum
        Public Enum eShape
            Ellipse
            Rectangle
        End Enum
        Public Enum eTickType
            None
            Middle
            Both
        End Enum
        Public Enum eValueBox
            None
            Left
            Right
        End Enum

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property MaxValue As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property
        Public Property MinValue As Integer
            Get
                Return Minimum
            End Get
            Set(ByVal value As Integer)
                Minimum = value
            End Set
        End Property
        Public Property ChangeLarge As Integer
            Get
                Return LargeChange
            End Get
            Set(ByVal value As Integer)
                LargeChange = value
            End Set
        End Property
        Public Property ChangeSmall As Integer
            Get
                Return SmallChange
            End Get
            Set(ByVal value As Integer)
                SmallChange = value
            End Set
        End Property
        Public Property TickInterval As Integer
            Get
                Return TickFrequency
            End Get
            Set(ByVal value As Integer)
                TickFrequency = value
            End Set
        End Property
        Private _TickType As eTickType
        Public Property TickType As eTickType
            Get
                Return _TickType
            End Get
            Set(ByVal value As eTickType)
                _TickType = value
                TickStyle = If(value = eTickType.None, TickStyle.None, TickStyle.Both)
            End Set
        End Property

        ''' <summary>
        ''' None of these settings reaches the screen: the framework's TrackBar draws its own
        ''' slider, so the colours, label, value box and arrow settings change nothing, whereas the
        ''' gTrackBar paints with them.
        ''' </summary>
        Public Property AButColorA As Color
        Public Property AButColorB As Color
        Public Property AButColorBorder As Color
        Public Property ArrowColorDown As Color
        Public Property ArrowColorHover As Color
        Public Property ArrowColorUp As Color
        Public Property BorderColor As Color
        Public Property BorderShow As Boolean
        Public Property BrushDirection As LinearGradientMode
        Public Property BrushStyle As eBrushStyle
        Public Property ColorDown As Color
        Public Property ColorDownBorder As Color
        Public Property ColorDownHiLt As Color
        Public Property ColorHover As Color
        Public Property ColorHoverBorder As Color
        Public Property ColorHoverHiLt As Color
        Public Property ColorUp As Color
        Public Property ColorUpBorder As Color
        Public Property ColorUpHiLt As Color
        Public Property FloatValue As Boolean
        Public Property FloatValueFont As Font
        Public Property FloatValueFontColor As Color
        Public Property Label As String
        Public Property LabelAlighnment As StringAlignment
        Public Property LabelColor As Color
        Public Property LabelFont As Font
        Public Property LabelPadding As Padding
        Public Property LabelShow As Boolean
        Public Property ShowFocus As Boolean
        Public Property SliderCapEnd As LineCap
        Public Property SliderCapStart As LineCap
        Public Property SliderColorHigh As Color
        Public Property SliderColorLow As Color
        Public Property SliderFocalPt As PointF
        Public Property SliderHighlightPt As PointF
        Public Property SliderShape As eShape
        Public Property SliderSize As Size
        Public Property SliderWidth As Integer
        Public Property TickColor As Color
        Public Property TickWidth As Integer
        Public Property UpDownAutoWidth As Boolean
        Public Property UpDownWidth As Integer
        Public Property ValueBox As eValueBox
        Public Property ValueBoxBackColor As Color
        Public Property ValueBoxBorder As Color
        Public Property ValueBoxFont As Font
        Public Property ValueBoxFontColor As Color
        Public Property ValueBoxShape As eShape
        Public Property ValueBoxSize As Size
    End Class

End Namespace
