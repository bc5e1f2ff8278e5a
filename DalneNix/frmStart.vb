Imports System.Xml

Public Class frmStart
    ''' <summary>
    ''' Header values of the update manifest. setDalneNixUpdate fills them from the child elements
    ''' of the root's first child. A missing element leaves an empty string, and FileCompression is
    ''' converted through getBoolean.
    ''' </summary>
    Private Structure UpdateInfoType
        Public ProgramName As String
        Public Create As String
        Public Tel As String
        Public HP As String
        Public EMail As String
        Public Update As String
        Public Server As String
        Public ServerPath As String
        Public Server2 As String
        Public ServerPath2 As String
        Public RunFile As String
        Public FileCompression As Boolean
    End Structure

    ''' <summary>
    ''' One entry per file node in the manifest's second section. Size, Version and CreateDate
    ''' decide UpdateChk. InstallPath has its placeholders expanded, and UpdatePath is a staging
    ''' folder under the program folder derived from the same placeholder.
    ''' </summary>
    Private Structure UpdateFileType
        Public FileName As String
        Public Size As Integer
        Public Version As String
        Public CreateDate As String
        Public ServerPath As String
        Public InstallPath As String
        Public UpdatePath As String
        Public UpdateChk As Boolean

        Public ListIndex As Integer
        Public ListProgressBar As ProgressBar
        Public ListLabel As Label
    End Structure

    Private UpdateInfo As UpdateInfoType
    ''' <summary>
    ''' Rebuilt from an empty array on every update check and grown by one element per file node, so
    ''' its length equals the number of file nodes read.
    ''' </summary>
    Private UpdateFile() As UpdateFileType
    ''' <summary>
    ''' Stays False for the automatic check started by Main and is set True by mnuUpdate_Click. The
    ''' "already latest" message is shown only when it is True, and once set it stays True for later
    ''' checks.
    ''' </summary>
    Public UseUpdateChk As Boolean = False
    ''' <summary>
    ''' Time stamp read by mnuList_Click to tell a first click from a quick second click; it starts
    ''' at form creation.
    ''' </summary>
    Private sTime As Date = Now

    ''' <summary>
    ''' All startup work runs inside this Load: paths, config files, the duplicate-instance check,
    ''' both servers, hooks and timers. Main can End the process here when another instance already
    ''' listens on the message port.
    ''' </summary>
    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call modDalneNix.Main()
    End Sub

    ''' <summary>
    ''' ProgramShutDown is set before the servers stop so that Server_OnServiceStop skips its
    ''' message box. The tray icon is hidden here so it does not linger after the process ends.
    ''' </summary>
    Private Sub frmStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        NotifyIcon.Visible = False
        ProgramShutDown = True
    End Sub

    ''' <summary>
    ''' Repeats the closing steps in case FormClosing did not run before the form closed.
    ''' </summary>
    Private Sub frmStart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        NotifyIcon.Visible = False
        ProgramShutDown = True
    End Sub

    ''' <summary>
    ''' Main starts this timer once. Its first tick applies the language mapping after the message
    ''' loop is running, then stops the timer so the mapping is not applied again.
    ''' </summary>
    Private Sub timLanguage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timLanguage.Tick
        Call setLanguageMapeing()
        timLanguage.Stop()
    End Sub

    ''' <summary>
    ''' Hides the start form with the animation helper, using a 500 duration and the given flags.
    ''' The program then lives in the tray. The timer is started by Main and is not stopped here.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        AnimateWindow(Me.Handle.ToInt32, 500, &H90000)
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds a shown note's window by closing it and opening it again. State 0 or below means
    ''' the note is not shown, and nothing happens. An empty AddOn selects the plain note form;
    ''' otherwise the add-on form is used.
    ''' </summary>
    Public Sub NoteReload(ByVal nIDX As Long)
        If NoteList(nIDX).State <= 0 Then Exit Sub
        If NoteList(nIDX).AddOn = "" Then
            NoteList(nIDX)._NoteForm.Close()
            Call NoteShow(nIDX)
        Else
            NoteList(nIDX)._AddOnForm.Close()
            Call AddOnShow(nIDX)
        End If
    End Sub

    '============================================================
    '메인 공용 이벤트 - 시작
    '============================================================
    Public Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Setting the flag before StopManager keeps Server_OnServiceStop from showing its "server
        ' ended" message during a normal exit.
        ProgramShutDown = True
        Try
            Server.StopManager()
        Catch exp As Exception
        End Try
        Dim i As Integer
        ' Each note form is closed inside its own Try, so one failing note does not stop the rest
        ' from closing.
        For i = 0 To NoteList.Length - 1
            Try
                ' State is numeric and converts to Boolean here, so any nonzero state, negative
                ' ones included, counts as open.
                If NoteList(i).State Then
                    If NoteList(i)._NoteForm.Created Then
                        NoteList(i)._NoteForm.Close()
                    End If
                End If
            Catch exp As Exception
            End Try
        Next
        ' Application.Exit asks the message loops to end, and the End that follows terminates the
        ' process at once.
        Call Application.Exit()
        End
    End Sub

    ''' <summary>
    ''' The same entry point is used by the NewNote shortcut, by double-click action 1 and by the
    ''' "newnote" and "NewNote" commands.
    ''' </summary>
    Public Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Call SetNewNote("")
    End Sub

    Private Sub mnuList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuList.Click
        ' When the list menu has drop-down items and more than one second has passed since sTime,
        ' the click only resets sTime and returns. A second click within a second opens the
        ' window. Example: a click after a long pause returns; another click 0.5 s later gives
        ' DateDiff 0 and falls through to show the list.
        If mnuList.DropDownItems.Count > 0 Then
            If DateDiff(DateInterval.Second, sTime, Now) > 1 Then
                sTime = Now
                Exit Sub
            End If
        End If

        frmNoteList.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        frmNoteList.Show()

    End Sub

    ''' <summary>
    ''' This handler is wired up at run time, not through Handles. The clicked item's Name carries
    ''' the note key. A shown note is focused and resized; a hidden one is opened and marked State
    ''' 1. Any failure, such as an unknown key, is swallowed.
    ''' </summary>
    Public Sub mnuNoteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim IDX As Integer = getNoteIndex(sender.Name)
            If NoteList(IDX).State > 0 Then
                NoteList(IDX)._NoteForm.Focus()
                NoteList(IDX)._NoteForm.NoteSizeSet()
            Else
                Call NoteShow(IDX)
                NoteList(IDX).State = 1
            End If
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Places the user list in the bottom-right corner of the primary working area, using the
    ''' ScreenX2 and ScreenY2 edges that Main captured.
    ''' </summary>
    Private Sub mnuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        frmUserList.StartPosition = Windows.Forms.FormStartPosition.Manual
        frmUserList.Top = ScreenY2 - frmUserList.Height
        frmUserList.Left = ScreenX2 - frmUserList.Width
        frmUserList.Show()

    End Sub

    '============================================================
    '메인 공용 이벤트 - 끝
    '============================================================

    Private Sub NotifyIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick
        ' Only the left button acts. For each shown note, Visible and TopMost are switched off and
        ' on to push the window above others. The note's own TopMost setting is then restored, and
        ' DoEvents lets each window repaint before the next one.
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim i As Integer
                For i = 0 To NoteList.Length - 1
                    If NoteList(i).State > 0 Then
                        NoteList(i)._NoteForm.Visible = False
                        NoteList(i)._NoteForm.Visible = True
                        NoteList(i)._NoteForm.TopMost = False
                        NoteList(i)._NoteForm.TopMost = True
                        NoteList(i)._NoteForm.TopMost = NoteList(i).TopMost
                        NoteList(i)._NoteForm.Focus()
                        Application.DoEvents()
                    End If
                Next
                ' Marks every note as shown, so the next double-click toggle (action 5) hides
                ' them.
                NoteAllShow = True

            End If
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The configured number picks the action: 0 and 2 do nothing, 1 opens a new note, 3 shows the
    ''' tray menu, 4 raises and focuses the shown notes, and 5 toggles their visibility. Any other
    ''' value matches no case and does nothing. First-run config sets 1.
    ''' </summary>
    Public Sub NotifyIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        Try
            Dim i, n, k As Integer
            Select Case DalnenixConfig.NotifyIconDubleClickEvent
                Case 0
                    Exit Sub
                Case 1
                    Call mnuNew_Click(sender, e)
                Case 2
                    Exit Sub
                Case 3
                    Call cmuNotifyIcon.Show()
                ' Two passes, the same pattern as the "Show" command and the NoteAccept shortcut.
                ' The first pass flips TopMost on and back to each note's setting to raise it; the
                ' second focuses each shown note in list order.
                Case 4
                    For i = 0 To NoteList.Length - 1
                        Application.DoEvents()
                        If NoteList(i).State > 0 Then
                            NoteList(i)._NoteForm.TopMost = True
                            NoteList(i)._NoteForm.TopMost = NoteList(i).TopMost
                        End If
                    Next
                    For n = 0 To NoteList.Length - 1
                        Application.DoEvents()
                        If NoteList(n).State > 0 Then NoteList(n)._NoteForm.Focus()
                    Next

                Case 5
                    ' Flips the shared flag, then applies it to every shown note. Example: with
                    ' NoteAllShow True, a double-click sets it False and hides all shown notes.
                    If NoteAllShow = True Then
                        NoteAllShow = False
                    Else
                        NoteAllShow = True
                    End If
                    For k = 0 To NoteList.Length - 1
                        If NoteList(k).State > 0 Then
                            NoteList(k)._NoteForm.Visible = NoteAllShow
                        End If
                    Next
            End Select
        Catch exp As Exception
        End Try
    End Sub

    Public Sub mnuAboue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboue.Click
        frmAbout.StartPosition = FormStartPosition.CenterScreen
        frmAbout.Show()
    End Sub

    Private Sub mnuConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfig.Click
        ' The config form's texts are mapped to the current language before every show, so a
        ' language change made since the last show is picked up.
        setConfigLanguageMapeing(frmConfig)
        frmConfig.StartPosition = FormStartPosition.CenterScreen
        frmConfig.Show()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; the ListPopup shortcut calls it. Unlike mnuList_Click, it opens the
    ''' list without the two-click timing check.
    ''' </summary>
    Public Sub mnuListPopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmNoteList.StartPosition = FormStartPosition.CenterScreen
        frmNoteList.Show()
    End Sub

    Public Sub mnuManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManagement.Click
        Try
            ' Starts the management program from the run folder with its fixed argument string. A
            ' start failure shows the localized error text followed by the exception message.
            Call System.Diagnostics.Process.Start(System.IO.Path.Combine(DalnenixConfig.ProgramRunPath, "DalneNix_Management.exe"), "-s -t 1")
        Catch exp As Exception
            Call MsgBox(gtLanguage.Msgbox.ManagementRunError & vbCrLf & vbCrLf & exp.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' For each user: if the ping result converts to the string "True", a TCP connect to message
    ''' port 7610 is tried, and success sets State 1. A failed ping or any exception sets State 0.
    ''' At the end, "userreload" is posted for timProcess_Tick.
    ''' </summary>
    Private Sub StateCheckTH()
        Dim i As Integer
        For i = 0 To UserList.Length - 1
            ' A fresh socket per user, since a closed socket cannot be connected again. The
            ' Finally closes it on every path.
            Dim sock As New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            Try
                Application.DoEvents()
                Dim rt As String = My.Computer.Network.Ping(UserList(i).IP)
                If rt = "True" Then
                    If sock.Connected = False Then
                        sock.Connect(UserList(i).IP, 7610)
                    End If
                    sock.Close()
                    UserList(i).State = 1
                Else
                    UserList(i).State = 0
                End If
            Catch exp As Exception
                UserList(i).State = 0
            Finally
                sock.Close()
            End Try
        Next
        ' timProcess_Tick reads this command slot and rereads the user file on a background
        ' thread.
        sProcessCommand = "userreload"
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and drains three inputs in order: the single command slot
    ''' sProcessCommand/sProcessIDX, FileReceiveBuffer, and ReceiveBuffer, which Server_ReceiveData
    ''' fills from connection threads. Doing the UI work here keeps window handling off the network
    ''' threads.
    ''' </summary>
    Private Sub timProcess_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timProcess.Tick
        Try
            ' The slot holds one command. It is copied and cleared before being acted on, so a
            ' command written while this one runs waits for the next tick; one written twice
            ' before a tick keeps only the later value.
            If sProcessCommand <> "" Then
                Dim nc As String = sProcessCommand
                Dim ni As String = sProcessIDX
                sProcessCommand = ""
                sProcessIDX = ""
                ' The command name is lower-cased, so the match ignores case.
                Select Case LCase(nc)
                    Case "newnote"
                        Call SetNewNote("")
                    ' Reopens a shown note so edited data appears; a note with State 0 or below is
                    ' left alone.
                    Case "noteupdate"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        If NoteList(nIDX).State > 0 Then
                            If NoteList(nIDX).AddOn = "" Then
                                NoteList(nIDX)._NoteForm.Close()
                            Else
                                NoteList(nIDX)._AddOnForm.Close()
                            End If
                            Call NoteShow(nIDX)
                        End If
                    ' Marks the note open, then saves it so the new state is kept in the note
                    ' file.
                    Case "noteshow"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        If nIDX > -1 Then
                            ' A password-protected note opens with State 2, which the mouse hook
                            ' treats as a strip 19 pixels high, while a note without a password
                            ' opens fully with State 1.
                            If NoteList(nIDX).Password = "" Then
                                NoteList(nIDX).State = 1
                            Else
                                NoteList(nIDX).State = 2
                            End If
                            Call NoteShow(nIDX)
                        End If

                        Call SaveNoteFile(nIDX)
                    Case "notedelete"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        If nIDX > -1 Then
                            Call NoteDelete(nIDX)
                        End If
                    Case "noteconfig"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        If nIDX > -1 Then
                            frmNoteSet.nIDX = nIDX
                            frmNoteSet.StartPosition = FormStartPosition.CenterScreen
                            frmNoteSet.Show()
                            frmNoteSet.TopMost = True
                        End If
                    Case "notefocus"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        If nIDX > -1 Then
                            If NoteList(nIDX).AddOn = "" Then
                                NoteList(nIDX)._NoteForm.Show()
                                NoteList(nIDX)._NoteForm.Focus()
                            Else
                                NoteList(nIDX)._AddOnForm.Show()
                                NoteList(nIDX)._AddOnForm.Focus()
                            End If

                        End If

                    ' Stores a centred position before opening. Example: working area 1920×1040
                    ' and a 200×200 note give Left 1920/2 − 100 = 860 and Top 1040/2 − 100 = 420;
                    ' CInt rounds any half pixel.
                    Case "notecenteropen"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        NoteList(nIDX).Point.Left = CInt(My.Computer.Screen.WorkingArea.Width / 2 - NoteList(nIDX).Point.Width / 2)
                        NoteList(nIDX).Point.Top = CInt(My.Computer.Screen.WorkingArea.Height / 2 - NoteList(nIDX).Point.Height / 2)
                        NoteList(nIDX).State = 1
                        Call NoteShow(nIDX)
                    ' Moves the existing window instead of reopening it, and clears both
                    ' BottomMost and TopMost so the centred note takes a normal z-order.
                    Case "notecentermove"
                        If ni = "" Then Exit Select
                        Dim nIDX As Integer = getNoteIndex(ni)
                        NoteList(nIDX)._Form.Left = CInt(My.Computer.Screen.WorkingArea.Width / 2 - NoteList(nIDX)._NoteForm.Width / 2)
                        NoteList(nIDX)._Form.Top = CInt(My.Computer.Screen.WorkingArea.Height / 2 - NoteList(nIDX)._NoteForm.Height / 2)
                        NoteList(nIDX).BottomMost = False
                        NoteList(nIDX).TopMost = False
                        NoteList(nIDX)._Form.TopMost = False
                    ' File rereads run on background threads so this tick does not block the UI.
                    ' IsBackground keeps them from holding the process open at exit.
                    Case "groupreload"
                        Dim t As New System.Threading.Thread(AddressOf GroupFileRead)
                        t.IsBackground = True
                        t.Start()
                    Case "schedulereload"
                        Dim t As New System.Threading.Thread(AddressOf ScheduleFileRead)
                        t.IsBackground = True
                        t.Start()
                    Case "userreload"
                        Dim t As New System.Threading.Thread(AddressOf UserFileRead)
                        t.IsBackground = True
                        t.Start()
                    Case "keymacroreload"
                        Dim t As New System.Threading.Thread(AddressOf KeyMacroFileRead)
                        t.IsBackground = True
                        t.Start()

                End Select
            End If
        Catch exp As Exception
        End Try

        ' Chunks are taken oldest first. SAVE appends a chunk only when it continues the file;
        ' FILESEEK needs no action; SENDEND reports that the transfer finished.
        Do While FileReceiveBuffer.Count > 0
            Dim sendData As ReceiveInfoType = FileReceiveBuffer.Item(0)
            FileReceiveBuffer.RemoveAt(0)
            Select Case UCase(sendData.Command)
                Case "SAVE"
                    ' An empty result means the name resolved outside the download folder or was
                    ' invalid, and the chunk is dropped.
                    Dim savePath As String = getDownloadFilePath(sendData.FileName)
                    If savePath <> "" Then
                        If My.Computer.FileSystem.FileExists(savePath) = False Then
                            Dim myStream As System.IO.FileStream = Nothing
                            ' Opening with OpenOrCreate creates an empty file, and it is closed at
                            ' once so the length check below reads 0.
                            myStream = New System.IO.FileStream(savePath, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
                            myStream.Close()
                        End If
                        Dim file As New System.IO.FileInfo(savePath)
                        ' The chunk is written only when its Seek offset equals the current file
                        ' length, so repeated or out-of-order chunks are skipped. Example: a
                        ' 4096-byte file takes a chunk with Seek 4096; a repeat of that chunk
                        ' arrives when the file is 8192 bytes and is ignored.
                        If file.Length = sendData.Seek Then
                            Call My.Computer.FileSystem.WriteAllBytes(savePath, sendData.Data, True)
                        End If
                    End If
                Case "FILESEEK"
                Case "SENDEND"
                    Call MsgBox("전송완료:" & sendData.FileName)
            End Select
        Loop

        ' Messages are taken oldest first and dispatched by their Command field.
        Do While ReceiveBuffer.Count > 0
            Dim sendData As ReceiveBufferType = ReceiveBuffer.Item(0)
            ReceiveBuffer.RemoveAt(0)

            Dim xSendData As New System.Xml.XmlDocument
            ' The names are crossed: UserName holds the sender's IP and ip holds the user name.
            ' The calls below pass them in the order DalnenixReceiveMessage(SendIP, UserName, Msg)
            ' and DalnenixSendMessage(sIP, …) expect.
            Dim UserName As String = sendData.IP
            Dim ip As String = sendData.User
            Dim data As String = sendData.Data

            Select Case sendData.Command

                Case "[MSG]"
                    Call DalnenixReceiveMessage(UserName, ip, data)

                ' The payload is note XML. It is parsed and passed to ReceiveNote, and XML that
                ' fails to load or convert is dropped.
                Case "[NOTE]"
                    Try
                        xSendData.LoadXml(data)
                        Call ReceiveNote(XMLToNote(xSendData, True))

                    Catch exp As Exception
                    End Try

                ' These are the commands Main sends to an already running instance on a duplicate
                ' start: NewNote, Show and OpenClose. Both sides are upper-cased, so the match
                ' ignores case.
                Case "[COMMAND]"
                    Try
                        Select Case UCase(data)
                            Case UCase("NewNote")
                                Call SetNewNote("")
                            Case UCase("Show")
                                Dim i As Integer
                                For i = 0 To NoteList.Length - 1
                                    Application.DoEvents()
                                    If NoteList(i).State > 0 Then
                                        NoteList(i)._NoteForm.TopMost = True
                                        NoteList(i)._NoteForm.TopMost = NoteList(i).TopMost
                                    End If
                                Next
                                Dim n As Integer
                                For n = 0 To NoteList.Length - 1
                                    Application.DoEvents()
                                    If NoteList(n).State > 0 Then NoteList(n)._NoteForm.Focus()
                                Next
                            Case UCase("OpenClose")
                                If NoteAllShow = True Then
                                    NoteAllShow = False
                                Else
                                    NoteAllShow = True
                                End If
                                Dim k As Integer
                                For k = 0 To NoteList.Length - 1
                                    If NoteList(k).State > 0 Then
                                        NoteList(k)._NoteForm.Visible = NoteAllShow
                                    End If
                                Next

                            ' Ends the process immediately, without the server stop and note
                            ' closing that mnuExit_Click performs.
                            Case UCase("End")
                                End
                        End Select
                    Catch exp As Exception
                    End Try
                ' Answers a presence check by sending [CHECK_ON] back to the sender's IP; a
                ' received [CHECK_ON] needs no action here.
                Case "[CHECK]"
                    Call DalnenixSendMessage(UserName, DalnenixConfig.UserName, "[CHECK_ON]", "OK")
                Case "[CHECK_ON]"
            End Select

        Loop

        ' The tray icon is made visible again on every tick, so a hide made elsewhere lasts only
        ' until the next tick while the process keeps running.
        NotifyIcon.Visible = True
    End Sub

    ''' <summary>
    ''' Both paths are normalized with GetFullPath. The file path is accepted only if it is longer
    ''' than the base and starts with it, ignoring case. Example with DownloadPath C:\Dn: "a.txt"
    ''' gives C:\Dn\a.txt; "..\b.txt" gives C:\b.txt and returns ""; an empty name equals the base
    ''' and returns "".
    ''' </summary>
    Private Function getDownloadFilePath(ByVal fileName As String) As String
        Try
            ' The trailing separator makes "C:\Dn2\x" fail the prefix test against "C:\Dn\".
            Dim basePath As String = System.IO.Path.GetFullPath(DalnenixConfig.DownloadPath & "\")
            Dim fullPath As String = System.IO.Path.GetFullPath(DalnenixConfig.DownloadPath & "\" & fileName)
            If fullPath.Length > basePath.Length AndAlso fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
                Return fullPath
            End If
        Catch exp As Exception
        End Try
        Return ""
    End Function

    '=========================================================
    '알림창에서 처리 시간후 종료하는 명령을 수행시
    '=========================================================
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Handles WM_COPYDATA from another process. It copies cbData bytes from lpData, decodes
        ' them with the system default code page, and passes dwData and the text to setProcess. A
        ' handled message is not passed on; other messages and failures go to the base WndProc.
        Const WM_COPYDATA As Int32 = 74

        Dim _checkRst As Boolean = False
        Dim cpData As COPYDATASTRUCT
        Dim _byteArr() As Byte
        Select Case m.Msg

            Case WM_COPYDATA
                Try
                    ' GetLParam marshals the sender's COPYDATASTRUCT, whose pointer is valid only
                    ' while this message is being handled, which is why the bytes are copied out
                    ' immediately.
                    cpData = CType(m.GetLParam(GetType(COPYDATASTRUCT)), COPYDATASTRUCT)
                    ReDim _byteArr(cpData.cbData)
                    Dim _pointer As IntPtr
                    _pointer = New IntPtr(cpData.lpData)
                    System.Runtime.InteropServices.Marshal.Copy(_pointer, _byteArr, 0, cpData.cbData)
                    Dim _buffer As String = System.Text.Encoding.Default.GetString(_byteArr)
                    Call setProcess(cpData.dwData, _buffer)
                    _checkRst = True
                    MsgBox(cpData.dwData & "/" & _buffer)
                Catch exp As Exception
                    _checkRst = False
                Finally : _byteArr = Nothing
                End Try
            Case Else
                _checkRst = False
        End Select

        ' Only messages not handled above reach the default form processing.
        If Not _checkRst Then MyBase.WndProc(m)

    End Sub
    ''' <summary>
    ''' Marks this as a manual check so a "latest version" message can appear, and runs the check on
    ''' a background thread so the menu returns at once.
    ''' </summary>
    Public Sub mnuUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdate.Click
        UseUpdateChk = True
        Dim t As Threading.Thread = New System.Threading.Thread(AddressOf setDalneNixUpdate)
        t.IsBackground = True
        t.Start()
    End Sub
    ''' <summary>
    ''' Deletes the tmp.exe left by a previous update, loads the manifest from UpdateServer, and
    ''' reads the info section and then the file list. Any failure while loading or parsing ends the
    ''' check silently, even a manual one.
    ''' </summary>
    Public Sub setDalneNixUpdate()
        Dim i As Integer
        Dim UpdateCNT As Integer = 0
        If System.IO.File.Exists(DalnenixConfig.ProgramRunPath & "\tmp.exe") Then
            Try
                System.IO.File.Delete(DalnenixConfig.ProgramRunPath & "\tmp.exe")
            Catch exp As Exception
            End Try
        End If

        UpdateServer = DalnenixConfig.UpdateServer
        Try
            Dim downXMLFile As XmlDocument = New System.Xml.XmlDocument
            ' With no resolver, external DTDs and entities referenced inside the manifest are not
            ' fetched.
            downXMLFile.XmlResolver = Nothing
            downXMLFile.Load(UpdateServer)
            Dim fileEl As XmlElement = downXMLFile.DocumentElement
            Dim childList As XmlNodeList = fileEl.ChildNodes
            ' The first child of the root holds the info elements; FindNodeInnerText returns ""
            ' for a missing one.
            childList = childList.Item(0).ChildNodes
            UpdateInfo.ProgramName = FindNodeInnerText(childList, "ProgramName", "")
            UpdateInfo.Create = FindNodeInnerText(childList, "Create", "")
            UpdateInfo.Tel = FindNodeInnerText(childList, "Tel", "")
            UpdateInfo.HP = FindNodeInnerText(childList, "HP", "")
            UpdateInfo.EMail = FindNodeInnerText(childList, "EMail", "")
            UpdateInfo.Update = FindNodeInnerText(childList, "Update", "")
            UpdateInfo.Server = FindNodeInnerText(childList, "Server", "")
            UpdateInfo.ServerPath = FindNodeInnerText(childList, "ServerPath", "")
            UpdateInfo.Server2 = FindNodeInnerText(childList, "Server2", "")
            UpdateInfo.ServerPath2 = FindNodeInnerText(childList, "ServerPath2", "")
            UpdateInfo.RunFile = FindNodeInnerText(childList, "RunFile", "")
            UpdateInfo.FileCompression = getBoolean(FindNodeInnerText(childList, "FileCompression", ""))

            ' The second child of the root holds one node per file, and each node's attributes
            ' fill one UpdateFile entry.
            childList = fileEl.ChildNodes
            childList = childList.Item(1).ChildNodes

            Dim fileNode As XmlNode = childList.Item(0)
            Dim Count As Integer = childList.Count
            ' Upper bound −1 gives an empty array; each node then appends one element with ReDim
            ' Preserve.
            ReDim UpdateFile(-1)
            Dim UpdateIDX As Integer = 0
            For i = 0 To Count - 1
                fileNode = childList.Item(i)
                UpdateIDX = UpdateFile.Length
                ReDim Preserve UpdateFile(UpdateIDX)
                UpdateFile(UpdateIDX).FileName = FindAttributeText(fileNode, "Name", "")
                UpdateFile(UpdateIDX).Size = getInteger(FindAttributeText(fileNode, "Size", ""))
                UpdateFile(UpdateIDX).Version = FindAttributeText(fileNode, "Version", "")
                UpdateFile(UpdateIDX).CreateDate = FindAttributeText(fileNode, "Date", "")
                UpdateFile(UpdateIDX).ServerPath = FindAttributeText(fileNode, "ServerPath", "")
                UpdateFile(UpdateIDX).InstallPath = FindAttributeText(fileNode, "InstallPath", "")
                UpdateFile(UpdateIDX).UpdateChk = False


            Next
        Catch exp As Exception
            Exit Sub
        End Try

        ' Second pass: expand the placeholders in InstallPath, derive the staging UpdatePath, then
        ' decide whether the file needs an update.
        Dim loop1 As Integer
        For loop1 = 0 To UpdateFile.Length - 1
            Dim Winpath As New System.IO.DirectoryInfo("c:\Windows")
            Dim tmp As String = UpdateFile(loop1).InstallPath
            Dim item As String
            item = tmp

            ' Replace with CompareMethod.Text matches the placeholders in any case. %SystemPath%
            ' and %WinPath% are built from the fixed c:\Windows folder.
            item = Replace(item, "%AppPath%", DalnenixConfig.ProgramRunPath, 1, -1, CompareMethod.Text)
            item = Replace(item, "%TempPath%", System.IO.Path.GetTempPath(), 1, -1, CompareMethod.Text)
            item = Replace(item, "%SystemPath%", Winpath.FullName & "\System32", 1, -1, CompareMethod.Text)
            item = Replace(item, "%WinPath%", Winpath.FullName, 1, -1, CompareMethod.Text)
            UpdateFile(loop1).InstallPath = item
            ' KeyCode starts from the unexpanded path. Example: "%AppPath%\Plugins" gives
            ' InstallPath "<run>\Plugins" and UpdatePath "<run>\UpdateApp\Plugins".
            Dim KeyCode As String = tmp

            If InStr(KeyCode, "%AppPath%") > 0 Then
                KeyCode = Replace(KeyCode, "%AppPath%", "")
                KeyCode = "\UpdateApp" & KeyCode
            End If
            If InStr(KeyCode, "%TempPath%") > 0 Then
                KeyCode = Replace(KeyCode, "%TempPath%", "")
                KeyCode = "\UpdateTmp" & KeyCode
            End If
            If InStr(KeyCode, "%SystemPath%") > 0 Then
                KeyCode = Replace(KeyCode, "%SystemPath%", "")
                KeyCode = "\UpdateSys" & KeyCode
            End If
            If InStr(KeyCode, "%WinPath%") > 0 Then
                KeyCode = Replace(KeyCode, "%WinPath%", "")
                KeyCode = "\UpdateWin" & KeyCode
            End If

            UpdateFile(loop1).UpdatePath = DalnenixConfig.ProgramRunPath & KeyCode
            Dim ctmp As String = UpdateFile(loop1).InstallPath & "\" & UpdateFile(loop1).FileName
            ' A missing file always needs an update. With a Version, any difference from the
            ' file's FileVersion string counts. Without one, size and date are compared.
            If System.IO.File.Exists(ctmp) Then
                If UpdateFile(loop1).Version <> "" Then
                    If System.Diagnostics.FileVersionInfo.GetVersionInfo(ctmp).FileVersion <> UpdateFile(loop1).Version Then
                        UpdateFile(loop1).UpdateChk = True
                        UpdateCNT += 1
                    End If
                Else
                    ' The file length minus 1 is compared with Size, and Or evaluates both sides.
                    ' Example: Size 1023 and a 1024-byte file not older than Date means no update;
                    ' a 2000-byte file means an update.
                    If My.Computer.FileSystem.GetFileInfo(ctmp).Length - 1 <> UpdateFile(loop1).Size Or My.Computer.FileSystem.GetFileInfo(ctmp).LastWriteTime() < CDate(UpdateFile(loop1).CreateDate) Then
                        UpdateFile(loop1).UpdateChk = True
                        UpdateCNT += 1
                    End If
                End If
            Else
                UpdateFile(loop1).UpdateChk = True
                UpdateCNT += 1
            End If
        Next

        ' At least one file differs, so the user is asked. On Yes, nUpdate.exe is copied to
        ' tmp.exe and run with the manifest location as its argument; the next check deletes that
        ' tmp.exe at its start.
        If UpdateCNT > 0 Then
            Dim t As Integer = MsgBox(gtLanguage.Msgbox.NewVersionUpdate & vbCrLf & vbCrLf, MsgBoxStyle.Information Or MsgBoxStyle.YesNo)
            If t = MsgBoxResult.Yes Then
                ' The check runs on its own thread; Mono hides a tray icon only from the thread that owns it.
                Invoke(Sub() NotifyIcon.Visible = False)
                Try
                    System.IO.File.Copy(My.Application.Info.DirectoryPath & "\nUpdate.exe", My.Application.Info.DirectoryPath & "\tmp.exe", True)
                    Call Shell(My.Application.Info.DirectoryPath & "\tmp.exe " & UpdateServer, AppWinStyle.NormalFocus)
                Catch exp As Exception
                    Call MsgBox(gtLanguage.Msgbox.AutoUpdateRunError, MsgBoxStyle.Exclamation)
                End Try
            End If
        Else
            ' With nothing to update, the message appears only when a menu click has set
            ' UseUpdateChk.
            If UseUpdateChk = True Then
                Call MsgBox(gtLanguage.Msgbox.myVersionLast, MsgBoxStyle.Information, "Version [" & My.Application.Info.Version.ToString & "]")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Key of the last minute whose schedules ran, in yyyyMMddHHmm form. Empty at start, so the
    ''' first tick always runs.
    ''' </summary>
    Private ScheduleMinute As String = ""
    ''' <summary>
    ''' Every schedule is tested against the same sNow, so a minute boundary passing mid-loop cannot
    ''' split one pass. Example: ticks at 09:30:10 and 09:30:40 share the key ending 0930, and the
    ''' second returns at once.
    ''' </summary>
    Private Sub timSchedule_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSchedule.Tick
        Dim i As Integer
        ' The timer ticks twice a minute; each minute's alarms go off once.
        Dim sNow As DateTime = Now
        If ScheduleMinute = Format(sNow, "yyyyMMddHHmm") Then Exit Sub
        ScheduleMinute = Format(sNow, "yyyyMMddHHmm")
        ' Command 0 shows an alarm dialog, 1 runs the schedule's file, and 2 or 3 opens the
        ' system-off dialog; getScheduleFlag decides which entries are due.
        For i = 0 To ScheduleList.Length - 1
            If getScheduleFlag(i, sNow) = True Then
                Select Case ScheduleList(i).Command
                    Case 0
                        Dim msg As New dlgAlarmMsg
                        msg.aIDX = i
                        Call msg.Show()

                        ' Opens the linked note if it is not shown, then starts its effect timer;
                        ' an unknown note key gives −1 and is skipped.
                        If ScheduleList(i).NoteEffect = True Then
                            Dim noteIDX As Long = getNoteIndex(ScheduleList(i).NoteIDX)
                            If noteIDX > -1 Then
                                If NoteList(noteIDX).State < 1 Then
                                    Call NoteShow(noteIDX)
                                End If
                                NoteList(noteIDX)._NoteForm.timScheduleEffect.Start()
                            End If

                        End If
                    Case 1
                        Call Shell(ScheduleList(i).RunFile, AppWinStyle.MinimizedFocus)

                    Case 2, 3
                        dlgSystemOff.aIDX = i
                        dlgSystemOff.Show()
                End Select
            End If
        Next

        ' Runs once per processed minute, after the schedules; ticks that return early skip it.
        FlushMemory()

    End Sub
End Class
