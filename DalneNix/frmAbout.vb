''' <summary>
''' Shows the about dialog. On load it puts the application version in a label and lists the file
''' version of each companion program and library found in the program's run folder, leaving out any
''' whose version can't be read. The close button closes the dialog, and so does the homepage link
''' after handing its address to explorer.
''' </summary>
Public Class frmAbout

#Region "  LOCAL VARIABLES  "

    Private KeyPassCode As Integer = 0

#End Region


#Region " LINK ACTIONS "

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        labVersion.Text = "Computer Pose-It 'DalneNix' Version " & My.Application.Info.Version.ToString()
        ' Each row pairs a display label with the file name looked up under
        ' DalnenixConfig.ProgramRunPath. The labels are padded to one width so the versions line
        ' up in the list.
        Dim SourceFile(,) As Object = {{"Management Program      ", "DalneNix_Management.exe"}, _
                             {"AutoUpdate Program      ", "nUpdate.exe"}, _
                             {"Communication Server    ", "BCServer.dll"}, _
                             {"Color ListBox Library   ", "ColorListBox.dll"}, _
                             {"LabelWithBar Library    ", "LabelWithBar.dll"}, _
                             {"Edit Box Library        ", "RichTextBoxEx.dll"}, _
                             {"Keyboard Hook Library   ", "WindowsHookLib.dll"}, _
                             {"WordEdit Library        ", "WordEditEx.dll"}}
        Dim Version As String
        ' The upper bound of 7 must match the eight rows of SourceFile, so a row added without
        ' raising it is never listed.
        For i As Integer = 0 To 7
            Try
                Version = FileVersionInfo.GetVersionInfo(CStr(DalnenixConfig.ProgramRunPath & "\" & SourceFile(i, 1))).FileVersion
            Catch ex As Exception
                ' A missing or unreadable file throws here, and "0" marks that entry to be skipped
                ' rather than letting the form load fail.
                Version = "0"
            End Try
            If Version <> "0" Then
                lstVersion.Items.Add(SourceFile(i, 0) & "Version " & Version)
            End If
        Next
        labVersion.Focus()
    End Sub

    Private Sub lnkHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHomepage.LinkClicked
        ' The address is handed to explorer in a minimized, focused window before the dialog
        ' closes.
        Shell("explorer " & "http://home.example/comits", AppWinStyle.MinimizedFocus)
        Me.Close()
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

#End Region

#Region "  BUTTONS HANDLING  "

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFeedBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region

End Class
