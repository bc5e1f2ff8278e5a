''' <summary>
''' Downloads and installs the program files listed in an XML manifest, then can start the program.
''' On first start, Load relaunches the executable as tmp.exe with the manifest URL. The relaunched
''' copy reads the manifest on a worker thread while TimStart polls the ReadInfo flag on the UI
''' thread. Once the flag is set, the tick resolves install and staging paths, flags files that
''' differ from local copies, kills processes named like the listed files and lists the flagged
''' ones. btnNext_Click runs when clicked or when the timWait countdown ends: it downloads each
''' flagged file to a staging folder, installs it, removes the staging folders and hands off to
''' timRun to launch RunFile.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Replaced by the command line in the relaunched copy, so this default matters only as the
    ''' argument passed on the first start.
    ''' </summary>
    Public rUpdateConfigUrl As String = "http://updates.example/update.xml"

    ''' <summary>
    ''' Countdown ticks left before timWait triggers btnNext_Click: after the first tick the button
    ''' shows "(9)", and on the tenth tick it fires.
    ''' </summary>
    Private WaitTime As Integer = 10
    Public UpdateInfo As UpdateInfoType
    Public UpdateFile() As UpdateFileType
    ''' <summary>
    ''' Number of flagged files, taken from the list view's row count; both progress formulas in
    ''' btnNext_Click divide by it.
    ''' </summary>
    Private UpdateCount As Integer = 0
    Private ProgramRunPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Set by the worker thread only after UpdateInfo and UpdateFile are complete; TimStart_Tick
    ''' reads and clears it on the UI thread, so the UI code never reads the arrays while they are
    ''' still being built.
    ''' </summary>
    Private ReadInfo As Boolean = False


    ''' <summary>
    ''' Filled from the children of the manifest root's first element; Server is the download URL
    ''' prefix, RunFile the program started at the end, and FileCompression says whether downloads
    ''' must be decompressed.
    ''' </summary>
    Public Structure UpdateInfoType
        Dim ProgramName As String
        Dim Create As String
        Dim Tel As String
        Dim HP As String
        Dim EMail As String
        Dim Update As String
        Dim Server As String
        Dim ServerPath As String
        Dim Server2 As String
        Dim ServerPath2 As String
        Dim RunFile As String
        Dim FileCompression As Boolean
    End Structure

    ''' <summary>
    ''' One manifest file entry, plus the state that later phases add: resolved paths from
    ''' setUpdateCheck and the list row controls from setUpdateList.
    ''' </summary>
    Public Structure UpdateFileType
        Dim FileName As String
        Dim Size As Integer
        Dim Version As String
        Dim CreateDate As String
        Dim ServerPath As String
        Dim InstallPath As String
        ''' <summary>
        ''' Staging folder under the program folder, where the .zip is downloaded before it is moved
        ''' or unpacked to InstallPath.
        ''' </summary>
        Dim UpdatePath As String
        ''' <summary>
        ''' True when the local copy is missing or differs; every later phase processes only entries
        ''' with this flag set.
        ''' </summary>
        Dim UpdateChk As Boolean
        Dim ListIndex As Integer
        Dim ListProgressBar As ProgressBar
        Dim ListLabel As Label
    End Structure

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With no argument this is the first start: the program copies itself to tmp.exe, starts
        ' that copy with the manifest URL and quits. The running process is then tmp.exe, so
        ' nUpdate.exe can be replaced, and UpdateProcessKill does not match it when looking for
        ' processes named nUpdate.
        If Command() = "" Then
            IO.File.Copy(ProgramRunPath & "\nUpdate.exe", ProgramRunPath & "\tmp.exe", True)
            Shell(ProgramRunPath & "\tmp.exe " & rUpdateConfigUrl, AppWinStyle.NormalFocus, False, -1)
            End
        Else
            rUpdateConfigUrl = Command()
        End If

        sppLoad.Visible = True

        ' Loading the manifest blocks, so it runs off the UI thread; TimStart then polls ReadInfo
        ' until the data is ready.
        Dim WorkerThread As New System.Threading.Thread(AddressOf Me.setUpdateInfo)

        WorkerThread.Start()

        TimStart.Start()

    End Sub

    Private Sub TimStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimStart.Tick

        ' Clearing the flag and stopping the timer first makes this setup run only once.
        If ReadInfo = True Then
            ReadInfo = False
            TimStart.Stop()

            sppLoad.Visible = False

            grpMain.Text = UpdateInfo.ProgramName

            If UpdateInfo.RunFile <> "" Then
                chkAutoRun.Visible = True
                chkAutoRun.Checked = True
            Else
                chkAutoRun.Visible = False
                chkAutoRun.Checked = False
            End If

            t2.BackColor = Color.CornflowerBlue
            labUpdateMsg.Left = t2.Left
            labUpdateMsg.Text = "업데이트할 파일 검사..."
            ' Order matters: setUpdateCheck sets UpdateChk and the resolved paths that
            ' setUpdateList reads; UpdateProcessKill goes over every manifest entry, flagged or
            ' not.
            setUpdateCheck()
            UpdateProcessKill()
            setUpdateList()
            UpdateCount = lsvFile.Items.Count

            ' Nothing to update: every step is marked done, and then either the program is
            ' launched through timRun (only when a RunFile was given) or the updater quits.
            If UpdateCount = 0 Then
                labUpdateMsg.Text = ""
                t1.BackColor = Color.CornflowerBlue
                l1.BackColor = Color.CornflowerBlue
                t2.BackColor = Color.CornflowerBlue
                l2.BackColor = Color.CornflowerBlue
                t3.BackColor = Color.CornflowerBlue
                l3.BackColor = Color.CornflowerBlue
                t4.BackColor = Color.CornflowerBlue
                l4.BackColor = Color.CornflowerBlue
                t5.BackColor = Color.CornflowerBlue
                txtUpdateMsg.Text = vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                    "                    현재 프로그램은 최신 버젼 입니다."
                If chkAutoRun.Checked = True Then
                    My.Application.DoEvents()
                    timRun.Start()
                Else
                    End
                End If
            Else
                l2.BackColor = Color.CornflowerBlue
                labUpdateMsg.Text = "업데이트가 있습니다."
                btnNext.Visible = True
                txtUpdateMsg.Text = UpdateInfo.Update
                t2.BackColor = Color.CornflowerBlue
                ' Starts the countdown that presses btnNext by itself when WaitTime reaches zero.
                timWait.Start()
            End If

        End If

    End Sub


    Private Sub setUpdateInfo()

        l1.BackColor = Color.CornflowerBlue

        Dim m_Doc As New Xml.XmlDocument
        Dim readerSettings As New Xml.XmlReaderSettings
        readerSettings.DtdProcessing = Xml.DtdProcessing.Ignore
        Try
            Using reader As Xml.XmlReader = Xml.XmlReader.Create(rUpdateConfigUrl, readerSettings)
                m_Doc.Load(reader)
            End Using
        Catch ex As Exception
            ' No network, no manifest or not XML: said here, and the window waits for its End button.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            ' Returning without setting ReadInfo leaves TimStart polling, so none of the update
            ' steps start.
            Exit Sub
        End Try
        Dim oRoot As Xml.XmlElement = m_Doc.DocumentElement
        Dim oNodes As Xml.XmlNodeList
        Dim oNode As Xml.XmlNode

        ' The manifest root needs at least two child elements: the first holds the program info as
        ' child elements, and the second holds one element per file with its data in attributes.
        oNodes = oRoot.ChildNodes
        oNodes = oNodes(0).ChildNodes

        UpdateInfo.ProgramName = FindNodeInnerText(oNodes, "ProgramName", "")
        UpdateInfo.Create = FindNodeInnerText(oNodes, "Create", "")
        UpdateInfo.Tel = FindNodeInnerText(oNodes, "Tel", "")
        UpdateInfo.HP = FindNodeInnerText(oNodes, "HP", "")
        UpdateInfo.EMail = FindNodeInnerText(oNodes, "EMail", "")
        UpdateInfo.Update = FindNodeInnerText(oNodes, "Update", "")
        UpdateInfo.Server = FindNodeInnerText(oNodes, "Server", "")
        UpdateInfo.ServerPath = FindNodeInnerText(oNodes, "ServerPath", "")
        UpdateInfo.Server2 = FindNodeInnerText(oNodes, "Server2", "")
        UpdateInfo.ServerPath2 = FindNodeInnerText(oNodes, "ServerPath2", "")
        UpdateInfo.RunFile = FindNodeInnerText(oNodes, "RunFile", "")
        UpdateInfo.FileCompression = getBoolean(FindNodeInnerText(oNodes, "FileCompression", ""))

        oNodes = oRoot.ChildNodes
        oNodes = oNodes(1).ChildNodes

        oNode = oNodes(0)

        Dim Count As Integer = oNodes.Count
        Dim i As Integer
        ' Starts from an empty array. Each pass grows it by one, because ReDim Preserve to upper
        ' bound Length adds exactly one slot (length 2 becomes 3), so index i is always the new
        ' last entry.
        ReDim UpdateFile(-1)

        For i = 0 To Count - 1
            oNode = oNodes(i)
            ReDim Preserve UpdateFile(UpdateFile.Length)
            UpdateFile(i).FileName = FindAttributeText(oNode, "Name", "")
            UpdateFile(i).Size = getInteger(FindAttributeText(oNode, "Size", ""))
            UpdateFile(i).Version = FindAttributeText(oNode, "Version", "")
            UpdateFile(i).CreateDate = FindAttributeText(oNode, "Date", "")
            UpdateFile(i).ServerPath = FindAttributeText(oNode, "ServerPath", "")
            UpdateFile(i).InstallPath = FindAttributeText(oNode, "InstallPath", "")
            UpdateFile(i).UpdateChk = False
        Next

        ' Set last, after every field is written, so the UI thread sees complete data.
        ReadInfo = True
    End Sub

    Private Sub setUpdateCheck()

        Dim i As Integer
        Dim tmpfile As String
        For i = 0 To UpdateFile.Length - 1

            Dim WinInfo As New System.IO.DirectoryInfo("c:\Windows")
            Dim tmp As String = UpdateFile(i).InstallPath
            Dim tmp2 As String = tmp

            ' 변수 치환
            tmp = Replace(tmp, "%AppPath%", ProgramRunPath, 1, -1, CompareMethod.Text)
            ' Placeholders are replaced case-insensitively; %SystemPath% and %WinPath% resolve to
            ' paths under the fixed folder c:\Windows, not to a folder read from the system.
            tmp = Replace(tmp, "%TempPath%", System.IO.Path.GetTempPath, 1, -1, CompareMethod.Text)
            tmp = Replace(tmp, "%SystemPath%", WinInfo.FullName & "\System32", 1, -1, CompareMethod.Text)
            tmp = Replace(tmp, "%WinPath%", WinInfo.FullName, 1, -1, CompareMethod.Text)
            UpdateFile(i).InstallPath = tmp

            ' 업데이트 폴더 경로 설정
            If InStr(tmp2, "%AppPath%") > 0 Then
                tmp2 = Replace(tmp2, "%AppPath%", "")
                tmp2 = "\UpdateApp" & tmp2
            End If

            If InStr(tmp2, "%TempPath%") > 0 Then
                tmp2 = Replace(tmp2, "%TempPath%", "")
                tmp2 = "\UpdateTmp" & tmp2
            End If

            If InStr(tmp2, "%SystemPath%") > 0 Then
                tmp2 = Replace(tmp2, "%SystemPath%", "")
                tmp2 = "\UpdateSys" & tmp2
            End If

            If InStr(tmp2, "%WinPath%") > 0 Then
                tmp2 = Replace(tmp2, "%WinPath%", "")
                tmp2 = "\UpdateWin" & tmp2
            End If
            UpdateFile(i).UpdatePath = ProgramRunPath & tmp2

            tmpfile = UpdateFile(i).InstallPath & "\" & UpdateFile(i).FileName
            ' A missing file is always fetched. When the manifest gives a Version, only the file
            ' version string is compared; without one, a size mismatch or a local file older than
            ' the manifest Date flags the entry.
            If IO.File.Exists(tmpfile) Then
                If UpdateFile(i).Version <> "" Then
                    If FileVersionInfo.GetVersionInfo(tmpfile).FileVersion <> UpdateFile(i).Version Then
                        UpdateFile(i).UpdateChk = True
                    End If
                Else
                    If (My.Computer.FileSystem.GetFileInfo(tmpfile).Length - 1) <> UpdateFile(i).Size _
                        Or My.Computer.FileSystem.GetFileInfo(tmpfile).LastWriteTime < CDate(UpdateFile(i).CreateDate) Then
                        UpdateFile(i).UpdateChk = True
                    End If
                End If
            Else
                UpdateFile(i).UpdateChk = True
            End If

        Next

    End Sub

    ' 업데이트할 파일 목록 리스트화
    Private Sub setUpdateList()

        lsvFile.Items.Clear()

        Dim i As Integer
        For i = 0 To UpdateFile.Length - 1
            If UpdateFile(i).UpdateChk = True Then
                Application.DoEvents()
                lsvFile.Items.Add(UpdateFile(i).FileName)
                ' ListIndex ties the entry to its row, so that row's progress bar and label can be
                ' handed to the downloader in btnNext_Click.
                UpdateFile(i).ListIndex = lsvFile.Items.Count - 1
                UpdateFile(i).ListProgressBar = New ProgressBar
                UpdateFile(i).ListProgressBar.Maximum = 100
                UpdateFile(i).ListLabel = New Label
                UpdateFile(i).ListLabel.Text = "0%"
                ' The bar goes in column 1 of the row and the percent label in column 2.
                lsvFile.AddControl(UpdateFile(i).ListProgressBar, 1, UpdateFile(i).ListIndex)
                lsvFile.AddControl(UpdateFile(i).ListLabel, 2, UpdateFile(i).ListIndex)
            End If
        Next
    End Sub

    ' 업데이트할 파일과 같은 이름의 프로세스가 실행중이면 죽인다.
    Private Sub UpdateProcessKill()

        Dim i As Integer
        Dim tmp1 As String
        Dim tmp2 As Process()
        Dim tmp3, tmp4() As String
        Dim ii As Integer

        For i = 0 To UpdateFile.Length - 1
            tmp1 = UpdateFile(i).FileName

            ' The process name is the text before the first dot, so "app.core.dll" searches for
            ' "app"; GetProcessesByName expects a name without an extension.
            If InStr(tmp1, ".") > 0 Then
                tmp3 = tmp1
                tmp4 = tmp3.Split("."c)
                tmp1 = tmp4(0)
            End If

            tmp2 = Process.GetProcessesByName(tmp1)
            ' Mono runs every program as mono-sgen, with the program's file in its command line.
            If tmp2.Length = 0 And Type.GetType("Mono.Runtime") IsNot Nothing Then
                ' Used only when nothing matched by name and the Mono runtime is loaded.
                tmp2 = Array.FindAll(Process.GetProcessesByName("mono-sgen"), Function(p) IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(UpdateFile(i).FileName))
            End If

            ' Every matching process is killed, for every manifest entry, so running copies are
            ' gone before files are installed.
            If tmp2.Length > 0 Then
                For ii = 0 To tmp2.Length - 1
                    tmp2(ii).Kill()
                Next
            End If

        Next

    End Sub

    ' 업그래이드 대기 타이머
    Private Sub timWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timWait.Tick
        ' Each tick counts down once; at zero, btnNext_Click runs with the timer's arguments, and
        ' that handler stops timWait so this happens only once.
        WaitTime = WaitTime - 1
        btnNext.Text = "다음(" & WaitTime & ")"
        If WaitTime = 0 Then
            btnNext_Click(sender, e)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' Stopped first, so a manual click ends the countdown and the automatic call at zero does
        ' not repeat.
        timWait.Stop()
        btnNext.Visible = False
        txtUpdateMsg.Visible = False
        lsvFile.Visible = True
        t3.BackColor = Color.CornflowerBlue
        labUpdateMsg.Left = t3.Left
        labUpdateMsg.Text = "파일 다운로드중..."
        labMsg.Visible = True
        prbMain.Visible = True
        labSpeedT.Visible = True
        labSpeed.Visible = True

        Dim down As New CDownLoad
        down.g_IsStopDownload = False

        Dim i As Integer
        Dim FileCount As Integer = 0
        l3.BackColor = Color.CornflowerBlue

        For i = 0 To UpdateFile.Length - 1
            If UpdateFile(i).UpdateChk = True Then
                labMsg.Text = "> " & UpdateFile(i).FileName
                prbMain.Text = (FileCount + 1) & " / " & UpdateCount
                My.Application.DoEvents()
                If System.IO.Directory.Exists(UpdateFile(i).UpdatePath) = False Then
                    Try
                        System.IO.Directory.CreateDirectory(UpdateFile(i).UpdatePath)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If

                Try
                    ' Clears a leftover in the staging folder; any error here is ignored.
                    IO.File.Delete(UpdateFile(i).UpdatePath & "\" & UpdateFile(i).FileName)
                Catch ex As Exception
                End Try

                ' The URL is Server, then the entry's ServerPath, a slash, and the file name plus
                ' ".zip"; the file is saved under the same name in UpdatePath, and progress goes
                ' to the entry's own row controls.
                down.DownLoad(UpdateInfo.Server & UpdateFile(i).ServerPath & "/" & UpdateFile(i).FileName & ".zip", _
                                UpdateFile(i).UpdatePath & "\" & UpdateFile(i).FileName & ".zip", UpdateFile(i).ListProgressBar, labSpeed, UpdateFile(i).ListLabel, "P")
                ' Overall progress is the share of flagged files done: with 3 files the value goes
                ' to about 33, 67 and 100.
                prbMain.Value = 100 / UpdateCount * (FileCount + 1)
                FileCount = FileCount + 1

            End If
        Next

        t4.BackColor = Color.CornflowerBlue
        labUpdateMsg.Left = t4.Left
        labUpdateMsg.Text = "파일 업데이트중..."
        prbMain.BarColor = Color.Blue
        prbMain.Value = 0
        FileCount = 0

        ' The second pass installs each staged file, in the same order as the downloads.
        For i = 0 To UpdateFile.Length - 1
            l4.BackColor = Color.CornflowerBlue
            If UpdateFile(i).UpdateChk = True Then
                prbMain.Text = (FileCount + 1) & " / " & UpdateCount
                If System.IO.Directory.Exists(ProgramRunPath & UpdateFile(i).InstallPath) = False Then
                    Try
                        System.IO.Directory.CreateDirectory(UpdateFile(i).InstallPath)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If
                ' The existing file is removed first, because the decompressed copy is written
                ' with FileMode.CreateNew and File.Move is used otherwise, and both fail when the
                ' target already exists.
                If System.IO.File.Exists(UpdateFile(i).InstallPath & "\" & UpdateFile(i).FileName) = True Then
                    System.IO.File.Delete(UpdateFile(i).InstallPath & "\" & UpdateFile(i).FileName)
                End If

                If UpdateInfo.FileCompression = True Then
                    ' The whole .zip is read into memory and passed to modFile.DeCompression, and
                    ' the bytes it returns become the installed file.
                    Dim fs_File As New IO.FileStream(UpdateFile(i).UpdatePath & "\" & UpdateFile(i).FileName & ".zip", IO.FileMode.Open, IO.FileAccess.Read)
                    Dim Temp(), result() As Byte

                    ReDim Temp(fs_File.Length)
                    fs_File.Read(Temp, 0, fs_File.Length)

                    fs_File.Close()

                    result = modFile.DeCompression(Temp)

                    Dim fs As New IO.FileStream(UpdateFile(i).InstallPath & "\" & UpdateFile(i).FileName, IO.FileMode.CreateNew, IO.FileAccess.Write)
                    fs.Write(result, 0, result.Length)
                    fs.Close()

                    System.IO.File.Delete(UpdateFile(i).UpdatePath & "\" & UpdateFile(i).FileName & ".zip")
                Else
                    ' Without compression, the download is the file itself and is only renamed
                    ' from FileName.zip to FileName in InstallPath.
                    System.IO.File.Move(UpdateFile(i).UpdatePath & "\" & UpdateFile(i).FileName & ".zip", _
                                    UpdateFile(i).InstallPath & "\" & UpdateFile(i).FileName)
                End If

                prbMain.Value = 100 / UpdateCount * (FileCount + 1)
                FileCount = FileCount + 1
            End If
        Next

        ' Staging folders are removed with their contents; when several entries share one folder,
        ' the later deletes fail and are ignored.
        For i = 0 To UpdateFile.Length - 1
            If UpdateFile(i).UpdateChk = True Then
                Try
                    System.IO.Directory.Delete(UpdateFile(i).UpdatePath, True)
                Catch ex As Exception
                End Try
            End If
        Next

        t5.BackColor = Color.CornflowerBlue
        labUpdateMsg.Left = t5.Left
        labUpdateMsg.Text = "완료"

        ' Without auto-run, the window stays open until btnEnd is pressed.
        If chkAutoRun.Checked = True Then
            labMsg.Text = "Program Runing..."
            My.Application.DoEvents()
            timRun.Start()
        End If
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        End
    End Sub

    Private Sub timRun_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timRun.Tick
        ' Stopped first so the launch happens only once; DoEvents lets pending messages, such as
        ' the final status text, be processed before the updater ends.
        timRun.Stop()
        My.Application.DoEvents()

        ' Named from the program folder: Mono, unlike Windows, looks for a bare file name only on the PATH.
        Shell(IO.Path.Combine(ProgramRunPath, UpdateInfo.RunFile), AppWinStyle.NormalFocus, False, -1)
        End
    End Sub

End Class
