''' <summary>
''' Lets the user pick a group from a tree and also maintain that tree. Choosing a node by OK,
''' double-click or Enter copies its text into pGroup and its Name key into pGroupKey, then closes
''' the dialog; the caller must set both fields before showing it. Add, edit, delete and
''' drag-and-drop change the tree, and after each one setSave flattens the whole tree into
''' GroupList, parents before children, and calls GroupFileSave. Add and edit pass the parent key,
''' the parent path and the node key to frmGroupEdit and show it modally.
''' </summary>
Public Class dlgGroupSelect

    '------------------------------------------------------------------------------------
    Public pGroup As Object, pGroupKey As TextBox

    '------------------------------------------------------------------------------------
    Private Sub dlgGroupSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowGroup(trvGroup, False)
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub btnAllOpen_Click(sender As Object, e As EventArgs) Handles btnAllOpen.Click
        trvGroup.ExpandAll()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub btnAllClose_Click(sender As Object, e As EventArgs) Handles btnAllClose.Click
        trvGroup.CollapseAll()
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        SelectGroup()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub trvGroup_DoubleClick(sender As Object, e As EventArgs) Handles trvGroup.DoubleClick
        SelectGroup()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub trvGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles trvGroup.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectGroup()
        End If
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub SelectGroup()
        ' With no node selected, OK, double-click and Enter do nothing and the dialog stays open.
        If trvGroup.SelectedNode Is Nothing Then Exit Sub
        ' pGroup is a late-bound Object, so any control with a Text property works here; pGroupKey
        ' receives the node's Name, which serves as the group key.
        pGroup.Text = trvGroup.SelectedNode.Text
        pGroupKey.Text = trvGroup.SelectedNode.Name
        Me.Close()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub btnCancle_Click(sender As Object, e As EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub
    '================================================================================================================================
    Private Sub mnuAdd_Click(sender As Object, e As EventArgs) Handles mnuAdd.Click
        mnuGroup_Click("", Nothing)
    End Sub
    Private Sub mnuGroup_Click(sender As Object, e As EventArgs)
        Dim gParent, gParentname As String

        Try
            ' If the tree has nodes but none is selected, SelectedNode.Name throws. The catch then
            ' sets an empty parent, the same as for an empty tree, so the new group goes at the
            ' root.
            If trvGroup.Nodes.Count = 0 Then
                gParent = ""
                gParentname = ""
            Else
                gParent = trvGroup.SelectedNode.Name
                gParentname = trvGroup.SelectedNode.FullPath
            End If
        Catch ex As Exception
            gParent = ""
            gParentname = ""
        End Try
        With frmGroupEdit
            .pForm = Me
            .gParent = gParent
            .gParentName = gParentname
            .txtText.Text = ""
            .txtMemo.Text = ""

            ' With no parent the root option is forced on and locked; under a parent the user may
            ' still choose root.
            If gParent = "" Then
                .chkRoot.Checked = True
                .chkRoot.Enabled = False
            Else
                .chkRoot.Checked = False
                .chkRoot.Enabled = True
            End If

            ' An empty gKey marks a new group, while mnuEdit passes the selected node's Name
            ' instead.
            .gKey = ""
            .ShowDialog()
            trvGroup.Focus()
            ' setSave runs however the edit dialog was closed and rebuilds the saved list from the
            ' tree as it now stands.
            setSave()

        End With
    End Sub
    Private Function CreateSelectGroup() As String
        Try
            If trvGroup.SelectedNode.Level = 0 Then
                Return ""
            Else
                If trvGroup.SelectedNode.ImageKey = "Group" Then
                    Return trvGroup.SelectedNode.Name
                Else
                    Return trvGroup.SelectedNode.Parent.Name
                End If
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Sub setSave()
        ' Starting from an empty array makes the list mirror the current tree exactly, with no
        ' leftovers from an earlier save.
        GroupList = New GroupType() {}
        Dim n As TreeNode
        For Each n In trvGroup.Nodes
            SaveRecursive(n)
        Next

        '--- 트리 설정
        GroupFileSave()
    End Sub
    Private Sub SaveRecursive(ByVal n As TreeNode)

        Dim n1 As TreeNode
        Dim ParentKey As String

        If n.Level = 0 Then
            ParentKey = ""
        Else
            ParentKey = n.Parent.Name
        End If
        ' ReDim Preserve with the old length as the new upper bound grows the array by one. For
        ' example, 3 entries (0..2) become 0..3, and the new node fills index 3.
        ReDim Preserve GroupList(GroupList.Length)
        ' Each node is written before its children, so parents always come first. A root A with
        ' child B gives A with ParentKey "", then B with A's Name as ParentKey.
        GroupList(GroupList.Length - 1).ParentKey = ParentKey
        GroupList(GroupList.Length - 1).Key = n.Name
        GroupList(GroupList.Length - 1).Text = n.Text
        ' The memo is kept in the node's Tag, which is also where mnuEdit reads it from.
        GroupList(GroupList.Length - 1).Memo = n.Tag

        For Each n1 In n.Nodes
            SaveRecursive(n1)
        Next
    End Sub

    Private Sub mnuEdit_Click(sender As Object, e As EventArgs) Handles mnuEdit.Click
        Dim gParent, gParentname As String
        If trvGroup.SelectedNode Is Nothing Then Exit Sub

        ' The parent comes from the selected node's own parent. chkRoot is locked below, so an
        ' edit cannot move a group to or from the root.
        If trvGroup.SelectedNode.Level = 0 Then
            gParent = ""
            gParentname = ""
        Else
            gParent = trvGroup.SelectedNode.Parent.Name
            gParentname = trvGroup.SelectedNode.Parent.FullPath
        End If
        With frmGroupEdit
            .pForm = Me
            .gParent = gParent
            .gParentName = gParentname
            If gParent = "" Then
                .chkRoot.Checked = True
            Else
                .chkRoot.Checked = False
            End If
            .chkRoot.Enabled = False
            .gKey = trvGroup.SelectedNode.Name
            .txtText.Text = trvGroup.SelectedNode.Text
            .txtMemo.Text = trvGroup.SelectedNode.Tag
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
            trvGroup.Focus()
            setSave()

        End With
    End Sub
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        '---------------------------------
        Dim AnyNode As TreeNode = trvGroup.SelectedNode
        If AnyNode Is Nothing Then Exit Sub

        If MsgBox("'" & AnyNode.Text & "' " & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' GetNodeCount(True) counts all descendants. A group with one child that has two children
        ' of its own gives 3, and that count is formatted into a second confirmation.
        If AnyNode.GetNodeCount(True) > 0 Then
            If MsgBox("'" & AnyNode.Text & "' " & Format(AnyNode.GetNodeCount(True), gtLanguage.Msgbox.SubGroupAllDelete) _
                      & vbCrLf & vbCrLf & gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        ' Remove takes the whole subtree with it, which is why the descendant count is confirmed
        ' first.
        trvGroup.SelectedNode.Remove()
        If trvGroup.Nodes.Count = 0 Then
            trvGroup.Focus()
        End If
        setSave()
        trvGroup.Focus()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub mnuAllOpen_Click(sender As Object, e As EventArgs) Handles mnuAllOpen.Click
        trvGroup.ExpandAll()
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub mnuAllClose_Click(sender As Object, e As EventArgs) Handles mnuAllClose.Click
        trvGroup.CollapseAll()
    End Sub
    '------------------------------------------------------------------------------------
    'DragDrop 트리
    '------------------------------------------------------------------------------------
    Private Sub trvGroup_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles trvGroup.ItemDrag
        'Set the drag node and initiate the DragDrop
        Me.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub
    '------------------------------------------------------------------------------------
    Private Sub trvGroup_DragOver(sender As Object, e As DragEventArgs) Handles trvGroup.DragOver
        Const fmt As String = "System.Windows.Forms.TreeNode"
        If (Not e.Data.GetDataPresent(fmt, True)) Then Exit Sub
        Dim targetPoint As Point
        Dim targetNode As TreeNode, dropNode As TreeNode, n As TreeNode

        Dim DragTreeView As TreeView = CType(sender, TreeView)
        Dim DropTreeView As TreeView = CType(sender, TreeView)

        ' The drag position arrives in screen coordinates and must be converted to client
        ' coordinates before GetNodeCount can hit-test it with GetNodeAt.
        targetPoint = DropTreeView.PointToClient(New Point(e.X, e.Y))
        targetNode = DragTreeView.GetNodeAt(targetPoint)
        If DragTreeView IsNot targetNode Then
            ' Selecting the node under the cursor here is what lets DragDrop later read its target
            ' from SelectedNode.
            DragTreeView.SelectedNode = targetNode
            dropNode = CType(e.Data.GetData(fmt), TreeNode)
            n = targetNode
            ' Walking from the target up to the root stops a node from being dropped into itself
            ' or one of its descendants. Dragging A over its grandchild C checks C, then B, then
            ' A, and A matches, so the drop is refused.
            Do Until n Is Nothing
                If n Is dropNode Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
                n = n.Parent
            Loop
        End If
        e.Effect = DragDropEffects.Move
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub trvGroup_DragDrop(sender As Object, e As DragEventArgs) Handles trvGroup.DragDrop
        Const fmt As String = "System.Windows.Forms.TreeNode"
        If e.Data.GetDataPresent(fmt, True) = False Then Exit Sub

        Dim DragTreeView As TreeView = CType(sender, TreeView)
        Dim sourceNode As TreeNode = CType(e.Data.GetData(fmt), TreeNode)
        Dim targetNode As TreeNode

        targetNode = DragTreeView.SelectedNode
        ' The drop goes into the nearest ancestor-or-self whose ImageKey is "Group". Dropping on a
        ' non-group leaf under group G moves the node into G; if no such ancestor exists, it goes
        ' to the root.
        Do Until targetNode Is Nothing OrElse targetNode.ImageKey = "Group"
            targetNode = targetNode.Parent
        Loop

        ' The node is detached before it is added because a TreeNode can belong to only one Nodes
        ' collection at a time.
        sourceNode.Remove()

        If targetNode Is Nothing Then
            DragTreeView.Nodes.Add(sourceNode)
        Else
            targetNode.Nodes.Add(sourceNode)
        End If
        sourceNode.EnsureVisible()
        DragTreeView.SelectedNode = sourceNode

        e.Effect = DragDropEffects.Move
        ' Saving after the move keeps the stored parent keys in step with the new position.
        setSave()

    End Sub

    '------------------------------------------------------------------------------------
    Private Sub trvGroup_DragEnter(sender As Object, e As DragEventArgs) Handles trvGroup.DragEnter
        ' Only TreeNode payloads are accepted, so other data dragged over the tree shows the
        ' no-drop cursor.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) = True Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

End Class
