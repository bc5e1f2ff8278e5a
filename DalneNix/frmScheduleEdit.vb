''' <summary>
''' Edits one alarm entry in the shared ScheduleList array for the note held in pNote: an existing
''' entry chosen by sIDX, or a new one when sIDX is -1. The caller sets sIDX and pNote before
''' showing the form, and Load then fills every combo and field from that entry or from the current
''' time. The type, day, command and weekday controls adjust each other through their change
''' handlers. They keep a live summary in labScheduleInfo through ScheduleInfo. OK checks the input
''' and writes the fields back into ScheduleList, growing the array for a new entry, and the outcome
''' reaches the caller through DialogResult.
''' </summary>
Public Class frmScheduleEdit
    ''' <summary>
    ''' Seven weekday toggle labels, index 0 to 6, bound in NoteScheduleSet. Each Tag holds "1" or
    ''' "0", and the click handlers keep the BackColor (LightBlue or White) in step with it, because
    ''' ScheduleInfo reads the colour while btnOk_Click reads the Tag.
    ''' </summary>
    Public labWeek(6) As Label
    ''' <summary>
    ''' Index of the entry being edited in ScheduleList, or -1 for a new entry; btnOk_Click replaces
    ''' -1 with the index of the slot it appends.
    ''' </summary>
    Public sIDX As Integer

    ''' <summary>
    ''' Stays False while NoteScheduleSet fills the controls, so cobScheduleDay_SelectedIndexChanged
    ''' leaves the weekday labels' Enabled state to the loader until Load has finished.
    ''' </summary>
    Dim frmLoadOn As Boolean = False
    ''' <summary>
    ''' Owning note form: its Text goes into the title bar and its nIDX selects the NoteList entry
    ''' whose IDX is saved with the schedule, so it must be set before the form loads.
    ''' </summary>
    Public pNote As frmNote

    Public sRtn As String = ""

    Private Sub frmScheduleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill first, then raise the flag, so the change events fired while filling skip the
        ' weekday enabling step.
        NoteScheduleSet()
        frmLoadOn = True
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ProgramShutDown = False Then
            ' Fades the window out over 500 ms as it closes; this is skipped while the program is
            ' shutting down.
            AnimateWindow(Me.Handle.ToInt32, 500, AW_BLEND + AW_HIDE)
        End If
    End Sub

    ''' <summary>
    ''' Fills each control from ScheduleList(sIDX), or from defaults based on Now. Order matters.
    ''' labWeek must be bound before cobScheduleType.SelectedIndex is set, because that fires
    ''' cobScheduleType_SelectedIndexChanged, which loops over labWeek. chkEndDelete is set after
    ''' the type, so the stored value replaces the one the type handler forces.
    ''' </summary>
    Private Sub NoteScheduleSet()
        Dim ScheduleDay() As Boolean
        Dim iIDX As Integer

        Try
            ' Title shows the owning note's caption in brackets after the alarm manager text.
            Me.Text = gtLanguage.ToolTip.AlarmManager & " [ " & pNote.Text & " ]"

            If sIDX <> -1 Then
                txtSubject.Text = ScheduleList(sIDX).Subject
                txtText.Text = ScheduleList(sIDX).Text

                txtGroupKey.Text = ScheduleList(sIDX).Group
                txtGroup.Text = getGroupName(ScheduleList(sIDX).Group)
            Else
                ' A new entry gets a subject of the current month and day followed by the
                ' localized alarm word.
                txtSubject.Text = Month(Now) & gtLanguage.System.Month & " " & Now.Day & gtLanguage.System.Day & " " & gtLanguage.ManagementForm.labAlralm
                txtText.Text = ""
                txtGroup.Text = ""
                txtGroupKey.Text = ""
            End If
            ReDim ScheduleDay(6)

            labWeek(0) = labScheduleWeek0
            labWeek(1) = labScheduleWeek1
            labWeek(2) = labScheduleWeek2
            labWeek(3) = labScheduleWeek3
            labWeek(4) = labScheduleWeek4
            labWeek(5) = labScheduleWeek5
            labWeek(6) = labScheduleWeek6

            For iIDX = 0 To 6
                labWeek(iIDX).Text = gtLanguage.ManagementForm.Weeks(iIDX)
            Next iIDX

            ' Item order matters: this combo's SelectedIndex is stored as the entry's Type, and
            ' both ScheduleInfo and the type handler switch on indexes 0 to 5.
            cobScheduleType.Items.Clear()
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(0))
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(1))
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(2))
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(3))
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(4))
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(5))


            ' Command indexes 0 to 3 are stored as Command and drive which controls
            ' cobScheduleCommand_SelectedIndexChanged shows.
            cobScheduleCommand.Items.Clear()
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(0))
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(1))
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(2))
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(3))

            If sIDX <> -1 Then
                cobScheduleType.SelectedIndex = ScheduleList(sIDX).Type
            Else
                ' New entries default to type 1, the only type whose handler enables the year,
                ' month and day together and turns end delete on.
                cobScheduleType.SelectedIndex = 1

            End If

            cobScheduleYear.Items.Clear()
            ' Offers the current year through ten years ahead, eleven items in all.
            For iIDX = Year(Now) To (Year(Now) + 10)
                cobScheduleYear.Items.Add(iIDX.ToString)
            Next iIDX

            If sIDX <> -1 Then
                cobScheduleYear.Text = ScheduleList(sIDX).Year
            Else
                cobScheduleYear.Text = Year(Now)
            End If

            cobScheduleMonth.Items.Clear()
            For iIDX = 1 To 12
                cobScheduleMonth.Items.Add(iIDX.ToString)
            Next iIDX

            If sIDX <> -1 Then
                cobScheduleMonth.Text = ScheduleList(sIDX).Month
            Else
                cobScheduleMonth.Text = Month(Now)
            End If


            cobScheduleDay.Items.Clear()
            ' Item 0 is the weekday choice, so items 1 to 31 sit at the index equal to their day
            ' number. btnOk_Click stores SelectedIndex as Day, which makes Day 0 mean weekday
            ' mode; picking "15" stores 15.
            cobScheduleDay.Items.Add(gtLanguage.ManagementForm.AlramType(6))
            For iIDX = 1 To 31
                cobScheduleDay.Items.Add(iIDX.ToString)
            Next iIDX

            If sIDX <> -1 Then
                ' Day 0 is weekday mode, so the weekday labels become clickable; a fixed day
                ' disables them.
                If ScheduleList(sIDX).Day = 0 Then
                    cobScheduleDay.Text = gtLanguage.ManagementForm.AlramType(6)
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = True
                    Next iIDX
                Else
                    cobScheduleDay.Text = ScheduleList(sIDX).Day
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = False
                    Next iIDX

                End If
                ' A Week string shorter than seven characters is reset in the shared list itself,
                ' even before OK, so the Mid loop below always reads seven flags.
                If (ScheduleList(sIDX).Week.Length) < 7 Then
                    ScheduleList(sIDX).Week = "0000000"
                End If


                ' Character iIDX+1 of Week is the flag for labWeek(iIDX); for "0100001", labels 1
                ' and 6 turn LightBlue with Tag "1" and the rest White with "0".
                For iIDX = 0 To 6
                    If Mid(ScheduleList(sIDX).Week, iIDX + 1, 1) = "1" Then
                        labWeek(iIDX).BackColor = Color.LightBlue
                        labWeek(iIDX).Tag = "1"
                    Else
                        labWeek(iIDX).BackColor = Color.White
                        labWeek(iIDX).Tag = "0"

                    End If
                Next iIDX


            Else
                ' A new entry starts on today's day number, with every weekday flag off and
                ' disabled.
                cobScheduleDay.Text = Now.Day
                For iIDX = 0 To 6
                    labWeek(iIDX).BackColor = Color.White
                    labWeek(iIDX).Tag = "0"
                    labWeek(iIDX).Enabled = False
                Next iIDX
            End If
            cobScheduleHour.Items.Clear()
            For iIDX = 0 To 23
                cobScheduleHour.Items.Add(iIDX.ToString)
            Next iIDX

            If sIDX <> -1 Then
                cobScheduleHour.Text = ScheduleList(sIDX).Hour
            Else
                cobScheduleHour.Text = Hour(Now)
            End If

            cobScheduleMinute.Items.Clear()
            ' Minutes are listed in steps of five (0, 5 … 55), twelve items. The new-entry
            ' default, Minute(Now), is set as Text and need not match one of them.
            For iIDX = 0 To 55 Step 5
                cobScheduleMinute.Items.Add(iIDX.ToString)
            Next iIDX

            If sIDX <> -1 Then
                cobScheduleMinute.Text = ScheduleList(sIDX).Minute
            Else
                cobScheduleMinute.Text = Minute(Now)
            End If

            If sIDX <> -1 Then
                txtSoundFile.Text = ScheduleList(sIDX).SoundFile
            Else
                txtSoundFile.Text = ""
            End If

            If sIDX <> -1 Then
                txtRunFile.Text = ScheduleList(sIDX).RunFile
            Else
                txtRunFile.Text = ""
            End If

            If sIDX <> -1 Then
                chkNoteEffect.Checked = ScheduleList(sIDX).NoteEffect
            Else
                chkNoteEffect.Checked = False
            End If

            If sIDX <> -1 Then
                chkEndDelete.Checked = ScheduleList(sIDX).EndDelete
            Else
                chkEndDelete.Checked = False
            End If

            If sIDX <> -1 Then
                ' Setting the index raises cobScheduleCommand_SelectedIndexChanged, which shows or
                ' hides the controls for that command.
                cobScheduleCommand.SelectedIndex = ScheduleList(sIDX).Command
            Else
                cobScheduleCommand.SelectedIndex = 0
            End If

            If sIDX <> -1 Then
                txtSchedulePopupWaitTime.Value = ScheduleList(sIDX).PopupWaitTime
            Else
                ' New entries default to 60 for the wait time; the next-time box below defaults to
                ' 10.
                txtSchedulePopupWaitTime.Value = 60

            End If

            If sIDX <> -1 Then
                txtSchedulePopupNextTime.Value = ScheduleList(sIDX).PopupNextTime
            Else
                txtSchedulePopupNextTime.Value = 10

            End If

            If sIDX <> -1 Then
                ' Delete is offered only when an existing entry is open.
                btnDelete.Visible = True
            Else
                btnDelete.Visible = False
            End If

            txtSubject.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds the localized one-line summary for labScheduleInfo from the controls' current state.
    ''' It uses only the parts the chosen type needs: type 1 gives year, month, day, hour and
    ''' minute; type 2 drops the year; type 3 keeps day, hour and minute; type 4 gives hour and
    ''' minute; type 5 gives the minute; type 0 gives just its name. With no type selected it
    ''' returns an empty string.
    ''' </summary>
    Private Function ScheduleInfo()
        Dim strText As String
        Dim strDay As String

        strText = ""
        strDay = ""

        ' An index above 0 is a numeric day. Index 0, or no selection, builds the weekday text
        ' from the highlighted labels in order 0 to 6, ending with the localized week word.
        If cobScheduleDay.SelectedIndex > 0 Then
            strDay = cobScheduleDay.Text
        Else
            strDay = gtLanguage.ManagementForm.AlramType(6) & " "
            If labWeek(0).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(0)
            End If

            If labWeek(1).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(1)
            End If

            If labWeek(2).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(2)
            End If

            If labWeek(3).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(3)
            End If

            If labWeek(4).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(4)
            End If

            If labWeek(5).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(5)
            End If

            If labWeek(6).BackColor = Color.LightBlue Then
                strDay = strDay & gtLanguage.ManagementForm.Weeks(6)
            End If

            strDay = strDay & " " & gtLanguage.ManagementForm.WeekString
        End If

        Select Case cobScheduleType.SelectedIndex
            Case 0
                strText = gtLanguage.ManagementForm.AlramType(0)

            Case 1
                strText = cobScheduleYear.Text & gtLanguage.System.Year & " " & _
                        cobScheduleMonth.Text & gtLanguage.System.Month & " " & _
                        strDay & gtLanguage.System.Day & " " & _
                        cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                        cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 2
                strText = gtLanguage.ManagementForm.AlramType(2) & " " & _
                        cobScheduleMonth.Text & gtLanguage.System.Month & " " & _
                        strDay & gtLanguage.System.Day & " " & _
                        cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                        cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 3
                strText = gtLanguage.ManagementForm.AlramType(3) & " " & _
                        strDay & gtLanguage.System.Day & " " & _
                        cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                        cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 4
                strText = gtLanguage.ManagementForm.AlramType(4) & " " & _
                        cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                        cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 5
                strText = gtLanguage.ManagementForm.AlramType(5) & " " & _
                        cobScheduleMinute.Text & gtLanguage.System.Minute & " "

        End Select

        Return strText
    End Function

    ''' <summary>
    ''' Checks the input, then writes every field into ScheduleList(sIDX) and closes with OK. A
    ''' failed check shows a message and returns before the list is touched, so the form stays open
    ''' for correction.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim strWeek As String
        Dim iIDX As Integer

        ' A subject made only of spaces counts as empty.
        If Trim(txtSubject.Text) = "" Then
            MsgBox(gtLanguage.Msgbox.SubjectNotInput, MsgBoxStyle.Exclamation)
            txtSubject.Focus()
            Exit Sub
        End If

        ' All five time combos must be non-blank, even the ones the current type disables; the
        ' loader always gives them values.
        If Trim(cobScheduleYear.Text) = "" Or Trim(cobScheduleMonth.Text) = "" Or Trim(cobScheduleDay.Text) = "" Or Trim(cobScheduleHour.Text) = "" Or Trim(cobScheduleMinute.Text) = "" Then
            MsgBox(gtLanguage.Msgbox.AlramNotInput, MsgBoxStyle.Exclamation)
            Exit Sub
        Else

            ' A numeric day is checked by parsing year-month-day with CDate, so month 2 with day
            ' 30 fails and the save stops; weekday mode skips this check.
            If cobScheduleDay.Text <> gtLanguage.ManagementForm.AlramType(6) Then
                Dim strDate As Date
                Try
                    strDate = CDate(cobScheduleYear.Text & "-" & cobScheduleMonth.Text & "-" & cobScheduleDay.Text)
                Catch ex As Exception
                    MsgBox(gtLanguage.Msgbox.AlramDateInputError, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try
            End If

        End If

        ' Joins the seven label Tags into a flag string: with only labels 1 and 3 on it becomes
        ' "0101000".
        strWeek = ""
        For iIDX = 0 To 6
            strWeek = strWeek & labWeek(iIDX).Tag
        Next iIDX

        ' 날짜와 요일을 지정하지 않았을 경우에는 메모를 사용할수 없다
        If cobScheduleType.SelectedIndex <> 0 And _
        cobScheduleType.SelectedIndex <> 5 And _
        cobScheduleDay.SelectedIndex = 0 And _
        strWeek = "0000000" Then
            MsgBox(gtLanguage.Msgbox.WeekInputError, MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The run-file command (index 1) needs a path unless the type is 0.
        If cobScheduleType.SelectedIndex <> 0 And _
             cobScheduleCommand.SelectedIndex = 1 And _
             txtRunFile.Text = "" Then
            MsgBox(gtLanguage.Msgbox.RunNotFileInput, MsgBoxStyle.Information)
            Exit Sub
        End If

        If sIDX = -1 Then ' 새로운 Record
            ' A new entry takes the slot just past the end: with 4 entries sIDX becomes 4, and
            ' ReDim Preserve grows the array to 5 while keeping the existing ones.
            sIDX = ScheduleList.Length
            ReDim Preserve ScheduleList(sIDX)
            With ScheduleList(sIDX)
                ' The key joins the current time parts and the new index as text, without padding.
                .IDX = "S" & Year(Now) & Month(Now) & Now.Day & Hour(Now) & Minute(Now) & Second(Now) & Now.Millisecond & sIDX
            End With
            ' Creator and creation time are set only for new entries; existing ones get only
            ' UpdateDate.
            ScheduleList(sIDX).CreateUser = DalnenixConfig.UserName
            ScheduleList(sIDX).CreateDate = Now
        Else ' 기존 Record
            ScheduleList(sIDX).UpdateDate = Now
        End If

        ScheduleList(sIDX).Subject = txtSubject.Text
        ScheduleList(sIDX).Text = txtText.Text
        ' The hidden key box is what gets saved; txtGroup only displays the name.
        ScheduleList(sIDX).Group = txtGroupKey.Text

        ' This runs before the assignments below overwrite the stored values. If any timing field
        ' differs from the stored one, ScheduleDate is cleared. A change only to the subject,
        ' text, sound or command keeps it.
        If _
        ScheduleList(sIDX).Type <> cobScheduleType.SelectedIndex Or _
        ScheduleList(sIDX).Year <> cobScheduleYear.Text Or _
        ScheduleList(sIDX).Month <> cobScheduleMonth.Text Or _
        ScheduleList(sIDX).Day <> cobScheduleDay.SelectedIndex Or _
        ScheduleList(sIDX).Week <> strWeek Or _
        ScheduleList(sIDX).Hour <> cobScheduleHour.Text Or _
        ScheduleList(sIDX).Minute <> cobScheduleMinute.Text Then
            ScheduleList(sIDX).ScheduleDate = ""
        End If

        ScheduleList(sIDX).Type = cobScheduleType.SelectedIndex
        ScheduleList(sIDX).Year = cobScheduleYear.Text
        ScheduleList(sIDX).Month = cobScheduleMonth.Text
        ' SelectedIndex, not Text, so the weekday choice is stored as 0 and day "7" as 7.
        ScheduleList(sIDX).Day = cobScheduleDay.SelectedIndex

        ScheduleList(sIDX).Week = strWeek
        ScheduleList(sIDX).Hour = cobScheduleHour.Text
        ScheduleList(sIDX).Minute = cobScheduleMinute.Text

        ScheduleList(sIDX).SoundFile = txtSoundFile.Text

        ScheduleList(sIDX).RunFile = txtRunFile.Text
        ScheduleList(sIDX).Command = cobScheduleCommand.SelectedIndex
        ' Links the entry to the owning note through that note's IDX in NoteList.
        ScheduleList(sIDX).NoteIDX = NoteList(pNote.nIDX).IDX
        '일정 팝업
        ScheduleList(sIDX).NoteEffect = chkNoteEffect.Checked
        ' Hidden fields are saved too, whichever command made them invisible.
        ScheduleList(sIDX).PopupWaitTime = txtSchedulePopupWaitTime.Value
        ScheduleList(sIDX).PopupNextTime = txtSchedulePopupNextTime.Value

        '일정 자동 삭제
        ScheduleList(sIDX).EndDelete = chkEndDelete.Checked

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows only the controls the chosen command uses. Index 0 shows the popup timing, text, note
    ''' effect and sound controls. Index 1 shows only the run-file controls. Indexes 2 and 3 show
    ''' only the wait time, and any other index hides them all. Hidden controls keep their values.
    ''' </summary>
    Private Sub cobScheduleCommand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobScheduleCommand.SelectedIndexChanged
        Select Case cobScheduleCommand.SelectedIndex
            Case 0
                labWaitSubject.Visible = True
                txtSchedulePopupWaitTime.Visible = True
                labWaitSubject2.Visible = True
                txtSchedulePopupNextTime.Visible = True
                labWaitSubject3.Visible = True
                labMusicSubject.Visible = True
                txtText.Visible = True

                chkNoteEffect.Visible = True
                txtSoundFile.Visible = True
                btnSoundFileFind.Visible = True
                btnSoundPlay.Visible = True
                btnSoundStop.Visible = True
                labScheduleRunFileSubject.Visible = False
                txtRunFile.Visible = False
                btnRunFileFind.Visible = False

            Case 1

                labWaitSubject.Visible = False
                txtSchedulePopupWaitTime.Visible = False
                labWaitSubject2.Visible = False
                txtSchedulePopupNextTime.Visible = False
                labWaitSubject3.Visible = False

                labMusicSubject.Visible = False
                txtText.Visible = False
                chkNoteEffect.Visible = False
                txtSoundFile.Visible = False
                btnSoundFileFind.Visible = False
                btnSoundPlay.Visible = False
                btnSoundStop.Visible = False
                labScheduleRunFileSubject.Visible = True
                txtRunFile.Visible = True
                btnRunFileFind.Visible = True

            Case 2, 3
                labWaitSubject.Visible = True
                txtSchedulePopupWaitTime.Visible = True
                labWaitSubject2.Visible = False
                txtSchedulePopupNextTime.Visible = False
                labWaitSubject3.Visible = False
                labMusicSubject.Visible = False
                txtText.Visible = False

                chkNoteEffect.Visible = False
                txtSoundFile.Visible = False
                btnSoundFileFind.Visible = False
                btnSoundPlay.Visible = False
                btnSoundStop.Visible = False
                labScheduleRunFileSubject.Visible = False
                txtRunFile.Visible = False
                btnRunFileFind.Visible = False

            Case Else
                labWaitSubject.Visible = False
                txtSchedulePopupWaitTime.Visible = False
                labWaitSubject2.Visible = False
                txtSchedulePopupNextTime.Visible = False
                labWaitSubject3.Visible = False
                labMusicSubject.Visible = False
                txtText.Visible = False

                chkNoteEffect.Visible = False
                txtSoundFile.Visible = False
                btnSoundFileFind.Visible = False
                btnSoundPlay.Visible = False
                btnSoundStop.Visible = False
                labScheduleRunFileSubject.Visible = False
                txtRunFile.Visible = False
                btnRunFileFind.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Enables the time fields a type needs. Type 0 disables the whole group box; 1 enables
    ''' everything and turns end delete on; 2 drops the year; 3 drops year and month; 4 keeps hour
    ''' and minute; 5 keeps only the minute. Types 2 to 5 force end delete off and disable it.
    ''' </summary>
    Private Sub cobScheduleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobScheduleType.SelectedIndexChanged
        Dim iIDX As Integer

        If cobScheduleType.SelectedIndex = 0 Then
            grbSchedule.Enabled = False
        Else

            grbSchedule.Enabled = True

            Select Case cobScheduleType.SelectedIndex
                Case 1
                    cobScheduleYear.Enabled = True
                    cobScheduleMonth.Enabled = True
                    cobScheduleDay.Enabled = True
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = True
                    Next iIDX
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True

                    chkEndDelete.Enabled = True
                    chkEndDelete.Checked = True

                Case 2
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = True
                    cobScheduleDay.Enabled = True
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = True
                    Next iIDX
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True

                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

                Case 3
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = True
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = True
                    Next iIDX
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True

                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

                Case 4
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = False
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = False
                    Next iIDX
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True

                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

                Case 5
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = False
                    For iIDX = 0 To 6
                        labWeek(iIDX).Enabled = False
                    Next iIDX
                    cobScheduleHour.Enabled = False
                    cobScheduleMinute.Enabled = True

                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

            End Select
        End If
        ' Refreshes the summary, then reruns the day handler, so a fixed day disables again the
        ' weekday labels the Case above enabled. During load, frmLoadOn makes that handler skip
        ' the enabling step.
        ScheduleInfoSet(sender, e)
        cobScheduleDay_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Toggles weekday 0 between on (Tag "1", LightBlue) and off (Tag "0", White), then refreshes
    ''' the summary; the six handlers below do the same for labels 1 to 6.
    ''' </summary>
    Private Sub labScheduleWeek0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek0.Click
        If labWeek(0).Tag = "0" Then
            labWeek(0).BackColor = Color.LightBlue
            labWeek(0).Tag = "1"
        Else
            labWeek(0).BackColor = Color.White
            labWeek(0).Tag = "0"
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek1.Click
        If labWeek(1).Tag = "0" Then
            labWeek(1).BackColor = Color.LightBlue
            labWeek(1).Tag = "1"
        Else
            labWeek(1).BackColor = Color.White
            labWeek(1).Tag = "0"
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek2.Click
        If labWeek(2).Tag = "0" Then
            labWeek(2).BackColor = Color.LightBlue
            labWeek(2).Tag = "1"
        Else
            labWeek(2).BackColor = Color.White
            labWeek(2).Tag = "0"

        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek3.Click
        If labWeek(3).Tag = "0" Then
            labWeek(3).BackColor = Color.LightBlue
            labWeek(3).Tag = "1"
        Else
            labWeek(3).BackColor = Color.White
            labWeek(3).Tag = "0"

        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek4.Click
        If labWeek(4).Tag = "0" Then
            labWeek(4).BackColor = Color.LightBlue
            labWeek(4).Tag = "1"
        Else
            labWeek(4).BackColor = Color.White
            labWeek(4).Tag = "0"
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek5.Click
        If labWeek(5).Tag = "0" Then
            labWeek(5).BackColor = Color.LightBlue
            labWeek(5).Tag = "1"
        Else
            labWeek(5).BackColor = Color.White
            labWeek(5).Tag = "0"

        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub labScheduleWeek6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek6.Click
        If labWeek(6).Tag = "0" Then
            labWeek(6).BackColor = Color.LightBlue
            labWeek(6).Tag = "1"
        Else
            labWeek(6).BackColor = Color.White
            labWeek(6).Tag = "0"

        End If
        ScheduleInfoSet(sender, e)
    End Sub

    ''' <summary>
    ''' The sound path changes only when the dialog is confirmed; cancelling keeps the old path.
    ''' </summary>
    Private Sub btnSoundFileFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundFileFind.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.SountFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.SountFileTitle
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSoundFile.Text = OpenFileDialog.FileName
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub btnRunFileFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunFileFind.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.ExecFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.ExecFileTitle

        ' As with the sound file, cancelling keeps the current run-file path.
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtRunFile.Text = OpenFileDialog.FileName
        End If
        ScheduleInfoSet(sender, e)
    End Sub


    ''' <summary>
    ''' Handles the five time combos' changes and is also called by the other handlers, so
    ''' labScheduleInfo follows every edit.
    ''' </summary>
    Private Sub ScheduleInfoSet(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobScheduleMonth.SelectedIndexChanged, cobScheduleDay.SelectedIndexChanged, cobScheduleYear.SelectedIndexChanged, cobScheduleMinute.SelectedIndexChanged, cobScheduleHour.SelectedIndexChanged
        labScheduleInfo.Text = ScheduleInfo()
    End Sub

    ''' <summary>
    ''' Opens the file through the MCI command string interface under the alias MediaFile, quoting
    ''' the path so spaces survive, then plays it from the start; an empty path does nothing.
    ''' </summary>
    Private Sub btnSoundPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundPlay.Click
        Dim SndStr As String
        If txtSoundFile.Text <> "" Then
            SndStr = "open " & Chr(34) & txtSoundFile.Text & Chr(34) & " alias MediaFile"
            mciSendString(SndStr, vbNullString, 0, 0)

            SndStr = "play MediaFile from 0"
            mciSendString(SndStr, vbNullString, 0, 0)
        End If
    End Sub

    Private Sub btnSoundStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundStop.Click
        Dim SndStr As String

        ' Closing the alias stops playback and releases the file opened by btnSoundPlay_Click.
        SndStr = "close MediaFile "
        mciSendString(SndStr, vbNullString, 0, 0)
    End Sub

    Private Sub txtSoundFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoundFile.KeyDown
        ' Escape clears the path, which is the only way to empty it apart from editing the text.
        If e.KeyCode = Keys.Escape Then
            txtSoundFile.Text = ""
        End If

    End Sub


    Private Sub txtRunFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRunFile.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtRunFile.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' After load, enables the weekday labels only while the weekday choice is selected, comparing
    ''' the text with AlramType(6). It always refreshes the summary.
    ''' </summary>
    Private Sub cobScheduleDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobScheduleDay.SelectedIndexChanged
        Dim iIDX As Integer

        If frmLoadOn Then
            If cobScheduleDay.Text = gtLanguage.ManagementForm.AlramType(6) Then
                For iIDX = 0 To 6
                    labWeek(iIDX).Enabled = True
                Next iIDX
            Else
                For iIDX = 0 To 6
                    labWeek(iIDX).Enabled = False
                Next iIDX
            End If
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' The caller tells the outcomes apart by DialogResult: OK is saved, No is cancel, and
        ' Abort is delete.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnLunisolarDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLunisolarDate.Click
        ' Opens the lunisolar date form modelessly; nothing here reads a value back from it.
        frmLunisolarDate.Show()
    End Sub

    Private Sub txtGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroup.DoubleClick
        ' Hands both the display box and the key box to the group dialog, then shows it modally;
        ' OK saves txtGroupKey, not the name.
        dlgGroupSelect.pGroup = txtGroup
        dlgGroupSelect.pGroupKey = txtGroupKey
        dlgGroupSelect.ShowDialog()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete is reported as Abort, apart from the Cancel a modal form gets when it is closed
        ' from its title bar.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
End Class
