''' <summary>
''' Draws a border in BorderColor and BorderSize around the panel on every paint, and repaints
''' whenever it resizes so the border follows the new edges.
''' </summary>
Public Class PanelEx

    ''' <summary>
    ''' Starts as the panel's back color, so the border blends in until a color is set.
    ''' </summary>
    Private _BorderColor As Color = Me.BackColor
    Private _BorderSize As Integer = 1

    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Color As Color)
            _BorderColor = Color
        End Set
    End Property

    Public Property BorderSize() As Integer
        Get
            Return _BorderSize
        End Get
        Set(ByVal Size As Integer)
            _BorderSize = Size
        End Set
    End Property

    Private Sub setBoardColor(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim p As New Pen(_BorderColor)
        p.Width = _BorderSize
        ' The pen strokes centered on the rectangle, so wider pens are inset by half their width:
        ' width 4 on a 100x50 panel draws at (2,2) size 96x46, covering 0 to 100.
        e.Graphics.DrawRectangle(p, 0 + IIf(p.Width > 1, p.Width / 2, 0), 0 + IIf(p.Width > 1, p.Width / 2, 0), Me.Width - p.Width, Me.Height - p.Width)
        p.Dispose()
        p = Nothing
    End Sub

    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub
End Class
