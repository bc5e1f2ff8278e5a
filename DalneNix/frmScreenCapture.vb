' Shows a captured screen image and lets the user view, zoom, crop, copy or save it. The load
' handler fits and centres the form on the primary screen, and the menu ticks follow and persist
' the stored capture type. A left-button drag over the picture records a rectangle in the
' PictureBox's own coordinates, and the crop button cuts that rectangle from what is shown.
' cropBitmap is the shared base image: load, new capture and crop set it, and zoom always rescales
' from it rather than from the displayed image.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Public Class frmScreenCapture

    ''' <summary>
    ''' Drag origin, set on left mouse down in PictureBox client coordinates.
    ''' </summary>
    Dim cropX, cropY As Integer
    ''' <summary>
    ''' Signed drag extent from the origin, so it is negative when the drag goes left or up.
    ''' </summary>
    Dim cropWidth, cropHeight As Integer
    Dim oCropX, oCropY As Integer
    Public sPen As Pen
    Public sPenSize As Integer = 1
    Public sDashStyle As DashStyle = DashStyle.Dash
    Public sPenColor As Color = Color.Yellow

    Dim tempCnt As Boolean

    ''' <summary>
    ''' Base image for zooming; it is replaced on load, on a new capture and after each crop.
    ''' </summary>
    Public cropBitmap As Bitmap

    ''' <summary>
    ''' Zoomed bitmap currently shown; it is kept so it can be disposed once a newer one replaces
    ''' it.
    ''' </summary>
    Dim bm_dest As Bitmap
    Dim bm_source As Bitmap
    Dim i As Int16 = 0
    ''' <summary>
    ''' Zoom factor, kept between 0 and 10 by the zoom buttons.
    ''' </summary>
    Dim sZoom As Integer = 0

    Private Sub btnImageNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageNormal.Click

        Me.picCapture.Dock = DockStyle.None
        Me.picCapture.Location = New Point(0, 0)
        Me.picCapture.SizeMode = PictureBoxSizeMode.AutoSize

    End Sub

    Private Sub btnImageAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageAuto.Click

        Me.picCapture.Dock = DockStyle.Fill
        Me.picCapture.SizeMode = PictureBoxSizeMode.Zoom

    End Sub

    Private Sub btnImageFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageFull.Click

        Me.picCapture.Dock = DockStyle.Fill
        Me.picCapture.SizeMode = PictureBoxSizeMode.StretchImage

    End Sub

    Private Sub frmScreenCapture_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' `=` binds tighter than `And`, so each test is Ctrl held and the key matched; the
        ' handlers are called directly with no sender.
        If e.Control And e.KeyCode = Keys.C Then
            btnSavetoClipboard_Click(Nothing, New System.EventArgs)
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btnSavetoFile_Click(Nothing, New System.EventArgs)
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btnNewCapture_Click(Nothing, New System.EventArgs)
        End If

    End Sub

    Private Sub frmCapture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        setScreenCaptureMapeing(Me)

        ' AutoSize is set first so the PictureBox takes the image's size, which the frame sizing
        ' below depends on.
        Call btnImageNormal_Click(sender, e)

        Me.cropBitmap = CType(picCapture.Image, Bitmap)

        Dim framewidth, frameheight As Integer

        Dim MScreen As System.Windows.Forms.Screen() = System.Windows.Forms.Screen.AllScreens

        ' The difference between the form and panMain is the border and other space outside the
        ' panel. For example, a 500-wide form with a 480-wide panel adds 20, so a 1000-wide image
        ' gives a 1020-wide form.
        framewidth = Me.Width - panMain.Width
        frameheight = Me.Height - panMain.Height

        frameheight = Me.picCapture.Height + frameheight
        framewidth = Me.picCapture.Width + framewidth

        ' Both dimensions are capped to the primary screen's working area, not the screen the form
        ' may later open on.
        Dim maxheight As Integer = MScreen(0).WorkingArea.Height
        Dim maxwidth As Integer = MScreen(0).WorkingArea.Width

        If maxheight < frameheight Then
            frameheight = MScreen(0).WorkingArea.Height
        End If

        If maxwidth < framewidth Then
            framewidth = MScreen(0).WorkingArea.Width
        End If

        Size = New Size(framewidth, frameheight)
        ' The Double result is converted to Integer on assignment. For example, a 1040-high
        ' working area and a 700-high form give 520 - 350 = 170.
        Top = MScreen(0).WorkingArea.Height / 2 - Me.Size.Height / 2
        Left = MScreen(0).WorkingArea.Width / 2 - Me.Size.Width / 2

        ' Values 0, 1 and 2 tick one menu item each, and any other value falls back to ticking the
        ' rectangular option.
        Select Case DalnenixConfig.ScreenCaptureType
            Case 0
                mnuRectangularArea.Checked = True
                mnuCurrentWindow.Checked = False
                mnuFullScreen.Checked = False
            Case 1
                mnuRectangularArea.Checked = False
                mnuCurrentWindow.Checked = True
                mnuFullScreen.Checked = False
            Case 2
                mnuRectangularArea.Checked = False
                mnuCurrentWindow.Checked = False
                mnuFullScreen.Checked = True
            Case Else
                mnuRectangularArea.Checked = True
                mnuCurrentWindow.Checked = False
                mnuFullScreen.Checked = False
        End Select

    End Sub

    Private Sub btnNewCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCapture.Click

        ' The form is hidden so it does not appear in the capture. For type 0 it stays hidden here
        ' and the rectangular selection dialog takes over.
        Me.Visible = False

        If DalnenixConfig.ScreenCaptureType = 0 Then
            My.Forms.dlgScreenCapture.PrepareCap(True)

        Else
            Dim cap As New ScreenCapture
            ' Types 1 and 2 both go through this same call. The result also becomes the new zoom
            ' base, so an earlier crop or zoom is dropped.
            Me.picCapture.Image = cap.CaptureScreen(0)
            Me.cropBitmap = CType(Me.picCapture.Image, Bitmap)
            Me.Visible = True
            Me.Show()

        End If

    End Sub

    Private Sub btnSavetoClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavetoClipboard.Click

        ' Whatever is shown goes to the clipboard, including any zoom or crop.
        Clipboard.SetDataObject(Me.picCapture.Image)
        Me.Close()

    End Sub

    Private Sub btnSavetoFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavetoFile.Click

        SaveFileDialog.Filter = "JPEG Image (*.jpg)|*.jpg|Windows Bitmap (*.bmp)|*.bmp|GIF Image (*.gif)|*.gif|PNG Image (*.png)|*.png|TIFF Image (*.tif)|*.tif"
        SaveFileDialog.Title = "Save Image"
        ' The form caption is offered as the default file name.
        SaveFileDialog.FileName = Me.Text

        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the filter string, so 3 means
                ' GIF.
                Select Case SaveFileDialog.FilterIndex
                    Case 1
                        Me.picCapture.Image.Save(SaveFileDialog.FileName, ImageFormat.Jpeg)
                    Case 2
                        Me.picCapture.Image.Save(SaveFileDialog.FileName, ImageFormat.Bmp)
                    Case 3
                        Me.picCapture.Image.Save(SaveFileDialog.FileName, ImageFormat.Gif)
                    Case 4
                        Me.picCapture.Image.Save(SaveFileDialog.FileName, ImageFormat.Png)
                    Case 5
                        Me.picCapture.Image.Save(SaveFileDialog.FileName, ImageFormat.Tiff)
                End Select
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation)
            End Try
            ' Once OK is pressed the form closes, whether or not the save succeeded. Cancel leaves
            ' it open.
            Me.Close()
        End If

    End Sub

    Private Sub mnuRectangularArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRectangularArea.Click

        Me.mnuRectangularArea.Checked = True
        Me.mnuCurrentWindow.Checked = False
        Me.mnuFullScreen.Checked = False

        DalnenixConfig.ScreenCaptureType = 0
        ' Each menu choice is written straight to Config.cnf, so it carries over to the next
        ' capture and the next run.
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\Config.cnf", ConfigToXML())


    End Sub

    Private Sub mnuCurrentWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentWindow.Click

        Me.mnuRectangularArea.Checked = False
        Me.mnuCurrentWindow.Checked = True
        Me.mnuFullScreen.Checked = False

        DalnenixConfig.ScreenCaptureType = 1
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\Config.cnf", ConfigToXML())


    End Sub

    Private Sub mnuFullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullScreen.Click

        Me.mnuRectangularArea.Checked = False
        Me.mnuCurrentWindow.Checked = False
        Me.mnuFullScreen.Checked = True

        DalnenixConfig.ScreenCaptureType = 2
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\Config.cnf", ConfigToXML())

    End Sub

    Private Sub picCapture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCapture.MouseDown

        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                cropX = e.X
                cropY = e.Y

                'Generate a random opaque pen color
                Me.sPenColor = Color.FromArgb(255, CInt(Int(Rnd(1) * 255) + 1), CInt(Int(Rnd(1) * 255) + 1), CInt(Int(Rnd(1) * 255) + 1))
                ' The previous pen is disposed before a new one replaces it, so only one pen is
                ' held at a time.
                If Me.sPen IsNot Nothing Then Me.sPen.Dispose()
                Me.sPen = New Pen(Me.sPenColor, sPenSize)

                Me.Cursor = Cursors.Cross

            End If

            ' Repainting clears any rectangle left from the previous drag.
            picCapture.Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picCapture_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCapture.MouseMove

        Try

            If picCapture.Image Is Nothing Then
                Return
            End If

            If e.Button = Windows.Forms.MouseButtons.Left Then

                ' The rectangle is drawn on the control's surface, not into the image. Refreshing
                ' first erases the last frame, so only the current outline stays visible and the
                ' image is untouched.
                picCapture.Refresh()
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY
                Using gPic As Graphics = picCapture.CreateGraphics
                    gPic.DrawRectangle(sPen, cropX, cropY, cropWidth, cropHeight)
                End Using
            End If

        Catch ex As Exception
            If Err.Number = 5 Then
                Exit Sub
            End If

        End Try

    End Sub

    Private Sub picCapture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCapture.MouseUp
        Try

            ' Only the cursor is restored here. The crop rectangle stays in the fields until the
            ' crop button uses it or a new drag replaces it.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click

        If sZoom < 10 Then sZoom = sZoom + 1
        setImageZoom(sZoom)

    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click

        If sZoom > 0 Then sZoom = sZoom - 1
        setImageZoom(sZoom)

    End Sub

    ''' <summary>
    ''' Rebuilds the displayed image as cropBitmap scaled by an integer factor. Because it always
    ''' starts from cropBitmap, repeated zooms do not compound. For example, factor 3 on a 400x300
    ''' base gives a 1200x900 bitmap.
    ''' </summary>
    Private Sub setImageZoom(ByVal rZoom As Integer)

        Try

            Dim t_pb As PictureBox = New PictureBox

            Dim newZoom As Integer = Integer.Parse(rZoom)
            t_pb.Image = CType(Me.cropBitmap, Bitmap)

            ' The old zoomed bitmap is disposed only after the PictureBox points at the new one,
            ' so the control never holds a disposed image.
            Dim old_dest As Bitmap = bm_dest
            ' The working copy of the base image is disposed right after drawing, and cropBitmap
            ' itself is left intact.
            bm_source = New Bitmap(t_pb.Image)
            bm_dest = New Bitmap(bm_source.Width * newZoom, bm_source.Height * newZoom)

            Using gr_dest As Graphics = Graphics.FromImage(bm_dest)
                gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            End Using
            bm_source.Dispose()

            picCapture.Image = bm_dest
            If old_dest IsNot Nothing Then old_dest.Dispose()
            tempCnt = True


        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCropping_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCropping.Click


        Try

            ' This exits when there was no drag or the drag went leftward.
            If Me.cropWidth < 1 Then
                Exit Sub
            End If

            Dim MyRectangle As New Rectangle( _
                CInt(Me.cropX), _
                CInt(Me.cropY), CInt(Me.cropWidth), CInt(Me.cropHeight))

            ' The image is redrawn at the PictureBox's size, because the crop coordinates come
            ' from mouse positions in the box. In Full view the image is stretched to the docked
            ' box and in Auto view it is scaled and centred, so the crop follows what is shown,
            ' not the source pixels.
            Using MyBitmap As New Bitmap(Me.picCapture.Width, Me.picCapture.Height)
                ' The default target covers the whole box. That suits Normal view, where AutoSize
                ' makes the box match the image, and Full view, where the image is stretched to
                ' fill it.
                Dim shown As New Rectangle(0, 0, Me.picCapture.Width, Me.picCapture.Height)
                If Me.picCapture.SizeMode = PictureBoxSizeMode.Zoom Then
                    ' For example, an 800x600 box showing a 1600x900 image gives a ratio of
                    ' min(0.5, 0.667) = 0.5. That makes the shown area 800x450, offset 0 across
                    ' and (600 - 450) \ 2 = 75 down.
                    Dim ratio As Double = Math.Min(Me.picCapture.Width / Me.picCapture.Image.Width, Me.picCapture.Height / Me.picCapture.Image.Height)
                    shown.Width = CInt(Me.picCapture.Image.Width * ratio)
                    shown.Height = CInt(Me.picCapture.Image.Height * ratio)
                    shown.X = (Me.picCapture.Width - shown.Width) \ 2
                    shown.Y = (Me.picCapture.Height - shown.Height) \ 2
                End If
                Using gs As Graphics = Graphics.FromImage(MyBitmap)
                    gs.DrawImage(Me.picCapture.Image, shown)
                End Using


                ' The crop becomes the new zoom base, so later zooms scale the cropped area.
                Me.cropBitmap = New Bitmap(CInt(Me.cropWidth), CInt(Me.cropHeight))
                ' Extract the specified rectangle from the original image.
                Using g As Graphics = Graphics.FromImage(Me.cropBitmap)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.PixelOffsetMode = PixelOffsetMode.HighQuality
                    g.CompositingQuality = CompositingQuality.HighQuality
                    ' This overload copies the source rectangle MyRectangle out of MyBitmap and
                    ' places it at 0,0 in the new bitmap.
                    g.DrawImage(MyBitmap, 0, 0, _
                        MyRectangle, GraphicsUnit.Pixel)
                End Using
            End Using

            Me.picCapture.Image = Me.cropBitmap


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Normalizes two corner points into a rectangle with a positive size, whatever the drag
    ''' direction. For example, (50,80) and (10,20) give X=10, Y=20, Width=40, Height=60.
    ''' </summary>
    Function makeRectangle(ByVal stX As Integer, ByVal stY As Integer, ByVal endX As Integer, ByVal endY As Integer) As Rectangle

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
