<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyMacro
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
        Me.components = New System.ComponentModel.Container
        Me.lsvKeyMacro = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panMain = New System.Windows.Forms.Panel
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lsvKeyMacro
        '
        Me.lsvKeyMacro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvKeyMacro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lsvKeyMacro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvKeyMacro.FullRowSelect = True
        Me.lsvKeyMacro.GridLines = True
        Me.lsvKeyMacro.Location = New System.Drawing.Point(0, 0)
        Me.lsvKeyMacro.MultiSelect = False
        Me.lsvKeyMacro.Name = "lsvKeyMacro"
        Me.lsvKeyMacro.Size = New System.Drawing.Size(519, 195)
        Me.lsvKeyMacro.TabIndex = 35
        Me.lsvKeyMacro.UseCompatibleStateImageBehavior = False
        Me.lsvKeyMacro.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Key"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Macro"
        Me.ColumnHeader3.Width = 500
        '
        'panMain
        '
        Me.panMain.Controls.Add(Me.lsvKeyMacro)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(519, 195)
        Me.panMain.TabIndex = 36
        '
        'frmKeyMacro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 195)
        Me.Controls.Add(Me.panMain)
        Me.Name = "frmKeyMacro"
        Me.Text = "frmKeyMacro"
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsvKeyMacro As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
