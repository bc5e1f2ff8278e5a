' Keeps the program's group hierarchy in the shared GroupList array and moves it between that
' array, an XML document, the Group.cnf file under the program data path, and a TreeView.
' GroupFileRead loads the file and passes it to XMLToGroup, which replaces the list. GroupFileSave
' builds a document with GroupToXML and writes it back. ShowGroup rebuilds a tree from the list,
' and getGroupIndex and getGroupName look entries up by Key.
Imports System.Xml
Module modGroup
    ''' <summary>
    ''' Shared by every routine in this module; it starts empty and is refilled by XMLToGroup.
    ''' </summary>
    Public GroupList() As GroupType = {}
    'Group 관리 모듈
    Public Structure GroupType
        Dim ParentKey As String
        Dim Key As String
        Dim Text As String
        Dim Memo As String
        Dim CreateUser As String
        Dim CreateDate As Date
        Dim UpdateDate As Date
    End Structure
    ''' <summary>
    ''' Linear search by Key that returns the first matching position, or -1 when no entry has that
    ''' key.
    ''' </summary>
    Public Function getGroupIndex(sIDX As String) As Integer
        For i = 0 To GroupList.Count - 1
            If GroupList(i).Key = sIDX Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Builds a new document from the current GroupList on each call; the root holds a Group
    ''' container that carries a Count attribute.
    ''' </summary>
    Public Function GroupToXML() As XmlDocument
        Dim xDoc As New XmlDocument
        Dim xNode, xCNode As XmlElement
        Dim xRoot As XmlNode
        Dim xAttr_Cnt As XmlAttribute

        xRoot = xDoc.CreateElement("DalneNix")
        xRoot.InnerText = " "
        xDoc.AppendChild(xDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"))
        xDoc.AppendChild(xRoot)

        ' Count records the list length so that XMLToGroup can warn when the number of entries
        ' read back differs.
        xCNode = xDoc.CreateElement("Group")
        xAttr_Cnt = xDoc.CreateAttribute("Count")
        xAttr_Cnt.Value = GroupList.Length
        xCNode.Attributes.Append(xAttr_Cnt)
        xRoot.AppendChild(xCNode)

        ' Only ParentKey, Key, Text and Memo are written; CreateUser, CreateDate and UpdateDate
        ' are not stored in the file.
        For i = 0 To GroupList.Length - 1
            xNode = XMLInnerText(xRoot, xDoc, "Data", "")
            XMLAttributesAppend(xDoc, xNode, "ParentKey", GroupList(i).ParentKey)
            XMLAttributesAppend(xDoc, xNode, "Key", GroupList(i).Key)
            XMLAttributesAppend(xDoc, xNode, "Text", GroupList(i).Text)
            XMLAttributesAppend(xDoc, xNode, "Memo", GroupList(i).Memo)
        Next

        Return xDoc
    End Function

    Public Sub XMLToGroup(xDoc As XmlDocument)
        Dim xNode As XmlNode
        Dim xNodeList As XmlNodeList
        Dim xElement As XmlElement
        Dim nCount As Integer

        Dim NoteData As New modNote.NoteType
        xElement = xDoc.DocumentElement
        xNodeList = xElement.ChildNodes
        xNode = xNodeList.Item(0)
        ' The container is expected as the root's first child, and its Count text is converted
        ' implicitly to Integer for the check below.
        nCount = FindAttributeText(xNode, "Count", "")

        xNodeList = xNodeList.Item(0).ChildNodes
        ' A mismatch only warns the user; the number of child nodes actually present decides how
        ' many groups are loaded.
        If nCount <> xNodeList.Count Then
            MsgBox("그룹 저장이 잘못 되어 있는것 같습니다. 확인하시기 바랍니다.")
        End If
        nCount = xNodeList.Count
        For i = 0 To nCount - 1
            xNode = xNodeList.Item(i)

            ' Growing the array by one slot on each pass leaves it with exactly nCount entries
            ' after the loop.
            ReDim Preserve GroupList(i)
            GroupList(i).ParentKey = FindAttributeText(xNode, "ParentKey", "")
            GroupList(i).Key = FindAttributeText(xNode, "Key", "")
            GroupList(i).Text = FindAttributeText(xNode, "Text", "")
            GroupList(i).Memo = FindAttributeText(xNode, "Memo", "")
        Next
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the tree, keying each node by its group Key so that later Find calls can
    ''' locate parents and attach memos.
    ''' </summary>
    Public Sub ShowGroup(ByVal trvGroup As TreeView, Optional RootView As Boolean = False)
        trvGroup.Nodes.Clear()
        If RootView Then
            trvGroup.Nodes.Add("root_00001", "Root", "Group", "Group")
        End If

        For i = 0 To GroupList.Count - 1
            ' An empty ParentKey or "0" marks a top-level group, which goes under the optional
            ' Root node when RootView is set.
            If GroupList(i).ParentKey = "" Or GroupList(i).ParentKey = "0" Then
                If RootView Then
                    Dim snode() As TreeNode = trvGroup.Nodes.Find("root_00001", True)
                    snode(0).Nodes.Add(GroupList(i).Key, GroupList(i).Text, "Group", "Group")
                Else
                    trvGroup.Nodes.Add(GroupList(i).Key, GroupList(i).Text, "Group", "Group")
                End If
                Dim nodeArr() As TreeNode = trvGroup.Nodes.Find(GroupList(i).Key, True)
                If nodeArr.Length > 0 Then
                    nodeArr(0).Tag = GroupList(i).Memo
                End If
            Else
                ' Find searches the whole tree, so a parent must appear earlier in GroupList than
                ' its children; with B (parent A) listed before A, the lookup for A finds nothing
                ' and B is left out.
                Dim nodeArr() As TreeNode = trvGroup.Nodes.Find(GroupList(i).ParentKey, True)
                If nodeArr.Length > 0 Then
                    nodeArr(0).Nodes.Add(GroupList(i).Key, GroupList(i).Text, "Group", "Group")
                End If
                ' The node's Tag carries the group's Memo; when keys are duplicated, only the
                ' first node found receives it.
                Dim znodeArr() As TreeNode = trvGroup.Nodes.Find(GroupList(i).Key, True)
                If znodeArr.Length > 0 Then
                    znodeArr(0).Tag = GroupList(i).Memo
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the Text of the first group with this key, or an empty string when no group matches.
    ''' </summary>
    Public Function getGroupName(GroupKey As String)
        Dim f As String = ""
        For i = 0 To GroupList.Count - 1
            If GroupKey = GroupList(i).Key Then
                f = GroupList(i).Text
                Exit For
            End If
        Next
        Return f
    End Function

    ''' <summary>
    ''' Any exception from loading or parsing is reported only as False.
    ''' </summary>
    Public Function GroupFileRead() As Boolean
        Try
            XMLToGroup(FileXMLLoad(DalnenixConfig.ProgramDataPath & "\Group.cnf"))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Function GroupFileSave() As Boolean
        Try
            Dim xDoc = GroupToXML()
            FileXMLSave(DalnenixConfig.ProgramDataPath & "\Group.cnf", xDoc)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Module
