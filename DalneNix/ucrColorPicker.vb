''' <summary>
''' Colour box of the settings forms: it shows Color as its back colour, and a click opens the
''' colour dialog to pick another.
''' </summary>
Public Class ucrColorPicker
    Inherits UserControl

    Private _Color As Color = SystemColors.Control

    ''' <summary>
    ''' Raised whenever Color takes a new value, by code or by the dialog.
    ''' </summary>
    Public Event ColorChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        Me.Cursor = Cursors.Hand
    End Sub

    Public Property Color() As Color
        Get
            Return _Color
        End Get
        Set(ByVal value As Color)
            If _Color = value Then Exit Property
            _Color = value
            Me.BackColor = value
            RaiseEvent ColorChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        Using dlg As New ColorDialog
            dlg.Color = _Color
            dlg.FullOpen = True
            If dlg.ShowDialog(Me) = DialogResult.OK Then Me.Color = dlg.Color
        End Using
    End Sub

End Class
