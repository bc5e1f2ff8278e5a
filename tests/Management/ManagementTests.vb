Imports System.Windows.Forms
Imports DalneNix

''' <summary>
''' The Management program over a copy of data files the client wrote (Data\: Group.cnf, User.cnf,
''' Schedule.cnf, KeyMacro.cnf and two notes, saved by the client's own modGroup/modUser/modNote/
''' modSchedule/modKeyMacro and stored here as plain XML, which the client also reads).
''' </summary>
<TestFixture>
Public Class ManagementTests
    Private sOldDataPath As String
    Private sDataPath As String

    <SetUp>
    Public Sub CopyClientData()
        sOldDataPath = DalnenixConfig.ProgramDataPath
        sDataPath = Path.Combine(Path.GetTempPath(), "mgmt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDataPath)
        For Each sFile As String In Directory.GetFiles(Path.Combine(TestContext.CurrentContext.TestDirectory, "Data"))
            File.Copy(sFile, Path.Combine(sDataPath, Path.GetFileName(sFile)))
        Next
        DalnenixConfig.ProgramDataPath = sDataPath
        ReDim GroupList(-1) : ReDim UserList(-1) : ReDim NoteList(-1) : ReDim ScheduleList(-1) : ReDim KeyMacroList(-1)
    End Sub

    <TearDown>
    Public Sub RemoveData()
        DalnenixConfig.ProgramDataPath = sOldDataPath
        Directory.Delete(sDataPath, True)
    End Sub

    <Test>
    Public Sub LoadsTheDataFilesTheClientWrote()
        Assert.IsTrue(GroupFileRead())
        Assert.IsTrue(UserFileRead())
        NoteRead()
        Assert.IsTrue(ScheduleFileRead())
        Assert.IsTrue(KeyMacroFileRead())

        Assert.AreEqual("G_OFFICE", GroupList(getGroupIndex("G_TEAM")).ParentKey)
        Assert.AreEqual({"Kim", "127.0.0.1", "G_TEAM"}, {UserList(0).Name, UserList(0).IP, UserList(0).Group})
        Assert.AreEqual(2, NoteList.Length)
        Dim n As Integer = getNoteIndex("CN_OPEN")
        Assert.AreEqual({"Shopping", "G_OFFICE", "1"}, {NoteList(n).Subject, NoteList(n).Group, CStr(NoteList(n).State)})
        Assert.AreEqual(#1/4/2024 9:15:00 AM#, NoteList(n).CreateDate)
        Assert.AreEqual("CN_CLOSED", ScheduleList(getScheduleIndex("S_DAILY")).NoteIDX)
        Assert.AreEqual({"sig", "Best regards"}, {KeyMacroList(0).Key, KeyMacroList(0).Macro})
    End Sub

    ''' <summary>
    ''' The group view saves what its tree shows: items dragged to another group get that group in
    ''' User.cnf, Schedule.cnf and the note's file, and a deleted group leaves Group.cnf.
    ''' </summary>
    <Test>
    Public Sub GroupViewSavesMovesAndDeletesFromItsTree()
        Using f As New frmGroup
            f.setList()
            Dim office As TreeNode = f.trvGroup.Nodes.Find("G_OFFICE", True)(0)
            For Each sKey As String In {"U_KIM", "CN_CLOSED", "S_DAILY"}
                Dim item As TreeNode = f.trvGroup.Nodes.Find(sKey, True)(0)
                item.Remove()
                office.Nodes.Add(item)
            Next
            f.trvGroup.Nodes.Find("G_TEAM", True)(0).Remove()
            f.setSave()
        End Using

        ReDim UserList(-1) : ReDim ScheduleList(-1)
        GroupFileRead() : UserFileRead() : ScheduleFileRead()
        Assert.AreEqual(1, GroupList.Length)
        Assert.AreEqual(-1, getGroupIndex("G_TEAM"))
        Assert.AreEqual("G_OFFICE", UserList(getUserIndex("U_KIM")).Group)
        Assert.AreEqual("G_OFFICE", ScheduleList(getScheduleIndex("S_DAILY")).Group)
        Assert.AreEqual("G_OFFICE", XMLToNote(FileXMLLoad(Path.Combine(sDataPath, "CN_CLOSED.dat"))).Group)
    End Sub

    ''' <summary>
    ''' Code 21 from the client names a note it saved; a note not yet known is read and put under
    ''' its group.
    ''' </summary>
    <Test>
    Public Sub NoteTheClientSavedJoinsTheGroupTree()
        File.Move(Path.Combine(sDataPath, "CN_CLOSED.dat"), Path.Combine(sDataPath, "CN_CLOSED.new"))
        Using f As New frmGroup
            f.setList()
            Assert.AreEqual(0, f.trvGroup.Nodes.Find("CN_CLOSED", True).Length)

            File.Move(Path.Combine(sDataPath, "CN_CLOSED.new"), Path.Combine(sDataPath, "CN_CLOSED.dat"))
            f.NoteReLoad("CN_CLOSED")
            Assert.AreEqual("G_TEAM", f.trvGroup.Nodes.Find("CN_CLOSED", True)(0).Parent.Name)
        End Using
    End Sub

    ''' <summary>
    ''' Each refresh of the group view's notes shows every note once, also four side by side at the
    ''' top level.
    ''' </summary>
    <Test>
    Public Sub NoteViewRefreshShowsEachNoteOnce()
        Dim sXml As String = File.ReadAllText(Path.Combine(sDataPath, "CN_OPEN.dat"))
        For Each sKey As String In {"CN_1", "CN_2", "CN_3", "CN_4"}
            File.WriteAllText(Path.Combine(sDataPath, sKey & ".dat"), sXml.Replace("CN_OPEN", sKey).Replace("G_OFFICE", ""))
        Next
        Using f As New frmGroup
            f.setList()
            f.NoteReLoad()
            For Each sKey As String In {"CN_1", "CN_2", "CN_3", "CN_4", "CN_OPEN"}
                Assert.AreEqual(1, f.trvGroup.Nodes.Find(sKey, True).Length, sKey)
            Next
        End Using
    End Sub

    <Test>
    Public Sub DeletedNoteLosesItsFileAndTurnsDeleted()
        NoteRead()
        Dim n As Integer = getNoteIndex("CN_OPEN")
        Assert.IsTrue(NoteDelete(n))
        Assert.AreEqual(-1, NoteList(n).State)
        Assert.IsFalse(File.Exists(Path.Combine(sDataPath, "CN_OPEN.dat")))
    End Sub

    ''' <summary>
    ''' OK on a new alarm with the time left empty, or on one with no weekday marked in weekday
    ''' mode, is refused: the cancel after it leaves Schedule.cnf as it was.
    ''' </summary>
    <Test>
    Public Sub RefusedAlarmEditLeavesTheListAsItWas()
        DalnenixConfig.ProgramLanguagePath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Language")
        setLanguage("Korean.xml")
        ScheduleFileRead()
        For Each nIndex As Integer In {-1, getScheduleIndex("S_DAILY")}
            Using d As New frmScheduleEdit
                d.sIDX = nIndex
                d.Show()
                d.txtSubject.Text = "Changed"
                If nIndex = -1 Then
                    d.cobScheduleHour.Text = ""
                Else
                    d.cobScheduleDay.SelectedIndex = 0
                    For Each l As Label In d.labWeek
                        l.Tag = "0"
                    Next
                End If
                Answer(Sub() d.btnOk.PerformClick(), DialogResult.OK)
                d.btnCancle.PerformClick()
                Assert.AreEqual(nIndex, d.sIDX)
            End Using
            ScheduleFileSave()
            ReDim ScheduleList(-1)
            ScheduleFileRead()
            Assert.AreEqual(2, ScheduleList.Length)
            Assert.AreEqual(-1, Array.FindIndex(ScheduleList, Function(s) s.Subject = "Changed"))
        Next
    End Sub

    ''' <summary>
    ''' The alarm view's next due time: every day at 9:30, Fridays at 17:00 (Week mask, Day 0), the
    ''' 31st of a month that has one, and a time not before now for 29 February, which most years lack.
    ''' </summary>
    <Test>
    Public Sub NextDueTimeOfDailyAndWeekdayAlarms()
        ScheduleFileRead()
        Dim daily As Date = getNextDate(getScheduleIndex("S_DAILY"))
        Dim expected As Date = Today.AddHours(9).AddMinutes(30)
        If Now >= expected.AddMinutes(1) Then expected = expected.AddDays(1)
        Assert.AreEqual(expected, daily.Date.AddHours(daily.Hour).AddMinutes(daily.Minute))

        Dim weekly As Date = getNextDate(getScheduleIndex("S_WEEKLY"))
        Assert.AreEqual({DayOfWeek.Friday, 17, 0}, {weekly.DayOfWeek, weekly.Hour, weekly.Minute})
        Assert.That(weekly, [Is].GreaterThan(Now.AddMinutes(-1)).And.LessThan(Now.AddDays(7)))

        ScheduleList = {New ScheduleType With {.Type = 3, .Day = 31, .Hour = 9, .Minute = 30},
                        New ScheduleType With {.Type = 2, .Month = 2, .Day = 29, .Hour = 9, .Minute = 30}}
        Dim monthly As Date = getNextDate(0)
        Assert.AreEqual({31, 9, 30}, {monthly.Day, monthly.Hour, monthly.Minute})
        Assert.That(getNextDate(1), [Is].GreaterThan(Now.AddMinutes(-1)))
    End Sub
End Class
