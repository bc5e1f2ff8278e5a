''' <summary>
''' Converts between solar and lunisolar dates, each held as yyyy-MM-dd text in its own box. Enter
''' in the solar box converts to lunisolar and fills the year-name label; Enter in the lunisolar
''' box, read together with the leap-month check box, converts back. Picking a calendar date fills
''' the solar box and simulates Enter. Loading the form does the same with today's date, so both of
''' these paths end in txtSolar_KeyDown.
''' </summary>
Public Class frmLunisolarDate

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not ProgramShutDown Then
            ' The closing animation runs for 500 milliseconds and is skipped while ProgramShutDown
            ' is set.
            AnimateWindow(Me.Handle.ToInt32, 500, &H90000)
        End If
    End Sub

    Private Sub mocDate_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mocDate.DateChanged
        txtSolar.Text = StringDate(mocDate.SelectionStart)
        ' SendKeys sends to the focused control, so txtSolar must take focus first for the
        ' simulated Enter to reach txtSolar_KeyDown.
        txtSolar.Focus()
        SendKeys.Send("{Enter}")
    End Sub

    Private Sub txtLunisolar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLunisolar.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                ' Mid reads characters 1 to 4, 6 to 7 and 9 to 10 of the yyyy-MM-dd text, and Val
                ' turns anything non-numeric into 0.
                Dim objLD As New LunisolarDate(Val(Mid(txtLunisolar.Text, 1, 4)), Val(Mid(txtLunisolar.Text, 6, 2)), Val(Mid(txtLunisolar.Text, 9, 2)), chkLeapMonth.Checked) ' lunar 02-30 is no solar date for CDate
                ' Any failure in parsing or conversion is swallowed, which leaves the solar box as
                ' it was.
                txtSolar.Text = StringDate(CDate(objLD.SolarDate.ToLongDateString))
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtSolar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSolar.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                Dim objLD As LunisolarDate = LunisolarDate.ConvertFromSolarDate(CDate(txtSolar.Text))
                txtLunisolar.Text = objLD.Year & "-" & Format(objLD.Month, "00") & "-" & Format(objLD.Day, "00")
                chkLeapMonth.Checked = objLD.LeapMonth
                ' The label joins the sexagenary year name and the zodiac animal with the Korean
                ' words for year and zodiac sign.
                labLunisolar.Text = objLD.SexagenaryCycle & "년 " & objLD.Terrestrial & "띠"
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Month and day are padded to two digits so the text matches the fixed positions read in
    ''' txtLunisolar_KeyDown: month 3 and day 5 become 03 and 05.
    ''' </summary>
    Private Function StringDate(ByVal sDate As Date) As String
        Dim chrYear As String = sDate.Year
        Dim chrMonth As String = sDate.Month
        Dim chrDay As String = sDate.Day

        Try
            If chrMonth.Length = 1 Then chrMonth = "0" & chrMonth
            If chrDay.Length = 1 Then chrDay = "0" & chrDay
        Catch ex As Exception

        End Try

        Return chrYear & "-" & chrMonth & "-" & chrDay

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmLunisolarDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The handler is called directly with a made-up Enter key event, so the lunisolar box is
        ' filled on opening without a key press.
        Dim E1 As New KeyEventArgs(Keys.Enter)
        txtSolar.Text = StringDate(Now)
        txtSolar_KeyDown(sender, E1)

    End Sub
End Class
