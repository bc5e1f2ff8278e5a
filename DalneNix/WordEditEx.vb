Namespace Global.WordEditEx

    ''' <summary>
    ''' Rich text editor box (the program's RichTextBoxEx) with an optional tool bar: setExpandControl shows the font, colour
    ''' and style buttons (setFileControl is kept; every form turns it off). The editor's TextChanged and
    ''' KeyDown come out as this control's own events.
    ''' </summary>
    Public Class WordEditEx
        Inherits UserControl

        ''' <summary>
        ''' WithEvents lets the Handles clauses below receive the editor's TextChanged and KeyDown.
        ''' </summary>
        Private WithEvents _Editor As New DalneNix.RichTextBoxEx
        Private _Tools As New ToolStrip
        ''' <summary>
        ''' The tool bar buttons, all shown or hidden together through the tool bar's Visible.
        ''' </summary>
        Private _ExpandItems() As ToolStripItem
        Private _setExpandControl As Boolean = False

        ''' <summary>Spaces the Tab key puts in; 0 keeps a real tab.</summary>
        Public Property TabSpace As Integer = 0

        Public Sub New()
            _Editor.Dock = DockStyle.Fill
            ' AcceptsTab keeps Tab inside the editor instead of moving focus, so the KeyDown
            ' handler sees it and can replace it with spaces.
            _Editor.AcceptsTab = True
            _Editor.BorderStyle = BorderStyle.None
            _Tools.GripStyle = ToolStripGripStyle.Hidden
            _Tools.RenderMode = ToolStripRenderMode.System
            _ExpandItems = New ToolStripItem() {
                New ToolStripButton("F", Nothing, AddressOf Font_Click) With {.ToolTipText = "Font"},
                New ToolStripButton("C", Nothing, AddressOf Color_Click) With {.ToolTipText = "Color"},
                New ToolStripButton("B", Nothing, Sub() ToggleStyle(FontStyle.Bold)) With {.ToolTipText = "Bold"},
                New ToolStripButton("I", Nothing, Sub() ToggleStyle(FontStyle.Italic)) With {.ToolTipText = "Italic"},
                New ToolStripButton("U", Nothing, Sub() ToggleStyle(FontStyle.Underline)) With {.ToolTipText = "Underline"}}
            _Tools.Items.AddRange(_ExpandItems)
            ' The editor is added before the tool bar, so the tool bar takes its top strip first
            ' and the filled editor gets the rest; adding them the other way round would let the
            ' editor cover the bar.
            Me.Controls.Add(_Editor)
            Me.Controls.Add(_Tools)
            ' Hides the bar at first, since _setExpandControl starts False.
            ShowTools()
        End Sub

        Public Property Rtf() As String
            Get
                Return _Editor.Rtf
            End Get
            Set(ByVal value As String)
                ' An empty or Nothing value clears the editor, because assigning text that is not
                ' RTF to Rtf throws.
                If value = "" Then _Editor.Clear() Else _Editor.Rtf = value
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Return _Editor.Text
            End Get
            Set(ByVal value As String)
                ' Replaces the content as plain text, dropping all formatting.
                _Editor.Text = value
            End Set
        End Property

        Public Property SelectionStart() As Integer
            Get
                Return _Editor.SelectionStart
            End Get
            Set(ByVal value As Integer)
                _Editor.SelectionStart = value
            End Set
        End Property

        Public Property WordWrap() As Boolean
            Get
                Return _Editor.WordWrap
            End Get
            Set(ByVal value As Boolean)
                _Editor.WordWrap = value
            End Set
        End Property

        ''' <summary>
        ''' As the editor's own: lets its BackColor be Transparent so a background image shows through.
        ''' </summary>
        Public Property useBackgroundImage() As Boolean
            Get
                Return _Editor.useBackgroundImage
            End Get
            Set(ByVal value As Boolean)
                _Editor.useBackgroundImage = value
            End Set
        End Property

        Public Property setExpandControl() As Boolean
            Get
                Return _setExpandControl
            End Get
            Set(ByVal value As Boolean)
                ' The change shows at once.
                _setExpandControl = value
                ShowTools()
            End Set
        End Property

        Public Property setFileControl As Boolean

        Private Sub ShowTools()
            _Tools.Visible = _setExpandControl
        End Sub

        Private Sub ToggleStyle(ByVal style As FontStyle)
            ' SelectionFont is Nothing when the selection mixes fonts; then the editor's font is
            ' the base, and the whole selection gets that family and size.
            Dim f As Font = If(_Editor.SelectionFont, _Editor.Font)
            ' Xor flips only the chosen style, e.g. Bold|Italic Xor Bold leaves Italic.
            _Editor.SelectionFont = New Font(f, f.Style Xor style)
            ' Puts focus back in the editor after the tool button took it.
            _Editor.Focus()
        End Sub

        Private Sub Font_Click(ByVal sender As Object, ByVal e As EventArgs)
            Using dlg As New FontDialog
                dlg.Font = If(_Editor.SelectionFont, _Editor.Font)
                ' Cancelling the dialog leaves the selection unchanged.
                If dlg.ShowDialog(Me) = DialogResult.OK Then _Editor.SelectionFont = dlg.Font
            End Using
        End Sub

        Private Sub Color_Click(ByVal sender As Object, ByVal e As EventArgs)
            Using dlg As New ColorDialog
                dlg.Color = _Editor.SelectionColor
                If dlg.ShowDialog(Me) = DialogResult.OK Then _Editor.SelectionColor = dlg.Color
            End Using
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            ' Passes focus on to the editor so typing goes straight into it.
            _Editor.Focus()
        End Sub

        Private Sub _Editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Editor.TextChanged
            ' Raises this control's TextChanged so owners can subscribe to the control rather than
            ' the inner editor.
            Me.OnTextChanged(e)
        End Sub

        ''' <summary>
        ''' The owner sees each key first; a key it handles does not reach the editor.
        ''' </summary>
        Private Sub _Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _Editor.KeyDown
            ' Raises this control's KeyDown with the same arguments, so the owner can set Handled
            ' before the editor acts.
            Me.OnKeyDown(e)
            If e.Handled Then
                ' SuppressKeyPress also stops the KeyPress, so a handled key types no character.
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.None AndAlso TabSpace > 0 Then
                _Editor.SelectedText = Space(TabSpace)
                ' Stops the real tab character from also being inserted.
                e.SuppressKeyPress = True
            End If
        End Sub

    End Class

End Namespace
