''' <summary>
''' Keeps the program's schedule entries in one shared array, ScheduleList, and moves them to and
''' from an XML file. ScheduleFileSave builds the document with ScheduleToXML, and ScheduleFileRead
''' passes the loaded document to XMLToSchedule, which refills the array in saved order. The other
''' routines take an array position, which getScheduleIndex finds from an IDX string.
''' getScheduleInfo formats a Korean description of that entry, getScheduleFlag tests whether a
''' given minute matches it, and getNextDate steps forward minute by minute through getScheduleFlag
''' to find the next match. Type selects the mode: 0 none, 1 a single date, 2 yearly, 3 monthly, 4
''' daily, 5 hourly.
''' </summary>
Module modSchedule
    ''' <summary>
    ''' Declared with upper bound -1, so it starts as an empty array of Length 0 and the loops below
    ''' run zero times instead of failing on Nothing.
    ''' </summary>
    Public ScheduleList(-1) As ScheduleType
    Structure ScheduleType
        Dim IDX As String                'IDX
        Dim Type As Integer             'Note Type
        Dim Subject As String           '제목
        Dim Group As String             '그룹
        Dim Year As Integer             '년
        Dim Month As Integer            '월
        Dim Day As Integer              '일
        Dim Hour As Integer             '시간
        Dim Minute As Integer           '분
        ''' <summary>
        ''' Read by position with Mid: character 1 is Sunday through character 7 Saturday, and "1"
        ''' marks an active day; it is consulted only when Day is 0.
        ''' </summary>
        Dim Week As String              '주간 0 1111111 [일월화수목금토]
        Dim SoundFile As String         'Sound File Name
        Dim RunFile As String           'Run File Name
        Dim Command As Integer          'Command
        Dim NoteIDX As String           'NoteIDX
        Dim NoteEffect As Boolean       'NoteEffect
        Dim EndDelete As Boolean        'EndDelete
        Dim Text As String              'Text
        Dim Stage As String             '단계 장기, 입력
        Dim Rate As Integer             '빈도 1~10 단계
        Dim PopupWaitTime As Integer    '팝업그리고 대기하는 시간
        Dim PopupNextTime As Integer    '팝업후 다음 팝업까지의 시간

        '반복 안될 경우 스케줄생성후 날짜와 시간을 여기에 기억시키고 나중에 또 날짜가 되면 반복 안되도록
        Dim ScheduleMapping As Boolean '스케줄 확인용...돌리고 나서 처리 했으면 True
        ''' <summary>
        ''' Neither ScheduleToXML nor XMLToSchedule touches this field or ScheduleMapping, so they
        ''' do not survive a save and reload.
        ''' </summary>
        Dim _Label As Windows.Forms.Label

        Dim CreateUser As String
        Dim CreateDate As DateTime 'Created Date
        Dim UpdateDate As DateTime 'Updated Date

        ''' <summary>
        ''' When non-empty, getScheduleFlag parses it with CDate, and its date and time replace
        ''' every other timing field.
        ''' </summary>
        Dim ScheduleDate As String
    End Structure

    ''' <summary>
    ''' Linear search that returns the first position whose IDX matches, or -1 when none matches or
    ''' the list is empty.
    ''' </summary>
    Function getScheduleIndex(ByVal sIDX As String) As Integer
        For i = 0 To ScheduleList.Length - 1
            If ScheduleList(i).IDX = sIDX Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Writes a DalneNix root whose Schedule element carries a Count attribute equal to the array
    ''' length, then one Data element per entry with each saved field as an attribute.
    ''' </summary>
    Function ScheduleToXML() As System.Xml.XmlDocument
        Dim xDoc As New System.Xml.XmlDocument()
        Dim xDec As System.Xml.XmlNode = xDoc.CreateElement("DalneNix")
        xDec.InnerText = " "

        ' The declaration is appended before the root element because an XmlDocument requires it
        ' to be the first node.
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xDec)

        Dim xEl As System.Xml.XmlElement = xDoc.CreateElement("Schedule") : Dim xAtt As System.Xml.XmlAttribute
        ' Count is recorded before any Data element is written; XMLToSchedule uses it as its loop
        ' bound and compares it with the nodes it finds.
        xAtt = xDoc.CreateAttribute("Count") : xAtt.Value = ScheduleList.Length : xEl.Attributes.Append(xAtt) : xDec.AppendChild(xEl)

        ' An exception inside the loop stops it, but the entries added so far stay in the
        ' document, which is still returned.
        Try
            For i = 0 To ScheduleList.Length - 1
                Dim xData As System.Xml.XmlElement = XMLInnerText(xDec, xDoc, "Data", "")
                XMLAttributesAppend(xDoc, xData, "IDX", ScheduleList(i).IDX)
                XMLAttributesAppend(xDoc, xData, "Type", ScheduleList(i).Type)
                XMLAttributesAppend(xDoc, xData, "Subject", ScheduleList(i).Subject)
                XMLAttributesAppend(xDoc, xData, "Group", ScheduleList(i).Group)
                XMLAttributesAppend(xDoc, xData, "Year", ScheduleList(i).Year)
                XMLAttributesAppend(xDoc, xData, "Month", ScheduleList(i).Month)
                XMLAttributesAppend(xDoc, xData, "Day", ScheduleList(i).Day)
                XMLAttributesAppend(xDoc, xData, "Hour", ScheduleList(i).Hour)
                XMLAttributesAppend(xDoc, xData, "Minute", ScheduleList(i).Minute)
                XMLAttributesAppend(xDoc, xData, "Week", ScheduleList(i).Week)
                XMLAttributesAppend(xDoc, xData, "Text", ScheduleList(i).Text)
                XMLAttributesAppend(xDoc, xData, "SoundFile", ScheduleList(i).SoundFile)
                XMLAttributesAppend(xDoc, xData, "RunFile", ScheduleList(i).RunFile)
                XMLAttributesAppend(xDoc, xData, "Command", ScheduleList(i).Command)
                XMLAttributesAppend(xDoc, xData, "NoteIDX", ScheduleList(i).NoteIDX)
                XMLAttributesAppend(xDoc, xData, "NoteEffect", ScheduleList(i).NoteEffect)
                XMLAttributesAppend(xDoc, xData, "EndDelete", ScheduleList(i).EndDelete)
                XMLAttributesAppend(xDoc, xData, "Stage", ScheduleList(i).Stage)
                XMLAttributesAppend(xDoc, xData, "Rate", ScheduleList(i).Rate)
                XMLAttributesAppend(xDoc, xData, "PopupWaitTime", ScheduleList(i).PopupWaitTime)
                XMLAttributesAppend(xDoc, xData, "PopupNextTime", ScheduleList(i).PopupNextTime)
                XMLAttributesAppend(xDoc, xData, "ScheduleDate", ScheduleList(i).ScheduleDate)
                XMLAttributesAppend(xDoc, xData, "CreateUser", ScheduleList(i).CreateUser)
                XMLAttributesAppend(xDoc, xData, "CreateDate", ScheduleList(i).CreateDate)
                XMLAttributesAppend(xDoc, xData, "UpdateDate", ScheduleList(i).UpdateDate)
            Next
        Catch ex As Exception

        End Try
        Return xDoc
    End Function

    ''' <summary>
    ''' Expects the root's first child to be the Schedule element holding Count, and that element's
    ''' children to be the Data nodes in saved order.
    ''' </summary>
    Sub XMLToSchedule(ByVal xDoc As System.Xml.XmlDocument)
        Dim xEle As System.Xml.XmlElement = xDoc.DocumentElement() : Dim xNodeList As System.Xml.XmlNodeList = xEle.ChildNodes
        Dim xNode As System.Xml.XmlNode : Dim iCount As Integer : Dim nodeData As New modNote.NoteType

        xNode = xNodeList.Item(0)

        ' Count becomes the number of entries to rebuild, converted implicitly from the attribute
        ' text to Integer.
        iCount = FindAttributeText(xNode, "Count", "")

        xNodeList = xNodeList.Item(0).ChildNodes
        ' A mismatch only shows a message box; loading still runs for Count entries.
        If iCount <> xNodeList.Count Then MsgBox("알람 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")

        For i = 0 To iCount - 1
            xNode = xNodeList.Item(i)

            ' ReDim Preserve to upper bound i sets the length to i+1 on each pass. After the loop
            ' the array therefore holds exactly Count entries, even if it held more before. When
            ' Count is 0 the loop is skipped and the old array is left as it was.
            ReDim Preserve ScheduleList(i)

            ScheduleList(i).IDX = FindAttributeText(xNode, "IDX", "")
            ScheduleList(i).Type = getInteger(FindAttributeText(xNode, "Type", ""))
            ScheduleList(i).Subject = FindAttributeText(xNode, "Subject", "")
            ScheduleList(i).Group = FindAttributeText(xNode, "Group", "")
            ScheduleList(i).Year = getInteger(FindAttributeText(xNode, "Year", ""))
            ScheduleList(i).Month = getInteger(FindAttributeText(xNode, "Month", ""))
            ScheduleList(i).Day = getInteger(FindAttributeText(xNode, "Day", ""))
            ScheduleList(i).Hour = getInteger(FindAttributeText(xNode, "Hour", ""))
            ScheduleList(i).Minute = getInteger(FindAttributeText(xNode, "Minute", ""))
            ScheduleList(i).Week = FindAttributeText(xNode, "Week", "")
            ScheduleList(i).Text = FindAttributeText(xNode, "Text", "")
            ScheduleList(i).SoundFile = FindAttributeText(xNode, "SoundFile", "")
            ScheduleList(i).RunFile = FindAttributeText(xNode, "RunFile", "")
            ScheduleList(i).Command = getInteger(FindAttributeText(xNode, "Command", ""))
            ScheduleList(i).NoteIDX = FindAttributeText(xNode, "NoteIDX", "")
            ScheduleList(i).NoteEffect = getBoolean(FindAttributeText(xNode, "NoteEffect", ""))
            ScheduleList(i).EndDelete = getBoolean(FindAttributeText(xNode, "EndDelete", ""))
            ScheduleList(i).Stage = FindAttributeText(xNode, "Stage", "")
            ScheduleList(i).Rate = getInteger(FindAttributeText(xNode, "Rate", ""))
            ' Assigned straight from the attribute text, relying on Visual Basic's implicit
            ' string-to-Integer conversion rather than getInteger.
            ScheduleList(i).PopupWaitTime = FindAttributeText(xNode, "PopupWaitTime", "")
            ScheduleList(i).PopupNextTime = FindAttributeText(xNode, "PopupNextTime", "")
            ScheduleList(i).ScheduleDate = FindAttributeText(xNode, "ScheduleDate", "")
            ScheduleList(i).CreateUser = FindAttributeText(xNode, "CreateUser", "")
            ScheduleList(i).CreateDate = getDate(FindAttributeText(xNode, "CreateDate", ""))
            ScheduleList(i).UpdateDate = getDate(FindAttributeText(xNode, "UpdateDate", ""))
        Next
    End Sub

    ''' <summary>
    ''' Returns the Korean description of entry aIDX's timing. With Day 0 the day part becomes the
    ''' weekday list. Example: Week "0100010" with Type 3, Hour 9 and Minute 30 gives "매월 매주 월금 요일
    ''' 9시 30분 ". Types 4 and 5 ignore the day part, and a Type outside 0–5 returns an empty string.
    ''' </summary>
    Function getScheduleInfo(ByVal aIDX As Integer) As String
        '스케줄에 맞는 문자열 기준대로 생성
        Dim sText As String = "" : Dim Joyil As String = ""
        If ScheduleList(aIDX).Day > 0 Then
            Joyil = ScheduleList(aIDX).Day
        Else
            Joyil = "매주 "
            If Mid(ScheduleList(aIDX).Week, 1, 1) = "1" Then Joyil &= "일"
            If Mid(ScheduleList(aIDX).Week, 2, 1) = "1" Then Joyil &= "월"
            If Mid(ScheduleList(aIDX).Week, 3, 1) = "1" Then Joyil &= "화"
            If Mid(ScheduleList(aIDX).Week, 4, 1) = "1" Then Joyil &= "수"
            If Mid(ScheduleList(aIDX).Week, 5, 1) = "1" Then Joyil &= "목"
            If Mid(ScheduleList(aIDX).Week, 6, 1) = "1" Then Joyil &= "금"
            If Mid(ScheduleList(aIDX).Week, 7, 1) = "1" Then Joyil &= "토"
            Joyil &= " 요"
        End If
        Select Case ScheduleList(aIDX).Type
            Case 0 : sText = "없음"
            Case 1 : sText = ScheduleList(aIDX).Year & "년 " & ScheduleList(aIDX).Month & "월 " & Joyil & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
            Case 2 : sText = "매년 " & ScheduleList(aIDX).Month & "월 " & Joyil & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
            Case 3 : sText = "매월 " & Joyil & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
            Case 4 : sText = "매일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
            Case 5 : sText = "매시 " & ScheduleList(aIDX).Minute & "분 "
        End Select
        Return sText
    End Function

    ''' <summary>
    ''' True as soon as any entry's NoteIDX equals nIDX, and False for an empty list.
    ''' </summary>
    Function NoteScheduleLink(ByVal nIDX As String) As Boolean
        Dim bResult As Boolean = False
        For i = 0 To ScheduleList.Length - 1
            If ScheduleList(i).NoteIDX = nIDX Then
                bResult = True
                Exit For
            End If
        Next
        Return bResult
    End Function


    ''' <summary>
    ''' Checks whether minute sDate fires entry aIDX; seconds are ignored. Each Type takes its fixed
    ''' parts from the entry and its repeating parts from sDate, so the repeating parts always
    ''' match. The final comparison therefore tests only the fixed parts. A Type of 0 or below
    ''' returns False.
    ''' </summary>
    Function getScheduleFlag(ByVal aIDX As Integer, ByVal sDate As Date) As Boolean
        Dim bScheduleFlag As Boolean = False : Dim d As Integer : Dim h As Integer : Dim m As Integer : Dim mon As Integer
        Dim bDayUse As Boolean : Dim y As Integer

        '스케줄 타입이 없음이 아니면
        If ScheduleList(aIDX).Type > 0 Then
            ' Starts True; only the weekday check below can clear it.
            bDayUse = True

            '스케줄 타입에 올바른 값 할당
            Select Case ScheduleList(aIDX).Type
                Case 1
                    y = ScheduleList(aIDX).Year
                    mon = ScheduleList(aIDX).Month
                    d = ScheduleList(aIDX).Day
                    h = ScheduleList(aIDX).Hour
                    m = ScheduleList(aIDX).Minute
                Case 2
                    y = sDate.Year
                    mon = ScheduleList(aIDX).Month
                    d = ScheduleList(aIDX).Day
                    h = ScheduleList(aIDX).Hour
                    m = ScheduleList(aIDX).Minute
                Case 3
                    y = sDate.Year
                    mon = sDate.Month
                    d = ScheduleList(aIDX).Day
                    h = ScheduleList(aIDX).Hour
                    m = ScheduleList(aIDX).Minute
                Case 4
                    y = sDate.Year
                    mon = sDate.Month
                    d = sDate.Day
                    h = ScheduleList(aIDX).Hour
                    m = ScheduleList(aIDX).Minute
                Case 5
                    y = sDate.Year
                    mon = sDate.Month
                    d = sDate.Day
                    h = sDate.Hour
                    m = ScheduleList(aIDX).Minute
            End Select

            '스케줄 타입에 day가 0이면 일월화수목금토 로 확인
            If ScheduleList(aIDX).Day = 0 Then : d = sDate.Day
                If Mid(ScheduleList(aIDX).Week, sDate.DayOfWeek + 1, 1) = "0" Then : bDayUse = False : End If
            End If

            ' Overrides even the repeating parts, so the entry then matches only that single
            ' minute, still subject to the weekday check.
            If ScheduleList(aIDX).ScheduleDate <> "" Then
                y = CDate(ScheduleList(aIDX).ScheduleDate).Year
                mon = CDate(ScheduleList(aIDX).ScheduleDate).Month
                d = CDate(ScheduleList(aIDX).ScheduleDate).Day
                h = CDate(ScheduleList(aIDX).ScheduleDate).Hour
                m = CDate(ScheduleList(aIDX).ScheduleDate).Minute
            End If

            If sDate.Year = y And sDate.Month = mon And sDate.Day = d And sDate.Hour = h And sDate.Minute = m And bDayUse Then
                bScheduleFlag = True
            End If
        End If

        Return bScheduleFlag
    End Function

    ''' <summary>
    ''' Returns the next firing time counted from now. Type 1 with a Day returns its stored date
    ''' without a scan, and Type 0, or Type 1 with Day 0, returns Now. Repeating types with a fixed
    ''' Day first build a candidate in the current period and push it one period ahead if it has
    ''' passed. Every repeating type then scans forward from the result with getScheduleFlag.
    ''' </summary>
    Function getNextDate(ByVal aIDX As Integer) As DateTime
        Dim NextDate As Date = Now : Dim TimeCheck As Date = NextDate
        If ScheduleList(aIDX).Type = 1 And ScheduleList(aIDX).Day > 0 Then
            ' The concatenated "Y-M-D H:M" text is turned into a Date by implicit conversion.
            NextDate = ScheduleList(aIDX).Year & "-" & ScheduleList(aIDX).Month & "-" & ScheduleList(aIDX).Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute
        ElseIf ScheduleList(aIDX).Type > 1 Then
            If ScheduleList(aIDX).Day <> 0 Then
                Select Case ScheduleList(aIDX).Type
                    Case 2
                        Dim sYearCheck As String = NextDate.Year & "-" & ScheduleList(aIDX).Month & "-" & ScheduleList(aIDX).Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute
                        ' If the text is not a valid date (for example Month 2 with Day 30),
                        ' TimeCheck stays equal to Now. The candidate then is not advanced, and
                        ' the scan starts from now.
                        If IsDate(sYearCheck) Then TimeCheck = sYearCheck
                        ' If this year's date has passed, the start jumps to the same month, day
                        ' and time next year. Otherwise it stays at Now and the minute scan
                        ' reaches this year's date.
                        If NextDate > TimeCheck Then
                            NextDate = DateAdd(DateInterval.Year, 1, TimeCheck)
                        End If

                    Case 3
                        Dim sMonthCheck As String = NextDate.Year & "-" & NextDate.Month & "-" & ScheduleList(aIDX).Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute
                        If IsDate(sMonthCheck) Then TimeCheck = sMonthCheck
                        If NextDate > TimeCheck Then
                            NextDate = DateAdd(DateInterval.Month, 1, TimeCheck)
                        End If

                    Case 4
                        ' The date parts come from Now and only the hour and minute from the
                        ' entry, so no IsDate check is made before the implicit conversion.
                        TimeCheck = NextDate.Year & "-" & NextDate.Month & "-" & NextDate.Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute
                        If NextDate > TimeCheck Then
                            NextDate = DateAdd(DateInterval.Day, 1, TimeCheck)
                        End If

                    Case 5
                        TimeCheck = NextDate.Year & "-" & NextDate.Month & "-" & NextDate.Day & " " & NextDate.Hour & ":" & ScheduleList(aIDX).Minute
                        If NextDate > TimeCheck Then
                            NextDate = DateAdd(DateInterval.Hour, 1, TimeCheck)
                        End If

                End Select
            End If

            'Next Date 가 매주로 돌리고 있을 경우
            Dim nextFlag As Boolean = False
            ' 581600 minutes is about 404 days, longer than any year. Counting from 0 lets the
            ' start minute itself match. DoEvents keeps the UI responsive across up to that many
            ' getScheduleFlag calls. If nothing matches, NextDate keeps its start value.
            For ii = 0 To 581600
                Application.DoEvents()
                If getScheduleFlag(aIDX, DateAdd(DateInterval.Minute, ii, NextDate)) Then
                    NextDate = DateAdd(DateInterval.Minute, ii, NextDate) : Exit For
                End If
            Next

        End If

        Return NextDate
    End Function

    ''' <summary>
    ''' Loads Schedule.cnf from the program data path into ScheduleList. Any exception returns
    ''' False, and entries already rebuilt before the failure remain in the array.
    ''' </summary>
    Function ScheduleFileRead() As Boolean
        Try
            XMLToSchedule(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\Schedule.cnf"))
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Writes the document from ScheduleToXML to the same file that ScheduleFileRead loads,
    ''' returning False on any exception.
    ''' </summary>
    Function ScheduleFileSave() As Boolean
        Try
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\Schedule.cnf", ScheduleToXML())
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
End Module
