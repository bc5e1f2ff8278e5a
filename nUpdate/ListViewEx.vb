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
    Private WithEvents timPlace As New Timer With {.Interval = 100}

    Public Sub AddControl(ByVal ctl As Control, ByVal column As Integer, ByVal itemIndex As Integer)
        Dim ec As EmbeddedControl
        ec.Control = ctl
        ec.Column = column
        ec.ItemIndex = itemIndex
        EmbeddedControls.Add(ec)
        Me.Controls.Add(ctl)
        PlaceControls()
        timPlace.Start()
    End Sub

    ' Each control takes the bounds of its cell. One whose item is gone or scrolled above the first
    ' shown item is moved out of sight rather than hidden: under Mono a child hidden and shown again
    ' after the list has scrolled is never drawn.
    Private Sub PlaceControls()
        For Each ec As EmbeddedControl In EmbeddedControls
            If ec.ItemIndex >= Me.Items.Count Or ec.Column >= Me.Columns.Count Then
                ec.Control.Top = -ec.Control.Height
                Continue For
            End If
            Dim row As Rectangle = Me.Items(ec.ItemIndex).Bounds
            Dim x As Integer = row.Left
            For c As Integer = 0 To ec.Column - 1
                x += Me.Columns(c).Width
            Next
            If Me.TopItem IsNot Nothing AndAlso ec.ItemIndex < Me.TopItem.Index Then row.Y = -row.Height
            ec.Control.Bounds = New Rectangle(x, row.Top, Me.Columns(ec.Column).Width, row.Height)
        Next
    End Sub

    ' The list raises no event when it is scrolled (under Mono not even a message), so the cells are
    ' followed by a timer while there are controls to keep in place.
    Private Sub timPlace_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timPlace.Tick
        PlaceControls()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then timPlace.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
