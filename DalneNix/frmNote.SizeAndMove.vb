' Manages the size, position and saving of one note window, whose record NoteList(nIDX) is shared
' with the rest of the form. NoteSizeSet switches the note between open (State 1) and collapsed to
' its title bar (State 2), and mnuNoteSizeIcon_Click adds the icon-only State 3; these paths end
' in setNoteSave, which copies the text into the record and hands the write to background threads.
' Mouse handlers on the title label, the icon and the read-only text body drag the window through
' FormMoveSet, which snaps its edges to the screen bounds and to other shown notes. TopMovePoint
' and LeftMovePoint remember where an opened note stood before it was pushed back onto the screen,
' so collapsing can return it there.
Imports System.Threading
Partial Public Class frmNote
    Inherits FormEx

    ''' <summary>
    ''' Only acts on an open note (State 1): makes the text read-only, drops the text border and
    ''' uses a 3-pixel padding when the subject bar is hidden, and stores the bounds, subject and
    ''' RTF text in the record. Any exception is swallowed.
    ''' </summary>
    Sub setNoteViewMode()
        Try
            If NoteList(nIDX).State <> 1 Then Exit Sub

            NoteList(nIDX).Point.Top = Top
            NoteList(nIDX).Point.Left = Left
            NoteList(nIDX).Point.Height = Height
            NoteList(nIDX).Point.Width = Width
            txtText.ReadOnly = True

            If Not NoteList(nIDX).SubjectBarShow Then
                panText.BorderStyle = BorderStyle.None
                Padding = New Padding(3)
            End If

            Top = NoteList(nIDX).Point.Top
            Left = NoteList(nIDX).Point.Left
            Width = NoteList(nIDX).Point.Width
            Height = NoteList(nIDX).Point.Height

            NoteList(nIDX).Subject = Text
            NoteList(nIDX).Text = txtText.Rtf
            picEdit.Visible = False

        Catch ex As Exception

        End Try
    End Sub
    Sub NoteSizeSet()
        ' The guard exits only when all three hold: the call did not come from the icon menu, the
        ' subject bar is hidden and the text is editable. Such a note stays open on a double-click
        ' and can only be collapsed through mnuNoteSizeIcon_Click, which sets MenuClickReSize.
        If Not MenuClickReSize And Not NoteList(nIDX).SubjectBarShow And Not txtText.ReadOnly Then Exit Sub
        Dim nTop As Integer
        If NoteList(nIDX).State = 1 Then
            ' Top is saved first because setNoteViewMode and the height change can move the
            ' window; it is put back below.
            nTop = Top
            setNoteViewMode()
            txtText.Visible = False
            panSubjectLine.Visible = False
            Padding = New Padding(3, 0, 3, 0)
            labSubject.Padding = New Padding(0, 3, 0, 0)
            ' Collapsed height: only the subject label stays visible.
            Height = 19
            ' labTitleSize copies the label's text, font and size, and Refresh plus DoEvents let
            ' it lay out before its width is read. The form then changes width by the label's
            ' difference. For example, Width 200, label 180, labTitleSize 90 and a 6-character
            ' subject give 200 - 180 + 90 + 6 = 116.
            If DalnenixConfig.AutoSubjectWidth Then
                labTitleSize.Text = labSubject.Text
                labTitleSize.Font = labSubject.Font
                labTitleSize.Size = labSubject.Size
                labTitleSize.Refresh()
                Application.DoEvents()
                Width = Width - labSubject.Width + labTitleSize.Width + labSubject.Text.Length
            End If
            Top = nTop
            panSubject.Visible = True
            NoteList(nIDX).State = 2
            mnuNoteReSize.Checked = True
            mnuNoteReSize2.Checked = True
            ' The collapsed title shows the memo text as a tooltip only when configured and the
            ' note has no password, so locked text is never shown this way.
            If DalnenixConfig.NoteMemoToolTipShow And NoteList(nIDX).Password = "" Then
                ToolTip.SetToolTip(labSubject, txtText.Text)
            Else
                ToolTip.RemoveAll()
            End If
            ' A value above -1 means opening pushed the note upward to fit the screen. Collapsing
            ' returns it to the stored top and moves the cursor by the same amount, so the cursor
            ' stays over the title. For example, TopMovePoint 900 and Top 740 move the cursor down
            ' 160.
            If NoteList(nIDX).TopMovePoint > -1 Then
                System.Windows.Forms.Cursor.Position = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y + (NoteList(nIDX).TopMovePoint - Top))
                Top = NoteList(nIDX).TopMovePoint
                NoteList(nIDX).Point.Top = NoteList(nIDX).TopMovePoint
            End If

            If NoteList(nIDX).LeftMovePoint > 0 Then
                System.Windows.Forms.Cursor.Position = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X + (NoteList(nIDX).LeftMovePoint - Left), System.Windows.Forms.Cursor.Position.Y)
                Left = NoteList(nIDX).LeftMovePoint
                NoteList(nIDX).Point.Left = NoteList(nIDX).LeftMovePoint
            End If
        ElseIf NoteList(nIDX).State = 2 Or NoteList(nIDX).State = 3 Then
            ' frmPassword writes the typed text into the shared rtnStr. An empty result is treated
            ' as cancel and leaves the note collapsed.
            If NoteList(nIDX).Password <> "" Then
                rtnStr = ""
                frmPassword.pForm = Me
                frmPassword.labSubject.Text = NoteList(nIDX).Subject
                frmPassword.ShowDialog()
                If rtnStr = "" Then Exit Sub
                If rtnStr <> NoteList(nIDX).Password Then
                    MsgBox(gtLanguage.Msgbox.PasswordError, MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' With PassWaitTime set, timNoteOpen starts counting from zero, and
                ' timNoteOpen_Tick collapses the note again once the wait has run out.
                If DalnenixConfig.PassWaitTime > 0 Then
                    NoteOpenCount = 0
                    timNoteOpen.Enabled = True
                    timNoteOpen.Start()
                Else
                    timNoteOpen.Enabled = False
                    timNoteOpen.Stop()
                End If
            End If

            ' If the full height would run past ScreenY2, the note is moved up to fit, and its old
            ' top is kept in TopMovePoint for the next collapse. The cursor moves by the same
            ' amount. For example, Top 900, height 300 and ScreenY2 1040 give 1200 > 1040, so Top
            ' becomes 740 and the cursor moves up 160.
            If Top + NoteList(nIDX).Point.Height > ScreenY2 Then
                NoteList(nIDX).TopMovePoint = Top
                Top = ScreenY2 - NoteList(nIDX).Point.Height
                NoteList(nIDX).Point.Top = Top
                System.Windows.Forms.Cursor.Position = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y - (NoteList(nIDX).TopMovePoint - Top))
            Else
                ' -1 marks that no shift took place, so collapsing will not move the note.
                NoteList(nIDX).TopMovePoint = -1
            End If
            ' The horizontal counterpart of the check above, skipped when Left already equals
            ' ScreenX2.
            If Left + NoteList(nIDX).Point.Width > ScreenX2 And Left <> ScreenX2 Then
                NoteList(nIDX).LeftMovePoint = Left
                Left = ScreenX2 - NoteList(nIDX).Point.Width
                NoteList(nIDX).Point.Left = Left
                System.Windows.Forms.Cursor.Position = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X - (NoteList(nIDX).LeftMovePoint - Left), System.Windows.Forms.Cursor.Position.Y)
            Else
                NoteList(nIDX).LeftMovePoint = -1
            End If

            ' Restores the open size saved in Point when the note was collapsed.
            Height = NoteList(nIDX).Point.Height
            Width = NoteList(nIDX).Point.Width
            txtText.Visible = True
            panSubjectLine.Visible = True
            Padding = New Padding(3)
            labSubject.Padding = New Padding(0)
            panSubject.Visible = NoteList(nIDX).SubjectBarShow
            NoteList(nIDX).State = 1
            mnuNoteReSize.Checked = False
            mnuNoteReSize2.Checked = False
            mnuNoteSizeIcon.Checked = False
            mnuNoteSizeIcon2.Checked = False
            Visible = True
            If DalnenixConfig.NoteMemoToolTipShow Then ToolTip.RemoveAll()
            ' Editing resumes on opening unless the note is marked read-only.
            If Not NoteList(nIDX).NoteReadOnly Then setNoteEditMode()

        End If
        ' The note is saved on every path that reaches this line, whatever State it held.
        setNoteSave()
    End Sub
    Sub setNoteSave()
        ' An index past the end of NoteList means the record is gone, so the window closes instead
        ' of saving.
        If nIDX > NoteList.Length - 1 Then
            Close()
            Exit Sub
        End If
        ' Saving is skipped until both the program and this form report that loading has finished.
        If Not ProgramRun Or Not nFormLoad Then Exit Sub
        ' With TextFromSubject set, the subject is regenerated from the text on every save, and
        ' the label, the window caption and the record are kept the same.
        If NoteList(nIDX).TextFromSubject Then
            labSubject.Text = getTopText(txtText.Text)
            Text = labSubject.Text
            NoteList(nIDX).Subject = labSubject.Text
        End If
        NoteList(nIDX).Text = txtText.Rtf
        NoteList(nIDX).UpdateDate = Now
        setNoteListMenu()
        ' The UI thread has already written the record; the file write and notifications run on
        ' background threads, so they do not keep the program alive at exit.
        Dim SaveThread As New Thread(AddressOf thSave)
        SaveThread.IsBackground = True
        SaveThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on the background thread started by setNoteSave. It starts the actual NoteSave with the
    ''' current index, notifies the management process and then starts a memory flush.
    ''' </summary>
    Sub thSave()
        Try
            Dim SaveThread As New Thread(AddressOf NoteSave)
            SaveThread.IsBackground = True
            SaveThread.Start(nIDX)
        Catch ex As Exception
            ' Shows an exclamation message box naming the note's subject if the save thread could
            ' not be started.
            MsgBox("'" & NoteList(nIDX).Subject & "' 노트를 저장하지 못하였습니다. " & vbCrLf & "내용이 손실될 수 있으니 주의하시기 바랍니다.", MsgBoxStyle.Exclamation, "저장실패")
        End Try
        Try
            ' Sends message code 21 with the note's IDX to the process named DalneNix_Management.
            ' Any failure here is ignored.
            ProcessSend("DalneNix_Management", 21, NoteList(nIDX).IDX)
        Catch ex As Exception

        End Try
        Dim FlushMemoryThread As New Thread(AddressOf FlushMemory)
        FlushMemoryThread.IsBackground = True
        FlushMemoryThread.Start()
    End Sub
    ''' <summary>
    ''' Writes every schedule to Schedule.cnf in ProgramDataPath, then rebuilds both schedule menus
    ''' from scratch. The schedule icon shows only while NoteScheduleLink reports a link for this
    ''' note.
    ''' </summary>
    Sub setScheduleSave()
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\Schedule.cnf", ScheduleToXML())
        mnuSchedule.DropDownItems.Clear()
        mnuSchedule2.DropDownItems.Clear()
        If NoteScheduleLink(NoteList(nIDX).IDX) Then
            picSchedule.Visible = True
            For i As Integer = 0 To ScheduleList.Length - 1
                If ScheduleList(i).NoteIDX = NoteList(nIDX).IDX Then
                    mnuSchedule.DropDownItems.Add(ScheduleList(i).Subject, My.Resources.sSchedule)
                    mnuSchedule2.DropDownItems.Add(ScheduleList(i).Subject, My.Resources.sSchedule)
                    ' Each item's Name holds the schedule IDX, which is how the shared
                    ' mnuScheduleItem_Click tells items apart.
                    mnuSchedule.DropDownItems(mnuSchedule.DropDownItems.Count - 1).Name = ScheduleList(i).IDX
                    mnuSchedule2.DropDownItems(mnuSchedule2.DropDownItems.Count - 1).Name = ScheduleList(i).IDX
                    AddHandler mnuSchedule.DropDownItems(mnuSchedule.DropDownItems.Count - 1).Click, AddressOf mnuScheduleItem_Click
                    ' Both menus gain one item per match, so after the Clear calls their counts
                    ' stay equal and one index addresses the same item in each.
                    AddHandler mnuSchedule2.DropDownItems(mnuSchedule.DropDownItems.Count - 1).Click, AddressOf mnuScheduleItem_Click
                End If
            Next
        Else
            picSchedule.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Expands the #-tokens in a note template into values for the current time, the machine, the
    ''' user and this note's creator. Numeric parts are not zero-padded: the third month becomes
    ''' "3", not "03".
    ''' </summary>
    Function NoteMataString(sStr As String) As String
        sStr = Replace(sStr, "#now", Now)
        sStr = Replace(sStr, "#year", Now.Year)
        sStr = Replace(sStr, "#month", Now.Month)
        sStr = Replace(sStr, "#day", Now.Day)
        sStr = Replace(sStr, "#hour", Now.Hour)
        sStr = Replace(sStr, "#minute", Now.Minute)
        sStr = Replace(sStr, "#second", Now.Second)
        sStr = Replace(sStr, "#computername", My.Computer.Name)
        sStr = Replace(sStr, "#username", My.User.Name)
        sStr = Replace(sStr, "#createuser", NoteList(nIDX).CreateUser)
        sStr = Replace(sStr, "#createdate", NoteList(nIDX).CreateDate)
        Return sStr
    End Function

    Private Sub picSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSchedule.Click
        If DalnenixConfig.SoundEffect Then
            ' Plays CLICK.wav from the Sound folder through the Win32 MCI API: the first command
            ' opens the file under the alias MediaFile, and the second plays it from the start.
            Dim Sound As String = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\CLICK.wav"" alias MediaFile"
            Dim Sound2 As String = Nothing
            mciSendString(Sound, Sound2, 0, 0)
            Sound2 = "play MediaFile from 0"
            Sound = Nothing
            mciSendString(Sound2, Sound, 0, 0)
        End If
    End Sub


    ''' <summary>
    ''' Also handles MouseLeave. It rebuilds the tooltip with one line per schedule linked to this
    ''' note, each line holding getScheduleInfo's text followed by the subject in brackets.
    ''' </summary>
    Private Sub picSchedule_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSchedule.MouseLeave, picSchedule.MouseHover
        Dim ScheduleInfo As String = ""
        For i As Integer = 0 To ScheduleList.Length - 1
            If ScheduleList(i).NoteIDX = NoteList(nIDX).IDX Then
                If ScheduleInfo <> "" Then ScheduleInfo &= vbCrLf
                ScheduleInfo &= getScheduleInfo(i) & " [ " & ScheduleList(i).Subject & " ]"
            End If
        Next
        ToolTip.SetToolTip(picSchedule, ScheduleInfo)
    End Sub

    Private Sub picPassLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPassLock.Click
        If DalnenixConfig.SoundEffect Then
            Dim Sound As String = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\CLICK.wav"" alias MediaFile"
            Dim Sound2 As String = Nothing
            mciSendString(Sound, Sound2, 0, 0)
            Sound2 = "play MediaFile from 0"
            Sound = Nothing
            mciSendString(Sound2, Sound, 0, 0)
        End If
        frmPasswordSet.Password = NoteList(nIDX).Password
        frmPasswordSet.pNote = Me
        frmPasswordSet.pMode = "note"
        ' rtnStr is filled with the current password first, so the password is whatever the dialog
        ' leaves in rtnStr. If the dialog leaves it alone, the password does not change.
        rtnStr = NoteList(nIDX).Password
        frmPasswordSet.ShowDialog()
        NoteList(nIDX).Password = rtnStr
        ' A locked note shows the lock picture, and all tooltips are removed so the memo text is
        ' no longer shown on hover.
        If NoteList(nIDX).Password <> "" Then
            picPassLock.Visible = True
            ToolTip.RemoveAll()
        Else
            picPassLock.Visible = False
        End If
        setNoteSave()
    End Sub


    Private Sub timNoteOpen_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timNoteOpen.Tick
        ' Counts ticks since the password was accepted. The limit is PassWaitTime * 60 ticks, so a
        ' setting of 2 collapses an open note after 120 ticks.
        NoteOpenCount += 1
        If NoteOpenCount >= DalnenixConfig.PassWaitTime * 60 Then
            timNoteOpen.Enabled = False
            timNoteOpen.Stop()
            If NoteList(nIDX).State = 1 Then
                NoteSizeSet()
            End If
        End If
    End Sub

    'MouseDown************************************************************************************
    Private Sub labSubject_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSubject.DoubleClick, picNoteICon.DoubleClick
        ' SubjectDoubleClick 0 makes a double-click toggle between open and collapsed; any other
        ' value toggles the icon view instead.
        If DalnenixConfig.SubjectDoubleClick = 0 Then
            NoteSizeSet()
        Else
            mnuNoteSizeIcon_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shrinks the note to the icon at the head of its title bar (State 3), or opens it again when
    ''' it already is one. An open note is first collapsed by NoteSizeSet, which keeps its bounds.
    ''' While it is an icon, its icon box (the designer's picture where it has none) opens it on a double-click.
    ''' </summary>
    Private Sub mnuNoteSizeIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteSizeIcon.Click, mnuNoteSizeIcon2.Click
        ' The state is read before NoteSizeSet changes it. From 1, the note is collapsed to 2 and
        ' then made an icon. From 2, it goes straight to the icon. From 3, NoteSizeSet opens it
        ' and the method returns.
        Dim nState As Integer = NoteList(nIDX).State
        MenuClickReSize = True
        If nState <> 2 Then NoteSizeSet()
        MenuClickReSize = False
        ' After opening, the icon picture stays visible only if the note has its own icon.
        If NoteList(nIDX).State = 1 Then picNoteICon.Visible = NoteList(nIDX).NoteICon <> ""
        ' This also exits if a password prompt was cancelled or failed and the note did not reach
        ' State 2.
        If nState = 3 Or NoteList(nIDX).State <> 2 Then Exit Sub
        picNoteICon.Visible = True
        ' Padding here is the collapsed (3,0,3,0), so the width is the icon width plus 6; a
        ' 16-pixel icon gives 22.
        Width = picNoteICon.Width + Padding.Horizontal
        NoteList(nIDX).State = 3
        mnuNoteSizeIcon.Checked = True
        mnuNoteSizeIcon2.Checked = True
        setNoteSave()
    End Sub

    Private Sub labSubject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseDown, picNoteICon.MouseDown
        ' Ctrl with the left button swaps the subject label for the txtSubject box, in the same
        ' font, to edit the subject in place.
        If e.Button = Windows.Forms.MouseButtons.Left And wKeyboardHook.CtrlKeyDown Then
            txtSubject.Text = NoteList(nIDX).Subject
            labSubject.Visible = False
            txtSubject.Dock = DockStyle.Fill
            txtSubject.Font = labSubject.Font
            txtSubject.Visible = True
            txtSubject.Focus()
        End If
        If NoteList(nIDX).NoteLock Then Exit Sub
        ' Stores where in the control the press happened. FormMoveSet subtracts this grab offset
        ' from later mouse positions.
        MoveMouseX = e.X
        MoveMouseY = e.Y
        FormMoveFlag = True
    End Sub

    Private Sub txtText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtText.MouseDown
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
            Exit Sub
        End If

        ' The body drags the window only in view mode with the subject bar hidden, no resize in
        ' progress and the note unlocked, because then there is no title bar to grab.
        If txtText.ReadOnly = False Or NoteList(nIDX).SubjectBarShow Or FormReSizeType <> "None" Or NoteList(nIDX).NoteLock Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MoveMouseX = e.X
        MoveMouseY = e.Y
        FormMoveFlag = True
    End Sub
    'MouseMove************************************************************************************
    Private Sub labSubject_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseMove, picNoteICon.MouseMove
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
        ElseIf FormMoveFlag And Not NoteList(nIDX).NoteLock Then
            FormMoveSet(e)
        End If
    End Sub

    Private Sub txtText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtText.MouseMove
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
            Exit Sub
        End If
        If txtText.ReadOnly = False Or NoteList(nIDX).SubjectBarShow Then Exit Sub
        If FormMoveFlag And e.Button = Windows.Forms.MouseButtons.Left And Not NoteList(nIDX).NoteLock Then
            FormMoveSet(e)
        End If
    End Sub
    'MouseUp**************************************************************************************
    Private Sub labSubject_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseUp, picNoteICon.MouseUp
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
        ElseIf FormMoveFlag And Not NoteList(nIDX).NoteLock Then
            FormMoveSet(e)
            FormMoveFlag = False
            ' The drag ends here; the final snapped position goes through FormMoveSet once more
            ' and is saved.
            setNoteSave()
        End If
    End Sub

    Private Sub txtText_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtText.MouseUp
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
            Exit Sub
        End If
        If txtText.ReadOnly = False Or NoteList(nIDX).SubjectBarShow Or NoteList(nIDX).NoteLock Then Exit Sub
        If FormMoveFlag And e.Button = Windows.Forms.MouseButtons.Left Then
            FormMoveSet(e)
            FormMoveFlag = False
            NoteList(nIDX).Point.Top = Top
            NoteList(nIDX).Point.Left = Left
            setNoteSave()
        End If
    End Sub
    'MouseLeave***********************************************************************************
    Private Sub labSubject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSubject.MouseLeave
        ' Leaving the control ends the drag, so a pointer that outruns the window drops the note
        ' where it was.
        If FormMoveFlag Then FormMoveFlag = False
    End Sub

    Private Sub txtText_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.MouseLeave
        If FormMoveFlag Then FormMoveFlag = False
    End Sub
    ''' <summary>
    ''' Moves the window to follow the mouse, snapping to nearby edges. The proposed left is Left +
    ''' e.X - MoveMouseX, and the proposed top is worked out the same way.
    ''' </summary>
    Private Sub FormMoveSet(ByVal e As System.Windows.Forms.MouseEventArgs)
        If nIDX < 0 Or nIDX > NoteList.Length - 1 Then
            Close()
            Exit Sub
        End If
        Dim nLeft As Integer
        Dim nTop As Integer
        ' nDocking is the snap distance in pixels on either side of an edge.
        Dim nDocking As Integer = DalnenixConfig.NoteDockingPoint
        Dim nFindDoc1 As Boolean
        Dim nFindDoc2 As Boolean
        Try
            ' Snaps to the screen edges first. With nDocking 10 and ScreenX1 0, a proposed left of
            ' 7 becomes 0. The right edge snaps so that Left + Width lands on ScreenX2.
            If Left + e.X - MoveMouseX <= ScreenX1 + nDocking And Left + e.X - MoveMouseX >= ScreenX1 - nDocking Then
                nLeft = ScreenX1
            ElseIf Left + Width + e.X - MoveMouseX >= ScreenX2 - nDocking And Left + Width + e.X - MoveMouseX <= ScreenX2 + nDocking Then
                nLeft = ScreenX2 - Width
            Else
                nLeft = Left + e.X - MoveMouseX
            End If
            If Top + e.Y - MoveMouseY <= ScreenY1 + nDocking And Top + e.Y - MoveMouseY >= ScreenY1 - nDocking Then
                nTop = ScreenY1
            ElseIf Top + Height + e.Y - MoveMouseY >= ScreenY2 - nDocking And Top + Height + e.Y - MoveMouseY <= ScreenY2 + nDocking Then
                nTop = ScreenY2 - Height
            Else
                nTop = Top + e.Y - MoveMouseY
            End If

            ' Then checks every other shown note (State above 0). The first one that matches sets
            ' the final left, and the first that matches sets the final top, overriding any screen
            ' snap. The four horizontal cases are: sit beside its right edge, sit beside its left
            ' edge, align left edges, or align right edges. The check uses the current Top to
            ' require vertical overlap within nDocking.
            For i As Integer = 0 To NoteList.Length - 1
                If NoteList(i).State > 0 And i <> nIDX Then
                    If Not nFindDoc1 Then
                        If Left + e.X - MoveMouseX <= NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + e.X - MoveMouseX >= NoteList(i)._Form.Left + NoteList(i)._Form.Width - nDocking And
                            Top < NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + Height > NoteList(i)._Form.Top - nDocking Then
                            nLeft = NoteList(i)._Form.Left + NoteList(i)._Form.Width
                            nFindDoc1 = True
                        ElseIf Left + Width + e.X - MoveMouseX <= NoteList(i)._Form.Left + nDocking And Left + Width + e.X - MoveMouseX >= NoteList(i)._Form.Left - nDocking And
                            Top < NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + Height > NoteList(i)._Form.Top - nDocking Then
                            nLeft = NoteList(i)._Form.Left - Width
                            nFindDoc1 = True
                        ElseIf Left + e.X - MoveMouseX <= NoteList(i)._Form.Left + nDocking And Left + e.X - MoveMouseX >= NoteList(i)._Form.Left - nDocking And
                            Top < NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + Height > NoteList(i)._Form.Top - nDocking Then
                            nLeft = NoteList(i)._Form.Left
                            nFindDoc1 = True
                        ElseIf Left + Width + e.X - MoveMouseX <= NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + Width + e.X - MoveMouseX >= NoteList(i)._Form.Left + NoteList(i)._Form.Width - nDocking And
                            Top < NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + Height > NoteList(i)._Form.Top - nDocking Then
                            nLeft = NoteList(i)._Form.Left + NoteList(i)._Form.Width - Width
                            nFindDoc1 = True
                        End If
                    End If
                    ' The vertical counterpart: sit below, sit above, align top edges or align
                    ' bottom edges. It requires horizontal overlap judged from the current Left.
                    If Not nFindDoc2 Then
                        If Top + e.Y - MoveMouseY <= NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + e.Y - MoveMouseY >= NoteList(i)._Form.Top + NoteList(i)._Form.Height - nDocking And
                            Left < NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + Width > NoteList(i)._Form.Left - nDocking Then
                            nTop = NoteList(i)._Form.Top + NoteList(i)._Form.Height
                            nFindDoc2 = True
                        ElseIf Top + Height + e.Y - MoveMouseY <= NoteList(i)._Form.Top + nDocking And Top + Height + e.Y - MoveMouseY >= NoteList(i)._Form.Top - nDocking And
                            Left < NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + Width > NoteList(i)._Form.Left - nDocking Then
                            nTop = NoteList(i)._Form.Top - Height
                            nFindDoc2 = True
                        ElseIf Top + e.Y - MoveMouseY <= NoteList(i)._Form.Top + nDocking And Top + e.Y - MoveMouseY >= NoteList(i)._Form.Top - nDocking And
                            Left < NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + Width > NoteList(i)._Form.Left - nDocking Then
                            nTop = NoteList(i)._Form.Top
                            nFindDoc2 = True
                        ElseIf Top + Height + e.Y - MoveMouseY <= NoteList(i)._Form.Top + NoteList(i)._Form.Height + nDocking And Top + Height + e.Y - MoveMouseY >= NoteList(i)._Form.Top + NoteList(i)._Form.Height - nDocking And
                            Left < NoteList(i)._Form.Left + NoteList(i)._Form.Width + nDocking And Left + Width > NoteList(i)._Form.Left - nDocking Then
                            nTop = NoteList(i)._Form.Top + NoteList(i)._Form.Height - Height
                            nFindDoc2 = True
                        End If
                    End If
                End If
            Next
            Top = nTop
            Left = nLeft
            NoteList(nIDX).Point.Top = Top
            NoteList(nIDX).Point.Left = Left
            ' A manual move cancels any remembered pre-open position, so the next collapse does
            ' not jump the note back.
            NoteList(nIDX).TopMovePoint = -1
            NoteList(nIDX).LeftMovePoint = -1

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' With the scroll bar hidden, the wheel moves the caret instead. One notch down (Delta -120)
    ''' moves it forward 120 characters, and the position is kept between 0 and the text length.
    ''' </summary>
    Private Sub txtText_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtText.MouseWheel
        If NoteList(nIDX).ScrollBarShow Then Exit Sub
        TextSelectionPosition = TextSelectionPosition - e.Delta
        If TextSelectionPosition < 0 Then TextSelectionPosition = 0
        If TextSelectionPosition > txtText.TextLength Then TextSelectionPosition = txtText.TextLength
        txtText.SelectionStart = TextSelectionPosition
    End Sub
End Class
