''' <summary>
''' Lenient converters and XML lookups for settings text. Every function catches its own errors and
''' falls back to a default instead of throwing. The lookups compare names without regard to case
''' and return the first match.
''' </summary>
Module modFunction
    Public Function getInteger(ByVal st As String) As Integer
        Try
            ' In Visual Basic a Nothing string equals "", so both give 0.
            If st = Nothing Then Return 0
            If st = "" Then Return 0

            ' "true" and "false" in any case become "1" and "0" before CInt; text CInt cannot
            ' convert falls to the Catch and gives 0.
            If LCase(st) = "true" Then st = 1
            If LCase(st) = "false" Then st = 0
            Return CInt(st)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function getBoolean(ByVal st As String) As Boolean
        Try
            st = Trim(st)
            ' Only "true" or "1" gives True, after trimming; everything else, Nothing included,
            ' gives False.
            If LCase(st) = "true" Or st = "1" Then Return True
            If LCase(st) = "false" Or st = "0" Then Return False
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function FindNodeInnerText(ByVal sNode As XmlNodeList, ByVal sStr As String, Optional ByVal tmpString As String = "") As String
        Try

            For i As Integer = 0 To sNode.Count - 1
                If LCase(sNode.Item(i).Name) = LCase(sStr) Then Return sNode.Item(i).InnerText
            Next
        Catch ex As Exception
            ' A failed lookup, for example on a Nothing list, returns the same fallback as one
            ' that finds no match.
            If tmpString <> "" Then Return tmpString

            Return ""
        End Try
        ' Reached when no node matches: the caller's default is returned, or "" when none was
        ' given.
        If tmpString <> "" Then Return tmpString
        Return ""
    End Function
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
End Module
