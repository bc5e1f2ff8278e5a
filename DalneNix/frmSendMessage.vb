' Runs a chat window for one peer: typed rich text is echoed into the transcript, then packed into
' a null-separated string and handed to a background thread that runs thDalnenixSendMessage.
' Failures come back asynchronously through the shared SendMessageReturn string, which a timer
' polls for this window's formKey before reprinting the last message. Chosen files are appended to
' the shared SendFileList and passed to frmSendFile. On close, the window clears its own slot at
' nIDX in SendMessageFormList.
Option Strict Off
Option Explicit On

Public Class frmSendMessage

    ''' <summary>
    ''' Index of this window's slot in SendMessageFormList; the file-send and close handlers read
    ''' that slot, so it must be set before either runs.
    ''' </summary>
    Public nIDX As Long
    Public SendMsgList As New ArrayList

    Public SendFlag As Boolean = False

    ''' <summary>
    ''' Key from getIDX("SMD"); it leads every outgoing packet and is searched for in
    ''' SendMessageReturn to tell whether a failure belongs to this window.
    ''' </summary>
    Private formKey As String
    ''' <summary>
    ''' Holds only the latest send, so if several sends fail, each notice reprints this last
    ''' message.
    ''' </summary>
    Private lastSentRtf As String = ""
    Private Delegate Sub txtMsgListBack()

    Private obFunc As txtMsgListBack

    Private Sub frmSendMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key is assigned before the timer starts, so polling always compares against this
        ' window's key.
        formKey = modFunction.getIDX("SMD")
        timSendError.Start()
    End Sub

    Private Sub frmSendMessage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SendFlag = False
        ' Blanking IP, Name and _Form detaches the slot from this closed form.
        SendMessageFormList(nIDX).IP = ""
        SendMessageFormList(nIDX).Name = ""
        SendMessageFormList(nIDX)._Form = Nothing
        AnimateWindow(Me.Handle.ToInt32(), 500, 589824)
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        txtMsgList.InsertImage(My.Resources.Resources.Man)
        txtMsgList.AppendText(" [" + DalnenixConfig.UserName + "] : " & vbCrLf, Me.Font, Color.Gray, Color.White)
        txtMsgList.AppendRtf(txtMsg.Rtf)
        txtMsgList.ScrollToCaret()
        Dim tS As String = formKey + vbNullChar + labIP.Text + vbNullChar + DalnenixConfig.UserName + vbNullChar + "[MSG]" + vbNullChar
        ' The RTF is saved before the thread starts, so the timer can reprint it if the send
        ' fails.
        lastSentRtf = txtMsg.Rtf
        tS = tS + lastSentRtf

        Dim threadSend As New System.Threading.Thread(AddressOf thDalnenixSendMessage)
        SendFlag = True
        threadSend.IsBackground = True
        ' The payload goes through Start, so thDalnenixSendMessage must take one Object parameter;
        ' the send stays off the UI thread.
        threadSend.Start(tS)

        labState.Text = ""

    End Sub

    Private Sub txtMsg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMsg.KeyDown
        ' Plain Enter sends, while Shift+Enter skips this branch and stays in the box.
        If e.KeyCode = Keys.Enter And Not e.Shift Then
            btnSend_Click(sender, e)
            ' The packet string already holds the RTF, so clearing the box here does not change
            ' what is sent.
            txtMsg.Text = ""
            txtMsg.Rtf = ""
            e.Handled = True
            txtMsg.Focus()
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtMsgList.Clear()
    End Sub

    Private Sub btnFileSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileSend.Click

        Dim dlgsendOpen As New System.Windows.Forms.OpenFileDialog()

        Try
            With dlgsendOpen
                .Multiselect = True
                .Filter = "All Files(*.*)|*.*"
            End With
            If dlgsendOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim i As Integer

                ' Each file grows SendFileList by one slot; with 3 entries and 2 files chosen, the
                ' new ones land at indexes 3 and 4.
                For i = 0 To dlgsendOpen.FileNames.Length - 1
                    Application.DoEvents()
                    Dim fi As New System.IO.FileInfo(dlgsendOpen.FileNames(i))
                    ' If SendFileList is Nothing, reading Length throws, and the Catch shows the
                    ' message box.
                    Dim nL As Integer = SendFileList.Length

                    ReDim Preserve SendFileList(nL)

                    SendFileList(nL).FileName = fi.Name
                    SendFileList(nL).FullName = dlgsendOpen.FileNames(i)
                    SendFileList(nL).Seek = 0
                    SendFileList(nL).Size = fi.Length
                    SendFileList(nL).State = "SEND"
                    ' The recipient is taken from this window's slot, so nIDX must already point
                    ' at a filled entry.
                    SendFileList(nL).UserIP = SendMessageFormList(nIDX).IP
                    SendFileList(nL).UserName = SendMessageFormList(nIDX).Name
                    SendFileList(nL).StartTime = Now
                Next

                ' Both branches raise frmSendFile to the front by toggling TopMost and refresh its
                ' list; only the Show call differs.
                If frmSendFile.Created Then
                    frmSendFile.TopMost = True
                    frmSendFile.TopMost = False
                    frmSendFile.setList()
                Else
                    frmSendFile.Show()
                    frmSendFile.TopMost = True
                    frmSendFile.TopMost = False
                    frmSendFile.setList()
                End If

            End If
        Catch exep As Exception
            MsgBox(exep.ToString)
        Finally
            dlgsendOpen = Nothing
        End Try
    End Sub

    Private Sub timSendError_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSendError.Tick
        If SendMessageReturn <> "" Then
            ' The shared return string is cleared only when it holds this key, so another window's
            ' failure stays for that window's timer.
            If InStr(SendMessageReturn, formKey) > 0 Then
                txtMsgList.AppendText("- Message send failure!!! :" & vbCrLf, Me.Font, Color.Red, Color.White)
                txtMsgList.AppendRtf(lastSentRtf)
                txtMsgList.ScrollToCaret()
                SendMessageReturn = ""
            End If
        End If
    End Sub
End Class
