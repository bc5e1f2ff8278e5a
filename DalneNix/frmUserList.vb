Imports System.Windows.Forms
Public Class frmUserList
    ''' <summary>
    ''' Holds the images for the tree under the keys Group, Note, User and Schedule; elsewhere a
    ''' node's kind is told by comparing its ImageKey or SelectedImageKey with these same strings.
    ''' </summary>
    Dim imgList As New ImageList
    ''' <summary>
    ''' Stays False until an add, edit, delete or a changed group for a user sets it.
    ''' </summary>
    Dim UserChange As Boolean = False
    ''' <summary>
    ''' Holds an index into UserList, with -1 meaning no user is picked; btnEdit and btnDelete act
    ''' on it.
    ''' </summary>
    Dim SelectUserIDX As Integer = -1
    ''' <summary>
    ''' Holds an index into GroupList, with -1 meaning no group is picked; btnAdd uses it to fill in
    ''' the group for a new user.
    ''' </summary>
    Dim SelectGroupIDX As Integer = -1

    Private Sub frmUserList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The window is animated as it closes only when the program is not shutting down.
        If ProgramShutDown = False Then
            AnimateWindow(Me.Handle.ToInt32, 500, &H90000)
        End If
    End Sub

    Private Sub frmUserList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        imgList.Images.Add("Group", My.Resources.sSize)
        imgList.Images.Add("Note", My.Resources.sNew)
        imgList.Images.Add("User", My.Resources.sUser)
        imgList.Images.Add("Schedule", My.Resources.sSchedule)
        ' The image keys must be in place before setList builds the nodes that name them.
        trvGroup.ImageList = imgList
        Me.setList()
    End Sub

    Public Sub setList()
        ' ShowGroup fills the tree first, and UserReLoad then hangs user nodes under it, so a
        ' user's group node must already exist when it is looked up.
        ShowGroup(trvGroup, False)
        Me.UserReLoad()
    End Sub

    Public Sub UserReLoad()
        ' Walks the top level from the last node back. Removing a node shifts only the siblings
        ' after it, which have already been visited, so none is stepped over.
        For i As Integer = trvGroup.Nodes.Count - 1 To 0 Step -1
            DeleteRecursive(trvGroup.Nodes(i), "User")
        Next
        For i As Integer = 0 To UserList.Length - 1
            ' Find searches every level by node Name, so a user lands under the first node whose
            ' name equals its Group; if there is no match, the user is added at the top level.
            Dim tnd() As TreeNode = trvGroup.Nodes.Find(UserList(i).Group, True)
            If tnd.Length > 0 Then
                ' The node's Name is the user's IDX and its text is NickName(Name), so for a user
                ' Bob with nickname B the text is "B(Bob)".
                tnd(0).Nodes.Add(UserList(i).IDX, UserList(i).NickName & "(" & UserList(i).Name & ")", "User", "User")
            Else
                trvGroup.Nodes.Add(UserList(i).IDX, UserList(i).NickName & "(" & UserList(i).Name & ")", "User", "User")
            End If
        Next
    End Sub

    Private Sub SaveRecursive(ByVal n As TreeNode)
        Dim cnd As TreeNode
        Dim pNode As String
        ' A top-level node has no parent, so an empty parent key marks it as a root.
        If n.Level = 0 Then
            pNode = ""
        Else
            pNode = n.Parent.Name
        End If
        If n.ImageKey = "Group" Then
            ' Each group grows GroupList by one, which setSave emptied beforehand, so the array is
            ' rebuilt in pre-order with every parent ahead of its children.
            ReDim Preserve GroupList(GroupList.Length)
            GroupList(GroupList.Length - 1).ParentKey = pNode
            GroupList(GroupList.Length - 1).Key = n.Name
            GroupList(GroupList.Length - 1).Text = n.Text
            GroupList(GroupList.Length - 1).Memo = n.Tag
        End If
        Dim idx As Integer = getUserIndex(n.Name)
        If n.ImageKey = "User" And idx <> -1 Then
            ' UserChange is set when a user's group actually differs (and by add, edit and delete),
            ' and setSave uses it to decide whether to write the user file.
            If UserList(idx).Group <> pNode Then
                UserList(idx).Group = pNode
                Me.UserChange = True
            End If
        End If
        ' Recursion goes depth-first through every child, so users nested at any depth have their
        ' group brought up to date.
        For Each cnd In n.Nodes
            Call SaveRecursive(cnd)
        Next
    End Sub

	Private Sub DeleteRecursive(ByVal n As TreeNode, ByVal DeleteKey As String)
		If n.ImageKey = DeleteKey Then
			' Removing a node takes its subtree along, but the loop below still walks that
			' detached subtree, which does no harm.
			n.Remove()
		End If
		' The loop goes backwards so that removing child j does not shift the children not yet
		' visited.
		For j As Integer = n.Nodes.Count - 1 To 0 Step -1
			Call DeleteRecursive(n.Nodes(j), DeleteKey)
		Next
	End Sub
    Public Sub setSave()
        ' Empties GroupList so that SaveRecursive rebuilds it from the tree alone; groups that
        ' have gone from the tree are dropped.
        ReDim GroupList(-1)
        Dim node1 As TreeNode
		For Each node1 In trvGroup.Nodes
			Call SaveRecursive(node1)
        Next
		' The group file is always written, and the user file only when UserChange is set.
		GroupFileSave()
		If Me.UserChange Then
			UserFileSave()
		End If
    End Sub

    Private Sub trvGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect
        Try
            Dim nd As TreeNode = trvGroup.SelectedNode
            ' Nodes get the same key for ImageKey and SelectedImageKey, so either one tells users
            ' from groups. Any exception in here just clears the label.
            If trvGroup.SelectedNode.SelectedImageKey = "User" Then
                SelectUserIDX = getUserIndex(trvGroup.SelectedNode.Name)
                If SelectUserIDX > -1 Then labMessage.Text = UserList(SelectUserIDX).NickName & "(" & UserList(SelectUserIDX).Name & ")"
            End If
            If trvGroup.SelectedNode.SelectedImageKey = "Group" Then
                SelectGroupIDX = getGroupIndex(trvGroup.SelectedNode.Name)
                If SelectGroupIDX > -1 Then labMessage.Text = GroupList(SelectGroupIDX).Text
            End If
        Catch ex As Exception
            labMessage.Text = ""
        End Try
    End Sub

    Private Sub trvGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trvGroup.DoubleClick
        Dim nd As TreeNode = trvGroup.SelectedNode
        ' The index is looked up for whichever node was double-clicked, but a message opens only
        ' when that node is a user.
        SelectUserIDX = getUserIndex(trvGroup.SelectedNode.Name)
        If SelectUserIDX > -1 And nd.ImageKey = "User" Then
            DalnenixReceiveMessage(UserList(SelectUserIDX).IP, UserList(SelectUserIDX).Name, "")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmUserEdit.StartPosition = FormStartPosition.CenterParent
        ' Passes -1 here, where btnEdit passes the selected user's index.
        frmUserEdit.uIDX = -1
        ' Fills in the group of the last selected group node as the group for the new user.
        If SelectGroupIDX > -1 Then
            frmUserEdit.txtGroup.Text = GroupList(SelectGroupIDX).Text
            frmUserEdit.txtGroupKey.Text = GroupList(SelectGroupIDX).Key
        Else
            frmUserEdit.txtGroup.Text = ""
            frmUserEdit.txtGroupKey.Text = ""
        End If
        If frmUserEdit.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The list is rebuilt before saving so that SaveRecursive reads a tree that holds the
            ' new or edited user.
            Me.setList()
            Me.UserChange = True
            Me.setSave()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        frmUserEdit.StartPosition = FormStartPosition.CenterParent
        frmUserEdit.uIDX = SelectUserIDX
        If frmUserEdit.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.setList()
            Me.UserChange = True
            Me.setSave()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If SelectUserIDX > -1 Then
            If MsgBox(" '" & UserList(SelectUserIDX).Name & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Shifts later users down by one. For four users and index 1, entries 2 and 3 move to
            ' 1 and 2, and the ReDim keeps indexes 0 to 2.
            For I = SelectUserIDX To UserList.Length - 2
                UserList(I) = UserList(I + 1)
            Next
            ReDim Preserve UserList(UserList.Length - 2)
            Me.UserChange = True
            ' Saving runs before the tree is rebuilt, so the groups come from the tree as it was
            ' last arranged.
            Me.setSave()
            Me.setList()
            ' The deleted user's index, or one the tree picked while it was rebuilt, names another
            ' user now: nothing stays selected.
            SelectUserIDX = -1
        End If
    End Sub

    Private Sub trvGroup_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trvGroup.ItemDrag
        ' drag & drop
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub trvGroup_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragOver
        ' drag & drop
        If (Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            Return
        End If
        ' Drag coordinates are in screen space and must be made client-relative before GetNodeAt.
        Dim targetPoint As Point = DirectCast(sender, TreeView).PointToClient(New Point(e.X, e.Y))
        Dim targetNode As TreeNode = DirectCast(sender, TreeView).GetNodeAt(targetPoint)
        Dim treeView As TreeView = DirectCast(sender, TreeView)
        If treeView IsNot targetNode Then
            ' Selecting the node under the cursor is what trvGroup_DragDrop later reads as its
            ' drop target.
            treeView.SelectedNode = targetNode
            Dim draggedNode As TreeNode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            ' Walks up from the target. If the dragged node is the target or one of its ancestors,
            ' the drop is refused, so a group can't be moved into itself or its own subtree.
            While targetNode IsNot Nothing
                If targetNode Is draggedNode Then
                    e.Effect = DragDropEffects.None
                    Return
                End If
                targetNode = targetNode.Parent
            End While
        End If
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub trvGroup_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragDrop
        ' drag & drop
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            Return
        End If
        Dim treeView As TreeView = DirectCast(sender, TreeView)
        Dim draggedNode As TreeNode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        Dim targetNode As TreeNode = treeView.SelectedNode
        ' Climbs to the nearest Group node, so dropping on a user puts the dragged node into that
        ' user's group, and dropping where no group lies above puts it at the top level.
        While targetNode IsNot Nothing AndAlso targetNode.ImageKey <> "Group"
            targetNode = targetNode.Parent
        End While
        ' The node is detached first, because a TreeNode can belong to only one collection at a
        ' time.
        draggedNode.Remove()
        If targetNode Is Nothing Then
            treeView.Nodes.Add(draggedNode)
        Else
            targetNode.Nodes.Add(draggedNode)
        End If
        draggedNode.EnsureVisible()
        treeView.SelectedNode = draggedNode
        e.Effect = DragDropEffects.Move
        ' Saving writes the new parent back as the group's ParentKey, or as the user's Group if it
        ' changed.
        Me.setSave()
    End Sub

    Private Sub trvGroup_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trvGroup.DragEnter
        ' drag & drop
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
End Class
