Imports System.Net
Imports System.Net.Sockets
Imports BCServer

<TestFixture>
Public Class BCServerTests
    Private Shared Function FreePort() As Integer
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
        Return Port
    End Function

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
        AddHandler Manager.OnReceiveData, Sub(s, IP, Data, Size)
                                              SyncLock Received
                                                  Received.Write(Data, 0, Size)
                                              End SyncLock
                                              SenderIP = IP
                                          End Sub
        AddHandler Manager.RemoveUser, Sub(s, UserHost) Removed = UserHost
        Assert.IsTrue(Manager.StartManager())
        Try
            Dim Message(20000) As Byte
            For i = 0 To Message.Length - 1
                Message(i) = CByte(i Mod 251)
            Next
            Using Client As New TcpClient
                Client.Connect(IPAddress.Loopback, Port)
                Client.GetStream.Write(Message, 0, Message.Length)
                Assert.IsTrue(WaitFor(Function() Received.Length = Message.Length))
            End Using
            CollectionAssert.AreEqual(Message, Received.ToArray)
            Assert.AreEqual("127.0.0.1", SenderIP)
            Assert.IsTrue(WaitFor(Function() Removed IsNot Nothing))
            Assert.AreEqual("127.0.0.1", Removed.m_IPAddress)
        Finally
            Manager.StopManager()
        End Try
    End Sub
End Class
