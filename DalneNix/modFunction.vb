Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Xml

''' <summary>
''' Collects shared helpers for a Windows Forms program: gzip-compressed XML persistence, tolerant
''' conversion of text to values, XML lookup and building by case-insensitive name, ListView column
''' sorting and grouping, text encodings for colours and images, and messages between windows
''' through WM_COPYDATA. A saved document goes out through FileXMLSave and CompressionStringToByte,
''' and comes back through DeCompressionByteToString and ExtractBytesFromStream into FileXMLLoad.
''' ProcessSend packs a code and a text into a COPYDATASTRUCT for another window, and setProcess
''' turns a received code into a command name and argument in sProcessCommand and sProcessIDX.
''' Sorting keeps the last clicked header in m_SortingColumn, and SetGroups reads tables that
''' CreateGroupsTable built and that were stored in groupTables.
''' </summary>
Module modFunction
    ''' <summary>
    ''' Mirrors the native copy-data block sent with WM_COPYDATA. Every field is a four-byte
    ''' Integer, so lpData carries the buffer address as a 32-bit value and Len of this structure is
    ''' 12 bytes.
    ''' </summary>
    Public Structure COPYDATASTRUCT
        Public dwData As Integer
        Public cbData As Integer
        Public lpData As Integer
    End Structure
    ''' <summary>
    ''' Writes the document's markup as gzip-compressed UTF-8, replacing any existing file because
    ''' append is False; FileXMLLoad reads this format back.
    ''' </summary>
    Public Sub FileXMLSave(ByVal sFileName As String, ByVal NoteDoc As XmlDocument)
        My.Computer.FileSystem.WriteAllBytes(sFileName, CompressionStringToByte(NoteDoc.OuterXml), False)
    End Sub
    ''' <summary>
    ''' Returns an empty document when the bytes cannot be turned into text. When the text does not
    ''' parse, it keeps a copy as name.bak, deletes the original and still returns the empty
    ''' document. A read failure from ReadAllBytes is not caught here.
    ''' </summary>
    Public Function FileXMLLoad(ByVal sFileName As String) As XmlDocument
        Dim xDoc As New XmlDocument
        ' Clearing the resolver stops the parser from fetching external DTDs or entities while
        ' loading.
        xDoc.XmlResolver = Nothing
        Dim sXML As String = DeCompressionByteToString(My.Computer.FileSystem.ReadAllBytes(sFileName))
        Try
            If sXML <> "" Then xDoc.LoadXml(sXML)
        Catch ex As Exception
            ' The copy must come before the delete so the unparsable content survives; the True
            ' flag overwrites an older backup.
            File.Copy(sFileName, sFileName & ".bak", True)
            File.Delete(sFileName)
        End Try
        Return xDoc
    End Function
    ''' <summary>
    ''' Expands date, time and machine placeholders in a template. Numeric parts are not padded, so
    ''' month 3 becomes "3", while "#yy" gives two digits through the "yy" format. Replace compares
    ''' case-sensitively here, so "#Year" stays as typed.
    ''' </summary>
    Public Function SubjectMataString(ByVal sStr As String) As String
        sStr = Replace(sStr, "#year", Now.Year)
        sStr = Replace(sStr, "#yy", Format(Now, "yy"))
        sStr = Replace(sStr, "#month", Now.Month)
        sStr = Replace(sStr, "#day", Now.Day)
        sStr = Replace(sStr, "#hour", Now.Hour)
        sStr = Replace(sStr, "#minute", Now.Minute)
        sStr = Replace(sStr, "#second", Now.Second)
        sStr = Replace(sStr, "#computername", My.Computer.Name)
        sStr = Replace(sStr, "#username", My.User.Name)
        Return sStr
    End Function
    Public Function Compression(ByVal sData() As Byte) As Byte()
        Dim Memory As New System.IO.MemoryStream
        Dim zipDat() As Byte = sData
        ' leaveOpen True keeps the MemoryStream usable after the gzip stream is closed, which lets
        ' ToArray read the result below.
        Dim zip As New System.IO.Compression.GZipStream(Memory, System.IO.Compression.CompressionMode.Compress, True)
        zip.Write(zipDat, 0, zipDat.Length)
        ' Until Close, the last compressed block and the gzip trailer are still buffered, so
        ' reading Memory earlier yields an incomplete stream.
        zip.Close() 'IMPORTANT in order to save the data properly
        Return Memory.ToArray
    End Function
    ''' <summary>
    ''' Gunzips a byte array. The compressed length is reused as the read block size, so larger
    ''' output is gathered over several reads by ExtractBytesFromStream, and a corrupt input gives
    ''' Nothing from that helper.
    ''' </summary>
    Public Function DeCompression(ByVal sData() As Byte) As Byte()
        Dim Memory As New System.IO.MemoryStream(sData)
        Dim zip As New System.IO.Compression.GZipStream(Memory, System.IO.Compression.CompressionMode.Decompress)
        Return ExtractBytesFromStream(zip, sData.Length)
    End Function
    ''' <summary>
    ''' Applies the same steps as Compression to the UTF-8 bytes of the string, so the saved file
    ''' holds gzip data whose decompressed form is UTF-8 text.
    ''' </summary>
    Public Function CompressionStringToByte(ByVal sHTML As String) As Byte()
        Dim Memory As New System.IO.MemoryStream
        Dim outbyte() As Byte = {}
        Dim UTF8Converter As New System.Text.UTF8Encoding()
        outbyte = UTF8Converter.GetBytes(sHTML)

        Dim zipDat() As Byte = outbyte
        Dim zip As New System.IO.Compression.GZipStream(Memory, System.IO.Compression.CompressionMode.Compress, True)
        zip.Write(zipDat, 0, zipDat.Length)
        zip.Close() 'IMPORTANT in order to save the data properly
        Return Memory.ToArray
    End Function
    ''' <summary>
    ''' Turns file bytes back into text and accepts both gzip output from CompressionStringToByte
    ''' and plain UTF-8. Any failure yields an empty string, including an array shorter than three
    ''' bytes or an undecodable stream, and FileXMLLoad treats that as nothing to load.
    ''' </summary>
    Public Function DeCompressionByteToString(ByVal sData() As Byte) As String
        Dim outbyte() As Byte = {}
        Try
            ' Asc receives each byte converted to its decimal text, so each test compares the
            ' first digit character of a byte's value. The data is run through GZipStream only
            ' when all three leading bytes pass; otherwise it is decoded as it is.
            If Asc(sData(0)) = 51 And Asc(sData(1)) = 49 And Asc(sData(2)) = 56 Then
                Dim Memory As New System.IO.MemoryStream(sData)
                Dim zip As New System.IO.Compression.GZipStream(Memory, System.IO.Compression.CompressionMode.Decompress)
                outbyte = ExtractBytesFromStream(zip, sData.Length)
            Else
                outbyte = sData
            End If

            Dim UTF8Converter As New System.Text.UTF8Encoding()
            ' When ExtractBytesFromStream returned Nothing, GetString throws and the Catch below
            ' turns that into "".
            Return UTF8Converter.GetString(outbyte, 0, outbyte.Length)
        Catch ex As System.Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads a stream to its end into one array, growing the buffer by dataBlock before every read.
    ''' For example, with dataBlock 100 and 250 bytes available, reads at offsets 0, 100 and 200
    ''' return 100, 100 and 50, a fourth read returns 0, and the array is cut to 250 bytes. Any
    ''' exception returns Nothing.
    ''' </summary>
    Public Function ExtractBytesFromStream(ByVal stream As Stream, ByVal dataBlock As Integer) As Byte()
        Dim data As Byte()
        Try
            Dim startPoint As Integer = 0
            Do
                ' The upper bound startPoint + dataBlock leaves room for a full block at
                ' startPoint, and Preserve keeps the bytes already read.
                ReDim Preserve data(startPoint + dataBlock)
                ' A read may return fewer bytes than requested; advancing startPoint by the actual
                ' count keeps the next read contiguous.
                Dim tmp As Integer = stream.Read(data, startPoint, dataBlock)
                If tmp = 0 Then
                    Exit Do
                Else
                    startPoint += tmp
                End If
            Loop
            ' Trims the spare slots. When nothing was read, startPoint is 0 and the bound -1 gives
            ' an empty array.
            ReDim Preserve data(startPoint - 1)
            Return data
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' ANSI lookup of a top-level window by class and title. ProcessSend passes a null class and
    ''' the window title, and gets 0 when no window matches.
    ''' </summary>
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpClassName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' The handle and the return value are 32-bit Integers, matching how ProcessSend stores the
    ''' target handle.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    Public Const WM_COPYDATA As Integer = &H4A
    ''' <summary>
    ''' Treats a file that is already absent as deleted. A delete failure is shown in a message box
    ''' and returns False.
    ''' </summary>
    Public Function FileDelete(ByVal FileName As String) As Boolean
        If File.Exists(FileName) = False Then Return True
        Try
            File.Delete(FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Formats a byte count in binary units rounded to two decimals: 1536 gives "1.5KB" and 5242880
    ''' gives "5MB". Because the argument is an Integer, the GB branch covers values only up to
    ''' about 2GB. Values below 1024, negatives included, get the "Byte" suffix.
    ''' </summary>
    Public Function SizeCapacity(ByVal size As Integer) As String
        If size >= 1073741824 Then Return (Math.Round(size / 1073741824, 2)) & "GB"
        If size >= 1048576 Then Return (Math.Round(size / 1048576, 2)) & "MB"
        If size >= 1024 Then Return (Math.Round(size / 1024, 2)) & "KB"
        Return (size) & "Byte"
    End Function
    ''' <summary>
    ''' Parses with CDate and falls back to the current time for empty or unparsable text.
    ''' </summary>
    Public Function getDate(ByVal st As String) As Date
        Try
            If st = Nothing Then Return Now
            If st = "" Then Return Now
            Return CDate(st)
        Catch ex As Exception
            Return Now
        End Try
    End Function
    ''' <summary>
    ''' Converts text to an Integer. It accepts "true" and "false" in any case as 1 and 0, and
    ''' returns 0 for empty text or anything CInt rejects. CInt rounds, so "3.6" gives 4.
    ''' </summary>
    Public Function getInteger(ByVal st As String) As Integer
        Try
            If st = Nothing Then Return 0
            If st = "" Then Return 0

            ' Assigning 1 to the String parameter stores "1", which CInt then converts.
            If LCase(st) = "true" Then st = 1
            If LCase(st) = "false" Then st = 0
            Return CInt(st)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' After spaces are trimmed, only "true" in any letter case or "1" yields True. Every other
    ''' value, including "yes" and Nothing, yields False.
    ''' </summary>
    Public Function getBoolean(ByVal st As String) As Boolean
        Try
            st = Trim(st)
            If LCase(st) = "true" Or st = "1" Then Return True
            If LCase(st) = "false" Or st = "0" Then Return False
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the attribute from the owning document before appending it to el, since an attribute
    ''' made by another XmlDocument cannot be attached.
    ''' </summary>
    Public Sub XMLAttributesAppend(ByVal xDoc As XmlDocument, ByVal el As XmlElement, ByVal sStr As String, ByVal sValue As String)
        Dim NewAttr As XmlAttribute
        NewAttr = xDoc.CreateAttribute(sStr)
        NewAttr.Value = sValue
        el.Attributes.Append(NewAttr)
    End Sub
    ''' <summary>
    ''' Creates element sStr and appends it to the last child of root, not to root itself, so root
    ''' must already have a child. An empty sValue leaves the element without text. The new element
    ''' is returned so callers can add attributes or children to it.
    ''' </summary>
    Public Function XMLInnerText(ByVal root As XmlNode, ByVal XDoc As XmlDocument, ByVal sStr As String, Optional ByVal sValue As String = "") As XmlElement
        Dim idx As XmlElement
        idx = XDoc.CreateElement(sStr)
        If sValue <> "" Then idx.InnerText = sValue
        root.LastChild.AppendChild(idx)
        Return idx
    End Function
    ''' <summary>
    ''' Returns the position of the first node whose name equals sStr, ignoring case, or -1 when
    ''' none matches.
    ''' </summary>
    Public Function getNodeIndex(ByVal xNode As XmlNodeList, ByVal sStr As String) As Integer
        For i As Integer = 0 To xNode.Count - 1
            If LCase(xNode.Item(i).Name) = LCase(sStr) Then Return i
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Searches by name, ignoring case, and returns the children of the first match, or Nothing
    ''' when none matches.
    ''' </summary>
    Public Function FindNodeList(ByVal sNode As XmlNodeList, ByVal sStr As String) As XmlNodeList
        For i As Integer = 0 To sNode.Count - 1
            If LCase(sNode.Item(i).Name) = LCase(sStr) Then Return sNode.Item(i).ChildNodes
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the first node whose name matches sStr, ignoring case, or Nothing.
    ''' </summary>
    Public Function FindNode(ByVal sNode As XmlNodeList, ByVal sStr As String) As XmlNode
        For i As Integer = 0 To sNode.Count - 1
            If LCase(sNode.Item(i).Name) = LCase(sStr) Then Return sNode.Item(i)
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the inner text of the first node matching by name, ignoring case. When nothing
    ''' matches, or when the list is Nothing and the loop throws, the default tmpString is returned.
    ''' A match whose text is empty returns "" rather than the default.
    ''' </summary>
    Public Function FindNodeInnerText(ByVal sNode As XmlNodeList, ByVal sStr As String, Optional ByVal tmpString As String = "") As String
        Try

            For i As Integer = 0 To sNode.Count - 1
                If LCase(sNode.Item(i).Name) = LCase(sStr) Then Return sNode.Item(i).InnerText
            Next
        Catch ex As Exception
            If tmpString <> "" Then Return tmpString

            Return ""
        End Try
        If tmpString <> "" Then Return tmpString
        Return ""
    End Function
    ''' <summary>
    ''' Reads an attribute value by name, ignoring case. It returns tmpString when the attribute is
    ''' absent, or when sNode has no attribute collection, since reading Count on Nothing throws
    ''' into the Catch.
    ''' </summary>
    Public Function FindAttributeText(ByVal sNode As XmlNode, ByVal sStr As String, Optional ByVal tmpString As String = "") As String
        Dim xListext As XmlAttributeCollection
        Try

            xListext = sNode.Attributes
            For i As Integer = 0 To xListext.Count - 1
                If LCase(xListext.Item(i).Name) = LCase(sStr) Then Return xListext.Item(i).Value
            Next
        Catch ex As Exception
            If tmpString <> "" Then Return tmpString

            Return ""
        End Try
        If tmpString <> "" Then Return tmpString
        Return ""
    End Function
    ''' <summary>
    ''' Returns the text between the first sStr and the first eStr, both searched from the start of
    ''' uStr. With "&lt;a&gt;x&lt;/a&gt;", "&lt;a&gt;" and "&lt;/a&gt;", fint is 4, sint is 5 and
    ''' Mid returns "x". A missing end marker, or one that appears earlier, gives a negative length;
    ''' Mid then throws, and the result is "".
    ''' </summary>
    Public Function GetString(ByVal uStr As String, ByVal sStr As String, ByVal eStr As String) As String
        Try
            Dim fint As Integer = InStr(uStr, sStr) + Len(sStr)
            Dim sint As Integer = InStr(uStr, eStr)

            Return Mid(uStr, fint, sint - fint)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Downloads a URL as text decoded with the system default code page. It reads 1024 characters
    ''' at a time and pumps the message loop between reads so the window keeps repainting. Any
    ''' network or decoding error returns "".
    ''' </summary>
    Public Function getHTML(ByVal findurl As String) As String
        Try
            Dim sb As New System.Text.StringBuilder("")
            Dim lReadCount As Integer
            Dim objHTTPWebRequest As Net.HttpWebRequest = CType(Net.HttpWebRequest.Create(findurl), Net.HttpWebRequest)
            ' Disabling keep-alive closes the connection after this single request.
            objHTTPWebRequest.KeepAlive = False
            System.Windows.Forms.Application.DoEvents()
            Using objHTTPWebResponse As Net.HttpWebResponse = CType(objHTTPWebRequest.GetResponse(), Net.HttpWebResponse)
            Using objStream As System.IO.Stream = objHTTPWebResponse.GetResponseStream()
            Using objStreamReader As New System.IO.StreamReader(objStream, System.Text.Encoding.Default)
            Dim cbuffer(1024) As Char
            lReadCount = objStreamReader.Read(cbuffer, 0, 1024)
            While lReadCount > 0
                System.Windows.Forms.Application.DoEvents()
                Dim strReceiveStream As New String(cbuffer, 0, lReadCount)
                sb.Append(strReceiveStream)
                lReadCount = objStreamReader.Read(cbuffer, 0, 1024)
            End While
            ' These closes run before Return; the Using blocks dispose the same objects again on
            ' exit.
            objStream.Close()
            objStreamReader.Close()
            objHTTPWebResponse.Close()
            Return sb.ToString
            End Using
            End Using
            End Using

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Holds the header of the column currently marked as sorted. setSortListView reads its "▲ " or
    ''' "▼ " prefix to choose the next direction, and strips that prefix on the next click.
    ''' </summary>
    Public m_SortingColumn As ColumnHeader
    ''' <summary>
    ''' The first click on a column sorts it ascending, and another click on the same column flips
    ''' the direction. For example, header "Name" becomes "▲ Name", then "▼ Name", then "▲ Name".
    ''' The previous header loses its two-character prefix before the new one is written, so arrows
    ''' never stack.
    ''' </summary>
    Public Sub setSortListView(ByVal sListView As ListView, ByVal sColumn As Integer)
        Dim column As ColumnHeader = sListView.Columns(sColumn)
        Dim sort_order As System.Windows.Forms.SortOrder
        If m_SortingColumn Is Nothing Then
            sort_order = System.Windows.Forms.SortOrder.Ascending
        Else
            If column.Equals(m_SortingColumn) Then
                If m_SortingColumn.Text.StartsWith("▲ ") Then
                    sort_order = Windows.Forms.SortOrder.Descending
                Else
                    sort_order = Windows.Forms.SortOrder.Ascending
                End If
            Else
                sort_order = System.Windows.Forms.SortOrder.Ascending
            End If

            ' The previous header must still start with the two-character prefix written below.
            ' This must run before the new prefix is added, because when the same column is
            ' clicked, column and m_SortingColumn are the same header.
            m_SortingColumn.Text = _
                m_SortingColumn.Text.Substring(2)
        End If

        m_SortingColumn = column
        If sort_order = System.Windows.Forms.SortOrder.Ascending Then
            m_SortingColumn.Text = "▲ " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "▼ " & m_SortingColumn.Text
        End If
        ' The comparer captures the column and the direction, and Sort applies it at once.
        sListView.ListViewItemSorter = New ListViewHeadSort(sColumn, sort_order)
        sListView.Sort()
    End Sub

    ''' <summary>
    ''' Orders ListViewGroup objects by header text using String.Compare, and reverses the sign for
    ''' any order other than Ascending. SetGroups passes the ListView's own Sorting setting.
    ''' </summary>
    Public Class ListViewGroupSorter
        Implements System.Collections.IComparer
        Dim order As Windows.Forms.SortOrder
        Public m_ColumnNumber As Integer
        Public m_SortOrder As System.Windows.Forms.SortOrder
        Public Sub New(ByVal theOrder As Windows.Forms.SortOrder)
            MyBase.New()
            order = theOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim result As Integer = String.Compare( _
                CType(x, Windows.Forms.ListViewGroup).Header, _
                CType(y, Windows.Forms.ListViewGroup).Header)

            If order = Windows.Forms.SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If
        End Function
    End Class
    ''' <summary>
    ''' Item comparer used by setSortListView that compares the text of one sub-item column. When
    ''' both texts are numeric they are compared as numbers, so "10" sorts after "9"; otherwise they
    ''' are compared as strings, where "10" comes first. Descending order swaps the operands instead
    ''' of negating the result.
    ''' </summary>
    Public Class ListViewHeadSort
        Implements IComparer
        Private m_ColumnNumber As Integer
        Private m_SortOrder As System.Windows.Forms.SortOrder
        Public Sub New( _
            ByVal column_number As Integer, _
            ByVal sort_order As System.Windows.Forms.SortOrder)
            m_ColumnNumber = column_number
            m_SortOrder = sort_order
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
            Dim item_y As ListViewItem = DirectCast(y, ListViewItem)

            Dim string_x As String
            ' Count <= m_ColumnNumber means this item lacks the column, for example column 2 on an
            ' item with two sub-items, so it compares as "".
            If item_x.SubItems.Count <= m_ColumnNumber Then
                string_x = ""
            Else
                string_x = item_x.SubItems(m_ColumnNumber).Text
            End If

            Dim string_y As String
            If item_y.SubItems.Count <= m_ColumnNumber Then
                string_y = ""
            Else
                string_y = item_y.SubItems(m_ColumnNumber).Text
            End If

            If m_SortOrder = SortOrder.Ascending Then
                ' Both sides must be numeric. A number paired with text falls back to string
                ' comparison for that pair.
                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return Val(string_x).CompareTo(Val(string_y))
                Else
                    Return String.Compare(string_x, string_y)
                End If
            Else
                If IsNumeric(string_x) And IsNumeric(string_y) Then
                    Return Val(string_y).CompareTo(Val(string_x))
                Else
                    Return String.Compare(string_y, string_x)
                End If
            End If
        End Function
    End Class
    ''' <summary>
    ''' Holds one Hashtable per column index, mapping sub-item text to its ListViewGroup. SetGroups
    ''' expects groupTables(column) to hold a table built by CreateGroupsTable beforehand.
    ''' </summary>
    Public groupTables() As Hashtable
    ''' <summary>
    ''' Rebuilds the ListView's groups from the stored table for column, sorted by header in the
    ''' ListView's Sorting direction. It then places each item in the group keyed by its SortColumn
    ''' text.
    ''' </summary>
    Public Sub SetGroups(ByVal sListView As ListView, ByVal column As Integer, ByVal SortColumn As Integer)
        sListView.Groups.Clear()
        Dim groupTable As Hashtable = groupTables(column)

        ' Get an Array of the groups.
        Dim groups(groupTable.Count - 1) As ListViewGroup

        ' Copy the groups from the Hashtable into the array.
        groupTable.Values.CopyTo(groups, 0)

        ' Sort the array.
        Array.Sort(groups, New ListViewGroupSorter(sListView.Sorting))

        ' Add the groups to the ListView.
        sListView.Groups.AddRange(groups)

        ' Assign the items to their groups.
        Dim txt As String

        For Each item As ListViewItem In sListView.Items
            txt = item.SubItems(SortColumn).Text
            If column = 0 Then txt = txt
            ' Hashtable returns Nothing for an absent key, and assigning Nothing leaves that item
            ' ungrouped.
            item.Group = DirectCast(groupTable(txt), ListViewGroup)
        Next item
    End Sub
    ''' <summary>
    ''' Builds one left-aligned group per distinct SortColumn text. The keys are compared
    ''' case-sensitively, so "A" and "a" form two groups. Every item must have a sub-item at
    ''' SortColumn, or the indexer throws.
    ''' </summary>
    Public Function CreateGroupsTable(ByVal sListView As ListView, ByVal column As Integer, ByVal SortColumn As Integer) As Hashtable
        Dim groupTable As New Hashtable

        Dim txt As String

        For Each item As ListViewItem In sListView.Items
            txt = item.SubItems(SortColumn).Text
            If column = 0 Then txt = txt
            If Not groupTable.Contains(txt) Then
                groupTable.Add(txt, New ListViewGroup(txt, HorizontalAlignment.Left))
            End If
        Next item
        Return groupTable
    End Function
    ''' <summary>
    ''' Sends ProCode and sMsg to the window titled sProcessName through WM_COPYDATA. The text is
    ''' encoded with the default code page into unmanaged memory, and its address and length go into
    ''' a COPYDATASTRUCT. That structure is copied into a second unmanaged block, whose address
    ''' becomes lParam. Exceptions are swallowed; when no window matches, the handle is 0 and the
    ''' message is still sent.
    ''' </summary>
    Public Sub ProcessSend(ByVal sProcessName As String, ByVal ProCode As Integer, ByVal sMsg As String)
        Dim lhWindow As Integer = FindWindow(vbNullString, sProcessName)
        Try
            Dim bMsgToBeSent As System.Byte() = System.Text.Encoding.Default.GetBytes(sMsg)
            ' allocate memory with the length of the message
            Dim lpData As IntPtr = Marshal.AllocHGlobal(bMsgToBeSent.Length)
            Marshal.Copy(bMsgToBeSent, 0, lpData, bMsgToBeSent.Length)
            Dim sMessageToBeSent As COPYDATASTRUCT
            ' associate your data portion and byte length
            sMessageToBeSent.dwData = ProCode
            sMessageToBeSent.cbData = bMsgToBeSent.Length
            sMessageToBeSent.lpData = lpData.ToInt32
            bMsgToBeSent = Nothing
            'send the message via SendMessage
            Dim p As IntPtr
            Try
                ' Len of the structure is 12 bytes, the size StructureToPtr writes for three
                ' Integer fields.
                p = Marshal.AllocHGlobal(Len(sMessageToBeSent))
                Marshal.StructureToPtr(sMessageToBeSent, p, False)
                ' SendMessage returns only after the receiver has handled the message, so both
                ' buffers can be released right after it. wParam carries the same handle as the
                ' target.
                SendMessage(lhWindow, WM_COPYDATA, lhWindow, p)
                Marshal.FreeHGlobal(p)
            Catch

            Finally
                ' Frees the text buffer whether or not the send threw.
                Marshal.FreeHGlobal(lpData)
            End Try
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Handles codes sent by ProcessSend. It first removes NUL characters from the text, then
    ''' stores a command name in sProcessCommand. sProcessIDX gets the text for codes 11 through 19
    ''' and "" for codes 10, 20, 30, 40 and 50. Code 0 only shows the text, and codes without a
    ''' case, such as 15, leave both values unchanged.
    ''' </summary>
    Public Sub setProcess(ByVal proCode As Integer, ByVal proStr As String)
        proStr = Replace(proStr, Chr(0), "")
        Select Case proCode
            Case 0
                MsgBox(proStr)
            Case 10
                sProcessCommand = "NewNote"
                sProcessIDX = ""
            Case 11
                sProcessCommand = "NoteUpdate"
                sProcessIDX = proStr
            Case 12
                sProcessCommand = "NoteShow"
                sProcessIDX = proStr
            Case 13
                sProcessCommand = "NoteConfig"
                sProcessIDX = proStr
            Case 14
                sProcessCommand = "NoteDelete"
                sProcessIDX = proStr
            Case 16
                sProcessCommand = "NoteCenterOpen"
                sProcessIDX = proStr
            Case 17
                sProcessCommand = "NoteCenterMove"
                sProcessIDX = proStr
            Case 19
                sProcessCommand = "NoteFocus"
                sProcessIDX = proStr
            Case 20
                sProcessCommand = "GroupReload"
                sProcessIDX = ""
            Case 30
                sProcessCommand = "ScheduleReload"
                sProcessIDX = ""
            Case 40
                sProcessCommand = "UserReload"
                sProcessIDX = ""
            Case 50
                sProcessCommand = "KeyMacroReload"
                sProcessIDX = ""
        End Select
    End Sub


    ''' <summary>
    ''' Call counter that getIDX appends, so identifiers made at the same clock reading still differ
    ''' in their last part.
    ''' </summary>
    Public gTScnt As Integer = 0
    ''' <summary>
    ''' Builds an identifier from sHard followed by three hex parts with no separators. The parts
    ''' are a random number from 1 to 9999, the sum of the current year, month, day, hour, minute,
    ''' second and millisecond, and the call counter. For example, random 255 and counter 3 give
    ''' "FF" first and "3" last.
    ''' </summary>
    Public Function getIDX(ByVal sHard As String) As String
        gTScnt += 1
        Randomize()
        Dim tmprnd As Long = CInt(Int(Rnd() * 9999 + 1))
        Dim tmptime As Long = CLng(Now.Year + Now.Month + Now.Day + Now.Hour + Now.Minute + Now.Second + Now.Millisecond)
        Return sHard & Hex(tmprnd) & Hex(tmptime) & Hex(gTScnt)
    End Function
    ''' <summary>
    ''' Derives a fixed-format string from sStr, and blank input returns "". Each character at
    ''' position i is paired with the character mirrored from the end. For the single character "A"
    ''' (code 65), fInt is CLng(65 / 1.3) = 50 and nInt is CLng(32.5) = 32 under banker's rounding,
    ''' giving hex "52".
    ''' </summary>
    Public Function getPassword(ByVal sStr As String) As String
        If Trim(sStr) = "" Then
            Return ""
        End If
        Dim i As Long
        Dim rstr As String = ""
        Dim sFor, sRear As String
        Dim fInt As Long = 0
        Dim nInt As Long = 0
        Dim tmpStr As String = ""
        Dim stint As Long
        Dim rStr2 As String = ""
        Dim rInt2 As Long = 0

        sFor = ""
        sRear = ""
        rstr = ""
        For i = 1 To Len(sStr)
            System.Windows.Forms.Application.DoEvents()
            sFor = Mid(sStr, i, 1)
            sRear = Mid(sStr, Len(sStr) - i + 1, 1)
            fInt = CLng((Asc(sFor) * i) / 1.3)
            nInt = CLng(Asc(sRear) / 2)
            rstr = rstr & Hex(fInt + nInt)
        Next
        ' Every "F" digit is removed, so the text built so far holds only 0-9 and A-E.
        rstr = Replace(rstr, "F", "")

        ' Pads with hex derived from rstr until the combined length reaches at least 125. It
        ' cycles through rstr's characters with rInt2, and the multiplier i keeps growing from the
        ' value left by the For loop.
        Do While Len(rStr2) < 125 - Len(rstr)
            System.Windows.Forms.Application.DoEvents()
            rInt2 += 1
            i += 2
            rStr2 = rStr2 & Hex(Int(("&H" & Mid(rstr, rInt2, 1))) * i)
            ' Resetting to 0 makes the next pass read from position 1 again, after the increment
            ' at the top of the loop.
            If rInt2 >= Len(rstr) Then rInt2 = 0
        Loop
        rstr = rstr & rStr2

        rstr = "HC#" & rstr & Hex(Len(sStr))
        ' With at least 125 characters after "HC#", Mid from 128 drops the prefix and the first
        ' 124 characters. What remains is the tail, ending with the hex length of sStr.
        rstr = Mid(rstr, 128)
        Return rstr
    End Function
    ''' <summary>
    ''' Updates a property list held in one string, where Chr(0) separates entries and Chr(1)
    ''' separates a name from its value, e.g. "a"+Chr(1)+"1"+Chr(0)+"b"+Chr(1)+"2". Every entry
    ''' whose name equals sName is rewritten, and when none exists a new entry is appended. sString
    ''' is ByRef and receives the rebuilt list.
    ''' </summary>
    Public Sub setValue(ByRef sString As String, ByVal sName As String, ByVal sValue As String)
        Dim xString() As String = Split(sString, Chr(0))

        Dim rString As String = ""
        Dim fEdit As Boolean = False
        Try

            For i As Integer = 0 To xString.Length - 1
                Dim yString() As String = Split(xString(i), Chr(1))
                If yString(0) = sName Then
                    xString(i) = sName & Chr(1) & sValue
                    fEdit = True
                End If
            Next
        Catch ex As Exception
            ' On an error the old content is dropped, and the list restarts with only the new
            ' entry.
            sString = ""
            fEdit = False
            ReDim xString(-1)
        End Try
        If fEdit = False Then
            ' Grows the array by one slot, since the new upper bound equals the old length.
            ReDim Preserve xString(xString.Length)
            xString(xString.Length - 1) = sName & Chr(1) & sValue
        End If
        For i As Integer = 0 To xString.Length - 1
            rString = rString & xString(i)
            If i < xString.Length - 1 Then
                rString = rString & Chr(0)
            End If
        Next
        sString = rString
    End Sub
    ''' <summary>
    ''' Returns the value of the first entry named sName in the Chr(0)/Chr(1) format that setValue
    ''' writes, or "" when the name is absent. An entry that matches but has no Chr(1) makes
    ''' yString(1) throw, which also returns "".
    ''' </summary>
    Public Function getValue(ByVal sString As String, ByVal sName As String) As String
        Dim xString() As String = Split(sString, Chr(0))
        Dim rString As String = ""
        Try

            For i As Integer = 0 To xString.Length - 1
                Dim yString() As String = Split(xString(i), Chr(1))
                If yString(0) = sName Then
                    rString = yString(1)
                    Exit For
                End If
            Next
        Catch ex As Exception
            Return ""
        End Try
        Return rString
    End Function
    ''' <summary>
    ''' Formats the whole minutes from now until sDate with the language labels. For example, 135
    ''' minutes gives Int(135 / 60) = 2 hours and 135 Mod 60 = 15 minutes, while 120 gives only the
    ''' hours part. Any count below 60, including the negative counts of past dates, is returned as
    ''' minutes alone.
    ''' </summary>
    Public Function getLostTime(ByVal sDate As Date) As String
        Dim strLost As Long = DateDiff(DateInterval.Minute, Now, sDate)

        If strLost < 60 Then Return (strLost) & gtLanguage.System.Minute
        Dim tmpLong As Long = Int(strLost / 60)
        strLost = strLost Mod 60
        If strLost = 0 Then
            Return tmpLong & gtLanguage.System.Hours
        Else
            Return tmpLong & gtLanguage.System.Hours & strLost & gtLanguage.System.Minute
        End If
    End Function
    ''' <summary>
    ''' Percent-encodes text after converting it with code page 949. Bytes below 32 or above 127
    ''' become %XX with two hex digits, e.g. 0xB0 becomes "%B0". Every other byte, including space,
    ''' "&amp;" and "%", is copied as its ASCII character.
    ''' </summary>
    Public Function URLEncoding(ByVal indata As String) As String
        Dim bytesFromString() As Byte = System.Text.Encoding.GetEncoding(949).GetBytes(indata)
        Dim outString As String
        Dim tmpString As String = ""
        For i As Integer = 0 To bytesFromString.Length - 1
            If bytesFromString(i) < 32 Or bytesFromString(i) > 127 Then
                outString = "%" & Hex(bytesFromString(i)).PadLeft(2, "0"c)
            Else
                Dim tmpbyte(0) As Byte
                tmpbyte(0) = bytesFromString(i)
                Dim ascEnc As System.Text.Encoding = System.Text.Encoding.ASCII
                outString = ascEnc.GetString(tmpbyte, 0, tmpbyte.Length)
            End If
            tmpString = tmpString & outString
        Next
        Return tmpString
    End Function
    ''' <summary>
    ''' Maps the extension after the last dot, ignoring case, to a category name. For example,
    ''' "a.tar.ZIP" gives "compress" and a name without a dot gives "". A trailing dot, or an
    ''' unlisted extension, gives "unknown".
    ''' </summary>
    Public Function getFileImageType(ByVal sExt As String) As String
        Dim EXTStr As String = ""
        If InStr(sExt, ".") < 1 Then
            Return ""
        End If
        For i As Integer = sExt.Length To 1 Step -1
            If Mid(sExt, i, 1) = "." Then
                EXTStr = Mid(sExt, i + 1, sExt.Length)
                Exit For
            End If
        Next
        '.zip,.dll,.doc,.ocx,.htm,.gif,.jpg,.bmp,.mdb,.avi,.mpg,.wav,.mp3
        Select Case LCase(EXTStr)
            Case "cgi", "js", "scr"
                Return "cgi"
            Case "zip", "rar", "arz", "7z"
                Return "compress"
            Case "dll"
                Return "dll"
            Case "doc", "docx"
                Return "doc"
            Case "exe", "com"
                Return "exe"
            Case "ttf", "fon", "font"
                Return "font"
            Case "htm", "html"
                Return "html"
            Case "hwp"
                Return "hwp"
            Case "gif", "jpg", "png", "bmp"
                Return "image"
            Case "mdb"
                Return "mdb"
            Case "avi", "mpg", "wmv"
                Return "movie"
            Case "ocx"
                Return "ocx"
            Case "ppt", "pptx"
                Return "ppt"
            Case "mp3", "mp4", "wma"
                Return "sound"
            Case "txt", "text"
                Return "text"
            Case Else
                Return "unknown"
        End Select
    End Function
    ''' <summary>
    ''' Renders a value as an SQL literal. Strings are quoted with apostrophes doubled, so it's
    ''' becomes 'it''s', and dates become a quoted year followed by a two-digit month and day.
    ''' Anything else is truncated with Int, so 3.7 gives 3, or is quoted as text when Int rejects
    ''' it. Nothing gives two apostrophes. Types are matched by a substring of the type name, and
    ''' members such as Year are late-bound.
    ''' </summary>
    Public Function getSS(ByVal sStr As Object) As String
        If sStr Is Nothing Then Return "''"
        If InStr(sStr.GetType.ToString, "String") > 0 Then
            sStr = Replace(sStr, "'", "''")
            Return "'" & sStr & "'"
        ElseIf InStr(sStr.GetType.ToString, "Date") > 0 Then
            Return "'" & sStr.Year & Format(sStr.Month, "00") & Format(sStr.Day, "00") & "'"
        Else
            Dim tmpStr As String
            Try
                tmpStr = Int(sStr)
            Catch ex As Exception
                tmpStr = "'" & Replace(sStr, "'", "''") & "'"
            End Try
            Return tmpStr
        End If
    End Function
    ''' <summary>
    ''' Fills a message template: the two characters \n become CRLF, and %s1 to %s5 are replaced by
    ''' the matching arguments, which default to "".
    ''' </summary>
    Public Function getStringMache(ByVal rMsg As String, Optional ByVal s1 As String = "", Optional ByVal s2 As String = "", Optional ByVal s3 As String = "", Optional ByVal s4 As String = "", Optional ByVal s5 As String = "") As String
        Dim mStr As String = rMsg
        mStr = Replace(mStr, "\n", vbCrLf)
        mStr = Replace(mStr, "%s1", s1)
        mStr = Replace(mStr, "%s2", s2)
        mStr = Replace(mStr, "%s3", s3)
        mStr = Replace(mStr, "%s4", s4)
        mStr = Replace(mStr, "%s5", s5)
        Return mStr
    End Function
    ''' <summary>
    ''' Parses hex colour text in "RRGGBB" or "AARRGGBB" form, with an optional leading "#".
    ''' "#FF8000" gives opaque (255, 255, 128, 0), and an eight-digit string takes its first pair as
    ''' alpha. Any other length returns opaque white, and invalid hex digits throw out of this
    ''' function.
    ''' </summary>
    Public Function getColor(ByVal sStr As String) As System.Drawing.Color
        If InStr(sStr, "#") = 1 Then sStr = Mid(sStr, 2, sStr.Length - 1)
        Select Case sStr.Length
            Case 6
                Return Color.FromArgb(255, CInt("&H" & Mid(sStr, 1, 2)), CInt("&H" & Mid(sStr, 3, 2)), CInt("&H" & Mid(sStr, 5, 2)))
            Case 8
                Return Color.FromArgb(CInt("&H" & Mid(sStr, 1, 2)), CInt("&H" & Mid(sStr, 3, 2)), CInt("&H" & Mid(sStr, 5, 2)), CInt("&H" & Mid(sStr, 7, 2)))
        End Select
        Return Color.FromArgb(255, 255, 255, 255)
    End Function
    ''' <summary>
    ''' Writes the colour as eight hex digits in AARRGGBB order without "#", padding each byte to
    ''' two digits, so getColor reads it back through its eight-character case.
    ''' </summary>
    Public Function setColor(ByVal sColor As Color) As String
        Dim rstr As String = ""
        Dim gstr As String = ""
        Dim bstr As String = ""
        Dim astr As String = ""
        '#FFFFFFFF
        astr = Hex(sColor.A)
        If astr.Length = 1 Then astr = "0" & astr
        rstr = Hex(sColor.R)
        If rstr.Length = 1 Then rstr = "0" & rstr
        gstr = Hex(sColor.G)
        If gstr.Length = 1 Then gstr = "0" & gstr
        bstr = Hex(sColor.B)
        If bstr.Length = 1 Then bstr = "0" & bstr
        Return astr & rstr & gstr & bstr
    End Function
    ''' <summary>
    ''' With bCut True, it cuts ustr past sStr, returns the text up to the next eStr, and leaves
    ''' ustr after that marker. For example, "k=[v];rest" with "[" and "]" returns "v" and leaves
    ''' ";rest". Without bCut, the returned text starts at the beginning of ustr, not after sStr. A
    ''' missing marker returns "", and with bCut a missing end marker leaves ustr already cut.
    ''' </summary>
    Public Function getStrIn(ByRef ustr As String, ByVal sStr As String, ByVal eStr As String, Optional ByVal bCut As Boolean = False) As String
        Dim sInt, eInt As Integer
        sInt = InStr(ustr, sStr)
        If sInt > 0 Then
            sInt = sInt + Len(sStr)
        Else
            Return ""
        End If
        If bCut Then
            ustr = Right(ustr, Len(ustr) - sInt + 1)
        End If
        eInt = InStr(ustr, eStr)
        If eInt > 0 Then
            eInt = eInt - 1
        Else
            Return ""
        End If
        Dim rStr As String = Left(ustr, eInt)
        If bCut Then
            ustr = Right(ustr, Len(ustr) - (eInt + Len(eStr)))
        End If
        Return rStr
    End Function
    ''' <summary>
    ''' Drops everything up to and including the first fStr and returns True, e.g. "ab:cd" with ":"
    ''' leaves "cd". When fStr is absent, uStr is unchanged and the result is False.
    ''' </summary>
    Public Function getStrCut(ByRef uStr As String, ByVal fStr As String) As Boolean
        Dim fInt As Integer
        fInt = InStr(uStr, fStr)
        If fInt > 0 Then
            uStr = Mid(uStr, fInt + Len(fStr))
            Return True
        End If
        Return False
    End Function
    Public Function isNumericalFormula(ByRef sStr As String)
        Dim FormulaChr() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "-", "+", "/", "*", "!", "%", "^", "(", ")", "=", ".", " "}
        Dim tmpStr As String
        Dim CharFlag As Boolean = False
        For i As Integer = 1 To CInt(Len(sStr))
            tmpStr = Mid(sStr, i, 1)
            CharFlag = False
            For j As Integer = 0 To FormulaChr.Length - 1
                If tmpStr = FormulaChr(j) Then
                    CharFlag = True
                    Exit For
                End If
            Next

            If CharFlag = False Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Saves the bitmap as GIF into memory and writes each byte in hex without zero padding, joined
    ''' by commas, so byte 10 becomes "A". Text2Bitmap reverses this, and any failure returns "".
    ''' </summary>
    Public Function Bitmap2Text(ByVal sImage As Bitmap) As String
        Dim MemoryStream As System.IO.MemoryStream = New System.IO.MemoryStream
        Dim B() As Byte = {}
        Dim rString As String = ""
        Dim Hs As String
        Dim S As String
        Try
            sImage.Save(MemoryStream, System.Drawing.Imaging.ImageFormat.Gif)
            B = MemoryStream.ToArray
            For i As Long = 0 To B.Length - 1
                S = CStr(B(i))
                Hs = Hex(S)
                If rString <> "" Then rString = rString & ","
                rString = rString & Hs
            Next
            Return rString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Parses the comma-separated hex from Bitmap2Text back into bytes and loads an image from
    ''' them. A value above FF, a bad digit or an empty element throws, and the result is Nothing.
    ''' The MemoryStream stays open, which Bitmap.FromStream needs for as long as the image exists.
    ''' </summary>
    Public Function Text2Bitmap(ByVal sText As String) As Bitmap
        Dim MemoryStream As System.IO.MemoryStream = New System.IO.MemoryStream
        Dim B() As String = {}
        Try
            B = Split(sText, ",")
            Dim outbyte(B.Length - 1) As Byte
            For i As Long = 0 To B.Length - 1
                outbyte(i) = CByte(Int("&H" & B(i)))
            Next
            MemoryStream.Write(outbyte, 0, outbyte.Length)
            MemoryStream.Position = 0
            Return Bitmap.FromStream(MemoryStream)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Tests a key event against a configured shortcut. The key name maps to a Keys value, and Alt,
    ''' Ctrl, Shift and the key code must each equal the event's values. An empty key name never
    ''' matches.
    ''' </summary>
    Public Function getKeyMach(ByVal ConfigKey As modConfig.ShortcutKeyType, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim mKeys As Keys
        Dim rFlag As Boolean = True
        If ConfigKey.Key <> "" Then
            Select Case ConfigKey.Key
                Case "F1"
                    mKeys = Keys.F1
                Case "F2"
                    mKeys = Keys.F2
                Case "F3"
                    mKeys = Keys.F3
                Case "F4"
                    mKeys = Keys.F4
                Case "F5"
                    mKeys = Keys.F5
                Case "F6"
                    mKeys = Keys.F6
                Case "F7"
                    mKeys = Keys.F7
                Case "F8"
                    mKeys = Keys.F8
                Case "F9"
                    mKeys = Keys.F9
                Case "F10"
                    mKeys = Keys.F10
                Case "F11"
                    mKeys = Keys.F11
                Case "F12"
                    mKeys = Keys.F12
                Case "Enter"
                    mKeys = Keys.Return
                Case "Backspace"
                    mKeys = Keys.Back
                Case "Delete"
                    mKeys = Keys.Delete
                Case "Up"
                    mKeys = Keys.Up
                Case "Down"
                    mKeys = Keys.Down
                Case "Left"
                    mKeys = Keys.Left
                Case "Right"
                    mKeys = Keys.Right
                Case "PageUp"
                    mKeys = Keys.Prior
                Case "PageDown"
                    mKeys = Keys.Next
                Case "Home"
                    mKeys = Keys.Home
                Case "End"
                    mKeys = Keys.End
                Case "Tab"
                    mKeys = Keys.Tab
                Case Else
                    ' Other names use the code of their first character, which equals the Keys
                    ' value for uppercase letters and digits, e.g. "A" is 65. Lowercase "a" gives
                    ' 97, the NumPad1 value.
                    mKeys = Asc(ConfigKey.Key)
            End Select
            If ConfigKey.Alt <> e.Alt Then rFlag = False
            If ConfigKey.Ctrl <> e.Control Then rFlag = False
            If ConfigKey.Shift <> e.Shift Then rFlag = False
            If mKeys <> e.KeyCode Then rFlag = False
            Return rFlag
        End If
        Return False
    End Function
    ''' <summary>
    ''' Joins colours as AARRGGBB strings separated by ":", and an empty array gives "".
    ''' </summary>
    Public Function getAutoColorString(ByVal acSet() As Color) As String
        Dim rstr As String = ""
        For i As Integer = 0 To acSet.Length - 1
            If rstr <> "" Then rstr = rstr & ":"
            rstr = rstr & setColor(acSet(i))
        Next
        Return rstr
    End Function
    ''' <summary>
    ''' Splits a ":"-joined string back into colours through getColor, growing the array by one
    ''' element per entry. An empty string gives an empty array.
    ''' </summary>
    Public Function getAutoColorSet(ByVal acString As String) As Color()
        Dim rSet(-1) As Color
        Dim sSet() As String
        If acString <> "" Then
            sSet = Split(acString, ":")
            For i As Integer = 0 To sSet.Length - 1
                ReDim Preserve rSet(i)
                rSet(i) = getColor(sSet(i))
            Next
        End If
        Return rSet
    End Function
    ''' <summary>
    ''' Returns the first line, split at line feeds, that is not blank after trimming, and returns
    ''' it trimmed. All-blank input returns "".
    ''' </summary>
    Public Function getTopText(ByVal sStr As String) As String
        sStr = Trim(sStr)
        Dim rString As String = ""
        If sStr = "" Then Return ""
        Dim sString() As String
        Try
            sString = Split(sStr, vbLf)
            For i As Integer = 0 To sString.Length - 1
                If Trim(sString(i)) <> "" Then
                    rString = Trim(sString(i))
                    Exit For
                End If
            Next
            Return rString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Waits mSecond milliseconds by polling TickCount while pumping window messages. The UI keeps
    ''' responding, but the thread stays busy for the whole wait, and events handled during DoEvents
    ''' can re-enter the calling code.
    ''' </summary>
    Public Sub Delay(ByVal mSecond As Integer)
        Dim mCount As Integer = System.Environment.TickCount
        While True
            If System.Environment.TickCount - mCount >= mSecond Then Exit While
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' Runs only when the FlushMemory configuration flag is set. Assigning MaxWorkingSet its
    ''' current value passes the limits to the operating system again, and any exception is ignored.
    ''' </summary>
    Public Sub FlushMemory()
        If DalnenixConfig.FlushMemory Then
            Try
                ' Mono has no working-set limits to set and throws here.
                Dim p As Process = Process.GetCurrentProcess()
                p.MaxWorkingSet = p.MaxWorkingSet
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" _
            (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpstrCommand As String, _
            <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpstrReturnString As String, _
            ByVal uReturnLength As Integer, _
            ByVal hwndback As Integer) As Integer
#Region "윈도우 효과"
    ''' <summary>
    ''' Animates showing or hiding a window over dwTime milliseconds; winHide and winBlend are flag
    ''' values combined with Or in dwFlags.
    ''' </summary>
    Public Declare Function AnimateWindow Lib "user32" (ByVal hwnd As Integer, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Boolean
    Public Const winHide As Integer = &H10000
    Public Const winBlend As Integer = &H80000
#End Region
End Module
