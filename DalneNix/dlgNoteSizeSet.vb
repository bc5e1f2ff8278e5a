''' <summary>
''' Lets the user pick a note size by resizing this dialog; the button shows the live size, and OK
''' writes it as "WxH" to the owning config form's label.
''' </summary>
Public Class dlgNoteSizeSet


    ''' <summary>
    ''' Must be assigned before OK is clicked, since the click handler writes to its label.
    ''' </summary>
    Public pForm As frmConfig

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim s As String

        ' A 300 by 200 window gives "300x200".
        s = Me.Width.ToString & "x" & Me.Height.ToString

        pForm.labNoteSize.Text = s
        Me.Close()
    End Sub

    Private Sub dlgNoteSizeSet_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The blank lines separate the size readout from the localized OK caption.
        Me.btnOk.Text = Me.Width & " x " & Me.Height & vbCrLf & vbCrLf & vbCrLf & gtLanguage.ToolTip.Ok
    End Sub
End Class
