<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNote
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
        Me.spcMain = New System.Windows.Forms.SplitContainer()
        Me.lsvNote = New System.Windows.Forms.ListView()
        Me.ColumnHeader0 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.cmuNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.line1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMoveCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtView = New System.Windows.Forms.RichTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.spcMain.Panel1.SuspendLayout()
        Me.spcMain.Panel2.SuspendLayout()
        Me.spcMain.SuspendLayout()
        Me.cmuNote.SuspendLayout()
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
        Me.spcMain.Panel1.Controls.Add(Me.lsvNote)
        '
        'spcMain.Panel2
        '
        Me.spcMain.Panel2.Controls.Add(Me.GroupBox3)
        Me.spcMain.Size = New System.Drawing.Size(584, 364)
        Me.spcMain.SplitterDistance = 406
        Me.spcMain.SplitterWidth = 3
        Me.spcMain.TabIndex = 40
        '
        'lsvNote
        '
        Me.lsvNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvNote.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader0, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lsvNote.ContextMenuStrip = Me.cmuNote
        Me.lsvNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvNote.FullRowSelect = True
        Me.lsvNote.GridLines = True
        Me.lsvNote.HideSelection = False
        Me.lsvNote.Location = New System.Drawing.Point(0, 0)
        Me.lsvNote.Name = "lsvNote"
        Me.lsvNote.Size = New System.Drawing.Size(406, 364)
        Me.lsvNote.TabIndex = 31
        Me.lsvNote.UseCompatibleStateImageBehavior = False
        Me.lsvNote.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader0
        '
        Me.ColumnHeader0.Text = "제목"
        Me.ColumnHeader0.Width = 150
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "그룹"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "상태"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "만든일"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "만든시간"
        Me.ColumnHeader4.Width = 80
        '
        'cmuNote
        '
        Me.cmuNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuRedo, Me.mnuNoteDelete, Me.line1, Me.mnuMoveCenter, Me.mnuOpenCenter})
        Me.cmuNote.Name = "cmuNote"
        Me.cmuNote.Size = New System.Drawing.Size(181, 120)
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = My.Resources.Resources.sNew
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpen.Text = "열기"
        '
        'mnuRedo
        '
        Me.mnuRedo.Image = My.Resources.Resources.sRedo
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.Size = New System.Drawing.Size(180, 22)
        Me.mnuRedo.Text = "복원"
        '
        'mnuNoteDelete
        '
        Me.mnuNoteDelete.Image = My.Resources.Resources.sDel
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
        Me.mnuMoveCenter.Text = "화면중앙으로 이동"
        '
        'mnuOpenCenter
        '
        Me.mnuOpenCenter.Image = My.Resources.Resources.sMove
        Me.mnuOpenCenter.Name = "mnuOpenCenter"
        Me.mnuOpenCenter.Size = New System.Drawing.Size(180, 22)
        Me.mnuOpenCenter.Text = "화면중앙에서 열기"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtView)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(175, 364)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        '
        'txtView
        '
        Me.txtView.BackColor = System.Drawing.Color.White
        Me.txtView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtView.Location = New System.Drawing.Point(7, 14)
        Me.txtView.Name = "txtView"
        Me.txtView.ReadOnly = True
        Me.txtView.Size = New System.Drawing.Size(161, 316)
        Me.txtView.TabIndex = 7
        Me.txtView.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnZoomIn)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.btnZoomOut)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(7, 330)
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
        'frmNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.spcMain)
        Me.Name = "frmNote"
        Me.Text = "노트관리"
        Me.spcMain.Panel1.ResumeLayout(False)
        Me.spcMain.Panel2.ResumeLayout(False)
        Me.spcMain.ResumeLayout(False)
        Me.cmuNote.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spcMain As System.Windows.Forms.SplitContainer
    Friend WithEvents lsvNote As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmuNote As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents line1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMoveCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtView As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
End Class
