Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Shared helpers for SQL Server access through OLE DB and SqlClient, with connection settings read
''' from the "database" section of the settings file at inipath. Errors are reported in message
''' boxes, and each method returns False instead of throwing. The bodies are cmn.modMSSSql's, given inipath.
''' </summary>
Public Class modMSSSql

    ''' <summary>
    ''' Builds a SqlConnection from the settings file but does not open it, so the caller must call
    ''' Open and then Close. On False, conMSSSql is left as the caller passed it.
    ''' </summary>
    Public Shared Function GetSQLCLIConnection(inipath As String, ByRef conMSSSql As SqlConnection) As Boolean
        Return Global.cmn.modMSSSql.GetSQLCLIConnection(conMSSSql, True, inipath)
    End Function

    ''' <summary>
    ''' OLE DB counterpart of GetSQLCLIConnection with Provider=SQLOLEDB. It builds the connection
    ''' but does not open it. Every non-transaction method below uses it.
    ''' </summary>
    Public Shared Function MSSSqlConnect(inipath As String, ByRef conMSSSql As OleDbConnection) As Boolean
        Return Global.cmn.modMSSSql.MSSSqlConnect(conMSSSql, True, inipath)
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：MSSSql用　データ処理実行
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加,変更,削除成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MSSSqlExecuteCommand(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MSSSqlExecuteCommand(strSql, True, inipath)
    End Function

    ''' <summary>
    ''' Same as MSSSqlExecuteCommand, but no message is shown for any failure. The caller sees only
    ''' False.
    ''' </summary>
    Public Shared Function MSSSqlExecuteCommandNonErr(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MSSSqlExecuteCommandNonErr(strSql, inipath)
    End Function


    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  追加処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlInsert(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MySqlInsert(strSql, True, inipath)
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  追加処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 追加成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlInsertNonErr(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MySqlInsertNonErr(strSql, inipath)
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  変更処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 変更成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlUpdate(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MySqlUpdate(strSql, True, inipath)
    End Function

    '----------------------------------------------------------------------------------------------------------------
    '-   機能：sql  削除処理
    '-   引数：sql文(String)
    '-   戻値：True(DB 削除成功)
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlDelete(inipath As String, ByVal strSql As String) As Boolean
        Return Global.cmn.modMSSSql.MySqlDelete(strSql, True, inipath)
    End Function




    '----------------------------------------------------------------------------------------------------------------
    '-   機能： sql 照会処理
    '-   引数： 第1引数 O sql文          (ByVal String     )
    '-          第2引数 O 処理結果データセット   (ByRef DataSet    )
    '-   戻値： True（保存成功）           False（保存失敗）
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function MySqlSelect(inipath As String, ByVal strSql As String, ByRef outdsTemp As DataSet) As Boolean
        Return Global.cmn.modMSSSql.MySqlSelect(strSql, outdsTemp, True, inipath)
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
        Return Global.cmn.modMSSSql.ProcExecute(ProcName, ParmName, Parm, timeout, True, inipath)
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
        Return Global.cmn.modMSSSql.ParmExecute(sql, ParmName, Parm, True, inipath)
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
        Return Global.cmn.modMSSSql.ParmExecuteScalar(sql, ParmName, Parm, returncode, True, inipath)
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
        Return Global.cmn.modMSSSql.ParmExecuteTranSaction(sql, ParmName, Parm, conMSSSql, tx)
    End Function

    ''' <summary>
    ''' Runs plain SQL inside the caller's open transaction. It shows the same messages as
    ''' MSSSqlExecuteCommand but leaves the connection and transaction to the caller.
    ''' </summary>
    Public Shared Function MSSSqlExecuteCommandTransaction(ByVal strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Return Global.cmn.modMSSSql.MSSSqlExecuteCommandTransaction(strSql, conMSSSql, tx)
    End Function

    ''' <summary>
    ''' The Insert, Update and Delete transaction variants all forward to
    ''' MSSSqlExecuteCommandTransaction. Only the name differs.
    ''' </summary>
    Public Shared Function MySqlInsertTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Return Global.cmn.modMSSSql.MySqlInsertTransaction(strSql, conMSSSql, tx)
    End Function

    Public Shared Function MySqlUpdateTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Return Global.cmn.modMSSSql.MySqlUpdateTransaction(strSql, conMSSSql, tx)
    End Function

    Public Shared Function MySqlDeleteTransaction(strSql As String, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Return Global.cmn.modMSSSql.MySqlDeleteTransaction(strSql, conMSSSql, tx)
    End Function

    ''' <summary>
    ''' Runs a query inside the caller's transaction, so it can read rows the transaction has
    ''' changed but not yet committed. The connection stays open on both success and failure.
    ''' </summary>
    Public Shared Function MySqlSelectTransaction(ByVal strSql As String, ByRef outdsTemp As DataSet, ByRef conMSSSql As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Return Global.cmn.modMSSSql.MySqlSelectTransaction(strSql, outdsTemp, conMSSSql, tx)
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
        Return Global.cmn.modMSSSql.ProcExecuteTransaction(ProcName, ParmName, Parm, conMSSSql, tx, timeout)
    End Function

End Class
