' Handles the picker controls of the configuration form: auto-colour entries, a note icon image,
' the data folder, the subject and text fonts, and the language credit line. Each auto-colour
' entry is stored in three parallel arrays (background, text and subject colour) and shown in a
' matching dgvColor row. Adding and editing therefore have to update all four together. The colour
' pickers copAutoBackColor, copAutoTextColor and copAutoSubjectColor feed both the add and the
' edit handler. The font buttons keep the chosen face name in their own Text, and later calls read
' it back from there.
#Region "Imports"

Imports System.Drawing.Imaging

#End Region

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Field"


#End Region

#Region "자동색상관리"

    Private Sub btnAutoColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoColorAdd.Click


        ' Using the current length as the new upper bound grows each array by exactly one. With
        ' three entries (indices 0 to 2) the index is 3, and ReDim Preserve makes the length 4
        ' while keeping the old colours.
        AutoColorIDX = AutoColorBackSet.Length


        ' All three arrays are resized to the same bound so that one index stays valid in each of
        ' them; the edit handler reads them by a shared index.
        ReDim Preserve AutoColorBackSet(AutoColorIDX)
        ReDim Preserve AutoColorTextSet(AutoColorIDX)
        ReDim Preserve AutoColorSubjectSet(AutoColorIDX)

        AutoColorBackSet(AutoColorIDX) = copAutoBackColor.Color
        AutoColorTextSet(AutoColorIDX) = copAutoTextColor.Color
        AutoColorSubjectSet(AutoColorIDX) = copAutoSubjectColor.Color

        ' The grid gains a row in step with the arrays, so the new row index equals AutoColorIDX
        ' as long as grid rows and array entries have the same count.
        dgvColor.RowCount = dgvColor.RowCount + 1

        ' Every cell gets the background colour. Columns 1 and 2 then get the subject and text
        ' colours as fore colour, plus a localised sample caption, so each row previews how a note
        ' would look.
        dgvColor(0, dgvColor.RowCount - 1).Style.BackColor = copAutoBackColor.Color 'BackColor
        dgvColor(1, dgvColor.RowCount - 1).Style.BackColor = copAutoBackColor.Color 'BackColor
        dgvColor(2, dgvColor.RowCount - 1).Style.BackColor = copAutoBackColor.Color 'BackColor

        dgvColor(1, dgvColor.RowCount - 1).Style.ForeColor = copAutoSubjectColor.Color 'SubjectColor
        dgvColor(2, dgvColor.RowCount - 1).Style.ForeColor = copAutoTextColor.Color 'textColor

        dgvColor(1, dgvColor.RowCount - 1).Value = gtLanguage.ConfigForm.labSubjectColor 'SubjectColor 의 글자
        dgvColor(2, dgvColor.RowCount - 1).Value = gtLanguage.ConfigForm.labTextColor 'textColor 의 글자

        ' Selecting the sample cell of the new row marks the entry just added.
        dgvColor(2, dgvColor.RowCount - 1).Selected = True


    End Sub


    Private Sub btnAutoColorEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoColorEdit.Click

        Dim idx As Integer

        ' The selected grid row index is used directly as the array index, so this relies on rows
        ' and arrays being in the same order. A negative value means nothing is selected, and
        ' nothing changes.
        idx = getDGVSelectItem()

        If idx > -1 Then

            AutoColorBackSet(idx) = copAutoBackColor.Color
            AutoColorTextSet(idx) = copAutoTextColor.Color
            AutoColorSubjectSet(idx) = copAutoSubjectColor.Color

            ' Only the colours are refreshed; the captions written when the row was added stay as
            ' they are.
            dgvColor(0, idx).Style.BackColor = copAutoBackColor.Color 'BackColor
            dgvColor(1, idx).Style.BackColor = copAutoBackColor.Color 'BackColor
            dgvColor(2, idx).Style.BackColor = copAutoBackColor.Color 'BackColor

            dgvColor(1, idx).Style.ForeColor = copAutoSubjectColor.Color 'SubjectColor
            dgvColor(2, idx).Style.ForeColor = copAutoTextColor.Color 'textColor

        End If
    End Sub

#End Region

    Private Sub btnNoteIConFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteIConFind.Click

        Dim ImageFilename As String

        OpenFileDialog.Filter = gtLanguage.ConfigForm.OpenICONFileDialogFilter
        OpenFileDialog.Title = gtLanguage.ConfigForm.OpenICONFileDialogTitle
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ImageFilename = OpenFileDialog.FileName
                ' Image.FromFile throws on an unreadable or non-image file, which sends control to
                ' the Catch.
                picNoteICon.Image = Image.FromFile(ImageFilename)

                picNoteICon.Visible = True

            Catch ex As Exception

                ' The delete handler is reused to clear and hide the picture box before the user
                ' is told the image could not be loaded.
                btnNoteIConDelete_Click(sender, e)
                MsgBox(gtLanguage.Msgbox.ImageFileError, _
                    MsgBoxStyle.Information)

            End Try
        End If

    End Sub

    Private Sub btnNoteIConDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteIConDelete.Click

        picNoteICon.Image = Nothing
        picNoteICon.Image = Nothing
        picNoteICon.Visible = False

    End Sub

    Private Sub chkWindowsUserPathUse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWindowsUserPathUse.CheckedChanged
        ' Choosing the Windows user path disables the custom path box and its browse button;
        ' clearing it enables them again.
        If chkWindowsUserPathUse.Checked Then
            txtDataPath.Enabled = False
            btnFind.Enabled = False
        Else
            txtDataPath.Enabled = True
            btnFind.Enabled = True
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        Try
            ' Starting the dialog at the typed path is best effort: any exception from the
            ' assignment is ignored, and the dialog opens at its own default.
            FolderBrowserDialog.SelectedPath = txtDataPath.Text
        Catch ex As Exception

        End Try

        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDataPath.Text = FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub btnSubjectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubjectFont.Click
        ' The dialog starts from the face name held in the button's Text at size 10, with the GDI
        ' character set byte parsed from the form's AccessibleDescription. After a choice only the
        ' name is kept, and the subject label and box show it at size 12.
        FontDialog.Font = New Font(Me.btnSubjectFont.Text, 10, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CByte(Me.AccessibleDescription))
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnSubjectFont.Text = FontDialog.Font.Name
            Me.labSubject.Font = New Font(Me.btnSubjectFont.Text, 12, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CByte(Me.AccessibleDescription))
            Me.txtSubject.Font = New Font(Me.btnSubjectFont.Text, 12, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CByte(Me.AccessibleDescription))
        End If
    End Sub

    Private Sub btnTextFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextFont.Click

        ' The dialog opens with the current face and the size typed in cobTextSize. The chosen
        ' size is written back to that box, and the text box preview uses it plus 3, rounded by
        ' CInt: a chosen size of 9 shows at 12.
        FontDialog.Font = New Font(Me.btnTextFont.Text, CSng(cobTextSize.Text), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CByte(Me.AccessibleDescription))
        If FontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.btnTextFont.Text = FontDialog.Font.Name
            cobTextSize.Text = FontDialog.Font.Size

            Me.txtText.Font = New Font(Me.btnTextFont.Text, CInt(Me.cobTextSize.Text) + 3, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CByte(0))
        End If

    End Sub

    Private Sub cobLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobLanguage.SelectedIndexChanged

        lnkLanguage.Text = "Version " & LanguageFiles(cobLanguage.SelectedIndex, 2) & " / Copyright " & _
            LanguageFiles(cobLanguage.SelectedIndex, 4) & " By " & LanguageFiles(cobLanguage.SelectedIndex, 3)

    End Sub

    Private Sub btnSignup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignup.Click
        ' The sign-up form is shown modally, so this handler returns only after it closes.
        frmSignup.ShowDialog()
    End Sub

End Class
