<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScreenCapture
Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScreenCapture))
        Me.tosCapture = New System.Windows.Forms.ToolStrip
        Me.btnNewCapture = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuRectangularArea = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCurrentWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFullScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSavetoClipboard = New System.Windows.Forms.ToolStripButton
        Me.btnSavetoFile = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImageFull = New System.Windows.Forms.ToolStripButton
        Me.btnImageAuto = New System.Windows.Forms.ToolStripButton
        Me.btnImageNormal = New System.Windows.Forms.ToolStripButton
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCropping = New System.Windows.Forms.ToolStripButton
        Me.stsCapture = New System.Windows.Forms.StatusStrip
        Me.picCapture = New System.Windows.Forms.PictureBox
        Me.panMain = New System.Windows.Forms.Panel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.tosCapture.SuspendLayout()
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tosCapture
        '
        Me.tosCapture.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewCapture, Me.ToolStripSeparator3, Me.btnSavetoClipboard, Me.btnSavetoFile, Me.ToolStripSeparator1, Me.btnImageFull, Me.btnImageAuto, Me.btnImageNormal, Me.btnZoomIn, Me.btnZoomOut, Me.ToolStripSeparator2, Me.btnCropping})
        Me.tosCapture.Location = New System.Drawing.Point(0, 0)
        Me.tosCapture.Name = "tosCapture"
        Me.tosCapture.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tosCapture.Size = New System.Drawing.Size(286, 25)
        Me.tosCapture.TabIndex = 0
        Me.tosCapture.Text = "ToolStrip1"
        '
        'btnNewCapture
        '
        Me.btnNewCapture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNewCapture.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRectangularArea, Me.mnuCurrentWindow, Me.mnuFullScreen})
        Me.btnNewCapture.Image = My.Resources.Resources.sNew
        Me.btnNewCapture.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNewCapture.Name = "btnNewCapture"
        Me.btnNewCapture.Size = New System.Drawing.Size(29, 22)
        Me.btnNewCapture.Text = "ReCapture (^N)"
        '
        'mnuRectangularArea
        '
        Me.mnuRectangularArea.Name = "mnuRectangularArea"
        Me.mnuRectangularArea.Size = New System.Drawing.Size(173, 22)
        Me.mnuRectangularArea.Text = "Rectangular Area"
        '
        'mnuCurrentWindow
        '
        Me.mnuCurrentWindow.Name = "mnuCurrentWindow"
        Me.mnuCurrentWindow.Size = New System.Drawing.Size(173, 22)
        Me.mnuCurrentWindow.Text = "Current Window"
        '
        'mnuFullScreen
        '
        Me.mnuFullScreen.Name = "mnuFullScreen"
        Me.mnuFullScreen.Size = New System.Drawing.Size(173, 22)
        Me.mnuFullScreen.Text = "Full Screen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSavetoClipboard
        '
        Me.btnSavetoClipboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSavetoClipboard.Image = My.Resources.Resources.sPaste
        Me.btnSavetoClipboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSavetoClipboard.Name = "btnSavetoClipboard"
        Me.btnSavetoClipboard.Size = New System.Drawing.Size(23, 22)
        Me.btnSavetoClipboard.Text = "Save to Clipboard (^C)"
        '
        'btnSavetoFile
        '
        Me.btnSavetoFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSavetoFile.Image = My.Resources.Resources.sSave
        Me.btnSavetoFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSavetoFile.Name = "btnSavetoFile"
        Me.btnSavetoFile.Size = New System.Drawing.Size(23, 22)
        Me.btnSavetoFile.Text = "Save to File (^S)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnImageFull
        '
        Me.btnImageFull.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnImageFull.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImageFull.Image = My.Resources.Resources.ImageFullSize
        Me.btnImageFull.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImageFull.Name = "btnImageFull"
        Me.btnImageFull.Size = New System.Drawing.Size(23, 22)
        Me.btnImageFull.Text = "View Full Size"
        '
        'btnImageAuto
        '
        Me.btnImageAuto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnImageAuto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImageAuto.Image = My.Resources.Resources.ImageAutoSize
        Me.btnImageAuto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImageAuto.Name = "btnImageAuto"
        Me.btnImageAuto.Size = New System.Drawing.Size(23, 22)
        Me.btnImageAuto.Text = "View Auto Size"
        '
        'btnImageNormal
        '
        Me.btnImageNormal.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnImageNormal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnImageNormal.Image = My.Resources.Resources.ImageNormalSize
        Me.btnImageNormal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImageNormal.Name = "btnImageNormal"
        Me.btnImageNormal.Size = New System.Drawing.Size(23, 22)
        Me.btnImageNormal.Text = "View Normal"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomIn.Image = My.Resources.Resources.sZoomIn
        Me.btnZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.btnZoomIn.Text = "ZoomIn"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomOut.Image = My.Resources.Resources.sZoomOut
        Me.btnZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.btnZoomOut.Text = "ZoomOut"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCropping
        '
        Me.btnCropping.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCropping.Image = My.Resources.Resources.sCut
        Me.btnCropping.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCropping.Name = "btnCropping"
        Me.btnCropping.Size = New System.Drawing.Size(23, 22)
        Me.btnCropping.Text = "Cropping"
        '
        'stsCapture
        '
        Me.stsCapture.Location = New System.Drawing.Point(0, 204)
        Me.stsCapture.Name = "stsCapture"
        Me.stsCapture.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.stsCapture.Size = New System.Drawing.Size(286, 22)
        Me.stsCapture.TabIndex = 1
        Me.stsCapture.Text = "StatusStrip1"
        '
        'picCapture
        '
        Me.picCapture.Location = New System.Drawing.Point(0, 0)
        Me.picCapture.Name = "picCapture"
        Me.picCapture.Size = New System.Drawing.Size(91, 78)
        Me.picCapture.TabIndex = 2
        Me.picCapture.TabStop = False
        '
        'panMain
        '
        Me.panMain.AutoScroll = True
        Me.panMain.BackColor = System.Drawing.SystemColors.Control
        Me.panMain.BackgroundImage = My.Resources.Resources.penBK
        Me.panMain.Controls.Add(Me.picCapture)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 25)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(286, 179)
        Me.panMain.TabIndex = 3
        '
        'frmScreenCapture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(286, 226)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.tosCapture)
        Me.Controls.Add(Me.stsCapture)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmScreenCapture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Screen Capture"
        Me.tosCapture.ResumeLayout(False)
        Me.tosCapture.PerformLayout()
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tosCapture As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSavetoClipboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSavetoFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents stsCapture As System.Windows.Forms.StatusStrip
    Friend WithEvents picCapture As System.Windows.Forms.PictureBox
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImageNormal As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImageAuto As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImageFull As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnNewCapture As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuRectangularArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurrentWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCropping As System.Windows.Forms.ToolStripButton
End Class
