' Shows one note window bound to a single NoteList entry chosen by nIDX, and hands its custom
' behaviour to a late-bound add-on object held in tAddOnForm. The Load handler registers the form
' in that entry and starts the add-on. From then on, mouse handlers move the window by its title
' label, snapping to screen working-area edges and to other open notes, or resize it from its
' borders. Menu and picture clicks either change flags such as top-most, bottom-most and lock, or
' forward to the add-on. Each change reaches disk through AddOnSave, which writes the entry as XML
' once nFormLoad is set. The Move handler refreshes the screen bounds sx1..sy2, which the snapping
' and expand logic later read.
Imports System.Windows.Forms

''' <summary>
''' State 1 is the expanded note and State 2 is the collapsed title bar; NoteSizeSet also treats 3
''' as collapsed, and 0 marks a closed note.
''' </summary>
Public Class frmAddOn
    ''' <summary>
    ''' Index of this window's NoteList entry; every handler reads and writes NoteList(nIDX), so it
    ''' has to be set before the form loads.
    ''' </summary>
    Public nIDX As Long
    ''' <summary>
    ''' Declared as Object, so calls such as Start, setPICL1 or setMenu0 are resolved at run time;
    ''' the handlers wrap them in Try so a failing or absent member is swallowed.
    ''' </summary>
    Public tAddOnForm As Object
    Public ScheduleEffectType As Integer
    Public SearchText As String

    Private ViewModeChange As Boolean = True

    ''' <summary>
    ''' True from a press on the title label until release or leave; only then do label mouse moves
    ''' drag the window.
    ''' </summary>
    Private FormMoveFlag As Boolean = False
    ''' <summary>
    ''' Edge or corner being dragged: "None", "Left", "Right", "Top", "Bottom", "TopLeft",
    ''' "TopRight", "BottomLeft" or "BottomRight"; the handlers compare these literal strings, so
    ''' the spelling must match everywhere.
    ''' </summary>
    Private FormReSizeType As String = "None"

    ''' <summary>
    ''' Press point in client coordinates of the control that got the mouse down; drag and resize
    ''' steps measure their deltas from it.
    ''' </summary>
    Private MoveMouseX As Integer
    Private MoveMouseY As Integer

    ''' <summary>
    ''' Set only while the resize menu runs NoteSizeSet, so the menu works even when the subject bar
    ''' is hidden.
    ''' </summary>
    Private MenuClickReSize As Boolean = False

    Private TextSelectionPosition As Integer = 0

    Private KeyBuffer As String

    Private NoteOpenCount As Integer = 0

    ''' <summary>
    ''' Working-area bounds of the screen found by the Move handler; FormMoveSet snaps to them and
    ''' NoteSizeSet keeps an expanding note inside sx2 and sy2.
    ''' </summary>
    Private sx1 As Integer
    Private sy1 As Integer
    Private sx2 As Integer
    Private sy2 As Integer

    ''' <summary>
    ''' Stays False until Load finishes, and AddOnSave does nothing while it is False, so events
    ''' raised during loading write no file.
    ''' </summary>
    Private nFormLoad As Boolean = False

    Private Sub frmAddOn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NoteList(nIDX).Subject = Me.Text
        NoteList(nIDX).Point.Top = Me.Top
        NoteList(nIDX).Point.Left = Me.Left
        NoteList(nIDX).Point.Width = Me.Width
        NoteList(nIDX)._Form = Me
        NoteList(nIDX)._AddOnForm = Me

        ' Only an empty creator is filled in, so an entry loaded with a creator keeps it.
        If NoteList(nIDX).CreateUser = "" Then NoteList(nIDX).CreateUser = DalnenixConfig.UserName

        ' Lets pending window messages run before control passes to the add-on's Start.
        Application.DoEvents()

        tAddOnForm.Start()

        ' Set after Start, so any AddOnSave reached from inside Start returns without writing.
        nFormLoad = True

    End Sub

    ''' <summary>
    ''' Keeps the bounds of the first screen whose working area holds the form's top-left corner; if
    ''' no screen holds it, the last screen's bounds stay in the fields.
    ''' </summary>
    Private Sub frmNote_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move

        Dim WAs() As Screen = Screen.AllScreens
        Dim i As Integer
        For i = 0 To WAs.GetUpperBound(0)
            sx1 = WAs(i).WorkingArea.X
            sy1 = WAs(i).WorkingArea.Y
            sx2 = sx1 + WAs(i).WorkingArea.Width
            sy2 = sy1 + WAs(i).WorkingArea.Height

            ' A positive origin is moved in one pixel after sx2 and sy2 are computed; for example
            ' a working area at X=1920 with width 1920 gives sx1=1921 and sx2=3840.
            If sx1 > 0 Then sx1 = sx1 + 1
            If sy1 > 0 Then sy1 = sy1 + 1

            ' Both ends are inclusive, so a corner lying exactly on a shared edge matches the
            ' screen listed first.
            If Me.Top >= sy1 And Me.Top <= sy2 And _
                Me.Left >= sx1 And Me.Left <= sx2 Then
                Exit For
            End If
        Next

    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If Not ProgramShutDown Then
            ' Plays a 500 ms window animation on close; it is skipped during program shutdown.
            AnimateWindow(Me.Handle.ToInt32, 500, 589824)
        End If

    End Sub

    ''' <summary>
    ''' Draws a one-pixel bevel from the note colour, dark on the right and bottom and light on the
    ''' top and left; nothing is drawn for a transparent background.
    ''' </summary>
    Private Sub frmAddOn_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If NoteList(nIDX).BackTransparency Then Exit Sub

        Dim sc As Color = NoteList(nIDX).Color
        Dim ec As Color = NoteList(nIDX).Color
        Dim R As Integer
        Dim G As Integer
        Dim B As Integer

        ' Each channel moves by 80 and is clamped to 0..255; for example colour (200,100,50) gives
        ' dark (120,20,0) and light (255,180,130).
        R = sc.R - 80
        G = sc.G - 80
        B = sc.B - 80
        If R < 0 Then R = 0
        If G < 0 Then G = 0
        If B < 0 Then B = 0
        sc = Color.FromArgb(255, R, G, B)

        R = ec.R + 80
        G = ec.G + 80
        B = ec.B + 80
        If R > 255 Then R = 255
        If G > 255 Then G = 255
        If B > 255 Then B = 255
        ec = Color.FromArgb(255, R, G, B)

        Dim EndPen As New Pen(ec)
        Dim StrPen As New Pen(sc)

        EndPen.Width = 1
        StrPen.Width = 1

        ' Pixels run from 0 to Width-1, so the far edges sit at Width-1 and Height-1; the light
        ' lines are drawn last and win the two shared corner pixels.
        e.Graphics.DrawLine(StrPen, Width - StrPen.Width, Height - StrPen.Width, Width - StrPen.Width, 0)
        e.Graphics.DrawLine(StrPen, Width - StrPen.Width, Height - StrPen.Width, 0, Height - StrPen.Width)

        e.Graphics.DrawLine(EndPen, 0, 0, Width - EndPen.Width, 0)
        e.Graphics.DrawLine(EndPen, 0, 0, 0, Height - EndPen.Width)

        ' New pens are created on every paint, so they are disposed here.
        EndPen.Dispose()
        StrPen.Dispose()
    End Sub

    Private Sub labSubject_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSubject.DoubleClick

        ' Toggles between collapsed and expanded; NoteSizeSet ignores the call while the subject
        ' bar is hidden.
        NoteSizeSet()

    End Sub

    Private Sub labSubject_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles labSubject.DragEnter

        ' Bitmap and file-drop data are offered the Move effect; anything else is refused.
        If e.Data.GetDataPresent(DataFormats.Bitmap) Or e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub txtSubject_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubject.KeyDown
        ' Enter commits through the LostFocus handler and then saves; Escape first restores the
        ' stored subject, so the commit writes back the old title.
        If e.KeyCode = Keys.Enter Then
            txtSubject_LostFocus(sender, e)
            AddOnSave(nIDX)
        ElseIf e.KeyCode = Keys.Escape Then
            txtSubject.Text = NoteList(nIDX).Subject
            txtSubject_LostFocus(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Ends title editing by storing the text in the entry, showing the label again and saving.
    ''' </summary>
    Private Sub txtSubject_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.LostFocus

        NoteList(nIDX).Subject = txtSubject.Text
        labSubject.Text = NoteList(nIDX).Subject

        ' Mirrors the title into the settings dialog only if that form already exists, so no
        ' dialog instance is created here.
        If frmNoteSet.Created Then
            frmNoteSet.txtSubject.Text = labSubject.Text
        End If

        txtSubject.Visible = False
        labSubject.Visible = True


        AddOnSave(nIDX)

    End Sub

    ''' <summary>
    ''' This handler and the five below forward each corner picture click to the add-on; any
    ''' exception is discarded.
    ''' </summary>
    Private Sub picL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picL1.Click

        Try
            tAddOnForm.setPICL1()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub picL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picL2.Click

        Try
            tAddOnForm.setPICL2()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub picL3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picL3.Click

        Try
            tAddOnForm.setPICL3()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub picR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picR1.Click

        Try
            tAddOnForm.setPICR1()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub picR2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picR2.Click

        Try
            tAddOnForm.setPICR2()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub picR3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picR3.Click

        Try
            tAddOnForm.setPICR3()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Top-most and bottom-most exclude each other: switching top-most on clears bottom-most first.
    ''' picTop shows the current mode, and both flags are copied to the entry before saving.
    ''' </summary>
    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopmost.Click

        If mnuTopmost.Checked = False Then
            If mnuBottomMost.Checked = True Then
                mnuBottomMost.Checked = False
                Me.BottomMost = False
            End If

            mnuTopmost.Checked = True
            picTop.Image = My.Resources.sTopMost
            Me.TopMost = True
        Else
            mnuTopmost.Checked = False
            picTop.Image = My.Resources.sUnMost
            Me.TopMost = False
        End If

        NoteList(nIDX).TopMost = mnuTopmost.Checked
        NoteList(nIDX).BottomMost = mnuBottomMost.Checked

        AddOnSave(nIDX)

    End Sub


    ''' <summary>
    ''' Mirror of the top-most toggle: switching bottom-most on clears top-most first.
    ''' </summary>
    Private Sub mnuBottomMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBottomMost.Click

        If mnuBottomMost.Checked = False Then
            If mnuTopmost.Checked = True Then
                mnuTopmost.Checked = False
                Me.TopMost = False
            End If

            mnuBottomMost.Checked = True
            picTop.Image = My.Resources.sBottomMost
            Me.BottomMost = True
        Else
            mnuBottomMost.Checked = False
            picTop.Image = My.Resources.sUnMost
            Me.BottomMost = False
        End If

        NoteList(nIDX).TopMost = mnuTopmost.Checked
        NoteList(nIDX).BottomMost = mnuBottomMost.Checked

        AddOnSave(nIDX)

    End Sub

    ''' <summary>
    ''' Locked notes ignore drag presses on the title and resize presses on the border.
    ''' </summary>
    Private Sub mnuLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteLock.Click

        If mnuNoteLock.Checked = False Then
            mnuNoteLock.Checked = True
            picLock.Image = My.Resources.sLockIn
        Else
            mnuNoteLock.Checked = False
            picLock.Image = My.Resources.sLockOut
        End If

        NoteList(nIDX).NoteLock = mnuNoteLock.Checked

        If DalnenixConfig.SoundEffect Then
            ' Plays the MCI alias from position 0, so repeated clicks restart the sound instead of
            ' being ignored while it is still playing.
            mciSendString("play SoundEffect_CLICK from 0", Nothing, 0, 0)
        End If

        AddOnSave(nIDX)

    End Sub

    Private Sub mnuConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfig.Click

        ' The dialog reads its entry through nIDX and copies the note's top-most state so it is
        ' not hidden behind the note.
        frmAddOnSet.nIDX = nIDX
        frmAddOnSet.TopMost = Me.TopMost

        Try
            frmAddOnSet.ShowDialog()
        Catch ex As Exception
            ' ShowDialog throws if the form is already visible, for example; the dialog is then
            ' shown modeless.
            frmAddOnSet.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Cycles the stacking mode. Left click: none goes to top-most, top-most goes to bottom-most
    ''' when BottomMostShow is on and to none otherwise, and bottom-most goes to none. Right click:
    ''' none goes to bottom-most, top-most goes to none when BottomMostShow is on and to bottom-most
    ''' otherwise, and bottom-most goes to top-most.
    ''' </summary>
    Private Sub picTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTop.MouseUp

        If DalnenixConfig.SoundEffect Then
            mciSendString("play SoundEffect_CLICK from 0", Nothing, 0, 0)
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If mnuTopmost.Checked = False And mnuBottomMost.Checked = False Then
                mnuTopMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = True And mnuBottomMost.Checked = False And DalnenixConfig.BottomMostShow Then
                mnuBottomMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = True And mnuBottomMost.Checked = False And Not DalnenixConfig.BottomMostShow Then
                mnuTopMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = False And mnuBottomMost.Checked = True Then
                mnuBottomMost_Click(sender, e)
            End If
        Else
            If mnuTopmost.Checked = False And mnuBottomMost.Checked = False Then
                mnuBottomMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = True And mnuBottomMost.Checked = False And DalnenixConfig.BottomMostShow Then
                mnuTopMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = True And mnuBottomMost.Checked = False And Not DalnenixConfig.BottomMostShow Then
                mnuBottomMost_Click(sender, e)
            ElseIf mnuTopmost.Checked = False And mnuBottomMost.Checked = True Then
                mnuTopMost_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub mnuNoteReSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteReSize.Click

        ' The flag is raised only around this call, so the menu bypasses the subject-bar check in
        ' NoteSizeSet while a double-click does not.
        MenuClickReSize = True
        NoteSizeSet()
        MenuClickReSize = False

    End Sub

    ''' <summary>
    ''' Same lock toggle as the menu item, driven from the lock picture.
    ''' </summary>
    Private Sub picLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLock.Click

        If mnuNoteLock.Checked = False Then
            mnuNoteLock.Checked = True
            picLock.Image = My.Resources.sLockIn
        Else
            mnuNoteLock.Checked = False
            picLock.Image = My.Resources.sLockOut
        End If

        NoteList(nIDX).NoteLock = mnuNoteLock.Checked
        If DalnenixConfig.SoundEffect Then
            mciSendString("play SoundEffect_CLICK from 0", Nothing, 0, 0)
        End If

    End Sub

    ''' <summary>
    ''' Shared by the menu item and the close picture. State 0 marks the entry closed, so
    ''' FormMoveSet stops snapping other notes to it, and the save runs before Close so the file
    ''' records the closed state.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click, picClose.Click
        If DalnenixConfig.SoundEffect Then
            mciSendString("play SoundEffect_CLOSE from 0", Nothing, 0, 0)
        End If

        NoteList(nIDX).State = 0
        AddOnSave(nIDX)

        Me.Close()
    End Sub

    Private Sub mnuNoteDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteDelete.Click

        ' Asks for Yes/No confirmation with the note title; No leaves everything unchanged.
        If MsgBox("[ " & Me.Text & " ] " & vbCrLf _
                   & vbCrLf & "정말삭제할까요?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "삭제확인") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' A failed delete shows an error, and the delete sound then plays in either case.
        If Not NoteDelete(nIDX) Then
            MsgBox("정상적으로 삭제하지 못했습니다.", MsgBoxStyle.Critical)
        End If

        If DalnenixConfig.SoundEffect Then
            mciSendString("play SoundEffect_DELETE from 0", Nothing, 0, 0)
        End If

    End Sub

    ''' <summary>
    ''' The ten add-on menu items forward to setMenu0 through setMenu9; exceptions are discarded.
    ''' </summary>
    Private Sub mnuAddOn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn0.Click
        Try
            tAddOnForm.setMenu0()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn1.Click
        Try
            tAddOnForm.setMenu1()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn2.Click
        Try
            tAddOnForm.setMenu2()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn3.Click
        Try
            tAddOnForm.setMenu3()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn4.Click
        Try
            tAddOnForm.setMenu4()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn5.Click
        Try
            tAddOnForm.setMenu5()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn6.Click
        Try
            tAddOnForm.setMenu6()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn7.Click
        Try
            tAddOnForm.setMenu7()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn8.Click
        Try
            tAddOnForm.setMenu8()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuAddOn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOn9.Click
        Try
            tAddOnForm.setMenu9()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The four context-menu lifecycle events are forwarded to the add-on; exceptions are
    ''' discarded.
    ''' </summary>
    Private Sub cmuTop_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmuTop.Closed
        Try
            tAddOnForm.setMenuClosed()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmuTop_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles cmuTop.Closing
        Try
            tAddOnForm.setMenuClosing()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmuTop_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTop.Opened
        Try
            tAddOnForm.setMenuOpened()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmuTop_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuTop.Opening
        Try
            tAddOnForm.setMenuOpening()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub labSubject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseDown

        ' Ctrl with a left press switches to title editing, with the text box filling the label
        ' area in the label's font.
        If e.Button = Windows.Forms.MouseButtons.Left And wKeyboardHook.CtrlKeyDown Then
            txtSubject.Text = NoteList(nIDX).Subject
            labSubject.Visible = False
            txtSubject.Dock = DockStyle.Fill
            txtSubject.Font = labSubject.Font
            txtSubject.Visible = True

            txtSubject.Focus()
        End If

        ' Unless the note is locked, the press also arms a drag, including a Ctrl press that
        ' opened the editor.
        If NoteList(nIDX).NoteLock Then Exit Sub

        MoveMouseX = e.X
        MoveMouseY = e.Y

        FormMoveFlag = True

    End Sub

    Public Sub labSubject_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseMove
        If FormMoveFlag And Not NoteList(nIDX).NoteLock Then
            FormMoveSet(e)
        End If
    End Sub

    Public Sub labSubject_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labSubject.MouseUp
        ' The last step is applied on release and the file is written once, not on every move.
        If FormMoveFlag And Not NoteList(nIDX).NoteLock Then
            FormMoveSet(e)

            FormMoveFlag = False

            AddOnSave(nIDX)
        End If
    End Sub

    Public Sub labSubject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSubject.MouseLeave
        ' Leaving the label ends the drag.
        If FormMoveFlag Then FormMoveFlag = False
    End Sub

    ''' <summary>
    ''' The proposed position is the current one plus the pointer's offset from the press anchor;
    ''' the anchor stays fixed because the label moves with the form. For example, anchor X 5 and
    ''' pointer X 12 move the form 7 px right. Screen-edge snapping comes first, and snapping to
    ''' other notes then overrides it.
    ''' </summary>
    Private Sub FormMoveSet(ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim Top As Integer
        Dim Left As Integer
        Dim LoopI As Integer

        Dim SubX As Boolean
        Dim SubY As Boolean

        LoopI = DalnenixConfig.NoteDockingPoint

        ' A proposed left edge within NoteDockingPoint of sx1 snaps to it; otherwise a right edge
        ' near sx2 snaps flush. For example, margin 10, width 200 and sx2 1920: a proposed left of
        ' 1715 puts the right edge at 1915, so Left becomes 1720.
        If Me.Left + e.X - MoveMouseX <= sx1 + LoopI And Me.Left + e.X - MoveMouseX >= sx1 - LoopI Then
            Left = sx1
        ElseIf Me.Left + Me.Width + e.X - MoveMouseX >= sx2 - LoopI And Me.Left + Me.Width + e.X - MoveMouseX <= sx2 + LoopI Then
            Left = sx2 - Me.Width
        Else
            Left = Me.Left + e.X - MoveMouseX
        End If

        If Me.Top + e.Y - MoveMouseY <= sy1 + LoopI And Me.Top + e.Y - MoveMouseY >= sy1 - LoopI Then
            Top = sy1
        ElseIf Me.Top + Me.Height + e.Y - MoveMouseY >= sy2 - LoopI And Me.Top + Me.Height + e.Y - MoveMouseY <= sy2 + LoopI Then
            Top = sy2 - Me.Height
        Else
            Top = Me.Top + e.Y - MoveMouseY
        End If

        ' Each open note other than this one is checked. The first match on each axis wins, and
        ' SubX or SubY then blocks later notes from changing that axis.
        For LoopI = 0 To NoteList.Length - 1
            If NoteList(LoopI).State > 0 And LoopI <> nIDX Then
                If Not SubX Then
                    ' Horizontal cases, in order: our left edge meets their right edge, our right
                    ' edge meets their left edge, left edges align, right edges align. Each also
                    ' needs vertical overlap within the margin, measured from our current Top.
                    If Me.Left + e.X - MoveMouseX <= NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + e.X - MoveMouseX >= NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width - DalnenixConfig.NoteDockingPoint And _
                       Me.Top < NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + Me.Height > NoteList(LoopI)._Form.Top - DalnenixConfig.NoteDockingPoint Then
                        Left = NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width
                        SubX = True
                    ElseIf NoteList(LoopI)._Form.Left - e.X + MoveMouseX <= Me.Left + Me.Width + DalnenixConfig.NoteDockingPoint And NoteList(LoopI)._Form.Left - e.X + MoveMouseX >= Me.Left + Me.Width - DalnenixConfig.NoteDockingPoint And _
                           Me.Top < NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + Me.Height > NoteList(LoopI)._Form.Top - DalnenixConfig.NoteDockingPoint Then
                        Left = NoteList(LoopI)._Form.Left - Me.Width
                        SubX = True
                    ElseIf Me.Left + e.X - MoveMouseX <= NoteList(LoopI)._Form.Left + DalnenixConfig.NoteDockingPoint And Me.Left + e.X - MoveMouseX >= NoteList(LoopI)._Form.Left - DalnenixConfig.NoteDockingPoint And _
                           Me.Top < NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + Me.Height > NoteList(LoopI)._Form.Top - DalnenixConfig.NoteDockingPoint Then
                        Left = NoteList(LoopI)._Form.Left
                        SubX = True
                    ElseIf Me.Left + Me.Width + e.X - MoveMouseX <= NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + Me.Width + e.X - MoveMouseX >= NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width - DalnenixConfig.NoteDockingPoint And _
                           Me.Top < NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + Me.Height > NoteList(LoopI)._Form.Top - DalnenixConfig.NoteDockingPoint Then
                        Left = NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width - Me.Width
                        SubX = True
                    End If
                End If
                If Not SubY Then
                    ' Vertical cases follow the same order: our top meets their bottom, our bottom
                    ' meets their top, tops align, bottoms align. Each needs horizontal overlap
                    ' measured from our current Left.
                    If Me.Top + e.Y - MoveMouseY <= NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + e.Y - MoveMouseY >= NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height - DalnenixConfig.NoteDockingPoint And _
                       Me.Left < NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + Me.Width > NoteList(LoopI)._Form.Left - DalnenixConfig.NoteDockingPoint Then
                        Top = NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height
                        SubY = True
                    ElseIf NoteList(LoopI)._Form.Top - e.Y + MoveMouseY <= Me.Top + Me.Height + DalnenixConfig.NoteDockingPoint And NoteList(LoopI)._Form.Top - e.Y + MoveMouseY >= Me.Top + Me.Height - DalnenixConfig.NoteDockingPoint And _
                           Me.Left < NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + Me.Width > NoteList(LoopI)._Form.Left - DalnenixConfig.NoteDockingPoint Then
                        Top = NoteList(LoopI)._Form.Top - Me.Height
                        SubY = True
                    ElseIf Me.Top + e.Y - MoveMouseY <= NoteList(LoopI)._Form.Top + DalnenixConfig.NoteDockingPoint And Me.Top + e.Y - MoveMouseY >= NoteList(LoopI)._Form.Top - DalnenixConfig.NoteDockingPoint And _
                           Me.Left < NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + Me.Width > NoteList(LoopI)._Form.Left - DalnenixConfig.NoteDockingPoint Then
                        Top = NoteList(LoopI)._Form.Top
                        SubY = True
                    ElseIf Me.Top + Me.Height + e.Y - MoveMouseY <= NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height + DalnenixConfig.NoteDockingPoint And Me.Top + Me.Height + e.Y - MoveMouseY >= NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height - DalnenixConfig.NoteDockingPoint And _
                           Me.Left < NoteList(LoopI)._Form.Left + NoteList(LoopI)._Form.Width + DalnenixConfig.NoteDockingPoint And Me.Left + Me.Width > NoteList(LoopI)._Form.Left - DalnenixConfig.NoteDockingPoint Then
                        Top = NoteList(LoopI)._Form.Top + NoteList(LoopI)._Form.Height - Me.Height
                        SubY = True
                    End If
                End If
            End If
        Next

        Me.Top = Top
        Me.Left = Left
        NoteList(nIDX).Point.Top = Me.Top
        NoteList(nIDX).Point.Left = Me.Left
        ' Any manual move clears the remembered pre-expand position, so collapsing will not jump
        ' back to where the note was before.
        NoteList(nIDX).TopMovePoint = -1
        NoteList(nIDX).LeftMovePoint = -1

    End Sub

    Private Sub frmNote_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ' Ignored while a resize is already armed or the note is locked.
        If FormReSizeType <> "None" Or NoteList(nIDX).NoteLock Then Exit Sub

        MoveMouseX = e.X
        MoveMouseY = e.Y

        ' Edge bands are 10 px deep. Later checks overwrite earlier ones, so the corners, tested
        ' last, win over plain edges.
        If e.X >= 0 And e.X < 10 Then
            FormReSizeType = "Left"
            Me.Cursor = Cursors.SizeWE
        End If

        If e.X >= Me.Width - 10 And e.X <= Me.Width Then
            FormReSizeType = "Right"
            Me.Cursor = Cursors.SizeWE
        End If

        ' Top, bottom and corner handles exist only when expanded; a collapsed bar resizes only
        ' left and right.
        If NoteList(nIDX).State = 1 Then
            If e.Y >= 0 And e.Y < 10 Then
                FormReSizeType = "Top"
                Me.Cursor = Cursors.SizeNS
            End If

            If e.Y >= Me.Height - 10 And e.Y <= Me.Height Then
                FormReSizeType = "Bottom"
                Me.Cursor = Cursors.SizeNS
            End If
        End If

        If NoteList(nIDX).State = 1 Then
            ' Corners arm within the same 10-pixel vertical band over which MouseMove shows the
            ' corner cursor.
            If e.Y >= 0 And e.Y < 10 And e.X >= 0 And e.X < 10 Then
                FormReSizeType = "TopLeft"
                Me.Cursor = Cursors.SizeNWSE
            End If

            If e.Y >= 0 And e.Y < 10 And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                FormReSizeType = "TopRight"
                Me.Cursor = Cursors.SizeNESW
            End If

            If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= 0 And e.X < 10 Then
                FormReSizeType = "BottomLeft"
                Me.Cursor = Cursors.SizeNESW
            End If

            If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                FormReSizeType = "BottomRight"
                Me.Cursor = Cursors.SizeNWSE
            End If
        End If

    End Sub

    Private Sub frmNote_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        ' On release the last step is applied, resizing is disarmed and the geometry is stored.
        ' Width is kept only when AutoSubjectWidth is off, and height only for an expanded note.
        If FormReSizeType <> "None" And e.Button = Windows.Forms.MouseButtons.Left Then
            FromReSizeSet(e)

            FormReSizeType = "None"

            NoteList(nIDX).Point.Top = Me.Top
            NoteList(nIDX).Point.Left = Me.Left
            If Not DalnenixConfig.AutoSubjectWidth Then NoteList(nIDX).Point.Width = Me.Width

            If NoteList(nIDX).State = 1 Then
                NoteList(nIDX).Point.Height = Me.Height
            End If

            NoteList(nIDX).TopMovePoint = -1
            NoteList(nIDX).LeftMovePoint = -1

            AddOnSave(nIDX)
        End If


    End Sub

    Private Sub frmNote_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Without an armed resize this only sets the hover cursor, using the same bands as the
        ' press handler; with one armed, a left-button move applies a resize step.
        If FormReSizeType = "None" And Not NoteList(nIDX).NoteLock Then
            If e.X >= 0 And e.X < 10 Then
                Me.Cursor = Cursors.SizeWE
            End If

            If e.X >= Me.Width - 10 And e.X <= Me.Width Then
                Me.Cursor = Cursors.SizeWE
            End If

            If NoteList(nIDX).State = 1 Then
                If e.Y >= 0 And e.Y < 10 Then
                    Me.Cursor = Cursors.SizeNS
                End If

                If e.Y >= Me.Height - 10 And e.Y <= Me.Height Then
                    Me.Cursor = Cursors.SizeNS
                End If
            End If

            If NoteList(nIDX).State = 1 Then
                If e.Y >= 0 And e.Y < 10 And e.X >= 0 And e.X < 10 Then
                    Me.Cursor = Cursors.SizeNWSE
                End If

                If e.Y >= 0 And e.Y < 10 And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                    Me.Cursor = Cursors.SizeNESW
                End If

                If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= 0 And e.X < 10 Then
                    Me.Cursor = Cursors.SizeNESW
                End If

                If e.Y >= Me.Height - 10 And e.Y <= Me.Height And e.X >= Me.Width - 10 And e.X <= Me.Width Then
                    Me.Cursor = Cursors.SizeNWSE
                End If
            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                FromReSizeSet(e)
            End If
        End If

    End Sub

    ''' <summary>
    ''' MX and MY are the anchor minus the pointer. Dragging the top or left edge moves the origin
    ''' by that amount and grows the size by the same amount, so the opposite edge stays put; the
    ''' anchor is kept because the pointer stays at the same client offset. For example, anchor X 5
    ''' and pointer X -5 give Left-10 and Width+10.
    ''' </summary>
    Private Sub FromReSizeSet(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MX As Integer
        Dim MY As Integer

        MX = MoveMouseX - e.X
        MY = MoveMouseY - e.Y

        If (FormReSizeType = "Top" Or FormReSizeType = "TopLeft" Or FormReSizeType = "TopRight") And Me.Height + MY > 25 And NoteList(nIDX).State = "1" Then
            Me.Top = Me.Top - MY
            Me.Height = Me.Height + MY
        End If

        ' Bottom and right edges leave the origin in place, so the anchor follows the pointer. For
        ' example, anchor 195 and pointer 205 give MX -10, so the width goes from 200 to 210 and
        ' the anchor becomes 205.
        If (FormReSizeType = "Bottom" Or FormReSizeType = "BottomLeft" Or FormReSizeType = "BottomRight") And Me.Height - MY > 25 And NoteList(nIDX).State = "1" Then
            Me.Height = Me.Height - MY
            MoveMouseY = e.Y
        End If

        ' Each edge change is refused if it would leave the size at 25 px or less.
        If (FormReSizeType = "Left" Or FormReSizeType = "TopLeft" Or FormReSizeType = "BottomLeft") And Me.Width + MX > 25 Then
            Me.Left = Me.Left - MX
            Me.Width = Me.Width + MX
        End If

        If (FormReSizeType = "Right" Or FormReSizeType = "TopRight" Or FormReSizeType = "BottomRight") And Me.Width - MX > 25 Then
            Me.Width = Me.Width - MX
            MoveMouseX = e.X
        End If

        ' The entry follows every step, so the size is current even before the release handler
        ' saves.
        NoteList(nIDX).Point.Height = Me.Height
        NoteList(nIDX).Point.Width = Me.Width

    End Sub

    Private Sub frmNote_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        Me.Cursor = Cursors.Default
        ' Leaving the form restores the cursor and disarms any pending resize.
        FormReSizeType = "None"

    End Sub

    ''' <summary>
    ''' Works on the index passed in, which shadows the field; the callers in this form pass their
    ''' own field.
    ''' </summary>
    Public Sub AddOnSave(ByVal nIDX As Long)

        ' Skips the write while the program is not running or before Load has finished.
        If Not ProgramRun Or Not nFormLoad Then Exit Sub

        ' The label text is taken as the subject, so a title shown on screen is what gets saved.
        NoteList(nIDX).Subject = labSubject.Text
        NoteList(nIDX).UpdateDate = Now
        ' One file per note, named from the entry's IDX under ProgramDataPath, and each save
        ' replaces its contents with the XML of the entry.
        Dim FileName As String = DalnenixConfig.ProgramDataPath & "\" & NoteList(nIDX).IDX & ".dat"
        FileXMLSave(FileName, NoteToXML(nIDX))

        FlushMemory()

    End Sub

    Public Sub NoteSizeSet()

        ' Runs only for the resize menu or when the subject bar is shown; this early exit also
        ' skips the save.
        If Not MenuClickReSize And Not NoteList(nIDX).SubjectBarShow Then
            Exit Sub
        End If

        ' Expanded to collapsed: the browser is disabled and the window shrinks to a 19 px bar.
        ' Top is saved and then restored around the resize.
        If NoteList(nIDX).State = 1 Then
            Dim nTop As Integer = Me.Top
            webMain.Enabled = False
            Me.Padding = New Padding(3, 0, 3, 0)
            labSubject.Padding = New Padding(0, 3, 0, 0)
            Me.Height = 19
            If DalnenixConfig.AutoSubjectWidth Then
                labTitleSize.Text = labSubject.Text
                labTitleSize.Font = labSubject.Font
                labTitleSize.Size = labSubject.Size
                labTitleSize.Refresh()
                Application.DoEvents()
                ' Fits the width to the measured title plus one pixel per character. For example,
                ' width 300, label 294, measured 80 and 10 characters give 300-294+80+10 = 96.
                Me.Width = Me.Width - labSubject.Width + labTitleSize.Width + labSubject.Text.Length
            End If
            Me.Top = nTop
            panSubjectLine.Visible = False
            panSubject.Visible = True
            NoteList(nIDX).State = 2
            mnuNoteReSize.Checked = True

            ' If expanding had pushed the note up or left, it is put back at its earlier spot, and
            ' the cursor moves by the same amount so it stays over the bar.
            If NoteList(nIDX).TopMovePoint > -1 Then
                Cursor.Position = New Point(Cursor.Position.X, Cursor.Position.Y + ((NoteList(nIDX).TopMovePoint - Me.Top)))
                Me.Top = NoteList(nIDX).TopMovePoint
                NoteList(nIDX).Point.Top = NoteList(nIDX).TopMovePoint
            End If

            If NoteList(nIDX).LeftMovePoint > 0 Then
                Cursor.Position = New Point(Cursor.Position.X + (NoteList(nIDX).LeftMovePoint - Me.Left), Cursor.Position.Y)
                Me.Left = NoteList(nIDX).LeftMovePoint
                NoteList(nIDX).Point.Left = NoteList(nIDX).LeftMovePoint
            End If
        ElseIf NoteList(nIDX).State = 2 Or NoteList(nIDX).State = 3 Then

            If Me.Top + NoteList(nIDX).Point.Height > sy2 Then
                NoteList(nIDX).TopMovePoint = Me.Top
                Me.Top = sy2 - NoteList(nIDX).Point.Height
                NoteList(nIDX).Point.Top = Me.Top
                Cursor.Position = New Point(Cursor.Position.X, Cursor.Position.Y - ((NoteList(nIDX).TopMovePoint - Me.Top)))
            Else
                NoteList(nIDX).TopMovePoint = -1
            End If

            ' Same correction for the right edge against sx2, remembered in LeftMovePoint.
            If Me.Left + NoteList(nIDX).Point.Width > sx2 Then
                NoteList(nIDX).LeftMovePoint = Me.Left
                Me.Left = sx2 - NoteList(nIDX).Point.Width
                NoteList(nIDX).Point.Left = Me.Left
                Cursor.Position = New Point(Cursor.Position.X - ((NoteList(nIDX).LeftMovePoint - Me.Left)), Cursor.Position.Y)
            Else
                NoteList(nIDX).LeftMovePoint = -1
            End If

            ' Restores the saved size and normal padding, and shows the subject bar and its line
            ' according to SubjectBarShow.
            Me.Height = NoteList(nIDX).Point.Height
            Me.Width = NoteList(nIDX).Point.Width
            Me.Padding = New Padding(3)
            labSubject.Padding = New Padding(0)
            If NoteList(nIDX).SubjectBarShow Then
                panSubjectLine.Visible = True
            Else
                panSubjectLine.Visible = False
            End If
            panSubject.Visible = NoteList(nIDX).SubjectBarShow
            NoteList(nIDX).State = 1
            mnuNoteReSize.Checked = False

            Me.Visible = True
            If DalnenixConfig.NoteMemoToolTipShow Then
                ToolTip.RemoveAll()
            End If
            ' The browser is re-enabled only for notes that are not read-only.
            If Not NoteList(nIDX).NoteReadOnly Then webMain.Enabled = True
        End If

        ' Saves after either transition.
        AddOnSave(nIDX)
    End Sub

    Private Sub webMain_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webMain.DocumentCompleted

    End Sub
End Class
