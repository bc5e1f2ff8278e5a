Option Explicit On
Module modSchedule
	Structure ScheduleType
		Dim IDX As String
		''' <summary>
		''' The repeat rule as used by getScheduleFlag: 0 never fires, 1 fires on one fixed date, 2
		''' yearly, 3 monthly, 4 daily, 5 hourly.
		''' </summary>
		Dim Type As Integer
		Dim Subject As String
		Dim Group As String
		Dim Year As Integer
		Dim Month As Integer
		''' <summary>
		''' Day 0 switches the entry to weekday mode, where Week holds seven '0'/'1' characters
		''' starting with Sunday.
		''' </summary>
		Dim Day As Integer
		Dim Hour As Integer
		Dim Minute As Integer
		Dim Week As String
		Dim SoundFile As String
		Dim RunFile As String
		Dim Command As Integer
		Dim NoteIDX As String
		Dim NoteEffect As Boolean
		Dim EndDelete As Boolean

		Dim Text As String
		Dim Stage As String
		Dim Rate As Integer
		Dim PopupWaitTime As Integer
		Dim PopupNextTime As Integer
		''' <summary>
		''' ScheduleMapping and _Label are not written by ScheduleToXML, so they exist only in
		''' memory.
		''' </summary>
		Dim ScheduleMapping As Boolean
		Dim _Label As Label

		Dim CreateUser As String
		Dim CreateDate As DateTime
		Dim UpdateDate As DateTime
		''' <summary>
		''' A non-empty ScheduleDate is parsed with CDate and overrides the date and time fields in
		''' getScheduleFlag.
		''' </summary>
		Dim ScheduleDate As String
	End Structure

	Public ScheduleList(-1) As ScheduleType

	''' <summary>
	''' Linear search by IDX. Returns the first matching position, or -1 when no entry matches.
	''' </summary>
	Public Function getScheduleIndex(ByVal IDX As String) As Integer
		For i As Integer = 0 To ScheduleList.Length - 1
			If ScheduleList(i).IDX = IDX Then
				Return i
			End If
		Next
		Return -1
	End Function

	Public Function ScheduleToXML() As Xml.XmlDocument
		Dim xTemp As Xml.XmlElement
		Dim xDoc As New Xml.XmlDocument
		Dim xRoot As Xml.XmlNode, xChild As Xml.XmlElement
		Dim xChildAttribute As Xml.XmlAttribute

		xRoot = xDoc.CreateElement("DalneNix")
		xRoot.InnerText = " "
		xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
		xDoc.AppendChild(xRoot)

		xChild = xDoc.CreateElement("Schedule")
		xChildAttribute = xDoc.CreateAttribute("Count")
		' XMLToSchedule loops over this Count, so it has to equal the number of Data entries
		' written below.
		xChildAttribute.Value = ScheduleList.Length
		xChild.Attributes.Append(xChildAttribute)
		xRoot.AppendChild(xChild)

		' Any exception ends the loop silently, and the document is returned holding only the
		' entries written so far.
		Try
			For xCount As Integer = 0 To ScheduleList.Length - 1
				xTemp = XMLInnerText(xRoot, xDoc, "Data", "")
				XMLAttributesAppend(xDoc, xTemp, "IDX", ScheduleList(xCount).IDX)
				XMLAttributesAppend(xDoc, xTemp, "Type", ScheduleList(xCount).Type)
				XMLAttributesAppend(xDoc, xTemp, "Subject", ScheduleList(xCount).Subject)
				XMLAttributesAppend(xDoc, xTemp, "Group", ScheduleList(xCount).Group)
				XMLAttributesAppend(xDoc, xTemp, "Year", ScheduleList(xCount).Year)
				XMLAttributesAppend(xDoc, xTemp, "Month", ScheduleList(xCount).Month)
				XMLAttributesAppend(xDoc, xTemp, "Day", ScheduleList(xCount).Day)
				XMLAttributesAppend(xDoc, xTemp, "Hour", ScheduleList(xCount).Hour)
				XMLAttributesAppend(xDoc, xTemp, "Minute", ScheduleList(xCount).Minute)
				XMLAttributesAppend(xDoc, xTemp, "Week", ScheduleList(xCount).Week)
				XMLAttributesAppend(xDoc, xTemp, "Text", ScheduleList(xCount).Text)
				XMLAttributesAppend(xDoc, xTemp, "SoundFile", ScheduleList(xCount).SoundFile)
				XMLAttributesAppend(xDoc, xTemp, "RunFile", ScheduleList(xCount).RunFile)
				XMLAttributesAppend(xDoc, xTemp, "Command", ScheduleList(xCount).Command)
				XMLAttributesAppend(xDoc, xTemp, "NoteIDX", ScheduleList(xCount).NoteIDX)
				XMLAttributesAppend(xDoc, xTemp, "NoteEffect", ScheduleList(xCount).NoteEffect)
				XMLAttributesAppend(xDoc, xTemp, "EndDelete", ScheduleList(xCount).EndDelete)
				XMLAttributesAppend(xDoc, xTemp, "Stage", ScheduleList(xCount).Stage)
				XMLAttributesAppend(xDoc, xTemp, "Rate", ScheduleList(xCount).Rate)
				XMLAttributesAppend(xDoc, xTemp, "PopupWaitTime", ScheduleList(xCount).PopupWaitTime)
				XMLAttributesAppend(xDoc, xTemp, "PopupNextTime", ScheduleList(xCount).PopupNextTime)
				XMLAttributesAppend(xDoc, xTemp, "ScheduleDate", ScheduleList(xCount).ScheduleDate)
				XMLAttributesAppend(xDoc, xTemp, "CreateUser", ScheduleList(xCount).CreateUser)
				XMLAttributesAppend(xDoc, xTemp, "CreateDate", ScheduleList(xCount).CreateDate)
				XMLAttributesAppend(xDoc, xTemp, "UpdateDate", ScheduleList(xCount).UpdateDate)
			Next
		Catch Ex As Exception

		End Try
		Return xDoc
	End Function

	Public Sub XMLToSchedule(ByVal xDoc As Xml.XmlDocument)
		Dim xNote As New modNote.NoteType
		Dim xDocRoot As Xml.XmlElement = xDoc.DocumentElement
		Dim iParentNodes As Xml.XmlNodeList = xDocRoot.ChildNodes
		Dim iCount As Integer, iTemp As Xml.XmlNode

		' The Schedule element is taken to be the root's first child. Its Count drives the loop
		' below even after the message reports a mismatch.
		iTemp = iParentNodes.Item(0)
		iCount = CInt(FindAttributeText(iTemp, "Count", ""))
		iParentNodes = iParentNodes.Item(0).ChildNodes
		If iCount <> iParentNodes.Count Then
			MsgBox("알람 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
		End If

		' With a Count of zero the loop never runs, and ScheduleList keeps whatever it held
		' before. Otherwise the array is resized entry by entry, so a longer previous list is cut
		' to Count.
		For iLength As Integer = 0 To iCount - 1
			iTemp = iParentNodes.Item(iLength)
			ReDim Preserve ScheduleList(iLength)
			ScheduleList(iLength).IDX = FindAttributeText(iTemp, "IDX", "")
			ScheduleList(iLength).Type = getInteger(FindAttributeText(iTemp, "Type", ""))
			ScheduleList(iLength).Subject = FindAttributeText(iTemp, "Subject", "")
			ScheduleList(iLength).Group = FindAttributeText(iTemp, "Group", "")
			ScheduleList(iLength).Year = getInteger(FindAttributeText(iTemp, "Year", ""))
			ScheduleList(iLength).Month = getInteger(FindAttributeText(iTemp, "Month", ""))
			ScheduleList(iLength).Day = getInteger(FindAttributeText(iTemp, "Day", ""))
			ScheduleList(iLength).Hour = getInteger(FindAttributeText(iTemp, "Hour", ""))
			ScheduleList(iLength).Minute = getInteger(FindAttributeText(iTemp, "Minute", ""))
			ScheduleList(iLength).Week = FindAttributeText(iTemp, "Week", "")
			ScheduleList(iLength).Text = FindAttributeText(iTemp, "Text", "")
			ScheduleList(iLength).SoundFile = FindAttributeText(iTemp, "SoundFile", "")
			ScheduleList(iLength).RunFile = FindAttributeText(iTemp, "RunFile", "")
			ScheduleList(iLength).Command = getInteger(FindAttributeText(iTemp, "Command", ""))
			ScheduleList(iLength).NoteIDX = FindAttributeText(iTemp, "NoteIDX", "")
			ScheduleList(iLength).NoteEffect = getBoolean(FindAttributeText(iTemp, "NoteEffect", ""))
			ScheduleList(iLength).EndDelete = getBoolean(FindAttributeText(iTemp, "EndDelete", ""))
			ScheduleList(iLength).Stage = FindAttributeText(iTemp, "Stage", "")
			ScheduleList(iLength).Rate = getInteger(FindAttributeText(iTemp, "Rate", ""))
			' CInt throws on empty or non-numeric text. The entries filled so far stay in place,
			' and the exception reaches ScheduleFileRead, which returns False.
			ScheduleList(iLength).PopupWaitTime = CInt(FindAttributeText(iTemp, "PopupWaitTime", ""))
			ScheduleList(iLength).PopupNextTime = CInt(FindAttributeText(iTemp, "PopupNextTime", ""))
			ScheduleList(iLength).ScheduleDate = FindAttributeText(iTemp, "ScheduleDate", "")
			ScheduleList(iLength).CreateUser = FindAttributeText(iTemp, "CreateUser", "")
			ScheduleList(iLength).CreateDate = getDate(FindAttributeText(iTemp, "CreateDate", ""))
			ScheduleList(iLength).UpdateDate = getDate(FindAttributeText(iTemp, "UpdateDate", ""))
		Next
	End Sub

	''' <summary>
	''' aIDX is an array position, not the IDX string. The text joins the day part below with the
	''' fields the Type uses, and a Type outside 0 to 5 gives an empty string.
	''' </summary>
	Public Function getScheduleInfo(ByVal aIDX As Integer) As String
		Dim iResult As String = ""
		Dim iDayM As String = ""

		If ScheduleList(aIDX).Day > 0 Then
			iDayM = ScheduleList(aIDX).Day
		Else
			' In weekday mode each '1' in Week appends a Korean day name in Sunday-first order.
			' For example, Week "0100010" gives Monday and Friday.
			iDayM = "매주 "
			If Mid(ScheduleList(aIDX).Week, 1, 1) = "1" Then iDayM &= "일"
			If Mid(ScheduleList(aIDX).Week, 2, 1) = "1" Then iDayM &= "월"
			If Mid(ScheduleList(aIDX).Week, 3, 1) = "1" Then iDayM &= "화"
			If Mid(ScheduleList(aIDX).Week, 4, 1) = "1" Then iDayM &= "수"
			If Mid(ScheduleList(aIDX).Week, 5, 1) = "1" Then iDayM &= "목"
			If Mid(ScheduleList(aIDX).Week, 6, 1) = "1" Then iDayM &= "금"
			If Mid(ScheduleList(aIDX).Week, 7, 1) = "1" Then iDayM &= "토"
			iDayM &= " 요"
		End If
		Select Case ScheduleList(aIDX).Type
			Case 0
				iResult = "없음"
			Case 1
				iResult = ScheduleList(aIDX).Year & "년 " & ScheduleList(aIDX).Month & "월 " & iDayM & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
			Case 2
				iResult = "매년 " & ScheduleList(aIDX).Month & "월 " & iDayM & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
			Case 3
				iResult = "매월 " & iDayM & "일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
			Case 4
				iResult = "매일 " & ScheduleList(aIDX).Hour & "시 " & ScheduleList(aIDX).Minute & "분 "
			Case 5
				iResult = "매시 " & ScheduleList(aIDX).Minute & "분 "
		End Select
		Return iResult
	End Function

	Public Sub setNoteScheduleICON()
		For iNote As Integer = 0 To NoteList.Length - 1
			' Notes with State 0 or below are skipped. For the rest, the icon shows when any
			' schedule points at the note.
			If NoteList(iNote).State > 0 Then
				If NoteScheduleLink(NoteList(iNote).IDX) Then
					NoteList(iNote)._NoteForm.picSchedule.Visible = True
				Else
					NoteList(iNote)._NoteForm.picSchedule.Visible = False
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' True when any schedule's NoteIDX equals nIDX; the scan stops at the first match.
	''' </summary>
	Public Function NoteScheduleLink(ByVal nIDX As String) As Boolean
		For i As Integer = 0 To ScheduleList.Length - 1
			If ScheduleList(i).NoteIDX = nIDX Then Return True
		Next
		Return False
	End Function

	''' <summary>
	''' Builds the expected year, month, day, hour and minute, taking each from the entry where the
	''' Type fixes it and from sDate where it repeats, then compares all five with sDate. Type 0
	''' always gives False. For example, Type 4 with Hour 9 and Minute 30 takes the date from sDate,
	''' so it is True at 09:30 on any day.
	''' </summary>
	Public Function getScheduleFlag(ByVal aIDX As Integer, ByVal sDate As DateTime) As Boolean
		Dim iResult As Boolean = False
		Dim iWeekend As Boolean
		Dim Minute As Integer, Hour As Integer, Day As Integer, Month As Integer, Year As Integer
		If ScheduleList(aIDX).Type > 0 Then
			iWeekend = True
			Select Case ScheduleList(aIDX).Type
				Case 1
					Year = ScheduleList(aIDX).Year : Month = ScheduleList(aIDX).Month : Day = ScheduleList(aIDX).Day : Hour = ScheduleList(aIDX).Hour : Minute = ScheduleList(aIDX).Minute
				Case 2
					Year = sDate.Year : Month = ScheduleList(aIDX).Month : Day = ScheduleList(aIDX).Day : Hour = ScheduleList(aIDX).Hour : Minute = ScheduleList(aIDX).Minute
				Case 3
					Year = sDate.Year : Month = sDate.Month : Day = ScheduleList(aIDX).Day : Hour = ScheduleList(aIDX).Hour : Minute = ScheduleList(aIDX).Minute
				Case 4
					Year = sDate.Year : Month = sDate.Month : Day = sDate.Day : Hour = ScheduleList(aIDX).Hour : Minute = ScheduleList(aIDX).Minute
				Case 5
					Year = sDate.Year : Month = sDate.Month : Day = sDate.Day : Hour = sDate.Hour : Minute = ScheduleList(aIDX).Minute
			End Select
			' Weekday mode takes sDate's day, so the date part always matches and the Week
			' character for sDate decides. With Week "0111110", a Sunday reads position 1, which
			' is "0", so the result is False.
			If ScheduleList(aIDX).Day = 0 Then
				Day = sDate.Day
				If Mid(ScheduleList(aIDX).Week, sDate.DayOfWeek + 1, 1) = "0" Then
					iWeekend = False
				End If
			End If
			' ScheduleDate replaces every value computed above, including the weekday day, but
			' iWeekend is still checked.
			If ScheduleList(aIDX).ScheduleDate <> "" Then
				Year = CDate(ScheduleList(aIDX).ScheduleDate).Year
				Month = CDate(ScheduleList(aIDX).ScheduleDate).Month
				Day = CDate(ScheduleList(aIDX).ScheduleDate).Day
				Hour = CDate(ScheduleList(aIDX).ScheduleDate).Hour
				Minute = CDate(ScheduleList(aIDX).ScheduleDate).Minute
			End If
			If sDate.Year = Year And sDate.Month = Month And sDate.Day = Day And sDate.Hour = Hour And sDate.Minute = Minute And iWeekend Then
				iResult = True
			End If
		End If
		Return iResult
	End Function

	''' <summary>
	''' Type 0 returns the current time and Type 1 returns its fixed date directly. Other Types pick
	''' a start point and then scan forward with getScheduleFlag.
	''' </summary>
	Public Function getNextDate(ByVal aIDX As Integer) As DateTime
		Dim xDate As DateTime = Now, xDate2 As DateTime = xDate

		If ScheduleList(aIDX).Type = 1 Then
			xDate = CDate(ScheduleList(aIDX).Year & "-" & ScheduleList(aIDX).Month & "-" & ScheduleList(aIDX).Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute)
		ElseIf ScheduleList(aIDX).Type > 1 Then
			' If this period's target has already passed, the start moves to the same target one
			' period later; otherwise it stays at the current time. Day is capped at the month's
			' length, so Day 31 in a 30-day month targets day 30. Weekday entries (Day 0) skip
			' this step and scan from now.
			If ScheduleList(aIDX).Day <> 0 Then
				Select Case ScheduleList(aIDX).Type
					Case 2
						'연단위
						xDate2 = CDate(xDate.Year & "-" & ScheduleList(aIDX).Month & "-" & Math.Min(ScheduleList(aIDX).Day, Date.DaysInMonth(xDate.Year, ScheduleList(aIDX).Month)) & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute)
						If xDate <= xDate2 Then
						Else
							xDate = DateAdd(DateInterval.Year, 1, xDate2)
						End If
					Case 3
						'월단위
						xDate2 = CDate(xDate.Year & "-" & xDate.Month & "-" & Math.Min(ScheduleList(aIDX).Day, Date.DaysInMonth(xDate.Year, xDate.Month)) & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute)
						If xDate <= xDate2 Then
						Else
							xDate = DateAdd(DateInterval.Month, 1, xDate2)
						End If
					Case 4
						'일단위
						xDate2 = CDate(xDate.Year & "-" & xDate.Month & "-" & xDate.Day & " " & ScheduleList(aIDX).Hour & ":" & ScheduleList(aIDX).Minute)
						If xDate <= xDate2 Then
						Else
							xDate = DateAdd(DateInterval.Day, 1, xDate2)
						End If
					Case 5
						'시단위
						xDate2 = CDate(xDate.Year & "-" & xDate.Month & "-" & xDate.Day & " " & xDate.Hour & ":" & ScheduleList(aIDX).Minute)
						' Hourly entries move to the next hour only when this hour's minute mark
						' has already passed.
						If xDate > xDate2 Then
							xDate = DateAdd(DateInterval.Hour, 1, xDate2)
						End If
				End Select
			End If
			Dim iResult As Boolean = False
			Dim iLength As Integer = 0
			' Checks one minute at a time, up to 581600 steps past the start, and returns the
			' first minute getScheduleFlag accepts. If none matches, the start point is returned.
			' DoEvents keeps the window processing messages during the scan.
			Do
				Application.DoEvents()
				If getScheduleFlag(aIDX, DateAdd(DateInterval.Minute, iLength, xDate)) Then
					xDate = DateAdd(DateInterval.Minute, iLength, xDate)
					Exit Do
				End If
				iLength += 1
			Loop While iLength <= 581600
		End If
		Return xDate
	End Function

	''' <summary>
	''' Returns False when loading or parsing Schedule.cnf throws. In that case ScheduleList may
	''' already be partly replaced.
	''' </summary>
	Public Function ScheduleFileRead() As Boolean
		Try
			XMLToSchedule(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\Schedule.cnf"))
		Catch Ex As Exception
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Returns False only if the save throws. ScheduleToXML catches its own errors while writing
	''' entries, so those never reach this check.
	''' </summary>
	Public Function ScheduleFileSave() As Boolean
		Try
			FileXMLSave(DalnenixConfig.ProgramDataPath & "\Schedule.cnf", ScheduleToXML)
		Catch Ex As Exception
			Return False
		End Try
		Return True
	End Function
End Module
