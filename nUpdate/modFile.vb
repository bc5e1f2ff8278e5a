''' <summary>
''' Formats byte counts for display and decompresses GZip data. DeCompression wraps the bytes in a
''' GZip stream and hands it to ExtractBytesFromStream, which reads the stream to its end into one
''' array.
''' </summary>
Module modFile
    Public Function SizeCapacity(ByVal size As Integer) As String
        ' Each unit is 1024 times the last, rounded to two places: 1536 gives "1.5KB", 1048576
        ' gives "1MB".
        If size >= 1073741824 Then Return (Math.Round(size / 1073741824, 2)) & "GB"
        If size >= 1048576 Then Return (Math.Round(size / 1048576, 2)) & "MB"
        If size >= 1024 Then Return (Math.Round(size / 1024, 2)) & "KB"
        Return (size) & "Byte"
    End Function
    Public Function DeCompression(ByVal sData() As Byte) As Byte()
        Dim Memory As New System.IO.MemoryStream(sData)
        Dim zip As New System.IO.Compression.GZipStream(Memory, System.IO.Compression.CompressionMode.Decompress)
        ' The compressed length is used only as the read block size.
        Return ExtractBytesFromStream(zip, sData.Length)
    End Function
    Public Function ExtractBytesFromStream(ByVal stream As System.IO.Stream, ByVal dataBlock As Integer) As Byte()
        Dim data As Byte()
        Try
            Dim startPoint As Integer = 0
            Do
                ' Makes room for one more full block after the bytes read so far.
                ReDim Preserve data(startPoint + dataBlock)
                Dim tmp As Integer = stream.Read(data, startPoint, dataBlock)
                If tmp = 0 Then
                    Exit Do
                Else
                    startPoint += tmp
                End If
            Loop
            ' Cuts the array down to the bytes actually read, so an empty stream gives an empty
            ' array; any read error gives Nothing instead.
            ReDim Preserve data(startPoint - 1)
            Return data
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function
End Module
