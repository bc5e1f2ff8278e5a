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
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.labMsg = New System.Windows.Forms.Label()
        Me.labVersion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'labMsg
        '
        Me.labMsg.BackColor = System.Drawing.Color.Transparent
        Me.labMsg.ForeColor = System.Drawing.Color.Red
        Me.labMsg.Location = New System.Drawing.Point(1, 145)
        Me.labMsg.Name = "labMsg"
        Me.labMsg.Size = New System.Drawing.Size(321, 112)
        Me.labMsg.TabIndex = 18
        Me.labMsg.Text = "Wait..."
        '
        'labVersion
        '
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labVersion.Location = New System.Drawing.Point(258, 147)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(57, 16)
        Me.labVersion.TabIndex = 20
        Me.labVersion.Text = "1.1.1"
        Me.labVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(321, 261)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmStart"
        Me.Opacity = 0.9R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalneNix_Management"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents labMsg As System.Windows.Forms.Label
    Friend WithEvents labVersion As System.Windows.Forms.Label
End Class
