Public Class frmSchedule
    Public pForm As frmManagement

    Private groupTables() As Hashtable

    Public chkSearchSubject As Boolean = True
    Public chkSearchText As Boolean = True
    Public chkSearchGroup As Boolean = False
    Public chkSearchCreateUser As Boolean = False
    Public sSearchText As String = ""

    ''' <summary>
    ''' Reset to False by setStart after loading; set to True after every add, edit or delete
    ''' attempt.
    ''' </summary>
    Public sEditChk As Boolean = False
    Public SortBoolean As Boolean = False

    ''' <summary>
    ''' Returns the position in ScheduleList of the first selected list row, or -1 when no row is
    ''' selected, no entry matches, or any exception is raised. It matches on the row's Name, which
    ''' setList fills with the entry's IDX.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        Dim sKey As String = ""

        Try

            For i As Integer = 0 To Me.lsvSchedule.Items.Count - 1
                If Me.lsvSchedule.Items.Item(i).Selected = True Then
                    sKey = Me.lsvSchedule.Items.Item(i).Name
                    Exit For
                End If
            Next
            ' An empty key means no row is selected.
            If sKey = "" Then
                Return -1
            End If

            For i As Integer = 0 To ScheduleList.Length - 1
                If ScheduleList(i).IDX = sKey Then
                    Return i
                End If
            Next
        Catch ex As Exception
            Return -1
        End Try

        Return -1
    End Function

    Public Sub setStart()

        pForm.txtBottomMsg.Text = gtLanguage.ToolTip.AlarmManager

        Call ScheduleFileRead()

        Call setList()

        sEditChk = False

    End Sub

    Public Sub setList()
        Dim idx As Integer
        Dim sFind As String = ""
        ' The list is rebuilt from scratch each time, so items added earlier by hand do not
        ' survive a refresh.
        Me.lsvSchedule.Items.Clear()
        idx = 0

        ' Sorting is turned off so each new row lands at position idx. idx counts only the rows
        ' shown, while i walks every ScheduleList entry, so the two can differ.
        Me.lsvSchedule.Sorting = SortOrder.None
        For i As Integer = 0 To ScheduleList.Length - 1
            ' The search haystack joins IDX, Subject, Text and CreateUser, and is built only when
            ' search text is present.
            If pForm.txtSearch.Text <> "" Then
                sFind = ScheduleList(i).IDX
                sFind &= ScheduleList(i).Subject

                sFind &= ScheduleList(i).Text
                sFind &= ScheduleList(i).CreateUser
            End If

            ' A row passes when its Group equals the group key or the key is empty. When a group
            ' key is set, the search text is ignored. With no key, an empty search shows every
            ' entry; otherwise the search must occur in the haystack, so with key "" and search
            ' "abc" only entries containing "abc" appear.
            If (ScheduleList(i).Group = pForm.txtViewGroupKey.Text Or pForm.txtViewGroupKey.Text = "") And _
            (Not pForm.txtViewGroupKey.Text = "" Or pForm.txtSearch.Text = "" Or InStr(sFind, pForm.txtSearch.Text) > 0) Then

                Me.lsvSchedule.Items.Add(ScheduleList(i).Subject)
                Me.lsvSchedule.Items.Item(idx).Name = ScheduleList(i).IDX
                Me.lsvSchedule.Items.Item(idx).SubItems.Add(getScheduleInfo(i))


                Dim dtNextDate As Date = getNextDate(i)
                Dim sNextDay As String = DateDiff(DateInterval.Day, Now, dtNextDate)
                Dim sNextDayUnit As String = gtLanguage.System.Day
                ' When the next date is under a day away, getLostTime replaces the day count and
                ' the day unit is dropped.
                If sNextDay = 0 Then
                    sNextDay = getLostTime(dtNextDate)
                    sNextDayUnit = ""
                End If
                Me.lsvSchedule.Items.Item(idx).SubItems.Add(dtNextDate.Year & gtLanguage.System.Year & " " & dtNextDate.Month & gtLanguage.System.Month & " " & dtNextDate.Day & gtLanguage.System.Day & " " & dtNextDate.Hour & gtLanguage.System.Hour & " " & dtNextDate.Minute & gtLanguage.System.Minute)
                Me.lsvSchedule.Items.Item(idx).SubItems.Add(sNextDay & sNextDayUnit)

                idx = idx + 1
            End If
        Next
        ' The title shows the total entry count, not the number of rows that passed the filter.
        Me.Text = gtLanguage.ToolTip.AlarmManager & " [ " & CStr(ScheduleList.Length) & " ]"

    End Sub

    Private Sub lsvSchedule_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsvSchedule.ColumnClick
        Call setSortListView(Me.lsvSchedule, e.Column)
    End Sub


    Private Sub lsvNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvSchedule.DoubleClick
        setEdit()
    End Sub

    Public Sub setDelete()
        Dim idx As Integer = SelectNodeIndex()
        If idx < 0 Then
            MsgBox(gtLanguage.Msgbox.DeleteNotAlramSelect, MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim alertmsg As String = "[ " & ScheduleList(idx).Subject & " ] " & vbCrLf & vbCrLf
        alertmsg &= gtLanguage.Msgbox.DeleteConfirm
        Dim result As MsgBoxResult = MsgBox(alertmsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Deletion shifts later entries down one slot, then shrinks the array. With 5 entries and
        ' idx 1, entries 2..4 move to 1..3 and the upper bound becomes 3; deleting the only entry
        ' leaves an empty array.
        For i As Integer = idx To ScheduleList.Length - 2
            ScheduleList(i) = ScheduleList(i + 1)
        Next
        ReDim Preserve ScheduleList(ScheduleList.Length - 2)

        ' The list is refreshed from the updated array before it is written to disk.
        setList()

        setSave()

        sEditChk = True
    End Sub

    Public Sub setAdd()
        ' An sIDX of -1 tells the edit dialog to create a new entry rather than edit one.
        frmScheduleEdit.sIDX = -1
        frmScheduleEdit.ShowDialog()

        setList()

        setSave()

        sEditChk = True
    End Sub


    Public Sub setEdit()
        Dim idx As Integer = SelectNodeIndex()
        If idx > -1 Then

            frmScheduleEdit.sIDX = idx
            frmScheduleEdit.ShowDialog()

            setList()

            setSave()
        End If

        ' This flag is set even when no row was selected and nothing was edited.
        sEditChk = True
    End Sub


    Public Sub setSave()
        ' The whole schedule is serialized to XML in Schedule.cnf, then a message is sent to
        ' DalneNix5.exe.
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & "Schedule.cnf", ScheduleToXML())
        ProcessSend("DalneNix5.exe", 30, "")
    End Sub

End Class
