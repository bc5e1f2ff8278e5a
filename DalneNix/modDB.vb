' Wraps ADO.NET access behind global state for one of three providers (SQL Server client, OLE DB
' or ODBC), chosen by the string in gDatabase, and every method dispatches on its lowercased
' value. Connections, commands and readers sit in parallel arrays indexed by a slot number, so the
' same sIDX passed to different calls always refers to the same connection, command and reader.
' DBConnect sizes the arrays and opens one connection per slot. Callers then either run a reader
' with RsSet and walk it with RsRead and the RsTo/RsGet accessors, or build a fresh command with
' CmdCommand, add a binary parameter with ParameterAdd and run it with ExecQuery or DBExecute. A
' single transaction per provider is shared by all slots and is attached to new commands only on
' the connection it was started on.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Imports System.Data.OleDb
Imports System.Data.Odbc

Module modDB
    ''' <summary>
    ''' Compared lowercased against "ms", "mssql", "ms-sql", "oledb" and "odbc"; any other value
    ''' makes most methods skip their work and return a default such as False, 0, "" or Nothing.
    ''' </summary>
    Public gDatabase As String
    ''' <summary>
    ''' The one connection string DBConnect passes to whichever provider is selected, so it must be
    ''' in that provider's format.
    ''' </summary>
    Public SqlConnectString As String

    Public gDatabase2 As String
    Public SqlConnectString2 As String

    Public gDatabase3 As String
    Public SqlConnectString3 As String

    ''' <summary>
    ''' Copied into CommandTimeout by RsSet and ExecQuery only; left at 0 it means no time limit for
    ''' those commands.
    ''' </summary>
    Public DBConnectTimeOut As Integer
    ''' <summary>
    ''' Each array starts with one empty slot at index 0; DBConnectSet resizes the selected
    ''' provider's three arrays together, so one index addresses a matching connection, command and
    ''' reader.
    ''' </summary>
    Public MsConn(0) As SqlConnection
    Public MsCmd(0) As SqlCommand
    Public MsRs(0) As SqlDataReader

    ''' <summary>
    ''' One transaction field per provider, shared by all slots; BeginTransaction overwrites it and
    ''' TransactionCommit or TransactionRollback act on whichever was stored last.
    ''' </summary>
    Public MsTrans As SqlTransaction
    ''' <summary>
    ''' Holds the parameter most recently built by ParameterAdd.
    ''' </summary>
    Public MsParameter As SqlParameter

    Public OledbConn(0) As OleDbConnection
    Public OledbCmd(0) As OleDbCommand
    Public OledbRs(0) As OleDbDataReader

    Public OledbTrans As OleDbTransaction
    Public OledbParameter As OleDbParameter

    Public OdbcConn(0) As OdbcConnection
    Public OdbcCmd(0) As OdbcCommand
    Public OdbcRs(0) As OdbcDataReader

    Public OdbcTrans As OdbcTransaction
    Public OdbcParameter As OdbcParameter

    ''' <summary>
    ''' sCnt is an upper bound, not a count: sCnt = 2 gives indexes 0 to 2, three slots. ReDim
    ''' without Preserve drops the previous objects, which is why DBClose runs first.
    ''' </summary>
    Public Function DBConnectSet(Optional sCnt As Integer = 0) As Boolean
        Try
            ' DBConnect assigns gDatabase before calling here, so this closes the arrays of the
            ' newly selected provider, not those of a provider used earlier.
            Call DBClose()
            ' Only the selected provider's arrays are resized; the other providers' arrays keep
            ' their size and contents.
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    ReDim MsConn(sCnt)
                    ReDim MsCmd(sCnt)
                    ReDim MsRs(sCnt)
                Case "oledb"
                    ReDim OledbConn(sCnt)
                    ReDim OledbCmd(sCnt)
                    ReDim OledbRs(sCnt)
                Case "odbc"
                    ReDim OdbcConn(sCnt)
                    ReDim OdbcCmd(sCnt)
                    ReDim OdbcRs(sCnt)
            End Select
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of reader slots, not rows: after DBConnect("ms", 2) it returns 3 whether
    ''' or not any reader is open.
    ''' </summary>
    Public Function RsCount() As Integer
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    RsCount = MsRs.Length
                Case "oledb"
                    RsCount = OledbRs.Length
                Case "odbc"
                    RsCount = OdbcRs.Length
                Case Else
                    RsCount = 0
            End Select
        Catch ex As Exception
            RsCount = 0
        End Try
    End Function

    ''' <summary>
    ''' An empty sDatabaseType keeps the current gDatabase. If any Open throws, the result is False,
    ''' with earlier slots left open and later ones still Nothing.
    ''' </summary>
    Public Function DBConnect(Optional ByVal sDatabaseType As String = "", Optional ByVal iConnectCount As Integer = 0) As Boolean
        If sDatabaseType <> "" Then gDatabase = sDatabaseType
        Call DBConnectSet(iConnectCount)
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    ' The command array has the same length as the connection array after
                    ' DBConnectSet, so it can bound the loop.
                    For i = 0 To MsCmd.Length - 1
                        ' Pumps pending window messages between opens, so UI event handlers can
                        ' run, and call back into this module, while slots are still being filled.
                        Application.DoEvents()
                        MsConn(i) = New SqlConnection(SqlConnectString)
                        MsConn(i).Open()
                        ' This command is bound to the slot's connection; CmdCommand later
                        ' replaces it with a new one on the same connection.
                        MsCmd(i) = MsConn(i).CreateCommand()
                    Next

                Case "oledb"
                    For i = 0 To OledbCmd.Length - 1
                        Application.DoEvents()
                        OledbConn(i) = New OleDbConnection(SqlConnectString)
                        OledbConn(i).Open()
                        OledbCmd(i) = OledbConn(i).CreateCommand()
                    Next

                Case "odbc"
                    For i = 0 To OdbcCmd.Length - 1
                        Application.DoEvents()
                        OdbcConn(i) = New OdbcConnection(SqlConnectString)
                        OdbcConn(i).Open()
                        OdbcCmd(i) = OdbcConn(i).CreateCommand()
                    Next

            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes each slot's reader, then its connection. A slot that is still Nothing, as the single
    ''' slot is before the first DBConnect, throws; the catch returns False and later slots are not
    ''' visited.
    ''' </summary>
    Public Function DBClose() As Boolean
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    For i = 0 To MsCmd.Length - 1
                        Application.DoEvents()
                        RsClose(i)
                        MsConn(i).Close()
                    Next

                Case "oledb"
                    For i = 0 To OledbCmd.Length - 1
                        Application.DoEvents()
                        RsClose(i)
                        OledbConn(i).Close()
                    Next

                Case "odbc"
                    For i = 0 To OdbcCmd.Length - 1
                        Application.DoEvents()
                        RsClose(i)
                        OdbcConn(i).Close()
                    Next
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns the slot's command as Object, or Nothing for an
    ''' unknown provider; rsData and rsDataByte pass that Object to the adapter constructors.
    ''' </summary>
    Public Function Cmd(Optional ByVal sIDX As Integer = 0)
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Return MsCmd(sIDX)
            Case "oledb"
                Return OledbCmd(sIDX)
            Case "odbc"
                Return OdbcCmd(sIDX)
            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Runs sSQL and returns the bytes in column "data" of the first row as a MemoryStream. It
    ''' returns Nothing when there are no rows or the value is DBNull. A missing "data" column
    ''' throws to the caller.
    ''' </summary>
    Public Function rsData(sSQL As String, Optional sIDX As Integer = 0) As IO.MemoryStream
        ' CmdCommand replaces the command in this slot with a new one that has no parameters. A
        ' pending transaction set by BeginTransaction on this slot's connection is attached to it.
        CmdCommand(sSQL, sIDX)
        ' The connection is already open from DBConnect, so Fill runs on it and leaves it open.
        Dim DS As New DataSet


        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Dim MsDA As New SqlDataAdapter(Cmd(sIDX))
                MsDA.Fill(DS, "EBlobData")
            Case "oledb"
                Dim OLeDA As New OleDbDataAdapter(Cmd(sIDX))
                OLeDA.Fill(DS, "EBlobData")
            Case "odbc"
                Dim OdbcDA As New OdbcDataAdapter(Cmd(sIDX))
                OdbcDA.Fill(DS, "EBlobData")
        End Select

        ' Only the first row is read; any further rows are ignored.
        If DS.Tables("EBlobData").Rows.Count > 0 Then
            If Not IsDBNull(DS.Tables("EBlobData").Rows(0)("data")) Then
                Dim FileContents() As Byte
                Dim MStream As IO.MemoryStream
                ' The Object value is converted to Byte() here, so a column that does not hold
                ' binary data throws an invalid cast.
                FileContents = DS.Tables("EBlobData").Rows(0)("data")
                ' The stream wraps the array at position 0 and cannot grow.
                MStream = New IO.MemoryStream(FileContents)
                RsClose(sIDX)
                Return MStream
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Same steps as rsData, but returns the byte array itself instead of wrapping it in a stream.
    ''' </summary>
    Public Function rsDataByte(sSQL As String, Optional sIDX As Integer = 0) As Byte()
        CmdCommand(sSQL, sIDX)
        Dim DS As New DataSet


        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Dim MsDA As New SqlDataAdapter(Cmd(sIDX))
                MsDA.Fill(DS, "EBlobData")
            Case "oledb"
                Dim OLeDA As New OleDbDataAdapter(Cmd(sIDX))
                OLeDA.Fill(DS, "EBlobData")
            Case "odbc"
                Dim OdbcDA As New OdbcDataAdapter(Cmd(sIDX))
                OdbcDA.Fill(DS, "EBlobData")
        End Select

        If DS.Tables("EBlobData").Rows.Count > 0 Then
            If Not IsDBNull(DS.Tables("EBlobData").Rows(0)("data")) Then
                RsClose(sIDX)
                ' The Object is converted to Byte() at the return, with the same cast failure as
                ' rsData for non-binary columns.
                Return DS.Tables("EBlobData").Rows(0)("data")
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

    Public Function rsWriteData(sFileName As String, GroupIDX As String, sSQL As String, Optional sIDX As Integer = 0) As Boolean
        Dim FileContents() As Byte
        Dim FStream As New IO.FileStream(sFileName, IO.FileMode.Open, IO.FileAccess.Read)
        ' The upper bound is Length - 1, so the array holds exactly Length bytes; an empty file
        ' gives a zero-length array, and a file longer than Integer.MaxValue + 1 bytes makes CInt
        ' overflow.
        ReDim FileContents(CInt(FStream.Length - 1))
        FStream.Read(FileContents, 0, FileContents.Length)
        FStream.Close()

        ' The binary compare makes the match case-sensitive, so "#DATA" is not replaced.
        sSQL = Replace(sSQL, "#data", "@BLOBData", , , CompareMethod.Binary)

        ' A fresh command is needed first because ParameterAdd attaches to whatever command the
        ' slot holds.
        CmdCommand(sSQL, sIDX)
        ParameterAdd("@BLOBData", FileContents, 21, sIDX)
        ' ExecQuery sets the same text again and keeps the parameter. Zero rows affected and a
        ' caught error both return False.
        If ExecQuery(sSQL, sIDX) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the first slot whose reader is Nothing or closed. Readers [open, closed, Nothing]
    ''' give 1. It also returns 0 when every slot is busy or the provider is unknown, so 0 alone
    ''' does not prove slot 0 is free.
    ''' </summary>
    Public Function GetRsNumber() As Integer
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                For i = 0 To MsRs.Length - 1
                    If MsRs(i) Is Nothing Then
                        Return i
                    ElseIf MsRs(i).IsClosed Then
                        Return i
                    End If
                    Application.DoEvents()
                Next
            Case "oledb"
                For i = 0 To OledbRs.Length - 1
                    If OledbRs(i) Is Nothing Then
                        Return i
                    ElseIf OledbRs(i).IsClosed Then
                        Return i
                    End If
                    Application.DoEvents()
                Next
            Case "odbc"
                For i = 0 To OdbcRs.Length - 1
                    If OdbcRs(i) Is Nothing Then
                        Return i
                    ElseIf OdbcRs(i).IsClosed Then
                        Return i
                    End If
                    Application.DoEvents()
                Next
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Reuses the slot's existing command, so any parameters or transaction that CmdCommand and
    ''' ParameterAdd placed on it stay attached while only the text and timeout change.
    ''' </summary>
    Public Function RsSet(ByVal Query As String, Optional ByVal sIDX As Integer = 0) As Boolean
' Target of the retry after a reconnect below.
Run:
        Try
            Application.DoEvents()
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    If MsRs(sIDX) IsNot Nothing Then MsRs(sIDX).Close()
                    MsCmd(sIDX).CommandText = Query
                    MsCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    MsRs(sIDX) = MsCmd(sIDX).ExecuteReader()

                Case "oledb"
                    If OledbRs(sIDX) IsNot Nothing Then OledbRs(sIDX).Close()
                    OledbCmd(sIDX).CommandText = Query
                    OledbCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    OledbRs(sIDX) = OledbCmd(sIDX).ExecuteReader()

                Case "odbc"
                    If OdbcRs(sIDX) IsNot Nothing Then OdbcRs(sIDX).Close()
                    OdbcCmd(sIDX).CommandText = Query
                    OdbcCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    OdbcRs(sIDX) = OdbcCmd(sIDX).ExecuteReader()
            End Select
            Return True
        Catch ex As Exception
            ' On a message containing "TCP" or "닫힌" it reconnects with the current provider and a
            ' single slot, then runs the whole attempt again. This repeats as long as reconnecting
            ' succeeds and the error recurs. For sIDX above 0, the retry then hits an index error
            ' and returns False.
            If InStr(ex.Message, "TCP") > 0 Or InStr(ex.Message, "닫힌") > 0 Then
                If DBConnect("", 0) Then
                    GoTo Run
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Try
    End Function



    ''' <summary>
    ''' Starts the transaction on the slot's connection and attaches it to the slot's current
    ''' command. Commands created later by CmdCommand on that connection pick it up from the shared
    ''' field.
    ''' </summary>
    Public Function BeginTransaction(Optional ByVal sIDX As Integer = 0) As Boolean
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    MsTrans = MsConn(sIDX).BeginTransaction
                    MsCmd(sIDX).Transaction = MsTrans
                Case "oledb"
                    OledbTrans = OledbConn(sIDX).BeginTransaction
                    OledbCmd(sIDX).Transaction = OledbTrans
                Case "odbc"
                    OdbcTrans = OdbcConn(sIDX).BeginTransaction
                    OdbcCmd(sIDX).Transaction = OdbcTrans
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' With no transaction begun, the field is Nothing and the call returns False. After Commit the
    ''' transaction's Connection property no longer matches a connection, so CmdCommand stops
    ''' attaching it.
    ''' </summary>
    Public Function TransactionCommit() As Boolean
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    MsTrans.Commit()
                Case "oledb"
                    OledbTrans.Commit()
                Case "odbc"
                    OdbcTrans.Commit()
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same rules as TransactionCommit: it acts on the shared field whichever slot started it, and
    ''' returns False when there is none.
    ''' </summary>
    Public Function TransactionRollback() As Boolean
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    MsTrans.Rollback()
                Case "oledb"
                    OledbTrans.Rollback()
                Case "odbc"
                    OdbcTrans.Rollback()
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Advances the slot's reader. It returns False at the end, on any error such as a slot with no
    ''' reader, and for an unknown provider as the function's default value.
    ''' </summary>
    Public Function RsRead(Optional ByVal sIDX As Integer = 0) As Boolean
        Try
            Application.DoEvents()
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    Return MsRs(sIDX).Read()
                Case "oledb"
                    Return OledbRs(sIDX).Read()
                Case "odbc"
                    Return OdbcRs(sIDX).Read()
            End Select

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Has no error handling, so a slot without a reader throws to the caller; an unknown provider
    ''' yields the default 0.
    ''' </summary>
    Public Function RsFieldCount(Optional ByVal sIDX As Integer = 0) As Integer
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Return MsRs(sIDX).FieldCount
            Case "oledb"
                Return OledbRs(sIDX).FieldCount
            Case "odbc"
                Return OdbcRs(sIDX).FieldCount
        End Select
    End Function
    ''' <summary>
    ''' i is a zero-based column ordinal below RsFieldCount; out-of-range values throw to the
    ''' caller.
    ''' </summary>
    Public Function RsGetName(ByVal i As Integer, Optional ByVal sIDX As Integer = 0) As String
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Return MsRs(sIDX).GetName(i)

            Case "oledb"
                Return OledbRs(sIDX).GetName(i)

            Case "odbc"
                Return OdbcRs(sIDX).GetName(i)

        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Needs RsRead to have returned True first. A DBNull value turns into "" through ToString, and
    ''' any error is shown in a message box before "" is returned.
    ''' </summary>
    Public Function RsToString(ByVal i As Integer, Optional ByVal sIDX As Integer = 0) As String
        Try
            Application.DoEvents()
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    Return MsRs(sIDX)(i).ToString

                Case "oledb"
                    Return OledbRs(sIDX)(i).ToString

                Case "odbc"
                    Return OdbcRs(sIDX)(i).ToString

            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Looks the column up by name. Unlike the ordinal overload, errors return "" without showing
    ''' anything.
    ''' </summary>
    Public Function RsToString(ByVal sStr As String, Optional ByVal sIDX As Integer = 0) As String
        Try
            Application.DoEvents()
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    Return MsRs(sIDX)(sStr).ToString

                Case "oledb"
                    Return OledbRs(sIDX)(sStr).ToString

                Case "odbc"
                    Return OdbcRs(sIDX)(sStr).ToString

            End Select
        Catch ex As Exception

            Return ""
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Returns the .NET type name, such as "String" or "Int32", not the database's own type name.
    ''' </summary>
    Public Function RsGetFieldType(ByVal i As Integer, Optional ByVal sIDX As Integer = 0) As String
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                Return MsRs(sIDX).GetFieldType(i).Name

            Case "oledb"
                Return OledbRs(sIDX).GetFieldType(i).Name

            Case "odbc"
                Return OdbcRs(sIDX).GetFieldType(i).Name

        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Closes the slot's reader but leaves the object in the array, so GetRsNumber treats the slot
    ''' as free. A Nothing reader or a bad index is ignored.
    ''' </summary>
    Public Sub RsClose(Optional ByVal sidx As Integer = 0)
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    MsRs(sidx).Close()

                Case "oledb"
                    OledbRs(sidx).Close()

                Case "odbc"
                    OdbcRs(sidx).Close()

            End Select
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the slot's command, which drops any earlier parameters and timeout. The new command
    ''' keeps the provider's default timeout until RsSet or ExecQuery sets DBConnectTimeOut; rsData
    ''' and rsDataByte never set it.
    ''' </summary>
    Public Sub CmdCommand(ByVal stQuery As String, Optional ByVal sIDX As Integer = 0)
        Select Case LCase(gDatabase)
            Case "ms", "mssql", "ms-sql"
                MsCmd(sIDX) = New SqlCommand(stQuery, MsConn(sIDX))
                ' Attaches the stored transaction only if it belongs to this slot's connection,
                ' since a command on another connection cannot enlist in it.
                If MsTrans IsNot Nothing AndAlso MsTrans.Connection Is MsConn(sIDX) Then MsCmd(sIDX).Transaction = MsTrans

            Case "oledb"
                OledbCmd(sIDX) = New OleDbCommand(stQuery, OledbConn(sIDX))
                If OledbTrans IsNot Nothing AndAlso OledbTrans.Connection Is OledbConn(sIDX) Then OledbCmd(sIDX).Transaction = OledbTrans

            Case "odbc"
                OdbcCmd(sIDX) = New OdbcCommand(stQuery, OdbcConn(sIDX))
                If OdbcTrans IsNot Nothing AndAlso OdbcTrans.Connection Is OdbcConn(sIDX) Then OdbcCmd(sIDX).Transaction = OdbcTrans

        End Select
    End Sub
    ''' <summary>
    ''' Builds one binary parameter named stStr holding the whole array. Size is set to the array
    ''' length so the value is not cut short.
    ''' </summary>
    Public Sub ParameterAdd(ByVal stStr As String, ByVal FileContens() As Byte, ByVal DBType As Integer, Optional ByVal sIDX As Integer = 0)
        Dim ex As Exception
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    ' The integer is given to the constructor as the provider's own type and is
                    ' then also assigned to SqlDbType. Size is the full byte count of the array.
                    MsParameter = New SqlClient.SqlParameter(stStr, DBType)
                    MsParameter.SqlDbType = DBType
                    MsParameter.Value = FileContens
                    MsParameter.Size = FileContens.Length
                    ' Adds to the slot's current command, so CmdCommand must run before this for
                    ' the same slot; a later CmdCommand discards the parameter.
                    MsCmd(sIDX).Parameters.Add(MsParameter)


                Case "oledb"
                    OledbParameter = New OleDbParameter(stStr, DBType)
                    ' The same integer is also assigned to the generic DbType property, which sets
                    ' the provider type from it; Value and Size are set after it.
                    OledbParameter.DbType = DBType
                    OledbParameter.Value = FileContens
                    OledbParameter.Size = FileContens.Length
                    OledbCmd(sIDX).Parameters.Add(OledbParameter)

                Case "odbc"
                    OdbcParameter = New OdbcParameter(stStr, DBType)
                    OdbcParameter.DbType = DBType
                    OdbcParameter.Value = FileContens
                    OdbcParameter.Size = FileContens.Length
                    OdbcCmd(sIDX).Parameters.Add(OdbcParameter)

            End Select
        Catch ex
            ' Errors are only shown to the user; the caller carries on and may run the command
            ' without the parameter.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub   'Blob 입력

    ''' <summary>
    ''' Runs the slot's command as it stands. It returns rows affected, or -1 for statements that
    ''' change no rows, and 0 on any error, so 0 does not tell a failure from no matching rows.
    ''' </summary>
    Public Function DBExecute(Optional ByVal sIDX As Integer = 0) As Integer
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    Return MsCmd(sIDX).ExecuteNonQuery()

                Case "oledb"
                    Return OledbCmd(sIDX).ExecuteNonQuery()

                Case "odbc"
                    Return OdbcCmd(sIDX).ExecuteNonQuery()


            End Select
        Catch ex As Exception
            Return 0
        End Try
    End Function   'INSUPDEL 처리

    Private thSIDX As Integer
    Private thQuery As String

    ''' <summary>
    ''' Overwrites the command text but keeps the command's parameters and transaction. With the
    ''' default empty Query the execute throws and 0 is returned.
    ''' </summary>
    Public Function ExecQuery(Optional ByVal Query As String = "", Optional ByVal sIDX As Integer = 0) As Integer
        Try
            Select Case LCase(gDatabase)
                Case "ms", "mssql", "ms-sql"
                    MsCmd(sIDX).CommandText = Query
                    MsCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    Return MsCmd(sIDX).ExecuteNonQuery()

                Case "oledb"
                    OledbCmd(sIDX).CommandText = Query
                    OledbCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    Return OledbCmd(sIDX).ExecuteNonQuery()

                Case "odbc"
                    OdbcCmd(sIDX).CommandText = Query
                    OdbcCmd(sIDX).CommandTimeout = DBConnectTimeOut
                    Return OdbcCmd(sIDX).ExecuteNonQuery()
            End Select

        Catch ex As Exception
            ' Only messages starting with "TCP" trigger a reconnect to a single slot, and the
            ' statement is not retried, unlike in RsSet. Both branches return 0.
            If Left(ex.Message, 3) = "TCP" Then
                If DBConnect() Then
                    Return 0
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Try
    End Function
End Module
