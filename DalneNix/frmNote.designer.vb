Partial Class frmNote
    Inherits DalneNix.FormEx

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNote))
        Me.cmuNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBottomMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadOnly = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteReSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteSizeIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineTop = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTextEditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextStyle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextBackColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineFontSet = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineCopy = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineSort = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIndent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletLowerAlphabets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletUpperAlphabets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletLowerRomans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletUpperRomans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleRightPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleRightBrackets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleDoubleBrackets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletDeleteLine = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBulletDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextSortMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtensionFunctionMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImageInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLine7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotePrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotePrintReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotePrintPageSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSchedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLine8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNoteFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteAppend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineClose = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.panSubject = New System.Windows.Forms.Panel()
        Me.panSubjectLine = New System.Windows.Forms.Panel()
        Me.panSubjectBar = New System.Windows.Forms.Panel()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.cmuTop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTopmost2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBottomMost2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteLock2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadOnly2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteReSize2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteSizeIcon2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExtensionFunctionMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImageInsert2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileInsert2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLine9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotePrintMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotePrint2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotePrintReview2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotePrintPageSet2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSchedule2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteSend2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNoteFileOpen2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteFileSave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteAppend2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfig2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNoteDelete2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.picLock = New System.Windows.Forms.PictureBox()
        Me.picTop = New System.Windows.Forms.PictureBox()
        Me.picNoteICon = New System.Windows.Forms.PictureBox()
        Me.picEdit = New System.Windows.Forms.PictureBox()
        Me.picSchedule = New System.Windows.Forms.PictureBox()
        Me.picPassLock = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panText = New DalneNix.PanelEx()
        Me.txtText = New DalneNix.RichTextBoxEx()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.linText = New DalneNix.LineNumbers()
        Me.panTools = New System.Windows.Forms.Panel()
        Me.labDate = New System.Windows.Forms.Label()
        Me.picFile1 = New System.Windows.Forms.PictureBox()
        Me.cmuFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTextFileName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.picFile2 = New System.Windows.Forms.PictureBox()
        Me.picFile3 = New System.Windows.Forms.PictureBox()
        Me.picFile4 = New System.Windows.Forms.PictureBox()
        Me.picFile5 = New System.Windows.Forms.PictureBox()
        Me.labTitleSize = New System.Windows.Forms.Label()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.timNoteOpen = New System.Windows.Forms.Timer(Me.components)
        Me.timScheduleEffect = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.cmuEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTextStyle2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextBackColor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineFontSet2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUndo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineCopy2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectAll2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineSort2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFindReplace2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineAligen = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIndent2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletNormal2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletNumber2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletLowerAlphabets2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletUpperAlphabets2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletLowerRomans2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletUpperRomans2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleNormal2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleRightPeriod2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleRightBrackets2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletStyleDoubleBrackets2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulletDeleteLine2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBulletDelete2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextSortMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeft2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCenter2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRight2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmuNote.SuspendLayout()
        Me.panSubject.SuspendLayout()
        Me.panSubjectBar.SuspendLayout()
        Me.cmuTop.SuspendLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNoteICon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panText.SuspendLayout()
        Me.panTools.SuspendLayout()
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuFile.SuspendLayout()
        CType(Me.picFile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmuNote
        '
        Me.cmuNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTopMost, Me.mnuBottomMost, Me.mnuNoteLock, Me.mnuReadOnly, Me.mnuNoteReSize, Me.mnuNoteSizeIcon, Me.mnuLineTop, Me.mnuTextEditMenu, Me.mnuExtensionFunctionMenu, Me.mnuFindReplace, Me.mnuConfig, Me.mnuNoteDelete, Me.mnuLineClose, Me.mnuClose})
        Me.cmuNote.Name = "cmuNoteForm"
        Me.cmuNote.Size = New System.Drawing.Size(176, 280)
        Me.cmuNote.Text = "통합메뉴"
        '
        'mnuTopMost
        '
        Me.mnuTopMost.Image = My.Resources.Resources.sTopMost
        Me.mnuTopMost.Name = "mnuTopMost"
        Me.mnuTopMost.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTopMost.Size = New System.Drawing.Size(175, 22)
        Me.mnuTopMost.Text = "항상 위"
        '
        'mnuBottomMost
        '
        Me.mnuBottomMost.Image = My.Resources.Resources.sBottomMost
        Me.mnuBottomMost.Name = "mnuBottomMost"
        Me.mnuBottomMost.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBottomMost.Size = New System.Drawing.Size(175, 22)
        Me.mnuBottomMost.Text = "항상 아래"
        '
        'mnuNoteLock
        '
        Me.mnuNoteLock.Image = My.Resources.Resources.sLockIn
        Me.mnuNoteLock.Name = "mnuNoteLock"
        Me.mnuNoteLock.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuNoteLock.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteLock.Text = "고정"
        '
        'mnuReadOnly
        '
        Me.mnuReadOnly.Image = My.Resources.Resources.sBook
        Me.mnuReadOnly.Name = "mnuReadOnly"
        Me.mnuReadOnly.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuReadOnly.Size = New System.Drawing.Size(175, 22)
        Me.mnuReadOnly.Text = "읽기전용"
        '
        'mnuNoteReSize
        '
        Me.mnuNoteReSize.Image = My.Resources.Resources.sUpDown
        Me.mnuNoteReSize.Name = "mnuNoteReSize"
        Me.mnuNoteReSize.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuNoteReSize.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteReSize.Text = "노트줄이기"
        '
        'mnuNoteSizeIcon
        '
        Me.mnuNoteSizeIcon.Image = My.Resources.Resources.Star
        Me.mnuNoteSizeIcon.Name = "mnuNoteSizeIcon"
        Me.mnuNoteSizeIcon.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuNoteSizeIcon.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteSizeIcon.Text = "아이콘모양"
        '
        'mnuLineTop
        '
        Me.mnuLineTop.Name = "mnuLineTop"
        Me.mnuLineTop.Size = New System.Drawing.Size(172, 6)
        '
        'mnuTextEditMenu
        '
        Me.mnuTextEditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextStyle, Me.mnuTextBackColor, Me.mnuLineFontSet, Me.mnuUndo, Me.mnuRedo, Me.mnuLineCopy, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuDelete, Me.mnuSelectAll, Me.mnuLineSort, Me.mnuIndent, Me.mnuBulletMenu, Me.mnuTextSortMenu})
        Me.mnuTextEditMenu.Image = My.Resources.Resources.sTextSort
        Me.mnuTextEditMenu.Name = "mnuTextEditMenu"
        Me.mnuTextEditMenu.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextEditMenu.Text = "글자편집"
        '
        'mnuTextStyle
        '
        Me.mnuTextStyle.Image = My.Resources.Resources.sMacro
        Me.mnuTextStyle.Name = "mnuTextStyle"
        Me.mnuTextStyle.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTextStyle.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextStyle.Text = "글자모양"
        '
        'mnuTextBackColor
        '
        Me.mnuTextBackColor.Image = My.Resources.Resources.sPaint1
        Me.mnuTextBackColor.Name = "mnuTextBackColor"
        Me.mnuTextBackColor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuTextBackColor.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextBackColor.Text = "글자배경색"
        '
        'mnuLineFontSet
        '
        Me.mnuLineFontSet.Name = "mnuLineFontSet"
        Me.mnuLineFontSet.Size = New System.Drawing.Size(172, 6)
        '
        'mnuUndo
        '
        Me.mnuUndo.Enabled = False
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(175, 22)
        Me.mnuUndo.Text = "복구"
        '
        'mnuRedo
        '
        Me.mnuRedo.Enabled = False
        Me.mnuRedo.Image = CType(resources.GetObject("mnuRedo.Image"), System.Drawing.Image)
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuRedo.Size = New System.Drawing.Size(175, 22)
        Me.mnuRedo.Text = "복구취소"
        '
        'mnuLineCopy
        '
        Me.mnuLineCopy.Name = "mnuLineCopy"
        Me.mnuLineCopy.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Enabled = False
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(175, 22)
        Me.mnuCut.Text = "잘라내기"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(175, 22)
        Me.mnuCopy.Text = "복사"
        '
        'mnuPaste
        '
        Me.mnuPaste.Enabled = False
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"), System.Drawing.Image)
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(175, 22)
        Me.mnuPaste.Text = "붙이기"
        '
        'mnuDelete
        '
        Me.mnuDelete.Enabled = False
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(175, 22)
        Me.mnuDelete.Text = "삭제"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(175, 22)
        Me.mnuSelectAll.Text = "전체선택"
        '
        'mnuLineSort
        '
        Me.mnuLineSort.Name = "mnuLineSort"
        Me.mnuLineSort.Size = New System.Drawing.Size(172, 6)
        '
        'mnuIndent
        '
        Me.mnuIndent.Image = CType(resources.GetObject("mnuIndent.Image"), System.Drawing.Image)
        Me.mnuIndent.Name = "mnuIndent"
        Me.mnuIndent.Size = New System.Drawing.Size(175, 22)
        Me.mnuIndent.Text = "들여쓰기"
        '
        'mnuBulletMenu
        '
        Me.mnuBulletMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBulletNormal, Me.mnuBulletNumber, Me.mnuBulletLowerAlphabets, Me.mnuBulletUpperAlphabets, Me.mnuBulletLowerRomans, Me.mnuBulletUpperRomans, Me.mnuBulletStyleMenu, Me.mnuBulletDeleteLine, Me.mnuBulletDelete})
        Me.mnuBulletMenu.Image = My.Resources.Resources.sBullet
        Me.mnuBulletMenu.Name = "mnuBulletMenu"
        Me.mnuBulletMenu.Size = New System.Drawing.Size(175, 22)
        Me.mnuBulletMenu.Text = "글머리기호"
        '
        'mnuBulletNormal
        '
        Me.mnuBulletNormal.Name = "mnuBulletNormal"
        Me.mnuBulletNormal.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletNormal.Text = "둥근문자"
        '
        'mnuBulletNumber
        '
        Me.mnuBulletNumber.Name = "mnuBulletNumber"
        Me.mnuBulletNumber.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletNumber.Text = "순자 1,2,3..."
        '
        'mnuBulletLowerAlphabets
        '
        Me.mnuBulletLowerAlphabets.Name = "mnuBulletLowerAlphabets"
        Me.mnuBulletLowerAlphabets.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletLowerAlphabets.Text = "영문 소문자 a,b,c..."
        '
        'mnuBulletUpperAlphabets
        '
        Me.mnuBulletUpperAlphabets.Name = "mnuBulletUpperAlphabets"
        Me.mnuBulletUpperAlphabets.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletUpperAlphabets.Text = "영문 대문자 A,B,C..."
        '
        'mnuBulletLowerRomans
        '
        Me.mnuBulletLowerRomans.Name = "mnuBulletLowerRomans"
        Me.mnuBulletLowerRomans.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletLowerRomans.Text = "로만스 소문자 i,ii,iii..."
        '
        'mnuBulletUpperRomans
        '
        Me.mnuBulletUpperRomans.Name = "mnuBulletUpperRomans"
        Me.mnuBulletUpperRomans.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletUpperRomans.Text = "로만스 대문자 I,II,III..."
        '
        'mnuBulletStyleMenu
        '
        Me.mnuBulletStyleMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBulletStyleNormal, Me.mnuBulletStyleRightPeriod, Me.mnuBulletStyleRightBrackets, Me.mnuBulletStyleDoubleBrackets})
        Me.mnuBulletStyleMenu.Name = "mnuBulletStyleMenu"
        Me.mnuBulletStyleMenu.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletStyleMenu.Text = "글머리기호 스타일"
        '
        'mnuBulletStyleNormal
        '
        Me.mnuBulletStyleNormal.Name = "mnuBulletStyleNormal"
        Me.mnuBulletStyleNormal.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleNormal.Text = "일반 1"
        '
        'mnuBulletStyleRightPeriod
        '
        Me.mnuBulletStyleRightPeriod.Name = "mnuBulletStyleRightPeriod"
        Me.mnuBulletStyleRightPeriod.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleRightPeriod.Text = "오른쪽 점 1."
        '
        'mnuBulletStyleRightBrackets
        '
        Me.mnuBulletStyleRightBrackets.Name = "mnuBulletStyleRightBrackets"
        Me.mnuBulletStyleRightBrackets.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleRightBrackets.Text = "오른쪽 괄호 1)"
        '
        'mnuBulletStyleDoubleBrackets
        '
        Me.mnuBulletStyleDoubleBrackets.Name = "mnuBulletStyleDoubleBrackets"
        Me.mnuBulletStyleDoubleBrackets.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleDoubleBrackets.Text = "양쪽 괄호 (1)"
        '
        'mnuBulletDeleteLine
        '
        Me.mnuBulletDeleteLine.Name = "mnuBulletDeleteLine"
        Me.mnuBulletDeleteLine.Size = New System.Drawing.Size(184, 6)
        '
        'mnuBulletDelete
        '
        Me.mnuBulletDelete.Name = "mnuBulletDelete"
        Me.mnuBulletDelete.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletDelete.Text = "글머리기호 삭제"
        '
        'mnuTextSortMenu
        '
        Me.mnuTextSortMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLeft, Me.mnuCenter, Me.mnuRight})
        Me.mnuTextSortMenu.Image = My.Resources.Resources.sTextSorts
        Me.mnuTextSortMenu.Name = "mnuTextSortMenu"
        Me.mnuTextSortMenu.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextSortMenu.Text = "글자정렬"
        '
        'mnuLeft
        '
        Me.mnuLeft.Image = CType(resources.GetObject("mnuLeft.Image"), System.Drawing.Image)
        Me.mnuLeft.Name = "mnuLeft"
        Me.mnuLeft.Size = New System.Drawing.Size(110, 22)
        Me.mnuLeft.Text = "왼쪽"
        '
        'mnuCenter
        '
        Me.mnuCenter.Image = CType(resources.GetObject("mnuCenter.Image"), System.Drawing.Image)
        Me.mnuCenter.Name = "mnuCenter"
        Me.mnuCenter.Size = New System.Drawing.Size(110, 22)
        Me.mnuCenter.Text = "가운데"
        '
        'mnuRight
        '
        Me.mnuRight.Image = CType(resources.GetObject("mnuRight.Image"), System.Drawing.Image)
        Me.mnuRight.Name = "mnuRight"
        Me.mnuRight.Size = New System.Drawing.Size(110, 22)
        Me.mnuRight.Text = "오른쪽"
        '
        'mnuExtensionFunctionMenu
        '
        Me.mnuExtensionFunctionMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImageInsert, Me.mnuFileInsert, Me.mnuLine7, Me.mnuNotePrintMenu, Me.mnuSchedule, Me.mnuNoteSend, Me.mnuLine8, Me.mnuNoteFileOpen, Me.mnuNoteFileSave, Me.mnuNoteAppend})
        Me.mnuExtensionFunctionMenu.Image = CType(resources.GetObject("mnuExtensionFunctionMenu.Image"), System.Drawing.Image)
        Me.mnuExtensionFunctionMenu.Name = "mnuExtensionFunctionMenu"
        Me.mnuExtensionFunctionMenu.Size = New System.Drawing.Size(175, 22)
        Me.mnuExtensionFunctionMenu.Text = "확장기능"
        '
        'mnuImageInsert
        '
        Me.mnuImageInsert.Image = My.Resources.Resources.sImage
        Me.mnuImageInsert.Name = "mnuImageInsert"
        Me.mnuImageInsert.Size = New System.Drawing.Size(163, 22)
        Me.mnuImageInsert.Text = "그림삽입"
        '
        'mnuFileInsert
        '
        Me.mnuFileInsert.Image = CType(resources.GetObject("mnuFileInsert.Image"), System.Drawing.Image)
        Me.mnuFileInsert.Name = "mnuFileInsert"
        Me.mnuFileInsert.Size = New System.Drawing.Size(163, 22)
        Me.mnuFileInsert.Text = "파일첨부"
        '
        'mnuLine7
        '
        Me.mnuLine7.Name = "mnuLine7"
        Me.mnuLine7.Size = New System.Drawing.Size(160, 6)
        '
        'mnuNotePrintMenu
        '
        Me.mnuNotePrintMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNotePrint, Me.mnuNotePrintReview, Me.ToolStripMenuItem1, Me.mnuNotePrintPageSet})
        Me.mnuNotePrintMenu.Image = My.Resources.Resources.Print
        Me.mnuNotePrintMenu.Name = "mnuNotePrintMenu"
        Me.mnuNotePrintMenu.Size = New System.Drawing.Size(163, 22)
        Me.mnuNotePrintMenu.Text = "인쇄"
        '
        'mnuNotePrint
        '
        Me.mnuNotePrint.Image = My.Resources.Resources.Print
        Me.mnuNotePrint.Name = "mnuNotePrint"
        Me.mnuNotePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuNotePrint.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrint.Text = "인쇄"
        '
        'mnuNotePrintReview
        '
        Me.mnuNotePrintReview.Image = My.Resources.Resources.sRepage
        Me.mnuNotePrintReview.Name = "mnuNotePrintReview"
        Me.mnuNotePrintReview.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrintReview.Text = "인쇄 미리보기"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(147, 6)
        '
        'mnuNotePrintPageSet
        '
        Me.mnuNotePrintPageSet.Image = My.Resources.Resources.PageSetup
        Me.mnuNotePrintPageSet.Name = "mnuNotePrintPageSet"
        Me.mnuNotePrintPageSet.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrintPageSet.Text = "페이지 설정"
        '
        'mnuSchedule
        '
        Me.mnuSchedule.Image = My.Resources.Resources.sSchedule
        Me.mnuSchedule.Name = "mnuSchedule"
        Me.mnuSchedule.Size = New System.Drawing.Size(163, 22)
        Me.mnuSchedule.Text = "알람설정"
        '
        'mnuNoteSend
        '
        Me.mnuNoteSend.Image = CType(resources.GetObject("mnuNoteSend.Image"), System.Drawing.Image)
        Me.mnuNoteSend.Name = "mnuNoteSend"
        Me.mnuNoteSend.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuNoteSend.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteSend.Text = "노트전달"
        '
        'mnuLine8
        '
        Me.mnuLine8.Name = "mnuLine8"
        Me.mnuLine8.Size = New System.Drawing.Size(160, 6)
        '
        'mnuNoteFileOpen
        '
        Me.mnuNoteFileOpen.Image = CType(resources.GetObject("mnuNoteFileOpen.Image"), System.Drawing.Image)
        Me.mnuNoteFileOpen.Name = "mnuNoteFileOpen"
        Me.mnuNoteFileOpen.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteFileOpen.Text = "가져오기"
        '
        'mnuNoteFileSave
        '
        Me.mnuNoteFileSave.Image = CType(resources.GetObject("mnuNoteFileSave.Image"), System.Drawing.Image)
        Me.mnuNoteFileSave.Name = "mnuNoteFileSave"
        Me.mnuNoteFileSave.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteFileSave.Text = "내보내기"
        '
        'mnuNoteAppend
        '
        Me.mnuNoteAppend.Image = CType(resources.GetObject("mnuNoteAppend.Image"), System.Drawing.Image)
        Me.mnuNoteAppend.Name = "mnuNoteAppend"
        Me.mnuNoteAppend.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteAppend.Text = "끼워넣기"
        '
        'mnuFindReplace
        '
        Me.mnuFindReplace.Image = CType(resources.GetObject("mnuFindReplace.Image"), System.Drawing.Image)
        Me.mnuFindReplace.Name = "mnuFindReplace"
        Me.mnuFindReplace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFindReplace.Size = New System.Drawing.Size(175, 22)
        Me.mnuFindReplace.Text = "단어 찾기"
        '
        'mnuConfig
        '
        Me.mnuConfig.Image = CType(resources.GetObject("mnuConfig.Image"), System.Drawing.Image)
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuConfig.Size = New System.Drawing.Size(175, 22)
        Me.mnuConfig.Text = "노트설정"
        '
        'mnuNoteDelete
        '
        Me.mnuNoteDelete.Image = CType(resources.GetObject("mnuNoteDelete.Image"), System.Drawing.Image)
        Me.mnuNoteDelete.Name = "mnuNoteDelete"
        Me.mnuNoteDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuNoteDelete.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteDelete.Text = "삭제"
        '
        'mnuLineClose
        '
        Me.mnuLineClose.Name = "mnuLineClose"
        Me.mnuLineClose.Size = New System.Drawing.Size(172, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(175, 22)
        Me.mnuClose.Text = "닫기"
        '
        'FontDialog
        '
        Me.FontDialog.ShowColor = True
        Me.FontDialog.ShowHelp = True
        '
        'panSubject
        '
        Me.panSubject.BackColor = System.Drawing.Color.Transparent
        Me.panSubject.Controls.Add(Me.panSubjectLine)
        Me.panSubject.Controls.Add(Me.panSubjectBar)
        Me.panSubject.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSubject.ForeColor = System.Drawing.Color.DimGray
        Me.panSubject.Location = New System.Drawing.Point(3, 3)
        Me.panSubject.Name = "panSubject"
        Me.panSubject.Size = New System.Drawing.Size(273, 20)
        Me.panSubject.TabIndex = 5
        Me.panSubject.Visible = False
        '
        'panSubjectLine
        '
        Me.panSubjectLine.BackColor = System.Drawing.Color.Transparent
        Me.panSubjectLine.BackgroundImage = CType(resources.GetObject("panSubjectLine.BackgroundImage"), System.Drawing.Image)
        Me.panSubjectLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSubjectLine.Location = New System.Drawing.Point(0, 18)
        Me.panSubjectLine.Name = "panSubjectLine"
        Me.panSubjectLine.Padding = New System.Windows.Forms.Padding(1)
        Me.panSubjectLine.Size = New System.Drawing.Size(273, 2)
        Me.panSubjectLine.TabIndex = 13
        '
        'panSubjectBar
        '
        Me.panSubjectBar.Controls.Add(Me.labSubject)
        Me.panSubjectBar.Controls.Add(Me.txtSubject)
        Me.panSubjectBar.Controls.Add(Me.picLock)
        Me.panSubjectBar.Controls.Add(Me.picTop)
        Me.panSubjectBar.Controls.Add(Me.picNoteICon)
        Me.panSubjectBar.Controls.Add(Me.picEdit)
        Me.panSubjectBar.Controls.Add(Me.picSchedule)
        Me.panSubjectBar.Controls.Add(Me.picPassLock)
        Me.panSubjectBar.Controls.Add(Me.picClose)
        Me.panSubjectBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSubjectBar.Location = New System.Drawing.Point(0, 0)
        Me.panSubjectBar.Name = "panSubjectBar"
        Me.panSubjectBar.Size = New System.Drawing.Size(273, 20)
        Me.panSubjectBar.TabIndex = 12
        '
        'labSubject
        '
        Me.labSubject.AllowDrop = True
        Me.labSubject.AutoEllipsis = True
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.ContextMenuStrip = Me.cmuTop
        Me.labSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSubject.ForeColor = System.Drawing.Color.DimGray
        Me.labSubject.Location = New System.Drawing.Point(89, 0)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(120, 20)
        Me.labSubject.TabIndex = 15
        Me.labSubject.Text = "..."
        Me.labSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSubject.UseCompatibleTextRendering = True
        '
        'cmuTop
        '
        Me.cmuTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTopmost2, Me.mnuBottomMost2, Me.mnuNoteLock2, Me.mnuReadOnly2, Me.mnuNoteReSize2, Me.mnuNoteSizeIcon2, Me.ToolStripSeparator1, Me.mnuExtensionFunctionMenu2, Me.mnuConfig2, Me.ToolStripSeparator5, Me.mnuNoteDelete2, Me.mnuClose2})
        Me.cmuTop.Name = "cmuNoteForm"
        Me.cmuTop.Size = New System.Drawing.Size(176, 236)
        Me.cmuTop.Text = "설정메뉴"
        '
        'mnuTopmost2
        '
        Me.mnuTopmost2.Image = My.Resources.Resources.sTopMost
        Me.mnuTopmost2.Name = "mnuTopmost2"
        Me.mnuTopmost2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTopmost2.Size = New System.Drawing.Size(175, 22)
        Me.mnuTopmost2.Text = "항상 위"
        '
        'mnuBottomMost2
        '
        Me.mnuBottomMost2.Image = My.Resources.Resources.sBottomMost
        Me.mnuBottomMost2.Name = "mnuBottomMost2"
        Me.mnuBottomMost2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBottomMost2.Size = New System.Drawing.Size(175, 22)
        Me.mnuBottomMost2.Text = "항상 아래"
        '
        'mnuNoteLock2
        '
        Me.mnuNoteLock2.Image = My.Resources.Resources.sLockIn
        Me.mnuNoteLock2.Name = "mnuNoteLock2"
        Me.mnuNoteLock2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuNoteLock2.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteLock2.Text = "고정"
        '
        'mnuReadOnly2
        '
        Me.mnuReadOnly2.Image = My.Resources.Resources.sBook
        Me.mnuReadOnly2.Name = "mnuReadOnly2"
        Me.mnuReadOnly2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuReadOnly2.Size = New System.Drawing.Size(175, 22)
        Me.mnuReadOnly2.Text = "읽기전용"
        '
        'mnuNoteReSize2
        '
        Me.mnuNoteReSize2.Image = My.Resources.Resources.sUpDown
        Me.mnuNoteReSize2.Name = "mnuNoteReSize2"
        Me.mnuNoteReSize2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuNoteReSize2.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteReSize2.Text = "노트줄이기"
        '
        'mnuNoteSizeIcon2
        '
        Me.mnuNoteSizeIcon2.Image = My.Resources.Resources.Star
        Me.mnuNoteSizeIcon2.Name = "mnuNoteSizeIcon2"
        Me.mnuNoteSizeIcon2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuNoteSizeIcon2.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteSizeIcon2.Text = "아이콘모양"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'mnuExtensionFunctionMenu2
        '
        Me.mnuExtensionFunctionMenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImageInsert2, Me.mnuFileInsert2, Me.mnuLine9, Me.mnuNotePrintMenu2, Me.mnuSchedule2, Me.mnuNoteSend2, Me.ToolStripSeparator2, Me.mnuNoteFileOpen2, Me.mnuNoteFileSave2, Me.mnuNoteAppend2})
        Me.mnuExtensionFunctionMenu2.Image = CType(resources.GetObject("mnuExtensionFunctionMenu2.Image"), System.Drawing.Image)
        Me.mnuExtensionFunctionMenu2.Name = "mnuExtensionFunctionMenu2"
        Me.mnuExtensionFunctionMenu2.Size = New System.Drawing.Size(175, 22)
        Me.mnuExtensionFunctionMenu2.Text = "확장기능"
        '
        'mnuImageInsert2
        '
        Me.mnuImageInsert2.Image = My.Resources.Resources.sImage
        Me.mnuImageInsert2.Name = "mnuImageInsert2"
        Me.mnuImageInsert2.Size = New System.Drawing.Size(163, 22)
        Me.mnuImageInsert2.Text = "그림삽입"
        '
        'mnuFileInsert2
        '
        Me.mnuFileInsert2.Image = CType(resources.GetObject("mnuFileInsert2.Image"), System.Drawing.Image)
        Me.mnuFileInsert2.Name = "mnuFileInsert2"
        Me.mnuFileInsert2.Size = New System.Drawing.Size(163, 22)
        Me.mnuFileInsert2.Text = "파일첨부"
        '
        'mnuLine9
        '
        Me.mnuLine9.Name = "mnuLine9"
        Me.mnuLine9.Size = New System.Drawing.Size(160, 6)
        '
        'mnuNotePrintMenu2
        '
        Me.mnuNotePrintMenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNotePrint2, Me.mnuNotePrintReview2, Me.ToolStripSeparator3, Me.mnuNotePrintPageSet2})
        Me.mnuNotePrintMenu2.Image = My.Resources.Resources.Print
        Me.mnuNotePrintMenu2.Name = "mnuNotePrintMenu2"
        Me.mnuNotePrintMenu2.Size = New System.Drawing.Size(163, 22)
        Me.mnuNotePrintMenu2.Text = "인쇄"
        '
        'mnuNotePrint2
        '
        Me.mnuNotePrint2.Image = My.Resources.Resources.Print
        Me.mnuNotePrint2.Name = "mnuNotePrint2"
        Me.mnuNotePrint2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuNotePrint2.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrint2.Text = "인쇄"
        '
        'mnuNotePrintReview2
        '
        Me.mnuNotePrintReview2.Image = My.Resources.Resources.sRepage
        Me.mnuNotePrintReview2.Name = "mnuNotePrintReview2"
        Me.mnuNotePrintReview2.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrintReview2.Text = "인쇄 미리보기"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(147, 6)
        '
        'mnuNotePrintPageSet2
        '
        Me.mnuNotePrintPageSet2.Image = My.Resources.Resources.PageSetup
        Me.mnuNotePrintPageSet2.Name = "mnuNotePrintPageSet2"
        Me.mnuNotePrintPageSet2.Size = New System.Drawing.Size(150, 22)
        Me.mnuNotePrintPageSet2.Text = "페이지 설정"
        '
        'mnuSchedule2
        '
        Me.mnuSchedule2.Image = My.Resources.Resources.sSchedule
        Me.mnuSchedule2.Name = "mnuSchedule2"
        Me.mnuSchedule2.Size = New System.Drawing.Size(163, 22)
        Me.mnuSchedule2.Text = "알람설정"
        '
        'mnuNoteSend2
        '
        Me.mnuNoteSend2.Image = CType(resources.GetObject("mnuNoteSend2.Image"), System.Drawing.Image)
        Me.mnuNoteSend2.Name = "mnuNoteSend2"
        Me.mnuNoteSend2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuNoteSend2.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteSend2.Text = "노트전달"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(160, 6)
        '
        'mnuNoteFileOpen2
        '
        Me.mnuNoteFileOpen2.Image = CType(resources.GetObject("mnuNoteFileOpen2.Image"), System.Drawing.Image)
        Me.mnuNoteFileOpen2.Name = "mnuNoteFileOpen2"
        Me.mnuNoteFileOpen2.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteFileOpen2.Text = "가져오기"
        '
        'mnuNoteFileSave2
        '
        Me.mnuNoteFileSave2.Image = CType(resources.GetObject("mnuNoteFileSave2.Image"), System.Drawing.Image)
        Me.mnuNoteFileSave2.Name = "mnuNoteFileSave2"
        Me.mnuNoteFileSave2.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteFileSave2.Text = "내보내기"
        '
        'mnuNoteAppend2
        '
        Me.mnuNoteAppend2.Image = CType(resources.GetObject("mnuNoteAppend2.Image"), System.Drawing.Image)
        Me.mnuNoteAppend2.Name = "mnuNoteAppend2"
        Me.mnuNoteAppend2.Size = New System.Drawing.Size(163, 22)
        Me.mnuNoteAppend2.Text = "끼워넣기"
        '
        'mnuConfig2
        '
        Me.mnuConfig2.Image = CType(resources.GetObject("mnuConfig2.Image"), System.Drawing.Image)
        Me.mnuConfig2.Name = "mnuConfig2"
        Me.mnuConfig2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuConfig2.Size = New System.Drawing.Size(175, 22)
        Me.mnuConfig2.Text = "노트설정"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(172, 6)
        '
        'mnuNoteDelete2
        '
        Me.mnuNoteDelete2.Image = CType(resources.GetObject("mnuNoteDelete2.Image"), System.Drawing.Image)
        Me.mnuNoteDelete2.Name = "mnuNoteDelete2"
        Me.mnuNoteDelete2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuNoteDelete2.Size = New System.Drawing.Size(175, 22)
        Me.mnuNoteDelete2.Text = "삭제"
        '
        'mnuClose2
        '
        Me.mnuClose2.Image = CType(resources.GetObject("mnuClose2.Image"), System.Drawing.Image)
        Me.mnuClose2.Name = "mnuClose2"
        Me.mnuClose2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClose2.Size = New System.Drawing.Size(175, 22)
        Me.mnuClose2.Text = "닫기"
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubject.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtSubject.Location = New System.Drawing.Point(51, 0)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(38, 14)
        Me.txtSubject.TabIndex = 23
        Me.txtSubject.Visible = False
        '
        'picLock
        '
        Me.picLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLock.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLock.Location = New System.Drawing.Point(35, 0)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(16, 20)
        Me.picLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLock.TabIndex = 18
        Me.picLock.TabStop = False
        Me.ToolTip.SetToolTip(Me.picLock, "Move Lock")
        '
        'picTop
        '
        Me.picTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTop.Dock = System.Windows.Forms.DockStyle.Left
        Me.picTop.Image = CType(resources.GetObject("picTop.Image"), System.Drawing.Image)
        Me.picTop.Location = New System.Drawing.Point(19, 0)
        Me.picTop.Name = "picTop"
        Me.picTop.Size = New System.Drawing.Size(16, 20)
        Me.picTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTop.TabIndex = 19
        Me.picTop.TabStop = False
        Me.ToolTip.SetToolTip(Me.picTop, "Top/Bottom Most")
        '
        'picNoteICon
        '
        Me.picNoteICon.ContextMenuStrip = Me.cmuTop
        Me.picNoteICon.Cursor = System.Windows.Forms.Cursors.Default
        Me.picNoteICon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picNoteICon.Image = CType(resources.GetObject("picNoteICon.Image"), System.Drawing.Image)
        Me.picNoteICon.Location = New System.Drawing.Point(0, 0)
        Me.picNoteICon.Name = "picNoteICon"
        Me.picNoteICon.Size = New System.Drawing.Size(19, 20)
        Me.picNoteICon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNoteICon.TabIndex = 22
        Me.picNoteICon.TabStop = False
        Me.picNoteICon.Visible = False
        '
        'picEdit
        '
        Me.picEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.picEdit.Image = CType(resources.GetObject("picEdit.Image"), System.Drawing.Image)
        Me.picEdit.Location = New System.Drawing.Point(209, 0)
        Me.picEdit.Name = "picEdit"
        Me.picEdit.Size = New System.Drawing.Size(16, 20)
        Me.picEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEdit.TabIndex = 16
        Me.picEdit.TabStop = False
        Me.ToolTip.SetToolTip(Me.picEdit, "Text Editer")
        Me.picEdit.Visible = False
        '
        'picSchedule
        '
        Me.picSchedule.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSchedule.Dock = System.Windows.Forms.DockStyle.Right
        Me.picSchedule.Image = CType(resources.GetObject("picSchedule.Image"), System.Drawing.Image)
        Me.picSchedule.Location = New System.Drawing.Point(225, 0)
        Me.picSchedule.Name = "picSchedule"
        Me.picSchedule.Size = New System.Drawing.Size(16, 20)
        Me.picSchedule.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSchedule.TabIndex = 21
        Me.picSchedule.TabStop = False
        Me.picSchedule.Visible = False
        '
        'picPassLock
        '
        Me.picPassLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPassLock.Dock = System.Windows.Forms.DockStyle.Right
        Me.picPassLock.Image = CType(resources.GetObject("picPassLock.Image"), System.Drawing.Image)
        Me.picPassLock.Location = New System.Drawing.Point(241, 0)
        Me.picPassLock.Name = "picPassLock"
        Me.picPassLock.Size = New System.Drawing.Size(16, 20)
        Me.picPassLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPassLock.TabIndex = 20
        Me.picPassLock.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPassLock, "Lock Setup")
        Me.picPassLock.Visible = False
        '
        'picClose
        '
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(257, 0)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 20)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picClose.TabIndex = 17
        Me.picClose.TabStop = False
        Me.ToolTip.SetToolTip(Me.picClose, "Close")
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
        'panText
        '
        Me.panText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panText.BackColor = System.Drawing.Color.Transparent
        Me.panText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panText.BorderColor = System.Drawing.Color.Red
        Me.panText.BorderSize = 1
        Me.panText.Controls.Add(Me.txtText)
        Me.panText.Controls.Add(Me.linText)
        Me.panText.Controls.Add(Me.panTools)
        Me.panText.Controls.Add(Me.labTitleSize)
        Me.panText.ForeColor = System.Drawing.Color.Black
        Me.panText.Location = New System.Drawing.Point(3, 23)
        Me.panText.Name = "panText"
        Me.panText.Size = New System.Drawing.Size(273, 221)
        Me.panText.TabIndex = 7
        '
        'txtText
        '
        Me.txtText.AcceptsTab = True
        Me.txtText.AutoWordSelection = True
        Me.txtText.BackColor = System.Drawing.Color.Transparent
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText.BulletStyle = CType(1024, DalneNix.RichTextBoxEx.AdvRichTextBulletStyle)
        Me.txtText.BulletType = DalneNix.RichTextBoxEx.AdvRichTextBulletType.Bullets
        Me.txtText.ContextMenuStrip = Me.cmuNote
        Me.txtText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtText.DetectUrls = True
        Me.txtText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtText.EnableAutoDragDrop = True
        Me.txtText.HiglightColor = DalneNix.RichTextBoxEx.RtfColors.white
        Me.txtText.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtText.Location = New System.Drawing.Point(21, 0)
        Me.txtText.Name = "txtText"
        Me.txtText.PrintDocument = Me.PrintDocument
        Me.txtText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtText.Size = New System.Drawing.Size(252, 206)
        Me.txtText.TabIndex = 7
        Me.txtText.Text = ""
        Me.txtText.TextColor = DalneNix.RichTextBoxEx.RtfColors.black
        Me.txtText.useBackgroundImage = True
        '
        'linText
        '
        Me.linText.AutoSizing = True
        Me.linText.AutoUpdate = False
        Me.linText.BackColor = System.Drawing.Color.Transparent
        Me.linText.BackgroundGradient_AlphaColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.linText.BackgroundGradient_BetaColor = System.Drawing.Color.LightSteelBlue
        Me.linText.BackgroundGradient_Direction = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.linText.BorderLines_Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.linText.BorderLines_Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.linText.BorderLines_Thickness = 1.0!
        Me.linText.Dock = System.Windows.Forms.DockStyle.Left
        Me.linText.DockSide = DalneNix.LineNumbers.LineNumberDockSide.Left
        Me.linText.GridLines_Color = System.Drawing.Color.SlateGray
        Me.linText.GridLines_Style = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linText.GridLines_Thickness = 1.0!
        Me.linText.LineNrs_Alignment = System.Drawing.ContentAlignment.TopRight
        Me.linText.LineNrs_AntiAlias = True
        Me.linText.LineNrs_AsHexadecimal = False
        Me.linText.LineNrs_ClippedByItemRectangle = True
        Me.linText.LineNrs_LeadingZeroes = False
        Me.linText.LineNrs_Offset = New System.Drawing.Size(0, 0)
        Me.linText.Location = New System.Drawing.Point(0, 0)
        Me.linText.Margin = New System.Windows.Forms.Padding(0)
        Me.linText.MarginLines_Color = System.Drawing.Color.SlateGray
        Me.linText.MarginLines_Side = DalneNix.LineNumbers.LineNumberDockSide.Right
        Me.linText.MarginLines_Style = System.Drawing.Drawing2D.DashStyle.Solid
        Me.linText.MarginLines_Thickness = 1.0!
        Me.linText.Name = "linText"
        Me.linText.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.linText.ParentRichTextBox = Me.txtText
        Me.linText.SeeThroughMode = False
        Me.linText.Show_BackgroundGradient = False
        Me.linText.Show_BorderLines = True
        Me.linText.Show_GridLines = False
        Me.linText.Show_LineNrs = True
        Me.linText.Show_MarginLines = False
        Me.linText.Size = New System.Drawing.Size(21, 206)
        Me.linText.TabIndex = 9
        Me.linText.Visible = False
        '
        'panTools
        '
        Me.panTools.BackColor = System.Drawing.Color.Transparent
        Me.panTools.Controls.Add(Me.labDate)
        Me.panTools.Controls.Add(Me.picFile1)
        Me.panTools.Controls.Add(Me.picFile2)
        Me.panTools.Controls.Add(Me.picFile3)
        Me.panTools.Controls.Add(Me.picFile4)
        Me.panTools.Controls.Add(Me.picFile5)
        Me.panTools.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTools.Location = New System.Drawing.Point(0, 206)
        Me.panTools.Name = "panTools"
        Me.panTools.Padding = New System.Windows.Forms.Padding(1)
        Me.panTools.Size = New System.Drawing.Size(273, 15)
        Me.panTools.TabIndex = 11
        Me.panTools.Visible = False
        '
        'labDate
        '
        Me.labDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labDate.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labDate.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.labDate.Location = New System.Drawing.Point(1, 1)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(191, 13)
        Me.labDate.TabIndex = 5
        Me.labDate.Text = "2000-01-01"
        Me.labDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labDate.Visible = False
        '
        'picFile1
        '
        Me.picFile1.ContextMenuStrip = Me.cmuFile
        Me.picFile1.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile1.Image = CType(resources.GetObject("picFile1.Image"), System.Drawing.Image)
        Me.picFile1.Location = New System.Drawing.Point(192, 1)
        Me.picFile1.Name = "picFile1"
        Me.picFile1.Size = New System.Drawing.Size(16, 13)
        Me.picFile1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile1.TabIndex = 2
        Me.picFile1.TabStop = False
        Me.picFile1.Visible = False
        '
        'cmuFile
        '
        Me.cmuFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextFileName, Me.mnuFileOpen, Me.mnuFileSaveAs, Me.mnuFileDelete})
        Me.cmuFile.Name = "cmuFile"
        Me.cmuFile.Size = New System.Drawing.Size(175, 92)
        Me.cmuFile.Text = "파일메뉴"
        '
        'mnuTextFileName
        '
        Me.mnuTextFileName.Enabled = False
        Me.mnuTextFileName.Name = "mnuTextFileName"
        Me.mnuTextFileName.Size = New System.Drawing.Size(174, 22)
        Me.mnuTextFileName.Text = "[File.ext]"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(174, 22)
        Me.mnuFileOpen.Text = "열기"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Image = CType(resources.GetObject("mnuFileSaveAs.Image"), System.Drawing.Image)
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(174, 22)
        Me.mnuFileSaveAs.Text = "다른이름으로 저장"
        '
        'mnuFileDelete
        '
        Me.mnuFileDelete.Image = CType(resources.GetObject("mnuFileDelete.Image"), System.Drawing.Image)
        Me.mnuFileDelete.Name = "mnuFileDelete"
        Me.mnuFileDelete.Size = New System.Drawing.Size(174, 22)
        Me.mnuFileDelete.Text = "삭제"
        '
        'picFile2
        '
        Me.picFile2.ContextMenuStrip = Me.cmuFile
        Me.picFile2.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile2.Image = CType(resources.GetObject("picFile2.Image"), System.Drawing.Image)
        Me.picFile2.Location = New System.Drawing.Point(208, 1)
        Me.picFile2.Name = "picFile2"
        Me.picFile2.Size = New System.Drawing.Size(16, 13)
        Me.picFile2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile2.TabIndex = 1
        Me.picFile2.TabStop = False
        Me.picFile2.Visible = False
        '
        'picFile3
        '
        Me.picFile3.ContextMenuStrip = Me.cmuFile
        Me.picFile3.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile3.Image = CType(resources.GetObject("picFile3.Image"), System.Drawing.Image)
        Me.picFile3.Location = New System.Drawing.Point(224, 1)
        Me.picFile3.Name = "picFile3"
        Me.picFile3.Size = New System.Drawing.Size(16, 13)
        Me.picFile3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile3.TabIndex = 0
        Me.picFile3.TabStop = False
        Me.picFile3.Visible = False
        '
        'picFile4
        '
        Me.picFile4.ContextMenuStrip = Me.cmuFile
        Me.picFile4.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile4.Image = CType(resources.GetObject("picFile4.Image"), System.Drawing.Image)
        Me.picFile4.Location = New System.Drawing.Point(240, 1)
        Me.picFile4.Name = "picFile4"
        Me.picFile4.Size = New System.Drawing.Size(16, 13)
        Me.picFile4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile4.TabIndex = 3
        Me.picFile4.TabStop = False
        Me.picFile4.Visible = False
        '
        'picFile5
        '
        Me.picFile5.ContextMenuStrip = Me.cmuFile
        Me.picFile5.Dock = System.Windows.Forms.DockStyle.Right
        Me.picFile5.Image = CType(resources.GetObject("picFile5.Image"), System.Drawing.Image)
        Me.picFile5.Location = New System.Drawing.Point(256, 1)
        Me.picFile5.Name = "picFile5"
        Me.picFile5.Size = New System.Drawing.Size(16, 13)
        Me.picFile5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFile5.TabIndex = 4
        Me.picFile5.TabStop = False
        Me.picFile5.Visible = False
        '
        'labTitleSize
        '
        Me.labTitleSize.AutoSize = True
        Me.labTitleSize.Location = New System.Drawing.Point(49, 43)
        Me.labTitleSize.Name = "labTitleSize"
        Me.labTitleSize.Size = New System.Drawing.Size(183, 12)
        Me.labTitleSize.TabIndex = 10
        Me.labTitleSize.Text = "제목길이확인용라벨(보이지않음)"
        Me.labTitleSize.Visible = False
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = False
        '
        'timNoteOpen
        '
        Me.timNoteOpen.Interval = 1000
        '
        'timScheduleEffect
        '
        Me.timScheduleEffect.Interval = 300
        Me.timScheduleEffect.Tag = "0"
        '
        'PageSetupDialog
        '
        Me.PageSetupDialog.Document = Me.PrintDocument
        Me.PageSetupDialog.EnableMetric = True
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDocument
        Me.PrintDialog.UseEXDialog = True
        '
        'cmuEdit
        '
        Me.cmuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextStyle2, Me.mnuTextBackColor2, Me.mnuLineFontSet2, Me.mnuUndo2, Me.mnuRedo2, Me.mnuLineCopy2, Me.mnuCut2, Me.mnuCopy2, Me.mnuPaste2, Me.mnuDelete2, Me.mnuSelectAll2, Me.mnuLineSort2, Me.mnuFindReplace2, Me.mnuLineAligen, Me.mnuIndent2, Me.mnuBulletMenu2, Me.mnuTextSortMenu2})
        Me.cmuEdit.Name = "cmuNoteForm"
        Me.cmuEdit.Size = New System.Drawing.Size(176, 314)
        Me.cmuEdit.Text = "편집메뉴"
        '
        'mnuTextStyle2
        '
        Me.mnuTextStyle2.Image = My.Resources.Resources.sMacro
        Me.mnuTextStyle2.Name = "mnuTextStyle2"
        Me.mnuTextStyle2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTextStyle2.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextStyle2.Text = "글자모양"
        '
        'mnuTextBackColor2
        '
        Me.mnuTextBackColor2.Image = My.Resources.Resources.sPaint1
        Me.mnuTextBackColor2.Name = "mnuTextBackColor2"
        Me.mnuTextBackColor2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuTextBackColor2.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextBackColor2.Text = "글자배경색"
        '
        'mnuLineFontSet2
        '
        Me.mnuLineFontSet2.Name = "mnuLineFontSet2"
        Me.mnuLineFontSet2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuUndo2
        '
        Me.mnuUndo2.Enabled = False
        Me.mnuUndo2.Image = CType(resources.GetObject("mnuUndo2.Image"), System.Drawing.Image)
        Me.mnuUndo2.Name = "mnuUndo2"
        Me.mnuUndo2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo2.Size = New System.Drawing.Size(175, 22)
        Me.mnuUndo2.Text = "복구"
        '
        'mnuRedo2
        '
        Me.mnuRedo2.Enabled = False
        Me.mnuRedo2.Image = CType(resources.GetObject("mnuRedo2.Image"), System.Drawing.Image)
        Me.mnuRedo2.Name = "mnuRedo2"
        Me.mnuRedo2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuRedo2.Size = New System.Drawing.Size(175, 22)
        Me.mnuRedo2.Text = "복구취소"
        '
        'mnuLineCopy2
        '
        Me.mnuLineCopy2.Name = "mnuLineCopy2"
        Me.mnuLineCopy2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCut2
        '
        Me.mnuCut2.Enabled = False
        Me.mnuCut2.Image = CType(resources.GetObject("mnuCut2.Image"), System.Drawing.Image)
        Me.mnuCut2.Name = "mnuCut2"
        Me.mnuCut2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut2.Size = New System.Drawing.Size(175, 22)
        Me.mnuCut2.Text = "잘라내기"
        '
        'mnuCopy2
        '
        Me.mnuCopy2.Image = CType(resources.GetObject("mnuCopy2.Image"), System.Drawing.Image)
        Me.mnuCopy2.Name = "mnuCopy2"
        Me.mnuCopy2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy2.Size = New System.Drawing.Size(175, 22)
        Me.mnuCopy2.Text = "복사"
        '
        'mnuPaste2
        '
        Me.mnuPaste2.Enabled = False
        Me.mnuPaste2.Image = CType(resources.GetObject("mnuPaste2.Image"), System.Drawing.Image)
        Me.mnuPaste2.Name = "mnuPaste2"
        Me.mnuPaste2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste2.Size = New System.Drawing.Size(175, 22)
        Me.mnuPaste2.Text = "붙이기"
        '
        'mnuDelete2
        '
        Me.mnuDelete2.Enabled = False
        Me.mnuDelete2.Image = CType(resources.GetObject("mnuDelete2.Image"), System.Drawing.Image)
        Me.mnuDelete2.Name = "mnuDelete2"
        Me.mnuDelete2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuDelete2.Size = New System.Drawing.Size(175, 22)
        Me.mnuDelete2.Text = "삭제"
        '
        'mnuSelectAll2
        '
        Me.mnuSelectAll2.Image = CType(resources.GetObject("mnuSelectAll2.Image"), System.Drawing.Image)
        Me.mnuSelectAll2.Name = "mnuSelectAll2"
        Me.mnuSelectAll2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll2.Size = New System.Drawing.Size(175, 22)
        Me.mnuSelectAll2.Text = "전체선택"
        '
        'mnuLineSort2
        '
        Me.mnuLineSort2.Name = "mnuLineSort2"
        Me.mnuLineSort2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuFindReplace2
        '
        Me.mnuFindReplace2.Image = CType(resources.GetObject("mnuFindReplace2.Image"), System.Drawing.Image)
        Me.mnuFindReplace2.Name = "mnuFindReplace2"
        Me.mnuFindReplace2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFindReplace2.Size = New System.Drawing.Size(175, 22)
        Me.mnuFindReplace2.Text = "단어 찾기"
        '
        'mnuLineAligen
        '
        Me.mnuLineAligen.Name = "mnuLineAligen"
        Me.mnuLineAligen.Size = New System.Drawing.Size(172, 6)
        '
        'mnuIndent2
        '
        Me.mnuIndent2.Image = CType(resources.GetObject("mnuIndent2.Image"), System.Drawing.Image)
        Me.mnuIndent2.Name = "mnuIndent2"
        Me.mnuIndent2.Size = New System.Drawing.Size(175, 22)
        Me.mnuIndent2.Text = "들여쓰기"
        '
        'mnuBulletMenu2
        '
        Me.mnuBulletMenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBulletNormal2, Me.mnuBulletNumber2, Me.mnuBulletLowerAlphabets2, Me.mnuBulletUpperAlphabets2, Me.mnuBulletLowerRomans2, Me.mnuBulletUpperRomans2, Me.mnuBulletStyleMenu2, Me.mnuBulletDeleteLine2, Me.mnuBulletDelete2})
        Me.mnuBulletMenu2.Image = My.Resources.Resources.sBullet
        Me.mnuBulletMenu2.Name = "mnuBulletMenu2"
        Me.mnuBulletMenu2.Size = New System.Drawing.Size(175, 22)
        Me.mnuBulletMenu2.Text = "글머리기호"
        '
        'mnuBulletNormal2
        '
        Me.mnuBulletNormal2.Name = "mnuBulletNormal2"
        Me.mnuBulletNormal2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletNormal2.Text = "둥근문자"
        '
        'mnuBulletNumber2
        '
        Me.mnuBulletNumber2.Name = "mnuBulletNumber2"
        Me.mnuBulletNumber2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletNumber2.Text = "순자 1,2,3..."
        '
        'mnuBulletLowerAlphabets2
        '
        Me.mnuBulletLowerAlphabets2.Name = "mnuBulletLowerAlphabets2"
        Me.mnuBulletLowerAlphabets2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletLowerAlphabets2.Text = "영문 소문자 a,b,c..."
        '
        'mnuBulletUpperAlphabets2
        '
        Me.mnuBulletUpperAlphabets2.Name = "mnuBulletUpperAlphabets2"
        Me.mnuBulletUpperAlphabets2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletUpperAlphabets2.Text = "영문 대문자 A,B,C..."
        '
        'mnuBulletLowerRomans2
        '
        Me.mnuBulletLowerRomans2.Name = "mnuBulletLowerRomans2"
        Me.mnuBulletLowerRomans2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletLowerRomans2.Text = "로만스 소문자 i,ii,iii..."
        '
        'mnuBulletUpperRomans2
        '
        Me.mnuBulletUpperRomans2.Name = "mnuBulletUpperRomans2"
        Me.mnuBulletUpperRomans2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletUpperRomans2.Text = "로만스 대문자 I,II,III..."
        '
        'mnuBulletStyleMenu2
        '
        Me.mnuBulletStyleMenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBulletStyleNormal2, Me.mnuBulletStyleRightPeriod2, Me.mnuBulletStyleRightBrackets2, Me.mnuBulletStyleDoubleBrackets2})
        Me.mnuBulletStyleMenu2.Name = "mnuBulletStyleMenu2"
        Me.mnuBulletStyleMenu2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletStyleMenu2.Text = "글머리기호 스타일"
        '
        'mnuBulletStyleNormal2
        '
        Me.mnuBulletStyleNormal2.Name = "mnuBulletStyleNormal2"
        Me.mnuBulletStyleNormal2.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleNormal2.Text = "일반 1"
        '
        'mnuBulletStyleRightPeriod2
        '
        Me.mnuBulletStyleRightPeriod2.Name = "mnuBulletStyleRightPeriod2"
        Me.mnuBulletStyleRightPeriod2.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleRightPeriod2.Text = "오른쪽 점 1."
        '
        'mnuBulletStyleRightBrackets2
        '
        Me.mnuBulletStyleRightBrackets2.Name = "mnuBulletStyleRightBrackets2"
        Me.mnuBulletStyleRightBrackets2.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleRightBrackets2.Text = "오른쪽 괄호 1)"
        '
        'mnuBulletStyleDoubleBrackets2
        '
        Me.mnuBulletStyleDoubleBrackets2.Name = "mnuBulletStyleDoubleBrackets2"
        Me.mnuBulletStyleDoubleBrackets2.Size = New System.Drawing.Size(153, 22)
        Me.mnuBulletStyleDoubleBrackets2.Text = "양쪽 괄호 (1)"
        '
        'mnuBulletDeleteLine2
        '
        Me.mnuBulletDeleteLine2.Name = "mnuBulletDeleteLine2"
        Me.mnuBulletDeleteLine2.Size = New System.Drawing.Size(184, 6)
        '
        'mnuBulletDelete2
        '
        Me.mnuBulletDelete2.Name = "mnuBulletDelete2"
        Me.mnuBulletDelete2.Size = New System.Drawing.Size(187, 22)
        Me.mnuBulletDelete2.Text = "글머리기호 삭제"
        '
        'mnuTextSortMenu2
        '
        Me.mnuTextSortMenu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLeft2, Me.mnuCenter2, Me.mnuRight2})
        Me.mnuTextSortMenu2.Image = My.Resources.Resources.sTextSorts
        Me.mnuTextSortMenu2.Name = "mnuTextSortMenu2"
        Me.mnuTextSortMenu2.Size = New System.Drawing.Size(175, 22)
        Me.mnuTextSortMenu2.Text = "글자정렬"
        '
        'mnuLeft2
        '
        Me.mnuLeft2.Image = CType(resources.GetObject("mnuLeft2.Image"), System.Drawing.Image)
        Me.mnuLeft2.Name = "mnuLeft2"
        Me.mnuLeft2.Size = New System.Drawing.Size(110, 22)
        Me.mnuLeft2.Text = "왼쪽"
        '
        'mnuCenter2
        '
        Me.mnuCenter2.Image = CType(resources.GetObject("mnuCenter2.Image"), System.Drawing.Image)
        Me.mnuCenter2.Name = "mnuCenter2"
        Me.mnuCenter2.Size = New System.Drawing.Size(110, 22)
        Me.mnuCenter2.Text = "가운데"
        '
        'mnuRight2
        '
        Me.mnuRight2.Image = CType(resources.GetObject("mnuRight2.Image"), System.Drawing.Image)
        Me.mnuRight2.Name = "mnuRight2"
        Me.mnuRight2.Size = New System.Drawing.Size(110, 22)
        Me.mnuRight2.Text = "오른쪽"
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
        Me.ToolStripMenuItem41.Image = My.Resources.Resources.Print
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem41.Text = "인쇄"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Image = My.Resources.Resources.sRepage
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
        'frmNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(279, 246)
        Me.Controls.Add(Me.panText)
        Me.Controls.Add(Me.panSubject)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormAltTabHidden = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNote"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Note"
        Me.cmuNote.ResumeLayout(False)
        Me.panSubject.ResumeLayout(False)
        Me.panSubjectBar.ResumeLayout(False)
        Me.panSubjectBar.PerformLayout()
        Me.cmuTop.ResumeLayout(False)
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNoteICon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panText.ResumeLayout(False)
        Me.panText.PerformLayout()
        Me.panTools.ResumeLayout(False)
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuFile.ResumeLayout(False)
        CType(Me.picFile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuEdit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
