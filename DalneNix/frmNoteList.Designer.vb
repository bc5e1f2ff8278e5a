<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteList))
        Me.cmuNoteList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.line1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMoveCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.spcMain1 = New System.Windows.Forms.SplitContainer()
        Me.trvGroup = New System.Windows.Forms.TreeView()
        Me.imageListTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.spcMain2 = New System.Windows.Forms.SplitContainer()
        Me.lsvNote = New System.Windows.Forms.ListView()
        Me.ColumnHeader0 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnReView = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cobSortType = New System.Windows.Forms.ComboBox()
        Me.chkOpen = New System.Windows.Forms.CheckBox()
        Me.chkIcon = New System.Windows.Forms.CheckBox()
        Me.chkMine = New System.Windows.Forms.CheckBox()
        Me.chkClose = New System.Windows.Forms.CheckBox()
        Me.chkDelete = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtView = New System.Windows.Forms.RichTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtBottomMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmuNoteList.SuspendLayout()
        Me.spcMain1.Panel1.SuspendLayout()
        Me.spcMain1.Panel2.SuspendLayout()
        Me.spcMain1.SuspendLayout()
        Me.spcMain2.Panel1.SuspendLayout()
        Me.spcMain2.Panel2.SuspendLayout()
        Me.spcMain2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmuNoteList
        '
        Me.cmuNoteList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuClose, Me.mnuNoteDelete, Me.line1, Me.mnuMoveCenter, Me.mnuOpenCenter})
        Me.cmuNoteList.Name = "cmuNoteList"
        Me.cmuNoteList.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmuNoteList.Size = New System.Drawing.Size(181, 142)
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = My.Resources.Resources.sOK
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpen.Text = "열기"
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(180, 22)
        Me.mnuClose.Text = "닫기"
        '
        'mnuNoteDelete
        '
        Me.mnuNoteDelete.Image = CType(resources.GetObject("mnuNoteDelete.Image"), System.Drawing.Image)
        Me.mnuNoteDelete.Name = "mnuNoteDelete"
        Me.mnuNoteDelete.Size = New System.Drawing.Size(180, 22)
        Me.mnuNoteDelete.Text = "삭제"
        '
        'line1
        '
        Me.line1.Name = "line1"
        Me.line1.Size = New System.Drawing.Size(177, 6)
        '
        'mnuMoveCenter
        '
        Me.mnuMoveCenter.Image = My.Resources.Resources.sMove
        Me.mnuMoveCenter.Name = "mnuMoveCenter"
        Me.mnuMoveCenter.Size = New System.Drawing.Size(180, 22)
        Me.mnuMoveCenter.Text = "화면 중앙으로 이동"
        '
        'mnuOpenCenter
        '
        Me.mnuOpenCenter.Image = My.Resources.Resources.ImageFullSize
        Me.mnuOpenCenter.Name = "mnuOpenCenter"
        Me.mnuOpenCenter.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpenCenter.Text = "화면 중앙에서 열기"
        '
        'spcMain1
        '
        Me.spcMain1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcMain1.Location = New System.Drawing.Point(0, 0)
        Me.spcMain1.Name = "spcMain1"
        '
        'spcMain1.Panel1
        '
        Me.spcMain1.Panel1.Controls.Add(Me.trvGroup)
        '
        'spcMain1.Panel2
        '
        Me.spcMain1.Panel2.Controls.Add(Me.spcMain2)
        Me.spcMain1.Size = New System.Drawing.Size(693, 392)
        Me.spcMain1.SplitterDistance = 140
        Me.spcMain1.TabIndex = 5
        '
        'trvGroup
        '
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.BackColor = System.Drawing.SystemColors.Window
        Me.trvGroup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGroup.FullRowSelect = True
        Me.trvGroup.HideSelection = False
        Me.trvGroup.ImageIndex = 0
        Me.trvGroup.ImageList = Me.imageListTreeView
        Me.trvGroup.LabelEdit = True
        Me.trvGroup.Location = New System.Drawing.Point(0, 0)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.PathSeparator = "-"
        Me.trvGroup.SelectedImageIndex = 0
        Me.trvGroup.Size = New System.Drawing.Size(140, 392)
        Me.trvGroup.TabIndex = 18
        '
        'imageListTreeView
        '
        Me.imageListTreeView.ImageStream = CType(resources.GetObject("imageListTreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListTreeView.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListTreeView.Images.SetKeyName(0, "")
        '
        'spcMain2
        '
        Me.spcMain2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcMain2.Location = New System.Drawing.Point(0, 0)
        Me.spcMain2.Name = "spcMain2"
        '
        'spcMain2.Panel1
        '
        Me.spcMain2.Panel1.Controls.Add(Me.lsvNote)
        Me.spcMain2.Panel1.Controls.Add(Me.Panel1)
        '
        'spcMain2.Panel2
        '
        Me.spcMain2.Panel2.Controls.Add(Me.GroupBox3)
        Me.spcMain2.Panel2.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.spcMain2.Panel2Collapsed = True
        Me.spcMain2.Size = New System.Drawing.Size(549, 392)
        Me.spcMain2.SplitterDistance = 312
        Me.spcMain2.TabIndex = 0
        '
        'lsvNote
        '
        Me.lsvNote.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lsvNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvNote.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader0, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lsvNote.ContextMenuStrip = Me.cmuNoteList
        Me.lsvNote.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lsvNote.FullRowSelect = True
        Me.lsvNote.GridLines = True
        Me.lsvNote.Location = New System.Drawing.Point(0, 27)
        Me.lsvNote.Name = "lsvNote"
        Me.lsvNote.Size = New System.Drawing.Size(549, 365)
        Me.lsvNote.TabIndex = 5
        Me.lsvNote.UseCompatibleStateImageBehavior = False
        Me.lsvNote.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader0
        '
        Me.ColumnHeader0.Text = "제목"
        Me.ColumnHeader0.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "그룹"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "상태"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "만든일"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "만든시간"
        Me.ColumnHeader5.Width = 100
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnReView)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.cobSortType)
        Me.Panel1.Controls.Add(Me.chkOpen)
        Me.Panel1.Controls.Add(Me.chkIcon)
        Me.Panel1.Controls.Add(Me.chkMine)
        Me.Panel1.Controls.Add(Me.chkClose)
        Me.Panel1.Controls.Add(Me.chkDelete)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(549, 27)
        Me.Panel1.TabIndex = 6
        '
        'btnReView
        '
        Me.btnReView.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnReView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReView.Image = My.Resources.Resources.LeftDock
        Me.btnReView.Location = New System.Drawing.Point(522, 2)
        Me.btnReView.Name = "btnReView"
        Me.btnReView.Size = New System.Drawing.Size(23, 21)
        Me.btnReView.TabIndex = 9
        Me.btnReView.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(90, 2)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(159, 21)
        Me.txtSearch.TabIndex = 11
        '
        'cobSortType
        '
        Me.cobSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSortType.FormattingEnabled = True
        Me.cobSortType.Location = New System.Drawing.Point(5, 2)
        Me.cobSortType.Name = "cobSortType"
        Me.cobSortType.Size = New System.Drawing.Size(80, 20)
        Me.cobSortType.TabIndex = 10
        '
        'chkOpen
        '
        Me.chkOpen.AutoSize = True
        Me.chkOpen.Checked = True
        Me.chkOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkOpen.ForeColor = System.Drawing.Color.DarkBlue
        Me.chkOpen.Location = New System.Drawing.Point(256, 5)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(46, 16)
        Me.chkOpen.TabIndex = 4
        Me.chkOpen.Text = "열림"
        Me.chkOpen.UseVisualStyleBackColor = True
        '
        'chkIcon
        '
        Me.chkIcon.AutoSize = True
        Me.chkIcon.Checked = True
        Me.chkIcon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIcon.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkIcon.ForeColor = System.Drawing.Color.Blue
        Me.chkIcon.Location = New System.Drawing.Point(302, 5)
        Me.chkIcon.Name = "chkIcon"
        Me.chkIcon.Size = New System.Drawing.Size(58, 16)
        Me.chkIcon.TabIndex = 6
        Me.chkIcon.Text = "아이콘"
        Me.chkIcon.UseVisualStyleBackColor = True
        '
        'chkMine
        '
        Me.chkMine.AutoSize = True
        Me.chkMine.Checked = True
        Me.chkMine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkMine.ForeColor = System.Drawing.Color.Green
        Me.chkMine.Location = New System.Drawing.Point(360, 5)
        Me.chkMine.Name = "chkMine"
        Me.chkMine.Size = New System.Drawing.Size(46, 16)
        Me.chkMine.TabIndex = 5
        Me.chkMine.Text = "축소"
        Me.chkMine.UseVisualStyleBackColor = True
        '
        'chkClose
        '
        Me.chkClose.AutoSize = True
        Me.chkClose.Checked = True
        Me.chkClose.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkClose.ForeColor = System.Drawing.Color.DimGray
        Me.chkClose.Location = New System.Drawing.Point(406, 5)
        Me.chkClose.Name = "chkClose"
        Me.chkClose.Size = New System.Drawing.Size(46, 16)
        Me.chkClose.TabIndex = 7
        Me.chkClose.Text = "닫힘"
        Me.chkClose.UseVisualStyleBackColor = True
        '
        'chkDelete
        '
        Me.chkDelete.AutoSize = True
        Me.chkDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkDelete.Location = New System.Drawing.Point(452, 5)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(46, 16)
        Me.chkDelete.TabIndex = 8
        Me.chkDelete.Text = "삭제"
        Me.chkDelete.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtView)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(86, 95)
        Me.GroupBox3.TabIndex = 36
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
        Me.txtView.Size = New System.Drawing.Size(72, 47)
        Me.txtView.TabIndex = 7
        Me.txtView.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnZoomIn)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.btnZoomOut)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(7, 61)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(72, 27)
        Me.Panel3.TabIndex = 8
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnZoomIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomIn.Image = My.Resources.Resources.sZoomIn
        Me.btnZoomIn.Location = New System.Drawing.Point(20, 3)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(23, 21)
        Me.btnZoomIn.TabIndex = 2
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(43, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(3, 21)
        Me.Panel4.TabIndex = 1
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnZoomOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomOut.Image = My.Resources.Resources.sZoomOut
        Me.btnZoomOut.Location = New System.Drawing.Point(46, 3)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(23, 21)
        Me.btnZoomOut.TabIndex = 0
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtBottomMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 392)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(693, 22)
        Me.StatusStrip1.TabIndex = 45
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtBottomMsg
        '
        Me.txtBottomMsg.Name = "txtBottomMsg"
        Me.txtBottomMsg.Size = New System.Drawing.Size(16, 17)
        Me.txtBottomMsg.Text = "..."
        '
        'frmNoteList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 414)
        Me.Controls.Add(Me.spcMain1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmNoteList"
        Me.Text = "Note List"
        Me.cmuNoteList.ResumeLayout(False)
        Me.spcMain1.Panel1.ResumeLayout(False)
        Me.spcMain1.Panel2.ResumeLayout(False)
        Me.spcMain1.ResumeLayout(False)
        Me.spcMain2.Panel1.ResumeLayout(False)
        Me.spcMain2.Panel2.ResumeLayout(False)
        Me.spcMain2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmuNoteList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNoteDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents line1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMoveCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spcMain1 As System.Windows.Forms.SplitContainer
    Friend WithEvents spcMain2 As System.Windows.Forms.SplitContainer
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents lsvNote As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtView As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Private WithEvents imageListTreeView As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cobSortType As System.Windows.Forms.ComboBox
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents chkIcon As System.Windows.Forms.CheckBox
    Friend WithEvents chkMine As System.Windows.Forms.CheckBox
    Friend WithEvents chkClose As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents btnReView As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtBottomMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuOpenCenter As System.Windows.Forms.ToolStripMenuItem
End Class
