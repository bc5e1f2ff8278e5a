''' <summary>
''' The note list shown inside pForm. The notes belong to the running client (DalneNix5.exe), so
''' opening, deleting and centring are asked of it through ProcessSend; NoteList here only
''' follows the new state for the list.
''' </summary>
Public Class frmNote

    Public pForm As frmManagement

    ''' <summary>
    ''' Returns the NoteList index of the first selected row, or -1 when nothing is selected.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        For i As Integer = 0 To lsvNote.Items.Count - 1
            If lsvNote.Items(i).Selected Then
                Return getNoteIndex(lsvNote.Items(i).Name)
            End If
        Next
        Return -1
    End Function

    Public Sub setStart()

        pForm.txtBottomMsg.Text = gtLanguage.ToolTip.NoteManager

        pForm.txtSearch.Visible = True
        pForm.linGroup.Visible = True
        pForm.cobSortType.Visible = False
        pForm.linSortType.Visible = False

        mnuOpen.Text = gtLanguage.ToolTip.Open
        mnuRedo.Text = gtLanguage.ToolTip.Redo
        mnuNoteDelete.Text = gtLanguage.ToolTip.Delete
        mnuMoveCenter.Text = gtLanguage.ToolTip.CenterMove
        mnuOpenCenter.Text = gtLanguage.ToolTip.CenterOpen

        setList()

    End Sub

    Public Sub setList()
        NoteRead()
        NoteListSet()
    End Sub

    ''' <summary>
    ''' Fills the list from NoteList with the same group key and search rules as the schedule view.
    ''' Each row Name holds the note IDX.
    ''' </summary>
    Private Sub NoteListSet()
        Dim idx As Integer = 0
        Dim sFind As String = ""
        Dim sState As String

        lsvNote.Items.Clear()
        lsvNote.Sorting = SortOrder.None
        For i As Integer = 0 To NoteList.Length - 1
            If pForm.txtSearch.Text <> "" Then
                sFind = NoteList(i).IDX & NoteList(i).Subject & NoteList(i).CreateUser
            End If

            If (NoteList(i).Group = pForm.txtViewGroupKey.Text Or pForm.txtViewGroupKey.Text = "") And _
            (Not pForm.txtViewGroupKey.Text = "" Or pForm.txtSearch.Text = "" Or InStr(sFind, pForm.txtSearch.Text) > 0) Then

                lsvNote.Items.Add(NoteList(i).Subject)
                lsvNote.Items(idx).Name = NoteList(i).IDX
                lsvNote.Items(idx).SubItems.Add(getGroupName(NoteList(i).Group))

                sState = ""
                Select Case NoteList(i).State
                    Case -1
                        sState = gtLanguage.NoteForm.NoteStage_Delete
                        lsvNote.Items(idx).ForeColor = Color.Red
                    Case 0
                        sState = gtLanguage.NoteForm.NoteStage_Close
                        lsvNote.Items(idx).ForeColor = Color.Black
                    Case 1
                        sState = gtLanguage.NoteForm.NoteStage_Open
                        lsvNote.Items(idx).ForeColor = Color.DarkBlue
                    Case 2
                        sState = gtLanguage.NoteForm.NoteStage_Bar
                        lsvNote.Items(idx).ForeColor = Color.DarkGreen
                    Case 3
                        sState = gtLanguage.NoteForm.NoteStage_ICon
                        lsvNote.Items(idx).ForeColor = Color.DarkMagenta
                End Select
                lsvNote.Items(idx).SubItems.Add(sState)
                lsvNote.Items(idx).SubItems.Add(Format(NoteList(i).CreateDate, gtLanguage.System.DateFormat))
                lsvNote.Items(idx).SubItems.Add(Format(NoteList(i).CreateDate, gtLanguage.System.TimeFormat))

                idx = idx + 1
            End If
        Next

        Me.Text = gtLanguage.ToolTip.NoteManager & " [ " & NoteList.Length & " ]"
    End Sub

    ''' <summary>
    ''' A new note is made by the client (code 10); Reload lists it.
    ''' </summary>
    Public Sub setAdd()
        ProcessSend("DalneNix5.exe", 10, "")
    End Sub

    ''' <summary>
    ''' Notes are edited by the client: code 13 opens its note settings.
    ''' </summary>
    Public Sub setEdit()
        Dim nIdx As Integer = SelectNodeIndex()
        If nIdx > -1 Then
            ProcessSend("DalneNix5.exe", 13, NoteList(nIdx).IDX)
        End If
    End Sub

    Public Sub setDelete()
        If lsvNote.SelectedItems.Count = 0 Then
            MsgBox(gtLanguage.Msgbox.DeleteNotNoteSelect, MsgBoxStyle.Information)
            Exit Sub
        ElseIf lsvNote.SelectedItems.Count > 1 Then
            If MsgBox(Format(lsvNote.SelectedItems.Count, gtLanguage.Msgbox.DeleteNotes), MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf MsgBox("[ " & NoteList(SelectNodeIndex()).Subject & " ] " & vbNewLine & vbNewLine & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' As in the group view: the client is told first, then the files here are removed and the
        ' row stays red with state -1, which Redo can bring back while the client still holds it.
        For Each lvItem As ListViewItem In lsvNote.SelectedItems
            Dim nIdx As Integer = getNoteIndex(lvItem.Name)
            ProcessSend("DalneNix5.exe", 14, NoteList(nIdx).IDX)
            NoteDelete(nIdx)
        Next
        NoteListSet()
    End Sub

    ''' <summary>
    ''' Writes the text (RTF) of each selected note to IDX.rtf in a chosen folder. Notes with a
    ''' password are not written; their count is shown.
    ''' </summary>
    Public Sub setSave()
        If lsvNote.SelectedItems.Count = 0 Then Exit Sub
        If FolderBrowserDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim nPass As Integer = 0
        For Each lvItem As ListViewItem In lsvNote.SelectedItems
            Dim nIdx As Integer = getNoteIndex(lvItem.Name)
            If NoteList(nIdx).Password = "" Then
                My.Computer.FileSystem.WriteAllText(FolderBrowserDialog.SelectedPath & "\" & NoteList(nIdx).IDX & ".rtf", NoteList(nIdx).Text, False)
            Else
                nPass = nPass + 1
            End If
        Next

        If nPass > 0 Then
            MsgBox(Format(nPass, gtLanguage.Msgbox.PassSetNoteNotSave), MsgBoxStyle.Information)
        Else
            MsgBox(gtLanguage.Msgbox.SaveOk, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Open and Redo: a closed or deleted note is shown by the client (code 12) with state 1, or 2
    ''' when it has a password; an open one is brought to the front (code 19).
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click, mnuRedo.Click
        For Each lvItem As ListViewItem In lsvNote.SelectedItems
            Dim nIdx As Integer = getNoteIndex(lvItem.Name)
            If NoteList(nIdx).State < 1 Then
                If NoteList(nIdx).Password = "" Then
                    NoteList(nIdx).State = 1
                Else
                    NoteList(nIdx).State = 2
                End If
                ProcessSend("DalneNix5.exe", 12, NoteList(nIdx).IDX)
            Else
                ProcessSend("DalneNix5.exe", 19, NoteList(nIdx).IDX)
            End If
        Next
        NoteListSet()
    End Sub

    Private Sub mnuNoteDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteDelete.Click
        setDelete()
    End Sub

    ''' <summary>
    ''' An open note is moved to the middle of the screen (code 17); a closed one is opened there
    ''' (code 16).
    ''' </summary>
    Private Sub mnuMoveCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveCenter.Click, mnuOpenCenter.Click
        For Each lvItem As ListViewItem In lsvNote.SelectedItems
            Dim nIdx As Integer = getNoteIndex(lvItem.Name)
            If NoteList(nIdx).State > 0 Then
                ProcessSend("DalneNix5.exe", 17, NoteList(nIdx).IDX)
            Else
                NoteList(nIdx).State = 1
                ProcessSend("DalneNix5.exe", 16, NoteList(nIdx).IDX)
            End If
        Next
        NoteListSet()
    End Sub

    Private Sub lsvNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvNote.DoubleClick
        mnuOpen_Click(sender, e)
    End Sub

    Private Sub lsvNote_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsvNote.ColumnClick
        setSortListView(lsvNote, e.Column)
    End Sub

    ''' <summary>
    ''' Shows the first selected note in txtView and the menu items that fit its state.
    ''' </summary>
    Private Sub lsvNote_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvNote.SelectedIndexChanged
        Dim nIdx As Integer = SelectNodeIndex()
        txtView.BackColor = Color.White
        txtView.Clear()
        If nIdx < 0 Then
            mnuOpen.Visible = False
            mnuRedo.Visible = False
            mnuNoteDelete.Visible = False
            line1.Visible = False
            mnuMoveCenter.Visible = False
            mnuOpenCenter.Visible = False
            Exit Sub
        End If

        Try
            txtView.BackColor = NoteList(nIdx).Color
        Catch ex As Exception
            txtView.BackColor = Color.White
        End Try
        txtView.WordWrap = NoteList(nIdx).WordWrap
        Try
            If NoteList(nIdx).Password = "" Then
                txtView.Rtf = NoteList(nIdx).Text
            Else
                txtView.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset129 \'b1\'bc\'b8\'b2;}} {\colortbl ;\red255\green0\blue0;} \viewkind4\uc1\pard\qc\cf1\lang1042\f0\fs18\par \{\'c0\'e1\'b0\'dc\'c0\'d6\'c0\'bd\}\cf0\par }"
            End If
        Catch ex As Exception

        End Try

        mnuOpen.Visible = (NoteList(nIdx).State > -1)
        mnuRedo.Visible = (NoteList(nIdx).State = -1)
        mnuNoteDelete.Visible = (NoteList(nIdx).State > -1)
        line1.Visible = (NoteList(nIdx).State > -1)
        mnuMoveCenter.Visible = (NoteList(nIdx).State > 0)
        mnuOpenCenter.Visible = (NoteList(nIdx).State = 0)
    End Sub

    Private Sub btnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        Try
            txtView.ZoomFactor = txtView.ZoomFactor + 0.1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnUnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        Try
            txtView.ZoomFactor = txtView.ZoomFactor - 0.1
        Catch ex As Exception

        End Try
    End Sub

End Class
