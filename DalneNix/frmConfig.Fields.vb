' Declares the configuration form's state fields, its constructor and its disposal, which frees
' the designer components only on explicit disposal and always hands off to the base form.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Dim sFormStart As Boolean = False
#Region "Variables"

#Region "AcutoColor"
    ''' <summary>
    ''' A bound of -1 makes a zero-length array, so each color set starts empty.
    ''' </summary>
    Dim AutoColorBackSet(-1) As System.Drawing.Color
    Dim AutoColorTextSet(-1) As System.Drawing.Color
    Dim AutoColorSubjectSet(-1) As System.Drawing.Color
    Dim AutoColorBackString As String = ""
    Dim AutoColorFontString As String = ""
    Dim AutoColorSubjectString As String = ""
#End Region
    ''' <summary>
    ''' Bounds are inclusive, giving 101 rows by 8 columns.
    ''' </summary>
    Dim LanguageFiles(100, 7) As String
    Dim setClose As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
