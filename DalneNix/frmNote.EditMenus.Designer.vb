Partial Class frmNote
    Inherits DalneNix.FormEx

    Friend WithEvents mnuNoteAppend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteAppend2 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents txtText As RichTextBoxEx
    Friend WithEvents mnuBottomMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBottomMost2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timScheduleEffect As System.Windows.Forms.Timer
    Friend WithEvents mnuTextBackColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Private WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuNotePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotePrintReview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNotePrintPageSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletLowerAlphabets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletUpperAlphabets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletLowerRomans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletUpperRomans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleRightPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleRightBrackets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleDoubleBrackets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletDeleteLine As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBulletDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTextStyle2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextBackColor2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLineFontSet2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUndo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRedo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLineCopy2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCut2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectAll2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLineSort2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBulletMenu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletNormal2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletNumber2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletLowerAlphabets2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletUpperAlphabets2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletLowerRomans2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletUpperRomans2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleMenu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleNormal2 As System.Windows.Forms.ToolStripMenuItem
End Class
