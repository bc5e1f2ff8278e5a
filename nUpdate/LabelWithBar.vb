' Defines two controls that paint a filled bar behind their text: LabelWithBar for forms and
' ToolStripStatusLabelWithBar for a StatusStrip. Both keep the same three fields. The property
' setters clamp or store these fields and call Invalidate, and OnPaint reads them on the next
' repaint. The bar is filled before the base OnPaint runs, so the text is drawn on top of the bar.
Imports System.Drawing
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

''' <summary>
''' A label that fills a bar behind its text, as wide as Value percent of the client area.
''' </summary>
Public Class LabelWithBar
    Inherits Label

    Sub New()
        MyBase.new()
    End Sub
    Private mVal As Integer = 0
    Private mbarColor As Color = Color.Blue
    ''' <summary>
    ''' A value of 0 makes the bar fill the full height. Any other value makes the bar that many
    ''' pixels tall, centered vertically.
    ''' </summary>
    Private mbarHeight As Integer = 0
    Protected Overloads Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' The bar takes this share of the client width, so 200 pixels at Value 30 gives 60.
        Dim dval As Decimal = mVal / 100
        Dim bruch As New SolidBrush(BarColor)
        Dim rect As Rectangle = Me.ClientRectangle
        rect.Width = rect.Width * dval
        Dim h As Integer = mbarHeight
        If h = 0 Then h = rect.Height

        ' This centers the bar vertically. For example, a client area 20 pixels high with
        ' BarHeight 6 gives Y = 7.
        rect.Y = (rect.Height - h) / 2
        rect.Height = h
        g.FillRectangle(bruch, rect)
        bruch.Dispose()
        MyBase.OnPaint(e)
    End Sub

    <DefaultValue(0)> _
    Public Property Value() As Integer
        Get
            Return mVal
        End Get
        Set(ByVal value As Integer)
            ' Clamped to the range 0 to 100 so the bar never draws wider than the control. For
            ' example, 150 stores 100.
            If value < 0 Then
                mVal = 0
            ElseIf value > 100 Then
                mVal = 100
            Else
                mVal = value
            End If
            Me.Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "Blue")> _
    Public Property BarColor() As Color
        Get
            Return mbarColor
        End Get
        Set(ByVal value As Color)
            mbarColor = value
            Me.Invalidate()
        End Set
    End Property
    <DefaultValue(0)> _
    Public Property BarHeight() As Integer
        Get
            Return mbarHeight
        End Get
        Set(ByVal value As Integer)
            ' The value is checked only against the height at the time it is set. Values out of
            ' range, including negatives, become the current full height, and a later resize does
            ' not check it again.
            If value > Size.Height OrElse value < 0 Then
                mbarHeight = Size.Height
            Else
                mbarHeight = value
            End If

            Me.Invalidate()
        End Set
    End Property
End Class

''' <summary>
''' These attributes offer the item in the StatusStrip designer's item list and open the class in
''' code view instead of a designer surface.
''' </summary>
<DesignerCategory("code"), ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.StatusStrip)> _
Public Class ToolStripStatusLabelWithBar
    Inherits ToolStripStatusLabel

    Private mVal As Integer = 0
    Private mbarColor As Color = Color.Blue
    Private mbarHeight As Integer = 0

    Public Sub New()
        MyBase.new()
    End Sub
    Protected Overloads Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim dval As Decimal = mVal / 100
        Dim bruch As New SolidBrush(BarColor)
        ' The bar is built from the item's own Size at the origin, because the item's paint
        ' coordinates start at its top-left corner.
        Dim rect As New Rectangle(Point.Empty, Me.Size)
        rect.Width = rect.Width * dval
        Dim h As Integer = mbarHeight
        If h = 0 Then h = rect.Height

        rect.Y = (rect.Height - h) / 2
        rect.Height = h
        g.FillRectangle(bruch, rect)
        bruch.Dispose()
        MyBase.OnPaint(e)
    End Sub

    <DefaultValue(0)> _
    Public Property Value() As Integer
        Get
            Return mVal
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                mVal = 0
            ElseIf value > 100 Then
                mVal = 100
            Else
                mVal = value
            End If
            Me.Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "Blue")> _
    Public Property BarColor() As Color
        Get
            Return mbarColor
        End Get
        Set(ByVal value As Color)
            mbarColor = value
            Me.Invalidate()
        End Set
    End Property
    <DefaultValue(0)> _
    Public Property BarHeight() As Integer
        Get
            Return mbarHeight
        End Get
        Set(ByVal value As Integer)
            If value > Size.Height OrElse value < 0 Then
                mbarHeight = Size.Height
            Else
                mbarHeight = value
            End If

            Me.Invalidate()
        End Set
    End Property
End Class
