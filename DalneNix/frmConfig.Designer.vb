Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cobNotifyIconDubleClickEvent = New System.Windows.Forms.ComboBox()
        Me.labNotifyIconDubleClickEvent = New System.Windows.Forms.Label()
        Me.cobNoteStartPosition = New System.Windows.Forms.ComboBox()
        Me.chkNoteMemoToolTipShow = New System.Windows.Forms.CheckBox()
        Me.labNoteStartPosition = New System.Windows.Forms.Label()
        Me.labNoteLevel = New System.Windows.Forms.Label()
        Me.cobLevel = New System.Windows.Forms.ComboBox()
        Me.labNoteSize = New System.Windows.Forms.Label()
        Me.labNoteFormSize = New System.Windows.Forms.Label()
        Me.cobSubjectAlign = New System.Windows.Forms.ComboBox()
        Me.labSubjectSort = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkNoteAutoHidden = New System.Windows.Forms.CheckBox()
        Me.chkTextFromSubject = New System.Windows.Forms.CheckBox()
        Me.chkBottomMost = New System.Windows.Forms.CheckBox()
        Me.chkNoteScrollBarShow = New System.Windows.Forms.CheckBox()
        Me.chkTopMost = New System.Windows.Forms.CheckBox()
        Me.chkTaskBarShow = New System.Windows.Forms.CheckBox()
        Me.chkSubjectBarShow = New System.Windows.Forms.CheckBox()
        Me.chkWordWrap = New System.Windows.Forms.CheckBox()
        Me.labSubjectColor = New System.Windows.Forms.Label()
        Me.panNote = New System.Windows.Forms.Panel()
        Me.panText = New System.Windows.Forms.Panel()
        Me.txtText = New DalneNix.RichTextBoxEx()
        Me.panTools = New System.Windows.Forms.Panel()
        Me.labDate = New System.Windows.Forms.Label()
        Me.picFile1 = New System.Windows.Forms.PictureBox()
        Me.panSubjectLine = New System.Windows.Forms.Panel()
        Me.panSubject = New System.Windows.Forms.Panel()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.picEdit = New System.Windows.Forms.PictureBox()
        Me.picPassLock = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLock = New System.Windows.Forms.PictureBox()
        Me.picTop = New System.Windows.Forms.PictureBox()
        Me.picNoteICon = New System.Windows.Forms.PictureBox()
        Me.labNoteSubject = New System.Windows.Forms.Label()
        Me.labPes = New System.Windows.Forms.Label()
        Me.labNoteGroup = New System.Windows.Forms.Label()
        Me.trbOpacity = New System.Windows.Forms.TrackBar()
        Me.labOpacity = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.cmuTitleMacro = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddYear2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddDay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddHour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddMinuth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddSecond = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddComputerName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddUserName = New System.Windows.Forms.ToolStripMenuItem()
        Me.labNoteColor = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPassWaitTime = New System.Windows.Forms.NumericUpDown()
        Me.txtNoteDockingPoint = New System.Windows.Forms.NumericUpDown()
        Me.labNoteDockingPoint = New System.Windows.Forms.Label()
        Me.labPassWaitTime = New System.Windows.Forms.Label()
        Me.labNumberEx = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.labUserName = New System.Windows.Forms.Label()
        Me.grbNoteOption = New System.Windows.Forms.GroupBox()
        Me.chkUseBackgroundImage = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cobScreenCaptureType = New System.Windows.Forms.ComboBox()
        Me.labScreenCaptureType = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cobSubjectDoubleClick = New System.Windows.Forms.ComboBox()
        Me.labSubjectDoubleClick = New System.Windows.Forms.Label()
        Me.chkAutoSubjectWidth = New System.Windows.Forms.CheckBox()
        Me.chkSoundEffect = New System.Windows.Forms.CheckBox()
        Me.chkNoteEditLineShow = New System.Windows.Forms.CheckBox()
        Me.chkBottomMostShow = New System.Windows.Forms.CheckBox()
        Me.chkNoteShadow = New System.Windows.Forms.CheckBox()
        Me.chkNoteToolsIconShow = New System.Windows.Forms.CheckBox()
        Me.grbServerOption = New System.Windows.Forms.GroupBox()
        Me.chkAutoUserAdd = New System.Windows.Forms.CheckBox()
        Me.chkReceiveServerRun = New System.Windows.Forms.CheckBox()
        Me.chkShortcutKey = New System.Windows.Forms.CheckBox()
        Me.grbShortcutKey = New System.Windows.Forms.GroupBox()
        Me.grbSubFunction = New System.Windows.Forms.GroupBox()
        Me.cobScreenCaptureKey = New System.Windows.Forms.ComboBox()
        Me.chkScreenCaptureShift = New System.Windows.Forms.CheckBox()
        Me.labScreenCapture = New System.Windows.Forms.Label()
        Me.chkScreenCaptureAlt = New System.Windows.Forms.CheckBox()
        Me.chkScreenCaptureCtrl = New System.Windows.Forms.CheckBox()
        Me.grbFunction = New System.Windows.Forms.GroupBox()
        Me.cobNoteAllCloseKey = New System.Windows.Forms.ComboBox()
        Me.chkNoteAllCloseShift = New System.Windows.Forms.CheckBox()
        Me.chkNoteAllCloseAlt = New System.Windows.Forms.CheckBox()
        Me.chkNoteAllCloseCtrl = New System.Windows.Forms.CheckBox()
        Me.cobNoteAllOpenKey = New System.Windows.Forms.ComboBox()
        Me.chkNoteAllOpenShift = New System.Windows.Forms.CheckBox()
        Me.chkNoteAllOpenAlt = New System.Windows.Forms.CheckBox()
        Me.chkNoteAllOpenCtrl = New System.Windows.Forms.CheckBox()
        Me.cobNoteAcceptKey = New System.Windows.Forms.ComboBox()
        Me.labNoteAllClose = New System.Windows.Forms.Label()
        Me.chkNoteAcceptShift = New System.Windows.Forms.CheckBox()
        Me.labNoteAccept = New System.Windows.Forms.Label()
        Me.chkNoteAcceptAlt = New System.Windows.Forms.CheckBox()
        Me.labNoteAllOpen = New System.Windows.Forms.Label()
        Me.chkNoteAcceptCtrl = New System.Windows.Forms.CheckBox()
        Me.grbMainMenu = New System.Windows.Forms.GroupBox()
        Me.cobListPopupKey = New System.Windows.Forms.ComboBox()
        Me.chkListPopupShift = New System.Windows.Forms.CheckBox()
        Me.chkListPopupAlt = New System.Windows.Forms.CheckBox()
        Me.chkListPopupCtrl = New System.Windows.Forms.CheckBox()
        Me.labNoteList = New System.Windows.Forms.Label()
        Me.cobManagementKey = New System.Windows.Forms.ComboBox()
        Me.chkManagementShift = New System.Windows.Forms.CheckBox()
        Me.chkManagementAlt = New System.Windows.Forms.CheckBox()
        Me.chkManagementCtrl = New System.Windows.Forms.CheckBox()
        Me.cobNewNoteKey = New System.Windows.Forms.ComboBox()
        Me.chkNewNoteShift = New System.Windows.Forms.CheckBox()
        Me.labNewNote = New System.Windows.Forms.Label()
        Me.chkNewNoteAlt = New System.Windows.Forms.CheckBox()
        Me.labManagement = New System.Windows.Forms.Label()
        Me.chkNewNoteCtrl = New System.Windows.Forms.CheckBox()
        Me.btnNoteIConDelete = New System.Windows.Forms.Button()
        Me.btnNoteIConFind = New System.Windows.Forms.Button()
        Me.labNoteIcon = New System.Windows.Forms.Label()
        Me.labTextSize = New System.Windows.Forms.Label()
        Me.labTextColor = New System.Windows.Forms.Label()
        Me.cobTextSize = New System.Windows.Forms.ComboBox()
        Me.labTextFont = New System.Windows.Forms.Label()
        Me.labSubjectFont = New System.Windows.Forms.Label()
        Me.chkNoteAutoColor = New System.Windows.Forms.CheckBox()
        Me.grbNoteAutoColor = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.dgvColor = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copAutoTextColor = New DalneNix.ucrColorPicker()
        Me.copAutoSubjectColor = New DalneNix.ucrColorPicker()
        Me.copAutoBackColor = New DalneNix.ucrColorPicker()
        Me.btnAutoColorEdit = New System.Windows.Forms.Button()
        Me.labAutoSubjectColor = New System.Windows.Forms.Label()
        Me.labAutoTextColor = New System.Windows.Forms.Label()
        Me.labAutoBackGroundColor = New System.Windows.Forms.Label()
        Me.btnAutoColorAdd = New System.Windows.Forms.Button()
        Me.cobNoteAutoColorApplyType = New System.Windows.Forms.ComboBox()
        Me.labNoteAutoColorApplyType = New System.Windows.Forms.Label()
        Me.btnAutoColorDown = New System.Windows.Forms.Button()
        Me.btnAutoColorUp = New System.Windows.Forms.Button()
        Me.btnAutoColorDelete = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.grbLanguage = New System.Windows.Forms.GroupBox()
        Me.lnkLanguage = New System.Windows.Forms.LinkLabel()
        Me.cobLanguage = New System.Windows.Forms.ComboBox()
        Me.grbDataPath = New System.Windows.Forms.GroupBox()
        Me.labDataPathEx = New System.Windows.Forms.Label()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.txtDataPath = New System.Windows.Forms.TextBox()
        Me.labDataPath = New System.Windows.Forms.Label()
        Me.chkWindowsUserPathUse = New System.Windows.Forms.CheckBox()
        Me.cobDuplicateRun = New System.Windows.Forms.ComboBox()
        Me.labDuplicateRun = New System.Windows.Forms.Label()
        Me.grbSystemOption = New System.Windows.Forms.GroupBox()
        Me.chkFlushMemory = New System.Windows.Forms.CheckBox()
        Me.chkAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.chkAutoRun = New System.Windows.Forms.CheckBox()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.btnTextFont = New System.Windows.Forms.Button()
        Me.btnSubjectFont = New System.Windows.Forms.Button()
        Me.txtGroupKey = New System.Windows.Forms.TextBox()
        Me.btnNoteSize = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnCancle = New System.Windows.Forms.ToolStripButton()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.tabConfig = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpLogin = New System.Windows.Forms.GroupBox()
        Me.btnFindUser = New System.Windows.Forms.Button()
        Me.btnSignup = New System.Windows.Forms.Button()
        Me.chkAutoLogin = New System.Windows.Forms.CheckBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.labPassword = New System.Windows.Forms.Label()
        Me.labID = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grbSync = New System.Windows.Forms.GroupBox()
        Me.labNumberEx2 = New System.Windows.Forms.Label()
        Me.labSyncTime = New System.Windows.Forms.Label()
        Me.cobSyncTime = New System.Windows.Forms.ComboBox()
        Me.chkSyncScreenShow = New System.Windows.Forms.CheckBox()
        Me.chkSyncQuestion = New System.Windows.Forms.CheckBox()
        Me.chkProgramRunSync = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cupTextColor = New DalneNix.ucrColorPicker()
        Me.cupColor = New DalneNix.ucrColorPicker()
        Me.cupSubjectColor = New DalneNix.ucrColorPicker()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox4.SuspendLayout()
        Me.panNote.SuspendLayout()
        Me.panText.SuspendLayout()
        Me.panTools.SuspendLayout()
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSubject.SuspendLayout()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNoteICon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuTitleMacro.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtPassWaitTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoteDockingPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNoteOption.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grbServerOption.SuspendLayout()
        Me.grbShortcutKey.SuspendLayout()
        Me.grbSubFunction.SuspendLayout()
        Me.grbFunction.SuspendLayout()
        Me.grbMainMenu.SuspendLayout()
        Me.grbNoteAutoColor.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgvColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbLanguage.SuspendLayout()
        Me.grbDataPath.SuspendLayout()
        Me.grbSystemOption.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tabConfig.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpLogin.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grbSync.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'cobNotifyIconDubleClickEvent
        '
        Me.cobNotifyIconDubleClickEvent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNotifyIconDubleClickEvent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNotifyIconDubleClickEvent.FormattingEnabled = True
        Me.cobNotifyIconDubleClickEvent.Location = New System.Drawing.Point(216, 32)
        Me.cobNotifyIconDubleClickEvent.Name = "cobNotifyIconDubleClickEvent"
        Me.cobNotifyIconDubleClickEvent.Size = New System.Drawing.Size(234, 20)
        Me.cobNotifyIconDubleClickEvent.TabIndex = 9
        '
        'labNotifyIconDubleClickEvent
        '
        Me.labNotifyIconDubleClickEvent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNotifyIconDubleClickEvent.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.labNotifyIconDubleClickEvent.Location = New System.Drawing.Point(8, 33)
        Me.labNotifyIconDubleClickEvent.Name = "labNotifyIconDubleClickEvent"
        Me.labNotifyIconDubleClickEvent.Size = New System.Drawing.Size(202, 20)
        Me.labNotifyIconDubleClickEvent.TabIndex = 8
        Me.labNotifyIconDubleClickEvent.Text = "트레드아이콘 더블 클릭시"
        Me.labNotifyIconDubleClickEvent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobNoteStartPosition
        '
        Me.cobNoteStartPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteStartPosition.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteStartPosition.FormattingEnabled = True
        Me.cobNoteStartPosition.Location = New System.Drawing.Point(216, 60)
        Me.cobNoteStartPosition.Name = "cobNoteStartPosition"
        Me.cobNoteStartPosition.Size = New System.Drawing.Size(234, 20)
        Me.cobNoteStartPosition.TabIndex = 7
        '
        'chkNoteMemoToolTipShow
        '
        Me.chkNoteMemoToolTipShow.AutoSize = True
        Me.chkNoteMemoToolTipShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteMemoToolTipShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteMemoToolTipShow.Location = New System.Drawing.Point(13, 20)
        Me.chkNoteMemoToolTipShow.Name = "chkNoteMemoToolTipShow"
        Me.chkNoteMemoToolTipShow.Size = New System.Drawing.Size(194, 16)
        Me.chkNoteMemoToolTipShow.TabIndex = 4
        Me.chkNoteMemoToolTipShow.Text = "노트 축소시 내용을 툴팁에 표시"
        Me.chkNoteMemoToolTipShow.UseVisualStyleBackColor = True
        '
        'labNoteStartPosition
        '
        Me.labNoteStartPosition.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteStartPosition.Location = New System.Drawing.Point(8, 60)
        Me.labNoteStartPosition.Name = "labNoteStartPosition"
        Me.labNoteStartPosition.Size = New System.Drawing.Size(202, 20)
        Me.labNoteStartPosition.TabIndex = 3
        Me.labNoteStartPosition.Text = "새노트 실행 위치"
        Me.labNoteStartPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteLevel
        '
        Me.labNoteLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labNoteLevel.Location = New System.Drawing.Point(328, 102)
        Me.labNoteLevel.Name = "labNoteLevel"
        Me.labNoteLevel.Size = New System.Drawing.Size(66, 20)
        Me.labNoteLevel.TabIndex = 42
        Me.labNoteLevel.Text = "노트등급"
        Me.labNoteLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobLevel
        '
        Me.cobLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobLevel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cobLevel.FormattingEnabled = True
        Me.cobLevel.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobLevel.Location = New System.Drawing.Point(397, 102)
        Me.cobLevel.Name = "cobLevel"
        Me.cobLevel.Size = New System.Drawing.Size(64, 20)
        Me.cobLevel.TabIndex = 41
        '
        'labNoteSize
        '
        Me.labNoteSize.AutoSize = True
        Me.labNoteSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labNoteSize.Location = New System.Drawing.Point(105, 202)
        Me.labNoteSize.Name = "labNoteSize"
        Me.labNoteSize.Size = New System.Drawing.Size(56, 12)
        Me.labNoteSize.TabIndex = 40
        Me.labNoteSize.Text = "120 x 120"
        '
        'labNoteFormSize
        '
        Me.labNoteFormSize.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteFormSize.Location = New System.Drawing.Point(17, 202)
        Me.labNoteFormSize.Name = "labNoteFormSize"
        Me.labNoteFormSize.Size = New System.Drawing.Size(89, 15)
        Me.labNoteFormSize.TabIndex = 38
        Me.labNoteFormSize.Text = "노트크기"
        Me.labNoteFormSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobSubjectAlign
        '
        Me.cobSubjectAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSubjectAlign.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobSubjectAlign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cobSubjectAlign.FormattingEnabled = True
        Me.cobSubjectAlign.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobSubjectAlign.Location = New System.Drawing.Point(397, 54)
        Me.cobSubjectAlign.Name = "cobSubjectAlign"
        Me.cobSubjectAlign.Size = New System.Drawing.Size(64, 20)
        Me.cobSubjectAlign.TabIndex = 37
        '
        'labSubjectSort
        '
        Me.labSubjectSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSubjectSort.Location = New System.Drawing.Point(328, 54)
        Me.labSubjectSort.Name = "labSubjectSort"
        Me.labSubjectSort.Size = New System.Drawing.Size(66, 20)
        Me.labSubjectSort.TabIndex = 36
        Me.labSubjectSort.Text = "제목정렬"
        Me.labSubjectSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkNoteAutoHidden)
        Me.GroupBox4.Controls.Add(Me.chkTextFromSubject)
        Me.GroupBox4.Controls.Add(Me.chkBottomMost)
        Me.GroupBox4.Controls.Add(Me.chkNoteScrollBarShow)
        Me.GroupBox4.Controls.Add(Me.chkTopMost)
        Me.GroupBox4.Controls.Add(Me.chkTaskBarShow)
        Me.GroupBox4.Controls.Add(Me.chkSubjectBarShow)
        Me.GroupBox4.Controls.Add(Me.chkWordWrap)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 219)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(453, 85)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        '
        'chkNoteAutoHidden
        '
        Me.chkNoteAutoHidden.AutoSize = True
        Me.chkNoteAutoHidden.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAutoHidden.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteAutoHidden.Location = New System.Drawing.Point(149, 34)
        Me.chkNoteAutoHidden.Name = "chkNoteAutoHidden"
        Me.chkNoteAutoHidden.Size = New System.Drawing.Size(70, 16)
        Me.chkNoteAutoHidden.TabIndex = 37
        Me.chkNoteAutoHidden.Text = "자동숨김"
        Me.chkNoteAutoHidden.UseVisualStyleBackColor = True
        '
        'chkTextFromSubject
        '
        Me.chkTextFromSubject.AutoSize = True
        Me.chkTextFromSubject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTextFromSubject.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkTextFromSubject.Location = New System.Drawing.Point(149, 57)
        Me.chkTextFromSubject.Name = "chkTextFromSubject"
        Me.chkTextFromSubject.Size = New System.Drawing.Size(166, 16)
        Me.chkTextFromSubject.TabIndex = 36
        Me.chkTextFromSubject.Text = "내용 첫줄을 제목으로 사용"
        Me.chkTextFromSubject.UseVisualStyleBackColor = True
        '
        'chkBottomMost
        '
        Me.chkBottomMost.AutoSize = True
        Me.chkBottomMost.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBottomMost.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkBottomMost.Location = New System.Drawing.Point(149, 14)
        Me.chkBottomMost.Name = "chkBottomMost"
        Me.chkBottomMost.Size = New System.Drawing.Size(70, 16)
        Me.chkBottomMost.TabIndex = 35
        Me.chkBottomMost.Text = "항상아래"
        Me.chkBottomMost.UseVisualStyleBackColor = True
        '
        'chkNoteScrollBarShow
        '
        Me.chkNoteScrollBarShow.AutoSize = True
        Me.chkNoteScrollBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteScrollBarShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteScrollBarShow.Location = New System.Drawing.Point(12, 57)
        Me.chkNoteScrollBarShow.Name = "chkNoteScrollBarShow"
        Me.chkNoteScrollBarShow.Size = New System.Drawing.Size(94, 16)
        Me.chkNoteScrollBarShow.TabIndex = 31
        Me.chkNoteScrollBarShow.Text = "스크롤바보기"
        Me.chkNoteScrollBarShow.UseVisualStyleBackColor = True
        '
        'chkTopMost
        '
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTopMost.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkTopMost.Location = New System.Drawing.Point(12, 14)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(58, 16)
        Me.chkTopMost.TabIndex = 34
        Me.chkTopMost.Text = "항상위"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'chkTaskBarShow
        '
        Me.chkTaskBarShow.AutoSize = True
        Me.chkTaskBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTaskBarShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkTaskBarShow.Location = New System.Drawing.Point(275, 36)
        Me.chkTaskBarShow.Name = "chkTaskBarShow"
        Me.chkTaskBarShow.Size = New System.Drawing.Size(122, 16)
        Me.chkTaskBarShow.TabIndex = 30
        Me.chkTaskBarShow.Text = "작업표시줄에 보기"
        Me.chkTaskBarShow.UseVisualStyleBackColor = True
        '
        'chkSubjectBarShow
        '
        Me.chkSubjectBarShow.AutoSize = True
        Me.chkSubjectBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSubjectBarShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkSubjectBarShow.Location = New System.Drawing.Point(275, 14)
        Me.chkSubjectBarShow.Name = "chkSubjectBarShow"
        Me.chkSubjectBarShow.Size = New System.Drawing.Size(82, 16)
        Me.chkSubjectBarShow.TabIndex = 29
        Me.chkSubjectBarShow.Text = "제목줄보기"
        Me.chkSubjectBarShow.UseVisualStyleBackColor = True
        '
        'chkWordWrap
        '
        Me.chkWordWrap.AutoSize = True
        Me.chkWordWrap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkWordWrap.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkWordWrap.Location = New System.Drawing.Point(12, 36)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(82, 16)
        Me.chkWordWrap.TabIndex = 20
        Me.chkWordWrap.Text = "자동줄바꿈"
        Me.chkWordWrap.UseVisualStyleBackColor = True
        '
        'labSubjectColor
        '
        Me.labSubjectColor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSubjectColor.Location = New System.Drawing.Point(190, 54)
        Me.labSubjectColor.Name = "labSubjectColor"
        Me.labSubjectColor.Size = New System.Drawing.Size(105, 20)
        Me.labSubjectColor.TabIndex = 32
        Me.labSubjectColor.Text = "제목색상"
        Me.labSubjectColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panNote
        '
        Me.panNote.BackColor = System.Drawing.Color.Khaki
        Me.panNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panNote.Controls.Add(Me.panText)
        Me.panNote.Controls.Add(Me.panTools)
        Me.panNote.Controls.Add(Me.panSubjectLine)
        Me.panNote.Controls.Add(Me.panSubject)
        Me.panNote.Location = New System.Drawing.Point(12, 9)
        Me.panNote.Name = "panNote"
        Me.panNote.Padding = New System.Windows.Forms.Padding(3)
        Me.panNote.Size = New System.Drawing.Size(174, 184)
        Me.panNote.TabIndex = 0
        '
        'panText
        '
        Me.panText.Controls.Add(Me.txtText)
        Me.panText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panText.Location = New System.Drawing.Point(3, 21)
        Me.panText.Name = "panText"
        Me.panText.Size = New System.Drawing.Size(164, 141)
        Me.panText.TabIndex = 11
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText.BulletStyle = DalneNix.RichTextBoxEx.AdvRichTextBulletStyle.DiamondBullet
        Me.txtText.BulletType = DalneNix.RichTextBoxEx.AdvRichTextBulletType.TextBullet
        Me.txtText.DetectUrls = True
        Me.txtText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtText.HiglightColor = DalneNix.RichTextBoxEx.RtfColors.DarkBlue
        Me.txtText.Location = New System.Drawing.Point(0, 0)
        Me.txtText.Name = "txtText"
        Me.txtText.PrintDocument = Nothing
        Me.txtText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtText.Size = New System.Drawing.Size(164, 141)
        Me.txtText.TabIndex = 0
        Me.txtText.Text = ""
        Me.txtText.TextColor = DalneNix.RichTextBoxEx.RtfColors.Black
        Me.txtText.useBackgroundImage = True
        '
        'panTools
        '
        Me.panTools.BackColor = System.Drawing.Color.Transparent
        Me.panTools.Controls.Add(Me.labDate)
        Me.panTools.Controls.Add(Me.picFile1)
        Me.panTools.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTools.Location = New System.Drawing.Point(3, 162)
        Me.panTools.Name = "panTools"
        Me.panTools.Padding = New System.Windows.Forms.Padding(1)
        Me.panTools.Size = New System.Drawing.Size(164, 15)
        Me.panTools.TabIndex = 10
        '
        'labDate
        '
        Me.labDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labDate.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labDate.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.labDate.Location = New System.Drawing.Point(1, 1)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(146, 13)
        Me.labDate.TabIndex = 5
        Me.labDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFile1
        '
        Me.picFile1.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile1.Image = My.Resources.Resources.File
        Me.picFile1.Location = New System.Drawing.Point(147, 1)
        Me.picFile1.Name = "picFile1"
        Me.picFile1.Size = New System.Drawing.Size(16, 13)
        Me.picFile1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile1.TabIndex = 2
        Me.picFile1.TabStop = False
        '
        'panSubjectLine
        '
        Me.panSubjectLine.BackColor = System.Drawing.Color.Transparent
        Me.panSubjectLine.BackgroundImage = CType(resources.GetObject("panSubjectLine.BackgroundImage"), System.Drawing.Image)
        Me.panSubjectLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSubjectLine.Location = New System.Drawing.Point(3, 19)
        Me.panSubjectLine.Name = "panSubjectLine"
        Me.panSubjectLine.Padding = New System.Windows.Forms.Padding(1)
        Me.panSubjectLine.Size = New System.Drawing.Size(164, 2)
        Me.panSubjectLine.TabIndex = 9
        '
        'panSubject
        '
        Me.panSubject.Controls.Add(Me.labSubject)
        Me.panSubject.Controls.Add(Me.picEdit)
        Me.panSubject.Controls.Add(Me.picPassLock)
        Me.panSubject.Controls.Add(Me.picClose)
        Me.panSubject.Controls.Add(Me.picLock)
        Me.panSubject.Controls.Add(Me.picTop)
        Me.panSubject.Controls.Add(Me.picNoteICon)
        Me.panSubject.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSubject.Location = New System.Drawing.Point(3, 3)
        Me.panSubject.Name = "panSubject"
        Me.panSubject.Size = New System.Drawing.Size(164, 16)
        Me.panSubject.TabIndex = 0
        '
        'labSubject
        '
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSubject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSubject.Location = New System.Drawing.Point(51, 0)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(65, 16)
        Me.labSubject.TabIndex = 1
        Me.labSubject.Text = "제목"
        Me.labSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picEdit
        '
        Me.picEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.picEdit.Image = My.Resources.Resources.sEdit
        Me.picEdit.Location = New System.Drawing.Point(116, 0)
        Me.picEdit.Name = "picEdit"
        Me.picEdit.Size = New System.Drawing.Size(16, 16)
        Me.picEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEdit.TabIndex = 14
        Me.picEdit.TabStop = False
        Me.picEdit.Visible = False
        '
        'picPassLock
        '
        Me.picPassLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPassLock.Dock = System.Windows.Forms.DockStyle.Right
        Me.picPassLock.Image = My.Resources.Resources.sPassLock
        Me.picPassLock.Location = New System.Drawing.Point(132, 0)
        Me.picPassLock.Name = "picPassLock"
        Me.picPassLock.Size = New System.Drawing.Size(16, 16)
        Me.picPassLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassLock.TabIndex = 15
        Me.picPassLock.TabStop = False
        Me.picPassLock.Visible = False
        '
        'picClose
        '
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.picClose.Image = My.Resources.Resources.sNoteClose
        Me.picClose.Location = New System.Drawing.Point(148, 0)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 16)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClose.TabIndex = 13
        Me.picClose.TabStop = False
        '
        'picLock
        '
        Me.picLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLock.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLock.Image = CType(resources.GetObject("picLock.Image"), System.Drawing.Image)
        Me.picLock.Location = New System.Drawing.Point(35, 0)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(16, 16)
        Me.picLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLock.TabIndex = 11
        Me.picLock.TabStop = False
        '
        'picTop
        '
        Me.picTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTop.Dock = System.Windows.Forms.DockStyle.Left
        Me.picTop.Image = CType(resources.GetObject("picTop.Image"), System.Drawing.Image)
        Me.picTop.Location = New System.Drawing.Point(19, 0)
        Me.picTop.Name = "picTop"
        Me.picTop.Size = New System.Drawing.Size(16, 16)
        Me.picTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTop.TabIndex = 12
        Me.picTop.TabStop = False
        '
        'picNoteICon
        '
        Me.picNoteICon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNoteICon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picNoteICon.Location = New System.Drawing.Point(0, 0)
        Me.picNoteICon.Name = "picNoteICon"
        Me.picNoteICon.Size = New System.Drawing.Size(19, 16)
        Me.picNoteICon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoteICon.TabIndex = 16
        Me.picNoteICon.TabStop = False
        Me.ToolTip.SetToolTip(Me.picNoteICon, "Top/Bottom Most")
        Me.picNoteICon.Visible = False
        '
        'labNoteSubject
        '
        Me.labNoteSubject.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteSubject.Location = New System.Drawing.Point(190, 6)
        Me.labNoteSubject.Name = "labNoteSubject"
        Me.labNoteSubject.Size = New System.Drawing.Size(105, 21)
        Me.labNoteSubject.TabIndex = 21
        Me.labNoteSubject.Text = "기본제목"
        Me.labNoteSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPes
        '
        Me.labPes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labPes.Location = New System.Drawing.Point(426, 202)
        Me.labPes.Name = "labPes"
        Me.labPes.Size = New System.Drawing.Size(35, 15)
        Me.labPes.TabIndex = 30
        Me.labPes.Text = "100%"
        Me.labPes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteGroup
        '
        Me.labNoteGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteGroup.Location = New System.Drawing.Point(191, 174)
        Me.labNoteGroup.Name = "labNoteGroup"
        Me.labNoteGroup.Size = New System.Drawing.Size(105, 22)
        Me.labNoteGroup.TabIndex = 22
        Me.labNoteGroup.Text = "기본그룹"
        Me.labNoteGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trbOpacity
        '
        Me.trbOpacity.Location = New System.Drawing.Point(299, 196)
        Me.trbOpacity.Maximum = 100
        Me.trbOpacity.Minimum = 10
        Me.trbOpacity.Name = "trbOpacity"
        Me.trbOpacity.Size = New System.Drawing.Size(128, 45)
        Me.trbOpacity.TabIndex = 29
        Me.trbOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbOpacity.Value = 20
        '
        'labOpacity
        '
        Me.labOpacity.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labOpacity.Location = New System.Drawing.Point(219, 200)
        Me.labOpacity.Name = "labOpacity"
        Me.labOpacity.Size = New System.Drawing.Size(77, 16)
        Me.labOpacity.TabIndex = 28
        Me.labOpacity.Text = "투명도"
        Me.labOpacity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.ContextMenuStrip = Me.cmuTitleMacro
        Me.txtSubject.Location = New System.Drawing.Point(300, 6)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(161, 21)
        Me.txtSubject.TabIndex = 25
        Me.txtSubject.Text = "%d일 %h시 %m분 메모"
        '
        'cmuTitleMacro
        '
        Me.cmuTitleMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddYear, Me.mnuAddYear2, Me.mnuAddMonth, Me.mnuAddDay, Me.mnuAddHour, Me.mnuAddMinuth, Me.mnuAddSecond, Me.mnuAddComputerName, Me.mnuAddUserName})
        Me.cmuTitleMacro.Name = "cmuTitleMacro"
        Me.cmuTitleMacro.Size = New System.Drawing.Size(123, 202)
        '
        'mnuAddYear
        '
        Me.mnuAddYear.Name = "mnuAddYear"
        Me.mnuAddYear.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddYear.Text = "년"
        '
        'mnuAddYear2
        '
        Me.mnuAddYear2.Name = "mnuAddYear2"
        Me.mnuAddYear2.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddYear2.Text = "년(2자리)"
        '
        'mnuAddMonth
        '
        Me.mnuAddMonth.Name = "mnuAddMonth"
        Me.mnuAddMonth.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddMonth.Text = "월"
        '
        'mnuAddDay
        '
        Me.mnuAddDay.Name = "mnuAddDay"
        Me.mnuAddDay.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddDay.Text = "일"
        '
        'mnuAddHour
        '
        Me.mnuAddHour.Name = "mnuAddHour"
        Me.mnuAddHour.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddHour.Text = "시"
        '
        'mnuAddMinuth
        '
        Me.mnuAddMinuth.Name = "mnuAddMinuth"
        Me.mnuAddMinuth.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddMinuth.Text = "분"
        '
        'mnuAddSecond
        '
        Me.mnuAddSecond.Name = "mnuAddSecond"
        Me.mnuAddSecond.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddSecond.Text = "초"
        '
        'mnuAddComputerName
        '
        Me.mnuAddComputerName.Name = "mnuAddComputerName"
        Me.mnuAddComputerName.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddComputerName.Text = "컴퓨터명"
        '
        'mnuAddUserName
        '
        Me.mnuAddUserName.Name = "mnuAddUserName"
        Me.mnuAddUserName.Size = New System.Drawing.Size(122, 22)
        Me.mnuAddUserName.Text = "사용자명"
        '
        'labNoteColor
        '
        Me.labNoteColor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteColor.Location = New System.Drawing.Point(190, 102)
        Me.labNoteColor.Name = "labNoteColor"
        Me.labNoteColor.Size = New System.Drawing.Size(105, 20)
        Me.labNoteColor.TabIndex = 26
        Me.labNoteColor.Text = "노트색상"
        Me.labNoteColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtPassWaitTime)
        Me.GroupBox2.Controls.Add(Me.txtNoteDockingPoint)
        Me.GroupBox2.Controls.Add(Me.labNoteDockingPoint)
        Me.GroupBox2.Controls.Add(Me.labPassWaitTime)
        Me.GroupBox2.Controls.Add(Me.labNumberEx)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 84)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 87)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'txtPassWaitTime
        '
        Me.txtPassWaitTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassWaitTime.Location = New System.Drawing.Point(382, 15)
        Me.txtPassWaitTime.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtPassWaitTime.Name = "txtPassWaitTime"
        Me.txtPassWaitTime.Size = New System.Drawing.Size(56, 21)
        Me.txtPassWaitTime.TabIndex = 25
        '
        'txtNoteDockingPoint
        '
        Me.txtNoteDockingPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteDockingPoint.Location = New System.Drawing.Point(382, 40)
        Me.txtNoteDockingPoint.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtNoteDockingPoint.Name = "txtNoteDockingPoint"
        Me.txtNoteDockingPoint.Size = New System.Drawing.Size(56, 21)
        Me.txtNoteDockingPoint.TabIndex = 20
        '
        'labNoteDockingPoint
        '
        Me.labNoteDockingPoint.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteDockingPoint.Location = New System.Drawing.Point(10, 40)
        Me.labNoteDockingPoint.Name = "labNoteDockingPoint"
        Me.labNoteDockingPoint.Size = New System.Drawing.Size(367, 21)
        Me.labNoteDockingPoint.TabIndex = 19
        Me.labNoteDockingPoint.Text = "노트 도킹 간격"
        Me.labNoteDockingPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPassWaitTime
        '
        Me.labPassWaitTime.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labPassWaitTime.Location = New System.Drawing.Point(10, 15)
        Me.labPassWaitTime.Name = "labPassWaitTime"
        Me.labPassWaitTime.Size = New System.Drawing.Size(367, 21)
        Me.labPassWaitTime.TabIndex = 23
        Me.labPassWaitTime.Text = "암호가 설정된 노트가  몇분 동안 열려 있을시 자동 축소"
        Me.labPassWaitTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNumberEx
        '
        Me.labNumberEx.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.labNumberEx.Location = New System.Drawing.Point(4, 65)
        Me.labNumberEx.Name = "labNumberEx"
        Me.labNumberEx.Size = New System.Drawing.Size(434, 16)
        Me.labNumberEx.TabIndex = 24
        Me.labNumberEx.Text = "※ 0 = 사용하지 않음"
        Me.labNumberEx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserName
        '
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Location = New System.Drawing.Point(216, 6)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(234, 21)
        Me.txtUserName.TabIndex = 14
        '
        'labUserName
        '
        Me.labUserName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labUserName.Location = New System.Drawing.Point(8, 7)
        Me.labUserName.Name = "labUserName"
        Me.labUserName.Size = New System.Drawing.Size(202, 21)
        Me.labUserName.TabIndex = 13
        Me.labUserName.Text = "사용자이름"
        Me.labUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbNoteOption
        '
        Me.grbNoteOption.Controls.Add(Me.chkUseBackgroundImage)
        Me.grbNoteOption.Controls.Add(Me.Panel2)
        Me.grbNoteOption.Controls.Add(Me.Panel1)
        Me.grbNoteOption.Controls.Add(Me.chkAutoSubjectWidth)
        Me.grbNoteOption.Controls.Add(Me.chkSoundEffect)
        Me.grbNoteOption.Controls.Add(Me.chkNoteEditLineShow)
        Me.grbNoteOption.Controls.Add(Me.chkBottomMostShow)
        Me.grbNoteOption.Controls.Add(Me.chkNoteShadow)
        Me.grbNoteOption.Controls.Add(Me.chkNoteMemoToolTipShow)
        Me.grbNoteOption.Controls.Add(Me.chkNoteToolsIconShow)
        Me.grbNoteOption.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbNoteOption.Location = New System.Drawing.Point(7, 61)
        Me.grbNoteOption.Name = "grbNoteOption"
        Me.grbNoteOption.Size = New System.Drawing.Size(452, 159)
        Me.grbNoteOption.TabIndex = 25
        Me.grbNoteOption.TabStop = False
        Me.grbNoteOption.Text = "노트 옵션"
        '
        'chkUseBackgroundImage
        '
        Me.chkUseBackgroundImage.AutoSize = True
        Me.chkUseBackgroundImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkUseBackgroundImage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkUseBackgroundImage.Location = New System.Drawing.Point(247, 86)
        Me.chkUseBackgroundImage.Name = "chkUseBackgroundImage"
        Me.chkUseBackgroundImage.Size = New System.Drawing.Size(126, 16)
        Me.chkUseBackgroundImage.TabIndex = 29
        Me.chkUseBackgroundImage.Text = "노트 배경그림 사용"
        Me.chkUseBackgroundImage.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cobScreenCaptureType)
        Me.Panel2.Controls.Add(Me.labScreenCaptureType)
        Me.Panel2.Location = New System.Drawing.Point(14, 129)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(413, 23)
        Me.Panel2.TabIndex = 28
        '
        'cobScreenCaptureType
        '
        Me.cobScreenCaptureType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cobScreenCaptureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobScreenCaptureType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScreenCaptureType.FormattingEnabled = True
        Me.cobScreenCaptureType.Location = New System.Drawing.Point(233, 0)
        Me.cobScreenCaptureType.Name = "cobScreenCaptureType"
        Me.cobScreenCaptureType.Size = New System.Drawing.Size(180, 20)
        Me.cobScreenCaptureType.TabIndex = 28
        '
        'labScreenCaptureType
        '
        Me.labScreenCaptureType.Dock = System.Windows.Forms.DockStyle.Left
        Me.labScreenCaptureType.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labScreenCaptureType.Location = New System.Drawing.Point(0, 0)
        Me.labScreenCaptureType.Name = "labScreenCaptureType"
        Me.labScreenCaptureType.Size = New System.Drawing.Size(233, 23)
        Me.labScreenCaptureType.TabIndex = 27
        Me.labScreenCaptureType.Text = "화면캡쳐형태"
        Me.labScreenCaptureType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cobSubjectDoubleClick)
        Me.Panel1.Controls.Add(Me.labSubjectDoubleClick)
        Me.Panel1.Location = New System.Drawing.Point(14, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 23)
        Me.Panel1.TabIndex = 27
        '
        'cobSubjectDoubleClick
        '
        Me.cobSubjectDoubleClick.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cobSubjectDoubleClick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSubjectDoubleClick.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobSubjectDoubleClick.FormattingEnabled = True
        Me.cobSubjectDoubleClick.Location = New System.Drawing.Point(233, 0)
        Me.cobSubjectDoubleClick.Name = "cobSubjectDoubleClick"
        Me.cobSubjectDoubleClick.Size = New System.Drawing.Size(180, 20)
        Me.cobSubjectDoubleClick.TabIndex = 28
        '
        'labSubjectDoubleClick
        '
        Me.labSubjectDoubleClick.Dock = System.Windows.Forms.DockStyle.Left
        Me.labSubjectDoubleClick.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSubjectDoubleClick.Location = New System.Drawing.Point(0, 0)
        Me.labSubjectDoubleClick.Name = "labSubjectDoubleClick"
        Me.labSubjectDoubleClick.Size = New System.Drawing.Size(233, 23)
        Me.labSubjectDoubleClick.TabIndex = 27
        Me.labSubjectDoubleClick.Text = "노트 제목 더블 클릭시 처리"
        Me.labSubjectDoubleClick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAutoSubjectWidth
        '
        Me.chkAutoSubjectWidth.AutoSize = True
        Me.chkAutoSubjectWidth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoSubjectWidth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkAutoSubjectWidth.Location = New System.Drawing.Point(12, 86)
        Me.chkAutoSubjectWidth.Name = "chkAutoSubjectWidth"
        Me.chkAutoSubjectWidth.Size = New System.Drawing.Size(214, 16)
        Me.chkAutoSubjectWidth.TabIndex = 25
        Me.chkAutoSubjectWidth.Text = "노트축소시 제목글자 길이로 맞추기"
        Me.chkAutoSubjectWidth.UseVisualStyleBackColor = True
        '
        'chkSoundEffect
        '
        Me.chkSoundEffect.AutoSize = True
        Me.chkSoundEffect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSoundEffect.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkSoundEffect.Location = New System.Drawing.Point(247, 64)
        Me.chkSoundEffect.Name = "chkSoundEffect"
        Me.chkSoundEffect.Size = New System.Drawing.Size(102, 16)
        Me.chkSoundEffect.TabIndex = 24
        Me.chkSoundEffect.Text = "음향 효과 사용"
        Me.chkSoundEffect.UseVisualStyleBackColor = True
        '
        'chkNoteEditLineShow
        '
        Me.chkNoteEditLineShow.AutoSize = True
        Me.chkNoteEditLineShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteEditLineShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteEditLineShow.Location = New System.Drawing.Point(13, 64)
        Me.chkNoteEditLineShow.Name = "chkNoteEditLineShow"
        Me.chkNoteEditLineShow.Size = New System.Drawing.Size(154, 16)
        Me.chkNoteEditLineShow.TabIndex = 23
        Me.chkNoteEditLineShow.Text = "노트 편집시 줄번호 보기"
        Me.chkNoteEditLineShow.UseVisualStyleBackColor = True
        '
        'chkBottomMostShow
        '
        Me.chkBottomMostShow.AutoSize = True
        Me.chkBottomMostShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBottomMostShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkBottomMostShow.Location = New System.Drawing.Point(247, 20)
        Me.chkBottomMostShow.Name = "chkBottomMostShow"
        Me.chkBottomMostShow.Size = New System.Drawing.Size(126, 16)
        Me.chkBottomMostShow.TabIndex = 22
        Me.chkBottomMostShow.Text = "노트 항상아래 사용"
        Me.chkBottomMostShow.UseVisualStyleBackColor = True
        '
        'chkNoteShadow
        '
        Me.chkNoteShadow.AutoSize = True
        Me.chkNoteShadow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteShadow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteShadow.Location = New System.Drawing.Point(13, 42)
        Me.chkNoteShadow.Name = "chkNoteShadow"
        Me.chkNoteShadow.Size = New System.Drawing.Size(114, 16)
        Me.chkNoteShadow.TabIndex = 21
        Me.chkNoteShadow.Text = "노트 그림자 사용"
        Me.chkNoteShadow.UseVisualStyleBackColor = True
        '
        'chkNoteToolsIconShow
        '
        Me.chkNoteToolsIconShow.AutoSize = True
        Me.chkNoteToolsIconShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteToolsIconShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkNoteToolsIconShow.Location = New System.Drawing.Point(247, 42)
        Me.chkNoteToolsIconShow.Name = "chkNoteToolsIconShow"
        Me.chkNoteToolsIconShow.Size = New System.Drawing.Size(182, 16)
        Me.chkNoteToolsIconShow.TabIndex = 19
        Me.chkNoteToolsIconShow.Text = "노트 제목에 단축 아이콘 표시"
        Me.chkNoteToolsIconShow.UseVisualStyleBackColor = True
        '
        'grbServerOption
        '
        Me.grbServerOption.Controls.Add(Me.chkAutoUserAdd)
        Me.grbServerOption.Controls.Add(Me.chkReceiveServerRun)
        Me.grbServerOption.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbServerOption.Location = New System.Drawing.Point(7, 6)
        Me.grbServerOption.Name = "grbServerOption"
        Me.grbServerOption.Size = New System.Drawing.Size(452, 49)
        Me.grbServerOption.TabIndex = 24
        Me.grbServerOption.TabStop = False
        Me.grbServerOption.Text = "서버 옵션"
        '
        'chkAutoUserAdd
        '
        Me.chkAutoUserAdd.AutoSize = True
        Me.chkAutoUserAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoUserAdd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkAutoUserAdd.Location = New System.Drawing.Point(247, 20)
        Me.chkAutoUserAdd.Name = "chkAutoUserAdd"
        Me.chkAutoUserAdd.Size = New System.Drawing.Size(114, 16)
        Me.chkAutoUserAdd.TabIndex = 18
        Me.chkAutoUserAdd.Text = "사용자 자동 등록"
        Me.chkAutoUserAdd.UseVisualStyleBackColor = True
        '
        'chkReceiveServerRun
        '
        Me.chkReceiveServerRun.AutoSize = True
        Me.chkReceiveServerRun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkReceiveServerRun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkReceiveServerRun.Location = New System.Drawing.Point(12, 20)
        Me.chkReceiveServerRun.Name = "chkReceiveServerRun"
        Me.chkReceiveServerRun.Size = New System.Drawing.Size(142, 16)
        Me.chkReceiveServerRun.TabIndex = 12
        Me.chkReceiveServerRun.Text = "메시지 수신 서버 사용"
        Me.chkReceiveServerRun.UseVisualStyleBackColor = True
        '
        'chkShortcutKey
        '
        Me.chkShortcutKey.AutoSize = True
        Me.chkShortcutKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkShortcutKey.Location = New System.Drawing.Point(11, 7)
        Me.chkShortcutKey.Name = "chkShortcutKey"
        Me.chkShortcutKey.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkShortcutKey.Size = New System.Drawing.Size(86, 16)
        Me.chkShortcutKey.TabIndex = 15
        Me.chkShortcutKey.Text = "단축키 사용"
        Me.chkShortcutKey.UseVisualStyleBackColor = True
        '
        'grbShortcutKey
        '
        Me.grbShortcutKey.Controls.Add(Me.grbSubFunction)
        Me.grbShortcutKey.Controls.Add(Me.grbFunction)
        Me.grbShortcutKey.Controls.Add(Me.grbMainMenu)
        Me.grbShortcutKey.Location = New System.Drawing.Point(5, 6)
        Me.grbShortcutKey.Name = "grbShortcutKey"
        Me.grbShortcutKey.Size = New System.Drawing.Size(455, 297)
        Me.grbShortcutKey.TabIndex = 14
        Me.grbShortcutKey.TabStop = False
        '
        'grbSubFunction
        '
        Me.grbSubFunction.Controls.Add(Me.cobScreenCaptureKey)
        Me.grbSubFunction.Controls.Add(Me.chkScreenCaptureShift)
        Me.grbSubFunction.Controls.Add(Me.labScreenCapture)
        Me.grbSubFunction.Controls.Add(Me.chkScreenCaptureAlt)
        Me.grbSubFunction.Controls.Add(Me.chkScreenCaptureCtrl)
        Me.grbSubFunction.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbSubFunction.Location = New System.Drawing.Point(12, 206)
        Me.grbSubFunction.Name = "grbSubFunction"
        Me.grbSubFunction.Size = New System.Drawing.Size(435, 51)
        Me.grbSubFunction.TabIndex = 14
        Me.grbSubFunction.TabStop = False
        Me.grbSubFunction.Text = "부가기능"
        '
        'cobScreenCaptureKey
        '
        Me.cobScreenCaptureKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobScreenCaptureKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobScreenCaptureKey.FormattingEnabled = True
        Me.cobScreenCaptureKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobScreenCaptureKey.Location = New System.Drawing.Point(326, 16)
        Me.cobScreenCaptureKey.Name = "cobScreenCaptureKey"
        Me.cobScreenCaptureKey.Size = New System.Drawing.Size(99, 20)
        Me.cobScreenCaptureKey.TabIndex = 11
        '
        'chkScreenCaptureShift
        '
        Me.chkScreenCaptureShift.AutoSize = True
        Me.chkScreenCaptureShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkScreenCaptureShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScreenCaptureShift.Location = New System.Drawing.Point(274, 18)
        Me.chkScreenCaptureShift.Name = "chkScreenCaptureShift"
        Me.chkScreenCaptureShift.Size = New System.Drawing.Size(46, 16)
        Me.chkScreenCaptureShift.TabIndex = 10
        Me.chkScreenCaptureShift.Text = "Shift"
        Me.chkScreenCaptureShift.UseVisualStyleBackColor = True
        '
        'labScreenCapture
        '
        Me.labScreenCapture.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labScreenCapture.Location = New System.Drawing.Point(11, 16)
        Me.labScreenCapture.Name = "labScreenCapture"
        Me.labScreenCapture.Size = New System.Drawing.Size(164, 20)
        Me.labScreenCapture.TabIndex = 0
        Me.labScreenCapture.Text = "화면캡쳐"
        Me.labScreenCapture.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkScreenCaptureAlt
        '
        Me.chkScreenCaptureAlt.AutoSize = True
        Me.chkScreenCaptureAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkScreenCaptureAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScreenCaptureAlt.Location = New System.Drawing.Point(230, 18)
        Me.chkScreenCaptureAlt.Name = "chkScreenCaptureAlt"
        Me.chkScreenCaptureAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkScreenCaptureAlt.TabIndex = 9
        Me.chkScreenCaptureAlt.Text = "Alt"
        Me.chkScreenCaptureAlt.UseVisualStyleBackColor = True
        '
        'chkScreenCaptureCtrl
        '
        Me.chkScreenCaptureCtrl.AutoSize = True
        Me.chkScreenCaptureCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkScreenCaptureCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScreenCaptureCtrl.Location = New System.Drawing.Point(181, 18)
        Me.chkScreenCaptureCtrl.Name = "chkScreenCaptureCtrl"
        Me.chkScreenCaptureCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkScreenCaptureCtrl.TabIndex = 8
        Me.chkScreenCaptureCtrl.Text = "Ctrl"
        Me.chkScreenCaptureCtrl.UseVisualStyleBackColor = True
        '
        'grbFunction
        '
        Me.grbFunction.Controls.Add(Me.cobNoteAllCloseKey)
        Me.grbFunction.Controls.Add(Me.chkNoteAllCloseShift)
        Me.grbFunction.Controls.Add(Me.chkNoteAllCloseAlt)
        Me.grbFunction.Controls.Add(Me.chkNoteAllCloseCtrl)
        Me.grbFunction.Controls.Add(Me.cobNoteAllOpenKey)
        Me.grbFunction.Controls.Add(Me.chkNoteAllOpenShift)
        Me.grbFunction.Controls.Add(Me.chkNoteAllOpenAlt)
        Me.grbFunction.Controls.Add(Me.chkNoteAllOpenCtrl)
        Me.grbFunction.Controls.Add(Me.cobNoteAcceptKey)
        Me.grbFunction.Controls.Add(Me.labNoteAllClose)
        Me.grbFunction.Controls.Add(Me.chkNoteAcceptShift)
        Me.grbFunction.Controls.Add(Me.labNoteAccept)
        Me.grbFunction.Controls.Add(Me.chkNoteAcceptAlt)
        Me.grbFunction.Controls.Add(Me.labNoteAllOpen)
        Me.grbFunction.Controls.Add(Me.chkNoteAcceptCtrl)
        Me.grbFunction.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbFunction.Location = New System.Drawing.Point(12, 110)
        Me.grbFunction.Name = "grbFunction"
        Me.grbFunction.Size = New System.Drawing.Size(435, 90)
        Me.grbFunction.TabIndex = 13
        Me.grbFunction.TabStop = False
        Me.grbFunction.Text = "기능"
        '
        'cobNoteAllCloseKey
        '
        Me.cobNoteAllCloseKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteAllCloseKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteAllCloseKey.FormattingEnabled = True
        Me.cobNoteAllCloseKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNoteAllCloseKey.Location = New System.Drawing.Point(326, 60)
        Me.cobNoteAllCloseKey.Name = "cobNoteAllCloseKey"
        Me.cobNoteAllCloseKey.Size = New System.Drawing.Size(99, 20)
        Me.cobNoteAllCloseKey.TabIndex = 19
        '
        'chkNoteAllCloseShift
        '
        Me.chkNoteAllCloseShift.AutoSize = True
        Me.chkNoteAllCloseShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllCloseShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllCloseShift.Location = New System.Drawing.Point(274, 62)
        Me.chkNoteAllCloseShift.Name = "chkNoteAllCloseShift"
        Me.chkNoteAllCloseShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNoteAllCloseShift.TabIndex = 18
        Me.chkNoteAllCloseShift.Text = "Shift"
        Me.chkNoteAllCloseShift.UseVisualStyleBackColor = True
        '
        'chkNoteAllCloseAlt
        '
        Me.chkNoteAllCloseAlt.AutoSize = True
        Me.chkNoteAllCloseAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllCloseAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllCloseAlt.Location = New System.Drawing.Point(230, 62)
        Me.chkNoteAllCloseAlt.Name = "chkNoteAllCloseAlt"
        Me.chkNoteAllCloseAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNoteAllCloseAlt.TabIndex = 17
        Me.chkNoteAllCloseAlt.Text = "Alt"
        Me.chkNoteAllCloseAlt.UseVisualStyleBackColor = True
        '
        'chkNoteAllCloseCtrl
        '
        Me.chkNoteAllCloseCtrl.AutoSize = True
        Me.chkNoteAllCloseCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllCloseCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllCloseCtrl.Location = New System.Drawing.Point(181, 62)
        Me.chkNoteAllCloseCtrl.Name = "chkNoteAllCloseCtrl"
        Me.chkNoteAllCloseCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNoteAllCloseCtrl.TabIndex = 16
        Me.chkNoteAllCloseCtrl.Text = "Ctrl"
        Me.chkNoteAllCloseCtrl.UseVisualStyleBackColor = True
        '
        'cobNoteAllOpenKey
        '
        Me.cobNoteAllOpenKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteAllOpenKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteAllOpenKey.FormattingEnabled = True
        Me.cobNoteAllOpenKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNoteAllOpenKey.Location = New System.Drawing.Point(326, 38)
        Me.cobNoteAllOpenKey.Name = "cobNoteAllOpenKey"
        Me.cobNoteAllOpenKey.Size = New System.Drawing.Size(99, 20)
        Me.cobNoteAllOpenKey.TabIndex = 15
        '
        'chkNoteAllOpenShift
        '
        Me.chkNoteAllOpenShift.AutoSize = True
        Me.chkNoteAllOpenShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllOpenShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllOpenShift.Location = New System.Drawing.Point(274, 40)
        Me.chkNoteAllOpenShift.Name = "chkNoteAllOpenShift"
        Me.chkNoteAllOpenShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNoteAllOpenShift.TabIndex = 14
        Me.chkNoteAllOpenShift.Text = "Shift"
        Me.chkNoteAllOpenShift.UseVisualStyleBackColor = True
        '
        'chkNoteAllOpenAlt
        '
        Me.chkNoteAllOpenAlt.AutoSize = True
        Me.chkNoteAllOpenAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllOpenAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllOpenAlt.Location = New System.Drawing.Point(230, 40)
        Me.chkNoteAllOpenAlt.Name = "chkNoteAllOpenAlt"
        Me.chkNoteAllOpenAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNoteAllOpenAlt.TabIndex = 13
        Me.chkNoteAllOpenAlt.Text = "Alt"
        Me.chkNoteAllOpenAlt.UseVisualStyleBackColor = True
        '
        'chkNoteAllOpenCtrl
        '
        Me.chkNoteAllOpenCtrl.AutoSize = True
        Me.chkNoteAllOpenCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAllOpenCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAllOpenCtrl.Location = New System.Drawing.Point(181, 40)
        Me.chkNoteAllOpenCtrl.Name = "chkNoteAllOpenCtrl"
        Me.chkNoteAllOpenCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNoteAllOpenCtrl.TabIndex = 12
        Me.chkNoteAllOpenCtrl.Text = "Ctrl"
        Me.chkNoteAllOpenCtrl.UseVisualStyleBackColor = True
        '
        'cobNoteAcceptKey
        '
        Me.cobNoteAcceptKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteAcceptKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteAcceptKey.FormattingEnabled = True
        Me.cobNoteAcceptKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNoteAcceptKey.Location = New System.Drawing.Point(326, 16)
        Me.cobNoteAcceptKey.Name = "cobNoteAcceptKey"
        Me.cobNoteAcceptKey.Size = New System.Drawing.Size(99, 20)
        Me.cobNoteAcceptKey.TabIndex = 11
        '
        'labNoteAllClose
        '
        Me.labNoteAllClose.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteAllClose.Location = New System.Drawing.Point(11, 60)
        Me.labNoteAllClose.Name = "labNoteAllClose"
        Me.labNoteAllClose.Size = New System.Drawing.Size(164, 20)
        Me.labNoteAllClose.TabIndex = 2
        Me.labNoteAllClose.Text = "노트 모두 닫기"
        Me.labNoteAllClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNoteAcceptShift
        '
        Me.chkNoteAcceptShift.AutoSize = True
        Me.chkNoteAcceptShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAcceptShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAcceptShift.Location = New System.Drawing.Point(274, 18)
        Me.chkNoteAcceptShift.Name = "chkNoteAcceptShift"
        Me.chkNoteAcceptShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNoteAcceptShift.TabIndex = 10
        Me.chkNoteAcceptShift.Text = "Shift"
        Me.chkNoteAcceptShift.UseVisualStyleBackColor = True
        '
        'labNoteAccept
        '
        Me.labNoteAccept.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteAccept.Location = New System.Drawing.Point(11, 16)
        Me.labNoteAccept.Name = "labNoteAccept"
        Me.labNoteAccept.Size = New System.Drawing.Size(164, 20)
        Me.labNoteAccept.TabIndex = 0
        Me.labNoteAccept.Text = "노트활성"
        Me.labNoteAccept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNoteAcceptAlt
        '
        Me.chkNoteAcceptAlt.AutoSize = True
        Me.chkNoteAcceptAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAcceptAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAcceptAlt.Location = New System.Drawing.Point(230, 18)
        Me.chkNoteAcceptAlt.Name = "chkNoteAcceptAlt"
        Me.chkNoteAcceptAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNoteAcceptAlt.TabIndex = 9
        Me.chkNoteAcceptAlt.Text = "Alt"
        Me.chkNoteAcceptAlt.UseVisualStyleBackColor = True
        '
        'labNoteAllOpen
        '
        Me.labNoteAllOpen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteAllOpen.Location = New System.Drawing.Point(11, 38)
        Me.labNoteAllOpen.Name = "labNoteAllOpen"
        Me.labNoteAllOpen.Size = New System.Drawing.Size(164, 20)
        Me.labNoteAllOpen.TabIndex = 1
        Me.labNoteAllOpen.Text = "노트 모두 열기"
        Me.labNoteAllOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNoteAcceptCtrl
        '
        Me.chkNoteAcceptCtrl.AutoSize = True
        Me.chkNoteAcceptCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAcceptCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAcceptCtrl.Location = New System.Drawing.Point(181, 18)
        Me.chkNoteAcceptCtrl.Name = "chkNoteAcceptCtrl"
        Me.chkNoteAcceptCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNoteAcceptCtrl.TabIndex = 8
        Me.chkNoteAcceptCtrl.Text = "Ctrl"
        Me.chkNoteAcceptCtrl.UseVisualStyleBackColor = True
        '
        'grbMainMenu
        '
        Me.grbMainMenu.Controls.Add(Me.cobListPopupKey)
        Me.grbMainMenu.Controls.Add(Me.chkListPopupShift)
        Me.grbMainMenu.Controls.Add(Me.chkListPopupAlt)
        Me.grbMainMenu.Controls.Add(Me.chkListPopupCtrl)
        Me.grbMainMenu.Controls.Add(Me.labNoteList)
        Me.grbMainMenu.Controls.Add(Me.cobManagementKey)
        Me.grbMainMenu.Controls.Add(Me.chkManagementShift)
        Me.grbMainMenu.Controls.Add(Me.chkManagementAlt)
        Me.grbMainMenu.Controls.Add(Me.chkManagementCtrl)
        Me.grbMainMenu.Controls.Add(Me.cobNewNoteKey)
        Me.grbMainMenu.Controls.Add(Me.chkNewNoteShift)
        Me.grbMainMenu.Controls.Add(Me.labNewNote)
        Me.grbMainMenu.Controls.Add(Me.chkNewNoteAlt)
        Me.grbMainMenu.Controls.Add(Me.labManagement)
        Me.grbMainMenu.Controls.Add(Me.chkNewNoteCtrl)
        Me.grbMainMenu.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbMainMenu.Location = New System.Drawing.Point(12, 21)
        Me.grbMainMenu.Name = "grbMainMenu"
        Me.grbMainMenu.Size = New System.Drawing.Size(435, 86)
        Me.grbMainMenu.TabIndex = 12
        Me.grbMainMenu.TabStop = False
        Me.grbMainMenu.Text = "주메뉴"
        '
        'cobListPopupKey
        '
        Me.cobListPopupKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobListPopupKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobListPopupKey.FormattingEnabled = True
        Me.cobListPopupKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobListPopupKey.Location = New System.Drawing.Point(327, 59)
        Me.cobListPopupKey.Name = "cobListPopupKey"
        Me.cobListPopupKey.Size = New System.Drawing.Size(99, 20)
        Me.cobListPopupKey.TabIndex = 25
        '
        'chkListPopupShift
        '
        Me.chkListPopupShift.AutoSize = True
        Me.chkListPopupShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkListPopupShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListPopupShift.Location = New System.Drawing.Point(275, 61)
        Me.chkListPopupShift.Name = "chkListPopupShift"
        Me.chkListPopupShift.Size = New System.Drawing.Size(46, 16)
        Me.chkListPopupShift.TabIndex = 24
        Me.chkListPopupShift.Text = "Shift"
        Me.chkListPopupShift.UseVisualStyleBackColor = True
        '
        'chkListPopupAlt
        '
        Me.chkListPopupAlt.AutoSize = True
        Me.chkListPopupAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkListPopupAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListPopupAlt.Location = New System.Drawing.Point(231, 61)
        Me.chkListPopupAlt.Name = "chkListPopupAlt"
        Me.chkListPopupAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkListPopupAlt.TabIndex = 23
        Me.chkListPopupAlt.Text = "Alt"
        Me.chkListPopupAlt.UseVisualStyleBackColor = True
        '
        'chkListPopupCtrl
        '
        Me.chkListPopupCtrl.AutoSize = True
        Me.chkListPopupCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkListPopupCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListPopupCtrl.Location = New System.Drawing.Point(182, 61)
        Me.chkListPopupCtrl.Name = "chkListPopupCtrl"
        Me.chkListPopupCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkListPopupCtrl.TabIndex = 22
        Me.chkListPopupCtrl.Text = "Ctrl"
        Me.chkListPopupCtrl.UseVisualStyleBackColor = True
        '
        'labNoteList
        '
        Me.labNoteList.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteList.Location = New System.Drawing.Point(12, 59)
        Me.labNoteList.Name = "labNoteList"
        Me.labNoteList.Size = New System.Drawing.Size(164, 20)
        Me.labNoteList.TabIndex = 21
        Me.labNoteList.Text = "팝업 리스트"
        Me.labNoteList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobManagementKey
        '
        Me.cobManagementKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobManagementKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobManagementKey.FormattingEnabled = True
        Me.cobManagementKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobManagementKey.Location = New System.Drawing.Point(327, 37)
        Me.cobManagementKey.Name = "cobManagementKey"
        Me.cobManagementKey.Size = New System.Drawing.Size(99, 20)
        Me.cobManagementKey.TabIndex = 15
        '
        'chkManagementShift
        '
        Me.chkManagementShift.AutoSize = True
        Me.chkManagementShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkManagementShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkManagementShift.Location = New System.Drawing.Point(275, 39)
        Me.chkManagementShift.Name = "chkManagementShift"
        Me.chkManagementShift.Size = New System.Drawing.Size(46, 16)
        Me.chkManagementShift.TabIndex = 14
        Me.chkManagementShift.Text = "Shift"
        Me.chkManagementShift.UseVisualStyleBackColor = True
        '
        'chkManagementAlt
        '
        Me.chkManagementAlt.AutoSize = True
        Me.chkManagementAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkManagementAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkManagementAlt.Location = New System.Drawing.Point(231, 39)
        Me.chkManagementAlt.Name = "chkManagementAlt"
        Me.chkManagementAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkManagementAlt.TabIndex = 13
        Me.chkManagementAlt.Text = "Alt"
        Me.chkManagementAlt.UseVisualStyleBackColor = True
        '
        'chkManagementCtrl
        '
        Me.chkManagementCtrl.AutoSize = True
        Me.chkManagementCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkManagementCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkManagementCtrl.Location = New System.Drawing.Point(182, 39)
        Me.chkManagementCtrl.Name = "chkManagementCtrl"
        Me.chkManagementCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkManagementCtrl.TabIndex = 12
        Me.chkManagementCtrl.Text = "Ctrl"
        Me.chkManagementCtrl.UseVisualStyleBackColor = True
        '
        'cobNewNoteKey
        '
        Me.cobNewNoteKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNewNoteKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNewNoteKey.FormattingEnabled = True
        Me.cobNewNoteKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNewNoteKey.Location = New System.Drawing.Point(327, 15)
        Me.cobNewNoteKey.Name = "cobNewNoteKey"
        Me.cobNewNoteKey.Size = New System.Drawing.Size(99, 20)
        Me.cobNewNoteKey.TabIndex = 11
        '
        'chkNewNoteShift
        '
        Me.chkNewNoteShift.AutoSize = True
        Me.chkNewNoteShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNewNoteShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewNoteShift.Location = New System.Drawing.Point(275, 17)
        Me.chkNewNoteShift.Name = "chkNewNoteShift"
        Me.chkNewNoteShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNewNoteShift.TabIndex = 10
        Me.chkNewNoteShift.Text = "Shift"
        Me.chkNewNoteShift.UseVisualStyleBackColor = True
        '
        'labNewNote
        '
        Me.labNewNote.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNewNote.Location = New System.Drawing.Point(12, 15)
        Me.labNewNote.Name = "labNewNote"
        Me.labNewNote.Size = New System.Drawing.Size(164, 20)
        Me.labNewNote.TabIndex = 0
        Me.labNewNote.Text = "새노트"
        Me.labNewNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNewNoteAlt
        '
        Me.chkNewNoteAlt.AutoSize = True
        Me.chkNewNoteAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNewNoteAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewNoteAlt.Location = New System.Drawing.Point(231, 17)
        Me.chkNewNoteAlt.Name = "chkNewNoteAlt"
        Me.chkNewNoteAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNewNoteAlt.TabIndex = 9
        Me.chkNewNoteAlt.Text = "Alt"
        Me.chkNewNoteAlt.UseVisualStyleBackColor = True
        '
        'labManagement
        '
        Me.labManagement.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labManagement.Location = New System.Drawing.Point(12, 37)
        Me.labManagement.Name = "labManagement"
        Me.labManagement.Size = New System.Drawing.Size(164, 20)
        Me.labManagement.TabIndex = 1
        Me.labManagement.Text = "Management"
        Me.labManagement.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNewNoteCtrl
        '
        Me.chkNewNoteCtrl.AutoSize = True
        Me.chkNewNoteCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNewNoteCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewNoteCtrl.Location = New System.Drawing.Point(182, 17)
        Me.chkNewNoteCtrl.Name = "chkNewNoteCtrl"
        Me.chkNewNoteCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNewNoteCtrl.TabIndex = 8
        Me.chkNewNoteCtrl.Text = "Ctrl"
        Me.chkNewNoteCtrl.UseVisualStyleBackColor = True
        '
        'btnNoteIConDelete
        '
        Me.btnNoteIConDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteIConDelete.Location = New System.Drawing.Point(404, 30)
        Me.btnNoteIConDelete.Name = "btnNoteIConDelete"
        Me.btnNoteIConDelete.Size = New System.Drawing.Size(57, 21)
        Me.btnNoteIConDelete.TabIndex = 57
        Me.btnNoteIConDelete.Text = "삭제"
        Me.btnNoteIConDelete.UseVisualStyleBackColor = True
        '
        'btnNoteIConFind
        '
        Me.btnNoteIConFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteIConFind.Location = New System.Drawing.Point(301, 30)
        Me.btnNoteIConFind.Name = "btnNoteIConFind"
        Me.btnNoteIConFind.Size = New System.Drawing.Size(98, 21)
        Me.btnNoteIConFind.TabIndex = 56
        Me.btnNoteIConFind.Text = "아이콘 찾기"
        Me.btnNoteIConFind.UseVisualStyleBackColor = True
        '
        'labNoteIcon
        '
        Me.labNoteIcon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labNoteIcon.Location = New System.Drawing.Point(190, 30)
        Me.labNoteIcon.Name = "labNoteIcon"
        Me.labNoteIcon.Size = New System.Drawing.Size(105, 21)
        Me.labNoteIcon.TabIndex = 54
        Me.labNoteIcon.Text = "아이콘"
        Me.labNoteIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labTextSize
        '
        Me.labTextSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTextSize.Location = New System.Drawing.Point(328, 150)
        Me.labTextSize.Name = "labTextSize"
        Me.labTextSize.Size = New System.Drawing.Size(66, 20)
        Me.labTextSize.TabIndex = 50
        Me.labTextSize.Text = "문자크기"
        Me.labTextSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labTextColor
        '
        Me.labTextColor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTextColor.Location = New System.Drawing.Point(190, 150)
        Me.labTextColor.Name = "labTextColor"
        Me.labTextColor.Size = New System.Drawing.Size(105, 20)
        Me.labTextColor.TabIndex = 49
        Me.labTextColor.Text = "문자색상"
        Me.labTextColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobTextSize
        '
        Me.cobTextSize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobTextSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cobTextSize.FormattingEnabled = True
        Me.cobTextSize.Location = New System.Drawing.Point(399, 150)
        Me.cobTextSize.Name = "cobTextSize"
        Me.cobTextSize.Size = New System.Drawing.Size(62, 20)
        Me.cobTextSize.TabIndex = 47
        '
        'labTextFont
        '
        Me.labTextFont.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTextFont.Location = New System.Drawing.Point(190, 125)
        Me.labTextFont.Name = "labTextFont"
        Me.labTextFont.Size = New System.Drawing.Size(105, 22)
        Me.labTextFont.TabIndex = 45
        Me.labTextFont.Text = "문자폰트"
        Me.labTextFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSubjectFont
        '
        Me.labSubjectFont.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSubjectFont.Location = New System.Drawing.Point(190, 77)
        Me.labSubjectFont.Name = "labSubjectFont"
        Me.labSubjectFont.Size = New System.Drawing.Size(105, 22)
        Me.labSubjectFont.TabIndex = 43
        Me.labSubjectFont.Text = "제목폰트"
        Me.labSubjectFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNoteAutoColor
        '
        Me.chkNoteAutoColor.AutoSize = True
        Me.chkNoteAutoColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAutoColor.Location = New System.Drawing.Point(21, 6)
        Me.chkNoteAutoColor.Name = "chkNoteAutoColor"
        Me.chkNoteAutoColor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNoteAutoColor.Size = New System.Drawing.Size(110, 16)
        Me.chkNoteAutoColor.TabIndex = 2
        Me.chkNoteAutoColor.Text = "자동배경색 사용"
        Me.chkNoteAutoColor.UseVisualStyleBackColor = True
        '
        'grbNoteAutoColor
        '
        Me.grbNoteAutoColor.Controls.Add(Me.GroupBox7)
        Me.grbNoteAutoColor.Location = New System.Drawing.Point(8, 6)
        Me.grbNoteAutoColor.Name = "grbNoteAutoColor"
        Me.grbNoteAutoColor.Size = New System.Drawing.Size(453, 302)
        Me.grbNoteAutoColor.TabIndex = 0
        Me.grbNoteAutoColor.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.dgvColor)
        Me.GroupBox7.Controls.Add(Me.copAutoTextColor)
        Me.GroupBox7.Controls.Add(Me.copAutoSubjectColor)
        Me.GroupBox7.Controls.Add(Me.copAutoBackColor)
        Me.GroupBox7.Controls.Add(Me.btnAutoColorEdit)
        Me.GroupBox7.Controls.Add(Me.labAutoSubjectColor)
        Me.GroupBox7.Controls.Add(Me.labAutoTextColor)
        Me.GroupBox7.Controls.Add(Me.labAutoBackGroundColor)
        Me.GroupBox7.Controls.Add(Me.btnAutoColorAdd)
        Me.GroupBox7.Controls.Add(Me.cobNoteAutoColorApplyType)
        Me.GroupBox7.Controls.Add(Me.labNoteAutoColorApplyType)
        Me.GroupBox7.Controls.Add(Me.btnAutoColorDown)
        Me.GroupBox7.Controls.Add(Me.btnAutoColorUp)
        Me.GroupBox7.Controls.Add(Me.btnAutoColorDelete)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 13)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(434, 283)
        Me.GroupBox7.TabIndex = 70
        Me.GroupBox7.TabStop = False
        '
        'dgvColor
        '
        Me.dgvColor.AllowUserToAddRows = False
        Me.dgvColor.AllowUserToDeleteRows = False
        Me.dgvColor.AllowUserToOrderColumns = True
        Me.dgvColor.AllowUserToResizeColumns = False
        Me.dgvColor.AllowUserToResizeRows = False
        Me.dgvColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvColor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvColor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvColor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.dgvColor.Location = New System.Drawing.Point(12, 15)
        Me.dgvColor.MultiSelect = False
        Me.dgvColor.Name = "dgvColor"
        Me.dgvColor.ReadOnly = True
        Me.dgvColor.RowHeadersVisible = False
        Me.dgvColor.RowTemplate.Height = 23
        Me.dgvColor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvColor.ShowCellErrors = False
        Me.dgvColor.ShowCellToolTips = False
        Me.dgvColor.ShowEditingIcon = False
        Me.dgvColor.ShowRowErrors = False
        Me.dgvColor.Size = New System.Drawing.Size(377, 200)
        Me.dgvColor.TabIndex = 75
        '
        'Column1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "배경"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "제목"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 115
        '
        'Column3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = "글자"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 115
        '
        'copAutoTextColor
        '
        Me.copAutoTextColor.BackColor = System.Drawing.SystemColors.Control
        Me.copAutoTextColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.copAutoTextColor.Color = System.Drawing.SystemColors.Control
        Me.copAutoTextColor.Location = New System.Drawing.Point(163, 223)
        Me.copAutoTextColor.Name = "copAutoTextColor"
        Me.copAutoTextColor.Size = New System.Drawing.Size(25, 20)
        Me.copAutoTextColor.TabIndex = 74
        '
        'copAutoSubjectColor
        '
        Me.copAutoSubjectColor.BackColor = System.Drawing.SystemColors.Control
        Me.copAutoSubjectColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.copAutoSubjectColor.Color = System.Drawing.SystemColors.Control
        Me.copAutoSubjectColor.Location = New System.Drawing.Point(86, 223)
        Me.copAutoSubjectColor.Name = "copAutoSubjectColor"
        Me.copAutoSubjectColor.Size = New System.Drawing.Size(25, 20)
        Me.copAutoSubjectColor.TabIndex = 73
        '
        'copAutoBackColor
        '
        Me.copAutoBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.copAutoBackColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.copAutoBackColor.Color = System.Drawing.SystemColors.Control
        Me.copAutoBackColor.Location = New System.Drawing.Point(12, 223)
        Me.copAutoBackColor.Name = "copAutoBackColor"
        Me.copAutoBackColor.Size = New System.Drawing.Size(25, 20)
        Me.copAutoBackColor.TabIndex = 72
        '
        'btnAutoColorEdit
        '
        Me.btnAutoColorEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAutoColorEdit.Image = My.Resources.Resources.sEdit
        Me.btnAutoColorEdit.Location = New System.Drawing.Point(312, 221)
        Me.btnAutoColorEdit.Name = "btnAutoColorEdit"
        Me.btnAutoColorEdit.Size = New System.Drawing.Size(35, 22)
        Me.btnAutoColorEdit.TabIndex = 71
        Me.ToolTip.SetToolTip(Me.btnAutoColorEdit, "Edit")
        Me.btnAutoColorEdit.UseVisualStyleBackColor = True
        '
        'labAutoSubjectColor
        '
        Me.labAutoSubjectColor.AutoSize = True
        Me.labAutoSubjectColor.ForeColor = System.Drawing.SystemColors.Desktop
        Me.labAutoSubjectColor.Location = New System.Drawing.Point(113, 227)
        Me.labAutoSubjectColor.Name = "labAutoSubjectColor"
        Me.labAutoSubjectColor.Size = New System.Drawing.Size(41, 12)
        Me.labAutoSubjectColor.TabIndex = 70
        Me.labAutoSubjectColor.Text = "제목색"
        '
        'labAutoTextColor
        '
        Me.labAutoTextColor.AutoSize = True
        Me.labAutoTextColor.ForeColor = System.Drawing.SystemColors.Desktop
        Me.labAutoTextColor.Location = New System.Drawing.Point(190, 227)
        Me.labAutoTextColor.Name = "labAutoTextColor"
        Me.labAutoTextColor.Size = New System.Drawing.Size(41, 12)
        Me.labAutoTextColor.TabIndex = 67
        Me.labAutoTextColor.Text = "글자색"
        '
        'labAutoBackGroundColor
        '
        Me.labAutoBackGroundColor.AutoSize = True
        Me.labAutoBackGroundColor.ForeColor = System.Drawing.SystemColors.Desktop
        Me.labAutoBackGroundColor.Location = New System.Drawing.Point(38, 227)
        Me.labAutoBackGroundColor.Name = "labAutoBackGroundColor"
        Me.labAutoBackGroundColor.Size = New System.Drawing.Size(41, 12)
        Me.labAutoBackGroundColor.TabIndex = 66
        Me.labAutoBackGroundColor.Text = "배경색"
        '
        'btnAutoColorAdd
        '
        Me.btnAutoColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAutoColorAdd.Image = My.Resources.Resources.sDocumentAdd
        Me.btnAutoColorAdd.Location = New System.Drawing.Point(255, 221)
        Me.btnAutoColorAdd.Name = "btnAutoColorAdd"
        Me.btnAutoColorAdd.Size = New System.Drawing.Size(51, 22)
        Me.btnAutoColorAdd.TabIndex = 65
        Me.ToolTip.SetToolTip(Me.btnAutoColorAdd, "Add")
        Me.btnAutoColorAdd.UseVisualStyleBackColor = True
        '
        'cobNoteAutoColorApplyType
        '
        Me.cobNoteAutoColorApplyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteAutoColorApplyType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteAutoColorApplyType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cobNoteAutoColorApplyType.FormattingEnabled = True
        Me.cobNoteAutoColorApplyType.Items.AddRange(New Object() {"순차", "랜덤"})
        Me.cobNoteAutoColorApplyType.Location = New System.Drawing.Point(300, 257)
        Me.cobNoteAutoColorApplyType.Name = "cobNoteAutoColorApplyType"
        Me.cobNoteAutoColorApplyType.Size = New System.Drawing.Size(123, 20)
        Me.cobNoteAutoColorApplyType.TabIndex = 60
        '
        'labNoteAutoColorApplyType
        '
        Me.labNoteAutoColorApplyType.ForeColor = System.Drawing.SystemColors.Desktop
        Me.labNoteAutoColorApplyType.Location = New System.Drawing.Point(10, 258)
        Me.labNoteAutoColorApplyType.Name = "labNoteAutoColorApplyType"
        Me.labNoteAutoColorApplyType.Size = New System.Drawing.Size(285, 18)
        Me.labNoteAutoColorApplyType.TabIndex = 59
        Me.labNoteAutoColorApplyType.Text = "자동색상 적용방법"
        Me.labNoteAutoColorApplyType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAutoColorDown
        '
        Me.btnAutoColorDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoColorDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAutoColorDown.Image = My.Resources.Resources.down
        Me.btnAutoColorDown.Location = New System.Drawing.Point(398, 49)
        Me.btnAutoColorDown.Name = "btnAutoColorDown"
        Me.btnAutoColorDown.Size = New System.Drawing.Size(30, 28)
        Me.btnAutoColorDown.TabIndex = 57
        Me.ToolTip.SetToolTip(Me.btnAutoColorDown, "Move Down")
        Me.btnAutoColorDown.UseVisualStyleBackColor = True
        '
        'btnAutoColorUp
        '
        Me.btnAutoColorUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoColorUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAutoColorUp.Image = My.Resources.Resources.up
        Me.btnAutoColorUp.Location = New System.Drawing.Point(398, 15)
        Me.btnAutoColorUp.Name = "btnAutoColorUp"
        Me.btnAutoColorUp.Size = New System.Drawing.Size(30, 28)
        Me.btnAutoColorUp.TabIndex = 56
        Me.ToolTip.SetToolTip(Me.btnAutoColorUp, "Move Up")
        Me.btnAutoColorUp.UseVisualStyleBackColor = True
        '
        'btnAutoColorDelete
        '
        Me.btnAutoColorDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoColorDelete.Enabled = False
        Me.btnAutoColorDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAutoColorDelete.Image = My.Resources.Resources.sDel
        Me.btnAutoColorDelete.Location = New System.Drawing.Point(353, 221)
        Me.btnAutoColorDelete.Name = "btnAutoColorDelete"
        Me.btnAutoColorDelete.Size = New System.Drawing.Size(36, 22)
        Me.btnAutoColorDelete.TabIndex = 55
        Me.ToolTip.SetToolTip(Me.btnAutoColorDelete, "Delete")
        Me.btnAutoColorDelete.UseVisualStyleBackColor = True
        '
        'grbLanguage
        '
        Me.grbLanguage.Controls.Add(Me.lnkLanguage)
        Me.grbLanguage.Controls.Add(Me.cobLanguage)
        Me.grbLanguage.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbLanguage.Location = New System.Drawing.Point(7, 164)
        Me.grbLanguage.Name = "grbLanguage"
        Me.grbLanguage.Padding = New System.Windows.Forms.Padding(10, 3, 3, 8)
        Me.grbLanguage.Size = New System.Drawing.Size(454, 46)
        Me.grbLanguage.TabIndex = 33
        Me.grbLanguage.TabStop = False
        Me.grbLanguage.Text = "Language"
        '
        'lnkLanguage
        '
        Me.lnkLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkLanguage.Location = New System.Drawing.Point(105, 17)
        Me.lnkLanguage.Name = "lnkLanguage"
        Me.lnkLanguage.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lnkLanguage.Size = New System.Drawing.Size(346, 21)
        Me.lnkLanguage.TabIndex = 33
        Me.lnkLanguage.TabStop = True
        Me.lnkLanguage.Text = "정보"
        Me.lnkLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cobLanguage
        '
        Me.cobLanguage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cobLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobLanguage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobLanguage.FormattingEnabled = True
        Me.cobLanguage.Location = New System.Drawing.Point(10, 17)
        Me.cobLanguage.Name = "cobLanguage"
        Me.cobLanguage.Size = New System.Drawing.Size(95, 20)
        Me.cobLanguage.TabIndex = 32
        '
        'grbDataPath
        '
        Me.grbDataPath.Controls.Add(Me.labDataPathEx)
        Me.grbDataPath.Controls.Add(Me.btnFind)
        Me.grbDataPath.Controls.Add(Me.txtDataPath)
        Me.grbDataPath.Controls.Add(Me.labDataPath)
        Me.grbDataPath.Controls.Add(Me.chkWindowsUserPathUse)
        Me.grbDataPath.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbDataPath.Location = New System.Drawing.Point(7, 79)
        Me.grbDataPath.Name = "grbDataPath"
        Me.grbDataPath.Size = New System.Drawing.Size(453, 81)
        Me.grbDataPath.TabIndex = 25
        Me.grbDataPath.TabStop = False
        Me.grbDataPath.Text = "Data 경로"
        '
        'labDataPathEx
        '
        Me.labDataPathEx.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labDataPathEx.Location = New System.Drawing.Point(6, 64)
        Me.labDataPathEx.Name = "labDataPathEx"
        Me.labDataPathEx.Size = New System.Drawing.Size(433, 15)
        Me.labDataPathEx.TabIndex = 6
        Me.labDataPathEx.Text = "※ %Run% = 컴잇 실행경로"
        Me.labDataPathEx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind
        '
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFind.Image = My.Resources.Resources.sSave
        Me.btnFind.Location = New System.Drawing.Point(418, 40)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(20, 19)
        Me.btnFind.TabIndex = 5
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'txtDataPath
        '
        Me.txtDataPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataPath.Location = New System.Drawing.Point(95, 39)
        Me.txtDataPath.Name = "txtDataPath"
        Me.txtDataPath.Size = New System.Drawing.Size(320, 21)
        Me.txtDataPath.TabIndex = 4
        '
        'labDataPath
        '
        Me.labDataPath.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labDataPath.Location = New System.Drawing.Point(11, 39)
        Me.labDataPath.Name = "labDataPath"
        Me.labDataPath.Size = New System.Drawing.Size(81, 21)
        Me.labDataPath.TabIndex = 3
        Me.labDataPath.Text = "Data 폴더"
        Me.labDataPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkWindowsUserPathUse
        '
        Me.chkWindowsUserPathUse.AutoSize = True
        Me.chkWindowsUserPathUse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkWindowsUserPathUse.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkWindowsUserPathUse.Location = New System.Drawing.Point(13, 18)
        Me.chkWindowsUserPathUse.Name = "chkWindowsUserPathUse"
        Me.chkWindowsUserPathUse.Size = New System.Drawing.Size(183, 16)
        Me.chkWindowsUserPathUse.TabIndex = 2
        Me.chkWindowsUserPathUse.Text = "윈도우 계정별 Data 폴더 생성"
        Me.chkWindowsUserPathUse.UseVisualStyleBackColor = True
        '
        'cobDuplicateRun
        '
        Me.cobDuplicateRun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobDuplicateRun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobDuplicateRun.FormattingEnabled = True
        Me.cobDuplicateRun.Location = New System.Drawing.Point(158, 290)
        Me.cobDuplicateRun.Name = "cobDuplicateRun"
        Me.cobDuplicateRun.Size = New System.Drawing.Size(305, 20)
        Me.cobDuplicateRun.TabIndex = 31
        '
        'labDuplicateRun
        '
        Me.labDuplicateRun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labDuplicateRun.Location = New System.Drawing.Point(10, 292)
        Me.labDuplicateRun.Name = "labDuplicateRun"
        Me.labDuplicateRun.Size = New System.Drawing.Size(142, 17)
        Me.labDuplicateRun.TabIndex = 30
        Me.labDuplicateRun.Text = "컴잇 중복 실행시"
        Me.labDuplicateRun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grbSystemOption
        '
        Me.grbSystemOption.Controls.Add(Me.chkFlushMemory)
        Me.grbSystemOption.Controls.Add(Me.chkAutoUpdate)
        Me.grbSystemOption.Controls.Add(Me.chkAutoRun)
        Me.grbSystemOption.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbSystemOption.Location = New System.Drawing.Point(7, 6)
        Me.grbSystemOption.Name = "grbSystemOption"
        Me.grbSystemOption.Size = New System.Drawing.Size(453, 68)
        Me.grbSystemOption.TabIndex = 24
        Me.grbSystemOption.TabStop = False
        Me.grbSystemOption.Text = "시스템 옵션"
        '
        'chkFlushMemory
        '
        Me.chkFlushMemory.AutoSize = True
        Me.chkFlushMemory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkFlushMemory.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkFlushMemory.Location = New System.Drawing.Point(13, 41)
        Me.chkFlushMemory.Name = "chkFlushMemory"
        Me.chkFlushMemory.Size = New System.Drawing.Size(142, 16)
        Me.chkFlushMemory.TabIndex = 21
        Me.chkFlushMemory.Text = "메모리 강제 회수 사용"
        Me.chkFlushMemory.UseVisualStyleBackColor = True
        '
        'chkAutoUpdate
        '
        Me.chkAutoUpdate.AutoSize = True
        Me.chkAutoUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoUpdate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkAutoUpdate.Location = New System.Drawing.Point(238, 18)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Size = New System.Drawing.Size(126, 16)
        Me.chkAutoUpdate.TabIndex = 20
        Me.chkAutoUpdate.Text = "자동 업데이트 사용"
        Me.chkAutoUpdate.UseVisualStyleBackColor = True
        '
        'chkAutoRun
        '
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoRun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkAutoRun.Location = New System.Drawing.Point(13, 18)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(154, 16)
        Me.chkAutoRun.TabIndex = 2
        Me.chkAutoRun.Text = "윈도우 시작시 자동 실행"
        Me.chkAutoRun.UseVisualStyleBackColor = True
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGroup.Location = New System.Drawing.Point(301, 174)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(160, 22)
        Me.btnGroup.TabIndex = 62
        Me.btnGroup.UseVisualStyleBackColor = True
        '
        'btnTextFont
        '
        Me.btnTextFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTextFont.Location = New System.Drawing.Point(301, 125)
        Me.btnTextFont.Name = "btnTextFont"
        Me.btnTextFont.Size = New System.Drawing.Size(160, 22)
        Me.btnTextFont.TabIndex = 61
        Me.btnTextFont.Text = "굴림"
        Me.btnTextFont.UseVisualStyleBackColor = True
        '
        'btnSubjectFont
        '
        Me.btnSubjectFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubjectFont.Location = New System.Drawing.Point(301, 77)
        Me.btnSubjectFont.Name = "btnSubjectFont"
        Me.btnSubjectFont.Size = New System.Drawing.Size(160, 22)
        Me.btnSubjectFont.TabIndex = 60
        Me.btnSubjectFont.Text = "굴림"
        Me.btnSubjectFont.UseVisualStyleBackColor = True
        '
        'txtGroupKey
        '
        Me.txtGroupKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupKey.ContextMenuStrip = Me.cmuTitleMacro
        Me.txtGroupKey.Location = New System.Drawing.Point(354, 179)
        Me.txtGroupKey.Name = "txtGroupKey"
        Me.txtGroupKey.ReadOnly = True
        Me.txtGroupKey.Size = New System.Drawing.Size(54, 21)
        Me.txtGroupKey.TabIndex = 59
        Me.txtGroupKey.Visible = False
        '
        'btnNoteSize
        '
        Me.btnNoteSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoteSize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNoteSize.Image = My.Resources.Resources.sEdit
        Me.btnNoteSize.Location = New System.Drawing.Point(163, 199)
        Me.btnNoteSize.Name = "btnNoteSize"
        Me.btnNoteSize.Size = New System.Drawing.Size(23, 20)
        Me.btnNoteSize.TabIndex = 39
        Me.btnNoteSize.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 344)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(477, 25)
        Me.ToolStrip1.TabIndex = 96
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnCancle
        '
        Me.btnCancle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnCancle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancle.Image = My.Resources.Resources.sExit
        Me.btnCancle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(23, 22)
        Me.btnCancle.Text = "Cencle"
        '
        'btnOk
        '
        Me.btnOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOk.Image = My.Resources.Resources.sOK
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(23, 22)
        Me.btnOk.Text = "Save"
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.TabPage1)
        Me.tabConfig.Controls.Add(Me.TabPage2)
        Me.tabConfig.Controls.Add(Me.TabPage3)
        Me.tabConfig.Controls.Add(Me.TabPage4)
        Me.tabConfig.Controls.Add(Me.TabPage5)
        Me.tabConfig.Controls.Add(Me.TabPage6)
        Me.tabConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabConfig.ImageList = Me.ImageList
        Me.tabConfig.Location = New System.Drawing.Point(3, 3)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.SelectedIndex = 0
        Me.tabConfig.Size = New System.Drawing.Size(477, 341)
        Me.tabConfig.TabIndex = 97
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.grbLanguage)
        Me.TabPage1.Controls.Add(Me.grbSystemOption)
        Me.TabPage1.Controls.Add(Me.labDuplicateRun)
        Me.TabPage1.Controls.Add(Me.grbDataPath)
        Me.TabPage1.Controls.Add(Me.cobDuplicateRun)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(469, 314)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "설정"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.grpLogin)
        Me.TabPage2.Controls.Add(Me.txtUserName)
        Me.TabPage2.Controls.Add(Me.labUserName)
        Me.TabPage2.Controls.Add(Me.cobNoteStartPosition)
        Me.TabPage2.Controls.Add(Me.cobNotifyIconDubleClickEvent)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.labNoteStartPosition)
        Me.TabPage2.Controls.Add(Me.labNotifyIconDubleClickEvent)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(469, 314)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "일반"
        '
        'grpLogin
        '
        Me.grpLogin.Controls.Add(Me.btnFindUser)
        Me.grpLogin.Controls.Add(Me.btnSignup)
        Me.grpLogin.Controls.Add(Me.chkAutoLogin)
        Me.grpLogin.Controls.Add(Me.btnLogin)
        Me.grpLogin.Controls.Add(Me.txtPassword)
        Me.grpLogin.Controls.Add(Me.txtID)
        Me.grpLogin.Controls.Add(Me.labPassword)
        Me.grpLogin.Controls.Add(Me.labID)
        Me.grpLogin.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grpLogin.Location = New System.Drawing.Point(9, 177)
        Me.grpLogin.Name = "grpLogin"
        Me.grpLogin.Size = New System.Drawing.Size(448, 69)
        Me.grpLogin.TabIndex = 72
        Me.grpLogin.TabStop = False
        Me.grpLogin.Text = "계정관리"
        Me.grpLogin.Visible = True
        '
        'btnFindUser
        '
        Me.btnFindUser.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFindUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindUser.Location = New System.Drawing.Point(338, 40)
        Me.btnFindUser.Name = "btnFindUser"
        Me.btnFindUser.Size = New System.Drawing.Size(100, 21)
        Me.btnFindUser.TabIndex = 60
        Me.btnFindUser.Text = "계정찾기"
        Me.btnFindUser.UseVisualStyleBackColor = True
        '
        'btnSignup
        '
        Me.btnSignup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSignup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSignup.Location = New System.Drawing.Point(338, 13)
        Me.btnSignup.Name = "btnSignup"
        Me.btnSignup.Size = New System.Drawing.Size(100, 21)
        Me.btnSignup.TabIndex = 59
        Me.btnSignup.Text = "신규가입"
        Me.btnSignup.UseVisualStyleBackColor = True
        '
        'chkAutoLogin
        '
        Me.chkAutoLogin.AutoSize = True
        Me.chkAutoLogin.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoLogin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoLogin.Location = New System.Drawing.Point(214, 18)
        Me.chkAutoLogin.Name = "chkAutoLogin"
        Me.chkAutoLogin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAutoLogin.Size = New System.Drawing.Size(82, 16)
        Me.chkAutoLogin.TabIndex = 58
        Me.chkAutoLogin.Text = "자동로그인"
        Me.chkAutoLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAutoLogin.UseVisualStyleBackColor = True
        '
        'btnLogin
        '
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogin.Location = New System.Drawing.Point(213, 40)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(105, 21)
        Me.btnLogin.TabIndex = 57
        Me.btnLogin.Text = "로그인"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.ContextMenuStrip = Me.cmuTitleMacro
        Me.txtPassword.Location = New System.Drawing.Point(97, 40)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(111, 21)
        Me.txtPassword.TabIndex = 27
        '
        'txtID
        '
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.ContextMenuStrip = Me.cmuTitleMacro
        Me.txtID.Location = New System.Drawing.Point(97, 15)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(111, 21)
        Me.txtID.TabIndex = 26
        '
        'labPassword
        '
        Me.labPassword.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labPassword.Location = New System.Drawing.Point(6, 40)
        Me.labPassword.Name = "labPassword"
        Me.labPassword.Size = New System.Drawing.Size(83, 21)
        Me.labPassword.TabIndex = 23
        Me.labPassword.Text = "비밀번호"
        Me.labPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labID
        '
        Me.labID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labID.Location = New System.Drawing.Point(6, 17)
        Me.labID.Name = "labID"
        Me.labID.Size = New System.Drawing.Size(83, 21)
        Me.labID.TabIndex = 22
        Me.labID.Text = "아이디"
        Me.labID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.grbSync)
        Me.TabPage3.Controls.Add(Me.grbNoteOption)
        Me.TabPage3.Controls.Add(Me.grbServerOption)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(469, 314)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "선택사항"
        '
        'grbSync
        '
        Me.grbSync.Controls.Add(Me.labNumberEx2)
        Me.grbSync.Controls.Add(Me.labSyncTime)
        Me.grbSync.Controls.Add(Me.cobSyncTime)
        Me.grbSync.Controls.Add(Me.chkSyncScreenShow)
        Me.grbSync.Controls.Add(Me.chkSyncQuestion)
        Me.grbSync.Controls.Add(Me.chkProgramRunSync)
        Me.grbSync.ForeColor = System.Drawing.SystemColors.Desktop
        Me.grbSync.Location = New System.Drawing.Point(7, 225)
        Me.grbSync.Name = "grbSync"
        Me.grbSync.Size = New System.Drawing.Size(453, 82)
        Me.grbSync.TabIndex = 72
        Me.grbSync.TabStop = False
        Me.grbSync.Text = "데이터 동기화"
        Me.grbSync.Visible = False
        '
        'labNumberEx2
        '
        Me.labNumberEx2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.labNumberEx2.Location = New System.Drawing.Point(12, 61)
        Me.labNumberEx2.Name = "labNumberEx2"
        Me.labNumberEx2.Size = New System.Drawing.Size(417, 16)
        Me.labNumberEx2.TabIndex = 65
        Me.labNumberEx2.Text = "※ 0 = 사용하지 않음"
        Me.labNumberEx2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSyncTime
        '
        Me.labSyncTime.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSyncTime.Location = New System.Drawing.Point(173, 39)
        Me.labSyncTime.Name = "labSyncTime"
        Me.labSyncTime.Size = New System.Drawing.Size(180, 20)
        Me.labSyncTime.TabIndex = 64
        Me.labSyncTime.Text = "자동 동기화 간격(분)"
        Me.labSyncTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobSyncTime
        '
        Me.cobSyncTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobSyncTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cobSyncTime.FormattingEnabled = True
        Me.cobSyncTime.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobSyncTime.Location = New System.Drawing.Point(360, 38)
        Me.cobSyncTime.Name = "cobSyncTime"
        Me.cobSyncTime.Size = New System.Drawing.Size(66, 20)
        Me.cobSyncTime.TabIndex = 63
        Me.cobSyncTime.Text = "0"
        '
        'chkSyncScreenShow
        '
        Me.chkSyncScreenShow.AutoSize = True
        Me.chkSyncScreenShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSyncScreenShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSyncScreenShow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkSyncScreenShow.Location = New System.Drawing.Point(247, 19)
        Me.chkSyncScreenShow.Name = "chkSyncScreenShow"
        Me.chkSyncScreenShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSyncScreenShow.Size = New System.Drawing.Size(114, 16)
        Me.chkSyncScreenShow.TabIndex = 62
        Me.chkSyncScreenShow.Text = "동기화 화면 표시"
        Me.chkSyncScreenShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSyncScreenShow.UseVisualStyleBackColor = True
        '
        'chkSyncQuestion
        '
        Me.chkSyncQuestion.AutoSize = True
        Me.chkSyncQuestion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSyncQuestion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSyncQuestion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkSyncQuestion.Location = New System.Drawing.Point(9, 43)
        Me.chkSyncQuestion.Name = "chkSyncQuestion"
        Me.chkSyncQuestion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSyncQuestion.Size = New System.Drawing.Size(126, 16)
        Me.chkSyncQuestion.TabIndex = 61
        Me.chkSyncQuestion.Text = "확인후 동기화 적용"
        Me.chkSyncQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSyncQuestion.UseVisualStyleBackColor = True
        '
        'chkProgramRunSync
        '
        Me.chkProgramRunSync.AutoSize = True
        Me.chkProgramRunSync.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkProgramRunSync.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkProgramRunSync.ForeColor = System.Drawing.SystemColors.Highlight
        Me.chkProgramRunSync.Location = New System.Drawing.Point(9, 21)
        Me.chkProgramRunSync.Name = "chkProgramRunSync"
        Me.chkProgramRunSync.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkProgramRunSync.Size = New System.Drawing.Size(178, 16)
        Me.chkProgramRunSync.TabIndex = 59
        Me.chkProgramRunSync.Text = "프로그램 시작시 자동 동기화"
        Me.chkProgramRunSync.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkProgramRunSync.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.chkShortcutKey)
        Me.TabPage4.Controls.Add(Me.grbShortcutKey)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(469, 314)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "단축키"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.cupTextColor)
        Me.TabPage5.Controls.Add(Me.cupColor)
        Me.TabPage5.Controls.Add(Me.cupSubjectColor)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.btnGroup)
        Me.TabPage5.Controls.Add(Me.panNote)
        Me.TabPage5.Controls.Add(Me.btnTextFont)
        Me.TabPage5.Controls.Add(Me.trbOpacity)
        Me.TabPage5.Controls.Add(Me.btnSubjectFont)
        Me.TabPage5.Controls.Add(Me.labNoteLevel)
        Me.TabPage5.Controls.Add(Me.txtGroupKey)
        Me.TabPage5.Controls.Add(Me.labPes)
        Me.TabPage5.Controls.Add(Me.btnNoteIConDelete)
        Me.TabPage5.Controls.Add(Me.txtSubject)
        Me.TabPage5.Controls.Add(Me.labNoteGroup)
        Me.TabPage5.Controls.Add(Me.btnNoteIConFind)
        Me.TabPage5.Controls.Add(Me.btnNoteSize)
        Me.TabPage5.Controls.Add(Me.labSubjectSort)
        Me.TabPage5.Controls.Add(Me.labNoteIcon)
        Me.TabPage5.Controls.Add(Me.labNoteSize)
        Me.TabPage5.Controls.Add(Me.labNoteSubject)
        Me.TabPage5.Controls.Add(Me.labSubjectFont)
        Me.TabPage5.Controls.Add(Me.cobSubjectAlign)
        Me.TabPage5.Controls.Add(Me.labTextSize)
        Me.TabPage5.Controls.Add(Me.cobLevel)
        Me.TabPage5.Controls.Add(Me.labSubjectColor)
        Me.TabPage5.Controls.Add(Me.labTextFont)
        Me.TabPage5.Controls.Add(Me.labTextColor)
        Me.TabPage5.Controls.Add(Me.labNoteColor)
        Me.TabPage5.Controls.Add(Me.labNoteFormSize)
        Me.TabPage5.Controls.Add(Me.cobTextSize)
        Me.TabPage5.Controls.Add(Me.labOpacity)
        Me.TabPage5.ImageIndex = 4
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(469, 314)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "기본스타일"
        '
        'cupTextColor
        '
        Me.cupTextColor.BackColor = System.Drawing.SystemColors.Control
        Me.cupTextColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cupTextColor.Color = System.Drawing.SystemColors.Control
        Me.cupTextColor.Location = New System.Drawing.Point(301, 150)
        Me.cupTextColor.Name = "cupTextColor"
        Me.cupTextColor.Size = New System.Drawing.Size(25, 20)
        Me.cupTextColor.TabIndex = 65
        '
        'cupColor
        '
        Me.cupColor.BackColor = System.Drawing.SystemColors.Control
        Me.cupColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cupColor.Color = System.Drawing.SystemColors.Control
        Me.cupColor.Location = New System.Drawing.Point(301, 102)
        Me.cupColor.Name = "cupColor"
        Me.cupColor.Size = New System.Drawing.Size(25, 20)
        Me.cupColor.TabIndex = 64
        '
        'cupSubjectColor
        '
        Me.cupSubjectColor.BackColor = System.Drawing.SystemColors.Control
        Me.cupSubjectColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cupSubjectColor.Color = System.Drawing.SystemColors.Control
        Me.cupSubjectColor.Location = New System.Drawing.Point(301, 54)
        Me.cupSubjectColor.Name = "cupSubjectColor"
        Me.cupSubjectColor.Size = New System.Drawing.Size(25, 20)
        Me.cupSubjectColor.TabIndex = 63
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.chkNoteAutoColor)
        Me.TabPage6.Controls.Add(Me.grbNoteAutoColor)
        Me.TabPage6.ImageIndex = 5
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(469, 314)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "자동색상"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "menu_08.gif")
        Me.ImageList.Images.SetKeyName(1, "sNew.png")
        Me.ImageList.Images.SetKeyName(2, "groups_42.gif")
        Me.ImageList.Images.SetKeyName(3, "menu_100.gif")
        Me.ImageList.Images.SetKeyName(4, "menu_33.gif")
        Me.ImageList.Images.SetKeyName(5, "sPaint.gif")
        Me.ImageList.Images.SetKeyName(6, "User.png")
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(480, 369)
        Me.Controls.Add(Me.tabConfig)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConfig"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalneNix Config"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.panNote.ResumeLayout(False)
        Me.panText.ResumeLayout(False)
        Me.panTools.ResumeLayout(False)
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSubject.ResumeLayout(False)
        Me.panSubject.PerformLayout()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNoteICon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuTitleMacro.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtPassWaitTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoteDockingPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNoteOption.ResumeLayout(False)
        Me.grbNoteOption.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.grbServerOption.ResumeLayout(False)
        Me.grbServerOption.PerformLayout()
        Me.grbShortcutKey.ResumeLayout(False)
        Me.grbSubFunction.ResumeLayout(False)
        Me.grbSubFunction.PerformLayout()
        Me.grbFunction.ResumeLayout(False)
        Me.grbFunction.PerformLayout()
        Me.grbMainMenu.ResumeLayout(False)
        Me.grbMainMenu.PerformLayout()
        Me.grbNoteAutoColor.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.dgvColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbLanguage.ResumeLayout(False)
        Me.grbDataPath.ResumeLayout(False)
        Me.grbDataPath.PerformLayout()
        Me.grbSystemOption.ResumeLayout(False)
        Me.grbSystemOption.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabConfig.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpLogin.ResumeLayout(False)
        Me.grpLogin.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grbSync.ResumeLayout(False)
        Me.grbSync.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
