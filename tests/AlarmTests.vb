Imports DalneNix

''' <summary>
''' The rules the client's timed and key-started jobs rest on: getScheduleFlag (frmStart.timSchedule sets an alarm off
''' when it is True for the minute), LunisolarDate (frmLunisolarDate), getKeyMach (the keyboard hook's shortcut keys)
''' and a plug-in's key read by PluginRead.
''' </summary>
<TestFixture>
Public Class AlarmTests
    Private SavedSchedules() As ScheduleType

    <SetUp>
    Public Sub SetUp()
        SavedSchedules = ScheduleList
    End Sub

    <TearDown>
    Public Sub TearDown()
        ScheduleList = SavedSchedules
    End Sub

    ' One alarm of the given type set for 2024-03-15 (a Friday) 09:30, asked whether it is due at the given time.
    Private Function Due(Type As Integer, At As String, Optional Day As Integer = 15, Optional Week As String = "", Optional Snoozed As String = "") As Boolean
        Dim s As New ScheduleType
        s.Type = Type : s.Year = 2024 : s.Month = 3 : s.Day = Day : s.Hour = 9 : s.Minute = 30 : s.Week = Week : s.ScheduleDate = Snoozed
        ScheduleList = {s}
        Return getScheduleFlag(0, CDate(At))
    End Function

    <Test>
    Public Sub EachAlarmTypeIsDueOnItsOwnMinuteOnly()
        Assert.IsFalse(Due(0, "2024-03-15 09:30"), "none")
        Assert.IsTrue(Due(1, "2024-03-15 09:30:45"), "once")
        Assert.IsFalse(Due(1, "2025-03-15 09:30"), "once, a year later")
        Assert.IsTrue(Due(2, "2025-03-15 09:30"), "yearly")
        Assert.IsFalse(Due(2, "2025-04-15 09:30"), "yearly, another month")
        Assert.IsTrue(Due(3, "2025-07-15 09:30"), "monthly")
        Assert.IsFalse(Due(3, "2025-07-16 09:30"), "monthly, another day")
        Assert.IsTrue(Due(4, "2025-07-16 09:30"), "daily")
        Assert.IsFalse(Due(4, "2025-07-16 10:30"), "daily, another hour")
        Assert.IsTrue(Due(5, "2025-07-16 10:30"), "hourly")
        Assert.IsFalse(Due(5, "2025-07-16 10:31"), "hourly, another minute")
    End Sub

    <Test>
    Public Sub WeekdayAlarmIsDueOnItsMarkedDaysOnly()
        ' Day 0: the Week mask (Sunday first) picks the days; 2024-03-15 is a Friday, 2024-03-16 a Saturday.
        Assert.IsTrue(Due(4, "2024-03-15 09:30", 0, "0000010"))
        Assert.IsFalse(Due(4, "2024-03-16 09:30", 0, "0000010"))
    End Sub

    <Test>
    Public Sub SnoozedAlarmIsDueAtItsNewTimeInstead()
        Assert.IsTrue(Due(4, "2024-03-15 09:40", Snoozed:="2024-03-15 09:40:12"))
        Assert.IsFalse(Due(4, "2024-03-15 09:30", Snoozed:="2024-03-15 09:40:12"))
    End Sub

    ' The next due time of an alarm on a day some months or years lack: a monthly alarm on the 31st waits for a month
    ' that has one, and a yearly alarm on 29 February for a leap year.
    <Test>
    Public Sub AlarmOnADaySomeMonthsLackIsNextDueOnThatDay()
        ScheduleList = {New ScheduleType With {.Type = 3, .Day = 31, .Hour = 9, .Minute = 30},
                        New ScheduleType With {.Type = 2, .Month = 2, .Day = 29, .Hour = 9, .Minute = 30}}
        Dim Monthly As Date = getNextDate(0), Yearly As Date = getNextDate(1)
        Assert.AreEqual({31, 9, 30}, {Monthly.Day, Monthly.Hour, Monthly.Minute})
        Assert.AreEqual({2, 29, 9, 30}, {Yearly.Month, Yearly.Day, Yearly.Hour, Yearly.Minute})
        Assert.That(Monthly, [Is].GreaterThan(Now.AddMinutes(-1)))
    End Sub

    ' OK on an alarm whose day is the weekday option with no weekday marked is refused: neither a new alarm nor the
    ' changes to an existing one are kept, so the dialog's cancel leaves the list as it was.
    <Test>
    Public Sub RefusedAlarmEditLeavesTheListAsItWas()
        DalnenixConfig.ProgramLanguagePath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Language")
        setLanguage("Korean.xml")
        ScheduleList = {New ScheduleType With {.Subject = "Old", .Type = 1, .Year = 2030, .Month = 3, .Week = "0010000", .Hour = 9, .Minute = 30}}
        Using Note As New frmNote
            For Each Index In {0, -1}
                Using Dialog As New frmScheduleEdit
                    Dialog.pNote = Note
                    Dialog.sIDX = Index
                    Dialog.Show()
                    Dialog.txtSubject.Text = "New"
                    Dialog.cobScheduleDay.SelectedIndex = 0
                    For Each Day In Dialog.labWeek
                        Day.Tag = "0"
                    Next
                    Assert.AreEqual(gtLanguage.Msgbox.WeekInputError, Answer(Sub() Dialog.btnOk.PerformClick(), DialogResult.OK))
                    Dialog.btnCancle.PerformClick()
                End Using
                Assert.AreEqual({"Old", "0010000"}, {ScheduleList.Single.Subject, ScheduleList(0).Week})
            Next
        End Using
    End Sub

    ' A shut-down alarm's dialog counts down on its own timer and then runs its command once (the ShutDown stand-in
    ' beside the tests, found in the current folder); a tick after it that threw would fail the test through DoEvents.
    <Test>
    Public Sub ShutDownAlarmRunsItsCommandOnceWhenItsCountdownEnds()
        Dim Folder As String = TestContext.CurrentContext.TestDirectory
        Dim SavedFolder As String = Environment.CurrentDirectory
        File.Delete(Path.Combine(Folder, "ShutDown.log"))
        ScheduleList = {New ScheduleType With {.Command = 3, .PopupWaitTime = 1}}
        Environment.CurrentDirectory = Folder
        Try
            Using Dialog As New dlgSystemOff
                Dialog.aIDX = 0
                Dialog.Show()
                Dim Till As Date = Now.AddSeconds(3.5)
                While Now < Till
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using
        Finally
            Environment.CurrentDirectory = SavedFolder
        End Try
        Dim Lines() As String = File.ReadAllLines(Path.Combine(Folder, "ShutDown.log"))
        Assert.AreEqual(1, Lines.Length)
        StringAssert.EndsWith(" -s -t 1", Lines(0))
    End Sub

    <Test>
    Public Sub LunarDatesConvertBothWaysAroundALeapMonth()
        ' Lunar 2023 has a leap 2nd month: 1-1 is 2023-01-22, 2-1 is 2023-02-20, leap 2-1 is 2023-03-22, 3-1 is 2023-04-20.
        Dim l As LunisolarDate = LunisolarDate.ConvertFromSolarDate(#3/22/2023#)
        Assert.AreEqual({2023, 2, 1}, {l.Year, l.Month, l.Day})
        Assert.IsTrue(l.LeapMonth)
        Assert.AreEqual("계묘", l.SexagenaryCycle)
        Assert.AreEqual("토끼", l.Terrestrial)
        l = LunisolarDate.ConvertFromSolarDate(#4/20/2023#)
        Assert.AreEqual({3, 1}, {l.Month, l.Day})
        Assert.IsFalse(l.LeapMonth)
        l = LunisolarDate.ConvertFromSolarDate(#1/22/2023#)
        Assert.AreEqual({2023, 1, 1}, {l.Year, l.Month, l.Day})

        Assert.AreEqual(#1/22/2023#, New LunisolarDate(2023, 1, 1, False).SolarDate)
        Assert.AreEqual(#2/20/2023#, New LunisolarDate(2023, 2, 1, False).SolarDate)
        Assert.AreEqual(#3/22/2023#, New LunisolarDate(2023, 2, 1, True).SolarDate)
        Assert.AreEqual(#4/20/2023#, New LunisolarDate(2023, 3, 1, False).SolarDate)
    End Sub

    <Test>
    Public Sub LeapMonthTheYearLacksIsRefused()
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() New LunisolarDate(2023, 3, 1, True))
    End Sub

    <Test>
    Public Sub ShortcutKeyMatchesItsKeyWithExactlyItsModifiers()
        Dim NewNote As New ShortcutKeyType With {.Ctrl = True, .Shift = True, .Key = "N"}
        Assert.IsTrue(getKeyMach(NewNote, New KeyEventArgs(Keys.N Or Keys.Control Or Keys.Shift)))
        Assert.IsFalse(getKeyMach(NewNote, New KeyEventArgs(Keys.N Or Keys.Control)))
        Assert.IsFalse(getKeyMach(NewNote, New KeyEventArgs(Keys.N Or Keys.Control Or Keys.Shift Or Keys.Alt)))
        Assert.IsFalse(getKeyMach(NewNote, New KeyEventArgs(Keys.M Or Keys.Control Or Keys.Shift)))
        Assert.IsTrue(getKeyMach(New ShortcutKeyType With {.Key = "PageUp"}, New KeyEventArgs(Keys.PageUp)))
        Assert.IsFalse(getKeyMach(New ShortcutKeyType, New KeyEventArgs(Keys.None)), "no key set")
    End Sub

    <Test>
    Public Sub PluginKeyFromItsConfigMatches()
        Dim SavedRunPath As String = DalnenixConfig.ProgramRunPath
        Dim SavedPlugins() As PluginType = PluginList
        Dim App As String = Path.Combine(Path.GetTempPath(), "plugin" & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(App, "Plugin", "Hello"))
        File.WriteAllText(Path.Combine(App, "Plugin", "Hello", "Config.XML"),
            "<DalneNix><Information><Name>Hello</Name></Information>" &
            "<Plagin><Type>Base</Type><Key>^+F9</Key><ScriptFile>hello.mscr</ScriptFile></Plagin></DalneNix>")
        Try
            DalnenixConfig.ProgramRunPath = App
            PluginList = {}
            PluginRead()
            Assert.AreEqual(1, PluginList.Length)
            Assert.AreEqual("hello.mscr", PluginList(0).ScriptFile)
            Assert.IsTrue(getKeyMach(PluginList(0).Key, New KeyEventArgs(Keys.F9 Or Keys.Control Or Keys.Shift)))
            Assert.IsFalse(getKeyMach(PluginList(0).Key, New KeyEventArgs(Keys.F9 Or Keys.Control)))
        Finally
            DalnenixConfig.ProgramRunPath = SavedRunPath
            PluginList = SavedPlugins
            Directory.Delete(App, True)
        End Try
    End Sub
End Class
