''' <summary>
''' Edits the settings of one entry in the shared NoteList array, the one at index nIDX, which must
''' be set before the form loads. Load copies the entry's fields into the controls and builds a
''' read-only summary that includes the entry's alarms from ScheduleList. While the form is open,
''' several handlers push changes onto the entry's open add-on window as a live preview, but they
''' leave NoteList unchanged. OK writes the controls back into NoteList, saves the entry and updates
''' the mouse hook. Cancel, which also runs when the form is closed any other way, restores the
''' window from the unchanged NoteList values.
''' </summary>
Public Class frmAddOnSet

    ''' <summary>
    ''' Index into NoteList. Every handler reads it, so it must be set before the form is shown.
    ''' </summary>
    Public nIDX As Long

    ''' <summary>
    ''' OK and Cancel set this before calling Me.Close, so the FormClosing they trigger does not run
    ''' the cancel path a second time.
    ''' </summary>
    Public frmClose As Boolean = False
    ''' <summary>
    ''' Stays False while Load fills the controls, so that the color pickers' ColorChanged events
    ''' raised by that filling are not pushed onto the window.
    ''' </summary>
    Public frmLoadOn As Boolean = False

    Private Sub frmNoteSet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing without either button counts as Cancel, which rolls back any preview changes
        ' made on the open window.
        If frmClose = False Then
            btnCancle_Click(sender, e)
        End If
    End Sub

    Private Sub frmNoteSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmLoadOn = False

        Me.Text = "[" & NoteList(nIDX).Subject & "] 설정"

        AddOnBasicSet()

        NoteInfoSet()

        txtSubject.Focus()

        ' The tab control is switched to the second page and then back, so the form opens on the
        ' first page.
        tabAddOnSet.SelectedIndex = 1
        tabAddOnSet.SelectedIndex = 0

        ' From here on, color picker changes are previewed on the window.
        frmLoadOn = True
    End Sub

    ''' <summary>
    ''' Fills the settings controls from the NoteList entry. When the add-on window is open, the
    ''' subject shown is the one on its label rather than the stored subject.
    ''' </summary>
    Private Sub AddOnBasicSet()
        ' 기본 정보 설정
        If NoteList(nIDX).State = AddonState.Closed Then
            txtSubject.Text = NoteList(nIDX).Subject
        Else
            ' txtSubject_TextChanged keeps this label in step with the text box, so the label can
            ' hold text that has not been saved.
            txtSubject.Text = NoteList(nIDX)._AddOnForm.labSubject.Text
        End If
        ' Uses size 12 in World units, the same font that OK and Cancel apply to the window label,
        ' so the text box looks like the label.
        txtSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0)
        ' The alignment maps to the combo labels "가운데" (center) and "오른쪽" (right), and any other
        ' value shows as "왼쪽" (left). btnOk_Click and cobSubjectAlign_SelectedIndexChanged reverse
        ' this mapping.
        If NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleCenter Then
            cobSubjectAlign.Text = "가운데"
        ElseIf NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleRight Then
            cobSubjectAlign.Text = "오른쪽"
        Else
            cobSubjectAlign.Text = "왼쪽"
        End If
        ' The button caption holds the font family name, and OK stores that caption as
        ' SubjectFont.
        btnSubjectFont.Text = NoteList(nIDX).SubjectFont
        cpuSubjectColor.Color = NoteList(nIDX).SubjectColor
        chkTaskBarShow.Checked = NoteList(nIDX).TaskBarShow
        chkBackTransparency.Checked = NoteList(nIDX).BackTransparency    ' 배경색 투명 설정
        chkShortcutKey.Checked = NoteList(nIDX).ShortcutKey
        grdShortcutKey.Enabled = chkShortcutKey.Checked
        chkAutoHidden.Checked = NoteList(nIDX).AutoHidden
        chkNoteAlt.Checked = NoteList(nIDX).NoteShowSK.Alt
        chkNoteCtrl.Checked = NoteList(nIDX).NoteShowSK.Ctrl
        chkNoteShift.Checked = NoteList(nIDX).NoteShowSK.Shift
        cobNoteKey.Text = NoteList(nIDX).NoteShowSK.Key
        chkSubjectBarShow.Checked = NoteList(nIDX).SubjectBarShow
        ' The hidden key box holds the group key that OK saves, while the button shows the group's
        ' name.
        txtGroupKey.Text = NoteList(nIDX).Group
        btnGroup.Text = CStr(getGroupName(NoteList(nIDX).Group))
        ' Level
        cobLevel.Items.Clear()
        ' Fills levels 0 to 10 as strings, which OK converts back with CInt.
        For nLoopCount As Integer = 0 To 10
            cobLevel.Items.Add(nLoopCount.ToString)
        Next
        cobLevel.Text = CStr(NoteList(nIDX).Level)
        cpuColor.Color = NoteList(nIDX).Color
        ' Opacity is a fraction and the trackbar shows a percent. For example, 0.85 gives a value
        ' of 85, and the label shows the complement, 15%.
        trbOpacity.Value = CInt(NoteList(nIDX).Opacity * 100)
        labPes.Text = CStr(100 - trbOpacity.Value) & "%"

        trbOpacity.Enabled = OSSet
        labOpacity.Enabled = OSSet

    End Sub

    ''' <summary>
    ''' Builds the read-only information text. Alarms are schedules whose NoteIDX equals the entry's
    ''' IDX, numbered from 1 in ScheduleList order. For example, two matches produce the lines "알람
    ''' 1: …" and "알람 2: …", and no match adds no alarm lines.
    ''' </summary>
    Private Sub NoteInfoSet()
        Dim strData As String, nCount As Integer, strInfo As String, strAlarm As String
        Dim rtbContent As New RichTextBox()

        rtbContent.Rtf = NoteList(nIDX).Text
        strData = ""
        strAlarm = ""
        nCount = 0

        For nSear As Integer = 0 To ScheduleList.Length - 1
            If ScheduleList(nSear).NoteIDX = NoteList(nIDX).IDX Then
                nCount += 1
                strAlarm = strAlarm & "알람 " & nCount & ": " & ScheduleList(nSear).Subject & vbCrLf
            End If
        Next

        strInfo = ""
        strInfo &= "제  목: " & NoteList(nIDX).Subject & vbCrLf
        strInfo &= "기  능: " & NoteList(nIDX).AddOn & vbCrLf
        strInfo &= "노트키: " & NoteList(nIDX).IDX & vbCrLf
        strInfo &= "등  급: " & CStr(NoteList(nIDX).Level) & " 급" & vbCrLf
        strInfo &= "그  룹: " & NoteList(nIDX).Group & vbCrLf
        ' The Point field's Width and Height are shown as the size, for example "300 x 200".
        strInfo &= "크  기: " & NoteList(nIDX).Point.Width & " x " & NoteList(nIDX).Point.Height & vbCrLf
        strInfo &= strAlarm
        strInfo &= "만든이: " & NoteList(nIDX).CreateUser & vbCrLf
        strInfo &= "만든일: " & CStr(NoteList(nIDX).CreateDate) & vbCrLf
        strInfo &= "수정일: " & CStr(NoteList(nIDX).UpdateDate) & vbCrLf

        txtInformation.Text = strInfo

        rtbContent.Dispose()
        rtbContent = Nothing
    End Sub

    Private Sub trbOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbOpacity.Scroll
        ' Previews the opacity as value / 100 on the open window. NoteList.Opacity changes only on
        ' OK, and Cancel restores it.
        If NoteList(nIDX).State <> AddonState.Closed Then NoteList(nIDX)._AddOnForm.OpacityEx = (trbOpacity.Value / 100)

        labPes.Text = CStr(100 - trbOpacity.Value) & "%"
    End Sub

    Private Sub btnGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        ' Hands the dialog the group button and the key text box. OK later reads the key from
        ' txtGroupKey.
        dlgGroupSelect.pGroup = btnGroup
        dlgGroupSelect.pGroupKey = txtGroupKey
        dlgGroupSelect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cancel reapplies every previewable property from NoteList, which still holds the saved
    ''' values, undoing preview changes made to the window.
    ''' </summary>
    Private Sub btnCancle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        frmClose = True
        If NoteList(nIDX).State <> AddonState.Closed Then
            NoteList(nIDX)._AddOnForm.Text = NoteList(nIDX).Subject
            NoteList(nIDX)._AddOnForm.labSubject.TextAlign = NoteList(nIDX).SubjectAlign
            ' The form Text was just set to the saved subject, so this resets the label from it.
            NoteList(nIDX)._AddOnForm.labSubject.Text = NoteList(nIDX)._AddOnForm.Text
            NoteList(nIDX)._AddOnForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0, False)
            NoteList(nIDX)._AddOnForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
            NoteList(nIDX)._AddOnForm.OpacityEx = NoteList(nIDX).Opacity
            NoteList(nIDX)._AddOnForm.BackColor = NoteList(nIDX).Color
            ' Setting TransparencyKey to the back color makes the window's background transparent,
            ' and Nothing turns that off.
            If NoteList(nIDX).BackTransparency = True Then
                NoteList(nIDX)._AddOnForm.TransparencyKey = NoteList(nIDX)._AddOnForm.BackColor
            Else
                NoteList(nIDX)._AddOnForm.TransparencyKey = Nothing
            End If
            NoteList(nIDX)._AddOnForm.ShowInTaskbar = NoteList(nIDX).TaskBarShow
            NoteList(nIDX)._AddOnForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
        End If

        My.Computer.Audio.Stop()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits the controls to the NoteList entry, applies them to the open window and saves them.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim nLoopCount As Integer

        frmClose = True

        NoteList(nIDX).Subject = txtSubject.Text
        NoteList(nIDX).SubjectFont = btnSubjectFont.Text
        If cobSubjectAlign.Text = "가운데" Then
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleCenter
        ElseIf cobSubjectAlign.Text = "오른쪽" Then
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleRight
        Else
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleLeft
        End If
        NoteList(nIDX).SubjectColor = cpuSubjectColor.Color
        ' cobLevel.Text is converted with CInt.
        NoteList(nIDX).Level = CInt(cobLevel.Text)
        NoteList(nIDX).Group = txtGroupKey.Text
        NoteList(nIDX).Color = cpuColor.Color
        NoteList(nIDX).BackTransparency = chkBackTransparency.Checked
        NoteList(nIDX).Opacity = (trbOpacity.Value / 100)

        NoteList(nIDX).SubjectBarShow = chkSubjectBarShow.Checked
        NoteList(nIDX).TaskBarShow = chkTaskBarShow.Checked
        NoteList(nIDX).AutoHidden = chkAutoHidden.Checked
        NoteList(nIDX).ShortcutKey = chkShortcutKey.Checked
        NoteList(nIDX).NoteShowSK.Alt = chkNoteAlt.Checked
        NoteList(nIDX).NoteShowSK.Ctrl = chkNoteCtrl.Checked
        NoteList(nIDX).NoteShowSK.Shift = chkNoteShift.Checked
        NoteList(nIDX).NoteShowSK.Key = cobNoteKey.Text
        ' TransparencyKey is not reset here; the transparency checkbox handler has already applied
        ' it to the window.
        If NoteList(nIDX).State <> AddonState.Closed Then
            NoteList(nIDX)._AddOnForm.Text = NoteList(nIDX).Subject
            NoteList(nIDX)._AddOnForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0, False)
            NoteList(nIDX)._AddOnForm.labSubject.TextAlign = NoteList(nIDX).SubjectAlign
            NoteList(nIDX)._AddOnForm.labSubject.Text = NoteList(nIDX)._AddOnForm.Text
            NoteList(nIDX)._AddOnForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
            NoteList(nIDX)._AddOnForm.BackColor = NoteList(nIDX).Color
            NoteList(nIDX)._AddOnForm.OpacityEx = NoteList(nIDX).Opacity
            NoteList(nIDX)._AddOnForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
            ' A window that is not auto-hidden is made visible again.
            If NoteList(nIDX).AutoHidden = False Then NoteList(nIDX)._AddOnForm.Visible = True
        End If
        ' Saves the entry as XML to ProgramDataPath\<IDX>.dat.
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat", NoteToXML(nIDX))

        ' The global flag is recomputed over all notes: it is True if any note with State above
        ' Closed has AutoHidden set. The mouse hook is installed only then. For example, clearing
        ' AutoHidden on the last such note removes the hook.
        NoteAutoHidden = False
        For nLoopCount = 0 To NoteList.Length - 1
            If NoteList(nLoopCount).State > AddonState.Closed And NoteList(nLoopCount).AutoHidden = True Then
                NoteAutoHidden = True
                Exit For
            End If
        Next nLoopCount
        If NoteAutoHidden = True Then
            wMouseHook.InstallHook()
        Else
            wMouseHook.RemoveHook()
        End If

        My.Computer.Audio.Stop()

        Call FlushMemory()

        ' Reloads the entry only after it has been saved and NoteList updated.
        frmStart.NoteReload(nIDX)

        Me.Close()
    End Sub

    Private Sub txtSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubject.KeyDown
        ' Pressing Enter in the subject box commits the form, the same as OK.
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        End If
    End Sub

    Private Sub txtSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubject.TextChanged
        ' This has no frmLoadOn guard, so it also runs when Load fills the text box, and it writes
        ' back the same text.
        If NoteList(nIDX).State <> AddonState.Closed Then NoteList(nIDX)._AddOnForm.labSubject.Text = txtSubject.Text
    End Sub

    Private Sub cpuColor_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpuColor.ColorChanged
        ' If setting the color fails, the window goes back to the saved color and a message is
        ' shown.
        If frmLoadOn = True And NoteList(nIDX).State <> AddonState.Closed Then
            Try
                NoteList(nIDX)._AddOnForm.BackColor = cpuColor.Color
            Catch ex As Exception
                NoteList(nIDX)._AddOnForm.BackColor = NoteList(nIDX).Color
                MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation) : Exit Sub
            End Try
        End If
    End Sub

    Private Sub cpuSubjectColor_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpuSubjectColor.ColorChanged
        If frmLoadOn = True And NoteList(nIDX).State <> AddonState.Closed Then
            Try
                NoteList(nIDX)._AddOnForm.labSubject.ForeColor = cpuSubjectColor.Color
            Catch ex As Exception
                NoteList(nIDX)._AddOnForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
                MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation) : Exit Sub
            End Try
        End If
    End Sub

    Private Sub cobSubjectAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobSubjectAlign.SelectedIndexChanged
        If NoteList(nIDX).State <> AddonState.Closed Then
            If cobSubjectAlign.Text = "가운데" Then
                NoteList(nIDX)._AddOnForm.labSubject.TextAlign = ContentAlignment.MiddleCenter
            ElseIf cobSubjectAlign.Text = "오른쪽" Then
                NoteList(nIDX)._AddOnForm.labSubject.TextAlign = ContentAlignment.MiddleRight
            Else
                NoteList(nIDX)._AddOnForm.labSubject.TextAlign = ContentAlignment.MiddleLeft
            End If
        End If
    End Sub

    Private Sub TabPage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        NoteInfoSet()
    End Sub

    Private Sub chkShortcutKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShortcutKey.CheckedChanged
        grdShortcutKey.Enabled = chkShortcutKey.Checked
    End Sub

    ''' <summary>
    ''' Previews background transparency using the window's current back color. Any exception is
    ''' swallowed, so the window may not match the checkbox.
    ''' </summary>
    Private Sub chkBackTransparency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackTransparency.CheckedChanged
        Dim ex As Exception

        Try
            If NoteList(nIDX).State <> AddonState.Closed Then
                If chkBackTransparency.Checked = True Then
                    NoteList(nIDX)._AddOnForm.TransparencyKey = NoteList(nIDX)._AddOnForm.BackColor
                Else
                    NoteList(nIDX)._AddOnForm.TransparencyKey = Nothing
                End If
            End If
        Catch ex
            ' ignore
        End Try
    End Sub

    Private Sub btnSubjectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubjectFont.Click
        FontDialog.Font = New Font(btnSubjectFont.Text, 10, FontStyle.Regular, GraphicsUnit.World, CByte(AccessibleDescription))
        ' On OK, the chosen family name goes into the button caption. It is applied to the window
        ' label only when State is Running, and always to the subject box.
        If FontDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            btnSubjectFont.Text = FontDialog.Font.Name
            If NoteList(nIDX).State = AddonState.Running Then NoteList(nIDX)._AddOnForm.labSubject.Font = New Font(btnSubjectFont.Text, 12, FontStyle.Regular, GraphicsUnit.World, 0)
            txtSubject.Font = New Font(btnSubjectFont.Text, 12, FontStyle.Regular, GraphicsUnit.World, 0)
        End If
    End Sub

    Private Sub chkSubjectBarShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSubjectBarShow.CheckedChanged
        ' The subject bar is previewed only while the window is Running.
        If NoteList(nIDX).State = AddonState.Running And NoteList(nIDX).State <> AddonState.Closed Then
            NoteList(nIDX)._AddOnForm.panSubject.Visible = chkSubjectBarShow.Checked
        End If
    End Sub

End Class
