Imports System.Windows.Forms
Imports System.Drawing
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text
Imports BCServer
Imports WindowsHookLib

Module modDalneNix
    ''' <summary>
    ''' Created in setMessageServer and started only when ReceiveServerRun is set. Its events are
    ''' handled below, and mnuExit_Click stops it.
    ''' </summary>
    Public WithEvents Server As BCServerManager    'Server Receive port=7610
    ''' <summary>
    ''' Per-thread scratch record. It is a Structure, so adding it to the ArrayList boxes a copy,
    ''' and refilling it later does not change entries already queued.
    ''' </summary>
    <ThreadStatic> Public Receive As ReceiveBufferType
    Structure ReceiveBufferType
        Dim IP As String
        Dim User As String
        Dim Command As String
        Dim Data As String
    End Structure
    ''' <summary>
    ''' Connection threads add to it, and timProcess_Tick removes items oldest first on the UI
    ''' thread; the Synchronized wrapper locks each single call.
    ''' </summary>
    Public ReceiveBuffer As ArrayList = ArrayList.Synchronized(New ArrayList)

    ''' <summary>
    ''' One chat window per peer IP; a slot with an empty IP is free.
    ''' </summary>
    Structure SendMessageFormType
        Dim Name As String
        Dim IP As String
        Dim _Form As frmSendMessage
    End Structure
    ''' <summary>
    ''' StartRead resizes this to 1001 slots, and DalnenixReceiveMessage fills the first free one.
    ''' </summary>
    Public SendMessageFormList() As SendMessageFormType = {}
    ''' <summary>
    ''' The keyboard hook is installed at every start; the mouse hook only when some shown note
    ''' auto-hides.
    ''' </summary>
    Public WithEvents wKeyboardHook As New KeyboardHook
    Public WithEvents wMouseHook As New MouseHook
    Public fMsgSvr As Integer = 0
    ''' <summary>
    ''' Command slot read and cleared by timProcess_Tick; sProcessIDX carries the note key the
    ''' command refers to.
    ''' </summary>
    Public sProcessCommand As String = ""
    Public sProcessIDX As String = ""
    Public ProgramRun As Boolean = False    'ProgramRun
    Public ProgramShutDown As Boolean = False    'ProgramShutDown
    Public rtnStr As String = ""
    Public OSSet As Boolean = True
    Public SortBoolean As Boolean = False
    Public NoteAutoColorIndex As Integer = -1
    ' Each connection is read on its own thread (BCServer), so each gathers its message or file frame apart.
    <ThreadStatic> Public ReceiveData() As Byte
    <ThreadStatic> Public ReceiveFileData() As Byte
    ''' <summary>
    ''' Shared show/hide state: the tray toggle, the OpenClose command and the open-all and
    ''' close-all shortcuts all set it.
    ''' </summary>
    Public NoteAllShow As Boolean = True
    Public NoteAutoHidden As Boolean = False
    ''' <summary>
    ''' Used only as a string list. Each item is "index|x|y|x2|y2" for a note that the mouse hook
    ''' hid while the pointer was over it.
    ''' </summary>
    Public NoteAutoHiddenList As New ListBox
    Public UpdateServer As String
    ''' <summary>
    ''' Edges of the primary working area, captured once in Main.
    ''' </summary>
    Public ScreenX1 As Integer
    Public ScreenY1 As Integer
    Public ScreenX2 As Integer
    Public ScreenY2 As Integer
    Public PublicLocalPath As String
    Public PublicServerPath As String
    Public gUID As String
    Public gUPW As String
    Public gUIDX As String
    Public gUSEX As String
    Public gUName As String
    Public gUserName As String
    Public gUNickName As String
    Public Area As Integer
    Public imgRect As Rectangle
    Public SendMessageReturn As String
    ''' <summary>
    ''' The duplicate check runs before setMessageServer because DalnenixRunning looks for a
    ''' listener on port 7610; once this instance's server listens, the check would find itself.
    ''' After that come config files, screen values, sounds, servers, plugins, notes, hooks, timers
    ''' and the optional update.
    ''' </summary>
    Public Sub Main()
        DalnenixConfig.ProgramRunPath = Application.StartupPath
        IO.Directory.CreateDirectory(DalnenixConfig.ProgramRunPath & "\Data")
        ' If the setup file cannot be read, the data folder defaults to "%Run%\Data", which
        ' StartRead expands.
        If SetupFileRead() = False Then DalnenixConfig.DataPath = "%Run%\Data"
        ' Set again after SetupFileRead, so the run path is the startup folder whatever that read
        ' stored.
        DalnenixConfig.ProgramRunPath = Application.StartupPath
        DalnenixConfig.ProgramDataPath = DalnenixConfig.ProgramRunPath & "\Data"
        If DalnenixConfig.ProgramTempPath = "" Then DalnenixConfig.ProgramTempPath = IO.Path.GetTempPath()
        ' The trailing separator lets later code append file names directly.
        If Not DalnenixConfig.ProgramTempPath.EndsWith("\") Then DalnenixConfig.ProgramTempPath &= "\"
        If DalnenixConfig.DownloadPath = "" Then DalnenixConfig.DownloadPath = DalnenixConfig.ProgramTempPath
        If DalnenixConfig.UpdateServer = "" Then DalnenixConfig.UpdateServer = "http://updates.example/update.xml"
        DalnenixConfig.ProgramLanguagePath = DalnenixConfig.ProgramRunPath & "\Language"
        If DalnenixConfig.LanguageFile = "" Then DalnenixConfig.LanguageFile = "Korean.xml"
        setLanguage()

        ' The forwarded command follows DuplicateRun: 1 NewNote, 2 Show, 3 OpenClose, and any
        ' other value shows a message. This instance then ends.
        If DalnenixRunning() Then
            Select Case DalnenixConfig.DuplicateRun
                Case 1 : DalnenixSendMessage("127.0.0.1", DalnenixConfig.UserName, "[COMMAND]", "NewNote")
                Case 2 : DalnenixSendMessage("127.0.0.1", DalnenixConfig.UserName, "[COMMAND]", "Show")
                Case 3 : DalnenixSendMessage("127.0.0.1", DalnenixConfig.UserName, "[COMMAND]", "OpenClose")
                Case Else : MsgBox(gtLanguage.ConfigForm.labDuplicateRun, MsgBoxStyle.Information)
            End Select
            End
        End If

        ' Config, group, schedule, user and key-macro data are loaded before any note or server
        ' uses them.
        StartRead()
        ScreenX1 = Screen.PrimaryScreen.WorkingArea.Left
        ScreenY1 = Screen.PrimaryScreen.WorkingArea.Top
        ScreenX2 = Screen.PrimaryScreen.WorkingArea.Right
        ScreenY2 = Screen.PrimaryScreen.WorkingArea.Bottom
        frmStart.labDisplayCnt.Text = Screen.AllScreens.Length & " Display"
        frmStart.labVersion.Text = Application.ProductVersion
        If DalnenixConfig.SoundEffect Then setSount()
        setMessageServer()
        ' A second server on port 7611, created always but started only when ReceiveServerRun is
        ' set.
        ServerFile = New BCServerManager(7611)
        If DalnenixConfig.ReceiveServerRun Then ServerFile.StartManager()
        ' A plugin read failure is swallowed so startup goes on without plugins.
        Try
            PluginRead()
        Catch ex As Exception
        End Try
        NoteReads(False)
        ShowNoteList(False)
        ' Any shown note with AutoHidden turns on NoteAutoHidden, which decides below whether the
        ' mouse hook is installed.
        For Each Note As modNote.NoteType In NoteList
            If Note.State > 0 And Note.AutoHidden Then NoteAutoHidden = True
        Next
        wKeyboardHook.InstallHook()
        If NoteAutoHidden Then wMouseHook.InstallHook()
        frmStart.timLanguage.Start()
        frmStart.Timer.Start()
        frmStart.timSchedule.Start()
        ' Runs without setting UseUpdateChk, so an up-to-date result shows no message.
        If DalnenixConfig.AutoUpdate Then
            Dim t As New Threading.Thread(AddressOf frmStart.setDalneNixUpdate)
            t.IsBackground = True
            t.Start()
        End If
        ProgramRun = True
    End Sub
    ''' <summary>
    ''' True when a client already listens on the message port 7610 of this machine.
    ''' </summary>
    Public Function DalnenixRunning() As Boolean
        ' Connect succeeds only if something accepts on the port, and Using closes the probe
        ' connection at once. Any listener on 7610 counts, not just this program.
        Try
            Using Client As New TcpClient
                Client.Connect("127.0.0.1", 7610)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A configured database type uses the configured connection string. Otherwise three built-in
    ''' MSSQL strings that differ only in port are tried in order, and the first success returns
    ''' True.
    ''' </summary>
    Public Function DBOn(ByVal ConnectCount As Integer) As Boolean
        If DalnenixConfig.DatabaseType <> "" Then
            SqlConnectString = DalnenixConfig.DatabaseConnectString
            Return DBConnect(DalnenixConfig.DatabaseType, ConnectCount)
        End If
        SqlConnectString = "Server=memo-db.example;uid=<db-user>;pwd=<db-password>;Database=DalneNix"
        If DBConnect("mssql", ConnectCount) = False Then
            SqlConnectString = "Server=memo-db.example:81;uid=<db-user>;pwd=<db-password>;Database=DalneNix"
            If DBConnect("mssql", ConnectCount) = False Then
                SqlConnectString = "Server=memo-db.example:1021;uid=<db-user>;pwd=<db-password>;Database=DalneNix"
                Return DBConnect("mssql", ConnectCount)
            Else
                Return True
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Opens six WAV files from the Sound folder under fixed MCI aliases for later playback; the
    ''' mciSendString return codes are not checked.
    ''' </summary>
    Public Sub setSount()
        Try
            Dim aliasName As String
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\CLICK.wav"" alias SoundEffect_CLICK"
            mciSendString(aliasName, vbNullString, 0, 0)
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_CLOSE.wav"" alias SoundEffect_CLOSE"
            mciSendString(aliasName, vbNullString, 0, 0)
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_DELETE.wav"" alias SoundEffect_DELETE"
            mciSendString(aliasName, vbNullString, 0, 0)
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_EDIT.wav"" alias SoundEffect_EDIT"
            mciSendString(aliasName, vbNullString, 0, 0)
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_OPEN.wav"" alias SoundEffect_OPEN"
            mciSendString(aliasName, vbNullString, 0, 0)
            aliasName = "open """ & DalnenixConfig.ProgramRunPath & "\Sound\MEMO_RECV.wav"" alias SoundEffect_RECV"
            mciSendString(aliasName, vbNullString, 0, 0)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Server is created even when it is not started, so its WithEvents handlers stay wired; a
    ''' failed start shows a message and leaves it stopped.
    ''' </summary>
    Public Sub setMessageServer()
        Server = New BCServerManager(7610)

        If DalnenixConfig.ReceiveServerRun Then
            If Server.StartManager = False Then
                MsgBox(gtLanguage.Msgbox.MessageServerError & Chr(13) + Chr(10))
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' OS names containing "2000", "98" or "ME" clear OSSet, which makes the first-run opacity 1
    ''' instead of 0.7.
    ''' </summary>
    Public Sub StartRead()
        'Computer
        'O/S
        If (InStr(My.Computer.Info.OSFullName, "2000") > 0) Or (InStr(My.Computer.Info.OSFullName, "98") > 0) Or (InStr(My.Computer.Info.OSFullName, "ME") > 0) Then
            OSSet = False
        End If

        'Config 기본값
        If Not (IO.Directory.Exists(DalnenixConfig.ProgramDataPath)) Then
            Try
                IO.Directory.CreateDirectory(DalnenixConfig.ProgramDataPath)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End
            End Try
        End If
        DalnenixConfig.ProgramDataPath = DalnenixConfig.DataPath
        DalnenixConfig.ProgramDataPath = Replace(DalnenixConfig.ProgramDataPath, "%Run%", DalnenixConfig.ProgramRunPath)
        DalnenixConfig.ProgramDataPath = Replace(DalnenixConfig.ProgramDataPath, "%Temp%", IO.Path.GetTempPath())
        If Not (IO.Directory.Exists(DalnenixConfig.ProgramDataPath)) Then
            Try
                IO.Directory.CreateDirectory(DalnenixConfig.ProgramDataPath)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End
            End Try
        End If
        ' With no Config.cnf, this is a first run: defaults are set here and written by
        ' ConfigFileSave at the end of the branch.
        If Not (IO.File.Exists(DalnenixConfig.ProgramDataPath & "\Config.cnf")) Then
            Dim pass() As String = Split(My.User.Name, "\")
            If pass.Length > 1 Then
                DalnenixConfig.UserName = pass(pass.Length - 1)
            Else
                DalnenixConfig.UserName = My.User.Name
            End If
            DalnenixConfig.AutoUserAdd = True
            ' A Korean UI culture selects the Korean subject template; any other culture gets the
            ' English one.
            If InStr(Globalization.CultureInfo.CurrentUICulture.EnglishName, "Korea") > 0 Then
                DalnenixConfig.Subject = "#day일 #hour시#minute분 메모"
            Else
                DalnenixConfig.Subject = "#dayDay #hour:#minute - Memo"
            End If
            DalnenixConfig.Group = "G1"
            DalnenixConfig.Color = Color.Khaki
            DalnenixConfig.Level = 0
            DalnenixConfig.Point.Height = 200
            DalnenixConfig.Point.Width = 200
            If OSSet = True Then
                DalnenixConfig.Opacity = 0.7
            Else
                DalnenixConfig.Opacity = 1
            End If
            DalnenixConfig.SubjectBarShow = True
            DalnenixConfig.SubjectAlign = 16
            DalnenixConfig.SubjectFont = gtLanguage.System.Font
            DalnenixConfig.SubjectColor = Color.Black
            DalnenixConfig.TopMost = False
            DalnenixConfig.BottomMost = False
            DalnenixConfig.TaskBarShow = False
            DalnenixConfig.SubjectBarShow = True
            DalnenixConfig.NotifyIconDubleClickEvent = 1
            DalnenixConfig.WordWrap = True
            DalnenixConfig.NoteScrollBarShow = True
            DalnenixConfig.NoteMemoToolTipShow = True
            DalnenixConfig.NoteToolsIconShow = True
            DalnenixConfig.SubjectDoubleClick = 0
            DalnenixConfig.TextFont = gtLanguage.System.Font
            DalnenixConfig.TextSize = 9
            DalnenixConfig.TextColor = Color.Black
            DalnenixConfig.NoteShadow = False
            DalnenixConfig.NoteDockingPoint = 5
            DalnenixConfig.PassWaitTime = 1
            DalnenixConfig.ReceiveServerRun = True
            DalnenixConfig.SoundEffect = True

            ' The default shortcuts are Ctrl+Shift plus a letter, except screen capture, which is
            ' Ctrl+G.
            DalnenixConfig.NewNoteSK.Alt = False
            DalnenixConfig.NewNoteSK.Ctrl = True
            DalnenixConfig.NewNoteSK.Shift = True
            DalnenixConfig.NewNoteSK.Key = "N"

            DalnenixConfig.ManagementSK.Alt = False
            DalnenixConfig.ManagementSK.Ctrl = True
            DalnenixConfig.ManagementSK.Shift = True
            DalnenixConfig.ManagementSK.Key = "M"

            DalnenixConfig.ListPopupSK.Alt = False
            DalnenixConfig.ListPopupSK.Ctrl = True
            DalnenixConfig.ListPopupSK.Shift = True
            DalnenixConfig.ListPopupSK.Key = "P"

            DalnenixConfig.NoteAcceptSK.Alt = False
            DalnenixConfig.NoteAcceptSK.Ctrl = True
            DalnenixConfig.NoteAcceptSK.Shift = True
            DalnenixConfig.NoteAcceptSK.Key = "C"

            DalnenixConfig.NoteAllOpenSK.Alt = False
            DalnenixConfig.NoteAllOpenSK.Ctrl = True
            DalnenixConfig.NoteAllOpenSK.Shift = True
            DalnenixConfig.NoteAllOpenSK.Key = "A"

            DalnenixConfig.NoteAllCloseSK.Alt = False
            DalnenixConfig.NoteAllCloseSK.Ctrl = True
            DalnenixConfig.NoteAllCloseSK.Shift = True
            DalnenixConfig.NoteAllCloseSK.Key = "Z"

            DalnenixConfig.ScreenCaptureSK.Alt = False
            DalnenixConfig.ScreenCaptureSK.Ctrl = True
            DalnenixConfig.ScreenCaptureSK.Shift = False
            DalnenixConfig.ScreenCaptureSK.Key = "G"

            DalnenixConfig.NoteAutoColor = True
            ' Seven colon-separated colour entries per list; the background, text and subject
            ' lists line up by position.
            DalnenixConfig.NoteAutoBackColors = "FFFFFFC0:FFFFC0C0:FFFFE0C0:FFC0FFC0:FFC0FFFF:FFC0C0FF:FFFFC0FF"
            DalnenixConfig.NoteAutoTextColors = "FF000000:FF000000:FF000000:FF000000:FF000000:FF000000:FF000000"
            DalnenixConfig.NoteAutoSubjectColors = "FF0000C0:FF000040:FF0000FF:FF000000:FF000000:FF000000:FF000000"
            DalnenixConfig.NoteAutoColorApplyType = 0
            ConfigFileSave()
        Else
            ' An existing config is read, and an empty TextFont is repaired with the defaults and
            ' saved back.
            ConfigFileRead()
            If DalnenixConfig.TextFont = "" Then
                DalnenixConfig.TextFont = gtLanguage.System.Font
                DalnenixConfig.TextSize = 9
                DalnenixConfig.TextColor = Color.Black
                ConfigFileSave()
            End If
        End If
        ' Upper bound 1000 gives 1001 chat-window slots, all starting with an empty IP, so all are
        ' free.
        ReDim SendMessageFormList(0 To 1000)


        'Group 기본값
        If Not (IO.File.Exists(DalnenixConfig.ProgramDataPath & "\Group.cnf")) Then
            ReDim GroupList(0 To 2)
            GroupList(0).ParentKey = "0"
            GroupList(0).Key = "G1"
            GroupList(1).ParentKey = "0"
            GroupList(1).Key = "G2"
            GroupList(2).ParentKey = "0"
            GroupList(2).Key = "G3"
            If InStr(Globalization.CultureInfo.CurrentUICulture.EnglishName, "Korea") > 0 Then
                GroupList(0).Text = "일반"
                GroupList(1).Text = "업무"
                GroupList(2).Text = "개인"
            Else
                GroupList(0).Text = "General"
                GroupList(1).Text = "Office"
                GroupList(2).Text = "Personal"
            End If
            GroupFileSave()
        Else
            GroupFileRead()
        End If
        ' An empty group list, whether read or built, is replaced by a single G1 group and saved.
        If GroupList.Length = 0 Then
            ReDim GroupList(0 To 0)
            GroupList(0).ParentKey = "0"
            GroupList(0).Key = "G1"
            If InStr(Globalization.CultureInfo.CurrentUICulture.EnglishName, "Korea") > 0 Then
                GroupList(0).Text = "일반"
            Else
                GroupList(0).Text = "General"
            End If
            GroupFileSave()
        End If

        'Schedule 기본값        
        If Not (IO.File.Exists(DalnenixConfig.ProgramDataPath & "\Schedule.cnf")) Then
            ScheduleFileSave()
        Else
            ScheduleFileRead()
        End If

        If Not (IO.File.Exists(DalnenixConfig.ProgramDataPath & "\User.cnf")) Then
            UserFileSave()
        Else
            UserFileRead()
        End If

        If Not (IO.File.Exists(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf")) Then
            KeyMacroFileSave()
        Else
            KeyMacroFileRead()
        End If
    End Sub
    ''' <summary>
    ''' Runs only when NoteAutoHidden is set. It returns while any tray or note context menu is
    ''' open, hides an auto-hide note that the pointer enters, and shows again each hidden note that
    ''' the pointer has left.
    ''' </summary>
    Private Sub wMouseHook_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles wMouseHook.MouseMove
        Dim AutoHiddenCheck As Boolean = False
        Dim NoteViewing As Boolean = True
        If NoteAutoHidden = True Then
            Dim nIDX, oIDX As Long
            Dim x As Integer, x2 As Integer, y As Integer, y2 As Integer
            Try
                For nIDX = 0 To NoteList.Length - 1
                    If NoteList(nIDX).State > 0 Then
                        If NoteList(nIDX).AddOn = "" Then
                            ' An open menu would otherwise vanish together with the note under the
                            ' pointer.
                            If frmStart.cmuNotifyIcon.Visible = True Or NoteList(nIDX)._NoteForm.cmuEdit.Visible = True Or NoteList(nIDX)._NoteForm.cmuFile.Visible = True Or NoteList(nIDX)._NoteForm.cmuNote.Visible = True Or NoteList(nIDX)._NoteForm.cmuTop.Visible = True Then
                                NoteViewing = False
                                Exit Sub
                            End If
                        Else
                            If frmStart.cmuNotifyIcon.Visible = True Or NoteList(nIDX)._AddOnForm.cmuTop.Visible = True Then
                                NoteViewing = False
                                Exit Sub
                            End If
                        End If
                    End If
                Next
                For oIDX = 0 To NoteList.Length - 1
                    ' Holding Shift keeps notes from hiding, so the user can reach them.
                    If wKeyboardHook.ShiftKeyDown = False And NoteList(oIDX).AutoHidden = True And NoteList(oIDX).State > 0 Then
                        If NoteList(oIDX).AddOn = "" Then
                            AutoHiddenCheck = NoteList(oIDX)._NoteForm.Visible
                        Else
                            AutoHiddenCheck = NoteList(oIDX)._AddOnForm.Visible
                        End If
                        ' The hit box follows the note's state: 1 uses the full stored size, 2 a
                        ' strip of the stored width and 19 pixels high, and 3 a 19×19 square.
                        Select Case NoteList(oIDX).State
                            Case 1
                                x = NoteList(oIDX).Point.Left
                                y = NoteList(oIDX).Point.Top
                                x2 = x + NoteList(oIDX).Point.Width
                                y2 = y + NoteList(oIDX).Point.Height
                            Case 2
                                x = NoteList(oIDX).Point.Left
                                y = NoteList(oIDX).Point.Top
                                x2 = x + NoteList(oIDX).Point.Width
                                y2 = y + 19
                            Case 3
                                x = NoteList(oIDX).Point.Left
                                y = NoteList(oIDX).Point.Top
                                x2 = x + 19
                                y2 = y + 19
                        End Select
                        ' The bounds are strict. Example: a State 1 note at (100,100) sized
                        ' 200×200 hides for a pointer at (150,150) but not at (100,150).
                        If e.X > x And e.Y > y And e.X < x2 And e.Y < y2 And AutoHiddenCheck = True Then
                            NoteAutoHiddenList.Items.Add(oIDX & "|" & x & "|" & y & "|" & x2 & "|" & y2)
                            If NoteList(oIDX).AddOn = "" Then
                                NoteList(oIDX)._NoteForm.Visible = False
                            Else
                                NoteList(oIDX)._AddOnForm.Visible = False
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try
            Try
                For oIDX = 0 To NoteAutoHiddenList.Items.Count - 1
                    Dim AutoHiddenItem() As String
                    AutoHiddenItem = Split(NoteAutoHiddenList.Items(oIDX), "|")
                    ' The split fields are strings, and comparing them with the pointer
                    ' coordinates converts them to numbers. A pointer outside the saved box
                    ' restores the note and drops its entry.
                    If (e.X > AutoHiddenItem(1) And e.Y > AutoHiddenItem(2) And e.X < AutoHiddenItem(3) And e.Y < AutoHiddenItem(4)) = False Then
                        If NoteList(AutoHiddenItem(0)).AddOn = "" Then
                            NoteList(AutoHiddenItem(0))._NoteForm.Visible = True
                            NoteList(AutoHiddenItem(0))._NoteForm.setNoteViewMode()
                        Else
                            NoteList(AutoHiddenItem(0))._AddOnForm.Visible = True
                        End If
                        NoteAutoHiddenList.Items.RemoveAt(oIDX)
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Receives every key press system-wide. Program shortcuts apply only when ShortcutKey is set,
    ''' and a key matching several configured shortcuts fires each of them. Per-note and plugin
    ''' shortcuts are checked whatever that setting is.
    ''' </summary>
    Private Sub wKeyboardHook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles wKeyboardHook.KeyDown
        If DalnenixConfig.ShortcutKey = True Then
            Try
                ' The menu handlers receive Nothing as their EventArgs; none of the called
                ' handlers reads it.
                Dim ep As Object = Nothing
                If getKeyMach(DalnenixConfig.NewNoteSK, e) = True Then
                    frmStart.mnuNew_Click(sender, ep)
                End If
                If getKeyMach(DalnenixConfig.ManagementSK, e) = True Then
                    frmStart.mnuManagement_Click(sender, ep)
                End If
                If getKeyMach(DalnenixConfig.ListPopupSK, e) = True Then
                    frmStart.mnuListPopup_Click(sender, ep)
                End If
                ' Same two-pass raise-then-focus as the tray double-click action 4.
                If getKeyMach(DalnenixConfig.NoteAcceptSK, e) = True Then
                    Dim Idx, Idx2 As Integer
                    For Idx = 0 To NoteList.Length - 1
                        Application.DoEvents()
                        If NoteList(Idx).State > 0 Then
                            NoteList(Idx)._NoteForm.TopMost = True
                            NoteList(Idx)._NoteForm.TopMost = NoteList(Idx).TopMost
                        End If
                    Next
                    For Idx2 = 0 To NoteList.Length - 1
                        Application.DoEvents()
                        If NoteList(Idx2).State > 0 Then
                            NoteList(Idx2)._NoteForm.Focus()
                        End If
                    Next
                End If
                ' Open-all and close-all work through _Form and set NoteAllShow, so the tray
                ' toggle continues from the new state.
                If getKeyMach(DalnenixConfig.NoteAllOpenSK, e) = True Then
                    Dim Idx As Integer
                    For Idx = 0 To NoteList.Length - 1
                        If NoteList(Idx).State > 0 Then NoteList(Idx)._Form.Visible = True
                    Next
                    NoteAllShow = True
                End If
                If getKeyMach(DalnenixConfig.NoteAllCloseSK, e) = True Then
                    Dim Idx As Integer
                    For Idx = 0 To NoteList.Length - 1
                        If NoteList(Idx).State > 0 Then NoteList(Idx)._Form.Visible = False
                    Next
                    NoteAllShow = False
                End If
                ' Any capture window is hidden first. Type 0 uses the capture dialog; any other
                ' type grabs screen 0 straight into frmScreenCapture and keeps the image as the
                ' crop bitmap.
                If getKeyMach(DalnenixConfig.ScreenCaptureSK, e) = True Then
                    If frmScreenCapture.Visible = True Or frmScreenCapture.Created = True Then
                        frmScreenCapture.Visible = False
                    End If
                    If DalnenixConfig.ScreenCaptureType = 0 Then
                        dlgScreenCapture.PrepareCap(True)
                    Else
                        Dim sc As ScreenCapture = New ScreenCapture
                        frmScreenCapture.picCapture.Image = sc.CaptureScreen(0)
                        frmScreenCapture.cropBitmap = CType(frmScreenCapture.picCapture.Image, Bitmap)
                        frmScreenCapture.Visible = True
                        frmScreenCapture.Show()
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        ' A hidden note (State 0) is opened and a collapsed one (State 2) is resized before being
        ' raised and focused.
        Try
            Dim Idx As Integer
            For Idx = 0 To NoteList.Length - 1
                If NoteList(Idx).ShortcutKey = True Then
                    If getKeyMach(NoteList(Idx).NoteShowSK, e) = True Then
                        If NoteList(Idx).State = 0 Then NoteShow(Idx)
                        If NoteList(Idx).State = 2 Then NoteList(Idx)._NoteForm.NoteSizeSet()
                        NoteList(Idx)._NoteForm.TopMost = True
                        NoteList(Idx)._NoteForm.TopMost = NoteList(Idx).TopMost
                        NoteList(Idx)._NoteForm.Focus()
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Dim pIDX As Integer
        ' A plugin runs only if its key matches and its type is "base" in any case; its script
        ' path is passed quoted to MortScript.
        For pIDX = 0 To PluginList.Length - 1
            If getKeyMach(PluginList(pIDX).Key, e) = True And LCase(PluginList(pIDX).Type) = "base" Then
                Shell("MortScript """ & PluginList(pIDX).Path & "\" & PluginList(pIDX).ScriptFile & """", AppWinStyle.NormalFocus, False)
            End If
        Next
        
    End Sub
    ''' <summary>
    ''' With AutoRun set, each key level is opened or created, and the quoted program path is
    ''' written under the Run key of LocalMachine; otherwise the value is deleted. Writing there
    ''' normally needs administrator rights, and any failure, a missing value included, is
    ''' swallowed.
    ''' </summary>
    Public Sub AutoRunSave()
        Try
            If DalnenixConfig.AutoRun Then
                Dim AutoRun1 As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE")
                ' SubKey "Software"를 연다.
                Dim AutoRun2 As Microsoft.Win32.RegistryKey = AutoRun1.CreateSubKey("Microsoft")
                Dim AutoRun3 As Microsoft.Win32.RegistryKey = AutoRun2.CreateSubKey("Windows")
                Dim AutoRun4 As Microsoft.Win32.RegistryKey = AutoRun3.CreateSubKey("CurrentVersion")
                ' SubKey "Run" 열기
                Dim AutoRun5 As Microsoft.Win32.RegistryKey = AutoRun4.CreateSubKey("Run")
                ' Subkey "Run"에 "DalneNix"의 Value인 "FullPath"에 값을 "대입"
                AutoRun5.SetValue("DalneNix", Chr(34) & DalnenixConfig.ProgramRunPath & "\DalneNix5.exe" & Chr(34))
            Else
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("DalneNix")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Server_OnError(ByVal sender As Object, ByVal Message As String) Handles Server.OnError

    End Sub
    Public Sub Server_OnServiceStart(ByVal sender As Object) Handles Server.OnServiceStart
        ' The start message appears only while fMsgSvr equals 1.
        If fMsgSvr = 1 Then
            MsgBox(gtLanguage.Msgbox.MessageServerStart, MsgBoxStyle.Information)
            fMsgSvr = 1
        End If
    End Sub
    Public Sub Server_OnServiceStop(ByVal sender As Object) Handles Server.OnServiceStop
        ' Stays silent during shutdown, which is why mnuExit_Click and the form-closing handlers
        ' set ProgramShutDown before the server stops.
        If Not ProgramShutDown Then
            MsgBox(gtLanguage.Msgbox.MessageServerEnd, MsgBoxStyle.Information)
        End If        
    End Sub
    ''' <summary>
    ''' Called per received chunk on the connection's thread. Chunks are gathered until the buffer
    ''' ends with the bytes 2, 69, 3. The mark is cut off, the rest is decompressed and split on
    ''' Chr(1) into command, user and data, and the message is queued for timProcess_Tick.
    ''' </summary>
    Public Sub Server_ReceiveData(ByVal sender As Object, ByVal SendIP As String, ByVal Data() As Byte, ByVal Size As Integer) Handles Server.OnReceiveData
        Dim conv As New System.Text.UTF8Encoding
        If Data Is Nothing Then Exit Sub
        ' Size is clamped to the array length, and a chunk of zero or negative size is ignored.
        If Size > Data.Length Then Size = Data.Length
        If Size <= 0 Then Exit Sub
        ' One connection carries one message: what a closed connection left without its end mark goes with its thread.
        If ReceiveData Is Nothing Then ReceiveData = {}
        ' The upper bound old length + Size − 1 grows the buffer by exactly Size bytes.
        Dim ReceiveDataLenth As Long = ReceiveData.Length
        ReDim Preserve ReceiveData(ReceiveDataLenth + (Size - 1))
        Dim Idx As Long
        For Idx = 0 To Size - 1
            ReceiveData(Idx + ReceiveDataLenth) = Data(Idx)
        Next
        Dim EndX As Long = 0
        ' Fewer than three bytes cannot hold the end mark yet, so the buffer waits for more data.
        If ReceiveData.Length < 3 Then Exit Sub
        ' Example: a 10-byte buffer whose last three bytes are the mark gives EndX 6, and ReDim
        ' keeps indexes 0–6, the 7 payload bytes.
        If ReceiveData(ReceiveData.Length - 3) = 2 And ReceiveData(ReceiveData.Length - 2) = 69 And ReceiveData(ReceiveData.Length - 1) = 3 Then
            EndX = ReceiveData.Length - 4
        End If
        ' EndX stays 0 until the mark arrives. A frame with a one-byte payload also gives 0 and
        ' keeps waiting.
        If EndX = 0 Then Exit Sub
        ReDim Preserve ReceiveData(EndX)
        Dim MessageData() As Byte = ReceiveData
        ReceiveData = {}
        ' The fields follow the sender's order: command, user name, data. Any fields after the
        ' third are not used.
        Dim tmpReceive() As String = Split(DeCompressionByteToString(MessageData), Chr(1))
        ' A frame with fewer than three fields is dropped without being queued.
        If tmpReceive Is Nothing OrElse tmpReceive.Length < 3 Then Exit Sub
        Receive.IP = SendIP
        Receive.Command = tmpReceive(0)
        Receive.User = tmpReceive(1)
        Receive.Data = tmpReceive(2)
        ReceiveBuffer.Add(Receive)
        Dim UIDX, oIDX As Integer
#Region "Auto User Add"
        If DalnenixConfig.AutoUserAdd Then
            UIDX = -1
            For oIDX = 0 To UserList.Length - 1
                ' A sender is known if either its name or its IP matches; the first match wins.
                If UserList(oIDX).Name = tmpReceive(1) Or UserList(oIDX).IP = SendIP Then
                    UIDX = oIDX
                    Exit For
                End If
            Next
            Dim SaveCheck As Boolean = False
            If UIDX = -1 Then
                Dim newIDX As Integer = UserList.Length
                ' An unknown sender is appended. Its group is the first group's text, when one
                ' exists.
                ReDim Preserve UserList(0 To newIDX)
                With UserList(newIDX)
                    ' The ID is year, month, day, hour, minute, second, millisecond and the new
                    ' index joined without separators.
                    .IDX = Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond & newIDX
                End With
                UserList(newIDX).Name = tmpReceive(1)
                UserList(newIDX).IP = SendIP
                If GroupList.Length > 0 Then
                    UserList(newIDX).Group = GroupList(0).Text
                End If
                UserList(newIDX).Memo = "Auto Create : " & Now.ToString
                SaveCheck = True
            Else
                UserList(UIDX).IP = SendIP
                SaveCheck = True
            End If
            ' Both branches set SaveCheck, so User.cnf is rewritten for every received message
            ' while AutoUserAdd is on.
            If SaveCheck Then
                FileXMLSave(DalnenixConfig.ProgramDataPath & "\User.cnf", UserToXML)
            End If
        End If
#End Region
    End Sub
    ''' <summary>
    ''' Opens a new TCP connection to port 7610 for each message. It compresses command, user and
    ''' message joined by Chr(1), appends the end mark that Server_ReceiveData looks for, and sends
    ''' it in one Send. It returns False on a short send or any exception.
    ''' </summary>
    Public Function DalnenixSendMessage(ByVal sIP As String, ByVal sUserName As String, ByVal sCommand As String, ByVal sMsg As String) As Boolean
        Dim Server As Socket = Nothing
        Try
            Dim SendStringByte() As Byte = {}
            Server = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Dim conv As New System.Text.UTF8Encoding
            Dim rtn As Integer = 0
            If Server.Connected = False Then
                Server.Connect(sIP, 7610)
            End If
            SendStringByte = CompressionStringToByte(sCommand & Chr(1) & sUserName & Chr(1) & sMsg)
            ' The upper bound Length + 2 adds three bytes for the end mark.
            ReDim Preserve SendStringByte(SendStringByte.Length + 2)
            SendStringByte(SendStringByte.Length - 3) = 2
            SendStringByte(SendStringByte.Length - 2) = 69
            SendStringByte(SendStringByte.Length - 1) = 3
            ' The send buffer is sized to the whole frame so the single Send can take it.
            Server.SendBufferSize = SendStringByte.Length
            rtn = Server.Send(SendStringByte, SendStringByte.Length, SocketFlags.None)
            If rtn <> SendStringByte.Length Then
                Return False
            End If
            Server.Close()
            Server = Nothing
        Catch ex As Exception
            Return False
        Finally
            If Server IsNot Nothing Then Server.Close()
        End Try
        Return True
    End Function
    Public Function thDalnenixSendMessage(ByVal sObject As String) As Boolean
        Dim tmp1, ObjectUserName, ObjectUserIP, tmp2, tmp3 As String
        ' Expects five Chr(0)-separated fields: display name, IP, user, command and message. Fewer
        ' fields throw before the Try is reached.
        Dim tmpObject() As String = Split(sObject, Chr(0))
        ObjectUserName = tmpObject(0)
        ObjectUserIP = tmpObject(1)
        tmp1 = tmpObject(2)
        tmp2 = tmpObject(3)
        tmp3 = tmpObject(4)
        Dim Server As Socket = Nothing
        Try
            Dim SendStringByte() As Byte = {}
            Server = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Dim conv As New System.Text.UTF8Encoding
            Dim rtn As Integer = 0
            If Server.Connected = False Then
                Server.Connect(ObjectUserIP, 7610)
            End If
            SendStringByte = CompressionStringToByte(tmp2 & Chr(1) & tmp1 & Chr(1) & tmp3)
            ReDim Preserve SendStringByte(SendStringByte.Length + 2)
            SendStringByte(SendStringByte.Length - 3) = 2
            SendStringByte(SendStringByte.Length - 2) = 69
            SendStringByte(SendStringByte.Length - 1) = 3
            Server.SendBufferSize = SendStringByte.Length
            rtn = Server.Send(SendStringByte, SendStringByte.Length, SocketFlags.None)
            If rtn <> SendStringByte.Length Then
                Return False
            End If
            Server.Close()
            Server = Nothing
        Catch ex As Exception
            SendMessageReturn = "[" & ObjectUserName & "]" & ex.Message
        Finally
            If Server IsNot Nothing Then Server.Close()
        End Try
        ' The result depends on the shared SendMessageReturn, so a caller must clear it before
        ' sending; an error left from an earlier send keeps this result False.
        Return SendMessageReturn = ""
    End Function
    ''' <summary>
    ''' Finds the chat window for the sender's IP, or opens one in the first free slot, then appends
    ''' the message. An empty Msg only opens or keeps the window.
    ''' </summary>
    Public Sub DalnenixReceiveMessage(ByVal SendIP As String, ByVal UserName As String, ByVal Msg As String)
        Dim Idx As Long = -1
        Dim tmpIDX As Integer = -1
        Dim oIDX As Integer
        ' One pass records both the first free slot and the slot matching SendIP; with duplicate
        ' IPs, the last match wins.
        For oIDX = 0 To SendMessageFormList.Length - 1
            If tmpIDX = -1 And SendMessageFormList(oIDX).IP = "" Then
                tmpIDX = oIDX
            End If
            If SendMessageFormList(oIDX).IP = SendIP Then
                Idx = oIDX
            End If
        Next

        If Idx = -1 Then
            Dim sendForm As New frmSendMessage
            Idx = tmpIDX
            SendMessageFormList(Idx).IP = SendIP
            SendMessageFormList(Idx).Name = UserName
            SendMessageFormList(Idx)._Form = sendForm
            sendForm.nIDX = Idx
            sendForm.labName.Text = UserName
            sendForm.labIP.Text = SendIP
            sendForm.Show()
            ' Setting TopMost on and off brings the new window to the front once without keeping
            ' it above other windows.
            sendForm.TopMost = True
            sendForm.TopMost = False
            sendForm.txtMsg.Focus()
        End If
        ' Adds the icon and a gray "[name] :" header line, appends Msg as RTF, then scrolls to the
        ' end.
        If Msg <> "" Then

            SendMessageFormList(Idx)._Form.txtMsgList.InsertImage(My.Resources.Man)
            SendMessageFormList(Idx)._Form.txtMsgList.AppendText(" [" & UserName & "] : " & Chr(13) & Chr(10), SendMessageFormList(Idx)._Form.Font, Color.Gray, Color.White)
            SendMessageFormList(Idx)._Form.txtMsgList.AppendRtf(Msg)
            SendMessageFormList(Idx)._Form.txtMsgList.ScrollToCaret()
                        
        End If
    End Sub
End Module
