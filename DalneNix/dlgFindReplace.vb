''' <summary>
''' Searches the text box of the note at index nIDX in NoteList for the typed word, records that
''' word in the note form's SearchText, then closes. Enter runs the same search and Escape clears
''' SearchText before closing. An empty entry only shows a message and keeps the dialog open. nIDX
''' must be set before the dialog is shown.
''' </summary>
Public Class dlgFindReplace
    Public nIDX As Long

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If txtFind.Text = "" Then
            MsgBox("찾을 단어를 입력하세요", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "확인")
            Exit Sub
        End If

        NoteList(nIDX)._NoteForm.txtText.Search(txtFind.Text)
        NoteList(nIDX)._NoteForm.SearchText = txtFind.Text
        Me.Close()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then Call btnFind_Click(sender, e)
        If e.KeyCode = Keys.Escape Then
            NoteList(nIDX)._NoteForm.SearchText = ""
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
