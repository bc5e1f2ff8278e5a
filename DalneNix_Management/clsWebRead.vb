' Downloads the text at a URL on a background thread and reports it through the GetString event.
' The constructor stores the URL and starts getHTML on a new thread right away, so handlers run on
' that worker thread. On any exception the event still fires, with an empty string in place of the
' body.
Imports System.Net
Imports System.IO
Imports System.Text

Public Class clsWebRead

    Public Event GetString(ByVal sender As Object, ByVal sString As String)
    Dim FindURL As String
    Dim m_ServiceThread As System.Threading.Thread

    Public Sub New(ByVal sURL As String)
        FindURL = sURL

        m_ServiceThread = New System.Threading.Thread(AddressOf getHTML)
        m_ServiceThread.Start()

    End Sub
    
    Sub getHTML()
        Dim read As Integer
        ' Decodes with the system's default code page, not any charset the response declares.
        Dim enc As Encoding = Encoding.Default
        Dim tbuf As Char()
        Dim s As String
        Dim sb As StringBuilder
        Try
            sb = New StringBuilder("")
            Dim req As HttpWebRequest = CType(WebRequest.Create(FindURL), HttpWebRequest)
            req.KeepAlive = False
            Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)

            ' Note: This is for raw HTML content.  If you are
            ' receiving any XML content, please look at the XmlDocument
            ' and XmlElement classes.

            Dim stream As Stream = resp.GetResponseStream()
            Dim sr As StreamReader = New StreamReader(stream, enc)

            tbuf = New Char(1024) {}
            read = sr.Read(tbuf, 0, 1024)
            ' Read returns 0 only at end of stream, so chunks of up to 1024 characters are
            ' appended until then.
            While (read > 0)
                s = New String(tbuf, 0, read)
                sb.Append(s)
                read = sr.Read(tbuf, 0, 1024)
            End While
            stream.Close()
            sr.Close()
            resp.Close()
            End Using

            RaiseEvent GetString(Me, sb.ToString)
        Catch ex As Exception
            RaiseEvent GetString(Me, "")
        End Try
    End Sub


End Class
