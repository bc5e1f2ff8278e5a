' Stand-in for WindowsHookLib.MouseHook (third-party WindowsHookLib.dll: a system-wide mouse hook,
' which no registry serves and Mono cannot install). Like the real hook it sees the pointer anywhere
' on the screen, not only over this program's windows: a timer on the program's message loop reads
' the pointer every 50 ms and raises MouseMove, in screen coordinates, whenever it has moved.
Public Class MouseHook
    Private WithEvents Poll As New System.Windows.Forms.Timer With {.Interval = 50}
    Private Last As Point

    Public Event MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

    Public Sub InstallHook()
        Last = Control.MousePosition
        Poll.Start()
    End Sub

    Public Sub RemoveHook()
        Poll.Stop()
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        Dim p As Point = Control.MousePosition
        If p <> Last Then
            Last = p
            RaiseEvent MouseMove(Me, New MouseEventArgs(Control.MouseButtons, 0, p.X, p.Y, 0))
        End If
    End Sub
End Class
