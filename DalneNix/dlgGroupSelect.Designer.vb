<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGroupSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgGroupSelect))
        Me.mnuAllClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imageListTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.trvGroup = New System.Windows.Forms.TreeView()
        Me.cmuTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.imageListDrag = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnCancle = New System.Windows.Forms.ToolStripButton()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.btnAllOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnAllClose = New System.Windows.Forms.ToolStripButton()
        Me.cmuTree.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuAllClose
        '
        Me.mnuAllClose.Name = "mnuAllClose"
        Me.mnuAllClose.Size = New System.Drawing.Size(152, 22)
        Me.mnuAllClose.Text = "모두접기"
        '
        'mnuAllOpen
        '
        Me.mnuAllOpen.Name = "mnuAllOpen"
        Me.mnuAllOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuAllOpen.Text = "모두펼치기"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'imageListTreeView
        '
        Me.imageListTreeView.ImageStream = CType(resources.GetObject("imageListTreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListTreeView.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListTreeView.Images.SetKeyName(0, "")
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = My.Resources.Resources.sDel
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(152, 22)
        Me.mnuDelete.Text = "삭제"
        '
        'trvGroup
        '
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.BackColor = System.Drawing.SystemColors.Window
        Me.trvGroup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvGroup.ContextMenuStrip = Me.cmuTree
        Me.trvGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGroup.LabelEdit = True
        Me.trvGroup.Location = New System.Drawing.Point(7, 14)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.PathSeparator = "-"
        Me.trvGroup.Size = New System.Drawing.Size(229, 207)
        Me.trvGroup.TabIndex = 15
        '
        'cmuTree
        '
        Me.cmuTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuEdit, Me.mnuDelete, Me.ToolStripMenuItem1, Me.mnuAllOpen, Me.mnuAllClose})
        Me.cmuTree.Name = "cmuTree"
        Me.cmuTree.Size = New System.Drawing.Size(153, 142)
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = My.Resources.Resources.sDocumentAdd
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(152, 22)
        Me.mnuAdd.Text = "추가"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = My.Resources.Resources.sEdit
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(152, 22)
        Me.mnuEdit.Text = "수정"
        '
        'imageListDrag
        '
        Me.imageListDrag.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageListDrag.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageListDrag.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.trvGroup)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(7, 0, 7, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(243, 228)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk, Me.btnAllOpen, Me.btnAllClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 203)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(243, 25)
        Me.ToolStrip1.TabIndex = 101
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
        'btnAllOpen
        '
        Me.btnAllOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAllOpen.Image = My.Resources.Resources.plus
        Me.btnAllOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAllOpen.Name = "btnAllOpen"
        Me.btnAllOpen.Size = New System.Drawing.Size(23, 22)
        Me.btnAllOpen.Text = "All Open"
        '
        'btnAllClose
        '
        Me.btnAllClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAllClose.Image = My.Resources.Resources.sDelete
        Me.btnAllClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAllClose.Name = "btnAllClose"
        Me.btnAllClose.Size = New System.Drawing.Size(23, 22)
        Me.btnAllClose.Text = "All Close"
        '
        'dlgGroupSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(243, 228)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "dlgGroupSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Group"
        Me.cmuTree.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuAllClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imageListTreeView As System.Windows.Forms.ImageList
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents cmuTree As ContextMenuStrip
    Friend WithEvents mnuAdd As ToolStripMenuItem
    Friend WithEvents mnuEdit As ToolStripMenuItem
    Private WithEvents imageListDrag As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnCancle As ToolStripButton
    Friend WithEvents btnOk As ToolStripButton
    Friend WithEvents btnAllOpen As ToolStripButton
    Friend WithEvents btnAllClose As ToolStripButton
End Class
