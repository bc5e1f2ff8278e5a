<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSystemOff
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing then
                components.Dispose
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSystemOff))
        Me.picExit = New System.Windows.Forms.PictureBox
        Me.labMsg = New System.Windows.Forms.Label
        Me.picRun = New System.Windows.Forms.PictureBox
        Me.prbTime = New System.Windows.Forms.ProgressBar
        Me.timScheduleWait = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picExit.Image = My.Resources.Resources.exits
        Me.picExit.Location = New System.Drawing.Point(147, 102)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(32, 32)
        Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExit.TabIndex = 0
        Me.picExit.TabStop = False
        '
        'labMsg
        '
        Me.labMsg.BackColor = System.Drawing.Color.Transparent
        Me.labMsg.ForeColor = System.Drawing.Color.DarkRed
        Me.labMsg.Location = New System.Drawing.Point(12, 55)
        Me.labMsg.Name = "labMsg"
        Me.labMsg.Size = New System.Drawing.Size(165, 12)
        Me.labMsg.TabIndex = 1
        Me.labMsg.Text = "컴퓨터 로그오프..."
        Me.labMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRun
        '
        Me.picRun.BackColor = System.Drawing.Color.Transparent
        Me.picRun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRun.Image = My.Resources.Resources.Apply
        Me.picRun.Location = New System.Drawing.Point(111, 102)
        Me.picRun.Name = "picRun"
        Me.picRun.Size = New System.Drawing.Size(32, 32)
        Me.picRun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRun.TabIndex = 2
        Me.picRun.TabStop = False
        '
        'prbTime
        '
        Me.prbTime.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.prbTime.Location = New System.Drawing.Point(6, 124)
        Me.prbTime.Maximum = 30
        Me.prbTime.Name = "prbTime"
        Me.prbTime.Size = New System.Drawing.Size(100, 10)
        Me.prbTime.Step = 1
        Me.prbTime.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prbTime.TabIndex = 8
        Me.prbTime.Value = 30
        '
        'timScheduleWait
        '
        Me.timScheduleWait.Interval = 1000
        '
        'dlgSystemOff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(180, 135)
        Me.Controls.Add(Me.prbTime)
        Me.Controls.Add(Me.picRun)
        Me.Controls.Add(Me.labMsg)
        Me.Controls.Add(Me.picExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dlgSystemOff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dlgSystemOff"
        Me.TopMost = True
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents labMsg As System.Windows.Forms.Label
    Friend WithEvents picRun As System.Windows.Forms.PictureBox
    Friend WithEvents prbTime As System.Windows.Forms.ProgressBar
    Friend WithEvents timScheduleWait As System.Windows.Forms.Timer
End Class
