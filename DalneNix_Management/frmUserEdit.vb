''' <summary>
''' Edits one entry of the shared UserList array, chosen by uIDX, where -1 means a new entry. On
''' load, setUser fills the text boxes from that entry or clears them for a new one. OK writes every
''' box back, first appending an element when adding, and closes with DialogResult OK.
''' Double-clicking the group box lets dlgGroupSelect fill both the group name and key boxes.
''' </summary>
Public Class frmUserEdit

    ''' <summary>
    ''' Set by the caller before the form loads: -1 adds, any other value must be a valid UserList
    ''' index.
    ''' </summary>
    Public uIDX As Integer

    Private Sub frmUserEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setUser()
    End Sub

    Private Sub setUser()
        If Not uIDX = -1 Then
            txtGroup.Text = getGroupName(UserList(uIDX).Group)
            ' The displayed name comes from getGroupName, while the hidden key box holds the value
            ' that btnOk saves.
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
            ' The new index is the old length. For example, with 3 entries uIDX becomes 3, and
            ' ReDim Preserve UserList(3) keeps the data and allows indexes 0 to 3.
            uIDX = UserList.Length
            ReDim Preserve UserList(UserList.Length)
            With UserList(uIDX)
                ' Time parts are joined without padding and then followed by the index.
                .IDX = "U" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & uIDX
                .CreateUser = DalnenixConfig.UserName
                .CreateDate = Now
            End With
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

    Private Sub txtGroup_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.DoubleClick

        ' Passes the text boxes themselves, so the dialog can write the chosen name and key
        ' straight into this form.
        dlgGroupSelect.pGroup = txtGroup
        dlgGroupSelect.pGroupKey = txtGroupKey
        dlgGroupSelect.ShowDialog()
    End Sub
End Class
