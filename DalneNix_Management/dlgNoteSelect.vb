''' <summary>
''' Picks one note (for an alarm's linked note). ShowDialog returns OK with the note's IDX in
''' sReturnIDX.
''' </summary>
Public Class dlgNoteSelect

    ''' <summary>
    ''' Stays "" after Cancel or when the dialog is closed without a pick.
    ''' </summary>
    Public sReturnIDX As String = ""

    Private Sub dlgNoteSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sState As String

        ' Every note gets a row in NoteList order, so Items(i) is always the row just added for
        ' NoteList(i).
        lsvNote.Items.Clear()
        For i As Integer = 0 To NoteList.Length - 1
            lsvNote.Items.Add(NoteList(i).Subject)
            ' The row Name carries the note IDX, which SelectNote hands back.
            lsvNote.Items(i).Name = NoteList(i).IDX
            lsvNote.Items(i).SubItems.Add(getGroupName(NoteList(i).Group))

            sState = ""
            ' States -1 to 3 get a label; any other value leaves the state column blank.
            Select Case NoteList(i).State
                Case -1
                    sState = gtLanguage.NoteForm.NoteStage_Delete
                Case 0
                    sState = gtLanguage.NoteForm.NoteStage_Close
                Case 1
                    sState = gtLanguage.NoteForm.NoteStage_Open
                Case 2
                    sState = gtLanguage.NoteForm.NoteStage_Bar
                Case 3
                    sState = gtLanguage.NoteForm.NoteStage_ICon
            End Select
            lsvNote.Items(i).SubItems.Add(sState)
            ' CreateDate fills two columns, formatted once as a date and once as a time.
            lsvNote.Items(i).SubItems.Add(Format(NoteList(i).CreateDate, gtLanguage.System.DateFormat))
            lsvNote.Items(i).SubItems.Add(Format(NoteList(i).CreateDate, gtLanguage.System.TimeFormat))
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SelectNote()
    End Sub

    Private Sub lsvNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvNote.DoubleClick
        SelectNote()
    End Sub

    Private Sub SelectNote()
        ' With no row selected the dialog stays open.
        If lsvNote.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected row counts, even when several are selected.
        sReturnIDX = lsvNote.SelectedItems(0).Name
        ' Setting DialogResult on a modal dialog closes it and returns OK to ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
