' Sends queued files to peers over TCP in 1024-byte chunks and shows their progress. setList
' builds one row control per SendFileList entry and stores it back on that entry, so the timer can
' refresh the rows from the entries later. Button1 starts a background thread running SendFile
' plus the timer. SendFile reads chunks and hands them to SendData, which frames each chunk and
' advances the entry's Seek. The thread writes Seek and State on the shared entries, and the timer
' reads them on the UI thread.
Imports System.IO
Imports System.Threading
Imports System.Net.Sockets
Public Class frmSendFile
    Private _SendDataFlag As Boolean = True
    Private _SendTh As Threading.Thread
    Private _SendFileSize As Integer = 1024
    Private _SendBuffer() As Byte

    Private Sub UcrFileSendItem1_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.setList()
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the flag ends SendFile's While loop after its current pass over the list.
        _SendDataFlag = False
        If Not ProgramShutDown Then '만약 프로그램을 종료하는거라면 무시
            AnimateWindow(Me.Handle.ToInt32, 500, AnimateEffect.AW_BLEND Or AnimateEffect.AW_HIDE)
        End If
    End Sub


    Public Sub setList()
        ' Rows are rebuilt from scratch, so each row's IDX matches its index in SendFileList.
        Me.panSendFileList.Controls.Clear()
        Dim ucrSendFileItem As ucrFileSendItem
        For i As Integer = 0 To SendFileList.Length - 1
            ucrSendFileItem = New ucrFileSendItem
            ucrSendFileItem.IDX = i
            ucrSendFileItem.FileName = SendFileList(i).FileName
            ucrSendFileItem.Seek = SendFileList(i).Seek
            ucrSendFileItem.FileSize = SendFileList(i).Size
            ucrSendFileItem.State = SendFileList(i).State
            ucrSendFileItem.UserIP = SendFileList(i).UserIP
            ucrSendFileItem.UserName = SendFileList(i).UserName
            ucrSendFileItem.StartTime = SendFileList(i).StartTime
            ' timSendFile_Tick updates rows through this reference, so setList must run before the
            ' timer ticks.
            SendFileList(i)._Control = ucrSendFileItem
            ucrSendFileItem.Dock = DockStyle.Top
            Me.panSendFileList.Controls.Add(ucrSendFileItem)
            Application.DoEvents()
        Next
    End Sub

    Private Sub SendFile()
        Dim sSendData() As Byte
        While _SendDataFlag
            For i As Integer = 0 To SendFileList.Length - 1
                ' An empty payload is the default, which the SENDEND frame sends as is.
                ReDim sSendData(-1)
                If SendFileList(i).State = "SEND" Then
                    ' A file whose Seek has reached Size is marked END and gets one final SENDEND
                    ' frame; it is skipped on later passes because its state is no longer SEND.
                    If SendFileList(i).Size <= SendFileList(i).Seek Then
                        SendFileList(i).Seek = SendFileList(i).Size
                        SendFileList(i).State = "END"
                        SendData(i, "SENDEND", sSendData)
                    Else
                        Dim F As FileStream = Nothing
                        Dim LoadSize As Integer = _SendFileSize
                        F = New FileStream(SendFileList(i).FullName, FileMode.Open, FileAccess.Read)

                        ' The last chunk is cut to the remaining bytes: Size 2500 and Seek 2048
                        ' give LoadSize 452 instead of 1024.
                        If SendFileList(i).Size < SendFileList(i).Seek + LoadSize Then
                            LoadSize = SendFileList(i).Size - SendFileList(i).Seek
                        End If
                        ReDim sSendData(LoadSize - 1)
                        F.Seek(SendFileList(i).Seek, SeekOrigin.Begin)
                        Dim RSize As Integer = F.Read(sSendData, 0, LoadSize)
                        SendData(i, "SAVE", sSendData)
                        F.Close()
                    End If
                End If
            Next
            ' With nothing left to send the loop waits for the next file instead of spinning.
            If Array.TrueForAll(SendFileList, Function(f) f.State <> "SEND") Then Thread.Sleep(200)
        End While
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' One sending thread at a time: a second click while it runs starts no other.
        If _SendTh IsNot Nothing AndAlso _SendTh.IsAlive Then Exit Sub
        ' The flag is set again in case an earlier close cleared it.
        _SendDataFlag = True
        _SendTh = New Thread(AddressOf SendFile)
        _SendTh.Start()
        timSendFile.Start()
    End Sub


    ''' <summary>
    ''' Each call opens a new connection on port 7611 and sends one frame. The frame holds a 10-byte
    ''' command, a 100-byte file name, 10-byte hex Seek and Size fields, the payload and a 10-byte
    ''' end marker.
    ''' </summary>
    Private Sub SendData(ByVal i As Integer, ByVal sComand As String, ByVal sSendData() As Byte)
        Dim SendSocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        If Not SendSocket.Connected Then
            SendSocket.Connect(SendFileList(i).UserIP, 7611)
        End If
        _SendBuffer = Me.getSendByte(10, sComand)
        _SendBuffer = setByteAdd(_SendBuffer, Me.getSendByte(100, SendFileList(i).FileName))
        ' Seek 2048 is sent as the text "800", padded with zero bytes to 10.
        _SendBuffer = setByteAdd(_SendBuffer, Me.getSendByte(10, Hex(SendFileList(i).Seek)))
        _SendBuffer = setByteAdd(_SendBuffer, Me.getSendByte(10, Hex(SendFileList(i).Size)))
        _SendBuffer = setByteAdd(_SendBuffer, sSendData)
        _SendBuffer = setByteAdd(_SendBuffer, Me.getSendByte(10, "[#E.N.D!#]"))
        SendSocket.SendBufferSize = _SendBuffer.Length
        Dim Scnt As Integer = SendSocket.Send(_SendBuffer, _SendBuffer.Length, SocketFlags.None)
        ' The receiver keeps one frame at a time: the next goes only once it has read this one and closed.
        SendSocket.Shutdown(SocketShutdown.Send)
        SendSocket.Receive(New Byte(0) {})

        ' Seek moves forward only when the whole frame was sent, so a short send makes the next
        ' pass resend the same chunk.
        If Scnt = _SendBuffer.Length Then
            SendFileList(i).Seek += sSendData.Length
        End If
        SendSocket.Close()
        SendSocket = Nothing
    End Sub

    Private Sub timSendFile_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSendFile.Tick
        Dim FileTotalSize As Long = 0
        Dim FileCurrentSize As Long = 0

        For i As Integer = 0 To SendFileList.Length - 1
            ' A nonzero Seek is shown one lower, so a row shows Size - 1 once all its bytes are
            ' sent.
            If SendFileList(i).Seek = 0 Then
                SendFileList(i)._Control.Seek = SendFileList(i).Seek
            Else
                SendFileList(i)._Control.Seek = SendFileList(i).Seek - 1
            End If
            SendFileList(i)._Control.FileSize = SendFileList(i).Size
            SendFileList(i)._Control.State = SendFileList(i).State
            SendFileList(i)._Control.StartTime = SendFileList(i).StartTime
            FileTotalSize += SendFileList(i)._Control.FileSize
            FileCurrentSize += SendFileList(i)._Control.Seek
        Next
        Dim Percent As Integer = 0
        If FileTotalSize > 0 Then
            ' For example, 1500 of 3000 bytes gives 50; the check above avoids dividing by zero
            ' when the list is empty.
            Percent = CInt(FileCurrentSize / FileTotalSize * 100)
        End If
        lwbTotal.Text = FileCurrentSize & " / " & FileTotalSize & " (" & Percent & "%)"
        lwbTotal.Value = Percent
    End Sub

    ''' <summary>
    ''' Encodes the text as UTF-8, then cuts or zero-pads it to exactly sSize bytes. For example,
    ''' "SAVE" with size 10 gives 4 text bytes and 6 zero bytes.
    ''' </summary>
    Public Function getSendByte(ByVal sSize As Integer, ByVal sStr As String) As Byte()
        Dim UE As New System.Text.UTF8Encoding
        Dim bBuffer() As Byte
        bBuffer = UE.GetBytes(sStr)
        ReDim Preserve bBuffer(sSize - 1)
        Return bBuffer
    End Function
End Class
