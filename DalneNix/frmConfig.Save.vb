' Handles the settings window's editing events and its OK button. Most control events only update
' preview controls on the form (subject label, sample note panel and text box), so the user sees a
' change before it is saved. The message server checkbox is the exception: it starts or stops the
' server at once. btnOk_Click validates the input, copies every control into the shared
' DalnenixConfig structure and writes the two .cnf XML files. Depending on flags computed before
' that copy, it then reloads the language, redraws all notes or warns about the data path. The
' auto-colour grid is backed by three parallel arrays, AutoColorBackSet, AutoColorSubjectSet and
' AutoColorTextSet, which the grid handlers keep in step with the grid row by row.
Imports DalneNix.API
Imports DalneNix.Language
Imports System.Drawing.Graphics
Imports WindowsHookLib


Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form
#Region "frmConfig - 設定ウィンドウ"

    ''' <summary>
    ''' Each of these menu handlers appends one placeholder token to the end of the subject text.
    ''' Appending raises TextChanged, so the preview label below refreshes without any extra call.
    ''' </summary>
    Private Sub mnuAddYear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddYear2.Click
        txtSubject.Text &= "#yy"
    End Sub

    Private Sub mnuAddMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddMonth.Click
        txtSubject.Text &= "#month"
    End Sub

    Private Sub mnuAddDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddDay.Click
        txtSubject.Text &= "#day"
    End Sub

    Private Sub mnuAddHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddHour.Click
        txtSubject.Text &= "#hour"
    End Sub

    Private Sub mnuAddMinuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddMinuth.Click
        txtSubject.Text &= "#minuth"
    End Sub

    Private Sub mnuAddSecond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddSecond.Click
        txtSubject.Text &= "#second"
    End Sub

    Private Sub mnuAddComputerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddComputerName.Click
        txtSubject.Text &= "#computername"
    End Sub

    Private Sub mnuAddUserName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddUserName.Click
        txtSubject.Text &= "#username"
    End Sub

    ''' <summary>
    ''' The preview label shows the subject after SubjectMataString has processed it, so any tokens
    ''' appear in their processed form.
    ''' </summary>
    Private Sub txtSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubject.TextChanged
        labSubject.Text = SubjectMataString(txtSubject.Text)
    End Sub

    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        ' The dialog is given the button and the hidden key textbox themselves, not copies of
        ' their values. Whatever it writes into txtGroupKey is what btnOk_Click later saves as
        ' DalnenixConfig.Group.
        dlgGroupSelect.pGroup = btnGroup
        dlgGroupSelect.pGroupKey = txtGroupKey
        dlgGroupSelect.TopMost = TopMost
        dlgGroupSelect.ShowDialog()
    End Sub

    ''' <summary>
    ''' This only toggles the three tool icons on the sample note. The setting itself is stored when
    ''' OK is pressed.
    ''' </summary>
    Private Sub chkNoteToolsIconShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteToolsIconShow.CheckedChanged
        picClose.Visible = chkNoteToolsIconShow.Checked
        picLock.Visible = chkNoteToolsIconShow.Checked
        picTop.Visible = chkNoteToolsIconShow.Checked
    End Sub

    ''' <summary>
    ''' When BottomMostShow is turned off, BottomMost is also unchecked and locked, so the saved
    ''' BottomMost can only be True while BottomMostShow is True.
    ''' </summary>
    Private Sub chkBottomMostShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBottomMostShow.CheckedChanged
        chkBottomMost.Enabled = chkBottomMostShow.Checked
        If chkBottomMostShow.Checked = False Then chkBottomMost.Checked = False
    End Sub

    ''' <summary>
    ''' Cancel writes nothing to DalnenixConfig. A message server start or stop already made by
    ''' chkReceiveServerRun_CheckedChanged is not undone.
    ''' </summary>
    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        'キャンセルボタン
        Close()
    End Sub
    ''' <summary>
    ''' The three flags below compare the stored settings with the controls, so they must be worked
    ''' out before any DalnenixConfig field is overwritten further down. Otherwise every comparison
    ''' would see equal values and nothing would be reloaded.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        '設定内容を構造体と設定ファイルへ保存
        Dim LanguageChange As Boolean = False
        Dim FormAllChange As Boolean = False
        Dim DataPathChange As Boolean = False

        ' LanguageChange decides whether language files and menus are reloaded after the save.
        If DalnenixConfig.Language <> cobLanguage.Text Then LanguageChange = True
        ' A change to any of these five values sets FormAllChange, and every open note is then
        ' closed and shown again. Language appears here too, so a language switch also redraws the
        ' notes.
        If DalnenixConfig.NoteToolsIconShow <> chkNoteToolsIconShow.Checked Or _
           DalnenixConfig.NoteShadow <> chkNoteShadow.Checked Or _
           DalnenixConfig.Language <> cobLanguage.Text Or _
           DalnenixConfig.UseBackgroundImage <> chkUseBackgroundImage.Checked Or _
           DalnenixConfig.BottomMostShow <> chkBottomMostShow.Checked _
        Then FormAllChange = True


        ' setClose is raised before the validation below, so it is already True on both
        ' early-return paths.
        setClose = True

        ' DataPathChange only leads to an informational message at the end; nothing in this method
        ' moves the data.
        If DalnenixConfig.WindowsUserPathUse <> chkWindowsUserPathUse.Checked Or _
            DalnenixConfig.DataPath <> txtDataPath.Text Then
            DataPathChange = True
        End If

        ' A duplicate-run choice above index 0 needs the message server on, and auto colour needs
        ' a colour row. Returning here leaves every DalnenixConfig field unchanged.
        If cobDuplicateRun.SelectedIndex > 0 And chkReceiveServerRun.Checked = False Then
            MsgBox(gtLanguage.Msgbox.DuplicateRunMessageServerOff, MsgBoxStyle.Information)
            Exit Sub
        ElseIf chkNoteAutoColor.Checked And dgvColor.RowCount = 0 Then
            MsgBox(gtLanguage.Msgbox.AutoColorNotSet, MsgBoxStyle.Information)
            ' Switches the form to tab index 3 before returning, so the user lands on that tab.
            tabConfig.SelectedIndex = 3
            Exit Sub
        Else
            DalnenixConfig.WindowsUserPathUse = chkWindowsUserPathUse.Checked
            DalnenixConfig.DataPath = txtDataPath.Text
            DalnenixConfig.UserName = txtUserName.Text
            DalnenixConfig.NoteDockingPoint = txtNoteDockingPoint.Value
            DalnenixConfig.PassWaitTime = txtPassWaitTime.Value
            DalnenixConfig.NotifyIconDubleClickEvent = cobNotifyIconDubleClickEvent.SelectedIndex
            DalnenixConfig.NoteStartPosition = cobNoteStartPosition.SelectedIndex
            DalnenixConfig.BottomMostShow = chkBottomMostShow.Checked
            DalnenixConfig.AutoRun = chkAutoRun.Checked
            DalnenixConfig.AutoUserAdd = chkAutoUserAdd.Checked
            DalnenixConfig.AutoUpdate = chkAutoUpdate.Checked
            DalnenixConfig.NoteMemoToolTipShow = chkNoteMemoToolTipShow.Checked

            DalnenixConfig.TextFont = btnTextFont.Text
            DalnenixConfig.TextSize = cobTextSize.Text
            DalnenixConfig.TextColor = cupTextColor.Color

            DalnenixConfig.NoteShadow = chkNoteShadow.Checked
            DalnenixConfig.NoteToolsIconShow = chkNoteToolsIconShow.Checked
            DalnenixConfig.ReceiveServerRun = chkReceiveServerRun.Checked
            DalnenixConfig.DuplicateRun = cobDuplicateRun.SelectedIndex
            DalnenixConfig.Language = cobLanguage.Text
            ' LanguageFiles is indexed by the combo's selected index, and column 0 holds the file
            ' passed to setLanguage further down. Combo order and array rows must therefore match.
            DalnenixConfig.LanguageFile = LanguageFiles(cobLanguage.SelectedIndex, 0)
            DalnenixConfig.FlushMemory = chkFlushMemory.Checked
            DalnenixConfig.NoteEditLineShow = chkNoteEditLineShow.Checked
            DalnenixConfig.AutoSubjectWidth = chkAutoSubjectWidth.Checked
            DalnenixConfig.UseBackgroundImage = chkUseBackgroundImage.Checked
            DalnenixConfig.SubjectDoubleClick = cobSubjectDoubleClick.SelectedIndex
            DalnenixConfig.ScreenCaptureType = cobScreenCaptureType.SelectedIndex

            ' MCI aliases are opened or closed only when the setting actually changes, so aliases
            ' already opened while the sound option was on are not opened a second time. Each open
            ' uses a quoted path under ProgramRunPath\Sound, so paths containing spaces still
            ' work.
            If DalnenixConfig.SoundEffect <> chkSoundEffect.Checked Then
                If chkSoundEffect.Checked Then
                    Try
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\CLICK.wav"" alias SoundEffect_CLICK", Nothing, 0, 0)
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_CLOSE.wav"" alias SoundEffect_CLOSE", Nothing, 0, 0)
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_DELETE.wav"" alias SoundEffect_DELETE", Nothing, 0, 0)
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_EDIT.wav"" alias SoundEffect_EDIT", Nothing, 0, 0)
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_OPEN.wav"" alias SoundEffect_OPEN", Nothing, 0, 0)
                        mciSendString("open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_RECV.wav"" alias SoundEffect_RECV", Nothing, 0, 0)
                    Catch ex As Exception
                    End Try
                Else
                    Try
                        mciSendString("close SoundEffect_CLICK ", Nothing, 0, 0)
                        mciSendString("close SoundEffect_CLOSE ", Nothing, 0, 0)
                        mciSendString("close SoundEffect_DELETE ", Nothing, 0, 0)
                        mciSendString("close SoundEffect_EDIT ", Nothing, 0, 0)
                        mciSendString("close SoundEffect_OPEN ", Nothing, 0, 0)
                        mciSendString("close SoundEffect_RECV ", Nothing, 0, 0)
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' The new value is stored only after the comparison above, because that comparison
            ' needs the old value.
            DalnenixConfig.SoundEffect = chkSoundEffect.Checked

            ' Each of the seven shortcut entries stores Alt, Ctrl and Shift from checkboxes and
            ' the key as the combo's text.
            DalnenixConfig.ShortcutKey = chkShortcutKey.Checked
            DalnenixConfig.NewNoteSK.Alt = chkNewNoteAlt.Checked
            DalnenixConfig.NewNoteSK.Ctrl = chkNewNoteCtrl.Checked
            DalnenixConfig.NewNoteSK.Shift = chkNewNoteShift.Checked
            DalnenixConfig.NewNoteSK.Key = cobNewNoteKey.Text
            DalnenixConfig.ManagementSK.Alt = chkManagementAlt.Checked
            DalnenixConfig.ManagementSK.Ctrl = chkManagementCtrl.Checked
            DalnenixConfig.ManagementSK.Shift = chkManagementShift.Checked
            DalnenixConfig.ManagementSK.Key = cobManagementKey.Text
            DalnenixConfig.ListPopupSK.Alt = chkListPopupAlt.Checked
            DalnenixConfig.ListPopupSK.Ctrl = chkListPopupCtrl.Checked
            DalnenixConfig.ListPopupSK.Shift = chkListPopupShift.Checked
            DalnenixConfig.ListPopupSK.Key = cobListPopupKey.Text
            DalnenixConfig.NoteAcceptSK.Alt = chkNoteAcceptAlt.Checked
            DalnenixConfig.NoteAcceptSK.Ctrl = chkNoteAcceptCtrl.Checked
            DalnenixConfig.NoteAcceptSK.Shift = chkNoteAcceptShift.Checked
            DalnenixConfig.NoteAcceptSK.Key = cobNoteAcceptKey.Text
            DalnenixConfig.NoteAllOpenSK.Alt = chkNoteAllOpenAlt.Checked
            DalnenixConfig.NoteAllOpenSK.Ctrl = chkNoteAllOpenCtrl.Checked
            DalnenixConfig.NoteAllOpenSK.Shift = chkNoteAllOpenShift.Checked
            DalnenixConfig.NoteAllOpenSK.Key = cobNoteAllOpenKey.Text
            DalnenixConfig.NoteAllCloseSK.Alt = chkNoteAllCloseAlt.Checked
            DalnenixConfig.NoteAllCloseSK.Ctrl = chkNoteAllCloseCtrl.Checked
            DalnenixConfig.NoteAllCloseSK.Shift = chkNoteAllCloseShift.Checked
            DalnenixConfig.NoteAllCloseSK.Key = cobNoteAllCloseKey.Text
            DalnenixConfig.ScreenCaptureSK.Alt = chkScreenCaptureAlt.Checked
            DalnenixConfig.ScreenCaptureSK.Ctrl = chkScreenCaptureCtrl.Checked
            DalnenixConfig.ScreenCaptureSK.Shift = chkScreenCaptureShift.Checked
            DalnenixConfig.ScreenCaptureSK.Key = cobScreenCaptureKey.Text

            DalnenixConfig.Subject = txtSubject.Text
            ' This value is overwritten further down by chkSubjectBarShow.Checked.
            ' panSubject.Visible follows that checkbox anyway, through
            ' chkSubjectBarShow_CheckedChanged.
            DalnenixConfig.SubjectBarShow = panSubject.Visible
            DalnenixConfig.SubjectFont = btnSubjectFont.Text
            DalnenixConfig.SubjectColor = cupSubjectColor.Color
            DalnenixConfig.NoteICon = Bitmap2Text(picNoteICon.Image)

            ' The alignment is chosen by comparing the displayed text with the localized item
            ' strings: item 0 gives centre, item 1 gives right, anything else gives left.
            ' gtLanguage still holds the old language here, because setLanguage runs only after
            ' the save.
            If cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0) Then
                DalnenixConfig.SubjectAlign = KE_SUBJECT_ALIGN.SUBJECTALIGN_CENTER
            ElseIf cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1) Then
                DalnenixConfig.SubjectAlign = KE_SUBJECT_ALIGN.SUBJECTALIGN_RIGHT
            Else : DalnenixConfig.SubjectAlign = KE_SUBJECT_ALIGN.SUBJECTALIGN_LEFT
            End If

            DalnenixConfig.Group = txtGroupKey.Text
            DalnenixConfig.Level = cobLevel.Text
            DalnenixConfig.Color = cupColor.Color
            ' trbOpacity.Value is numeric, so Replace only turns it into a string, and the
            ' division gives a fraction. Example: slider 80 is stored as Opacity 0.8, while
            ' trbOpacity_Scroll shows the label as "20%".
            DalnenixConfig.Opacity = CInt(Replace(trbOpacity.Value, "%", "")) / 100
            ' labNoteSize holds the size as "WidthxHeight". Example: "200x150" splits into "200"
            ' and "150", which are implicitly converted to Width 200 and Height 150. Text without
            ' an "x" would leave only one element.
            Dim NoteSIzeBuff As String() = Split(labNoteSize.Text, "x")
            DalnenixConfig.Point.Width = NoteSIzeBuff(0)
            DalnenixConfig.Point.Height = NoteSIzeBuff(1)
            DalnenixConfig.NoteAutoHidden = chkNoteAutoHidden.Checked
            DalnenixConfig.SubjectColor = cupSubjectColor.Color
            DalnenixConfig.WordWrap = chkWordWrap.Checked
            DalnenixConfig.SubjectBarShow = chkSubjectBarShow.Checked
            DalnenixConfig.TaskBarShow = chkTaskBarShow.Checked
            DalnenixConfig.NoteScrollBarShow = chkNoteScrollBarShow.Checked
            DalnenixConfig.TopMost = chkTopMost.Checked
            DalnenixConfig.BottomMost = chkBottomMost.Checked
            DalnenixConfig.TextFromSubject = chkTextFromSubject.Checked

            DalnenixConfig.NoteAutoColor = chkNoteAutoColor.Checked
            ' Each colour array is turned into one string through getAutoColorString. The three
            ' arrays stay parallel, with index n in each belonging to grid row n.
            DalnenixConfig.NoteAutoBackColors = getAutoColorString(AutoColorBackSet)
            DalnenixConfig.NoteAutoTextColors = getAutoColorString(AutoColorTextSet)
            DalnenixConfig.NoteAutoSubjectColors = getAutoColorString(AutoColorSubjectSet)
            DalnenixConfig.NoteAutoColorApplyType = cobNoteAutoColorApplyType.SelectedIndex

            '設定ファイルに保存
            Try
                ' Setup.cnf goes under the program folder and Config.cnf under the data path. If
                ' the first save or AutoRunSave throws, the steps after it inside this Try are
                ' skipped, one message is shown, and the handler carries on regardless.
                FileXMLSave(DalnenixConfig.ProgramRunPath & "\Data\Setup.cnf", SetupToXML)
                FileXMLSave(DalnenixConfig.ProgramDataPath & "\Config.cnf", ConfigToXML)

                AutoRunSave()
            Catch ex As Exception
                MsgBox(gtLanguage.Msgbox.NotConfigSave, MsgBoxStyle.Information)
            End Try


            '選択された言語でXMLデータベース上、常駐メニューを更新する
            If LanguageChange Then
                ' Loads the chosen language file and refreshes the mapped texts. The timer on
                ' frmStart is then started, so the rest of the refresh happens on its next tick.
                setLanguage(LanguageFiles(cobLanguage.SelectedIndex, 0))
                setLanguageMapeing()
                frmStart.timLanguage.Enabled = True
                frmStart.timLanguage.Start()
            End If

            'ノートすべての再表示
            If FormAllChange Then
                Try
                    ' Closes every note whose state is not Close before showing the list again.
                    ' Because the Try encloses the whole loop, one failing Close stops the loop
                    ' for the notes that follow, yet ShowNoteList still runs.
                    For NBuff As Integer = 0 To NoteList.Length - 1
                        If NoteList(NBuff).State <> API.KE_WINDOW_STATE.Close Then NoteList(NBuff)._Form.Close()
                    Next
                Catch ex As Exception
                End Try
                'ノートを表示
                ShowNoteList(False)
            End If

            FlushMemory()
            'データパス変更通知
            If DataPathChange Then
                MsgBox(gtLanguage.Msgbox.DataPathChange, MsgBoxStyle.Information)
            End If

            ' The window closes only on this successful path; both validation exits leave it open.
            Close()
        End If
    End Sub

    Private Sub cobSubjectAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobSubjectAlign.SelectedIndexChanged
        ' Uses the same text-to-alignment mapping as btnOk_Click, so the preview matches what will
        ' be saved.
        If cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0) Then
            labSubject.TextAlign = ContentAlignment.MiddleCenter
        ElseIf cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1) Then
            labSubject.TextAlign = ContentAlignment.MiddleRight
        Else : labSubject.TextAlign = ContentAlignment.MiddleLeft
        End If
    End Sub

    Private Sub cupSubjectColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cupSubjectColor.ColorChanged
        ' If the picked colour cannot be applied, the preview falls back to the stored setting and
        ' a message is shown. The two handlers below follow the same pattern.
        Try
            labSubject.ForeColor = cupSubjectColor.Color
        Catch ex As Exception
            labSubject.ForeColor = DalnenixConfig.SubjectColor
            MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cupColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cupColor.ColorChanged
        Try
            panNote.BackColor = cupColor.Color
        Catch ex As Exception
            panNote.BackColor = DalnenixConfig.Color
            MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cupTextColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cupTextColor.ColorChanged
        Try
            txtText.ForeColor = cupTextColor.Color
        Catch ex As Exception
            txtText.ForeColor = DalnenixConfig.TextColor
            MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cobTextFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobTextSize.SelectedIndexChanged
        Try
            ' The preview font is rebuilt only while sFormStart is True, using the button's font
            ' name and the size plus 3 in world units. Example: size "9" gives 12. Size text that
            ' is not a number throws, and the error is ignored.
            If sFormStart Then txtText.Font = New System.Drawing.Font(btnTextFont.Text, CInt(cobTextSize.Text) + 3, FontStyle.Regular, GraphicsUnit.World, 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNoteSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteSize.Click
        ' The dialog gets this form and the current size parsed from the "WidthxHeight" label,
        ' e.g. "200x150" gives Width 200 and Height 150.
        dlgNoteSizeSet.pForm = Me
        Dim NoteSize As String() = Split(labNoteSize.Text, "x")
        dlgNoteSizeSet.Width = NoteSize(0)
        dlgNoteSizeSet.Height = NoteSize(1)
        dlgNoteSizeSet.ShowDialog()
    End Sub

    Private Sub chkSubjectBarShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSubjectBarShow.CheckedChanged
        panSubject.Visible = chkSubjectBarShow.Checked
    End Sub

    Private Sub chkNoteScrollBarShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteScrollBarShow.CheckedChanged
        If chkNoteScrollBarShow.Checked Then
            txtText.ScrollBars = RichTextBoxScrollBars.Both
        Else : txtText.ScrollBars = RichTextBoxScrollBars.None
        End If
    End Sub

    Private Sub chkWordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWordWrap.CheckedChanged
        txtText.WordWrap = chkWordWrap.Checked
    End Sub

    Private Sub chkTextFromSubject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTextFromSubject.CheckedChanged
        If chkTextFromSubject.Checked Then
            labSubject.Text = getTopText(txtText.Text)
        Else : labSubject.Text = SubjectMataString(txtSubject.Text)
        End If
    End Sub

    Private Sub trbOpacity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbOpacity.Scroll
        ' The label shows 100 minus the slider value. Example: slider 30 shows "70%".
        labPes.Text = 100 - trbOpacity.Value & "%"
    End Sub

    Private Sub chkReceiveServerRun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReceiveServerRun.CheckedChanged
        ' Nothing happens while sFormStart is False. Otherwise the server is started or stopped
        ' immediately, not when OK is pressed, and a failure is only reported; the checkbox keeps
        ' its new state.
        If Not sFormStart Then Exit Sub
        If chkReceiveServerRun.Checked = True Then
            If Server.StartManager() = False Then
                MsgBox(gtLanguage.Msgbox.MessageServerStartError & vbNewLine)
                Exit Sub
            End If
        ElseIf chkReceiveServerRun.Checked = False Then
            If Server.StopManager() = False Then
                MsgBox(gtLanguage.Msgbox.MessageServerEndError & vbNewLine)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' TopMost and BottomMost exclude each other. Using Click instead of CheckedChanged means the
    ''' programmatic uncheck does not fire the other handler in return.
    ''' </summary>
    Private Sub chkTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTopMost.Click
        If chkBottomMost.Checked Then chkBottomMost.Checked = False
    End Sub

    Private Sub chkBottomMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBottomMost.Click
        If chkTopMost.Checked Then chkTopMost.Checked = False
    End Sub

    Private Sub chkShortcutKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShortcutKey.CheckedChanged
        grbShortcutKey.Enabled = chkShortcutKey.Checked
    End Sub

    Private Sub chkNoteAutoColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteAutoColor.CheckedChanged
        grbNoteAutoColor.Enabled = chkNoteAutoColor.Checked
    End Sub

    Private Sub dgvColor_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvColor.SelectionChanged
        ' When no row is selected the colour pickers and buttons stay as they were. The edit and
        ' delete buttons are enabled here but never disabled.
        Dim SIndex As Integer = getDGVSelectItem()
        If SIndex > -1 Then
            copAutoBackColor.Color = dgvColor.Item(0, SIndex).Style.BackColor
            copAutoSubjectColor.Color = dgvColor.Item(1, SIndex).Style.ForeColor
            copAutoTextColor.Color = dgvColor.Item(2, SIndex).Style.ForeColor
            btnAutoColorEdit.Enabled = True
            btnAutoColorDelete.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the first row whose column-0 cell is selected, or -1 when the grid is empty or
    ''' nothing in column 0 is selected.
    ''' </summary>
    Private Function getDGVSelectItem() As Integer
        For gAutoColorIndex As Integer = 0 To dgvColor.RowCount - 1
            If dgvColor.Item(0, gAutoColorIndex).Selected = True Then
                Return gAutoColorIndex
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Swaps two rows in all three colour arrays and in the grid cell styles. Every cell in a row
    ''' takes the background colour; columns 1 and 2 also take the subject and text colour as
    ''' foreground. Row s1's values are saved first because s1 is overwritten before s2 receives
    ''' them.
    ''' </summary>
    Private Sub setDGVSwap(ByVal s1 As Integer, ByVal s2 As Integer)
        Dim s1B As Color = AutoColorBackSet(s1)
        Dim s1S As Color = AutoColorSubjectSet(s1)
        Dim s1T As Color = AutoColorTextSet(s1)
        AutoColorBackSet(s1) = AutoColorBackSet(s2)
        AutoColorSubjectSet(s1) = AutoColorSubjectSet(s2)
        AutoColorTextSet(s1) = AutoColorTextSet(s2)
        dgvColor.Item(0, s1).Style.BackColor = AutoColorBackSet(s2)
        dgvColor.Item(1, s1).Style.BackColor = AutoColorBackSet(s2)
        dgvColor.Item(2, s1).Style.BackColor = AutoColorBackSet(s2)
        dgvColor.Item(1, s1).Style.ForeColor = AutoColorSubjectSet(s2)
        dgvColor.Item(2, s1).Style.ForeColor = AutoColorTextSet(s2)

        AutoColorBackSet(s2) = s1B
        AutoColorSubjectSet(s2) = s1S
        AutoColorTextSet(s2) = s1T
        dgvColor.Item(0, s2).Style.BackColor = s1B
        dgvColor.Item(1, s2).Style.BackColor = s1B
        dgvColor.Item(2, s2).Style.BackColor = s1B
        dgvColor.Item(1, s2).Style.ForeColor = s1S
        dgvColor.Item(2, s2).Style.ForeColor = s1T
    End Sub

    Private Sub btnAutoColorUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoColorUp.Click
        Dim SIndex As Integer = getDGVSelectItem()
        ' Row 0 cannot move up. Selection follows the moved row, so pressing again keeps moving
        ' it.
        If SIndex > 0 Then
            setDGVSwap(SIndex, SIndex - 1)
            dgvColor.Item(0, SIndex - 1).Selected = True
        End If
    End Sub

    Private Sub btnAutoColorDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoColorDown.Click
        Dim SIndex As Integer = getDGVSelectItem()
        ' The last row cannot move down, and -1 (no selection) is rejected as well.
        If SIndex > -1 And SIndex < dgvColor.RowCount - 1 Then
            setDGVSwap(SIndex, SIndex + 1)
            dgvColor.Item(0, SIndex + 1).Selected = True
        End If
    End Sub

    Private Sub btnAutoColorDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoColorDelete.Click
        Dim SIndex As Integer = getDGVSelectItem()

        If SIndex > -1 Then
            ' The arrays must be exactly RowCount long. ReDim Preserve to Length - 2 drops the
            ' last element, so when the last row is removed nothing needs shifting.
            If dgvColor.RowCount - 1 = SIndex Then
                ReDim Preserve AutoColorBackSet(AutoColorBackSet.Length - 2)
                ReDim Preserve AutoColorTextSet(AutoColorTextSet.Length - 2)
                ReDim Preserve AutoColorSubjectSet(AutoColorSubjectSet.Length - 2)
                dgvColor.RowCount = dgvColor.RowCount - 1
                ' After the last row is removed, the new last row is selected if any row remains.
                If dgvColor.RowCount > 0 Then dgvColor.Item(0, dgvColor.RowCount - 1).Selected = True
            Else
                ' Rows after SIndex are shifted up by one before the tail is cut off. Example:
                ' with 4 rows and index 1 deleted, the loop runs for 1 and 2, copying row 2 into 1
                ' and row 3 into 2, and then the arrays and grid shrink to 3.
                For gAutoColorIndex As Integer = SIndex To dgvColor.RowCount - 2
                    AutoColorBackSet(gAutoColorIndex) = AutoColorBackSet(gAutoColorIndex + 1)
                    AutoColorSubjectSet(gAutoColorIndex) = AutoColorSubjectSet(gAutoColorIndex + 1)
                    AutoColorTextSet(gAutoColorIndex) = AutoColorTextSet(gAutoColorIndex + 1)
                    dgvColor.Item(0, gAutoColorIndex).Style.BackColor = dgvColor.Item(0, gAutoColorIndex + 1).Style.BackColor
                    dgvColor.Item(1, gAutoColorIndex).Style.BackColor = dgvColor.Item(1, gAutoColorIndex + 1).Style.BackColor
                    dgvColor.Item(2, gAutoColorIndex).Style.BackColor = dgvColor.Item(2, gAutoColorIndex + 1).Style.BackColor
                    dgvColor.Item(1, gAutoColorIndex).Style.ForeColor = dgvColor.Item(1, gAutoColorIndex + 1).Style.ForeColor
                    dgvColor.Item(2, gAutoColorIndex).Style.ForeColor = dgvColor.Item(2, gAutoColorIndex + 1).Style.ForeColor
                Next
                ReDim Preserve AutoColorBackSet(AutoColorBackSet.Length - 2)
                ReDim Preserve AutoColorTextSet(AutoColorTextSet.Length - 2)
                ReDim Preserve AutoColorSubjectSet(AutoColorSubjectSet.Length - 2)
                dgvColor.RowCount = dgvColor.RowCount - 1
                If SIndex > dgvColor.RowCount - 1 Then dgvColor.Item(0, SIndex).Selected = True
            End If

        End If
    End Sub
#End Region

End Class
