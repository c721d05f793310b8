' Stand-in for the CircularProgressBar control library (not served here): a plain control that
' draws its value as a ring with the text in the middle, with the properties calvaTix sets.
Imports System.Drawing
Imports System.Windows.Forms

Namespace WinFormAnimation
    Public Enum KnownAnimationFunctions
        Linear
    End Enum
End Namespace

Namespace CircularProgressBar
    Public Class CircularProgressBar
        Inherits Control

        Private _value As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                ' Out-of-range values are clamped to 0–100 here. The library's control is a
                ' ProgressBar, which throws outside Minimum..Maximum.
                _value = Math.Max(0, Math.Min(100, v))
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' These settings are kept but never read: nothing animates, and margins, subscript and
        ''' secondary font are not drawn.
        ''' </summary>
        Public Property AnimationFunction As WinFormAnimation.KnownAnimationFunctions
        Public Property AnimationSpeed As Integer
        Public Property MarqueeAnimationSpeed As Integer
        Public Property InnerColor As Color = Color.White
        Public Property InnerMargin As Integer
        Public Property InnerWidth As Integer
        Public Property OuterColor As Color = Color.Gray
        Public Property OuterMargin As Integer
        Public Property OuterWidth As Integer = 8
        Public Property ProgressColor As Color = Color.Green
        Public Property ProgressWidth As Integer = 14
        Public Property SecondaryFont As Font
        Public Property StartAngle As Integer = 270
        Public Property SubscriptColor As Color
        Public Property SubscriptMargin As Padding
        Public Property SubscriptText As String = ""
        Public Property SuperscriptColor As Color
        Public Property SuperscriptMargin As Padding
        Public Property SuperscriptText As String = ""
        Public Property TextMargin As Padding

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w = Math.Max(1, ProgressWidth)
            Dim r As New Rectangle(w, w, Math.Max(1, Width - 2 * w), Math.Max(1, Height - 2 * w))
            Using inner As New SolidBrush(InnerColor), outer As New Pen(OuterColor, Math.Max(1, OuterWidth)), prog As New Pen(ProgressColor, w)
                e.Graphics.FillEllipse(inner, r)
                e.Graphics.DrawEllipse(outer, r)
                e.Graphics.DrawArc(prog, r, StartAngle, CSng(360 * _value / 100))
            End Using
            TextRenderer.DrawText(e.Graphics, Text & SuperscriptText, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
