' Starts the program's background work: ThreadStart runs the socket setup (a broadcast thread plus
' the modTcpSocket listener), an empty form step, the chat-broadcast and message-send threads, and
' the server thread. Apart from the key-watch threads, every thread started here is marked
' background, so none of those keeps the process alive. Public fields hold some thread handles and
' shared references for other modules. The key-watch loaders abort any earlier key thread before
' starting a new one.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System
Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports System.Net.IPEndPoint

Partial Module modThread
    
#Region "Thread Start -=-=-=-=-"
    Public threadBroadCall As System.Threading.Thread
    Public threadKeyChk As System.Threading.Thread
    Public threadKeyUpChk As System.Threading.Thread
    Public thRead As System.Threading.Thread
    ''' <summary>
    ''' Runs in fixed order: sockets, the empty form step, user chat and send threads, then the
    ''' server.
    ''' </summary>
    Public Sub ThreadStart()
        threadSocketLoad()
        threadFormLoad()
        threadUserLoad()
        threadServerLoad()
    End Sub

#End Region

#Region "Read Thread"
    '‡=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^=-^
    Public Sub threadReadLoad()
        ' Calling this again replaces the handle in thRead without stopping the earlier read
        ' thread.
        thRead = New Threading.Thread(AddressOf modTcpSocket.threadRead)
        thRead.IsBackground = True
        thRead.Start()
    End Sub
#End Region

#Region "Socket Thread -=-=-=-=-"
    Public threadArrLst As ArrayList
    Public SocketIn As Boolean
    Private Sub threadSocketLoad()
        threadBroadCall = New Threading.Thread(AddressOf thBroadCastWatchSocket)
        threadBroadCall.IsBackground = True
        threadBroadCall.Start()

        ' Qualified call, so the modTcpSocket listener runs rather than this module's
        ' threadSocketListen.
        modTcpSocket.threadSocketListen()

    End Sub

    Private Sub thBroadCastWatchSocket()
        sendBroadCast()
    End Sub

    Public Sub threadSocketListen()
        Dim thr As Threading.Thread
        ' No handle is kept for this thread, so nothing in this module can stop it later.
        thr = New Threading.Thread(AddressOf thFunctionSocketListen)
        thr.IsBackground = True
        thr.Start()
    End Sub

    Public Sub threadTcpSocketListen()
        Dim thr As Threading.Thread
        thr = New Threading.Thread(AddressOf thFunctionTcpSocketListen)
        thr.IsBackground = True
        thr.Start()
    End Sub

#End Region

#Region "Thread Onilne - Connect"
    Public threadOnlineArr As ArrayList
    Private Sub threadUserLoad()
        Dim thOnline As New Threading.Thread(AddressOf thBroadFuncSocketChat)
        Dim thSend As New Threading.Thread(AddressOf thThreadSendMessage)
        thSend.IsBackground = True
        thOnline.IsBackground = True
        ' Both threads are background and start one after the other without waiting.
        thOnline.Start()
        thSend.Start()
    End Sub

    Private Sub thBroadFuncSocketChat()
        broadFuncSocketChat()
    End Sub
#End Region

#Region "Thread Server"
    Private Sub threadServerLoad()
        Dim thCon As New Threading.Thread(AddressOf thThreadServer)
        thCon.IsBackground = True
        thCon.Start()
    End Sub

    Private Sub thThreadServer()

        StartServer()
    End Sub

#End Region

#Region "Thread Form"

    Public fLeft As Integer
    Public fWidth As Integer
    Public fTop As Integer
    Public fHeight As Integer
    Public frmMf As Mainfrm
    Public ScrollingText As DevComponents.DotNetBar.TabStrip
    Public ScrollPicSmall As DevComponents.DotNetBar.TabStrip
    Public ScrollPicBig As DevComponents.DotNetBar.TabStrip

    ''' <summary>
    ''' Body is empty, so the form step in ThreadStart does nothing.
    ''' </summary>
    Private Sub threadFormLoad()

    End Sub

#End Region

#Region "Control Thread"
    Public txtTxTinfo As TextBoxEx
    Private Sub threadTextInfoLoad()

        ' Restarts the key-down thread first, then the key-up thread.
        threadCtrlKeyDownLoad()
        threadCtrlKeyUpLoad()
    End Sub



    Private Sub threadCtrlKeyDownLoad()
        ' Any earlier key-down thread is aborted before its handle is replaced.
        If threadKeyChk IsNot Nothing Then threadKeyChk.abort()
        threadKeyChk = New Threading.Thread(AddressOf CtrlKeyDown)
        ' Neither key thread sets IsBackground, so each is a foreground thread that can keep the
        ' process running.
        threadKeyChk.Start()
    End Sub



    Private Sub threadCtrlKeyUpLoad()
        ' The key-up check keeps its own thread, so the key-down one just started runs on beside it.
        If threadKeyUpChk IsNot Nothing Then threadKeyUpChk.abort()
        threadKeyUpChk = New Threading.Thread(AddressOf CtrlKeyUp)
        threadKeyUpChk.Start()
    End Sub


#End Region

End Module
