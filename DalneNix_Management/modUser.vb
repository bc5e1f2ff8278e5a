Imports System.Xml
Module modUser
    Structure UserType
        ' 사용자' ID
        Dim IDX As String
        ' 소속 Group
        Dim Group As String
        ' 사용자 이름
        Dim Name As String
        ' 닉네임
        Dim NickName As String
        ' 사용자' IP
        Dim IP As String
        ' 사진 경로
        Dim Picture As String
        ' 사무실' 정보
        Dim Office As String
        Dim Place As String
        Dim Hitname As String

        Dim EMail As String
        Dim Memo As String
        ' 현재 상태
        Dim State As Integer
        ' 이 사용자를 최초로 만든 사용자
        Dim CreateUser As String
        ' 사용자 생성일자
        Dim CreateDate As Date
        ' 사용자 변경일자
        Dim UpdateDate As Date
    End Structure
    Structure ReceiveBufferType
        Dim IP As String
        Dim User As String
        Dim Command As String
        Dim Data As String
    End Structure
    Structure SendMessageFormType
        ' Form의 이름
        Dim Name As String
        ' 사용자' IP
        Dim IP As String
    End Structure

    ''' <summary>
    ''' A bound of -1 makes each array start empty: Length is 0 and UBound is -1, so loops over them
    ''' run zero times until ReDim grows them.
    ''' </summary>
    Public UserList(-1) As UserType
    Public ReceiveBuffer(-1) As ReceiveBufferType
    Public SendMessageFormList(-1) As SendMessageFormType

    ''' <summary>
    ''' Linear search that returns the first position whose IDX equals sIDX, or -1 when there is no
    ''' match or the list is empty; for three users where the second matches, the result is 1.
    ''' </summary>
    Public Function getUserIndex(ByVal sIDX As String) As Integer
        Dim Xf As Integer

        For Xf = 0 To UBound(UserList) Step 1
            If UserList(Xf).IDX = sIDX Then
                Return Xf
            End If
        Next
        Return -1
    End Function

    Public Function UserToXML() As XmlDocument
        Dim xDoc As New XmlDocument
        Dim xRoot As XmlNode
        Dim xHead As XmlElement
        Dim xBody As XmlElement
        Dim xAip As XmlAttribute
        Dim Xf As Integer

        xRoot = xDoc.CreateElement("DalneNix")
        xRoot.InnerText = " "
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xRoot)

        xHead = xDoc.CreateElement("User")
        xAip = xDoc.CreateAttribute("Count")
        ' The count is taken from the array length, so an empty list writes Count="0"; XMLToUser
        ' compares this value with the number of records it finds.
        xAip.Value = UserList.Length
        xHead.Attributes.Append(xAip)
        xRoot.AppendChild(xHead)

        ' Any exception while building a record ends the loop silently, and the document is
        ' returned holding only the records written so far.
        Try
            For Xf = 0 To UserList.Length - 1
                xBody = XMLInnerText(xRoot, xDoc, "Data", "")
                XMLAttributesAppend(xDoc, xBody, "IDX", UserList(Xf).IDX)
                XMLAttributesAppend(xDoc, xBody, "Group", UserList(Xf).Group)
                XMLAttributesAppend(xDoc, xBody, "Name", UserList(Xf).Name)
                XMLAttributesAppend(xDoc, xBody, "NickName", UserList(Xf).NickName)
                XMLAttributesAppend(xDoc, xBody, "IP", UserList(Xf).IP)
                XMLAttributesAppend(xDoc, xBody, "Picture", UserList(Xf).Picture)
                XMLAttributesAppend(xDoc, xBody, "Office", UserList(Xf).Office)
                XMLAttributesAppend(xDoc, xBody, "Place", UserList(Xf).Place)
                XMLAttributesAppend(xDoc, xBody, "Hitname", UserList(Xf).Hitname)
                XMLAttributesAppend(xDoc, xBody, "EMail", UserList(Xf).EMail)
                XMLAttributesAppend(xDoc, xBody, "Memo", UserList(Xf).Memo)
                XMLAttributesAppend(xDoc, xBody, "State", UserList(Xf).State)
                XMLAttributesAppend(xDoc, xBody, "CreateUser", UserList(Xf).CreateUser)
                XMLAttributesAppend(xDoc, xBody, "CreateDate", UserList(Xf).CreateDate)
                XMLAttributesAppend(xDoc, xBody, "UpdateDate", UserList(Xf).UpdateDate)
            Next
        Catch ex As Exception
        End Try

        Return xDoc
    End Function
    Public Sub XMLToUser(ByVal xDoc As XmlDocument)
        Dim noteType As modNote.NoteType = New modNote.NoteType

        Dim xRoot As XmlElement
        Dim xtNode As XmlNode
        Dim xNodes As XmlNodeList
        Dim Xf As Integer
        Dim icount As Integer

        xRoot = xDoc.DocumentElement
        xNodes = xRoot.ChildNodes

        ' The first child of the document element is treated as the header that carries the stored
        ' Count.
        xtNode = xNodes.Item(0)

        ' User List 버퍼크기
        icount = FindAttributeText(xtNode, "Count", "")

        xNodes = xNodes.Item(0).ChildNodes

        ' A Count that differs from the actual number of records only shows a warning; loading
        ' still goes on, using the real node count.
        If icount <> xNodes.Count Then
            MsgBox("사용자 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
        End If
        icount = xNodes.Count
        For Xf = 0 To icount - 1 Step 1
            xtNode = xNodes.Item(Xf)
            ' At Xf = 0 this shrinks UserList to a single slot, and each later pass grows it by
            ' one, so a non-empty file leaves exactly icount users; with zero records the loop
            ' never runs and the old list stays as it was.
            ReDim Preserve UserList(Xf)

            UserList(Xf).IDX = FindAttributeText(xtNode, "IDX", "")
            UserList(Xf).Group = FindAttributeText(xtNode, "Group", "")
            UserList(Xf).Name = FindAttributeText(xtNode, "Name", "")
            UserList(Xf).NickName = FindAttributeText(xtNode, "NickName", "")
            UserList(Xf).IP = FindAttributeText(xtNode, "IP", "")
            UserList(Xf).Picture = FindAttributeText(xtNode, "Picture", "")
            UserList(Xf).Office = FindAttributeText(xtNode, "Office", "")
            UserList(Xf).Place = FindAttributeText(xtNode, "Place", "")
            UserList(Xf).Hitname = FindAttributeText(xtNode, "Hitname", "")
            UserList(Xf).EMail = FindAttributeText(xtNode, "EMail", "")
            UserList(Xf).Memo = FindAttributeText(xtNode, "Memo", "")
            ' State is an Integer, so the attribute text is converted implicitly; an exception
            ' raised here reaches the Catch in UserFileRead.
            UserList(Xf).State = FindAttributeText(xtNode, "State", "")
            UserList(Xf).CreateUser = FindAttributeText(xtNode, "CreateUser", "")
            UserList(Xf).CreateDate = getDate(FindAttributeText(xtNode, "CreateDate", ""))
            UserList(Xf).UpdateDate = getDate(FindAttributeText(xtNode, "UpdateDate", ""))
        Next
    End Sub
    ''' <summary>
    ''' Returns False if loading or parsing throws, in which case UserList may already be partly
    ''' replaced by the records read before the failure.
    ''' </summary>
    Public Function UserFileRead() As Boolean
        Try
            XMLToUser(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\User.cnf"))
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns False if writing the file throws; the in-memory UserList is not changed either way.
    ''' </summary>
    Public Function UserFileSave() As Boolean
        Try
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\User.cnf", UserToXML)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Module
