' Stand-in for the LoadingCircle control (MRG.Controls.UI), which can't be had here: a plain circle
' of spokes that turns while Active.
Namespace MRG.Controls.UI

    ''' <summary>
    ''' Draws NumberSpoke spokes round the control's centre; while Active, each timer tick moves
    ''' offset on by one spoke and repaints, so the fully opaque spoke steps round every
    ''' RotationSpeed milliseconds.
    ''' </summary>
    Public Class LoadingCircle
        Inherits Control

        Public Enum StylePresets
            MacOSX
            Firefox
            IE7
            Custom
        End Enum

        Private WithEvents timer As New Timer()
        Private offset As Integer
        Public Property Color As Color = Color.DarkGray
        Public Property InnerCircleRadius As Integer = 6
        Public Property OuterCircleRadius As Integer = 7
        Public Property NumberSpoke As Integer = 9
        Public Property SpokeThickness As Integer = 4
        ''' <summary>
        ''' Setting StylePreset changes nothing in this stub; in the library control, choosing a
        ''' preset also resets the radii, spoke count and spoke thickness.
        ''' </summary>
        Public Property StylePreset As StylePresets

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property RotationSpeed As Integer
            Get
                Return timer.Interval
            End Get
            Set(ByVal value As Integer)
                If value > 0 Then timer.Interval = value
            End Set
        End Property

        Public Property Active As Boolean
            Get
                Return timer.Enabled
            End Get
            Set(ByVal value As Boolean)
                timer.Enabled = value
                Invalidate()
            End Set
        End Property

        Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            offset = (offset + 1) Mod Math.Max(1, NumberSpoke)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim n As Integer = Math.Max(1, NumberSpoke)
            Dim centre As New PointF(Width / 2.0F, Height / 2.0F)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For i = 0 To n - 1
                Dim angle As Double = 2 * Math.PI * i / n
                Dim shade As Integer = If(Active, 255 * ((i + n - offset) Mod n + 1) \ n, 255)
                Using pen As New Pen(Color.FromArgb(shade, Color), SpokeThickness)
                    pen.StartCap = Drawing2D.LineCap.Round
                    pen.EndCap = Drawing2D.LineCap.Round
                    Dim inner = InnerCircleRadius, outer = InnerCircleRadius + OuterCircleRadius
                    e.Graphics.DrawLine(pen, CSng(centre.X + inner * Math.Cos(angle)), CSng(centre.Y + inner * Math.Sin(angle)),
                                        CSng(centre.X + outer * Math.Cos(angle)), CSng(centre.Y + outer * Math.Sin(angle)))
                End Using
            Next
        End Sub
    End Class

End Namespace
