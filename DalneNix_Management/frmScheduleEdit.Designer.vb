<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleEdit
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduleEdit))
        Me.cobScheduleType = New System.Windows.Forms.ComboBox
        Me.grbSchedule = New System.Windows.Forms.GroupBox
        Me.txtGroupKey = New System.Windows.Forms.TextBox
        Me.chkEndDelete = New System.Windows.Forms.CheckBox
        Me.labGroup = New System.Windows.Forms.Label
        Me.cobScheduleDay = New System.Windows.Forms.ComboBox
        Me.chkNoteEffect = New System.Windows.Forms.CheckBox
        Me.cobScheduleHour = New System.Windows.Forms.ComboBox
        Me.cobScheduleMinute = New System.Windows.Forms.ComboBox
        Me.labScheduleHour = New System.Windows.Forms.Label
        Me.labScheduleMinute = New System.Windows.Forms.Label
        Me.labScheduleInfo = New System.Windows.Forms.Label
        Me.btnLinkNoteFind = New System.Windows.Forms.Button
        Me.cobScheduleYear = New System.Windows.Forms.ComboBox
        Me.labScheduleWeek5 = New System.Windows.Forms.Label
        Me.labScheduleRunFileSubject = New System.Windows.Forms.Label
        Me.txtLinkNodeName = New System.Windows.Forms.TextBox
        Me.labScheduleWeek4 = New System.Windows.Forms.Label
        Me.labLinkNoteSubject = New System.Windows.Forms.Label
        Me.btnRunFileFind = New System.Windows.Forms.Button
        Me.labScheduleWeek3 = New System.Windows.Forms.Label
        Me.txtSchedulePopupNextTime = New System.Windows.Forms.NumericUpDown
        Me.labScheduleYear = New System.Windows.Forms.Label
        Me.txtRunFile = New System.Windows.Forms.TextBox
        Me.labScheduleWeek2 = New System.Windows.Forms.Label
        Me.txtSchedulePopupWaitTime = New System.Windows.Forms.NumericUpDown
        Me.labScheduleMonth = New System.Windows.Forms.Label
        Me.cobScheduleCommand = New System.Windows.Forms.ComboBox
        Me.labScheduleWeek1 = New System.Windows.Forms.Label
        Me.btnSoundStop = New System.Windows.Forms.Button
        Me.labScheduleDay = New System.Windows.Forms.Label
        Me.labScheduleWeek0 = New System.Windows.Forms.Label
        Me.labScheduleCommand = New System.Windows.Forms.Label
        Me.cobScheduleMonth = New System.Windows.Forms.ComboBox
        Me.labWaitSubject2 = New System.Windows.Forms.Label
        Me.labScheduleWeek6 = New System.Windows.Forms.Label
        Me.btnSoundPlay = New System.Windows.Forms.Button
        Me.labWaitSubject3 = New System.Windows.Forms.Label
        Me.labMusicSubject = New System.Windows.Forms.Label
        Me.labWaitSubject = New System.Windows.Forms.Label
        Me.txtSoundFile = New System.Windows.Forms.TextBox
        Me.btnSoundFileFind = New System.Windows.Forms.Button
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.labAlramSubject = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.txtText = New RichTextBoxEx
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.grbMemo = New System.Windows.Forms.GroupBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnCancle = New System.Windows.Forms.ToolStripButton
        Me.btnOk = New System.Windows.Forms.ToolStripButton
        Me.btnLunisolarDate = New System.Windows.Forms.ToolStripButton
        Me.labAlralm = New System.Windows.Forms.Label
        Me.grbSchedule.SuspendLayout()
        CType(Me.txtSchedulePopupNextTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSchedulePopupWaitTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbMemo.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cobScheduleType
        '
        Me.cobScheduleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobScheduleType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleType.FormattingEnabled = True
        Me.cobScheduleType.Items.AddRange(New Object() {"없음", "시간", "매년", "매월", "매일", "매시"})
        Me.cobScheduleType.Location = New System.Drawing.Point(72, 35)
        Me.cobScheduleType.Name = "cobScheduleType"
        Me.cobScheduleType.Size = New System.Drawing.Size(64, 21)
        Me.cobScheduleType.TabIndex = 48
        '
        'grbSchedule
        '
        Me.grbSchedule.Controls.Add(Me.txtGroupKey)
        Me.grbSchedule.Controls.Add(Me.chkEndDelete)
        Me.grbSchedule.Controls.Add(Me.labGroup)
        Me.grbSchedule.Controls.Add(Me.cobScheduleDay)
        Me.grbSchedule.Controls.Add(Me.chkNoteEffect)
        Me.grbSchedule.Controls.Add(Me.cobScheduleHour)
        Me.grbSchedule.Controls.Add(Me.cobScheduleMinute)
        Me.grbSchedule.Controls.Add(Me.labScheduleHour)
        Me.grbSchedule.Controls.Add(Me.labScheduleMinute)
        Me.grbSchedule.Controls.Add(Me.labScheduleInfo)
        Me.grbSchedule.Controls.Add(Me.btnLinkNoteFind)
        Me.grbSchedule.Controls.Add(Me.cobScheduleYear)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek5)
        Me.grbSchedule.Controls.Add(Me.labScheduleRunFileSubject)
        Me.grbSchedule.Controls.Add(Me.txtLinkNodeName)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek4)
        Me.grbSchedule.Controls.Add(Me.labLinkNoteSubject)
        Me.grbSchedule.Controls.Add(Me.btnRunFileFind)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek3)
        Me.grbSchedule.Controls.Add(Me.txtSchedulePopupNextTime)
        Me.grbSchedule.Controls.Add(Me.labScheduleYear)
        Me.grbSchedule.Controls.Add(Me.txtRunFile)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek2)
        Me.grbSchedule.Controls.Add(Me.txtSchedulePopupWaitTime)
        Me.grbSchedule.Controls.Add(Me.labScheduleMonth)
        Me.grbSchedule.Controls.Add(Me.cobScheduleCommand)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek1)
        Me.grbSchedule.Controls.Add(Me.btnSoundStop)
        Me.grbSchedule.Controls.Add(Me.labScheduleDay)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek0)
        Me.grbSchedule.Controls.Add(Me.labScheduleCommand)
        Me.grbSchedule.Controls.Add(Me.cobScheduleMonth)
        Me.grbSchedule.Controls.Add(Me.labWaitSubject2)
        Me.grbSchedule.Controls.Add(Me.labScheduleWeek6)
        Me.grbSchedule.Controls.Add(Me.btnSoundPlay)
        Me.grbSchedule.Controls.Add(Me.labWaitSubject3)
        Me.grbSchedule.Controls.Add(Me.labMusicSubject)
        Me.grbSchedule.Controls.Add(Me.labWaitSubject)
        Me.grbSchedule.Controls.Add(Me.txtSoundFile)
        Me.grbSchedule.Controls.Add(Me.btnSoundFileFind)
        Me.grbSchedule.Location = New System.Drawing.Point(8, 38)
        Me.grbSchedule.Name = "grbSchedule"
        Me.grbSchedule.Size = New System.Drawing.Size(416, 232)
        Me.grbSchedule.TabIndex = 51
        Me.grbSchedule.TabStop = False
        '
        'txtGroupKey
        '
        Me.txtGroupKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupKey.Location = New System.Drawing.Point(381, -7)
        Me.txtGroupKey.Name = "txtGroupKey"
        Me.txtGroupKey.ReadOnly = True
        Me.txtGroupKey.Size = New System.Drawing.Size(33, 20)
        Me.txtGroupKey.TabIndex = 91
        Me.txtGroupKey.Visible = False
        '
        'chkEndDelete
        '
        Me.chkEndDelete.AutoSize = True
        Me.chkEndDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkEndDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkEndDelete.Location = New System.Drawing.Point(10, 207)
        Me.chkEndDelete.Name = "chkEndDelete"
        Me.chkEndDelete.Size = New System.Drawing.Size(110, 17)
        Me.chkEndDelete.TabIndex = 69
        Me.chkEndDelete.Text = "알람후 자동삭제"
        Me.chkEndDelete.UseVisualStyleBackColor = True
        '
        'labGroup
        '
        Me.labGroup.Location = New System.Drawing.Point(146, 1)
        Me.labGroup.Name = "labGroup"
        Me.labGroup.Size = New System.Drawing.Size(44, 13)
        Me.labGroup.TabIndex = 89
        Me.labGroup.Text = "그룹"
        Me.labGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobScheduleDay
        '
        Me.cobScheduleDay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleDay.FormatString = "N0"
        Me.cobScheduleDay.FormattingEnabled = True
        Me.cobScheduleDay.Location = New System.Drawing.Point(178, 42)
        Me.cobScheduleDay.Name = "cobScheduleDay"
        Me.cobScheduleDay.Size = New System.Drawing.Size(39, 21)
        Me.cobScheduleDay.TabIndex = 6
        Me.cobScheduleDay.Text = "00"
        '
        'chkNoteEffect
        '
        Me.chkNoteEffect.AutoSize = True
        Me.chkNoteEffect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNoteEffect.Location = New System.Drawing.Point(319, 126)
        Me.chkNoteEffect.Name = "chkNoteEffect"
        Me.chkNoteEffect.Size = New System.Drawing.Size(71, 17)
        Me.chkNoteEffect.TabIndex = 68
        Me.chkNoteEffect.Text = "노트흔듬"
        Me.chkNoteEffect.UseVisualStyleBackColor = True
        '
        'cobScheduleHour
        '
        Me.cobScheduleHour.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleHour.FormatString = "N0"
        Me.cobScheduleHour.FormattingEnabled = True
        Me.cobScheduleHour.Location = New System.Drawing.Point(263, 42)
        Me.cobScheduleHour.Name = "cobScheduleHour"
        Me.cobScheduleHour.Size = New System.Drawing.Size(39, 21)
        Me.cobScheduleHour.TabIndex = 16
        '
        'cobScheduleMinute
        '
        Me.cobScheduleMinute.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleMinute.FormatString = "N0"
        Me.cobScheduleMinute.FormattingEnabled = True
        Me.cobScheduleMinute.Location = New System.Drawing.Point(341, 42)
        Me.cobScheduleMinute.Name = "cobScheduleMinute"
        Me.cobScheduleMinute.Size = New System.Drawing.Size(39, 21)
        Me.cobScheduleMinute.TabIndex = 17
        '
        'labScheduleHour
        '
        Me.labScheduleHour.AutoSize = True
        Me.labScheduleHour.Location = New System.Drawing.Point(306, 46)
        Me.labScheduleHour.Name = "labScheduleHour"
        Me.labScheduleHour.Size = New System.Drawing.Size(19, 13)
        Me.labScheduleHour.TabIndex = 21
        Me.labScheduleHour.Text = "시"
        '
        'labScheduleMinute
        '
        Me.labScheduleMinute.AutoSize = True
        Me.labScheduleMinute.Location = New System.Drawing.Point(382, 46)
        Me.labScheduleMinute.Name = "labScheduleMinute"
        Me.labScheduleMinute.Size = New System.Drawing.Size(19, 13)
        Me.labScheduleMinute.TabIndex = 22
        Me.labScheduleMinute.Text = "분"
        '
        'labScheduleInfo
        '
        Me.labScheduleInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labScheduleInfo.AutoEllipsis = True
        Me.labScheduleInfo.BackColor = System.Drawing.Color.Transparent
        Me.labScheduleInfo.ForeColor = System.Drawing.SystemColors.Desktop
        Me.labScheduleInfo.Location = New System.Drawing.Point(34, 18)
        Me.labScheduleInfo.Name = "labScheduleInfo"
        Me.labScheduleInfo.Size = New System.Drawing.Size(377, 23)
        Me.labScheduleInfo.TabIndex = 25
        Me.labScheduleInfo.Text = "2007년 10월 21일 월화수목 요일 13시 20분"
        Me.labScheduleInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLinkNoteFind
        '
        Me.btnLinkNoteFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLinkNoteFind.Location = New System.Drawing.Point(285, 124)
        Me.btnLinkNoteFind.Name = "btnLinkNoteFind"
        Me.btnLinkNoteFind.Size = New System.Drawing.Size(21, 20)
        Me.btnLinkNoteFind.TabIndex = 62
        Me.btnLinkNoteFind.Text = "..."
        Me.btnLinkNoteFind.UseVisualStyleBackColor = True
        '
        'cobScheduleYear
        '
        Me.cobScheduleYear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleYear.FormatString = "N0"
        Me.cobScheduleYear.FormattingEnabled = True
        Me.cobScheduleYear.Location = New System.Drawing.Point(8, 42)
        Me.cobScheduleYear.Name = "cobScheduleYear"
        Me.cobScheduleYear.Size = New System.Drawing.Size(56, 21)
        Me.cobScheduleYear.TabIndex = 15
        Me.cobScheduleYear.Text = "0000"
        '
        'labScheduleWeek5
        '
        Me.labScheduleWeek5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labScheduleWeek5.Location = New System.Drawing.Point(306, 70)
        Me.labScheduleWeek5.Name = "labScheduleWeek5"
        Me.labScheduleWeek5.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek5.TabIndex = 13
        Me.labScheduleWeek5.Tag = "0"
        Me.labScheduleWeek5.Text = "금"
        Me.labScheduleWeek5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labScheduleRunFileSubject
        '
        Me.labScheduleRunFileSubject.Location = New System.Drawing.Point(196, 104)
        Me.labScheduleRunFileSubject.Name = "labScheduleRunFileSubject"
        Me.labScheduleRunFileSubject.Size = New System.Drawing.Size(77, 13)
        Me.labScheduleRunFileSubject.TabIndex = 25
        Me.labScheduleRunFileSubject.Text = "실행파일"
        Me.labScheduleRunFileSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLinkNodeName
        '
        Me.txtLinkNodeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLinkNodeName.Location = New System.Drawing.Point(93, 124)
        Me.txtLinkNodeName.Name = "txtLinkNodeName"
        Me.txtLinkNodeName.ReadOnly = True
        Me.txtLinkNodeName.Size = New System.Drawing.Size(189, 20)
        Me.txtLinkNodeName.TabIndex = 61
        '
        'labScheduleWeek4
        '
        Me.labScheduleWeek4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labScheduleWeek4.Location = New System.Drawing.Point(254, 70)
        Me.labScheduleWeek4.Name = "labScheduleWeek4"
        Me.labScheduleWeek4.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek4.TabIndex = 12
        Me.labScheduleWeek4.Tag = "0"
        Me.labScheduleWeek4.Text = "목"
        Me.labScheduleWeek4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labLinkNoteSubject
        '
        Me.labLinkNoteSubject.Location = New System.Drawing.Point(8, 127)
        Me.labLinkNoteSubject.Name = "labLinkNoteSubject"
        Me.labLinkNoteSubject.Size = New System.Drawing.Size(80, 13)
        Me.labLinkNoteSubject.TabIndex = 60
        Me.labLinkNoteSubject.Text = "연결노트"
        Me.labLinkNoteSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRunFileFind
        '
        Me.btnRunFileFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRunFileFind.Location = New System.Drawing.Point(381, 99)
        Me.btnRunFileFind.Name = "btnRunFileFind"
        Me.btnRunFileFind.Size = New System.Drawing.Size(21, 23)
        Me.btnRunFileFind.TabIndex = 31
        Me.btnRunFileFind.Text = "..."
        Me.btnRunFileFind.UseVisualStyleBackColor = True
        '
        'labScheduleWeek3
        '
        Me.labScheduleWeek3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labScheduleWeek3.Location = New System.Drawing.Point(202, 70)
        Me.labScheduleWeek3.Name = "labScheduleWeek3"
        Me.labScheduleWeek3.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek3.TabIndex = 11
        Me.labScheduleWeek3.Tag = "0"
        Me.labScheduleWeek3.Text = "수"
        Me.labScheduleWeek3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSchedulePopupNextTime
        '
        Me.txtSchedulePopupNextTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchedulePopupNextTime.Location = New System.Drawing.Point(225, 178)
        Me.txtSchedulePopupNextTime.Name = "txtSchedulePopupNextTime"
        Me.txtSchedulePopupNextTime.Size = New System.Drawing.Size(37, 20)
        Me.txtSchedulePopupNextTime.TabIndex = 59
        '
        'labScheduleYear
        '
        Me.labScheduleYear.AutoSize = True
        Me.labScheduleYear.Location = New System.Drawing.Point(68, 47)
        Me.labScheduleYear.Name = "labScheduleYear"
        Me.labScheduleYear.Size = New System.Drawing.Size(19, 13)
        Me.labScheduleYear.TabIndex = 18
        Me.labScheduleYear.Text = "년"
        '
        'txtRunFile
        '
        Me.txtRunFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRunFile.Location = New System.Drawing.Point(276, 99)
        Me.txtRunFile.Name = "txtRunFile"
        Me.txtRunFile.Size = New System.Drawing.Size(103, 20)
        Me.txtRunFile.TabIndex = 29
        '
        'labScheduleWeek2
        '
        Me.labScheduleWeek2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labScheduleWeek2.Location = New System.Drawing.Point(149, 70)
        Me.labScheduleWeek2.Name = "labScheduleWeek2"
        Me.labScheduleWeek2.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek2.TabIndex = 10
        Me.labScheduleWeek2.Tag = "0"
        Me.labScheduleWeek2.Text = "화"
        Me.labScheduleWeek2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSchedulePopupWaitTime
        '
        Me.txtSchedulePopupWaitTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchedulePopupWaitTime.Location = New System.Drawing.Point(93, 178)
        Me.txtSchedulePopupWaitTime.Name = "txtSchedulePopupWaitTime"
        Me.txtSchedulePopupWaitTime.Size = New System.Drawing.Size(37, 20)
        Me.txtSchedulePopupWaitTime.TabIndex = 58
        '
        'labScheduleMonth
        '
        Me.labScheduleMonth.AutoSize = True
        Me.labScheduleMonth.Location = New System.Drawing.Point(143, 47)
        Me.labScheduleMonth.Name = "labScheduleMonth"
        Me.labScheduleMonth.Size = New System.Drawing.Size(19, 13)
        Me.labScheduleMonth.TabIndex = 19
        Me.labScheduleMonth.Text = "월"
        '
        'cobScheduleCommand
        '
        Me.cobScheduleCommand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobScheduleCommand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cobScheduleCommand.FormattingEnabled = True
        Me.cobScheduleCommand.Items.AddRange(New Object() {"없음", "시간", "매년", "매월", "매일", "매시"})
        Me.cobScheduleCommand.Location = New System.Drawing.Point(93, 98)
        Me.cobScheduleCommand.Name = "cobScheduleCommand"
        Me.cobScheduleCommand.Size = New System.Drawing.Size(102, 21)
        Me.cobScheduleCommand.TabIndex = 28
        '
        'labScheduleWeek1
        '
        Me.labScheduleWeek1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labScheduleWeek1.Location = New System.Drawing.Point(97, 70)
        Me.labScheduleWeek1.Name = "labScheduleWeek1"
        Me.labScheduleWeek1.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek1.TabIndex = 9
        Me.labScheduleWeek1.Tag = "0"
        Me.labScheduleWeek1.Text = "월"
        Me.labScheduleWeek1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSoundStop
        '
        Me.btnSoundStop.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSoundStop.Location = New System.Drawing.Point(381, 150)
        Me.btnSoundStop.Name = "btnSoundStop"
        Me.btnSoundStop.Size = New System.Drawing.Size(21, 21)
        Me.btnSoundStop.TabIndex = 57
        Me.btnSoundStop.Text = "■"
        Me.btnSoundStop.UseVisualStyleBackColor = True
        '
        'labScheduleDay
        '
        Me.labScheduleDay.AutoSize = True
        Me.labScheduleDay.Location = New System.Drawing.Point(218, 47)
        Me.labScheduleDay.Name = "labScheduleDay"
        Me.labScheduleDay.Size = New System.Drawing.Size(19, 13)
        Me.labScheduleDay.TabIndex = 20
        Me.labScheduleDay.Text = "일"
        '
        'labScheduleWeek0
        '
        Me.labScheduleWeek0.BackColor = System.Drawing.SystemColors.Control
        Me.labScheduleWeek0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek0.ForeColor = System.Drawing.Color.Red
        Me.labScheduleWeek0.Location = New System.Drawing.Point(45, 70)
        Me.labScheduleWeek0.Name = "labScheduleWeek0"
        Me.labScheduleWeek0.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek0.TabIndex = 8
        Me.labScheduleWeek0.Tag = "0"
        Me.labScheduleWeek0.Text = "일"
        Me.labScheduleWeek0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labScheduleCommand
        '
        Me.labScheduleCommand.Location = New System.Drawing.Point(8, 102)
        Me.labScheduleCommand.Name = "labScheduleCommand"
        Me.labScheduleCommand.Size = New System.Drawing.Size(80, 13)
        Me.labScheduleCommand.TabIndex = 23
        Me.labScheduleCommand.Text = "수행명령"
        Me.labScheduleCommand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobScheduleMonth
        '
        Me.cobScheduleMonth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScheduleMonth.FormatString = "N0"
        Me.cobScheduleMonth.FormattingEnabled = True
        Me.cobScheduleMonth.Location = New System.Drawing.Point(102, 42)
        Me.cobScheduleMonth.Name = "cobScheduleMonth"
        Me.cobScheduleMonth.Size = New System.Drawing.Size(40, 21)
        Me.cobScheduleMonth.TabIndex = 5
        Me.cobScheduleMonth.Text = "00"
        '
        'labWaitSubject2
        '
        Me.labWaitSubject2.Location = New System.Drawing.Point(139, 182)
        Me.labWaitSubject2.Name = "labWaitSubject2"
        Me.labWaitSubject2.Size = New System.Drawing.Size(85, 13)
        Me.labWaitSubject2.TabIndex = 55
        Me.labWaitSubject2.Text = "초 후 연장"
        Me.labWaitSubject2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labScheduleWeek6
        '
        Me.labScheduleWeek6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labScheduleWeek6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labScheduleWeek6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labScheduleWeek6.ForeColor = System.Drawing.Color.Blue
        Me.labScheduleWeek6.Location = New System.Drawing.Point(358, 70)
        Me.labScheduleWeek6.Name = "labScheduleWeek6"
        Me.labScheduleWeek6.Size = New System.Drawing.Size(45, 22)
        Me.labScheduleWeek6.TabIndex = 14
        Me.labScheduleWeek6.Tag = "0"
        Me.labScheduleWeek6.Text = "토"
        Me.labScheduleWeek6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSoundPlay
        '
        Me.btnSoundPlay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSoundPlay.Location = New System.Drawing.Point(361, 150)
        Me.btnSoundPlay.Name = "btnSoundPlay"
        Me.btnSoundPlay.Size = New System.Drawing.Size(19, 21)
        Me.btnSoundPlay.TabIndex = 54
        Me.btnSoundPlay.Text = "▶"
        Me.btnSoundPlay.UseVisualStyleBackColor = True
        '
        'labWaitSubject3
        '
        Me.labWaitSubject3.AutoSize = True
        Me.labWaitSubject3.Location = New System.Drawing.Point(266, 183)
        Me.labWaitSubject3.Name = "labWaitSubject3"
        Me.labWaitSubject3.Size = New System.Drawing.Size(19, 13)
        Me.labWaitSubject3.TabIndex = 52
        Me.labWaitSubject3.Text = "분"
        '
        'labMusicSubject
        '
        Me.labMusicSubject.Location = New System.Drawing.Point(9, 154)
        Me.labMusicSubject.Name = "labMusicSubject"
        Me.labMusicSubject.Size = New System.Drawing.Size(80, 13)
        Me.labMusicSubject.TabIndex = 50
        Me.labMusicSubject.Text = "음악파일"
        Me.labMusicSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labWaitSubject
        '
        Me.labWaitSubject.Location = New System.Drawing.Point(8, 180)
        Me.labWaitSubject.Name = "labWaitSubject"
        Me.labWaitSubject.Size = New System.Drawing.Size(80, 13)
        Me.labWaitSubject.TabIndex = 49
        Me.labWaitSubject.Text = "대기시간"
        Me.labWaitSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSoundFile
        '
        Me.txtSoundFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSoundFile.Location = New System.Drawing.Point(93, 150)
        Me.txtSoundFile.Name = "txtSoundFile"
        Me.txtSoundFile.Size = New System.Drawing.Size(240, 20)
        Me.txtSoundFile.TabIndex = 53
        '
        'btnSoundFileFind
        '
        Me.btnSoundFileFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSoundFileFind.Location = New System.Drawing.Point(338, 150)
        Me.btnSoundFileFind.Name = "btnSoundFileFind"
        Me.btnSoundFileFind.Size = New System.Drawing.Size(21, 21)
        Me.btnSoundFileFind.TabIndex = 56
        Me.btnSoundFileFind.Text = "..."
        Me.btnSoundFileFind.UseVisualStyleBackColor = True
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Location = New System.Drawing.Point(88, 7)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(335, 20)
        Me.txtSubject.TabIndex = 66
        '
        'labAlramSubject
        '
        Me.labAlramSubject.Location = New System.Drawing.Point(10, 7)
        Me.labAlramSubject.Name = "labAlramSubject"
        Me.labAlramSubject.Size = New System.Drawing.Size(75, 23)
        Me.labAlramSubject.TabIndex = 65
        Me.labAlramSubject.Text = "알람제목"
        Me.labAlramSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.hyphens
        Me.txtText.BulletType = RichTextBoxEx.AdvRichTextBulletType.Bullets
        Me.txtText.DetectUrls = True
        Me.txtText.Location = New System.Drawing.Point(10, 18)
        Me.txtText.Name = "txtText"
        Me.txtText.PrintDocument = Nothing
        Me.txtText.Size = New System.Drawing.Size(396, 90)
        Me.txtText.TabIndex = 76
        Me.txtText.Text = ""
        '
        'txtGroup
        '
        Me.txtGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup.Location = New System.Drawing.Point(201, 35)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.ReadOnly = True
        Me.txtGroup.Size = New System.Drawing.Size(180, 20)
        Me.txtGroup.TabIndex = 90
        '
        'grbMemo
        '
        Me.grbMemo.Controls.Add(Me.txtText)
        Me.grbMemo.Location = New System.Drawing.Point(8, 275)
        Me.grbMemo.Name = "grbMemo"
        Me.grbMemo.Size = New System.Drawing.Size(416, 118)
        Me.grbMemo.TabIndex = 89
        Me.grbMemo.TabStop = False
        Me.grbMemo.Text = "메모"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk, Me.btnLunisolarDate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 396)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(432, 25)
        Me.ToolStrip1.TabIndex = 96
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnCancle
        '
        Me.btnCancle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnCancle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancle.Image = My.Resources.Resources.sClose
        Me.btnCancle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(23, 22)
        Me.btnCancle.Text = "Cencle"
        '
        'btnOk
        '
        Me.btnOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOk.Image = My.Resources.Resources.sOK
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(23, 22)
        Me.btnOk.Text = "Save"
        '
        'btnLunisolarDate
        '
        Me.btnLunisolarDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnLunisolarDate.Image = CType(resources.GetObject("btnLunisolarDate.Image"), System.Drawing.Image)
        Me.btnLunisolarDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLunisolarDate.Name = "btnLunisolarDate"
        Me.btnLunisolarDate.Size = New System.Drawing.Size(80, 22)
        Me.btnLunisolarDate.Text = "음력<->양력"
        '
        'labAlralm
        '
        Me.labAlralm.BackColor = System.Drawing.Color.Transparent
        Me.labAlralm.Location = New System.Drawing.Point(15, 36)
        Me.labAlralm.Name = "labAlralm"
        Me.labAlralm.Size = New System.Drawing.Size(55, 18)
        Me.labAlralm.TabIndex = 97
        Me.labAlralm.Text = "알림"
        Me.labAlralm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmScheduleEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 421)
        Me.Controls.Add(Me.labAlralm)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.cobScheduleType)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.grbMemo)
        Me.Controls.Add(Me.labAlramSubject)
        Me.Controls.Add(Me.grbSchedule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "일정등록"
        Me.grbSchedule.ResumeLayout(False)
        Me.grbSchedule.PerformLayout()
        CType(Me.txtSchedulePopupNextTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSchedulePopupWaitTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbMemo.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cobScheduleType As System.Windows.Forms.ComboBox
    Friend WithEvents grbSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents labScheduleRunFileSubject As System.Windows.Forms.Label
    Friend WithEvents btnRunFileFind As System.Windows.Forms.Button
    Friend WithEvents txtSchedulePopupNextTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRunFile As System.Windows.Forms.TextBox
    Friend WithEvents txtSchedulePopupWaitTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents cobScheduleCommand As System.Windows.Forms.ComboBox
    Friend WithEvents btnSoundStop As System.Windows.Forms.Button
    Friend WithEvents labScheduleCommand As System.Windows.Forms.Label
    Friend WithEvents labWaitSubject2 As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek6 As System.Windows.Forms.Label
    Friend WithEvents btnSoundPlay As System.Windows.Forms.Button
    Friend WithEvents cobScheduleMonth As System.Windows.Forms.ComboBox
    Friend WithEvents labWaitSubject3 As System.Windows.Forms.Label
    Friend WithEvents cobScheduleDay As System.Windows.Forms.ComboBox
    Friend WithEvents labMusicSubject As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek0 As System.Windows.Forms.Label
    Friend WithEvents labWaitSubject As System.Windows.Forms.Label
    Friend WithEvents txtSoundFile As System.Windows.Forms.TextBox
    Friend WithEvents labScheduleDay As System.Windows.Forms.Label
    Friend WithEvents btnSoundFileFind As System.Windows.Forms.Button
    Friend WithEvents labScheduleWeek1 As System.Windows.Forms.Label
    Friend WithEvents labScheduleMonth As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek2 As System.Windows.Forms.Label
    Friend WithEvents labScheduleYear As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek3 As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek4 As System.Windows.Forms.Label
    Friend WithEvents labScheduleWeek5 As System.Windows.Forms.Label
    Friend WithEvents cobScheduleYear As System.Windows.Forms.ComboBox
    Friend WithEvents labScheduleInfo As System.Windows.Forms.Label
    Friend WithEvents labScheduleMinute As System.Windows.Forms.Label
    Friend WithEvents labScheduleHour As System.Windows.Forms.Label
    Friend WithEvents cobScheduleMinute As System.Windows.Forms.ComboBox
    Friend WithEvents cobScheduleHour As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLinkNoteFind As System.Windows.Forms.Button
    Friend WithEvents txtLinkNodeName As System.Windows.Forms.TextBox
    Friend WithEvents labLinkNoteSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents labAlramSubject As System.Windows.Forms.Label
    Friend WithEvents chkNoteEffect As System.Windows.Forms.CheckBox
    Friend WithEvents chkEndDelete As System.Windows.Forms.CheckBox
    Friend WithEvents txtText As RichTextBoxEx
    Friend WithEvents grbMemo As System.Windows.Forms.GroupBox
    Friend WithEvents labGroup As System.Windows.Forms.Label
    Friend WithEvents txtGroupKey As System.Windows.Forms.TextBox
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLunisolarDate As System.Windows.Forms.ToolStripButton
    Friend WithEvents labAlralm As System.Windows.Forms.Label
End Class
