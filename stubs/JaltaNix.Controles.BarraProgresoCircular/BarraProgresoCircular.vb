' Stand-in for the maker's BarraProgresoCircular: a ring of segments that turns while visible.
Public Class BarraProgresoCircular
    Inherits Control

    Private Const Segmentos As Integer = 12
    Private WithEvents Reloj As New Timer
    Private Actual As Integer

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Reloj.Interval = 100
    End Sub

    ''' <summary>Milliseconds between two steps of the ring.</summary>
    Public Property AutoIncrementFrequency As Double
        Get
            Return Reloj.Interval
        End Get
        Set(ByVal value As Double)
            Reloj.Interval = Math.Max(1, CInt(value))
        End Set
    End Property

    ''' <summary>How many segments behind the current one are drawn lit.</summary>
    Public Property TransistionSegment As Integer = 3

    Public Property BehindTransistionSegmentIsActive As Boolean

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        Reloj.Enabled = Visible
    End Sub

    Private Sub Reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Reloj.Tick
        Actual = (Actual + 1) Mod Segmentos
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim centro As New PointF(Width / 2.0F, Height / 2.0F)
        Dim radio As Single = Math.Min(Width, Height) / 2.0F - 2
        For i As Integer = 0 To Segmentos - 1
            Dim distancia As Integer = (Actual - i + Segmentos) Mod Segmentos
            Dim encendido As Boolean = distancia <= TransistionSegment Xor BehindTransistionSegmentIsActive
            Dim angulo As Double = i * 2 * Math.PI / Segmentos
            Using lapiz As New Pen(If(encendido, Color.SteelBlue, Color.LightGray), 3)
                e.Graphics.DrawLine(lapiz, centro.X + CSng(Math.Cos(angulo)) * radio / 2, centro.Y + CSng(Math.Sin(angulo)) * radio / 2,
                                    centro.X + CSng(Math.Cos(angulo)) * radio, centro.Y + CSng(Math.Sin(angulo)) * radio)
            End Using
        Next
    End Sub

End Class
