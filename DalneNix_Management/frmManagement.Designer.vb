<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagement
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
        Me.tspMain = New System.Windows.Forms.ToolStrip()
        Me.btnGroup = New System.Windows.Forms.ToolStripButton()
        Me.btnNote = New System.Windows.Forms.ToolStripButton()
        Me.btnSchedule = New System.Windows.Forms.ToolStripButton()
        Me.btnUser = New System.Windows.Forms.ToolStripButton()
        Me.btnKeyMacro = New System.Windows.Forms.ToolStripButton()
        Me.line1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnEdit = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnReload = New System.Windows.Forms.ToolStripButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.linGroup = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.linSortType = New System.Windows.Forms.Label()
        Me.cobSortType = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtBottomMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.txtViewGroupKey = New System.Windows.Forms.TextBox()
        Me.panTop.SuspendLayout()
        Me.tspMain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.Controls.Add(Me.tspMain)
        Me.panTop.Controls.Add(Me.linGroup)
        Me.panTop.Controls.Add(Me.txtSearch)
        Me.panTop.Controls.Add(Me.linSortType)
        Me.panTop.Controls.Add(Me.cobSortType)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Padding = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.panTop.Size = New System.Drawing.Size(684, 25)
        Me.panTop.TabIndex = 0
        '
        'tspMain
        '
        Me.tspMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tspMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tspMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGroup, Me.btnNote, Me.btnSchedule, Me.btnUser, Me.btnKeyMacro, Me.line1, Me.btnAdd, Me.btnEdit, Me.btnDelete, Me.btnSave, Me.btnReload})
        Me.tspMain.Location = New System.Drawing.Point(0, 2)
        Me.tspMain.Name = "tspMain"
        Me.tspMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tspMain.Size = New System.Drawing.Size(430, 21)
        Me.tspMain.TabIndex = 0
        Me.tspMain.Text = "ToolStrip1"
        '
        'btnGroup
        '
        Me.btnGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGroup.Image = My.Resources.Resources.sSize
        Me.btnGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(23, 22)
        Me.btnGroup.Text = "Group"
        '
        'btnNote
        '
        Me.btnNote.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNote.Image = My.Resources.Resources.sNew
        Me.btnNote.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNote.Name = "btnNote"
        Me.btnNote.Size = New System.Drawing.Size(23, 22)
        Me.btnNote.Text = "Note"
        '
        'btnSchedule
        '
        Me.btnSchedule.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSchedule.Image = My.Resources.Resources.sSchedule
        Me.btnSchedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSchedule.Name = "btnSchedule"
        Me.btnSchedule.Size = New System.Drawing.Size(23, 22)
        Me.btnSchedule.Text = "Schedule"
        '
        'btnUser
        '
        Me.btnUser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUser.Image = My.Resources.Resources.sUser
        Me.btnUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(23, 22)
        Me.btnUser.Text = "User"
        '
        'btnKeyMacro
        '
        Me.btnKeyMacro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnKeyMacro.Image = My.Resources.Resources.sMacro
        Me.btnKeyMacro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnKeyMacro.Name = "btnKeyMacro"
        Me.btnKeyMacro.Size = New System.Drawing.Size(23, 22)
        Me.btnKeyMacro.Text = "KeyMacro"
        '
        'line1
        '
        Me.line1.Name = "line1"
        Me.line1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdd
        '
        Me.btnAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdd.Image = My.Resources.Resources.sDocumentAdd
        Me.btnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(23, 22)
        Me.btnAdd.Text = "Add"
        '
        'btnEdit
        '
        Me.btnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEdit.Image = My.Resources.Resources.sEdit
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(23, 22)
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = My.Resources.Resources.sDel
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Delete"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = My.Resources.Resources.sSave
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save"
        '
        'btnReload
        '
        Me.btnReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReload.Image = My.Resources.Resources.sRefresh
        Me.btnReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(23, 22)
        Me.btnReload.Text = "Reload"
        '
        'linGroup
        '
        Me.linGroup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.linGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.linGroup.Location = New System.Drawing.Point(430, 2)
        Me.linGroup.Name = "linGroup"
        Me.linGroup.Size = New System.Drawing.Size(2, 21)
        Me.linGroup.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSearch.Location = New System.Drawing.Point(432, 2)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(150, 21)
        Me.txtSearch.TabIndex = 2
        '
        'linSortType
        '
        Me.linSortType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.linSortType.Dock = System.Windows.Forms.DockStyle.Right
        Me.linSortType.Location = New System.Drawing.Point(582, 2)
        Me.linSortType.Name = "linSortType"
        Me.linSortType.Size = New System.Drawing.Size(2, 21)
        Me.linSortType.TabIndex = 3
        '
        'cobSortType
        '
        Me.cobSortType.Dock = System.Windows.Forms.DockStyle.Right
        Me.cobSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobSortType.Location = New System.Drawing.Point(584, 2)
        Me.cobSortType.Name = "cobSortType"
        Me.cobSortType.Size = New System.Drawing.Size(98, 20)
        Me.cobSortType.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtBottomMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 440)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(684, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtBottomMsg
        '
        Me.txtBottomMsg.Name = "txtBottomMsg"
        Me.txtBottomMsg.Size = New System.Drawing.Size(669, 17)
        Me.txtBottomMsg.Spring = True
        Me.txtBottomMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panMain
        '
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 25)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(684, 415)
        Me.panMain.TabIndex = 1
        '
        'txtViewGroupKey
        '
        Me.txtViewGroupKey.Location = New System.Drawing.Point(0, 0)
        Me.txtViewGroupKey.Name = "txtViewGroupKey"
        Me.txtViewGroupKey.Size = New System.Drawing.Size(10, 21)
        Me.txtViewGroupKey.TabIndex = 3
        Me.txtViewGroupKey.Visible = False
        '
        'frmManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 462)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.txtViewGroupKey)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.panTop)
        Me.Name = "frmManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalneNix Management"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.tspMain.ResumeLayout(False)
        Me.tspMain.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnGroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNote As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSchedule As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKeyMacro As System.Windows.Forms.ToolStripButton
    Friend WithEvents line1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnReload As System.Windows.Forms.ToolStripButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents linGroup As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents linSortType As System.Windows.Forms.Label
    Friend WithEvents cobSortType As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtBottomMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents txtViewGroupKey As System.Windows.Forms.TextBox
End Class
