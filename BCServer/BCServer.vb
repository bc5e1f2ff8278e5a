Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' One accepted connection of BCServerManager: reads it on its own thread and hands each received
''' chunk on through ReceiveMessage; OnClose when the far end closes, never after StopServer.
''' </summary>
Public Class BCServer
    ''' <summary>
    ''' Each Receive call reads at most this many bytes, so a longer message can arrive split over
    ''' several ReceiveMessage events.
    ''' </summary>
    Public Const RECEIVE_BUFFER_SIZE = 8192

    Public Event OnClose(ByVal sender As Object)
    Public Event OnError(ByVal sender As Object, ByVal Message As String)
    ''' <summary>
    ''' The same buffer is passed on every event and the next Receive overwrites it, so only the
    ''' first Size bytes are valid and a handler must copy whatever it keeps.
    ''' </summary>
    Public Event ReceiveMessage(ByVal sender As Object, ByVal Message As Byte(), ByVal Size As Integer)

    Private m_Socket As Socket
    Private m_RemoteHost As Host
    ''' <summary>
    ''' StopServer sets this before closing the socket, so the exception Receive then throws is not
    ''' reported through OnError and OnClose is not raised.
    ''' </summary>
    Private m_Stopped As Boolean = False
    Private m_ReceiveThread As Threading.Thread

    Public ReadOnly Property RemoteHost() As Host
        Get
            Return m_RemoteHost
        End Get
    End Property

    Public Sub StartServer(ByVal ClientSocket As Socket)
        m_Socket = ClientSocket
        m_RemoteHost = New Host(CType(ClientSocket.RemoteEndPoint, IPEndPoint))
        m_ReceiveThread = New Threading.Thread(AddressOf ReceiveLoop)
        ' A background thread does not keep the process alive after the program's foreground
        ' threads end.
        m_ReceiveThread.IsBackground = True
        m_ReceiveThread.Start()
    End Sub

    Public Sub StopServer()
        m_Stopped = True
        Try
            m_Socket.Shutdown(SocketShutdown.Both)
        Catch
        End Try
        m_Socket.Close()
    End Sub

    Private Sub ReceiveLoop()
        Dim Buffer(RECEIVE_BUFFER_SIZE - 1) As Byte
        Dim Size As Integer
        Do
            Try
                ' Receive blocks until data arrives; a return of 0 means the far end closed the
                ' connection.
                Size = m_Socket.Receive(Buffer, 0, Buffer.Length, SocketFlags.None)
            Catch Ex As Exception
                If Not m_Stopped Then RaiseEvent OnError(Me, "Receive; " & Ex.Message)
                ' A failed receive ends the loop the same way as a close, so OnClose follows the
                ' OnError unless the server was stopped.
                Size = 0
            End Try
            If Size <= 0 Then Exit Do
            RaiseEvent ReceiveMessage(Me, Buffer, Size)
        Loop
        ' All three events are raised on the receive thread, not the UI thread, so handlers that
        ' touch controls must marshal the call themselves.
        If Not m_Stopped Then RaiseEvent OnClose(Me)
    End Sub

    Public Overrides Function ToString() As String
        Return m_RemoteHost.m_IPAddress & ":" & m_RemoteHost.m_Port
    End Function
End Class
