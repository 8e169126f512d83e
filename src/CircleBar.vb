' A ring-shaped progress bar: draws Value of Maximum as an arc over the ring.
Public Class CircleBar
    Inherits Control

    Public Enum _ProgressShape
        Flat
    End Enum

    Public Enum _TextMode
        None
    End Enum

    ''' <summary>
    ''' mValue and mMaximum are stored as given; clamping into the 0 to 1 range happens only in
    ''' OnPaint, so a negative Value or one above Maximum is kept as set.
    ''' </summary>
    Private mValue As Long
    Private mMaximum As Long = 100
    Private mProgressShape As _ProgressShape
    Private mTextMode As _TextMode

    Public Property BarColor1 As Color = Color.Orange
    Public Property BarColor2 As Color = Color.Orange
    Public Property GradientMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.ForwardDiagonal
    Public Property BarWidth As Single = 14.0!
    Public Property LineColor As Color = Color.Silver
    Public Property LineWidth As Integer = 1
    Public Property ShadowOffset As Integer

    Public Property ProgressShape As _ProgressShape
        Get
            Return mProgressShape
        End Get
        Set(value As _ProgressShape)
            mProgressShape = value
            Invalidate()
        End Set
    End Property

    Public Property TextMode As _TextMode
        Get
            Return mTextMode
        End Get
        Set(value As _TextMode)
            mTextMode = value
            Invalidate()
        End Set
    End Property

    Public Property Maximum As Long
        Get
            Return mMaximum
        End Get
        Set(value As Long)
            mMaximum = value
            Invalidate()
        End Set
    End Property

    Public Property Value As Long
        Get
            Return mValue
        End Get
        Set(value As Long)
            mValue = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint leaves all drawing to OnPaint, OptimizedDoubleBuffer
        ' stops flicker as Value changes, and ResizeRedraw repaints on resize so the ring refits.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim kenar As Single = Math.Max(BarWidth, LineWidth)
        ' A pen is centred on the outline, so half the widest stroke would spill outside; for a
        ' 100x80 control with BarWidth 14, LineWidth 1 and no shadow, kenar is 14 and çap is
        ' 80-14-1-0 = 65, placed at (7, 7).
        Dim çap As Single = Math.Min(Width, Height) - kenar - 1 - ShadowOffset
        If çap <= 0 Then Return
        Dim halka As New RectangleF(kenar / 2, kenar / 2, çap, çap)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using kalem As New Pen(LineColor, LineWidth)
            e.Graphics.DrawEllipse(kalem, halka)
        End Using
        ' A Maximum of 0 draws an empty ring, a Value above Maximum a full one.
        Dim oran As Double = If(mMaximum <= 0, 0, Math.Min(1.0, Math.Max(0.0, mValue / mMaximum)))
        ' A zero ratio returns before the gradient brush is built, leaving only the outline ring.
        If oran <= 0 Then Return
        Using fırça As New Drawing2D.LinearGradientBrush(halka, BarColor1, BarColor2, GradientMode), kalem As New Pen(fırça, BarWidth)
            ' The arc starts at -90 degrees, the top of the ring, and sweeps clockwise; Value 25
            ' of Maximum 100 gives oran 0.25 and a 90-degree sweep ending at the right.
            e.Graphics.DrawArc(kalem, halka, -90, CSng(360 * oran))
        End Using
    End Sub
End Class
