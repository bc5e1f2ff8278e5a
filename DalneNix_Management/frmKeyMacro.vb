''' <summary>
''' Lists KeyMacroList. Every change is written to KeyMacro.cnf and signalled to DalneNix5.exe.
''' </summary>
Public Class frmKeyMacro
    Public pForm As frmManagement
    ''' <summary>
    ''' Holds the KeyMacroList index chosen for deletion, or -1 when no row is selected.
    ''' </summary>
    Private SeleteIDX As Integer

    ''' <summary>
    ''' Maps the selected row back to its position in KeyMacroList by comparing the row's Name with
    ''' each entry's IDX. This keeps working after the view is re-sorted, because row order no
    ''' longer matches array order. It returns -1 when nothing is selected or no entry matches.
    ''' </summary>
    Private Function SelectNodeIndex() As Integer
        lsvKeyMacro.Focus()

        Dim gIDX As String = ""
        Dim mCount As Integer = -1
        For i As Integer = 0 To lsvKeyMacro.Items.Count - 1
            If lsvKeyMacro.Items(i).Selected Then
                gIDX = lsvKeyMacro.Items(i).Name
                Exit For
            End If
        Next

        If gIDX = "" Then
            Return -1
        End If

        ' If KeyMacroList is Nothing, reading Length throws. The catch leaves mCount at -1, so the
        ' function returns -1.
        Try
            For i As Integer = 0 To KeyMacroList.Length - 1
                If KeyMacroList(i).IDX = gIDX Then
                    mCount = i
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try

        If mCount > -1 Then
            Return mCount
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Hides the host form's search, group and sort controls, because this list uses none of them.
    ''' </summary>
    Public Sub setStart()

        pForm.txtSearch.Visible = False

        pForm.linGroup.Visible = False
        pForm.cobSortType.Visible = False
        pForm.linSortType.Visible = False

        setList()

        pForm.txtBottomMsg.Text = gtLanguage.ToolTip.KeyMangerManager

    End Sub

    ''' <summary>
    ''' Reloads KeyMacroList from file and rebuilds every row. Each row shows Key, with Macro as a
    ''' subitem.
    ''' </summary>
    Sub setList()
        KeyMacroFileRead()

        lsvKeyMacro.Items.Clear()

        Dim mCount As Integer = 0
        Dim mMacro As String = ""
        ' Sorting is turned off so that each new row stays at position mCount and the
        ' Items(mCount) lookups hit the row just added.
        lsvKeyMacro.Sorting = SortOrder.None

        Try
            For i As Integer = 0 To KeyMacroList.Length - 1

                lsvKeyMacro.Items.Add(KeyMacroList(i).Key)
                ' The row Name stores IDX. SelectNodeIndex depends on this to find the entry
                ' again.
                lsvKeyMacro.Items(mCount).Name = KeyMacroList(i).IDX

                lsvKeyMacro.Items(mCount).SubItems.Add(KeyMacroList(i).Macro)

                mCount = mCount + 1
            Next
        Catch ex As Exception

        End Try

        Me.Text = gtLanguage.ToolTip.KeyMangerManager & " [ " & KeyMacroList.Length & "개 ]"

    End Sub

    Public Sub setAdd()
        ' A value of -1 is passed here, where setEdit passes a real list index.
        frmKeyMacroEdit.kIDX = -1
        frmKeyMacroEdit.ShowDialog()

        setSave()
        setList()
    End Sub

    Public Sub setEdit()

        Dim mIdx As Integer = SelectNodeIndex()
        If mIdx > -1 Then
            frmKeyMacroEdit.kIDX = mIdx
            frmKeyMacroEdit.ShowDialog()

            setSave()
            setList()
        End If

    End Sub

    Public Sub setDelete()
        SeleteIDX = SelectNodeIndex()
        If SeleteIDX > -1 Then
            If MsgBox(" '" & KeyMacroList(SeleteIDX).Key & "' " & gtLanguage.Msgbox.DeleteConfirm, _
                        MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Shifts each later entry down one slot over the deleted one. For example, deleting
            ' index 0 of three entries moves entries 1 and 2 into slots 0 and 1.
            For i As Integer = SeleteIDX To KeyMacroList.Length - 2
                KeyMacroList(i) = KeyMacroList(i + 1)
            Next

            ' This drops the now-duplicated last slot. Three entries become two, and deleting the
            ' only entry leaves an empty array.
            ReDim Preserve KeyMacroList(KeyMacroList.Length - 2)

            setSave()

            setList()
        End If
    End Sub


    Private Sub lsvKeyMacro_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lsvKeyMacro.ColumnClick
        ' Saves and notifies before the view is re-sorted.
        setSave()
        setSortListView(lsvKeyMacro, e.Column)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub lsvKeyMacro_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvKeyMacro.DoubleClick
        setEdit()
    End Sub

    ''' <summary>
    ''' Writes the whole list, then sends message 50 to DalneNix5.exe to notify the running
    ''' application.
    ''' </summary>
    Public Sub setSave()
        FileXMLSave(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf", KeymacroToXML)
        ProcessSend("DalneNix5.exe", 50, "")

    End Sub


    Dim EditKeyMacro As Boolean = False

    Private Sub lsvKeyMacro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvKeyMacro.SelectedIndexChanged


    End Sub
End Class
