''' <summary>
''' Declares a form class with no members or behavior of its own.
''' </summary>
Public Class frmSync

End Class
