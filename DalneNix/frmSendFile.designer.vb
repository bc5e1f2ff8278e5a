<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendFile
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.panSendFileList = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lwbTotal = New LabelWithBar
        Me.timSendFile = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(388, 23)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'panSendFileList
        '
        Me.panSendFileList.AutoScroll = True
        Me.panSendFileList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panSendFileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSendFileList.Location = New System.Drawing.Point(3, 26)
        Me.panSendFileList.Name = "panSendFileList"
        Me.panSendFileList.Padding = New System.Windows.Forms.Padding(3)
        Me.panSendFileList.Size = New System.Drawing.Size(388, 468)
        Me.panSendFileList.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lwbTotal)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 494)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(388, 17)
        Me.Panel3.TabIndex = 2
        '
        'lwbTotal
        '
        Me.lwbTotal.BarColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lwbTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwbTotal.Location = New System.Drawing.Point(3, 3)
        Me.lwbTotal.Name = "lwbTotal"
        Me.lwbTotal.Size = New System.Drawing.Size(382, 11)
        Me.lwbTotal.TabIndex = 0
        Me.lwbTotal.Text = "4234234 / 4324234 (44%)"
        Me.lwbTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lwbTotal.Value = 44
        '
        'timSendFile
        '
        Me.timSendFile.Enabled = True
        '
        'frmSendFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 514)
        Me.Controls.Add(Me.panSendFileList)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Name = "frmSendFile"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "File Sending"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panSendFileList As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lwbTotal As LabelWithBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents timSendFile As System.Windows.Forms.Timer
End Class
