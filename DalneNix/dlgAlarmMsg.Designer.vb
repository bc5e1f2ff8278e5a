<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAlarmMsg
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAlarmMsg))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.prbTime = New System.Windows.Forms.ProgressBar()
        Me.btnNoteShow = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnWait = New System.Windows.Forms.Button()
        Me.cobWaitTime = New System.Windows.Forms.ComboBox()
        Me.labMsg = New System.Windows.Forms.Label()
        Me.labScheduleDate = New System.Windows.Forms.Label()
        Me.timScheduleWait = New System.Windows.Forms.Timer(Me.components)
        Me.labSubject = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(84, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.prbTime)
        Me.GroupBox1.Controls.Add(Me.btnNoteShow)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.btnWait)
        Me.GroupBox1.Controls.Add(Me.cobWaitTime)
        Me.GroupBox1.Controls.Add(Me.labMsg)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 99)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(91, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(7, 62)
        Me.Panel2.TabIndex = 8
        '
        'prbTime
        '
        Me.prbTime.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.prbTime.Location = New System.Drawing.Point(2, 85)
        Me.prbTime.Maximum = 30
        Me.prbTime.Name = "prbTime"
        Me.prbTime.Size = New System.Drawing.Size(84, 10)
        Me.prbTime.Step = 1
        Me.prbTime.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prbTime.TabIndex = 7
        Me.prbTime.Value = 30
        '
        'btnNoteShow
        '
        Me.btnNoteShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteShow.Image = Global.DalneNix.My.Resources.Resources.sOK
        Me.btnNoteShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNoteShow.Location = New System.Drawing.Point(90, 73)
        Me.btnNoteShow.Name = "btnNoteShow"
        Me.btnNoteShow.Size = New System.Drawing.Size(134, 20)
        Me.btnNoteShow.TabIndex = 5
        Me.btnNoteShow.Text = "노트보기(활성)"
        Me.btnNoteShow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNoteShow.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Image = Global.DalneNix.My.Resources.Resources.sNoteClose
        Me.btnClose.Location = New System.Drawing.Point(342, 73)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(23, 20)
        Me.btnClose.TabIndex = 4
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnWait
        '
        Me.btnWait.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWait.Location = New System.Drawing.Point(293, 73)
        Me.btnWait.Name = "btnWait"
        Me.btnWait.Size = New System.Drawing.Size(46, 20)
        Me.btnWait.TabIndex = 3
        Me.btnWait.Text = "연기"
        Me.btnWait.UseVisualStyleBackColor = True
        '
        'cobWaitTime
        '
        Me.cobWaitTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobWaitTime.FormattingEnabled = True
        Me.cobWaitTime.Items.AddRange(New Object() {"5분", "10분", "30분", "1시간", "2시간", "3시간", "1일"})
        Me.cobWaitTime.Location = New System.Drawing.Point(230, 73)
        Me.cobWaitTime.Name = "cobWaitTime"
        Me.cobWaitTime.Size = New System.Drawing.Size(59, 20)
        Me.cobWaitTime.TabIndex = 2
        '
        'labMsg
        '
        Me.labMsg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labMsg.Location = New System.Drawing.Point(101, 8)
        Me.labMsg.Name = "labMsg"
        Me.labMsg.Size = New System.Drawing.Size(262, 62)
        Me.labMsg.TabIndex = 1
        Me.labMsg.Text = "알람메시지 (노트제목 표시)"
        '
        'labScheduleDate
        '
        Me.labScheduleDate.BackColor = System.Drawing.Color.Transparent
        Me.labScheduleDate.Dock = System.Windows.Forms.DockStyle.Right
        Me.labScheduleDate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labScheduleDate.Location = New System.Drawing.Point(276, 0)
        Me.labScheduleDate.Name = "labScheduleDate"
        Me.labScheduleDate.Size = New System.Drawing.Size(93, 16)
        Me.labScheduleDate.TabIndex = 6
        Me.labScheduleDate.Text = "설정된 알람시간"
        Me.labScheduleDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timScheduleWait
        '
        Me.timScheduleWait.Interval = 1000
        '
        'labSubject
        '
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSubject.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labSubject.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labSubject.Location = New System.Drawing.Point(0, 0)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(276, 16)
        Me.labSubject.TabIndex = 9
        Me.labSubject.Text = "알람제목"
        Me.labSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labSubject)
        Me.Panel1.Controls.Add(Me.labScheduleDate)
        Me.Panel1.Location = New System.Drawing.Point(8, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 16)
        Me.Panel1.TabIndex = 2
        '
        'dlgAlarmMsg
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(384, 117)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dlgAlarmMsg"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "알람"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNoteShow As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnWait As System.Windows.Forms.Button
    Friend WithEvents cobWaitTime As System.Windows.Forms.ComboBox
    Friend WithEvents labMsg As System.Windows.Forms.Label
    Friend WithEvents labScheduleDate As System.Windows.Forms.Label
    Friend WithEvents prbTime As System.Windows.Forms.ProgressBar
    Friend WithEvents timScheduleWait As System.Windows.Forms.Timer
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
