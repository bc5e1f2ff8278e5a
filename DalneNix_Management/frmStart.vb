Imports System
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Diagnostics
Imports System.Threading

''' <summary>
''' Hidden startup form. Loading it runs modDalneNix.Main, and other local processes send it text
''' through WM_COPYDATA.
''' </summary>
Public Class frmStart

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        modDalneNix.Main()
    End Sub


    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Only WM_COPYDATA (&amp;H4A) with dwData 0 or 21 (a note the client saved) is consumed; every
    ''' other message, including dwData 1 and 2, goes on to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim cpds As New COPYDATASTRUCT
        Dim bRealMesage As Boolean = False
        Dim bm() As Byte

        ' Get the copied data
        Select Case m.Msg
            Case &H4A ' WM_COPYDATA
                Try
                    cpds = m.GetLParam(GetType(COPYDATASTRUCT))
                    Select Case cpds.dwData
                        Case 0
                            ReDim bm(cpds.cbData - 1)
                            Dim objResource As New IntPtr(cpds.lpData)
                            Marshal.Copy(objResource, bm, 0, cpds.cbData)
                            ' Encoding.Default is the system ANSI code page, so senders must pass
                            ' bytes in that encoding.
                            Dim Message As String = Encoding.Default.GetString(bm)

                            MsgBox(Message)
                            bRealMesage = True
                        Case 1
                            System.Diagnostics.Debug.WriteLine(("1"))
                        Case 2
                            System.Diagnostics.Debug.WriteLine(("2"))
                        Case 21
                            ' The client saved note IDX: the group view adds it if new and redraws.
                            ReDim bm(cpds.cbData - 1)
                            Marshal.Copy(New IntPtr(cpds.lpData), bm, 0, cpds.cbData)
                            frmGroup.NoteReLoad(Encoding.Default.GetString(bm))
                            bRealMesage = True
                        Case Else
                    End Select

                Catch
                    ' If reading the data fails, the message still reaches the default handler.
                    bRealMesage = False
                Finally
                    ' Get rid of the byte array
                    bm = Nothing
                End Try
            Case Else
                'Do nothing, it's the default
                bRealMesage = False
        End Select

        ' If message contained a valid header, then process it
        ' Otherwise leave it alone for the system
        If bRealMesage = False Then
            MyBase.WndProc(m)
        End If
    End Sub

End Class
