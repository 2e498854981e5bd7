Imports System.Data.OleDb
Imports System.Data.SqlClient

' Data access of every part: SQL Server through OLE DB (Provider=SQLOLEDB) and SqlClient, with the settings of
' section "database" (servername, database, userid, dbpass) of takuhai.ini beside the program, or of the file
' at inipath (Plugin.modMSSSql's forms). flag True shows a failure in a message box, False leaves it to the caller.
' Each function answers False on failure instead of throwing.
Public Module modMSSSql

    ' Reads the server settings; only servername is required, user and password get defaults.
    Private Function ReadSettings(ByVal inipath As String, ByVal flag As Boolean, ByRef server As String, ByRef db As String, ByRef user As String, ByRef pass As String) As Boolean
        If inipath = "" Then inipath = cmnModule.IniPath()
        db = IniFile.ReadValue(inipath, "database", "database")
        server = IniFile.ReadValue(inipath, "database", "servername")
        user = IniFile.ReadValue(inipath, "database", "userid")
        pass = IniFile.ReadValue(inipath, "database", "dbpass")
        If server = "" Then
            If flag Then MsgBox("設定ファイルにエラーが見つかりました。")
            Return False
        End If
        If user = "" Then user = "sa"
        If pass = "" Then pass = "YOUR_DB_PASSWORD"
        Return True
    End Function

    ''' <summary>The SqlClient connection string of the settings ("" when they cannot be read).</summary>
    Public Function GetSQLCLIConnectionString(Optional ByVal inipath As String = "") As String
        Dim server As String = "", db As String = "", user As String = "", pass As String = ""
        If Not ReadSettings(inipath, True, server, db, user, pass) Then Return ""
        Return "Data Source=" & server & ";Initial Catalog=" & db & ";User ID=" & user & ";Password=" & pass & ";"
    End Function

    ''' <summary>Builds a SqlConnection from the settings without opening it.</summary>
    Public Function GetSQLCLIConnection(ByRef conMSSSql As SqlConnection, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Dim server As String = "", db As String = "", user As String = "", pass As String = ""
        If Not ReadSettings(inipath, flag, server, db, user, pass) Then Return False
        Try
            conMSSSql = New SqlConnection("Data Source=" & server & ";Initial Catalog=" & db & ";User ID=" & user & ";Password=" & pass & ";")
        Catch ex As Exception
            If flag Then MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Builds an OLE DB (SQLOLEDB) connection from the settings without opening it.</summary>
    Public Function MSSSqlConnect(ByRef conMSSSql As OleDbConnection, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Dim server As String = "", db As String = "", user As String = "", pass As String = ""
        If Not ReadSettings(inipath, flag, server, db, user, pass) Then Return False
        Try
            ' The caller's connection object is kept when it has one (038 opens it inside a With block).
            Dim cs As String = "Data Source=" & server & ";Provider=SQLOLEDB;Initial Catalog=" & db & ";User ID=" & user & ";Password=" & pass & ";"
            If conMSSSql Is Nothing Then conMSSSql = New OleDbConnection(cs) Else conMSSSql.ConnectionString = cs
        Catch ex As Exception
            If flag Then MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ' Shows a failure: the provider's errors one by one (SQLSTATE 23000, a constraint, is told as data in use),
    ' or the message with the SQL.
    Private Sub ShowError(ByVal ex As Exception, ByVal sql As String, ByVal flag As Boolean)
        If Not flag Then Return
        If TypeOf ex Is OleDbException Then
            Dim eexp As OleDbException = DirectCast(ex, OleDbException)
            Dim errMessage As String = ""
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr &
                    "Message: " & eexp.Errors(index).Message & vbCr &
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr &
                    "Source: " & eexp.Errors(index).Source & vbCr &
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr
                If eexp.Errors(index).SQLState = "23000" Then errCode = "対象データは使われています。"
            Next index
            MessageBox.Show(If(errCode = "", errMessage, errCode & vbCrLf & errMessage))
        Else
            MessageBox.Show(ex.Message & vbCrLf & "エラーSQL：" & sql)
        End If
    End Sub

    ' Adds the parameters in order (OLE DB binds them to the ? markers by position); an entry with an empty
    ' name is skipped and a value of Nothing is sent as NULL.
    Private Sub AddParms(ByVal cmd As OleDbCommand, ByVal ParmName() As String, ByVal Parm() As String)
        cmd.Parameters.Clear()
        For i As Integer = 0 To Parm.Length - 1
            If ParmName(i) <> "" Then cmd.Parameters.AddWithValue(ParmName(i), If(Parm(i) Is Nothing, CObj(DBNull.Value), Parm(i)))
        Next
    End Sub

    ' Opens a connection of the settings, runs work on a command of it and closes it again.
    Private Function Run(ByVal sql As String, ByVal flag As Boolean, ByVal inipath As String, ByVal work As Action(Of OleDbCommand)) As Boolean
        Dim conMSSSql As New OleDbConnection
        If Not MSSSqlConnect(conMSSSql, flag, inipath) Then Return False
        Try
            conMSSSql.Open()
            Dim cmd As New OleDbCommand(sql, conMSSSql)
            cmd.CommandTimeout = 0
            work(cmd)
        Catch ex As Exception
            ShowError(ex, sql, flag)
            Return False
        Finally
            conMSSSql.Close()
        End Try
        Return True
    End Function

    ''' <summary>Runs one statement on its own connection.</summary>
    Public Function MSSSqlExecuteCommand(ByVal strSql As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return Run(strSql, flag, inipath, Sub(cmd) cmd.ExecuteNonQuery())
    End Function

    ''' <summary>Same as MSSSqlExecuteCommand without any message.</summary>
    Public Function MSSSqlExecuteCommandNonErr(ByVal strSql As String, Optional ByVal inipath As String = "") As Boolean
        Return Run(strSql, False, inipath, Sub(cmd) cmd.ExecuteNonQuery())
    End Function

    Public Function MySqlInsert(ByVal strSql As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return MSSSqlExecuteCommand(strSql, flag, inipath)
    End Function

    Public Function MySqlInsertNonErr(ByVal strSql As String, Optional ByVal inipath As String = "") As Boolean
        Return MSSSqlExecuteCommandNonErr(strSql, inipath)
    End Function

    Public Function MySqlUpdate(ByVal strSql As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return MSSSqlExecuteCommand(strSql, flag, inipath)
    End Function

    Public Function MySqlDelete(ByVal strSql As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return MSSSqlExecuteCommand(strSql, flag, inipath)
    End Function

    ''' <summary>Fills outdsTemp (a new DataSet, empty when the query fails) with the rows of strSql.</summary>
    Public Function MySqlSelect(ByVal strSql As String, ByRef outdsTemp As DataSet, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Dim ds As New DataSet
        outdsTemp = ds
        Return Run(strSql, flag, inipath, Sub(cmd) Call New OleDbDataAdapter(cmd).Fill(ds))
    End Function

    ''' <summary>Runs a stored procedure in a transaction of its own, rolled back when it fails.</summary>
    Public Function ProcExecute(ByVal ProcName As String, ByVal ParmName() As String, ByVal Parm() As String, Optional ByVal timeout As Long = 0, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return Run(ProcName, flag, inipath,
            Sub(cmd)
                cmd.CommandTimeout = CInt(timeout)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = cmd.Connection.BeginTransaction
                For i As Integer = 0 To Parm.Length - 1
                    cmd.Parameters.AddWithValue(ParmName(i), Parm(i))
                Next
                Try
                    cmd.ExecuteNonQuery()
                Catch
                    cmd.Transaction.Rollback()
                    Throw
                End Try
                cmd.Transaction.Commit()
            End Sub)
    End Function

    ''' <summary>Runs a statement with ? markers; ParmName and Parm follow the markers' order.</summary>
    Public Function ParmExecute(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Return Run(sql, flag, inipath,
            Sub(cmd)
                AddParms(cmd, ParmName, Parm)
                cmd.ExecuteNonQuery()
            End Sub)
    End Function

    ''' <summary>As ParmExecute, giving the first column of the first row in returncode ("" when no row; a NULL fails).</summary>
    Public Function ParmExecuteScalar(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef returncode As String, Optional ByVal flag As Boolean = True, Optional ByVal inipath As String = "") As Boolean
        Dim result As String = Nothing
        If Not Run(sql, flag, inipath,
            Sub(cmd)
                AddParms(cmd, ParmName, Parm)
                result = CStr(cmd.ExecuteScalar())
            End Sub) Then Return False
        returncode = result
        Return True
    End Function

    ''' <summary>Runs a statement with ? markers inside the caller's open connection and transaction; the caller commits or rolls back.</summary>
    Public Function ParmExecuteTranSaction(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        Try
            Dim cmd As New OleDbCommand(sql, conMSSSql, tx)
            cmd.CommandTimeout = 0
            AddParms(cmd, ParmName, Parm)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ShowError(ex, sql, flag)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Runs plain SQL inside the caller's open transaction.</summary>
    Public Function MSSSqlExecuteCommandTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        Return ParmExecuteTranSaction(strSql, New String() {}, New String() {}, conMSSSql, tx, flag)
    End Function

    Public Function MySqlInsertTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        Return MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx, flag)
    End Function

    Public Function MySqlUpdateTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        Return MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx, flag)
    End Function

    Public Function MySqlDeleteTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        Return MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx, flag)
    End Function

    ''' <summary>A query inside the caller's transaction (it sees the transaction's own changes); the connection stays open.</summary>
    Public Function MySqlSelectTransaction(ByVal strSql As String, ByRef outdsTemp As DataSet, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal flag As Boolean = True) As Boolean
        outdsTemp = New DataSet
        Try
            Dim cmd As New OleDbCommand(strSql, conMSSSql, tx)
            Call New OleDbDataAdapter(cmd).Fill(outdsTemp)
        Catch ex As Exception
            ShowError(ex, strSql, flag)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Runs a stored procedure inside the caller's transaction; the caller commits or rolls back.</summary>
    Public Function ProcExecuteTransaction(ByVal ProcName As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByVal timeout As Long = 0, Optional ByVal flag As Boolean = True) As Boolean
        Try
            Dim cmd As New OleDbCommand(ProcName, conMSSSql, tx)
            cmd.CommandTimeout = CInt(timeout)
            cmd.CommandType = CommandType.StoredProcedure
            For i As Integer = 0 To Parm.Length - 1
                cmd.Parameters.AddWithValue(ParmName(i), Parm(i))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ShowError(ex, ProcName, flag)
            Return False
        End Try
        Return True
    End Function

End Module
