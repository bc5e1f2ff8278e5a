''' <summary>
''' One row of frmSendFile's list: the file, its colleague and state on the first line, and the
''' bytes sent so far as a bar below.
''' </summary>
Public Class ucrFileSendItem
    Inherits UserControl

    ''' <summary>
    ''' Fills whatever space the bottom bar leaves, with the file, colleague, state and start time
    ''' on one line, cut with an ellipsis when the row is too narrow.
    ''' </summary>
    Private labInfo As New Label
    ''' <summary>
    ''' Bar docked at the bottom; its Value is the percent worked out in ShowItem.
    ''' </summary>
    Private lwbSeek As New LabelWithBar

    Private _FileName As String = ""
    Private _State As String = ""
    Private _UserIP As String = ""
    Private _UserName As String = ""
    Private _Seek As Long = 0
    Private _FileSize As Long = 0
    Private _StartTime As Date

    ''' <summary>Index of the file in SendFileList.</summary>
    Public Property IDX As Integer

    Public Sub New()
        Me.Height = 38
        Me.Padding = New Padding(2)
        Me.BorderStyle = BorderStyle.FixedSingle
        labInfo.Dock = DockStyle.Fill
        labInfo.TextAlign = ContentAlignment.MiddleLeft
        labInfo.AutoEllipsis = True
        lwbSeek.Dock = DockStyle.Bottom
        lwbSeek.Height = 16
        lwbSeek.BarColor = Color.FromArgb(255, 192, 255)
        lwbSeek.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(labInfo)
        Me.Controls.Add(lwbSeek)
        ' Draws the row once before any property is set, so a fresh item reads "  →   ()  []
        ' 00:00:00" and "0 / 0 (0%)".
        ShowItem()
    End Sub

    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            ' Every setter redraws the whole row at once, so setting five properties runs ShowItem
            ' five times.
            _FileName = value : ShowItem()
        End Set
    End Property

    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal value As String)
            _State = value : ShowItem()
        End Set
    End Property

    Public Property UserIP() As String
        Get
            Return _UserIP
        End Get
        Set(ByVal value As String)
            _UserIP = value : ShowItem()
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value : ShowItem()
        End Set
    End Property

    Public Property Seek() As Long
        Get
            Return _Seek
        End Get
        Set(ByVal value As Long)
            _Seek = value : ShowItem()
        End Set
    End Property

    Public Property FileSize() As Long
        Get
            Return _FileSize
        End Get
        Set(ByVal value As Long)
            _FileSize = value : ShowItem()
        End Set
    End Property

    Public Property StartTime() As Date
        Get
            Return _StartTime
        End Get
        Set(ByVal value As Date)
            _StartTime = value : ShowItem()
        End Set
    End Property

    ''' <summary>
    ''' For example "a.txt  →  Kim (10.0.0.2)  [SEND]  14:03:21" and "512 / 2048 (25%)".
    ''' </summary>
    Private Sub ShowItem()
        ' _StartTime defaults to Date.MinValue, so the time shows 00:00:00 until StartTime is set.
        labInfo.Text = _FileName & "  →  " & _UserName & " (" & _UserIP & ")  [" & _State & "]  " & _StartTime.ToString("HH:mm:ss")
        Dim Percent As Integer = 0
        ' With a size of 0 the percent stays 0 instead of dividing by zero; Seek 512 of 2048 gives
        ' 0.25 × 100 = 25, rounded by CInt.
        If _FileSize > 0 Then Percent = CInt(_Seek / _FileSize * 100)
        lwbSeek.Text = _Seek & " / " & _FileSize & " (" & Percent & "%)"
        lwbSeek.Value = Percent
    End Sub

End Class
