Public Class dlgSystemOff
    Public aIDX As Integer
    Private Sub dlgSystemOff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles MyBase.Load
        If OSSet = True Then
            Me.Opacity = 0.9
        Else
            Me.Opacity = 1
        End If

        '◇종료알림 레이블 수정
        Select Case ScheduleList(aIDX).Command
            Case 2
                labMsg.Text = "시스템 로그오프"
            Case 3
                labMsg.Text = "시스템 종료"
        End Select

        ' The countdown takes the alarm's wait time (seconds) where one is set.
        If ScheduleList(aIDX).PopupWaitTime > 0 Then
            prbTime.Maximum = ScheduleList(aIDX).PopupWaitTime
            prbTime.Value = ScheduleList(aIDX).PopupWaitTime
        End If
        timScheduleWait.Start()

    End Sub

    ''' <summary>
    ''' The timer ticks every 1000 ms and takes 1 off a bar that starts at the wait time (30 when
    ''' none is set), so the command runs that many seconds after the timer starts.
    ''' </summary>
    Private Sub timScheduleWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles timScheduleWait.Tick
        '◇종료알림 프로그래스바 진행
        prbTime.Value = prbTime.Value - 1
        '◇프로그래스바가 거의 다되면 종료
        If prbTime.Value < 1 Then
            timScheduleWait.Stop()
            Select Case ScheduleList(aIDX).Command
                Case 2
                    ' The -t 1 argument gives a one-second delay; -l logs off and -s shuts down.
                    Process.Start("ShutDown", "-l -t 1")
                Case 3
                    Process.Start("ShutDown", "-s -t 1")
            End Select
        End If
    End Sub

    Private Sub picRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRun.Click
        ' The next tick drops the bar to 0, which runs the command within about a second.
        prbTime.Value = 1
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.Close()
    End Sub
End Class
