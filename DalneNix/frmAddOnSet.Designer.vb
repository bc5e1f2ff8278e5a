<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAddOnSet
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

    'Form은 Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddOnSet))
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
        Me.cpuColor = New DalneNix.ucrColorPicker()
        Me.cpuSubjectColor = New DalneNix.ucrColorPicker()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.btnSubjectFont = New System.Windows.Forms.Button()
        Me.txtGroupKey = New System.Windows.Forms.TextBox()
        Me.chkShortcutKey = New System.Windows.Forms.CheckBox()
        Me.grdShortcutKey = New System.Windows.Forms.GroupBox()
        Me.cobNoteKey = New System.Windows.Forms.ComboBox()
        Me.chkNoteCtrl = New System.Windows.Forms.CheckBox()
        Me.chkNoteAlt = New System.Windows.Forms.CheckBox()
        Me.chkNoteShift = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkSubjectBarShow = New System.Windows.Forms.CheckBox()
        Me.labAutoHiddenEx = New System.Windows.Forms.Label()
        Me.chkAutoHidden = New System.Windows.Forms.CheckBox()
        Me.chkBackTransparency = New System.Windows.Forms.CheckBox()
        Me.chkTaskBarShow = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnCancle = New System.Windows.Forms.ToolStripButton()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.tabAddOnSet = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtInformation = New System.Windows.Forms.TextBox()
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grdShortcutKey.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tabAddOnSet.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cobLevel
        '
        Me.cobLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobLevel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobLevel.FormattingEnabled = True
        Me.cobLevel.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobLevel.Location = New System.Drawing.Point(191, 112)
        Me.cobLevel.Name = "cobLevel"
        Me.cobLevel.Size = New System.Drawing.Size(94, 20)
        Me.cobLevel.TabIndex = 37
        '
        'labNoteLevel
        '
        Me.labNoteLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labNoteLevel.Location = New System.Drawing.Point(120, 112)
        Me.labNoteLevel.Name = "labNoteLevel"
        Me.labNoteLevel.Size = New System.Drawing.Size(66, 20)
        Me.labNoteLevel.TabIndex = 36
        Me.labNoteLevel.Text = "등급"
        Me.labNoteLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cobSubjectAlign
        '
        Me.cobSubjectAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSubjectAlign.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobSubjectAlign.FormattingEnabled = True
        Me.cobSubjectAlign.Items.AddRange(New Object() {"왼쪽", "가운데", "오른쪽"})
        Me.cobSubjectAlign.Location = New System.Drawing.Point(191, 59)
        Me.cobSubjectAlign.Name = "cobSubjectAlign"
        Me.cobSubjectAlign.Size = New System.Drawing.Size(96, 20)
        Me.cobSubjectAlign.TabIndex = 35
        '
        'labSubjectSort
        '
        Me.labSubjectSort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSubjectSort.Location = New System.Drawing.Point(120, 59)
        Me.labSubjectSort.Name = "labSubjectSort"
        Me.labSubjectSort.Size = New System.Drawing.Size(66, 20)
        Me.labSubjectSort.TabIndex = 34
        Me.labSubjectSort.Text = "제목정렬"
        Me.labSubjectSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSubjectColor
        '
        Me.labSubjectColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSubjectColor.Location = New System.Drawing.Point(6, 59)
        Me.labSubjectColor.Name = "labSubjectColor"
        Me.labSubjectColor.Size = New System.Drawing.Size(79, 20)
        Me.labSubjectColor.TabIndex = 19
        Me.labSubjectColor.Text = "제목색깔"
        Me.labSubjectColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPes
        '
        Me.labPes.Location = New System.Drawing.Point(260, 138)
        Me.labPes.Name = "labPes"
        Me.labPes.Size = New System.Drawing.Size(35, 15)
        Me.labPes.TabIndex = 14
        Me.labPes.Text = "100%"
        Me.labPes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trbOpacity
        '
        Me.trbOpacity.Location = New System.Drawing.Point(89, 135)
        Me.trbOpacity.Maximum = 100
        Me.trbOpacity.Minimum = 10
        Me.trbOpacity.Name = "trbOpacity"
        Me.trbOpacity.Size = New System.Drawing.Size(171, 45)
        Me.trbOpacity.TabIndex = 13
        Me.trbOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbOpacity.Value = 20
        '
        'labOpacity
        '
        Me.labOpacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labOpacity.Location = New System.Drawing.Point(6, 135)
        Me.labOpacity.Name = "labOpacity"
        Me.labOpacity.Size = New System.Drawing.Size(79, 17)
        Me.labOpacity.TabIndex = 12
        Me.labOpacity.Text = "투명도"
        Me.labOpacity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteColor
        '
        Me.labNoteColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labNoteColor.Location = New System.Drawing.Point(6, 112)
        Me.labNoteColor.Name = "labNoteColor"
        Me.labNoteColor.Size = New System.Drawing.Size(79, 20)
        Me.labNoteColor.TabIndex = 7
        Me.labNoteColor.Text = "색깔"
        Me.labNoteColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Location = New System.Drawing.Point(89, 7)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(198, 21)
        Me.txtSubject.TabIndex = 6
        '
        'labNoteGroup
        '
        Me.labNoteGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labNoteGroup.Location = New System.Drawing.Point(6, 86)
        Me.labNoteGroup.Name = "labNoteGroup"
        Me.labNoteGroup.Size = New System.Drawing.Size(79, 21)
        Me.labNoteGroup.TabIndex = 1
        Me.labNoteGroup.Text = "그룹"
        Me.labNoteGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labNoteSubject
        '
        Me.labNoteSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labNoteSubject.Location = New System.Drawing.Point(6, 7)
        Me.labNoteSubject.Name = "labNoteSubject"
        Me.labNoteSubject.Size = New System.Drawing.Size(79, 21)
        Me.labNoteSubject.TabIndex = 0
        Me.labNoteSubject.Text = "제목"
        Me.labNoteSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSubjectFont
        '
        Me.labSubjectFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSubjectFont.Location = New System.Drawing.Point(6, 32)
        Me.labSubjectFont.Name = "labSubjectFont"
        Me.labSubjectFont.Size = New System.Drawing.Size(79, 21)
        Me.labSubjectFont.TabIndex = 40
        Me.labSubjectFont.Text = "제목폰트"
        Me.labSubjectFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cpuColor
        '
        Me.cpuColor.Location = New System.Drawing.Point(89, 112)
        Me.cpuColor.Name = "cpuColor"
        Me.cpuColor.Size = New System.Drawing.Size(25, 20)
        Me.cpuColor.TabIndex = 44
        '
        'cpuSubjectColor
        '
        Me.cpuSubjectColor.Location = New System.Drawing.Point(89, 59)
        Me.cpuSubjectColor.Name = "cpuSubjectColor"
        Me.cpuSubjectColor.Size = New System.Drawing.Size(25, 20)
        Me.cpuSubjectColor.TabIndex = 43
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGroup.Location = New System.Drawing.Point(89, 86)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(198, 21)
        Me.btnGroup.TabIndex = 63
        Me.btnGroup.Text = "굴림"
        Me.btnGroup.UseVisualStyleBackColor = True
        '
        'btnSubjectFont
        '
        Me.btnSubjectFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubjectFont.Location = New System.Drawing.Point(89, 32)
        Me.btnSubjectFont.Name = "btnSubjectFont"
        Me.btnSubjectFont.Size = New System.Drawing.Size(198, 21)
        Me.btnSubjectFont.TabIndex = 62
        Me.btnSubjectFont.Text = "굴림"
        Me.btnSubjectFont.UseVisualStyleBackColor = True
        '
        'txtGroupKey
        '
        Me.txtGroupKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupKey.Location = New System.Drawing.Point(183, 89)
        Me.txtGroupKey.Name = "txtGroupKey"
        Me.txtGroupKey.ReadOnly = True
        Me.txtGroupKey.Size = New System.Drawing.Size(54, 21)
        Me.txtGroupKey.TabIndex = 61
        Me.txtGroupKey.Visible = False
        '
        'chkShortcutKey
        '
        Me.chkShortcutKey.AutoSize = True
        Me.chkShortcutKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkShortcutKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShortcutKey.Location = New System.Drawing.Point(12, 8)
        Me.chkShortcutKey.Name = "chkShortcutKey"
        Me.chkShortcutKey.Size = New System.Drawing.Size(86, 16)
        Me.chkShortcutKey.TabIndex = 53
        Me.chkShortcutKey.Text = "활성 단축키"
        Me.chkShortcutKey.UseVisualStyleBackColor = True
        '
        'grdShortcutKey
        '
        Me.grdShortcutKey.Controls.Add(Me.cobNoteKey)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteCtrl)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteAlt)
        Me.grdShortcutKey.Controls.Add(Me.chkNoteShift)
        Me.grdShortcutKey.Location = New System.Drawing.Point(7, 9)
        Me.grdShortcutKey.Name = "grdShortcutKey"
        Me.grdShortcutKey.Size = New System.Drawing.Size(286, 47)
        Me.grdShortcutKey.TabIndex = 56
        Me.grdShortcutKey.TabStop = False
        '
        'cobNoteKey
        '
        Me.cobNoteKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobNoteKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cobNoteKey.FormattingEnabled = True
        Me.cobNoteKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "Enter", "Backspace", "Delete", "Up", "Down", "Left", "Right", "PageUp", "PageDown", "Home", "End", "Tab"})
        Me.cobNoteKey.Location = New System.Drawing.Point(177, 18)
        Me.cobNoteKey.Name = "cobNoteKey"
        Me.cobNoteKey.Size = New System.Drawing.Size(91, 20)
        Me.cobNoteKey.TabIndex = 52
        '
        'chkNoteCtrl
        '
        Me.chkNoteCtrl.AutoSize = True
        Me.chkNoteCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteCtrl.Location = New System.Drawing.Point(9, 20)
        Me.chkNoteCtrl.Name = "chkNoteCtrl"
        Me.chkNoteCtrl.Size = New System.Drawing.Size(41, 16)
        Me.chkNoteCtrl.TabIndex = 49
        Me.chkNoteCtrl.Text = "Ctrl"
        Me.chkNoteCtrl.UseVisualStyleBackColor = True
        '
        'chkNoteAlt
        '
        Me.chkNoteAlt.AutoSize = True
        Me.chkNoteAlt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteAlt.Location = New System.Drawing.Point(64, 20)
        Me.chkNoteAlt.Name = "chkNoteAlt"
        Me.chkNoteAlt.Size = New System.Drawing.Size(36, 16)
        Me.chkNoteAlt.TabIndex = 50
        Me.chkNoteAlt.Text = "Alt"
        Me.chkNoteAlt.UseVisualStyleBackColor = True
        '
        'chkNoteShift
        '
        Me.chkNoteShift.AutoSize = True
        Me.chkNoteShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNoteShift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoteShift.Location = New System.Drawing.Point(113, 20)
        Me.chkNoteShift.Name = "chkNoteShift"
        Me.chkNoteShift.Size = New System.Drawing.Size(46, 16)
        Me.chkNoteShift.TabIndex = 51
        Me.chkNoteShift.Text = "Shift"
        Me.chkNoteShift.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkSubjectBarShow)
        Me.GroupBox4.Controls.Add(Me.labAutoHiddenEx)
        Me.GroupBox4.Controls.Add(Me.chkAutoHidden)
        Me.GroupBox4.Controls.Add(Me.chkBackTransparency)
        Me.GroupBox4.Controls.Add(Me.chkTaskBarShow)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 59)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(286, 101)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        '
        'chkSubjectBarShow
        '
        Me.chkSubjectBarShow.AutoSize = True
        Me.chkSubjectBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSubjectBarShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSubjectBarShow.Location = New System.Drawing.Point(10, 15)
        Me.chkSubjectBarShow.Name = "chkSubjectBarShow"
        Me.chkSubjectBarShow.Size = New System.Drawing.Size(82, 16)
        Me.chkSubjectBarShow.TabIndex = 41
        Me.chkSubjectBarShow.Text = "제목줄보기"
        Me.chkSubjectBarShow.UseVisualStyleBackColor = True
        '
        'labAutoHiddenEx
        '
        Me.labAutoHiddenEx.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labAutoHiddenEx.Location = New System.Drawing.Point(8, 60)
        Me.labAutoHiddenEx.Name = "labAutoHiddenEx"
        Me.labAutoHiddenEx.Size = New System.Drawing.Size(270, 34)
        Me.labAutoHiddenEx.TabIndex = 40
        Me.labAutoHiddenEx.Text = "※ Shift를 누르고 움직이면 숨김이 되지않음"
        '
        'chkAutoHidden
        '
        Me.chkAutoHidden.AutoSize = True
        Me.chkAutoHidden.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAutoHidden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoHidden.Location = New System.Drawing.Point(135, 15)
        Me.chkAutoHidden.Name = "chkAutoHidden"
        Me.chkAutoHidden.Size = New System.Drawing.Size(94, 16)
        Me.chkAutoHidden.TabIndex = 39
        Me.chkAutoHidden.Text = "노트자동숨김"
        Me.chkAutoHidden.UseVisualStyleBackColor = True
        '
        'chkBackTransparency
        '
        Me.chkBackTransparency.AutoSize = True
        Me.chkBackTransparency.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBackTransparency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBackTransparency.Location = New System.Drawing.Point(10, 37)
        Me.chkBackTransparency.Name = "chkBackTransparency"
        Me.chkBackTransparency.Size = New System.Drawing.Size(94, 16)
        Me.chkBackTransparency.TabIndex = 38
        Me.chkBackTransparency.Text = "노트배경투명"
        Me.chkBackTransparency.UseVisualStyleBackColor = True
        '
        'chkTaskBarShow
        '
        Me.chkTaskBarShow.AutoSize = True
        Me.chkTaskBarShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTaskBarShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTaskBarShow.Location = New System.Drawing.Point(135, 37)
        Me.chkTaskBarShow.Name = "chkTaskBarShow"
        Me.chkTaskBarShow.Size = New System.Drawing.Size(122, 16)
        Me.chkTaskBarShow.TabIndex = 30
        Me.chkTaskBarShow.Text = "작업표시줄에 보기"
        Me.chkTaskBarShow.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 196)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(307, 25)
        Me.ToolStrip1.TabIndex = 98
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
        'tabAddOnSet
        '
        Me.tabAddOnSet.Controls.Add(Me.TabPage1)
        Me.tabAddOnSet.Controls.Add(Me.TabPage2)
        Me.tabAddOnSet.Controls.Add(Me.TabPage3)
        Me.tabAddOnSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAddOnSet.ImageList = Me.ImageList
        Me.tabAddOnSet.Location = New System.Drawing.Point(0, 0)
        Me.tabAddOnSet.Name = "tabAddOnSet"
        Me.tabAddOnSet.SelectedIndex = 0
        Me.tabAddOnSet.Size = New System.Drawing.Size(307, 196)
        Me.tabAddOnSet.TabIndex = 99
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnGroup)
        Me.TabPage1.Controls.Add(Me.labNoteSubject)
        Me.TabPage1.Controls.Add(Me.btnSubjectFont)
        Me.TabPage1.Controls.Add(Me.txtSubject)
        Me.TabPage1.Controls.Add(Me.txtGroupKey)
        Me.TabPage1.Controls.Add(Me.labPes)
        Me.TabPage1.Controls.Add(Me.trbOpacity)
        Me.TabPage1.Controls.Add(Me.cobSubjectAlign)
        Me.TabPage1.Controls.Add(Me.labSubjectFont)
        Me.TabPage1.Controls.Add(Me.labSubjectSort)
        Me.TabPage1.Controls.Add(Me.cpuSubjectColor)
        Me.TabPage1.Controls.Add(Me.labNoteLevel)
        Me.TabPage1.Controls.Add(Me.labNoteColor)
        Me.TabPage1.Controls.Add(Me.labNoteGroup)
        Me.TabPage1.Controls.Add(Me.cpuColor)
        Me.TabPage1.Controls.Add(Me.labSubjectColor)
        Me.TabPage1.Controls.Add(Me.cobLevel)
        Me.TabPage1.Controls.Add(Me.labOpacity)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(299, 169)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "기본설정"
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
        Me.TabPage2.Size = New System.Drawing.Size(299, 169)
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
        Me.TabPage3.Size = New System.Drawing.Size(299, 169)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "정보"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "sManagement.png")
        Me.ImageList.Images.SetKeyName(1, "sOK.png")
        Me.ImageList.Images.SetKeyName(2, "sInfo.png")
        '
        'txtInformation
        '
        Me.txtInformation.BackColor = System.Drawing.SystemColors.Control
        Me.txtInformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInformation.Font = New System.Drawing.Font("GulimChe", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtInformation.Location = New System.Drawing.Point(3, 3)
        Me.txtInformation.Multiline = True
        Me.txtInformation.Name = "txtInformation"
        Me.txtInformation.ReadOnly = True
        Me.txtInformation.Size = New System.Drawing.Size(293, 163)
        Me.txtInformation.TabIndex = 1
        '
        'frmAddOnSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 221)
        Me.Controls.Add(Me.tabAddOnSet)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddOnSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddOn설정"
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grdShortcutKey.ResumeLayout(False)
        Me.grdShortcutKey.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabAddOnSet.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labNoteGroup As System.Windows.Forms.Label
    Friend WithEvents labNoteSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents labNoteColor As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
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
    Friend WithEvents cpuSubjectColor As DalneNix.ucrColorPicker
    Friend WithEvents cpuColor As DalneNix.ucrColorPicker
    Friend WithEvents grdShortcutKey As System.Windows.Forms.GroupBox
    Friend WithEvents chkShortcutKey As System.Windows.Forms.CheckBox
    Friend WithEvents cobNoteKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteShift As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTaskBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackTransparency As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoHidden As System.Windows.Forms.CheckBox
    Friend WithEvents labAutoHiddenEx As System.Windows.Forms.Label
    Friend WithEvents txtGroupKey As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSubjectFont As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents chkSubjectBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtInformation As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Public WithEvents tabAddOnSet As System.Windows.Forms.TabControl

End Class
