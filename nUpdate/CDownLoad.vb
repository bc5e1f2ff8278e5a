' Downloads a URL to a local file in 1 KB reads and reports progress through controls supplied by
' the caller. DownLoad writes each chunk, updates a percentage bar and a label, and shows a
' transfer rate every five chunks. Application.DoEvents lets the form handle events between reads.
' Outside code can end the transfer early by setting g_IsStopDownload.
Imports System.IO
Imports System.Net
Imports System.Diagnostics

Public Class CDownLoad
    Private Const BUFFERSIZE As Integer = 1024
    Private Const OFFSET As Integer = 0
    ''' <summary>
    ''' This flag is checked before each write. Once it is True, the next pass closes the streams,
    ''' and DownLoad still returns True.
    ''' </summary>
    Public g_IsStopDownload As Boolean = False
    Public Function DownLoad(ByVal DownUrl As String, ByVal SavePath As String, ByRef progBar As Object, ByRef progSpeed As Object, ByRef lblTitle As Label, Optional ByVal Opt As String = "") As Boolean
        Dim BytesVal As Long, BytesRead As Integer, BytesTotal As Long
        Dim BytesWeb() As Byte = New Byte(BUFFERSIZE) {}
        Dim st As New Stopwatch()
        Dim dwSpeed As Double = -1
        Dim Perc As Integer
        Dim nItemCount As Integer = 0
        Dim ObjRes As WebResponse = Nothing
        Dim responseStream As Stream = Nothing
        Dim FileStr As System.IO.FileStream = Nothing
        Try
            Dim ObjReq As WebRequest = WebRequest.Create(DownUrl)
            ObjRes = ObjReq.GetResponse()
            BytesTotal = ObjRes.ContentLength
            responseStream = ObjRes.GetResponseStream()
            FileStr = New System.IO.FileStream(SavePath, FileMode.Create)
            Do While True
                st.Start()
                BytesRead = responseStream.Read(BytesWeb, OFFSET, BUFFERSIZE)
                If BytesRead > 0 And Not g_IsStopDownload Then
                    FileStr.Write(BytesWeb, OFFSET, BytesRead)
                    BytesVal += BytesRead
                    ' The ratio is rounded to two decimals and then scaled. For example, 512 of
                    ' 2048 bytes gives .25, so Perc is 25.
                    Perc = CDbl(Format(BytesVal / BytesTotal, "#.00")) * 100
                    ' Opt selects the label text. An empty value shows bytes and percent, "P" in
                    ' either case shows only the percent, and any other value leaves the label
                    ' unchanged.
                    If Opt = "" Then
                        lblTitle.Text = BytesVal.ToString & "/" & BytesTotal.ToString & " " & Perc.ToString & "%"
                    ElseIf UCase(Opt) = "P" Then
                        lblTitle.Text = Perc.ToString & "%"
                    End If
                    progBar.Value = Perc
                    st.Stop()
                    nItemCount += 1
                    If nItemCount >= 5 Then
                        ' The stopwatch runs only from each read to the end of its UI update. Over
                        ' five reads, 5120 bytes divided by 0.5 s of accumulated time gives 10240
                        ' bytes per second.
                        dwSpeed = (BUFFERSIZE * 5) / (st.ElapsedMilliseconds / 1000)
                        st.Reset()
                        nItemCount = 0
                        Try
                            progSpeed.Text = modFile.SizeCapacity(dwSpeed)
                        Catch ex As Exception

                        End Try

                    End If
                    Application.DoEvents()
                Else
                    FileStr.Close()
                    responseStream.Close()
                    ObjRes.Close()
                    System.Threading.Thread.Sleep(50)
                    Exit Do
                End If
            Loop
            Return True
        Catch ex As Exception
            ' On any failure, the exception message replaces the label text, every stream that was
            ' opened is closed, and the function returns False.
            lblTitle.Text = ex.Message
            If FileStr IsNot Nothing Then FileStr.Close()
            If responseStream IsNot Nothing Then responseStream.Close()
            If ObjRes IsNot Nothing Then ObjRes.Close()
            Return False
        End Try
    End Function
End Class
