' Keeps key-to-macro mappings in the shared KeyMacroList array and converts them to and from XML
' stored as KeyMacro.cnf under the program data path. KeyMacroFileSave serializes the list with
' KeymacroToXML and writes it. KeyMacroFileRead loads the file and passes it to XMLToKeymacro,
' which replaces the list. The layout is a DalneNix root holding one container element with a
' Count attribute and one Data element for each entry.
Imports System.Xml
Module modKeyMacro
    Public KeyMacroList() As KeyMacroType = {}
    'KeyMacro 관리 모듈
    Public Structure KeyMacroType
        Dim IDX As String
        Dim Key As String
        Dim Macro As String
        Dim CreateUser As String
        Dim CreateDate As String
        Dim UpdateDate As String
    End Structure
    Public Function KeymacroToXML() As XmlDocument
        Dim xDoc As New XmlDocument
        Dim xNode, xCNode As XmlElement
        Dim xRoot As XmlNode
        Dim xAttr_Cnt As XmlAttribute

        xRoot = xDoc.CreateElement("DalneNix")
        ' Setting InnerText puts a whitespace text node first under the root, so the KeyMacro
        ' element appended next becomes the root's last child.
        xRoot.InnerText = " "
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xRoot)

        xCNode = xDoc.CreateElement("KeyMacro")
        xAttr_Cnt = xDoc.CreateAttribute("Count")
        xAttr_Cnt.Value = KeyMacroList.Length
        xCNode.Attributes.Append(xAttr_Cnt)
        xRoot.AppendChild(xCNode)
        ' An exception while building Data elements is caught, and the document built so far is
        ' returned.
        Try
            For i = 0 To KeyMacroList.Length - 1
                xNode = xDoc.CreateElement("Data")
                ' LastChild is the KeyMacro container, so each Data element nests inside it.
                xRoot.LastChild.AppendChild(xNode)

                ' All six fields are stored as attributes of the Data element, reusing one
                ' attribute variable for each.
                xAttr_Cnt = xDoc.CreateAttribute("IDX")
                xAttr_Cnt.Value = KeyMacroList(i).IDX
                xNode.Attributes.Append(xAttr_Cnt)

                xAttr_Cnt = xDoc.CreateAttribute("Key")
                xAttr_Cnt.Value = KeyMacroList(i).Key
                xNode.Attributes.Append(xAttr_Cnt)

                xAttr_Cnt = xDoc.CreateAttribute("Macro")
                xAttr_Cnt.Value = KeyMacroList(i).Macro
                xNode.Attributes.Append(xAttr_Cnt)

                xAttr_Cnt = xDoc.CreateAttribute("CreateUser")
                xAttr_Cnt.Value = KeyMacroList(i).CreateUser
                xNode.Attributes.Append(xAttr_Cnt)

                xAttr_Cnt = xDoc.CreateAttribute("CreateDate")
                xAttr_Cnt.Value = KeyMacroList(i).CreateDate
                xNode.Attributes.Append(xAttr_Cnt)

                xAttr_Cnt = xDoc.CreateAttribute("UpdateDate")
                xAttr_Cnt.Value = KeyMacroList(i).UpdateDate
                xNode.Attributes.Append(xAttr_Cnt)
            Next
        Catch ex As Exception
        End Try
        Return xDoc

    End Function

    Public Sub XMLToKeymacro(xDoc As XmlDocument)
        Dim xNode As XmlNode
        Dim xNodeList As XmlNodeList
        Dim xElement As XmlElement
        Dim nCount As Integer

        Dim NoteData As New modNote.NoteType
        xElement = xDoc.DocumentElement
        xNodeList = xElement.ChildNodes
        xNode = xNodeList.Item(0)
        ' The container is expected as the root's first child; its Count text is converted
        ' implicitly to Integer.
        nCount = FindAttributeText(xNode, "Count", "")

        xNodeList = xNodeList.Item(0).ChildNodes
        ' This is only a warning; the actual number of child nodes decides how many macros are
        ' loaded.
        If nCount <> xNodeList.Count Then
            MsgBox("매크로 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
        End If
        nCount = xNodeList.Count
        ' ReDim without Preserve discards every earlier entry before the file's entries are copied
        ' in.
        ReDim KeyMacroList(nCount - 1)

        For i = 0 To nCount - 1
            xNode = xNodeList.Item(i)

            ' The list holds exactly the file's entries; with zero Data nodes it is left empty.
            ReDim Preserve KeyMacroList(i)
            KeyMacroList(i).IDX = FindAttributeText(xNode, "IDX", "")
            KeyMacroList(i).Key = FindAttributeText(xNode, "Key", "")
            KeyMacroList(i).Macro = FindAttributeText(xNode, "Macro", "")
            KeyMacroList(i).CreateUser = FindAttributeText(xNode, "CreateUser", "")
            KeyMacroList(i).CreateDate = FindAttributeText(xNode, "CreateDate", "")
            KeyMacroList(i).UpdateDate = FindAttributeText(xNode, "UpdateDate", "")
        Next
    End Sub

    ''' <summary>
    ''' Any exception from loading or parsing is reported only as False, and by then the list may
    ''' already be partly replaced.
    ''' </summary>
    Public Function KeyMacroFileRead() As Boolean
        Try
            XMLToKeymacro(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf"))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns False if building the document or writing the file throws.
    ''' </summary>
    Public Function KeyMacroFileSave() As Boolean
        Try
            Dim xDoc = KeymacroToXML()
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf", xDoc)
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function
End Module
