' Stand-in for the outside MRG.Controls.UI library, which no package registry here serves:
' a plain WinForms control, written from its callers, that draws a ring of spokes and turns
' it while Active.
Public Class LoadingCircle
    Inherits Control

    Public Enum StylePresets
        Firefox
    End Enum

    Private WithEvents Turner As New Timer()
    Private Position As Integer

    Public Property Color As Color = Color.DarkGray
    Public Property InnerCircleRadius As Integer = 8
    Public Property OuterCircleRadius As Integer = 10
    Public Property NumberSpoke As Integer = 10
    Public Property SpokeThickness As Integer = 4
    ''' <summary>
    ''' StylePreset is only stored in this stub. In the MRG control, choosing a preset such as
    ''' Firefox also sets the spoke count, the spoke thickness and the circle radii.
    ''' </summary>
    Public Property StylePreset As StylePresets

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property RotationSpeed As Integer
        Get
            Return Turner.Interval
        End Get
        Set(ByVal value As Integer)
            If value > 0 Then Turner.Interval = value
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return Turner.Enabled
        End Get
        Set(ByVal value As Boolean)
            Turner.Enabled = value
            Invalidate()
        End Set
    End Property

    Private Sub Turner_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Turner.Tick
        Position = (Position + 1) Mod Math.Max(NumberSpoke, 1)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim centre As New PointF(Width / 2.0F, Height / 2.0F)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For i As Integer = 0 To NumberSpoke - 1
            Dim angle As Double = 2 * Math.PI * ((i + Position) Mod NumberSpoke) / NumberSpoke
            Dim alpha As Integer = If(Active, 255 * (i + 1) \ NumberSpoke, 80)
            Using spoke As New Pen(Color.FromArgb(alpha, Color), SpokeThickness)
                spoke.StartCap = Drawing2D.LineCap.Round
                spoke.EndCap = Drawing2D.LineCap.Round
                e.Graphics.DrawLine(spoke, CSng(centre.X + InnerCircleRadius * Math.Cos(angle)), CSng(centre.Y + InnerCircleRadius * Math.Sin(angle)),
                                    CSng(centre.X + OuterCircleRadius * Math.Cos(angle)), CSng(centre.Y + OuterCircleRadius * Math.Sin(angle)))
            End Using
        Next
    End Sub
End Class
