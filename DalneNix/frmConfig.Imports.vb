#Region " Imports "

Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports WordEditEx

#End Region 'Imports

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region " Windows ‚®Å®ù£‚Ñ¢ Form Designer generated code "

#End Region 'Windows ‚®Å®ù£‚Ñ¢ Form Designer generated code
End Class
