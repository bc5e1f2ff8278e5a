''' <summary>
''' Edits a numeric indent through the shared rtnStr string: loading parses it into txtIndent and
''' selects its text, then OK or Enter stores the chosen value back as text, Delete stores "0" and
''' Close stores an empty string, so a caller sets rtnStr before showing the dialog and reads it
''' after it closes.
''' </summary>
Public Class dlgIndent

    Private Sub dlgIndent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtIndent.Value = CDec(rtnStr)
        txtIndent.Select(0, rtnStr.Length)
        txtIndent.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        rtnStr = CStr(txtIndent.Value)
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        rtnStr = CStr(0)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        rtnStr = ""
        Me.Close()
    End Sub

    Private Sub txtIndent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIndent.KeyDown
        If e.KeyCode = Keys.Enter Then btnOk_Click(sender, e)
    End Sub
End Class
