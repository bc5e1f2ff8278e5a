' Keeps the program's notes in the shared NoteList array and moves each note between that array,
' its XML .dat file in the program data folder, and the frmNote window that shows it. NoteReads
' loads every file through XMLToNote into the array. NoteShow and ShowNoteList rebuild windows
' from the saved file, and SaveNoteFile writes NoteToXML output back under the note's IDX.
' SetNewNote and ReceiveNote each append one slot and open a window for it. NoteDelete marks a
' slot as deleted and removes its files but keeps the slot, because windows and callers refer to a
' note by its array position.
Imports System.IO
Imports System.Text
Imports System.Xml
Module modNote
    ''' <summary>
    ''' Starts empty and grows one slot at a time at the end. A note's position here is the nIDX
    ''' that forms, NoteDelete, NoteShow and the save routines receive. Within this module only
    ''' NoteReads rebuilds the array. Deleted notes keep their slot, with State set to Delete.
    ''' </summary>
    Public NoteList As NoteType() = New NoteType() {}
    ''' <summary>
    ''' Values kept in NoteType.State, which is a plain Integer. Values above zero mean a window may
    ''' exist, because NoteDelete closes windows only then. ShowNoteList and setNoteListMenu skip
    ''' Delete.
    ''' </summary>
    Enum NoteState
        Delete = -1
        Close = 0
        Normal = 1
        Min = 2
        ICon = 3
    End Enum
    ''' <summary>
    ''' Holds one note's stored settings plus references to its live windows. NoteToXML writes every
    ''' field except BorderStyle and the three underscore-prefixed form fields, and XMLToNote reads
    ''' the same set back.
    ''' </summary>
    Structure NoteType
        ''' <summary>
        ''' The note's key, and also the base name of its .dat file, its attachment files .fl1 to
        ''' .fl5 and its data folder under ProgramDataPath.
        ''' </summary>
        Dim IDX As String
        Dim Group As String
        Dim Level As Integer
        Dim Color As System.Drawing.Color '노트색
        Dim BackImage As String
        Dim BackImageLayout As Integer
        Dim BorderStyle As Integer
        ''' <summary>
        ''' Window position and size. Left and Top become the form Location in ReceiveNote and
        ''' NoteShow, and Width and Height its size.
        ''' </summary>
        Dim Point As NotePoint
        Dim TopMovePoint As Integer
        Dim LeftMovePoint As Integer
        Dim Opacity As Double
        Dim BackTransparency As Boolean
        Dim AddOn As String
        Dim AddOnConfig As String
        Dim AddOnString As String
        Dim Subject As String
        Dim SubjectAlign As Integer
        Dim SubjectFont As String
        Dim SubjectColor As System.Drawing.Color
        Dim NoteICon As String
        ''' <summary>
        ''' The note body as RTF text. It is assigned to the editor's Rtf property, and
        ''' getNoteInformation parses it to count characters.
        ''' </summary>
        Dim Text As String
        Dim Password As String
        ''' <summary>
        ''' Five fixed attachment slots. A slot counts as used when its Name is not empty, and slot
        ''' n is stored on disk as IDX plus .fln.
        ''' </summary>
        Dim File1 As NoteFile
        Dim File2 As NoteFile
        Dim File3 As NoteFile
        Dim File4 As NoteFile
        Dim File5 As NoteFile
        Dim ImeMode As Integer
        Dim NoteReadOnly As Boolean
        Dim AutoHidden As Boolean
        Dim NoteLock As Boolean
        Dim WordWrap As Boolean
        Dim TopMost As Boolean
        Dim BottomMost As Boolean
        Dim TaskBarShow As Boolean
        Dim SubjectBarShow As Boolean
        Dim ScrollBarShow As Boolean
        Dim ShortcutKey As Boolean
        Dim NoteShowSK As ShortcutKeyType
        Dim TextFromSubject As Boolean
        Dim SendUsers As String
        ''' <summary>
        ''' Holds a NoteState value. XMLToNote fills it from text by implicit conversion, and
        ''' SetNewNote assigns it from the string "1".
        ''' </summary>
        Dim State As Integer
        Dim ScreenPoing As String
        '01.0305#0000
        Dim CreateUser As String
        Dim CreateDate As Date
        Dim UpdateDate As Date
        ''' <summary>
        ''' These references exist only at run time. XMLToNote leaves them as Nothing, so replacing
        ''' a slot with a freshly read copy drops them.
        ''' </summary>
        Dim _Form As Form
        Dim _NoteForm As frmNote
        Dim _AddOnForm As frmAddOn

    End Structure
    ''' <summary>
    ''' Linear search by key. It returns the first matching position, so with duplicate keys the
    ''' earlier slot wins, and it returns -1 when nothing matches. Deleted slots are still searched
    ''' because they keep their IDX.
    ''' </summary>
    Public Function getNoteIndex(ByVal IDX As String) As Integer
        For i As Integer = 0 To NoteList.Length - 1
            If NoteList(i).IDX = IDX Then Return i
        Next
        Return -1
    End Function
    Structure NotePoint
        Dim Top As Integer
        Dim Left As Integer
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    Structure NoteFile
        Dim Name As String
        Dim Size As Integer
        Dim Path As String
        Dim UploadDate As Date
    End Structure
    ''' <summary>
    ''' Builds a multi-line summary of one note, taking nIDX as the array position rather than the
    ''' key. The order is header fields, then one line per linked alarm, then one line per used
    ''' attachment slot, then creator and dates.
    ''' </summary>
    Public Function getNoteInformation(ByVal nIDX As Long) As String
        ' A hidden RichTextBox converts the stored RTF to plain text, so Text Count counts visible
        ' characters rather than RTF markup. Setting Rtf to text that is not valid RTF throws, and
        ' nothing in this method catches that.
        Dim rText As New RichTextBox
        rText.Rtf = NoteList(nIDX).Text
        Dim sStr As String = ""
        Dim sCount As Integer = 0

        ' Alarms are matched by comparing each schedule's NoteIDX with this note's key. They are
        ' numbered from 1 in list order, so two linked schedules produce "Alram 1" and "Alram 2".
        For i As Integer = 0 To ScheduleList.Length - 1
            If ScheduleList(i).NoteIDX = NoteList(nIDX).IDX Then
                sCount += 1
                sStr += "Alram " & sCount & ": " & ScheduleList(i).Subject & vbCrLf
            End If
        Next
        Dim iStr As String = ""
        Dim fcount As Integer = 0
        ' Attachment lines are numbered by used slots only. If File1 and File3 have names, they
        ' appear as File 1 and File 2. These lines are appended to the same text as the alarms,
        ' after them.
        If Not NoteList(nIDX).File1.Name = "" Then
            fcount += 1
            sStr += "File " & fcount & ": " & NoteList(nIDX).File1.Name & vbCrLf
        End If
        If Not NoteList(nIDX).File2.Name = "" Then
            fcount += 1
            sStr += "File " & fcount & ": " & NoteList(nIDX).File2.Name & vbCrLf
        End If
        If Not NoteList(nIDX).File3.Name = "" Then
            fcount += 1
            sStr += "File " & fcount & ": " & NoteList(nIDX).File3.Name & vbCrLf
        End If
        If Not NoteList(nIDX).File4.Name = "" Then
            fcount += 1
            sStr += "File " & fcount & ": " & NoteList(nIDX).File4.Name & vbCrLf
        End If
        If Not NoteList(nIDX).File5.Name = "" Then
            fcount += 1
            sStr += "File " & fcount & ": " & NoteList(nIDX).File5.Name & vbCrLf
        End If

        Dim aStr As String = ""
        ' Maps State to a localized stage label. Delete, or any value not listed, matches no case
        ' and leaves the label empty.
        Select Case NoteList(nIDX).State
            Case modNote.NoteState.Close
                aStr = gtLanguage.NoteForm.NoteStage_Close
            Case modNote.NoteState.Normal
                aStr = gtLanguage.NoteForm.NoteStage_Open
            Case modNote.NoteState.Min
                aStr = gtLanguage.NoteForm.NoteStage_Bar
            Case modNote.NoteState.ICon
                aStr = gtLanguage.NoteForm.NoteStage_ICon
        End Select
        ' Header lines come first, each ending in vbCrLf, followed by the alarm and attachment
        ' lines and then the creator and dates.
        Dim str As String = ""
        str &= "Subject: " & NoteList(nIDX).Subject & vbCrLf
        str &= "Key: " & NoteList(nIDX).IDX & vbCrLf
        str &= "Level: " & NoteList(nIDX).Level & vbCrLf
        str &= "Group: " & modGroup.getGroupName(NoteList(nIDX).Group) & vbCrLf
        str &= "Size: " & NoteList(nIDX).Point.Width & " x " & NoteList(nIDX).Point.Height & vbCrLf
        str &= "Text Count: " & rText.Text.Length & vbCrLf
        ' Serializes the note twice. The first figure is the byte length after
        ' CompressionStringToByte and the second is the character count of the uncompressed XML,
        ' both formatted by SizeCapacity. Both reflect the note as it is held in memory, not the
        ' file on disk.
        str &= "File Size: " & modFunction.SizeCapacity(modFunction.CompressionStringToByte(modNote.NoteToXML(nIDX).OuterXml).Length) & " / " & modFunction.SizeCapacity(modNote.NoteToXML(nIDX).OuterXml.Length) & vbCrLf
        str &= "Stage: " & aStr & vbCrLf

        str &= sStr
        str &= iStr
        str &= "Create User: " & NoteList(nIDX).CreateUser & vbCrLf
        str &= "Create Date: " & NoteList(nIDX).CreateDate & vbCrLf
        str &= "Update Date: " & NoteList(nIDX).UpdateDate & vbCrLf

        rText = Nothing
        Return str

    End Function
    'Note 생성

    Public Sub SetNewNote(Optional ByVal sGroup As String = "")
        ' Creates a note from the DalnenixConfig defaults, appends it to NoteList and opens an
        ' editor window for it. sGroup overrides the default group when it is not empty. The three
        ' colour arrays stay empty unless the auto-colour lists are parsed, and that lets the text
        ' colour fall back further down.
        Dim noteBackColors As Color() = New Color() {}
        Dim noteTextColors As Color() = New Color() {}
        Dim noteSubjectColors As Color() = New Color() {}
        Dim NoteForm As New frmNote
        ' Plays the open sound through an MCI command string. The return value and reply buffer
        ' are ignored, so a sound that fails to play does not stop note creation.
        If DalnenixConfig.SoundEffect Then
            Dim s As String = "play SoundEffect_OPEN from 0"
            Dim war As String = Nothing
            mciSendString(s, war, 0, 0)
        End If
        ' ReDim Preserve with the old Length as the new upper bound adds exactly one slot. An
        ' array of 3 elements (bounds 0 to 2) becomes bounds 0 to 3, and noteIndex is then 3.
        ReDim Preserve modNote.NoteList(modNote.NoteList.Length)
        Dim noteIndex As Long = modNote.NoteList.Length - 1
        ' getIDX with the CN prefix supplies the key, which later also names the note's files.
        modNote.NoteList(noteIndex).IDX = modFunction.getIDX("CN")
        modNote.NoteList(noteIndex).Level = DalnenixConfig.Level
        If sGroup = "" Then
            modNote.NoteList(noteIndex).Group = DalnenixConfig.Group
        Else
            modNote.NoteList(noteIndex).Group = sGroup
        End If
        '노트 주제
        If DalnenixConfig.TextFromSubject Then
            ' With TextFromSubject on, the subject starts empty. Otherwise it is the configured
            ' subject template passed through SubjectMataString.
            modNote.NoteList(noteIndex).Subject = ""
        Else
            modNote.NoteList(noteIndex).Subject = SubjectMataString(DalnenixConfig.Subject)
        End If
        modNote.NoteList(noteIndex).SubjectAlign = DalnenixConfig.SubjectAlign
        modNote.NoteList(noteIndex).SubjectFont = DalnenixConfig.SubjectFont
        modNote.NoteList(noteIndex).SubjectBarShow = DalnenixConfig.SubjectBarShow
        modNote.NoteList(noteIndex).NoteICon = DalnenixConfig.NoteICon
        '노트색
        If DalnenixConfig.NoteAutoColor Then
            ' Auto colour needs both back and text lists. If either is empty, the configured
            ' colours are used.
            If DalnenixConfig.NoteAutoBackColors <> "" And DalnenixConfig.NoteAutoTextColors <> "" Then

                ' Any failure inside this block falls back to the configured back and subject
                ' colours together. One example is a subject colour list shorter than the chosen
                ' index.
                Try

                    noteBackColors = getAutoColorSet(DalnenixConfig.NoteAutoBackColors)
                    noteTextColors = getAutoColorSet(DalnenixConfig.NoteAutoTextColors)
                    noteSubjectColors = getAutoColorSet(DalnenixConfig.NoteAutoSubjectColors)
                    ' Type 0 steps through the back colours in turn: with 3 colours the shared
                    ' NoteAutoColorIndex goes 0, 1, 2 and then wraps from 3 to 0. Type 1 picks
                    ' Int(Length * Rnd()), which is 0 to Length - 1 because Rnd is below 1. Any
                    ' other type keeps the previous index.
                    Select Case DalnenixConfig.NoteAutoColorApplyType
                        Case 0
                            NoteAutoColorIndex += 1
                            If NoteAutoColorIndex > noteBackColors.Length - 1 Then NoteAutoColorIndex = 0
                        Case 1
                            Randomize()
                            NoteAutoColorIndex = CInt(Int(noteBackColors.Length * Rnd() + 0))
                    End Select
                    ' The same index picks the back colour, the subject colour and, further down,
                    ' the text colour. Entries at one position across the three lists therefore
                    ' form one colour scheme.
                    modNote.NoteList(noteIndex).Color = noteBackColors(NoteAutoColorIndex)
                    modNote.NoteList(noteIndex).SubjectColor = noteSubjectColors(NoteAutoColorIndex)
                Catch ex As Exception
                    modNote.NoteList(noteIndex).Color = DalnenixConfig.Color
                    modNote.NoteList(noteIndex).SubjectColor = DalnenixConfig.SubjectColor
                End Try
            Else
                modNote.NoteList(noteIndex).Color = DalnenixConfig.Color
                modNote.NoteList(noteIndex).SubjectColor = DalnenixConfig.SubjectColor
            End If
        Else
            modNote.NoteList(noteIndex).Color = DalnenixConfig.Color
            modNote.NoteList(noteIndex).SubjectColor = DalnenixConfig.SubjectColor
        End If

        ' Window flags and size are copied from DalnenixConfig. BackTransparency, Password,
        ' NoteReadOnly and NoteLock are never set here and keep their default values in the new
        ' slot.
        modNote.NoteList(noteIndex).AutoHidden = DalnenixConfig.NoteAutoHidden
        modNote.NoteList(noteIndex).Opacity = DalnenixConfig.Opacity
        modNote.NoteList(noteIndex).Point.Width = DalnenixConfig.Point.Width
        modNote.NoteList(noteIndex).Point.Height = DalnenixConfig.Point.Height
        ' New notes start with -1 in both move points, whereas received notes copy the sender's
        ' values.
        modNote.NoteList(noteIndex).TopMovePoint = -1
        modNote.NoteList(noteIndex).LeftMovePoint = -1
        modNote.NoteList(noteIndex).TopMost = DalnenixConfig.TopMost
        modNote.NoteList(noteIndex).BottomMost = DalnenixConfig.BottomMost
        modNote.NoteList(noteIndex).TaskBarShow = DalnenixConfig.TaskBarShow
        modNote.NoteList(noteIndex).SubjectBarShow = DalnenixConfig.SubjectBarShow
        modNote.NoteList(noteIndex).WordWrap = DalnenixConfig.WordWrap
        modNote.NoteList(noteIndex).ScrollBarShow = DalnenixConfig.NoteScrollBarShow
        '01.0424#0847
        modNote.NoteList(noteIndex).TextFromSubject = DalnenixConfig.TextFromSubject
        modNote.NoteList(noteIndex).CreateUser = DalnenixConfig.UserName
        modNote.NoteList(noteIndex).CreateDate = Now
        modNote.NoteList(noteIndex).UpdateDate = Now
        '01.0123#1150
        modNote.NoteList(noteIndex).State = "1"
        ' The form identifies its note only by this position, so the slot must stay where it is
        ' while the window exists.
        NoteForm.nIDX = noteIndex
        NoteForm.Text = modNote.NoteList(noteIndex).Subject
        NoteForm.labSubject.Text = modNote.NoteList(noteIndex).Subject
        NoteForm.labSubject.TextAlign = modNote.NoteList(noteIndex).SubjectAlign
        Try
            ' The subject font is 12 World units. If the Font cannot be built, the exception is
            ' swallowed and the label keeps its current font.
            NoteForm.labSubject.Font = New Font(modNote.NoteList(noteIndex).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, CType(0, Byte), False)
        Catch ex As Exception
        End Try
        NoteForm.labSubject.ForeColor = modNote.NoteList(noteIndex).SubjectColor
        NoteForm.panSubject.Visible = modNote.NoteList(noteIndex).SubjectBarShow
        NoteForm.BackColor = modNote.NoteList(noteIndex).Color
        NoteForm.txtText.useBackgroundImage = DalnenixConfig.UseBackgroundImage
        If DalnenixConfig.UseBackgroundImage Then
            NoteForm.txtText.BackColor = Color.Transparent
        Else
            NoteForm.txtText.BackColor = modNote.NoteList(noteIndex).Color
        End If
        ' OSSet gates opacity and colour-key transparency. When it is False, the window is forced
        ' opaque with no key and the icon is hidden. A new note never sets BackTransparency, so
        ' here the key ends up cleared in both branches.
        If OSSet Then
            NoteForm.OpacityEx = modNote.NoteList(noteIndex).Opacity
            If modNote.NoteList(noteIndex).BackTransparency Then
                NoteForm.TransparencyKey = NoteForm.BackColor
            Else
                NoteForm.TransparencyKey = Nothing
            End If
        Else

            NoteForm.OpacityEx = 1
            NoteForm.TransparencyKey = Nothing
            NoteForm.picNoteICon.Image = Nothing
            NoteForm.picNoteICon.Visible = False
        End If

        NoteForm.ShowInTaskbar = modNote.NoteList(noteIndex).TaskBarShow
        NoteForm.panSubject.Visible = modNote.NoteList(noteIndex).SubjectBarShow
        NoteForm.txtText.WordWrap = modNote.NoteList(noteIndex).WordWrap
        If modNote.NoteList(noteIndex).ScrollBarShow Then
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
        Else
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
        End If
        Try
            ' The text font size is the configured TextSize plus 3, in World units. SelectionFont
            ' is set as well, so the first characters typed into the empty editor use this font.
            NoteForm.txtText.Font = New Font(DalnenixConfig.TextFont, CType(DalnenixConfig.TextSize + 3, Single), FontStyle.Regular, GraphicsUnit.World, CType(0, Byte), False)
            NoteForm.txtText.SelectionFont = NoteForm.txtText.Font
        Catch ex As Exception
        End Try

        ' If the text colour list is empty or shorter than the index, indexing throws and the
        ' configured text colour is used. This also covers the case where the lists were never
        ' parsed because the back or text setting was empty.
        If DalnenixConfig.NoteAutoColor Then
            Try
                NoteForm.txtText.SelectionColor = noteTextColors(NoteAutoColorIndex)
            Catch ex As Exception
                NoteForm.txtText.SelectionColor = DalnenixConfig.TextColor
            End Try

        Else
            NoteForm.txtText.SelectionColor = DalnenixConfig.TextColor
        End If

        NoteForm.mnuTopMost.Checked = modNote.NoteList(noteIndex).TopMost
        ' BottomMostShow decides whether either bottom-most menu item is visible. When they are
        ' hidden, the primary item is unchecked, so the mirrored item and the picTop image ignore
        ' the note's BottomMost.
        If DalnenixConfig.BottomMostShow Then
            NoteForm.mnuBottomMost.Visible = True
            NoteForm.mnuBottomMost2.Visible = True
            NoteForm.mnuBottomMost.Checked = modNote.NoteList(noteIndex).BottomMost
        Else
            NoteForm.mnuBottomMost.Visible = False
            NoteForm.mnuBottomMost2.Visible = False
            NoteForm.mnuBottomMost.Checked = False
        End If
        NoteForm.mnuReadOnly.Checked = modNote.NoteList(noteIndex).NoteReadOnly
        NoteForm.mnuNoteLock.Checked = modNote.NoteList(noteIndex).NoteLock
        ' Each 2-suffixed menu item mirrors its primary item, so both menus show the same check
        ' state.
        NoteForm.mnuTopmost2.Checked = NoteForm.mnuTopMost.Checked
        NoteForm.mnuBottomMost2.Checked = NoteForm.mnuBottomMost.Checked
        NoteForm.mnuReadOnly2.Checked = NoteForm.mnuReadOnly.Checked
        NoteForm.mnuNoteLock2.Checked = NoteForm.mnuNoteLock.Checked
        ' When both flags are checked, TopMost takes precedence over BottomMost for the toolbar
        ' image.
        If NoteForm.mnuTopMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sTopMost
        ElseIf NoteForm.mnuBottomMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sBottomMost
        Else
            NoteForm.picTop.Image = My.Resources.sUnMost
        End If
        If NoteForm.mnuNoteLock.Checked Then
            NoteForm.picLock.Image = My.Resources.sLockIn
        Else
            NoteForm.picLock.Image = My.Resources.sLockOut
        End If
        ' This runs after the OSSet block, so a non-empty icon is shown even when that block hid
        ' the picture box.
        If Not modNote.NoteList(noteIndex).NoteICon = "" Then
            NoteForm.picNoteICon.Image = CType(Text2Bitmap(modNote.NoteList(noteIndex).NoteICon), System.Drawing.Image)
            NoteForm.picNoteICon.Visible = True
        Else
            NoteForm.picNoteICon.Visible = False
        End If
        ' NoteToolsIconShow toggles the lock, close and top pictures as one group.
        If DalnenixConfig.NoteToolsIconShow Then
            NoteForm.picLock.Visible = True
            NoteForm.picClose.Visible = True
            NoteForm.picTop.Visible = True
        Else
            NoteForm.picLock.Visible = False
            NoteForm.picClose.Visible = False
            NoteForm.picTop.Visible = False
        End If
        '01.0125#0431
        If modSchedule.NoteScheduleLink(modNote.NoteList(noteIndex).IDX) Then
            NoteForm.picSchedule.Visible = True
        Else
            NoteForm.picSchedule.Visible = False
        End If
        NoteForm.FormShadow = DalnenixConfig.NoteShadow
        ' In VB, Nothing and an empty string compare equal, so an unset Password counts as no
        ' password.
        If Not modNote.NoteList(noteIndex).Password = "" Then
            NoteForm.picPassLock.Visible = True
        Else
            NoteForm.picPassLock.Visible = False
        End If
        ' The configured integer is cast to FormStartPosition. It only takes effect because it is
        ' set before Show.
        NoteForm.StartPosition = CType(DalnenixConfig.NoteStartPosition, System.Windows.Forms.FormStartPosition)
        NoteForm.Width = modNote.NoteList(noteIndex).Point.Width
        NoteForm.Height = modNote.NoteList(noteIndex).Point.Height
        modLanguage.setNoteLanguageMapeing(NoteForm)
        ' After Show, TopMost is set to True and then to the note's own value, which raises the
        ' new window above others once before the saved setting applies. The editor is then put
        ' into edit mode and focused, so typing goes straight into the note.
        NoteForm.Show()
        NoteForm.TopMost = True
        NoteForm.TopMost = modNote.NoteList(noteIndex).TopMost
        NoteForm.BottomMost = modNote.NoteList(noteIndex).BottomMost
        NoteForm.Focus()
        NoteForm.setNoteEditMode()
        NoteForm.picEdit.Visible = True
        NoteForm.txtText.Focus()
    End Sub
    '받은 노트 Note구조체 변환
    Public Sub ReceiveNote(ByVal rNote As modNote.NoteType)
        ' Appends an incoming note as a new open slot under a time-based key and opens its window.
        ' Only the fields listed below are copied. Password, attachments, add-on data, BottomMost,
        ' read-only and lock stay at their defaults, so the received copy has no password and no
        ' files.
        If DalnenixConfig.SoundEffect Then
            Dim s As String = "play SoundEffect_RECV from 0"
            Dim war As String = Nothing
            mciSendString(s, war, 0, 0)
        End If
        Application.DoEvents()
        ' This grows NoteList by one slot in the same way as SetNewNote, and noteIndex is the new
        ' last position.
        ReDim Preserve modNote.NoteList(modNote.NoteList.Length)
        Dim noteIndex As Long = modNote.NoteList.Length - 1
        '01.0411#1154
        With modNote.NoteList(noteIndex)
            ' The key joins the zero-padded date and time with the slot index, which separates
            ' notes received at the same millisecond.
            .IDX = Now.ToString("yyyyMMddHHmmssfff") & noteIndex
        End With

        modNote.NoteList(noteIndex).Level = rNote.Level
        modNote.NoteList(noteIndex).Group = rNote.Group
        ' The subject is prefixed with the sender's CreateUser followed by a Korean "received
        ' from" marker. An empty CreateUser leaves just the marker and the subject.
        modNote.NoteList(noteIndex).Subject = "" & rNote.CreateUser & "에게 받음: " & rNote.Subject
        modNote.NoteList(noteIndex).SubjectAlign = rNote.SubjectAlign
        modNote.NoteList(noteIndex).SubjectFont = rNote.SubjectFont
        modNote.NoteList(noteIndex).SubjectColor = rNote.SubjectColor
        modNote.NoteList(noteIndex).SubjectBarShow = rNote.SubjectBarShow
        modNote.NoteList(noteIndex).NoteICon = rNote.NoteICon
        modNote.NoteList(noteIndex).Text = rNote.Text
        modNote.NoteList(noteIndex).Color = rNote.Color
        modNote.NoteList(noteIndex).Opacity = rNote.Opacity
        modNote.NoteList(noteIndex).AutoHidden = rNote.AutoHidden
        modNote.NoteList(noteIndex).BackTransparency = rNote.BackTransparency
        modNote.NoteList(noteIndex).Point.Width = rNote.Point.Width
        modNote.NoteList(noteIndex).Point.Height = rNote.Point.Height
        modNote.NoteList(noteIndex).TopMovePoint = rNote.TopMovePoint
        modNote.NoteList(noteIndex).LeftMovePoint = rNote.LeftMovePoint
        modNote.NoteList(noteIndex).TopMost = rNote.TopMost
        modNote.NoteList(noteIndex).TaskBarShow = rNote.TaskBarShow
        modNote.NoteList(noteIndex).SubjectBarShow = rNote.SubjectBarShow
        modNote.NoteList(noteIndex).WordWrap = rNote.WordWrap
        modNote.NoteList(noteIndex).ScrollBarShow = rNote.ScrollBarShow
        modNote.NoteList(noteIndex).TextFromSubject = rNote.TextFromSubject
        modNote.NoteList(noteIndex).CreateUser = rNote.CreateUser
        modNote.NoteList(noteIndex).CreateDate = rNote.CreateDate

        ' UpdateDate becomes the time of receipt, while CreateDate keeps the sender's value. State
        ' 1 opens the note as Normal.
        modNote.NoteList(noteIndex).UpdateDate = Now
        modNote.NoteList(noteIndex).State = 1
        Dim NoteForm As New frmNote
        ' ContentAlignment has no member with value 0, so an unset alignment is replaced by
        ' MiddleLeft before it reaches the label.
        If modNote.NoteList(noteIndex).SubjectAlign = 0 Then modNote.NoteList(noteIndex).SubjectAlign = ContentAlignment.MiddleLeft
        NoteForm.nIDX = noteIndex
        NoteForm.Text = modNote.NoteList(noteIndex).Subject
        NoteForm.labSubject.Text = modNote.NoteList(noteIndex).Subject
        NoteForm.labSubject.TextAlign = modNote.NoteList(noteIndex).SubjectAlign
        Try
            NoteForm.labSubject.Font = New Font(modNote.NoteList(noteIndex).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, CType(0, Byte))
        Catch ex As Exception
        End Try
        NoteForm.labSubject.ForeColor = modNote.NoteList(noteIndex).SubjectColor
        NoteForm.panSubject.Visible = modNote.NoteList(noteIndex).SubjectBarShow
        NoteForm.BackColor = modNote.NoteList(noteIndex).Color
        NoteForm.txtText.useBackgroundImage = DalnenixConfig.UseBackgroundImage
        If DalnenixConfig.UseBackgroundImage Then
            NoteForm.txtText.BackColor = Color.Transparent
        Else
            NoteForm.txtText.BackColor = modNote.NoteList(noteIndex).Color
        End If
        If OSSet Then
            NoteForm.OpacityEx = modNote.NoteList(noteIndex).Opacity
            If modNote.NoteList(noteIndex).BackTransparency Then
                NoteForm.TransparencyKey = NoteForm.BackColor
            Else
                NoteForm.TransparencyKey = Nothing
            End If
        Else

            NoteForm.OpacityEx = 1
            NoteForm.TransparencyKey = Nothing
            NoteForm.picNoteICon.Image = Nothing
            NoteForm.picNoteICon.Visible = False
        End If
        ' Unlike SetNewNote, TopMost is applied before Show and without the extra True step.
        NoteForm.FormShadow = DalnenixConfig.NoteShadow
        NoteForm.TopMost = modNote.NoteList(noteIndex).TopMost
        NoteForm.BottomMost = modNote.NoteList(noteIndex).BottomMost
        NoteForm.ShowInTaskbar = modNote.NoteList(noteIndex).TaskBarShow

        NoteForm.Width = modNote.NoteList(noteIndex).Point.Width
        NoteForm.Height = modNote.NoteList(noteIndex).Point.Height
        NoteForm.mnuTopMost.Checked = modNote.NoteList(noteIndex).TopMost
        If DalnenixConfig.BottomMostShow Then
            NoteForm.mnuBottomMost.Visible = True
            NoteForm.mnuBottomMost2.Visible = True
            NoteForm.mnuBottomMost.Checked = modNote.NoteList(noteIndex).BottomMost
        Else
            NoteForm.mnuBottomMost.Visible = False
            NoteForm.mnuBottomMost2.Visible = False
            NoteForm.mnuBottomMost.Checked = False
        End If
        NoteForm.mnuReadOnly.Checked = modNote.NoteList(noteIndex).NoteReadOnly
        NoteForm.mnuNoteLock.Checked = modNote.NoteList(noteIndex).NoteLock
        NoteForm.mnuTopmost2.Checked = NoteForm.mnuTopMost.Checked
        NoteForm.mnuBottomMost2.Checked = NoteForm.mnuBottomMost.Checked
        NoteForm.mnuReadOnly2.Checked = NoteForm.mnuReadOnly.Checked
        NoteForm.mnuNoteLock2.Checked = NoteForm.mnuNoteLock.Checked
        If NoteForm.mnuTopMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sTopMost
        ElseIf NoteForm.mnuBottomMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sBottomMost
        Else
            NoteForm.picTop.Image = My.Resources.sUnMost
        End If
        If NoteForm.mnuNoteLock.Checked Then
            NoteForm.picLock.Image = My.Resources.sLockIn
        Else
            NoteForm.picLock.Image = My.Resources.sLockOut
        End If
        ' Unlike a new note, the editor is loaded with the received RTF body.
        NoteForm.txtText.Rtf = modNote.NoteList(noteIndex).Text
        NoteForm.txtText.WordWrap = modNote.NoteList(noteIndex).WordWrap
        If modNote.NoteList(noteIndex).ScrollBarShow Then
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
        Else
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
        End If
        If Not modNote.NoteList(noteIndex).NoteICon = "" Then
            NoteForm.picNoteICon.Image = CType(Text2Bitmap(modNote.NoteList(noteIndex).NoteICon), System.Drawing.Image)
            NoteForm.picNoteICon.Visible = True
        Else

            ' With no icon, the picture box is hidden only when background transparency is off.
            ' With transparency on, it keeps whatever visibility the OSSet block left.
            If Not modNote.NoteList(noteIndex).BackTransparency Then
                NoteForm.picNoteICon.Visible = False
            End If
        End If
        If DalnenixConfig.NoteToolsIconShow Then
            NoteForm.picLock.Visible = True
            NoteForm.picClose.Visible = True
            NoteForm.picTop.Visible = True
        Else
            NoteForm.picLock.Visible = False
            NoteForm.picClose.Visible = False
            NoteForm.picTop.Visible = False
        End If
        '01.0125#0431
        If modSchedule.NoteScheduleLink(modNote.NoteList(noteIndex).IDX) Then
            NoteForm.picSchedule.Visible = True
        Else
            NoteForm.picSchedule.Visible = False
        End If

        If Not modNote.NoteList(noteIndex).Password = "" Then
            NoteForm.picPassLock.Visible = True
        Else
            NoteForm.picPassLock.Visible = False
        End If

        NoteForm.StartPosition = CType(DalnenixConfig.NoteStartPosition, System.Windows.Forms.FormStartPosition)
        NoteForm.Location = New Point(modNote.NoteList(noteIndex).Point.Left, modNote.NoteList(noteIndex).Point.Top)
        modLanguage.setNoteLanguageMapeing(NoteForm)
        NoteForm.Show()
    End Sub
    '노트 삭제
    Public Function NoteDelete(ByVal nIDX As Long) As Boolean
        ' Deletes a note in stages, each in its own Try, so a failure in one stage does not stop
        ' the next. The stages are: close its window, close _Form, mark the slot Delete and remove
        ' attachments, remove the data folder, then remove the .dat file. Only a failure in the
        ' last stage returns False.
        Try
            ' A window can exist only for states above zero, and an add-on note owns an add-on
            ' form instead of a frmNote. Created prevents closing a form that was never shown. A
            ' Nothing reference throws, and that exception is ignored.
            If modNote.NoteList(nIDX).State > 0 Then
                If modNote.NoteList(nIDX).AddOn = "" Then
                    If modNote.NoteList(nIDX)._NoteForm.Created Then
                        modNote.NoteList(nIDX)._NoteForm.Close()
                    End If
                Else
                    If modNote.NoteList(nIDX)._AddOnForm.Created Then
                        modNote.NoteList(nIDX)._AddOnForm.Close()
                    End If
                End If

            End If
        Catch ex As Exception
        End Try
        Try
            If Not modNote.NoteList(nIDX)._Form Is Nothing Then
                modNote.NoteList(nIDX)._Form.Close()
            End If
        Catch ex As Exception
        End Try
        Try
            ' The slot is kept but marked Delete, so other notes keep their positions and the menu
            ' and ShowNoteList skip this one.
            modNote.NoteList(nIDX).State = modNote.NoteState.Delete
            ' Slot n's file is IDX plus .fln in the data path; for example, a note keyed A with
            ' File2 in use loses A.fl2. The Name is then cleared so the slot reads as empty.
            If Not modNote.NoteList(nIDX).File1.Name = "" Then

                modFunction.FileDelete(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".fl1")
                modNote.NoteList(nIDX).File1.Name = ""
            End If
            If Not modNote.NoteList(nIDX).File2.Name = "" Then
                modFunction.FileDelete(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".fl2")
                modNote.NoteList(nIDX).File2.Name = ""
            End If
            If Not modNote.NoteList(nIDX).File3.Name = "" Then
                modFunction.FileDelete(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".fl3")
                modNote.NoteList(nIDX).File3.Name = ""
            End If
            If Not modNote.NoteList(nIDX).File4.Name = "" Then
                modFunction.FileDelete(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".fl4")
                modNote.NoteList(nIDX).File4.Name = ""
            End If
            If Not modNote.NoteList(nIDX).File5.Name = "" Then
                modFunction.FileDelete(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".fl5")
                modNote.NoteList(nIDX).File5.Name = ""
            End If
        Catch ex As Exception
        End Try

        Try
            Dim dataDic As String = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX
            If Directory.Exists(dataDic) Then
                Try
                    ' Directory.Delete without the recursive flag removes only an empty folder. A
                    ' folder that still has content throws, and it is left in place.
                    Directory.Delete(dataDic)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try


        Try
            ' A missing .dat file is not an error. Only an exception while resolving the path or
            ' deleting the file makes the result False.
            Dim itemName As String = Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".dat")
            If File.Exists(itemName) Then
                File.Delete(itemName)
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Sub NoteShow(ByVal nIDX As Long)
        ' Replaces the whole slot with the copy read from disk, so unsaved in-memory changes and
        ' the live form references are dropped. Add-on notes stop here without a window being
        ' built.
        modNote.NoteList(nIDX) = modNote.NoteRead(nIDX)
        Application.DoEvents()
        If Not modNote.NoteList(nIDX).AddOn = "" Then
            Exit Sub
        End If

        Dim NoteForm As New frmNote
        ' This applies the same alignment default as ReceiveNote, and here it also updates the
        ' stored value.
        If modNote.NoteList(nIDX).SubjectAlign = 0 Then modNote.NoteList(nIDX).SubjectAlign = ContentAlignment.MiddleLeft
        NoteForm.nIDX = nIDX
        NoteForm.Text = modNote.NoteList(nIDX).Subject
        NoteForm.labSubject.Text = NoteForm.Text
        NoteForm.labSubject.TextAlign = modNote.NoteList(nIDX).SubjectAlign
        Try
            NoteForm.labSubject.Font = New Font(modNote.NoteList(nIDX).SubjectFont, 12, FontStyle.Regular, GraphicsUnit.World, CType(0, Byte))
        Catch ex As Exception
        End Try
        NoteForm.labSubject.ForeColor = modNote.NoteList(nIDX).SubjectColor
        NoteForm.panSubject.Visible = modNote.NoteList(nIDX).SubjectBarShow
        NoteForm.BackColor = modNote.NoteList(nIDX).Color
        NoteForm.TransparencyKey = modNote.NoteList(nIDX).Color
        NoteForm.txtText.useBackgroundImage = DalnenixConfig.UseBackgroundImage
        If DalnenixConfig.UseBackgroundImage Then
            NoteForm.txtText.BackColor = Color.Transparent
            ' A background image is loaded only when UseBackgroundImage is on and a path is
            ' stored. Image.FromFile throws on a missing or unreadable file, and nothing in this
            ' method catches it.
            If Not modNote.NoteList(nIDX).BackImage = "" Then
                NoteForm.BackgroundImage = Image.FromFile(modNote.NoteList(nIDX).BackImage)
                ' The stored integer converts implicitly to the ImageLayout value.
                NoteForm.BackgroundImageLayout = modNote.NoteList(nIDX).BackImageLayout
            Else
                NoteForm.BackgroundImage = Nothing
            End If
        Else
            NoteForm.txtText.BackColor = modNote.NoteList(nIDX).Color
            NoteForm.BackgroundImage = Nothing
        End If
        If OSSet Then
            NoteForm.OpacityEx = modNote.NoteList(nIDX).Opacity
            If modNote.NoteList(nIDX).BackTransparency Then
                NoteForm.TransparencyKey = NoteForm.BackColor
            Else
                NoteForm.TransparencyKey = Nothing
            End If
        Else
            NoteForm.OpacityEx = 1
            NoteForm.TransparencyKey = Nothing
            NoteForm.picNoteICon.Image = Nothing
            NoteForm.picNoteICon.Visible = False
        End If
        NoteForm.FormShadow = DalnenixConfig.NoteShadow
        NoteForm.TopMost = modNote.NoteList(nIDX).TopMost
        NoteForm.BottomMost = modNote.NoteList(nIDX).BottomMost
        NoteForm.ShowInTaskbar = modNote.NoteList(nIDX).TaskBarShow
        NoteForm.Width = modNote.NoteList(nIDX).Point.Width
        NoteForm.Height = modNote.NoteList(nIDX).Point.Height
        NoteForm.mnuTopMost.Checked = modNote.NoteList(nIDX).TopMost
        If DalnenixConfig.BottomMostShow Then
            NoteForm.mnuBottomMost.Visible = True
            NoteForm.mnuBottomMost2.Visible = True
            NoteForm.mnuBottomMost.Checked = modNote.NoteList(nIDX).BottomMost
        Else
            NoteForm.mnuBottomMost.Visible = False
            NoteForm.mnuBottomMost2.Visible = False
            NoteForm.mnuBottomMost.Checked = False
        End If
        NoteForm.mnuReadOnly.Checked = modNote.NoteList(nIDX).NoteReadOnly
        NoteForm.mnuNoteLock.Checked = modNote.NoteList(nIDX).NoteLock
        NoteForm.mnuTopmost2.Checked = NoteForm.mnuTopMost.Checked
        NoteForm.mnuBottomMost2.Checked = NoteForm.mnuBottomMost.Checked
        NoteForm.mnuReadOnly2.Checked = NoteForm.mnuReadOnly.Checked
        NoteForm.mnuNoteLock2.Checked = NoteForm.mnuNoteLock.Checked
        If NoteForm.mnuTopMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sTopMost
        ElseIf NoteForm.mnuBottomMost.Checked Then
            NoteForm.picTop.Image = My.Resources.sBottomMost
        Else
            NoteForm.picTop.Image = My.Resources.sUnMost
        End If
        If NoteForm.mnuNoteLock.Checked Then
            NoteForm.picLock.Image = My.Resources.sLockIn
        Else
            NoteForm.picLock.Image = My.Resources.sLockOut
        End If
        NoteForm.txtText.Rtf = modNote.NoteList(nIDX).Text
        NoteForm.txtText.WordWrap = modNote.NoteList(nIDX).WordWrap
        If modNote.NoteList(nIDX).ScrollBarShow Then
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.Both
        Else
            NoteForm.txtText.ScrollBars = RichTextBoxScrollBars.None
        End If

        ' Each attachment icon is shown for a slot whose Name is not empty. The tools panel
        ' appears when at least one slot is used.
        If Not modNote.NoteList(nIDX).File1.Name = "" Then
            NoteForm.picFile1.Visible = True
        Else
            NoteForm.picFile1.Visible = False
        End If
        If Not modNote.NoteList(nIDX).File2.Name = "" Then
            NoteForm.picFile2.Visible = True
        Else
            NoteForm.picFile2.Visible = False
        End If
        If Not modNote.NoteList(nIDX).File3.Name = "" Then
            NoteForm.picFile3.Visible = True
        Else
            NoteForm.picFile3.Visible = False
        End If
        If Not modNote.NoteList(nIDX).File4.Name = "" Then
            NoteForm.picFile4.Visible = True
        Else
            NoteForm.picFile4.Visible = False
        End If
        If Not modNote.NoteList(nIDX).File5.Name = "" Then
            NoteForm.picFile5.Visible = True
        Else
            NoteForm.picFile5.Visible = False
        End If
        If Not modNote.NoteList(nIDX).File1.Name = "" Or Not modNote.NoteList(nIDX).File2.Name = "" Or Not modNote.NoteList(nIDX).File3.Name = "" Or Not modNote.NoteList(nIDX).File4.Name = "" Or Not modNote.NoteList(nIDX).File5.Name = "" Then
            NoteForm.panTools.Visible = True
        Else
            NoteForm.panTools.Visible = False
        End If
        If Not modNote.NoteList(nIDX).NoteICon = "" Then
            NoteForm.picNoteICon.Image = CType(Text2Bitmap(modNote.NoteList(nIDX).NoteICon), System.Drawing.Image)
            NoteForm.picNoteICon.Visible = True
        Else
            If Not modNote.NoteList(nIDX).BackTransparency Then
                NoteForm.picNoteICon.Visible = False
            End If
        End If
        If DalnenixConfig.NoteToolsIconShow Then
            NoteForm.picLock.Visible = True
            NoteForm.picClose.Visible = True
            NoteForm.picTop.Visible = True
        Else
            NoteForm.picLock.Visible = False
            NoteForm.picClose.Visible = False
            NoteForm.picTop.Visible = False
        End If
        ' Sets the module-wide NoteAutoHidden flag when a shown note has AutoHidden. Nothing here
        ' sets it back to False.
        If modNote.NoteList(nIDX).AutoHidden Then
            NoteAutoHidden = True
        End If
        Dim i As Integer
        '01.0125#0431
        If modSchedule.NoteScheduleLink(modNote.NoteList(nIDX).IDX) Then
            NoteForm.picSchedule.Visible = True
            For i = 0 To ScheduleList.Length - 1
                If ScheduleList(i).NoteIDX = modNote.NoteList(nIDX).IDX Then
                    NoteForm.mnuSchedule.DropDownItems.Add(ScheduleList(i).Subject, My.Resources.sSchedule)
                    NoteForm.mnuSchedule2.DropDownItems.Add(ScheduleList(i).Subject, My.Resources.sSchedule)
                    NoteForm.mnuSchedule.DropDownItems.Item(NoteForm.mnuSchedule.DropDownItems.Count - 1).Name = ScheduleList(i).IDX
                    NoteForm.mnuSchedule2.DropDownItems.Item(NoteForm.mnuSchedule2.DropDownItems.Count - 1).Name = ScheduleList(i).IDX
                    AddHandler NoteForm.mnuSchedule.DropDownItems.Item(NoteForm.mnuSchedule.DropDownItems.Count - 1).Click, AddressOf NoteForm.mnuScheduleItem_Click
                    AddHandler NoteForm.mnuSchedule2.DropDownItems.Item(NoteForm.mnuSchedule.DropDownItems.Count - 1).Click, AddressOf NoteForm.mnuScheduleItem_Click
                End If

            Next

        Else
            NoteForm.picSchedule.Visible = False
        End If

        ' A password-protected note that would open as Normal is switched to Min in memory. It
        ' therefore opens in the state that getNoteInformation reports under the NoteStage_Bar
        ' label.
        If Not modNote.NoteList(nIDX).Password = "" Then
            NoteForm.picPassLock.Visible = True
            If modNote.NoteList(nIDX).State = modNote.NoteState.Normal Then modNote.NoteList(nIDX).State = modNote.NoteState.Min
        Else
            NoteForm.picPassLock.Visible = False
        End If
        ' A Manual start position makes the form honour the stored Left and Top.
        NoteForm.StartPosition = CType(FormStartPosition.Manual, System.Windows.Forms.FormStartPosition)
        NoteForm.Location = New Point(modNote.NoteList(nIDX).Point.Left, modNote.NoteList(nIDX).Point.Top)
        modLanguage.setNoteLanguageMapeing(NoteForm)
        NoteForm.Show()
        ' After the note is shown, focus is handed back to frmStart.
        frmStart.Focus()

    End Sub
    Public Function NoteToXML(ByVal nIDX As Long) As XmlDocument
        ' Builds an XML document for one note: an XML declaration, a DalneNix root and every
        ' stored field, written through XMLInnerText. Point, NoteShowSK and each file slot become
        ' empty elements that carry their values as attributes. The element names here must match
        ' the names XMLToNote looks up, so a new field needs an entry in both methods.
        Dim tDoc As New XmlDocument
        Dim e As Encoding = New ASCIIEncoding

        Dim tBase As XmlNode = tDoc.CreateElement("DalneNix")
        tBase.InnerText = " "
        ' The declaration states version 1.0, UTF-8 and standalone yes. It is appended before the
        ' root so that it comes first in the document.
        Dim decl As XmlDeclaration = tDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes")
        tDoc.AppendChild(decl)
        tDoc.AppendChild(tBase)
        Dim tNote As XmlElement = tDoc.CreateElement("Note")
        tBase.AppendChild(tNote)
        XMLInnerText(tBase, tDoc, "IDX", modNote.NoteList(nIDX).IDX)
        XMLInnerText(tBase, tDoc, "Group", modNote.NoteList(nIDX).Group)
        XMLInnerText(tBase, tDoc, "Level", modNote.NoteList(nIDX).Level)
        ' Colours are written through setColor here and read back through getColor in XMLToNote.
        XMLInnerText(tBase, tDoc, "Color", modFunction.setColor(modNote.NoteList(nIDX).Color))
        XMLInnerText(tBase, tDoc, "BackImage", modNote.NoteList(nIDX).BackImage)
        XMLInnerText(tBase, tDoc, "BackImageLayout", modNote.NoteList(nIDX).BackImageLayout)
        XMLInnerText(tBase, tDoc, "Opacity", modNote.NoteList(nIDX).Opacity)
        XMLInnerText(tBase, tDoc, "BackTransparency", modNote.NoteList(nIDX).BackTransparency)
        XMLInnerText(tBase, tDoc, "TopMovePoint", modNote.NoteList(nIDX).TopMovePoint)
        XMLInnerText(tBase, tDoc, "LeftMovePoint", modNote.NoteList(nIDX).LeftMovePoint)

        XMLInnerText(tBase, tDoc, "AddOn", modNote.NoteList(nIDX).AddOn)
        XMLInnerText(tBase, tDoc, "AddOnConfig", modNote.NoteList(nIDX).AddOnConfig)
        XMLInnerText(tBase, tDoc, "AddOnString", modNote.NoteList(nIDX).AddOnString)

        XMLInnerText(tBase, tDoc, "Subject", modNote.NoteList(nIDX).Subject)
        XMLInnerText(tBase, tDoc, "SubjectAlign", modNote.NoteList(nIDX).SubjectAlign)
        XMLInnerText(tBase, tDoc, "SubjectFont", modNote.NoteList(nIDX).SubjectFont)
        XMLInnerText(tBase, tDoc, "NoteICon", modNote.NoteList(nIDX).NoteICon)
        XMLInnerText(tBase, tDoc, "SubjectColor", modFunction.setColor(modNote.NoteList(nIDX).SubjectColor))
        ' XMLInnerText returns an element, and the attribute calls that follow attach the four
        ' Point values to it. The same pattern repeats below for NoteShowSK and the file slots.
        Dim tNoteElement As XmlElement = XMLInnerText(tBase, tDoc, "Point", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Top", modNote.NoteList(nIDX).Point.Top)
        XMLAttributesAppend(tDoc, tNoteElement, "Left", modNote.NoteList(nIDX).Point.Left)
        XMLAttributesAppend(tDoc, tNoteElement, "Width", modNote.NoteList(nIDX).Point.Width)
        XMLAttributesAppend(tDoc, tNoteElement, "Height", modNote.NoteList(nIDX).Point.Height)
        XMLInnerText(tBase, tDoc, "Text", modNote.NoteList(nIDX).Text)

        XMLInnerText(tBase, tDoc, "Password", modNote.NoteList(nIDX).Password)
        XMLInnerText(tBase, tDoc, "ImeMode", modNote.NoteList(nIDX).ImeMode)
        XMLInnerText(tBase, tDoc, "NoteReadOnly", modNote.NoteList(nIDX).NoteReadOnly)
        XMLInnerText(tBase, tDoc, "AutoHidden", modNote.NoteList(nIDX).AutoHidden)
        XMLInnerText(tBase, tDoc, "NoteLock", modNote.NoteList(nIDX).NoteLock)
        XMLInnerText(tBase, tDoc, "TopMost", modNote.NoteList(nIDX).TopMost)
        XMLInnerText(tBase, tDoc, "BottomMost", modNote.NoteList(nIDX).BottomMost)
        XMLInnerText(tBase, tDoc, "TaskBarShow", modNote.NoteList(nIDX).TaskBarShow)
        XMLInnerText(tBase, tDoc, "SubjectBarShow", modNote.NoteList(nIDX).SubjectBarShow)
        XMLInnerText(tBase, tDoc, "ScrollBarShow", modNote.NoteList(nIDX).ScrollBarShow)
        XMLInnerText(tBase, tDoc, "ScreenPoing", modNote.NoteList(nIDX).ScreenPoing)
        XMLInnerText(tBase, tDoc, "ShortcutKey", modNote.NoteList(nIDX).ShortcutKey)
        tNoteElement = XMLInnerText(tBase, tDoc, "NoteShowSK", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Ctrl", modNote.NoteList(nIDX).NoteShowSK.Ctrl)
        XMLAttributesAppend(tDoc, tNoteElement, "Alt", modNote.NoteList(nIDX).NoteShowSK.Alt)
        XMLAttributesAppend(tDoc, tNoteElement, "Shift", modNote.NoteList(nIDX).NoteShowSK.Shift)
        XMLAttributesAppend(tDoc, tNoteElement, "Key", modNote.NoteList(nIDX).NoteShowSK.Key)
        XMLInnerText(tBase, tDoc, "TextFromSubject", modNote.NoteList(nIDX).TextFromSubject)
        XMLInnerText(tBase, tDoc, "WordWrap", modNote.NoteList(nIDX).WordWrap)
        XMLInnerText(tBase, tDoc, "SendUsers", modNote.NoteList(nIDX).SendUsers)
        XMLInnerText(tBase, tDoc, "State", modNote.NoteList(nIDX).State)
        tNoteElement = XMLInnerText(tBase, tDoc, "File1", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Name", modNote.NoteList(nIDX).File1.Name)
        XMLAttributesAppend(tDoc, tNoteElement, "Size", modNote.NoteList(nIDX).File1.Size)
        XMLAttributesAppend(tDoc, tNoteElement, "Path", modNote.NoteList(nIDX).File1.Path)
        XMLAttributesAppend(tDoc, tNoteElement, "UploadDate", modNote.NoteList(nIDX).File1.UploadDate)
        tNoteElement = XMLInnerText(tBase, tDoc, "File2", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Name", modNote.NoteList(nIDX).File2.Name)
        XMLAttributesAppend(tDoc, tNoteElement, "Size", modNote.NoteList(nIDX).File2.Size)
        XMLAttributesAppend(tDoc, tNoteElement, "Path", modNote.NoteList(nIDX).File2.Path)
        XMLAttributesAppend(tDoc, tNoteElement, "UploadDate", modNote.NoteList(nIDX).File2.UploadDate)
        tNoteElement = XMLInnerText(tBase, tDoc, "File3", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Name", modNote.NoteList(nIDX).File3.Name)
        XMLAttributesAppend(tDoc, tNoteElement, "Size", modNote.NoteList(nIDX).File3.Size)
        XMLAttributesAppend(tDoc, tNoteElement, "Path", modNote.NoteList(nIDX).File3.Path)
        XMLAttributesAppend(tDoc, tNoteElement, "UploadDate", modNote.NoteList(nIDX).File3.UploadDate)
        tNoteElement = XMLInnerText(tBase, tDoc, "File4", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Name", modNote.NoteList(nIDX).File4.Name)
        XMLAttributesAppend(tDoc, tNoteElement, "Size", modNote.NoteList(nIDX).File4.Size)
        XMLAttributesAppend(tDoc, tNoteElement, "Path", modNote.NoteList(nIDX).File4.Path)
        XMLAttributesAppend(tDoc, tNoteElement, "UploadDate", modNote.NoteList(nIDX).File4.UploadDate)
        tNoteElement = XMLInnerText(tBase, tDoc, "File5", "")
        XMLAttributesAppend(tDoc, tNoteElement, "Name", modNote.NoteList(nIDX).File5.Name)
        XMLAttributesAppend(tDoc, tNoteElement, "Size", modNote.NoteList(nIDX).File5.Size)
        XMLAttributesAppend(tDoc, tNoteElement, "Path", modNote.NoteList(nIDX).File5.Path)
        XMLAttributesAppend(tDoc, tNoteElement, "UploadDate", modNote.NoteList(nIDX).File5.UploadDate)
        XMLInnerText(tBase, tDoc, "CreateUser", modNote.NoteList(nIDX).CreateUser)
        XMLInnerText(tBase, tDoc, "CreateDate", modNote.NoteList(nIDX).CreateDate)
        XMLInnerText(tBase, tDoc, "UpdateDate", modNote.NoteList(nIDX).UpdateDate)

        Return tDoc
    End Function
    Public Function XMLToNote(ByVal xDoc As XmlDocument, Optional ByVal DataRead As Boolean = True) As modNote.NoteType
        ' Rebuilds a NoteType from a document produced by NoteToXML. Everything runs in one Try,
        ' so on a malformed document the returned note is filled up to the failing field and holds
        ' defaults after it, and the exception is swallowed.
        Dim tNote As modNote.NoteType = New modNote.NoteType()
        Dim e As Encoding = New ASCIIEncoding
        Try
            Dim rootNode As XmlElement = xDoc.DocumentElement()
            Dim tNodeList As XmlNodeList = rootNode.ChildNodes
            ' Fields are read from the children of the root's first child node, so the field nodes
            ' must sit one level below the root element.
            tNodeList = tNodeList.Item(0).ChildNodes
            tNote.IDX = modFunction.FindNodeInnerText(tNodeList, "IDX", "")
            tNote.Group = modFunction.FindNodeInnerText(tNodeList, "Group", "")
            tNote.Level = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "Level", ""))

            ' Opacity here, and State further down, take the text by implicit conversion. Text
            ' that is not a number, such as an empty string, throws and ends the read at that
            ' field.
            tNote.Opacity = modFunction.FindNodeInnerText(tNodeList, "Opacity", "")
            tNote.BackTransparency = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "BackTransparency", ""))
            tNote.TopMovePoint = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "TopMovePoint", ""))
            tNote.LeftMovePoint = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "LeftMovePoint", ""))
            tNote.AddOn = modFunction.FindNodeInnerText(tNodeList, "AddOn", "")
            tNote.AddOnConfig = modFunction.FindNodeInnerText(tNodeList, "AddOnConfig", "")
            tNote.AddOnString = modFunction.FindNodeInnerText(tNodeList, "AddOnString", "")
            tNote.Subject = modFunction.FindNodeInnerText(tNodeList, "Subject", "")
            tNote.SubjectAlign = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "SubjectAlign", ""))
            tNote.SubjectFont = modFunction.FindNodeInnerText(tNodeList, "SubjectFont", "")
            tNote.NoteICon = modFunction.FindNodeInnerText(tNodeList, "NoteICon", "")
            tNote.SubjectColor = modFunction.getColor(modFunction.FindNodeInnerText(tNodeList, "SubjectColor", ""))
            tNote.Color = modFunction.getColor(modFunction.FindNodeInnerText(tNodeList, "Color", ""))
            tNote.BackImage = modFunction.FindNodeInnerText(tNodeList, "BackImage", "")
            tNote.BackImageLayout = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "BackImageLayout", ""))
            ' With DataRead set to False, the RTF body is skipped and Text stays Nothing, so
            ' NoteReads does not hold every body in memory. NoteRead asks for the body when a
            ' window is opened.
            If DataRead Then
                tNote.Text = modFunction.FindNodeInnerText(tNodeList, "Text", "")
            End If
            tNote.Password = modFunction.FindNodeInnerText(tNodeList, "Password", "")
            tNote.ImeMode = modFunction.getInteger(modFunction.FindNodeInnerText(tNodeList, "ImeMode", ""))
            tNote.NoteReadOnly = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "NoteReadOnly", ""))
            tNote.AutoHidden = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "AutoHidden", ""))
            tNote.NoteLock = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "NoteLock", ""))
            tNote.TopMost = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "TopMost", ""))
            tNote.BottomMost = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "BottomMost", ""))
            tNote.TaskBarShow = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "TaskBarShow", ""))
            tNote.SubjectBarShow = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "SubjectBarShow", ""))
            tNote.ScrollBarShow = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "ScrollBarShow", ""))
            tNote.ScreenPoing = modFunction.FindNodeInnerText(tNodeList, "ScreenPoing", "")
            tNote.ShortcutKey = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "ShortcutKey", ""))
            Dim NoteElement As XmlNode = modFunction.FindNode(tNodeList, "NoteShowSK")
            tNote.NoteShowSK.Alt = modFunction.getBoolean(modFunction.FindAttributeText(NoteElement, "Alt", ""))
            tNote.NoteShowSK.Ctrl = modFunction.getBoolean(modFunction.FindAttributeText(NoteElement, "Ctrl", ""))
            tNote.NoteShowSK.Shift = modFunction.getBoolean(modFunction.FindAttributeText(NoteElement, "Shift", ""))
            tNote.NoteShowSK.Key = modFunction.FindAttributeText(NoteElement, "Key", "")
            tNote.WordWrap = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "WordWrap", ""))
            tNote.TextFromSubject = modFunction.getBoolean(modFunction.FindNodeInnerText(tNodeList, "TextFromSubject", ""))
            tNote.SendUsers = modFunction.FindNodeInnerText(tNodeList, "SendUsers", "")
            tNote.State = modFunction.FindNodeInnerText(tNodeList, "State", "")
            NoteElement = modFunction.FindNode(tNodeList, "Point")
            If Not NoteElement Is Nothing Then
                tNote.Point.Top = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Top", ""))
                tNote.Point.Left = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Left", ""))
                tNote.Point.Width = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Width", ""))
                tNote.Point.Height = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "height", ""))
            End If
            NoteElement = modFunction.FindNode(tNodeList, "File1")
            If Not NoteElement Is Nothing Then
                ' Each file slot has its own Try, so a bad value loses only the rest of that slot
                ' and reading continues with the next one.
                Try
                    tNote.File1.Name = modFunction.FindAttributeText(NoteElement, "Name", "")
                    tNote.File1.Size = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Size", ""))
                    tNote.File1.Path = modFunction.FindAttributeText(NoteElement, "Path", "")
                    tNote.File1.UploadDate = modFunction.getDate(modFunction.FindAttributeText(NoteElement, "UploadDate", ""))
                Catch ex As Exception
                End Try
            End If
            NoteElement = modFunction.FindNode(tNodeList, "File2")
            If Not NoteElement Is Nothing Then
                Try
                    tNote.File2.Name = modFunction.FindAttributeText(NoteElement, "Name", "")
                    tNote.File2.Size = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Size", ""))
                    tNote.File2.Path = modFunction.FindAttributeText(NoteElement, "Path", "")
                    tNote.File2.UploadDate = modFunction.getDate(modFunction.FindAttributeText(NoteElement, "UploadDate", ""))
                Catch ex As Exception
                End Try
            End If
            NoteElement = modFunction.FindNode(tNodeList, "File3")
            If Not NoteElement Is Nothing Then
                Try
                    tNote.File3.Name = modFunction.FindAttributeText(NoteElement, "Name", "")
                    tNote.File3.Size = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Size", ""))
                    tNote.File3.Path = modFunction.FindAttributeText(NoteElement, "Path", "")
                    tNote.File3.UploadDate = modFunction.getDate(modFunction.FindAttributeText(NoteElement, "UploadDate", ""))
                Catch ex As Exception
                End Try
            End If
            NoteElement = modFunction.FindNode(tNodeList, "File4")
            If Not NoteElement Is Nothing Then
                Try
                    tNote.File4.Name = modFunction.FindAttributeText(NoteElement, "Name", "")
                    tNote.File4.Size = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Size", ""))
                    tNote.File4.Path = modFunction.FindAttributeText(NoteElement, "Path", "")
                    tNote.File4.UploadDate = modFunction.getDate(modFunction.FindAttributeText(NoteElement, "UploadDate", ""))
                Catch ex As Exception
                End Try
            End If
            NoteElement = modFunction.FindNode(tNodeList, "File5")
            If Not NoteElement Is Nothing Then
                Try
                    tNote.File5.Name = modFunction.FindAttributeText(NoteElement, "Name", "")
                    tNote.File5.Size = modFunction.getInteger(modFunction.FindAttributeText(NoteElement, "Size", ""))
                    tNote.File5.Path = modFunction.FindAttributeText(NoteElement, "Path", "")
                    tNote.File5.UploadDate = modFunction.getDate(modFunction.FindAttributeText(NoteElement, "UploadDate", ""))
                Catch ex As Exception
                End Try
            End If
            tNote.CreateUser = modFunction.FindNodeInnerText(tNodeList, "CreateUser", "")
            tNote.CreateDate = modFunction.getDate(modFunction.FindNodeInnerText(tNodeList, "CreateDate", ""))
            tNote.UpdateDate = modFunction.getDate(modFunction.FindNodeInnerText(tNodeList, "UpdateDate", ""))
        Catch ex As Exception
        End Try
        Return tNote
    End Function
    Public Sub NoteReads(Optional ByVal DataRead As Boolean = True)
        ' Loads every non-empty .dat file in the data folder into NoteList, without note bodies,
        ' and then rebuilds the tray menu. The list order follows the order in which Dir returned
        ' the names.
        Dim fPath As String = Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\")
        Dim itemName As String = ""
        Dim fileName As String
        Dim subDirs As String() = New String() {}
        'First, get the files
        fPath &= "*.dat"
        fileName = Dir(fPath, FileAttribute.Normal)
        ' Dir with no arguments returns the next match for the pattern given in the first call,
        ' and an empty string ends the loop.
        While fileName <> ""
            Application.DoEvents()
            itemName = Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\" & fileName)
            Try
                Dim fInfo As System.IO.FileInfo
                fInfo = My.Computer.FileSystem.GetFileInfo(itemName)
                ' FileAttribute.Normal is 0, so the attribute test holds for every file and only
                ' the size test filters. A 0-byte .dat file is therefore skipped.
                If ((GetAttr(itemName) And FileAttribute.Normal) = 0) And fInfo.Length > 0 Then
                    ReDim Preserve subDirs(subDirs.Length)
                    subDirs(subDirs.Length - 1) = fileName
                End If
            Catch ex As Exception
            End Try
            fileName = Dir()
        End While
        For i As Integer = 0 To subDirs.Length - 1
            Application.DoEvents()
            ' ReDim Preserve to upper bound i truncates the list to one slot on the first pass and
            ' then grows it by one on each pass, so earlier entries are replaced. When no files
            ' are found, the loop does not run and NoteList keeps its previous contents.
            ReDim Preserve modNote.NoteList(i)
            modNote.NoteList(i) = modNote.XMLToNote(modFunction.FileXMLLoad(DalnenixConfig.ProgramDataPath & "\" & subDirs(i)), False)
            ' The key is forced to the lower-cased file name without .dat; a file named Note1.dat
            ' gives the key note1, whatever IDX the XML holds. This keeps the key and the file
            ' name in step for later saves and deletes.
            If Not modNote.NoteList(i).IDX = Replace(LCase(subDirs(i)), ".dat", "") Then
                modNote.NoteList(i).IDX = Replace(LCase(subDirs(i)), ".dat", "")
            End If
        Next
        setNoteListMenu()
    End Sub
    Public Function NoteRead(ByVal nIDX As String) As modNote.NoteType
        ' Reads the note's file by its current key, body included. nIDX arrives as a String and is
        ' converted to an array index, so the Long position passed by NoteShow works as is.
        Return modNote.XMLToNote(modFunction.FileXMLLoad(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".dat"), True)
    End Function
    Public Sub ShowNoteList(Optional ByVal AllShow As Boolean = False)
        Try
            For i As Integer = 0 To modNote.NoteList.Length - 1
                Application.DoEvents()
                ' Every state except Close and Delete is shown, and AllShow also shows closed notes. If
                ' _Form is Nothing or Show fails, a new form is built from the saved file.
                If (Not modNote.NoteList(i).State = 0 Or AllShow) And Not modNote.NoteList(i).State = modNote.NoteState.Delete Then
                    Try
                        ' _Form.Show reuses a window that is still referenced. If the reference is
                        ' Nothing, the call throws and NoteShow builds a new window from the file.
                        ' An exception from NoteShow itself reaches the outer Catch and ends the
                        ' loop for the notes after it.
                        modNote.NoteList(i)._Form.Show()
                    Catch ex As Exception
                        modNote.NoteShow(i)
                    End Try
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Function SaveNoteFile(ByVal nIDX As Integer) As Boolean
        ' Writes the in-memory note, as built by NoteToXML, to IDX.dat in the data folder. Any
        ' exception, including one from an out-of-range position, returns False.
        Try
            modFunction.FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & modNote.NoteList(nIDX).IDX & ".dat", modNote.NoteToXML(nIDX))
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Started on its own thread with the note's list position, as frmNote.thSave does.
    ''' </summary>
    Public Sub NoteSave(ByVal o As Object)
        ' CInt converts the position passed to the thread back to an Integer. The Boolean result
        ' is discarded, so a failed save is not reported from this thread.
        SaveNoteFile(CInt(o))
    End Sub
    ''' <summary>
    ''' Fills the tray's note list (frmStart.mnuList) with one item per note that is not deleted. An
    ''' item's Name is the note's IDX, which frmStart.mnuNoteList_Click looks up.
    ''' </summary>
    Public Sub setNoteListMenu()
        ' The menu is cleared first, so each call rebuilds it without duplicate entries.
        frmStart.mnuList.DropDownItems.Clear()
        For i As Integer = 0 To modNote.NoteList.Length - 1
            ' Closed notes are still listed and only Delete is skipped. The item text is the
            ' Subject, which may be empty.
            If modNote.NoteList(i).State <> modNote.NoteState.Delete Then
                frmStart.mnuList.DropDownItems.Add(modNote.NoteList(i).Subject, Nothing, AddressOf frmStart.mnuNoteList_Click).Name = modNote.NoteList(i).IDX
            End If
        Next
    End Sub


End Module
