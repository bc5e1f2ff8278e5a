' Builds PluginList by scanning each subfolder of the program's Plugin directory and loading that
' folder's Config.XML. XMLToPluginConfig turns the file into a PluginType from its Information and
' Plagin sections, and PluginRead then records the folder path.
Option Explicit On
Module modPlugin
	Structure PluginType
		Dim Name As String
		Dim Version As String
		Dim Create As String
		Dim CreateDate As String
		Dim HomePage As String
		Dim EMail As String
		Dim Memo As String

		Dim Type As String
		Dim Key As ShortcutKeyType
		Dim ScriptFile As String
		Dim Precedence As String
		Dim Parameter As String
		Dim ReturnCommand As String

		Dim Path As String
	End Structure

	''' <summary>
	''' Starts as an empty array. PluginRead appends to it without clearing, so a second call adds
	''' entries after those already loaded.
	''' </summary>
	Public PluginList(-1) As PluginType

	Public Sub PluginRead()
		Dim iDir() As String = System.IO.Directory.GetDirectories(DalnenixConfig.ProgramRunPath + "\Plugin\")
		Dim iCount As Integer
		For iCount = 0 To iDir.Length - 1
			' The slot is added before loading so the parser's result can go straight into the
			' last element. The catch below removes it again, so a folder whose Config.XML fails
			' to load or parse leaves no entry.
			ReDim Preserve PluginList(PluginList.Length)
			Try
				Dim xDoc As New Xml.XmlDocument
				' With no resolver, external references such as a DTD are not fetched while the
				' file loads.
				xDoc.XmlResolver = Nothing
				xDoc.Load(iDir(iCount).ToString + "\Config.XML")
				PluginList(PluginList.Length - 1) = XMLToPluginConfig(xDoc)
				PluginList(PluginList.Length - 1).Path = iDir(iCount).ToString

			Catch Ex As Exception
				ReDim Preserve PluginList(PluginList.Length - 2)
			End Try
		Next
	End Sub

	Public Function XMLToPluginConfig(ByVal xDoc As Xml.XmlDocument) As PluginType
		Dim xDocRoot As Xml.XmlElement = xDoc.DocumentElement
		Dim iParentNodes As Xml.XmlNodeList = xDocRoot.ChildNodes
		Dim iData As Object
		Dim iType As New PluginType

		iParentNodes = iParentNodes.Item(getNodeIndex(iParentNodes, "Information")).ChildNodes
		iType.Name = FindNodeInnerText(iParentNodes, "Name", "")
		iType.Version = FindNodeInnerText(iParentNodes, "Version", "")
		iType.Create = FindNodeInnerText(iParentNodes, "Create", "")
		iType.CreateDate = FindNodeInnerText(iParentNodes, "CreateDate", "")
		iType.HomePage = FindNodeInnerText(iParentNodes, "HomePage", "")
		iType.EMail = FindNodeInnerText(iParentNodes, "EMail", "")
		iType.Memo = FindNodeInnerText(iParentNodes, "Memo", "")

		' Reset to the root's children, because iParentNodes was narrowed to the Information
		' section above.
		iParentNodes = xDocRoot.ChildNodes
		iParentNodes = iParentNodes.Item(getNodeIndex(iParentNodes, "Plagin")).ChildNodes
		iType.Type = FindNodeInnerText(iParentNodes, "Type", "")
		' Modifiers are prefix symbols stripped from the upper-cased text. For example, "^+f5"
		' sets Ctrl and Shift and leaves Key as "F5", while text with no symbols sets all three
		' flags False.
		iData = UCase(FindNodeInnerText(iParentNodes, "Key", ""))
		If InStr(iData, "+") > 0 Then
			iType.Key.Shift = True
			iData = Replace(iData, "+", "")
		Else
			iType.Key.Shift = False
		End If
		If InStr(iData, "^") > 0 Then
			iType.Key.Ctrl = True
			iData = Replace(iData, "^", "")
		Else
			iType.Key.Ctrl = False
		End If
		If InStr(iData, "%") > 0 Then
			iType.Key.Alt = True
			iData = Replace(iData, "%", "")
		Else
			iType.Key.Alt = False
		End If
		iType.Key.Key = iData
		iType.ScriptFile = FindNodeInnerText(iParentNodes, "ScriptFile", "")
		iType.Precedence = FindNodeInnerText(iParentNodes, "Precedence", "")
		iType.Parameter = FindNodeInnerText(iParentNodes, "Parameter", "")
		iType.ReturnCommand = FindNodeInnerText(iParentNodes, "ReturnCommand", "")

		Return iType
	End Function
End Module
