''' <summary>
''' Edits the settings of one entry of the shared NoteList, chosen by nIDX, which must be set before
''' the form loads. Load copies the entry into the controls through NoteBasicSet, and most control
''' events then preview their change on the entry's live window (_NoteForm) whenever the entry's
''' State is not Close. OK writes the controls back into the entry and reapplies them to the window.
''' It then saves the entry as XML to a .dat file named by its IDX, recomputes NoteAutoHidden over
''' every note to install or remove the mouse hook, and calls ProcessSend. Cancel, and any other way
''' of closing while frmClose is False, reapplies the stored entry values to the window, which
''' undoes the previews. frmLoadOn keeps the color pickers from touching the window while Load is
''' filling the controls.
''' </summary>
Public Class frmNoteSet

    ''' <summary>
    ''' Index into NoteList for the edited entry; every handler reads NoteList(nIDX), so it must be
    ''' valid before Load runs.
    ''' </summary>
    Public nIDX As Long
    ''' <summary>
    ''' Set to True by OK and Cancel just before they close the form, so FormClosing does not run
    ''' Cancel a second time.
    ''' </summary>
    Public frmClose As Boolean = False
    ''' <summary>
    ''' False while Load fills the controls; the two ColorChanged handlers skip their preview until
    ''' it is True.
    ''' </summary>
    Public frmLoadOn As Boolean = False

    ''' <summary>
    ''' Closing any other way than OK or Cancel counts as Cancel. Cancel calls Me.Close again, which
    ''' re-enters here, but frmClose is True by then, so it does not recurse.
    ''' </summary>
    Private Sub frmNoteSet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If frmClose = False Then btnCancle_Click(sender, e)
    End Sub

    ''' <summary>
    ''' If anything throws while filling the controls, for example an nIDX outside NoteList, the
    ''' message is shown and the form closes through FormClosing, and therefore through Cancel.
    ''' </summary>
    Private Sub frmNoteSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Reset first so that ColorChanged events raised while NoteBasicSet assigns the picker
            ' colors are ignored.
            frmLoadOn = False
            Me.Text = "[" & NoteList(nIDX).Subject & "] Config"

            NoteBasicSet()
            txtInformation.Text = getNoteInformation(nIDX)
            txtSubject.Focus()
            ' Selecting the second tab and then the first shows each page once, so its controls
            ' are created before the user sees the form; the form ends on the first tab.
            tabNoteSet.SelectedIndex = 1 : tabNoteSet.SelectedIndex = 0
            ' From here on, picker changes are previewed on the note window.
            frmLoadOn = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Me.Close()
        End Try
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

#Region "노트기본설정"
    ''' <summary>
    ''' Copies every stored setting of the entry into the controls and reads only NoteList and
    ''' configuration; it writes nothing back to the entry.
    ''' </summary>
    Private Sub NoteBasicSet()

        txtSubject.Text = NoteList(nIDX).Subject
        ' A size of 12 in GraphicsUnit.World with charset 0 is the same font construction used for
        ' the window's subject label in Cancel, OK and btnSubjectFont_Click.
        txtSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0)

        ' The three localized items stand for center, right and left. A stored MiddleCenter
        ' selects item 0 and MiddleRight selects item 1. Any other alignment, such as TopLeft,
        ' selects item 2, which OK saves back as MiddleLeft.
        cobSubjectAlign.Items.Clear()
        cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(0))
        cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(1))
        cobSubjectAlign.Items.Add(gtLanguage.ConfigForm.SubjectAlign_Item(2))
        If NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleCenter Then
            cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0)
        ElseIf NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleRight Then
            cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1)
        Else
            cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(2)
        End If

        btnSubjectFont.Text = NoteList(nIDX).SubjectFont
        ' An empty string means the note has no icon. Otherwise the stored text is turned into an
        ' image by Text2Bitmap, and OK turns it back with Bitmap2Text.
        If NoteList(nIDX).NoteICon <> "" Then
            picNoteICon.Image = Text2Bitmap(NoteList(nIDX).NoteICon)
        Else
            picNoteICon.Image = Nothing
        End If

        cupSubjectColor.Color = NoteList(nIDX).SubjectColor

        '백그라운드이미지
        txtBackImage.Text = NoteList(nIDX).BackImage
        ' SelectedIndex is taken straight from the stored layout, so the item order must match
        ' ImageLayout values 0 to 3 (None, Tile, Center, Stretch). A stored value outside 0 to 3
        ' makes SelectedIndex throw, and Load's Catch then closes the form.
        cobBackImageLayout.Items.Clear()
        cobBackImageLayout.Items.Add(gtLanguage.ConfigForm.BackgroundImageLayout_Item(0))
        cobBackImageLayout.Items.Add(gtLanguage.ConfigForm.BackgroundImageLayout_Item(1))
        cobBackImageLayout.Items.Add(gtLanguage.ConfigForm.BackgroundImageLayout_Item(2))
        cobBackImageLayout.Items.Add(gtLanguage.ConfigForm.BackgroundImageLayout_Item(3))
        cobBackImageLayout.SelectedIndex = NoteList(nIDX).BackImageLayout

        chkWordWrap.Checked = NoteList(nIDX).WordWrap
        chkSubjectBarShow.Checked = NoteList(nIDX).SubjectBarShow
        chkTaskBarShow.Checked = NoteList(nIDX).TaskBarShow
        chkNoteScrollBarShow.Checked = NoteList(nIDX).ScrollBarShow
        chkTextFromSubject.Checked = NoteList(nIDX).TextFromSubject
        chkBackTransparency.Checked = NoteList(nIDX).BackTransparency
        chkShortcutKey.Checked = NoteList(nIDX).ShortcutKey
        ' The shortcut grid is enabled only while its checkbox is checked;
        ' chkShortcutKey_CheckedChanged keeps this rule afterwards.
        grdShortcutKey.Enabled = chkShortcutKey.Checked
        chkAutoHidden.Checked = NoteList(nIDX).AutoHidden
        chkNoteAlt.Checked = NoteList(nIDX).NoteShowSK.Alt
        chkNoteCtrl.Checked = NoteList(nIDX).NoteShowSK.Ctrl
        chkNoteShift.Checked = NoteList(nIDX).NoteShowSK.Shift
        cobNoteKey.Text = NoteList(nIDX).NoteShowSK.Key

        txtGroupKey.Text = NoteList(nIDX).Group
        btnGroup.Text = getGroupName(NoteList(nIDX).Group)

        ' Levels are offered as the text "0" to "10"; OK parses the text with CInt and falls back
        ' to 0.
        cobLevel.Items.Clear()
        For Idx As Integer = 0 To 10
            cobLevel.Items.Add(Idx.ToString)
        Next
        cobLevel.Text = NoteList(nIDX).Level

        cupColor.Color = NoteList(nIDX).Color
        ' Opacity is stored as a fraction and the track bar works in percent, so 0.85 becomes 85
        ' and the label shows 100 - 85 = "15%".
        trbOpacity.Value = NoteList(nIDX).Opacity * 100
        labPes.Text = (100 - trbOpacity.Value) & "%"

        ' The opacity slider and its label are enabled only when OSSet is True.
        trbOpacity.Enabled = OSSet : labOpacity.Enabled = OSSet

        ' Background image controls are usable only while the configuration enables background
        ' images.
        txtBackImage.Enabled = DalnenixConfig.UseBackgroundImage
        cobBackImageLayout.Enabled = DalnenixConfig.UseBackgroundImage
        btnBackImage.Enabled = DalnenixConfig.UseBackgroundImage

        ' The button image shows whether the entry currently has a password.
        If NoteList(nIDX).Password <> "" Then
            btnPasswordSet.Image = My.Resources.sPassLock
        Else
            btnPasswordSet.Image = My.Resources.sPassUnLock
        End If
    End Sub
#End Region

#Region "Basic"

    ''' <summary>
    ''' Previews opacity on the window only, for example 40 becomes 0.4; the entry keeps its old
    ''' Opacity until OK.
    ''' </summary>
    Private Sub trbOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbOpacity.Scroll
        If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.OpacityEx = trbOpacity.Value / 100

        ' The label shows the remainder of 100, matching the value set in NoteBasicSet.
        labPes.Text = (100 - trbOpacity.Value) & "%"
    End Sub

    ''' <summary>
    ''' Undoes the previews by reapplying the entry's stored values to the live window. The entry
    ''' itself is not changed here, so a password already stored by btnPasswordSet_Click stays.
    ''' </summary>
    Private Sub btnCancle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' Set before Me.Close below so that FormClosing does not call this method again.
        frmClose = True

        ' A note in Close state has no window to restore, so only the sound stop, reload and close
        ' below run.
        If NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.Text = NoteList(nIDX).Subject
            NoteList(nIDX)._NoteForm.labSubject.TextAlign = NoteList(nIDX).SubjectAlign
            NoteList(nIDX)._NoteForm.labSubject.Text = NoteList(nIDX)._NoteForm.Text
            NoteList(nIDX)._NoteForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
            NoteList(nIDX)._NoteForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0, False)
            NoteList(nIDX)._NoteForm.picNoteICon.Image = Text2Bitmap(NoteList(nIDX).NoteICon)

            '백그라운드이미지
            If NoteList(nIDX).BackImage <> "" Then
                NoteList(nIDX)._NoteForm.BackgroundImage = Image.FromFile(NoteList(nIDX).BackImage)
            Else
                NoteList(nIDX)._NoteForm.BackgroundImage = Nothing
            End If

            If NoteList(nIDX).NoteICon <> "" Then
                NoteList(nIDX)._NoteForm.picNoteICon.Visible = True
                NoteList(nIDX)._NoteForm.picNoteICon.Image = Text2Bitmap(NoteList(nIDX).NoteICon)
            Else
                NoteList(nIDX)._NoteForm.picNoteICon.Visible = False
                NoteList(nIDX)._NoteForm.picNoteICon.Image = Nothing
            End If


            NoteList(nIDX)._NoteForm.OpacityEx = NoteList(nIDX).Opacity

            NoteList(nIDX)._NoteForm.BackColor = NoteList(nIDX).Color
            NoteList(nIDX)._NoteForm.txtText.BackColor = NoteList(nIDX).Color
            NoteList(nIDX)._NoteForm.txtText.WordWrap = NoteList(nIDX).WordWrap

            ' C is never assigned, so it holds the default Color value; assigning it to
            ' TransparencyKey turns the transparent color off.
            Dim C As Color

            If NoteList(nIDX).BackImage <> "" Then
                ' Keeps the image currently shown, such as the copy loaded above, so it can be
                ' disposed once the new one is in place.
                Dim OldImage As Image = NoteList(nIDX)._NoteForm.BackgroundImage
                NoteList(nIDX)._NoteForm.BackgroundImage = Image.FromFile(NoteList(nIDX).BackImage)
                If OldImage IsNot Nothing Then OldImage.Dispose()
                NoteList(nIDX)._NoteForm.BackgroundImageLayout = NoteList(nIDX).BackImageLayout
            Else
                NoteList(nIDX)._NoteForm.BackgroundImage = Nothing
            End If
            If NoteList(nIDX).BackTransparency Then
                ' Making the back color the transparency key turns every area painted in that
                ' color transparent, so it must follow the BackColor assignment above.
                NoteList(nIDX)._NoteForm.TransparencyKey = NoteList(nIDX)._NoteForm.BackColor
            Else
                NoteList(nIDX)._NoteForm.TransparencyKey = C
            End If
            NoteList(nIDX)._NoteForm.Refresh()

            ' The subject bar and the text box menu are switched only in Edit state. With the bar
            ' hidden, the text is read-only and the cmuNote menu is used; with it shown, cmuEdit
            ' is used and read-only follows NoteReadOnly.
            If NoteList(nIDX).State = Note_State.Edit Then
                NoteList(nIDX)._NoteForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
                If NoteList(nIDX).SubjectBarShow = True Then
                    NoteList(nIDX)._NoteForm.txtText.ContextMenuStrip = NoteList(nIDX)._NoteForm.cmuEdit
                    NoteList(nIDX)._NoteForm.txtText.ReadOnly = NoteList(nIDX).NoteReadOnly
                Else
                    NoteList(nIDX)._NoteForm.txtText.ContextMenuStrip = NoteList(nIDX)._NoteForm.cmuNote
                    NoteList(nIDX)._NoteForm.txtText.ReadOnly = True
                End If
            End If

            NoteList(nIDX)._NoteForm.ShowInTaskbar = NoteList(nIDX).TaskBarShow

            If NoteList(nIDX).ScrollBarShow = True Then
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
            Else
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
            End If
        End If

        ' Stops any sound started through My.Computer.Audio.
        My.Computer.Audio.Stop()

        frmStart.NoteReload(nIDX)
        ' MsgBoxResult.No and DialogResult.No share the value 7, so the dialog reports No to its
        ' caller.
        Me.DialogResult = MsgBoxResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits the dialog: it copies the controls into the entry, applies them to the live window,
    ''' saves the entry, updates the auto-hide hook and closes.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        frmClose = True

        ' No icon is stored as "". The window's icon is hidden only when the window is open, not
        ' password locked, and transparency is off; with transparency, btnNoteIConDelete_Click has
        ' already put a default icon there.
        If picNoteICon.Image Is Nothing Then
            If NoteList(nIDX).State <> Note_State.Close And NoteList(nIDX).State <> Note_State.Password And chkBackTransparency.Checked = False Then
                NoteList(nIDX)._NoteForm.picNoteICon.Visible = False
            End If

            NoteList(nIDX).NoteICon = ""
        Else
            ' The chosen image is stored as text and shown on the window when it is open.
            NoteList(nIDX).NoteICon = Bitmap2Text(picNoteICon.Image)

            If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.picNoteICon.Image = picNoteICon.Image
            If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.picNoteICon.Visible = True
        End If


        ' Same three-way mapping as in NoteBasicSet: item 0 is MiddleCenter, item 1 is
        ' MiddleRight, and any other text is MiddleLeft.
        If cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0) Then
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleCenter
        ElseIf cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1) Then
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleRight
        Else
            NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleLeft
        End If


        NoteList(nIDX).SubjectColor = cupSubjectColor.Color

        ' "7" is saved as 7; empty or non-numeric text makes CInt throw, and the level becomes 0.
        Try
            NoteList(nIDX).Level = CInt(cobLevel.Text)
        Catch ex As Exception
            NoteList(nIDX).Level = 0
        End Try

        NoteList(nIDX).Subject = txtSubject.Text
        NoteList(nIDX).SubjectFont = btnSubjectFont.Text
        NoteList(nIDX).Group = txtGroupKey.Text

        NoteList(nIDX).Color = cupColor.Color
        '백그라운드이미지
        NoteList(nIDX).BackImage = txtBackImage.Text
        NoteList(nIDX).BackImageLayout = cobBackImageLayout.SelectedIndex

        NoteList(nIDX).BackTransparency = chkBackTransparency.Checked

        ' The track bar value in percent becomes a fraction, so 85 is stored as 0.85.
        NoteList(nIDX).Opacity = trbOpacity.Value / 100
        NoteList(nIDX).WordWrap = chkWordWrap.Checked
        NoteList(nIDX).SubjectBarShow = chkSubjectBarShow.Checked
        NoteList(nIDX).TaskBarShow = chkTaskBarShow.Checked
        NoteList(nIDX).ScrollBarShow = chkNoteScrollBarShow.Checked
        NoteList(nIDX).TextFromSubject = chkTextFromSubject.Checked
        NoteList(nIDX).AutoHidden = chkAutoHidden.Checked

        NoteList(nIDX).ShortcutKey = chkShortcutKey.Checked

        NoteList(nIDX).NoteShowSK.Alt = chkNoteAlt.Checked
        NoteList(nIDX).NoteShowSK.Ctrl = chkNoteCtrl.Checked
        NoteList(nIDX).NoteShowSK.Shift = chkNoteShift.Checked
        NoteList(nIDX).NoteShowSK.Key = cobNoteKey.Text

        ' Applies the saved values to the open window; a note in Close state only gets its file
        ' saved below.
        If NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.Text = NoteList(nIDX).Subject
            ' The empty-icon case was already handled above.
            If NoteList(nIDX).NoteICon <> "" Then NoteList(nIDX)._NoteForm.picNoteICon.Image = Text2Bitmap(NoteList(nIDX).NoteICon)
            NoteList(nIDX)._NoteForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, 0, False)
            NoteList(nIDX)._NoteForm.labSubject.TextAlign = NoteList(nIDX).SubjectAlign
            NoteList(nIDX)._NoteForm.labSubject.Text = NoteList(nIDX).Subject
            NoteList(nIDX)._NoteForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor

            ' Same Edit-only rule for the subject bar and the menu as in Cancel.
            If NoteList(nIDX).State = Note_State.Edit Then
                NoteList(nIDX)._NoteForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
                If NoteList(nIDX).SubjectBarShow = True Then
                    NoteList(nIDX)._NoteForm.txtText.ContextMenuStrip = NoteList(nIDX)._NoteForm.cmuEdit
                    NoteList(nIDX)._NoteForm.txtText.ReadOnly = NoteList(nIDX).NoteReadOnly
                Else
                    NoteList(nIDX)._NoteForm.txtText.ContextMenuStrip = NoteList(nIDX)._NoteForm.cmuNote
                    NoteList(nIDX)._NoteForm.txtText.ReadOnly = True
                End If
            End If

            '백그라운드이미지
            If NoteList(nIDX).BackImage <> "" Then
                NoteList(nIDX)._NoteForm.BackgroundImage = Image.FromFile(NoteList(nIDX).BackImage)
                NoteList(nIDX)._NoteForm.BackgroundImageLayout = NoteList(nIDX).BackImageLayout
            Else
                NoteList(nIDX)._NoteForm.BackgroundImage = Nothing
            End If


            ' If the window rejects the color or the opacity, the message is shown and the method
            ' returns before the file save and the close below, with the entry fields above
            ' already updated.
            Try
                NoteList(nIDX)._NoteForm.BackColor = NoteList(nIDX).Color
                NoteList(nIDX)._NoteForm.txtText.BackColor = NoteList(nIDX).Color
                NoteList(nIDX)._NoteForm.OpacityEx = NoteList(nIDX).Opacity
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

            NoteList(nIDX)._NoteForm.txtText.WordWrap = NoteList(nIDX).WordWrap

            If NoteList(nIDX).ScrollBarShow = True Then
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
            Else
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
            End If

            ' With TextFromSubject on, the label shows getTopText of the note text instead of the
            ' Subject set above.
            If NoteList(nIDX).TextFromSubject Then NoteList(nIDX)._NoteForm.labSubject.Text = getTopText(NoteList(nIDX)._NoteForm.txtText.Text)
            ' _Form is made visible unless the note auto-hides.
            If NoteList(nIDX).AutoHidden = False Then NoteList(nIDX)._Form.Visible = True
        End If
        ' Saved as ProgramDataPath\<IDX>.dat, so IDX 12 goes to "...\12.dat"; this runs for every
        ' state, including Close.
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat", NoteToXML(nIDX))

        ' Recomputed over all notes: True as soon as one note whose State is greater than Close
        ' has AutoHidden set. The mouse hook is installed only in that case and removed otherwise.
        NoteAutoHidden = False
        For I As Integer = 0 To NoteList.Length - 1
            If NoteList(I).State > Note_State.Close And NoteList(I).AutoHidden Then
                NoteAutoHidden = True : Exit For
            End If
        Next

        If NoteAutoHidden Then wMouseHook.InstallHook() Else wMouseHook.RemoveHook()

        ' Passes "DalneNix_Management", code 21 and this note's IDX to ProcessSend.
        ProcessSend("DalneNix_Management", 21, NoteList(nIDX).IDX)
        My.Computer.Audio.Stop()
        ' MsgBoxResult.Ok and DialogResult.OK share the value 1.
        DialogResult = MsgBoxResult.Ok
        Close()
    End Sub

    Private Sub txtSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubject.KeyDown
        ' Pressing Enter in the subject box acts as OK.
        If e.KeyCode = Keys.Enter Then btnOk_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Previews the subject on the window's label. It also runs when NoteBasicSet assigns the
    ''' stored subject during Load, because it does not check frmLoadOn.
    ''' </summary>
    Private Sub txtSubject_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.TextChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.labSubject.Text = txtSubject.Text
        End If
    End Sub
#End Region

#Region "그룹 / PictureBox / ColorDialog"
    ''' <summary>
    ''' Hands the group button and the key box to dlgGroupSelect; OK reads the group key from
    ''' txtGroupKey. TopMost is copied so the dialog is not hidden behind this form.
    ''' </summary>
    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        dlgGroupSelect.pGroup = btnGroup
        dlgGroupSelect.pGroupKey = txtGroupKey
        dlgGroupSelect.TopMost = TopMost
        dlgGroupSelect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Previews the note color on the form and its text box. If the window rejects the color, both
    ''' go back to the stored Color and a localized message is shown.
    ''' </summary>
    Private Sub cpuColor_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cupColor.ColorChanged
        If frmLoadOn = True And NoteList(nIDX).State <> Note_State.Close Then
            Try
                NoteList(nIDX)._NoteForm.BackColor = cupColor.Color
                NoteList(nIDX)._NoteForm.txtText.BackColor = cupColor.Color
            Catch ex As Exception
                NoteList(nIDX)._NoteForm.BackColor = NoteList(nIDX).Color
                NoteList(nIDX)._NoteForm.txtText.BackColor = NoteList(nIDX).Color
                MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Previews the subject color; if it is rejected, the label goes back to the stored
    ''' SubjectColor and the message is shown.
    ''' </summary>
    Private Sub cpuSubjectColor_ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cupSubjectColor.ColorChanged
        Try
            If frmLoadOn = True And NoteList(nIDX).State <> Note_State.Close Then
                NoteList(nIDX)._NoteForm.labSubject.ForeColor = cupSubjectColor.Color
            End If
        Catch ex As Exception
            NoteList(nIDX)._NoteForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
            MsgBox(gtLanguage.Msgbox.ColorSelectError, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

#Region "체크박스 프로퍼티 변경"
    ''' <summary>
    ''' Previews word wrap on the note text box.
    ''' </summary>
    Private Sub chkWordWrap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWordWrap.CheckedChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.txtText.WordWrap = chkWordWrap.Checked
        End If
    End Sub

    Private Sub chkSubjectBarShow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSubjectBarShow.CheckedChanged
        ' The subject bar is previewed only in Edit state.
        If NoteList(nIDX).State = Note_State.Edit And NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.panSubject.Visible = chkSubjectBarShow.Checked
        End If
    End Sub

    ''' <summary>
    ''' Previews scroll bars: both bars when checked, none otherwise.
    ''' </summary>
    Private Sub chkNoteScrollBarShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteScrollBarShow.CheckedChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            If chkNoteScrollBarShow.Checked = True Then
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
            Else
                NoteList(nIDX)._NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checked, it fills the subject box with getTopText of the note text; unchecked, it puts back
    ''' the window label's current text. The subject box's own TextChanged handler then previews it
    ''' on the label.
    ''' </summary>
    Private Sub chkTextFromSubject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkTextFromSubject.Checked = True Then
            If NoteList(nIDX).State <> Note_State.Close Then txtSubject.Text = getTopText(NoteList(nIDX)._NoteForm.txtText.Text)
        Else
            If NoteList(nIDX).State <> Note_State.Close Then txtSubject.Text = NoteList(nIDX)._NoteForm.labSubject.Text
        End If
    End Sub

    ''' <summary>
    ''' ShowInTaskbar is changed while the window is hidden, and its height is saved and restored
    ''' around the change. Switching TopMost on and back to its old value brings this settings form
    ''' to the front again before it takes focus.
    ''' </summary>
    Private Sub chkTaskBarShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTaskBarShow.CheckedChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            Dim TMPMost As Boolean = TopMost
            Dim NoteHeight As Integer = NoteList(nIDX)._NoteForm.Height
            NoteList(nIDX)._NoteForm.Visible = False
            NoteList(nIDX)._NoteForm.ShowInTaskbar = chkTaskBarShow.Checked
            TopMost = True : TopMost = TMPMost
            NoteList(nIDX)._NoteForm.Height = NoteHeight
            NoteList(nIDX)._NoteForm.Visible = True
            Me.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Previews alignment with the same item-to-alignment mapping that OK uses.
    ''' </summary>
    Private Sub cobSubjectAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobSubjectAlign.SelectedIndexChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            If cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(0) Then
                NoteList(nIDX)._NoteForm.labSubject.TextAlign = ContentAlignment.MiddleCenter
            ElseIf cobSubjectAlign.Text = gtLanguage.ConfigForm.SubjectAlign_Item(1) Then
                NoteList(nIDX)._NoteForm.labSubject.TextAlign = ContentAlignment.MiddleRight
            Else
                NoteList(nIDX)._NoteForm.labSubject.TextAlign = ContentAlignment.MiddleLeft
            End If
        End If
    End Sub
#End Region

#Region " 파일복사 - FileCopy(...) "
    ''' <summary>
    ''' Copies FullFile into the folder ProgramDataPath\&lt;IDX&gt;\ and creates the folder when it
    ''' is missing. It returns False after showing a message if either step fails. File.Copy does
    ''' not overwrite, so a file of the same name already in the folder also gives False.
    ''' </summary>
    Private Function FileCopy(ByVal FullFile As String) As Boolean
        'PC파일정보
        Dim Fi As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(FullFile)
        '폴더정보
        Dim NewDir As String = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & "\"
        '디렉토리 체크 및 생성
        If System.IO.Directory.Exists(NewDir) = False Then
            Try
                System.IO.Directory.CreateDirectory(NewDir)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Return False
            End Try
        End If
        '파일복사
        Try
            System.IO.File.Copy(Fi.FullName, NewDir & Fi.Name)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "패스워드 설정 - btnPasswordSet_Click(...)"
    ''' <summary>
    ''' The password is stored in the entry right after the dialog, so it takes effect at once and
    ''' neither Cancel nor OK changes it. rtnStr is preset to the current password, so its value
    ''' after the dialog is what gets stored.
    ''' </summary>
    Private Sub btnPasswordSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasswordSet.Click
        frmPasswordSet.Password = NoteList(nIDX).Password
        frmPasswordSet.pForm = Me
        frmPasswordSet.pMode = "set"

        rtnStr = NoteList(nIDX).Password
        frmPasswordSet.TopMost = TopMost
        frmPasswordSet.ShowDialog()
        NoteList(nIDX).Password = rtnStr

        ' An open window shows its lock picture and loses its tooltips when a password is set;
        ' otherwise the lock picture is hidden.
        If NoteList(nIDX).Password <> "" And NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.picPassLock.Visible = True
            NoteList(nIDX)._NoteForm.ToolTip.RemoveAll()
        ElseIf NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.picPassLock.Visible = False
        End If
        txtSubject.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the information text for the entry.
    ''' </summary>
    Private Sub TabPage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtInformation.Text = getNoteInformation(nIDX)
    End Sub

    ''' <summary>
    ''' Loads the chosen file twice, one Image for this form and one for the window. If loading
    ''' fails, the delete handler clears both before the error is shown.
    ''' </summary>
    Private Sub btnNoteIConFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteIConFind.Click
        OpenFileDialog.Filter = gtLanguage.ConfigForm.OpenICONFileDialogFilter
        OpenFileDialog.Title = gtLanguage.ConfigForm.OpenICONFileDialogTitle
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                picNoteICon.Image = Image.FromFile(OpenFileDialog.FileName)
                If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.picNoteICon.Image = Image.FromFile(OpenFileDialog.FileName)
                If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.picNoteICon.Visible = True
            Catch ex As Exception
                btnNoteIConDelete_Click(sender, e)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears the icon here; the entry keeps its stored icon until OK saves "" for it. With
    ''' transparency on, the window shows the default resource icon, otherwise its icon is hidden.
    ''' </summary>
    Private Sub btnNoteIConDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteIConDelete.Click
        picNoteICon.Image = Nothing

        If NoteList(nIDX).State <> Note_State.Close Then
            If NoteList(nIDX).BackTransparency Then
                NoteList(nIDX)._NoteForm.picNoteICon.Image = My.Resources.NoteICon
                NoteList(nIDX)._NoteForm.picNoteICon.Visible = True
            Else
                NoteList(nIDX)._NoteForm.picNoteICon.Image = Nothing
                NoteList(nIDX)._NoteForm.picNoteICon.Visible = False
            End If
        End If
    End Sub

    Private Sub chkShortcutKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShortcutKey.CheckedChanged
        ' Keeps the rule set in NoteBasicSet: the grid is enabled only while shortcuts are on.
        grdShortcutKey.Enabled = chkShortcutKey.Checked
    End Sub

    ''' <summary>
    ''' Previews transparency; C holds the default Color value, which turns the transparency key
    ''' off.
    ''' </summary>
    Private Sub chkBackTransparency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackTransparency.CheckedChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            Dim C As Color
            If chkBackTransparency.Checked = True Then
                NoteList(nIDX)._NoteForm.TransparencyKey = NoteList(nIDX)._NoteForm.BackColor
            Else
                NoteList(nIDX)._NoteForm.TransparencyKey = C
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts with the current face at size 10, using CByte(Me.AccessibleDescription) as
    ''' its charset, so that text must convert to a byte or this throws. Only the chosen face name
    ''' is kept, and the window's label is previewed only in Edit state.
    ''' </summary>
    Private Sub btnSubjectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubjectFont.Click
        FontDialog.Font = New Font(btnSubjectFont.Text, 10, FontStyle.Regular, GraphicsUnit.World, CByte(Me.AccessibleDescription))
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnSubjectFont.Text = FontDialog.Font.Name
            If NoteList(nIDX).State = Note_State.Edit Then NoteList(nIDX)._NoteForm.labSubject.Font = New Font(btnSubjectFont.Text, 12, FontStyle.Regular, GraphicsUnit.World, 0)
            txtSubject.Font = New Font(btnSubjectFont.Text, 12, FontStyle.Regular, GraphicsUnit.World, 0)
        End If
    End Sub

    ''' <summary>
    ''' The chosen path goes into the text box, and OK stores it. A failed preview load only shows
    ''' the message, and the path stays in the box.
    ''' </summary>
    Private Sub btnBackImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackImage.Click
        OpenFileDialog.Filter = gtLanguage.NoteForm.FileInsertFilter
        OpenFileDialog.Title = "Image"
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtBackImage.Text = OpenFileDialog.FileName
            Try
                If NoteList(nIDX).State <> Note_State.Close Then NoteList(nIDX)._NoteForm.BackgroundImage = Image.FromFile(OpenFileDialog.FileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    Private Sub txtBackImage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBackImage.KeyDown
        ' Delete or Escape clears the path and the preview, but only while the note is not in
        ' Close state; otherwise the text is left as it is.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If NoteList(nIDX).State <> Note_State.Close Then
                NoteList(nIDX)._NoteForm.BackgroundImage = Nothing
                txtBackImage.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected index is used as the ImageLayout value, so 0 is None, 1 Tile, 2 Center and 3
    ''' Stretch.
    ''' </summary>
    Private Sub cobBackImageLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobBackImageLayout.SelectedIndexChanged
        If NoteList(nIDX).State <> Note_State.Close Then
            NoteList(nIDX)._NoteForm.BackgroundImageLayout = cobBackImageLayout.SelectedIndex
        End If
    End Sub

End Class
