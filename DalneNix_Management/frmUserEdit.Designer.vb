<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserEdit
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
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.labGroup = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.labNickName = New System.Windows.Forms.Label()
        Me.txtNickName = New System.Windows.Forms.TextBox()
        Me.labEMail = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.labName = New System.Windows.Forms.Label()
        Me.txtGroupKey = New System.Windows.Forms.TextBox()
        Me.txtHitname = New System.Windows.Forms.TextBox()
        Me.txtGroup = New System.Windows.Forms.TextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.labClass = New System.Windows.Forms.Label()
        Me.labPlace = New System.Windows.Forms.Label()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.labOffice = New System.Windows.Forms.Label()
        Me.labIP = New System.Windows.Forms.Label()
        Me.grbMemo = New System.Windows.Forms.GroupBox()
        Me.txtMemo = New RichTextBoxEx()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnCancle = New System.Windows.Forms.ToolStripButton()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.grbMemo.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIP
        '
        Me.txtIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIP.Location = New System.Drawing.Point(99, 10)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(334, 21)
        Me.txtIP.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Location = New System.Drawing.Point(95, 13)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(113, 21)
        Me.txtName.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(472, 354)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "메모:"
        '
        'labGroup
        '
        Me.labGroup.Location = New System.Drawing.Point(10, 43)
        Me.labGroup.Name = "labGroup"
        Me.labGroup.Size = New System.Drawing.Size(83, 12)
        Me.labGroup.TabIndex = 16
        Me.labGroup.Text = "그룹"
        Me.labGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.labNickName)
        Me.GroupBox1.Controls.Add(Me.labGroup)
        Me.GroupBox1.Controls.Add(Me.txtNickName)
        Me.GroupBox1.Controls.Add(Me.labEMail)
        Me.GroupBox1.Controls.Add(Me.txtEMail)
        Me.GroupBox1.Controls.Add(Me.labName)
        Me.GroupBox1.Controls.Add(Me.txtGroupKey)
        Me.GroupBox1.Controls.Add(Me.txtHitname)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.txtGroup)
        Me.GroupBox1.Controls.Add(Me.txtPlace)
        Me.GroupBox1.Controls.Add(Me.labClass)
        Me.GroupBox1.Controls.Add(Me.labPlace)
        Me.GroupBox1.Controls.Add(Me.txtOffice)
        Me.GroupBox1.Controls.Add(Me.labOffice)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 124)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'labNickName
        '
        Me.labNickName.Location = New System.Drawing.Point(219, 17)
        Me.labNickName.Name = "labNickName"
        Me.labNickName.Size = New System.Drawing.Size(76, 12)
        Me.labNickName.TabIndex = 97
        Me.labNickName.Text = "낙네임"
        Me.labNickName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNickName
        '
        Me.txtNickName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNickName.Location = New System.Drawing.Point(298, 13)
        Me.txtNickName.Name = "txtNickName"
        Me.txtNickName.Size = New System.Drawing.Size(131, 21)
        Me.txtNickName.TabIndex = 3
        '
        'labEMail
        '
        Me.labEMail.Location = New System.Drawing.Point(10, 98)
        Me.labEMail.Name = "labEMail"
        Me.labEMail.Size = New System.Drawing.Size(83, 12)
        Me.labEMail.TabIndex = 97
        Me.labEMail.Text = "E-Mail"
        Me.labEMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMail
        '
        Me.txtEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEMail.Location = New System.Drawing.Point(96, 93)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(333, 21)
        Me.txtEMail.TabIndex = 8
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(9, 18)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(83, 12)
        Me.labName.TabIndex = 58
        Me.labName.Text = "성명"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroupKey
        '
        Me.txtGroupKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupKey.Location = New System.Drawing.Point(12, 39)
        Me.txtGroupKey.Name = "txtGroupKey"
        Me.txtGroupKey.ReadOnly = True
        Me.txtGroupKey.Size = New System.Drawing.Size(33, 21)
        Me.txtGroupKey.TabIndex = 94
        Me.txtGroupKey.Visible = False
        '
        'txtHitname
        '
        Me.txtHitname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHitname.Location = New System.Drawing.Point(298, 66)
        Me.txtHitname.Name = "txtHitname"
        Me.txtHitname.Size = New System.Drawing.Size(131, 21)
        Me.txtHitname.TabIndex = 7
        '
        'txtGroup
        '
        Me.txtGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup.Location = New System.Drawing.Point(95, 39)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.ReadOnly = True
        Me.txtGroup.Size = New System.Drawing.Size(113, 21)
        Me.txtGroup.TabIndex = 4
        '
        'txtPlace
        '
        Me.txtPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlace.Location = New System.Drawing.Point(95, 66)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(113, 21)
        Me.txtPlace.TabIndex = 6
        '
        'labClass
        '
        Me.labClass.Location = New System.Drawing.Point(221, 68)
        Me.labClass.Name = "labClass"
        Me.labClass.Size = New System.Drawing.Size(71, 12)
        Me.labClass.TabIndex = 27
        Me.labClass.Text = "직함"
        Me.labClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPlace
        '
        Me.labPlace.Location = New System.Drawing.Point(10, 68)
        Me.labPlace.Name = "labPlace"
        Me.labPlace.Size = New System.Drawing.Size(83, 12)
        Me.labPlace.TabIndex = 26
        Me.labPlace.Text = "부서"
        Me.labPlace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOffice
        '
        Me.txtOffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffice.Location = New System.Drawing.Point(298, 39)
        Me.txtOffice.Name = "txtOffice"
        Me.txtOffice.Size = New System.Drawing.Size(130, 21)
        Me.txtOffice.TabIndex = 5
        '
        'labOffice
        '
        Me.labOffice.Location = New System.Drawing.Point(221, 43)
        Me.labOffice.Name = "labOffice"
        Me.labOffice.Size = New System.Drawing.Size(71, 12)
        Me.labOffice.TabIndex = 24
        Me.labOffice.Text = "회사"
        Me.labOffice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIP
        '
        Me.labIP.Location = New System.Drawing.Point(43, 13)
        Me.labIP.Name = "labIP"
        Me.labIP.Size = New System.Drawing.Size(51, 12)
        Me.labIP.TabIndex = 95
        Me.labIP.Text = "IP"
        Me.labIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbMemo
        '
        Me.grbMemo.Controls.Add(Me.txtMemo)
        Me.grbMemo.Location = New System.Drawing.Point(5, 162)
        Me.grbMemo.Name = "grbMemo"
        Me.grbMemo.Size = New System.Drawing.Size(436, 100)
        Me.grbMemo.TabIndex = 61
        Me.grbMemo.TabStop = False
        Me.grbMemo.Text = "메모"
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.Color.White
        Me.txtMemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMemo.BulletStyle = RichTextBoxEx.AdvRichTextBulletStyle.Filled
        Me.txtMemo.BulletType = RichTextBoxEx.AdvRichTextBulletType.Custom
        Me.txtMemo.DetectUrls = True
        Me.txtMemo.HiglightColor = RichTextBoxEx.RtfColors.Black
        Me.txtMemo.Location = New System.Drawing.Point(10, 18)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.PrintDocument = Nothing
        Me.txtMemo.Size = New System.Drawing.Size(415, 71)
        Me.txtMemo.TabIndex = 9
        Me.txtMemo.Text = ""
        Me.txtMemo.TextColor = RichTextBoxEx.RtfColors.AutoColor
        Me.txtMemo.useBackgroundImage = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 266)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(453, 25)
        Me.ToolStrip1.TabIndex = 95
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
        'OpenFileDialog
        '
        '
        'frmUserEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 291)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grbMemo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.labIP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "주소록 편집"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbMemo.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labGroup As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHitname As System.Windows.Forms.TextBox
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents labClass As System.Windows.Forms.Label
    Friend WithEvents labPlace As System.Windows.Forms.Label
    Friend WithEvents txtOffice As System.Windows.Forms.TextBox
    Friend WithEvents labOffice As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents grbMemo As System.Windows.Forms.GroupBox
    Friend WithEvents txtMemo As RichTextBoxEx
    Friend WithEvents txtGroupKey As System.Windows.Forms.TextBox
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents labNickName As System.Windows.Forms.Label
    Friend WithEvents txtNickName As System.Windows.Forms.TextBox
    Friend WithEvents labIP As System.Windows.Forms.Label
    Friend WithEvents labEMail As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
