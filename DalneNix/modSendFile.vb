Option Strict Off
Option Explicit On

Imports BCServer

''' <summary>
''' Reassembles framed file-transfer messages that arrive from the BCServer connection manager, then
''' queues each finished frame as a record. Incoming chunks collect in ReceiveFileData until the
''' last ten bytes decode to the end marker. The marker is then cut off, and getSeekByte peels
''' fixed-width fields off the front of the frame. Each getSeekByte call returns one field and also
''' shortens the array it is given, so the fields must be read in order: command, file name, seek,
''' total size. The bytes that remain are the payload.
''' </summary>
Module modSendFile

    Public Structure ReceiveInfoType
        Dim FileName As String
        Dim Command As String
        Dim Seek As Long
        Dim TotelSize As Long
        Dim SendSize As Long
        Dim Data() As Byte
    End Structure

    Public Structure SendFileType
        Dim FileName As String
        Dim FullName As String
        Dim UserName As String
        Dim UserIP As String
        Dim Size As Long
        Dim Seek As Long
        Dim State As String
        Dim StartTime As System.DateTime
        Dim _Control As ucrFileSendItem
    End Structure

    Public SendFileList(-1) As SendFileType

    Public WithEvents ServerFile As BCServerManager
    Dim _FileName As String
    ''' <summary>
    ''' ThreadStatic gives each thread its own FileReceive, so concurrent receive callbacks cannot
    ''' overwrite one another's record before it is queued.
    ''' </summary>
    <ThreadStatic> Public FileReceive As ReceiveInfoType
    ''' <summary>
    ''' Adding the structure boxes a copy, so later changes to FileReceive leave queued entries as
    ''' they were.
    ''' </summary>
    Public FileReceiveBuffer As ArrayList = ArrayList.Synchronized(New ArrayList)

    Public Sub ServerFile_ReceiveData(ByVal sender As Object, ByVal SendIP As String, ByVal Data() As Byte, ByVal Size As Integer) Handles ServerFile.OnReceiveData
        Dim n As Long
        Dim i As Integer
        Dim uEncode As New System.Text.UTF8Encoding
        Dim SendBuffer() As Byte

        ' One connection carries one frame: what a closed connection left without its end mark goes with its thread.
        If ReceiveFileData Is Nothing Then ReDim ReceiveFileData(-1)
        n = ReceiveFileData.Length
        ReDim Preserve ReceiveFileData(n + Size - 1)
        For i = 0 To Size - 1
            ReceiveFileData(i + n) = Data(i)
        Next

        If ReceiveFileData.Length < 10 Then Exit Sub

        ' Copies the trailing ten bytes so the end marker can be tested without removing them from
        ' ReceiveFileData.
        ReDim SendBuffer(9)
        i = -1
        For n = 10 To 1 Step -1
            i = i + 1
            SendBuffer(i) = ReceiveFileData(ReceiveFileData.Length - n)
        Next

        If getSeekByte(SendBuffer, 10) = "[#E.N.D!#]" Then
            ' An upper bound of Length-11 keeps Length-10 bytes, dropping exactly the marker: a
            ' 150-byte frame becomes 140 bytes.
            ReDim Preserve ReceiveFileData(ReceiveFileData.Length - 11)
            With FileReceive
                .Command = getSeekByte(ReceiveFileData, 10)
                .FileName = getSeekByte(ReceiveFileData, 100)
                ' Seek and size travel as hexadecimal text, so a field reading 1F yields 31.
                .Seek = CInt("&H" & getSeekByte(ReceiveFileData, 10))
                .TotelSize = CInt("&H" & getSeekByte(ReceiveFileData, 10))
                .Data = ReceiveFileData
            End With

            FileReceiveBuffer.Add(FileReceive)
            '---- Receive Complete

            ReDim ReceiveFileData(-1)
        End If

    End Sub

    Public Function setByteAdd(ByVal s1() As Byte, ByVal s2() As Byte) As Byte()
        Dim s1Len As Long
        Dim s2Len As Long
        Dim i As Long

        s1Len = s1.Length - 1
        s2Len = s2.Length - 1
        ' ReDim Preserve gives the local s1 a new array, so the caller's first array is unchanged;
        ' lengths 3 and 2 give a 5-byte result.
        ReDim Preserve s1(s1Len + s2Len + 1)
        For i = (s1Len + 1) To (s1Len + s2Len + 1)
            s1(i) = s2(i - s1Len - 1)
        Next

        setByteAdd = s1
    End Function

    Public Function setClearByte(ByVal ssByte() As Byte) As Byte()
        Dim i As Long
        Dim ssLen As Long

        ssLen = ssByte.Length - 1

        ' Finds the last non-zero byte so that zero padding is cut off: [65,66,0,0] keeps two
        ' bytes. An all-zero array keeps its full length.
        For i = ssByte.Length - 1 To 0 Step -1
            If ssByte(i) <> 0 Then
                ssLen = i
                Exit For
            End If
        Next

        ReDim Preserve ssByte(ssLen)
        setClearByte = ssByte
    End Function

    Public Function getSeekByte(ByRef ssByte() As Byte, ByVal sLen As Long) As String
        Dim uEncode As System.Text.UTF8Encoding
        Dim i As Long
        Dim buffer() As Byte
        Dim string1() As Byte

        string1 = ssByte
        ' ReDim Preserve gives string1 a new array holding only the first sLen bytes, leaving
        ' ssByte itself untouched.
        ReDim Preserve string1(sLen - 1)

        buffer = ssByte
        ' Because ssByte is ByRef, the caller's array is replaced by what follows the field; if it
        ' held exactly sLen bytes, it becomes empty.
        ReDim ssByte(ssByte.Length - 1 - sLen)
        For i = sLen To buffer.Length - 1
            ssByte(i - sLen) = buffer(i)
        Next

        uEncode = New System.Text.UTF8Encoding
        string1 = setClearByte(string1)
        getSeekByte = Trim(uEncode.GetString(string1, 0, string1.Length))

    End Function
End Module
