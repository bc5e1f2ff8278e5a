Option Strict Off
Option Explicit On

Imports System.Xml

''' <summary>
''' Holds one module-wide ConfigType value, DalnenixConfig, in two XML files. The setup group
''' (paths, language, update, database) goes to Data\Setup.cnf under ProgramRunPath. The config and
''' note-default group goes to Config.cnf under ProgramDataPath. The *ToXML functions build an
''' XmlDocument from the current values, the XMLTo* subs copy a loaded document back into
''' DalnenixConfig, and the File* functions join the two through FileXMLLoad and FileXMLSave.
''' </summary>
Module modConfig
    '********************************************************************************
    ' Name      : modConfig
    ' Purpose   : Hold Config Function And Variable Declare - 환경설정
    ' --------------------------------------------------------------------------------- 
    ' Function SetupFileRead() As Boolean
    ' Function SetupFileSave() As Boolean
    ' Function ConfigFileRead() As Boolean
    ' Function ConfigFileSave() As Boolean
    ' --------------------------------------------------------------------------------- 
    ' Note      : Config 관련 변수와 로컬파일 처리 함수 
    '********************************************************************************

    '--------------------------------------------------------------------------------
    ' Structure ConfigType
    '--------------------------------------------------------------------------------
    Public Structure ConfigType

        ' Setup
        Public WindowsUserPathUse As Boolean 'Windows사용자 패스 사용 
        ''' <summary>
        ''' Base folder for Setup.cnf. SetupFileRead needs it set before the call, and XMLToSetup
        ''' then replaces it with whatever the file holds.
        ''' </summary>
        Public ProgramRunPath As String
        ''' <summary>
        ''' Base folder for Config.cnf. XMLToSetup loads it from Setup.cnf, so the setup file has to
        ''' be read before ConfigFileRead can find the config file.
        ''' </summary>
        Public ProgramDataPath As String
        Public ProgramLanguagePath As String
        ''' <summary>
        ''' Written to and read from Setup.cnf like the other path fields, as plain element text
        ''' with no check that the folder exists.
        ''' </summary>
        Public DownloadPath As String
        Public ProgramTempPath As String
        ''' <summary>
        ''' Kept separately from ProgramDataPath; the two are written to Setup.cnf as separate
        ''' elements.
        ''' </summary>
        Public DataPath As String 'Data Path 데이타 경로 
        Public AutoRun As Boolean 'Windows 시작에 Run 되기 
        Public AutoUpdate As Boolean 'Internet 에서 Version 확인후 자동 Update 
        Public FlushMemory As Boolean '5분마다 windows  Memory 비움 
        ''' <summary>
        ''' Read back through getInteger, so the file holds the number as text.
        ''' </summary>
        Public DuplicateRun As Integer 'BCsetup 0 - Multi Run  1현재 실행된 Object activate 3 계속 실행 
        ''' <summary>
        ''' Stored verbatim as text in Setup.cnf alongside LanguageFile; the two are saved and
        ''' loaded independently of each other.
        ''' </summary>
        Public Language As String 'System Language ko Korea, ja Japan 
        Public LanguageFile As String 'Language의 File Name
        Public UpdateServer As String 'update.xml address
        ''' <summary>
        ''' Stored and loaded as free text; nothing in this module limits it to the listed
        ''' providers.
        ''' </summary>
        Public DatabaseType As String 'modDB provider (mssql, oledb, odbc)
        Public DatabaseConnectString As String

        ' Config
        Public UserName As String
        ''' <summary>
        ''' Read back through getInteger. The code shown has no default of its own, so the result
        ''' for a missing element comes from getInteger.
        ''' </summary>
        Public NoteStartPosition As Integer '0first 1last 
        Public NotifyIconDubleClickEvent As Integer '0콤잇리스트 1최근노트열기 
        Public NoteDockingPoint As Integer 'Docking Point
        Public PassWaitTime As Integer '암호 대기시간 
        Public NoteMemoToolTipShow As Boolean 'Tool Tip Show
        Public NoteToolsIconShow As Boolean 'Open Save Hidden Close Icon Show
        Public TextFont As String 'Text Font 문자체 이름 
        Public TextSize As Integer '문자 크기 
        ''' <summary>
        ''' Persisted through setColor on save and restored through getColor on load, so the file
        ''' holds the form those helpers agree on, not a Color object.
        ''' </summary>
        Public TextColor As System.Drawing.Color '문자색 
        Public NoteShadow As Boolean '노트 그림자 
        Public BottomMostShow As Boolean 'BottomMostShow Icon을 Show 할것인가?
        Public AutoUserAdd As Boolean 'Group꾸미기 안건 AcceptNewUserID 새로운 유저 인식 허락
        Public NoteEditLineShow As Boolean 'tbCaup, 타임라인 보여주기
        Public SoundEffect As Boolean 'Open, Close, Hidden Sound Effect
        Public AutoSubjectWidth As Boolean 'frmNote Subject width 자동조절
        Public UseBackgroundImage As Boolean
        Public SubjectDoubleClick As Integer
        Public ScreenCaptureType As Integer 'Screen Capture Type
        Public ServerID As String 'Server ID
        Public ServerPassword As String 'Server Password
        Public ServerAutoLogin As Boolean 'Server AutoLogin
        Public ProgramRunSync As Boolean 'Program Run - Sync
        Public SyncScreenShow As Boolean 'Sync ScreenShow
        Public SyncQuestion As Boolean 'Sync Question
        Public SyncTime As Integer
        Public ShortcutKey As Boolean
        ''' <summary>
        ''' Each ShortcutKeyType field is saved as an empty element whose Ctrl, Alt, Shift and Key
        ''' attributes carry the four members.
        ''' </summary>
        Public NewNoteSK As ShortcutKeyType
        Public ManagementSK As ShortcutKeyType
        Public ListPopupSK As ShortcutKeyType
        Public NoteAcceptSK As ShortcutKeyType
        Public NoteAllOpenSK As ShortcutKeyType
        Public NoteAllCloseSK As ShortcutKeyType
        Public ScreenCaptureSK As ShortcutKeyType

        ' Note
        Public Group As String '기본 그룹 
        Public Level As Integer '기본 노트 Level
        Public Color As System.Drawing.Color '기본 노트 색 
        ''' <summary>
        ''' Saved as a Point element with Top, Left, Width and Height attributes rather than as
        ''' inner text.
        ''' </summary>
        Public Point As modNote.NotePoint '기본 노트 크기 
        ''' <summary>
        ''' Written as the Double's text. On load the text is assigned straight back to this Double.
        ''' </summary>
        Public Opacity As Double '기본 노트의 명암 
        Public Subject As String '제목 
        Public SubjectAlign As Integer 'Subject align
        Public SubjectColor As System.Drawing.Color 'Subject Color
        Public SubjectFont As String 'Subject Font
        Public NoteReadOnly As Boolean 'Note ReadOnly
        Public NoteAutoHidden As Boolean 'Note AutohideMode
        Public TopMost As Boolean
        Public BottomMost As Boolean
        Public WordWrap As Boolean 'Text WordWrap
        Public TaskBarShow As Boolean 'TaskBar에 Show할것인가 Toolwindow Style
        Public SubjectBarShow As Boolean 'SubjectBar Show
        Public TextFromSubject As Boolean 'PopupMenu Dynamic by Text
        Public NoteScrollBarShow As Boolean 'Note Text RichTextEx scroll Show
        Public ReceiveServerRun As Boolean
        ''' <summary>
        ''' NoteFont and NoteFontColor are neither written by ConfigToXML nor read by XMLToConfig,
        ''' so they keep only in-memory values.
        ''' </summary>
        Public NoteFont As System.Drawing.Font
        Public NoteFontColor As System.Drawing.Color
        Public NoteICon As String 'Icon FileName

        ''' <summary>
        ''' Persisted in Config.cnf together with the three palette strings and the apply type
        ''' below.
        ''' </summary>
        Public NoteAutoColor As Boolean '자동변경 사용 체크
        ''' <summary>
        ''' Palette strings are saved and loaded verbatim; any parsing of their contents happens
        ''' outside this module.
        ''' </summary>
        Public NoteAutoBackColors As String '배경색 팔레트 문자열
        Public NoteAutoTextColors As String '글자색 팔레트 문자열
        Public NoteAutoSubjectColors As String '제목바색 팔레트 문자열
        Public NoteAutoColorApplyType As Integer '적용방법 - 순차, 랜덤

    End Structure

    ' --------------------------------------------------------------------------------- 
    ' Structure ShortcutKeyType
    '********************************************************************************
    Public Structure ShortcutKeyType
        ''' <summary>
        ''' Modifier flags for one shortcut. On load, each comes from an attribute of the same name
        ''' through getBoolean.
        ''' </summary>
        Public Ctrl As Boolean
        Public Alt As Boolean
        Public Shift As Boolean
        ''' <summary>
        ''' The key itself is kept as text and round-trips through the Key attribute without
        ''' conversion.
        ''' </summary>
        Public Key As String
    End Structure

    ' --------------------------------------------------------------------------------- 
    ' Config Variable
    '********************************************************************************
    Public DalnenixConfig As ConfigType 'Config

    ''' <summary>
    ''' Builds a new document for the setup group only. The result is a fresh XmlDocument each call;
    ''' nothing is written to disk until SetupFileSave passes it to FileXMLSave.
    ''' </summary>
    Public Function SetupToXML() As XmlDocument
        Dim xDoc As New XmlDocument
        Dim xNode As XmlNode
        Dim xElement As XmlElement

        '문서루트 참조 처리 
        xNode = xDoc.CreateElement("Setup")
        ' Setting InnerText on the new root gives it a single whitespace text node before any
        ' element is appended.
        xNode.InnerText = " " ' Forced Long Tab for nested
        ' An XML declaration must be the first node of an XmlDocument, so it is appended before
        ' the root element.
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xNode)
        ' Adds an empty Config element under the root. The value elements below are created by
        ' XMLInnerText with the root node as their parent argument.
        xElement = xDoc.CreateElement("Config")
        xNode.AppendChild(xElement)
        ' Each call pairs an element name with the matching field. XMLToSetup looks values up by
        ' these exact names, so renaming one here without renaming it there loses that setting on
        ' the next load.
        XMLInnerText(xNode, xDoc, "WindowsUserPathUse", DalnenixConfig.WindowsUserPathUse)
        XMLInnerText(xNode, xDoc, "ProgramRunPath", DalnenixConfig.ProgramRunPath)
        XMLInnerText(xNode, xDoc, "ProgramDataPath", DalnenixConfig.ProgramDataPath)
        ' ProgramLanguagePath is not among the fields written here, so it is not restored by
        ' XMLToSetup either.
        XMLInnerText(xNode, xDoc, "ProgramTempPath", DalnenixConfig.ProgramTempPath)
        XMLInnerText(xNode, xDoc, "DataPath", DalnenixConfig.DataPath)
        XMLInnerText(xNode, xDoc, "AutoRun", DalnenixConfig.AutoRun)
        XMLInnerText(xNode, xDoc, "AutoUpdate", DalnenixConfig.AutoUpdate)
        XMLInnerText(xNode, xDoc, "FlushMemory", DalnenixConfig.FlushMemory)
        XMLInnerText(xNode, xDoc, "DuplicateRun", DalnenixConfig.DuplicateRun)
        XMLInnerText(xNode, xDoc, "Language", DalnenixConfig.Language)
        XMLInnerText(xNode, xDoc, "LanguageFile", DalnenixConfig.LanguageFile)
        XMLInnerText(xNode, xDoc, "DownloadPath", DalnenixConfig.DownloadPath)
        XMLInnerText(xNode, xDoc, "UpdateServer", DalnenixConfig.UpdateServer)
        XMLInnerText(xNode, xDoc, "DatabaseType", DalnenixConfig.DatabaseType)
        XMLInnerText(xNode, xDoc, "DatabaseConnectString", DalnenixConfig.DatabaseConnectString)
        ' Returns the document through the function name. The caller owns it, and DalnenixConfig
        ' is left unchanged.
        SetupToXML = xDoc
    End Function

    ' --------------------------------------------------------------------------------- 
    ' ConfigToXML() As XmlDocument
    '********************************************************************************
    Public Function ConfigToXML() As XmlDocument
        ' Builds the Config.cnf document from the config and note fields of DalnenixConfig, with a
        ' root named DalneNix. Scalars become element text, while shortcut keys and Point become
        ' attributes on otherwise empty elements.
        Dim xDoc As New XmlDocument
        Dim xElement As XmlElement
        Dim xParents As XmlNode
        Dim xNode As XmlElement

        '문서루트 참조 처리 
        xParents = xDoc.CreateElement("DalneNix")
        ' As in SetupToXML, the root gets a whitespace text node first, and the declaration is
        ' appended before the root.
        xParents.InnerText = " " ' Forced Long Tab for nested
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xParents)
        xElement = xDoc.CreateElement("Config")
        xParents.AppendChild(xElement)
        ' The order of elements here is not significant to XMLToConfig, which finds each value by
        ' name. For example, NoteDockingPoint is written after NotifyIconDubleClickEvent but read
        ' before it.
        XMLInnerText(xParents, xDoc, "UserName", DalnenixConfig.UserName)
        XMLInnerText(xParents, xDoc, "NoteStartPosition", DalnenixConfig.NoteStartPosition)
        XMLInnerText(xParents, xDoc, "NotifyIconDubleClickEvent", DalnenixConfig.NotifyIconDubleClickEvent)
        XMLInnerText(xParents, xDoc, "NoteDockingPoint", DalnenixConfig.NoteDockingPoint)
        XMLInnerText(xParents, xDoc, "PassWaitTime", DalnenixConfig.PassWaitTime)
        XMLInnerText(xParents, xDoc, "NoteMemoToolTipShow", DalnenixConfig.NoteMemoToolTipShow)
        XMLInnerText(xParents, xDoc, "NoteToolsIconShow", DalnenixConfig.NoteToolsIconShow)
        XMLInnerText(xParents, xDoc, "TextFont", DalnenixConfig.TextFont)
        XMLInnerText(xParents, xDoc, "TextSize", DalnenixConfig.TextSize)
        ' Colors go through setColor so the stored text can be turned back into a Color by
        ' getColor in XMLToConfig; the two helpers must stay in step.
        XMLInnerText(xParents, xDoc, "TextColor", setColor(DalnenixConfig.TextColor))
        XMLInnerText(xParents, xDoc, "NoteShadow", DalnenixConfig.NoteShadow)
        XMLInnerText(xParents, xDoc, "BottomMostShow", DalnenixConfig.BottomMostShow)
        XMLInnerText(xParents, xDoc, "AutoUserAdd", DalnenixConfig.AutoUserAdd)
        XMLInnerText(xParents, xDoc, "NoteEditLineShow", DalnenixConfig.NoteEditLineShow)
        XMLInnerText(xParents, xDoc, "SoundEffect", DalnenixConfig.SoundEffect)
        XMLInnerText(xParents, xDoc, "AutoSubjectWidth", DalnenixConfig.AutoSubjectWidth)
        XMLInnerText(xParents, xDoc, "UseBackgroundImage", DalnenixConfig.UseBackgroundImage)
        XMLInnerText(xParents, xDoc, "SubjectDoubleClick", DalnenixConfig.SubjectDoubleClick)
        XMLInnerText(xParents, xDoc, "ScreenCaptureType", DalnenixConfig.ScreenCaptureType)
        XMLInnerText(xParents, xDoc, "ServerID", DalnenixConfig.ServerID)
        XMLInnerText(xParents, xDoc, "ServerPassword", DalnenixConfig.ServerPassword)
        XMLInnerText(xParents, xDoc, "ServerAutoLogin", DalnenixConfig.ServerAutoLogin)
        XMLInnerText(xParents, xDoc, "ProgramRunSync", DalnenixConfig.ProgramRunSync)
        XMLInnerText(xParents, xDoc, "SyncScreenShow", DalnenixConfig.SyncScreenShow)
        XMLInnerText(xParents, xDoc, "SyncQuestion", DalnenixConfig.SyncQuestion)
        XMLInnerText(xParents, xDoc, "SyncTime", DalnenixConfig.SyncTime)
        XMLInnerText(xParents, xDoc, "ShortcutKey", DalnenixConfig.ShortcutKey)
        ' XMLInnerText returns the element it created, here with empty text. It is kept in xNode
        ' so the four shortcut attributes can be attached to it.
        xNode = XMLInnerText(xParents, xDoc, "NewNoteSK", "")
        ' Boolean members are handed to XMLAttributesAppend as they are. XMLToConfig reads them
        ' back through getBoolean, so the text form must be one getBoolean accepts.
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.NewNoteSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.NewNoteSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.NewNoteSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.NewNoteSK.Key)
        xNode = XMLInnerText(xParents, xDoc, "ManagementSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.ManagementSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.ManagementSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.ManagementSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.ManagementSK.Key)
        xNode = XMLInnerText(xParents, xDoc, "ListPopupSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.ListPopupSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.ListPopupSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.ListPopupSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.ListPopupSK.Key)
        xNode = XMLInnerText(xParents, xDoc, "NoteAcceptSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.NoteAcceptSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.NoteAcceptSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.NoteAcceptSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.NoteAcceptSK.Key)
        xNode = XMLInnerText(xParents, xDoc, "NoteAllOpenSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.NoteAllOpenSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.NoteAllOpenSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.NoteAllOpenSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.NoteAllOpenSK.Key)
        xNode = XMLInnerText(xParents, xDoc, "NoteAllCloseSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.NoteAllCloseSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.NoteAllCloseSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.NoteAllCloseSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.NoteAllCloseSK.Key)
        ' Last of the seven shortcut elements. Each uses the same four attribute names, so an
        ' added ShortcutKeyType field needs both a block here and a matching FindNode block in
        ' XMLToConfig.
        xNode = XMLInnerText(xParents, xDoc, "ScreenCaptureSK", "")
        XMLAttributesAppend(xDoc, xNode, "Ctrl", DalnenixConfig.ScreenCaptureSK.Ctrl)
        XMLAttributesAppend(xDoc, xNode, "Alt", DalnenixConfig.ScreenCaptureSK.Alt)
        XMLAttributesAppend(xDoc, xNode, "Shift", DalnenixConfig.ScreenCaptureSK.Shift)
        XMLAttributesAppend(xDoc, xNode, "Key", DalnenixConfig.ScreenCaptureSK.Key)
        XMLInnerText(xParents, xDoc, "Group", DalnenixConfig.Group)
        XMLInnerText(xParents, xDoc, "Level", DalnenixConfig.Level)
        XMLInnerText(xParents, xDoc, "Color", setColor(DalnenixConfig.Color))
        ' The default note geometry is saved as attributes of one Point element. The values come
        ' from modNote.NotePoint, whose members are read by name.
        xNode = XMLInnerText(xParents, xDoc, "Point", "")
        XMLAttributesAppend(xDoc, xNode, "Top", DalnenixConfig.Point.Top)
        XMLAttributesAppend(xDoc, xNode, "Left", DalnenixConfig.Point.Left)
        XMLAttributesAppend(xDoc, xNode, "Width", DalnenixConfig.Point.Width)
        XMLAttributesAppend(xDoc, xNode, "Height", DalnenixConfig.Point.Height)
        ' Opacity is written as the Double's text, and XMLToConfig assigns that text straight back
        ' to the Double field.
        XMLInnerText(xParents, xDoc, "Opacity", DalnenixConfig.Opacity)
        XMLInnerText(xParents, xDoc, "Subject", DalnenixConfig.Subject)
        XMLInnerText(xParents, xDoc, "SubjectColor", setColor(DalnenixConfig.SubjectColor))
        XMLInnerText(xParents, xDoc, "SubjectAlign", DalnenixConfig.SubjectAlign)
        XMLInnerText(xParents, xDoc, "SubjectFont", DalnenixConfig.SubjectFont)
        XMLInnerText(xParents, xDoc, "NoteReadOnly", DalnenixConfig.NoteReadOnly)
        XMLInnerText(xParents, xDoc, "NoteAutoHidden", DalnenixConfig.NoteAutoHidden)
        XMLInnerText(xParents, xDoc, "TopMost", DalnenixConfig.TopMost)
        XMLInnerText(xParents, xDoc, "BottomMost", DalnenixConfig.BottomMost)
        XMLInnerText(xParents, xDoc, "TaskBarShow", DalnenixConfig.TaskBarShow)
        XMLInnerText(xParents, xDoc, "SubjectBarShow", DalnenixConfig.SubjectBarShow)
        XMLInnerText(xParents, xDoc, "NoteScrollBarShow", DalnenixConfig.NoteScrollBarShow)
        XMLInnerText(xParents, xDoc, "TextFromSubject", DalnenixConfig.TextFromSubject)
        XMLInnerText(xParents, xDoc, "WordWrap", DalnenixConfig.WordWrap)
        XMLInnerText(xParents, xDoc, "ReceiveServerRun", DalnenixConfig.ReceiveServerRun)
        ' NoteICon is stored as a file name string, not as image data.
        XMLInnerText(xParents, xDoc, "NoteICon", DalnenixConfig.NoteICon)
        XMLInnerText(xParents, xDoc, "NoteAutoColor", DalnenixConfig.NoteAutoColor)
        XMLInnerText(xParents, xDoc, "NoteAutoBackColors", DalnenixConfig.NoteAutoBackColors)
        XMLInnerText(xParents, xDoc, "NoteAutoTextColors", DalnenixConfig.NoteAutoTextColors)
        XMLInnerText(xParents, xDoc, "NoteAutoSubjectColors", DalnenixConfig.NoteAutoSubjectColors)
        XMLInnerText(xParents, xDoc, "NoteAutoColorApplyType", DalnenixConfig.NoteAutoColorApplyType)
        ' Returns a new document; ConfigFileSave is the only caller shown that writes it to disk.
        ConfigToXML = xDoc
    End Function

    ''' <summary>
    ''' Copies values from a loaded Setup.cnf document into DalnenixConfig. Booleans and integers go
    ''' through getBoolean and getInteger, and strings are taken as found with "" as the fallback
    ''' passed to FindNodeInnerText.
    ''' </summary>
    Public Sub XMLToSetup(ByVal xDoc As XmlDocument)
        Dim xElement As XmlElement
        Dim xNodeList As XmlNodeList
        Dim xParentList As XmlNodeList

        ' DocumentElement is the root, so the XML declaration is skipped automatically.
        xElement = xDoc.DocumentElement
        xParentList = xElement.ChildNodes
        ' Values are searched only among the children of the root's first child node. A file whose
        ' structure differs at that level yields fallbacks, or an exception if the root has no
        ' children, which SetupFileRead turns into False.
        xNodeList = xParentList.Item(0).ChildNodes
        '
        DalnenixConfig.WindowsUserPathUse = getBoolean(FindNodeInnerText(xNodeList, "WindowsUserPathUse", ""))
        ' This overwrites the same ProgramRunPath that SetupFileRead used to locate the file. A
        ' later SetupFileSave therefore writes to the folder named inside the file, not
        ' necessarily the one read from.
        DalnenixConfig.ProgramRunPath = FindNodeInnerText(xNodeList, "ProgramRunPath", "")
        ' ProgramDataPath set here is what ConfigFileRead and ConfigFileSave use to build the
        ' Config.cnf path.
        DalnenixConfig.ProgramDataPath = FindNodeInnerText(xNodeList, "ProgramDataPath", "")
        DalnenixConfig.ProgramTempPath = FindNodeInnerText(xNodeList, "ProgramTempPath", "")
        DalnenixConfig.DataPath = FindNodeInnerText(xNodeList, "DataPath", "")
        DalnenixConfig.AutoRun = getBoolean(FindNodeInnerText(xNodeList, "AutoRun", ""))
        DalnenixConfig.AutoUpdate = getBoolean(FindNodeInnerText(xNodeList, "AutoUpdate", ""))
        DalnenixConfig.FlushMemory = getBoolean(FindNodeInnerText(xNodeList, "FlushMemory", ""))
        ' getInteger turns the text into a number. For example, an element holding "1" gives
        ' DuplicateRun = 1, and an absent element passes "" to getInteger.
        DalnenixConfig.DuplicateRun = getInteger(FindNodeInnerText(xNodeList, "DuplicateRun", ""))
        DalnenixConfig.Language = FindNodeInnerText(xNodeList, "Language", "")
        DalnenixConfig.LanguageFile = FindNodeInnerText(xNodeList, "LanguageFile", "")
        DalnenixConfig.DownloadPath = FindNodeInnerText(xNodeList, "DownloadPath", "")
        DalnenixConfig.UpdateServer = FindNodeInnerText(xNodeList, "UpdateServer", "")
        DalnenixConfig.DatabaseType = FindNodeInnerText(xNodeList, "DatabaseType", "")
        DalnenixConfig.DatabaseConnectString = FindNodeInnerText(xNodeList, "DatabaseConnectString", "")
    End Sub

    ''' <summary>
    ''' Copies a loaded Config.cnf document into DalnenixConfig field by field. Assignments happen
    ''' one after another, so an exception part way through leaves earlier fields updated and later
    ''' ones holding their previous values.
    ''' </summary>
    Public Sub XMLToConfig(ByVal xDoc As XmlDocument)
        Dim xElement As XmlElement
        Dim xNodeList As XmlNodeList
        Dim xParentList As XmlNodeList
        Dim xNode As XmlNode


        xElement = xDoc.DocumentElement
        xParentList = xElement.ChildNodes
        ' Same lookup scope as XMLToSetup: only the children of the root's first child node are
        ' searched.
        xNodeList = xParentList.Item(0).ChildNodes
        'Config
        DalnenixConfig.UserName = FindNodeInnerText(xNodeList, "UserName", "")
        ' Integer settings use getInteger and flags use getBoolean, which are the counterparts of
        ' the plain values written by ConfigToXML.
        DalnenixConfig.NoteStartPosition = getInteger(FindNodeInnerText(xNodeList, "NoteStartPosition", ""))
        DalnenixConfig.NoteDockingPoint = getInteger(FindNodeInnerText(xNodeList, "NoteDockingPoint", ""))
        DalnenixConfig.PassWaitTime = getInteger(FindNodeInnerText(xNodeList, "PassWaitTime", ""))
        DalnenixConfig.NotifyIconDubleClickEvent = getInteger(FindNodeInnerText(xNodeList, "NotifyIconDubleClickEvent", ""))
        DalnenixConfig.NoteMemoToolTipShow = getBoolean(FindNodeInnerText(xNodeList, "NoteMemoToolTipShow", ""))
        DalnenixConfig.NoteToolsIconShow = getBoolean(FindNodeInnerText(xNodeList, "NoteToolsIconShow", ""))
        DalnenixConfig.TextFont = FindNodeInnerText(xNodeList, "TextFont", "")
        DalnenixConfig.TextSize = getInteger(FindNodeInnerText(xNodeList, "TextSize", ""))
        ' getColor reverses setColor. A missing element passes "" in, and the color produced then
        ' depends entirely on getColor.
        DalnenixConfig.TextColor = getColor(FindNodeInnerText(xNodeList, "TextColor", ""))
        DalnenixConfig.NoteShadow = getBoolean(FindNodeInnerText(xNodeList, "NoteShadow", ""))
        DalnenixConfig.BottomMostShow = getBoolean(FindNodeInnerText(xNodeList, "BottomMostShow", ""))
        DalnenixConfig.AutoUserAdd = getBoolean(FindNodeInnerText(xNodeList, "AutoUserAdd", ""))
        DalnenixConfig.NoteEditLineShow = getBoolean(FindNodeInnerText(xNodeList, "NoteEditLineShow", ""))
        DalnenixConfig.SoundEffect = getBoolean(FindNodeInnerText(xNodeList, "SoundEffect", ""))
        DalnenixConfig.AutoSubjectWidth = getBoolean(FindNodeInnerText(xNodeList, "AutoSubjectWidth", ""))
        DalnenixConfig.UseBackgroundImage = getBoolean(FindNodeInnerText(xNodeList, "UseBackgroundImage", ""))
        DalnenixConfig.SubjectDoubleClick = getInteger(FindNodeInnerText(xNodeList, "SubjectDoubleClick", ""))
        DalnenixConfig.ScreenCaptureType = getInteger(FindNodeInnerText(xNodeList, "ScreenCaptureType", ""))
        DalnenixConfig.ServerID = FindNodeInnerText(xNodeList, "ServerID", "")
        DalnenixConfig.ServerPassword = FindNodeInnerText(xNodeList, "ServerPassword", "")
        DalnenixConfig.ServerAutoLogin = getBoolean(FindNodeInnerText(xNodeList, "ServerAutoLogin", ""))
        DalnenixConfig.ProgramRunSync = getBoolean(FindNodeInnerText(xNodeList, "ProgramRunSync", ""))
        DalnenixConfig.SyncScreenShow = getBoolean(FindNodeInnerText(xNodeList, "SyncScreenShow", ""))
        DalnenixConfig.SyncQuestion = getBoolean(FindNodeInnerText(xNodeList, "SyncQuestion", ""))
        DalnenixConfig.SyncTime = getInteger(FindNodeInnerText(xNodeList, "SyncTime", ""))
        DalnenixConfig.ShortcutKey = getBoolean(FindNodeInnerText(xNodeList, "ShortcutKey", ""))
        ' FindNode returns the element for one shortcut, and the four attributes are read from it.
        ' The result is used without a Nothing check, unlike Point below, so what happens when the
        ' element is absent depends on FindAttributeText.
        xNode = FindNode(xNodeList, "NewNoteSK")
        DalnenixConfig.NewNoteSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.NewNoteSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.NewNoteSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        ' Key is kept as raw attribute text with "" as the fallback; no conversion is applied.
        DalnenixConfig.NewNoteSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "ManagementSK")
        DalnenixConfig.ManagementSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.ManagementSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.ManagementSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.ManagementSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "ListPopupSK")
        DalnenixConfig.ListPopupSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.ListPopupSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.ListPopupSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.ListPopupSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "NoteAcceptSK")
        DalnenixConfig.NoteAcceptSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.NoteAcceptSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.NoteAcceptSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.NoteAcceptSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "NoteAllOpenSK")
        DalnenixConfig.NoteAllOpenSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.NoteAllOpenSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.NoteAllOpenSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.NoteAllOpenSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "NoteAllCloseSK")
        DalnenixConfig.NoteAllCloseSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.NoteAllCloseSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.NoteAllCloseSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.NoteAllCloseSK.Key = FindAttributeText(xNode, "Key", "")
        xNode = FindNode(xNodeList, "ScreenCaptureSK")
        DalnenixConfig.ScreenCaptureSK.Alt = getBoolean(FindAttributeText(xNode, "Alt", ""))
        DalnenixConfig.ScreenCaptureSK.Ctrl = getBoolean(FindAttributeText(xNode, "Ctrl", ""))
        DalnenixConfig.ScreenCaptureSK.Shift = getBoolean(FindAttributeText(xNode, "Shift", ""))
        DalnenixConfig.ScreenCaptureSK.Key = FindAttributeText(xNode, "Key", "")
        'Note
        DalnenixConfig.Group = FindNodeInnerText(xNodeList, "Group", "")
        DalnenixConfig.Level = getInteger(FindNodeInnerText(xNodeList, "Level", ""))
        DalnenixConfig.Color = getColor(FindNodeInnerText(xNodeList, "Color", ""))
        ' Opacity is assigned as text to a Double, relying on Option Strict Off for the
        ' conversion. Text that is not a valid number raises an exception here, and ConfigFileRead
        ' reports it as False.
        DalnenixConfig.Opacity = FindNodeInnerText(xNodeList, "Opacity", "")
        DalnenixConfig.Subject = FindNodeInnerText(xNodeList, "Subject", "")
        DalnenixConfig.SubjectColor = getColor(FindNodeInnerText(xNodeList, "SubjectColor", ""))
        DalnenixConfig.SubjectAlign = getInteger(FindNodeInnerText(xNodeList, "SubjectAlign", ""))
        DalnenixConfig.SubjectFont = FindNodeInnerText(xNodeList, "SubjectFont", "")
        DalnenixConfig.NoteReadOnly = getBoolean(FindNodeInnerText(xNodeList, "NoteReadOnly", ""))
        DalnenixConfig.NoteAutoHidden = getBoolean(FindNodeInnerText(xNodeList, "NoteAutoHidden", ""))
        DalnenixConfig.TopMost = getBoolean(FindNodeInnerText(xNodeList, "TopMost", ""))
        DalnenixConfig.BottomMost = getBoolean(FindNodeInnerText(xNodeList, "BottomMost", ""))
        DalnenixConfig.TaskBarShow = getBoolean(FindNodeInnerText(xNodeList, "TaskBarShow", ""))
        DalnenixConfig.SubjectBarShow = getBoolean(FindNodeInnerText(xNodeList, "SubjectBarShow", ""))
        DalnenixConfig.NoteScrollBarShow = getBoolean(FindNodeInnerText(xNodeList, "NoteScrollBarShow", ""))
        DalnenixConfig.TextFromSubject = getBoolean(FindNodeInnerText(xNodeList, "TextFromSubject", ""))
        DalnenixConfig.WordWrap = getBoolean(FindNodeInnerText(xNodeList, "WordWrap", ""))
        DalnenixConfig.ReceiveServerRun = getBoolean(FindNodeInnerText(xNodeList, "ReceiveServerRun", ""))
        DalnenixConfig.NoteICon = FindNodeInnerText(xNodeList, "NoteICon", "")
        ' Point is the only attribute group checked for existence before reading.
        xNode = FindNode(xNodeList, "Point")
        ' When there is no Point element, all four Point members keep whatever values they had
        ' before this call.
        If Not xNode Is Nothing Then
            DalnenixConfig.Point.Top = getInteger(FindAttributeText(xNode, "Top", ""))
            DalnenixConfig.Point.Left = getInteger(FindAttributeText(xNode, "Left", ""))
            DalnenixConfig.Point.Width = getInteger(FindAttributeText(xNode, "Width", ""))
            ' Attribute lookups are by exact name; the saving side writes the four names used in
            ' ConfigToXML.
            DalnenixConfig.Point.Height = getInteger(FindAttributeText(xNode, "height", ""))
        End If
        ' The auto-color settings are read last. An exception earlier in the sub means these keep
        ' their previous values.
        DalnenixConfig.NoteAutoColor = getBoolean(FindNodeInnerText(xNodeList, "NoteAutoColor", ""))
        DalnenixConfig.NoteAutoBackColors = FindNodeInnerText(xNodeList, "NoteAutoBackColors", "")
        DalnenixConfig.NoteAutoTextColors = FindNodeInnerText(xNodeList, "NoteAutoTextColors", "")
        DalnenixConfig.NoteAutoSubjectColors = FindNodeInnerText(xNodeList, "NoteAutoSubjectColors", "")
        ' The apply type is read as an integer; the palette strings above are taken verbatim.
        DalnenixConfig.NoteAutoColorApplyType = getInteger(FindNodeInnerText(xNodeList, "NoteAutoColorApplyType", ""))
    End Sub
    '********************************************************************************
    Public Function SetupFileRead() As Boolean
        ' Any exception from loading or copying, such as a missing file or malformed XML, is
        ' caught and reported only through the return value; the exception itself is discarded.
        Try
            ' With ProgramRunPath "C:\App" the path becomes "C:\App\Data\Setup.cnf". The path is
            ' joined with a literal backslash, so ProgramRunPath is expected to have no trailing
            ' one.
            XMLToSetup(FileXMLLoad(DalnenixConfig.ProgramRunPath & "\Data\Setup.cnf"))
        Catch xError As Exception
            ' Returning False does not undo fields XMLToSetup already assigned before the failure.
            Return False
        End Try
        ' True means the whole file was loaded and every assignment in XMLToSetup completed.
        Return True
    End Function

    Public Function SetupFileSave() As Boolean
        Try
            ' SetupToXML is called to build the document from current values at the moment of
            ' saving. A write failure is caught and returned as False.
            FileXMLSave(DalnenixConfig.ProgramRunPath & "\Data\Setup.cnf", SetupToXML)
        Catch xError As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function ConfigFileRead() As Boolean
        Try
            ' Uses ProgramDataPath, which XMLToSetup normally fills in, so call SetupFileRead
            ' first. With ProgramDataPath "D:\Notes" the file read is "D:\Notes\Config.cnf".
            XMLToConfig(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\Config.cnf"))
        Catch xError As Exception
            ' As with SetupFileRead, a failure part way through XMLToConfig leaves DalnenixConfig
            ' partly updated.
            Return False
        End Try
        Return True
    End Function

    Public Function ConfigFileSave() As Boolean
        Try
            ' Writes the current config group to ProgramDataPath\Config.cnf. Any exception from
            ' ConfigToXML or FileXMLSave yields False.
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\Config.cnf", ConfigToXML)
        Catch xError As Exception
            Return False
        End Try
        Return True
    End Function

End Module
