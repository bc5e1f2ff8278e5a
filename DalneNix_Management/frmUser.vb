' Shows the management user list in a list view, filtered by group or search text and either
' sorted by name or grouped by group name, and lets the user add, edit and delete entries in the
' shared UserList array. Edits and status results are written back to User.cnf through setSave.
' setList reloads users from file, then starts a background thread that pings each user's IP and
' tries a TCP connect on port 7610. That thread reaches UserList and the controls only through
' Invoke, so all reads and writes of the array happen on the UI thread.
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class frmUser

    ''' <summary>
    ''' Host form whose search box, group key, sort combo and status line this form reads and
    ''' writes; it must be set before setStart or UserListSet runs.
    ''' </summary>
    Public pForm As frmManagement

    ''' <summary>
    ''' Group lookup tables built by UserListSet in grouped mode and read by setGroups; each maps a
    ''' group-name cell text to its ListViewGroup.
    ''' </summary>
    Private groupTables() As Hashtable

#Region "Array index save"

    Private sIDX As Integer
#End Region

#Region "Users Edit/Add"
    Private EditUser As Boolean = False
#End Region

    ''' <summary>
    ''' UserList index chosen for deletion, or -1 when no row maps to a user.
    ''' </summary>
    Private SeleteIDX As Integer

    ''' <summary>
    ''' Selects index 1, the group sort entry, so the list opens grouped by group name.
    ''' </summary>
    Public Sub setStart()
        pForm.txtSearch.Visible = True
        pForm.linGroup.Visible = True
        pForm.cobSortType.Visible = True
        pForm.linSortType.Visible = True

        pForm.cobSortType.Items.Clear()
        pForm.cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_Name)
        pForm.cobSortType.Items.Add(gtLanguage.NoteForm.ListSortType_Group)
        pForm.cobSortType.SelectedIndex = 1

        UserListSet()
        pForm.txtBottomMsg.Text = gtLanguage.ToolTip.UserManager
    End Sub

    Private Sub frmUser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


        ' Minimum size is 486 by 200; smaller sizes are pushed back up on every resize.
        If Me.Width < 486 Then
            Me.Width = 486
        End If

        If Me.Height < 200 Then
            Me.Height = 200
        End If
    End Sub

#Region "Login list view"

    Public Sub UserListSet()
        Dim ReadKey As Integer

        lsvUser.Items.Clear()

        Dim sIDX As Integer = 0
        Dim tmpKey As String = ""
        Dim sConnectState As String = ""

        ' A non-empty group key takes priority over the search text, both here and in the row
        ' filter below.
        If pForm.txtViewGroupKey.Text <> "" Then
            pForm.txtBottomMsg.Text = "'" + pForm.txtSearch.Text + "' Group Search..."
        ElseIf pForm.txtViewGroupKey.Text = "" And pForm.txtSearch.Text <> "" Then
            pForm.txtBottomMsg.Text = "'" + pForm.txtSearch.Text + "' Search..."
        Else
            pForm.txtBottomMsg.Text = ""
        End If

        ' Reset before filling so rows keep UserList order; the name branch below turns sorting
        ' back on.
        lsvUser.Sorting = SortOrder.None

        For ReadKey = 0 To UserList.Length - 1

            ' The search haystack is IDX, IP and Memo joined, so "10.0" matches a user whose IP is
            ' 10.0.0.5. When the search box is empty it is not rebuilt, because the filter passes
            ' every row then.
            If pForm.txtSearch.Text <> "" Then
                tmpKey = UserList(ReadKey).IDX
                tmpKey = tmpKey + UserList(ReadKey).IP
                tmpKey = tmpKey + UserList(ReadKey).Memo
            End If


            ' A row is shown if it is in the selected group, or, when no group is selected, if the
            ' search is empty or found in the haystack. For example, with group "A" and search
            ' "x", every group-A user is shown whatever "x" matches.
            If (UserList(ReadKey).Group = pForm.txtViewGroupKey.Text Or pForm.txtViewGroupKey.Text = "") And (pForm.txtViewGroupKey.Text <> "" Or pForm.txtSearch.Text = "" Or InStr(tmpKey, pForm.txtSearch.Text) > 0) Then
                lsvUser.Items.Add(UserList(ReadKey).Name)
                ' Columns are name, IDX, group name, IP, state and memo; other methods read IDX
                ' from SubItems(1) and the group from SubItems(2).
                lsvUser.Items(sIDX).SubItems.Add(UserList(ReadKey).IDX)
                lsvUser.Items(sIDX).SubItems.Add(getGroupName(UserList(ReadKey).Group))
                lsvUser.Items(sIDX).SubItems.Add(UserList(ReadKey).IP)

                ' The state values -1, 0 and 1 mean not checked, unreachable and reachable.
                ' StateCheckTH writes 0 or 1.
                Select Case UserList(ReadKey).State

                    Case -1
                        sConnectState = gtLanguage.NoteForm.UserStage_None
                        lsvUser.Items(sIDX).ForeColor = Color.Black

                    Case 0
                        sConnectState = gtLanguage.NoteForm.UserStage_DisConnect
                        lsvUser.Items(sIDX).ForeColor = Color.DarkRed

                    Case 1
                        sConnectState = gtLanguage.NoteForm.UserStage_Connect
                        lsvUser.Items(sIDX).ForeColor = Color.Blue
                End Select

                lsvUser.Items(sIDX).SubItems.Add(sConnectState)
                lsvUser.Items(sIDX).SubItems.Add(UserList(ReadKey).Memo)
                sIDX = sIDX + 1
            End If
        Next

        Select Case pForm.cobSortType.Text
            Case gtLanguage.NoteForm.ListSortType_Group

                ' Every table is built from the group-name column, so all of them hold the same
                ' groups.
                groupTables = New Hashtable(lsvUser.Columns.Count) {}

                'Prepare individual tables for each column
                For column As Integer = 0 To lsvUser.Columns.Count - 1
                    groupTables(column) = CreateGroupsTable(column)
                Next column

                ' Display the groups that correspond to the first
                ' column.
                setGroups(0)

            Case gtLanguage.NoteForm.ListSortType_Name
                lsvUser.Groups.Clear()
                lsvUser.Sorting = SortOrder.Ascending
                lsvUser.Sort()
        End Select

        ' The count in the title is the full UserList length, not the number of rows shown after
        ' filtering.
        Me.Text = gtLanguage.ToolTip.UserManager & " [ " & UserList.Length & " ]"
    End Sub
    ''' <summary>
    ''' Rebuilds the list view's groups from the chosen table and places each row by its group-name
    ''' text, so the table must have been built from the current rows.
    ''' </summary>
    Private Sub setGroups(ByVal column As Integer)
        ' Remove current groups.
        lsvUser.Groups.Clear()

        ' Find the corresponding table.
        Dim table As Hashtable = _
         groupTables(column)

        ' Get values into an array.
        Dim groups(table.Count - 1) As ListViewGroup
        ' CopyTo fills the array sized to table.Count; with no rows the array is empty and no
        ' groups are added.
        table.Values.CopyTo(groups, 0)

        ' Sort by header.
        Array.Sort(groups, New ListViewGroupSorter( _
            lsvUser.Sorting))

        ' Add the groups.
        lsvUser.Groups.AddRange(groups)

        ' Add the items to the appropriate groups.
        For Each lvItem As ListViewItem In lsvUser.Items
            ' Identify the item's group.
            Dim group As String = _
                lvItem.SubItems(2).Text

            If column = 0 Then
                group = group
            End If

            ' Identify the corresponding group.
            lvItem.Group = _
                CType(table(group), ListViewGroup)
        Next lvItem
    End Sub

    ''' <summary>
    ''' Orders ListViewGroups by header text. Because UserListSet sets Sorting to None before
    ''' grouping, this comparer gets a non-Ascending order there and returns the negated comparison.
    ''' Headers "A" and "B" therefore come out as B, then A.
    ''' </summary>
    Private Class ListViewGroupSorter
        Implements IComparer

        Private order As SortOrder
        Public Sub New(ByVal theOrder As SortOrder)
            order = theOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim result As Integer = String.Compare( _
                CType(x, ListViewGroup).Header, _
                CType(y, ListViewGroup).Header)

            If order = SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If
        End Function
    End Class

    ''' <summary>
    ''' Makes one ListViewGroup per distinct group-name text among the current rows. The first row
    ''' with a given name creates its group, and later rows with the same name reuse it.
    ''' </summary>
    Private Function CreateGroupsTable( _
         ByVal column As Integer) As Hashtable
        Dim table As New Hashtable

        For Each lvItem As ListViewItem In _
                lsvUser.Items
            ' Identify the item's group.
            Dim group As String = _
                lvItem.SubItems(2).Text

            If column = 0 Then
                group = group
            End If

            If Not table.Contains(group) Then
                table.Add(group, _
                    New ListViewGroup(group, _
                    HorizontalAlignment.Left))
            End If
        Next lvItem

        Return table
    End Function
#End Region

    Private Sub lsvUser_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvUser.DoubleClick
        setEdit()
    End Sub

    ''' <summary>
    ''' Rows are filtered and may be sorted, so a row index is not a UserList index. This takes the
    ''' IDX of the first selected row and searches UserList for it. It returns -1 when nothing is
    ''' selected or the IDX is no longer present.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        Dim KeyData As String = ""
        Dim KeyReadIdx As Integer

        For KeyReadIdx = 0 To lsvUser.Items.Count - 1
            If lsvUser.Items(KeyReadIdx).Selected Then
                KeyData = lsvUser.Items(KeyReadIdx).SubItems(1).Text
                Exit For
            End If
        Next

        If KeyData = "" Then Return -1

        For KeyReadIdx = 0 To UserList.Length - 1
            If UserList(KeyReadIdx).IDX = KeyData Then
                Return KeyReadIdx
            End If
        Next

        Return -1
    End Function

    Public Sub setList()
        modUser.UserFileRead()

        ' The ping loop runs off the UI thread, so a slow host does not freeze the form.
        Dim tmpStateTH As New System.Threading.Thread(AddressOf StateCheckTH)
        tmpStateTH.Start()
    End Sub

    ''' <summary>
    ''' Writes User.cnf, then passes code 40 to ProcessSend for DalneNix5.exe.
    ''' </summary>
    Public Sub setSave()
        FileXMLSave(DalnenixConfig.ProgramDataPath + "\User.cnf", modUser.UserToXML)
        ProcessSend("DalneNix5.exe", 40, "")
    End Sub

    Public Sub setAdd()
        ' -1 is passed instead of a UserList index, as setEdit passes, which marks a new entry.
        frmUserEdit.uIDX = -1
        frmUserEdit.ShowDialog()

        UserListSet()
        setSave()
    End Sub

    Public Sub setEdit()
        Dim EditIDX As Integer = SelectNodeIndex()

        If EditIDX < 0 Then Exit Sub

        frmUserEdit.uIDX = EditIDX
        frmUserEdit.ShowDialog()

        UserListSet()
    End Sub

    Public Sub setDelete()
        Dim tmpIdx As Integer
        SeleteIDX = SelectNodeIndex()

        If SeleteIDX <= -1 Then Exit Sub

        If MsgBox(" '" + UserList(SeleteIDX).Name + gtLanguage.Msgbox.DeleteConfirm, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Moves each later entry down one slot, then drops the last. For example, deleting index 0
        ' of [A, B, C] gives [B, C, C] and then [B, C]; a one-entry list becomes empty.
        For tmpIdx = SeleteIDX To UserList.Length - 2
            UserList(tmpIdx) = UserList(tmpIdx + 1)
        Next

        ReDim Preserve UserList(UserList.Length - 2)
        UserListSet()
    End Sub

    Private Sub StateCheckTH()
        ' The list is disabled during the check, so rows cannot be edited or deleted through it
        ' while states are written by index.
        Me.Invoke(New Action(Of Boolean)(AddressOf SetUserListEnabled), False)
        Dim i As Integer = 0

        ' The count is read once through Invoke. GetUserIP and SetUserState check the index again,
        ' because the array can change between calls.
        For i = 0 To CInt(Me.Invoke(New Func(Of Integer)(AddressOf GetUserCount))) - 1
            Dim tmpIP As String = CStr(Me.Invoke(New Func(Of Integer, String)(AddressOf GetUserIP), i))
            If tmpIP Is Nothing Then Exit For
            Dim tmpState As Integer = 0
            Dim cSocket As New System.Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)

            Try

                Me.Invoke(New Action(Of Integer)(AddressOf ShowPingMessage), i)

                ' Ping returns a Boolean, which is converted to "True" or "False" for this string
                ' comparison.
                Dim sState As String = My.Computer.Network.Ping(tmpIP)


                If sState = "True" Then
                    If Not cSocket.Connected Then
                        ' A user counts as reachable (1) only if the ping succeeds and the connect
                        ' to port 7610 does not throw. A failed ping or any exception gives 0.
                        cSocket.Connect(tmpIP, 7610)
                    End If
                    cSocket.Close()
                    tmpState = 1
                Else
                    tmpState = 0
                End If
            Catch ex As Exception
                tmpState = 0
            Finally
                cSocket.Close()
            End Try

            Me.Invoke(New Action(Of Integer, String, Integer)(AddressOf SetUserState), i, tmpIP, tmpState)
        Next

        Me.Invoke(New MethodInvoker(AddressOf EndStateCheck))
    End Sub

    Private Sub SetUserListEnabled(ByVal bEnabled As Boolean)
        lsvUser.Enabled = bEnabled
    End Sub

    Private Function GetUserCount() As Integer
        Return UserList.Length
    End Function

    Private Function GetUserIP(ByVal idx As Integer) As String
        If idx >= UserList.Length Then Return Nothing
        ' Appending "" turns a Nothing IP into an empty string, so Nothing is returned only for an
        ' index past the end.
        Return UserList(idx).IP & ""
    End Function

    Private Sub ShowPingMessage(ByVal idx As Integer)
        If idx < UserList.Length Then pForm.txtBottomMsg.Text = UserList(idx).Name + "[" + UserList(idx).IP + "] Ping Testing..."
    End Sub

    Private Sub SetUserState(ByVal idx As Integer, ByVal sIP As String, ByVal iState As Integer)
        ' The state is stored only if that slot still holds the IP that was tested, so a result is
        ' not written onto another user after the array has shifted.
        If idx < UserList.Length AndAlso UserList(idx).IP & "" = sIP Then UserList(idx).State = iState
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the loop. It saves the new states and redraws the list.
    ''' </summary>
    Private Sub EndStateCheck()
        pForm.txtBottomMsg.Text = "Ping Test Ok..."
        lsvUser.Enabled = True
        setSave()
        UserListSet()
    End Sub

    Private Sub cobViewGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserListSet()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes the same file as setSave but does not notify DalneNix5.exe.
        FileXMLSave(modConfig.DalnenixConfig.ProgramDataPath + "\User.cnf", modUser.UserToXML)
        Close()
    End Sub

    Private Sub btnSendMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cobViewType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserListSet()
    End Sub

    Private Sub btnNetworkSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        dlgNetworkSearch.ShowDialog()
    End Sub

End Class
