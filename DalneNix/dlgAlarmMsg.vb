''' <summary>
''' Shows the alert for one entry of the shared ScheduleList, chosen by aIDX, which must be set
''' before the form loads. Load fills the labels, builds the snooze choices, starts an optional
''' countdown and plays the entry's sound under the MCI alias MediaFile. Closing the form closes
''' that alias. The Close button clears the entry's date and may delete and save it. Snoozing or the
''' countdown running out sets a new ScheduleDate instead.
''' </summary>
Public Class dlgAlarmMsg
    Public aIDX As Integer

    Private Sub dlgScheduleMsg_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any failure here is swallowed, including an aIDX that no longer points at this entry
            ' after btnClose removed it.
            If ScheduleList(aIDX).SoundFile <> "" Then
                mciSendString("close MediaFile ", vbNullString, 0, 0)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub dlgScheduleMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        labScheduleDate.Text = getScheduleInfo(aIDX)
        labSubject.Text = ScheduleList(aIDX).Subject
        labMsg.Text = ScheduleList(aIDX).Text
        cobWaitTime.SelectedIndex = 1 '10분

        If OSSet Then
            Me.Opacity = 0.9
        Else
            Me.Opacity = 1
        End If

        ' PopupWaitTime counts timer ticks; zero or less starts no countdown, so the popup stays
        ' open until the user acts.
        If ScheduleList(aIDX).PopupWaitTime > 0 Then
            prbTime.Maximum = ScheduleList(aIDX).PopupWaitTime
            prbTime.Value = ScheduleList(aIDX).PopupWaitTime
            timScheduleWait.Start()
        End If

        'Language---------------------------------------------
        cobWaitTime.Items.Clear()
        cobWaitTime.Items.Add("5 " & gtLanguage.System.Minute)
        cobWaitTime.Items.Add("10 " & gtLanguage.System.Minute)
        cobWaitTime.Items.Add("30 " & gtLanguage.System.Minute)
        cobWaitTime.Items.Add("1 " & gtLanguage.System.Hours)
        cobWaitTime.Items.Add("2 " & gtLanguage.System.Hours)
        cobWaitTime.Items.Add("3 " & gtLanguage.System.Hours)
        cobWaitTime.Items.Add("1 " & gtLanguage.System.Day)
        cobWaitTime.SelectedIndex = 1 '10분

        'End Language-----------------------------------------

        If ScheduleList(aIDX).SoundFile <> "" Then
            ' The alias MediaFile is shared with the close calls in FormClosing and
            ' btnClose_Click; "from 0" starts playback at the beginning.
            mciSendString("open """ & ScheduleList(aIDX).SoundFile & """ alias MediaFile", vbNullString, 0, 0)
            mciSendString("play MediaFile from 0", vbNullString, 0, 0)
        End If

        ' The note button is shown only when the entry links a note.
        If ScheduleList(aIDX).NoteIDX <> "" Then
            btnNoteShow.Visible = True
        Else
            btnNoteShow.Visible = False
        End If
    End Sub

    Private Sub btnNoteShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteShow.Click
        ' A result below zero means no matching note was found, and nothing happens.
        Dim NIDX As Long = getNoteIndex(ScheduleList(aIDX).NoteIDX)
        If NIDX > -1 Then
            If NoteList(NIDX).State = 0 Then
                NoteShow(NIDX)
            End If
            NoteList(NIDX)._NoteForm.Show()
            ' Forcing TopMost on and then back to the note's own setting brings the form to the
            ' front without changing its stored preference.
            NoteList(NIDX)._NoteForm.TopMost = True
            NoteList(NIDX)._NoteForm.TopMost = NoteList(NIDX).TopMost
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty ScheduleDate marks the entry as no longer pending.
        ScheduleList(aIDX).ScheduleDate = ""
        If ScheduleList(aIDX).EndDelete Then
            ' The sound is closed here because, after the shift below, FormClosing would read a
            ' different entry at aIDX.
            If ScheduleList(aIDX).SoundFile <> "" Then
                mciSendString("close MediaFile ", vbNullString, 0, 0)
            End If
            ' Shifts later entries down one slot, then drops the last; with 5 entries and aIDX 1,
            ' entries 2 to 4 move to 1 to 3 and indices 0 to 3 remain.
            For i As Integer = aIDX To ScheduleList.Length - 2
                ScheduleList(i) = ScheduleList(i + 1)
            Next
            ReDim Preserve ScheduleList(ScheduleList.Length - 2)

            FileXMLSave(DalnenixConfig.ProgramDataPath & "\Schedule.cnf", ScheduleToXML)
        End If

        Me.Close()
    End Sub

    Private Sub btnWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWait.Click
        ' Matching is by displayed text, so these labels must equal the items added in Load.
        Select Case cobWaitTime.Text
            Case "5 " & gtLanguage.System.Minute
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Minute, 5, Now)
            Case "10 " & gtLanguage.System.Minute
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Minute, 10, Now)
            Case "30 " & gtLanguage.System.Minute
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Minute, 30, Now)
            Case "1 " & gtLanguage.System.Hours
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Hour, 1, Now)
            Case "2 " & gtLanguage.System.Hours
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Hour, 2, Now)
            Case "3 " & gtLanguage.System.Hours
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Hour, 3, Now)
            Case "1 " & gtLanguage.System.Day
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Day, 1, Now)
            Case Else
                ' Any text typed into the box that matches no listed choice is read as minutes.
                ' Text that cannot be read as minutes leaves the popup open.
                Try
                    ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Minute, CInt(cobWaitTime.Text), Now)
                Catch ex As Exception
                    Exit Sub
                End Try
        End Select
        Me.Close()
    End Sub

    Private Sub timScheduleWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timScheduleWait.Tick
        ' Each tick lowers the bar by one; at zero the entry is pushed PopupNextTime minutes
        ' ahead, so 5 gives Now plus 5 minutes, or cleared when it is zero or less.
        prbTime.Value = prbTime.Value - 1
        If prbTime.Value < 1 Then
            If ScheduleList(aIDX).PopupNextTime > 0 Then
                ScheduleList(aIDX).ScheduleDate = DateAdd(DateInterval.Minute, ScheduleList(aIDX).PopupNextTime, Now)
            Else
                ScheduleList(aIDX).ScheduleDate = ""
            End If
            Me.Close()
        End If
    End Sub
End Class
