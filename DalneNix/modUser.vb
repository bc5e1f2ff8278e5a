Option Strict Off
Option Explicit On

Imports System.Xml

''' <summary>
''' Keeps the in-memory user directory UserList and persists it as XML in User.cnf under the program
''' data path. UserToXML writes a root element holding a User element with a Count, plus one Data
''' node per user, with all fifteen fields as attributes. XMLToUser reads the root's first child,
''' taking its Count and its child nodes as the records. UserFileSave and UserFileRead wrap these
''' two with file access and report any caught exception as False. getUserIndex finds a user's slot
''' by IDX.
''' </summary>
Module modUser
    '///////////////////////////////////////////////////////////////
    '//   사용자 정의 모듈
    '///////////////////////////////////////////////////////////////

    Public Enum UserState
        NotCheck = -1
        None = 0
        Check = 1
    End Enum

    Public Structure UserType
        Public IDX As String
        Public Group As String
        Public Name As String
        Public NickName As String
        Public IP As String
        Public Picture As String
        Public Office As String
        Public Place As String
        Public Hitname As String
        Public EMail As String
        Public Memo As String
        Public State As Integer
        Public CreateUser As String
        Public CreateDate As System.DateTime
        Public UpdateDate As System.DateTime
    End Structure

    Public UserList(-1) As UserType

    ''' <summary>
    ''' Linear scan that returns the first slot whose IDX matches exactly, so later duplicates are
    ''' never found; an empty list or no match gives -1.
    ''' </summary>
    Public Function getUserIndex(ByVal sIDX As String) As Integer
        Dim i As Integer

        For i = 0 To UserList.Length - 1
            If UserList(i).IDX = sIDX Then
                getUserIndex = i
                Exit Function
            End If
        Next

        getUserIndex = -1
    End Function

    Public Function UserToXML() As XmlDocument
        Dim xDoc As New XmlDocument
        Dim xRoot As XmlNode, xParent, xSub As XmlElement
        Dim xAttributes As XmlAttribute
        Dim i As Integer

        xRoot = xDoc.CreateElement("DalneNix")
        ' Setting InnerText first leaves a text node ahead of the User element among the root's
        ' children.
        xRoot.InnerText = " "
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xRoot)

        xSub = xDoc.CreateElement("User")
        xAttributes = xDoc.CreateAttribute("Count")
        xAttributes.Value = UserList.Length
        xSub.Attributes.Append(xAttributes)
        xRoot.AppendChild(xSub)

        ' An exception inside the loop stops it silently, and the partly built document is still
        ' returned, so it can hold fewer Data nodes than Count states.
        Try
            For i = 0 To UserList.Length - 1
                xParent = XMLInnerText(xRoot, xDoc, "Data", "")
                XMLAttributesAppend(xDoc, xParent, "IDX", UserList(i).IDX)
                XMLAttributesAppend(xDoc, xParent, "Group", UserList(i).Group)
                XMLAttributesAppend(xDoc, xParent, "Name", UserList(i).Name)
                XMLAttributesAppend(xDoc, xParent, "NickName", UserList(i).NickName)
                XMLAttributesAppend(xDoc, xParent, "IP", UserList(i).IP)
                XMLAttributesAppend(xDoc, xParent, "Picture", UserList(i).Picture)
                XMLAttributesAppend(xDoc, xParent, "Office", UserList(i).Office)
                XMLAttributesAppend(xDoc, xParent, "Place", UserList(i).Place)
                XMLAttributesAppend(xDoc, xParent, "Hitname", UserList(i).Hitname)
                XMLAttributesAppend(xDoc, xParent, "EMail", UserList(i).EMail)
                XMLAttributesAppend(xDoc, xParent, "Memo", UserList(i).Memo)
                ' Under Option Strict Off, the integer State and the dates below become attribute
                ' text by implicit conversion; reading them back relies on getDate parsing that
                ' text.
                XMLAttributesAppend(xDoc, xParent, "State", UserList(i).State)
                XMLAttributesAppend(xDoc, xParent, "CreateUser", UserList(i).CreateUser)
                XMLAttributesAppend(xDoc, xParent, "CreateDate", UserList(i).CreateDate)
                XMLAttributesAppend(xDoc, xParent, "UpdateDate", UserList(i).UpdateDate)
            Next
        Catch ex As Exception
        End Try

        UserToXML = xDoc
    End Function

    Public Sub XMLToUser(ByVal xDoc As XmlDocument)
        Dim xNode, xRoot As XmlNode
        Dim xNodeList As XmlNodeList
        Dim Members As NoteType
        Dim i, cnt As Integer

        xRoot = xDoc.DocumentElement
        xNodeList = xRoot.ChildNodes
        xNode = xNodeList.Item(0)
        cnt = FindAttributeText(xNode, "Count", "")

        xNodeList = xNodeList.Item(0).ChildNodes
        ' A mismatch only shows a warning; loading continues with the actual number of child
        ' nodes.
        If cnt <> xNodeList.Count Then
            MsgBox("사용자 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
        End If

        cnt = xNodeList.Count
        For i = 0 To cnt - 1
            xNode = xNodeList.Item(i)
            ' ReDim Preserve at i = 0 resizes the list to one slot, so after the loop it holds
            ' exactly cnt entries. With no child nodes, the loop never runs and the previous
            ' UserList is kept.
            ReDim Preserve UserList(i)
            UserList(i).IDX = FindAttributeText(xNode, "IDX", "")
            UserList(i).Group = FindAttributeText(xNode, "Group", "")
            UserList(i).Name = FindAttributeText(xNode, "Name", "")
            UserList(i).NickName = FindAttributeText(xNode, "NickName", "")
            UserList(i).IP = FindAttributeText(xNode, "IP", "")
            UserList(i).Picture = FindAttributeText(xNode, "Picture", "")
            UserList(i).Office = FindAttributeText(xNode, "Office", "")
            UserList(i).Place = FindAttributeText(xNode, "Place", "")
            UserList(i).Hitname = FindAttributeText(xNode, "Hitname", "")
            UserList(i).EMail = FindAttributeText(xNode, "EMail", "")
            UserList(i).Memo = FindAttributeText(xNode, "Memo", "")
            UserList(i).State = FindAttributeText(xNode, "State", "")
            UserList(i).CreateUser = FindAttributeText(xNode, "CreateUser", "")
            UserList(i).CreateDate = getDate(FindAttributeText(xNode, "CreateDate", ""))
            UserList(i).UpdateDate = getDate(FindAttributeText(xNode, "UpdateDate", ""))
        Next
    End Sub

    Public Function UserFileRead() As Boolean
        ' A failure while loading or parsing returns False, and a failure partway through
        ' XMLToUser leaves the entries already overwritten in place.
        Try
            '--- 사용자 정보 읽고 불러오기
            XMLToUser(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\User.cnf"))
        Catch ex As Exception
            UserFileRead = False
            Exit Function
        End Try

        UserFileRead = True
    End Function

    Public Function UserFileSave() As Boolean
        '--- 사용자 정보 저장 
        Try
            ' Errors inside UserToXML's user loop are swallowed there and do not reach this
            ' handler.
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\User.cnf", UserToXML)
        Catch ex As Exception
            UserFileSave = False
            Exit Function
        End Try

        UserFileSave = True
    End Function

End Module
