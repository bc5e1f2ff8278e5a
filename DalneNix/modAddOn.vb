' Creates and displays note windows of type frmAddOn backed by entries in the shared NoteList
' array. SetNewAddOn appends a new entry, fills it from DalnenixConfig defaults (optionally
' picking colours from auto colour lists), then builds and shows a form from that entry. AddOnShow
' builds a form for an existing entry, restoring its saved position, menu checks and tool icons.
' Both give the form its NoteList index through nIDX and call setAddOnFrom after setting
' properties and before Show. They share the globals NoteList, NoteAutoColorIndex, OSSet and
' NoteAutoHidden.
Option Explicit On
Imports RichTextBoxEx

Module modAddOn
#Region "AddOn Note Show"
    ''' <summary>
    ''' Plays the open sound if enabled, appends a note whose AddOn holds sAddOn, and opens a form
    ''' for it.
    ''' </summary>
    Public Sub SetNewAddOn(ByVal sAddOn As String)
        ' Starting as empty arrays keeps these defined even if the Try below fails before
        ' assigning them.
        Dim AutoBackColors() As Color = {}
        Dim AutoTextColors() As Color = {}
        Dim AutoSubjectColors() As Color = {}
        Dim NewForm As New frmAddOn

        ' Playing from position 0 restarts the sound on each new note.
        If DalnenixConfig.SoundEffect Then mciSendString("play SoundEffect_OPEN from 0", Nothing, 0, 0)


        'Add Note Item
        ReDim Preserve NoteList(NoteList.Length)

        ' ReDim Preserve grew NoteList by one, so the new entry is the last one. For example, 3
        ' existing notes give length 4 and nIDX 3. NoteList must not be Nothing, or reading Length
        ' would throw.
        Dim nIDX As Long = NoteList.Length - 1
        With NoteList(nIDX)

            ' The key is the current time to the millisecond followed by the index. For example,
            ' index 3 adds a trailing "3" after the timestamp digits.
            .IDX = Now.ToString("yyyyMMddHHmmssfff") & nIDX
        End With


        NoteList(nIDX).Level = DalnenixConfig.Level
        NoteList(nIDX).Group = DalnenixConfig.Group
        NoteList(nIDX).AddOn = sAddOn
        NoteList(nIDX).Subject = ""
        NoteList(nIDX).SubjectAlign = DalnenixConfig.SubjectAlign
        NoteList(nIDX).SubjectFont = DalnenixConfig.SubjectFont
        NoteList(nIDX).SubjectBarShow = DalnenixConfig.SubjectBarShow
        NoteList(nIDX).NoteICon = DalnenixConfig.NoteICon
        If DalnenixConfig.NoteAutoColor Then
            ' With auto colour on, this block picks auto colours only when both the back and text
            ' colour lists are non-empty; otherwise the configured colours are used.
            If DalnenixConfig.NoteAutoBackColors <> "" _
               And DalnenixConfig.NoteAutoTextColors <> "" Then
                Try
                    ' Any failure here, such as a parse error or a subject list shorter than the
                    ' back colour list, falls to the Catch and uses the configured colours.
                    AutoBackColors = getAutoColorSet(DalnenixConfig.NoteAutoBackColors)
                    AutoTextColors = getAutoColorSet(DalnenixConfig.NoteAutoTextColors)
                    AutoSubjectColors = getAutoColorSet(DalnenixConfig.NoteAutoSubjectColors)
                    Select Case DalnenixConfig.NoteAutoColorApplyType
                        ' Sequence mode advances the shared index before use and wraps past the
                        ' last back colour. With 3 colours, index 2 becomes 3, then resets to 0.
                        Case 0 'SEQUENCE
                            NoteAutoColorIndex += 1
                            If NoteAutoColorIndex > AutoBackColors.Length - 1 Then
                                NoteAutoColorIndex = 0
                            End If
                        Case 1 'RANDOM
                            Randomize()
                            ' Rnd is in [0,1), so the result is 0 to Length-1. For example, 4
                            ' colours and Rnd 0.9 give Int(3.6) = 3.
                            NoteAutoColorIndex = CInt(Int(AutoBackColors.Length * Rnd() + 0))
                    End Select
                    ' Back and subject colours share one index, so the subject list needs at least
                    ' as many entries as the back list.
                    NoteList(nIDX).Color = AutoBackColors(NoteAutoColorIndex)
                    NoteList(nIDX).SubjectColor = AutoSubjectColors(NoteAutoColorIndex)
                Catch ex As Exception
                    NoteList(nIDX).Color = DalnenixConfig.Color
                    NoteList(nIDX).SubjectColor = DalnenixConfig.SubjectColor
                End Try
            Else
                NoteList(nIDX).Color = DalnenixConfig.Color
                NoteList(nIDX).SubjectColor = DalnenixConfig.SubjectColor
            End If
        Else
            NoteList(nIDX).Color = DalnenixConfig.Color
            NoteList(nIDX).SubjectColor = DalnenixConfig.SubjectColor
        End If

        NoteList(nIDX).AutoHidden = DalnenixConfig.NoteAutoHidden
        NoteList(nIDX).Opacity = DalnenixConfig.Opacity
        NoteList(nIDX).Point.Width = DalnenixConfig.Point.Width
        NoteList(nIDX).Point.Height = DalnenixConfig.Point.Height
        NoteList(nIDX).TopMovePoint = -1
        NoteList(nIDX).LeftMovePoint = -1
        NoteList(nIDX).TopMost = DalnenixConfig.TopMost
        NoteList(nIDX).BottomMost = DalnenixConfig.BottomMost
        NoteList(nIDX).TaskBarShow = DalnenixConfig.TaskBarShow

        NoteList(nIDX).SubjectBarShow = DalnenixConfig.SubjectBarShow
        NoteList(nIDX).WordWrap = DalnenixConfig.WordWrap
        NoteList(nIDX).ScrollBarShow = DalnenixConfig.NoteScrollBarShow
        NoteList(nIDX).TextFromSubject = DalnenixConfig.TextFromSubject
        NoteList(nIDX).CreateUser = DalnenixConfig.UserName
        NoteList(nIDX).CreateDate = Now
        NoteList(nIDX).UpdateDate = Now
        ' CInt("1") stores the state value 1.
        NoteList(nIDX).State = CInt("1")

        ' The form keeps its NoteList index so it can refer back to this entry.
        NewForm.nIDX = nIDX
        NewForm.Text = NoteList(nIDX).Subject
        NewForm.labSubject.Text = NoteList(nIDX).Subject
        NewForm.labSubject.TextAlign = CType(NoteList(nIDX).SubjectAlign, ContentAlignment)
        Try
            ' The font is size 12 in World units. If the stored font name cannot build a font, the
            ' error is ignored and the label keeps its default font.
            NewForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, CType(0, Byte), False)
        Catch ex As Exception
        End Try

        NewForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
        NewForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
        NewForm.BackColor = NoteList(nIDX).Color
        NewForm.TransparencyKey = NoteList(nIDX).Color
        ' The TransparencyKey set above is always replaced in this block. When OSSet is false,
        ' opacity is forced to 1 and no key is used. BackTransparency is read as the new entry
        ' holds it, since this method does not assign it.
        If OSSet Then
            NewForm.OpacityEx = NoteList(nIDX).Opacity
            If NoteList(nIDX).BackTransparency Then
                NewForm.TransparencyKey = NewForm.BackColor
            Else
                NewForm.TransparencyKey = Nothing
            End If
        Else
            NewForm.OpacityEx = 1
            NewForm.TransparencyKey = Nothing
        End If

        NewForm.ShowInTaskbar = NoteList(nIDX).TaskBarShow

        NewForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow

        NewForm.FormShadow = DalnenixConfig.NoteShadow

        If DalnenixConfig.NoteToolsIconShow Then
            NewForm.picLock.Visible = True
            NewForm.picClose.Visible = True
            NewForm.picTop.Visible = True
        Else
            NewForm.picLock.Visible = False
            NewForm.picClose.Visible = False
            NewForm.picTop.Visible = False
        End If

        ' The start position comes from config, and no Location is set here, unlike AddOnShow.
        NewForm.StartPosition = CType(DalnenixConfig.NoteStartPosition, FormStartPosition)

        NewForm.Width = NoteList(nIDX).Point.Width
        NewForm.Height = NoteList(nIDX).Point.Height


        NewForm.TopMost = NoteList(nIDX).TopMost
        NewForm.BottomMost = NoteList(nIDX).BottomMost

        ' Runs after every property is set and before Show.
        setAddOnFrom(nIDX, NewForm)

        NewForm.Show()

    End Sub

    ''' <summary>
    ''' Opens a form for the existing entry nIDX using its stored values and position. It may
    ''' rewrite SubjectAlign and set the shared NoteAutoHidden flag.
    ''' </summary>
    Public Sub AddOnShow(ByVal nIDX As Long)
        ' Lets pending window messages run before the new form is built.
        System.Windows.Forms.Application.DoEvents()

        Dim NewForm As New frmAddOn
        ' Zero is not a ContentAlignment member, so it is replaced with 16 (MiddleLeft) and saved
        ' back to the entry.
        If NoteList(nIDX).SubjectAlign = 0 Then
            NoteList(nIDX).SubjectAlign = 16
        End If

        NewForm.nIDX = nIDX
        NewForm.Text = NoteList(nIDX).Subject
        NewForm.labSubject.Text = NewForm.Text
        NewForm.labSubject.TextAlign = CType(NoteList(nIDX).SubjectAlign, ContentAlignment)
        Try
            NewForm.labSubject.Font = New Font(NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, CType(0, Byte))
        Catch ex As Exception
        End Try

        NewForm.labSubject.ForeColor = NoteList(nIDX).SubjectColor
        NewForm.panSubject.Visible = NoteList(nIDX).SubjectBarShow
        NewForm.BackColor = NoteList(nIDX).Color
        NewForm.TransparencyKey = NoteList(nIDX).Color
        If OSSet Then
            NewForm.OpacityEx = NoteList(nIDX).Opacity
            If NoteList(nIDX).BackTransparency Then
                NewForm.TransparencyKey = NewForm.BackColor
            Else
                NewForm.TransparencyKey = Nothing
            End If
        Else
            NewForm.OpacityEx = 1
            NewForm.TransparencyKey = Nothing
        End If

        NewForm.FormShadow = DalnenixConfig.NoteShadow
        NewForm.TopMost = NoteList(nIDX).TopMost
        NewForm.BottomMost = NoteList(nIDX).BottomMost
        NewForm.ShowInTaskbar = NoteList(nIDX).TaskBarShow

        NewForm.Width = NoteList(nIDX).Point.Width
        NewForm.Height = NoteList(nIDX).Point.Height
        NewForm.mnuTopmost.Checked = NoteList(nIDX).TopMost
        ' When config hides the bottom-most menu, it is also unchecked, so the picTop choice below
        ' ignores the entry's BottomMost value.
        If DalnenixConfig.BottomMostShow Then
            NewForm.mnuBottomMost.Visible = True
            NewForm.mnuBottomMost.Checked = NoteList(nIDX).BottomMost
        Else
            NewForm.mnuBottomMost.Visible = False
            NewForm.mnuBottomMost.Checked = False
        End If
        NewForm.mnuNoteLock.Checked = NoteList(nIDX).NoteLock

        ' Top-most takes precedence when both menu items are checked.
        If NewForm.mnuTopmost.Checked Then
            NewForm.picTop.Image = My.Resources.sTopMost
        ElseIf NewForm.mnuBottomMost.Checked Then
            NewForm.picTop.Image = My.Resources.sBottomMost
        Else
            NewForm.picTop.Image = My.Resources.sUnMost
        End If

        If NewForm.mnuNoteLock.Checked Then
            NewForm.picLock.Image = My.Resources.sLockIn
        Else
            NewForm.picLock.Image = My.Resources.sLockOut
        End If

        If DalnenixConfig.NoteToolsIconShow Then
            NewForm.picLock.Visible = True
            NewForm.picClose.Visible = True
            NewForm.picTop.Visible = True
        Else
            NewForm.picLock.Visible = False
            NewForm.picClose.Visible = False
            NewForm.picTop.Visible = False
        End If

        ' Only ever sets the shared flag to True here; this method never clears it.
        If NoteList(nIDX).AutoHidden Then NoteAutoHidden = True

        ' The schedule icon shows only when NoteScheduleLink reports a link for this note's IDX
        ' key.
        If NoteScheduleLink(NoteList(nIDX).IDX) Then
            NewForm.picSchedule.Visible = True
        Else
            NewForm.picSchedule.Visible = False
        End If

        ' Manual placement makes the form use the saved Left/Top below instead of a system-chosen
        ' position.
        NewForm.StartPosition = FormStartPosition.Manual

        NewForm.Location = New Point(CInt(NoteList(nIDX).Point.Left), CInt(NoteList(nIDX).Point.Top))

        setAddOnFrom(nIDX, NewForm)
        NewForm.Show()

        ' Returns focus to frmStart after the note appears.
        frmStart.Focus()


    End Sub


    Public Sub setAddOnFrom(ByVal nIDX As Long, ByVal sAddOnForm As frmAddOn)
        Dim AddOn As Object = Nothing
    End Sub

#End Region
End Module
