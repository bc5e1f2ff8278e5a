''' <summary>
''' Adds (kIDX -1) or edits KeyMacroList(kIDX). The caller saves the list after the dialog closes.
''' </summary>
Public Class frmKeyMacroEdit

    ''' <summary>
    ''' Set by the caller before showing: -1 adds a macro, any other value edits that entry.
    ''' </summary>
    Public kIDX As Integer

    Private Sub frmKeyMacroEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not kIDX = -1 Then
            txtKey.Text = KeyMacroList(kIDX).Key
            txtMacro.Text = KeyMacroList(kIDX).Macro
        Else
            txtKey.Text = ""
            txtMacro.Text = ""
        End If

        txtKey.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If kIDX = -1 Then
            ' The new slot's index is the old length: with 3 macros kIDX becomes 3 and the array
            ' grows to 0..3.
            kIDX = KeyMacroList.Length
            ReDim Preserve KeyMacroList(KeyMacroList.Length)
            With KeyMacroList(kIDX)
                ' Date and time parts are joined unpadded, with the new index appended.
                .IDX = "K" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & kIDX
                .CreateUser = DalnenixConfig.UserName
                .CreateDate = Now
            End With
        End If
        ' Both new and edited macros get UpdateDate here.
        KeyMacroList(kIDX).UpdateDate = Now

        KeyMacroList(kIDX).Key = txtKey.Text
        KeyMacroList(kIDX).Macro = txtMacro.Text

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
