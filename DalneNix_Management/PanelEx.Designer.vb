<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelEx
    Inherits System.Windows.Forms.Panel

    'Panel はコンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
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

    'Panel はフォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'exPanel
        '
        Me.Name = "exPanel"
        Me.Size = New System.Drawing.Size(239, 243)
        Me.ResumeLayout(False)

    End Sub
End Class
