Imports System.Runtime.InteropServices

''' <summary>
''' Takes the picture for frmScreenCapture in the capture type the user set
''' (DalnenixConfig.ScreenCaptureType): 0 the area dragged on dlgScreenCapture (imgRect),
''' 1 the active window, 2 the whole screen.
''' </summary>
Public Class ScreenCapture

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function GetWindowRect Lib "user32" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean

    ''' <summary>
    ''' nScreen is the index in Screen.AllScreens of the screen taken when the whole screen is
    ''' captured, or when the area or window is empty.
    ''' </summary>
    Public Function CaptureScreen(ByVal nScreen As Integer) As Image
        Dim rArea As Rectangle = Rectangle.Empty
        Select Case DalnenixConfig.ScreenCaptureType
            Case 0
                rArea = imgRect
            Case 1
                rArea = ActiveWindowRect()
        End Select
        If rArea.Width <= 0 Or rArea.Height <= 0 Then rArea = Screen.AllScreens(nScreen).Bounds

        Dim bmp As New Bitmap(rArea.Width, rArea.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(rArea.Location, Point.Empty, rArea.Size)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The foreground window's bounds; where user32 is not there (Mono on X11) the program's own
    ''' active form, else empty.
    ''' </summary>
    Private Function ActiveWindowRect() As Rectangle
        Try
            Dim r As RECT
            If GetWindowRect(GetForegroundWindow(), r) Then Return Rectangle.FromLTRB(r.Left, r.Top, r.Right, r.Bottom)
        Catch ex As DllNotFoundException
        Catch ex As EntryPointNotFoundException
        End Try
        If Form.ActiveForm IsNot Nothing Then Return Form.ActiveForm.Bounds
        Return Rectangle.Empty
    End Function

End Class
