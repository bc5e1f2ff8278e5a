' Declares the state and child controls for a note window that derives from FormEx, plus its
' constructor and disposal. The constructor builds the controls through InitializeComponent, and
' Dispose releases the designer's component container before handing off to the base form. The
' private fields begin with fixed defaults (True, False, "None", 0, the creation time), which
' other code reads and updates while the note runs.
#Region " Imports "

Option Explicit On

Imports System.Threading
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports com.dallera.win32

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNote
    Inherits FormEx

    ''' <summary>
    ''' Long is a 64-bit integer in Visual Basic .NET, so anything that stores or compares this
    ''' value must use a 64-bit type to avoid overflow.
    ''' </summary>
    Public nIDX As Long
    Public ScheduleEffectType As Integer                        ' 올리기 내리기
    Public SearchText As String                                 ' 찾을문자

    ''' <summary>
    ''' Starts as True, so the first check made against it sees True before any code has changed it.
    ''' </summary>
    Private ViewModeChange As Boolean = True                    ' Form 이전모드 Rec
    Private FormMoveFlag As Boolean = False                     ' Form이 이동모드 체크
    ''' <summary>
    ''' Holds a string rather than an enum, so every comparison against it must match the exact
    ''' text, starting from "None".
    ''' </summary>
    Private FormReSizeType As String = "None"                   ' 리 사이즈 체크
    ''' <summary>
    ''' Both coordinates start at 0 until some handler assigns them.
    ''' </summary>
    Private MoveMouseX As Integer                               ' 리사이징에 마우스 커서 이동위치 판별
    Private MoveMouseY As Integer

#Region " Class 변수 "

    Private MenuClickReSize As Boolean = False                  ' 메뉴 클릭에 의한 리사이징 판단
    Private TextSelectionPosition As Integer = 0                ' Text 선택 위치 저장
    Private KeyBuffer As String                                 ' Text 입력 버퍼
    Private NoteOpenCount As Integer = 0                        ' Note Open 갯수 확인용     확인용보관

    ''' <summary>
    ''' Starts as False for each new instance.
    ''' </summary>
    Private nFormLoad As Boolean = False                       ' From Load중 만 체크용 변수2009-01-07

    ''' <summary>
    ''' Field initializers run when New executes, before InitializeComponent, so this holds the
    ''' moment the instance was created, not when it was shown.
    ''' </summary>
    Private sTime As Date = Now
#End Region

    ''' <summary>
    ''' Handles clauses on WithEvents fields only take effect once the field is assigned, so any
    ''' code that uses the controls must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base Dispose still runs even if disposing the container
        ' throws.
        Try
            ' components can be Nothing, and when disposing is False the call comes from
            ' finalization, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Several menu entries are declared in pairs, such as mnuFindReplace and mnuFindReplace2 or
    ''' mnuNoteSizeIcon and mnuNoteSizeIcon2. A change made to one entry may need to be mirrored on
    ''' its counterpart.
    ''' </summary>
    Friend WithEvents mnuBulletStyleRightPeriod2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleRightBrackets2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulletStyleDoubleBrackets2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a ToolStripSeparator despite its name, as is mnuLineAligen, so it cannot carry
    ''' menu item features such as a check state.
    ''' </summary>
    Friend WithEvents mnuBulletDeleteLine2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBulletDelete2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextSortMenu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLeft2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCenter2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRight2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFindReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFindReplace2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLineAligen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNoteSizeIcon2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteSizeIcon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panText As PanelEx
    Friend WithEvents mnuImageInsert2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIndent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIndent2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents linText As LineNumbers
    Friend WithEvents labTitleSize As System.Windows.Forms.Label
    Friend WithEvents mnuNotePrint2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotePrintReview2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNotePrintPageSet2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panTools As System.Windows.Forms.Panel
    Friend WithEvents labDate As System.Windows.Forms.Label
    ''' <summary>
    ''' Five separate picture boxes are declared one by one rather than as an array, so code that
    ''' handles one of them must name each box individually.
    ''' </summary>
    Friend WithEvents picFile1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile3 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile4 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The field has the same name as its type, so inside this class an unqualified PrintDocument
    ''' refers to the field. That is why the type here is written with its full namespace.
    ''' </summary>
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents panSubjectLine As System.Windows.Forms.Panel
    Friend WithEvents panSubjectBar As System.Windows.Forms.Panel
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents picTop As System.Windows.Forms.PictureBox
    Friend WithEvents picNoteICon As System.Windows.Forms.PictureBox
    Friend WithEvents picEdit As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedule As System.Windows.Forms.PictureBox
    Friend WithEvents picPassLock As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents mnuSchedule2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSchedule As System.Windows.Forms.ToolStripMenuItem

End Class
