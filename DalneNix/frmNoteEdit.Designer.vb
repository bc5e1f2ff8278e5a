<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteEdit
    Inherits System.Windows.Forms.Form

    '폼이 컴포넌트 목록을 정리합니다.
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

    '주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.btnCancle = New System.Windows.Forms.ToolStripButton
        Me.btnOk = New System.Windows.Forms.ToolStripButton
        Me.txtText = New WordEditEx.WordEditEx
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancle, Me.btnOk})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 243)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(287, 25)
        Me.ToolStrip.TabIndex = 98
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnCancle
        '
        Me.btnCancle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnCancle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancle.Image = My.Resources.Resources.sExit
        Me.btnCancle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(23, 22)
        Me.btnCancle.Text = "Cancle"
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
        'txtText
        '
        Me.txtText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.txtText.Location = New System.Drawing.Point(0, 0)
        Me.txtText.Name = "txtText"
        Me.txtText.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fchars" & _
            "et129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5." & _
            "41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs18\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtText.SelectionStart = 0
        Me.txtText.setExpandControl = True
        Me.txtText.setFileControl = False
        Me.txtText.Size = New System.Drawing.Size(287, 243)
        Me.txtText.TabIndex = 0
        Me.txtText.TabSpace = 4
        Me.txtText.useBackgroundImage = True
        Me.txtText.WordWrap = True
        '
        'frmNoteEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(287, 268)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmNoteEdit"
        Me.Text = "Text Editor"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtText As WordEditEx.WordEditEx
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
End Class
