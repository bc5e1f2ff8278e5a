''' <summary>
''' Base form of the note windows (frmNote, frmAddOn, frmSync): opacity, drop shadow, a place
''' below all other windows, and hiding from Alt+Tab.
''' </summary>
Public Class FormEx
    Inherits Form

    Private Const CS_DROPSHADOW As Integer = &H20000

    Private _FormShadow As Boolean = False
    Private _BottomMost As Boolean = False
    Private _FormAltTabHidden As Boolean = False

    ''' <summary>
    ''' Opacity from 0 to 1, as the notes store it.
    ''' </summary>
    Public Property OpacityEx() As Double
        Get
            Return Me.Opacity
        End Get
        Set(ByVal value As Double)
            Me.Opacity = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the window the system drop shadow; a window already created is made again.
    ''' </summary>
    Public Property FormShadow() As Boolean
        Get
            Return _FormShadow
        End Get
        Set(ByVal value As Boolean)
            If _FormShadow = value Then Exit Property
            _FormShadow = value
            If Me.IsHandleCreated Then Me.RecreateHandle()
        End Set
    End Property

    ''' <summary>
    ''' Keeps the window under the others: it is never topmost and goes to the back whenever it
    ''' is shown or activated.
    ''' </summary>
    Public Property BottomMost() As Boolean
        Get
            Return _BottomMost
        End Get
        Set(ByVal value As Boolean)
            _BottomMost = value
            If value Then
                Me.TopMost = False
                If Me.IsHandleCreated Then SendToBottom()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keeps the window out of the Alt+Tab list (and the task bar) by not showing it in the task bar.
    ''' </summary>
    Public Property FormAltTabHidden() As Boolean
        Get
            Return _FormAltTabHidden
        End Get
        Set(ByVal value As Boolean)
            _FormAltTabHidden = value
            If value Then Me.ShowInTaskbar = False
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            If _FormShadow Then cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            Return cp
        End Get
    End Property

    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
        MyBase.OnActivated(e)
        If _BottomMost Then SendToBottom()
    End Sub

    ''' <summary>
    ''' SendToBack puts a top-level window under all others on .NET; Mono's leaves it where it is,
    ''' so there its own z-order call lowers the window.
    ''' </summary>
    Private Sub SendToBottom()
        Dim xplat As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso xplat IsNot Nothing Then
            xplat.GetMethod("SetZOrder", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, New Object() {Me.Handle, IntPtr.Zero, False, True})
        Else
            Me.SendToBack()
        End If
    End Sub

End Class
