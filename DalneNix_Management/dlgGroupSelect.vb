''' <summary>
''' Shows groups in a tree and lets the user pick one with OK, a double-click or Enter, all of which
''' go through SelectGroup. The caller sets pGroup and pGroupKey before showing the dialog.
''' SelectGroup writes the chosen node's Text and Name into them, then closes.
''' </summary>
Public Class dlgGroupSelect

    ''' <summary>
    ''' These are declared As Object, so .Text is late-bound, and a value without a Text member
    ''' fails only at runtime.
    ''' </summary>
    Public pGroup, pGroupKey As Object

    Private Sub dlgGroupSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ShowGroup(trvGroup)

    End Sub

    Private Sub btnAllOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllOpen.Click
        trvGroup.ExpandAll()
    End Sub

    Private Sub btnAllClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllClose.Click
        trvGroup.CollapseAll()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SelectGroup()
    End Sub

    Private Sub trvGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trvGroup.DoubleClick
        SelectGroup()
    End Sub

    Private Sub trvGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trvGroup.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectGroup()
        End If
    End Sub

    Private Sub SelectGroup()
        ' With nothing selected, the dialog stays open and both targets stay unchanged.
        If trvGroup.SelectedNode Is Nothing Then Exit Sub
        pGroup.Text = trvGroup.SelectedNode.Text
        pGroupKey.Text = trvGroup.SelectedNode.Name
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub
End Class
