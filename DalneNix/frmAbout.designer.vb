<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lnkHomepage = New System.Windows.Forms.LinkLabel
        Me.labLicensesMsg = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.labVersion = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.labVersionInformation = New System.Windows.Forms.Label
        Me.lstVersion = New System.Windows.Forms.ListBox
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkHomepage
        '
        Me.lnkHomepage.BackColor = System.Drawing.Color.Transparent
        Me.lnkHomepage.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lnkHomepage.LinkColor = System.Drawing.SystemColors.Desktop
        Me.lnkHomepage.Location = New System.Drawing.Point(100, 203)
        Me.lnkHomepage.Name = "lnkHomepage"
        Me.lnkHomepage.Size = New System.Drawing.Size(303, 21)
        Me.lnkHomepage.TabIndex = 13
        Me.lnkHomepage.TabStop = True
        Me.lnkHomepage.Text = "Home : http://home.example/comits"
        Me.lnkHomepage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labLicensesMsg
        '
        Me.labLicensesMsg.BackColor = System.Drawing.Color.Transparent
        Me.labLicensesMsg.ForeColor = System.Drawing.Color.DarkRed
        Me.labLicensesMsg.Location = New System.Drawing.Point(8, 138)
        Me.labLicensesMsg.Name = "labLicensesMsg"
        Me.labLicensesMsg.Size = New System.Drawing.Size(396, 78)
        Me.labLicensesMsg.TabIndex = 16
        Me.labLicensesMsg.Text = "주의: 이 소프트웨어의 프리웨어로 자유롭게 복사할 수 있고 누구에게나 수정되지 않은 원본을" & _
            " 무료로 복사해 줄 수 있으며 전자적인 수단을 통해 무료로 배포할 수 있습니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 그러나 제" & _
            "작자의 서면 동의 없이 복사 및 배포에 대한 대가로 요금을 부과해서는 안됩니다."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.labVersion)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.labVersionInformation)
        Me.GroupBox1.Controls.Add(Me.lnkHomepage)
        Me.GroupBox1.Controls.Add(Me.lstVersion)
        Me.GroupBox1.Controls.Add(Me.labLicensesMsg)
        Me.GroupBox1.Location = New System.Drawing.Point(3, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 242)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(89, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'labVersion
        '
        Me.labVersion.Dock = System.Windows.Forms.DockStyle.Top
        Me.labVersion.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labVersion.Location = New System.Drawing.Point(3, 17)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(403, 23)
        Me.labVersion.TabIndex = 23
        Me.labVersion.Text = "Computer Pose-It 'DalneNix'  Version 1.1.1.1"
        Me.labVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(214, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 12)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Copyright 2007 by Park Seo-yun"
        '
        'labVersionInformation
        '
        Me.labVersionInformation.ForeColor = System.Drawing.Color.DarkGray
        Me.labVersionInformation.Location = New System.Drawing.Point(101, 40)
        Me.labVersionInformation.Name = "labVersionInformation"
        Me.labVersionInformation.Size = New System.Drawing.Size(303, 17)
        Me.labVersionInformation.TabIndex = 21
        Me.labVersionInformation.Text = "Version Information :"
        Me.labVersionInformation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstVersion
        '
        Me.lstVersion.BackColor = System.Drawing.SystemColors.Window
        Me.lstVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstVersion.Font = New System.Drawing.Font("GulimChe", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lstVersion.FormattingEnabled = True
        Me.lstVersion.ItemHeight = 12
        Me.lstVersion.Location = New System.Drawing.Point(103, 60)
        Me.lstVersion.Name = "lstVersion"
        Me.lstVersion.Size = New System.Drawing.Size(301, 74)
        Me.lstVersion.TabIndex = 20
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClose.Image = My.Resources.Resources.sExit
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(23, 22)
        Me.btnClose.Text = "Close"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 239)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(416, 25)
        Me.ToolStrip1.TabIndex = 98
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(416, 264)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents labLicensesMsg As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents labVersionInformation As System.Windows.Forms.Label
    Friend WithEvents lstVersion As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
