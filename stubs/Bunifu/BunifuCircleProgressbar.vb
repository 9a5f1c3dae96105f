' A small stand-in for the Bunifu UI controls (outside code not served by NuGet), written from the callers.
Imports System.Drawing.Drawing2D

Namespace Bunifu.Framework.UI

    ''' <summary>
    ''' A circular progress bar: a ring in ProgressBackColor with an arc of Value / MaxValue in ProgressColor.
    ''' When animated, the arc turns by animationIterval degrees every animationSpeed milliseconds.
    ''' </summary>
    Public Class BunifuCircleProgressbar
        Inherits Control

        Private WithEvents _timer As New Timer
        Private _angle As Single = -90.0F
        Private _value As Integer
        Private _maxValue As Integer = 100
        Private _progressColor As Color = Color.SeaGreen
        Private _progressBackColor As Color = Color.Gainsboro
        Private _lineThickness As Integer = 5
        Private _lineProgressThickness As Integer = 8
        Private _labelVisible As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            animationSpeed = 50
        End Sub

#Region "Properties"

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value
                Invalidate()
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return _maxValue
            End Get
            Set(value As Integer)
                _maxValue = value
                Invalidate()
            End Set
        End Property

        Public Property ProgressColor As Color
            Get
                Return _progressColor
            End Get
            Set(value As Color)
                _progressColor = value
                Invalidate()
            End Set
        End Property

        Public Property ProgressBackColor As Color
            Get
                Return _progressBackColor
            End Get
            Set(value As Color)
                _progressBackColor = value
                Invalidate()
            End Set
        End Property

        Public Property LineThickness As Integer
            Get
                Return _lineThickness
            End Get
            Set(value As Integer)
                _lineThickness = value
                Invalidate()
            End Set
        End Property

        Public Property LineProgressThickness As Integer
            Get
                Return _lineProgressThickness
            End Get
            Set(value As Integer)
                _lineProgressThickness = value
                Invalidate()
            End Set
        End Property

        Public Property LabelVisible As Boolean
            Get
                Return _labelVisible
            End Get
            Set(value As Boolean)
                _labelVisible = value
                Invalidate()
            End Set
        End Property

        Public Property animated As Boolean
            Get
                Return _timer.Enabled
            End Get
            Set(value As Boolean)
                _timer.Enabled = value
            End Set
        End Property

        ''' <summary>Milliseconds between two animation steps.</summary>
        Public Property animationSpeed As Integer
            Get
                Return _timer.Interval
            End Get
            Set(value As Integer)
                _timer.Interval = Math.Max(1, value)
            End Set
        End Property

        ''' <summary>Degrees the arc turns at each animation step.</summary>
        Public Property animationIterval As Integer = 5

#End Region

        Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
            _angle = (_angle + animationIterval) Mod 360.0F
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim inset As Integer = Math.Max(_lineThickness, _lineProgressThickness) \ 2 + 1
            Dim size As Integer = Math.Min(ClientSize.Width, ClientSize.Height) - 2 * inset
            If size <= 0 Then Return
            Dim ring As New Rectangle((ClientSize.Width - size) \ 2, (ClientSize.Height - size) \ 2, size, size)

            Using backPen As New Pen(_progressBackColor, _lineThickness)
                g.DrawEllipse(backPen, ring)
            End Using

            Dim fraction As Single = 0
            If _maxValue > 0 Then fraction = Math.Max(0, Math.Min(1, _value / CSng(_maxValue)))
            If fraction > 0 Then
                Using arcPen As New Pen(_progressColor, _lineProgressThickness)
                    g.DrawArc(arcPen, ring, _angle, fraction * 360.0F)
                End Using
            End If

            If _labelVisible Then
                TextRenderer.DrawText(g, CInt(fraction * 100) & "%", Font, ClientRectangle, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
