''' <summary>
''' Shows the notes held in the shared NoteList array as rows of a list view, filtered by the group
''' picked in the tree and by the search text, then grouped or sorted by the choice in the sort
''' combo. setList rebuilds the rows and their icons and then calls setSortTypeChange to regroup
''' them and set column widths. The context-menu actions, the double-click and the search box all
''' end by calling setList again, so rows reflect changed note states. Each row's Name holds the
''' note's IDX, which links it back to NoteList through getNoteIndex or a scan of the array.
''' Selecting a row previews the note in txtView and shows only the menu items that fit that note's
''' State.
''' </summary>
Public Class frmNoteList
    Private Sub frmPopupList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The combo items are added as Subject, Group, Stage, CreateDate, so SelectedIndex 1 makes
        ' Group the default. setSortTypeChange compares the combo's text, not its index, so this
        ' order only fixes which item is the default.
        cobSortType.Items.Clear()
        cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_Subject)
        cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_Group)
        cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_Stage)
        cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_CreateDate)
        cobSortType.SelectedIndex = 1

        ' ShowGroup fills the tree, and ExpandAll opens every group so any of them can be clicked
        ' at once.
        Me.trvGroup.Nodes.Clear()
        ShowGroup(Me.trvGroup, True)
        Me.trvGroup.ExpandAll()
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the whole program is shutting down, the form closes without the 500 ms animation.
        If ProgramShutDown = False Then

            AnimateWindow(Me.Handle.ToInt32, 500, &H80000 Or &H10000)

        End If
    End Sub

    Private Sub trvGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect
        ' The clicked node's Name is used as the group key that setList compares with each note's
        ' Group.
        setList(e.Node.Name)
    End Sub

    ''' <summary>
    ''' Rebuilds every row from NoteList. An empty sGroup means no group filter. Rows are added in
    ''' NoteList order, and the current sort choice is applied again at the end.
    ''' </summary>
    Private Sub setList(Optional ByVal sGroup As String = "")
        ' The tree node with this name stands for all groups, so it is turned into the no-filter
        ' value.
        If sGroup = "root_00001" Then sGroup = ""
        Me.lsvNote.Items.Clear()
        Dim noteRowNumber As Integer = 0
        Dim sDisplayGroup As String = ""
        Dim sSearchItem As String = ""
        ' A new image list is built on each rebuild, and "None" holds the default icon for notes
        ' that have no icon of their own.
        Dim imgListView As New ImageList
        imgListView.ImageSize = New Size(19, 19)
        imgListView.Images.Add("None", My.Resources.Resources.NoteICon)

        If sGroup <> "" Then
            Me.txtBottomMsg.Text = "'" & Me.txtSearch.Text & "' Group Search..."
        ElseIf sGroup = "" And txtSearch.Text <> "" Then
            Me.txtBottomMsg.Text = "'" & Me.txtSearch.Text & "' Search..."
        Else
            Me.txtBottomMsg.Text = ""
        End If

        ' The old image list is disposed before the new one replaces it, so each rebuild does not
        ' leave the previous list alive.
        If lsvNote.SmallImageList IsNot Nothing Then lsvNote.SmallImageList.Dispose()
        lsvNote.SmallImageList = imgListView

        ' Removes a leading arrow and space from column headers, e.g. "▲ Subject" becomes
        ' "Subject", so headers start plain after a rebuild.
        For n As Integer = 0 To lsvNote.Columns.Count - 1
            If lsvNote.Columns(n).Text.StartsWith("▲ ") Or lsvNote.Columns(n).Text.StartsWith("▼ ") Then
                lsvNote.Columns(n).Text = lsvNote.Columns(n).Text.Substring(2)
            End If
        Next

        ' With sorting off, each added item stays at the end of the list, so noteRowNumber always
        ' matches the index of the row just added.
        lsvNote.Sorting = Windows.Forms.SortOrder.None
        Try
            For n As Integer = 0 To NoteList.Length - 1

                ' The search text is matched against IDX, subject, the body's plain text, group
                ' and creator joined with no separator. A match can therefore span two fields:
                ' subject "ab" followed by body "cd" matches "bc".
                If Me.txtSearch.Text <> "" Then
                    sSearchItem = NoteList(n).IDX
                    sSearchItem = sSearchItem & NoteList(n).Subject

                    ' A RichTextBox turns the stored RTF into plain text. The body is read through
                    ' NoteRead only when there is search text.
                    Dim sbody As New RichTextBox
                    sbody.Rtf = NoteRead(n).Text
                    sSearchItem = sSearchItem & sbody.Text
                    sbody = Nothing

                    sSearchItem = sSearchItem & NoteList(n).Group
                    sSearchItem = sSearchItem & NoteList(n).CreateUser
                End If

                ' The search text filters within the chosen group, or across all notes when no
                ' group is chosen.
                If (NoteList(n).Group = sGroup Or sGroup = "") And _
                    ((txtSearch.Text = "") Or (InStr(UCase(sSearchItem), UCase(txtSearch.Text)) > 0)) Then

                    ' noteRowNumber counts only the notes that passed the filter. The rows get
                    ' these columns: subject, group name, stage, date, time.
                    lsvNote.Items.Add(NoteList(n).Subject)
                    If NoteList(n).NoteICon <> "" Then
                        ' The note's own icon is stored under its IDX key, so the row can point to
                        ' it by key.
                        imgListView.Images.Add(NoteList(n).IDX, Text2Bitmap(NoteList(n).NoteICon))
                        lsvNote.Items(noteRowNumber).ImageKey = NoteList(n).IDX
                    Else
                        lsvNote.Items(noteRowNumber).ImageKey = "None"
                    End If
                    lsvNote.Items(noteRowNumber).Name = NoteList(n).IDX

                    lsvNote.Items(noteRowNumber).SubItems.Add(getGroupName(NoteList(n).Group))
                    ' State picks the stage label and the row colour: -1 dark red, 0 black, 1 dark
                    ' blue, 2 dark green, 3 dark magenta.
                    Select Case NoteList(n).State
                        Case -1
                            sDisplayGroup = gtLanguage.NoteForm.NoteStage_Delete
                            lsvNote.Items(noteRowNumber).ForeColor = Color.DarkRed
                        Case 0
                            sDisplayGroup = gtLanguage.NoteForm.NoteStage_Close
                            lsvNote.Items(noteRowNumber).ForeColor = Color.Black
                        Case 1
                            sDisplayGroup = gtLanguage.NoteForm.NoteStage_Open
                            lsvNote.Items(noteRowNumber).ForeColor = Color.DarkBlue
                        Case 2
                            sDisplayGroup = gtLanguage.NoteForm.NoteStage_Bar
                            lsvNote.Items(noteRowNumber).ForeColor = Color.DarkGreen
                        Case 3
                            sDisplayGroup = gtLanguage.NoteForm.NoteStage_ICon
                            lsvNote.Items(noteRowNumber).ForeColor = Color.DarkMagenta
                    End Select
                    ' A password overrides the stage colour, so locked notes are coloured the same
                    ' whatever their state.
                    If NoteList(n).Password <> "" Then
                        lsvNote.Items(noteRowNumber).ForeColor = Color.DarkKhaki
                    End If
                    lsvNote.Items(noteRowNumber).SubItems.Add(sDisplayGroup)
                    ' Date and time come from the same CreateDate, each formatted with its own
                    ' language pattern.
                    lsvNote.Items(noteRowNumber).SubItems.Add(Format(NoteList(n).CreateDate, gtLanguage.System.DateFormat))
                    lsvNote.Items(noteRowNumber).SubItems.Add(Format(NoteList(n).CreateDate, gtLanguage.System.TimeFormat))
                    noteRowNumber = noteRowNumber + 1

                End If
            Next
        Catch ex As Exception
        End Try
        setSortTypeChange()
        imgListView = Nothing
    End Sub
    ''' <summary>
    ''' Regroups the rows already in the list without rebuilding them. The combo's text is compared
    ''' with the language strings, and mode 1, 2 or 3 goes to CreateGroupsTable and SetGroups for
    ''' Group, Stage or CreateDate.
    ''' </summary>
    Private Sub setSortTypeChange()

        Dim sType As String = cobSortType.Text
        If sType = gtLanguage.NoteForm.ListSortType_Group Then
            ReDim groupTables(lsvNote.Columns.Count)

            For i As Integer = 0 To lsvNote.Columns.Count - 1
                groupTables(i) = CreateGroupsTable(lsvNote, i, 1)
            Next

            SetGroups(lsvNote, 0, 1)
            ' A width of 0 hides a column. Group mode hides column 2, Stage mode hides column 3,
            ' and CreateDate mode hides column 4.
            lsvNote.Columns(2).Width = 0
            lsvNote.Columns(3).Width = 120
            lsvNote.Columns(4).Width = 80
        ElseIf sType = gtLanguage.NoteForm.ListSortType_Stage Then
            ReDim groupTables(lsvNote.Columns.Count)

            For i As Integer = 0 To lsvNote.Columns.Count - 1
                groupTables(i) = CreateGroupsTable(lsvNote, i, 2)
            Next

            SetGroups(lsvNote, 0, 2)
            lsvNote.Columns(2).Width = 50
            lsvNote.Columns(3).Width = 0
            lsvNote.Columns(4).Width = 80
        ElseIf sType = gtLanguage.NoteForm.ListSortType_CreateDate Then
            ReDim groupTables(lsvNote.Columns.Count)

            For i As Integer = 0 To lsvNote.Columns.Count - 1
                groupTables(i) = CreateGroupsTable(lsvNote, i, 3)
            Next

            SetGroups(lsvNote, 0, 3)
            lsvNote.Columns(2).Width = 60
            lsvNote.Columns(3).Width = 120
            lsvNote.Columns(4).Width = 0
        ElseIf sType = gtLanguage.NoteForm.ListSortType_Subject Then
            ' Subject mode removes the groups and sorts ascending on each item's text, which is
            ' the subject.
            lsvNote.Groups.Clear()
            lsvNote.Sorting = Windows.Forms.SortOrder.Ascending
            lsvNote.Sort()
            lsvNote.Columns(2).Width = 60
            lsvNote.Columns(3).Width = 120
            lsvNote.Columns(4).Width = 80
        End If
    End Sub
    ''' <summary>
    ''' The checkbox handlers call setList with no argument, so any group filter from the tree is
    ''' dropped.
    ''' </summary>
    Private Sub chkOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpen.CheckedChanged
        setList()
    End Sub

    Private Sub chkIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setList()
    End Sub

    Private Sub chkMine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setList()
    End Sub

    Private Sub chkClose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setList()
    End Sub
    Private Sub chkDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setList()
    End Sub

#Region " Context Menu Click "
    ''' <summary>
    ''' Opens each selected note whose State is 0 or -1 and marks it 1. The list is then rebuilt so
    ''' colours and menus show the new state.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        lsvNote.Focus()
        Try
            For n As Integer = 0 To Me.lsvNote.SelectedIndices.Count - 1
                ' SelectedItems(n).Name holds the note's IDX, and getNoteIndex turns it into the
                ' note's position in NoteList.
                Dim idx As Integer = getNoteIndex(Me.lsvNote.SelectedItems(n).Name)
                If NoteList(idx).State < 1 Then
                    NoteShow(idx)
                    NoteList(idx).State = 1
                End If
            Next
        Catch ex As Exception
        End Try
        setList()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        lsvNote.Focus()
        Try
            For n As Integer = 0 To Me.lsvNote.SelectedIndices.Count - 1
                Dim idx As Integer = getNoteIndex(Me.lsvNote.SelectedItems(n).Name)
                ' Only a note with State above 0 has a form to close. The inner Try lets one
                ' failing note not stop the rest of the selection.
                If NoteList(idx).State > 0 Then
                    Try
                        NoteList(idx)._Form.Close()
                        NoteList(idx).State = 0
                        ' The closed state is written to the note's file at once.
                        SaveNoteFile(idx)
                    Catch ex As Exception
                    End Try
                End If

            Next
        Catch ex As Exception
        End Try
        setList()
    End Sub

    ''' <summary>
    ''' Asks for confirmation in one of three ways: a message when nothing is selected, a
    ''' count-based question for several notes, and the subject in brackets for a single note.
    ''' </summary>
    Private Sub mnuNoteDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteDelete.Click
        Try
            If lsvNote.SelectedItems.Count = 0 Then
                MsgBox(gtLanguage.Msgbox.DeleteNotNoteSelect, MsgBoxStyle.Information)
                Exit Sub
            ElseIf lsvNote.SelectedItems.Count > 1 Then
                ' The selection count is formatted through the DeleteNotes language string, which
                ' serves as the pattern.
                If MsgBox(Format(lsvNote.SelectedItems.Count, gtLanguage.Msgbox.DeleteNotes), MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            ElseIf MsgBox("[ " & NoteList(getNoteIndex(lsvNote.SelectedItems(0).Name)).Subject & " ] " & vbNewLine & vbNewLine & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If

            lsvNote.Focus()

            ' The note indexes are resolved again for each row, and every selected note is passed
            ' to NoteDelete.
            For n As Integer = 0 To Me.lsvNote.SelectedIndices.Count - 1
                Dim idx As Integer = getNoteIndex(Me.lsvNote.SelectedItems(n).Name)
                Call NoteDelete(idx)
            Next
        Catch ex As Exception
        End Try
        setList()
    End Sub

    ''' <summary>
    ''' Handles both centre menu items. An open note's form is moved to the centre of the working
    ''' area. A closed note gets a centred stored position and is then shown.
    ''' </summary>
    Private Sub mnuMoveCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveCenter.Click, mnuOpenCenter.Click
        lsvNote.Focus()
        Try
            For n As Integer = 0 To Me.lsvNote.SelectedIndices.Count - 1
                Dim idx As Integer = getNoteIndex(Me.lsvNote.SelectedItems(n).Name)
                If NoteList(idx).State > 0 Then
                    ' Centre example: working width 1920 and note width 300 give Left = 960 - 150
                    ' = 810. The size comes from _NoteForm while the position is set on _Form.
                    NoteList(idx)._Form.Left = My.Computer.Screen.WorkingArea.Width / 2 - NoteList(idx)._NoteForm.Width / 2
                    NoteList(idx)._Form.Top = My.Computer.Screen.WorkingArea.Height / 2 - NoteList(idx)._NoteForm.Height / 2
                    ' The stay-on-bottom and stay-on-top flags are cleared, so the centred note
                    ' sits among other windows normally.
                    NoteList(idx).BottomMost = False
                    NoteList(idx).TopMost = False
                    NoteList(idx)._Form.TopMost = False
                Else
                    NoteList(idx).Point.Left = My.Computer.Screen.WorkingArea.Width / 2 - NoteList(idx).Point.Width / 2
                    NoteList(idx).Point.Top = My.Computer.Screen.WorkingArea.Height / 2 - NoteList(idx).Point.Height / 2
                    ' NoteShow rereads the note from its file, so the centred position and state 1 are saved first.
                    NoteList(idx).State = 1
                    SaveNoteFile(idx)
                    NoteShow(idx)
                End If
            Next
        Catch ex As Exception
        End Try
        setList()
    End Sub
#End Region

#Region " ListView "

    Private Sub lsvNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Delete and Enter on the list run the same code as the Delete and Open menu items.
        If e.KeyCode = Keys.Delete Then
            mnuNoteDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            mnuOpen_Click(sender, e)
        End If
    End Sub

#Region " BottonButton "
    Private Sub btnReView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReView.Click
        ' Toggles the preview pane that holds txtView.
        spcMain2.Panel2Collapsed = Not spcMain2.Panel2Collapsed
    End Sub

    ''' <summary>
    ''' Returns the NoteList index of the first selected row, or -1 when no row is selected, the
    ''' Name is empty, or no note has that IDX. It uses a linear scan.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        lsvNote.Focus()
        Dim sLVNoteIDX As String = ""
        For n As Integer = 0 To lsvNote.Items.Count - 1
            If lsvNote.Items(n).Selected = True Then
                sLVNoteIDX = lsvNote.Items(n).Name
                Exit For
            End If
        Next

        If sLVNoteIDX = "" Then Return -1

        For n As Integer = 0 To NoteList.Length - 1
            If NoteList(n).IDX = sLVNoteIDX Then
                Return n
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Returns the row's position in the list view, not its index in NoteList, or -1 when no row is
    ''' selected.
    ''' </summary>
    Private Function SelectNode() As Integer
        Dim sLVNoteIDX As String = ""

        For n As Integer = 0 To lsvNote.Items.Count - 1
            If lsvNote.Items(n).Selected = True Then
                Return n
            End If
        Next

        Return -1

    End Function
#End Region

    Private Sub cobSortType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobSortType.SelectedIndexChanged
        setSortTypeChange()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs the search inside the selected tree group, or across all notes when no node
        ' is selected.
        If e.KeyCode = Keys.Enter Then
            If trvGroup.SelectedNode Is Nothing Then
                setList()
            Else
                setList(trvGroup.SelectedNode.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A shown note only gets focus. A closed or deleted note is shown and marked State 1, and then
    ''' the list is rebuilt.
    ''' </summary>
    Private Sub lsvNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvNote.DoubleClick
        Try
            Dim n As Integer = SelectNodeIndex()
            If n > -1 Then
                If NoteList(n).State > 0 Then
                    NoteList(n)._Form.Focus()
                Else
                    NoteShow(n)
                    NoteList(n).State = 1
                End If
                setList()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Also runs on Click, so clicking an already selected row still refreshes the preview and the
    ''' menu.
    ''' </summary>
    Private Sub lsvNote_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvNote.SelectedIndexChanged, lsvNote.Click
        Dim noteIDX As Integer = SelectNodeIndex()
        If noteIDX > -1 Then
            Dim note As New NoteType
            ' Notes that are not deleted are read fresh through NoteRead. A deleted note (State
            ' -1) uses its in-memory NoteList entry.
            If NoteList(noteIDX).State > -1 Then
                note = NoteRead(noteIDX)
            Else
                note = NoteList(noteIDX)
            End If

            Try
                ' If the stored colour cannot be used as a back colour, the preview falls back to
                ' white.
                txtView.BackColor = note.Color
            Catch ex As Exception
                txtView.BackColor = Color.White
            End Try

            txtView.WordWrap = note.WordWrap

            ' A note with a password never shows its body. A fixed red, centred RTF message is
            ' shown instead.
            If NoteList(noteIDX).Password = "" Then
                txtView.Rtf = note.Text
            Else
                txtView.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl" & _
                        "{\f0\fnil\fcharset129 \'b1\'bc\'b8\'b2;}} " & _
                        "{\colortbl ;\red255\green0\blue0;} " & _
                        "\viewkind4\uc1\pard\qc\cf1\lang1042\f0\fs18\par" & _
                        " \{\'c0\'e1\'b0\'dc\'c0\'d6\'c0\'bd\}\cf0\par " & _
                        "}"
            End If

            ' Menu by state: a deleted note offers only Open; a closed note offers Open, Delete
            ' and Open Centre; a shown note (1 to 3) offers Close, Delete and Move Centre.
            Select Case NoteList(noteIDX).State
                Case -1
                    mnuOpen.Visible = True
                    mnuClose.Visible = False
                    mnuNoteDelete.Visible = False
                    line1.Visible = False
                    mnuMoveCenter.Visible = False
                    mnuOpenCenter.Visible = False
                Case 0
                    mnuOpen.Visible = True
                    mnuClose.Visible = False
                    mnuNoteDelete.Visible = True
                    line1.Visible = True
                    mnuMoveCenter.Visible = False
                    mnuOpenCenter.Visible = True

                Case 1, 2, 3
                    mnuOpen.Visible = False
                    mnuClose.Visible = True
                    mnuNoteDelete.Visible = True
                    line1.Visible = True
                    mnuMoveCenter.Visible = True
                    mnuOpenCenter.Visible = False
            End Select
        Else
            ' With no selection, every item is hidden and the context menu is closed, so no action
            ' can run on an empty selection.
            mnuOpen.Visible = False
            mnuClose.Visible = False
            mnuNoteDelete.Visible = False
            line1.Visible = False
            mnuMoveCenter.Visible = False
            mnuOpenCenter.Visible = False
            cmuNoteList.Close()
        End If
    End Sub

#End Region

End Class
