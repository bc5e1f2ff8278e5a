''' <summary>
''' Text editor dialog: OK closes with DialogResult.OK, while Cancel asks for confirmation only
''' after txtText has been changed.
''' </summary>
Public Class frmNoteEdit
    ''' <summary>
    ''' Set by any edit to txtText and never cleared.
    ''' </summary>
    Private sChange As Boolean = False


    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' Unchanged text cancels at once; with changes, answering No keeps the dialog open with
        ' the edits.
        If sChange = True Then
            If MsgBox("Cancle ?", vbQuestion Or MsgBoxStyle.YesNo, "Questin") = vbYes Then
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If
        Else
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
    End Sub
    Private Sub txtText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        sChange = True
    End Sub

End Class
