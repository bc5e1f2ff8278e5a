''' <summary>
''' A ListView that shows a control in a cell (column, item) of the Details view, laid over that cell.
''' </summary>
Public Class ListViewEx
    Inherits ListView

    Private Structure EmbeddedControl
        Dim Control As Control
        Dim Column As Integer
        Dim ItemIndex As Integer
    End Structure

    Private EmbeddedControls As New List(Of EmbeddedControl)

    Public Sub AddControl(ByVal ctl As Control, ByVal column As Integer, ByVal itemIndex As Integer)
        Dim ec As EmbeddedControl
        ec.Control = ctl
        ec.Column = column
        ec.ItemIndex = itemIndex
        EmbeddedControls.Add(ec)
        Me.Controls.Add(ctl)
        PlaceControls()
    End Sub

    ' Each control takes the bounds of its cell; one whose item is scrolled away is hidden.
    Private Sub PlaceControls()
        For Each ec As EmbeddedControl In EmbeddedControls
            If ec.ItemIndex >= Me.Items.Count Or ec.Column >= Me.Columns.Count Then
                ec.Control.Visible = False
                Continue For
            End If
            Dim row As Rectangle = Me.Items(ec.ItemIndex).Bounds
            Dim x As Integer = row.Left
            For c As Integer = 0 To ec.Column - 1
                x += Me.Columns(c).Width
            Next
            ec.Control.Bounds = New Rectangle(x, row.Top, Me.Columns(ec.Column).Width, row.Height)
            ec.Control.Visible = (Me.TopItem Is Nothing OrElse ec.ItemIndex >= Me.TopItem.Index) And row.Top < Me.ClientSize.Height
        Next
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As ColumnWidthChangedEventArgs)
        MyBase.OnColumnWidthChanged(e)
        PlaceControls()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        PlaceControls()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' WM_PAINT, WM_VSCROLL, WM_HSCROLL, WM_MOUSEWHEEL: the items may have moved.
        If m.Msg = &HF Or m.Msg = &H115 Or m.Msg = &H114 Or m.Msg = &H20A Then PlaceControls()
    End Sub
End Class
