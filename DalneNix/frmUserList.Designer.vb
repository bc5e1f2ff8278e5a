<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserList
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
        Me.panMain = New System.Windows.Forms.Panel()
        Me.trvGroup = New System.Windows.Forms.TreeView()
        Me.btnEdit = New System.Windows.Forms.ToolStripButton()
        Me.tosMainButton = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnReload = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.labMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panMain.SuspendLayout()
        Me.tosMainButton.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panMain
        '
        Me.panMain.BackColor = System.Drawing.Color.White
        Me.panMain.Controls.Add(Me.StatusStrip1)
        Me.panMain.Controls.Add(Me.trvGroup)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 25)
        Me.panMain.Name = "panMain"
        Me.panMain.Padding = New System.Windows.Forms.Padding(5)
        Me.panMain.Size = New System.Drawing.Size(233, 252)
        Me.panMain.TabIndex = 46
        '
        'trvGroup
        '
        Me.trvGroup.AllowDrop = True
        Me.trvGroup.BackColor = System.Drawing.SystemColors.Window
        Me.trvGroup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGroup.LabelEdit = True
        Me.trvGroup.Location = New System.Drawing.Point(5, 5)
        Me.trvGroup.Name = "trvGroup"
        Me.trvGroup.PathSeparator = "-"
        Me.trvGroup.Size = New System.Drawing.Size(223, 242)
        Me.trvGroup.TabIndex = 18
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
        'tosMainButton
        '
        Me.tosMainButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnEdit, Me.btnDelete, Me.btnReload, Me.ToolStripSeparator1, Me.txtSearch})
        Me.tosMainButton.Location = New System.Drawing.Point(0, 0)
        Me.tosMainButton.Name = "tosMainButton"
        Me.tosMainButton.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tosMainButton.Size = New System.Drawing.Size(233, 25)
        Me.tosMainButton.TabIndex = 44
        Me.tosMainButton.Text = "ToolStrip1"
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
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = My.Resources.Resources.sDel
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Delete"
        '
        'btnReload
        '
        Me.btnReload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReload.Image = My.Resources.Resources.sRefresh
        Me.btnReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(23, 22)
        Me.btnReload.Text = "Reload"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'txtSearch
        '
        Me.txtSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 25)
        Me.txtSearch.ToolTipText = "Search [Enter]"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(5, 225)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(223, 22)
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'labMessage
        '
        Me.labMessage.Name = "labMessage"
        Me.labMessage.Size = New System.Drawing.Size(16, 17)
        Me.labMessage.Text = "..."
        '
        'frmUserList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(233, 277)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.tosMainButton)
        Me.Name = "frmUserList"
        Me.Text = "User List"
        Me.panMain.ResumeLayout(False)
        Me.panMain.PerformLayout()
        Me.tosMainButton.ResumeLayout(False)
        Me.tosMainButton.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents trvGroup As System.Windows.Forms.TreeView
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tosMainButton As System.Windows.Forms.ToolStrip
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnReload As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents labMessage As System.Windows.Forms.ToolStripStatusLabel
End Class
