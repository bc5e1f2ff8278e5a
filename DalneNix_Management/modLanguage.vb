''' <summary>
''' Holds every user-visible text of the management program in one global record and fills it from
''' an XML language file. setLanguage loads the file, picks the System, ToolTip, Msgbox, NoteForm
''' and ManagementForm sections from the root element's children, and copies each named entry into
''' the matching field of gtLanguage, passing a Korean text with every lookup. setLanguageMapeing
''' then writes those strings onto the labels, buttons and list columns of the program's forms.
''' setLanguageMapeing indexes arrays that only setLanguage creates, so setLanguage has to run
''' first.
''' </summary>
Module modLanguage
    ''' <summary>
    ''' The single shared copy of all texts. setLanguage overwrites its fields on every call and
    ''' setLanguageMapeing only reads them. Because it is a Structure, assigning it to another
    ''' variable copies the string fields, but the array fields in the copy still point at the same
    ''' arrays.
    ''' </summary>
    Public gtLanguage As LanguageType
    ''' <summary>
    ''' Groups the texts by the top-level section of the language file they are read from. The
    ''' Msgbox member is filled from the section named Msgbox, and each other member from the
    ''' section with its own name.
    ''' </summary>
    Public Structure LanguageType
        Dim System As SystemType
        Dim Msgbox As MsgBoxType
        Dim ToolTip As ToolTipType
        Dim NoteForm As NoteFormType
        Dim ManagementForm As ManagementFormType
    End Structure
    ''' <summary>
    ''' Date and time format patterns, a font name and unit words. setLanguageMapeing assigns none
    ''' of these to any control.
    ''' </summary>
    Public Structure SystemType
        Dim DateFormat As String
        Dim TimeFormat As String
        Dim Font As String
        Dim Year As String
        Dim Month As String
        Dim Day As String
        Dim Hour As String
        Dim Hours As String
        Dim Minute As String
        Dim Second As String
    End Structure
    ''' <summary>
    ''' Short captions and hints for buttons. Ok and Cancle end up as visible button Text on
    ''' frmGroupEdit, but as ToolTipText on the other edit forms.
    ''' </summary>
    Public Structure ToolTipType
        Dim Ok As String
        Dim Add As String
        Dim Edit As String
        Dim Delete As String
        Dim Open As String
        Dim Close As String
        Dim Redo As String
        ''' <summary>
        ''' Read from an element spelled Cancle, exactly like this field, so a language file must
        ''' use that spelling. KeyMangerManager below is likewise read under its own spelling.
        ''' </summary>
        Dim Cancle As String
        Dim Save As String
        Dim Reload As String
        Dim GroupManager As String
        Dim NoteManager As String
        Dim AlarmManager As String
        Dim UserManager As String
        Dim KeyMangerManager As String
        Dim ZoomIn As String
        Dim ZoomOut As String
        Dim ExtensionFunction As String
        Dim CenterOpen As String
        Dim CenterMove As String
    End Structure
    ''' <summary>
    ''' Message box texts. The defaults of SubGroupAllDelete, DeleteNotes and PassSetNoteNotSave
    ''' contain a # marker, which this module stores unchanged.
    ''' </summary>
    Public Structure MsgBoxType
        '--------------- 메세지 박스
        Dim SaveOk As String
        Dim SelectNoGroup As String
        ''' <summary>
        ''' Filled from an element named DeleteConfirmMsg, not DeleteConfirm.
        ''' </summary>
        Dim DeleteConfirm As String
        Dim SubGroupAllDelete As String
        Dim DeleteNoteRedo As String
        ''' <summary>
        ''' Filled from an element named NotNameInputerErrorMsg, with the extra Msg suffix.
        ''' </summary>
        Dim NotNameInputerError As String
        Dim NoteReadError As String
        Dim DeleteNotes As String
        Dim DeleteNotNoteSelect As String
        Dim DeleteNotAlramSelect As String
        Dim PassSetNoteNotSave As String

        Dim SubjectNotInput As String '제목이 입력되지 않았습니다.
        Dim AlramNotInput As String
        Dim AlramDateInputError As String
        Dim WeekInputError As String
        Dim RunNotFileInput As String
        Dim PictureDelete As String

    End Structure
    ''' <summary>
    ''' Texts for note and user states, sort choices, list column headers and file dialog filters.
    ''' The four header arrays stay Nothing until setLanguage ReDims them, so indexing them before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Public Structure NoteFormType
        Dim NoteStage_Open As String
        Dim NoteStage_Close As String
        Dim NoteStage_Delete As String
        Dim NoteStage_Bar As String
        Dim NoteStage_ICon As String

        Dim UserStage_None As String
        Dim UserStage_Connect As String
        Dim UserStage_DisConnect As String

        Dim ListSortType_Group As String
        Dim ListSortType_Stage As String
        Dim ListSortType_CreateDate As String
        Dim ListSortType_Subject As String
        Dim ListSortType_Name As String

        ''' <summary>
        ''' Five headers at indices 0 to 4, used by the note lists of both frmNote and
        ''' dlgNoteSelect.
        ''' </summary>
        Dim ListNoteHead() As String
        ''' <summary>
        ''' Five headers at indices 0 to 4, placed on frmUser's list with the column shift noted
        ''' there.
        ''' </summary>
        Dim ListUserHead() As String
        ''' <summary>
        ''' Four headers at indices 0 to 3 for frmSchedule's list.
        ''' </summary>
        Dim ListAlramHead() As String
        ''' <summary>
        ''' Two headers, index 0 for the key column and index 1 for the macro column.
        ''' </summary>
        Dim ListMacroHead() As String

        ''' <summary>
        ''' Filter strings in the description|pattern pair form that file dialogs take, with
        ''' semicolons between patterns inside one pair.
        ''' </summary>
        Dim ImageFileFilter As String
        Dim SountFileTitle As String
        Dim SountFileFilter As String
        Dim ExecFileTitle As String
        Dim ExecFileFilter As String
    End Structure

    ''' <summary>
    ''' Captions for the labels, check boxes, group boxes and buttons of the edit forms. It also
    ''' holds the arrays of alarm types, alarm commands and weekday names, which setLanguage creates
    ''' with fixed sizes.
    ''' </summary>
    Public Structure ManagementFormType
        Dim chkNoteView As String
        Dim chkUserView As String
        Dim chkAlramView As String

        Dim labName As String
        Dim labMemo As String
        Dim chkRoot As String

        Dim labAlramSubject As String
        Dim labAlralm As String
        Dim labGroup As String
        Dim labScheduleYear As String
        Dim labScheduleMonth As String
        Dim labScheduleDay As String
        Dim labScheduleHour As String
        Dim labScheduleMinute As String
        Dim labScheduleCommand As String
        Dim labScheduleRunFileSubject As String
        Dim labLinkNoteSubject As String
        Dim chkNoteEffect As String
        Dim labMusicSubject As String
        Dim labWaitSubject As String
        Dim labWaitSubject2 As String
        Dim labWaitSubject3 As String
        Dim chkEndDelete As String
        Dim grbMemo As String
        Dim btnLunisolarDate As String
        ''' <summary>
        ''' Seven entries, indices 0 to 6, read from AlramType0 through AlramType6.
        ''' </summary>
        Dim AlramType() As String
        ''' <summary>
        ''' Four entries, indices 0 to 3, read from AlramCommand0 through AlramCommand3.
        ''' </summary>
        Dim AlramCommand() As String
        ''' <summary>
        ''' Seven entries, indices 0 to 6. Index 0 holds the 일 text and index 6 the 토 text, matching
        ''' labScheduleWeek0 to labScheduleWeek6 on frmScheduleEdit.
        ''' </summary>
        Dim Weeks() As String
        ''' <summary>
        ''' A single suffix text kept apart from the Weeks array. setLanguageMapeing does not apply
        ''' it to any control.
        ''' </summary>
        Dim WeekString As String

        Dim labNickName As String
        Dim labIP As String
        Dim labOffice As String
        Dim labPlace As String
        Dim labClass As String
        Dim labEMail As String
        Dim btnPicture As String

        Dim labKey As String
        Dim grbMacro As String


        Dim btnTest As String
    End Structure

    ''' <summary>
    ''' Loads the language file and fills every field of gtLanguage. With no argument, or an empty
    ''' string, it reads the file named by the configuration's LanguageFile; otherwise it reads
    ''' strLanguageFile. In both cases the name is joined to ProgramLanguagePath with a backslash.
    ''' Any exception inside shows its message and ends the program, so a failure never reaches the
    ''' caller as an exception.
    ''' </summary>
    Public Sub setLanguage(Optional ByVal strLanguageFile As String = "")
        Try
            Dim xmlFormNodeList As System.Xml.XmlNodeList
            Dim xmlNodeList As System.Xml.XmlNodeList
            Dim xmlDoc As New System.Xml.XmlDocument
            Dim fnode As System.Xml.XmlElement
            ' The name is appended as given. For ProgramLanguagePath Lang and strLanguageFile
            ' en.xml the path becomes Lang\en.xml, and a name with a leading backslash would give
            ' Lang\\en.xml.
            If strLanguageFile <> "" Then
                xmlDoc = FileXMLLoad(modConfig.DalnenixConfig.ProgramLanguagePath & "\" & strLanguageFile)
            Else
                xmlDoc = FileXMLLoad(modConfig.DalnenixConfig.ProgramLanguagePath & "\" & modConfig.DalnenixConfig.LanguageFile)
            End If

            ' If the load produced Nothing, reading DocumentElement throws here, and the Catch
            ' below shows the message and ends the program.
            fnode = xmlDoc.DocumentElement
            ' The section lookups below receive only the root element's direct child nodes.
            xmlFormNodeList = fnode.ChildNodes
            '----------- 시스템
            xmlNodeList = modFunction.FindNodeList(xmlFormNodeList, "System")
            ' The section list was selected just above, and every lookup until the next section
            ' change searches that list. The same xmlNodeList variable is reused for each section,
            ' so a new lookup added here belongs in the block of its own section. The third
            ' argument of each call is the Korean text written next to the element name.
            gtLanguage.System.DateFormat = modFunction.FindNodeInnerText(xmlNodeList, "DateFormat", "yyyy년 MM월 dd일")
            ' The Korean characters sit as literal text between the hh and mm pattern letters, as
            ' in the DateFormat default above.
            gtLanguage.System.TimeFormat = modFunction.FindNodeInnerText(xmlNodeList, "TimeFormat", "hh시 mm분")
            gtLanguage.System.Font = modFunction.FindNodeInnerText(xmlNodeList, "Font", "굴림")
            gtLanguage.System.Year = modFunction.FindNodeInnerText(xmlNodeList, "Year", "년")
            gtLanguage.System.Month = modFunction.FindNodeInnerText(xmlNodeList, "Month", "월")
            gtLanguage.System.Day = modFunction.FindNodeInnerText(xmlNodeList, "Day", "일")
            gtLanguage.System.Hour = modFunction.FindNodeInnerText(xmlNodeList, "Hour", "시")
            gtLanguage.System.Hours = modFunction.FindNodeInnerText(xmlNodeList, "Hours", "시간")
            gtLanguage.System.Minute = modFunction.FindNodeInnerText(xmlNodeList, "Minute", "분")
            gtLanguage.System.Second = modFunction.FindNodeInnerText(xmlNodeList, "Second", "초")

            ' Switches xmlNodeList to the ToolTip section. The assignment order below differs from
            ' the declaration order, and only the element name ties a field to its text.
            xmlNodeList = modFunction.FindNodeList(xmlFormNodeList, "ToolTip")
            gtLanguage.ToolTip.Ok = modFunction.FindNodeInnerText(xmlNodeList, "Ok", "확인")
            gtLanguage.ToolTip.Add = modFunction.FindNodeInnerText(xmlNodeList, "Add", "추가")
            gtLanguage.ToolTip.Edit = modFunction.FindNodeInnerText(xmlNodeList, "Edit", "편집")
            gtLanguage.ToolTip.Delete = modFunction.FindNodeInnerText(xmlNodeList, "Delete", "삭제")
            gtLanguage.ToolTip.Cancle = modFunction.FindNodeInnerText(xmlNodeList, "Cancle", "취소")
            gtLanguage.ToolTip.Open = modFunction.FindNodeInnerText(xmlNodeList, "Open", "열기")
            gtLanguage.ToolTip.Close = modFunction.FindNodeInnerText(xmlNodeList, "Close", "닫기")
            gtLanguage.ToolTip.Redo = modFunction.FindNodeInnerText(xmlNodeList, "Redo", "복원")
            gtLanguage.ToolTip.Save = modFunction.FindNodeInnerText(xmlNodeList, "Save", "저장")
            gtLanguage.ToolTip.Reload = modFunction.FindNodeInnerText(xmlNodeList, "Reload", "다시읽기")
            gtLanguage.ToolTip.ZoomIn = modFunction.FindNodeInnerText(xmlNodeList, "ZoomIn", "확대")
            gtLanguage.ToolTip.ZoomOut = modFunction.FindNodeInnerText(xmlNodeList, "ZoomOut", "축소")
            gtLanguage.ToolTip.GroupManager = modFunction.FindNodeInnerText(xmlNodeList, "GroupManager", "그룹 관리")
            gtLanguage.ToolTip.NoteManager = modFunction.FindNodeInnerText(xmlNodeList, "NoteManager", "노트 관리")
            gtLanguage.ToolTip.AlarmManager = modFunction.FindNodeInnerText(xmlNodeList, "AlarmManager", "알람 관리")
            gtLanguage.ToolTip.UserManager = modFunction.FindNodeInnerText(xmlNodeList, "UserManager", "사용자 관리")
            ' The element name keeps the KeyMangerManager spelling, so the language file must use
            ' it as written.
            gtLanguage.ToolTip.KeyMangerManager = modFunction.FindNodeInnerText(xmlNodeList, "KeyMangerManager", "키매크로 관리")
            gtLanguage.ToolTip.ExtensionFunction = modFunction.FindNodeInnerText(xmlNodeList, "ExtensionFunction", "확장기능")
            gtLanguage.ToolTip.CenterMove = modFunction.FindNodeInnerText(xmlNodeList, "CenterMove", "화면중앙으로 이동")
            gtLanguage.ToolTip.CenterOpen = modFunction.FindNodeInnerText(xmlNodeList, "CenterOpen", "화면중앙에서 열기")

            '----------- MsgBox
            xmlNodeList = modFunction.FindNodeList(xmlFormNodeList, "Msgbox")
            ' These lookups search the Msgbox section selected just above. The element names are
            ' the keys a language file has to provide.
            gtLanguage.Msgbox.SaveOk = modFunction.FindNodeInnerText(xmlNodeList, "SaveOk", "저장했습니다.")
            gtLanguage.Msgbox.SelectNoGroup = modFunction.FindNodeInnerText(xmlNodeList, "SelectNoGroup", "선택된 것은 그룹이 아닙니다.")
            ' The key differs from the field name: the file supplies DeleteConfirmMsg.
            gtLanguage.Msgbox.DeleteConfirm = modFunction.FindNodeInnerText(xmlNodeList, "DeleteConfirmMsg", "삭제하시겠습니까?")

            ' The # in this text is stored as is, since nothing in this module replaces it. The
            ' same holds for DeleteNotes and PassSetNoteNotSave.
            gtLanguage.Msgbox.SubGroupAllDelete = modFunction.FindNodeInnerText(xmlNodeList, "SubGroupAllDelete", "그룹 아래의 # 개의 그룹도 모두 삭제됩니다. ")
            gtLanguage.Msgbox.DeleteNoteRedo = modFunction.FindNodeInnerText(xmlNodeList, "DeleteNoteRedo", "삭제된 노트입니다. 다시 복원하시겠습니까?")
            ' The key again carries a Msg suffix that the field name lacks.
            gtLanguage.Msgbox.NotNameInputerError = modFunction.FindNodeInnerText(xmlNodeList, "NotNameInputerErrorMsg", "이름을 입력하셔야 합니다.")
            gtLanguage.Msgbox.NoteReadError = modFunction.FindNodeInnerText(xmlNodeList, "NoteReadError", "노트를 읽어오지 못 했습니다.")
            gtLanguage.Msgbox.DeleteNotes = modFunction.FindNodeInnerText(xmlNodeList, "DeleteNotes", "# 개의 노트를 정말삭제할까요?")
            gtLanguage.Msgbox.DeleteNotNoteSelect = modFunction.FindNodeInnerText(xmlNodeList, "DeleteNotNoteSelect", "삭제할 노트를 선택하세요!!!")
            gtLanguage.Msgbox.DeleteNotAlramSelect = modFunction.FindNodeInnerText(xmlNodeList, "DeleteNotAlramSelect", "삭제할 알람를 선택하세요!!!")
            gtLanguage.Msgbox.PassSetNoteNotSave = modFunction.FindNodeInnerText(xmlNodeList, "PassSetNoteNotSave", "암호가 설정된 #개의 노트는 저장되지 않았습니다.")
            gtLanguage.Msgbox.SubjectNotInput = modFunction.FindNodeInnerText(xmlNodeList, "SubjectNotInput", "제목이 입력되지 않았습니다.")
            gtLanguage.Msgbox.AlramNotInput = modFunction.FindNodeInnerText(xmlNodeList, "AlramNotInput", "알람이 입력되지 않았습니다.")
            gtLanguage.Msgbox.AlramDateInputError = modFunction.FindNodeInnerText(xmlNodeList, "AlramDateInputError", "날짜 설정이 잘못되었습니다.")
            gtLanguage.Msgbox.WeekInputError = modFunction.FindNodeInnerText(xmlNodeList, "WeekInputError", "알람의 요일이 지정되지 않았습니다.")
            gtLanguage.Msgbox.RunNotFileInput = modFunction.FindNodeInnerText(xmlNodeList, "RunNotFileInput", "알람시간에 실행할 파일이 지정되지 않았습니다.")
            gtLanguage.Msgbox.PictureDelete = modFunction.FindNodeInnerText(xmlNodeList, "PictureDelete", "사진을 삭제할까요?")


            '----------- Note
            xmlNodeList = modFunction.FindNodeList(xmlFormNodeList, "NoteForm")
            ' These lookups search the NoteForm section selected just above, which holds states,
            ' sort names, filters and list headers.
            gtLanguage.NoteForm.NoteStage_Open = modFunction.FindNodeInnerText(xmlNodeList, "NoteStage_Open", "열림")
            gtLanguage.NoteForm.NoteStage_Close = modFunction.FindNodeInnerText(xmlNodeList, "NoteStage_Close", "닫힘")
            gtLanguage.NoteForm.NoteStage_Delete = modFunction.FindNodeInnerText(xmlNodeList, "NoteStage_Delete", "삭제")
            gtLanguage.NoteForm.NoteStage_Bar = modFunction.FindNodeInnerText(xmlNodeList, "NoteStage_Bar", "축소")
            gtLanguage.NoteForm.NoteStage_ICon = modFunction.FindNodeInnerText(xmlNodeList, "NoteStage_ICon", "아이콘")
            gtLanguage.NoteForm.UserStage_None = modFunction.FindNodeInnerText(xmlNodeList, "UserStage_None", "모름")
            gtLanguage.NoteForm.UserStage_Connect = modFunction.FindNodeInnerText(xmlNodeList, "UserStage_Connect", "접속")
            gtLanguage.NoteForm.UserStage_DisConnect = modFunction.FindNodeInnerText(xmlNodeList, "UserStage_DisConnect", "미접속")
            gtLanguage.NoteForm.ListSortType_Group = modFunction.FindNodeInnerText(xmlNodeList, "ListSortType_Group", "그룹")
            gtLanguage.NoteForm.ListSortType_Stage = modFunction.FindNodeInnerText(xmlNodeList, "ListSortType_Stage", "상태")
            gtLanguage.NoteForm.ListSortType_CreateDate = modFunction.FindNodeInnerText(xmlNodeList, "ListSortType_CreateDate", "만든일")
            gtLanguage.NoteForm.ListSortType_Subject = modFunction.FindNodeInnerText(xmlNodeList, "ListSortType_Subject", "제목")
            gtLanguage.NoteForm.ListSortType_Name = modFunction.FindNodeInnerText(xmlNodeList, "ListSortType_Name", "이름")

            gtLanguage.NoteForm.SountFileTitle = modFunction.FindNodeInnerText(xmlNodeList, "SountFileTitle", "음악파일")
            ' The text keeps the description|pattern layout. A translated file must keep the pipes
            ' and the semicolons between patterns for it to stay a valid filter string.
            gtLanguage.NoteForm.SountFileFilter = modFunction.FindNodeInnerText(xmlNodeList, "SountFileFilter", "음악파일|*.wav;*mid;*.wma;*.ogg;*.mp3|모든파일|*.*")
            gtLanguage.NoteForm.ExecFileTitle = modFunction.FindNodeInnerText(xmlNodeList, "ExecFileTitle", "실행파일")
            gtLanguage.NoteForm.ExecFileFilter = modFunction.FindNodeInnerText(xmlNodeList, "ExecFileFilter", "실행파일|*.exe;*.com|모든파일|*.*")

            gtLanguage.NoteForm.ImageFileFilter = modFunction.FindNodeInnerText(xmlNodeList, "ImageFileFilter", "Bitmap Files|*.bmp|JPEG Files|*.jpg|GIF Files|*.gif|모든파일|*.*")


            ' ReDim without Preserve creates a fresh array with upper bound 4, so five slots at
            ' indices 0 to 4, and drops any texts from an earlier call. A reload therefore starts
            ' clean. The keys ListNoteHead0 to ListNoteHead4 fill the slots in order.
            ReDim gtLanguage.NoteForm.ListNoteHead(4)
            gtLanguage.NoteForm.ListNoteHead(0) = modFunction.FindNodeInnerText(xmlNodeList, "ListNoteHead0", "제목")
            gtLanguage.NoteForm.ListNoteHead(1) = modFunction.FindNodeInnerText(xmlNodeList, "ListNoteHead1", "그룹")
            gtLanguage.NoteForm.ListNoteHead(2) = modFunction.FindNodeInnerText(xmlNodeList, "ListNoteHead2", "상태")
            gtLanguage.NoteForm.ListNoteHead(3) = modFunction.FindNodeInnerText(xmlNodeList, "ListNoteHead3", "만든일")
            gtLanguage.NoteForm.ListNoteHead(4) = modFunction.FindNodeInnerText(xmlNodeList, "ListNoteHead4", "만든시간")

            ' Same pattern with upper bound 4: five user list headers, keys ListUserHead0 to
            ' ListUserHead4.
            ReDim gtLanguage.NoteForm.ListUserHead(4)
            gtLanguage.NoteForm.ListUserHead(0) = modFunction.FindNodeInnerText(xmlNodeList, "ListUserHead0", "이름")
            gtLanguage.NoteForm.ListUserHead(1) = modFunction.FindNodeInnerText(xmlNodeList, "ListUserHead1", "그룹")
            gtLanguage.NoteForm.ListUserHead(2) = modFunction.FindNodeInnerText(xmlNodeList, "ListUserHead2", "IP")
            gtLanguage.NoteForm.ListUserHead(3) = modFunction.FindNodeInnerText(xmlNodeList, "ListUserHead3", "상태")
            gtLanguage.NoteForm.ListUserHead(4) = modFunction.FindNodeInnerText(xmlNodeList, "ListUserHead4", "메모")

            ' Upper bound 3 gives four slots for the alarm list, keys ListAlramHead0 to
            ' ListAlramHead3.
            ReDim gtLanguage.NoteForm.ListAlramHead(3)
            gtLanguage.NoteForm.ListAlramHead(0) = modFunction.FindNodeInnerText(xmlNodeList, "ListAlramHead0", "제목")
            gtLanguage.NoteForm.ListAlramHead(1) = modFunction.FindNodeInnerText(xmlNodeList, "ListAlramHead1", "알람")
            gtLanguage.NoteForm.ListAlramHead(2) = modFunction.FindNodeInnerText(xmlNodeList, "ListAlramHead2", "다음알람시간")
            gtLanguage.NoteForm.ListAlramHead(3) = modFunction.FindNodeInnerText(xmlNodeList, "ListAlramHead3", "D-Day")

            ' Upper bound 1 gives two slots: key column at index 0 and macro column at index 1.
            ReDim gtLanguage.NoteForm.ListMacroHead(1)
            gtLanguage.NoteForm.ListMacroHead(0) = modFunction.FindNodeInnerText(xmlNodeList, "ListMacroHead0", "키")
            gtLanguage.NoteForm.ListMacroHead(1) = modFunction.FindNodeInnerText(xmlNodeList, "ListMacroHead1", "매크로")

            '----------- ManagementForm
            xmlNodeList = modFunction.FindNodeList(xmlFormNodeList, "ManagementForm")
            ' Switches to the ManagementForm section. From here on the lookups fill ManagementForm
            ' fields only.
            gtLanguage.ManagementForm.chkAlramView = modFunction.FindNodeInnerText(xmlNodeList, "chkAlramView", "알람보기")
            gtLanguage.ManagementForm.chkNoteView = modFunction.FindNodeInnerText(xmlNodeList, "chkNoteView", "노트보기")
            gtLanguage.ManagementForm.chkUserView = modFunction.FindNodeInnerText(xmlNodeList, "chkUserView", "사용자보기")

            gtLanguage.ManagementForm.labName = modFunction.FindNodeInnerText(xmlNodeList, "labName", "사용자")
            gtLanguage.ManagementForm.labMemo = modFunction.FindNodeInnerText(xmlNodeList, "labMemo", "메모")
            gtLanguage.ManagementForm.chkRoot = modFunction.FindNodeInnerText(xmlNodeList, "chkRoot", "최상위")
            gtLanguage.ManagementForm.labAlramSubject = modFunction.FindNodeInnerText(xmlNodeList, "labAlramSubject", "알람제목")

            gtLanguage.ManagementForm.labAlralm = modFunction.FindNodeInnerText(xmlNodeList, "labAlralm", "알람")
            gtLanguage.ManagementForm.labGroup = modFunction.FindNodeInnerText(xmlNodeList, "labGroup", "그룹")
            gtLanguage.ManagementForm.labScheduleYear = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleYear", "년")
            gtLanguage.ManagementForm.labScheduleMonth = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleMonth", "월")
            gtLanguage.ManagementForm.labScheduleDay = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleDay", "일")
            gtLanguage.ManagementForm.labScheduleHour = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleHour", "시")
            gtLanguage.ManagementForm.labScheduleMinute = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleMinute", "분")
            gtLanguage.ManagementForm.labScheduleCommand = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleCommand", "실행명령")
            gtLanguage.ManagementForm.labScheduleRunFileSubject = modFunction.FindNodeInnerText(xmlNodeList, "labScheduleRunFileSubject", "실행파일")
            gtLanguage.ManagementForm.labLinkNoteSubject = modFunction.FindNodeInnerText(xmlNodeList, "labLinkNoteSubject", "연결노트")
            gtLanguage.ManagementForm.chkNoteEffect = modFunction.FindNodeInnerText(xmlNodeList, "chkNoteEffect", "이펙트")
            gtLanguage.ManagementForm.labMusicSubject = modFunction.FindNodeInnerText(xmlNodeList, "labMusicSubject", "음악파일")
            gtLanguage.ManagementForm.labWaitSubject = modFunction.FindNodeInnerText(xmlNodeList, "labWaitSubject", "대기시간")
            gtLanguage.ManagementForm.labWaitSubject2 = modFunction.FindNodeInnerText(xmlNodeList, "labWaitSubject2", "초 후 연장")
            gtLanguage.ManagementForm.labWaitSubject3 = modFunction.FindNodeInnerText(xmlNodeList, "labWaitSubject3", "분")
            gtLanguage.ManagementForm.chkEndDelete = modFunction.FindNodeInnerText(xmlNodeList, "chkEndDelete", "알람후 삭제")
            gtLanguage.ManagementForm.grbMemo = modFunction.FindNodeInnerText(xmlNodeList, "grbMemo", "메모")
            gtLanguage.ManagementForm.btnLunisolarDate = modFunction.FindNodeInnerText(xmlNodeList, "btnLunisolarDate", "음력변환")

            ' Upper bound 6 gives seven alarm type texts. The array position equals the digit at
            ' the end of the key, so AlramType3 lands at index 3.
            ReDim gtLanguage.ManagementForm.AlramType(6)
            gtLanguage.ManagementForm.AlramType(0) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType0", "없음")
            gtLanguage.ManagementForm.AlramType(1) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType1", "시간")
            gtLanguage.ManagementForm.AlramType(2) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType2", "매년")
            gtLanguage.ManagementForm.AlramType(3) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType3", "매월")
            gtLanguage.ManagementForm.AlramType(4) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType4", "매일")
            gtLanguage.ManagementForm.AlramType(5) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType5", "매시")
            gtLanguage.ManagementForm.AlramType(6) = modFunction.FindNodeInnerText(xmlNodeList, "AlramType6", "매주")

            ' Upper bound 3 gives four alarm command texts, keys AlramCommand0 to AlramCommand3.
            ReDim gtLanguage.ManagementForm.AlramCommand(3)
            gtLanguage.ManagementForm.AlramCommand(0) = modFunction.FindNodeInnerText(xmlNodeList, "AlramCommand0", "메시지팝업")
            gtLanguage.ManagementForm.AlramCommand(1) = modFunction.FindNodeInnerText(xmlNodeList, "AlramCommand1", "프로그램실행")
            gtLanguage.ManagementForm.AlramCommand(2) = modFunction.FindNodeInnerText(xmlNodeList, "AlramCommand2", "컴퓨터리부팅")
            gtLanguage.ManagementForm.AlramCommand(3) = modFunction.FindNodeInnerText(xmlNodeList, "AlramCommand3", "컴퓨터종료")

            ' Upper bound 6 gives seven weekday texts. setLanguageMapeing reads all of indices 0
            ' to 6, so shrinking this array would make it throw.
            ReDim gtLanguage.ManagementForm.Weeks(6)
            gtLanguage.ManagementForm.Weeks(0) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks0", "일")
            gtLanguage.ManagementForm.Weeks(1) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks1", "월")
            gtLanguage.ManagementForm.Weeks(2) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks2", "화")
            gtLanguage.ManagementForm.Weeks(3) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks3", "수")
            gtLanguage.ManagementForm.Weeks(4) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks4", "목")
            gtLanguage.ManagementForm.Weeks(5) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks5", "금")
            gtLanguage.ManagementForm.Weeks(6) = modFunction.FindNodeInnerText(xmlNodeList, "Weeks6", "토")

            ' Stored alone and not combined with the Weeks entries here.
            gtLanguage.ManagementForm.WeekString = modFunction.FindNodeInnerText(xmlNodeList, "WeekString", "요")

            gtLanguage.ManagementForm.labNickName = modFunction.FindNodeInnerText(xmlNodeList, "labNickName", "별명")
            gtLanguage.ManagementForm.labIP = modFunction.FindNodeInnerText(xmlNodeList, "labIP", "아이피")
            gtLanguage.ManagementForm.labOffice = modFunction.FindNodeInnerText(xmlNodeList, "labOffice", "회사")
            gtLanguage.ManagementForm.labPlace = modFunction.FindNodeInnerText(xmlNodeList, "labPlace", "부서")
            gtLanguage.ManagementForm.labClass = modFunction.FindNodeInnerText(xmlNodeList, "labClass", "직급")
            gtLanguage.ManagementForm.labEMail = modFunction.FindNodeInnerText(xmlNodeList, "labEMail", "이메일")
            gtLanguage.ManagementForm.btnPicture = modFunction.FindNodeInnerText(xmlNodeList, "btnPicture", "사진")

            gtLanguage.ManagementForm.labKey = modFunction.FindNodeInnerText(xmlNodeList, "labKey", "키")
            gtLanguage.ManagementForm.grbMacro = modFunction.FindNodeInnerText(xmlNodeList, "grbMacro", "매크로")

            gtLanguage.ManagementForm.btnTest = modFunction.FindNodeInnerText(xmlNodeList, "btnTest", "테스트")

            ' Drops the local document reference. gtLanguage keeps only the strings and string
            ' arrays copied out of it.
            xmlDoc = Nothing

        Catch ex As Exception
            ' Shows the exception text. The End that follows stops the whole process at once, so a
            ' bad or unreadable language file halts the program instead of returning with
            ' gtLanguage partly filled.
            MsgBox(ex.Message)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Copies texts from gtLanguage onto controls of the program's forms, one With block per form.
    ''' It reads gtLanguage but never changes it, and it indexes the header and weekday arrays, so
    ''' setLanguage must have filled them first; otherwise the first index throws. There is no Try
    ''' here, so any exception, including a column index the form's list lacks, goes straight to the
    ''' caller.
    ''' </summary>
    Public Sub setLanguageMapeing()


        ' These buttons get their hint through their own ToolTipText property. frmGroup and
        ' frmNote below instead register hints with a ToolTip component through SetToolTip.
        With frmManagement

            .btnAdd.ToolTipText = gtLanguage.ToolTip.Add
            .btnEdit.ToolTipText = gtLanguage.ToolTip.Edit
            .btnDelete.ToolTipText = gtLanguage.ToolTip.Delete
            .btnSave.ToolTipText = gtLanguage.ToolTip.Save
            .btnReload.ToolTipText = gtLanguage.ToolTip.Reload
            .btnGroup.ToolTipText = gtLanguage.ToolTip.GroupManager
            .btnNote.ToolTipText = gtLanguage.ToolTip.NoteManager
            .btnSchedule.ToolTipText = gtLanguage.ToolTip.AlarmManager
            .btnUser.ToolTipText = gtLanguage.ToolTip.UserManager
            .btnKeyMacro.ToolTipText = gtLanguage.ToolTip.KeyMangerManager
        End With

        With frmGroup
            ' SetToolTip stores the text for the given control in the form's ToolTip component,
            ' which shows it when the pointer rests on that button.
            .ToolTip.SetToolTip(.btnZoomIn, gtLanguage.ToolTip.ZoomIn)
            .ToolTip.SetToolTip(.btnZoomOut, gtLanguage.ToolTip.ZoomOut)


            ' The check box captions come from the ManagementForm texts, even though they sit on
            ' frmGroup.
            .chkAlramView.Text = gtLanguage.ManagementForm.chkAlramView
            .chkNoteView.Text = gtLanguage.ManagementForm.chkNoteView
            .chkUserView.Text = gtLanguage.ManagementForm.chkUserView
        End With

        ' Here ToolTip.Ok and ToolTip.Cancle become the buttons' visible Text. The schedule, user
        ' and key macro edit forms put the same strings into ToolTipText instead.
        With frmGroupEdit
            .labName.Text = gtLanguage.ManagementForm.labName
            .labMemo.Text = gtLanguage.ManagementForm.labMemo
            .chkRoot.Text = gtLanguage.ManagementForm.chkRoot
            .btnOk.Text = gtLanguage.ToolTip.Ok
            .btnCancle.Text = gtLanguage.ToolTip.Cancle
        End With

        With frmNote
            .ToolTip.SetToolTip(.btnZoomIn, gtLanguage.ToolTip.ZoomIn)
            .ToolTip.SetToolTip(.btnZoomOut, gtLanguage.ToolTip.ZoomOut)
            ' Headers 0 to 4 map one to one onto columns 0 to 4, so the list needs at least five
            ' columns.
            .lsvNote.Columns(0).Text = gtLanguage.NoteForm.ListNoteHead(0)
            .lsvNote.Columns(1).Text = gtLanguage.NoteForm.ListNoteHead(1)
            .lsvNote.Columns(2).Text = gtLanguage.NoteForm.ListNoteHead(2)
            .lsvNote.Columns(3).Text = gtLanguage.NoteForm.ListNoteHead(3)
            .lsvNote.Columns(4).Text = gtLanguage.NoteForm.ListNoteHead(4)
        End With

        With dlgNoteSelect
            ' Reuses exactly the same five note headers as frmNote, so both note lists show
            ' identical column captions.
            .lsvNote.Columns(0).Text = gtLanguage.NoteForm.ListNoteHead(0)
            .lsvNote.Columns(1).Text = gtLanguage.NoteForm.ListNoteHead(1)
            .lsvNote.Columns(2).Text = gtLanguage.NoteForm.ListNoteHead(2)
            .lsvNote.Columns(3).Text = gtLanguage.NoteForm.ListNoteHead(3)
            .lsvNote.Columns(4).Text = gtLanguage.NoteForm.ListNoteHead(4)
        End With

        With frmSchedule
            ' Four headers onto columns 0 to 3. The last default header is D-Day.
            .lsvSchedule.Columns(0).Text = gtLanguage.NoteForm.ListAlramHead(0)
            .lsvSchedule.Columns(1).Text = gtLanguage.NoteForm.ListAlramHead(1)
            .lsvSchedule.Columns(2).Text = gtLanguage.NoteForm.ListAlramHead(2)
            .lsvSchedule.Columns(3).Text = gtLanguage.NoteForm.ListAlramHead(3)
        End With

        With frmScheduleEdit
            ' Every caption of the alarm editor comes from ManagementForm except the Ok and Cancle
            ' hints, which come from the ToolTip group.
            .labAlramSubject.Text = gtLanguage.ManagementForm.labAlramSubject
            .labAlralm.Text = gtLanguage.ManagementForm.labAlralm
            .labGroup.Text = gtLanguage.ManagementForm.labGroup
            .labScheduleYear.Text = gtLanguage.ManagementForm.labScheduleYear
            .labScheduleMonth.Text = gtLanguage.ManagementForm.labScheduleMonth
            .labScheduleDay.Text = gtLanguage.ManagementForm.labScheduleDay
            .labScheduleHour.Text = gtLanguage.ManagementForm.labScheduleHour
            .labScheduleMinute.Text = gtLanguage.ManagementForm.labScheduleMinute
            .labScheduleCommand.Text = gtLanguage.ManagementForm.labScheduleCommand
            .labScheduleRunFileSubject.Text = gtLanguage.ManagementForm.labScheduleRunFileSubject
            .labLinkNoteSubject.Text = gtLanguage.ManagementForm.labLinkNoteSubject
            .chkNoteEffect.Text = gtLanguage.ManagementForm.chkNoteEffect

            .labMusicSubject.Text = gtLanguage.ManagementForm.labMusicSubject
            .labWaitSubject.Text = gtLanguage.ManagementForm.labWaitSubject
            .labWaitSubject2.Text = gtLanguage.ManagementForm.labWaitSubject2
            .labWaitSubject3.Text = gtLanguage.ManagementForm.labWaitSubject3
            .chkEndDelete.Text = gtLanguage.ManagementForm.chkEndDelete
            .grbMemo.Text = gtLanguage.ManagementForm.grbMemo

            .btnLunisolarDate.Text = gtLanguage.ManagementForm.btnLunisolarDate

            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle

            ' Weekday labels 0 to 6 take Weeks(0) to Weeks(6) in the same order, so index 0 shows
            ' the 일 text.
            .labScheduleWeek0.Text = gtLanguage.ManagementForm.Weeks(0)
            .labScheduleWeek1.Text = gtLanguage.ManagementForm.Weeks(1)
            .labScheduleWeek2.Text = gtLanguage.ManagementForm.Weeks(2)
            .labScheduleWeek3.Text = gtLanguage.ManagementForm.Weeks(3)
            .labScheduleWeek4.Text = gtLanguage.ManagementForm.Weeks(4)
            .labScheduleWeek5.Text = gtLanguage.ManagementForm.Weeks(5)
            .labScheduleWeek6.Text = gtLanguage.ManagementForm.Weeks(6)
        End With

        With frmUser
            ' ListUserHead 0 to 4 go to columns 0, 2, 3, 4 and 5. Column 1 is not set here and
            ' keeps the text it already has, so the list needs at least six columns.
            .lsvUser.Columns(0).Text = gtLanguage.NoteForm.ListUserHead(0)
            .lsvUser.Columns(2).Text = gtLanguage.NoteForm.ListUserHead(1)
            .lsvUser.Columns(3).Text = gtLanguage.NoteForm.ListUserHead(2)
            .lsvUser.Columns(4).Text = gtLanguage.NoteForm.ListUserHead(3)
            .lsvUser.Columns(5).Text = gtLanguage.NoteForm.ListUserHead(4)
        End With

        With frmUserEdit
            ' labName, labGroup and grbMemo reuse the texts already applied to the group and alarm
            ' editors, so changing one of those entries changes every form that shows it.
            .labName.Text = gtLanguage.ManagementForm.labName
            .labNickName.Text = gtLanguage.ManagementForm.labNickName
            .labGroup.Text = gtLanguage.ManagementForm.labGroup
            .labIP.Text = gtLanguage.ManagementForm.labIP
            .labOffice.Text = gtLanguage.ManagementForm.labOffice
            .labPlace.Text = gtLanguage.ManagementForm.labPlace
            .labClass.Text = gtLanguage.ManagementForm.labClass
            .labEMail.Text = gtLanguage.ManagementForm.labEMail

            .grbMemo.Text = gtLanguage.ManagementForm.grbMemo
            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle
        End With

        With frmKeyMacro
            ' The key macro list needs at least two columns for these two headers.
            .lsvKeyMacro.Columns(0).Text = gtLanguage.NoteForm.ListMacroHead(0)
            .lsvKeyMacro.Columns(1).Text = gtLanguage.NoteForm.ListMacroHead(1)
        End With
        With frmKeyMacroEdit
            ' labKey, grbMacro and btnTest get captions as Text, while Ok and Cancle again go into
            ' ToolTipText.
            .labKey.Text = gtLanguage.ManagementForm.labKey
            .grbMacro.Text = gtLanguage.ManagementForm.grbMacro
            .btnTest.Text = gtLanguage.ManagementForm.btnTest
            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle
        End With
    End Sub

End Module
