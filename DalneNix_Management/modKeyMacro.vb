''' <summary>
''' Holds the key macro list in a module-level array and converts it to and from an XML document
''' stored as KeyMacro.cnf under the program data path. KeymacroToXML builds a DalneNix root holding
''' one KeyMacro element, which carries a Count attribute and has one Data child per entry.
''' XMLToKeymacro reads that same shape back and replaces the array. KeyMacroFileRead and
''' KeyMacroFileSave wrap these conversions and return False on any exception instead of raising it.
''' </summary>
Module modKeyMacro
    ''' <summary>
    ''' Declaring the bound as -1 makes an empty array, so Length is 0 and the loops below do
    ''' nothing until entries are loaded.
    ''' </summary>
    Public KeyMacroList(-1) As KeyMacroType


    ''' <summary>
    ''' Every field is kept as a string, including the dates, and is copied to or from an XML
    ''' attribute unchanged.
    ''' </summary>
    Public Structure KeyMacroType
        Dim IDX As String
        Dim Key As String
        Dim Macro As String

        Dim CreateUser As String
        Dim CreateDate As String
        Dim UpdateDate As String


    End Structure


    Function KeymacroToXML() As System.Xml.XmlDocument
        Dim xDoc As New Xml.XmlDocument
        Dim xEle As Xml.XmlElement
        Dim xNode As Xml.XmlNode
        Dim xAttr As Xml.XmlAttribute
        Dim xEleChild As Xml.XmlElement
        Dim Idx As Integer
        Dim xdlName As String

        Dim RootName As String = "DalneNix"

        xAttr = Nothing
        xdlName = "KeyMacro"


        xNode = xDoc.CreateElement(RootName)
        xNode.InnerText = " "
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xNode)

        xEle = xDoc.CreateElement(xdlName)
        xAttr = xDoc.CreateAttribute("Count")
        xAttr.Value = CStr(KeyMacroList.Length)
        xEle.Attributes.Append(xAttr)

        xNode.AppendChild(xEle)

        ' An exception inside the loop is swallowed, so the returned document can hold fewer Data
        ' elements than Count states.
        Try
            For Idx = 0 To KeyMacroList.Length - 1
                xEleChild = xDoc.CreateElement("Data")
                xNode.LastChild.AppendChild(xEleChild)

                xAttr = xDoc.CreateAttribute("IDX")
                xAttr.Value = KeyMacroList(Idx).IDX
                xEleChild.Attributes.Append(xAttr)

                xAttr = xDoc.CreateAttribute("Key")
                xAttr.Value = KeyMacroList(Idx).Key
                xEleChild.Attributes.Append(xAttr)

                xAttr = xDoc.CreateAttribute("Macro")
                xAttr.Value = KeyMacroList(Idx).Macro
                xEleChild.Attributes.Append(xAttr)

                xAttr = xDoc.CreateAttribute("CreateUser")
                xAttr.Value = KeyMacroList(Idx).CreateUser
                xEleChild.Attributes.Append(xAttr)

                xAttr = xDoc.CreateAttribute("CreateDate")
                xAttr.Value = KeyMacroList(Idx).CreateDate
                xEleChild.Attributes.Append(xAttr)


                xAttr = xDoc.CreateAttribute("UpdateDate")
                xAttr.Value = KeyMacroList(Idx).UpdateDate
                xEleChild.Attributes.Append(xAttr)

            Next

        Catch ex As Exception

        End Try

        Return xDoc
    End Function


    Sub XMLToKeymacro(ByVal xDoc As System.Xml.XmlDocument)

        Dim i As Integer
        Dim xNode As Xml.XmlNode
        Dim xEleList As Xml.XmlNodeList
        Dim xEle As Xml.XmlElement
        Dim Ntype As New modNote.NoteType
        Dim Count As Integer

        xEle = xDoc.DocumentElement
        xEleList = xEle.ChildNodes
        'DalneNix

        xNode = xEleList.Item(0)
        'KeyMacro
        Count = CInt(FindAttributeText(xNode, "Count", ""))
        xEleList = xEleList.Item(0).ChildNodes
        ' A mismatch only shows a warning, and loading continues using the number of Data children
        ' actually present.
        If Count <> xEleList.Count Then
            MsgBox("매크로 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
        End If

        ' The array is resized to the number of Data entries. With none, KeyMacroList is left
        ' empty.
        Count = xEleList.Count
        ' With no Data entries, Count is 0 and this becomes ReDim KeyMacroList(-1), which leaves
        ' the list empty.
        ReDim KeyMacroList(Count - 1)
        For i = 0 To Count - 1
            xNode = xEleList.Item(i)
            ReDim Preserve KeyMacroList(i)
            KeyMacroList(i).IDX = FindAttributeText(xNode, "IDX", "")
            KeyMacroList(i).Key = FindAttributeText(xNode, "Key", "")
            KeyMacroList(i).Macro = FindAttributeText(xNode, "Macro", "")
            KeyMacroList(i).CreateUser = FindAttributeText(xNode, "CreateUser", "")
            KeyMacroList(i).CreateDate = FindAttributeText(xNode, "CreateDate", "")
            KeyMacroList(i).UpdateDate = FindAttributeText(xNode, "UpdateDate", "")
        Next

    End Sub


    Function KeyMacroFileRead() As Boolean
        Try
            XMLToKeymacro(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf"))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Function KeyMacroFileSave() As Boolean

        Try
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\KeyMacro.cnf", KeymacroToXML)
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function
End Module
