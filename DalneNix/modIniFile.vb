' Reads and writes INI values through the ANSI kernel32 profile-string functions, using an INI
' file named after the running assembly when no file is given.
Imports System.Runtime.InteropServices.Marshal
Module modIniFile
    ''' <summary>
    ''' The "A" aliases marshal strings as ANSI, so characters outside the system code page may not
    ''' survive a round trip.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    Public Function PutIniFileString(ByVal Section As String, ByVal Key As String, ByVal Value As String, Optional ByVal IniFile As String = "") As Integer
        Try
            Dim tmpIniFile As String

            ' With no file given, the assembly path's extension is replaced by ".ini", so X.exe
            ' becomes X.ini in the same folder.
            If Len(IniFile) = 0 Then
                tmpIniFile = Reflection.Assembly.GetExecutingAssembly.Location
                tmpIniFile = Microsoft.VisualBasic.Left(tmpIniFile, Len(tmpIniFile) - Len(System.IO.Path.GetExtension(tmpIniFile))) & ".ini"
            Else
                tmpIniFile = IniFile
            End If
            ' CInt of True is -1, so success returns -1, while a failed write or any exception
            ' returns 0.
            Return CInt(Not (WritePrivateProfileString(Section, Key, Value, tmpIniFile) = 0))
        Catch ex As Exception
        End Try
        Return 0
    End Function
    Public Function GetIniFileString(ByVal Section As String, ByVal Key As String, Optional ByVal DefaultValue As String = "", Optional ByVal IniFile As String = "") As String
        ' The value is read into a 4096-character buffer, and the API cuts longer values to fit
        ' it.
        Dim lpReturnedString As New System.Text.StringBuilder(4096)
        Try
            Dim tmpIniFile As String
            If Len(IniFile) = 0 Then
                tmpIniFile = Reflection.Assembly.GetExecutingAssembly.Location
                tmpIniFile = Microsoft.VisualBasic.Left(tmpIniFile, Len(tmpIniFile) - Len(System.IO.Path.GetExtension(tmpIniFile))) & ".ini"
            Else
                tmpIniFile = IniFile
            End If
            ' When the key is missing, the API copies DefaultValue into the buffer and that value
            ' is returned; an exception returns an empty string.
            Dim Result As Integer = GetPrivateProfileString(Section, Key, DefaultValue, lpReturnedString, 4096, tmpIniFile)
            GetIniFileString = lpReturnedString.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Module
