' The settings form's load and close handlers for the notes program. On load it copies the
' DalnenixConfig values into the controls and lists the XML language files found in the language
' folder. It also fills the localized option lists and previews the auto-color sets in a grid.
' When the form closes, it asks the user to confirm unless setClose is True, then fades the window
' out. The loop stores each language file's metadata in LanguageFiles in the same row order as the
' cobLanguage items, and sFormStart is set only at the very end of a load that completes.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When setClose is False, the user is asked before closing, and answering No cancels the
    ''' close. When setClose is True, the form closes without asking.
    ''' </summary>
    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If setClose = False Then
            If MsgBox(gtLanguage.Msgbox.NotSaveCloseConfig, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
        ' The 500 ms blend-and-hide animation runs only when the close goes ahead, so a cancelled
        ' close leaves the window as it was.
        If e.Cancel = False Then AnimateWindow(Me.Handle.ToInt32, 500, AW_BLEND Or AW_HIDE)
    End Sub

    ''' <summary>
    ''' The whole load runs inside one Try. Any exception shows its message and skips every
    ''' assignment after the failing line. Those controls keep their designer values and sFormStart
    ''' stays False.
    ''' </summary>
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtUserName.Text = DalnenixConfig.UserName
            txtNoteDockingPoint.Value = DalnenixConfig.NoteDockingPoint
            txtPassWaitTime.Value = DalnenixConfig.PassWaitTime

            chkWindowsUserPathUse.Checked = DalnenixConfig.WindowsUserPathUse
            ' The data path box and its browse button can be edited only when the Windows user
            ' path is not used.
            If chkWindowsUserPathUse.Checked = True Then
                txtDataPath.Enabled = False
                btnFind.Enabled = False
            Else
                txtDataPath.Enabled = True
                btnFind.Enabled = True
            End If
            txtDataPath.Text = DalnenixConfig.DataPath

            Dim sFile As System.IO.FileInfo
            Dim sFileName As String
            Dim sFileInfo() As String
            cobLanguage.Items.Clear()
            Dim i As Integer = 0

            sFileName = DalnenixConfig.ProgramLanguagePath + "\*.xml"
            ' Dir with a pattern returns the first matching name. The call Dir() with no argument
            ' at the end of the loop returns the next one, and an empty string ends the loop.
            sFileName = Dir(sFileName)
            While sFileName <> ""
                ' This inner Try means a language file that fails to read or parse is skipped
                ' without a message. Because i is not incremented for it, the next good file takes
                ' the same row.
                Try
                    Application.DoEvents()
                    Dim tPath As String = IO.Path.GetFullPath(DalnenixConfig.ProgramLanguagePath + "\" + sFileName)
                    sFile = My.Computer.FileSystem.GetFileInfo(tPath)
                    ' Files with zero length are skipped, so they never get a row or a combo
                    ' entry.
                    If (GetAttr(tPath) And FileAttribute.Normal) = 0 And sFile.Length > 0 Then
                        ' getLanguageInformation is read as NUL-separated fields, and seven of
                        ' them (indexes 0 to 6) are used. With fewer fields the indexing throws,
                        ' the inner Catch skips the file, and no row is written. Column 0 holds
                        ' the file name and columns 1 to 7 hold the fields.
                        sFileInfo = Split(getLanguageInformation(sFileName), vbNullChar)
                        LanguageFiles(i, 0) = sFileName
                        LanguageFiles(i, 1) = sFileInfo(0)
                        LanguageFiles(i, 2) = sFileInfo(1)
                        LanguageFiles(i, 3) = sFileInfo(2)
                        LanguageFiles(i, 4) = sFileInfo(3)
                        LanguageFiles(i, 5) = sFileInfo(4)
                        LanguageFiles(i, 6) = sFileInfo(5)
                        LanguageFiles(i, 7) = sFileInfo(6)
                        ' Items are added in the same order as rows are filled, so combo index n
                        ' matches LanguageFiles row n. The version label below relies on this.
                        cobLanguage.Items.Add(LanguageFiles(i, 1))
                        i += 1
                    End If
                Catch ex As Exception
                End Try
                sFileName = Dir()
            End While
            ' Setting Text selects a matching item if one exists. If not, SelectedIndex stays at
            ' -1 and the next step falls back to the first language file.
            cobLanguage.Text = DalnenixConfig.Language
            My.Application.DoEvents()
            ' When the folder gave no usable files, the combo is empty and setting index 0 throws.
            ' The outer Catch then reports it and the rest of the load is skipped.
            If cobLanguage.SelectedIndex < 0 Then cobLanguage.SelectedIndex = 0
            ' The label is built from fields 2, 4 and 3 of the selected row, in that order.
            lnkLanguage.Text = "Version " + LanguageFiles(cobLanguage.SelectedIndex, 2) + " / Copyright " + LanguageFiles(cobLanguage.SelectedIndex, 4) + " By " + LanguageFiles(cobLanguage.SelectedIndex, 3)

            cobNotifyIconDubleClickEvent.Items.Clear()
            ' Six localized items are added, so the stored NotifyIconDubleClickEvent must be 0 to
            ' 5. Any other value makes SelectedIndex throw and ends the load.
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(0))
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(1))
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(2))
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(3))
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(4))
            cobNotifyIconDubleClickEvent.Items.Add(gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(5))
            cobNotifyIconDubleClickEvent.SelectedIndex = DalnenixConfig.NotifyIconDubleClickEvent

            cobNoteStartPosition.Items.Clear()
            ' There are five start-position items (0 to 4). The same rule applies to the stored
            ' index here and to the other lists that are filled by index below.
            cobNoteStartPosition.Items.Add(gtLanguage.ConfigForm.NoteStartPosition_Item(0))
            cobNoteStartPosition.Items.Add(gtLanguage.ConfigForm.NoteStartPosition_Item(1))
            cobNoteStartPosition.Items.Add(gtLanguage.ConfigForm.NoteStartPosition_Item(2))
            cobNoteStartPosition.Items.Add(gtLanguage.ConfigForm.NoteStartPosition_Item(3))
            cobNoteStartPosition.Items.Add(gtLanguage.ConfigForm.NoteStartPosition_Item(4))
            cobNoteStartPosition.SelectedIndex = DalnenixConfig.NoteStartPosition

            cobDuplicateRun.Items.Clear()
            cobDuplicateRun.Items.Add(gtLanguage.ConfigForm.DuplicateRun_Item(0))
            cobDuplicateRun.Items.Add(gtLanguage.ConfigForm.DuplicateRun_Item(1))
            cobDuplicateRun.Items.Add(gtLanguage.ConfigForm.DuplicateRun_Item(2))
            cobDuplicateRun.Items.Add(gtLanguage.ConfigForm.DuplicateRun_Item(3))
            cobDuplicateRun.SelectedIndex = DalnenixConfig.DuplicateRun

            cobSubjectAlign.Items.Clear()
            ' No index is set for this list here. The item is chosen by its text further down,
            ' from the stored SubjectAlign code.
            cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(0))
            cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(1))
            cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(2))

            chkFlushMemory.Checked = DalnenixConfig.FlushMemory
            chkBottomMostShow.Checked = DalnenixConfig.BottomMostShow
            ' chkBottomMost can be used only while chkBottomMostShow is checked.
            chkBottomMost.Enabled = chkBottomMostShow.Checked
            chkAutoRun.Checked = DalnenixConfig.AutoRun
            chkAutoUserAdd.Checked = DalnenixConfig.AutoUserAdd
            chkNoteMemoToolTipShow.Checked = DalnenixConfig.NoteMemoToolTipShow
            chkNoteToolsIconShow.Checked = DalnenixConfig.NoteToolsIconShow
            chkNoteShadow.Checked = DalnenixConfig.NoteShadow
            chkAutoUpdate.Checked = DalnenixConfig.AutoUpdate
            chkNoteEditLineShow.Checked = DalnenixConfig.NoteEditLineShow
            chkSoundEffect.Checked = DalnenixConfig.SoundEffect
            chkAutoSubjectWidth.Checked = DalnenixConfig.AutoSubjectWidth
            chkUseBackgroundImage.Checked = DalnenixConfig.UseBackgroundImage

            cobSubjectDoubleClick.Items.Clear()
            cobSubjectDoubleClick.Items.Add(gtLanguage.ConfigForm.SubjectDoubleClick_Item(0))
            cobSubjectDoubleClick.Items.Add(gtLanguage.ConfigForm.SubjectDoubleClick_Item(1))
            cobSubjectDoubleClick.SelectedIndex = DalnenixConfig.SubjectDoubleClick

            cobScreenCaptureType.Items.Clear()
            cobScreenCaptureType.Items.Add(gtLanguage.ConfigForm.ScreenCaptureType_Item(0))
            cobScreenCaptureType.Items.Add(gtLanguage.ConfigForm.ScreenCaptureType_Item(1))
            cobScreenCaptureType.Items.Add(gtLanguage.ConfigForm.ScreenCaptureType_Item(2))
            cobScreenCaptureType.SelectedIndex = DalnenixConfig.ScreenCaptureType

            ' The close, lock and top icons on the preview follow the tool-icon checkbox.
            picClose.Visible = chkNoteToolsIconShow.Checked
            picLock.Visible = chkNoteToolsIconShow.Checked
            picTop.Visible = chkNoteToolsIconShow.Checked

            chkShortcutKey.Checked = DalnenixConfig.ShortcutKey
            grbShortcutKey.Enabled = chkShortcutKey.Checked

            chkNewNoteAlt.Checked = DalnenixConfig.NewNoteSK.Alt
            chkNewNoteCtrl.Checked = DalnenixConfig.NewNoteSK.Ctrl
            chkNewNoteShift.Checked = DalnenixConfig.NewNoteSK.Shift
            cobNewNoteKey.Text = DalnenixConfig.NewNoteSK.Key

            chkManagementAlt.Checked = DalnenixConfig.ManagementSK.Alt
            chkManagementCtrl.Checked = DalnenixConfig.ManagementSK.Ctrl
            chkManagementShift.Checked = DalnenixConfig.ManagementSK.Shift
            cobManagementKey.Text = DalnenixConfig.ManagementSK.Key

            chkNoteAcceptAlt.Checked = DalnenixConfig.NoteAcceptSK.Alt
            chkNoteAcceptCtrl.Checked = DalnenixConfig.NoteAcceptSK.Ctrl
            chkNoteAcceptShift.Checked = DalnenixConfig.NoteAcceptSK.Shift
            cobNoteAcceptKey.Text = DalnenixConfig.NoteAcceptSK.Key

            chkListPopupAlt.Checked = DalnenixConfig.ListPopupSK.Alt
            chkListPopupCtrl.Checked = DalnenixConfig.ListPopupSK.Ctrl
            chkListPopupShift.Checked = DalnenixConfig.ListPopupSK.Shift
            cobListPopupKey.Text = DalnenixConfig.ListPopupSK.Key

            chkNoteAllOpenAlt.Checked = DalnenixConfig.NoteAllOpenSK.Alt
            chkNoteAllOpenCtrl.Checked = DalnenixConfig.NoteAllOpenSK.Ctrl
            chkNoteAllOpenShift.Checked = DalnenixConfig.NoteAllOpenSK.Shift
            cobNoteAllOpenKey.Text = DalnenixConfig.NoteAllOpenSK.Key

            chkNoteAllCloseAlt.Checked = DalnenixConfig.NoteAllCloseSK.Alt
            chkNoteAllCloseCtrl.Checked = DalnenixConfig.NoteAllCloseSK.Ctrl
            chkNoteAllCloseShift.Checked = DalnenixConfig.NoteAllCloseSK.Shift
            cobNoteAllCloseKey.Text = DalnenixConfig.NoteAllCloseSK.Key

            chkScreenCaptureAlt.Checked = DalnenixConfig.ScreenCaptureSK.Alt
            chkScreenCaptureCtrl.Checked = DalnenixConfig.ScreenCaptureSK.Ctrl
            chkScreenCaptureShift.Checked = DalnenixConfig.ScreenCaptureSK.Shift
            cobScreenCaptureKey.Text = DalnenixConfig.ScreenCaptureSK.Key

            txtSubject.Text = DalnenixConfig.Subject
            ' The subject preview always uses size 12 in World units, whatever size the saved
            ' subject font has.
            txtSubject.Font = New Font(DalnenixConfig.SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0)
            labSubject.ForeColor = DalnenixConfig.SubjectColor
            cupSubjectColor.Color = DalnenixConfig.SubjectColor
            panSubject.Visible = DalnenixConfig.SubjectBarShow
            picNoteICon.Image = Text2Bitmap(DalnenixConfig.NoteICon)

            ' SubjectAlign is stored as a number: 32 selects item 0, 64 selects item 1, and any
            ' other value selects item 2.
            If DalnenixConfig.SubjectAlign = 32 Then
                cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0)
            ElseIf DalnenixConfig.SubjectAlign = 64 Then
                cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1)
            Else
                cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(2)
            End If

            btnSubjectFont.Text = DalnenixConfig.SubjectFont
            btnTextFont.Text = DalnenixConfig.TextFont

            cobNoteAutoColorApplyType.Items.Clear()
            cobNoteAutoColorApplyType.Items.Add(gtLanguage.ConfigForm.NoteAutoColorApplyType_item(0))
            cobNoteAutoColorApplyType.Items.Add(gtLanguage.ConfigForm.NoteAutoColorApplyType_item(1))
            ' The loop counter i, which held the language count until now, is reused here. It adds
            ' sizes 7 through 120, which is 114 entries.
            For i = 7 To 120
                cobTextSize.Items.Add(CStr(i))
            Next
            cobTextSize.Text = CStr(DalnenixConfig.TextSize)
            cupTextColor.Color = DalnenixConfig.TextColor
            txtGroupKey.Text = DalnenixConfig.Group
            btnGroup.Text = getGroupName(DalnenixConfig.Group)
            cobLevel.Items.Clear()
            ' The level list offers 0 to 10, and the stored Level is then selected by its text.
            For i = 0 To 10
                cobLevel.Items.Add(i.ToString())
            Next
            cobLevel.Text = DalnenixConfig.Level

            cupColor.Color = DalnenixConfig.Color
            panNote.BackColor = DalnenixConfig.Color
            ' Opacity is a fraction scaled to the trackbar range. For example, 0.85 gives 85 and
            ' the label shows 100 - 85 = "15%", which is the transparency. A value outside the
            ' trackbar's range throws and ends the load.
            trbOpacity.Value = CInt(DalnenixConfig.Opacity * 100)
            labPes.Text = CStr(100 - trbOpacity.Value) + "%"
            ' The stored note size is shown as width x height, for example "200x150".
            labNoteSize.Text = CStr(DalnenixConfig.Point.Width) + "x" + CStr(DalnenixConfig.Point.Height)
            chkTopMost.Checked = DalnenixConfig.TopMost
            chkBottomMost.Checked = DalnenixConfig.BottomMost
            chkNoteAutoHidden.Checked = DalnenixConfig.NoteAutoHidden
            cupSubjectColor.Color = DalnenixConfig.SubjectColor
            chkWordWrap.Checked = DalnenixConfig.WordWrap
            chkSubjectBarShow.Checked = DalnenixConfig.SubjectBarShow
            chkTaskBarShow.Checked = DalnenixConfig.TaskBarShow
            chkNoteScrollBarShow.Checked = DalnenixConfig.NoteScrollBarShow
            chkReceiveServerRun.Checked = DalnenixConfig.ReceiveServerRun
            chkTextFromSubject.Checked = DalnenixConfig.TextFromSubject

            chkNoteAutoColor.Checked = DalnenixConfig.NoteAutoColor
            grbNoteAutoColor.Enabled = chkNoteAutoColor.Checked
            AutoColorBackString = DalnenixConfig.NoteAutoBackColors
            AutoColorFontString = DalnenixConfig.NoteAutoTextColors
            cobNoteAutoColorApplyType.SelectedIndex = DalnenixConfig.NoteAutoColorApplyType
            ' Each stored color string is parsed into a color array. The grid rows are built from
            ' these arrays, not from the raw strings.
            AutoColorBackSet = getAutoColorSet(DalnenixConfig.NoteAutoBackColors)
            AutoColorTextSet = getAutoColorSet(DalnenixConfig.NoteAutoTextColors)
            AutoColorSubjectSet = getAutoColorSet(DalnenixConfig.NoteAutoSubjectColors)
            ' The three sets are discarded when the background count differs from either the
            ' text count or the subject count. Each grid row i below reads index i from all three
            ' sets.
            If AutoColorBackSet.Length <> AutoColorTextSet.Length Or AutoColorBackSet.Length <> AutoColorSubjectSet.Length Then
                ' ReDim with an upper bound of -1 leaves each array with zero length. So the grid
                ' below gets no rows even when the stored background string is not empty.
                ReDim AutoColorBackSet(-1)
                ReDim AutoColorTextSet(-1)
                ReDim AutoColorSubjectSet(-1)
                AutoColorBackString = ""
                AutoColorFontString = ""
                AutoColorSubjectString = ""
            End If
            ' The pickers for adding a new auto-color row start from the note's default back, text
            ' and subject colors.
            copAutoBackColor.Color = DalnenixConfig.Color
            copAutoTextColor.Color = DalnenixConfig.TextColor
            copAutoSubjectColor.Color = DalnenixConfig.SubjectColor

            dgvColor.Columns(0).HeaderText = gtLanguage.ConfigForm.labNoteColor
            dgvColor.Columns(1).HeaderText = gtLanguage.ConfigForm.labSubjectColor
            dgvColor.Columns(2).HeaderText = gtLanguage.ConfigForm.labTextColor
            ' Rows are built only when a background color string is stored. Each row paints all
            ' three cells with that background color. The subject and text columns then show their
            ' localized captions in the row's subject and text colors, so each row previews one
            ' color scheme.
            If DalnenixConfig.NoteAutoBackColors <> "" Then
                dgvColor.RowCount = AutoColorBackSet.Length
                For i = 0 To AutoColorBackSet.Length - 1
                    dgvColor.Item(0, i).Style.BackColor = AutoColorBackSet(i)
                    dgvColor.Item(1, i).Style.BackColor = AutoColorBackSet(i)
                    dgvColor.Item(2, i).Style.BackColor = AutoColorBackSet(i)
                    dgvColor.Item(1, i).Style.ForeColor = AutoColorSubjectSet(i)
                    dgvColor.Item(1, i).Value = gtLanguage.ConfigForm.labSubjectColor
                    dgvColor.Item(2, i).Style.ForeColor = AutoColorTextSet(i)
                    dgvColor.Item(2, i).Value = gtLanguage.ConfigForm.labTextColor
                Next
            End If

            txtText.Text = gtLanguage.NoteForm.labLicensesMsg
            ' The text preview is 3 units larger than the stored size, for example 9 becomes 12,
            ' in World units.
            txtText.Font = New Font(DalnenixConfig.TextFont, DalnenixConfig.TextSize + 3, FontStyle.Regular, GraphicsUnit.World, 0)
            txtText.ForeColor = DalnenixConfig.TextColor

            ' When OSSet is False, the shadow and opacity controls are disabled. The trackbar is
            ' forced to 100, so the label reads "0%" whatever opacity is stored.
            chkNoteShadow.Enabled = OSSet
            trbOpacity.Enabled = OSSet
            labOpacity.Enabled = OSSet
            If OSSet = False Then
                trbOpacity.Value = 100
                labPes.Text = CStr(100 - trbOpacity.Value) + "%"
            End If

            tabConfig.TabIndex = 0
            Dim sVariable As String = ""
            sVariable &= Environment.GetEnvironmentVariable("OS")
            sVariable &= Environment.GetEnvironmentVariable("NUMBER_OF_PROCESSORS")
            sVariable &= Environment.GetEnvironmentVariable("PROCESSOR_REVISION")
            sVariable &= Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
            ' This is reached only when every step above succeeded, so sFormStart being True means
            ' the controls now hold the stored settings.
            sFormStart = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub mnuAddYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddYear.Click
        ' Appends the literal "#year" token to the end of the default subject text.
        txtSubject.Text += "#year"
    End Sub

End Class
