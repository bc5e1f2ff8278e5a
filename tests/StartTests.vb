Imports DalneNix

<TestFixture>
Public Class StartTests
    ''' <summary>
    ''' Every global that the start reads or replaces is kept here and restored in RestoreState.
    ''' </summary>
    Private SavedConfig As modConfig.ConfigType, SavedLanguage As modLanguage.LanguageType, SavedOSSet As Boolean
    Private SavedNotes As modNote.NoteType(), SavedGroups As modGroup.GroupType(), SavedUsers As modUser.UserType()
    Private SavedSchedules As modSchedule.ScheduleType(), SavedMacros As modKeyMacro.KeyMacroType()
    Private SavedSendForms As modDalneNix.SendMessageFormType()
    Private RunPath As String

    <SetUp>
    Public Sub SaveState()
        SavedConfig = DalnenixConfig : SavedLanguage = gtLanguage : SavedOSSet = OSSet
        SavedNotes = NoteList : SavedGroups = GroupList : SavedUsers = UserList
        SavedSchedules = ScheduleList : SavedMacros = KeyMacroList : SavedSendForms = SendMessageFormList
        RunPath = Path.Combine(Path.GetTempPath(), "DalneNixStart" & System.Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(RunPath)
        ' A fresh ConfigType, so no setting from earlier tests affects the start.
        DalnenixConfig = New modConfig.ConfigType
        DalnenixConfig.ProgramRunPath = RunPath
        ' DataPath is the form the config holds; ProgramDataPath is the resolved folder under
        ' RunPath, where the files are checked.
        DalnenixConfig.DataPath = "%Run%\Data"
        DalnenixConfig.ProgramDataPath = RunPath & "\Data"
        DalnenixConfig.ProgramLanguagePath = Path.GetDirectoryName(GetType(frmStart).Assembly.Location) & "\Language"
        DalnenixConfig.LanguageFile = "Korean.xml"
    End Sub

    <TearDown>
    Public Sub RestoreState()
        DalnenixConfig = SavedConfig : gtLanguage = SavedLanguage : OSSet = SavedOSSet
        NoteList = SavedNotes : GroupList = SavedGroups : UserList = SavedUsers
        ScheduleList = SavedSchedules : KeyMacroList = SavedMacros : SendMessageFormList = SavedSendForms
        ' Clearing the default frmStart instance gives the next test a new form.
        DalneNix.My.MyProject.Forms.frmStart = Nothing
        Directory.Delete(RunPath, True)
    End Sub

    <Test>
    Public Sub FirstStartOnAnEmptyFolderCreatesTheDataFiles()
        setLanguage()
        StartRead()
        For Each Name In {"Config.cnf", "Group.cnf", "User.cnf", "Schedule.cnf", "KeyMacro.cnf"}
            Assert.IsTrue(File.Exists(Path.Combine(RunPath, "Data", Name)), Name)
        Next
        ' With GroupList emptied, the three groups G1..G3 can only come from the Group.cnf that
        ' the first start wrote.
        GroupList = {}
        StartRead()
        Assert.AreEqual({"G1", "G2", "G3"}, GroupList.Select(Function(g) g.Key).ToArray())

        ' A data file that no longer parses is kept as .bak before the start replaces it.
        File.WriteAllText(Path.Combine(RunPath, "Data", "Group.cnf"), "<broken")
        StartRead()
        Assert.AreEqual("<broken", File.ReadAllText(Path.Combine(RunPath, "Data", "Group.cnf.bak")))
    End Sub

    ' The user list's Delete removes the selected user from User.cnf; pressed again with nothing newly selected, it
    ' deletes no one else.
    <Test>
    Public Sub UserListDeletesTheSelectedUserOnlyAndSavesIt()
        setLanguage()
        StartRead()
        UserList = {New modUser.UserType With {.IDX = "U1", .Name = "Kim", .Group = ""},
                    New modUser.UserType With {.IDX = "U2", .Name = "Lee", .Group = ""}}
        Using List As New frmUserList
            List.Show()
            ' Nodes.Find with True searches every level by node key, so user nodes are keyed by
            ' IDX.
            List.trvGroup.SelectedNode = List.trvGroup.Nodes.Find("U1", True)(0)
            StringAssert.Contains("Kim", Answer(Sub() List.btnDelete.PerformClick(), DialogResult.Yes))
            ' The second press has no newly selected node; the check below shows that it deleted
            ' no one.
            Answer(Sub() List.btnDelete.PerformClick(), DialogResult.Yes)
        End Using
        ' Emptying UserList and rereading User.cnf proves the delete was saved, not only applied
        ' in memory.
        UserList = {}
        UserFileRead()
        Assert.AreEqual({"U2"}, UserList.Select(Function(u) u.IDX).ToArray())
    End Sub

    <Test>
    Public Sub SavedNoteLoadsAgain()
        ' This test skips StartRead, so it creates the Data folder itself.
        Directory.CreateDirectory(Path.Combine(RunPath, "Data"))
        Dim Rtf As String
        ' The RTF is produced by a RichTextBox, so the compared text is in the control's own
        ' format.
        Using Box As New Windows.Forms.RichTextBox
            Box.Text = "hello note"
            Rtf = Box.Rtf
        End Using
        NoteList = New modNote.NoteType(0) {}
        NoteList(0).IDX = "CN1"
        NoteList(0).Subject = "Memo"
        NoteList(0).Text = Rtf
        NoteList(0).State = modNote.NoteState.Normal
        Assert.IsTrue(SaveNoteFile(0))
        ' NoteList is emptied so that NoteReads can only rebuild it from the folder.
        NoteList = {}
        NoteReads()
        Assert.AreEqual(1, NoteList.Length)
        Assert.AreEqual("Memo", NoteList(0).Subject)
        Assert.AreEqual(CInt(modNote.NoteState.Normal), NoteList(0).State)
        ' NoteRead(0) reads the file itself, so the RTF must survive the save unchanged.
        Assert.AreEqual(Rtf, NoteRead(0).Text)
    End Sub
End Class
