<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendNote))
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.panNote = New System.Windows.Forms.Panel()
        Me.txtText = New System.Windows.Forms.RichTextBox()
        Me.panSubject = New System.Windows.Forms.Panel()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnSendEMail = New System.Windows.Forms.Button()
        Me.chkAttachFile = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lsvUser = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSendMessage = New System.Windows.Forms.Button()
        Me.btnSelectChange = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnSelectClear = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnAllSelect = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cobViewType = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.btnStateCheck = New System.Windows.Forms.Button()
        Me.cobViewGroup = New System.Windows.Forms.ComboBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel5.SuspendLayout()
        Me.panNote.SuspendLayout()
        Me.panSubject.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.panNote)
        Me.Panel5.Controls.Add(Me.Panel11)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(419, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel5.Size = New System.Drawing.Size(205, 300)
        Me.Panel5.TabIndex = 44
        '
        'panNote
        '
        Me.panNote.BackColor = System.Drawing.Color.Yellow
        Me.panNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panNote.Controls.Add(Me.txtText)
        Me.panNote.Controls.Add(Me.panSubject)
        Me.panNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNote.Location = New System.Drawing.Point(3, 3)
        Me.panNote.Name = "panNote"
        Me.panNote.Padding = New System.Windows.Forms.Padding(3)
        Me.panNote.Size = New System.Drawing.Size(199, 227)
        Me.panNote.TabIndex = 42
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtText.Location = New System.Drawing.Point(3, 23)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(189, 197)
        Me.txtText.TabIndex = 1
        Me.txtText.Text = ""
        '
        'panSubject
        '
        Me.panSubject.Controls.Add(Me.labSubject)
        Me.panSubject.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSubject.Location = New System.Drawing.Point(3, 3)
        Me.panSubject.Name = "panSubject"
        Me.panSubject.Size = New System.Drawing.Size(189, 20)
        Me.panSubject.TabIndex = 0
        '
        'labSubject
        '
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSubject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSubject.Location = New System.Drawing.Point(0, 0)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(189, 20)
        Me.labSubject.TabIndex = 1
        Me.labSubject.Text = "제목"
        Me.labSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.btnSend)
        Me.Panel11.Controls.Add(Me.Panel6)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(3, 230)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel11.Size = New System.Drawing.Size(199, 67)
        Me.Panel11.TabIndex = 43
        '
        'btnSend
        '
        Me.btnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSend.Location = New System.Drawing.Point(3, 3)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(71, 61)
        Me.btnSend.TabIndex = 41
        Me.btnSend.Text = "IP전송"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnSendEMail)
        Me.Panel6.Controls.Add(Me.chkAttachFile)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(74, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(122, 61)
        Me.Panel6.TabIndex = 43
        '
        'btnSendEMail
        '
        Me.btnSendEMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendEMail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSendEMail.Location = New System.Drawing.Point(0, 0)
        Me.btnSendEMail.Name = "btnSendEMail"
        Me.btnSendEMail.Size = New System.Drawing.Size(122, 33)
        Me.btnSendEMail.TabIndex = 42
        Me.btnSendEMail.Text = "이메일전송"
        Me.btnSendEMail.UseVisualStyleBackColor = True
        Me.btnSendEMail.Visible = False
        '
        'chkAttachFile
        '
        Me.chkAttachFile.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAttachFile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkAttachFile.Location = New System.Drawing.Point(0, 33)
        Me.chkAttachFile.Name = "chkAttachFile"
        Me.chkAttachFile.Size = New System.Drawing.Size(122, 28)
        Me.chkAttachFile.TabIndex = 43
        Me.chkAttachFile.Text = "With file attachment"
        Me.chkAttachFile.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lsvUser)
        Me.Panel7.Controls.Add(Me.Panel2)
        Me.Panel7.Controls.Add(Me.Panel1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(419, 300)
        Me.Panel7.TabIndex = 45
        '
        'lsvUser
        '
        Me.lsvUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvUser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lsvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvUser.FullRowSelect = True
        Me.lsvUser.Location = New System.Drawing.Point(0, 28)
        Me.lsvUser.Name = "lsvUser"
        Me.lsvUser.Size = New System.Drawing.Size(419, 243)
        Me.lsvUser.TabIndex = 36
        Me.lsvUser.UseCompatibleStateImageBehavior = False
        Me.lsvUser.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "이름"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "그룹(H)"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "IP"
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "상태"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "메모"
        Me.ColumnHeader6.Width = 180
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnSendMessage)
        Me.Panel2.Controls.Add(Me.btnSelectChange)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.btnSelectClear)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.btnAllSelect)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.btnReload)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(419, 29)
        Me.Panel2.TabIndex = 35
        '
        'btnSendMessage
        '
        Me.btnSendMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMessage.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSendMessage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendMessage.Image = My.Resources.Resources.sChat
        Me.btnSendMessage.Location = New System.Drawing.Point(375, 3)
        Me.btnSendMessage.Name = "btnSendMessage"
        Me.btnSendMessage.Size = New System.Drawing.Size(41, 23)
        Me.btnSendMessage.TabIndex = 48
        Me.btnSendMessage.UseVisualStyleBackColor = True
        '
        'btnSelectChange
        '
        Me.btnSelectChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectChange.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSelectChange.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSelectChange.Location = New System.Drawing.Point(197, 3)
        Me.btnSelectChange.Name = "btnSelectChange"
        Me.btnSelectChange.Size = New System.Drawing.Size(64, 23)
        Me.btnSelectChange.TabIndex = 44
        Me.btnSelectChange.Text = "선택반전"
        Me.btnSelectChange.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(189, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(8, 23)
        Me.Panel4.TabIndex = 43
        '
        'btnSelectClear
        '
        Me.btnSelectClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectClear.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSelectClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSelectClear.Location = New System.Drawing.Point(125, 3)
        Me.btnSelectClear.Name = "btnSelectClear"
        Me.btnSelectClear.Size = New System.Drawing.Size(64, 23)
        Me.btnSelectClear.TabIndex = 42
        Me.btnSelectClear.Text = "선택해제"
        Me.btnSelectClear.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(117, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(8, 23)
        Me.Panel3.TabIndex = 41
        '
        'btnAllSelect
        '
        Me.btnAllSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllSelect.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnAllSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAllSelect.Location = New System.Drawing.Point(55, 3)
        Me.btnAllSelect.Name = "btnAllSelect"
        Me.btnAllSelect.Size = New System.Drawing.Size(62, 23)
        Me.btnAllSelect.TabIndex = 40
        Me.btnAllSelect.Text = "전체선택"
        Me.btnAllSelect.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(47, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(8, 23)
        Me.Panel8.TabIndex = 46
        '
        'btnReload
        '
        Me.btnReload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReload.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnReload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReload.Image = My.Resources.Resources.sRefresh
        Me.btnReload.Location = New System.Drawing.Point(3, 3)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(44, 23)
        Me.btnReload.TabIndex = 47
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cobViewType)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.btnStateCheck)
        Me.Panel1.Controls.Add(Me.cobViewGroup)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(419, 28)
        Me.Panel1.TabIndex = 34
        '
        'cobViewType
        '
        Me.cobViewType.Dock = System.Windows.Forms.DockStyle.Right
        Me.cobViewType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobViewType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobViewType.FormattingEnabled = True
        Me.cobViewType.Items.AddRange(New Object() {"그룹별", "제목순", "만든일순"})
        Me.cobViewType.Location = New System.Drawing.Point(288, 3)
        Me.cobViewType.Name = "cobViewType"
        Me.cobViewType.Size = New System.Drawing.Size(88, 20)
        Me.cobViewType.TabIndex = 35
        '
        'Panel10
        '
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.Location = New System.Drawing.Point(376, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(8, 22)
        Me.Panel10.TabIndex = 50
        '
        'btnStateCheck
        '
        Me.btnStateCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStateCheck.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnStateCheck.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStateCheck.Image = My.Resources.Resources.sInfo
        Me.btnStateCheck.Location = New System.Drawing.Point(384, 3)
        Me.btnStateCheck.Name = "btnStateCheck"
        Me.btnStateCheck.Size = New System.Drawing.Size(32, 22)
        Me.btnStateCheck.TabIndex = 34
        Me.btnStateCheck.UseVisualStyleBackColor = True
        '
        'cobViewGroup
        '
        Me.cobViewGroup.Dock = System.Windows.Forms.DockStyle.Left
        Me.cobViewGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobViewGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobViewGroup.FormattingEnabled = True
        Me.cobViewGroup.Location = New System.Drawing.Point(3, 3)
        Me.cobViewGroup.Name = "cobViewGroup"
        Me.cobViewGroup.Size = New System.Drawing.Size(144, 20)
        Me.cobViewGroup.TabIndex = 32
        '
        'frmSendNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 300)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSendNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Note Send"
        Me.Panel5.ResumeLayout(False)
        Me.panNote.ResumeLayout(False)
        Me.panSubject.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lsvUser As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSelectChange As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnSelectClear As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnAllSelect As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnStateCheck As System.Windows.Forms.Button
    Friend WithEvents cobViewGroup As System.Windows.Forms.ComboBox
    Friend WithEvents panNote As System.Windows.Forms.Panel
    Friend WithEvents txtText As System.Windows.Forms.RichTextBox
    Friend WithEvents panSubject As System.Windows.Forms.Panel
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents cobViewType As System.Windows.Forms.ComboBox
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnSendMessage As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents btnSendEMail As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkAttachFile As System.Windows.Forms.CheckBox
End Class
