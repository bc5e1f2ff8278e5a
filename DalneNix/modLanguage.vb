' Loads the program's user-interface text from an XML language file into the shared gtLanguage
' value, then copies that text onto forms, menus, tooltips and list columns. setLanguage finds
' each named section among the document root's children (System, ToolTip, NotifyIconMenu, Msgbox,
' ConfigForm, NoteForm, DialogForm, ManagementForm) and fills the nested Structure of the same
' name, passing built-in Korean text for every key as the fallback argument to FindNodeInnerText.
' The set...Mapeing subs only read gtLanguage, so setLanguage has to run before any of them: every
' string array is created by its ReDim statements and is Nothing until then.
' getLanguageInformation reads just the Information section of a named file and neither reads nor
' changes gtLanguage.
Imports System.Xml

Module modLanguage
    ''' <summary>
    ''' Holds all loaded UI text for the whole program. It must stay a field rather than a property:
    ''' setLanguage assigns members in place, such as gtLanguage.System.DateFormat, and that only
    ''' works on a Structure stored in a variable or field. Copying gtLanguage into a local copies
    ''' each String member, but the arrays inside stay shared with this field, because Visual Basic
    ''' arrays are reference types.
    ''' </summary>
    Public gtLanguage As LanguageType
    ' Mono's SGen GC (6.8) leaves a static Structure out of its root scan when the boxed Structure is
    ' larger than both 2 KB and the module's statics (object.c compute_class_bitmap drops the bitmap it
    ' reallocates for it), so gtLanguage's strings and arrays were freed under it. These 16 bytes of
    ' statics make the module's static area big enough for the Structure's whole reference map.
    Private gtLanguageGcPad As Decimal

    ''' <summary>
    ''' Groups the text by screen or purpose, one member per XML section that setLanguage reads.
    ''' Member names match the section names passed to FindNodeList, so a language file must use the
    ''' same names, such as Msgbox rather than MsgBox.
    ''' </summary>
    Public Structure LanguageType
        Dim System As SystemType
        Dim Msgbox As MsgBoxType
        Dim ToolTip As ToolTipType
        Dim NotifyIconMenu As NotifyIconMenuType
        Dim ConfigForm As ConfigFormType
        Dim NoteForm As NoteFormType
        Dim DialogForm As DialogFormType
        Dim ManagementForm As ManagementFormType
    End Structure

    ''' <summary>
    ''' Text for date and time display, filled from the System section. DateFormat and TimeFormat
    ''' hold .NET custom format patterns, and the other members hold unit words.
    ''' </summary>
    Public Structure SystemType
        ''' <summary>
        ''' In the default pattern, yyyy is the four-digit year, MM the two-digit month and dd the
        ''' two-digit day. The Korean characters between them are not format specifiers, so
        ''' formatting copies them into the output unchanged.
        ''' </summary>
        Dim DateFormat As String
        ''' <summary>
        ''' The default uses hh, which is the 12-hour clock with no AM or PM marker, and mm for
        ''' minutes. A translated file that needs a 24-hour clock would have to supply HH.
        ''' </summary>
        Dim TimeFormat As String
        ''' <summary>
        ''' Holds a font family name rather than display text, so a language file can pick a font
        ''' that can draw its script.
        ''' </summary>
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
    ''' Message-box texts, filled from the Msgbox section. Several defaults hold two vbCrLf pairs to
    ''' leave a blank line inside the message. Others, such as NoteSend, DeleteNotes and
    ''' SubGroupAllDelete, carry '#' or '##' markers that setLanguage stores exactly as written.
    ''' </summary>
    Public Structure MsgBoxType
        Dim ErrorTitle As String
        Dim MessageServerStart As String
        Dim MessageServerStartError As String
        Dim MessageServerEnd As String
        Dim MessageServerEndError As String
        Dim MessageServerError As String
        Dim DuplicateRunMessageServerOff As String
        Dim AutoColorNotSet As String
        Dim NotConfigSave As String
        Dim DataPathChange As String
        Dim ColorSelectError As String
        Dim ImageFileError As String
        Dim MacroRunError As String
        Dim FontStyleSetingError As String
        Dim NoteLock As String
        Dim DeleteConfirm As String
        Dim NoteDeleteError As String
        Dim PasswordError As String
        Dim NoteOpenCheck As String
        Dim ManagementRunError As String
        Dim NewVersionCheckError As String
        Dim AutoUpdateFileDownloadError As String
        Dim NewVersionUpdate As String
        Dim AutoUpdateRunError As String
        Dim myVersionLast As String
        Dim NoteSendError As String
        Dim NoteSend As String
        Dim NoteSendUserSelectError As String
        Dim DeleteNotNoteSelect As String
        Dim DeleteNotes As String
        Dim NotSaveCloseConfig As String
        Dim SubjectNotInput As String
        Dim AlramNotInput As String
        Dim AlramDateInputError As String
        Dim WeekInputError As String
        Dim RunNotFileInput As String
        Dim SubGroupAllDelete As String
    End Structure

    ''' <summary>
    ''' Short action words filled from the ToolTip section. The mapping subs also reuse them as
    ''' plain Text: the frmNoteList menu items get Open, Close, Delete, CenterMove and CenterOpen,
    ''' and dlgNoteSizeSet.btnOk gets Ok as its caption.
    ''' </summary>
    Public Structure ToolTipType
        Dim Ok As String
        Dim Add As String
        Dim Edit As String
        Dim Delete As String
        Dim Open As String
        Dim Close As String
        Dim Redo As String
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
        Dim FeedBack As String
    End Structure

    ''' <summary>
    ''' Labels for the notification-icon menu, filled from the NotifyIconMenu section.
    ''' setLanguageMapeing copies the nine mnu entries from mnuNew to mnuExit onto frmStart. The
    ''' mnuAddOn_ entries are loaded into this Structure but are not mapped by this module.
    ''' </summary>
    Public Structure NotifyIconMenuType
        Dim mnuNew As String
        Dim mnuList As String
        Dim mnuUser As String
        Dim mnuPlusFunction As String
        Dim mnuManagement As String
        Dim mnuConfig As String
        Dim mnuUpdate As String
        Dim mnuAboue As String
        Dim mnuExit As String
        Dim mnuAddOn_MAP As String
        Dim mnuAddOn_Weather As String
        Dim mnuAddOn_Photo As String
        Dim mnuAddOn_Calendar As String
        Dim mnuAddOn_Today As String
        Dim mnuAddOn_RSSReader As String
        Dim mnuAddOn_Stock As String
        Dim mnuAddOn_SaJu As String
    End Structure

    ''' <summary>
    ''' Labels for the configuration screens, filled from the ConfigForm section. Each array member
    ''' is Nothing until setLanguage ReDims it to a fixed size, and indexing it before then raises
    ''' NullReferenceException.
    ''' </summary>
    Public Structure ConfigFormType
        ''' <summary>
        ''' Seven entries, indexes 0 to 6. setConfigLanguageMapeing uses 0 to 5 for frmConfig's six
        ''' tabs. frmNoteSet and frmAddOnSet use 1, 2 and 6 for their three tabs.
        ''' </summary>
        Dim TabPageName() As String 'tabConfig
        Dim grbSystemOption As String 'grbSystemOption
        Dim chkAutoRun As String 'chkAutoRun
        Dim chkAutoUpdate As String 'chkAutoUpdate
        Dim chkFlushMemory As String 'chkFlushMemory

        Dim grbDataPath As String 'grbDataPath
        Dim chkWindowsUserPathUse As String
        Dim labDataPath As String
        Dim labDataPathEx As String

        Dim grbLanguage As String 'grbLanguage
        Dim labDuplicateRun As String 'labDuplicateRun
        Dim labUserName As String 'labUserName
        Dim labNotifyIconDubleClickEvent As String 'labNotifyIconDubleClickEvent
        Dim labNoteStartPosition As String 'labNoteStartPosition
        Dim labPassWaitTime As String 'labPassWaitTime
        Dim labNoteDockingPoint As String 'labNoteDockingPoint
        Dim labNumberEx As String 'labNumberEx

        Dim grbServerOption As String 'grbServerOption
        Dim chkReceiveServerRun As String 'chkReceiveServerRun
        Dim chkAutoUserAdd As String 'chkAutoUserAdd

        Dim grbNoteOption As String 'grbNoteOption
        Dim chkNoteMemoToolTipShow As String 'chkNoteMemoToolTipShow
        Dim chkBottomMostShow As String 'chkBottomMostShow
        Dim chkNoteShadow As String 'chkNoteShadow
        Dim chkNoteToolsIconShow As String 'chkNoteToolsIconShow
        Dim chkNoteEditLineShow As String 'chkNoteEditLineShow
        Dim chkSoundEffect As String 'chkSoundEffect

        Dim chkAutoSubjectWidth As String
        Dim chkUseBackgroundImage As String
        Dim labSubjectDoubleClick As String
        ''' <summary>
        ''' Two entries after setLanguage, indexes 0 and 1.
        ''' </summary>
        Dim SubjectDoubleClick_Item() As String

        Dim labScreenCapture As String
        Dim labScreenCaptureType As String
        ''' <summary>
        ''' Three entries, indexes 0 to 2. setScreenCaptureMapeing maps them in order onto the
        ''' rectangular-area, current-window and full-screen menu items.
        ''' </summary>
        Dim ScreenCaptureType_Item() As String

        Dim labBackgroundImage As String
        ''' <summary>
        ''' Four entries, indexes 0 to 3, one per layout option listed by setLanguage.
        ''' </summary>
        Dim BackgroundImageLayout_Item() As String

        Dim chkShortcutKey As String 'chkShortcutKey

        Dim grbMainMenu As String 'grbMainMenu
        Dim labNewNote As String 'labNewNote
        Dim labManagement As String 'labManagement
        Dim labNoteList As String 'labNoteList

        Dim grbFunction As String
        Dim grbSubFunction As String
        Dim labNoteAccept As String 'labNoteAccept
        Dim labNoteAllOpen As String 'labNoteAllOpen
        Dim labNoteAllClose As String 'labNoteAllClose
        Dim labNoteSubject As String 'labNoteSubject
        Dim labNoteIcon As String 'labNoteIcon
        Dim btnNoteIConFind As String 'btnNoteIConFind
        Dim btnNoteIConDelete As String 'btnNoteIConDelete
        Dim labSubjectColor As String 'labSubjectColor
        Dim labSubjectSort As String 'labSubjectSort
        Dim labSubjectFont As String 'labSubjectFont
        Dim labNoteColor As String 'labNoteColor
        Dim labNoteLevel As String 'labNoteLevel
        Dim labTextFont As String 'labTextFont
        Dim labTextColor As String 'labTextColor
        Dim labTextSize As String 'labTextSize
        Dim labNoteGroup As String 'labNoteGroup
        Dim labNoteFormSize As String 'labNoteFormSize
        Dim labOpacity As String 'labOpacity
        Dim chkTopMost As String 'chkTopMost
        Dim chkBottomMost As String 'chkBottomMost
        Dim chkSubjectBarShow As String 'chkSubjectBarShow
        Dim chkWordWrap As String 'chkWordWrap
        Dim chkNoteAutoHidden As String 'chkNoteAutoHidden
        Dim chkTaskBarShow As String 'chkTaskBarShow
        Dim chkBackTransparency As String 'chkBackTransparency
        Dim chkNoteScrollBarShow As String 'chkNoteScrollBarShow
        Dim chkTextFromSubject As String 'chkTextFromSubject
        Dim chkNoteAutoColor As String 'chkNoteAutoColor
        Dim labAutoBackGroundColor As String 'labAutoBackGroundColor
        Dim labAutoSubjectColor As String 'labAutoSubjectColor
        Dim labAutoTextColor As String 'labAutoTextColor
        Dim labNoteAutoColorApplyType As String 'labNoteAutoColorApplyType
        Dim chkAutoHidden As String 'chkAutoHidden
        Dim labAutoHiddenEx As String 'labAutoHiddenEx

        ''' <summary>
        ''' Title text for the icon file dialog. Its default includes the expected icon size in
        ''' brackets.
        ''' </summary>
        Dim OpenICONFileDialogTitle As String
        ''' <summary>
        ''' Uses the FileDialog.Filter format of description|pattern pairs, with semicolons joining
        ''' several patterns in one entry. The default therefore gives two choices: gif, bmp and png
        ''' images, and all files.
        ''' </summary>
        Dim OpenICONFileDialogFilter As String

        Dim Registration As String
        Dim ReRegistration As String

        ''' <summary>
        ''' Six entries, indexes 0 to 5, sized by ReDim ...(5) in setLanguage. The remaining _Item
        ''' arrays are sized the same way: NoteStartPosition 5, DuplicateRun 4, SubjectAlign 3 and
        ''' NoteAutoColorApplyType 2.
        ''' </summary>
        Dim NotifyIconDubleClickEvent_Item() As String
        Dim NoteStartPosition_Item() As String
        Dim DuplicateRun_Item() As String
        Dim SubjectAlign_Item() As String
        Dim NoteAutoColorApplyType_item() As String
    End Structure

    ''' <summary>
    ''' Text for the note window, its menus, list headings and file dialogs, and for frmAbout. Most
    ''' members come from the NoteForm section. The four Sount/Exec members at the end are read
    ''' while setLanguage is positioned on the DialogForm section.
    ''' </summary>
    Public Structure NoteFormType
        Dim labVersionInformation As String
        Dim labLicensesMsg As String
        Dim labDisplayCount As String

        ''' <summary>
        ''' Each mnu member fills one menu item in setAddonLanguageMapeing and usually two in
        ''' setNoteLanguageMapeing, which also sets each item's counterpart with a "2" suffix.
        ''' </summary>
        Dim mnuBottomMost As String
        Dim mnuBulletDelete As String
        Dim mnuBulletLowerAlphabets As String
        Dim mnuBulletLowerRomans As String
        Dim mnuBulletMenu As String
        Dim mnuBulletNormal As String
        Dim mnuBulletNumber As String
        Dim mnuBulletStyleDoubleBrackets As String
        Dim mnuBulletStyleMenu As String
        Dim mnuBulletStyleNormal As String
        Dim mnuBulletStyleRightBrackets As String
        Dim mnuBulletStyleRightPeriod As String
        Dim mnuBulletUpperAlphabets As String
        Dim mnuBulletUpperRomans As String
        Dim mnuCenter As String
        Dim mnuClose As String
        Dim mnuConfig As String
        Dim mnuCopy As String
        Dim mnuCut As String
        Dim mnuDelete As String
        Dim mnuFileDelete As String
        Dim mnuFileInsert As String
        Dim mnuFileOpen As String
        Dim mnuFileSaveAs As String
        Dim mnuFindReplace As String
        Dim mnuImageInsert As String
        Dim mnuIndent As String
        Dim mnuLeft As String
        Dim mnuNoteAppend As String
        Dim mnuNoteDelete As String
        Dim mnuNoteFileOpen As String
        Dim mnuNoteFileSave As String
        Dim mnuNoteLock As String
        Dim mnuNotePrint As String
        Dim mnuNotePrintMenu As String
        Dim mnuNotePrintPageSet As String
        Dim mnuNotePrintReview As String
        Dim mnuSchedule As String
        Dim mnuNoteReSize As String
        Dim mnuNoteSend As String
        Dim mnuNoteSizeIcon As String
        Dim mnuPaste As String
        Dim mnuReadOnly As String
        Dim mnuRedo As String
        Dim mnuRight As String
        Dim mnuSelectAll As String
        Dim mnuTextBackColor As String
        Dim mnuTextSort As String
        Dim mnuTextStyle As String
        Dim mnuTopMost As String
        Dim mnuUndo As String

        Dim mnuTextEditMenu As String
        Dim mnuExtensionFunctionMenu As String

        ''' <summary>
        ''' These three are FileDialog.Filter strings made of description|pattern pairs, like the
        ''' ConfigForm filter.
        ''' </summary>
        Dim NoteFileFilter As String
        Dim ImageFileFilter As String
        Dim FileInsertFilter As String


        ''' <summary>
        ''' Display names for note states. setLanguageMapeing uses five of them as the captions of
        ''' frmNoteList's state check boxes.
        ''' </summary>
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

        ''' <summary>
        ''' Both arrays have five entries, indexes 0 to 4, copied in order onto the first five
        ''' columns of frmNoteList.lsvNote and frmSendNote.lsvUser.
        ''' </summary>
        Dim ListNoteHead() As String
        Dim ListUserHead() As String

        ''' <summary>
        ''' Dialog title and filter pairs for choosing a sound file and an executable. Each filter
        ''' uses the description|pattern format.
        ''' </summary>
        Dim SountFileTitle As String
        Dim SountFileFilter As String
        Dim ExecFileTitle As String
        Dim ExecFileFilter As String
    End Structure

    ''' <summary>
    ''' Button, label and check-box captions for the smaller dialogs, filled from the DialogForm
    ''' section. The captions are applied to frmSendNote, dlgAlarmMsg and dlgFindReplace.
    ''' </summary>
    Public Structure DialogFormType
        Dim btnNoteShow As String
        Dim btnWait As String
        Dim labSearchText As String
        Dim btnSelectAll As String
        Dim btnSelectClear As String
        Dim btnSelectChange As String
        Dim btnSend As String
        Dim btnSendEMail As String
        Dim chkAttachFile As String
    End Structure

    ''' <summary>
    ''' Labels for the management screen and the user editor, filled from the ManagementForm
    ''' section. setLanguageMapeing also uses labName as frmUserEdit's window title.
    ''' </summary>
    Public Structure ManagementFormType
        Dim chkNoteView As String 'chkNoteView
        Dim chkUserView As String 'chkUserView
        Dim chkAlramView As String 'chkAlramView
        Dim labName As String 'labName
        Dim labMemo As String 'labMemo
        Dim chkRoot As String 'chkRoot
        Dim labAlramSubject As String 'labAlramSubject
        Dim labAlralm As String 'labAlralm
        Dim labGroup As String 'labGroup
        Dim labScheduleYear As String 'labScheduleYear
        Dim labScheduleMonth As String 'labScheduleMonth
        Dim labScheduleDay As String 'labScheduleDay
        Dim labScheduleHour As String 'labScheduleHour
        Dim labScheduleMinute As String 'labScheduleMinute
        Dim labScheduleCommand As String 'labScheduleCommand
        Dim labScheduleRunFileSubject As String 'labScheduleRunFileSubject
        Dim labLinkNoteSubject As String 'labLinkNoteSubject
        Dim chkNoteEffect As String 'chkNoteEffect
        Dim labMusicSubject As String 'labMusicSubject
        Dim labWaitSubject As String
        Dim labWaitSubject2 As String
        Dim labWaitSubject3 As String
        Dim chkEndDelete As String 'chkEndDelete
        Dim grbMemo As String 'grbMemo
        Dim btnLunisolarDate As String 'btnLunisolarDate
        ''' <summary>
        ''' Seven entries, indexes 0 to 6, in the order of the defaults: none, one time, then
        ''' yearly, monthly, daily, hourly and weekly.
        ''' </summary>
        Dim AlramType() As String
        ''' <summary>
        ''' Four entries, indexes 0 to 3.
        ''' </summary>
        Dim AlramCommand() As String
        ''' <summary>
        ''' Seven entries. The defaults run from index 0 as Sunday through index 6 as Saturday, the
        ''' same order as .NET's DayOfWeek values.
        ''' </summary>
        Dim Weeks() As String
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
    ''' Returns the Information fields of one language file as a single string, without touching
    ''' gtLanguage. Nothing here catches exceptions, so a file that fails to load or parse raises an
    ''' error in the caller.
    ''' </summary>
    Public Function getLanguageInformation(ByVal strLanguageFile As String) As String
        Dim xmlDoc As New Xml.XmlDocument
        ' strLanguageFile is a bare file name, and the backslash joins it to the configured
        ' folder. For example, a folder of Lang and a file of en.xml give Lang\en.xml.
        xmlDoc = FileXMLLoad(modConfig.DalnenixConfig.ProgramLanguagePath & "\" & strLanguageFile)
        Dim xmlRoot As Xml.XmlElement = xmlDoc.DocumentElement
        Dim nodRoot As XmlNodeList = xmlRoot.ChildNodes
        ' Only the Information section is read, so a file can be described here even if its other
        ' sections are incomplete.
        Dim nodList As XmlNodeList = FindNodeList(nodRoot, "Information")

        ' Seven fields are joined by six Chr(0) separators in the fixed order Language, Version,
        ' Create, Date, HomePage, EMail, Memo. A caller splitting on Chr(0) always gets seven
        ' parts. A file whose Information fields are all missing or empty yields a string of just
        ' six NUL characters.
        Return FindNodeInnerText(nodList, "Language", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "Version", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "Create", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "Date", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "HomePage", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "EMail", "") & Chr(0) _
                    & FindNodeInnerText(nodList, "Memo", "")
    End Function

    ''' <summary>
    ''' Fills every member of gtLanguage from one XML file. It must run before any set...Mapeing
    ''' sub, because those index arrays that only this sub creates. Exceptions are caught and shown
    ''' rather than rethrown. If a step fails partway, the members assigned before it hold the new
    ''' language, and the rest keep their earlier values, or Nothing on a first load.
    ''' </summary>
    Public Sub setLanguage(Optional ByVal strLanguageFile As String = "")
        Try
            Dim xmlDoc As New Xml.XmlDocument
            ' A non-empty argument loads that file without changing DalnenixConfig.LanguageFile. Only
            ' the configured file is remembered by this module.
            If strLanguageFile <> "" Then
                xmlDoc = FileXMLLoad(modConfig.DalnenixConfig.ProgramLanguagePath & "\" & strLanguageFile)
            Else
                ' The argument is overwritten with the configured name only so that the error
                ' message in the Catch block can report which file failed.
                strLanguageFile = modConfig.DalnenixConfig.LanguageFile
                xmlDoc = FileXMLLoad(modConfig.DalnenixConfig.ProgramLanguagePath & "\" & modConfig.DalnenixConfig.LanguageFile)
            End If
            Dim xmlRoot As Xml.XmlElement = xmlDoc.DocumentElement
            Dim nodRoot As XmlNodeList = xmlRoot.ChildNodes
            ' Each section is located once with FindNodeList. The assignments that follow reuse
            ' nodList until the next FindNodeList call, so every key must belong to the section
            ' most recently located.
            Dim nodList As XmlNodeList = FindNodeList(nodRoot, "System")

            ' Each key string equals the member name it fills, and the second string is the
            ' built-in Korean text handed to FindNodeInnerText as its fallback argument.
            gtLanguage.System.DateFormat = FindNodeInnerText(nodList, "DateFormat", "yyyy년 MM월 dd일")
            gtLanguage.System.TimeFormat = FindNodeInnerText(nodList, "TimeFormat", "hh시 mm분")
            gtLanguage.System.Font = FindNodeInnerText(nodList, "Font", "굴림")
            gtLanguage.System.Year = FindNodeInnerText(nodList, "Year", "년")
            gtLanguage.System.Month = FindNodeInnerText(nodList, "Month", "월")
            gtLanguage.System.Day = FindNodeInnerText(nodList, "Day", "일")
            gtLanguage.System.Hour = FindNodeInnerText(nodList, "Hour", "시")
            gtLanguage.System.Hours = FindNodeInnerText(nodList, "Hours", "시간")
            gtLanguage.System.Minute = FindNodeInnerText(nodList, "Minute", "분")
            gtLanguage.System.Second = FindNodeInnerText(nodList, "Second", "초")

            ' The ToolTip keys are read in a different order than the Structure declares them.
            ' Order does not matter here because each key is looked up by name.
            nodList = FindNodeList(nodRoot, "ToolTip")
            gtLanguage.ToolTip.Ok = FindNodeInnerText(nodList, "Ok", "확인")
            gtLanguage.ToolTip.Add = FindNodeInnerText(nodList, "Add", "추가")
            gtLanguage.ToolTip.Edit = FindNodeInnerText(nodList, "Edit", "편집")
            gtLanguage.ToolTip.Delete = FindNodeInnerText(nodList, "Delete", "삭제")
            gtLanguage.ToolTip.Cancle = FindNodeInnerText(nodList, "Cancle", "취소")
            gtLanguage.ToolTip.Open = FindNodeInnerText(nodList, "Open", "열기")
            gtLanguage.ToolTip.Close = FindNodeInnerText(nodList, "Close", "닫기")
            gtLanguage.ToolTip.Redo = FindNodeInnerText(nodList, "Redo", "복원")
            gtLanguage.ToolTip.Save = FindNodeInnerText(nodList, "Save", "저장")
            gtLanguage.ToolTip.Reload = FindNodeInnerText(nodList, "Reload", "다시읽기")
            gtLanguage.ToolTip.ZoomIn = FindNodeInnerText(nodList, "ZoomIn", "확대")
            gtLanguage.ToolTip.ZoomOut = FindNodeInnerText(nodList, "ZoomOut", "축소")
            gtLanguage.ToolTip.GroupManager = FindNodeInnerText(nodList, "GroupManager", "그룹 관리")
            gtLanguage.ToolTip.NoteManager = FindNodeInnerText(nodList, "NoteManager", "노트 관리")
            gtLanguage.ToolTip.AlarmManager = FindNodeInnerText(nodList, "AlarmManager", "알람 관리")
            gtLanguage.ToolTip.UserManager = FindNodeInnerText(nodList, "UserManager", "사용자 관리")
            gtLanguage.ToolTip.KeyMangerManager = FindNodeInnerText(nodList, "KeyMangerManager", "키매크로 관리")
            gtLanguage.ToolTip.ExtensionFunction = FindNodeInnerText(nodList, "ExtensionFunction", "확장기능")
            gtLanguage.ToolTip.CenterMove = FindNodeInnerText(nodList, "CenterMove", "화면중앙으로 이동")
            gtLanguage.ToolTip.CenterOpen = FindNodeInnerText(nodList, "CenterOpen", "화면중앙에서 열기")
            gtLanguage.ToolTip.FeedBack = FindNodeInnerText(nodList, "FeedBack", "피드백")

            nodList = FindNodeList(nodRoot, "NotifyIconMenu")
            gtLanguage.NotifyIconMenu.mnuNew = FindNodeInnerText(nodList, "mnuNew", "새메모")
            gtLanguage.NotifyIconMenu.mnuList = FindNodeInnerText(nodList, "mnuList", "노트목록")
            gtLanguage.NotifyIconMenu.mnuUser = FindNodeInnerText(nodList, "mnuUser", "사용자")
            gtLanguage.NotifyIconMenu.mnuPlusFunction = FindNodeInnerText(nodList, "mnuPlusFunction", "확장기능")
            gtLanguage.NotifyIconMenu.mnuManagement = FindNodeInnerText(nodList, "mnuManagement", "메니지먼트")
            gtLanguage.NotifyIconMenu.mnuConfig = FindNodeInnerText(nodList, "mnuConfig", "환경설정")
            gtLanguage.NotifyIconMenu.mnuUpdate = FindNodeInnerText(nodList, "mnuUpdate", "최신버젼확인")
            gtLanguage.NotifyIconMenu.mnuAboue = FindNodeInnerText(nodList, "mnuAboue", "정보")
            gtLanguage.NotifyIconMenu.mnuExit = FindNodeInnerText(nodList, "mnuExit", "종료")

            ' The add-on menu labels come from the same NotifyIconMenu section as the main tray
            ' items.
            gtLanguage.NotifyIconMenu.mnuAddOn_MAP = FindNodeInnerText(nodList, "mnuAddOn_MAP", "지도")
            gtLanguage.NotifyIconMenu.mnuAddOn_Weather = FindNodeInnerText(nodList, "mnuAddOn_Weather", "날씨")
            gtLanguage.NotifyIconMenu.mnuAddOn_Photo = FindNodeInnerText(nodList, "mnuAddOn_Photo", "포토앨범")
            gtLanguage.NotifyIconMenu.mnuAddOn_Calendar = FindNodeInnerText(nodList, "mnuAddOn_Calendar", "달력")
            gtLanguage.NotifyIconMenu.mnuAddOn_Today = FindNodeInnerText(nodList, "mnuAddOn_Today", "오늘일정")
            gtLanguage.NotifyIconMenu.mnuAddOn_RSSReader = FindNodeInnerText(nodList, "mnuAddOn_RSSReader", "RSS 읽기")
            gtLanguage.NotifyIconMenu.mnuAddOn_Stock = FindNodeInnerText(nodList, "mnuAddOn_Stock", "증권")
            gtLanguage.NotifyIconMenu.mnuAddOn_SaJu = FindNodeInnerText(nodList, "mnuAddOn_SaJu", "사주")

            ' The Msgbox section holds the longest texts. A translated file can add line breaks of
            ' its own, while the defaults build theirs with vbCrLf.
            nodList = FindNodeList(nodRoot, "Msgbox")
            gtLanguage.Msgbox.ErrorTitle = FindNodeInnerText(nodList, "ErrorTitle", "에러")
            gtLanguage.Msgbox.MessageServerStart = FindNodeInnerText(nodList, "MessageServerStart", "메시지 수신 서버가 시작되었습니다.")
            gtLanguage.Msgbox.MessageServerStartError = FindNodeInnerText(nodList, "MessageServerStartError", "메시지 수신 서버 시작 오류")
            gtLanguage.Msgbox.MessageServerEnd = FindNodeInnerText(nodList, "MessageServerEnd", "메시지 수신 서버가 중지되었습니다.")
            gtLanguage.Msgbox.MessageServerEndError = FindNodeInnerText(nodList, "MessageServerEndError", "메시지 수신 서버 중지 오류")
            gtLanguage.Msgbox.MessageServerError = FindNodeInnerText(nodList, "MessageServerError", "메시지 수신 서버 오류")
            gtLanguage.Msgbox.DuplicateRunMessageServerOff = FindNodeInnerText(nodList, "DuplicateRunMessageServerOff", "컴잇 중복 실행시 행동을 수행하기 위해서는 '메시지 수신 서버'를 사용 하셔야 합니다.")
            gtLanguage.Msgbox.AutoColorNotSet = FindNodeInnerText(nodList, "AutoColorNotSet", "자동색상이 지정되지 않았습니다.")
            gtLanguage.Msgbox.NotConfigSave = FindNodeInnerText(nodList, "NotConfigSave", "컴잇설정을 저장하지 못했습니다.")
            ' The default joins two sentences with two vbCrLf pairs, so the message box shows a
            ' blank line between them.
            gtLanguage.Msgbox.DataPathChange = FindNodeInnerText(nodList, "DataPathChange", "컴잇의 데이타 경로가 변경되었습니다." & vbCrLf & vbCrLf & "컴잇을 다시 시작하셔야 정상적으로 사용하실 수 있습니다.")
            gtLanguage.Msgbox.ColorSelectError = FindNodeInnerText(nodList, "ColorSelectError", "선택한 색상은 사용하실 수 없습니다.")
            gtLanguage.Msgbox.MacroRunError = FindNodeInnerText(nodList, "MacroRunError", "매크로를 실행하지 못했습니다.")
            gtLanguage.Msgbox.FontStyleSetingError = FindNodeInnerText(nodList, "FontStyleSetingError", "폰트스타일 설정을 적용하지 못했습니다.")
            gtLanguage.Msgbox.NoteLock = FindNodeInnerText(nodList, "NoteLock", "노트가 잠겨 있습니다.")
            gtLanguage.Msgbox.DeleteConfirm = FindNodeInnerText(nodList, "DeleteConfirm", "정말삭제할까요?")
            gtLanguage.Msgbox.NoteDeleteError = FindNodeInnerText(nodList, "NoteDeleteError", "노트를 정상적으로 삭제하지 못했습니다.")
            gtLanguage.Msgbox.PasswordError = FindNodeInnerText(nodList, "PasswordError", "패스워드가 맞지 않습니다.")
            gtLanguage.Msgbox.NoteOpenCheck = FindNodeInnerText(nodList, "NoteOpenCheck", "파일을 열면 현제 내용이 모두 지워 집니다." & vbCrLf & vbCrLf & "가져 오시겠습니까?")
            gtLanguage.Msgbox.ImageFileError = FindNodeInnerText(nodList, "ImageFileError", "그림 파일이 아니거나 잘못된 파일입니다.")
            gtLanguage.Msgbox.ManagementRunError = FindNodeInnerText(nodList, "ManagementRunError", "Management를 실행하지 못 하였습니다.")
            gtLanguage.Msgbox.NewVersionCheckError = FindNodeInnerText(nodList, "NewVersionCheckError", "최신버젼 정보를 가져오지 못했습니다." & vbCrLf & vbCrLf & "인터넷이 연결되어 있다면 홈페이지를 방문하셔서 최신 정보를 확인 하시기 바랍니다.")
            gtLanguage.Msgbox.AutoUpdateFileDownloadError = FindNodeInnerText(nodList, "AutoUpdateFileDownloadError", "AutoUpdate 파일을 업데이트 하지 못했습니다." & vbCrLf & vbCrLf & "홈페이지를 방문하셔서 최신 버젼을 확인하시기 바랍니다.")
            gtLanguage.Msgbox.NewVersionUpdate = FindNodeInnerText(nodList, "NewVersionUpdate", "Com-It컴잇 최신 버젼이 있습니다. 업데이트 하시겠습니까?")
            gtLanguage.Msgbox.AutoUpdateRunError = FindNodeInnerText(nodList, "AutoUpdateRunError", "자동 업데이트 프로그램AutoUpdate.EXE을 실행하지 못 하였습니다.")
            gtLanguage.Msgbox.myVersionLast = FindNodeInnerText(nodList, "myVersionLast", "현재 버젼이 최신버젼입니다.")
            gtLanguage.Msgbox.NoteSendError = FindNodeInnerText(nodList, "NoteSendError", "노트를 전달하지 못 하였습니다.")
            ' The default keeps a '##' marker inside the sentence. The text is stored exactly as
            ' read, with no substitution in this module.
            gtLanguage.Msgbox.NoteSend = FindNodeInnerText(nodList, "NoteSend", "## 명에게 노트를 보냈습니다.")
            gtLanguage.Msgbox.NoteSendUserSelectError = FindNodeInnerText(nodList, "NoteSendUserSelectError", "메시지를 보낼 사용자를 선택하세요.")
            gtLanguage.Msgbox.DeleteNotes = FindNodeInnerText(nodList, "DeleteNotes", "# 개의 노트를 정말삭제할까요?")
            gtLanguage.Msgbox.NotSaveCloseConfig = FindNodeInnerText(nodList, "NotSaveCloseConfig", "설정을 저장하지 않고 종료하시겠습니까?")
            gtLanguage.Msgbox.SubjectNotInput = FindNodeInnerText(nodList, "SubjectNotInput", "제목이 입력되지 않았습니다.")
            gtLanguage.Msgbox.AlramNotInput = FindNodeInnerText(nodList, "AlramNotInput", "알람이 입력되지 않았습니다.")
            gtLanguage.Msgbox.AlramDateInputError = FindNodeInnerText(nodList, "AlramDateInputError", "날짜 설정이 잘못되었습니다.")
            gtLanguage.Msgbox.WeekInputError = FindNodeInnerText(nodList, "WeekInputError", "알람의 요일이 지정되지 않았습니다.")
            gtLanguage.Msgbox.RunNotFileInput = FindNodeInnerText(nodList, "RunNotFileInput", "알람시간에 실행할 파일이 지정되지 않았습니다.")
            gtLanguage.Msgbox.SubGroupAllDelete = FindNodeInnerText(nodList, "SubGroupAllDelete", "그룹 아래의 # 개의 그룹도 모두 삭제됩니다.")

            ' ConfigForm fills both plain labels and every fixed-size array of ConfigFormType.
            nodList = FindNodeList(nodRoot, "ConfigForm")
            ' ReDim without Preserve builds a new seven-slot array, indexes 0 to 6, and drops any
            ' array from an earlier call. Each language switch therefore starts from empty slots,
            ' and every slot is then assigned.
            ReDim gtLanguage.ConfigForm.TabPageName(6)
            gtLanguage.ConfigForm.TabPageName(0) = FindNodeInnerText(nodList, "TabPageName0", "설정")
            gtLanguage.ConfigForm.TabPageName(1) = FindNodeInnerText(nodList, "TabPageName1", "일반")
            gtLanguage.ConfigForm.TabPageName(2) = FindNodeInnerText(nodList, "TabPageName2", "선택사항")
            gtLanguage.ConfigForm.TabPageName(3) = FindNodeInnerText(nodList, "TabPageName3", "단축키")
            gtLanguage.ConfigForm.TabPageName(4) = FindNodeInnerText(nodList, "TabPageName4", "기본스타일")
            gtLanguage.ConfigForm.TabPageName(5) = FindNodeInnerText(nodList, "TabPageName5", "자동색상")
            gtLanguage.ConfigForm.TabPageName(6) = FindNodeInnerText(nodList, "TabPageName6", "정보")

            gtLanguage.ConfigForm.grbSystemOption = FindNodeInnerText(nodList, "grbSystemOption", "시스템 옵션")
            gtLanguage.ConfigForm.chkAutoRun = FindNodeInnerText(nodList, "chkAutoRun", "윈도우 시작시 자동 실행")
            gtLanguage.ConfigForm.chkAutoUpdate = FindNodeInnerText(nodList, "chkAutoUpdate", "자동 업데이트 사용")
            gtLanguage.ConfigForm.chkFlushMemory = FindNodeInnerText(nodList, "chkFlushMemory", "메모리 강제 회수 사용")

            gtLanguage.ConfigForm.grbDataPath = FindNodeInnerText(nodList, "grbDataPath", "타이터 경로")
            gtLanguage.ConfigForm.chkWindowsUserPathUse = FindNodeInnerText(nodList, "chkWindowsUserPathUse", "로윈도우 계정별 Data 폴더 생성")
            gtLanguage.ConfigForm.labDataPath = FindNodeInnerText(nodList, "labDataPath", "데이터 폴더")
            gtLanguage.ConfigForm.labDataPathEx = FindNodeInnerText(nodList, "labDataPathEx", "※ %Run% = 컴잇 실행경로")

            gtLanguage.ConfigForm.grbLanguage = FindNodeInnerText(nodList, "grbLanguage", "언어")
            gtLanguage.ConfigForm.labDuplicateRun = FindNodeInnerText(nodList, "labDuplicateRun", "컴잇 중복 실행시")
            gtLanguage.ConfigForm.labUserName = FindNodeInnerText(nodList, "labUserName", "사용자이름")
            gtLanguage.ConfigForm.labNotifyIconDubleClickEvent = FindNodeInnerText(nodList, "labNotifyIconDubleClickEvent", "트레드아이콘 더블 클릭시")
            gtLanguage.ConfigForm.labNoteStartPosition = FindNodeInnerText(nodList, "labNoteStartPosition", "새노트 실행 위치")
            gtLanguage.ConfigForm.labPassWaitTime = FindNodeInnerText(nodList, "labPassWaitTime", "암호가 설정된 노트가  몇분 동안 열려 있을시 자동 축소 시간")
            gtLanguage.ConfigForm.labNoteDockingPoint = FindNodeInnerText(nodList, "labNoteDockingPoint", "노트 도킹 간격")
            gtLanguage.ConfigForm.labNumberEx = FindNodeInnerText(nodList, "labNumberEx", "※ 0 을 입력하면 사용되지 않음")

            gtLanguage.ConfigForm.grbServerOption = FindNodeInnerText(nodList, "grbServerOption", "서버 옵션")
            gtLanguage.ConfigForm.chkReceiveServerRun = FindNodeInnerText(nodList, "chkReceiveServerRun", "메시지 수신 서버 사용")
            gtLanguage.ConfigForm.chkAutoUserAdd = FindNodeInnerText(nodList, "chkAutoUserAdd", "사용자 자동 등록")

            gtLanguage.ConfigForm.grbNoteOption = FindNodeInnerText(nodList, "grbNoteOption", "노트 옵션")
            gtLanguage.ConfigForm.chkNoteMemoToolTipShow = FindNodeInnerText(nodList, "chkNoteMemoToolTipShow", "노트 축소시 내용을 툴팁에 표시")
            gtLanguage.ConfigForm.chkBottomMostShow = FindNodeInnerText(nodList, "chkBottomMostShow", "노트 항상아래 사용")
            gtLanguage.ConfigForm.chkNoteShadow = FindNodeInnerText(nodList, "chkNoteShadow", "노트 그림자 사용")
            gtLanguage.ConfigForm.chkNoteToolsIconShow = FindNodeInnerText(nodList, "chkNoteToolsIconShow", "노트 제목에 단축 아이콘 표시")
            gtLanguage.ConfigForm.chkNoteEditLineShow = FindNodeInnerText(nodList, "chkNoteEditLineShow", "노트 편집시 줄번호 보기")
            gtLanguage.ConfigForm.chkSoundEffect = FindNodeInnerText(nodList, "chkSoundEffect", "음향 효과 사용")

            gtLanguage.ConfigForm.chkAutoSubjectWidth = FindNodeInnerText(nodList, "chkAutoSubjectWidth", "노트축소시 제목글자 길이로 맞추기")
            gtLanguage.ConfigForm.chkUseBackgroundImage = FindNodeInnerText(nodList, "chkUseBackgroundImage", "배경 그림 사용")

            gtLanguage.ConfigForm.labSubjectDoubleClick = FindNodeInnerText(nodList, "labSubjectDoubleClick", "노트제목 더블 클릭시")

            ' Every ReDim in this sub sets an upper bound, not a count. ReDim ...(1) gives two
            ' slots, 0 and 1, and each slot must be assigned below it.
            ReDim gtLanguage.ConfigForm.SubjectDoubleClick_Item(1)
            gtLanguage.ConfigForm.SubjectDoubleClick_Item(0) = FindNodeInnerText(nodList, "SubjectDoubleClick_Item0", "노트 줄이기")
            gtLanguage.ConfigForm.SubjectDoubleClick_Item(1) = FindNodeInnerText(nodList, "SubjectDoubleClick_Item1", "아이콘 모양")

            gtLanguage.ConfigForm.labScreenCapture = FindNodeInnerText(nodList, "labScreenCapture", "화면캡처")
            gtLanguage.ConfigForm.labScreenCaptureType = FindNodeInnerText(nodList, "labScreenCaptureType", "화면캡처형태")

            ' Three slots whose order must match the menu items in setScreenCaptureMapeing: 0
            ' rectangular area, 1 current window, 2 full screen.
            ReDim gtLanguage.ConfigForm.ScreenCaptureType_Item(2)
            gtLanguage.ConfigForm.ScreenCaptureType_Item(0) = FindNodeInnerText(nodList, "ScreenCaptureType_Item0", "선택 영역")
            gtLanguage.ConfigForm.ScreenCaptureType_Item(1) = FindNodeInnerText(nodList, "ScreenCaptureType_Item1", "활성 원도우")
            gtLanguage.ConfigForm.ScreenCaptureType_Item(2) = FindNodeInnerText(nodList, "ScreenCaptureType_Item2", "전체 화면")

            gtLanguage.ConfigForm.labBackgroundImage = FindNodeInnerText(nodList, "labBackgroundImage", "배경그림")

            ' Four slots, 0 to 3. A language file supplies them as BackgroundImageLayout_Item0
            ' through BackgroundImageLayout_Item3.
            ReDim gtLanguage.ConfigForm.BackgroundImageLayout_Item(3)
            gtLanguage.ConfigForm.BackgroundImageLayout_Item(0) = FindNodeInnerText(nodList, "BackgroundImageLayout_Item0", "없음")
            gtLanguage.ConfigForm.BackgroundImageLayout_Item(1) = FindNodeInnerText(nodList, "BackgroundImageLayout_Item1", "타일")
            gtLanguage.ConfigForm.BackgroundImageLayout_Item(2) = FindNodeInnerText(nodList, "BackgroundImageLayout_Item2", "가운데")
            gtLanguage.ConfigForm.BackgroundImageLayout_Item(3) = FindNodeInnerText(nodList, "BackgroundImageLayout_Item3", "확대")

            gtLanguage.ConfigForm.chkShortcutKey = FindNodeInnerText(nodList, "chkShortcutKey", "단축키 사용")

            gtLanguage.ConfigForm.grbMainMenu = FindNodeInnerText(nodList, "grbMainMenu", "주메뉴")
            gtLanguage.ConfigForm.labNewNote = FindNodeInnerText(nodList, "labNewNote", "새노트")
            gtLanguage.ConfigForm.labManagement = FindNodeInnerText(nodList, "labManagement", "Management")
            gtLanguage.ConfigForm.labNoteList = FindNodeInnerText(nodList, "labNoteList", "팝업 리스트")

            gtLanguage.ConfigForm.grbFunction = FindNodeInnerText(nodList, "grbFunction", "기능")
            gtLanguage.ConfigForm.grbSubFunction = FindNodeInnerText(nodList, "grbSubFunction", "부가기능")

            gtLanguage.ConfigForm.labNoteAccept = FindNodeInnerText(nodList, "labNoteAccept", "노트활성")
            gtLanguage.ConfigForm.labNoteAllOpen = FindNodeInnerText(nodList, "labNoteAllOpen", "노트 모두 열기")
            gtLanguage.ConfigForm.labNoteAllClose = FindNodeInnerText(nodList, "labNoteAllClose", "노트 모두 닫기")
            gtLanguage.ConfigForm.labNoteSubject = FindNodeInnerText(nodList, "labNoteSubject", "기본제목")
            gtLanguage.ConfigForm.labNoteIcon = FindNodeInnerText(nodList, "labNoteIcon", "아이콘")
            gtLanguage.ConfigForm.btnNoteIConFind = FindNodeInnerText(nodList, "btnNoteIConFind", "아이콘찾기")
            gtLanguage.ConfigForm.btnNoteIConDelete = FindNodeInnerText(nodList, "btnNoteIConDelete", "삭제")
            gtLanguage.ConfigForm.labSubjectColor = FindNodeInnerText(nodList, "labSubjectColor", "제목색상")
            gtLanguage.ConfigForm.labSubjectSort = FindNodeInnerText(nodList, "labSubjectSort", "제목정렬")
            gtLanguage.ConfigForm.labSubjectFont = FindNodeInnerText(nodList, "labSubjectFont", "제목폰트")
            gtLanguage.ConfigForm.labNoteColor = FindNodeInnerText(nodList, "labNoteColor", "노트색상")
            gtLanguage.ConfigForm.labNoteLevel = FindNodeInnerText(nodList, "labNoteLevel", "노트등급")
            gtLanguage.ConfigForm.labTextFont = FindNodeInnerText(nodList, "labTextFont", "문자폰트")
            gtLanguage.ConfigForm.labTextColor = FindNodeInnerText(nodList, "labTextColor", "문자색상")
            gtLanguage.ConfigForm.labTextSize = FindNodeInnerText(nodList, "labTextSize", "문자크기")
            gtLanguage.ConfigForm.labNoteGroup = FindNodeInnerText(nodList, "labNoteGroup", "노트그룹")
            gtLanguage.ConfigForm.labNoteFormSize = FindNodeInnerText(nodList, "labNoteFormSize", "노트크기")
            gtLanguage.ConfigForm.labOpacity = FindNodeInnerText(nodList, "labOpacity", "투명도")
            gtLanguage.ConfigForm.chkTopMost = FindNodeInnerText(nodList, "chkTopMost", "항상위")
            gtLanguage.ConfigForm.chkBottomMost = FindNodeInnerText(nodList, "chkBottomMost", "항상아래")
            gtLanguage.ConfigForm.chkSubjectBarShow = FindNodeInnerText(nodList, "chkSubjectBarShow", "제목줄보기")
            gtLanguage.ConfigForm.chkWordWrap = FindNodeInnerText(nodList, "chkWordWrap", "자동줄바꿈")
            gtLanguage.ConfigForm.chkNoteAutoHidden = FindNodeInnerText(nodList, "chkNoteAutoHidden", "자동숨김")
            gtLanguage.ConfigForm.chkTaskBarShow = FindNodeInnerText(nodList, "chkTaskBarShow", "작업표시줄에 보기")
            gtLanguage.ConfigForm.chkBackTransparency = FindNodeInnerText(nodList, "chkBackTransparency", "노트배경투명")
            gtLanguage.ConfigForm.chkNoteScrollBarShow = FindNodeInnerText(nodList, "chkNoteScrollBarShow", "스크롤바 보기")
            gtLanguage.ConfigForm.chkTextFromSubject = FindNodeInnerText(nodList, "chkTextFromSubject", "내용 첫줄을 제목으로 사용")
            gtLanguage.ConfigForm.chkNoteAutoColor = FindNodeInnerText(nodList, "chkNoteAutoColor", "자동배경색 사용")
            gtLanguage.ConfigForm.labAutoBackGroundColor = FindNodeInnerText(nodList, "labAutoBackGroundColor", "배경색")
            gtLanguage.ConfigForm.labAutoSubjectColor = FindNodeInnerText(nodList, "labAutoSubjectColor", "제목색")
            gtLanguage.ConfigForm.labAutoTextColor = FindNodeInnerText(nodList, "labAutoTextColor", "글자색")
            gtLanguage.ConfigForm.labNoteAutoColorApplyType = FindNodeInnerText(nodList, "labNoteAutoColorApplyType", "자동색상 적용방법")
            gtLanguage.ConfigForm.chkAutoHidden = FindNodeInnerText(nodList, "chkAutoHidden", "자동숨김")
            gtLanguage.ConfigForm.labAutoHiddenEx = FindNodeInnerText(nodList, "labAutoHiddenEx", "※ Shift를 누르고 움직이면 숨김이 되지않음")
            gtLanguage.ConfigForm.OpenICONFileDialogTitle = FindNodeInnerText(nodList, "OpenICONFileDialogTitle", "아이콘 불러오기 [Size 19x19]")
            ' The default has two pairs, image files and all files. The first pair lists three
            ' patterns joined by semicolons.
            gtLanguage.ConfigForm.OpenICONFileDialogFilter = FindNodeInnerText(nodList, "OpenICONFileDialogFilter", "이미지파일|*.gif;*.bmp;*.png|모든파일|*.*")
            gtLanguage.ConfigForm.Registration = FindNodeInnerText(nodList, "Registration", "등록")
            gtLanguage.ConfigForm.ReRegistration = FindNodeInnerText(nodList, "ReRegistration", "재등록")

            ' Six slots, keyed NotifyIconDubleClickEvent_Item0 to NotifyIconDubleClickEvent_Item5.
            ' Adding a choice means raising the ReDim bound and adding the matching key line.
            ReDim gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(5)
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(0) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item0", "없음")
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(1) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item1", "새노트")
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(2) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item2", "노트 목록")
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(3) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item3", "메뉴")
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(4) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item4", "노트 활성")
            gtLanguage.ConfigForm.NotifyIconDubleClickEvent_Item(5) = FindNodeInnerText(nodList, "NotifyIconDubleClickEvent_Item5", "노트 보이기/숨기기")

            ' Five slots for the new-note start position choices, keyed NoteStartPosition_Item0 to
            ' NoteStartPosition_Item4.
            ReDim gtLanguage.ConfigForm.NoteStartPosition_Item(4)
            gtLanguage.ConfigForm.NoteStartPosition_Item(0) = FindNodeInnerText(nodList, "NoteStartPosition_Item0", "메뉴얼")
            gtLanguage.ConfigForm.NoteStartPosition_Item(1) = FindNodeInnerText(nodList, "NoteStartPosition_Item1", "화면중간")
            gtLanguage.ConfigForm.NoteStartPosition_Item(2) = FindNodeInnerText(nodList, "NoteStartPosition_Item2", "윈도우기본위치")
            gtLanguage.ConfigForm.NoteStartPosition_Item(3) = FindNodeInnerText(nodList, "NoteStartPosition_Item3", "원도우기본바운드")
            gtLanguage.ConfigForm.NoteStartPosition_Item(4) = FindNodeInnerText(nodList, "NoteStartPosition_Item4", "소유자중간")

            ' Four slots; the default for slot 0 is a longer phrase than the other three.
            ReDim gtLanguage.ConfigForm.DuplicateRun_Item(3)
            gtLanguage.ConfigForm.DuplicateRun_Item(0) = FindNodeInnerText(nodList, "DuplicateRun_Item0", "없음 중복확인 메시지 출력후 종료")
            gtLanguage.ConfigForm.DuplicateRun_Item(1) = FindNodeInnerText(nodList, "DuplicateRun_Item1", "새노트")
            gtLanguage.ConfigForm.DuplicateRun_Item(2) = FindNodeInnerText(nodList, "DuplicateRun_Item2", "노트 활성")
            gtLanguage.ConfigForm.DuplicateRun_Item(3) = FindNodeInnerText(nodList, "DuplicateRun_Item3", "노트 보이기/숨기기")

            ' Three slots whose defaults run centre, right, left, in that order.
            ReDim gtLanguage.ConfigForm.SubjectAlign_Item(2)
            gtLanguage.ConfigForm.SubjectAlign_Item(0) = FindNodeInnerText(nodList, "SubjectAlign_Item0", "가운데")
            gtLanguage.ConfigForm.SubjectAlign_Item(1) = FindNodeInnerText(nodList, "SubjectAlign_Item1", "오른쪽")
            gtLanguage.ConfigForm.SubjectAlign_Item(2) = FindNodeInnerText(nodList, "SubjectAlign_Item2", "왼쪽")

            ' Two slots, keyed with a lower-case "item" suffix that matches the member name
            ' NoteAutoColorApplyType_item.
            ReDim gtLanguage.ConfigForm.NoteAutoColorApplyType_item(1)
            gtLanguage.ConfigForm.NoteAutoColorApplyType_item(0) = FindNodeInnerText(nodList, "NoteAutoColorApplyType_item0", "순차")
            gtLanguage.ConfigForm.NoteAutoColorApplyType_item(1) = FindNodeInnerText(nodList, "NoteAutoColorApplyType_item1", "랜덤")

            ' From here until the DialogForm lookup, every key is read from the NoteForm section.
            nodList = FindNodeList(nodRoot, "NoteForm")
            gtLanguage.NoteForm.labDisplayCount = FindNodeInnerText(nodList, "LabDisplayCount", "모니터 # 개")
            gtLanguage.NoteForm.labVersionInformation = FindNodeInnerText(nodList, "labVersionInformation", "사용모듈 버젼 정보")
            ' The default licence text is two sentences joined by one vbCrLf. setLanguageMapeing
            ' places it on frmAbout.
            gtLanguage.NoteForm.labLicensesMsg = FindNodeInnerText(nodList, "labLicensesMsg", "이 소프트웨어의 프리웨어로 자유롭게 복사할 수 있고 누구에게나 수정되지 않은 원본을 무료로 복사해 줄 수 있으며 전자적인 수단을 통해 무료로 배포할 수 있습니다." & vbCrLf & "그러나 제작자의 서면 동의 없이 복사 및 배포에 대한 대가로 요금을 부과해서는 안됩니다.")

            gtLanguage.NoteForm.mnuTopMost = FindNodeInnerText(nodList, "mnuTopMost", "항상 위")
            gtLanguage.NoteForm.mnuBottomMost = FindNodeInnerText(nodList, "mnuBottomMost", "항상 아래")
            gtLanguage.NoteForm.mnuBulletDelete = FindNodeInnerText(nodList, "mnuBulletDelete", "글머리기호 삭제")
            gtLanguage.NoteForm.mnuBulletLowerAlphabets = FindNodeInnerText(nodList, "mnuBulletLowerAlphabets", "영문 소문자 a,b,c...")
            gtLanguage.NoteForm.mnuBulletUpperAlphabets = FindNodeInnerText(nodList, "mnuBulletUpperAlphabets", "영문 대문자 A,B,C...")
            gtLanguage.NoteForm.mnuBulletLowerRomans = FindNodeInnerText(nodList, "mnuBulletLowerRomans", "로만스 소문자 i,ii,iii...")
            gtLanguage.NoteForm.mnuBulletUpperRomans = FindNodeInnerText(nodList, "mnuBulletUpperRomans", "로만스 대문자 I,II,III...")
            gtLanguage.NoteForm.mnuBulletMenu = FindNodeInnerText(nodList, "mnuBulletMenu", "글머리기호")
            gtLanguage.NoteForm.mnuBulletNormal = FindNodeInnerText(nodList, "mnuBulletNormal", "둥근문자")
            gtLanguage.NoteForm.mnuBulletNumber = FindNodeInnerText(nodList, "mnuBulletNumber", "숫자 1,2,3...")
            ' Its fallback is an empty string, so with no such key in the file the related menu
            ' items get empty text.
            gtLanguage.NoteForm.mnuBulletStyleDoubleBrackets = FindNodeInnerText(nodList, "mnuBulletStyleDoubleBrackets", "")
            gtLanguage.NoteForm.mnuBulletStyleMenu = FindNodeInnerText(nodList, "mnuBulletStyleMenu", "글머리기호 스타일")
            gtLanguage.NoteForm.mnuBulletStyleNormal = FindNodeInnerText(nodList, "mnuBulletStyleNormal", "일반 1'")
            gtLanguage.NoteForm.mnuBulletStyleRightBrackets = FindNodeInnerText(nodList, "mnuBulletStyleRightBrackets", "오른쪽 괄호 1")
            gtLanguage.NoteForm.mnuBulletStyleRightPeriod = FindNodeInnerText(nodList, "mnuBulletStyleRightPeriod", "오른쪽 점 1.")
            gtLanguage.NoteForm.mnuCenter = FindNodeInnerText(nodList, "mnuCenter", "가운데")
            ' In WinForms menu text, "&" makes the following letter the access key, so these
            ' defaults underline X and C.
            gtLanguage.NoteForm.mnuClose = FindNodeInnerText(nodList, "mnuClose", "닫기&X")
            gtLanguage.NoteForm.mnuConfig = FindNodeInnerText(nodList, "mnuConfig", "노트설정&C")
            gtLanguage.NoteForm.mnuCopy = FindNodeInnerText(nodList, "mnuCopy", "복사")
            gtLanguage.NoteForm.mnuCut = FindNodeInnerText(nodList, "mnuCut", "잘라내기")
            gtLanguage.NoteForm.mnuDelete = FindNodeInnerText(nodList, "mnuDelete", "삭제")
            gtLanguage.NoteForm.mnuFileDelete = FindNodeInnerText(nodList, "mnuFileDelete", "파일삭제")
            gtLanguage.NoteForm.mnuFileInsert = FindNodeInnerText(nodList, "mnuFileInsert", "파일첨부")
            gtLanguage.NoteForm.mnuFileOpen = FindNodeInnerText(nodList, "mnuFileOpen", "파일열기")
            gtLanguage.NoteForm.mnuFileSaveAs = FindNodeInnerText(nodList, "mnuFileSaveAs", "다른이름으로 저장")
            gtLanguage.NoteForm.mnuFindReplace = FindNodeInnerText(nodList, "mnuFindReplace", "단어 찿기")
            gtLanguage.NoteForm.mnuImageInsert = FindNodeInnerText(nodList, "mnuImageInsert", "그림 삽입")
            gtLanguage.NoteForm.mnuIndent = FindNodeInnerText(nodList, "mnuIndent", "들여쓰기")
            gtLanguage.NoteForm.mnuLeft = FindNodeInnerText(nodList, "mnuLeft", "왼쪽")
            gtLanguage.NoteForm.mnuNoteAppend = FindNodeInnerText(nodList, "mnuNoteAppend", "끼워넣기")
            gtLanguage.NoteForm.mnuNoteDelete = FindNodeInnerText(nodList, "mnuNoteDelete", "노트삭제")
            gtLanguage.NoteForm.mnuNoteFileOpen = FindNodeInnerText(nodList, "mnuNoteFileOpen", "가져오기")
            gtLanguage.NoteForm.mnuNoteFileSave = FindNodeInnerText(nodList, "mnuNoteFileSave", "내보내기")
            gtLanguage.NoteForm.mnuNoteLock = FindNodeInnerText(nodList, "mnuNoteLock", "고정")
            gtLanguage.NoteForm.mnuNotePrint = FindNodeInnerText(nodList, "mnuNotePrint", "인쇄")
            gtLanguage.NoteForm.mnuNotePrintMenu = FindNodeInnerText(nodList, "mnuNotePrintMenu", "인쇄메뉴")
            gtLanguage.NoteForm.mnuNotePrintPageSet = FindNodeInnerText(nodList, "mnuNotePrintPageSet", "페이지 설정")
            gtLanguage.NoteForm.mnuNotePrintReview = FindNodeInnerText(nodList, "mnuNotePrintReview", "미리보기")
            gtLanguage.NoteForm.mnuSchedule = FindNodeInnerText(nodList, "mnuSchedule", "일정설정")
            gtLanguage.NoteForm.mnuNoteReSize = FindNodeInnerText(nodList, "mnuNoteReSize", "노트 줄이기")
            gtLanguage.NoteForm.mnuNoteSend = FindNodeInnerText(nodList, "mnuNoteSend", "노트전달")
            gtLanguage.NoteForm.mnuNoteSizeIcon = FindNodeInnerText(nodList, "mnuNoteSizeIcon", "아이콘모양")
            gtLanguage.NoteForm.mnuPaste = FindNodeInnerText(nodList, "mnuPaste", "붙여넣기")
            gtLanguage.NoteForm.mnuReadOnly = FindNodeInnerText(nodList, "mnuReadOnly", "읽기전용")
            gtLanguage.NoteForm.mnuRight = FindNodeInnerText(nodList, "mnuRight", "오른쪽")
            gtLanguage.NoteForm.mnuSelectAll = FindNodeInnerText(nodList, "mnuSelectAll", "전체선택")
            gtLanguage.NoteForm.mnuTextBackColor = FindNodeInnerText(nodList, "mnuTextBackColor", "글자배경색")
            gtLanguage.NoteForm.mnuTextSort = FindNodeInnerText(nodList, "mnuTextSort", "글자정렬")
            gtLanguage.NoteForm.mnuTextStyle = FindNodeInnerText(nodList, "mnuTextStyle", "글자스타일")
            gtLanguage.NoteForm.mnuUndo = FindNodeInnerText(nodList, "mnuUndo", "복구")
            gtLanguage.NoteForm.mnuRedo = FindNodeInnerText(nodList, "mnuRedo", "복구취소")

            gtLanguage.NoteForm.mnuTextEditMenu = FindNodeInnerText(nodList, "mnuTextEditMenu", "글자편집")
            gtLanguage.NoteForm.mnuExtensionFunctionMenu = FindNodeInnerText(nodList, "mnuExtensionFunctionMenu", "확장기능")

            ' The defaults give three choices (RTF, plain text, all files) and four choices
            ' (bitmap, JPEG, GIF, all files).
            gtLanguage.NoteForm.NoteFileFilter = FindNodeInnerText(nodList, "NoteFileFilter", "서식있는 텍스트*.RTF|*.rtf|일반 텍스트*.TXT|*.txt|모든파일|*.*")
            gtLanguage.NoteForm.ImageFileFilter = FindNodeInnerText(nodList, "ImageFileFilter", "Bitmap Files|*.bmp|JPEG Files|*.jpg|GIF Files|*.gif|모든파일|*.*")
            gtLanguage.NoteForm.FileInsertFilter = FindNodeInnerText(nodList, "FileInsertFilter", "모든파일|*.*")

            gtLanguage.NoteForm.NoteStage_Open = FindNodeInnerText(nodList, "NoteStage_Open", "열림")
            gtLanguage.NoteForm.NoteStage_Close = FindNodeInnerText(nodList, "NoteStage_Close", "닫힘")
            gtLanguage.NoteForm.NoteStage_Delete = FindNodeInnerText(nodList, "NoteStage_Delete", "삭제")
            gtLanguage.NoteForm.NoteStage_Bar = FindNodeInnerText(nodList, "NoteStage_Bar", "축소")
            gtLanguage.NoteForm.NoteStage_ICon = FindNodeInnerText(nodList, "NoteStage_ICon", "아이콘")

            gtLanguage.NoteForm.UserStage_None = FindNodeInnerText(nodList, "UserStage_None", "모름")
            gtLanguage.NoteForm.UserStage_Connect = FindNodeInnerText(nodList, "UserStage_Connect", "접속")
            gtLanguage.NoteForm.UserStage_DisConnect = FindNodeInnerText(nodList, "UserStage_DisConnect", "미접속")

            gtLanguage.NoteForm.ListSortType_Group = FindNodeInnerText(nodList, "ListSortType_Group", "그룹")
            gtLanguage.NoteForm.ListSortType_Stage = FindNodeInnerText(nodList, "ListSortType_Stage", "상태")
            gtLanguage.NoteForm.ListSortType_CreateDate = FindNodeInnerText(nodList, "ListSortType_CreateDate", "만든일")
            gtLanguage.NoteForm.ListSortType_Subject = FindNodeInnerText(nodList, "ListSortType_Subject", "제목")

            ' Five slots each for the two list headers. setLanguageMapeing writes all five into
            ' Columns(0) to Columns(4), so both ListViews need at least five columns.
            ReDim gtLanguage.NoteForm.ListNoteHead(4)
            gtLanguage.NoteForm.ListNoteHead(0) = FindNodeInnerText(nodList, "ListNoteHead0", "제목")
            gtLanguage.NoteForm.ListNoteHead(1) = FindNodeInnerText(nodList, "ListNoteHead1", "그룹")
            gtLanguage.NoteForm.ListNoteHead(2) = FindNodeInnerText(nodList, "ListNoteHead2", "상태")
            gtLanguage.NoteForm.ListNoteHead(3) = FindNodeInnerText(nodList, "ListNoteHead3", "만든일")
            gtLanguage.NoteForm.ListNoteHead(4) = FindNodeInnerText(nodList, "ListNoteHead4", "만든시간")

            ReDim gtLanguage.NoteForm.ListUserHead(4)
            gtLanguage.NoteForm.ListUserHead(0) = FindNodeInnerText(nodList, "ListUserHead0", "이름")
            gtLanguage.NoteForm.ListUserHead(1) = FindNodeInnerText(nodList, "ListUserHead1", "그룹")
            gtLanguage.NoteForm.ListUserHead(2) = FindNodeInnerText(nodList, "ListUserHead2", "IP")
            gtLanguage.NoteForm.ListUserHead(3) = FindNodeInnerText(nodList, "ListUserHead3", "상태")
            gtLanguage.NoteForm.ListUserHead(4) = FindNodeInnerText(nodList, "ListUserHead4", "메모")

            ' Switches nodList to the DialogForm section. Every later read up to the
            ' ManagementForm lookup searches this section.
            nodList = FindNodeList(nodRoot, "DialogForm")
            gtLanguage.DialogForm.btnNoteShow = FindNodeInnerText(nodList, "btnNoteShow", "노트보기활성")
            gtLanguage.DialogForm.btnWait = FindNodeInnerText(nodList, "btnWait", "연기")
            gtLanguage.DialogForm.labSearchText = FindNodeInnerText(nodList, "labSearchText", "찾을 단어")
            gtLanguage.DialogForm.btnSelectAll = FindNodeInnerText(nodList, "btnSelectAll", "전체선택")
            gtLanguage.DialogForm.btnSelectClear = FindNodeInnerText(nodList, "btnSelectClear", "선택해제")
            gtLanguage.DialogForm.btnSelectChange = FindNodeInnerText(nodList, "btnSelectChange", "선택반전")
            gtLanguage.DialogForm.btnSend = FindNodeInnerText(nodList, "btnSend", "IP 전송")
            gtLanguage.DialogForm.btnSendEMail = FindNodeInnerText(nodList, "btnSendEMail", "E-Mail 전송")
            gtLanguage.DialogForm.chkAttachFile = FindNodeInnerText(nodList, "chkAttachFile", "파일로 첨부")

            ' These four NoteForm members are read while nodList still points at the DialogForm
            ' section, so a language file has to place their keys there to change them.
            gtLanguage.NoteForm.SountFileTitle = FindNodeInnerText(nodList, "SountFileTitle", "음악파일")
            gtLanguage.NoteForm.SountFileFilter = FindNodeInnerText(nodList, "SountFileFilter", "음악파일|*.wav;*mid;*.wma;*.ogg;*.mp3|모든파일|*.*")
            gtLanguage.NoteForm.ExecFileTitle = FindNodeInnerText(nodList, "ExecFileTitle", "실행파일")
            gtLanguage.NoteForm.ExecFileFilter = FindNodeInnerText(nodList, "ExecFileFilter", "실행파일|*.exe;*.com|모든파일|*.*")

            ' The last section read. Its values go to the management screen and the user editor.
            nodList = FindNodeList(nodRoot, "ManagementForm")
            gtLanguage.ManagementForm.chkAlramView = FindNodeInnerText(nodList, "chkAlramView", "알람보기")
            gtLanguage.ManagementForm.chkNoteView = FindNodeInnerText(nodList, "chkNoteView", "노트보기")
            gtLanguage.ManagementForm.chkUserView = FindNodeInnerText(nodList, "chkUserView", "사용자보기")
            gtLanguage.ManagementForm.labName = FindNodeInnerText(nodList, "labName", "사용자")
            gtLanguage.ManagementForm.labMemo = FindNodeInnerText(nodList, "labMemo", "메모")
            gtLanguage.ManagementForm.chkRoot = FindNodeInnerText(nodList, "chkRoot", "최상위")

            gtLanguage.ManagementForm.labAlramSubject = FindNodeInnerText(nodList, "labAlramSubject", "알람제목")
            gtLanguage.ManagementForm.labAlralm = FindNodeInnerText(nodList, "labAlralm", "알람")
            gtLanguage.ManagementForm.labGroup = FindNodeInnerText(nodList, "labGroup", "그룹")
            gtLanguage.ManagementForm.labScheduleYear = FindNodeInnerText(nodList, "labScheduleYear", "년")
            gtLanguage.ManagementForm.labScheduleMonth = FindNodeInnerText(nodList, "labScheduleMonth", "월")
            gtLanguage.ManagementForm.labScheduleDay = FindNodeInnerText(nodList, "labScheduleDay", "일")
            gtLanguage.ManagementForm.labScheduleHour = FindNodeInnerText(nodList, "labScheduleHour", "시")
            gtLanguage.ManagementForm.labScheduleMinute = FindNodeInnerText(nodList, "labScheduleMinute", "분")
            gtLanguage.ManagementForm.labScheduleCommand = FindNodeInnerText(nodList, "labScheduleCommand", "실행명령")
            gtLanguage.ManagementForm.labScheduleRunFileSubject = FindNodeInnerText(nodList, "labScheduleRunFileSubject", "실행파일")

            gtLanguage.ManagementForm.labLinkNoteSubject = FindNodeInnerText(nodList, "labLinkNoteSubject", "연결노트")
            gtLanguage.ManagementForm.chkNoteEffect = FindNodeInnerText(nodList, "chkNoteEffect", "이펙트")
            gtLanguage.ManagementForm.labMusicSubject = FindNodeInnerText(nodList, "labMusicSubject", "음악파일")
            gtLanguage.ManagementForm.labWaitSubject = FindNodeInnerText(nodList, "labWaitSubject", "대기시간")
            gtLanguage.ManagementForm.labWaitSubject2 = FindNodeInnerText(nodList, "labWaitSubject2", "초 후 연장")
            gtLanguage.ManagementForm.labWaitSubject3 = FindNodeInnerText(nodList, "labWaitSubject3", "분")
            gtLanguage.ManagementForm.chkEndDelete = FindNodeInnerText(nodList, "chkEndDelete", "알람후 삭제")

            gtLanguage.ManagementForm.grbMemo = FindNodeInnerText(nodList, "grbMemo", "메모")
            gtLanguage.ManagementForm.btnLunisolarDate = FindNodeInnerText(nodList, "btnLunisolarDate", "음력변환")

            ' Seven slots, 0 to 6, keyed AlramType0 to AlramType6 with the spelling of the member
            ' name.
            ReDim gtLanguage.ManagementForm.AlramType(6)
            gtLanguage.ManagementForm.AlramType(0) = FindNodeInnerText(nodList, "AlramType0", "없음")
            gtLanguage.ManagementForm.AlramType(1) = FindNodeInnerText(nodList, "AlramType1", "시간")
            gtLanguage.ManagementForm.AlramType(2) = FindNodeInnerText(nodList, "AlramType2", "매년")
            gtLanguage.ManagementForm.AlramType(3) = FindNodeInnerText(nodList, "AlramType3", "매월")
            gtLanguage.ManagementForm.AlramType(4) = FindNodeInnerText(nodList, "AlramType4", "매일")
            gtLanguage.ManagementForm.AlramType(5) = FindNodeInnerText(nodList, "AlramType5", "매시")
            gtLanguage.ManagementForm.AlramType(6) = FindNodeInnerText(nodList, "AlramType6", "매주")

            ' Four slots, 0 to 3, for what an alarm runs: pop-up message, program, restart, shut
            ' down.
            ReDim gtLanguage.ManagementForm.AlramCommand(3)
            gtLanguage.ManagementForm.AlramCommand(0) = FindNodeInnerText(nodList, "AlramCommand0", "메시지팝업")
            gtLanguage.ManagementForm.AlramCommand(1) = FindNodeInnerText(nodList, "AlramCommand1", "프로그램실행")
            gtLanguage.ManagementForm.AlramCommand(2) = FindNodeInnerText(nodList, "AlramCommand2", "컴퓨터리부팅")
            gtLanguage.ManagementForm.AlramCommand(3) = FindNodeInnerText(nodList, "AlramCommand3", "컴퓨터종료")

            ' Seven slots starting from Sunday at index 0.
            ReDim gtLanguage.ManagementForm.Weeks(6)
            gtLanguage.ManagementForm.Weeks(0) = FindNodeInnerText(nodList, "Weeks0", "일")
            gtLanguage.ManagementForm.Weeks(1) = FindNodeInnerText(nodList, "Weeks1", "월")
            gtLanguage.ManagementForm.Weeks(2) = FindNodeInnerText(nodList, "Weeks2", "화")
            gtLanguage.ManagementForm.Weeks(3) = FindNodeInnerText(nodList, "Weeks3", "수")
            gtLanguage.ManagementForm.Weeks(4) = FindNodeInnerText(nodList, "Weeks4", "목")
            gtLanguage.ManagementForm.Weeks(5) = FindNodeInnerText(nodList, "Weeks5", "금")
            gtLanguage.ManagementForm.Weeks(6) = FindNodeInnerText(nodList, "Weeks6", "토")
            gtLanguage.ManagementForm.WeekString = FindNodeInnerText(nodList, "WeekString", "요")

            gtLanguage.ManagementForm.labNickName = FindNodeInnerText(nodList, "labNickName", "별명")
            gtLanguage.ManagementForm.labIP = FindNodeInnerText(nodList, "labIP", "아이피")
            gtLanguage.ManagementForm.labOffice = FindNodeInnerText(nodList, "labOffice", "회사")
            gtLanguage.ManagementForm.labPlace = FindNodeInnerText(nodList, "labPlace", "부서")
            gtLanguage.ManagementForm.labClass = FindNodeInnerText(nodList, "labClass", "직급")
            gtLanguage.ManagementForm.labEMail = FindNodeInnerText(nodList, "labEMail", "이메일")
            gtLanguage.ManagementForm.btnPicture = FindNodeInnerText(nodList, "btnPicture", "사진")

            gtLanguage.ManagementForm.labKey = FindNodeInnerText(nodList, "labKey", "키")
            gtLanguage.ManagementForm.grbMacro = FindNodeInnerText(nodList, "grbMacro", "매크로")
            gtLanguage.ManagementForm.btnTest = FindNodeInnerText(nodList, "btnTest", "테스트")

            ' Reached only when every lookup above succeeded. The document reference is released
            ' here, and on failure it is left to go out of scope.
            xmlDoc = Nothing

        Catch ex As Exception
            ' The exception message is followed by the file name that was read, which is the
            ' configured name when no argument was given. Nothing is rethrown, so the caller
            ' carries on with gtLanguage in whatever state the failed pass left it.
            MsgBox(ex.Message & vbNewLine & vbNewLine & "XML File Error : " & strLanguageFile, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current gtLanguage text onto the program's fixed forms through their default
    ''' instances. Referencing a form's default instance creates that form if it does not exist yet,
    ''' so this sub may create forms that have not been shown. Per-instance forms (frmConfig,
    ''' frmAddOn, frmNote, frmScreenCapture) are handled by the other mapping subs.
    ''' </summary>
    Public Sub setLanguageMapeing()
        ' DoEvents handles pending window messages between the blocks of assignments, which keeps
        ' the UI responsive while many forms are relabelled in one pass.
        Application.DoEvents()

        ' Only the nine main tray menu items are set here. The add-on labels loaded into
        ' NotifyIconMenu are not applied in this sub.
        With frmStart
            .mnuNew.Text = gtLanguage.NotifyIconMenu.mnuNew
            .mnuList.Text = gtLanguage.NotifyIconMenu.mnuList
            .mnuUser.Text = gtLanguage.NotifyIconMenu.mnuUser
            .mnuPlus.Text = gtLanguage.NotifyIconMenu.mnuPlusFunction
            .mnuManagement.Text = gtLanguage.NotifyIconMenu.mnuManagement
            .mnuConfig.Text = gtLanguage.NotifyIconMenu.mnuConfig
            .mnuUpdate.Text = gtLanguage.NotifyIconMenu.mnuUpdate
            .mnuAboue.Text = gtLanguage.NotifyIconMenu.mnuAboue
            .mnuExit.Text = gtLanguage.NotifyIconMenu.mnuExit
        End With

        Application.DoEvents()

        ' frmAbout takes its texts from NoteForm, and its close button takes the ToolTip Close
        ' word as a tooltip.
        With frmAbout
            .labVersionInformation.Text = gtLanguage.NoteForm.labVersionInformation
            .labLicensesMsg.Text = gtLanguage.NoteForm.labLicensesMsg

            .btnClose.ToolTipText = gtLanguage.ToolTip.Close
        End With

        Application.DoEvents()

        With frmNoteSet
            ' The settings form's three tabs reuse ConfigForm tab names by index: page 0 gets
            ' TabPageName(1), page 1 gets TabPageName(2), and page 2 gets TabPageName(6).
            ' TabPageName(0) is not used here.
            .tabNoteSet.TabPages(0).Text = gtLanguage.ConfigForm.TabPageName(1)
            .tabNoteSet.TabPages(1).Text = gtLanguage.ConfigForm.TabPageName(2)
            .tabNoteSet.TabPages(2).Text = gtLanguage.ConfigForm.TabPageName(6)

            .chkShortcutKey.Text = gtLanguage.ConfigForm.chkShortcutKey
            .labNoteSubject.Text = gtLanguage.ConfigForm.labNoteSubject
            .labNoteIcon.Text = gtLanguage.ConfigForm.labNoteIcon
            .labSubjectFont.Text = gtLanguage.ConfigForm.labSubjectFont
            .labSubjectColor.Text = gtLanguage.ConfigForm.labSubjectColor
            .labSubjectSort.Text = gtLanguage.ConfigForm.labSubjectSort
            .labNoteGroup.Text = gtLanguage.ConfigForm.labNoteGroup
            .btnNoteIConFind.Text = gtLanguage.ConfigForm.btnNoteIConFind
            .btnNoteIConDelete.Text = gtLanguage.ConfigForm.btnNoteIConDelete
            .labNoteColor.Text = gtLanguage.ConfigForm.labNoteColor
            .labNoteLevel.Text = gtLanguage.ConfigForm.labNoteLevel
            .labOpacity.Text = gtLanguage.ConfigForm.labOpacity
            .chkSubjectBarShow.Text = gtLanguage.ConfigForm.chkSubjectBarShow
            .chkWordWrap.Text = gtLanguage.ConfigForm.chkWordWrap
            .chkBackTransparency.Text = gtLanguage.ConfigForm.chkBackTransparency
            .chkTaskBarShow.Text = gtLanguage.ConfigForm.chkTaskBarShow
            .chkNoteScrollBarShow.Text = gtLanguage.ConfigForm.chkNoteScrollBarShow
            .chkTextFromSubject.Text = gtLanguage.ConfigForm.chkTextFromSubject
            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle
            .chkAutoHidden.Text = gtLanguage.ConfigForm.chkAutoHidden
            .labAutoHiddenEx.Text = gtLanguage.ConfigForm.labAutoHiddenEx
            .labBackImage.Text = gtLanguage.ConfigForm.labBackgroundImage
        End With

        Application.DoEvents()

        ' frmAddOnSet gets the same tab mapping as frmNoteSet, indexes 1, 2 and 6, and a subset of
        ' the same labels.
        With frmAddOnSet
            .tabAddOnSet.TabPages(0).Text = gtLanguage.ConfigForm.TabPageName(1)
            .tabAddOnSet.TabPages(1).Text = gtLanguage.ConfigForm.TabPageName(2)
            .tabAddOnSet.TabPages(2).Text = gtLanguage.ConfigForm.TabPageName(6)

            .chkShortcutKey.Text = gtLanguage.ConfigForm.chkShortcutKey
            .labNoteSubject.Text = gtLanguage.ConfigForm.labNoteSubject
            .labNoteColor.Text = gtLanguage.ConfigForm.labNoteColor
            .labNoteLevel.Text = gtLanguage.ConfigForm.labNoteLevel
            .labOpacity.Text = gtLanguage.ConfigForm.labOpacity
            .chkSubjectBarShow.Text = gtLanguage.ConfigForm.chkSubjectBarShow
            .chkTaskBarShow.Text = gtLanguage.ConfigForm.chkTaskBarShow
            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle
            .chkAutoHidden.Text = gtLanguage.ConfigForm.chkAutoHidden
            .labAutoHiddenEx.Text = gtLanguage.ConfigForm.labAutoHiddenEx
        End With

        Application.DoEvents()

        With frmSendNote
            ' The column count is fixed by the five slots created in setLanguage. A ListView with
            ' fewer than five columns raises ArgumentOutOfRangeException here.
            .lsvUser.Columns(0).Text = gtLanguage.NoteForm.ListUserHead(0)
            .lsvUser.Columns(1).Text = gtLanguage.NoteForm.ListUserHead(1)
            .lsvUser.Columns(2).Text = gtLanguage.NoteForm.ListUserHead(2)
            .lsvUser.Columns(3).Text = gtLanguage.NoteForm.ListUserHead(3)
            .lsvUser.Columns(4).Text = gtLanguage.NoteForm.ListUserHead(4)

            .btnAllSelect.Text = gtLanguage.DialogForm.btnSelectAll
            .btnSelectClear.Text = gtLanguage.DialogForm.btnSelectClear
            .btnSelectChange.Text = gtLanguage.DialogForm.btnSelectChange
            .btnSend.Text = gtLanguage.DialogForm.btnSend
            .btnSendEMail.Text = gtLanguage.DialogForm.btnSendEMail
            .chkAttachFile.Text = gtLanguage.DialogForm.chkAttachFile
        End With

        Application.DoEvents()

        ' The note list window's title reuses the tray menu text for the list.
        With frmNoteList
            .Text = gtLanguage.NotifyIconMenu.mnuList

            .chkOpen.Text = gtLanguage.NoteForm.NoteStage_Open
            ' chkMine is captioned with the collapsed-bar state name, NoteStage_Bar.
            .chkMine.Text = gtLanguage.NoteForm.NoteStage_Bar
            .chkIcon.Text = gtLanguage.NoteForm.NoteStage_ICon
            .chkClose.Text = gtLanguage.NoteForm.NoteStage_Close
            .chkDelete.Text = gtLanguage.NoteForm.NoteStage_Delete

            .mnuOpen.Text = gtLanguage.ToolTip.Open
            .mnuClose.Text = gtLanguage.ToolTip.Close
            .mnuNoteDelete.Text = gtLanguage.ToolTip.Delete
            .mnuMoveCenter.Text = gtLanguage.ToolTip.CenterMove
            .mnuOpenCenter.Text = gtLanguage.ToolTip.CenterOpen
        End With

        ' The same default instance of frmNoteList is set in a second block, this time for its
        ' five column headers.
        With frmNoteList
            .lsvNote.Columns(0).Text = gtLanguage.NoteForm.ListNoteHead(0)
            .lsvNote.Columns(1).Text = gtLanguage.NoteForm.ListNoteHead(1)
            .lsvNote.Columns(2).Text = gtLanguage.NoteForm.ListNoteHead(2)
            .lsvNote.Columns(3).Text = gtLanguage.NoteForm.ListNoteHead(3)
            .lsvNote.Columns(4).Text = gtLanguage.NoteForm.ListNoteHead(4)
        End With

        With frmUserEdit
            ' The user editor's title reuses the labName text, which is also the caption of its
            ' name label.
            .Text = gtLanguage.ManagementForm.labName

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

        Application.DoEvents()

        ' The alarm dialog only receives its two button captions.
        With dlgAlarmMsg
            .btnNoteShow.Text = gtLanguage.DialogForm.btnNoteShow
            .btnWait.Text = gtLanguage.DialogForm.btnWait
        End With

        With dlgFindReplace
            .labSearchText.Text = gtLanguage.DialogForm.labSearchText
        End With

        With dlgNoteSizeSet
            ' This sets the button's Text, not its ToolTipText, from the ToolTip Ok word.
            .btnOk.Text = gtLanguage.ToolTip.Ok
        End With
    End Sub

    ''' <summary>
    ''' Relabels a specific screen-capture window that the caller passes in, rather than a default
    ''' instance. Array slots 0 to 2 go to the three capture menu items, so ScreenCaptureType_Item
    ''' must already hold three entries from setLanguage.
    ''' </summary>
    Public Sub setScreenCaptureMapeing(ByVal tmpConfig As frmScreenCapture)
        Application.DoEvents()

        With tmpConfig
            .Text = gtLanguage.ConfigForm.labScreenCapture
            .mnuRectangularArea.Text = gtLanguage.ConfigForm.ScreenCaptureType_Item(0)
            .mnuCurrentWindow.Text = gtLanguage.ConfigForm.ScreenCaptureType_Item(1)
            .mnuFullScreen.Text = gtLanguage.ConfigForm.ScreenCaptureType_Item(2)
        End With
    End Sub

    ''' <summary>
    ''' Relabels a specific frmConfig instance that the caller passes in. The caller has to call
    ''' this for each new instance, because setLanguageMapeing does not touch frmConfig.
    ''' </summary>
    Public Sub setConfigLanguageMapeing(ByVal tmpConfig As frmConfig)
        Application.DoEvents()

        With tmpConfig
            ' Tabs 0 to 5 receive TabPageName(0) to TabPageName(5) one for one. TabPageName(6) is
            ' not used by this form.
            .tabConfig.TabPages(0).Text = gtLanguage.ConfigForm.TabPageName(0)
            .tabConfig.TabPages(1).Text = gtLanguage.ConfigForm.TabPageName(1)
            .tabConfig.TabPages(2).Text = gtLanguage.ConfigForm.TabPageName(2)
            .tabConfig.TabPages(3).Text = gtLanguage.ConfigForm.TabPageName(3)
            .tabConfig.TabPages(4).Text = gtLanguage.ConfigForm.TabPageName(4)
            .tabConfig.TabPages(5).Text = gtLanguage.ConfigForm.TabPageName(5)

            .grbSystemOption.Text = gtLanguage.ConfigForm.grbSystemOption
            .chkAutoRun.Text = gtLanguage.ConfigForm.chkAutoRun
            .chkAutoUpdate.Text = gtLanguage.ConfigForm.chkAutoUpdate
            .chkFlushMemory.Text = gtLanguage.ConfigForm.chkFlushMemory

            .grbDataPath.Text = gtLanguage.ConfigForm.grbDataPath
            .chkWindowsUserPathUse.Text = gtLanguage.ConfigForm.chkWindowsUserPathUse
            .labDataPath.Text = gtLanguage.ConfigForm.labDataPath
            .labDataPathEx.Text = gtLanguage.ConfigForm.labDataPathEx

            .grbLanguage.Text = gtLanguage.ConfigForm.grbLanguage
            .labDuplicateRun.Text = gtLanguage.ConfigForm.labDuplicateRun
            .labUserName.Text = gtLanguage.ConfigForm.labUserName
            .labNotifyIconDubleClickEvent.Text = gtLanguage.ConfigForm.labNotifyIconDubleClickEvent
            .labNoteStartPosition.Text = gtLanguage.ConfigForm.labNoteStartPosition
            .labPassWaitTime.Text = gtLanguage.ConfigForm.labPassWaitTime
            .labNoteDockingPoint.Text = gtLanguage.ConfigForm.labNoteDockingPoint
            .labNumberEx.Text = gtLanguage.ConfigForm.labNumberEx

            .grbServerOption.Text = gtLanguage.ConfigForm.grbServerOption
            .chkReceiveServerRun.Text = gtLanguage.ConfigForm.chkReceiveServerRun
            .chkAutoUserAdd.Text = gtLanguage.ConfigForm.chkAutoUserAdd

            .grbNoteOption.Text = gtLanguage.ConfigForm.grbNoteOption
            .chkNoteMemoToolTipShow.Text = gtLanguage.ConfigForm.chkNoteMemoToolTipShow
            .chkBottomMostShow.Text = gtLanguage.ConfigForm.chkBottomMostShow
            .chkNoteShadow.Text = gtLanguage.ConfigForm.chkNoteShadow
            .chkNoteToolsIconShow.Text = gtLanguage.ConfigForm.chkNoteToolsIconShow
            .chkNoteEditLineShow.Text = gtLanguage.ConfigForm.chkNoteEditLineShow
            .chkSoundEffect.Text = gtLanguage.ConfigForm.chkSoundEffect

            .chkAutoSubjectWidth.Text = gtLanguage.ConfigForm.chkAutoSubjectWidth
            .chkUseBackgroundImage.Text = gtLanguage.ConfigForm.chkUseBackgroundImage
            .labSubjectDoubleClick.Text = gtLanguage.ConfigForm.labSubjectDoubleClick
            .labScreenCapture.Text = gtLanguage.ConfigForm.labScreenCapture
            .labScreenCaptureType.Text = gtLanguage.ConfigForm.labScreenCaptureType

            .chkShortcutKey.Text = gtLanguage.ConfigForm.chkShortcutKey

            .grbMainMenu.Text = gtLanguage.ConfigForm.grbMainMenu
            .labNewNote.Text = gtLanguage.ConfigForm.labNewNote
            .labManagement.Text = gtLanguage.ConfigForm.labManagement
            .labNoteList.Text = gtLanguage.ConfigForm.labNoteList

            .grbFunction.Text = gtLanguage.ConfigForm.grbFunction
            .grbSubFunction.Text = gtLanguage.ConfigForm.grbSubFunction

            .labNoteAccept.Text = gtLanguage.ConfigForm.labNoteAccept
            .labNoteAllOpen.Text = gtLanguage.ConfigForm.labNoteAllOpen
            .labNoteAllClose.Text = gtLanguage.ConfigForm.labNoteAllClose
            .labNoteSubject.Text = gtLanguage.ConfigForm.labNoteSubject
            .labNoteIcon.Text = gtLanguage.ConfigForm.labNoteIcon
            .btnNoteIConFind.Text = gtLanguage.ConfigForm.btnNoteIConFind
            .btnNoteIConDelete.Text = gtLanguage.ConfigForm.btnNoteIConDelete
            .labSubjectColor.Text = gtLanguage.ConfigForm.labSubjectColor
            .labSubjectSort.Text = gtLanguage.ConfigForm.labSubjectSort
            .labSubjectFont.Text = gtLanguage.ConfigForm.labSubjectFont
            .labNoteColor.Text = gtLanguage.ConfigForm.labNoteColor
            .labNoteLevel.Text = gtLanguage.ConfigForm.labNoteLevel
            .labTextFont.Text = gtLanguage.ConfigForm.labTextFont
            .labTextColor.Text = gtLanguage.ConfigForm.labTextColor
            .labTextSize.Text = gtLanguage.ConfigForm.labTextSize
            .labNoteGroup.Text = gtLanguage.ConfigForm.labNoteGroup
            .labNoteFormSize.Text = gtLanguage.ConfigForm.labNoteFormSize
            .labOpacity.Text = gtLanguage.ConfigForm.labOpacity
            .chkTopMost.Text = gtLanguage.ConfigForm.chkTopMost
            .chkBottomMost.Text = gtLanguage.ConfigForm.chkBottomMost
            .chkSubjectBarShow.Text = gtLanguage.ConfigForm.chkSubjectBarShow
            .chkWordWrap.Text = gtLanguage.ConfigForm.chkWordWrap
            .chkNoteAutoHidden.Text = gtLanguage.ConfigForm.chkNoteAutoHidden
            .chkTaskBarShow.Text = gtLanguage.ConfigForm.chkTaskBarShow
            .chkNoteScrollBarShow.Text = gtLanguage.ConfigForm.chkNoteScrollBarShow
            .chkTextFromSubject.Text = gtLanguage.ConfigForm.chkTextFromSubject
            .chkNoteAutoColor.Text = gtLanguage.ConfigForm.chkNoteAutoColor
            .labAutoBackGroundColor.Text = gtLanguage.ConfigForm.labAutoBackGroundColor
            .labAutoSubjectColor.Text = gtLanguage.ConfigForm.labAutoSubjectColor
            .labAutoTextColor.Text = gtLanguage.ConfigForm.labAutoTextColor
            .labNoteAutoColorApplyType.Text = gtLanguage.ConfigForm.labNoteAutoColorApplyType
            .btnOk.ToolTipText = gtLanguage.ToolTip.Ok
            .btnCancle.ToolTipText = gtLanguage.ToolTip.Cancle
        End With
    End Sub

    ''' <summary>
    ''' Relabels one frmAddOn window with a subset of the NoteForm menu words, using only single
    ''' items and none of the "2" counterparts.
    ''' </summary>
    Public Sub setAddonLanguageMapeing(ByVal tmpAddon As frmAddOn)
        Application.DoEvents()

        With tmpAddon
            .mnuBottomMost.Text = gtLanguage.NoteForm.mnuBottomMost
            .mnuClose.Text = gtLanguage.NoteForm.mnuClose
            .mnuNoteDelete.Text = gtLanguage.NoteForm.mnuNoteDelete
            .mnuNoteLock.Text = gtLanguage.NoteForm.mnuNoteLock
            .mnuNoteReSize.Text = gtLanguage.NoteForm.mnuNoteReSize
            .mnuTopmost.Text = gtLanguage.NoteForm.mnuTopMost
            .mnuConfig.Text = gtLanguage.NoteForm.mnuConfig
        End With
    End Sub

    ''' <summary>
    ''' Relabels one frmNote window, so the caller must call it for each note window. Most texts are
    ''' written twice, to a menu item and to its counterpart with a "2" suffix, so both menus of a
    ''' note show the same words.
    ''' </summary>
    Public Sub setNoteLanguageMapeing(ByVal tmpNote As frmNote)
        Application.DoEvents()

        With tmpNote
            .mnuBottomMost.Text = gtLanguage.NoteForm.mnuBottomMost
            .mnuBottomMost2.Text = gtLanguage.NoteForm.mnuBottomMost
            .mnuBulletDelete.Text = gtLanguage.NoteForm.mnuBulletDelete
            .mnuBulletDelete2.Text = gtLanguage.NoteForm.mnuBulletDelete
            .mnuBulletLowerAlphabets.Text = gtLanguage.NoteForm.mnuBulletLowerAlphabets
            .mnuBulletLowerAlphabets2.Text = gtLanguage.NoteForm.mnuBulletLowerAlphabets
            .mnuBulletLowerRomans.Text = gtLanguage.NoteForm.mnuBulletLowerRomans
            .mnuBulletLowerRomans2.Text = gtLanguage.NoteForm.mnuBulletLowerRomans
            .mnuBulletMenu.Text = gtLanguage.NoteForm.mnuBulletMenu
            .mnuBulletMenu2.Text = gtLanguage.NoteForm.mnuBulletMenu
            .mnuBulletNormal.Text = gtLanguage.NoteForm.mnuBulletNormal
            .mnuBulletNormal2.Text = gtLanguage.NoteForm.mnuBulletNormal
            .mnuBulletNumber.Text = gtLanguage.NoteForm.mnuBulletNumber
            .mnuBulletNumber2.Text = gtLanguage.NoteForm.mnuBulletNumber
            .mnuBulletStyleDoubleBrackets.Text = gtLanguage.NoteForm.mnuBulletStyleDoubleBrackets
            .mnuBulletStyleDoubleBrackets2.Text = gtLanguage.NoteForm.mnuBulletStyleDoubleBrackets
            .mnuBulletStyleMenu.Text = gtLanguage.NoteForm.mnuBulletStyleMenu
            .mnuBulletStyleMenu2.Text = gtLanguage.NoteForm.mnuBulletStyleMenu
            .mnuBulletStyleNormal.Text = gtLanguage.NoteForm.mnuBulletStyleNormal
            .mnuBulletStyleNormal2.Text = gtLanguage.NoteForm.mnuBulletStyleNormal
            .mnuBulletStyleRightBrackets.Text = gtLanguage.NoteForm.mnuBulletStyleRightBrackets
            .mnuBulletStyleRightBrackets2.Text = gtLanguage.NoteForm.mnuBulletStyleRightBrackets
            .mnuBulletStyleRightPeriod.Text = gtLanguage.NoteForm.mnuBulletStyleRightPeriod
            .mnuBulletStyleRightPeriod2.Text = gtLanguage.NoteForm.mnuBulletStyleRightPeriod
            .mnuBulletUpperAlphabets.Text = gtLanguage.NoteForm.mnuBulletUpperAlphabets
            .mnuBulletUpperAlphabets2.Text = gtLanguage.NoteForm.mnuBulletUpperAlphabets
            .mnuBulletUpperRomans.Text = gtLanguage.NoteForm.mnuBulletUpperRomans
            .mnuBulletUpperRomans2.Text = gtLanguage.NoteForm.mnuBulletUpperRomans
            .mnuExtensionFunctionMenu.Text = gtLanguage.NoteForm.mnuExtensionFunctionMenu
            .mnuExtensionFunctionMenu2.Text = gtLanguage.NoteForm.mnuExtensionFunctionMenu
            .mnuCenter.Text = gtLanguage.NoteForm.mnuCenter
            .mnuCenter2.Text = gtLanguage.NoteForm.mnuCenter
            .mnuClose.Text = gtLanguage.NoteForm.mnuClose
            .mnuClose2.Text = gtLanguage.NoteForm.mnuClose
            .mnuConfig.Text = gtLanguage.NoteForm.mnuConfig
            .mnuConfig2.Text = gtLanguage.NoteForm.mnuConfig
            .mnuCopy.Text = gtLanguage.NoteForm.mnuCopy
            .mnuCopy2.Text = gtLanguage.NoteForm.mnuCopy
            .mnuCut.Text = gtLanguage.NoteForm.mnuCut
            .mnuCut2.Text = gtLanguage.NoteForm.mnuCut
            .mnuDelete.Text = gtLanguage.NoteForm.mnuDelete
            .mnuDelete2.Text = gtLanguage.NoteForm.mnuDelete
            ' mnuFileDelete, mnuFileOpen and mnuFileSaveAs are each set once, with no "2"
            ' counterpart assigned in this sub.
            .mnuFileDelete.Text = gtLanguage.NoteForm.mnuFileDelete
            .mnuFileInsert.Text = gtLanguage.NoteForm.mnuFileInsert
            .mnuFileInsert2.Text = gtLanguage.NoteForm.mnuFileInsert
            .mnuFileOpen.Text = gtLanguage.NoteForm.mnuFileOpen
            .mnuFileSaveAs.Text = gtLanguage.NoteForm.mnuFileSaveAs
            .mnuFindReplace.Text = gtLanguage.NoteForm.mnuFindReplace
            .mnuFindReplace2.Text = gtLanguage.NoteForm.mnuFindReplace
            .mnuImageInsert.Text = gtLanguage.NoteForm.mnuImageInsert
            .mnuImageInsert2.Text = gtLanguage.NoteForm.mnuImageInsert
            .mnuIndent.Text = gtLanguage.NoteForm.mnuIndent
            .mnuIndent2.Text = gtLanguage.NoteForm.mnuIndent
            .mnuLeft.Text = gtLanguage.NoteForm.mnuLeft
            .mnuLeft2.Text = gtLanguage.NoteForm.mnuLeft
            .mnuNoteAppend.Text = gtLanguage.NoteForm.mnuNoteAppend
            .mnuNoteAppend2.Text = gtLanguage.NoteForm.mnuNoteAppend
            .mnuNoteDelete.Text = gtLanguage.NoteForm.mnuNoteDelete
            .mnuNoteDelete2.Text = gtLanguage.NoteForm.mnuNoteDelete
            .mnuNoteFileOpen.Text = gtLanguage.NoteForm.mnuNoteFileOpen
            .mnuNoteFileOpen2.Text = gtLanguage.NoteForm.mnuNoteFileOpen
            .mnuNoteFileSave.Text = gtLanguage.NoteForm.mnuNoteFileSave
            .mnuNoteFileSave2.Text = gtLanguage.NoteForm.mnuNoteFileSave
            .mnuNoteLock.Text = gtLanguage.NoteForm.mnuNoteLock
            .mnuNoteLock2.Text = gtLanguage.NoteForm.mnuNoteLock
            .mnuNotePrint.Text = gtLanguage.NoteForm.mnuNotePrint
            .mnuNotePrint2.Text = gtLanguage.NoteForm.mnuNotePrint
            .mnuNotePrintMenu.Text = gtLanguage.NoteForm.mnuNotePrintMenu
            .mnuNotePrintMenu2.Text = gtLanguage.NoteForm.mnuNotePrintMenu
            .mnuNotePrintPageSet.Text = gtLanguage.NoteForm.mnuNotePrintPageSet
            .mnuNotePrintPageSet2.Text = gtLanguage.NoteForm.mnuNotePrintPageSet
            .mnuNotePrintReview.Text = gtLanguage.NoteForm.mnuNotePrintReview
            .mnuNotePrintReview2.Text = gtLanguage.NoteForm.mnuNotePrintReview
            .mnuSchedule.Text = gtLanguage.NoteForm.mnuSchedule
            .mnuSchedule2.Text = gtLanguage.NoteForm.mnuSchedule
            .mnuNoteReSize.Text = gtLanguage.NoteForm.mnuNoteReSize
            .mnuNoteReSize2.Text = gtLanguage.NoteForm.mnuNoteReSize
            .mnuNoteSend.Text = gtLanguage.NoteForm.mnuNoteSend
            .mnuNoteSend2.Text = gtLanguage.NoteForm.mnuNoteSend
            .mnuNoteSizeIcon.Text = gtLanguage.NoteForm.mnuNoteSizeIcon
            .mnuNoteSizeIcon2.Text = gtLanguage.NoteForm.mnuNoteSizeIcon
            .mnuPaste.Text = gtLanguage.NoteForm.mnuPaste
            .mnuPaste2.Text = gtLanguage.NoteForm.mnuPaste
            .mnuReadOnly.Text = gtLanguage.NoteForm.mnuReadOnly
            .mnuReadOnly2.Text = gtLanguage.NoteForm.mnuReadOnly
            .mnuRedo.Text = gtLanguage.NoteForm.mnuRedo
            .mnuRedo2.Text = gtLanguage.NoteForm.mnuRedo
            .mnuRight.Text = gtLanguage.NoteForm.mnuRight
            .mnuRight2.Text = gtLanguage.NoteForm.mnuRight
            .mnuSelectAll.Text = gtLanguage.NoteForm.mnuSelectAll
            .mnuSelectAll2.Text = gtLanguage.NoteForm.mnuSelectAll
            .mnuTextBackColor.Text = gtLanguage.NoteForm.mnuTextBackColor
            .mnuTextBackColor2.Text = gtLanguage.NoteForm.mnuTextBackColor
            .mnuTextSortMenu.Text = gtLanguage.NoteForm.mnuTextSort
            .mnuTextSortMenu2.Text = gtLanguage.NoteForm.mnuTextSort
            .mnuTextStyle.Text = gtLanguage.NoteForm.mnuTextStyle
            .mnuTextStyle2.Text = gtLanguage.NoteForm.mnuTextStyle
            .mnuTopMost.Text = gtLanguage.NoteForm.mnuTopMost
            .mnuTopmost2.Text = gtLanguage.NoteForm.mnuTopMost
            .mnuUndo.Text = gtLanguage.NoteForm.mnuUndo
            .mnuUndo2.Text = gtLanguage.NoteForm.mnuUndo
        End With
    End Sub

End Module
