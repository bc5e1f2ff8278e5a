<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendMessage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendMessage))
        Me.panTop = New System.Windows.Forms.Panel
        Me.labState = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labIP = New System.Windows.Forms.Label
        Me.btnFileSend = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.panBottom = New System.Windows.Forms.Panel
        Me.txtMsg = New WordEditEx.WordEditEx
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnSend = New System.Windows.Forms.Button
        Me.txtMsgList = New RichTextBoxEx
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.timSendError = New System.Windows.Forms.Timer(Me.components)
        Me.panTop.SuspendLayout()
        Me.panBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTop.Controls.Add(Me.labState)
        Me.panTop.Controls.Add(Me.labName)
        Me.panTop.Controls.Add(Me.labIP)
        Me.panTop.Controls.Add(Me.btnFileSend)
        Me.panTop.Controls.Add(Me.btnClear)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(3, 3)
        Me.panTop.Name = "panTop"
        Me.panTop.Padding = New System.Windows.Forms.Padding(2)
        Me.panTop.Size = New System.Drawing.Size(310, 23)
        Me.panTop.TabIndex = 0
        '
        'labState
        '
        Me.labState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labState.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labState.Location = New System.Drawing.Point(41, 2)
        Me.labState.Name = "labState"
        Me.labState.Size = New System.Drawing.Size(178, 17)
        Me.labState.TabIndex = 2
        Me.labState.Text = "Wait..."
        Me.labState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labName
        '
        Me.labName.AutoSize = True
        Me.labName.Dock = System.Windows.Forms.DockStyle.Left
        Me.labName.Location = New System.Drawing.Point(2, 2)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(39, 12)
        Me.labName.TabIndex = 0
        Me.labName.Text = "Name"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIP
        '
        Me.labIP.Dock = System.Windows.Forms.DockStyle.Right
        Me.labIP.Location = New System.Drawing.Point(219, 2)
        Me.labIP.Name = "labIP"
        Me.labIP.Size = New System.Drawing.Size(53, 17)
        Me.labIP.TabIndex = 1
        Me.labIP.Text = "127.0.0.1"
        Me.labIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFileSend
        '
        Me.btnFileSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFileSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFileSend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFileSend.Image = My.Resources.Resources.attach
        Me.btnFileSend.Location = New System.Drawing.Point(272, 2)
        Me.btnFileSend.Name = "btnFileSend"
        Me.btnFileSend.Size = New System.Drawing.Size(17, 17)
        Me.btnFileSend.TabIndex = 4
        Me.btnFileSend.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear.Image = My.Resources.Resources.sErase
        Me.btnClear.Location = New System.Drawing.Point(289, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(17, 17)
        Me.btnClear.TabIndex = 3
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'panBottom
        '
        Me.panBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panBottom.Controls.Add(Me.txtMsg)
        Me.panBottom.Controls.Add(Me.Panel4)
        Me.panBottom.Controls.Add(Me.btnSend)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(3, 206)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Padding = New System.Windows.Forms.Padding(3)
        Me.panBottom.Size = New System.Drawing.Size(310, 113)
        Me.panBottom.TabIndex = 1
        '
        'txtMsg
        '
        Me.txtMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMsg.Location = New System.Drawing.Point(3, 3)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Rtf = resources.GetString("txtMsg.Rtf")
        Me.txtMsg.SelectionStart = 0
        Me.txtMsg.setExpandControl = True
        Me.txtMsg.setFileControl = False
        Me.txtMsg.Size = New System.Drawing.Size(233, 105)
        Me.txtMsg.TabIndex = 5
        Me.txtMsg.TabSpace = 4
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(236, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(13, 105)
        Me.Panel4.TabIndex = 1
        '
        'btnSend
        '
        Me.btnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSend.Image = My.Resources.Resources.sChat
        Me.btnSend.Location = New System.Drawing.Point(249, 3)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(56, 105)
        Me.btnSend.TabIndex = 3
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtMsgList
        '
        Me.txtMsgList.BackColor = System.Drawing.Color.White
        Me.txtMsgList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMsgList.BulletStyle = CType(1024, RichTextBoxEx.AdvRichTextBulletStyle)
        Me.txtMsgList.BulletType = CType(1, RichTextBoxEx.AdvRichTextBulletType)
        Me.txtMsgList.DetectUrls = True
        Me.txtMsgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMsgList.HiglightColor = CType(15, RichTextBoxEx.RtfColors)
        Me.txtMsgList.Location = New System.Drawing.Point(5, 5)
        Me.txtMsgList.Name = "txtMsgList"
        Me.txtMsgList.PrintDocument = Nothing
        Me.txtMsgList.Size = New System.Drawing.Size(300, 170)
        Me.txtMsgList.TabIndex = 2
        Me.txtMsgList.Text = ""
        Me.txtMsgList.TextColor = CType(0, RichTextBoxEx.RtfColors)
        Me.txtMsgList.useBackgroundImage = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.txtMsgList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(310, 180)
        Me.Panel1.TabIndex = 3
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'timSendError
        '
        Me.timSendError.Enabled = True
        '
        'frmSendMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 322)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.panTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSendMessage"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Message Send"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.panBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents labIP As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labState As System.Windows.Forms.Label
    Friend WithEvents txtMsg As WordEditEx.WordEditEx
    Friend WithEvents txtMsgList As RichTextBoxEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnFileSend As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents timSendError As System.Windows.Forms.Timer
End Class
