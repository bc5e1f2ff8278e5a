''' <summary>
''' Asks for a password and hands the typed text back through the shared rtnStr variable. Only the
''' OK path (the button or Enter) sets rtnStr; Cancel closes without touching it, so rtnStr keeps
''' whatever value it held before.
''' </summary>
Public Class frmPassword
    Public pForm As frmNote

    Private Sub frmPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPassword.Text = ""

    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ProgramShutDown = False Then
            ' This is skipped while ProgramShutDown is True, so the closing animation runs only on
            ' a normal close.
            AnimateWindow(Me.Handle.ToInt32, 500, &H90000)
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        rtnStr = txtPassword.Text
        Me.Close()
    End Sub

    Private Sub btnCencle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCencle.Click
        Me.Close()
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the OK handler, so it also stores the text and closes the form.
            btnOk_Click(sender, e)
        End If
    End Sub
End Class
