<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupEdit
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
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.labMemo = New System.Windows.Forms.Label
        Me.txtText = New System.Windows.Forms.TextBox
        Me.labName = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.labParent = New System.Windows.Forms.Label
        Me.chkRoot = New System.Windows.Forms.CheckBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnCancle = New System.Windows.Forms.ToolStripButton
        Me.btnOk = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMemo
        '
        Me.txtMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMemo.Location = New System.Drawing.Point(60, 49)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(166, 59)
        Me.txtMemo.TabIndex = 34
        '
        'labMemo
        '
        Me.labMemo.Location = New System.Drawing.Point(5, 51)
        Me.labMemo.Name = "labMemo"
        Me.labMemo.Size = New System.Drawing.Size(52, 13)
        Me.labMemo.TabIndex = 33
        Me.labMemo.Text = "메모"
        Me.labMemo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText.Location = New System.Drawing.Point(60, 22)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(82, 20)
        Me.txtText.TabIndex = 32
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(5, 24)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(52, 13)
        Me.labName.TabIndex = 31
        Me.labName.Text = "이름"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.labParent)
        Me.GroupBox1.Controls.Add(Me.chkRoot)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Controls.Add(Me.labName)
        Me.GroupBox1.Controls.Add(Me.labMemo)
        Me.GroupBox1.Controls.Add(Me.txtText)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 117)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'labParent
        '
        Me.labParent.AutoSize = True
        Me.labParent.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labParent.Location = New System.Drawing.Point(9, 3)
        Me.labParent.Name = "labParent"
        Me.labParent.Size = New System.Drawing.Size(42, 13)
        Me.labParent.TabIndex = 58
        Me.labParent.Text = "Root ->"
        Me.labParent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRoot
        '
        Me.chkRoot.AutoSize = True
        Me.chkRoot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRoot.Location = New System.Drawing.Point(147, 24)
        Me.chkRoot.Name = "chkRoot"
        Me.chkRoot.Size = New System.Drawing.Size(59, 17)
        Me.chkRoot.TabIndex = 35
        Me.chkRoot.Text = "최상위"
        Me.chkRoot.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 120)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(241, 25)
        Me.ToolStrip1.TabIndex = 97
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
        'frmGroupEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(241, 145)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGroupEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Group"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents labMemo As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRoot As System.Windows.Forms.CheckBox
    Friend WithEvents labParent As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
End Class
