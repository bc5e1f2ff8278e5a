Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports BCServer
Imports DalneNix

''' <summary>
''' Messages, notes and files between clients, sent to this same machine (127.0.0.1) through the client's own senders and
''' its listeners on 7610 and 7611 (the senders use these fixed ports: each test owns them only while it runs).
''' </summary>
<TestFixture>
Public Class NetworkTests
    ''' <summary>
    ''' Module-wide state that the tests change, saved here and put back in TearDown so that later
    ''' tests see the values from before.
    ''' </summary>
    Private SavedConfig As modConfig.ConfigType
    Private SavedNotes As modNote.NoteType()
    Private SavedShutDown As Boolean
    ''' <summary>
    ''' A new frmStart per test whose process timer is stopped; Process runs one of its ticks by
    ''' hand.
    ''' </summary>
    Private Start As frmStart

    <SetUp>
    Public Sub SetUp()
        SavedConfig = DalnenixConfig
        SavedNotes = NoteList
        SavedShutDown = ProgramShutDown
        ' The listeners' stop raises OnServiceStop, which asks with a message box unless the program is shutting down.
        ProgramShutDown = True
        DalnenixConfig.UserName = "tester"
        DalnenixConfig.AutoUserAdd = False
        DalnenixConfig.SoundEffect = False
        ' 1001 empty slots, so the chat test can take slot 0 as the window that
        ' DalnenixReceiveMessage opens.
        ReDim SendMessageFormList(0 To 1000)
        ' The listeners' threads fill these buffers, so they are emptied to make each test's
        ' counts start at zero.
        ReceiveBuffer.Clear()
        FileReceiveBuffer.Clear()
        ' The received commands are carried out by frmStart's process timer; the tests call it themselves.
        Start = New frmStart
        Start.timProcess.Stop()
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Closes chat windows a test opened before the frmStart that received for them is
        ' disposed.
        For Each Slot In SendMessageFormList
            If Slot._Form IsNot Nothing Then Slot._Form.Close()
        Next
        Start.Dispose()
        DalnenixConfig = SavedConfig
        NoteList = SavedNotes
        ProgramShutDown = SavedShutDown
        ReceiveBuffer.Clear()
        FileReceiveBuffer.Clear()
    End Sub

    Private Sub Process()
        ' timProcess_Tick is not public, so reflection calls it with no sender and empty
        ' arguments; the tick runs on the test thread, so its effects can be checked right after.
        GetType(frmStart).GetMethod("timProcess_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Start, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' DoEvents between the polls keeps form timers and control events running during the wait; the
    ''' thirty seconds leave room for the 10 MB transfer.
    ''' </summary>
    Private Shared Function WaitFor(Condition As Func(Of Boolean)) As Boolean
        Dim Till As Date = Now.AddSeconds(30)
        While Not Condition() AndAlso Now < Till
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return Condition()
    End Function

    ''' <summary>Starts a listener on the port, or skips the test when another program holds it.</summary>
    Private Shared Function Listen(Port As Integer) As BCServerManager
        Dim Manager As New BCServerManager(Port)
        ' Assert.Ignore throws, so an unstarted manager is never returned.
        If Not Manager.StartManager() Then Assert.Ignore("TCP " & Port & " is taken by another program")
        Return Manager
    End Function

    ''' <summary>
    ''' Waits for OnServiceStop after StopManager, so the next test's Listen on the same fixed port
    ''' does not begin while this listener is still stopping.
    ''' </summary>
    Private Shared Sub Release(Manager As BCServerManager)
        Dim Stopped As Boolean = False
        AddHandler Manager.OnServiceStop, Sub(s) Stopped = True
        Manager.StopManager()
        WaitFor(Function() Stopped)
    End Sub

    <Test>
    Public Sub ChatMessageGoesAsGzipFrameWithTrailerAndShowsInTheChatWindowOfItsIP()
        Server = Listen(7610)
        Dim Raw As New IO.MemoryStream
        ' Raw keeps every byte the listener reads, locked because the event comes from its
        ' threads, so the frame's exact layout can be checked.
        AddHandler Server.OnReceiveData, Sub(s, IP, Data, Size)
                                             SyncLock Raw
                                                 Raw.Write(Data, 0, Size)
                                             End SyncLock
                                         End Sub
        Try
            ' As a double click on a user in frmUserList: the chat window for that IP.
            DalnenixReceiveMessage("127.0.0.1", "tester", "")
            Dim Chat As frmSendMessage = SendMessageFormList(0)._Form
            Chat.txtMsg.Text = "안녕하세요 hello"
            Chat.btnSend.PerformClick()
            ' One entry means the listener took the whole frame and decoded it.
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 1))

            Dim Frame() As Byte = Raw.ToArray()
            ' 1F 8B opens every gzip stream, so the body is compressed; the last three bytes, 2,
            ' 69, 3, are the trailer that ends the frame.
            CollectionAssert.AreEqual({&H1F, &H8B}, Frame.Take(2))
            CollectionAssert.AreEqual({2, 69, 3}, Frame.Skip(Frame.Length - 3))
            Dim Got As ReceiveBufferType = ReceiveBuffer(0)
            Assert.AreEqual({"127.0.0.1", "[MSG]", "tester"}, {Got.IP, Got.Command, Got.User})

            Process()
            Assert.AreEqual(0, ReceiveBuffer.Count)
            Assert.AreEqual(1, SendMessageFormList.Count(Function(Slot) Slot._Form IsNot Nothing))
            ' The sender's own echo, then the message as it came back from 127.0.0.1.
            Assert.AreEqual(2, Split(Chat.txtMsgList.Text, "안녕하세요 hello").Length - 1, Chat.txtMsgList.Text)
        Finally
            Release(Server)
            Server = Nothing
        End Try
    End Sub

    <Test>
    Public Sub TruncatedFrameIsDroppedAndTheNextMessageArrivesWhole()
        Server = Listen(7610)
        Try
            ' Only the compressed text, with no trailer; all but its last five bytes are written
            ' before the connection closes, which leaves the listener with a frame cut off
            ' partway.
            Dim Whole() As Byte = CompressionStringToByte("[MSG]" & Chr(1) & "tester" & Chr(1) & "lost")
            Using Client As New TcpClient("127.0.0.1", 7610)
                Client.GetStream.Write(Whole, 0, Whole.Length - 5)
            End Using
            Threading.Thread.Sleep(300)
            Assert.AreEqual(0, ReceiveBuffer.Count)

            ' A full frame over a new connection must still decode, so the cut-off bytes were not
            ' kept and joined to it.
            Assert.IsTrue(DalnenixSendMessage("127.0.0.1", "tester", "[MSG]", "next"))
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 1))
            Assert.AreEqual("next", CType(ReceiveBuffer(0), ReceiveBufferType).Data)
        Finally
            Release(Server)
            Server = Nothing
        End Try
    End Sub

    ' A peer's message or file frame still coming in while another peer's arrives: each arrives whole.
    <Test>
    Public Sub FramesOfTwoPeersAtOnceArriveWhole()
        Server = Listen(7610)
        ServerFile = Listen(7611)
        Dim Sender As New frmSendFile
        Try
            ' The message frame as the sender builds it: compressed text followed by the 2, 69, 3
            ' trailer.
            Dim Message() As Byte = CompressionStringToByte("[MSG]" & Chr(1) & "tester" & Chr(1) & "first")
            Message = setByteAdd(Message, {2, 69, 3})
            ' A file frame from fixed-width fields: the 10-byte command, the 100-byte name, two
            ' 10-byte number fields, three data bytes and the end marker; the listener reads these
            ' back as SAVE, a.bin, TotelSize 3 and Data 7, 8, 9.
            Dim Frame() As Byte = Sender.getSendByte(10, "SAVE")
            For Each Part In {Sender.getSendByte(100, "a.bin"), Sender.getSendByte(10, "0"), Sender.getSendByte(10, "3"), New Byte() {7, 8, 9}, Sender.getSendByte(10, "[#E.N.D!#]")}
                Frame = setByteAdd(Frame, Part)
            Next
            ' On each port the first peer sends 20 bytes and pauses while a second peer sends a
            ' whole frame, then it finishes; if the listener mixed the two connections' partial
            ' data, neither frame would decode.
            For Each Item In {New With {.Port = 7610, .Bytes = Message}, New With {.Port = 7611, .Bytes = Frame}}
                Using First As New TcpClient("127.0.0.1", Item.Port)
                    First.GetStream.Write(Item.Bytes, 0, 20)
                    Threading.Thread.Sleep(300)
                    Using Second As New TcpClient("127.0.0.1", Item.Port)
                        Second.GetStream.Write(Item.Bytes, 0, Item.Bytes.Length)
                    End Using
                    Threading.Thread.Sleep(300)
                    First.GetStream.Write(Item.Bytes, 20, Item.Bytes.Length - 20)
                End Using
            Next
            ' Two entries in each buffer, one per peer, both with the full content.
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 2 AndAlso FileReceiveBuffer.Count = 2))
            Assert.AreEqual({"first", "first"}, ReceiveBuffer.Cast(Of ReceiveBufferType).Select(Function(r) r.Data).ToArray())
            For Each Got As ReceiveInfoType In FileReceiveBuffer
                Assert.AreEqual({"SAVE", "a.bin", "3"}, {Got.Command, Got.FileName, CStr(Got.TotelSize)})
                CollectionAssert.AreEqual({7, 8, 9}, Got.Data)
            Next
        Finally
            Sender.Dispose()
            Release(Server)
            Server = Nothing
            Release(ServerFile)
            ServerFile = Nothing
        End Try
    End Sub

    <Test>
    Public Sub CheckIsAnsweredWithCheckOnToTheAskingIP()
        Server = Listen(7610)
        Try
            Assert.IsTrue(DalnenixSendMessage("127.0.0.1", "tester", "[CHECK]", ""))
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 1))
            ' The tick answers [CHECK] by sending [CHECK_ON] to the asking IP, which is this
            ' machine, so the answer arrives in the same buffer the tick has just emptied.
            Process()
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 1))
            Dim Answer As ReceiveBufferType = ReceiveBuffer(0)
            Assert.AreEqual({"[CHECK_ON]", "OK", "127.0.0.1"}, {Answer.Command, Answer.Data, Answer.IP})
        Finally
            Release(Server)
            Server = Nothing
        End Try
    End Sub

    <Test>
    Public Sub SentNoteXmlBecomesANewNoteWithTheSendersName()
        Dim Note As New modNote.NoteType
        Note.IDX = "N1"
        Note.Subject = "회의"
        Note.Text = "{\rtf1\ansi \u54924?\u51032? 3pm}"
        Note.Color = Color.Khaki
        Note.CreateUser = "tester"
        Note.Point.Width = 200
        Note.Point.Height = 150
        NoteList = {Note}
        Server = Listen(7610)
        Try
            ' NoteToXML(0) turns the only note into XML, which is sent under the configured name
            ' "tester".
            Assert.IsTrue(DalnenixSendMessage("127.0.0.1", DalnenixConfig.UserName, "[NOTE]", NoteToXML(0).OuterXml))
            Assert.IsTrue(WaitFor(Function() ReceiveBuffer.Count = 1))
            Process()
            ' The received note is appended after the original, with the sender's name put before
            ' its subject.
            Assert.AreEqual(2, NoteList.Length)
            Assert.AreEqual("tester에게 받음: 회의", NoteList(1).Subject)
            Assert.AreEqual(Note.Text, NoteList(1).Text)
            Assert.AreEqual(Color.Khaki.ToArgb(), NoteList(1).Color.ToArgb())
            ' A fresh IDX keeps it from clashing with the original N1 in the same list.
            Assert.AreNotEqual("N1", NoteList(1).IDX)
        Finally
            Release(Server)
            Server = Nothing
            ' Closes any note windows the test left open.
            For Each Form In Application.OpenForms.OfType(Of frmNote).ToList()
                Form.Close()
            Next
        End Try
    End Sub

    ' A file of Size random bytes listed to be sent to this machine, with the client's listener on 7611 running; Act gets
    ' the file window, the bytes and the path the file is received at. All is released afterwards.
    Private Sub WithFileToSend(Size As Integer, Act As Action(Of frmSendFile, Byte(), String))
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "NetworkTests" & System.Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder & "/out")
        ' Bytes(Size - 1) holds exactly Size bytes; the fixed seed 7 gives the same content on
        ' every run.
        Dim Bytes(Size - 1) As Byte
        Call New Random(7).NextBytes(Bytes)
        IO.File.WriteAllBytes(Folder & "/report.bin", Bytes)
        ' The receiver writes into DownloadPath, so out/report.bin is the path the Act checks.
        DalnenixConfig.DownloadPath = Folder & "/out"
        SendFileList = {New SendFileType With {.FileName = "report.bin", .FullName = Folder & "/report.bin", .Size = Bytes.Length,
                                               .State = "SEND", .UserIP = "127.0.0.1", .UserName = "tester", .StartTime = Now}}
        ServerFile = Listen(7611)
        Dim Sender As New frmSendFile
        Try
            Act(Sender, Bytes, Folder & "/out/report.bin")
        Finally
            Sender.Close()
            Release(ServerFile)
            ServerFile = Nothing
            SendFileList = {}
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    <Test>
    Public Sub FileGoesInChunksWithAnEndFrameAndArrivesByteForByte()
        WithFileToSend(3000, Sub(Sender, Bytes, Received)
            Using Client As New TcpClient("127.0.0.1", 7611)
                ' A lone 140-byte frame holding only the SAVE field, sent and closed before the
                ' transfer; the four entries checked below show it adds none.
                Client.GetStream.Write(Sender.getSendByte(140, "SAVE"), 0, 140)
            End Using
            Sender.Show()
            Sender.setList()
            ' Clicked twice: still each chunk goes once.
            Sender.Button1.PerformClick()
            Sender.Button1.PerformClick()
            Dim Frames As New List(Of ReceiveInfoType)
            ' The end frame is taken out before frmStart's timer sees it (there it is a message box).
            Assert.IsTrue(WaitFor(Function()
                                      While FileReceiveBuffer.Count > 0
                                          Frames.Add(FileReceiveBuffer(0))
                                          FileReceiveBuffer.RemoveAt(0)
                                      End While
                                      Return Frames.Count > 0 AndAlso Frames.Last.Command = "SENDEND"
                                  End Function))
            ' For 3000 bytes the chunks start at 0, 1024 and 2048 (1024, 1024 and 952 bytes), and
            ' SENDEND carries the full size; the send entry ends as END at 3000.
            Assert.AreEqual({"SAVE", "SAVE", "SAVE", "SENDEND"}, Frames.Select(Function(f) f.Command).ToArray())
            Assert.AreEqual({0L, 1024L, 2048L, 3000L}, Frames.Select(Function(f) f.Seek).ToArray())
            Assert.AreEqual({"END", 3000L}, {SendFileList(0).State, SendFileList(0).Seek})

            ' Only the three data chunks go back into the buffer, and one tick writes them to the
            ' download file, which must match the source byte for byte.
            For Each Frame In Frames.Take(3)
                FileReceiveBuffer.Add(Frame)
            Next
            Process()
            CollectionAssert.AreEqual(Bytes, IO.File.ReadAllBytes(Received))
        End Sub)
    End Sub

    ' 10 MB: frmStart's timer writes the chunks while the listener's threads still add them to the same buffer.
    <Test>
    Public Sub LargeFileArrivesWholeWhileTheTimerWritesItsChunks()
        WithFileToSend(10000000, Sub(Sender, Bytes, Received)
            Sender.Show()
            Sender.setList()
            ' The real timer runs here, so frmStart takes chunks out while the listener threads
            ' are still adding them.
            Start.timProcess.Start()
            ' The end frame's message box is answered.
            Answer(Sub()
                       Sender.Button1.PerformClick()
                       ' The wait runs inside Answer, so its timer keeps ticking through DoEvents
                       ' and answers the message box; the wait ends when the file reaches all
                       ' 10,000,000 bytes.
                       WaitFor(Function() IO.File.Exists(Received) AndAlso New IO.FileInfo(Received).Length = Bytes.Length)
                       Start.timProcess.Stop()
                   End Sub, DialogResult.OK)
            Assert.IsTrue(Bytes.SequenceEqual(IO.File.ReadAllBytes(Received)))
        End Sub)
    End Sub
End Class
