' Declares the controls of a settings window derived from Form. These include note appearance and
' preview widgets, hotkey pickers, an automatic colour table, synchronisation options and a login
' box. Each control is a Friend WithEvents field, so any code in the assembly can read or set it,
' and methods can attach to its events through Handles clauses. Assigning a new instance to such a
' field moves those Handles-based handlers from the old object to the new one. Two ordinary
' private fields after the region take no part in this event wiring.
Imports System.Windows.Forms
Imports System.Windows.Forms.ToolStripItem
Imports System.Runtime.InteropServices
Imports System.ComponentModel


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These declarations do not create anything. Each field stays Nothing until an instance is
    ''' assigned to it, so touching a control before that point raises NullReferenceException.
    ''' </summary>
    Friend WithEvents panNote As System.Windows.Forms.Panel
    Friend WithEvents panSubject As System.Windows.Forms.Panel
    Friend WithEvents labSubjectColor As System.Windows.Forms.Label
    Friend WithEvents labNoteSubject As System.Windows.Forms.Label
    Friend WithEvents labPes As System.Windows.Forms.Label
    Friend WithEvents labNoteGroup As System.Windows.Forms.Label
    ''' <summary>
    ''' TrackBar.Value is an Integer kept between Minimum and Maximum, while Form.Opacity is a
    ''' Double from 0 to 1. A track value of 80 on a 0 to 100 scale would therefore need dividing by
    ''' 100 to give 0.8.
    ''' </summary>
    Friend WithEvents trbOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents labOpacity As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents labNoteColor As System.Windows.Forms.Label
    Friend WithEvents chkTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents labNoteStartPosition As System.Windows.Forms.Label
    Friend WithEvents chkNoteMemoToolTipShow As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoteScrollBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubjectBarShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkWordWrap As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen. Code that uses the index to pick an option must
    ''' allow for that case.
    ''' </summary>
    Friend WithEvents cobNotifyIconDubleClickEvent As System.Windows.Forms.ComboBox
    Friend WithEvents labNotifyIconDubleClickEvent As System.Windows.Forms.Label
    Friend WithEvents cobNoteStartPosition As System.Windows.Forms.ComboBox
    Friend WithEvents cobSubjectAlign As System.Windows.Forms.ComboBox
    Friend WithEvents labSubjectSort As System.Windows.Forms.Label
    Friend WithEvents labNoteSize As System.Windows.Forms.Label
    Friend WithEvents btnNoteSize As System.Windows.Forms.Button
    Friend WithEvents labNoteFormSize As System.Windows.Forms.Label
    Friend WithEvents labNoteLevel As System.Windows.Forms.Label
    Friend WithEvents cobLevel As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The menu items are WithEvents too, so each item's Click event can be handled on its own. The
    ''' menu appears only when assigned to a control's ContextMenuStrip property or shown
    ''' explicitly.
    ''' </summary>
    Friend WithEvents cmuTitleMacro As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddDay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddHour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddMinuth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddSecond As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddComputerName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddUserName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents chkReceiveServerRun As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents labUserName As System.Windows.Forms.Label
    Friend WithEvents chkAutoUserAdd As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to Minimum and Maximum. Storing it in an Integer
    ''' needs a conversion; CInt uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents txtNoteDockingPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents labNoteDockingPoint As System.Windows.Forms.Label
    Friend WithEvents labSubjectFont As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component supplies tip text for many controls. Each control's text is set
    ''' through SetToolTip rather than on the control itself.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chkNoteToolsIconShow As System.Windows.Forms.CheckBox
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents picTop As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents panSubjectLine As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents labNumberEx As System.Windows.Forms.Label
    Friend WithEvents labPassWaitTime As System.Windows.Forms.Label
    Friend WithEvents txtPassWaitTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents picEdit As System.Windows.Forms.PictureBox
    Friend WithEvents picPassLock As System.Windows.Forms.PictureBox
    Friend WithEvents panTools As System.Windows.Forms.Panel
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents picFile1 As System.Windows.Forms.PictureBox
    Friend WithEvents panText As System.Windows.Forms.Panel
    ''' <summary>
    ''' RichTextBoxEx, like ucrColorPicker below, is a project type rather than a
    ''' System.Windows.Forms one. Only the events those types declare can be handled through these
    ''' fields.
    ''' </summary>
    Friend WithEvents txtText As RichTextBoxEx
    Friend WithEvents labManagement As System.Windows.Forms.Label
    Friend WithEvents labNewNote As System.Windows.Forms.Label
    Friend WithEvents chkNewNoteCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents grbMainMenu As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each hotkey is spread over one key ComboBox plus separate modifier CheckBoxes. Building or
    ''' restoring a hotkey means reading or setting the whole group together, for example Ctrl
    ''' checked with key N selected.
    ''' </summary>
    Friend WithEvents cobManagementKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkManagementShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkManagementAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkManagementCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents cobNewNoteKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkNewNoteShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewNoteAlt As System.Windows.Forms.CheckBox
    Friend WithEvents grbFunction As System.Windows.Forms.GroupBox
    Friend WithEvents cobNoteAllCloseKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteAllCloseShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAllCloseAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAllCloseCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents cobNoteAllOpenKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteAllOpenShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAllOpenAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteAllOpenCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents cobNoteAcceptKey As System.Windows.Forms.ComboBox
    Friend WithEvents labNoteAllClose As System.Windows.Forms.Label
    Friend WithEvents chkNoteAcceptShift As System.Windows.Forms.CheckBox
    Friend WithEvents labNoteAccept As System.Windows.Forms.Label
    Friend WithEvents chkNoteAcceptAlt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage shows nothing until it is added to a TabControl's TabPages collection. These
    ''' fields only hold the references.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' An ImageList hands out images by index or key. Controls bound to it show nothing for an
    ''' index outside its Images count.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cupTextColor As ucrColorPicker
    Friend WithEvents cupColor As ucrColorPicker
    Friend WithEvents cupSubjectColor As ucrColorPicker
    Friend WithEvents copAutoTextColor As ucrColorPicker
    Friend WithEvents copAutoSubjectColor As ucrColorPicker
    Friend WithEvents copAutoBackColor As ucrColorPicker
    ''' <summary>
    ''' DataGridView cell values are typed as Object. A new or empty row can hold Nothing or DBNull,
    ''' so each value must be checked before it is converted to a colour or string.
    ''' </summary>
    Friend WithEvents dgvColor As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Options are grouped here only for layout. A GroupBox changes no control values, but
    ''' disabling it disables every child inside it.
    ''' </summary>
    Friend WithEvents grbSync As System.Windows.Forms.GroupBox
    Friend WithEvents labNumberEx2 As System.Windows.Forms.Label
    Friend WithEvents labSyncTime As System.Windows.Forms.Label
    Friend WithEvents cobSyncTime As System.Windows.Forms.ComboBox
    Friend WithEvents chkSyncScreenShow As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyncQuestion As System.Windows.Forms.CheckBox
    Friend WithEvents chkProgramRunSync As System.Windows.Forms.CheckBox
    Friend WithEvents grpLogin As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindUser As System.Windows.Forms.Button
    Friend WithEvents btnSignup As System.Windows.Forms.Button
    Friend WithEvents chkAutoLogin As System.Windows.Forms.CheckBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    ''' <summary>
    ''' Masking with PasswordChar changes only what is drawn. The Text property still returns the
    ''' characters exactly as typed.
    ''' </summary>
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents labPassword As System.Windows.Forms.Label
    Friend WithEvents labID As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Both fields are plain Private members, not WithEvents. sRtf starts as Nothing and
    ''' AutoColorIDX as 0 until something assigns them.
    ''' </summary>
    Private sRtf As String
    Private AutoColorIDX As Integer

End Class
