''' <summary>
''' Shows groups, notes, users and schedules as one tree and writes any change in the tree's shape
''' back to the shared lists and their files. setStart prepares the host form and icons, then
''' setList reads all four lists and rebuilds the tree: groups first through ShowGroup, then notes,
''' users and schedules, each hung under the node whose key matches its Group field. Each node's
''' Name holds the item key and its ImageKey holds its kind, and every handler branches on these two
''' values. Adding, editing, deleting and drag-and-drop all end in setSave. setSave walks the tree
''' with SaveRecursive to rebuild GroupList and item groups, saves files and sends numeric codes to
''' DalneNix5.exe through ProcessSend. UserChange and ScheduleChange carry what SaveRecursive found
''' over to setSave.
''' </summary>
Public Class frmGroup

#Region " Main variables "
    ''' <summary>
    ''' Host form whose bottom message and search and sort controls setStart changes, so it must be
    ''' assigned before setStart runs.
    ''' </summary>
    Public pForm As frmManagement

#End Region

#Region " Attributes "

    Dim ai As New ArrayList
    Dim dragNode As TreeNode = Nothing
    Dim tempDropNode As TreeNode = Nothing

    Dim timer As New Timer()
    Dim imgList As New ImageList()
#End Region


    ''' <summary>
    ''' Set to True by SaveRecursive when a user node sits under a group other than the one recorded
    ''' in UserList; setSave then writes the user file.
    ''' </summary>
    Private UserChange As Boolean = False
    ''' <summary>
    ''' Same as UserChange, for ScheduleList and the schedule file.
    ''' </summary>
    Private ScheduleChange As Boolean = False


    ''' <summary>
    ''' Hides the host's search and sort controls, registers the icons and then builds the tree
    ''' through setList.
    ''' </summary>
    Public Sub setStart()

        pForm.txtBottomMsg.Text = gtLanguage.ToolTip.GroupManager

        pForm.txtSearch.Visible = False
        pForm.linGroup.Visible = False
        pForm.cobSortType.Visible = False
        pForm.linSortType.Visible = False

        ' These four image keys are also the type tags: every handler tells a node's kind by
        ' comparing its ImageKey with these strings.
        imgList.Images.Add("Group", My.Resources.sSize)
        imgList.Images.Add("Note", My.Resources.sNew)
        imgList.Images.Add("User", My.Resources.sUser)
        imgList.Images.Add("Schedule", My.Resources.sSchedule)
        trvGroup.ImageList = imgList

        ToolTip.SetToolTip(btnZoomIn, gtLanguage.ToolTip.ZoomIn)
        ToolTip.SetToolTip(btnZoomOut, gtLanguage.ToolTip.ZoomOut)

        setList()

    End Sub

    ''' <summary>
    ''' Order matters: all four lists are read before the tree is built, and group nodes must exist
    ''' before the ReLoad calls, because those find a parent by key.
    ''' </summary>
    Public Sub setList()

        NoteRead()
        GroupFileRead()
        UserFileRead()
        ScheduleFileRead()

        ' Cleared first because ShowGroup adds nodes, so a repeated call would otherwise duplicate
        ' the groups.
        trvGroup.Nodes.Clear()
        ShowGroup(trvGroup)

        NoteReLoad()
        UserReLoad()
        ScheduleReLoad()

    End Sub

    Public Sub NoteReLoad()
        ' Walks the top level from the last node back. Removing a node shifts only the siblings
        ' after it, which have already been visited, so none is stepped over.
        For i As Integer = trvGroup.Nodes.Count - 1 To 0 Step -1
            DeleteRecursive(trvGroup.Nodes(i), "Note")
        Next
        ' When the box is unchecked the loop above has already removed every note node, so notes
        ' stay hidden.
        If chkNoteView.Checked Then
            For ni As Integer = 0 To NoteList.Length - 1
                ' Find with searchAllChildren True matches on node Name at any depth and the first
                ' match is used; a note whose group key matches no node is placed at the top
                ' level.
                Dim GroupList() As TreeNode = trvGroup.Nodes.Find(NoteList(ni).Group, True)
                If GroupList.Length > 0 Then
                    GroupList(0).Nodes.Add(NoteList(ni).IDX, NoteList(ni).Subject, "Note", "Note")
                Else
                    trvGroup.Nodes.Add(NoteList(ni).IDX, NoteList(ni).Subject, "Note", "Note")
                End If

                ' Maps State to a colour: -1 red, 0 black, 1 dark blue, 2 dark green, 3 dark
                ' magenta; any other value leaves nstate as an empty Color.
                Dim nstate As Color
                Select Case NoteList(ni).State
                    Case -1
                        nstate = Color.Red
                    Case 0
                        nstate = Color.Black
                    Case 1
                        nstate = Color.DarkBlue
                    Case 2
                        nstate = Color.DarkGreen
                    Case 3
                        nstate = Color.DarkMagenta
                End Select

                ' Looks the note up again by its key to colour it; if two nodes share that key,
                ' the first one found is coloured.
                Dim Nindex() As TreeNode = trvGroup.Nodes.Find(NoteList(ni).IDX, True)
                If Nindex.Length > 0 Then
                    Nindex(0).ForeColor = nstate
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads a note the list does not hold yet, then rebuilds all note nodes. A key that is already
    ''' known skips the file read and only rebuilds.
    ''' </summary>
    Public Sub NoteReLoad(ByVal NoteIDX As String)
        Dim idx As Integer = getNoteIndex(NoteIDX)
        If idx < 0 Then
            ' The new upper bound equals the old length, which adds one slot: with 5 notes the
            ' array becomes 6 entries and the new note goes at index 5.
            ReDim Preserve NoteList(NoteList.Length)
            NoteList(NoteList.Length - 1).IDX = NoteIDX
            NoteFileRead(NoteList.Length - 1)
        End If
        NoteReLoad()
    End Sub

    ''' <summary>
    ''' Same remove-and-rebuild pattern as NoteReLoad, placing users by their Group key with no
    ''' colouring.
    ''' </summary>
    Public Sub UserReLoad()
        For i As Integer = trvGroup.Nodes.Count - 1 To 0 Step -1
            DeleteRecursive(trvGroup.Nodes(i), "User")
        Next
        If chkUserView.Checked Then
            For i As Integer = 0 To UserList.Length - 1
                Dim GroupList() As TreeNode = trvGroup.Nodes.Find(UserList(i).Group, True)
                If GroupList.Length > 0 Then
                    GroupList(0).Nodes.Add(UserList(i).IDX, UserList(i).Name, "User", "User")
                Else
                    trvGroup.Nodes.Add(UserList(i).IDX, UserList(i).Name, "User", "User")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for schedules, controlled by chkAlramView.
    ''' </summary>
    Public Sub ScheduleReLoad()
        For i As Integer = trvGroup.Nodes.Count - 1 To 0 Step -1
            DeleteRecursive(trvGroup.Nodes(i), "Schedule")
        Next
        If chkAlramView.Checked Then
            For i As Integer = 0 To ScheduleList.Length - 1
                Dim GroupList() As TreeNode = trvGroup.Nodes.Find(ScheduleList(i).Group, True)
                If GroupList.Length > 0 Then
                    GroupList(0).Nodes.Add(ScheduleList(i).IDX, ScheduleList(i).Subject, "Schedule", "Schedule")
                Else
                    trvGroup.Nodes.Add(ScheduleList(i).IDX, ScheduleList(i).Subject, "Schedule", "Schedule")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Any exception from the ZoomFactor setter is swallowed, so the zoom simply stays where it
    ''' was.
    ''' </summary>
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

    ''' <summary>
    ''' Visits a node and then its subtree in pre-order, so each group is appended to GroupList
    ''' before its children. tn is the parent's key, or "" at the top level. A note whose group
    ''' changed is saved at once; users and schedules only set a flag for setSave. Example: a note
    ''' dropped under group G2 gets tn = "G2", differs from its stored group, and is written with
    ''' NoteFileSave.
    ''' </summary>
    Private Sub SaveRecursive(ByVal n As TreeNode)
        Dim tn As String
        Dim nidx As Integer
        Dim Nstate As Integer
        Dim pnlist As Integer

        If n.Level = 0 Then
            tn = ""
        Else
            tn = n.Parent.Name
        End If

        If n.ImageKey = "Group" Then
            ' Grows GroupList by one; setSave has emptied it first, so after the walk it holds
            ' exactly the group nodes in tree order.
            ReDim Preserve GroupList(GroupList.Length)
            GroupList(GroupList.Length - 1).ParentKey = tn
            GroupList(GroupList.Length - 1).Key = n.Name
            GroupList(GroupList.Length - 1).Text = n.Text
            ' The group memo travels in the node's Tag, which mnuEdit_Click also reads into the
            ' edit form.
            GroupList(GroupList.Length - 1).Memo = n.Tag
        End If

        ' -1 from the lookup means the key is not a note, so a non-note node never changes
        ' NoteList.
        nidx = getNoteIndex(n.Name)
        If n.ImageKey = "Note" And nidx <> -1 Then
            If NoteList(nidx).Group <> tn Then
                NoteList(nidx).Group = tn
                NoteFileSave(nidx)
            End If
        End If

        pnlist = getUserIndex(n.Name)
        If n.ImageKey = "User" And pnlist <> -1 Then
            If UserList(pnlist).Group <> tn Then
                UserList(pnlist).Group = tn
                UserChange = True
            End If
        End If

        Nstate = getScheduleIndex(n.Name)
        If n.ImageKey = "Schedule" And Nstate <> -1 Then
            If ScheduleList(Nstate).Group <> tn Then
                ScheduleList(Nstate).Group = tn
                ScheduleChange = True
            End If
        End If

        For Each Me_n As TreeNode In n.Nodes
            SaveRecursive(Me_n)
        Next

    End Sub

    ''' <summary>
    ''' setAdd, setEdit and setDelete are entry points for the host form and reuse the menu handlers
    ''' with an empty sender.
    ''' </summary>
    Public Sub setAdd()
        mnuGroup_Click("", Nothing)
    End Sub

    Public Sub setEdit()
        mnuEdit_Click("", Nothing)
    End Sub

    Public Sub setDelete()
        mnuDelete_Click("", Nothing)
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        mnuGroup_Click("", Nothing)
    End Sub

    ''' <summary>
    ''' Chooses the parent for a new group. An empty tree forces a root group by checking and
    ''' locking chkRoot. A selected node that is not a group shows a message and stops. If reading
    ''' the selection throws, for example when nothing is selected, the parent falls back to the
    ''' root.
    ''' </summary>
    Private Sub mnuGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sNode As String
        Dim sNodeName As String
        Try
            If trvGroup.Nodes.Count = 0 Then
                sNode = ""
                sNodeName = ""
            Else
                If Not (trvGroup.SelectedNode.ImageKey = "Group") Then
                    MsgBox(gtLanguage.Msgbox.SelectNoGroup, MsgBoxStyle.Information, "선택오류")
                    Exit Sub
                End If
                sNode = trvGroup.SelectedNode.Name
                sNodeName = trvGroup.SelectedNode.FullPath
            End If
        Catch ex As Exception
            sNode = ""
            sNodeName = ""
        End Try

        frmGroupEdit.pForm = Me
        frmGroupEdit.gParent = sNode
        frmGroupEdit.gParentName = sNodeName
        frmGroupEdit.txtText.Text = ""
        frmGroupEdit.txtMemo.Text = ""
        If sNode = "" Then
            frmGroupEdit.chkRoot.Checked = True
            frmGroupEdit.chkRoot.Enabled = False
        Else
            frmGroupEdit.chkRoot.Checked = False
            frmGroupEdit.chkRoot.Enabled = True
        End If
        ' gKey is cleared here and set to the node key in mnuEdit_Click; this is the only gKey
        ' difference between the add and edit setups.
        frmGroupEdit.gKey = ""
        frmGroupEdit.ShowDialog()
        trvGroup.Focus()

        ' Runs whether or not the dialog changed anything: GroupList and the group file are
        ' rebuilt from whatever the tree holds after the dialog closes.
        setSave()
    End Sub

    ''' <summary>
    ''' Returns the group that new items go into. A selected group yields its own key. A top-level
    ''' item yields "", meaning the root. A child item yields its parent's key.
    ''' </summary>
    Private Function CreateSelectGroup() As String
        ' Any exception, such as having no selection, yields "".
        Try
            If trvGroup.SelectedNode.ImageKey = "Group" Then
                CreateSelectGroup = trvGroup.SelectedNode.Name
            ElseIf trvGroup.SelectedNode.Level = 0 Then
                CreateSelectGroup = ""
            Else
                CreateSelectGroup = trvGroup.SelectedNode.Parent.Name
            End If
        Catch ex As Exception
            CreateSelectGroup = ""
        End Try
    End Function

    Private Sub mnuNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkNoteView.Checked Then
            Dim GroupList() As TreeNode = trvGroup.Nodes.Find(NoteList(NoteList.Length - 1).Group, True)
            If GroupList.Length > 0 Then
                GroupList(0).Nodes.Add(NoteList(NoteList.Length - 1).IDX, NoteList(NoteList.Length - 1).Subject, "Note", "Note")
            Else
                trvGroup.Nodes.Add(NoteList(NoteList.Length - 1).IDX, NoteList(NoteList.Length - 1).Subject, "Note", "Note")
            End If
        End If
    End Sub

    ''' <summary>
    ''' sIDX is set to -1 before the modal dialog and read after it; if it is still -1, no node is
    ''' added. Any other value is used as the ScheduleList index of the node to add.
    ''' </summary>
    Private Sub mnuSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmScheduleEdit.sIDX = -1
        If Not (CreateSelectGroup() = "") Then
            frmScheduleEdit.txtGroupKey.Text = CreateSelectGroup()
            ' The key comes from a node in the tree, so Find returns at least that node.
            frmScheduleEdit.txtGroup.Text = trvGroup.Nodes.Find(CreateSelectGroup(), True)(0).Text
        End If
        frmScheduleEdit.ShowDialog()

        ' The schedule file is saved after the dialog whether or not anything was entered.
        ScheduleFileSave()

        If chkAlramView.Checked And Not (frmScheduleEdit.sIDX = -1) Then
            Dim GroupList() As TreeNode = trvGroup.Nodes.Find(ScheduleList(frmScheduleEdit.sIDX).Group, True)
            If GroupList.Length > 0 Then
                GroupList(0).Nodes.Add(ScheduleList(frmScheduleEdit.sIDX).IDX, ScheduleList(frmScheduleEdit.sIDX).Subject, "Schedule", "Schedule")
            Else
                trvGroup.Nodes.Add(ScheduleList(frmScheduleEdit.sIDX).IDX, ScheduleList(frmScheduleEdit.sIDX).Subject, "Schedule", "Schedule")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors mnuSchedule_Click for users: fields are cleared, the selected group is prefilled and
    ''' the user list is written as XML to User.cnf after the dialog.
    ''' </summary>
    Private Sub mnuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmUserEdit.txtName.Text = ""
        frmUserEdit.txtIP.Text = ""
        frmUserEdit.txtMemo.Text = ""
        If Not (CreateSelectGroup() = "") Then
            frmUserEdit.txtGroupKey.Text = CreateSelectGroup()
            frmUserEdit.txtGroup.Text = trvGroup.Nodes.Find(CreateSelectGroup(), True)(0).Text
        End If
        frmUserEdit.ShowDialog()

        FileXMLSave(DalnenixConfig.ProgramDataPath & "\User.cnf", UserToXML)

        If chkUserView.Checked And Not (frmUserEdit.uIDX = -1) Then
            Dim GroupList() As TreeNode = trvGroup.Nodes.Find(UserList(frmUserEdit.uIDX).Group, True)
            If GroupList.Length > 0 Then
                GroupList(0).Nodes.Add(UserList(frmUserEdit.uIDX).IDX, UserList(frmUserEdit.uIDX).Name, "User", "User")
            Else
                trvGroup.Nodes.Add(UserList(frmUserEdit.uIDX).IDX, UserList(frmUserEdit.uIDX).Name, "User", "User")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the selected item by kind. A group opens the modal group editor with its current
    ''' values. A note sends code 13 and its key to DalneNix5.exe. Users and schedules open their
    ''' editors with Show, which does not wait, so the setSave at the end runs before those edits
    ''' are made.
    ''' </summary>
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        Dim NodeName As String
        Dim NodeNamePath As String
        ' NodeName is the parent's key ("" at the top level); for groups it fixes chkRoot, which
        ' stays locked so an edit cannot change the level.
        If trvGroup.SelectedNode.Level = 0 Then
            NodeName = ""
            NodeNamePath = ""
        Else
            NodeName = trvGroup.SelectedNode.Parent.Name
            NodeNamePath = trvGroup.SelectedNode.Parent.FullPath
        End If

        Select Case trvGroup.SelectedNode.ImageKey
            Case "Group"
                frmGroupEdit.pForm = Me
                frmGroupEdit.gParent = NodeName
                frmGroupEdit.gParentName = NodeNamePath
                If NodeName = "" Then
                    frmGroupEdit.chkRoot.Checked = True
                Else
                    frmGroupEdit.chkRoot.Checked = False
                End If
                ' Locked during edits so the group cannot be moved between root and child here;
                ' moving is left to drag-and-drop.
                frmGroupEdit.chkRoot.Enabled = False
                frmGroupEdit.gKey = trvGroup.SelectedNode.Name
                frmGroupEdit.txtText.Text = trvGroup.SelectedNode.Text
                frmGroupEdit.txtMemo.Text = trvGroup.SelectedNode.Tag
                frmGroupEdit.StartPosition = FormStartPosition.CenterScreen
                frmGroupEdit.ShowDialog()
                trvGroup.Focus()
            Case "Note"
                ProcessSend("DalneNix5.exe", 13, trvGroup.SelectedNode.Name)
            Case "User"
                frmUserEdit.uIDX = getUserIndex(trvGroup.SelectedNode.Name)
                frmUserEdit.StartPosition = FormStartPosition.CenterScreen
                frmUserEdit.Show()
            Case "Schedule"
                frmScheduleEdit.sIDX = getScheduleIndex(trvGroup.SelectedNode.Name)
                frmScheduleEdit.StartPosition = FormStartPosition.CenterScreen
                frmScheduleEdit.Show()
        End Select

        setSave()
    End Sub

    ''' <summary>
    ''' Asks once, and a second time with the descendant count when the node has children. Notes
    ''' stay in the tree and only turn red when NoteDelete succeeds; every other kind is removed
    ''' along with its subtree. Any exception is swallowed, and setSave still runs to persist the
    ''' tree.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Dim DelNode As System.Windows.Forms.TreeNode = trvGroup.SelectedNode

        If MsgBox("'" & DelNode.Text & "' " & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' GetNodeCount(True) counts all descendants, not just direct children, and that count is
        ' formatted into the message.
        If DelNode.GetNodeCount(True) > 0 Then
            If MsgBox("'" & DelNode.Text & "' " & Format(DelNode.GetNodeCount(True), gtLanguage.Msgbox.SubGroupAllDelete) _
                      & vbCrLf & vbCrLf & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim nIdx As Integer
        Dim uIdx As Integer
        Dim gIdx As Integer


        Try
            Select Case DelNode.ImageKey
                ' A group needs no list work: removing its node below drops it and its subtree,
                ' and setSave then rebuilds GroupList without them.
                Case "Group"
                Case "Note"
                    nIdx = getNoteIndex(DelNode.Name)
                    ProcessSend("DalneNix5.exe", 14, NoteList(nIdx).IDX)
                    If NoteDelete(nIdx) Then
                        DelNode.ForeColor = Color.Red
                    End If
                Case "User"
                    uIdx = getUserIndex(DelNode.Name)
                    ' Shifts later users down one place and drops the last slot: with 4 users and
                    ' uIdx 1, entries 2 and 3 move to 1 and 2, and the ReDim to upper bound 2
                    ' leaves 3 entries.
                    For k As Integer = uIdx To UserList.Length - 2
                        UserList(k) = UserList(k + 1)
                    Next
                    ReDim Preserve UserList(UserList.Length - 2)

                    UserFileSave()
                Case "Schedule"
                    gIdx = getScheduleIndex(DelNode.Name)
                    For k As Integer = gIdx To ScheduleList.Length - 2
                        ScheduleList(k) = ScheduleList(k + 1)
                    Next
                    ReDim Preserve ScheduleList(ScheduleList.Length - 2)

                    ScheduleFileSave()
            End Select

            ' Notes are kept and shown in red, the colour NoteReLoad uses for state -1, instead of
            ' being removed.
            If Not (trvGroup.SelectedNode.ImageKey = "Note") Then
                trvGroup.SelectedNode.Remove()
            End If

            If trvGroup.Nodes.Count = 0 Then
                trvGroup.Focus()
            End If

        Catch ex As Exception

        End Try

        setSave()
        trvGroup.Focus()
    End Sub

    Private Sub mnuAllOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllOpen.Click
        trvGroup.ExpandAll()
    End Sub

    Private Sub mnuAllClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllClose.Click
        trvGroup.CollapseAll()
    End Sub

    Private Sub chkNoteView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteView.CheckedChanged
        NoteReLoad()
    End Sub

    Private Sub chkUserView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserView.CheckedChanged
        UserReLoad()
    End Sub

    Private Sub chkScheduleView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlramView.CheckedChanged
        ScheduleReLoad()
    End Sub

    ''' <summary>
    ''' ReDim to -1 empties GroupList so SaveRecursive can refill it from the tree. The group file
    ''' is always written, the user and schedule files only when their flag is set, and codes 20, 30
    ''' and 40 are then sent to DalneNix5.exe with an empty argument.
    ''' </summary>
    Public Sub setSave()
        ReDim GroupList(-1)
        For Each Me_n As TreeNode In trvGroup.Nodes
            SaveRecursive(Me_n)
        Next
        GroupFileSave()
        If UserChange Then
            UserFileSave()
        End If
        If ScheduleChange Then
            ScheduleFileSave()
        End If
        ProcessSend("DalneNix5.exe", 20, "")
        ProcessSend("DalneNix5.exe", 30, "")
        ProcessSend("DalneNix5.exe", 40, "")
    End Sub

    ''' <summary>
    ''' A matching node is detached together with its subtree; the loop still walks its children,
    ''' which stay attached to it. Children are visited from last to first so removals do not shift
    ''' indexes that have not been visited yet.
    ''' </summary>
    Private Sub DeleteRecursive(ByVal n As TreeNode, ByVal DeleteKey As String)
        If n.ImageKey = DeleteKey Then
            n.Remove()
        End If

        For j As Integer = n.Nodes.Count - 1 To 0 Step -1
            DeleteRecursive(n.Nodes(j), DeleteKey)
        Next

    End Sub

    ''' <summary>
    ''' Only note nodes react. A deleted note (state -1) needs confirmation first. A note in state
    ''' -1 or 0 becomes 1 without a password or 2 with one, takes the matching NoteReLoad colour and
    ''' is sent with code 12. A note in state 1 or above is sent with code 19.
    ''' </summary>
    Private Sub trvGroup_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trvGroup.DoubleClick
        Dim NowNode As TreeNode = trvGroup.SelectedNode
        Dim nIdx As Long
        nIdx = getNoteIndex(trvGroup.SelectedNode.Name)

        Select Case NowNode.ImageKey
            Case "Group"
            Case "Note"
                If nIdx > -1 Then
                    If NoteList(nIdx).State = -1 Then
                        If MsgBox(gtLanguage.Msgbox.DeleteNoteRedo, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                    If NoteList(nIdx).State < 1 Then
                        If NoteList(nIdx).Password = "" Then
                            NoteList(nIdx).State = 1
                            NowNode.ForeColor = Color.DarkBlue
                        Else
                            NoteList(nIdx).State = 2
                            NowNode.ForeColor = Color.DarkGreen
                        End If
                        ProcessSend("DalneNix5.exe", 12, NoteList(nIdx).IDX)
                    Else
                        ProcessSend("DalneNix5.exe", 19, NoteList(nIdx).IDX)
                    End If
                End If
            Case "User"
            Case "Schedule"
        End Select

    End Sub

    ''' <summary>
    ''' Fills the information box and the viewer for the selected node. Groups read their memo from
    ''' GroupList by key, which relies on setSave keeping GroupList in step with the tree. Any
    ''' failure, such as a key that no list holds, is swallowed and leaves the view reset.
    ''' </summary>
    Private Sub trvGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect

        Try
            Dim Nidx As Integer
            txtView.BackColor = Color.White
            txtView.Rtf = ""

            Select Case e.Node.ImageKey
                Case "Group"
                    txtInformation.Text = getGroupInformation(e.Node)
                    txtView.BackColor = Color.White
                    txtView.Text = GroupList(getGroupIndex(e.Node.Name)).Memo
                    Exit Sub
                Case "Note"
                    Nidx = getNoteIndex(e.Node.Name)
                    txtInformation.Text = getNoteInformation(Nidx)
                    Try
                        ' A note colour that BackColor rejects falls back to white.
                        txtView.BackColor = NoteList(Nidx).Color
                    Catch ex As Exception
                        txtView.BackColor = Color.White
                    End Try

                    txtView.WordWrap = NoteList(Nidx).WordWrap
                    If NoteList(Nidx).Password = "" Then
                        txtView.Rtf = NoteList(Nidx).Text
                    Else
                        ' A note with a password shows this fixed RTF message instead of its text.
                        txtView.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset129 \'b1\'bc\'b8\'b2;}} {\colortbl ;\red255\green0\blue0;} \viewkind4\uc1\pard\qc\cf1\lang1042\f0\fs18\par \{\'c0\'e1\'b0\'dc\'c0\'d6\'c0\'bd\}\cf0\par }"
                    End If
                    ' A note with an AddOn value shows the add-on label as plain text on white,
                    ' replacing whatever was loaded above.
                    If Not (NoteList(Nidx).AddOn = "") Then
                        txtView.BackColor = Color.White
                        With txtView
                            .Text = gtLanguage.ToolTip.ExtensionFunction & ": " & NoteList(Nidx).AddOn
                        End With
                    End If

                Case "User"
                    txtInformation.Text = getUserInformation(getUserIndex(e.Node.Name))
                    txtView.BackColor = Color.White
                    txtView.Text = UserList(getUserIndex(( _
                                  e.Node.Name))).Memo
                    Exit Sub
                Case "Schedule"
                    txtView.BackColor = Color.White
                    txtView.Text = ScheduleList(getScheduleIndex(e.Node.Name)).Text
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a multi-line summary. A top-level node has no Parent, so reading its name throws and
    ''' the catch writes "Root". Sub Item counts direct children only, including the note, user and
    ''' schedule nodes currently shown.
    ''' </summary>
    Function getGroupInformation(ByVal sNode As TreeNode) As String
        getGroupInformation = ""
        getGroupInformation &= "Subject: " & sNode.Text & vbCrLf
        getGroupInformation &= "Level: " & sNode.Level & vbCrLf
        getGroupInformation &= "Key: " & sNode.Name & vbCrLf
        getGroupInformation &= "Parent Group: "

        Try
            If Not (sNode.Parent.Name = "") Then
                getGroupInformation &= getGroupName(sNode.Parent.Name) & vbCrLf
            Else
                getGroupInformation &= "Root" & vbCrLf
            End If
        Catch ex As Exception
            getGroupInformation &= "Root" & vbCrLf
        End Try

        getGroupInformation &= "Sub Item: " & sNode.Nodes.Count & vbCrLf
    End Function

    ''' <summary>
    ''' Lists name, IP and group name for the user at uIDX; an index of -1 throws, which the
    ''' AfterSelect caller swallows.
    ''' </summary>
    Function getUserInformation(ByVal uIDX As Integer) As String
        getUserInformation = ""
        getUserInformation &= "Name: " & UserList(uIDX).Name & vbCrLf
        getUserInformation &= "IP: " & UserList(uIDX).IP & vbCrLf
        getUserInformation &= "Group: " & getGroupName(UserList(uIDX).Group) & vbCrLf
    End Function

    ''' <summary>
    ''' Insert adds a group, Enter edits the selection and Delete deletes it, all through the same
    ''' handlers as the menu.
    ''' </summary>
    Private Sub trvGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trvGroup.KeyDown
        Select Case e.KeyCode
            Case Keys.Insert
                mnuGroup_Click(sender, e)
            Case Keys.Enter
                mnuEdit_Click(sender, e)
            Case Keys.Delete
                mnuDelete_Click(sender, e)
        End Select
    End Sub

    Private Sub trvGroup_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trvGroup.ItemDrag
        ' The dragged TreeNode is stored under its type's full name, the format string the other
        ' drag handlers test for.
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Selects the node under the cursor, because DragDrop reads SelectedNode as the target. It
    ''' walks up from that node and refuses the drop when the dragged node is the target or one of
    ''' its ancestors, so a node cannot be dropped into its own subtree. Over empty space the target
    ''' is Nothing, and a Move is allowed, which DragDrop treats as a drop at the top level.
    ''' </summary>
    Private Sub trvGroup_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragOver
        Dim targetPoint As Point
        Dim targetNode As TreeNode
        Dim dropNode As TreeNode
        Dim thisTreeView As TreeView = CType(sender, TreeView)

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            ' Set target drop node
            targetPoint = CType(sender, TreeView).PointToClient( _
            New Point(e.X, e.Y))

            targetNode = thisTreeView.GetNodeAt(targetPoint)

            If Not (thisTreeView Is targetNode) Then
                thisTreeView.SelectedNode = targetNode

                'Obtain the selected node
                dropNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

                While Not (targetNode Is Nothing)
                    If targetNode Is dropNode Then
                        e.Effect = DragDropEffects.None
                        Exit Sub
                    End If
                    targetNode = targetNode.Parent
                End While
            End If

            'Set drag option
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Climbs from the target to its nearest group, so items only land inside groups. Example: a
    ''' drop onto a note in group A puts the dragged node into A. If there is no group above the
    ''' target, the node goes to the top level. setSave then records the new parents through
    ''' SaveRecursive.
    ''' </summary>
    Private Sub trvGroup_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragDrop
        Dim thisTreeView As TreeView = CType(sender, TreeView)
        Dim dropNode As TreeNode

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then

            dropNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

            Dim targetNode As TreeNode = thisTreeView.SelectedNode

            While targetNode IsNot Nothing AndAlso targetNode.ImageKey <> "Group"
                targetNode = targetNode.Parent
            End While

            ' The node must leave its old collection before it can be added to the new one.
            dropNode.Remove()

            If targetNode Is Nothing Then
                thisTreeView.Nodes.Add(dropNode)
            Else
                targetNode.Nodes.Add(dropNode)
            End If

            dropNode.EnsureVisible()
            thisTreeView.SelectedNode = dropNode
            e.Effect = DragDropEffects.Move
            setSave()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only tree-node data, so drags from elsewhere show the no-drop cursor.
    ''' </summary>
    Private Sub trvGroup_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move 'allowed  
        Else
            e.Effect = DragDropEffects.None 'off  
        End If
    End Sub

End Class
