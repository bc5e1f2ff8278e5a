''' <summary>
''' Edits one alarm entry of the shared ScheduleList array in place: sIDX picks the entry, and -1
''' means a new entry is appended when OK is pressed. Loading fills every control from that entry,
''' or with defaults built from the current time, and only then sets frmLoadOn, which lets the
''' day-field handler start changing the weekday labels. The type, date, time and weekday controls
''' all lead to ScheduleInfoSet, which rebuilds the summary label from ScheduleInfo. The seven
''' weekday labels hold their selection twice, as a Tag of "1" or "0" and as a LightBlue or White
''' back colour. OK reads the tags into a seven-character string, validates the input and then
''' copies the controls back into the entry before closing.
''' </summary>
Public Class frmScheduleEdit

    ''' <summary>
    ''' Filled in NoteScheduleSet so the seven weekday labels can be handled by index. Label i
    ''' matches character i+1 of the stored Week string, and index 0 is Sunday by the comments in
    ''' ScheduleInfo.
    ''' </summary>
    Public labWeek(6) As Label            ' 일주일 라벨

    ''' <summary>
    ''' Set by the caller before the form is shown. btnOk_Click replaces -1 with the index of the
    ''' newly appended entry, so after OK it always points at the saved entry.
    ''' </summary>
    Public sIDX As Integer                ' 인덱스
    ''' <summary>
    ''' Stays False while NoteScheduleSet runs, so cobScheduleDay_SelectedIndexChanged leaves the
    ''' weekday labels alone while the load code sets them itself.
    ''' </summary>
    Private frmLoadOn As Boolean = False  ' 폼로드시 문제 방지
    ''' <summary>
    ''' Holds the key of the linked note, not a list position; getNoteIndex turns it into a NoteList
    ''' index. Empty means no link is saved.
    ''' </summary>
    Private NoteIDX As String             ' 연결 노트 인덱스

    Public sRtn As String = ""            ' 외부전달 문장열

    Private Sub frmScheduleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before frmLoadOn is set, because filling the combos raises their change
        ' handlers, and the day handler must not act yet.
        NoteScheduleSet()                 ' 노트일정 설정
        frmLoadOn = True
    End Sub
    ''' <summary>
    ''' Fills the controls from ScheduleList(sIDX), or with defaults for a new entry. The whole body
    ''' sits in one Try with an empty Catch, so an exception stops the filling of the remaining
    ''' controls and shows no message.
    ''' </summary>
    Private Sub NoteScheduleSet()
        Try
            If sIDX <> -1 Then
                txtSubject.Text = ScheduleList(sIDX).Subject        '일정제목
                txtText.Text = ScheduleList(sIDX).Text              '일정내용
                txtGroupKey.Text = ScheduleList(sIDX).Group         ' 그룹 정보
                txtGroup.Text = getGroupName(ScheduleList(sIDX).Group)
            Else
                ' 자동으로 알람제목 입력
                txtSubject.Text = Now.Month & gtLanguage.System.Month & " " & Now.Day & gtLanguage.System.Day & " " & gtLanguage.ManagementForm.labAlralm
                txtText.Text = ""
                txtGroup.Text = ""
                txtGroupKey.Text = ""
            End If

            Dim WeekOn As Boolean() = New Boolean(6) {}     ' 일주일 변수

            ' These labels must be assigned before cobScheduleType.SelectedIndex is set below.
            ' That assignment raises cobScheduleType_SelectedIndexChanged, which loops over
            ' labWeek and calls ScheduleInfo, which reads their back colours while the day combo
            ' is still empty.
            labWeek(0) = labScheduleWeek0
            labWeek(1) = labScheduleWeek1
            labWeek(2) = labScheduleWeek2
            labWeek(3) = labScheduleWeek3
            labWeek(4) = labScheduleWeek4
            labWeek(5) = labScheduleWeek5
            labWeek(6) = labScheduleWeek6

            ' 알람방법
            cobScheduleType.Items.Clear()                               ' Clear comboBox
            ' The item order fixes the stored Type: SelectedIndex 0 to 5 is saved as Type, and
            ' both the type handler and ScheduleInfo switch on these same numbers.
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(0))   ' 없음
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(1))   ' 시간
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(2))   ' 매년
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(3))   ' 매월
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(4))   ' 매일
            cobScheduleType.Items.Add(gtLanguage.ManagementForm.AlramType(5))   ' 매시

            ' 수행방법 콤보박스 설정
            cobScheduleCommand.Items.Clear()                                    ' Clear comboBox
            ' SelectedIndex is saved as Command. Index 1 is the only command that btnOk_Click
            ' requires a run file for.
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(0))     ' 없음
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(1))     ' 실행
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(2))     ' 팝업
            cobScheduleCommand.Items.Add(gtLanguage.ManagementForm.AlramCommand(3))     ' 표시
            '노트일정 설정
            If sIDX <> -1 Then
                ' Raises cobScheduleType_SelectedIndexChanged, which sets which date fields and
                ' weekday labels are enabled and checks chkEndDelete only for type 1. The steps
                ' further down override parts of that.
                cobScheduleType.SelectedIndex = ScheduleList(sIDX).Type ' 알림방법 선택
            Else
                cobScheduleType.SelectedIndex = 1 ' default : 시간
            End If
            cobScheduleYear.Items.Clear()                                       ' Clear comboBox
            ' Eleven entries: the current year and the next ten.
            For i As Integer = Now.Year To (Now.Year + 10)                      ' 올해부터 10년간
                cobScheduleYear.Items.Add(i.ToString)
            Next
            If sIDX <> -1 Then
                cobScheduleYear.Text = ScheduleList(sIDX).Year                  ' 년도 불러오기
            Else
                cobScheduleYear.Text = Now.Year
            End If

            cobScheduleMonth.Items.Clear()                                      ' Clear comboBox
            For i As Integer = 1 To 12
                cobScheduleMonth.Items.Add(i.ToString)
            Next
            If sIDX <> -1 Then
                cobScheduleMonth.Text = ScheduleList(sIDX).Month                ' 월 
            Else
                cobScheduleMonth.Text = Now.Month
            End If

            cobScheduleDay.Items.Clear()                                        ' Clear comboBox
            ' The weekday option is item 0, so items 1 to 31 have a SelectedIndex equal to their
            ' day number. btnOk_Click stores SelectedIndex as Day, giving 0 for weekday mode and,
            ' e.g., 15 for day 15.
            cobScheduleDay.Items.Add(gtLanguage.ManagementForm.AlramType(6))   ' 주별알림
            For i As Integer = 1 To 31
                cobScheduleDay.Items.Add(i.ToString)
            Next
            If sIDX <> -1 Then
                If ScheduleList(sIDX).Day = 0 Then                              ' 요일별로 알림일 경우
                    cobScheduleDay.Text = gtLanguage.ManagementForm.AlramType(6)
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = True
                    Next
                Else
                    cobScheduleDay.Text = ScheduleList(sIDX).Day                ' 일별알림일 경우
                    For i As Integer = 0 To 6                                   ' 주별알림 라벨 사용못함
                        labWeek(i).Enabled = False
                    Next
                End If
                ' Keeps the Mid calls below within a full seven-character string. The reset is
                ' written into the list entry itself during load, before OK is pressed.
                If ScheduleList(sIDX).Week.Length < 7 Then                      ' 주별 데이터 7자리 미만일경우
                    ScheduleList(sIDX).Week = "0000000"                         ' 0000000 으로 셋팅
                End If
                For i As Integer = 0 To 6                                       ' 주별 선택 상태 표시
                    ' Example: Week "0100010" marks labWeek(1) and labWeek(5) as selected and
                    ' leaves the other five white.
                    If Mid(ScheduleList(sIDX).Week, i + 1, 1) = "1" Then
                        labWeek(i).BackColor = Color.LightBlue
                        labWeek(i).Tag = "1"
                    Else
                        labWeek(i).BackColor = Color.White
                        labWeek(i).Tag = "0"
                    End If
                Next

            Else                                                                ' 신규일경우
                ' A new entry starts on today's date with no weekday selected and the weekday
                ' labels disabled.
                cobScheduleDay.Text = Now.Day
                For i As Integer = 0 To 6
                    labWeek(i).BackColor = Color.White
                    labWeek(i).Tag = "0"
                    labWeek(i).Enabled = False
                Next
            End If

            cobScheduleHour.Items.Clear()                                       ' Clear comboBox
            For i As Integer = 0 To 23
                cobScheduleHour.Items.Add(i.ToString)
            Next
            If sIDX <> -1 Then
                cobScheduleHour.Text = ScheduleList(sIDX).Hour
            Else
                cobScheduleHour.Text = Now.Hour
            End If

            cobScheduleMinute.Items.Clear()                                     ' Clear comboBox
            ' Twelve entries, from 0 to 55 in steps of five. For a new entry, Now.Minute need not
            ' be one of them, e.g. 17.
            For i As Integer = 0 To 55 Step 5
                cobScheduleMinute.Items.Add(i.ToString)
            Next
            If sIDX <> -1 Then
                cobScheduleMinute.Text = ScheduleList(sIDX).Minute
            Else
                cobScheduleMinute.Text = Now.Minute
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

            Dim idx As Long
            If sIDX <> -1 Then   ' 연결노트 설정
                NoteIDX = ScheduleList(sIDX).NoteIDX
                ' If the key no longer resolves (idx is -1), the name box is left unset while
                ' NoteIDX keeps the key, so OK writes the same key back.
                idx = getNoteIndex(NoteIDX)
                If idx > -1 Then
                    txtLinkNodeName.Text = NoteList(idx).Subject
                End If
            Else
                NoteIDX = ""
                txtLinkNodeName.Text = ""
            End If

            If sIDX <> -1 Then   ' 노트흔듬 설정
                chkNoteEffect.Checked = ScheduleList(sIDX).NoteEffect
                idx = 0
            Else
                chkNoteEffect.Checked = True                         ' default : 노트흔듬 : True
            End If

            ' 2009-05-21 End Delete Check box
            If sIDX <> -1 Then   ' 자동삭제
                ' There is no else branch here. For a new entry the box keeps what the type
                ' handler set, which is checked for the default type 1.
                chkEndDelete.Checked = ScheduleList(sIDX).EndDelete
            End If

            If sIDX <> -1 Then
                ' Raises cobScheduleCommand_SelectedIndexChanged, which shows only the controls
                ' that this command uses.
                cobScheduleCommand.SelectedIndex = ScheduleList(sIDX).Command
            Else
                cobScheduleCommand.SelectedIndex = 0
            End If
            If sIDX <> -1 Then
                txtSchedulePopupWaitTime.Value = ScheduleList(sIDX).PopupWaitTime
            Else
                ' A new entry defaults to 60 for the wait time and 10 for the next time.
                txtSchedulePopupWaitTime.Value = 60
            End If
            If sIDX <> -1 Then
                txtSchedulePopupNextTime.Value = ScheduleList(sIDX).PopupNextTime
            Else
                txtSchedulePopupNextTime.Value = 10
            End If

            Me.Text = gtLanguage.ToolTip.AlarmManager
            ' Applies the same rule as txtLinkNodeName_TextChanged, because the name box may not
            ' have changed during load.
            If txtLinkNodeName.Text <> "" Then
                chkNoteEffect.Enabled = True
            Else
                chkNoteEffect.Enabled = False
            End If
            txtSubject.Focus()

        Catch ex As Exception
            ' 메시지 보류
        End Try
    End Sub

    ''' <summary>
    ''' Builds the one-line summary for labScheduleInfo from the current control texts only; it
    ''' never reads ScheduleList.
    ''' </summary>
    Private Function ScheduleInfo()
        Dim ScheduleInfoStr As String = ""
        '정보입력
        Dim strDay As String = ""
        ' Index 0 is the weekday option. Index -1, when nothing is selected, also falls into the
        ' weekday branch.
        If cobScheduleDay.SelectedIndex > 0 Then
            strDay = cobScheduleDay.Text
        Else
            ' Names each weekday label shown in LightBlue, in Sunday-to-Saturday order, between
            ' the weekday-mode text and WeekString.
            strDay = gtLanguage.ManagementForm.AlramType(6) & " "
            If labWeek(0).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(0)  ' 일
            If labWeek(1).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(1)  ' 월
            If labWeek(2).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(2)  ' 화
            If labWeek(3).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(3)  ' 수
            If labWeek(4).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(4)  ' 목
            If labWeek(5).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(5)  ' 금
            If labWeek(6).BackColor = Color.LightBlue Then strDay &= gtLanguage.ManagementForm.Weeks(6)  ' 토
            strDay = strDay & " " & gtLanguage.ManagementForm.WeekString
        End If

        ' Each type shows only the fields it uses: type 4 drops the date and type 5 keeps only the
        ' minute. Example: type 3 with day item 15, hour 9 and minute 30 gives AlramType(3), then
        ' 15, 9 and 30, each followed by its unit text.
        Select Case cobScheduleType.SelectedIndex
            Case 0
                ScheduleInfoStr = gtLanguage.ManagementForm.AlramType(0)            ' 없음
            Case 1                                                                  ' 시간
                ScheduleInfoStr = cobScheduleYear.Text & gtLanguage.System.Year & " " & cobScheduleMonth.Text & gtLanguage.System.Month & " " & _
                      strDay & gtLanguage.System.Day & " " & cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                      cobScheduleMinute.Text & gtLanguage.System.Minute & " "
            Case 2                                                                  ' 매년
                ScheduleInfoStr = gtLanguage.ManagementForm.AlramType(2) & " " & _
                     cobScheduleMonth.Text & gtLanguage.System.Month & " " & strDay & gtLanguage.System.Day & " " & _
                     cobScheduleHour.Text & gtLanguage.System.Hour & " " & cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 3                                                                  ' 매월
                ScheduleInfoStr = gtLanguage.ManagementForm.AlramType(3) & " " & _
                    strDay & gtLanguage.System.Day & " " & cobScheduleHour.Text & gtLanguage.System.Hour & " " & _
                    cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 4                                                                  ' 매일
                ScheduleInfoStr = gtLanguage.ManagementForm.AlramType(4) & " " & _
                   cobScheduleHour.Text & gtLanguage.System.Hour & " " & cobScheduleMinute.Text & gtLanguage.System.Minute & " "

            Case 5                                                                  ' 매시
                ScheduleInfoStr = gtLanguage.ManagementForm.AlramType(5) & " " & _
                  cobScheduleMinute.Text & gtLanguage.System.Minute & " "

        End Select
        Return ScheduleInfoStr
    End Function

 
    ''' <summary>
    ''' Every check runs before anything is written, so input that a check rejects leaves
    ''' ScheduleList as it was: no new entry and no half-changed one.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        '입력체크
        If Trim(txtSubject.Text) = "" Then
            MsgBox(gtLanguage.Msgbox.SubjectNotInput, MsgBoxStyle.Exclamation)
            txtSubject.Focus()
            Exit Sub
        End If

        ' The checks use Or rather than OrElse, so all five fields are evaluated, and any one
        ' blank field stops the save.
        If Trim(cobScheduleYear.Text) = "" Or _
           Trim(cobScheduleMonth.Text) = "" Or _
           Trim(cobScheduleDay.Text) = "" Or _
           Trim(cobScheduleHour.Text) = "" Or _
           Trim(cobScheduleMinute.Text) = "" Then
            MsgBox(gtLanguage.Msgbox.AlramNotInput, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Skipped in weekday mode. Otherwise the year, month and day texts are joined as
        ' year-month-day and converted to Date implicitly, which throws for an impossible day such
        ' as month 2 with day 30. The check runs for every type, even where the year or month
        ' field is disabled.
        If cobScheduleDay.Text <> gtLanguage.ManagementForm.AlramType(6) Then
            Dim sDate As Date
            Try
                sDate = cobScheduleYear.Text & "-" & cobScheduleMonth.Text & "-" & cobScheduleDay.Text
            Catch ex As Exception
                MsgBox(gtLanguage.Msgbox.AlramDateInputError, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
        End If

        ' Joins the seven tags in label order into the value later stored as Week, e.g. "0000011"
        ' when only the last two labels are selected.
        Dim Weeks As String = ""                                                                                    ' 주별화면 설정 문자열 변환
        For i As Integer = 0 To 6
            Weeks &= labWeek(i).Tag
        Next
        ' This applies to every type except none (0) and hourly (5), whenever the day field is the
        ' weekday option and no weekday is marked.
        If cobScheduleType.SelectedIndex <> 0 And cobScheduleType.SelectedIndex <> 5 And cobScheduleDay.SelectedIndex = 0 And Weeks = "0000000" Then
            MsgBox(gtLanguage.Msgbox.WeekInputError, MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A run command (index 1) needs a file path unless the type is none.
        If cobScheduleType.SelectedIndex <> 0 And cobScheduleCommand.SelectedIndex = 1 And txtRunFile.Text = "" Then
            MsgBox(gtLanguage.Msgbox.RunNotFileInput, MsgBoxStyle.Information)
            Exit Sub
        End If

        ' 리스트에 등록하기
        If sIDX = -1 Then
            ' The array length is the next free index. ReDim Preserve grows the array by one and
            ' keeps the existing entries.
            sIDX = ScheduleList.Length
            ReDim Preserve ScheduleList(sIDX)
            ' The key is "S", then the current time parts joined without zero padding, then the
            ' new index. Two entries made in the same millisecond still differ by their index.
            ScheduleList(sIDX).IDX = "S" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & sIDX    ' IDX
            ScheduleList(sIDX).CreateUser = DalnenixConfig.UserName                                                   ' 작성자
            ScheduleList(sIDX).CreateDate = Now     ' 작성일시
        Else
            ScheduleList(sIDX).UpdateDate = Now                                                                 ' 수정일시
        End If
        ScheduleList(sIDX).Subject = txtSubject.Text                                                            ' 일정제목
        ScheduleList(sIDX).Text = txtText.Text                                                        ' 일정내용
        ' Saves the hidden key box, not the group name shown in txtGroup.
        ScheduleList(sIDX).Group = txtGroupKey.Text                                                     ' 그룹 Tag 정보

        ' 최종 날짜 체크
        If ScheduleList(sIDX).Type <> cobScheduleType.SelectedIndex Or _
            ScheduleList(sIDX).Year <> cobScheduleYear.Text Or _
            ScheduleList(sIDX).Month <> cobScheduleMonth.Text Or _
            ScheduleList(sIDX).Day <> cobScheduleDay.SelectedIndex Or _
            ScheduleList(sIDX).Week <> Weeks Or _
            ScheduleList(sIDX).Hour <> cobScheduleHour.Text Or _
            ScheduleList(sIDX).Minute <> cobScheduleMinute.Text Then
            ' The comparison must come before the assignments below overwrite these fields. Any
            ' difference in type, date, weekday or time blanks ScheduleDate, so an old value is
            ' not kept with a new timing. For a new entry the comparison is against the fresh
            ' entry's default field values.
            ScheduleList(sIDX).ScheduleDate = ""
        End If

        ' Day is stored as the combo index, not as its text; see how the day list is built in
        ' NoteScheduleSet.
        ScheduleList(sIDX).Type = cobScheduleType.SelectedIndex     ' 알림방법
        ScheduleList(sIDX).Year = cobScheduleYear.Text              ' 년
        ScheduleList(sIDX).Month = cobScheduleMonth.Text            ' 월
        ScheduleList(sIDX).Day = cobScheduleDay.SelectedIndex       ' 일
        ScheduleList(sIDX).Week = Weeks                             ' 요일별
        ScheduleList(sIDX).Hour = cobScheduleHour.Text              ' 시간
        ScheduleList(sIDX).Minute = cobScheduleMinute.Text          ' 분

        ScheduleList(sIDX).SoundFile = txtSoundFile.Text            ' 음악파일 full path file name
        ScheduleList(sIDX).RunFile = txtRunFile.Text                ' 실행파일 full path file name
        ScheduleList(sIDX).Command = cobScheduleCommand.SelectedIndex  ' 수행명령

        ' An empty NoteIDX saves the entry with no linked note.
        ScheduleList(sIDX).NoteIDX = NoteIDX                        ' 연결노트
        ScheduleList(sIDX).NoteEffect = chkNoteEffect.Checked       ' 노트흔듬
        ScheduleList(sIDX).PopupWaitTime = txtSchedulePopupWaitTime.Value   '대기시간
        ScheduleList(sIDX).PopupNextTime = txtSchedulePopupNextTime.Value   '다음 연장시간
        ' End Delete Check box
        ScheduleList(sIDX).EndDelete = chkEndDelete.Checked

        ' The caller finds the result in ScheduleList(sIDX), because sIDX now holds the entry's
        ' index even for a new entry.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the controls that each command uses. 0 shows the message text, sound, linked note and
    ''' both popup times. 1 shows only the run file. 2 and 3 show only the wait time. Any other
    ''' index, such as -1, hides them all.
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
                labLinkNoteSubject.Visible = True
                txtLinkNodeName.Visible = True
                btnLinkNoteFind.Visible = True
                chkNoteEffect.Visible = True
                txtSoundFile.Visible = True
                btnSoundFileFind.Visible = True
                btnSoundPlay.Visible = True
                btnSoundStop.Visible = True
                labScheduleRunFileSubject.Visible = False
                txtRunFile.Visible = False
                btnRunFileFind.Visible = False
            Case 1                              ' 실행
                labWaitSubject.Visible = False
                txtSchedulePopupWaitTime.Visible = False
                labWaitSubject2.Visible = False
                txtSchedulePopupNextTime.Visible = False
                labWaitSubject3.Visible = False
                labMusicSubject.Visible = False
                txtText.Visible = False
                labLinkNoteSubject.Visible = False
                txtLinkNodeName.Visible = False
                btnLinkNoteFind.Visible = False
                chkNoteEffect.Visible = False
                txtSoundFile.Visible = False
                btnSoundFileFind.Visible = False
                btnSoundPlay.Visible = False
                btnSoundStop.Visible = False
                labScheduleRunFileSubject.Visible = True
                txtRunFile.Visible = True
                btnRunFileFind.Visible = True
            Case 2, 3                           ' 팝업, 표시
                labWaitSubject.Visible = True
                txtSchedulePopupWaitTime.Visible = True
                labWaitSubject2.Visible = False
                txtSchedulePopupNextTime.Visible = False
                labWaitSubject3.Visible = False
                labMusicSubject.Visible = False
                txtText.Visible = False
                labLinkNoteSubject.Visible = False
                txtLinkNodeName.Visible = False
                btnLinkNoteFind.Visible = False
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
                labLinkNoteSubject.Visible = False
                txtLinkNodeName.Visible = False
                btnLinkNoteFind.Visible = False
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
    ''' Type 0 disables the whole schedule group. The other types enable fewer date fields as the
    ''' period gets shorter. Only type 1 enables and checks chkEndDelete; every other type disables
    ''' and clears it.
    ''' </summary>
    Private Sub cobScheduleType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobScheduleType.SelectedIndexChanged
        If cobScheduleType.SelectedIndex = 0 Then
            grbSchedule.Enabled = False
        Else
            grbSchedule.Enabled = True
            Select Case cobScheduleType.SelectedIndex
                Case 1                                  ' 시간
                    cobScheduleYear.Enabled = True
                    cobScheduleMonth.Enabled = True
                    cobScheduleDay.Enabled = True
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = True
                    Next
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True
                    chkEndDelete.Enabled = True
                    chkEndDelete.Checked = True

                Case 2                                  ' 매년
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = True
                    cobScheduleDay.Enabled = True
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = True
                    Next
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True
                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False


                Case 3                                  ' 매월
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = True
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = True
                    Next
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True
                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

                Case 4                                  ' 매일
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = False
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = False
                    Next
                    cobScheduleHour.Enabled = True
                    cobScheduleMinute.Enabled = True
                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

                Case 5                                  ' 매시
                    cobScheduleYear.Enabled = False
                    cobScheduleMonth.Enabled = False
                    cobScheduleDay.Enabled = False
                    For i As Integer = 0 To 6
                        labWeek(i).Enabled = False
                    Next
                    cobScheduleHour.Enabled = False
                    cobScheduleMinute.Enabled = True
                    chkEndDelete.Enabled = False
                    chkEndDelete.Checked = False

            End Select
        End If
        ' Refreshes the summary, then calls the day handler. After loading, that handler sets the
        ' weekday labels' enabled state from the day field, replacing what the loop of the chosen
        ' case set.
        ScheduleInfoSet(sender, e)
        cobScheduleDay_SelectedIndexChanged(sender, e)
    End Sub
    Private Sub labScheduleWeek0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labScheduleWeek0.Click
       ' Flips Sunday's selection. Tag and BackColor must change together, because btnOk_Click
       ' reads the Tag and ScheduleInfo reads the colour. The next six handlers do the same for
       ' their own index.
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

    Private Sub btnSoundFileFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundFileFind.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.SountFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.SountFileTitle

        ' Cancelling the dialog keeps the previous path.
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSoundFile.Text = OpenFileDialog.FileName
        End If
        ' Refreshes the summary even though the summary text does not include the file path.
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub btnRunFileFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunFileFind.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.ExecFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.ExecFileTitle

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRunFile.Text = OpenFileDialog.FileName
        End If
        ScheduleInfoSet(sender, e)
    End Sub

    Private Sub ScheduleInfoSet(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     cobScheduleDay.SelectedIndexChanged, _
    cobScheduleHour.SelectedIndexChanged, cobScheduleMinute.SelectedIndexChanged, _
    cobScheduleMonth.SelectedIndexChanged, cobScheduleYear.SelectedIndexChanged

        ' This is the only place that writes labScheduleInfo. The Handles list covers the five
        ' date and time combos, and the type, weekday and file handlers call it directly.
        labScheduleInfo.Text = ScheduleInfo()
    End Sub

    Private Sub btnSoundPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundPlay.Click
        Dim sCmd As String

        If txtSoundFile.Text <> "" Then
            ' Opens the file under the MCI alias MediaFile, with the path in quotes so spaces
            ' inside it stay part of the name. The next command plays it from the start.
            sCmd = "open """ & txtSoundFile.Text & """ alias MediaFile"
            mciSendString(sCmd, vbNullString, 0, 0)
            sCmd = "play MediaFile from 0"
            mciSendString(sCmd, vbNullString, 0, 0)
        End If
    End Sub

    Private Sub btnSoundStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundStop.Click
        Dim sCmd As String

        ' Closing the alias stops playback and frees the name MediaFile for the next open in
        ' btnSoundPlay_Click.
        sCmd = "close MediaFile "
        mciSendString(sCmd, vbNullString, 0, 0)
    End Sub

    Private Sub txtSoundFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoundFile.KeyDown
        ' Escape clears the path, and OK then saves the entry with no sound file.
        If e.KeyCode = Keys.Escape Then
            txtSoundFile.Text = ""
        End If
    End Sub

    Private Sub txtRunFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRunFile.KeyDown
        If e.KeyCode = Keys.Escape Then
            txtRunFile.Text = ""
        End If
    End Sub

    Private Sub cobScheduleDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobScheduleDay.SelectedIndexChanged
        ' Skipped during load, so the enabled state that NoteScheduleSet sets is kept. Afterwards
        ' the weekday item enables the seven labels and any day number disables them. Their tags
        ' are kept either way, so Week is still saved from them when a day number is chosen.
        If frmLoadOn Then
            If cobScheduleDay.Text = gtLanguage.ManagementForm.AlramType(6) Then   ' 주별알림
                For i As Integer = 0 To 6
                    labWeek(i).Enabled = True
                Next
            Else    ' 주별 알림 아닐 경우
                For i As Integer = 0 To 6
                    labWeek(i).Enabled = False
                Next
            End If
        End If
        ScheduleInfoSet(sender, e)
    End Sub

   Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
       Me.Close()
   End Sub

   Private Sub txtLinkNodeName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLinkNodeName.KeyDown
        ' Escape, Delete or Backspace removes the whole link at once, both the shown name and the
        ' key. The TextChanged handler then disables chkNoteEffect.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            txtLinkNodeName.Text = ""
            NoteIDX = ""
        End If
   End Sub

    Private Sub txtLinkNodeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLinkNodeName.TextChanged
        If txtLinkNodeName.Text <> "" Then
            chkNoteEffect.Enabled = True
        Else
            chkNoteEffect.Enabled = False
        End If
    End Sub

   Private Sub btnLinkNoteFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkNoteFind.Click
      If dlgNoteSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
         ' Stores the key returned by the dialog and shows that note's subject, looked up through
         ' getNoteIndex.
         NoteIDX = dlgNoteSelect.sReturnIDX
         txtLinkNodeName.Text = NoteList(getNoteIndex(NoteIDX)).Subject
      End If
   End Sub

   Private Sub btnLunisolarDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLunisolarDate.Click
       ' Opens the form without waiting, and nothing from it is read back here.
       frmLunisolarDate.Show()
   End Sub
   Private Sub txtGroup_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.DoubleClick
      ' Hands both text boxes to the dialog. Whatever key ends up in txtGroupKey is what
      ' btnOk_Click saves as Group.
      dlgGroupSelect.pGroup = txtGroup
      dlgGroupSelect.pGroupKey = txtGroupKey
      dlgGroupSelect.ShowDialog()
   End Sub
End Class
