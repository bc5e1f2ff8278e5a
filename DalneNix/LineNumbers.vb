Imports System.Drawing.Drawing2D

''' <summary>
''' Margin that paints the line numbers of ParentRichTextBox beside it, with optional background
''' gradient, grid, margin and border lines.
''' </summary>
Public Class LineNumbers
    Inherits Control

    ''' <summary>
    ''' Serves both DockSide, where it picks the docking, and MarginLines_Side, where it picks the
    ''' edge for the margin line; None turns either off.
    ''' </summary>
    Public Enum LineNumberDockSide
        None = 0
        Left = 1
        Right = 2
    End Enum

    ''' <summary>
    ''' WithEvents lets the Handles clause below follow whichever box is assigned, so reassigning
    ''' the box moves the repaint handlers to the new one.
    ''' </summary>
    Private WithEvents _ParentRichTextBox As RichTextBox
    Private _DockSide As LineNumberDockSide = LineNumberDockSide.Left

    ''' <summary>
    ''' When on, OnPaint resizes the control to fit the widest number.
    ''' </summary>
    Public Property AutoSizing As Boolean = True
    ''' <summary>Repaint by itself when the text box's text, scroll position or size changes.</summary>
    Public Property AutoUpdate As Boolean = True
    ''' <summary>Leave the background unpainted so what lies behind shows through.</summary>
    Public Property SeeThroughMode As Boolean = False

    Public Property Show_BackgroundGradient As Boolean = False
    Public Property BackgroundGradient_AlphaColor As Color = Color.Transparent
    Public Property BackgroundGradient_BetaColor As Color = Color.LightSteelBlue
    Public Property BackgroundGradient_Direction As LinearGradientMode = LinearGradientMode.Horizontal

    Public Property Show_BorderLines As Boolean = True
    Public Property BorderLines_Color As Color = Color.SlateGray
    Public Property BorderLines_Style As DashStyle = DashStyle.Dot
    Public Property BorderLines_Thickness As Single = 1.0!

    Public Property Show_GridLines As Boolean = False
    Public Property GridLines_Color As Color = Color.SlateGray
    Public Property GridLines_Style As DashStyle = DashStyle.Dot
    Public Property GridLines_Thickness As Single = 1.0!

    Public Property Show_MarginLines As Boolean = True
    Public Property MarginLines_Color As Color = Color.SlateGray
    Public Property MarginLines_Side As LineNumberDockSide = LineNumberDockSide.Right
    Public Property MarginLines_Style As DashStyle = DashStyle.Solid
    Public Property MarginLines_Thickness As Single = 1.0!

    Public Property Show_LineNrs As Boolean = True
    Public Property LineNrs_Alignment As ContentAlignment = ContentAlignment.TopRight
    Public Property LineNrs_AntiAlias As Boolean = True
    Public Property LineNrs_AsHexadecimal As Boolean = False
    ''' <summary>Clip each number to its own line's rectangle.</summary>
    Public Property LineNrs_ClippedByItemRectangle As Boolean = True
    Public Property LineNrs_LeadingZeroes As Boolean = False
    Public Property LineNrs_Offset As Size = New Size(0, 0)

    ''' <summary>
    ''' With UserPaint and AllPaintingInWmPaint, all drawing happens in the two paint overrides
    ''' below; double buffering avoids flicker while scrolling, and ResizeRedraw repaints the whole
    ''' control after a resize.
    ''' </summary>
    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or _
                 ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property ParentRichTextBox() As RichTextBox
        Get
            Return _ParentRichTextBox
        End Get
        Set(ByVal value As RichTextBox)
            ' Repaints at once so the numbers follow the new box.
            _ParentRichTextBox = value
            Me.Invalidate()
        End Set
    End Property

    Public Property DockSide() As LineNumberDockSide
        Get
            Return _DockSide
        End Get
        Set(ByVal value As LineNumberDockSide)
            _DockSide = value
            ' Setting the side also sets Dock; None undocks, so the caller must position the
            ' control.
            Select Case value
                Case LineNumberDockSide.Left : Me.Dock = DockStyle.Left
                Case LineNumberDockSide.Right : Me.Dock = DockStyle.Right
                Case Else : Me.Dock = DockStyle.None
            End Select
        End Set
    End Property

    ''' <summary>
    ''' FontChanged is included because both the row height and the auto-sized width depend on the
    ''' box's font.
    ''' </summary>
    Private Sub ParentRichTextBox_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _ParentRichTextBox.TextChanged, _ParentRichTextBox.VScroll, _ParentRichTextBox.Resize, _ParentRichTextBox.FontChanged
        If AutoUpdate Then Me.Invalidate()
    End Sub

    Private Function LineText(ByVal nLine As Integer, ByVal nDigits As Integer) As String
        Dim sNr As String = If(LineNrs_AsHexadecimal, Hex(nLine), CStr(nLine))
        If LineNrs_LeadingZeroes Then sNr = sNr.PadLeft(nDigits, "0"c)
        Return sNr
    End Function

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' In this mode nothing at all is painted here, not even BackColor.
        If SeeThroughMode Then Exit Sub
        MyBase.OnPaintBackground(e)
        ' A LinearGradientBrush cannot be built on an empty rectangle, so a zero-sized control
        ' skips the gradient.
        If Show_BackgroundGradient AndAlso Me.Width > 0 AndAlso Me.Height > 0 Then
            Using br As New LinearGradientBrush(Me.ClientRectangle, BackgroundGradient_AlphaColor, BackgroundGradient_BetaColor, BackgroundGradient_Direction)
                e.Graphics.FillRectangle(br, Me.ClientRectangle)
            End Using
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim rtb As RichTextBox = _ParentRichTextBox
        ' Without a box no numbers or grid are drawn; the margin and border lines below are still
        ' painted.
        If rtb IsNot Nothing AndAlso (Show_LineNrs Or Show_GridLines) Then
            g.TextRenderingHint = If(LineNrs_AntiAlias, Drawing.Text.TextRenderingHint.AntiAlias, Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit)
            Dim nTotal As Integer = Math.Max(rtb.Lines.Length, 1)
            ' Digits of the largest number in the chosen base, e.g. 120 lines give 3 digits in
            ' decimal and 2 in hex ("78").
            Dim nDigits As Integer = LineText(nTotal, 0).Length
            ' The character nearest the box's top-left client point gives the zero-based index of
            ' the first visible line.
            Dim nFirst As Integer = rtb.GetLineFromCharIndex(rtb.GetCharIndexFromPosition(New Point(1, 1)))
            ' The box's top edge in this control's coordinates; adding it to a line's box-relative
            ' Y places that line's number level with the text.
            Dim nTop As Integer = Me.PointToClient(rtb.PointToScreen(Point.Empty)).Y
            ' Every row is given the font's height, so lines in a larger font are clipped to this
            ' height.
            Dim nLineHeight As Integer = rtb.Font.Height

            If AutoSizing Then
                ' Measures a run of zeros as wide as the largest number, e.g. "000" for 3 digits,
                ' plus horizontal padding and one pixel; changing Width here causes another paint
                ' through ResizeRedraw.
                Dim nWidth As Integer = CInt(g.MeasureString(New String("0"c, nDigits), rtb.Font).Width) + Me.Padding.Horizontal + 1
                If Me.Width <> nWidth Then Me.Width = nWidth
            End If

            Dim sf As New StringFormat
            ' The first Select takes the column of ContentAlignment for horizontal alignment; the
            ' second takes its row for vertical alignment.
            Select Case LineNrs_Alignment
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft : sf.Alignment = StringAlignment.Near
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : sf.Alignment = StringAlignment.Center
                Case Else : sf.Alignment = StringAlignment.Far
            End Select
            Select Case LineNrs_Alignment
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight : sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : sf.LineAlignment = StringAlignment.Center
                Case Else : sf.LineAlignment = StringAlignment.Far
            End Select
            ' Without NoClip, DrawString cuts each number off at the edge of its own line
            ' rectangle.
            If Not LineNrs_ClippedByItemRectangle Then sf.FormatFlags = StringFormatFlags.NoClip

            ' The grid pen is created even when grid lines are off, so each paint builds and
            ' disposes it.
            Using brText As New SolidBrush(Me.ForeColor), penGrid As New Pen(GridLines_Color, GridLines_Thickness)
                penGrid.DashStyle = GridLines_Style
                ' nLine is zero-based; the number drawn is nLine + 1.
                For nLine As Integer = nFirst To nTotal - 1
                    ' GetFirstCharIndexFromLine gives the line's first character, whose Y is
                    ' relative to the box, so nTop is added to map it onto this control.
                    Dim nY As Integer = nTop + rtb.GetPositionFromCharIndex(rtb.GetFirstCharIndexFromLine(nLine)).Y
                    ' Stops at the first line below the control, so only visible lines are drawn
                    ' however long the text is.
                    If nY > Me.Height Then Exit For
                    ' LineNrs_Offset moves the number only; the grid line below stays at the
                    ' unshifted row.
                    Dim rItem As New Rectangle(Me.Padding.Left + LineNrs_Offset.Width, nY + LineNrs_Offset.Height, _
                                               Me.Width - Me.Padding.Horizontal, nLineHeight)
                    If Show_LineNrs Then g.DrawString(LineText(nLine + 1, nDigits), rtb.Font, brText, rItem, sf)
                    ' Draws across the full width on the last pixel row of each line.
                    If Show_GridLines Then g.DrawLine(penGrid, 0, nY + nLineHeight - 1, Me.Width, nY + nLineHeight - 1)
                Next
            End Using
            ' The StringFormat is not inside a Using block, so it is disposed here.
            sf.Dispose()
        End If

        If Show_MarginLines AndAlso MarginLines_Side <> LineNumberDockSide.None Then
            Using pen As New Pen(MarginLines_Color, MarginLines_Thickness)
                pen.DashStyle = MarginLines_Style
                ' Width - 1 keeps the right-hand line inside the client area.
                Dim nX As Integer = If(MarginLines_Side = LineNumberDockSide.Left, 0, Me.Width - 1)
                g.DrawLine(pen, nX, 0, nX, Me.Height)
            End Using
        End If
        If Show_BorderLines Then
            Using pen As New Pen(BorderLines_Color, BorderLines_Thickness)
                pen.DashStyle = BorderLines_Style
                ' Width - 1 and Height - 1 are used because DrawRectangle covers one pixel more
                ' than its width and height.
                g.DrawRectangle(pen, 0, 0, Me.Width - 1, Me.Height - 1)
            End Using
        End If
    End Sub

End Class
