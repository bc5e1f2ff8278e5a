<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddOn
    Inherits DalneNix.FormEx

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
    '코드 편집기를 사용하여 이것을 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.panSubject = New System.Windows.Forms.Panel
        Me.panSubjectBar = New System.Windows.Forms.Panel
        Me.labSubject = New System.Windows.Forms.Label
        Me.cmuTop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTopmost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBottomMost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNoteReSize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNoteLock = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOnLine0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddOn0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOnLine1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddOn5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOn9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNoteDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.picL3 = New System.Windows.Forms.PictureBox
        Me.picL2 = New System.Windows.Forms.PictureBox
        Me.picL1 = New System.Windows.Forms.PictureBox
        Me.picR1 = New System.Windows.Forms.PictureBox
        Me.picR2 = New System.Windows.Forms.PictureBox
        Me.picR3 = New System.Windows.Forms.PictureBox
        Me.picLock = New System.Windows.Forms.PictureBox
        Me.picTop = New System.Windows.Forms.PictureBox
        Me.picICON = New System.Windows.Forms.PictureBox
        Me.picSchedule = New System.Windows.Forms.PictureBox
        Me.picClose = New System.Windows.Forms.PictureBox
        Me.panSubjectLine = New System.Windows.Forms.Panel
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem
        Me.labTitleSize = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.webMain = New System.Windows.Forms.WebBrowser
        Me.panSubject.SuspendLayout()
        Me.panSubjectBar.SuspendLayout()
        Me.cmuTop.SuspendLayout()
        CType(Me.picL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panSubject
        '
        Me.panSubject.BackColor = System.Drawing.Color.Transparent
        Me.panSubject.Controls.Add(Me.panSubjectBar)
        Me.panSubject.Controls.Add(Me.panSubjectLine)
        Me.panSubject.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSubject.ForeColor = System.Drawing.Color.DimGray
        Me.panSubject.Location = New System.Drawing.Point(3, 3)
        Me.panSubject.Name = "panSubject"
        Me.panSubject.Size = New System.Drawing.Size(252, 20)
        Me.panSubject.TabIndex = 5
        Me.panSubject.Visible = False
        '
        'panSubjectBar
        '
        Me.panSubjectBar.Controls.Add(Me.labSubject)
        Me.panSubjectBar.Controls.Add(Me.txtSubject)
        Me.panSubjectBar.Controls.Add(Me.picL3)
        Me.panSubjectBar.Controls.Add(Me.picL2)
        Me.panSubjectBar.Controls.Add(Me.picL1)
        Me.panSubjectBar.Controls.Add(Me.picR1)
        Me.panSubjectBar.Controls.Add(Me.picR2)
        Me.panSubjectBar.Controls.Add(Me.picR3)
        Me.panSubjectBar.Controls.Add(Me.picLock)
        Me.panSubjectBar.Controls.Add(Me.picTop)
        Me.panSubjectBar.Controls.Add(Me.picICON)
        Me.panSubjectBar.Controls.Add(Me.picSchedule)
        Me.panSubjectBar.Controls.Add(Me.picClose)
        Me.panSubjectBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSubjectBar.Location = New System.Drawing.Point(0, 0)
        Me.panSubjectBar.Name = "panSubjectBar"
        Me.panSubjectBar.Size = New System.Drawing.Size(252, 18)
        Me.panSubjectBar.TabIndex = 16
        '
        'labSubject
        '
        Me.labSubject.AllowDrop = True
        Me.labSubject.AutoEllipsis = True
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.ContextMenuStrip = Me.cmuTop
        Me.labSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSubject.ForeColor = System.Drawing.Color.DimGray
        Me.labSubject.Location = New System.Drawing.Point(146, 0)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(26, 18)
        Me.labSubject.TabIndex = 25
        Me.labSubject.Text = "..."
        Me.labSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSubject.UseCompatibleTextRendering = True
        '
        'cmuTop
        '
        Me.cmuTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTopmost, Me.mnuBottomMost, Me.mnuNoteReSize, Me.mnuNoteLock, Me.mnuAddOnLine0, Me.mnuAddOn0, Me.mnuAddOn1, Me.mnuAddOn2, Me.mnuAddOn3, Me.mnuAddOn4, Me.mnuAddOnLine1, Me.mnuAddOn5, Me.mnuAddOn6, Me.mnuAddOn7, Me.mnuAddOn8, Me.mnuAddOn9, Me.ToolStripSeparator1, Me.mnuConfig, Me.ToolStripSeparator5, Me.mnuNoteDelete, Me.mnuClose})
        Me.cmuTop.Name = "cmuNoteForm"
        Me.cmuTop.Size = New System.Drawing.Size(176, 402)
        Me.cmuTop.Text = "설정메뉴"
        '
        'mnuTopmost
        '
        Me.mnuTopmost.Name = "mnuTopmost"
        Me.mnuTopmost.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTopmost.Size = New System.Drawing.Size(175, 22)
        Me.mnuTopmost.Text = "항상 위"
        '
        'mnuBottomMost
        '
        Me.mnuBottomMost.Name = "mnuBottomMost"
        Me.mnuBottomMost.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBottomMost.Size = New System.Drawing.Size(175, 22)
        Me.mnuBottomMost.Text = "항상 아래"
        '
        'mnuNoteReSize
        '
        Me.mnuNoteReSize.Name = "mnuNoteReSize"
        Me.mnuNoteReSize.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuNoteReSize.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteReSize.Text = "노트줄이기"
        '
        'mnuNoteLock
        '
        Me.mnuNoteLock.Name = "mnuNoteLock"
        Me.mnuNoteLock.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuNoteLock.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteLock.Text = "고정"
        '
        'mnuAddOnLine0
        '
        Me.mnuAddOnLine0.Name = "mnuAddOnLine0"
        Me.mnuAddOnLine0.Size = New System.Drawing.Size(172, 6)
        Me.mnuAddOnLine0.Visible = False
        '
        'mnuAddOn0
        '
        Me.mnuAddOn0.Name = "mnuAddOn0"
        Me.mnuAddOn0.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn0.Text = "mnuAddOn0"
        Me.mnuAddOn0.Visible = False
        '
        'mnuAddOn1
        '
        Me.mnuAddOn1.Name = "mnuAddOn1"
        Me.mnuAddOn1.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn1.Text = "mnuAddOn1"
        Me.mnuAddOn1.Visible = False
        '
        'mnuAddOn2
        '
        Me.mnuAddOn2.Name = "mnuAddOn2"
        Me.mnuAddOn2.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn2.Text = "mnuAddOn2"
        Me.mnuAddOn2.Visible = False
        '
        'mnuAddOn3
        '
        Me.mnuAddOn3.Name = "mnuAddOn3"
        Me.mnuAddOn3.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn3.Text = "mnuAddOn3"
        Me.mnuAddOn3.Visible = False
        '
        'mnuAddOn4
        '
        Me.mnuAddOn4.Name = "mnuAddOn4"
        Me.mnuAddOn4.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn4.Text = "mnuAddOn4"
        Me.mnuAddOn4.Visible = False
        '
        'mnuAddOnLine1
        '
        Me.mnuAddOnLine1.Name = "mnuAddOnLine1"
        Me.mnuAddOnLine1.Size = New System.Drawing.Size(172, 6)
        Me.mnuAddOnLine1.Visible = False
        '
        'mnuAddOn5
        '
        Me.mnuAddOn5.Name = "mnuAddOn5"
        Me.mnuAddOn5.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn5.Text = "mnuAddOn5"
        Me.mnuAddOn5.Visible = False
        '
        'mnuAddOn6
        '
        Me.mnuAddOn6.Name = "mnuAddOn6"
        Me.mnuAddOn6.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn6.Text = "mnuAddOn6"
        Me.mnuAddOn6.Visible = False
        '
        'mnuAddOn7
        '
        Me.mnuAddOn7.Name = "mnuAddOn7"
        Me.mnuAddOn7.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn7.Text = "mnuAddOn7"
        Me.mnuAddOn7.Visible = False
        '
        'mnuAddOn8
        '
        Me.mnuAddOn8.Name = "mnuAddOn8"
        Me.mnuAddOn8.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn8.Text = "mnuAddOn8"
        Me.mnuAddOn8.Visible = False
        '
        'mnuAddOn9
        '
        Me.mnuAddOn9.Name = "mnuAddOn9"
        Me.mnuAddOn9.Size = New System.Drawing.Size(175, 22)
        Me.mnuAddOn9.Text = "mnuAddOn9"
        Me.mnuAddOn9.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'mnuConfig
        '
        Me.mnuConfig.Image = My.Resources.Resources.Options
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuConfig.Size = New System.Drawing.Size(175, 22)
        Me.mnuConfig.Text = "설정(&C)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(172, 6)
        '
        'mnuNoteDelete
        '
        Me.mnuNoteDelete.Image = My.Resources.Resources.sErase
        Me.mnuNoteDelete.Name = "mnuNoteDelete"
        Me.mnuNoteDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuNoteDelete.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteDelete.Text = "삭제"
        '
        'mnuClose
        '
        Me.mnuClose.Image = My.Resources.Resources.sNoteClose
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(175, 22)
        Me.mnuClose.Text = "닫기(&X)"
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubject.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSubject.Location = New System.Drawing.Point(108, 0)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(38, 14)
        Me.txtSubject.TabIndex = 27
        Me.txtSubject.Visible = False
        '
        'picL3
        '
        Me.picL3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picL3.Dock = System.Windows.Forms.DockStyle.Left
        Me.picL3.Location = New System.Drawing.Point(89, 0)
        Me.picL3.Name = "picL3"
        Me.picL3.Size = New System.Drawing.Size(19, 18)
        Me.picL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picL3.TabIndex = 29
        Me.picL3.TabStop = False
        Me.picL3.Visible = False
        '
        'picL2
        '
        Me.picL2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picL2.Dock = System.Windows.Forms.DockStyle.Left
        Me.picL2.Location = New System.Drawing.Point(70, 0)
        Me.picL2.Name = "picL2"
        Me.picL2.Size = New System.Drawing.Size(19, 18)
        Me.picL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picL2.TabIndex = 30
        Me.picL2.TabStop = False
        Me.picL2.Visible = False
        '
        'picL1
        '
        Me.picL1.ContextMenuStrip = Me.cmuTop
        Me.picL1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picL1.Dock = System.Windows.Forms.DockStyle.Left
        Me.picL1.Location = New System.Drawing.Point(51, 0)
        Me.picL1.Name = "picL1"
        Me.picL1.Size = New System.Drawing.Size(19, 18)
        Me.picL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picL1.TabIndex = 33
        Me.picL1.TabStop = False
        Me.picL1.Visible = False
        '
        'picR1
        '
        Me.picR1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picR1.Dock = System.Windows.Forms.DockStyle.Right
        Me.picR1.Location = New System.Drawing.Point(172, 0)
        Me.picR1.Name = "picR1"
        Me.picR1.Size = New System.Drawing.Size(16, 18)
        Me.picR1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picR1.TabIndex = 28
        Me.picR1.TabStop = False
        Me.picR1.Visible = False
        '
        'picR2
        '
        Me.picR2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picR2.Dock = System.Windows.Forms.DockStyle.Right
        Me.picR2.Location = New System.Drawing.Point(188, 0)
        Me.picR2.Name = "picR2"
        Me.picR2.Size = New System.Drawing.Size(16, 18)
        Me.picR2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picR2.TabIndex = 32
        Me.picR2.TabStop = False
        Me.picR2.Visible = False
        '
        'picR3
        '
        Me.picR3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picR3.Dock = System.Windows.Forms.DockStyle.Right
        Me.picR3.Location = New System.Drawing.Point(204, 0)
        Me.picR3.Name = "picR3"
        Me.picR3.Size = New System.Drawing.Size(16, 18)
        Me.picR3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picR3.TabIndex = 31
        Me.picR3.TabStop = False
        Me.picR3.Visible = False
        '
        'picLock
        '
        Me.picLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLock.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLock.Image = My.Resources.Resources.sLockIn
        Me.picLock.Location = New System.Drawing.Point(35, 0)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(16, 18)
        Me.picLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLock.TabIndex = 35
        Me.picLock.TabStop = False
        '
        'picTop
        '
        Me.picTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTop.Dock = System.Windows.Forms.DockStyle.Left
        Me.picTop.Image = My.Resources.Resources.sUnMost
        Me.picTop.Location = New System.Drawing.Point(19, 0)
        Me.picTop.Name = "picTop"
        Me.picTop.Size = New System.Drawing.Size(16, 18)
        Me.picTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTop.TabIndex = 36
        Me.picTop.TabStop = False
        '
        'picICON
        '
        Me.picICON.ContextMenuStrip = Me.cmuTop
        Me.picICON.Cursor = System.Windows.Forms.Cursors.Default
        Me.picICON.Dock = System.Windows.Forms.DockStyle.Left
        Me.picICON.Image = My.Resources.Resources.sNew
        Me.picICON.Location = New System.Drawing.Point(0, 0)
        Me.picICON.Name = "picICON"
        Me.picICON.Size = New System.Drawing.Size(19, 18)
        Me.picICON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picICON.TabIndex = 34
        Me.picICON.TabStop = False
        Me.picICON.Visible = False
        '
        'picSchedule
        '
        Me.picSchedule.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSchedule.Dock = System.Windows.Forms.DockStyle.Right
        Me.picSchedule.Image = My.Resources.Resources.sSchedule
        Me.picSchedule.Location = New System.Drawing.Point(220, 0)
        Me.picSchedule.Name = "picSchedule"
        Me.picSchedule.Size = New System.Drawing.Size(16, 18)
        Me.picSchedule.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSchedule.TabIndex = 37
        Me.picSchedule.TabStop = False
        Me.picSchedule.Visible = False
        '
        'picClose
        '
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.picClose.Image = My.Resources.Resources.sNoteClose
        Me.picClose.Location = New System.Drawing.Point(236, 0)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 18)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picClose.TabIndex = 26
        Me.picClose.TabStop = False
        '
        'panSubjectLine
        '
        Me.panSubjectLine.BackColor = System.Drawing.Color.Transparent
        Me.panSubjectLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSubjectLine.Location = New System.Drawing.Point(0, 18)
        Me.panSubjectLine.Name = "panSubjectLine"
        Me.panSubjectLine.Padding = New System.Windows.Forms.Padding(1)
        Me.panSubjectLine.Size = New System.Drawing.Size(252, 2)
        Me.panSubjectLine.TabIndex = 14
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem22.Text = "둥근문자"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem23.Text = "순자 1,2,3..."
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem24.Text = "영문 소문자 a,b,c..."
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem25.Text = "영문 대문자 A,B,C..."
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem26.Text = "로만스 소문자 i,ii,iii..."
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem27.Text = "로만스 대문자 I,II,III..."
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem28.Text = "글머리기호 스타일"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem35.Text = "왼쪽"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem36.Text = "가운데"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem37.Text = "오른쪽"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem41.Text = "인쇄"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem42.Text = "인쇄 미리보기"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem43.Text = "페이지 설정"
        '
        'labTitleSize
        '
        Me.labTitleSize.AutoSize = True
        Me.labTitleSize.Location = New System.Drawing.Point(40, 85)
        Me.labTitleSize.Name = "labTitleSize"
        Me.labTitleSize.Size = New System.Drawing.Size(183, 12)
        Me.labTitleSize.TabIndex = 11
        Me.labTitleSize.Text = "제목길이확인용라벨(보이지않음)"
        Me.labTitleSize.Visible = False
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 1000
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.OwnerDraw = True
        Me.ToolTip.ReshowDelay = 20
        Me.ToolTip.ShowAlways = True
        Me.ToolTip.StripAmpersands = True
        '
        'webMain
        '
        Me.webMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMain.Location = New System.Drawing.Point(3, 23)
        Me.webMain.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webMain.Name = "webMain"
        Me.webMain.ScrollBarsEnabled = False
        Me.webMain.Size = New System.Drawing.Size(252, 193)
        Me.webMain.TabIndex = 14
        '
        'frmAddOn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(258, 219)
        Me.Controls.Add(Me.labTitleSize)
        Me.Controls.Add(Me.webMain)
        Me.Controls.Add(Me.panSubject)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormAltTabHidden = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddOn"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Note"
        Me.panSubject.ResumeLayout(False)
        Me.panSubjectBar.ResumeLayout(False)
        Me.panSubjectBar.PerformLayout()
        Me.cmuTop.ResumeLayout(False)
        CType(Me.picL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panSubject As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTop As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTopmost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBottomMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNoteDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteReSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labTitleSize As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents mnuAddOnLine0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddOn0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOnLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddOn5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddOn9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webMain As System.Windows.Forms.WebBrowser
    Friend WithEvents panSubjectBar As System.Windows.Forms.Panel
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents picL3 As System.Windows.Forms.PictureBox
    Friend WithEvents picL2 As System.Windows.Forms.PictureBox
    Friend WithEvents picL1 As System.Windows.Forms.PictureBox
    Friend WithEvents picR1 As System.Windows.Forms.PictureBox
    Friend WithEvents picR2 As System.Windows.Forms.PictureBox
    Friend WithEvents picR3 As System.Windows.Forms.PictureBox
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents picTop As System.Windows.Forms.PictureBox
    Friend WithEvents picICON As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedule As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents panSubjectLine As System.Windows.Forms.Panel
End Class
