''' <summary>
''' Edits one entry of the shared UserList array, or appends a new one, through a dialog form. The
''' caller sets uIDX before showing the form: an existing index fills the fields on load, while -1
''' starts blank. OK writes the fields back into UserList and closes with DialogResult.OK, while
''' Cancel leaves UserList untouched. Group choice goes through dlgGroupSelect, which receives the
''' two group text boxes.
''' </summary>
Public Class frmUserEdit

    ''' <summary>
    ''' Index into UserList, or -1 for a new entry; after OK on a new entry it holds the appended
    ''' index.
    ''' </summary>
    Public uIDX As Integer

    Private Sub frmUserEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setUser()
    End Sub

    Private Sub setUser()
        If uIDX <> -1 Then
            txtGroup.Text = getGroupName(UserList(uIDX).Group)
            txtGroupKey.Text = UserList(uIDX).Group
            txtName.Text = UserList(uIDX).Name
            txtNickName.Text = UserList(uIDX).NickName
            txtIP.Text = UserList(uIDX).IP
            txtOffice.Text = UserList(uIDX).Office
            txtPlace.Text = UserList(uIDX).Place
            txtHitname.Text = UserList(uIDX).Hitname
            txtEMail.Text = UserList(uIDX).EMail
            txtMemo.Text = UserList(uIDX).Memo

        Else
            txtName.Text = ""
            txtNickName.Text = ""
            txtIP.Text = ""
            txtOffice.Text = ""
            txtPlace.Text = ""
            txtHitname.Text = ""
            txtEMail.Text = ""
            txtMemo.Text = ""
        End If
        txtName.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If uIDX = -1 Then
            uIDX = UserList.Length
            ' Grows UserList by one while keeping existing entries; with 3 entries, uIDX becomes 3
            ' and the upper bound becomes 3.
            ReDim Preserve UserList(uIDX)

            UserList(uIDX).IDX = "U" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & uIDX
            UserList(uIDX).CreateUser = DalnenixConfig.UserName
            UserList(uIDX).CreateDate = Now
        Else
            UserList(uIDX).UpdateDate = Now
        End If


        UserList(uIDX).Group = txtGroupKey.Text
        UserList(uIDX).Name = txtName.Text
        UserList(uIDX).NickName = txtNickName.Text
        UserList(uIDX).IP = txtIP.Text
        UserList(uIDX).Office = txtOffice.Text
        UserList(uIDX).Place = txtPlace.Text
        UserList(uIDX).Hitname = txtHitname.Text
        UserList(uIDX).EMail = txtEMail.Text
        UserList(uIDX).Memo = txtMemo.Text
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroup.DoubleClick
        ' Hands over the text boxes themselves so the dialog can fill in the group name and the
        ' key that btnOk_Click saves.
        My.Forms.dlgGroupSelect.pGroup = txtGroup
        My.Forms.dlgGroupSelect.pGroupKey = txtGroupKey
        My.Forms.dlgGroupSelect.ShowDialog()

    End Sub
End Class
