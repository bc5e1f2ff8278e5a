''' <summary>
''' Opened only by frmUser.btnNetworkSearch_Click, which no control raises; it holds nothing but
''' its close button.
''' </summary>
Public Class dlgNetworkSearch

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub
End Class
