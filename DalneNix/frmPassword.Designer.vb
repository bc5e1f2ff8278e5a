<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassword))
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCencle = New System.Windows.Forms.Button
        Me.labSubject = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(9, 22)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(161, 21)
        Me.txtPassword.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOk.Image = My.Resources.Resources.sOK
        Me.btnOk.Location = New System.Drawing.Point(176, 22)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(37, 21)
        Me.btnOk.TabIndex = 1
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCencle
        '
        Me.btnCencle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCencle.Image = My.Resources.Resources.sExit
        Me.btnCencle.Location = New System.Drawing.Point(219, 22)
        Me.btnCencle.Name = "btnCencle"
        Me.btnCencle.Size = New System.Drawing.Size(26, 21)
        Me.btnCencle.TabIndex = 2
        Me.btnCencle.UseVisualStyleBackColor = True
        '
        'labSubject
        '
        Me.labSubject.AutoSize = True
        Me.labSubject.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labSubject.Location = New System.Drawing.Point(7, 6)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(53, 12)
        Me.labSubject.TabIndex = 3
        Me.labSubject.Text = "노트제목"
        '
        'frmPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 48)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCencle)
        Me.Controls.Add(Me.labSubject)
        Me.Controls.Add(Me.txtPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Password"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents btnCencle As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents labSubject As System.Windows.Forms.Label
End Class
