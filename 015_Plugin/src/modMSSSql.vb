Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Shared helpers for SQL Server access through OLE DB and SqlClient, with connection settings read
''' from the "database" section of the settings file at inipath. Errors are reported in message
''' boxes, and each method returns False instead of throwing.
''' </summary>
Public Class modMSSSql

    ''' <summary>
    ''' Builds a SqlConnection from the settings file but does not open it, so the caller must call
    ''' Open and then Close. On False, conMSSSql is left as the caller passed it.
    ''' </summary>
    Public Shared Function GetSQLCLIConnection(inipath As String, ByRef conMSSSql As SqlConnection) As Boolean
        Dim DbName As String = ""
        Dim Sever As String = ""
        Dim UserID As String = ""
        Dim DbPass As String = ""

        Dim strConString As String

        '初期値定義
        '   設定ファイル読込
        Call cmnModule.GetIniFile(inipath, "database", "database", DbName)
        Call cmnModule.GetIniFile(inipath, "database", "servername", Sever)
        Call cmnModule.GetIniFile(inipath, "database", "userid", UserID)
        Call cmnModule.GetIniFile(inipath, "database", "dbpass", DbPass)

        ' Only servername is required. The user ID and password get defaults below, and the
        ' database name is used as read, even if it is empty.
        If Sever = "" Then '読み込みエラー判定
            MsgBox("設定ファイルにエラーが見つかりました。")
            Return False
        End If

        '   設定不備の項目を初期化
        If UserID = "" Then UserID = "sa"
        If DbPass = "" Then DbPass = "YOUR_DB_PASSWORD"

        '接続文字列設定
        strConString = "Data Source=" & Sever & ";Initial Catalog=" & DbName & ";User ID=" & UserID & ";Password=" & DbPass & ";"
        'データベース接続
        Try
            ' The constructor parses the connection string and throws on a malformed one, which is
            ' why it sits in a Try even though nothing connects here.
            conMSSSql = New SqlConnection(strConString)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' OLE DB counterpart of GetSQLCLIConnection with Provider=SQLOLEDB. It builds the connection
    ''' but does not open it. Every non-transaction method below uses it.
    ''' </summary>
    Public Shared Function MSSSqlConnect(inipath As String, ByRef conMSSSql As OleDbConnection) As Boolean
        Dim DbName As String = ""
        Dim Sever As String = ""
        Dim UserID As String = ""
        Dim DbPass As String = ""

        Dim strConString As String

        '初期値定義
        '   設定ファイル読込
        Call cmnModule.GetIniFile(inipath, "database", "database", DbName)
        Call cmnModule.GetIniFile(inipath, "database", "servername", Sever)
        Call cmnModule.GetIniFile(inipath, "database", "userid", UserID)
        Call cmnModule.GetIniFile(inipath, "database", "dbpass", DbPass)

        If Sever = "" Then '読み込みエラー判定
            MsgBox("設定ファイルにエラーが見つかりました。")
            Return False
        End If

        '   設定不備の項目を初期化
        If UserID = "" Then UserID = "sa"
        If DbPass = "" Then DbPass = "YOUR_DB_PASSWORD"

        '接続文字列設定
        strConString = "Data Source=" & Sever & ";Provider=SQLOLEDB;Initial Catalog=" & DbName & ";User ID=" & UserID & ";Password=" & DbPass & ";"
        'データベース接続
        Try
            conMSSSql = New OleDbConnection(strConString)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：MSSSql用　データ処理実行
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加,変更,削除成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MSSSqlExecuteCommand(inipath As String, ByVal strSql As String) As Boolean
        Dim conMSSSql As New OleDbConnection
        Try
            ' The result is not checked. If the settings cannot be read, the connection has no
            ' connection string, so Open throws and the general Catch reports it.
            Call MSSSqlConnect(inipath, conMSSSql)
            'データベースオープン
            conMSSSql.Open()

            Dim cmd As OleDbCommand = New OleDbCommand(strSql, conMSSSql)
            ' A timeout of 0 removes the limit, so a long statement blocks the UI thread until it
            ' finishes.
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
            conMSSSql.Close()
        Catch eexp As OleDbException
            Dim errMessage As String = ""
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr & _
                    "Message: " & eexp.Errors(index).Message & vbCr & _
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr & _
                    "Source: " & eexp.Errors(index).Source & vbCr & _
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr

                ' SQLSTATE class 23 means an integrity constraint was violated, such as a foreign
                ' key that still points at the row. The Japanese prefix tells the user the data is
                ' in use. All provider errors are listed either way.
                If eexp.Errors(index).SQLState = "23000" Then
                    errCode = "対象データは使われています。"
                End If
            Next index
            If errCode = "" Then
                MessageBox.Show(errMessage)
            Else
                MessageBox.Show(errCode & vbCrLf & errMessage)
            End If
            Return False
        Catch ex As Exception '例外が発生した時
            ' The length check keeps Substring(0, 15) in range. A message of 15 characters or
            ' fewer, such as "Timeout expired", takes the Else branch, which also shows the
            ' failing SQL.
            If ex.Message.Length > 15 Then  '"Duplicate entry >"
                If ex.Message.Substring(0, 15) = "Duplicate entry" Then
                    MessageBox.Show(ex.Message)
                Else
                    MessageBox.Show(ex.Message)
                End If

            Else
                MessageBox.Show(ex.Message & vbCrLf & "エラーSQL：" & strSql)
            End If
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Same as MSSSqlExecuteCommand, but no message is shown for any failure. The caller sees only
    ''' False.
    ''' </summary>
    Public Shared Function MSSSqlExecuteCommandNonErr(inipath As String, ByVal strSql As String) As Boolean
        Dim conMSSSql As New OleDbConnection
        Try
            Call MSSSqlConnect(inipath, conMSSSql)
            'データベースオープン
            conMSSSql.Open()

            Dim cmd As OleDbCommand = New OleDbCommand(strSql, conMSSSql)
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
            conMSSSql.Close()
        Catch ex As Exception '例外が発生した時
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            Return False

        End Try

        Return True
    End Function


    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  追加処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlInsert(inipath As String, ByVal strSql As String) As Boolean

        ' MySqlInsert, MySqlUpdate and MySqlDelete all forward to MSSSqlExecuteCommand. Only the
        ' name differs.
        If Not MSSSqlExecuteCommand(inipath, strSql) Then
            Return False
        End If

        Return True
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  追加処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlInsertNonErr(inipath As String, ByVal strSql As String) As Boolean

        ' The silent variant: a failure is never shown to the user.
        If Not MSSSqlExecuteCommandNonErr(inipath, strSql) Then
            Return False
        End If

        Return True
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  変更処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 変更成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlUpdate(inipath As String, ByVal strSql As String) As Boolean

        If Not MSSSqlExecuteCommand(inipath, strSql) Then
            Return False
        End If

        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  削除処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 削除成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlDelete(inipath As String, ByVal strSql As String) As Boolean
        If Not MSSSqlExecuteCommand(inipath, strSql) Then
            Return False
        End If

        Return True

    End Function




    '----------------------------------------------------------------------------------------------------------------
    '-   機能： sql 照会処理
    '-   引数： 第1引数 O sql文          (ByVal String     )
    '-          第2引数 O 処理結果データセット   (ByRef DataSet    )
    '-   戻値： True（保存成功）           False（保存失敗）
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlSelect(inipath As String, ByVal strSql As String, ByRef outdsTemp As DataSet) As Boolean
        '   宣言
        Dim myAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim Cmd As OleDbCommand
        ' The DataSet is replaced before the Try, so the caller gets an empty DataSet and never
        ' Nothing when the query fails.
        outdsTemp = New DataSet
        Dim conMSSSql As New OleDbConnection

        Try
            Call MSSSqlConnect(inipath, conMSSSql)

            'データベースオープン
            conMSSSql.Open()

            '   データセット作る
            Cmd = New OleDbCommand(strSql, conMSSSql)
            ' Fill leaves an already-open connection open, so the Close after it is still needed.
            myAdapter = New OleDbDataAdapter(Cmd)
            'データセットに指定
            myAdapter.Fill(outdsTemp)
            'データベースクローズ
            conMSSSql.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "エラーSQL：" & strSql)
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            Return False
        End Try
        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：ストアドプロシージャ実行(更新系)
    '-   引数：[In] ProcName   ：ストアド名
    '-     　　[In] ParmName() ：パラメータ名配列
    '-         [In] Parm()     ：値配列
    '-   戻値：True：更新成功 False：更新失敗
    '-  　　 　(あらかじめパラメータ名と値・データ型の配列を　作成しておく)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function ProcExecute(inipath As String, ByVal ProcName As String, ByVal ParmName() As String, ByVal Parm() As String, Optional timeout As Long = 0) As Boolean
        Dim i As Integer
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim conMSSSql As New OleDbConnection

        ' The connection is opened outside any Try, so a failure to connect throws to the caller
        ' instead of returning False.
        If Not MSSSqlConnect(inipath, conMSSSql) Then
            Return False
        End If

        'データベースオープン
        conMSSSql.Open()

        'コマンド生成
        myCmd = New OleDbCommand
        ' CInt throws OverflowException for a timeout outside the Int32 range. A negative value is
        ' rejected by CommandTimeout.
        myCmd.CommandTimeout = CInt(timeout)


        'ストアドプロシージャ設定
        myCmd.Connection = conMSSSql
        ' The procedure runs in its own transaction, so a failure rolls back all of its changes.
        myCmd.Transaction = myCmd.Connection.BeginTransaction
        myCmd.CommandType = CommandType.StoredProcedure
        myCmd.CommandText = ProcName

        myCmd.Parameters.Clear()
        'パラメータ設定
        i = 0
        ' The loop runs over Parm, so ParmName must have at least as many entries as Parm. Unlike
        ' ParmExecute, a Nothing value is passed on unchanged rather than as DBNull.
        For i = 0 To Parm.Length - 1
            myCmd.Parameters.AddWithValue(ParmName(i), Parm(i))
        Next
        'ストアドプロシージャ実行
        Try
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            myCmd.Transaction.Rollback()
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            MessageBox.Show(ex.Message)
            Return False
        End Try

        myCmd.Transaction.Commit()
        If conMSSSql.State = ConnectionState.Open Then
            conMSSSql.Close()
        End If

        Return True

    End Function


    '----------------------------------------------------------------------------------------------------------------
    '-   機能：パラメーター型 sql 実行
    '-   引数：[In] Parameterized Sql
    '-         [In] ParmName() ：パラメータ名配列
    '-         [In] Parm()     ：値配列
    '-   戻値：True：更新成功 False：更新失敗
    '-  　　 　(あらかじめパラメータ名と値・データ型の配列を　作成しておく)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function ParmExecute(inipath As String, ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String) As Boolean
        Dim i As Integer
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim conMSSSql As New OleDbConnection

        If Not MSSSqlConnect(inipath, conMSSSql) Then
            Return False
        End If

        'データベースオープン
        conMSSSql.Open()

        'コマンド生成
        myCmd = New OleDbCommand
        'コマンド設定
        myCmd.Connection = conMSSSql
        ' With OLE DB text commands, parameters bind to '?' placeholders by position and their
        ' names are not used. The order of ParmName and Parm must follow the placeholders in the
        ' SQL.
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = sql
        myCmd.CommandTimeout = 0

        myCmd.Parameters.Clear()
        'パラメータ設定
        i = 0
        ' An entry with an empty name is skipped, so later values move up one position. For
        ' example, names {"@a", "", "@c"} add two parameters, and the second '?' receives @c's
        ' value.
        For i = 0 To Parm.Length - 1
            'パラメータが空の場合 Dbnull値に設定する
            If ParmName(i) <> "" Then
                ' A value of Nothing is sent as DBNull, so the column is set to SQL NULL.
                If Parm(i) Is Nothing Then
                    myCmd.Parameters.AddWithValue(ParmName(i), DBNull.Value)
                Else
                    myCmd.Parameters.AddWithValue(ParmName(i), Parm(i))
                End If
            End If
        Next
        'SQL実行
        Try
            myCmd.ExecuteNonQuery()

        Catch eexp As OleDbException
            Dim errMessage As String = ""
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr & _
                    "Message: " & eexp.Errors(index).Message & vbCr & _
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr & _
                    "Source: " & eexp.Errors(index).Source & vbCr & _
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr
                If eexp.Errors(index).SQLState = "23000" Then
                    errCode = "対象データは使われています。"
                End If
            Next index
            If errCode = "" Then
                MessageBox.Show(errMessage)
            Else
                MessageBox.Show(errCode & vbCrLf & errMessage)
            End If
            Return False

        Catch ex As Exception
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            MessageBox.Show(ex.Message)
            Return False
        End Try


        If conMSSSql.State = ConnectionState.Open Then
            conMSSSql.Close()
        End If
        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：パラメーター型 sql 実行  scalar 戻値　ある場合
    '-   引数：[In] Parameterized Sql
    '-         [In] ParmName() ：パラメータ名配列
    '-         [In] Parm()     ：値配列
    '-   戻値：True：更新成功 False：更新失敗
    '-  　　 　(あらかじめパラメータ名と値・データ型の配列を　作成しておく)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function ParmExecuteScalar(inipath As String, ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef returncode As String) As Boolean
        ' Same as ParmExecute, but returns the first column of the first row in returncode.
        Dim i As Integer
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim conMSSSql As New OleDbConnection
        Dim errMessage As String

        If Not MSSSqlConnect(inipath, conMSSSql) Then
            Return False
        End If

        'データベースオープン
        conMSSSql.Open()

        'コマンド生成
        myCmd = New OleDbCommand
        'コマンド設定
        myCmd.Connection = conMSSSql
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = sql
        myCmd.CommandTimeout = 0

        myCmd.Parameters.Clear()
        'パラメータ設定
        i = 0
        For i = 0 To Parm.Length - 1
            'パラメータが空の場合 Dbnull値に設定する
            If ParmName(i) <> "" Then
                If Parm(i) Is Nothing Then
                    myCmd.Parameters.AddWithValue(ParmName(i), DBNull.Value)
                Else
                    myCmd.Parameters.AddWithValue(ParmName(i), Parm(i))
                End If
            End If
        Next
        'SQL実行
        errMessage = ""
        Try
            ' When no row comes back, CStr(Nothing) gives "". When the first column is NULL,
            ' CStr(DBNull) throws InvalidCastException, which the general Catch reports as a
            ' failure.
            returncode = CStr(myCmd.ExecuteScalar())

        Catch eexp As OleDbException
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr & _
                    "Message: " & eexp.Errors(index).Message & vbCr & _
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr & _
                    "Source: " & eexp.Errors(index).Source & vbCr & _
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr
                If eexp.Errors(index).SQLState = "23000" Then
                    errCode = "対象データは使われています。"
                End If
            Next index
            If errCode = "" Then
                MessageBox.Show(errMessage)
            Else
                MessageBox.Show(errCode & vbCrLf & errMessage)
            End If
            Return False

        Catch ex As Exception '例外が発生した時
            If conMSSSql.State = ConnectionState.Open Then
                conMSSSql.Close()
            End If
            MessageBox.Show(ex.Message)
            Return False
        End Try


        If conMSSSql.State = ConnectionState.Open Then
            conMSSSql.Close()
        End If
        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：パラメーター型 sql 実行  TransSaction ある場合
    '-   引数：[In] Parameterized Sql
    '-         [In] ParmName() ：パラメータ名配列
    '-         [In] Parm()     ：値配列
    '-         [In][out] tx
    '-   戻値：True：更新成功 False：更新失敗
    '-  　　 　(あらかじめパラメータ名と値・データ型の配列を　作成しておく)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function ParmExecuteTranSaction(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        ' The caller owns both conMSSSql and tx. The connection must already be open, and tx must
        ' have been started on it. This method never commits, rolls back or closes. On False the
        ' caller decides whether to roll back.
        Dim i As Integer
        Dim myCmd As OleDbCommand = New OleDbCommand

        'コマンド生成
        myCmd = New OleDbCommand
        'コマンド設定
        myCmd.Connection = conMSSSql
        ' OLE DB refuses to run a command on a connection with a pending local transaction unless
        ' that transaction is assigned to the command.
        myCmd.Transaction = tx
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = sql
        myCmd.CommandTimeout = 0

        myCmd.Parameters.Clear()
        'パラメータ設定
        i = 0
        For i = 0 To Parm.Length - 1
            'パラメータが空の場合 Dbnull値に設定する
            If ParmName(i) <> "" Then
                If Parm(i) Is Nothing Then
                    myCmd.Parameters.AddWithValue(ParmName(i), DBNull.Value)
                Else
                    myCmd.Parameters.AddWithValue(ParmName(i), Parm(i))
                End If
            End If
        Next
        'SQL実行
        Try
            myCmd.ExecuteNonQuery()

        Catch eexp As OleDbException
            Dim errMessage As String = ""
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr & _
                    "Message: " & eexp.Errors(index).Message & vbCr & _
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr & _
                    "Source: " & eexp.Errors(index).Source & vbCr & _
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr

                If eexp.Errors(index).SQLState = "23000" Then
                    errCode = "対象データは使われています。"
                End If
            Next index
            If errCode = "" Then
                MessageBox.Show(errMessage)
            Else
                MessageBox.Show(errCode & vbCrLf & errMessage)
            End If

            Return False

        Catch ex As Exception '例外が発生した時
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Runs plain SQL inside the caller's open transaction. It shows the same messages as
    ''' MSSSqlExecuteCommand but leaves the connection and transaction to the caller.
    ''' </summary>
    Public Shared Function MSSSqlExecuteCommandTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Try
            ' The three-argument constructor assigns tx, which OLE DB requires while a transaction
            ' is pending on the connection.
            Dim cmd As OleDbCommand = New OleDbCommand(strSql, conMSSSql, tx)
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
        Catch eexp As OleDbException
            Dim errMessage As String = ""
            Dim errCode As String = ""
            For index As Integer = 0 To eexp.Errors.Count - 1
                errMessage = errMessage & "Index #" & index.ToString() & vbCr & _
                    "Message: " & eexp.Errors(index).Message & vbCr & _
                    "NativeError: " & eexp.Errors(index).NativeError & vbCr & _
                    "Source: " & eexp.Errors(index).Source & vbCr & _
                    "SQLState: " & eexp.Errors(index).SQLState & vbCr

                If eexp.Errors(index).SQLState = "23000" Then
                    errCode = "対象データは使われています。"
                End If
            Next index
            If errCode = "" Then
                MessageBox.Show(errMessage)
            Else
                MessageBox.Show(errCode & vbCrLf & errMessage)
            End If
            Return False
        Catch ex As Exception '例外が発生した時
            If ex.Message.Length > 15 Then  '"Duplicate entry >"
                If ex.Message.Substring(0, 15) = "Duplicate entry" Then
                    MessageBox.Show(ex.Message)
                Else
                    MessageBox.Show(ex.Message)
                End If

            Else
                MessageBox.Show(ex.Message & vbCrLf & "エラーSQL：" & strSql)
            End If
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' The Insert, Update and Delete transaction variants all forward to
    ''' MSSSqlExecuteCommandTransaction. Only the name differs.
    ''' </summary>
    Public Shared Function MySqlInsertTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        If Not MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx) Then
            Return False
        End If

        Return True
    End Function

    Public Shared Function MySqlUpdateTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        If Not MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx) Then
            Return False
        End If

        Return True
    End Function

    Public Shared Function MySqlDeleteTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        If Not MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Runs a query inside the caller's transaction, so it can read rows the transaction has
    ''' changed but not yet committed. The connection stays open on both success and failure.
    ''' </summary>
    Public Shared Function MySqlSelectTransaction(ByVal strSql As String, ByRef outdsTemp As DataSet, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        '   宣言
        Dim myAdapter As OleDbDataAdapter = New OleDbDataAdapter
        ' No CommandTimeout is set, so the ADO.NET default of 30 seconds applies here, unlike the
        ' other commands in this class.
        Dim Cmd As OleDbCommand = New OleDbCommand(strSql, conMSSSql)
        Cmd.Transaction = tx
        ' The DataSet is replaced before the query runs, so the caller gets an empty DataSet when
        ' it fails.
        outdsTemp = New DataSet

        Try
            myAdapter = New OleDbDataAdapter(Cmd)
            'データセットに指定
            myAdapter.Fill(outdsTemp)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "エラーSQL：" & strSql)
            Return False
        End Try

        Return True

    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：ストアドプロシージャ実行(更新系)  TransSaction ある場合
    '-   引数：[In] ProcName   ：ストアド名
    '-     　　[In] ParmName() ：パラメータ名配列
    '-         [In] Parm()     ：値配列
    '-         [in][out] conMSSSql
    '-         [in][out] tx
    '-   戻値：True：更新成功 False：更新失敗
    '-  　　 　(あらかじめパラメータ名と値・データ型の配列を　作成しておく)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function ProcExecuteTransaction(ByVal ProcName As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction, Optional timeout As Long = 0) As Boolean
        ' Stored-procedure counterpart of ParmExecuteTranSaction. The caller supplies the open
        ' connection and its transaction, and must commit or roll back.
        Dim i As Integer
        Dim myCmd As OleDbCommand = New OleDbCommand
        'コマンド生成
        myCmd = New OleDbCommand
        ' CInt throws OverflowException for a timeout outside the Int32 range, and 0 means no
        ' limit.
        myCmd.CommandTimeout = CInt(timeout)
        'ストアドプロシージャ設定
        myCmd.Connection = conMSSSql
        myCmd.Transaction = tx
        myCmd.CommandType = CommandType.StoredProcedure
        myCmd.CommandText = ProcName

        myCmd.Parameters.Clear()
        'パラメータ設定
        i = 0
        ' ParmName must be at least as long as Parm, and a value of Nothing is passed on
        ' unchanged.
        For i = 0 To Parm.Length - 1
            myCmd.Parameters.AddWithValue(ParmName(i), Parm(i))
        Next

        'ストアドプロシージャ実行
        Try
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function

End Class
