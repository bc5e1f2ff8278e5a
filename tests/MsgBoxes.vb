Imports System.Reflection

''' <summary>
''' Answers the message boxes that code run by <c>Act</c> shows (a timer ticks inside their modal loop), and returns the
''' text of the last one. Mono's message box keeps its text in the field msgbox_text.
''' </summary>
Module MsgBoxes
    Function Answer(Act As Action, Optional Result As DialogResult = DialogResult.No) As String
        Dim Shown As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType.Name = "MessageBoxForm" Then
                                       Shown = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                       f.DialogResult = Result
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            Act()
        Finally
            t.Dispose()
        End Try
        Return Shown
    End Function
End Module
