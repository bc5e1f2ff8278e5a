' The frmNote partial class runs the note window's context menus. Before a menu opens, it shows or
' hides the editing items to match the text box's ReadOnly state and the note's own NoteReadOnly
' flag. It then carries out the chosen action on NoteList(nIDX), so nIDX must index this form's
' note. Opening, appending, saving and sending a note all stop first when the note has a password
' and is locked. Attachments use five slots, File1 to File5. Each stored copy is compressed under
' ProgramDataPath, and the open, save and delete items find it through the path in cmuFile.Tag and
' the name in mnuTextFileName. Schedule items edit or remove ScheduleList entries and then call
' setScheduleSave.
Option Explicit On

Imports System.IO
Imports System.ComponentModel

Partial Public Class frmNote
    Inherits FormEx

    ''' <summary>
    ''' One handler serves all three context menus and runs each time one opens, so the items always
    ''' match the current state. When the text is read-only, most editing items are hidden, but
    ''' select-all stays because selecting and copying do not change the text. In edit mode, the
    ''' alignment checks and the bullet-removal items follow the current selection.
    ''' </summary>
    Private Sub cmuNote_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuNote.Opening, cmuEdit.Opening, cmuTop.Opening
        If txtText.ReadOnly = True Then
            mnuUndo.Visible = False
            mnuRedo.Visible = False
            mnuUndo2.Visible = False
            mnuRedo2.Visible = False
            mnuLineCopy.Visible = False
            mnuLineFontSet.Visible = False
            mnuLineSort.Visible = False
            mnuLineCopy2.Visible = False
            mnuLineFontSet2.Visible = False
            mnuLineSort2.Visible = False
            mnuLine7.Visible = False
            mnuCut.Visible = False
            mnuPaste.Visible = False
            mnuDelete.Visible = False
            mnuSelectAll.Visible = True
            mnuBulletMenu.Visible = False
            mnuTextStyle.Visible = False
            mnuTextBackColor.Visible = False
            mnuTextSortMenu.Visible = False
            mnuIndent.Visible = False
            mnuCut2.Visible = False
            mnuPaste2.Visible = False
            mnuDelete2.Visible = False
            mnuSelectAll2.Visible = True
            mnuBulletMenu2.Visible = False
            mnuTextStyle2.Visible = False
            mnuTextBackColor2.Visible = False
            mnuTextSortMenu2.Visible = False
            mnuIndent2.Visible = False
            mnuLineAligen.Visible = False
            mnuNoteFileOpen.Visible = False
            mnuNoteFileOpen2.Visible = False
            mnuImageInsert.Visible = False

        Else
            mnuUndo.Visible = True
            mnuRedo.Visible = True
            mnuUndo2.Visible = True
            mnuRedo2.Visible = True
            mnuLineCopy.Visible = True
            mnuLineFontSet.Visible = True
            mnuLineSort.Visible = True
            mnuLineCopy2.Visible = True
            mnuLineFontSet2.Visible = True
            mnuLineSort2.Visible = True
            mnuLine7.Visible = True
            mnuCut.Visible = True
            mnuPaste.Visible = True
            mnuDelete.Visible = True
            mnuBulletMenu.Visible = True
            mnuTextStyle.Visible = True
            mnuTextBackColor.Visible = True
            mnuTextSortMenu.Visible = True
            mnuIndent.Visible = True
            mnuNoteFileOpen.Visible = True
            mnuImageInsert.Visible = True

            mnuCut2.Visible = True
            mnuPaste2.Visible = True
            mnuDelete2.Visible = True
            mnuBulletMenu2.Visible = True
            mnuTextStyle2.Visible = True
            mnuTextBackColor2.Visible = True
            mnuTextSortMenu2.Visible = True
            mnuIndent2.Visible = True
            mnuLineAligen.Visible = True
            mnuNoteFileOpen.Visible = True
            mnuNoteFileOpen2.Visible = True
            mnuImageInsert.Visible = True
            ' Each alignment is tested on its own, so at most one of left, right and center is
            ' checked. The check matches SelectionAlignment at the moment the menu opens.
            If txtText.SelectionAlignment = HorizontalAlignment.Left Then
                mnuLeft.Checked = True
            Else
                mnuLeft.Checked = False
            End If
            If txtText.SelectionAlignment = HorizontalAlignment.Right Then
                mnuRight.Checked = True
            Else
                mnuRight.Checked = False
            End If
            If txtText.SelectionAlignment = HorizontalAlignment.Center Then
                mnuCenter.Checked = True
            Else
                mnuCenter.Checked = False
            End If
            ' The bullet-removal items appear only when the selection already has bullets, because
            ' there is nothing to remove otherwise.
            If txtText.SelectionBullet = True Then
                mnuBulletDeleteLine.Visible = True
                mnuBulletDelete.Visible = True
                mnuBulletDeleteLine2.Visible = True
                mnuBulletDelete2.Visible = True
            Else
                mnuBulletDeleteLine.Visible = False
                mnuBulletDelete.Visible = False
                mnuBulletDeleteLine2.Visible = False
                mnuBulletDelete2.Visible = False
            End If
            ' Enabled states are refreshed only in edit mode; in read-only mode these items are
            ' hidden, so their Enabled value has no effect.
            setMenuEnabled()

        End If

        ' This test uses the note's NoteReadOnly flag, not txtText.ReadOnly. When the note is
        ' writable, mnuLine7 is made visible here even if the read-only branch above hid it.
        If NoteList(nIDX).NoteReadOnly Then
            mnuFileInsert.Visible = False
            mnuFileInsert2.Visible = False
            mnuLine9.Visible = False
        Else
            mnuFileInsert.Visible = True
            mnuFileInsert2.Visible = True
            mnuLine7.Visible = True
            mnuLine9.Visible = True
            ' All five names being set means no slot is free, and setFileADD fills only the first
            ' empty one. For example, with File1 to File4 used and File5 empty, insert stays
            ' enabled and the next file goes to File5.
            If NoteList(nIDX).File1.Name <> "" And NoteList(nIDX).File2.Name <> "" And NoteList(nIDX).File3.Name <> "" And NoteList(nIDX).File4.Name <> "" And NoteList(nIDX).File5.Name <> "" Then
                mnuFileInsert.Enabled = False
                mnuFileInsert2.Enabled = False
            Else
                mnuFileInsert.Enabled = True
                mnuFileInsert2.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The editing items the designer starts disabled are enabled when they can act: undo and redo
    ''' when the text has a step, cut and delete with a selection, paste with text or an image on
    ''' the clipboard.
    ''' </summary>
    Sub setMenuEnabled()
        ' Each flag is read when the menu opens: undo and redo follow the box's history, and cut
        ' and delete need at least one selected character.
        mnuUndo.Enabled = txtText.CanUndo
        mnuUndo2.Enabled = txtText.CanUndo
        mnuRedo.Enabled = txtText.CanRedo
        mnuRedo2.Enabled = txtText.CanRedo
        mnuCut.Enabled = txtText.SelectionLength > 0
        mnuCut2.Enabled = txtText.SelectionLength > 0
        mnuDelete.Enabled = txtText.SelectionLength > 0
        mnuDelete2.Enabled = txtText.SelectionLength > 0
        ' Or evaluates both clipboard checks, so paste is enabled for plain text, for an image, or
        ' for both. The second menu copies the first so the two never differ.
        mnuPaste.Enabled = Clipboard.ContainsText Or Clipboard.ContainsImage
        mnuPaste2.Enabled = mnuPaste.Enabled
    End Sub

#Region "----- NuteEdit Menu ------------------------------------------------------"
    Private Sub mnuNoteFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteFileOpen.Click, mnuNoteFileOpen2.Click
        ' A note is blocked only when it has a non-empty password and is in the locked state. A
        ' note without a password is never stopped here, whatever its State is.
        If NoteList(nIDX).Password <> "" And NoteList(nIDX).State = modUnit.PassState.ePassLock Then
            MsgBox(gtLanguage.Msgbox.NoteLock, vbQuestion)
            Exit Sub
        End If

        ' The box is asked about only when it holds text, because loading replaces the whole
        ' content.
        If txtText.Text <> "" Then
            If MsgBox(gtLanguage.Msgbox.NoteOpenCheck, vbYesNo + vbInformation) = vbNo Then Exit Sub
        End If

        OpenFileDialog.Filter = gtLanguage.NoteForm.NoteFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.mnuNoteFileOpen
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OpenFileDialog.FileName = "" Then Exit Sub

        Try
            ' The filter index picks the loader: index 1 reads the file as RTF through LoadFile,
            ' and 2 or 3 read it as plain text that replaces Text. With any other index, nothing
            ' is loaded but the title below still changes.
            Select Case OpenFileDialog.FilterIndex
                Case 1
                    txtText.LoadFile(OpenFileDialog.FileName)
                Case 2, 3
                    txtText.Text = My.Computer.FileSystem.ReadAllText(OpenFileDialog.FileName)
            End Select
            ' The caption becomes the file name with its extension removed; "plan.rtf" has
            ' Extension ".rtf", giving "plan". Replace removes every copy of that text, so
            ' "a.rtf.rtf" also gives "a".
            Text = Replace(My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName).Name, My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName).Extension, "")
            labSubject.Text = Text
            ' The same subject goes to the label, the caption and the note record, so all three
            ' stay the same.
            NoteList(nIDX).Subject = Text
        Catch e1 As Exception
            MsgBox(e1.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuNoteAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteAppend.Click, mnuNoteAppend2.Click
        Dim temp As RichTextBox

        If NoteList(nIDX).Password <> "" And NoteList(nIDX).State = modUnit.PassState.ePassLock Then
            MsgBox(gtLanguage.Msgbox.NoteLock, vbQuestion)
            Exit Sub
        End If

        OpenFileDialog.Filter = gtLanguage.NoteForm.NoteFileFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.mnuNoteAppend
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OpenFileDialog.FileName = "" Then Exit Sub

        Try
            Select Case OpenFileDialog.FilterIndex
                Case 1
                    ' A hidden RichTextBox loads the RTF so its formatted content can be moved
                    ' across. Putting the caret at TextLength and assigning SelectedRtf adds the
                    ' content at the end without touching what is already there.
                    temp = New RichTextBox
                    temp.LoadFile(OpenFileDialog.FileName)
                    txtText.SelectionStart = txtText.TextLength
                    txtText.SelectedRtf = temp.Rtf
                    temp = Nothing
                Case 2, 3
                    ' Plain-text files are joined to the current Text and the result is assigned
                    ' back as one string.
                    txtText.Text = txtText.Text & My.Computer.FileSystem.ReadAllText(OpenFileDialog.FileName)
            End Select
            ' Appending also renames the note after the appended file, just as opening does.
            Text = Replace(My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName).Name, My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName).Extension, "")
            labSubject.Text = Text
            NoteList(nIDX).Subject = Text
        Catch e1 As Exception
            MsgBox(e1.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuNoteFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteFileSave.Click, mnuNoteFileSave2.Click
        If NoteList(nIDX).Password <> "" And NoteList(nIDX).State = modUnit.PassState.ePassLock Then
            MsgBox(gtLanguage.Msgbox.NoteLock, vbQuestion)
            Exit Sub
        End If

        SaveFileDialog.Filter = gtLanguage.NoteForm.NoteFileFilter
        SaveFileDialog.Title = gtLanguage.NoteForm.mnuNoteFileSave
        ' The suggested file name is the window caption, which holds the note's subject.
        SaveFileDialog.FileName = Text
        If SaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' Index 1 writes RTF with SaveFile and index 2 writes the plain text. Any other index
            ' writes nothing and shows no message.
            Select Case SaveFileDialog.FilterIndex
                Case 1
                    txtText.SaveFile(SaveFileDialog.FileName)
                Case 2
                    ' The third argument is append = False: an existing file is replaced.
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog.FileName, txtText.Text, False)
            End Select
        Catch e1 As Exception
            MsgBox(e1.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Image.FromFile raises for a missing or unreadable image; the Catch shows its message and
    ''' leaves the text unchanged.
    ''' </summary>
    Private Sub mnuImageInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageInsert.Click, mnuImageInsert2.Click
        ' The shared OpenFileDialog keeps the filter and index from the last handler that used it,
        ' so title, filter and index are all set again here.
        OpenFileDialog.Title = gtLanguage.NoteForm.mnuImageInsert
        OpenFileDialog.DefaultExt = "jpg"
        OpenFileDialog.Filter = gtLanguage.NoteForm.ImageFileFilter
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Try
            txtText.InsertImage(Image.FromFile(OpenFileDialog.FileName))
        Catch e1 As Exception
            MsgBox(e1.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuFileInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileInsert.Click, mnuFileInsert2.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.FileInsertFilter
        OpenFileDialog.Title = gtLanguage.NoteForm.mnuFileInsert
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The chosen path is passed to setFileADD, which stores it in the first free slot.
        setFileADD(OpenFileDialog.FileName)
    End Sub

    Private Sub mnuIndent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIndent.Click, mnuIndent2.Click
        ' rtnStr is a field shared with dlgIndent. It gets the current indent as a string first,
        ' so an indent of 20 becomes "20".
        rtnStr = txtText.SelectionIndent
        dlgIndent.TopMost = TopMost
        dlgIndent.ShowDialog()
        ' Once the dialog closes, a non-empty rtnStr is converted back and applied; an empty one
        ' leaves the indent as it was.
        If rtnStr <> "" Then txtText.SelectionIndent = rtnStr
    End Sub

    ''' <summary>
    ''' Slots are tried in order from File1 to File5, and only the first empty one is filled. Its
    ''' bytes are compressed with modFunction.Compression and written as
    ''' ProgramDataPath\&lt;IDX&gt;.flN; for example, note IDX 12 with File1 used writes "12.fl2".
    ''' The slot then records the name, full path, length and time, and its icon is shown. When all
    ''' five are full, nothing is written.
    ''' </summary>
    Private Sub setFileADD(ByVal sPath As String)
        Dim pfile As FileInfo
        pfile = My.Computer.FileSystem.GetFileInfo(sPath)
        If NoteList(nIDX).File1.Name = "" Then
            ' The file bytes come from OpenFileDialog.FileName, while name, path and size come
            ' from sPath. WriteAllBytes is called with append True, so the data is added to the
            ' end of any file already at that path.
            My.Computer.FileSystem.WriteAllBytes(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl1", modFunction.Compression(My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)), True)
            NoteList(nIDX).File1.Name = pfile.Name
            NoteList(nIDX).File1.Path = pfile.FullName
            NoteList(nIDX).File1.Size = pfile.Length
            NoteList(nIDX).File1.UploadDate = Now
            picFile1.Visible = True
        ElseIf NoteList(nIDX).File2.Name = "" Then
            My.Computer.FileSystem.WriteAllBytes(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl2", modFunction.Compression(My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)), True)
            NoteList(nIDX).File2.Name = pfile.Name
            NoteList(nIDX).File2.Path = pfile.FullName
            NoteList(nIDX).File2.Size = pfile.Length
            NoteList(nIDX).File2.UploadDate = Now
            picFile2.Visible = True
        ElseIf NoteList(nIDX).File3.Name = "" Then
            My.Computer.FileSystem.WriteAllBytes(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl3", modFunction.Compression(My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)), True)
            NoteList(nIDX).File3.Name = pfile.Name
            NoteList(nIDX).File3.Path = pfile.FullName
            NoteList(nIDX).File3.Size = pfile.Length
            NoteList(nIDX).File3.UploadDate = Now
            picFile3.Visible = True
        ElseIf NoteList(nIDX).File4.Name = "" Then
            My.Computer.FileSystem.WriteAllBytes(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl4", modFunction.Compression(My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)), True)
            NoteList(nIDX).File4.Name = pfile.Name
            NoteList(nIDX).File4.Path = pfile.FullName
            NoteList(nIDX).File4.Size = pfile.Length
            NoteList(nIDX).File4.UploadDate = Now
            picFile4.Visible = True
        ElseIf NoteList(nIDX).File5.Name = "" Then
            My.Computer.FileSystem.WriteAllBytes(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl5", modFunction.Compression(My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)), True)
            NoteList(nIDX).File5.Name = pfile.Name
            NoteList(nIDX).File5.Path = pfile.FullName
            NoteList(nIDX).File5.Size = pfile.Length
            NoteList(nIDX).File5.UploadDate = Now
            picFile5.Visible = True
        End If

        ' The attachment panel is shown only while at least one slot has a name, so it hides when
        ' the last attachment is removed.
        If NoteList(nIDX).File1.Name = "" And NoteList(nIDX).File2.Name = "" And NoteList(nIDX).File3.Name = "" And NoteList(nIDX).File4.Name = "" And NoteList(nIDX).File5.Name = "" Then
            panTools.Visible = False
        Else
            panTools.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' cmuFile.Tag holds the path of the compressed stored copy. It is expanded into
    ''' ProgramTempPath under the shown name, overwriting any earlier copy, and then handed to
    ''' explorer. The quotes keep a path with spaces together as one argument.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        Dim stempFile As String
        stempFile = DalnenixConfig.ProgramTempPath & mnuTextFileName.Text
        My.Computer.FileSystem.WriteAllBytes(stempFile, modFunction.DeCompression(My.Computer.FileSystem.ReadAllBytes(cmuFile.Tag)), False)
        Call Shell("explorer """ & stempFile & """", vbNormalFocus)
    End Sub

    ''' <summary>
    ''' The stored copy is decompressed into the chosen file; append False replaces a file that is
    ''' already there.
    ''' </summary>
    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        SaveFileDialog.FileName = mnuTextFileName.Text
        If SaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            My.Computer.FileSystem.WriteAllBytes(SaveFileDialog.FileName, modFunction.DeCompression(My.Computer.FileSystem.ReadAllBytes(cmuFile.Tag)), False)
        Catch e1 As Exception
            MsgBox(e1.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuFileDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileDelete.Click
        ' The prompt shows the file name in brackets above the text of the confirmation.
        If MsgBox("[ " & mnuTextFileName.Text & " ] " & vbCrLf & vbCrLf & gtLanguage.Msgbox.DeleteConfirm, vbQuestion + vbYesNo) = vbNo Then Exit Sub

        ' The stored copy is deleted before the slot is cleared. A slot is matched by its name,
        ' and only the first slot whose name equals the shown name is reset.
        FileDelete(cmuFile.Tag)
        ' 메모에 첨부파일이 첨부되었다면 
        If NoteList(nIDX).File1.Name = mnuTextFileName.Text Then
            picFile1.Visible = False
            NoteList(nIDX).File1.Name = ""
            NoteList(nIDX).File1.Size = 0
            NoteList(nIDX).File1.Path = ""
        ElseIf NoteList(nIDX).File2.Name = mnuTextFileName.Text Then
            picFile2.Visible = False
            NoteList(nIDX).File2.Name = ""
            NoteList(nIDX).File2.Size = 0
            NoteList(nIDX).File2.Path = ""
        ElseIf NoteList(nIDX).File3.Name = mnuTextFileName.Text Then
            picFile3.Visible = False
            NoteList(nIDX).File3.Name = ""
            NoteList(nIDX).File3.Size = 0
            NoteList(nIDX).File3.Path = ""
        ElseIf NoteList(nIDX).File4.Name = mnuTextFileName.Text Then
            picFile4.Visible = False
            NoteList(nIDX).File4.Name = ""
            NoteList(nIDX).File4.Size = 0
            NoteList(nIDX).File4.Path = ""
        ElseIf NoteList(nIDX).File5.Name = mnuTextFileName.Text Then
            picFile5.Visible = False
            NoteList(nIDX).File5.Name = ""
            NoteList(nIDX).File5.Size = 0
            NoteList(nIDX).File5.Path = ""
        End If

        ' The panel check is the same as in setFileADD, so deleting the last attachment hides the
        ' panel.
        If NoteList(nIDX).File1.Name = "" And NoteList(nIDX).File2.Name = "" And NoteList(nIDX).File3.Name = "" And NoteList(nIDX).File4.Name = "" And NoteList(nIDX).File5.Name = "" Then
            panTools.Visible = False
        Else
            panTools.Visible = True
        End If

    End Sub
#End Region

    Private Sub mnuFindReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindReplace.Click, mnuFindReplace2.Click
        dlgFindReplace.TopMost = TopMost
        ' The dialog gets this note's index and the last search text, so it starts on the same
        ' note and the same term.
        dlgFindReplace.nIDX = nIDX
        dlgFindReplace.txtFind.Text = SearchText
        dlgFindReplace.ShowDialog()
    End Sub

    Private Sub mnuNoteSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteSend.Click, mnuNoteSend2.Click
        If NoteList(nIDX).Password <> "" And NoteList(nIDX).State = modUnit.PassState.ePassLock Then
            MsgBox(gtLanguage.Msgbox.NoteLock, vbQuestion)
            Exit Sub
        End If

        frmSendNote.nIDX = nIDX
        frmSendNote.ShowDialog()
    End Sub

#Region "----- Schedule -----------------------------------------------------------"
    ''' <summary>
    ''' When the schedule menu already has items, a click more than one second after sTime only
    ''' records the time and returns; a second click soon after opens the dialog. DateDiff counts
    ''' second boundaries, so sTime 10:00:00 and a click at 10:00:03 gives 3 and just stores the
    ''' time, while a click at 10:00:04 gives 1 and opens it.
    ''' </summary>
    Private Sub mnuSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchedule.Click, mnuSchedule2.Click
        If mnuSchedule.DropDownItems.Count > 0 Then
            If DateDiff(DateInterval.Second, sTime, Now) > 1 Then
                sTime = Now
                Exit Sub
            End If
        End If

        frmScheduleEdit.TopMost = TopMost
        frmScheduleEdit.pNote = Me
        ' A new schedule opens with sIDX -1, while mnuScheduleItem_Click passes the index of an
        ' existing entry.
        frmScheduleEdit.sIDX = -1
        If frmScheduleEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then setScheduleSave()
    End Sub

    ''' <summary>
    ''' getScheduleIndex turns the clicked item's Name into a ScheduleList index. OK saves the edit,
    ''' and Abort asks for confirmation and then removes that entry.
    ''' </summary>
    Public Sub mnuScheduleItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rtn As System.Windows.Forms.DialogResult
        Dim idx As Integer = getScheduleIndex(sender.Name)

        frmScheduleEdit.pNote = Me
        frmScheduleEdit.sIDX = idx
        rtn = frmScheduleEdit.ShowDialog()
        If rtn = Windows.Forms.DialogResult.OK Then
            setScheduleSave()
        ElseIf rtn = Windows.Forms.DialogResult.Abort Then
            If MsgBox("[ " & ScheduleList(idx).Subject & " ] " & vbCrLf & vbCrLf & gtLanguage.Msgbox.DeleteConfirm, vbQuestion + vbYesNo) = vbNo Then Exit Sub
            ' With one element, ReDim to -1 leaves an empty array. Otherwise the later entries
            ' move down one place and the array shrinks by one; for length 4 and idx 1, entries 2
            ' and 3 move to 1 and 2, and the upper bound becomes 2.
            If ScheduleList.Length = 1 Then
                ReDim Preserve ScheduleList(-1)
            Else
                For i As Integer = idx To ScheduleList.Length - 2
                    ScheduleList(i) = ScheduleList(i + 1)
                Next
                ReDim Preserve ScheduleList(ScheduleList.Length - 2)
            End If
            ' The list is saved only after it has been reshaped, so the removed entry is gone from
            ' what gets saved.
            setScheduleSave()
        End If
    End Sub
#End Region

    Private Sub picEdit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEdit.VisibleChanged
        ' "from 0" starts the sound at the beginning each time, even if it played before. The
        ' sound plays only when the edit icon becomes visible and sound effects are turned on.
        If picEdit.Visible = True And DalnenixConfig.SoundEffect = True Then mciSendString("play SoundEffect_EDIT from 0", Nothing, 0, 0)
    End Sub

#Region "----------------------------------------------------------------------------"
    Public Sub setNoteEditMode()
        Try
            ' Only an unlocked note can enter edit mode; for any other State the form stays as it
            ' is.
            If NoteList(nIDX).State <> modUnit.PassState.ePassUnLock Then Exit Sub
            ' The current bounds are saved first and written back after the padding and border
            ' change, so the window keeps its place and size.
            NoteList(nIDX).Point.Top = Top
            NoteList(nIDX).Point.Left = Left
            NoteList(nIDX).Point.Height = Height
            NoteList(nIDX).Point.Width = Width
            txtText.ReadOnly = False
            If NoteList(nIDX).SubjectBarShow = False Then
                Padding = New System.Windows.Forms.Padding(2, 2, 1, 1)
                panText.BorderStyle = BorderStyle.FixedSingle
            End If
            Top = NoteList(nIDX).Point.Top
            Left = NoteList(nIDX).Point.Left
            Width = NoteList(nIDX).Point.Width
            Height = NoteList(nIDX).Point.Height
            ' Each note keeps its own IME mode, and it is put back when editing starts.
            txtText.ImeMode = NoteList(nIDX).ImeMode
            ' Making picEdit visible triggers picEdit_VisibleChanged, which plays the edit sound.
            picEdit.Visible = True

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
