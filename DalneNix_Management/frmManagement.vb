''' <summary>
''' The main window. It shows one view at a time (frmGroup, frmNote, frmSchedule, frmUser,
''' frmKeyMacro) inside panMain, and the toolbar buttons call that view's setAdd, setEdit,
''' setDelete, setSave and setList.
''' </summary>
Public Class frmManagement

    ' Late bound: every view has pForm and setStart/setList/setAdd/setEdit/setDelete/setSave.
    Private nowForm As Object = Nothing

    Private Sub frmManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setView(frmGroup)
    End Sub

    ''' <summary>
    ''' frmStart is the application's main form, so closing it ends the program.
    ''' </summary>
    Private Sub frmManagement_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ProgramShutDown = True
        frmStart.Close()
    End Sub

    ''' <summary>
    ''' Docks the view into panMain and starts it. The search box shows by default and the sort
    ''' box is hidden; each view's setStart then sets what it uses.
    ''' </summary>
    Private Sub setView(ByVal vForm As Form)
        If nowForm IsNot Nothing Then nowForm.Hide()
        nowForm = vForm
        nowForm.pForm = Me

        vForm.TopLevel = False
        vForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        vForm.Dock = DockStyle.Fill
        panMain.Controls.Add(vForm)

        txtSearch.Visible = True
        linGroup.Visible = True
        cobSortType.Visible = False
        linSortType.Visible = False

        vForm.Show()
        nowForm.setStart()
    End Sub

    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        setView(frmGroup)
    End Sub

    Private Sub btnNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNote.Click
        setView(frmNote)
    End Sub

    Private Sub btnSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchedule.Click
        setView(frmSchedule)
    End Sub

    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        setView(frmUser)
    End Sub

    Private Sub btnKeyMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeyMacro.Click
        setView(frmKeyMacro)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        nowForm.setAdd()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        nowForm.setEdit()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        nowForm.setDelete()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        nowForm.setSave()
    End Sub

    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        nowForm.setList()
    End Sub

    ''' <summary>
    ''' Enter applies the search text. The user view refills its rows with UserListSet; its setList
    ''' would reread the file and ping every user.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If nowForm Is frmUser Then
                frmUser.UserListSet()
            Else
                nowForm.setList()
            End If
        End If
    End Sub

    Private Sub cobSortType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobSortType.SelectedIndexChanged
        If nowForm Is frmUser Then
            frmUser.UserListSet()
        End If
    End Sub

End Class
