Imports BCServer.PublicClass
Imports BCServer.clsSharedXML
Imports DalneNix.modCommon

Partial Public Class frmNote
    Inherits DalneNix.FormEx

#Region " Form "
    ''' <summary>
    ''' Joins the form to its note in NoteList. A note saved as a bar or an icon opens as one, and
    ''' a read-only note opens in view mode. nFormLoad is set last, so nothing is saved while loading.
    ''' </summary>
    Private Sub frmNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NoteList(nIDX)._Form = Me
        NoteList(nIDX)._NoteForm = Me
        NoteList(nIDX).Point.Top = Top
        NoteList(nIDX).Point.Left = Left
        If NoteList(nIDX).CreateUser = "" Then NoteList(nIDX).CreateUser = DalnenixConfig.UserName
        picNoteICon.AllowDrop = True

        Dim nState As Integer = NoteList(nIDX).State
        If nState = NoteState.Min Or nState = NoteState.ICon Then
            NoteList(nIDX).State = NoteState.Normal
            MenuClickReSize = True
            NoteSizeSet()
            MenuClickReSize = False
            If nState = NoteState.ICon Then mnuNoteSizeIcon_Click(sender, e)
        ElseIf NoteList(nIDX).NoteReadOnly Then
            setNoteViewMode()
        End If
        nFormLoad = True
    End Sub

    ''' <summary>
    ''' Closing keeps the note's state as last saved (mnuClose saves State 0 first), so notes open
    ''' at exit open again at the next start; at exit the text typed since the last save is written
    ''' too. Nothing is saved after this (nFormLoad), so a deleted note's file stays deleted.
    ''' </summary>
    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ProgramShutDown And nFormLoad Then
            NoteList(nIDX).Text = txtText.Rtf
            SaveNoteFile(nIDX)
        End If
        nFormLoad = False
        If Not ProgramShutDown Then AnimateWindow(Handle.ToInt32, 500, 589824)
    End Sub

    ''' <summary>
    ''' Snapping and the bottom/right edge push use the working area of the screen the note is on.
    ''' </summary>
    Private Sub frmNote_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        Dim wa As Rectangle = Screen.FromPoint(Location).WorkingArea
        ScreenX1 = wa.Left
        ScreenY1 = wa.Top
        ScreenX2 = wa.Right
        ScreenY2 = wa.Bottom
    End Sub

    ''' <summary>
    ''' A 1-pixel raised border in the note's colour: 80 darker on the right and bottom, 80 lighter
    ''' on the top and left. A transparent note gets none.
    ''' </summary>
    Private Sub frmNote_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If NoteList(nIDX).BackTransparency Then Exit Sub
        Dim c As Color = NoteList(nIDX).Color
        Dim r As Integer = ClientSize.Width - 1, b As Integer = ClientSize.Height - 1
        Using dark As New Pen(Color.FromArgb(Math.Max(c.R - 80, 0), Math.Max(c.G - 80, 0), Math.Max(c.B - 80, 0))),
              light As New Pen(Color.FromArgb(Math.Min(c.R + 80, 255), Math.Min(c.G + 80, 255), Math.Min(c.B + 80, 255)))
            e.Graphics.DrawLine(dark, r, b, r, 0)
            e.Graphics.DrawLine(dark, r, b, 0, b)
            e.Graphics.DrawLine(light, 0, 0, r, 0)
            e.Graphics.DrawLine(light, 0, 0, 0, b)
        End Using
    End Sub
#End Region

#Region " Title bar "
    ''' <summary>
    ''' A click on the title or the text stops the shaking an alarm started (frmStart.timSchedule).
    ''' </summary>
    Private Sub labSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSubject.Click
        timScheduleEffect.Stop()
    End Sub

    Private Sub labSubject_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles labSubject.DragEnter, picNoteICon.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Or e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' A picture, or a picture file, dropped on the title or the icon becomes the note's icon.
    ''' </summary>
    Private Sub labSubject_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles labSubject.DragDrop, picNoteICon.DragDrop
        Try
            If e.Data.GetDataPresent(DataFormats.Bitmap) Then
                picNoteICon.Image = e.Data.GetData(DataFormats.Bitmap)
            Else
                picNoteICon.Image = Image.FromFile(e.Data.GetData(DataFormats.FileDrop)(0))
            End If
        Catch ex As Exception
            MsgBox(gtLanguage.Msgbox.ImageFileError, MsgBoxStyle.Information)
            Exit Sub
        End Try
        picNoteICon.Visible = True
        NoteList(nIDX).NoteICon = Bitmap2Text(picNoteICon.Image)
        setNoteSave()
    End Sub

    ''' <summary>
    ''' Enter keeps the typed subject, Escape puts the stored one back; both end the inline edit
    ''' that Ctrl+click on the title started.
    ''' </summary>
    Private Sub txtSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubject.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSubject_LostFocus(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            txtSubject.Text = NoteList(nIDX).Subject
            txtSubject_LostFocus(sender, e)
        End If
    End Sub

    Private Sub txtSubject_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.LostFocus
        If Not txtSubject.Visible Then Exit Sub
        ' setNoteViewMode takes the subject from the form's Text, so both are set.
        Text = txtSubject.Text
        labSubject.Text = Text
        NoteList(nIDX).Subject = Text
        txtSubject.Visible = False
        labSubject.Visible = True
        setNoteSave()
    End Sub

    ''' <summary>
    ''' Left click goes none, top-most, bottom-most (only when BottomMostShow), none; other buttons
    ''' go the other way round.
    ''' </summary>
    Private Sub picTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTop.MouseUp
        If DalnenixConfig.SoundEffect Then mciSendString("play SoundEffect_CLICK from 0", Nothing, 0, 0)
        If mnuBottomMost.Checked Or (mnuTopMost.Checked And DalnenixConfig.BottomMostShow) Then
            If e.Button = Windows.Forms.MouseButtons.Left Then mnuBottomMost_Click(sender, e) Else mnuTopMost_Click(sender, e)
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then mnuTopMost_Click(sender, e) Else mnuBottomMost_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the note's text in the larger editor (frmNoteEdit); its Save puts the text back.
    ''' </summary>
    Private Sub picEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEdit.Click
        frmNoteEdit.Text = Text
        frmNoteEdit.TopMost = TopMost
        frmNoteEdit.txtText.Rtf = txtText.Rtf
        If frmNoteEdit.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtText.Rtf = frmNoteEdit.txtText.Rtf
        setNoteSave()
    End Sub
#End Region

#Region " Note menu "
    Private Sub mnuTopMost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click, mnuTopmost2.Click
        NoteList(nIDX).TopMost = Not NoteList(nIDX).TopMost
        If NoteList(nIDX).TopMost Then NoteList(nIDX).BottomMost = False
        setMostState()
    End Sub

    Private Sub mnuBottomMost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBottomMost.Click, mnuBottomMost2.Click
        NoteList(nIDX).BottomMost = Not NoteList(nIDX).BottomMost
        If NoteList(nIDX).BottomMost Then NoteList(nIDX).TopMost = False
        setMostState()
    End Sub

    ''' <summary>
    ''' Top-most and bottom-most exclude each other. The form, both menus and picTop show the
    ''' note's values, which are then saved.
    ''' </summary>
    Private Sub setMostState()
        TopMost = NoteList(nIDX).TopMost
        BottomMost = NoteList(nIDX).BottomMost
        mnuTopMost.Checked = TopMost
        mnuTopmost2.Checked = TopMost
        mnuBottomMost.Checked = BottomMost
        mnuBottomMost2.Checked = BottomMost
        If TopMost Then
            picTop.Image = My.Resources.sTopMost
        ElseIf BottomMost Then
            picTop.Image = My.Resources.sBottomMost
        Else
            picTop.Image = My.Resources.sUnMost
        End If
        setNoteSave()
    End Sub

    ''' <summary>
    ''' A locked note can not be moved or resized (the mouse handlers check NoteLock).
    ''' </summary>
    Private Sub mnuNoteLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteLock.Click, mnuNoteLock2.Click, picLock.Click
        NoteList(nIDX).NoteLock = Not NoteList(nIDX).NoteLock
        mnuNoteLock.Checked = NoteList(nIDX).NoteLock
        mnuNoteLock2.Checked = NoteList(nIDX).NoteLock
        If NoteList(nIDX).NoteLock Then
            picLock.Image = My.Resources.sLockIn
        Else
            picLock.Image = My.Resources.sLockOut
        End If
        If DalnenixConfig.SoundEffect Then mciSendString("play SoundEffect_CLICK from 0", Nothing, 0, 0)
        setNoteSave()
    End Sub

    ''' <summary>
    ''' A read-only note stays in view mode: its text can not be edited until the mark is taken off.
    ''' </summary>
    Private Sub mnuReadOnly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReadOnly.Click, mnuReadOnly2.Click
        NoteList(nIDX).NoteReadOnly = Not NoteList(nIDX).NoteReadOnly
        mnuReadOnly.Checked = NoteList(nIDX).NoteReadOnly
        mnuReadOnly2.Checked = NoteList(nIDX).NoteReadOnly
        If NoteList(nIDX).NoteReadOnly Then
            setNoteViewMode()
        Else
            setNoteEditMode()
        End If
        setNoteSave()
    End Sub

    ''' <summary>
    ''' The flag lets the menu collapse or open the note even without a subject bar.
    ''' </summary>
    Private Sub mnuNoteReSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteReSize.Click, mnuNoteReSize2.Click
        MenuClickReSize = True
        NoteSizeSet()
        MenuClickReSize = False
    End Sub

    ''' <summary>
    ''' The note is written first: frmNoteSet saves it on OK and reloads it from its file on Cancel
    ''' (frmStart.NoteReload).
    ''' </summary>
    Private Sub mnuConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfig.Click, mnuConfig2.Click
        NoteList(nIDX).Text = txtText.Rtf
        SaveNoteFile(nIDX)
        frmNoteSet.nIDX = nIDX
        frmNoteSet.TopMost = TopMost
        Try
            frmNoteSet.ShowDialog()
        Catch ex As Exception
            frmNoteSet.Show()
        End Try
    End Sub

    Private Sub mnuNoteDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteDelete.Click, mnuNoteDelete2.Click
        If MsgBox("[ " & Text & " ] " & vbCrLf & vbCrLf & gtLanguage.Msgbox.DeleteConfirm, vbQuestion + vbYesNo) = vbNo Then Exit Sub
        If Not NoteDelete(nIDX) Then MsgBox(gtLanguage.Msgbox.NoteDeleteError, MsgBoxStyle.Critical)
        If DalnenixConfig.SoundEffect Then mciSendString("play SoundEffect_DELETE from 0", Nothing, 0, 0)
        setNoteListMenu()
    End Sub

    ''' <summary>
    ''' State 0 is saved before the window closes, so the note stays closed at the next start.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click, mnuClose2.Click, picClose.Click
        If DalnenixConfig.SoundEffect Then mciSendString("play SoundEffect_CLOSE from 0", Nothing, 0, 0)
        NoteList(nIDX).State = NoteState.Close
        setNoteSave()
        Close()
    End Sub
#End Region

#Region " Text "
    Private Sub txtText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.Click
        timScheduleEffect.Stop()
        TextSelectionPosition = txtText.SelectionStart
    End Sub

    ''' <summary>
    ''' A double-click on a note in view mode starts editing, unless the note is read-only.
    ''' </summary>
    Private Sub txtText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.DoubleClick
        If txtText.ReadOnly And Not NoteList(nIDX).NoteReadOnly Then setNoteEditMode()
    End Sub

    Private Sub txtText_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtText.DragEnter
        If Not txtText.ReadOnly And (e.Data.GetDataPresent(DataFormats.Text) Or e.Data.GetDataPresent(DataFormats.Rtf)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Escape ends editing (view mode); F3 finds the last searched text again.
    ''' </summary>
    Private Sub txtText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        If e.KeyCode = Keys.Escape Then
            setNoteViewMode()
            setNoteSave()
        ElseIf e.KeyCode = Keys.F3 And SearchText <> "" Then
            txtText.Search(SearchText)
        End If
    End Sub

    Private Sub txtText_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtText.LinkClicked
        Try
            Process.Start(e.LinkText)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub txtText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.LostFocus
        setNoteSave()
    End Sub
#End Region

#Region " Edit menu "
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndo.Click, mnuUndo2.Click
        txtText.Undo()
    End Sub

    Private Sub mnuRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRedo.Click, mnuRedo2.Click
        txtText.Redo()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click, mnuCut2.Click
        txtText.Cut()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click, mnuCopy2.Click
        txtText.Copy()
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click, mnuPaste2.Click
        txtText.Paste()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, mnuDelete2.Click
        txtText.SelectedText = ""
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click, mnuSelectAll2.Click
        txtText.SelectAll()
    End Sub

    Private Sub mnuTextStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextStyle.Click, mnuTextStyle2.Click
        FontDialog.Font = txtText.SelectionFont
        FontDialog.Color = txtText.SelectionColor
        If FontDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            txtText.SelectionFont = FontDialog.Font
            txtText.SelectionColor = FontDialog.Color
        Catch ex As Exception
            MsgBox(gtLanguage.Msgbox.FontStyleSetingError, vbExclamation)
        End Try
    End Sub

    Private Sub mnuTextBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextBackColor.Click, mnuTextBackColor2.Click
        ColorDialog.Color = txtText.SelectionBackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then txtText.SelectionBackColor = ColorDialog.Color
    End Sub

    Private Sub mnuLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLeft.Click, mnuLeft2.Click
        txtText.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub mnuCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCenter.Click, mnuCenter2.Click
        txtText.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub mnuRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRight.Click, mnuRight2.Click
        txtText.SelectionAlignment = HorizontalAlignment.Right
    End Sub
#End Region

#Region " Bullets "
    ' Setting BulletType or BulletStyle marks the selected lines with it (RichTextBoxEx).
    Private Sub mnuBulletNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletNormal.Click, mnuBulletNormal2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.Bullets
    End Sub

    Private Sub mnuBulletNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletNumber.Click, mnuBulletNumber2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.Number
    End Sub

    Private Sub mnuBulletLowerAlphabets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletLowerAlphabets.Click, mnuBulletLowerAlphabets2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.LowerAlphabets
    End Sub

    Private Sub mnuBulletUpperAlphabets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletUpperAlphabets.Click, mnuBulletUpperAlphabets2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.UpperAlphabets
    End Sub

    Private Sub mnuBulletLowerRomans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletLowerRomans.Click, mnuBulletLowerRomans2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.LowerRomans
    End Sub

    Private Sub mnuBulletUpperRomans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletUpperRomans.Click, mnuBulletUpperRomans2.Click
        txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.UpperRomans
    End Sub

    Private Sub mnuBulletStyleNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletStyleNormal.Click, mnuBulletStyleNormal2.Click
        txtText.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.Normal
    End Sub

    Private Sub mnuBulletStyleRightPeriod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletStyleRightPeriod.Click, mnuBulletStyleRightPeriod2.Click
        txtText.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.RightPeriod
    End Sub

    Private Sub mnuBulletStyleRightBrackets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletStyleRightBrackets.Click, mnuBulletStyleRightBrackets2.Click
        txtText.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.RightBrackets
    End Sub

    Private Sub mnuBulletStyleDoubleBrackets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletStyleDoubleBrackets.Click, mnuBulletStyleDoubleBrackets2.Click
        txtText.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.DoubleBrackets
    End Sub

    Private Sub mnuBulletDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBulletDelete.Click, mnuBulletDelete2.Click
        txtText.SelectionBullet = False
    End Sub
#End Region

#Region " Print "
    Private Sub mnuNotePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNotePrint.Click, mnuNotePrint2.Click
        PrintDocument.DocumentName = Text
        Try
            If PrintDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then PrintDocument.Print()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuNotePrintReview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNotePrintReview.Click, mnuNotePrintReview2.Click
        PrintDocument.DocumentName = Text
        PrintPreviewDialog.TopMost = TopMost
        Try
            PrintPreviewDialog.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub mnuNotePrintPageSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNotePrintPageSet.Click, mnuNotePrintPageSet2.Click
        Try
            PageSetupDialog.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub
#End Region

End Class
