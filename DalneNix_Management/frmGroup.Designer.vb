<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroup))
        Me.spcMain = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.trvGroup = New System.Windows.Forms.TreeView()
        Me.cmuTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAllOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkAlramView = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkUserView = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkNoteView = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtInformation = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtView = New System.Windows.Forms.RichTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.imageListDrag = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imageListTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.spcMain.Panel1.SuspendLayout()
        Me.spcMain.Panel2.SuspendLayout()
        Me.spcMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cmuTree.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'spcMain
        '
        Me.spcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcMain.Location = New System.Drawing.Point(0, 0)
        Me.spcMain.Name = "spcMain"
        '
        'spcMain.Panel1
        '
        Me.spcMain.Panel1.Controls.Add(Me.GroupBox1)
        '
        'spcMain.Panel2
        '
        Me.spcMain.Panel2.Controls.Add(Me.SplitContainer2)
        Me.spcMain.Size = New System.Drawing.Size(584, 364)
        Me.spcMain.SplitterDistance = 406
        Me.spcMain.SplitterWidth = 3
        Me.spcMain.TabIndex = 40
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.trvGroup)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(406, 364)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'trvGroup
        '
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.BackColor = System.Drawing.SystemColors.Window
        Me.trvGroup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvGroup.ContextMenuStrip = Me.cmuTree
        Me.trvGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGroup.LabelEdit = True
        Me.trvGroup.Location = New System.Drawing.Point(7, 40)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.PathSeparator = "-"
        Me.trvGroup.Size = New System.Drawing.Size(392, 317)
        Me.trvGroup.TabIndex = 17
        '
        'cmuTree
        '
        Me.cmuTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuEdit, Me.mnuDelete, Me.ToolStripMenuItem1, Me.mnuAllOpen, Me.mnuAllClose})
        Me.cmuTree.Name = "cmuTree"
        Me.cmuTree.Size = New System.Drawing.Size(137, 120)
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = My.Resources.Resources.sDocumentAdd
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(136, 22)
        Me.mnuAdd.Text = "추가"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = My.Resources.Resources.sEdit
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(136, 22)
        Me.mnuEdit.Text = "수정"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = My.Resources.Resources.sDel
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(136, 22)
        Me.mnuDelete.Text = "삭제"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        'mnuAllOpen
        '
        Me.mnuAllOpen.Name = "mnuAllOpen"
        Me.mnuAllOpen.Size = New System.Drawing.Size(136, 22)
        Me.mnuAllOpen.Text = "모두펼치기"
        '
        'mnuAllClose
        '
        Me.mnuAllClose.Name = "mnuAllClose"
        Me.mnuAllClose.Size = New System.Drawing.Size(136, 22)
        Me.mnuAllClose.Text = "모두접기"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkAlramView)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.chkUserView)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.chkNoteView)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(7, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel2.Size = New System.Drawing.Size(392, 26)
        Me.Panel2.TabIndex = 16
        '
        'chkAlramView
        '
        Me.chkAlramView.AutoSize = True
        Me.chkAlramView.Checked = True
        Me.chkAlramView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlramView.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkAlramView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAlramView.Location = New System.Drawing.Point(133, 2)
        Me.chkAlramView.Name = "chkAlramView"
        Me.chkAlramView.Size = New System.Drawing.Size(46, 20)
        Me.chkAlramView.TabIndex = 35
        Me.chkAlramView.Text = "알람"
        Me.chkAlramView.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(124, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(9, 20)
        Me.Panel5.TabIndex = 37
        '
        'chkUserView
        '
        Me.chkUserView.AutoSize = True
        Me.chkUserView.Checked = True
        Me.chkUserView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUserView.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkUserView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkUserView.Location = New System.Drawing.Point(66, 2)
        Me.chkUserView.Name = "chkUserView"
        Me.chkUserView.Size = New System.Drawing.Size(58, 20)
        Me.chkUserView.TabIndex = 1
        Me.chkUserView.Text = "사용자"
        Me.chkUserView.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(57, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(9, 20)
        Me.Panel1.TabIndex = 36
        '
        'chkNoteView
        '
        Me.chkNoteView.AutoSize = True
        Me.chkNoteView.Checked = True
        Me.chkNoteView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoteView.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkNoteView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteView.Location = New System.Drawing.Point(11, 2)
        Me.chkNoteView.Name = "chkNoteView"
        Me.chkNoteView.Size = New System.Drawing.Size(46, 20)
        Me.chkNoteView.TabIndex = 0
        Me.chkNoteView.Text = "노트"
        Me.chkNoteView.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(2, 2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(9, 20)
        Me.Panel6.TabIndex = 38
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Size = New System.Drawing.Size(175, 364)
        Me.SplitContainer2.SplitterDistance = 140
        Me.SplitContainer2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtInformation)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(175, 140)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'txtInformation
        '
        Me.txtInformation.BackColor = System.Drawing.SystemColors.Control
        Me.txtInformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInformation.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtInformation.Location = New System.Drawing.Point(7, 14)
        Me.txtInformation.Multiline = True
        Me.txtInformation.Name = "txtInformation"
        Me.txtInformation.ReadOnly = True
        Me.txtInformation.Size = New System.Drawing.Size(161, 119)
        Me.txtInformation.TabIndex = 1
        Me.txtInformation.WordWrap = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtView)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(175, 220)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        '
        'txtView
        '
        Me.txtView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtView.Location = New System.Drawing.Point(7, 14)
        Me.txtView.Name = "txtView"
        Me.txtView.ReadOnly = True
        Me.txtView.Size = New System.Drawing.Size(161, 172)
        Me.txtView.TabIndex = 7
        Me.txtView.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnZoomIn)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.btnZoomOut)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(7, 186)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(161, 27)
        Me.Panel3.TabIndex = 8
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnZoomIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomIn.Image = My.Resources.Resources.sZoomIn
        Me.btnZoomIn.Location = New System.Drawing.Point(109, 3)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(23, 21)
        Me.btnZoomIn.TabIndex = 2
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(132, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(3, 21)
        Me.Panel4.TabIndex = 1
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnZoomOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomOut.Image = My.Resources.Resources.sZoomOut
        Me.btnZoomOut.Location = New System.Drawing.Point(135, 3)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(23, 21)
        Me.btnZoomOut.TabIndex = 0
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'imageListDrag
        '
        Me.imageListDrag.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageListDrag.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageListDrag.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'imageListTreeView
        '
        Me.imageListTreeView.ImageStream = CType(resources.GetObject("imageListTreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListTreeView.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListTreeView.Images.SetKeyName(0, "")
        '
        'frmGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.spcMain)
        Me.Name = "frmGroup"
        Me.Text = "frmGroup"
        Me.spcMain.Panel1.ResumeLayout(False)
        Me.spcMain.Panel2.ResumeLayout(False)
        Me.spcMain.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.cmuTree.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spcMain As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkAlramView As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserView As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteView As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInformation As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtView As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents imageListDrag As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents imageListTreeView As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmuTree As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAllOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
