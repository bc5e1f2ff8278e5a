''' <summary>
''' Adds a group node to, or renames one in, the trvGroup tree of the dlgGroupSelect held in pForm.
''' The caller sets the shared fields first: gKey for the node being edited (empty means create),
''' gParent as the parent node's key and gParentName as its display text. The typed name becomes the
''' node's Text and the memo its Tag. chkRoot makes a new group top-level even when a parent is
''' given.
''' </summary>
Public Class frmGroupEdit

    Public pForm As dlgGroupSelect
    Public gParent As String
    Public gParentName As String
    Public gKey As String

    Private Sub frmGroupEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtText.Focus()
    End Sub

    Private Sub frmGroupEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gParent <> "" Then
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

        ' An empty gKey selects the create path; otherwise the existing node with key gKey is
        ' edited in place.
        If gKey = "" Then
            ' The key joins the current date and time parts, unpadded and with no separators, and
            ' appends the number of top-level nodes only, not all nodes.
            Dim sKey = "G" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & pForm.trvGroup.Nodes.Count

            If gParent = "" Or chkRoot.Checked Then
                pForm.trvGroup.Nodes.Add(sKey, txtText.Text, "Group", "Group")
            Else
                ' Find with True searches every level of the tree; if no node has key gParent,
                ' nothing is added.
                Dim tNode() As TreeNode = pForm.trvGroup.Nodes.Find(gParent, True)
                If tNode.Length > 0 Then
                    tNode(0).Nodes.Add(sKey, txtText.Text, "Group", "Group")
                    tNode(0).Expand()
                End If
            End If

            ' The new node is looked up again by key to store the memo in its Tag; if the parent
            ' was not found, this finds nothing and no memo is kept.
            Dim tarNode() As TreeNode = pForm.trvGroup.Nodes.Find(sKey, True)
            If tarNode.Length > 0 Then
                tarNode(0).Tag = txtMemo.Text
            End If
        Else
            Dim tNode() As TreeNode = pForm.trvGroup.Nodes.Find(gKey, True)
            If tNode.Length > 0 Then
                tNode(0).Text = txtText.Text
                tNode(0).Tag = txtMemo.Text
            End If
        End If

        Me.Close()

    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub


    Private Sub txtText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the OK handler, so the empty-name check and the close apply.
            Call btnOk_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub chkRoot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRoot.CheckedChanged
        ' Unchecking restores the same label that Load chose from gParent.
        If chkRoot.Checked Then
            labParent.Text = "Root ->"
        Else
            If gParent <> "" Then
                labParent.Text = gParentName & " ->"
            Else
                labParent.Text = "Root ->"
            End If
        End If

    End Sub

End Class
