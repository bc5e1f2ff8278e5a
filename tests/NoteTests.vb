Imports DalneNix

''' <summary>
''' The tests share the program's module-level state (NoteList, ProgramRun, ProgramShutDown and
''' DalnenixConfig's paths). SetUp points that state at a fresh temporary folder, and TearDown puts
''' it back and deletes the folder.
''' </summary>
<TestFixture>
Public Class NoteTests
    ''' <summary>
    ''' Dir is this test's data folder. OldDataPath and OldRun keep the values that SetUp replaces,
    ''' so that TearDown can restore them.
    ''' </summary>
    Private Dir, OldDataPath As String
    Private OldRun As Boolean

    <SetUp>
    Public Sub SetUp()
        ' The GUID in "N" format is 32 hex digits without dashes, so each test gets its own folder
        ' and never reads another test's note files.
        Dir = Path.Combine(Path.GetTempPath(), "notetest" & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Dir)
        OldDataPath = DalnenixConfig.ProgramDataPath
        OldRun = ProgramRun
        ' From here on, every note file that SaveNoteFile writes or NoteReads reads is in Dir.
        DalnenixConfig.ProgramDataPath = Dir
        ProgramRun = True
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Forms that a test opened are disposed before the list is emptied; otherwise they would
        ' stay alive after the test.
        For Each Note As modNote.NoteType In NoteList
            If Note._Form IsNot Nothing Then Note._Form.Dispose()
        Next
        ' An empty array rather than Nothing, so the next loop over NoteList, like the one above,
        ' finds zero notes.
        NoteList = New modNote.NoteType() {}
        ' Reset because the exit test sets it to True.
        ProgramShutDown = False
        ProgramRun = OldRun
        DalnenixConfig.ProgramDataPath = OldDataPath
        ' The recursive delete also removes attachment files such as cn1.fl1.
        Directory.Delete(Dir, True)
    End Sub

    ' One note, 200 x 150 when open, written to <Dir>\cn1.dat and read back as at a start; its text has a bold word.
    Private Sub SaveNote(State As modNote.NoteState, Optional NoteReadOnly As Boolean = False)
        ' (0) is the upper bound, so the array holds exactly one note, and every helper and test
        ' uses index 0.
        NoteList = New modNote.NoteType(0) {}
        With NoteList(0)
            .IDX = "cn1" : .Subject = "note" : .State = State : .NoteReadOnly = NoteReadOnly : .Opacity = 1
            .SubjectBarShow = True : .Point.Width = 200 : .Point.Height = 150 : .Color = Drawing.Color.Khaki
            ' The visible text is "plain bold": \b turns bold on before "bold" and \b0 turns it
            ' off, which the icon test checks by selection.
            .Text = "{\rtf1{\fonttbl{\f0 DejaVu Sans;}}\f0\fs20 plain \b bold\b0\par}"
        End With
        Assert.IsTrue(SaveNoteFile(0))
        NoteReads(False)
    End Sub

    ' SaveNote's note, saved open and shown, with the Korean language that its menus and questions read.
    Private Function ShowNoteInKorean() As frmNote
        ' The language XML files are looked up in a Language folder beside the test assembly.
        DalnenixConfig.ProgramLanguagePath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Language")
        setLanguage("Korean.xml")
        SaveNote(modNote.NoteState.Normal)
        NoteShow(0)
        Return NoteList(0)._NoteForm
    End Function

    ' The note as its file holds it now (saves run on threads).
    Private Shared Function Saved(Condition As Func(Of modNote.NoteType, Boolean)) As Boolean
        ' Polls every 50 ms for up to 5 seconds and rereads the file each time, because a threaded
        ' save can finish after the call that started it.
        Dim Till As Date = Now.AddSeconds(5)
        While Not Condition(NoteRead(0)) AndAlso Now < Till
            Threading.Thread.Sleep(50)
        End While
        ' The final check gives the result, so a condition that is still false at the deadline
        ' returns False and fails the assert.
        Return Condition(NoteRead(0))
    End Function

    <Test>
    Public Sub NoteSavedAsIconOpensAsIconWithItsTextAndOpenSizeAndItsIconOpensIt()
        SaveNote(modNote.NoteState.ICon)
        NoteShow(0)
        Dim Form As frmNote = NoteList(0)._NoteForm
        Assert.AreEqual(CInt(modNote.NoteState.ICon), NoteList(0).State)
        ' As an icon the window is 19 pixels high, while the stored open height stays 150, so it
        ' can reopen at full size.
        Assert.AreEqual(19, Form.Height)
        Assert.Less(Form.Width, 200)
        Assert.AreEqual(150, NoteList(0).Point.Height)
        Assert.AreEqual("plain bold", Form.txtText.Text)
        ' Select(6, 4) covers "bold" in "plain bold"; Select(0, 5) below covers "plain".
        Form.txtText.Select(6, 4)
        Assert.IsTrue(Form.txtText.SelectionFont.Bold)
        Form.txtText.Select(0, 5)
        Assert.IsFalse(Form.txtText.SelectionFont.Bold)

        ' The note has no icon of its own: while it is one, the designer's picture is shown to double-click.
        Assert.IsTrue(Form.picNoteICon.Visible)
        ' The handler's reaction depends on this setting; the test uses 1 for the one call and
        ' then restores the previous value.
        Dim SavedSetting As Integer = DalnenixConfig.SubjectDoubleClick
        DalnenixConfig.SubjectDoubleClick = 1
        ' The private handler is called by reflection, with the picture as sender, as a
        ' double-click on it would call it.
        GetType(frmNote).GetMethod("labSubject_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.picNoteICon, EventArgs.Empty})
        DalnenixConfig.SubjectDoubleClick = SavedSetting
        Assert.AreEqual(150, Form.Height)
        Assert.IsFalse(Form.picNoteICon.Visible)
        Assert.IsTrue(Saved(Function(Note) Note.State = modNote.NoteState.Normal))
    End Sub

    <Test>
    Public Sub DeletedNoteLosesItsFilesAndItsClosingWindowWritesNoneBack()
        SaveNote(modNote.NoteState.Normal)
        ' Giving the note an attachment name and saving again makes cn1.dat record it. The
        ' two-byte cn1.fl1 below is the attachment's file, which the delete must also remove.
        NoteList(0).File1.Name = "a.txt"
        SaveNoteFile(0)
        File.WriteAllBytes(Path.Combine(Dir, "cn1.fl1"), {1, 2})
        NoteShow(0)
        ' Deleting closes this window; the asserts below check that its closing writes no cn1.dat
        ' back.
        NoteList(0)._NoteForm.txtText.Focus()
        Assert.IsTrue(NoteDelete(0))
        ' The wait and message pump let the window's close and any threaded save run before the
        ' files are checked.
        Threading.Thread.Sleep(500)
        Windows.Forms.Application.DoEvents()
        ' The deleted note stays in NoteList, marked Delete, rather than being removed.
        Assert.AreEqual(CInt(modNote.NoteState.Delete), NoteList(0).State)
        Assert.IsFalse(File.Exists(Path.Combine(Dir, "cn1.dat")))
        Assert.IsFalse(File.Exists(Path.Combine(Dir, "cn1.fl1")))

        ' Showing every note again (as after a change of settings) leaves the deleted one out.
        ShowNoteList()
        ' Passes when the note has no form or its form is hidden.
        Assert.IsFalse(NoteList(0)._Form IsNot Nothing AndAlso NoteList(0)._Form.Visible)
    End Sub

    ' Saved as text (the dialog's second filter) over the file it was saved to before: the file holds the text once.
    <Test>
    Public Sub NoteSavedAsTextOverItsFileHoldsItsTextOnce()
        Dim Form As frmNote = ShowNoteInKorean()
        ' A WinForms timer ticks on the UI thread inside the modal dialogs' own message loop, so
        ' it can answer them while PerformClick is blocked.
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The newest window: the save dialog, or its question whether to overwrite the file.
                               Dim f As Windows.Forms.Form = Windows.Forms.Application.OpenForms(Windows.Forms.Application.OpenForms.Count - 1)
                               ' Setting DialogResult closes the message box as OK, which answers
                               ' the overwrite question.
                               If f.GetType.Name = "MessageBoxForm" Then f.DialogResult = Windows.Forms.DialogResult.OK
                               ' BeginInvoke posts the accept click, so it runs after this Tick
                               ' handler returns rather than inside it.
                               If f.GetType.Name = "DialogForm" Then f.BeginInvoke(New Action(AddressOf f.AcceptButton.PerformClick))
                           End Sub
        t.Start()
        Try
            Form.SaveFileDialog.InitialDirectory = Dir
            Form.SaveFileDialog.FilterIndex = 2
            ' The first click creates note.txt; the second saves over it and raises the overwrite
            ' question.
            Form.mnuNoteFileSave.PerformClick()
            Form.mnuNoteFileSave.PerformClick()
        Finally
            ' Finally disposes the timer, and so stops it, even if a save throws.
            t.Dispose()
        End Try
        ' The file name comes from the subject "note". The file holds the plain text once, with no
        ' RTF codes.
        Assert.AreEqual("plain bold", File.ReadAllText(Path.Combine(Dir, "note.txt")))
    End Sub

    ' The note's alarm opened from its menu: its dialog closed from the title bar keeps the alarm and asks nothing; its
    ' delete button, once confirmed, removes it.
    <Test>
    Public Sub AlarmDialogClosedFromItsTitleBarKeepsTheAlarmAndItsDeleteRemovesIt()
        Dim Form As frmNote = ShowNoteInKorean()
        ' ScheduleList is global, so it is restored in Finally whatever the outcome.
        Dim SavedSchedules() As ScheduleType = ScheduleList
        ' NoteIDX "cn1" ties the alarm to the shown note.
        ScheduleList = {New ScheduleType With {.IDX = "s1", .NoteIDX = "cn1", .Subject = "alarm", .Type = 1, .Year = 2030, .Month = 3, .Day = 1, .Hour = 9, .Minute = 30}}
        Try
            Form.setScheduleSave()
            ' The close pass runs first, so the alarm still exists for the delete pass.
            For Each Deletes In {False, True}
                Dim t As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler t.Tick, Sub()
                                       Dim d As frmScheduleEdit = Windows.Forms.Application.OpenForms.OfType(Of frmScheduleEdit).FirstOrDefault
                                       ' Ticks before the dialog is visible do nothing and wait
                                       ' for the next one.
                                       If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                       ' Stopping first makes the close or delete happen only
                                       ' once.
                                       t.Stop()
                                       If Deletes Then d.btnDelete.PerformClick() Else d.Close()
                                   End Sub
                t.Start()
                ' Answer answers with Yes, and the asserts below expect it to return the
                ' question's text, or Nothing when no question was asked.
                Dim Asked As String = Answer(Sub() Form.mnuSchedule.DropDownItems(0).PerformClick(), DialogResult.Yes)
                t.Dispose()
                If Deletes Then
                    StringAssert.Contains(gtLanguage.Msgbox.DeleteConfirm, Asked)
                    Assert.IsEmpty(ScheduleList)
                Else
                    Assert.IsNull(Asked, "closed from the title bar")
                    Assert.AreEqual("alarm", ScheduleList.Single.Subject)
                End If
            Next
        Finally
            ScheduleList = SavedSchedules
        End Try
    End Sub

    <Test>
    Public Sub ReadOnlyNoteOpensForViewingAndTheMenuMakesItEditableAgain()
        ' True saves the note read-only.
        SaveNote(modNote.NoteState.Normal, True)
        NoteShow(0)
        Dim Form As frmNote = NoteList(0)._NoteForm
        Assert.IsTrue(Form.txtText.ReadOnly)
        Form.mnuReadOnly.PerformClick()
        Assert.IsFalse(Form.txtText.ReadOnly)
        Assert.IsTrue(Saved(Function(Note) Not Note.NoteReadOnly))
    End Sub

    <Test>
    Public Sub ClosedNoteStaysClosedButAtExitItStaysOpenWithWhatWasTyped()
        SaveNote(modNote.NoteState.Normal)
        NoteShow(0)
        ' With ProgramShutDown set, closing is treated as an exit: the file keeps state Normal and
        ' the typed text.
        NoteList(0)._NoteForm.txtText.AppendText(" typed")
        ProgramShutDown = True
        NoteList(0)._NoteForm.Close()
        Assert.AreEqual(CInt(modNote.NoteState.Normal), NoteRead(0).State)
        StringAssert.Contains("typed", NoteRead(0).Text)

        ' Without shutdown, the close menu saves state Close, on a thread, hence Saved.
        ProgramShutDown = False
        NoteShow(0)
        NoteList(0)._NoteForm.mnuClose.PerformClick()
        Assert.IsTrue(Saved(Function(Note) Note.State = modNote.NoteState.Close))
    End Sub

    <Test>
    Public Sub ClosedNoteOpenedAtTheCentreFromTheListIsSavedOpenThere()
        SaveNote(modNote.NoteState.Close)
        Using List As New frmNoteList
            List.Show()
            ' setList is private. Called with an empty string it fills lsvNote, whose items are
            ' keyed by the note's IDX.
            GetType(frmNoteList).GetMethod("setList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(List, {""})
            List.lsvNote.Items("cn1").Selected = True
            List.mnuOpenCenter.PerformClick()
            ' Centre of the working area less half the 200-pixel width; on a 1920-wide area that
            ' is 1920 / 2 - 100 = 860.
            Dim Left As Integer = Screen.PrimaryScreen.WorkingArea.Width / 2 - 100
            Assert.AreEqual(Left, NoteList(0)._NoteForm.Left)
            Assert.AreEqual(Drawing.Color.DarkBlue, List.lsvNote.Items("cn1").ForeColor)
            Assert.AreEqual(CInt(modNote.NoteState.Normal), NoteRead(0).State)
            Assert.AreEqual(Left, NoteRead(0).Point.Left)
        End Using
    End Sub
End Class
