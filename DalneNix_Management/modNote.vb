' Keeps the program's notes in the shared NoteList array and moves each note between memory and
' its own XML file in the program data folder. NoteToXML and XMLToNote convert one NoteType entry
' to and from a DalneNix/Note document. NoteFileSave and NoteFileRead pair those two with the file
' helpers to write or reload a single note, while NoteRead rebuilds the whole list from every .dat
' file. The other methods find a note by its IDX key, format a text summary of it, or remove its
' files from disk. All of them address notes by array index, so an index taken before NoteRead
' rebuilds the array may point at a different note afterwards.
Imports System.Xml

Module modNote


    ''' <summary>
    ''' Starts with no elements. NoteDelete leaves a deleted note in its slot with State set to -1;
    ''' only NoteRead clears and refills the array.
    ''' </summary>
    Public NoteList(-1) As NoteType
    ''' <summary>
    ''' Window position and size, written as attributes of the Point element and shown as Width x
    ''' Height in the summary.
    ''' </summary>
    Structure NotePoint
        Dim Top As Integer
        Dim Left As Integer
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    ''' <summary>
    ''' One attachment slot. An empty Name marks the slot as unused, and a used slot N is stored on
    ''' disk under the note's IDX with the extension .flN.
    ''' </summary>
    Structure NoteFile
        Dim Name As String
        Dim Size As Integer
        Dim Path As String
        Dim UploadDate As Date
    End Structure
    ''' <summary>
    ''' One note as held in memory; every field except _Form is written by NoteToXML and read back
    ''' by XMLToNote.
    ''' </summary>
    Structure NoteType
        ''' <summary>
        ''' Key used by getNoteIndex and as the base name of the note's .dat file, its folder and
        ''' its attachment files.
        ''' </summary>
        Dim IDX As String
        Dim Group As String
        Dim Level As Integer
        Dim Color As Color

        ' 화면, 개체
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
        Dim SubjectColor As Color
        Dim NoteICon As String
        ''' <summary>
        ''' Holds RTF text; getNoteInformation loads it into a RichTextBox to count plain
        ''' characters.
        ''' </summary>
        Dim Text As String
        Dim Password As String

        ' 첨부 파일 다섯개
        Dim File1 As NoteFile
        Dim File2 As NoteFile
        Dim File3 As NoteFile
        Dim File4 As NoteFile
        Dim File5 As NoteFile


        ' 기능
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
        ''' Values 0 to 3 are shown as the Close, Open, Bar and ICon stages; NoteDelete sets -1.
        ''' </summary>
        Dim State As Integer
        Dim ScreenPoing As String
        Dim CreateUser As String
        Dim CreateDate As Date
        Dim UpdateDate As Date

        ''' <summary>
        ''' Not serialized, so XMLToNote always leaves it Nothing, and reloading an entry through
        ''' NoteFileRead drops any form reference held here.
        ''' </summary>
        Dim _Form As Form

    End Structure


    ''' <summary>
    ''' Linear search that returns the first entry whose IDX equals sIDX, or -1 when none does,
    ''' which includes the case of an empty NoteList.
    ''' </summary>
    Public Function getNoteIndex(ByVal sIDX As String) As Integer

        Dim nIDX As Integer
        For nIDX = 0 To NoteList.Length - 1
            If NoteList(nIDX).IDX = sIDX Then
                Return nIDX
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Builds a multi-line summary of the note at nIDX, with one vbCrLf-terminated line each for
    ''' the subject, key, level, group name, size, plain-text length, stored size and stage, then
    ''' the alarm and attachment lines, then the creator and dates.
    ''' </summary>
    Public Function getNoteInformation(ByVal nIDX As Long) As String

        ' The temporary RichTextBox turns the RTF in Text into plain text, so the character count
        ' leaves out formatting codes; it is disposed before the method returns.
        Dim MyText As RichTextBox = New RichTextBox
        MyText.Rtf = NoteList(nIDX).Text


        Dim sStage As String = ""
        Dim sAlarm As String = ""
        Dim sFile As String

        Dim nTmp As Integer = 0


        Dim nResult As Integer

        ' Counts the schedules whose NoteIDX matches this note's key, and each match adds a
        ' numbered line, so two matches give "Alram 1" and "Alram 2".
        For nResult = 0 To ScheduleList.Length - 1
            If ScheduleList(nResult).NoteIDX = NoteList(nIDX).IDX Then
                nTmp = nTmp + 1
                sAlarm = sAlarm & "Alram " & nTmp & ": " & ScheduleList(nResult).Subject & vbCrLf
            End If
        Next


        sFile = ""

        ' Attachment lines are appended to the same sAlarm string after the alarm lines, and their
        ' numbering restarts and counts only named slots. If only File1 and File3 are named, they
        ' appear as "File 1" and "File 2".
        nTmp = 0
        If NoteList(nIDX).File1.Name <> "" Then
            nTmp = nTmp + 1
            sAlarm = sAlarm & "File " & nTmp & ": " & NoteList(nIDX).File1.Name & vbCrLf
        End If

        If NoteList(nIDX).File2.Name <> "" Then
            nTmp = nTmp + 1
            sAlarm = sAlarm & "File " & nTmp & ": " & NoteList(nIDX).File2.Name & vbCrLf
        End If

        If NoteList(nIDX).File3.Name <> "" Then
            nTmp = nTmp + 1
            sAlarm = sAlarm & "File " & nTmp & ": " & NoteList(nIDX).File3.Name & vbCrLf
        End If

        If NoteList(nIDX).File4.Name <> "" Then
            nTmp = nTmp + 1
            sAlarm = sAlarm & "File " & nTmp & ": " & NoteList(nIDX).File4.Name & vbCrLf
        End If

        If NoteList(nIDX).File5.Name <> "" Then
            nTmp = nTmp + 1
            sAlarm = sAlarm & "File " & nTmp & ": " & NoteList(nIDX).File5.Name & vbCrLf
        End If

        ' A state outside 0 to 3, such as the -1 set by NoteDelete, leaves the stage text empty.
        Select Case NoteList(nIDX).State
            Case 0
                sStage = gtLanguage.NoteForm.NoteStage_Close
            Case 1
                sStage = gtLanguage.NoteForm.NoteStage_Open
            Case 2
                sStage = gtLanguage.NoteForm.NoteStage_Bar
            Case 3
                sStage = gtLanguage.NoteForm.NoteStage_ICon
        End Select

        Dim sInfo As String = ""
        sInfo = sInfo & "Subject: " & NoteList(nIDX).Subject & vbCrLf
        sInfo = sInfo & "Key: " & NoteList(nIDX).IDX & vbCrLf
        sInfo = sInfo & "Level: " & NoteList(nIDX).Level & vbCrLf
        sInfo = sInfo & "Group: " & getGroupName(NoteList(nIDX).Group) & vbCrLf
        sInfo = sInfo & "Size: " & NoteList(nIDX).Point.Width & " x " & NoteList(nIDX).Point.Height & vbCrLf
        sInfo = sInfo & "Text Count: " & MyText.Text.Length & vbCrLf
        ' Shows the byte length of the compressed serialized note next to the length of its
        ' uncompressed XML text, each formatted by SizeCapacity. NoteToXML runs twice here,
        ' building the document once for each figure.
        sInfo = sInfo & "File Size: " & SizeCapacity(CompressionStringToByte(NoteToXML(nIDX).OuterXml).Length) & " / " & SizeCapacity(NoteToXML(nIDX).OuterXml.Length) & vbCrLf
        sInfo = sInfo & "Stage: " & sStage & vbCrLf
        sInfo = sInfo & sAlarm
        sInfo = sInfo & sFile
        sInfo = sInfo & "Create User: " & NoteList(nIDX).CreateUser & vbCrLf
        sInfo = sInfo & "Create Date: " & NoteList(nIDX).CreateDate & vbCrLf
        sInfo = sInfo & "Update Date: " & NoteList(nIDX).UpdateDate & vbCrLf

        MyText.Dispose()
        MyText = Nothing

        Return sInfo

    End Function

    ''' <summary>
    ''' Removes a note's stored files and marks the entry deleted with State -1 while leaving it in
    ''' NoteList. It returns True even when a deletion fails, because each failure is caught and
    ''' ignored.
    ''' </summary>
    Public Function NoteDelete(ByVal nIDX As Long) As Boolean

        Dim sZIP As String


        Try
            NoteList(nIDX).State = -1

            ' Each named slot N maps to the file IDX.flN, and the slot's name is cleared after
            ' deletion. An exception in this block stops the remaining slots but not the folder
            ' and .dat removal below.
            If NoteList(nIDX).File1.Name <> "" Then
                FileDelete(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl1")
                NoteList(nIDX).File1.Name = ""
            End If

            If NoteList(nIDX).File2.Name <> "" Then
                FileDelete(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl2")
                NoteList(nIDX).File2.Name = ""
            End If

            If NoteList(nIDX).File3.Name <> "" Then
                FileDelete(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl3")
                NoteList(nIDX).File3.Name = ""
            End If

            If NoteList(nIDX).File4.Name <> "" Then
                FileDelete(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl4")
                NoteList(nIDX).File4.Name = ""
            End If

            If NoteList(nIDX).File5.Name <> "" Then
                FileDelete(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".fl5")
                NoteList(nIDX).File5.Name = ""
            End If

        Catch ex As Exception

        End Try

        sZIP = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX

        ' The note's folder has the IDX name with no extension. Directory.Delete without the
        ' recursive flag removes only an empty folder; a non-empty folder throws, and the catch
        ' leaves it in place.
        If System.IO.Directory.Exists(sZIP) = True Then
            Try
                System.IO.Directory.Delete(sZIP)
            Catch ex As Exception

            End Try
        End If

        Try
            ' Removes the note's own serialized file, the same one NoteFileSave writes.
            sZIP = System.IO.Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat")
            System.IO.File.Delete(sZIP)

        Catch ex As Exception

        End Try

        Return True

    End Function
    ''' <summary>
    ''' Serializes the entry at nIDX into a new document shaped as DalneNix/Note. Scalar fields
    ''' become child elements, while Point, NoteShowSK and File1 to File5 become empty elements that
    ''' carry attributes.
    ''' </summary>
    Public Function NoteToXML(ByVal nIDX As Long) As XmlDocument


        Dim MyDoc As XmlDocument = New XmlDocument
        Dim MyEncody As System.Text.Encoding = New System.Text.ASCIIEncoding
        Dim MyNode As Xml.XmlNode
        Dim MyRoot As Xml.XmlElement
        Dim MySub As Xml.XmlElement

        MyNode = MyDoc.CreateElement("DalneNix")
        ' Setting InnerText gives DalneNix a single-space text node as its first child, ahead of the
        ' Note element appended below.
        MyNode.InnerText = " "

        ' The declaration is appended before the root element so that it is the first node of the
        ' document.
        MyDoc.AppendChild(MyDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        MyDoc.AppendChild(MyNode)

        MyRoot = MyDoc.CreateElement("Note")
        MyNode.AppendChild(MyRoot)

        ' XMLInnerText appends to the last child of the node it is given, so every field from here
        ' on goes inside the Note element, the last child of DalneNix.
        XMLInnerText(MyNode, MyDoc, "IDX", NoteList(nIDX).IDX)
        XMLInnerText(MyNode, MyDoc, "Group", NoteList(nIDX).Group)
        XMLInnerText(MyNode, MyDoc, "Level", NoteList(nIDX).Level)
        ' Colors are written through setColor here and read back through getColor in XMLToNote, so
        ' the two must keep matching formats.
        XMLInnerText(MyNode, MyDoc, "Color", setColor(NoteList(nIDX).Color))
        XMLInnerText(MyNode, MyDoc, "Opacity", NoteList(nIDX).Opacity)
        XMLInnerText(MyNode, MyDoc, "BackTransparency", NoteList(nIDX).BackTransparency)
        XMLInnerText(MyNode, MyDoc, "TopMovePoint", NoteList(nIDX).TopMovePoint)
        XMLInnerText(MyNode, MyDoc, "LeftMovePoint", NoteList(nIDX).LeftMovePoint)
        XMLInnerText(MyNode, MyDoc, "AddOn", NoteList(nIDX).AddOn)
        XMLInnerText(MyNode, MyDoc, "AddOnConfig", NoteList(nIDX).AddOnConfig)
        XMLInnerText(MyNode, MyDoc, "AddOnString", NoteList(nIDX).AddOnString)

        XMLInnerText(MyNode, MyDoc, "Subject", NoteList(nIDX).Subject)
        XMLInnerText(MyNode, MyDoc, "SubjectAlign", NoteList(nIDX).SubjectAlign)
        XMLInnerText(MyNode, MyDoc, "SubjectFont", NoteList(nIDX).SubjectFont)
        XMLInnerText(MyNode, MyDoc, "NoteICon", NoteList(nIDX).NoteICon)
        XMLInnerText(MyNode, MyDoc, "SubjectColor", setColor(NoteList(nIDX).SubjectColor))

        ' XMLInnerText returns the element it created, so the attributes below land on Point
        ' itself.
        MySub = XMLInnerText(MyNode, MyDoc, "Point", "")
        XMLAttributesAppend(MyDoc, MySub, "Top", NoteList(nIDX).Point.Top)
        XMLAttributesAppend(MyDoc, MySub, "Left", NoteList(nIDX).Point.Left)
        XMLAttributesAppend(MyDoc, MySub, "Width", NoteList(nIDX).Point.Width)
        XMLAttributesAppend(MyDoc, MySub, "Height", NoteList(nIDX).Point.Height)

        XMLInnerText(MyNode, MyDoc, "Text", NoteList(nIDX).Text)
        XMLInnerText(MyNode, MyDoc, "Password", NoteList(nIDX).Password)
        XMLInnerText(MyNode, MyDoc, "ImeMode", NoteList(nIDX).ImeMode)

        ' 기능
        XMLInnerText(MyNode, MyDoc, "NoteReadOnly", NoteList(nIDX).NoteReadOnly)
        XMLInnerText(MyNode, MyDoc, "AutoHidden", NoteList(nIDX).AutoHidden)
        XMLInnerText(MyNode, MyDoc, "NoteLock", NoteList(nIDX).NoteLock)
        XMLInnerText(MyNode, MyDoc, "TopMost", NoteList(nIDX).TopMost)
        XMLInnerText(MyNode, MyDoc, "BottomMost", NoteList(nIDX).BottomMost)
        XMLInnerText(MyNode, MyDoc, "TaskBarShow", NoteList(nIDX).TaskBarShow)
        XMLInnerText(MyNode, MyDoc, "SubjectBarShow", NoteList(nIDX).SubjectBarShow)
        XMLInnerText(MyNode, MyDoc, "ScrollBarShow", NoteList(nIDX).ScrollBarShow)

        XMLInnerText(MyNode, MyDoc, "ScreenPoing", NoteList(nIDX).ScreenPoing)


        XMLInnerText(MyNode, MyDoc, "ShortcutKey", NoteList(nIDX).ShortcutKey)
        MySub = XMLInnerText(MyNode, MyDoc, "NoteShowSK", "")
        XMLAttributesAppend(MyDoc, MySub, "Ctrl", NoteList(nIDX).NoteShowSK.Ctrl)
        XMLAttributesAppend(MyDoc, MySub, "Alt", NoteList(nIDX).NoteShowSK.Alt)
        XMLAttributesAppend(MyDoc, MySub, "Shift", NoteList(nIDX).NoteShowSK.Shift)
        XMLAttributesAppend(MyDoc, MySub, "Key", NoteList(nIDX).NoteShowSK.Key)

        XMLInnerText(MyNode, MyDoc, "TextFromSubject", NoteList(nIDX).TextFromSubject)
        XMLInnerText(MyNode, MyDoc, "WordWrap", NoteList(nIDX).WordWrap)
        XMLInnerText(MyNode, MyDoc, "SendUsers", NoteList(nIDX).SendUsers)

        XMLInnerText(MyNode, MyDoc, "State", NoteList(nIDX).State)

        ' Every attachment slot is written, including an unused one whose Name is empty.
        MySub = XMLInnerText(MyNode, MyDoc, "File1", "")
        XMLAttributesAppend(MyDoc, MySub, "Name", NoteList(nIDX).File1.Name)
        XMLAttributesAppend(MyDoc, MySub, "Size", NoteList(nIDX).File1.Size)
        XMLAttributesAppend(MyDoc, MySub, "Path", NoteList(nIDX).File1.Path)
        XMLAttributesAppend(MyDoc, MySub, "UploadDate", NoteList(nIDX).File1.UploadDate)

        MySub = XMLInnerText(MyNode, MyDoc, "File2", "")
        XMLAttributesAppend(MyDoc, MySub, "Name", NoteList(nIDX).File2.Name)
        XMLAttributesAppend(MyDoc, MySub, "Size", NoteList(nIDX).File2.Size)
        XMLAttributesAppend(MyDoc, MySub, "Path", NoteList(nIDX).File2.Path)
        XMLAttributesAppend(MyDoc, MySub, "UploadDate", NoteList(nIDX).File2.UploadDate)

        MySub = XMLInnerText(MyNode, MyDoc, "File3", "")
        XMLAttributesAppend(MyDoc, MySub, "Name", NoteList(nIDX).File3.Name)
        XMLAttributesAppend(MyDoc, MySub, "Size", NoteList(nIDX).File3.Size)
        XMLAttributesAppend(MyDoc, MySub, "Path", NoteList(nIDX).File3.Path)
        XMLAttributesAppend(MyDoc, MySub, "UploadDate", NoteList(nIDX).File3.UploadDate)

        MySub = XMLInnerText(MyNode, MyDoc, "File4", "")
        XMLAttributesAppend(MyDoc, MySub, "Name", NoteList(nIDX).File4.Name)
        XMLAttributesAppend(MyDoc, MySub, "Size", NoteList(nIDX).File4.Size)
        XMLAttributesAppend(MyDoc, MySub, "Path", NoteList(nIDX).File4.Path)
        XMLAttributesAppend(MyDoc, MySub, "UploadDate", NoteList(nIDX).File4.UploadDate)

        MySub = XMLInnerText(MyNode, MyDoc, "File5", "")
        XMLAttributesAppend(MyDoc, MySub, "Name", NoteList(nIDX).File5.Name)
        XMLAttributesAppend(MyDoc, MySub, "Size", NoteList(nIDX).File5.Size)
        XMLAttributesAppend(MyDoc, MySub, "Path", NoteList(nIDX).File5.Path)
        XMLAttributesAppend(MyDoc, MySub, "UploadDate", NoteList(nIDX).File5.UploadDate)

        XMLInnerText(MyNode, MyDoc, "CreateUser", NoteList(nIDX).CreateUser)
        XMLInnerText(MyNode, MyDoc, "CreateDate", NoteList(nIDX).CreateDate)
        XMLInnerText(MyNode, MyDoc, "UpdateDate", NoteList(nIDX).UpdateDate)


        Return MyDoc

    End Function

    ''' <summary>
    ''' Rebuilds a NoteType from a document in the NoteToXML layout. Everything runs inside one Try,
    ''' so the first exception ends reading and the partly filled note is returned with every later
    ''' field at its default; no error reaches the caller.
    ''' </summary>
    Public Function XMLToNote(ByVal xDoc As XmlDocument) As NoteType


        Dim MyEncody As System.Text.Encoding = New System.Text.ASCIIEncoding
        Dim MyPoint As XmlNode
        Dim MyNodeList As XmlNodeList
        Dim MyRoot As System.Xml.XmlElement
        Dim tmpNote As NoteType

        Try


            MyRoot = xDoc.DocumentElement

            MyNodeList = MyRoot.ChildNodes
            ' Fields are taken from the children of the first child node of the document element.
            ' Whatever node NoteToXML places first under DalneNix therefore decides what is read.
            MyNodeList = MyNodeList.Item(0).ChildNodes


            ' Each field is fetched through FindNodeInnerText with its element name and an empty
            ' default. Fields that are not strings are then converted by getInteger, getBoolean,
            ' getColor or getDate.
            tmpNote.IDX = FindNodeInnerText(MyNodeList, "IDX", "")
            tmpNote.Group = FindNodeInnerText(MyNodeList, "Group", "")
            tmpNote.Level = getInteger(FindNodeInnerText(MyNodeList, "Level", ""))
            ' Opacity, and State further down, are converted from text by implicit conversion
            ' rather than by a helper. Empty or non-numeric text therefore throws and ends reading
            ' at that field.
            tmpNote.Opacity = FindNodeInnerText(MyNodeList, "Opacity", "")
            tmpNote.BackTransparency = getBoolean(FindNodeInnerText(MyNodeList, "BackTransparency", ""))
            tmpNote.TopMovePoint = getInteger(FindNodeInnerText(MyNodeList, "TopMovePoint", ""))
            tmpNote.LeftMovePoint = getInteger(FindNodeInnerText(MyNodeList, "LeftMovePoint", ""))
            tmpNote.AddOn = FindNodeInnerText(MyNodeList, "AddOn", "")
            tmpNote.AddOnConfig = FindNodeInnerText(MyNodeList, "AddOnConfig", "")
            tmpNote.AddOnString = FindNodeInnerText(MyNodeList, "AddOnString", "")
            tmpNote.Subject = FindNodeInnerText(MyNodeList, "Subject", "")
            tmpNote.SubjectAlign = getInteger(FindNodeInnerText(MyNodeList, "SubjectAlign", ""))
            tmpNote.SubjectFont = FindNodeInnerText(MyNodeList, "SubjectFont", "")
            tmpNote.NoteICon = FindNodeInnerText(MyNodeList, "NoteICon", "")
            tmpNote.SubjectColor = getColor(FindNodeInnerText(MyNodeList, "SubjectColor", ""))




            tmpNote.Color = getColor(FindNodeInnerText(MyNodeList, "Color", ""))
            tmpNote.Text = FindNodeInnerText(MyNodeList, "Text", "")
            tmpNote.Password = FindNodeInnerText(MyNodeList, "Password", "")

            tmpNote.ImeMode = getInteger(FindNodeInnerText(MyNodeList, "ImeMode", ""))

            tmpNote.NoteReadOnly = getBoolean(FindNodeInnerText(MyNodeList, "NoteReadOnly", ""))
            tmpNote.AutoHidden = getBoolean(FindNodeInnerText(MyNodeList, "AutoHidden", ""))
            tmpNote.NoteLock = getBoolean(FindNodeInnerText(MyNodeList, "NoteLock", ""))
            tmpNote.TopMost = getBoolean(FindNodeInnerText(MyNodeList, "TopMost", ""))
            tmpNote.BottomMost = getBoolean(FindNodeInnerText(MyNodeList, "BottomMost", ""))
            tmpNote.TaskBarShow = getBoolean(FindNodeInnerText(MyNodeList, "TaskBarShow", ""))
            tmpNote.SubjectBarShow = getBoolean(FindNodeInnerText(MyNodeList, "SubjectBarShow", ""))
            tmpNote.ScrollBarShow = getBoolean(FindNodeInnerText(MyNodeList, "ScrollBarShow", ""))

            tmpNote.ScreenPoing = FindNodeInnerText(MyNodeList, "ScreenPoing", "")

            tmpNote.ShortcutKey = getBoolean(FindNodeInnerText(MyNodeList, "ShortcutKey", ""))
            MyPoint = FindNode(MyNodeList, "NoteShowSK")
            tmpNote.NoteShowSK.Alt = getBoolean(FindAttributeText(MyPoint, "Alt", ""))
            tmpNote.NoteShowSK.Ctrl = getBoolean(FindAttributeText(MyPoint, "Ctrl", ""))
            tmpNote.NoteShowSK.Shift = getBoolean(FindAttributeText(MyPoint, "Shift", ""))
            tmpNote.NoteShowSK.Key = FindAttributeText(MyPoint, "Key", "")

            tmpNote.WordWrap = getBoolean(FindNodeInnerText(MyNodeList, "WordWrap", ""))

            tmpNote.TextFromSubject = getBoolean(FindNodeInnerText(MyNodeList, "TextFromSubject", ""))
            tmpNote.SendUsers = FindNodeInnerText(MyNodeList, "SendUsers", "")

            tmpNote.State = FindNodeInnerText(MyNodeList, "State", "")

            ' Point and the File elements are read only when FindNode finds them, so a missing
            ' element keeps the structure's default zero and empty values.
            MyPoint = FindNode(MyNodeList, "Point")
            If Not IsNothing(MyPoint) Then
                tmpNote.Point.Top = getInteger(FindAttributeText(MyPoint, "Top", ""))
                tmpNote.Point.Left = getInteger(FindAttributeText(MyPoint, "Left", ""))
                tmpNote.Point.Width = getInteger(FindAttributeText(MyPoint, "Width", ""))
                tmpNote.Point.Height = getInteger(FindAttributeText(MyPoint, "height", ""))
            End If

            ' Each attachment has its own inner Try, so a bad slot stays partly filled without
            ' stopping the remaining slots or the date fields after them.
            MyPoint = FindNode(MyNodeList, "File1")
            If Not IsNothing(MyPoint) Then
                Try

                    tmpNote.File1.Name = FindAttributeText(MyPoint, "Name", "")
                    tmpNote.File1.Size = getInteger(FindAttributeText(MyPoint, "Size", ""))
                    tmpNote.File1.Path = FindAttributeText(MyPoint, "Path", "")
                    tmpNote.File1.UploadDate = getDate(FindAttributeText(MyPoint, "UploadDate", ""))
                Catch ex As Exception

                End Try
            End If

            MyPoint = FindNode(MyNodeList, "File2")
            If Not IsNothing(MyPoint) Then
                Try
                    tmpNote.File2.Name = FindAttributeText(MyPoint, "Name", "")
                    tmpNote.File2.Size = getInteger(FindAttributeText(MyPoint, "Size", ""))
                    tmpNote.File2.Path = FindAttributeText(MyPoint, "Path", "")
                    tmpNote.File2.UploadDate = getDate(FindAttributeText(MyPoint, "UploadDate", ""))
                Catch ex As Exception

                End Try
            End If
            MyPoint = FindNode(MyNodeList, "File3")
            If Not IsNothing(MyPoint) Then
                Try

                    tmpNote.File3.Name = FindAttributeText(MyPoint, "Name", "")
                    tmpNote.File3.Size = getInteger(FindAttributeText(MyPoint, "Size", ""))
                    tmpNote.File3.Path = FindAttributeText(MyPoint, "Path", "")
                    tmpNote.File3.UploadDate = getDate(FindAttributeText(MyPoint, "UploadDate", ""))
                Catch ex As Exception

                End Try
            End If
            MyPoint = FindNode(MyNodeList, "File4")
            If Not IsNothing(MyPoint) Then
                Try

                    tmpNote.File4.Name = FindAttributeText(MyPoint, "Name", "")
                    tmpNote.File4.Size = getInteger(FindAttributeText(MyPoint, "Size", ""))
                    tmpNote.File4.Path = FindAttributeText(MyPoint, "Path", "")
                    tmpNote.File4.UploadDate = getDate(FindAttributeText(MyPoint, "UploadDate", ""))
                Catch ex As Exception

                End Try
            End If
            MyPoint = FindNode(MyNodeList, "File5")
            If Not IsNothing(MyPoint) Then
                Try

                    tmpNote.File5.Name = FindAttributeText(MyPoint, "Name", "")
                    tmpNote.File5.Size = getInteger(FindAttributeText(MyPoint, "Size", ""))
                    tmpNote.File5.Path = FindAttributeText(MyPoint, "Path", "")
                    tmpNote.File5.UploadDate = getDate(FindAttributeText(MyPoint, "UploadDate", ""))
                Catch ex As Exception

                End Try
            End If

            tmpNote.CreateUser = FindNodeInnerText(MyNodeList, "CreateUser", "")
            tmpNote.CreateDate = getDate(FindNodeInnerText(MyNodeList, "CreateDate", ""))
            tmpNote.UpdateDate = getDate(FindNodeInnerText(MyNodeList, "UpdateDate", ""))


        Catch ex As Exception


        End Try

        Return tmpNote


    End Function

    ''' <summary>
    ''' Replaces NoteList with one entry for each non-empty .dat file in the program data folder,
    ''' parsing each file through FileXMLLoad and XMLToNote.
    ''' </summary>
    Public Sub NoteRead()

        Dim tmpFileInfo As System.IO.FileInfo
        Dim tmpDirView() As String
        Dim sTmp As String


        Dim sPath As String = System.IO.Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\")
        Dim sFile As String = ""

        ReDim tmpDirView(-1)


        sPath = sPath & "*.dat"

        ' Dir keeps its own enumeration state. The first call takes the pattern, and each later
        ' Dir() without arguments returns the next match or an empty string. No other Dir call
        ' with a pattern may run before the loop ends, including one from an event handler run by
        ' DoEvents.
        sTmp = Dir(sPath, FileAttribute.Normal)

        Do While sTmp <> ""
            Application.DoEvents()
            sFile = System.IO.Path.GetFullPath(DalnenixConfig.ProgramDataPath & "\" & sTmp)
            Try
                tmpFileInfo = My.Computer.FileSystem.GetFileInfo(sFile)
                ' Files of zero length are left out, and a file whose information cannot be read
                ' is skipped by the catch.
                If (GetAttr(sFile) And FileAttribute.Normal) = 0 And tmpFileInfo.Length > 0 Then
                    ' Grows the name list by one slot for each accepted file.
                    ReDim Preserve tmpDirView(tmpDirView.Length)
                    tmpDirView(tmpDirView.Length - 1) = sTmp
                End If
            Catch ex As Exception

            End Try
            sTmp = Dir()
        Loop

        Dim nLine As Integer = 0

        ' NoteList is emptied first, then rebuilt in the order Dir returned the names.
        ReDim NoteList(-1)
        For nLine = 0 To tmpDirView.Length - 1
            Application.DoEvents()
            ' Each entry is loaded from the file's contents, so its IDX comes from inside the file
            ' and not from the file name.
            ReDim Preserve NoteList(nLine)
            NoteList(nLine) = XMLToNote(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\" & tmpDirView(nLine)))
        Next

    End Sub


    ''' <summary>
    ''' Loads the note stored under the key sIDX and returns its index. An unknown key first gets a
    ''' new entry holding only the key, so that the file name can be built from it; that entry stays
    ''' in NoteList even if loading then fails and -1 is returned.
    ''' </summary>
    Public Function NoteFileRead(ByVal sIDX As String) As Integer

        Dim nIDX As Integer
        nIDX = getNoteIndex(sIDX)
        If nIDX < 0 Then
            ReDim Preserve NoteList(NoteList.Length)
            '   추가됨
            nIDX = NoteList.Length - 1
            NoteList(nIDX).IDX = sIDX
        End If

        ' nIDX is an Integer, so this call binds to the Long overload by widening instead of
        ' calling itself again.
        Return NoteFileRead(nIDX)

    End Function

    ''' <summary>
    ''' Replaces the whole entry at nIDX with the note parsed from IDX.dat, which also clears _Form.
    ''' Because XMLToNote catches its own errors, only a failure outside it, such as an exception
    ''' from FileXMLLoad or an index outside the array, shows a message box and returns -1.
    ''' </summary>
    Public Function NoteFileRead(ByVal nIDX As Long) As Integer


        Try
            NoteList(nIDX) = XMLToNote(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat"))

        Catch ex As Exception
            MsgBox(ex.Message)
            Return -1
        End Try

        Return nIDX


    End Function


    ''' <summary>
    ''' Writes the entry at nIDX to IDX.dat in the layout that XMLToNote reads. It returns False if
    ''' building or saving the document throws, and True otherwise.
    ''' </summary>
    Public Function NoteFileSave(ByVal nIDX As Integer) As Boolean

        Try

            FileXMLSave(DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat", NoteToXML(nIDX))

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function
End Module
