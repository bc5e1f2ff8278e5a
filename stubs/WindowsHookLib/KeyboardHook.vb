' Stand-in for WindowsHookLib.KeyboardHook (third-party WindowsHookLib.dll: a system-wide keyboard hook,
' which no registry serves and Mono cannot install). This one hooks only the keys that reach this
' program's own windows: a message filter on the program's message loop raises KeyDown for each
' WM_KEYDOWN/WM_SYSKEYDOWN, so hotkeys work while the program has the focus.
Public Class KeyboardHook
    Implements IMessageFilter

    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104

    Public Event KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    Public ReadOnly Property CtrlKeyDown() As Boolean
        Get
            Return (Control.ModifierKeys And Keys.Control) = Keys.Control
        End Get
    End Property

    Public ReadOnly Property ShiftKeyDown() As Boolean
        Get
            Return (Control.ModifierKeys And Keys.Shift) = Keys.Shift
        End Get
    End Property

    Public Sub InstallHook()
        Application.RemoveMessageFilter(Me)
        Application.AddMessageFilter(Me)
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = WM_KEYDOWN Or m.Msg = WM_SYSKEYDOWN Then
            RaiseEvent KeyDown(Me, New KeyEventArgs(CType(m.WParam.ToInt32 And &HFFFF, Keys) Or Control.ModifierKeys))
        End If
        Return False
    End Function
End Class
