''' <summary>
''' The busy spinner: a ring of segments in which the highlighted one, TransistionSegment,
''' steps round while the control is visible.
''' </summary>
Public Class SpinningProgress
    Inherits Control

    ''' <summary>
    ''' TransistionSegment wraps around at this count, and the ring is drawn with this many
    ''' segments.
    ''' </summary>
    Private Const SegmentCount As Integer = 12
    Private mTransistionSegment As Integer = 0
    Private WithEvents timSpin As New Timer

    Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        ' One step every 100 ms, so one full turn takes 1.2 s. OnVisibleChanged starts the timer,
        ' not this constructor.
        timSpin.Interval = 100
    End Sub

    Public Property TransistionSegment() As Integer
        Get
            Return mTransistionSegment
        End Get
        Set(ByVal value As Integer)
            ' The ring wraps: a tick that raises 11 to 12 stores 0.
            mTransistionSegment = value Mod SegmentCount
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        ' The timer runs only while the control is visible, so a hidden spinner does no work.
        timSpin.Enabled = Me.Visible
    End Sub

    Private Sub timSpin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timSpin.Tick
        TransistionSegment = TransistionSegment + 1
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then timSpin.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' Segments trailing the highlighted one fade out, so the ring seems to turn.
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim cx As Single = Me.ClientSize.Width / 2, cy As Single = Me.ClientSize.Height / 2
        Dim outer As Single = Math.Min(cx, cy) - 2, inner As Single = outer / 2
        For i As Integer = 0 To SegmentCount - 1
            Dim a As Double = i * 2 * Math.PI / SegmentCount
            ' Age is how many steps segment i lies behind the highlighted one. With 3 highlighted,
            ' segment 1 has age 2 and shade 140. The highlighted segment has age 0 and is darkest
            ' at 60; from age 4 on, segments stay at the 220 cap.
            Dim age As Integer = (mTransistionSegment - i + SegmentCount) Mod SegmentCount
            Dim shade As Integer = Math.Min(220, 60 + age * 40)
            ' The stroke is a fifth of the outer radius, but never thinner than 2.
            Using p As New Pen(Color.FromArgb(shade, shade, shade), Math.Max(2, outer / 5))
                p.StartCap = Drawing2D.LineCap.Round
                p.EndCap = Drawing2D.LineCap.Round
                ' Angles run clockwise from the top, so x uses sine and y subtracts cosine.
                g.DrawLine(p, CSng(cx + inner * Math.Sin(a)), CSng(cy - inner * Math.Cos(a)), CSng(cx + outer * Math.Sin(a)), CSng(cy - outer * Math.Cos(a)))
            End Using
        Next
    End Sub
End Class
