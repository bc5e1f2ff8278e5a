''' <summary>
''' The far end of one accepted connection, as BCServerManager reports it in AddUser/RemoveUser.
''' </summary>
Public Class Host
    Public m_IPAddress As String
    Public m_Port As Integer

    Public Sub New(ByVal EndPoint As System.Net.IPEndPoint)
        m_IPAddress = EndPoint.Address.ToString
        m_Port = EndPoint.Port
    End Sub
End Class
