' Builds a plain-text diagnostic report when the application hits an unhandled exception, then
' hands it to FeedBack.exe with the user name and exception text. The report has three parts:
' machine, screen and memory details; the host's IP addresses; and the application version.
Namespace My
    Partial Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Any error while collecting data or launching the program is swallowed, and the
            ' process is then ended whether or not the report was sent.
            Try
                Dim message As String = ""
                message &= "ComputerName: " & URLEncoding(My.Computer.Name) & vbNewLine
                message &= "OSFullName: " & URLEncoding(My.Computer.Info.OSFullName) & vbNewLine
                message &= "OSPlatform: " & My.Computer.Info.OSPlatform & vbNewLine
                message &= "OSVersion: " & My.Computer.Info.OSVersion & vbNewLine
                message &= vbNewLine
                ' GetUpperBound(0) is the last index, so a machine with two monitors yields
                ' Screen[0] and Screen[1].
                For i As Integer = 0 To Screen.AllScreens.GetUpperBound(0)
                    message &= "Screen[" & i & "]: " & Screen.AllScreens(i).Bounds.Width & "x" & Screen.AllScreens(i).Bounds.Height & vbNewLine
                Next
                message &= vbNewLine
                ' Each memory line shows SizeCapacity's rendering followed by the raw byte count
                ' in brackets.
                message &= "TotalPhysicalMemory: " & SizeCapacity(My.Computer.Info.TotalPhysicalMemory) & "  [ " & My.Computer.Info.TotalPhysicalMemory & " Byte ]" & vbNewLine
                message &= "AvailablePhysicalMemory: " & SizeCapacity(My.Computer.Info.AvailablePhysicalMemory) & "  [ " & My.Computer.Info.AvailablePhysicalMemory & " Byte ]" & vbNewLine
                message &= "TotalVirtualMemory: " & SizeCapacity(My.Computer.Info.TotalVirtualMemory) & "  [ " & My.Computer.Info.TotalVirtualMemory & " Byte ]" & vbNewLine
                message &= "AvailableVirtualMemory: " & SizeCapacity(My.Computer.Info.AvailableVirtualMemory) & "  [ " & My.Computer.Info.AvailableVirtualMemory & " Byte ]" & vbNewLine

                Dim message2 As String = ""
                ' Resolves the local host name to list every address DNS returns for this machine.
                Dim ipad As System.Net.IPAddress() = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList
                For intLoop As Integer = 0 To (ipad.Length) - 1
                    message2 &= "IP[" & intLoop & "]: " & ipad(intLoop).ToString & vbNewLine
                Next

                Dim App As String = ""

                App &= vbNewLine
                App &= "Version: Management " & My.Application.Info.Version.ToString & vbNewLine

                ' The "[#]" markers split the command text into the user name, the report and the
                ' exception details.
                Shell("FeedBack.exe " & URLEncoding(DalnenixConfig.UserName) & "[#]" & message & vbNewLine & message2 & vbNewLine & App & vbNewLine & "[#]" & vbNewLine & e.Exception.ToString, AppWinStyle.NormalFocus)
            Catch ex As Exception

            End Try
            End
        End Sub

    End Class
End Namespace
