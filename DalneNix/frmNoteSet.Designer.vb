<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteSet))
        Me.cobLevel = New System.Windows.Forms.ComboBox()
        Me.labNoteLevel = New System.Windows.Forms.Label()
        Me.cobSubjectAlign = New System.Windows.Forms.ComboBox()
        Me.labSubjectSort = New System.Windows.Forms.Label()
        Me.labSubjectColor = New System.Windows.Forms.Label()
        Me.labPes = New System.Windows.Forms.Label()
        Me.trbOpacity = New System.Windows.Forms.TrackBar()
        Me.labOpacity = New System.Windows.Forms.Label()
        Me.labNoteColor = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.labNoteGroup = New System.Windows.Forms.Label()
        Me.labNoteSubject = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.labSubjectFont = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnNoteIConDelete = New System.Windows.Forms.Button()
        Me.btnNoteIConFind = New System.Windows.Forms.Button()
        Me.labNoteIcon = New System.Windows.Forms.Label()
        Me.cobBackImageLayout = New System.Windows.Forms.ComboBox()
        Me.btnBackImage = New System.Windows.Forms.Button()
        Me.txtBackImage = New System.Windows.Forms.TextBox()
        Me.labBackImage = New System.Windows.Forms.Label()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.btnSubjectFont = New System.Windows.Forms.Button()
        Me.txtGroupKey = New System.Windows.Forms.TextBox()
        Me.picNoteICon = New System.Windows.Forms.PictureBox()
        Me.btnPasswordSet = New System.Windows.Forms.Button()
        Me.chkShortcutKey = New System.Windows.Forms.CheckBox()
        Me.grdShortcutKey = New System.Windows.Forms.GroupBox()
        Me.cobNoteKey = New System.Windows.Forms.ComboBox()
        Me.chkNoteCtrl = New System.Windows.Forms.CheckBox()
        Me.chkNoteAlt = New System.Windows.Forms.CheckBox()
        Me.chkNoteShift = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.labAutoHiddenEx = New System.Windows.Forms.Label()
        Me.chkAutoHidden = New System.Windows.Forms.CheckBox()
        Me.chkBackTransparency = New System.Windows.Forms.CheckBox()
        Me.chkTextFromSubject = New System.Windows.Forms.CheckBox()
        Me.chkNoteScrollBarShow = New System.Windows.Forms.CheckBox()
        Me.chkTaskBarShow = New System.Windows.Forms.CheckBox()
        Me.chkSubjectBarShow = New System.Windows.Forms.CheckBox()
        Me.chkWordWrap = New System.Windows.Forms.CheckBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnCancle = New System.Windows.Forms.ToolStripButton()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.tabNoteSet = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cupColor = New DalneNix.ucrColorPicker()
        Me.cupSubjectColor = New DalneNix.ucrColorPicker()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtInformation = New System.Windows.Forms.TextBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNoteICon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grdShortcutKey.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.ToolStrip.SuspendLayout
        Me.tabNoteSet.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.SuspendLayout
        '
        'cobLevel
        '
        Me.cobLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobLevel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobLevel.FormattingEnabled = true
        Me.cobLevel.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobLevel.Location = New System.Drawing.Point(197, 135)
        Me.cobLevel.Name = "cobLevel"
        Me.cobLevel.Size = New System.Drawing.Size(93, 20)
        Me.cobLevel.TabIndex = 37
        '
        'labNoteLevel
        '
        Me.labNoteLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labNoteLevel.Location = New System.Drawing.Point(119, 135)
        Me.labNoteLevel.Name = "labNoteLevel"
        Me.labNoteLevel.Size = New System.Drawing.Size(71, 20)
        Me.labNoteLevel.TabIndex = 36
        Me.labNoteLevel.Text = "노트등급"
        Me.labNoteLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobSubjectAlign
        '
        Me.cobSubjectAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSubjectAlign.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobSubjectAlign.FormattingEnabled = true
        Me.cobSubjectAlign.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobSubjectAlign.Location = New System.Drawing.Point(197, 82)
        Me.cobSubjectAlign.Name = "cobSubjectAlign"
        Me.cobSubjectAlign.Size = New System.Drawing.Size(93, 20)
        Me.cobSubjectAlign.TabIndex = 35
        '
        'labSubjectSort
        '
        Me.labSubjectSort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labSubjectSort.Location = New System.Drawing.Point(119, 82)
        Me.labSubjectSort.Name = "labSubjectSort"
        Me.labSubjectSort.Size = New System.Drawing.Size(71, 20)
        Me.labSubjectSort.TabIndex = 34
        Me.labSubjectSort.Text = "제목정렬"
        Me.labSubjectSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSubjectColor
        '
        Me.labSubjectColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labSubjectColor.Location = New System.Drawing.Point(3, 80)
        Me.labSubjectColor.Name = "labSubjectColor"
        Me.labSubjectColor.Size = New System.Drawing.Size(81, 23)
        Me.labSubjectColor.TabIndex = 19
        Me.labSubjectColor.Text = "제목색깔"
        Me.labSubjectColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPes
        '
        Me.labPes.Location = New System.Drawing.Point(255, 161)
        Me.labPes.Name = "labPes"
        Me.labPes.Size = New System.Drawing.Size(35, 19)
        Me.labPes.TabIndex = 14
        Me.labPes.Text = "100%"
        Me.labPes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trbOpacity
        '
        Me.trbOpacity.Location = New System.Drawing.Point(88, 158)
        Me.trbOpacity.Maximum = 100
        Me.trbOpacity.Minimum = 10
        Me.trbOpacity.Name = "trbOpacity"
        Me.trbOpacity.Size = New System.Drawing.Size(172, 42)
        Me.trbOpacity.TabIndex = 13
        Me.trbOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbOpacity.Value = 20
        '
        'labOpacity
        '
        Me.labOpacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labOpacity.Location = New System.Drawing.Point(3, 158)
        Me.labOpacity.Name = "labOpacity"
        Me.labOpacity.Size = New System.Drawing.Size(81, 23)
        Me.labOpacity.TabIndex = 12
        Me.labOpacity.Text = "투명도"
        Me.labOpacity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteColor
        '
        Me.labNoteColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labNoteColor.Location = New System.Drawing.Point(3, 132)
        Me.labNoteColor.Name = "labNoteColor"
        Me.labNoteColor.Size = New System.Drawing.Size(81, 23)
        Me.labNoteColor.TabIndex = 7
        Me.labNoteColor.Text = "노트색깔"
        Me.labNoteColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Location = New System.Drawing.Point(88, 5)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(176, 21)
        Me.txtSubject.TabIndex = 6
        '
        'labNoteGroup
        '
        Me.labNoteGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labNoteGroup.Location = New System.Drawing.Point(3, 106)
        Me.labNoteGroup.Name = "labNoteGroup"
        Me.labNoteGroup.Size = New System.Drawing.Size(81, 23)
        Me.labNoteGroup.TabIndex = 1
        Me.labNoteGroup.Text = "노트그룹"
        Me.labNoteGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteSubject
        '
        Me.labNoteSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labNoteSubject.Location = New System.Drawing.Point(3, 5)
        Me.labNoteSubject.Name = "labNoteSubject"
        Me.labNoteSubject.Size = New System.Drawing.Size(81, 23)
        Me.labNoteSubject.TabIndex = 0
        Me.labNoteSubject.Text = "노트제목"
        Me.labNoteSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSubjectFont
        '
        Me.labSubjectFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labSubjectFont.Location = New System.Drawing.Point(3, 55)
        Me.labSubjectFont.Name = "labSubjectFont"
        Me.labSubjectFont.Size = New System.Drawing.Size(81, 23)
        Me.labSubjectFont.TabIndex = 40
        Me.labSubjectFont.Text = "제목폰트"
        Me.labSubjectFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNoteIConDelete
        '
        Me.btnNoteIConDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteIConDelete.Location = New System.Drawing.Point(229, 29)
        Me.btnNoteIConDelete.Name = "btnNoteIConDelete"
        Me.btnNoteIConDelete.Size = New System.Drawing.Size(61, 23)
        Me.btnNoteIConDelete.TabIndex = 48
        Me.btnNoteIConDelete.Text = "삭제"
        Me.btnNoteIConDelete.UseVisualStyleBackColor = true
        '
        'btnNoteIConFind
        '
        Me.btnNoteIConFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoteIConFind.Location = New System.Drawing.Point(114, 29)
        Me.btnNoteIConFind.Name = "btnNoteIConFind"
        Me.btnNoteIConFind.Size = New System.Drawing.Size(109, 23)
        Me.btnNoteIConFind.TabIndex = 47
        Me.btnNoteIConFind.Text = "아이콘 찾기"
        Me.btnNoteIConFind.UseVisualStyleBackColor = true
        '
        'labNoteIcon
        '
        Me.labNoteIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labNoteIcon.Location = New System.Drawing.Point(3, 29)
        Me.labNoteIcon.Name = "labNoteIcon"
        Me.labNoteIcon.Size = New System.Drawing.Size(81, 23)
        Me.labNoteIcon.TabIndex = 45
        Me.labNoteIcon.Text = "아이콘"
        Me.labNoteIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobBackImageLayout
        '
        Me.cobBackImageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobBackImageLayout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobBackImageLayout.FormattingEnabled = true
        Me.cobBackImageLayout.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobBackImageLayout.Location = New System.Drawing.Point(172, 182)
        Me.cobBackImageLayout.Name = "cobBackImageLayout"
        Me.cobBackImageLayout.Size = New System.Drawing.Size(117, 20)
        Me.cobBackImageLayout.TabIndex = 101
        '
        'btnBackImage
        '
        Me.btnBackImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBackImage.Image = Global.DalneNix.My.Resources.Resources.sSave
        Me.btnBackImage.Location = New System.Drawing.Point(143, 182)
        Me.btnBackImage.Name = "btnBackImage"
        Me.btnBackImage.Size = New System.Drawing.Size(21, 20)
        Me.btnBackImage.TabIndex = 55
        Me.btnBackImage.UseVisualStyleBackColor = true
        '
        'txtBackImage
        '
        Me.txtBackImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackImage.Location = New System.Drawing.Point(88, 181)
        Me.txtBackImage.Name = "txtBackImage"
        Me.txtBackImage.ReadOnly = true
        Me.txtBackImage.Size = New System.Drawing.Size(53, 21)
        Me.txtBackImage.TabIndex = 54
        '
        'labBackImage
        '
        Me.labBackImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.labBackImage.Location = New System.Drawing.Point(3, 181)
        Me.labBackImage.Name = "labBackImage"
        Me.labBackImage.Size = New System.Drawing.Size(81, 23)
        Me.labBackImage.TabIndex = 53
        Me.labBackImage.Text = "배경이미지"
        Me.labBackImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGroup.Location = New System.Drawing.Point(89, 106)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(200, 24)
        Me.btnGroup.TabIndex = 52
        Me.btnGroup.UseVisualStyleBackColor = true
        '
        'btnSubjectFont
        '
        Me.btnSubjectFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubjectFont.Location = New System.Drawing.Point(90, 55)
        Me.btnSubjectFont.Name = "btnSubjectFont"
        Me.btnSubjectFont.Size = New System.Drawing.Size(200, 24)
        Me.btnSubjectFont.TabIndex = 51
        Me.btnSubjectFont.Text = "굴림"
        Me.btnSubjectFont.UseVisualStyleBackColor = true
        '
        'txtGroupKey
        '
        Me.txtGroupKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupKey.Location = New System.Drawing.Point(172, 100)
        Me.txtGroupKey.Name = "txtGroupKey"
        Me.txtGroupKey.ReadOnly = true
        Me.txtGroupKey.Size = New System.Drawing.Size(94, 21)
        Me.txtGroupKey.TabIndex = 50
        Me.txtGroupKey.Visible = false
        '
        'picNoteICon
        '
        Me.picNoteICon.Location = New System.Drawing.Point(89, 31)
        Me.picNoteICon.Name = "picNoteICon"
        Me.picNoteICon.Size = New System.Drawing.Size(19, 19)
        Me.picNoteICon.TabIndex = 46
        Me.picNoteICon.TabStop = false
        '
        'btnPasswordSet
        '
        Me.btnPasswordSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPasswordSet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPasswordSet.Image = Global.DalneNix.My.Resources.Resources.sPassUnLock
        Me.btnPasswordSet.Location = New System.Drawing.Point(269, 5)
        Me.btnPasswordSet.Name = "btnPasswordSet"
        Me.btnPasswordSet.Size = New System.Drawing.Size(21, 20)
        Me.btnPasswordSet.TabIndex = 42
        Me.btnPasswordSet.UseVisualStyleBackColor = true
        '
        'chkShortcutKey
        '
        Me.chkShortcutKey.AutoSize = true
        Me.chkShortcutKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkShortcutKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShortcutKey.Location = New System.Drawing.Point(7, 3)
        Me.chkShortcutKey.Name = "chkShortcutKey"
        Me.chkShortcutKey.Size = New System.Drawing.Size(114, 16)
        Me.chkShortcutKey.TabIndex = 53
        Me.chkShortcutKey.Text = "노트 활성 단축키"
        Me.chkShortcutKey.UseVisualStyleBackColor = true
        '
        'grdShortcutKey
        '
        Me.grdShortcutKey.Controls.Add(Me.cobNoteKey)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteCtrl)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteAlt)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteShift)
        Me.grdShortcutKey.Location = New System.Drawing.Point(1, 4)
        Me.grdShortcutKey.Name = "grdShortcutKey"
        Me.grdShortcutKey.Size = New System.Drawing.Size(293, 47)
        Me.grdShortcutKey.TabIndex = 56
        Me.grdShortcutKey.TabStop = false
        '
        'cobNoteKey
        '
        Me.cobNoteKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteKey.FormattingEnabled = true
        Me.cobNoteKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNoteKey.Location = New System.Drawing.Point(165, 17)
        Me.cobNoteKey.Name = "cobNoteKey"
        Me.cobNoteKey.Size = New System.Drawing.Size(122, 20)
        Me.cobNoteKey.TabIndex = 52
        '
        'chkNoteCtrl
        '
        Me.chkNoteCtrl.AutoSize = true
        Me.chkNoteCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteCtrl.Location = New System.Drawing.Point(16, 20)
        Me.chkNoteCtrl.Name = "chkNoteCtrl"
        Me.chkNoteCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNoteCtrl.TabIndex = 49
        Me.chkNoteCtrl.Text = "Ctrl"
        Me.chkNoteCtrl.UseVisualStyleBackColor = true
        '
        'chkNoteAlt
        '
        Me.chkNoteAlt.AutoSize = true
        Me.chkNoteAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAlt.Location = New System.Drawing.Point(63, 20)
        Me.chkNoteAlt.Name = "chkNoteAlt"
        Me.chkNoteAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNoteAlt.TabIndex = 50
        Me.chkNoteAlt.Text = "Alt"
        Me.chkNoteAlt.UseVisualStyleBackColor = true
        '
        'chkNoteShift
        '
        Me.chkNoteShift.AutoSize = true
        Me.chkNoteShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteShift.Location = New System.Drawing.Point(108, 20)
        Me.chkNoteShift.Name = "chkNoteShift"
        Me.chkNoteShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNoteShift.TabIndex = 51
        Me.chkNoteShift.Text = "Shift"
        Me.chkNoteShift.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.labAutoHiddenEx)
        Me.GroupBox4.Controls.Add(Me.chkAutoHidden)
        Me.GroupBox4.Controls.Add(Me.chkBackTransparency)
        Me.GroupBox4.Controls.Add(Me.chkTextFromSubject)
        Me.GroupBox4.Controls.Add(Me.chkNoteScrollBarShow)
        Me.GroupBox4.Controls.Add(Me.chkTaskBarShow)
        Me.GroupBox4.Controls.Add(Me.chkSubjectBarShow)
        Me.GroupBox4.Controls.Add(Me.chkWordWrap)
        Me.GroupBox4.Location = New System.Drawing.Point(1, 53)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(295, 153)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = false
        '
        'labAutoHiddenEx
        '
        Me.labAutoHiddenEx.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labAutoHiddenEx.Location = New System.Drawing.Point(3, 108)
        Me.labAutoHiddenEx.Name = "labAutoHiddenEx"
        Me.labAutoHiddenEx.Size = New System.Drawing.Size(285, 31)
        Me.labAutoHiddenEx.TabIndex = 40
        Me.labAutoHiddenEx.Text = "※ Shift를 누르고 움직이면 숨김이 되지않음"
        '
        'chkAutoHidden
        '
        Me.chkAutoHidden.AutoSize = true
        Me.chkAutoHidden.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoHidden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkAutoHidden.Location = New System.Drawing.Point(142, 61)
        Me.chkAutoHidden.Name = "chkAutoHidden"
        Me.chkAutoHidden.Size = New System.Drawing.Size(94, 16)
        Me.chkAutoHidden.TabIndex = 39
        Me.chkAutoHidden.Text = "노트자동숨김"
        Me.chkAutoHidden.UseVisualStyleBackColor = true
        '
        'chkBackTransparency
        '
        Me.chkBackTransparency.AutoSize = true
        Me.chkBackTransparency.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBackTransparency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkBackTransparency.Location = New System.Drawing.Point(10, 61)
        Me.chkBackTransparency.Name = "chkBackTransparency"
        Me.chkBackTransparency.Size = New System.Drawing.Size(94, 16)
        Me.chkBackTransparency.TabIndex = 38
        Me.chkBackTransparency.Text = "노트배경투명"
        Me.chkBackTransparency.UseVisualStyleBackColor = true
        '
        'chkTextFromSubject
        '
        Me.chkTextFromSubject.AutoSize = true
        Me.chkTextFromSubject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTextFromSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkTextFromSubject.Location = New System.Drawing.Point(10, 83)
        Me.chkTextFromSubject.Name = "chkTextFromSubject"
        Me.chkTextFromSubject.Size = New System.Drawing.Size(138, 16)
        Me.chkTextFromSubject.TabIndex = 37
        Me.chkTextFromSubject.Text = "내용 첫줄을 제목으로"
        Me.chkTextFromSubject.UseVisualStyleBackColor = true
        '
        'chkNoteScrollBarShow
        '
        Me.chkNoteScrollBarShow.AutoSize = true
        Me.chkNoteScrollBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteScrollBarShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkNoteScrollBarShow.Location = New System.Drawing.Point(10, 39)
        Me.chkNoteScrollBarShow.Name = "chkNoteScrollBarShow"
        Me.chkNoteScrollBarShow.Size = New System.Drawing.Size(98, 16)
        Me.chkNoteScrollBarShow.TabIndex = 31
        Me.chkNoteScrollBarShow.Text = "스크롤바 보기"
        Me.chkNoteScrollBarShow.UseVisualStyleBackColor = true
        '
        'chkTaskBarShow
        '
        Me.chkTaskBarShow.AutoSize = true
        Me.chkTaskBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTaskBarShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkTaskBarShow.Location = New System.Drawing.Point(142, 39)
        Me.chkTaskBarShow.Name = "chkTaskBarShow"
        Me.chkTaskBarShow.Size = New System.Drawing.Size(122, 16)
        Me.chkTaskBarShow.TabIndex = 30
        Me.chkTaskBarShow.Text = "작업표시줄에 보기"
        Me.chkTaskBarShow.UseVisualStyleBackColor = true
        '
        'chkSubjectBarShow
        '
        Me.chkSubjectBarShow.AutoSize = true
        Me.chkSubjectBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSubjectBarShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkSubjectBarShow.Location = New System.Drawing.Point(10, 17)
        Me.chkSubjectBarShow.Name = "chkSubjectBarShow"
        Me.chkSubjectBarShow.Size = New System.Drawing.Size(82, 16)
        Me.chkSubjectBarShow.TabIndex = 29
        Me.chkSubjectBarShow.Text = "제목줄보기"
        Me.chkSubjectBarShow.UseVisualStyleBackColor = true
        '
        'chkWordWrap
        '
        Me.chkWordWrap.AutoSize = true
        Me.chkWordWrap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkWordWrap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.chkWordWrap.Location = New System.Drawing.Point(142, 17)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(82, 16)
        Me.chkWordWrap.TabIndex = 20
        Me.chkWordWrap.Text = "자동줄바꿈"
        Me.chkWordWrap.UseVisualStyleBackColor = true
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip.Location = New System.Drawing.Point(3, 235)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(305, 25)
        Me.ToolStrip.TabIndex = 97
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnCancle
        '
        Me.btnCancle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnCancle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancle.Image = Global.DalneNix.My.Resources.Resources.sExit
        Me.btnCancle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(23, 22)
        Me.btnCancle.Text = "Cancle"
        '
        'btnOk
        '
        Me.btnOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOk.Image = Global.DalneNix.My.Resources.Resources.sOK
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(23, 22)
        Me.btnOk.Text = "Save"
        '
        'tabNoteSet
        '
        Me.tabNoteSet.Controls.Add(Me.TabPage1)
        Me.tabNoteSet.Controls.Add(Me.TabPage2)
        Me.tabNoteSet.Controls.Add(Me.TabPage3)
        Me.tabNoteSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabNoteSet.ImageList = Me.ImageList
        Me.tabNoteSet.Location = New System.Drawing.Point(3, 3)
        Me.tabNoteSet.Name = "tabNoteSet"
        Me.tabNoteSet.SelectedIndex = 0
        Me.tabNoteSet.Size = New System.Drawing.Size(305, 232)
        Me.tabNoteSet.TabIndex = 98
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cupColor)
        Me.TabPage1.Controls.Add(Me.cupSubjectColor)
        Me.TabPage1.Controls.Add(Me.cobBackImageLayout)
        Me.TabPage1.Controls.Add(Me.labNoteSubject)
        Me.TabPage1.Controls.Add(Me.btnBackImage)
        Me.TabPage1.Controls.Add(Me.txtSubject)
        Me.TabPage1.Controls.Add(Me.txtBackImage)
        Me.TabPage1.Controls.Add(Me.btnPasswordSet)
        Me.TabPage1.Controls.Add(Me.labBackImage)
        Me.TabPage1.Controls.Add(Me.labPes)
        Me.TabPage1.Controls.Add(Me.btnGroup)
        Me.TabPage1.Controls.Add(Me.trbOpacity)
        Me.TabPage1.Controls.Add(Me.btnSubjectFont)
        Me.TabPage1.Controls.Add(Me.labSubjectFont)
        Me.TabPage1.Controls.Add(Me.txtGroupKey)
        Me.TabPage1.Controls.Add(Me.btnNoteIConDelete)
        Me.TabPage1.Controls.Add(Me.labNoteColor)
        Me.TabPage1.Controls.Add(Me.btnNoteIConFind)
        Me.TabPage1.Controls.Add(Me.cobLevel)
        Me.TabPage1.Controls.Add(Me.cobSubjectAlign)
        Me.TabPage1.Controls.Add(Me.labOpacity)
        Me.TabPage1.Controls.Add(Me.picNoteICon)
        Me.TabPage1.Controls.Add(Me.labSubjectColor)
        Me.TabPage1.Controls.Add(Me.labSubjectSort)
        Me.TabPage1.Controls.Add(Me.labNoteGroup)
        Me.TabPage1.Controls.Add(Me.labNoteIcon)
        Me.TabPage1.Controls.Add(Me.labNoteLevel)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(297, 205)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "기본설정"
        '
        'cupColor
        '
        Me.cupColor.BackColor = System.Drawing.SystemColors.Control
        Me.cupColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cupColor.Color = System.Drawing.SystemColors.Control
        Me.cupColor.Location = New System.Drawing.Point(89, 134)
        Me.cupColor.Name = "cupColor"
        Me.cupColor.Size = New System.Drawing.Size(25, 20)
        Me.cupColor.TabIndex = 103
        '
        'cupSubjectColor
        '
        Me.cupSubjectColor.BackColor = System.Drawing.SystemColors.Control
        Me.cupSubjectColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cupSubjectColor.Color = System.Drawing.SystemColors.Control
        Me.cupSubjectColor.Location = New System.Drawing.Point(90, 83)
        Me.cupSubjectColor.Name = "cupSubjectColor"
        Me.cupSubjectColor.Size = New System.Drawing.Size(25, 20)
        Me.cupSubjectColor.TabIndex = 102
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.chkShortcutKey)
        Me.TabPage2.Controls.Add(Me.grdShortcutKey)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(297, 205)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "선택사항"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.txtInformation)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(297, 205)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "노트정보"
        '
        'txtInformation
        '
        Me.txtInformation.BackColor = System.Drawing.SystemColors.Control
        Me.txtInformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInformation.Font = New System.Drawing.Font("굴림체", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129,Byte))
        Me.txtInformation.Location = New System.Drawing.Point(3, 3)
        Me.txtInformation.Multiline = true
        Me.txtInformation.Name = "txtInformation"
        Me.txtInformation.ReadOnly = true
        Me.txtInformation.Size = New System.Drawing.Size(291, 199)
        Me.txtInformation.TabIndex = 1
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "menu_08.gif")
        Me.ImageList.Images.SetKeyName(1, "menu_02.gif")
        Me.ImageList.Images.SetKeyName(2, "menu_05.gif")
        '
        'frmNoteSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(308, 260)
        Me.Controls.Add(Me.tabNoteSet)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmNoteSet"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "노트설정"
        CType(Me.trbOpacity,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picNoteICon,System.ComponentModel.ISupportInitialize).EndInit
        Me.grdShortcutKey.ResumeLayout(false)
        Me.grdShortcutKey.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.ToolStrip.ResumeLayout(false)
        Me.ToolStrip.PerformLayout
        Me.tabNoteSet.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents labNoteGroup As System.Windows.Forms.Label
    Friend WithEvents labNoteSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents labNoteColor As System.Windows.Forms.Label
    Friend WithEvents trbOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents labOpacity As System.Windows.Forms.Label
    Friend WithEvents labPes As System.Windows.Forms.Label
    Friend WithEvents cobSubjectAlign As System.Windows.Forms.ComboBox
    Friend WithEvents labSubjectSort As System.Windows.Forms.Label
    Friend WithEvents labSubjectColor As System.Windows.Forms.Label
    Friend WithEvents labNoteLevel As System.Windows.Forms.Label
    Friend WithEvents cobLevel As System.Windows.Forms.ComboBox
    Friend WithEvents labSubjectFont As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnPasswordSet As System.Windows.Forms.Button
    Friend WithEvents btnNoteIConFind As System.Windows.Forms.Button
    Friend WithEvents picNoteICon As System.Windows.Forms.PictureBox
    Friend WithEvents labNoteIcon As System.Windows.Forms.Label
    Friend WithEvents btnNoteIConDelete As System.Windows.Forms.Button
    Friend WithEvents grdShortcutKey As System.Windows.Forms.GroupBox
    Friend WithEvents chkShortcutKey As System.Windows.Forms.CheckBox
    Friend WithEvents cobNoteKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteShift As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTextFromSubject As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteScrollBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubjectBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackTransparency As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoHidden As System.Windows.Forms.CheckBox
    Friend WithEvents labAutoHiddenEx As System.Windows.Forms.Label
    Friend WithEvents txtGroupKey As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSubjectFont As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents labBackImage As System.Windows.Forms.Label
    Friend WithEvents btnBackImage As System.Windows.Forms.Button
    Friend WithEvents txtBackImage As System.Windows.Forms.TextBox
    Friend WithEvents cobBackImageLayout As System.Windows.Forms.ComboBox
    Friend WithEvents tabNoteSet As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtInformation As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cupColor As ucrColorPicker
    Friend WithEvents cupSubjectColor As ucrColorPicker
End Class
