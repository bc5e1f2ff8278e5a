' Lets the user resize a note by dragging its edges, shows details for up to five attached files,
' and shakes the note as an attention effect. MouseDown arms a resize mode in FormReSizeType and
' records the press point. MouseMove then either previews the edge cursor or passes each drag step
' to FromReSizeSet, and MouseUp writes the final bounds into NoteList(nIDX) and saves.
' FormReSizeType stays "None" while no resize is armed, and MouseLeave forces it back there. Top,
' bottom and corner resizing take part only when the note's State is 1.
Partial Public Class frmNote
    Inherits FormEx
#Region " Note Form Size Changed "

    Private Sub frmNote_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Ignores the press while a resize is already armed or the note is locked; otherwise the
        ' hit tests below pick a mode from a 10-pixel band along each edge.
        If FormReSizeType <> "None" Or NoteList(nIDX).NoteLock = True Then Exit Sub

        ' The press point is the reference for the deltas that FromReSizeSet computes on every
        ' drag step.
        MoveMouseX = e.X
        MoveMouseY = e.Y

        If e.X >= 0 And e.X < 10 Then
            FormReSizeType = "Left"
            Me.Cursor = Cursors.SizeWE
        End If
        If e.X >= Me.Width - 10 And e.X <= Me.Width Then
            FormReSizeType = "Right"
            Me.Cursor = Cursors.SizeWE
        End If

        ' Top and bottom edges respond only when State is 1, so in any other state only the width
        ' can be dragged.
        If NoteList(nIDX).State = 1 And e.Y >= 0 And e.Y < 10 Then
            FormReSizeType = "Top"
            Me.Cursor = Cursors.SizeNS
        End If
        If NoteList(nIDX).State = 1 And e.Y >= Me.Height - 10 And e.Y <= Me.Height Then
            FormReSizeType = "Bottom"
            Me.Cursor = Cursors.SizeNS
        End If
        ' The corner checks run last, so in a corner they overwrite the single-edge mode chosen
        ' above; for example x=3, y=4 first sets "Left", then "Top", and finally "TopLeft".
        If NoteList(nIDX).State = 1 Then
            ' Corners arm within the same 10-pixel vertical band over which MouseMove shows the
            ' corner cursor.
            If e.Y >= 0 And e.Y < 10 And e.X >= 0 And e.X < 10 Then
                FormReSizeType = "TopLeft"
                Me.Cursor = Cursors.SizeNWSE
            End If
            If e.Y >= 0 And e.Y < 10 And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                FormReSizeType = "TopRight"
                Me.Cursor = Cursors.SizeNESW
            End If

            If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= 0 And e.X < 10 Then
                FormReSizeType = "BottomLeft"
                Me.Cursor = Cursors.SizeNESW
            End If
            If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                FormReSizeType = "BottomRight"
                Me.Cursor = Cursors.SizeNWSE
            End If
        End If

    End Sub
    Private Sub frmNote_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Exceptions are caught and ignored here and in MouseMove, so a failure while resizing or
        ' saving shows no message.
        Try
            ' Only a left-button release ends a resize; FromReSizeSet is applied once more for the
            ' release point before the bounds are stored.
            If FormReSizeType <> "None" And e.Button = Windows.Forms.MouseButtons.Left Then
                FromReSizeSet(e)

                ' Disarming before the save means later moves without a new press no longer
                ' resize.
                FormReSizeType = "None"
                NoteList(nIDX).Point.Top = Me.Top
                NoteList(nIDX).Point.Left = Me.Left
                ' Width is stored only when AutoSubjectWidth is off, and height only when State is
                ' 1, matching which edges could be dragged.
                If DalnenixConfig.AutoSubjectWidth = False Then
                    NoteList(nIDX).Point.Width = Me.Width
                End If
                If NoteList(nIDX).State = 1 Then
                    NoteList(nIDX).Point.Height = Me.Height
                End If
                NoteList(nIDX).TopMovePoint = -1
                NoteList(nIDX).LeftMovePoint = -1

                setNoteSave()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmNote_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Try
            ' With no resize armed and an unlocked note, only the cursor changes to hint at the
            ' edge under the pointer; later checks override earlier ones just as in MouseDown.
            If FormReSizeType = "None" And NoteList(nIDX).NoteLock = False Then
                If e.X >= 0 And e.X < 10 Then
                    Me.Cursor = Cursors.SizeWE
                End If

                If e.X >= Me.Width - 10 And e.X <= Me.Width Then
                    Me.Cursor = Cursors.SizeWE
                End If

                If NoteList(nIDX).State = 1 And e.Y >= 0 And e.Y < 10 Then
                    Me.Cursor = Cursors.SizeNS
                End If
                If NoteList(nIDX).State = 1 And e.Y >= Me.Height - 10 And e.Y <= Me.Height Then
                    Me.Cursor = Cursors.SizeNS
                End If
                If NoteList(nIDX).State = 1 Then
                    If e.Y >= 0 And e.Y < 10 And e.X >= 0 And e.X < 10 Then
                        Me.Cursor = Cursors.SizeNWSE
                    End If
                    If e.Y >= 0 And e.Y < 10 And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                        Me.Cursor = Cursors.SizeNESW
                    End If

                    If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= 0 And e.X < 10 Then
                        Me.Cursor = Cursors.SizeNESW
                    End If
                    If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                        Me.Cursor = Cursors.SizeNWSE
                    End If
                    Exit Sub
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                FromReSizeSet(e)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FromReSizeSet(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Deltas are press point minus current point, so positive values mean the pointer moved up
        ' or left.
        Dim xMout As Integer = MoveMouseX - e.X
        Dim yMout As Integer = MoveMouseY - e.Y
        ' Top-side modes move the top edge with the pointer and grow the height by the same
        ' amount; because the form moves under the pointer, its relative Y stays near MoveMouseY,
        ' so the reference is not updated. Example: press at y=5, pointer at y=-3 gives yMout=8,
        ' Top decreases by 8 and Height grows by 8, leaving the pointer at y=5 again.
        If (FormReSizeType = "Top" Or FormReSizeType = "TopLeft" Or FormReSizeType = "TopRight") _
            And Me.Height + yMout > 25 And NoteList(nIDX).State = 1 Then
            Me.Top = Me.Top - yMout
            Me.Height = Me.Height + yMout
        End If
        ' The bottom edge does not move the form, so the pointer's relative Y keeps changing and
        ' MoveMouseY is reset after each step to make the next delta incremental. Example: height
        ' 205, press at y=200, pointer at y=215 gives yMout=-15, height becomes 220 and MoveMouseY
        ' becomes 215.
        If (FormReSizeType = "Bottom" Or FormReSizeType = "BottomLeft" Or FormReSizeType = "BottomRight") _
            And Me.Height - yMout > 25 And NoteList(nIDX).State = 1 Then
            Me.Height = Me.Height - yMout
            MoveMouseY = e.Y
        End If

        ' Left and right follow the same scheme as top and bottom; in every direction a step that
        ' would make the size 25 pixels or less is skipped whole rather than clamped.
        If (FormReSizeType = "Left" Or FormReSizeType = "TopLeft" Or FormReSizeType = "BottomLeft") _
            And Me.Width + xMout > 25 Then
            Me.Left = Me.Left - xMout
            Me.Width = Me.Width + xMout
        End If
        If (FormReSizeType = "Right" Or FormReSizeType = "TopRight" Or FormReSizeType = "BottomRight") _
            And Me.Width - xMout > 25 Then
            Me.Width = Me.Width - xMout
            MoveMouseX = e.X
        End If
    End Sub
    ''' <summary>
    ''' Leaving the form disarms any resize, so a later MouseUp stores and saves nothing.
    ''' </summary>
    Private Sub frmNote_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.Cursor = Cursors.Default
        FormReSizeType = "None"
    End Sub
#End Region

#Region " Attach File Control "

    ''' <summary>
    ''' Each hover tooltip shows the slot's file name and its size as formatted by SizeCapacity.
    ''' </summary>
    Private Sub picFile1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFile1.MouseHover
        ToolTip.SetToolTip(picFile1, NoteList(nIDX).File1.Name & vbCrLf & "Size: " & SizeCapacity(NoteList(nIDX).File1.Size))

    End Sub
    Private Sub picFile2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFile2.MouseHover
        ToolTip.SetToolTip(picFile2, NoteList(nIDX).File2.Name & vbCrLf & "Size: " & SizeCapacity(NoteList(nIDX).File2.Size))
    End Sub
    Private Sub picFile3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFile3.MouseHover
        ToolTip.SetToolTip(picFile3, NoteList(nIDX).File3.Name & vbCrLf & "Size: " & SizeCapacity(NoteList(nIDX).File3.Size))
    End Sub
    Private Sub picFile4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFile4.MouseHover
        ToolTip.SetToolTip(picFile4, NoteList(nIDX).File4.Name & vbCrLf & "Size: " & SizeCapacity(NoteList(nIDX).File4.Size))
    End Sub
    Private Sub picFile5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFile5.MouseHover
        ToolTip.SetToolTip(picFile5, NoteList(nIDX).File5.Name & vbCrLf & "Size: " & SizeCapacity(NoteList(nIDX).File5.Size))
    End Sub
    ''' <summary>
    ''' All five pictures share cmuFile, so each press re-points it before the menu opens: the Tag
    ''' gets the stored copy's path, ProgramDataPath\&lt;note IDX&gt;.fl1 through .fl5 by slot, and
    ''' mnuTextFileName shows that slot's file name.
    ''' </summary>
    Private Sub picFile1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile1.MouseDown
        cmuFile.Tag = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl1"
        mnuTextFileName.Text = NoteList(nIDX).File1.Name
        picFile1.ContextMenuStrip = cmuFile

    End Sub
    Private Sub picFile2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile2.MouseDown
        cmuFile.Tag = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl2"
        mnuTextFileName.Text = NoteList(nIDX).File2.Name
        picFile2.ContextMenuStrip = cmuFile
    End Sub
    Private Sub picFile3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile3.MouseDown
        cmuFile.Tag = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl3"
        mnuTextFileName.Text = NoteList(nIDX).File3.Name
        picFile3.ContextMenuStrip = cmuFile

    End Sub
    Private Sub picFile4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile4.MouseDown
        cmuFile.Tag = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl4"
        mnuTextFileName.Text = NoteList(nIDX).File4.Name
        picFile4.ContextMenuStrip = cmuFile
    End Sub
    Private Sub picFile5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile5.MouseDown
        cmuFile.Tag = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl5"
        mnuTextFileName.Text = NoteList(nIDX).File5.Name
        picFile5.ContextMenuStrip = cmuFile
    End Sub
#End Region

#Region " Shedule and Todo/Done Mark Effect "
    ''' <summary>
    ''' Each tick nudges the note 2 pixels up, left, down and right, returning after each, in eight
    ''' moves with 30 ms sleeps and DoEvents so every offset is painted; the net displacement is
    ''' zero and each tick blocks the UI thread for about 240 ms.
    ''' </summary>
    Private Sub timScheduleEffect_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timScheduleEffect.Tick
        Me.Top = Me.Top - 2
        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Top = Me.Top + 2

        Threading.Thread.Sleep(30)
        Application.DoEvents()

        Me.Left = Me.Left - 2
        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Left = Me.Left + 2

        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Top = Me.Top + 2

        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Top = Me.Top - 2

        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Left = Me.Left + 2

        Threading.Thread.Sleep(30)
        Application.DoEvents()
        Me.Left = Me.Left - 2
        Threading.Thread.Sleep(30)
        Application.DoEvents()

    End Sub

#End Region

End Class
