' Lets the user drag out a rectangle on an overlay form, then captures the screen and hands the
' image to frmScreenCapture. PrepareCap must be called first to show and raise the overlay. Mouse
' down records the cursor's screen position, and mouse move turns the press point and current
' point into drawRect and repaints its outline. Mouse up closes the overlay, copies drawRect into
' the shared imgRect and fills frmScreenCapture with the result of CaptureScreen(0).
Imports System
Imports System.Runtime.InteropServices
Imports System.Diagnostics

Public Class dlgScreenCapture
    ''' <summary>
    ''' True only between mouse down and mouse up, so moving without a pressed button leaves
    ''' drawRect unchanged.
    ''' </summary>
    Dim start As Boolean = False
    Dim startX As Integer
    Dim startY As Integer
    Dim FromHotkey As Boolean
    Dim drawRect As Rectangle    '캡쳐되는 사각 영역

    Sub PrepareCap(Optional ByVal isFromHotkey As Boolean = True)
        FromHotkey = isFromHotkey
        Me.Visible = True
        Me.TopMost = True
        Me.Activate()
    End Sub

    Sub FinishCap()
        Me.TopMost = False
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub inVisibleCapWin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        start = True
        ' 마우스 이벤트의 정보를 가져온다.
        Dim p As New Point
        p = System.Windows.Forms.Cursor.Position
        startX = p.X
        startY = p.Y

        Debug.Print("start: " & startX & "," & startY)
    End Sub

    Private Sub inVisibleCapWin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If start = True Then
            Dim p As New Point
            p = System.Windows.Forms.Cursor.Position
            drawRect = makeRectangle(startX, startY, p.X, p.Y)
            ' Repainting the whole client area erases the previous outline before the new one is
            ' drawn.
            Me.Invalidate(New Rectangle(0, 0, Me.Width, Me.Height))
            Me.Invalidate(drawRect)
            Debug.Print(p.X & "," & p.Y)
        End If
    End Sub

    Private Sub inVisibleCapWin_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        start = False
        FinishCap()
        ' Lets the windows under the overlay paint again before the screen is read.
        Application.DoEvents()
        ' imgRect is set only after the overlay is gone, so it holds the final dragged rectangle.
        imgRect = drawRect
        Debug.Print("draw at (" & imgRect.X & "," & imgRect.Y & ") (" &
                    imgRect.Width & "x" & imgRect.Height & ")")
        Dim idScreenCap As New ScreenCapture
        frmScreenCapture.picCapture.Image = idScreenCap.CaptureScreen(0)
        ' The cast gives the same image object, not a copy.
        frmScreenCapture.cropBitmap = CType(frmScreenCapture.picCapture.Image, Bitmap)
        frmScreenCapture.Visible = True
        frmScreenCapture.Show()
    End Sub

    Private Sub inVisibleCapWin_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using rectDraw As New Pen(Color.Black, 1)
            e.Graphics.DrawRectangle(rectDraw, drawRect)
        End Using
    End Sub


    ' 사각형 좌표를 만든다.(마우스 드래그할때 환전하지 않으면 음수가 됨)
    Function makeRectangle(ByVal stX As Integer, ByVal stY As Integer,
                           ByVal endX As Integer, ByVal endY As Integer) As Rectangle
        ' Normalizes any drag direction: start (100,50) and end (40,80) give X=40, Y=50, Width=60,
        ' Height=30.
        Dim rect As Rectangle

        If stX > endX Then
            rect.X = endX
        Else
            rect.X = stX
        End If
        If stY > endY Then
            rect.Y = endY
        Else
            rect.Y = stY
        End If
        rect.Width = Math.Abs(endX - stX)
        rect.Height = Math.Abs(endY - stY)

        Return rect
    End Function

End Class
