Imports System.IO.Compression
Imports System.Reflection
Imports nUpdate

<TestFixture>
Public Class nUpdateTests
    Private Root, Server, App As String

    <SetUp>
    Public Sub SetUp()
        Root = Path.Combine(Path.GetTempPath(), "nupdatetest" & Guid.NewGuid.ToString("N"))
        Server = Path.Combine(Root, "srv")
        App = Path.Combine(Root, "app")
        Directory.CreateDirectory(Path.Combine(Server, "files"))
        Directory.CreateDirectory(App)
    End Sub

    <TearDown>
    Public Sub TearDown()
        Directory.Delete(Root, True)
    End Sub

    ' update.xml as the server holds it; RunFile is set so that "latest version" waits for timRun instead of End.
    Private Sub WriteUpdateXml(ParamArray Files() As String)
        File.WriteAllText(Path.Combine(Server, "update.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><nUpdate><Info><ProgramName>DalneNix</ProgramName>" &
            "<Update>new notes</Update><Server>" & New Uri(Server).AbsoluteUri & "</Server><ServerPath>/files</ServerPath>" &
            "<RunFile>DalneNix5.exe</RunFile><FileCompression>true</FileCompression></Info><Files>" &
            String.Join("", Files) & "</Files></nUpdate>")
    End Sub

    Private Shared Function FileEntry(Name As String, Size As Long, Version As String, CreateDate As String, Optional Folder As String = "") As String
        Return "<File Name=""" & Name & """ Size=""" & Size & """ Version=""" & Version & """ Date=""" & CreateDate &
               """ ServerPath=""/files"" InstallPath=""%AppPath%" & Folder & """ />"
    End Function

    ' A frmMain pointed at this update.xml and this program folder, with the update information read.
    Private Function NewUpdater() As frmMain
        Dim f As New frmMain
        f.rUpdateConfigUrl = New Uri(Path.Combine(Server, "update.xml")).AbsoluteUri
        GetType(frmMain).GetField("ProgramRunPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, App)
        Invoke(f, "setUpdateInfo")
        Return f
    End Function

    Private Shared Sub Invoke(f As frmMain, Name As String, ParamArray Args() As Object)
        GetType(frmMain).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Args)
    End Sub

    <Test>
    Public Sub ChangedFileIsDownloadedUnpackedAndInstalledIntoItsFolderThenLatestVersion()
        Dim NewText As Byte() = Text.Encoding.UTF8.GetBytes("readme, version 2")
        Using Zip As New FileStream(Path.Combine(Server, "files", "readme.txt.zip"), FileMode.Create),
              Gz As New GZipStream(Zip, CompressionMode.Compress)
            Gz.Write(NewText, 0, NewText.Length)
        End Using
        Directory.CreateDirectory(Path.Combine(App, "Language"))
        File.WriteAllText(Path.Combine(App, "Language", "readme.txt"), "readme, v1")
        WriteUpdateXml(FileEntry("readme.txt", NewText.Length - 1, "", "2001-01-01", "\Language"))

        Using f As frmMain = NewUpdater()
            Invoke(f, "TimStart_Tick", Nothing, EventArgs.Empty)
            Assert.AreEqual(1, f.lsvFile.Items.Count)
            Assert.AreEqual("readme.txt", f.lsvFile.Items(0).Text)
            Invoke(f, "btnNext_Click", Nothing, EventArgs.Empty)
            Assert.AreEqual(100, f.UpdateFile(0).ListProgressBar.Value)
        End Using
        CollectionAssert.AreEqual(NewText, File.ReadAllBytes(Path.Combine(App, "Language", "readme.txt")))
        Assert.IsFalse(Directory.Exists(Path.Combine(App, "UpdateApp", "Language")))

        Using f As frmMain = NewUpdater()
            Invoke(f, "TimStart_Tick", Nothing, EventArgs.Empty)
            Assert.AreEqual(0, f.lsvFile.Items.Count)
            StringAssert.Contains("최신 버젼", f.txtUpdateMsg.Text)
        End Using
    End Sub

    ' A manifest that can't be read, missing or not XML, is reported in a message and nothing more is done: the window
    ' waits for its End button.
    <Test>
    Public Sub UnreadableManifestIsReportedAndNothingMoreIsDone()
        For Each Manifest In {Nothing, "<html><body>Not Found"}
            If Manifest IsNot Nothing Then File.WriteAllText(Path.Combine(Server, "update.xml"), Manifest)
            Dim f As frmMain = Nothing
            Assert.IsNotNull(Answer(Sub() f = NewUpdater(), DialogResult.OK))
            Using f
                Invoke(f, "TimStart_Tick", Nothing, EventArgs.Empty)
                Assert.AreEqual(0, f.lsvFile.Items.Count)
                Assert.IsFalse(f.btnNext.Visible)
            End Using
        Next
    End Sub

    ' Without a Version a file is fetched when its length less one differs from Size or it was written before Date;
    ' a missing file is always fetched.
    <Test>
    Public Sub SizeAndDateDecideWhichFilesAreFetched()
        For Each Name In {"same.txt", "resized.txt", "older.txt"}
            File.WriteAllText(Path.Combine(App, Name), "0123456789")
        Next
        File.SetLastWriteTime(Path.Combine(App, "older.txt"), New Date(2000, 1, 1))
        WriteUpdateXml(FileEntry("same.txt", 9, "", "2001-01-01"), FileEntry("resized.txt", 10, "", "2001-01-01"),
                       FileEntry("older.txt", 9, "", "2001-01-01"), FileEntry("missing.txt", 9, "", "2001-01-01"))
        Using f As frmMain = NewUpdater()
            Invoke(f, "setUpdateCheck")
            CollectionAssert.AreEqual({False, True, True, True}, f.UpdateFile.Select(Function(u) u.UpdateChk).ToArray)
        End Using
    End Sub

    ' With a Version the installed file's FileVersion alone decides, whatever its size and date.
    <Test>
    Public Sub FileVersionDecidesWhenVersionIsGiven()
        Dim Built As String = GetType(frmMain).Assembly.Location
        File.Copy(Built, Path.Combine(App, "same.exe"))
        File.Copy(Built, Path.Combine(App, "other.exe"))
        Dim Version As String = FileVersionInfo.GetVersionInfo(Built).FileVersion
        WriteUpdateXml(FileEntry("same.exe", 1, Version, "2999-01-01"), FileEntry("other.exe", 1, Version & ".1", "2001-01-01"))
        Using f As frmMain = NewUpdater()
            Invoke(f, "setUpdateCheck")
            CollectionAssert.AreEqual({False, True}, f.UpdateFile.Select(Function(u) u.UpdateChk).ToArray)
        End Using
    End Sub

    ' A program run from a file that is to be replaced is stopped first; Mono runs it as mono-sgen, so it is found by
    ' its command line. The copy started here waits for an update.xml that a silent listener never sends.
    <Test>
    Public Sub RunningProgramOfAnUpdatedFileIsStopped()
        Dim Silent As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Silent.Start()
        File.Copy(GetType(frmMain).Assembly.Location, Path.Combine(App, "running.exe"))
        WriteUpdateXml(FileEntry("running.exe", 1, "", "2001-01-01"))
        Using Running As Process = Process.Start("mono", """" & Path.Combine(App, "running.exe") & """ http://127.0.0.1:" &
                                                 CType(Silent.LocalEndpoint, Net.IPEndPoint).Port & "/update.xml")
            Threading.Thread.Sleep(2000)
            Assert.IsFalse(Running.HasExited)
            Using f As frmMain = NewUpdater()
                Invoke(f, "UpdateProcessKill")
            End Using
            Assert.IsTrue(Running.WaitForExit(5000))
        End Using
        Silent.Stop()
    End Sub
End Class
