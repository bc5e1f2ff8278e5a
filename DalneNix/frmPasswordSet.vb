''' <summary>
''' Sets, changes or removes a password, depending on whether Password is empty when the form loads.
''' A non-empty Password first shows panKey to ask for the current value; a match unlocks the entry
''' boxes, prefilled, and reveals the erase button. The outcome is written to the shared rtnStr: the
''' new text on OK, or empty on erase. pMode chooses whether pForm's button image or pNote's lock
''' picture is updated, so the caller must set the matching reference before showing the form.
''' </summary>
Public Class frmPasswordSet
    Public Password As String
    Public pMode As String
    Public pNote As frmNote
    Public pForm As frmNoteSet

    Private Sub frmPasswordSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Erase stays hidden until the current password has been verified, so it never appears for
        ' a note that has no password.
        btnErase.Visible = False
        If Password = "" Then
            txtPassword.Text = ""
            txtRePassword.Text = ""
            panKey.Visible = False
            txtPassword.Focus()
        Else
            panKey.Visible = True
            labMsg.Text = ""
            txtOpenPassword.Text = ""
            txtOpenPassword.Focus()
        End If
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ProgramShutDown = False Then
            AnimateWindow(Me.Handle.ToInt32, 500, &H90000)
        End If
    End Sub

    Private Sub btnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErase.Click
        ' Any pMode other than "set" or "note" updates no indicator, but rtnStr is still cleared.
        If pMode = "set" Then
            pForm.btnPasswordSet.Image = My.Resources.sPassUnLock
        ElseIf pMode = "note" Then
            pNote.picPassLock.Visible = False
        End If
        rtnStr = ""
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' A visible panKey means the form is still in the verification stage, not the entry stage.
        If panKey.Visible = True Then
            If txtOpenPassword.Text = Password Then
                panKey.Visible = False
                btnErase.Visible = True
                ' Prefilling both boxes means pressing OK again keeps the old password unchanged.
                txtPassword.Text = Password
                txtRePassword.Text = Password
                txtPassword.Focus()
            Else
                labMsg.Text = gtLanguage.Msgbox.PasswordError
            End If
        Else
            ' Both boxes must match and be non-empty: "abc" and "abc" is accepted, while two empty
            ' boxes fall to the error branch.
            If txtPassword.Text = txtRePassword.Text And txtPassword.Text <> "" Then
                rtnStr = txtPassword.Text
                If pMode = "set" Then
                    pForm.btnPasswordSet.Image = My.Resources.sPassLock
                ElseIf pMode = "note" Then
                    pNote.picPassLock.Visible = True
                End If
                Me.Close()
            Else
                MsgBox(gtLanguage.Msgbox.PasswordError, MsgBoxStyle.Information)
                txtPassword.Focus()
            End If
        End If
    End Sub

    Private Sub btnCencle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the first box only moves to the confirmation box; it is Enter there that
            ' submits.
            txtRePassword.Focus()
        End If
    End Sub

    Private Sub txtRePassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRePassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        End If
    End Sub

    Private Sub txtOpenPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOpenPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The same handler runs here, while panKey is visible, so Enter checks the current
            ' password.
            btnOk_Click(sender, e)
        End If
    End Sub
End Class
