Imports System.Net
Imports System.Net.Sockets
Imports BCServer

<TestFixture>
Public Class BCServerTests
    ''' <summary>
    ''' Asks the system for an unused loopback port by binding to port 0, reads the port it picked
    ''' and frees it again, so that BCServerManager can bind that port itself.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
        Return Port
    End Function

    ''' <summary>
    ''' Polls every 20 ms for up to ten seconds and then returns the condition's last value, so a
    ''' failed wait ends in a failed assertion rather than a hang.
    ''' </summary>
    Private Shared Function WaitFor(Condition As Func(Of Boolean)) As Boolean
        Dim Till As Date = Now.AddSeconds(10)
        While Not Condition() AndAlso Now < Till
            Threading.Thread.Sleep(20)
        End While
        Return Condition()
    End Function

    <Test>
    Public Sub MessageArrivesWholeWithSenderIPAndCloseRemovesUser()
        Dim Port As Integer = FreePort()
        Dim Manager As New BCServerManager(Port)
        Dim Received As New IO.MemoryStream, SenderIP As String = Nothing
        Dim Removed As Host = Nothing
        ' The event can be raised on the listener's threads while the test thread reads
        ' Received.Length, so each write is locked; appending Size bytes per call rebuilds a
        ' message that arrived over several reads.
        AddHandler Manager.OnReceiveData, Sub(s, IP, Data, Size)
                                              SyncLock Received
                                                  Received.Write(Data, 0, Size)
                                              End SyncLock
                                              SenderIP = IP
                                          End Sub
        AddHandler Manager.RemoveUser, Sub(s, UserHost) Removed = UserHost
        Assert.IsTrue(Manager.StartManager())
        Try
            ' Message(20000) holds 20001 bytes, and i Mod 251 repeats every 251 bytes, which lines
            ' up with no power-of-two read size, so a chunk that is lost, doubled or out of order
            ' changes the compared bytes.
            Dim Message(20000) As Byte
            For i = 0 To Message.Length - 1
                Message(i) = CByte(i Mod 251)
            Next
            Using Client As New TcpClient
                Client.Connect(IPAddress.Loopback, Port)
                Client.GetStream.Write(Message, 0, Message.Length)
                ' The wait sits inside the Using so the client closes only after every byte has
                ' arrived, and that close is what should raise RemoveUser.
                Assert.IsTrue(WaitFor(Function() Received.Length = Message.Length))
            End Using
            CollectionAssert.AreEqual(Message, Received.ToArray)
            Assert.AreEqual("127.0.0.1", SenderIP)
            Assert.IsTrue(WaitFor(Function() Removed IsNot Nothing))
            Assert.AreEqual("127.0.0.1", Removed.m_IPAddress)
        Finally
            ' In Finally so the port is freed even when an assertion fails.
            Manager.StopManager()
        End Try
    End Sub

    ' A start on a port another program holds fails and says why, and a start once the port is free listens, over TCP
    ' and UDP; a stopped UDP service takes no more datagrams and starts again.
    <Test>
    Public Sub StartAfterAFailedStartOrAStopListensAgain()
        Dim Port As Integer = FreePort()
        Dim Manager As New BCServerManager(Port)
        Dim Errors As New List(Of String)
        AddHandler Manager.OnError, Sub(s, Message) Errors.Add(Message)
        ' Another listener on the same port makes StartManager return False and report through
        ' OnError; the same manager is then started again to show a failed start leaves nothing
        ' that blocks a retry.
        Dim Other As New TcpListener(IPAddress.Any, Port)
        Other.Start()
        Assert.IsFalse(Manager.StartManager())
        Assert.IsNotEmpty(Errors)
        Other.Stop()
        Assert.IsTrue(Manager.StartManager())
        Manager.StopManager()

        ' The counters are added only now, so the TCP part above cannot raise them.
        Dim Datagrams As Integer = 0
        AddHandler Manager.OnReceiveData, Sub(s, IP, Data, Size) Datagrams += 1
        AddHandler Manager.OnUDPError, Sub(s, Message) Errors.Add(Message)
        Errors.Clear()
        Dim Taken As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        ' Mono marks each socket reusable, which lets a second UDP socket share the port: this one is not.
        Taken.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, False)
        Taken.Bind(New IPEndPoint(IPAddress.Any, Port))
        Assert.IsFalse(Manager.UDPStartManager())
        Assert.IsNotEmpty(Errors)
        Taken.Close()
        Assert.IsTrue(Manager.UDPStartManager())
        ' After the stop, the datagram sent below must not reach OnReceiveData; the 300 ms sleep
        ' gives it time to arrive if the socket were still open.
        Assert.IsTrue(Manager.UDPStopManager())
        Using Client As New UdpClient
            Client.Send({1}, 1, "127.0.0.1", Port)
        End Using
        Threading.Thread.Sleep(300)
        Assert.AreEqual(0, Datagrams)
        Assert.IsTrue(Manager.UDPStartManager())
        Manager.UDPStopManager()
    End Sub
End Class
