' Stand-in for WindowsHookLib.MouseHook (third-party WindowsHookLib.dll: a system-wide mouse hook,
' which no registry serves and Mono cannot install). This one hooks only the mouse moves over this
' program's own windows: a message filter on the program's message loop raises MouseMove for each
' WM_MOUSEMOVE, with the pointer in screen coordinates as the real hook gives it.
Public Class MouseHook
    Implements IMessageFilter

    Private Const WM_MOUSEMOVE As Integer = &H200

    Public Event MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

    Public Sub InstallHook()
        Application.RemoveMessageFilter(Me)
        Application.AddMessageFilter(Me)
    End Sub

    Public Sub RemoveHook()
        Application.RemoveMessageFilter(Me)
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = WM_MOUSEMOVE Then
            Dim p As Point = Control.MousePosition
            RaiseEvent MouseMove(Me, New MouseEventArgs(Control.MouseButtons, 0, p.X, p.Y, 0))
        End If
        Return False
    End Function
End Class
