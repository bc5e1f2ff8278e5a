''' <summary>
''' Dialog that adds a new group node or renames an existing one in the tree on the owning frmGroup
''' form. The caller sets pForm, gParent (the parent node's key), gParentName and gKey before
''' showing it. An empty gKey means add; otherwise the node whose key is gKey has its Text and Tag
''' replaced. New nodes go at the tree root when there is no parent or the root checkbox is ticked;
''' otherwise they go under the node found by gParent. The memo text is stored in the node's Tag.
''' </summary>
Public Class frmGroupEdit
    Public pForm As frmGroup
    Public gParent As String
    Public gParentName As String
    Public gKey As String


    Private Sub frmGroupEdit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtText.Focus()
    End Sub

    Private Sub frmGroupEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty gParent means the new group belongs at the top level, so the label names Root
        ' instead of a parent.
        If Not gParent = "" Then
            labParent.Text = gParentName & " ->"
        Else
            labParent.Text = "Root ->"
        End If
        txtText.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtText.Text = "" Then
            MsgBox("이름을 입력하셔야 합니다.", MsgBoxStyle.Information)
            txtText.Focus()
            Exit Sub
        End If

        Dim gNewKey As String


        If gKey = "" Then

            ' The key joins the current time parts and the root node count with no padding, and is
            ' looked up again with Nodes.Find below.
            gNewKey = "G" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & pForm.trvGroup.Nodes.Count
            ' The root checkbox overrides a known parent, so a group can be created at the top
            ' level even when it was opened from a child.
            If gParent = "" Or chkRoot.Checked Then
                pForm.trvGroup.Nodes.Add(gNewKey, txtText.Text, "Group", "Group")
            Else
                ' Searching with True looks through all levels, so gParent may name a node at any
                ' depth.
                Dim opParent As TreeNode() = pForm.trvGroup.Nodes.Find(gParent, True)
                If opParent.Length > 0 Then
                    opParent(0).Nodes.Add(gNewKey, txtText.Text, "Group", "Group")
                End If
                opParent(0).Expand()
            End If

            ' The new node is found again by key because Nodes.Add is called in two branches.
            Dim oNode As TreeNode() = pForm.trvGroup.Nodes.Find(gNewKey, True)
            If oNode.Length > 0 Then
                oNode(0).Tag = txtMemo.Text
            End If


        Else
            ' Edit mode changes the node in place, so its key, position and children stay as they
            ' were.
            Dim oNode As TreeNode() = pForm.trvGroup.Nodes.Find(gKey, True)
            If oNode.Length > 0 Then
                oNode(0).Text = txtText.Text
                oNode(0).Tag = txtMemo.Text
            End If
        End If
        Me.Close()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Close()
    End Sub

    Private Sub txtText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        ' Enter acts like OK, so an empty name still shows the prompt; Escape closes without
        ' saving.
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub chkRoot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRoot.CheckedChanged
        If chkRoot.Checked Then
            labParent.Text = "Root ->"
        Else
            If Not gParent = "" Then
                labParent.Text = gParentName & " ->"
            Else
                labParent.Text = "Root ->"
            End If
        End If
    End Sub
End Class
