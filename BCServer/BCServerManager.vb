' Runs a TCP accept service and a separate UDP receive service on the same port number, each on
' its own background thread, and reports activity through events. StartManager binds a listener
' and starts ServiceLoop, which polls with Socket.Select and wraps each accepted connection in a
' BCServer whose events are routed back through this class. UDPStartManager opens a UdpClient
' whose loop raises OnReceiveData for each non-empty datagram. The stop methods clear the running
' flags: the TCP loop notices within about a second and tears down all connections, while the UDP
' stop also closes the client to end a waiting Receive.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO

Public Class BCServerManager
    ''' <summary>
    ''' Port used by the parameterless constructor, for both the TCP listener and the UDP client.
    ''' </summary>
    Public Const DEFAULT_LISTEN_PORT = 8080
    ''' <summary>
    ''' Only the initial capacity of m_ServerList; the ArrayList grows, so this does not cap the
    ''' number of connections.
    ''' </summary>
    Public Const DEFAULT_SERVER_NUM = 100

    Public Event AddMessage(ByVal sender As Object, ByVal Message As String)
    Public Event AddUser(ByVal sender As Object, ByVal UserHost As Host)
    Public Event RemoveUser(ByVal sender As Object, ByVal UserHost As Host)
    Public Event OnError(ByVal sender As Object, ByVal Message As String)
    Public Event OnServiceStart(ByVal sender As Object)
    Public Event OnServiceStop(ByVal sender As Object)
    Public Event OnReceiveData(ByVal sender As Object, ByVal SendIP As String, ByVal Data As Byte(), ByVal Size As Integer)

    Public Event OnUDPError(ByVal sender As Object, ByVal Message As String)
    Public Event OnUDPServiceStart(ByVal sender As Object)
    Public Event OnUDPServiceStop(ByVal sender As Object)

    ''' <summary>
    ''' StopManager writes this on the caller's thread and ServiceLoop reads it on the worker
    ''' thread; it is the only signal that ends the TCP loop.
    ''' </summary>
    Private m_OnService As Boolean = False
    Private m_OnUDPService As Boolean = False
    Private m_ListenPort As Integer
    Private m_Listen As Socket
    Private m_UDPListen As UdpClient
    ''' <summary>
    ''' Holds each live BCServer: added after accept, removed by BCServer_OnClose, or cleared when
    ''' ServiceLoop ends.
    ''' </summary>
    Private m_ServerList As New ArrayList(DEFAULT_SERVER_NUM)
    Private m_AsyncResult As IAsyncResult

    Private m_UDPGroupEP As IPEndPoint
 
    Private m_ServiceThread As Threading.Thread
    Private m_UDPServiceThread As Threading.Thread

    '서비스 소켓 5Loop
    Private m_ListRead As New ArrayList
    ''' <summary>
    ''' These lists are refilled with the listener on every pass because Socket.Select removes the
    ''' sockets that are not ready and leaves only the ready ones.
    ''' </summary>
    Private m_ListWrite As New ArrayList
    Private m_ListError As New ArrayList

    Public Sub New()
        m_ListenPort = DEFAULT_LISTEN_PORT
    End Sub

    Public Sub New(ByVal ListenPort As Integer)
        m_ListenPort = ListenPort
    End Sub

    Public ReadOnly Property OnService()
        Get
            Return m_OnService
        End Get
    End Property

    Public Function StartManager() As Boolean
        If m_OnService = True Then
            RaiseEvent OnError(Me, "StartManager() 에러; 서비스가 이미 시작되었습니다.")
            Return False
        End If
        ' The flag is set before the thread starts so ServiceLoop's While condition holds on
        ' entry; the Catch resets it on failure.
        m_OnService = True

        Try
            m_Listen = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            m_Listen.Bind(New IPEndPoint(IPAddress.Any, m_ListenPort))
            ' Up to 10 pending connections may queue before Accept takes them.
            m_Listen.Listen(10)

            m_ServiceThread = New Threading.Thread(New Threading.ThreadStart(AddressOf ServiceLoop))
            ' A background thread does not keep the process alive on exit.
            m_ServiceThread.IsBackground = True
            m_ServiceThread.Start()

            Return True
        Catch Ex As Exception
            ' The port is taken, for one: the socket is released and a later start may try again.
            RaiseEvent OnError(Me, "StartManager; " & Ex.Message)
            If m_Listen IsNot Nothing Then m_Listen.Close()
            m_OnService = False
            Return False
        End Try
    End Function

    Public Function UDPStartManager() As Boolean
        If m_OnUDPService = True Then
            RaiseEvent OnError(Me, "StartManager() 에러; 서비스가 이미 시작되었습니다.")
            Return False
        End If
        m_OnUDPService = True

        Try
            ' TCP and UDP ports are separate namespaces, so this can bind the same number as the
            ' TCP listener.
            m_UDPListen = New UdpClient(m_ListenPort)
            m_UDPGroupEP = New IPEndPoint(IPAddress.Any, m_ListenPort)

            m_UDPServiceThread = New Threading.Thread(New Threading.ThreadStart(AddressOf UDPServiceLoop))
            m_UDPServiceThread.IsBackground = True
            m_UDPServiceThread.Start()

            Return True
        Catch Ex As Exception
            RaiseEvent OnUDPError(Me, "UDPStartManager; " & Ex.Message)
            m_OnUDPService = False
            Return False
        End Try

    End Function

    Private Sub ServiceLoop()
        RaiseEvent OnServiceStart(Me)

        While m_OnService
            m_ListRead.Add(m_Listen)
            m_ListWrite.Add(m_Listen)
            m_ListError.Add(m_Listen)

            Dim LoopWait As Boolean = True
       
            Try
                ' The timeout is in microseconds, so 1000000 waits at most one second; this bounds
                ' how long a cleared m_OnService takes to be noticed.
                Socket.Select(m_ListRead, m_ListWrite, m_ListError, 1000000)
            Catch Ex As Exception
                RaiseEvent OnError(Me, "Select; " & Ex.ToString)
                m_OnService = False
                Exit While
            End Try
 
            ' A readable listening socket means a connection is pending, so Accept returns without
            ' blocking.
            If m_ListRead.Count > 0 Then
                RaiseEvent OnError(Me, "Read:" & m_ListRead.Count.ToString)
                Dim ClientSocket As Socket = m_Listen.Accept
                Dim Server As New BCServer
                AddHandler Server.OnClose, AddressOf BCServer_OnClose
                AddHandler Server.OnError, AddressOf BCServer_OnError
                AddHandler Server.ReceiveMessage, AddressOf BCServer_ReceiveMessage

                ' The server is started before it joins m_ServerList and before AddUser is raised.
                Server.StartServer(ClientSocket)
                m_ServerList.Add(Server)
                RaiseEvent AddUser(Me, Server.RemoteHost)
                ' Clearing is needed because the next pass adds the listener again; a leftover
                ' entry would appear twice.
                m_ListRead.Clear()

                LoopWait = False
            End If

            If m_ListWrite.Count > 0 Then
                RaiseEvent OnError(Me, "Write:" & m_ListWrite.Count.ToString)
                m_ListWrite.Clear()
                LoopWait = False
            End If

            If m_ListError.Count > 0 Then
                RaiseEvent OnError(Me, "Error:" & m_ListError.Count.ToString)
                m_ListError.Clear()
                LoopWait = False
            End If
        End While

        '서비스 스톱
        For Each UserBCServer As BCServer In m_ServerList
            ' RemoveBCServer does not change m_ServerList, so iterating it here is allowed; the
            ' list is emptied afterwards.
            RemoveBCServer(UserBCServer)
        Next
        m_Listen.Close()
        m_ServerList.Clear()

        RaiseEvent OnServiceStop(Me)
    End Sub

    Private Sub UDPServiceLoop()
        RaiseEvent OnUDPServiceStart(Me)

        While m_OnUDPService
            Dim LoopWait As Boolean = True
            ' Receive blocks until a datagram arrives and overwrites m_UDPGroupEP with the
            ' sender's endpoint. UDPStopManager closes the client, which ends a waiting Receive.
            Dim ByteData As Byte()
            Try
                ByteData = m_UDPListen.Receive(m_UDPGroupEP)
            Catch Ex As Exception
                ' Any failure, including the one caused by UDPStopManager closing the client, ends
                ' the loop without raising an event.
                Exit While
            End Try
            If ByteData.Length > 0 Then
                ' The sender address is passed as the literal "UDP", not taken from m_UDPGroupEP.
                RaiseEvent OnReceiveData(Me, "UDP", ByteData, ByteData.Length)
            End If
        End While
    End Sub

    Public Function StopManager() As Boolean
        Try
            ' When already stopped, it still reports an error, closes the listener, empties the
            ' list and returns False.
            If Not m_OnService Then
                RaiseEvent OnError(Me, "StopManager() 에러; 서비스가 이미 중지되어 있습니다.")
                m_Listen.Close()
                m_ServerList.Clear()
                Return False
            End If
            ' Only the flag is cleared; ServiceLoop does the teardown and raises OnServiceStop
            ' itself, so this returns before connections are closed.
            m_OnService = False
        Catch Ex As Exception
            m_OnService = False
            Return False
        End Try
        Return True
    End Function

    Public Function UDPStopManager() As Boolean
        Try
            If Not m_OnUDPService Then
                RaiseEvent OnUDPError(Me, "StopManager() 에러; 서비스가 이미 중지되어 있습니다.")
                m_UDPListen.Close()
                Return False
            End If
            m_OnUDPService = False
            ' Closing unblocks Receive in UDPServiceLoop, since the flag alone is checked only
            ' between datagrams.
            m_UDPListen.Close()
        Catch Ex As Exception
            m_OnUDPService = False
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Raised by a BCServer when its connection ends: it is stopped, its handlers detached, then
    ''' dropped from the list.
    ''' </summary>
    Private Sub BCServer_OnClose(ByVal sender As Object)
        Dim UserBCServer As BCServer = CType(sender, BCServer)
        RemoveBCServer(UserBCServer)
        m_ServerList.Remove(UserBCServer)
    End Sub

    Private Sub BCServer_OnError(ByVal sender As Object, ByVal Message As String)
        Dim UserBCServer As BCServer = CType(sender, BCServer)
        RaiseEvent OnError(Me, UserBCServer.ToString & " " & Message)
    End Sub

    Private Sub BCServer_ReceiveMessage(ByVal sender As Object, ByVal Message As Byte(), ByVal Size As Integer)
        Dim UserBCServer As BCServer = CType(sender, BCServer)
        Dim MessageStr As String = System.Text.Encoding.GetEncoding(949).GetString(Message, 0, Size)
        ' The sender passed on is the BCServer, not the manager, and the IP comes from its
        ' RemoteHost.
        RaiseEvent OnReceiveData(sender, UserBCServer.RemoteHost.m_IPAddress, Message, Size)
    End Sub

    ''' <summary>
    ''' Shared teardown for a closed connection and for loop shutdown: stop, announce RemoveUser,
    ''' then detach handlers so the server no longer calls back into this manager.
    ''' </summary>
    Private Sub RemoveBCServer(ByVal UserBCServer As BCServer)
        UserBCServer.StopServer()
        RaiseEvent RemoveUser(Me, UserBCServer.RemoteHost)

        RemoveHandler UserBCServer.OnClose, AddressOf BCServer_OnClose
        RemoveHandler UserBCServer.OnError, AddressOf BCServer_OnError
        RemoveHandler UserBCServer.ReceiveMessage, AddressOf BCServer_ReceiveMessage
    End Sub
End Class
