<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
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
    '코드 편집기는 사용하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmuNotifyIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPlus = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuList = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAboue = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.timProcess = New System.Windows.Forms.Timer(Me.components)
        Me.timSchedule = New System.Windows.Forms.Timer(Me.components)
        Me.labDisplayCnt = New System.Windows.Forms.Label
        Me.labVersion = New System.Windows.Forms.Label
        Me.labMsg = New System.Windows.Forms.Label
        Me.timLanguage = New System.Windows.Forms.Timer(Me.components)
        Me.cmuNotifyIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon.BalloonTipText = "DalneNix"
        Me.NotifyIcon.BalloonTipTitle = "DalneNix [ Computer Post-It ]"
        Me.NotifyIcon.ContextMenuStrip = Me.cmuNotifyIcon
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "DalneNix"
        Me.NotifyIcon.Visible = True
        '
        'cmuNotifyIcon
        '
        Me.cmuNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuPlus, Me.ToolStripMenuItem1, Me.mnuList, Me.mnuUser, Me.ToolStripMenuItem4, Me.mnuManagement, Me.mnuConfig, Me.ToolStripMenuItem3, Me.mnuUpdate, Me.mnuAboue, Me.ToolStripMenuItem2, Me.mnuExit})
        Me.cmuNotifyIcon.Name = "cmuNotifyIcon"
        Me.cmuNotifyIcon.Size = New System.Drawing.Size(153, 248)
        '
        'mnuNew
        '
        Me.mnuNew.Image = My.Resources.Resources.sDocumentAdd
        Me.mnuNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeyDisplayString = ""
        Me.mnuNew.Size = New System.Drawing.Size(152, 22)
        Me.mnuNew.Text = "새노트"
        '
        'mnuPlus
        '
        Me.mnuPlus.Image = My.Resources.Resources.plus
        Me.mnuPlus.Name = "mnuPlus"
        Me.mnuPlus.Size = New System.Drawing.Size(152, 22)
        Me.mnuPlus.Text = "에드온"
        Me.mnuPlus.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuList
        '
        Me.mnuList.Image = My.Resources.Resources.sNoteBook
        Me.mnuList.Name = "mnuList"
        Me.mnuList.Size = New System.Drawing.Size(152, 22)
        Me.mnuList.Text = "노트"
        '
        'mnuUser
        '
        Me.mnuUser.Image = My.Resources.Resources.sUser
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(152, 22)
        Me.mnuUser.Text = "사용자"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(149, 6)
        '
        'mnuManagement
        '
        Me.mnuManagement.Image = My.Resources.Resources.sManagement
        Me.mnuManagement.Name = "mnuManagement"
        Me.mnuManagement.Size = New System.Drawing.Size(152, 22)
        Me.mnuManagement.Text = "Management"
        '
        'mnuConfig
        '
        Me.mnuConfig.Image = My.Resources.Resources.sConfig
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.Size = New System.Drawing.Size(152, 22)
        Me.mnuConfig.Text = "환경설정"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(149, 6)
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Image = My.Resources.Resources.UpdateSearch
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(152, 22)
        Me.mnuUpdate.Text = "최신버젼확인"
        '
        'mnuAboue
        '
        Me.mnuAboue.Image = My.Resources.Resources.sInfo1
        Me.mnuAboue.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAboue.Name = "mnuAboue"
        Me.mnuAboue.Size = New System.Drawing.Size(152, 22)
        Me.mnuAboue.Text = "정보"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Image = My.Resources.Resources.sExit
        Me.mnuExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "종료(&X)"
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'timProcess
        '
        Me.timProcess.Enabled = True
        Me.timProcess.Interval = 1000
        '
        'timSchedule
        '
        Me.timSchedule.Interval = 30000
        '
        'labDisplayCnt
        '
        Me.labDisplayCnt.BackColor = System.Drawing.Color.Transparent
        Me.labDisplayCnt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labDisplayCnt.Location = New System.Drawing.Point(195, 185)
        Me.labDisplayCnt.Name = "labDisplayCnt"
        Me.labDisplayCnt.Size = New System.Drawing.Size(159, 14)
        Me.labDisplayCnt.TabIndex = 20
        Me.labDisplayCnt.Text = "."
        Me.labDisplayCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labVersion
        '
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.ForeColor = System.Drawing.Color.DimGray
        Me.labVersion.Location = New System.Drawing.Point(11, 10)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(341, 15)
        Me.labVersion.TabIndex = 19
        Me.labVersion.Text = "1.1.1"
        Me.labVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labMsg
        '
        Me.labMsg.BackColor = System.Drawing.Color.Transparent
        Me.labMsg.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labMsg.ForeColor = System.Drawing.Color.Gray
        Me.labMsg.Location = New System.Drawing.Point(11, 70)
        Me.labMsg.Name = "labMsg"
        Me.labMsg.Size = New System.Drawing.Size(341, 129)
        Me.labMsg.TabIndex = 18
        Me.labMsg.Text = "Wait..."
        Me.labMsg.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'timLanguage
        '
        Me.timLanguage.Interval = 3000
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(362, 208)
        Me.Controls.Add(Me.labDisplayCnt)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labMsg)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmStart"
        Me.Opacity = 0.9
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalneNix5.exe"
        Me.cmuNotifyIcon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmuNotifyIcon As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents mnuAboue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timProcess As System.Windows.Forms.Timer
    Friend WithEvents mnuUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timSchedule As System.Windows.Forms.Timer
    Friend WithEvents labDisplayCnt As System.Windows.Forms.Label
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents labMsg As System.Windows.Forms.Label
    Friend WithEvents mnuManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents timLanguage As System.Windows.Forms.Timer
    Friend WithEvents mnuList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator

End Class
