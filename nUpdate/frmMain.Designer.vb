<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.labSpeed = New System.Windows.Forms.Label
        Me.labMsg = New System.Windows.Forms.Label
        Me.labSpeedT = New System.Windows.Forms.Label
        Me.t1 = New System.Windows.Forms.Panel
        Me.txtUpdateMsg = New System.Windows.Forms.TextBox
        Me.labUpdateMsg = New System.Windows.Forms.Label
        Me.t5 = New System.Windows.Forms.Panel
        Me.t4 = New System.Windows.Forms.Panel
        Me.t3 = New System.Windows.Forms.Panel
        Me.t2 = New System.Windows.Forms.Panel
        Me.l4 = New System.Windows.Forms.Panel
        Me.l3 = New System.Windows.Forms.Panel
        Me.l2 = New System.Windows.Forms.Panel
        Me.l1 = New System.Windows.Forms.Panel
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.TimStart = New System.Windows.Forms.Timer(Me.components)
        Me.timRun = New System.Windows.Forms.Timer(Me.components)
        Me.timWait = New System.Windows.Forms.Timer(Me.components)
        Me.chkAutoRun = New System.Windows.Forms.CheckBox
        Me.prbMain = New nUpdate.LabelWithBar
        Me.lsvFile = New nUpdate.ListViewEx
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.sppLoad = New nUpdate.SpinningProgress
        Me.grpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.sppLoad)
        Me.grpMain.Controls.Add(Me.labSpeed)
        Me.grpMain.Controls.Add(Me.labMsg)
        Me.grpMain.Controls.Add(Me.labSpeedT)
        Me.grpMain.Controls.Add(Me.prbMain)
        Me.grpMain.Controls.Add(Me.lsvFile)
        Me.grpMain.Controls.Add(Me.t1)
        Me.grpMain.Controls.Add(Me.txtUpdateMsg)
        Me.grpMain.Controls.Add(Me.labUpdateMsg)
        Me.grpMain.Controls.Add(Me.t5)
        Me.grpMain.Controls.Add(Me.t4)
        Me.grpMain.Controls.Add(Me.t3)
        Me.grpMain.Controls.Add(Me.t2)
        Me.grpMain.Controls.Add(Me.l4)
        Me.grpMain.Controls.Add(Me.l3)
        Me.grpMain.Controls.Add(Me.l2)
        Me.grpMain.Controls.Add(Me.l1)
        Me.grpMain.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpMain.Location = New System.Drawing.Point(11, 11)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(409, 237)
        Me.grpMain.TabIndex = 0
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Loading..."
        '
        'labSpeed
        '
        Me.labSpeed.AutoSize = True
        Me.labSpeed.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labSpeed.Location = New System.Drawing.Point(335, 19)
        Me.labSpeed.Name = "labSpeed"
        Me.labSpeed.Size = New System.Drawing.Size(17, 12)
        Me.labSpeed.TabIndex = 19
        Me.labSpeed.Text = "..."
        Me.labSpeed.Visible = False
        '
        'labMsg
        '
        Me.labMsg.AutoSize = True
        Me.labMsg.ForeColor = System.Drawing.Color.Gray
        Me.labMsg.Location = New System.Drawing.Point(29, 19)
        Me.labMsg.Name = "labMsg"
        Me.labMsg.Size = New System.Drawing.Size(17, 12)
        Me.labMsg.TabIndex = 25
        Me.labMsg.Text = "..."
        Me.labMsg.Visible = False
        '
        'labSpeedT
        '
        Me.labSpeedT.AutoSize = True
        Me.labSpeedT.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labSpeedT.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labSpeedT.Location = New System.Drawing.Point(279, 20)
        Me.labSpeedT.Name = "labSpeedT"
        Me.labSpeedT.Size = New System.Drawing.Size(49, 12)
        Me.labSpeedT.TabIndex = 18
        Me.labSpeedT.Text = "Speed :"
        Me.labSpeedT.Visible = False
        '
        't1
        '
        Me.t1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.t1.Location = New System.Drawing.Point(39, 185)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(20, 20)
        Me.t1.TabIndex = 0
        '
        'txtUpdateMsg
        '
        Me.txtUpdateMsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtUpdateMsg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUpdateMsg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtUpdateMsg.Location = New System.Drawing.Point(27, 23)
        Me.txtUpdateMsg.Multiline = True
        Me.txtUpdateMsg.Name = "txtUpdateMsg"
        Me.txtUpdateMsg.ReadOnly = True
        Me.txtUpdateMsg.Size = New System.Drawing.Size(352, 153)
        Me.txtUpdateMsg.TabIndex = 13
        '
        'labUpdateMsg
        '
        Me.labUpdateMsg.AutoSize = True
        Me.labUpdateMsg.ForeColor = System.Drawing.Color.RoyalBlue
        Me.labUpdateMsg.Location = New System.Drawing.Point(37, 214)
        Me.labUpdateMsg.Name = "labUpdateMsg"
        Me.labUpdateMsg.Size = New System.Drawing.Size(133, 12)
        Me.labUpdateMsg.TabIndex = 12
        Me.labUpdateMsg.Text = "업데이트 정보 확인중..."
        '
        't5
        '
        Me.t5.BackColor = System.Drawing.Color.LightGray
        Me.t5.Location = New System.Drawing.Point(346, 185)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(20, 20)
        Me.t5.TabIndex = 11
        '
        't4
        '
        Me.t4.BackColor = System.Drawing.Color.LightGray
        Me.t4.Location = New System.Drawing.Point(271, 185)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(20, 20)
        Me.t4.TabIndex = 9
        '
        't3
        '
        Me.t3.BackColor = System.Drawing.Color.LightGray
        Me.t3.Location = New System.Drawing.Point(195, 185)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(20, 20)
        Me.t3.TabIndex = 7
        '
        't2
        '
        Me.t2.BackColor = System.Drawing.Color.LightGray
        Me.t2.Location = New System.Drawing.Point(117, 185)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(20, 20)
        Me.t2.TabIndex = 5
        '
        'l4
        '
        Me.l4.BackColor = System.Drawing.Color.LightGray
        Me.l4.Location = New System.Drawing.Point(290, 193)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(60, 5)
        Me.l4.TabIndex = 10
        '
        'l3
        '
        Me.l3.BackColor = System.Drawing.Color.LightGray
        Me.l3.Location = New System.Drawing.Point(214, 193)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(60, 5)
        Me.l3.TabIndex = 8
        '
        'l2
        '
        Me.l2.BackColor = System.Drawing.Color.LightGray
        Me.l2.Location = New System.Drawing.Point(136, 193)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(60, 5)
        Me.l2.TabIndex = 6
        '
        'l1
        '
        Me.l1.BackColor = System.Drawing.Color.LightGray
        Me.l1.Location = New System.Drawing.Point(58, 193)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(60, 5)
        Me.l1.TabIndex = 4
        '
        'btnNext
        '
        Me.btnNext.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnNext.Location = New System.Drawing.Point(250, 254)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(116, 30)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "다음"
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Visible = False
        '
        'btnEnd
        '
        Me.btnEnd.ForeColor = System.Drawing.Color.DarkMagenta
        Me.btnEnd.Location = New System.Drawing.Point(372, 254)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(48, 30)
        Me.btnEnd.TabIndex = 2
        Me.btnEnd.Text = "종료"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'TimStart
        '
        Me.TimStart.Interval = 300
        '
        'timRun
        '
        Me.timRun.Interval = 2500
        '
        'timWait
        '
        Me.timWait.Interval = 1000
        '
        'chkAutoRun
        '
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoRun.Checked = True
        Me.chkAutoRun.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoRun.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.chkAutoRun.Location = New System.Drawing.Point(12, 261)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(232, 16)
        Me.chkAutoRun.TabIndex = 14
        Me.chkAutoRun.Text = "업그래이드 완료후 프로그램 자동 시작"
        Me.chkAutoRun.UseVisualStyleBackColor = False
        '
        'prbMain
        '
        Me.prbMain.BackColor = System.Drawing.Color.White
        Me.prbMain.BarColor = System.Drawing.Color.Red
        Me.prbMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.prbMain.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.prbMain.Location = New System.Drawing.Point(28, 161)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(349, 17)
        Me.prbMain.TabIndex = 24
        Me.prbMain.Text = "Wait"
        Me.prbMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.prbMain.Visible = False
        '
        'lsvFile
        '
        Me.lsvFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lsvFile.Location = New System.Drawing.Point(27, 35)
        Me.lsvFile.Name = "lsvFile"
        Me.lsvFile.Size = New System.Drawing.Size(352, 120)
        Me.lsvFile.TabIndex = 14
        Me.lsvFile.UseCompatibleStateImageBehavior = False
        Me.lsvFile.View = System.Windows.Forms.View.Details
        Me.lsvFile.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "State"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 30
        '
        'sppLoad
        '
        Me.sppLoad.Location = New System.Drawing.Point(182, 85)
        Me.sppLoad.Name = "sppLoad"
        Me.sppLoad.Size = New System.Drawing.Size(40, 40)
        Me.sppLoad.TabIndex = 26
        Me.sppLoad.TransistionSegment = 9
        Me.sppLoad.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 291)
        Me.Controls.Add(Me.chkAutoRun)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.grpMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "nUpdate"
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents t1 As System.Windows.Forms.Panel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents t5 As System.Windows.Forms.Panel
    Friend WithEvents t4 As System.Windows.Forms.Panel
    Friend WithEvents t3 As System.Windows.Forms.Panel
    Friend WithEvents t2 As System.Windows.Forms.Panel
    Friend WithEvents l4 As System.Windows.Forms.Panel
    Friend WithEvents l3 As System.Windows.Forms.Panel
    Friend WithEvents l2 As System.Windows.Forms.Panel
    Friend WithEvents l1 As System.Windows.Forms.Panel
    Friend WithEvents labUpdateMsg As System.Windows.Forms.Label
    Friend WithEvents TimStart As System.Windows.Forms.Timer
    Friend WithEvents timRun As System.Windows.Forms.Timer
    Friend WithEvents timWait As System.Windows.Forms.Timer
    Friend WithEvents txtUpdateMsg As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoRun As System.Windows.Forms.CheckBox
    Friend WithEvents lsvFile As nUpdate.ListViewEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents labMsg As System.Windows.Forms.Label
    Friend WithEvents prbMain As nUpdate.LabelWithBar
    Friend WithEvents labSpeed As System.Windows.Forms.Label
    Friend WithEvents labSpeedT As System.Windows.Forms.Label
    Friend WithEvents sppLoad As nUpdate.SpinningProgress
End Class
