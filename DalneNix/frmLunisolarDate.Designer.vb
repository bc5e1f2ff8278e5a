<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLunisolarDate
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
        Me.mocDate = New System.Windows.Forms.MonthCalendar()
        Me.txtSolar = New System.Windows.Forms.MaskedTextBox()
        Me.txtLunisolar = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.labLunisolar = New System.Windows.Forms.Label()
        Me.chkLeapMonth = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mocDate
        '
        Me.mocDate.Location = New System.Drawing.Point(9, 10)
        Me.mocDate.Name = "mocDate"
        Me.mocDate.TabIndex = 0
        '
        'txtSolar
        '
        Me.txtSolar.Location = New System.Drawing.Point(44, 20)
        Me.txtSolar.Mask = "0000-00-00"
        Me.txtSolar.Name = "txtSolar"
        Me.txtSolar.Size = New System.Drawing.Size(98, 21)
        Me.txtSolar.TabIndex = 1
        Me.txtSolar.ValidatingType = GetType(Date)
        '
        'txtLunisolar
        '
        Me.txtLunisolar.Location = New System.Drawing.Point(44, 51)
        Me.txtLunisolar.Mask = "0000-00-00"
        Me.txtLunisolar.Name = "txtLunisolar"
        Me.txtLunisolar.Size = New System.Drawing.Size(98, 21)
        Me.txtLunisolar.TabIndex = 2
        Me.txtLunisolar.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "양력"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "음력"
        '
        'labLunisolar
        '
        Me.labLunisolar.AutoSize = True
        Me.labLunisolar.Location = New System.Drawing.Point(46, 79)
        Me.labLunisolar.Name = "labLunisolar"
        Me.labLunisolar.Size = New System.Drawing.Size(15, 12)
        Me.labLunisolar.TabIndex = 5
        Me.labLunisolar.Text = "()"
        '
        'chkLeapMonth
        '
        Me.chkLeapMonth.AutoSize = True
        Me.chkLeapMonth.Location = New System.Drawing.Point(147, 54)
        Me.chkLeapMonth.Name = "chkLeapMonth"
        Me.chkLeapMonth.Size = New System.Drawing.Size(48, 16)
        Me.chkLeapMonth.TabIndex = 6
        Me.chkLeapMonth.Text = "윤달"
        Me.chkLeapMonth.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.labLunisolar)
        Me.GroupBox1.Controls.Add(Me.chkLeapMonth)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLunisolar)
        Me.GroupBox1.Controls.Add(Me.txtSolar)
        Me.GroupBox1.Location = New System.Drawing.Point(234, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(205, 102)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.sClose
        Me.btnClose.Location = New System.Drawing.Point(234, 113)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(205, 59)
        Me.btnClose.TabIndex = 7
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmLunisolarDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 179)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.mocDate)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLunisolarDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "양력<->음력"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mocDate As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtSolar As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLunisolar As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents labLunisolar As System.Windows.Forms.Label
    Friend WithEvents chkLeapMonth As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
