' Lets the user choose recipients for the note at index nIDX and send it to them over the network.
' On load the form shows the note's subject, text and colour, then UserListSet fills the user list
' from the shared UserList, filtered by group and arranged by the chosen view type, and preselects
' the users the note was last sent to. A background thread probes each user's TCP port and
' marshals a list refresh back to the UI thread. Sending passes the note's XML to each selected
' user, then saves the recipient list with the note.
Imports System.Net.Sockets

Public Class frmSendNote
    ''' <summary>
    ''' Index into NoteList of the note being sent; it must be set before the form loads, because
    ''' Load, UserListSet and btnSend_Click all read it.
    ''' </summary>
    Public nIDX As Long

    Private Sub frmSendNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        cobViewGroup.Items.Clear()
        ' The blank first entry stands for all groups, because UserListSet treats an empty group
        ' as no filter.
        cobViewGroup.Items.Add("")


        For i = 0 To GroupList.Length - 1
            cobViewGroup.Items.Add(GroupList(i).Text)
        Next

        cobViewType.Items.Clear()
        cobViewType.Items.Add(gtLanguage.NoteForm.ListSortType_Subject)
        cobViewType.Items.Add(gtLanguage.NoteForm.ListSortType_Group)
        cobViewType.Items.Add(gtLanguage.NoteForm.ListSortType_CreateDate)

        labSubject.ForeColor = NoteList(nIDX).SubjectColor
        panSubject.Visible = NoteList(nIDX).SubjectBarShow
        labSubject.TextAlign = NoteList(nIDX).SubjectAlign
        labSubject.Text = NoteList(nIDX).Subject
        ' A note never written yet has no text; Mono's Rtf takes no Nothing.
        txtText.Rtf = NoteList(nIDX).Text & ""
        panNote.BackColor = NoteList(nIDX).Color

        ' Setting SelectedIndex raises cobViewType_SelectedIndexChanged, which already fills the
        ' list once before the explicit call below.
        cobViewType.SelectedIndex = 0

        UserListSet("")
    End Sub


    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ProgramShutDown = False Then
            ' The closing animation is skipped while the whole program is shutting down.
            AnimateWindow(Me.Handle.ToInt32, 500, &H80000 Or &H10000)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list rows from UserList for group sGrp, or for all users when sGrp is empty,
    ''' arranges them by the view type combo, then reselects the note's previous recipients.
    ''' </summary>
    Public Sub UserListSet(ByVal sGrp As String)
        Dim i As Integer = 0
        Dim sSend() As String
        Dim sState As String = ""
        Dim n As Integer

        lsvUser.Items.Clear()
        ' Rows are addressed by position through Items(i), so sorting has to be off while adding;
        ' with Ascending active, a new row would be inserted in sorted order and Items(i) would
        ' not be the row just added.
        lsvUser.Sorting = SortOrder.None
        For n = 0 To UserList.Length - 1
            If UserList(n).Group = sGrp Or sGrp = "" Then
                lsvUser.Items.Add(UserList(n).Name)
                ' The item Name holds the user's IDX; preselection, SelectNodeIndex and
                ' btnSend_Click all match rows to users through it.
                lsvUser.Items(i).Name = UserList(n).IDX
                lsvUser.Items(i).SubItems.Add(getGroupName(UserList(n).Group))
                lsvUser.Items(i).SubItems.Add(UserList(n).IP)
                Select Case UserList(n).State
                    Case -1
                        sState = gtLanguage.NoteForm.UserStage_None
                    Case 0
                        sState = gtLanguage.NoteForm.UserStage_DisConnect
                    Case 1
                        sState = gtLanguage.NoteForm.UserStage_Connect
                End Select

                lsvUser.Items(i).SubItems.Add(sState)
                lsvUser.Items(i).SubItems.Add(UserList(n).Memo)
                i = i + 1
            End If
        Next

        Dim sTmp As String

        sTmp = cobViewType.Text

        ' The cases compare against language strings, so the displayed combo text decides the
        ' mode.
        Select Case sTmp
            Case gtLanguage.NoteForm.ListSortType_Group
                ' VB array bounds are inclusive, so this gives Count + 1 slots, of which the loop
                ' fills the first Count with tables built from the rows just listed.
                groupTables = New Hashtable(lsvUser.Columns.Count) {}
                For i = 0 To lsvUser.Columns.Count - 1
                    groupTables(i) = CreateGroupsTable(i)
                Next

                ' Sorting is still None here, so ListViewGroupSorter negates each comparison and
                ' group headers come out in descending order, e.g. "Sales" before "Dev".
                SetGroups(0)
            Case gtLanguage.NoteForm.ListSortType_Subject
                lsvUser.Groups.Clear()
                ' Ascending sorts on the item text, which is the user name.
                lsvUser.Sorting = SortOrder.Ascending
                lsvUser.Sort()
            Case gtLanguage.NoteForm.ListSortType_CreateDate
                lsvUser.Groups.Clear()
                ' With no order set, rows stay in UserList order.
                lsvUser.Sorting = SortOrder.None
                lsvUser.Sort()
        End Select

        ' SendUsers is the pipe-joined IDX list written by btnSend_Click; "a|b" reselects the rows
        ' named "a" and "b".
        sSend = Split(NoteList(nIDX).SendUsers, "|")


        For i = 0 To lsvUser.Items.Count - 1
            Dim n2 As Integer

            For n2 = 0 To sSend.Length - 1
                If lsvUser.Items(i).Name = sSend(n2) Then
                    lsvUser.Items(i).Selected = True
                End If
            Next
        Next

        ' Focusing the list makes the preselected rows show as highlighted.
        lsvUser.Select()
    End Sub
    ''' <summary>
    ''' One table per list column, each mapping group text to its ListViewGroup; these are rebuilt
    ''' on every grouped fill, so they only match the rows currently listed.
    ''' </summary>
    Private groupTables As Hashtable()
    Private Class ListViewGroupSorter
        Implements IComparer
        Private order As SortOrder
        Public Sub New(ByVal theOrder As SortOrder)
            order = theOrder
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Groups are ordered by header text; any order other than Ascending reverses the
            ' comparison.
            Dim result As Integer = [String].Compare(DirectCast(x, ListViewGroup).Header, DirectCast(y, ListViewGroup).Header)
            If order = SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If
        End Function
    End Class
    Private Sub SetGroups(ByVal column As Integer)
        lsvUser.Groups.Clear()

        ' Every table is keyed on column 1, the group name, whichever column is passed.
        Dim groupTable As Hashtable = groupTables(column)
        Dim listViewGroups As ListViewGroup() = New ListViewGroup(groupTable.Count - 1) {}
        groupTable.Values.CopyTo(listViewGroups, 0)
        Array.Sort(listViewGroups, New ListViewGroupSorter(lsvUser.Sorting))

        lsvUser.Groups.AddRange(listViewGroups)
        Dim lvi As ListViewItem
        Dim groupText As String
        For Each lvi In lsvUser.Items
            groupText = lvi.SubItems(1).Text
            If column = 0 Then
                groupText = groupText
            End If
            ' The tables are built from these same rows, so each row's group text finds its group.
            lvi.Group = DirectCast(groupTable(groupText), ListViewGroup)
        Next
    End Sub

    Private Function CreateGroupsTable(ByVal column As Integer) As Hashtable
        Dim groupTable As New Hashtable()
        Dim lvi As ListViewItem
        Dim groupText As String
        For Each lvi In lsvUser.Items
            groupText = lvi.SubItems(1).Text
            If column = 0 Then
                groupText = groupText
            End If
            If Not groupTable.Contains(groupText) Then
                groupTable.Add(groupText, New ListViewGroup(groupText, HorizontalAlignment.Left))
            End If
        Next
        Return groupTable
    End Function

    Private Sub btnStateCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStateCheck.Click
        ' Connection attempts block, so they run off the UI thread to keep the form responsive.
        Dim th As New Threading.Thread(AddressOf StateCheckTH)

        th.Start()
    End Sub
    Private Sub StateCheckTH()
        Dim oSocket As Socket
        Dim i As Integer

        For i = 0 To UserList.Length - 1
            oSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Try
                If UserList(i).IP <> "" Then
                    If oSocket.Connected = False Then
                        ' A user counts as reachable when a TCP connection to port 7610 at their
                        ' IP succeeds; the attempts run one user at a time.
                        oSocket.Connect(UserList(i).IP, 7610)
                    End If

                    oSocket.Close()
                    ' Only the shared UserList is updated here; the rows change when
                    ' RefreshUserList runs on the UI thread.
                    UserList(i).State = 1
                Else
                    UserList(i).State = 0
                End If

            Catch ex As Exception
                ' Any failure to connect marks the user as disconnected.
                UserList(i).State = 0
            Finally
                oSocket.Close()
            End Try

        Next

        ' A dialog closed meanwhile has no window handle, and Invoke needs one.
        If IsHandleCreated Then Me.Invoke(New MethodInvoker(AddressOf RefreshUserList))
    End Sub

    Private Sub RefreshUserList()
        ' The refresh keeps the current group filter.
        UserListSet(cobViewGroup.Text)
    End Sub

    Private Sub btnAllSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllSelect.Click
        Dim i As Integer

        ' Focusing first makes the selection change visible.
        lsvUser.Focus()

        For i = 0 To lsvUser.Items.Count - 1
            lsvUser.Items(i).Selected = True
        Next
    End Sub

    Private Sub btnSelectClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectClear.Click
        Dim i As Integer

        lsvUser.Focus()

        For i = 0 To lsvUser.Items.Count - 1
            lsvUser.Items(i).Selected = False
        Next
    End Sub

    Private Sub btnSelectChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectChange.Click
        Dim i As Integer

        lsvUser.Focus()

        For i = 0 To lsvUser.Items.Count - 1
            If lsvUser.Items(i).Selected = True Then
                lsvUser.Items(i).Selected = False
            Else
                lsvUser.Items(i).Selected = True
            End If
        Next
    End Sub

    Private Sub btnUserEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserListSet(cobViewGroup.Text)
    End Sub

    Private Sub cobViewGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobViewGroup.SelectedIndexChanged
        UserListSet(cobViewGroup.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cobViewType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobViewType.SelectedIndexChanged
        UserListSet(cobViewGroup.Text)
    End Sub

    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        UserListSet(cobViewGroup.Text)
    End Sub

    ''' <summary>
    ''' Returns the UserList index of the first selected row, found by its IDX, or -1 when nothing
    ''' is selected or no user matches.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        Dim sName As String = ""
        Dim i As Integer
        Dim n As Integer

        For i = 0 To lsvUser.Items.Count - 1
            If lsvUser.Items(i).Selected Then
                sName = lsvUser.Items(i).Name
                Exit For
            End If
        Next

        If sName = "" Then Return -1

        For n = 0 To UserList.Length - 1
            If UserList(n).IDX = sName Then
                Return n
            End If
        Next

        Return -1
    End Function

    Private Sub btnSendMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMessage.Click
        If SelectNodeIndex() < 0 Then
            MsgBox(gtLanguage.Msgbox.NoteSendUserSelectError, MsgBoxStyle.Information)
        Else
            ' Only the first selected user is addressed, even when several rows are selected.
            DalnenixReceiveMessage(UserList(SelectNodeIndex()).IP, UserList(SelectNodeIndex()).Name, "")
        End If
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim buff As Byte() = New Byte(-1) {}
        Dim encoding As New System.Text.UTF8Encoding
        Dim j As Integer
        Dim n As Integer
        Dim sUser As String = ""
        Dim sNodeIDX As String = ""

        For i As Integer = 0 To lsvUser.Items.Count - 1
            If lsvUser.Items(i).Selected = True Then
                sNodeIDX = lsvUser.Items(i).Name

                ' Selected IDs are joined with "|"; selecting "a" then "b" gives "a|b".
                If sUser.Length > 0 Then sUser = sUser & "|"
                sUser = sUser & sNodeIDX

                For n = 0 To UserList.Length - 1
                    ' DoEvents lets the form repaint between blocking sends, so other clicks can
                    ' also run in the middle of this loop.
                    Application.DoEvents()
                    If UserList(n).IDX = sNodeIDX Then
                        ' Each user whose IDX matches gets the note's current XML, and j counts
                        ' the successful sends.
                        If DalnenixSendMessage(UserList(n).IP, DalnenixConfig.UserName, "[NOTE]", NoteToXML(nIDX).OuterXml) = True Then
                            j = j + 1
                        Else
                            MsgBox(UserList(n).Name & " [ " & UserList(n).IP & " ] " & vbCrLf & vbCrLf & gtLanguage.Msgbox.NoteSendError, MsgBoxStyle.Critical)
                        End If
                    End If
                Next

            End If
        Next

        ' The recipients are stored even when some sends failed, so the next time the form opens
        ' it reselects them.
        NoteList(nIDX).SendUsers = sUser
        ' The note is saved as <IDX>.dat under the program data folder.
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat", NoteToXML(nIDX))

        ' The language string is used as the format for the success count.
        MsgBox(Format(j, gtLanguage.Msgbox.NoteSend), MsgBoxStyle.Information)
    End Sub

End Class
