' Copies rows from a restored backup database into a target SQL Server database over OLE DB, and
' manages the temporary database temptakuhai that holds that backup. GetIniFile has to run first:
' it reads server, catalog and login settings from takuhai.ini beside the executable and builds
' connection strings for three shared module-level connections. Those connections point to
' temptakuhai, to the configured target catalog and to master. CreateDataBase, RestoreDataBase and
' DropDataBase work through master to set up and remove temptakuhai, and DataPipe reads from
' temptakuhai and writes into the target, drawing progress into a spreadsheet cell. Each routine
' opens and closes its shared connection itself, so calls on the same connection must not overlap,
' because opening an already open connection throws.
Imports System.Data.OleDb
Module Mod_DB

    Public dbname As String = ""
    Public srvname As String = ""
    Public username As String = ""
    Public pass As String = ""
    Public constring As String = ""
    ''' <summary>
    ''' Source connection, bound by GetIniFile to the temptakuhai catalog; DataPipe reads the backup
    ''' rows through it.
    ''' </summary>
    Public connection_kyu As New OleDbConnection
    ''' <summary>
    ''' Target connection, bound to the catalog named by the database key in the ini file; every
    ''' write in this module goes through it.
    ''' </summary>
    Public connection_new As New OleDbConnection
    ''' <summary>
    ''' Bound to the master catalog, because creating, restoring or dropping temptakuhai cannot run
    ''' from inside that database.
    ''' </summary>
    Public connection_master As New OleDbConnection
    ''' <summary>
    ''' DataPipe calls Update on this after every copied row, so it must be assigned before DataPipe
    ''' runs or the copy loop fails and returns False.
    ''' </summary>
    Public sps As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Creates an empty temptakuhai with its data and log files in the application directory; any
    ''' failure returns False without a message.
    ''' </summary>
    Public Function CreateDataBase() As Boolean

        Dim createsql As String = ""

        createsql = "CREATE DATABASE [temptakuhai] " & _
                    " ON (NAME = N'temptakuhai_data', FILENAME = N'" & My.Application.Info.DirectoryPath & "\temptakuhai_Data.MDF' , SIZE = 5, FILEGROWTH = 10%) LOG ON " & _
                    "(NAME = N'temptakuhai_Log', FILENAME = N'" & My.Application.Info.DirectoryPath & "\temptakuhai_Log.LDF' , SIZE = 1, FILEGROWTH = 10%)"

        Try

            connection_master.Open()

            Dim command As New OleDbCommand
            command.CommandType = CommandType.Text
            command.Connection = connection_master

            command.CommandText = createsql
            command.ExecuteNonQuery()

            connection_master.Close()


        Catch ex As Exception
            If connection_master.State = ConnectionState.Open Then
                connection_master.Close()
            End If

            Return False
        End Try


        Return True
    End Function


    ''' <summary>
    ''' Restores the backup at ls_path into temptakuhai; REPLACE overwrites an existing copy and the
    ''' MOVE clauses relocate the logical files TAKUHAI_Data and TAKUHAI_Log, so the backup must
    ''' contain files with those logical names.
    ''' </summary>
    Public Function RestoreDataBase(ByVal ls_path As String) As Boolean

        Dim createsql As String = ""


        ' Single quotes in the path are doubled so a path such as O'Neil\x.bak stays inside the
        ' N'...' literal.
        createsql = "RESTORE DATABASE [temptakuhai] FROM  DISK = N'" & ls_path.Replace("'", "''") & "' WITH  FILE = 1,  NOUNLOAD ,  STATS = 10,  RECOVERY ,  REPLACE ,  MOVE N'TAKUHAI_Data' TO N'" & My.Application.Info.DirectoryPath & "\temptakuhai_Data.MDF',  " & _
                    "MOVE N'TAKUHAI_Log' TO N'" & My.Application.Info.DirectoryPath & "\temptakuhai_Log.LDF'"

        Try

            connection_master.Open()

            Dim command As New OleDbCommand
            command.CommandType = CommandType.Text
            command.Connection = connection_master

            command.CommandText = createsql
            command.ExecuteNonQuery()

            connection_master.Close()


        Catch ex As Exception
            If connection_master.State = ConnectionState.Open Then
                connection_master.Close()
            End If
            MessageBox.Show("一時データベースへの復元に失敗しました。" & vbCrLf & ex.Message)
            Return False
        End Try


        Return True
    End Function

    ''' <summary>
    ''' Removes temptakuhai through master and reports failure only through the False result.
    ''' </summary>
    Public Function DropDataBase() As Boolean

        Dim dropsql As String = ""

        dropsql = "DROP DATABASE [temptakuhai]"

        Try

            connection_master.Open()

            Dim command As New OleDbCommand
            command.CommandType = CommandType.Text
            command.Connection = connection_master

            command.CommandText = dropsql
            command.ExecuteNonQuery()

            connection_master.Close()


        Catch ex As Exception
            If connection_master.State = ConnectionState.Open Then
                connection_master.Close()
            End If

            Return False
        End Try


        Return True
    End Function

    ''' <summary>
    ''' Runs one non-query statement on the target database and shows the provider's message on
    ''' failure.
    ''' </summary>
    Public Function NewDBExec(ByVal sql As String) As Boolean

        Try
            connection_new.Open()

            Dim command As New OleDbCommand
            command.CommandType = CommandType.Text
            command.Connection = connection_new

            command.CommandText = sql
            command.ExecuteNonQuery()
            connection_new.Close()
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If
            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Copies the result of sql from temptakuhai into newdbtable and then saves it through
    ''' newdbadapter, which is late-bound and needs an Update(DataTable) method. Each source column
    ''' is matched by name, so any column missing from newdbtable makes the copy fail and return
    ''' False. c shows the running row count and prg supplies its range.
    ''' </summary>
    Public Function DataPipe(ByVal sql As String, ByVal newdbtable As DataTable, ByVal newdbadapter As Object, ByRef prg As FarPoint.Win.Spread.CellType.ProgressCellType, ByVal c As FarPoint.Win.Spread.Cell) As Boolean

        Dim kyudbds As New DataSet
        Dim newdbds As DataSet

        Try

            connection_kyu.Open()
            Dim kyudbAdapter As New OleDb.OleDbDataAdapter(sql, connection_kyu)
            kyudbAdapter.Fill(kyudbds)
            connection_kyu.Close()


        Catch ex As Exception
            If connection_kyu.State = ConnectionState.Open Then
                connection_kyu.Close()
            End If

            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & ex.Message)
            kyudbds.Dispose()
            Return False
        End Try

        ' The bar's range is the source row count; an empty result uses 100 instead, and because c
        ' is set to Maximum at the end, zero rows show as 100 of 100.
        prg.Maximum = kyudbds.Tables(0).Rows.Count
        If prg.Maximum = 0 Then
            prg.Maximum = 100
        End If
        ' 1-based row counter: after the third row is added, c shows 3.
        Dim l As Long = 1

        Try

            For Each row As DataRow In kyudbds.Tables(0).Rows

                Dim Row2 As DataRow = newdbtable.NewRow

                For Each col As DataColumn In kyudbds.Tables(0).Columns

                    ' Only columns present in the source are set; any extra column in newdbtable
                    ' keeps its default for the new row.
                    Row2(col.ColumnName) = row(col.ColumnName)

                Next

                newdbtable.Rows.Add(Row2)
                c.Value = l
                ' Forces a repaint after each row so the progress shows while this loop holds the
                ' UI thread.
                sps.Update()
                l += 1
            Next

        Catch ex As Exception
            ' If the copy stops partway, rows already added stay in newdbtable.
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If
            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & ex.Message)
            kyudbds.Dispose()

            Return False
        End Try

        '２００８へ反映書き込み
        Try

            ' All rows are saved in a single Update after the loop; opening first keeps the
            ' connection open across every row's command instead of the adapter opening and
            ' closing it itself.
            connection_new.Open()


            newdbadapter.Update(newdbtable)
            connection_new.Close()


        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If
            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & ex.Message)
            kyudbds.Dispose()

            Return False
        End Try

        kyudbds.Dispose()
        c.Value = prg.Maximum

        Return True
    End Function

    ''' <summary>
    ''' Loads the [database] section of takuhai.ini into the module fields and builds the three
    ''' connection strings. Key names are matched case-insensitively, commented-out keys are
    ''' ignored, and if a key repeats, the last uncommented value wins.
    ''' </summary>
    Public Sub GetIniFile()

        Dim iniFile As cmn.IniFile
        Try
            iniFile = New cmn.IniFile(My.Application.Info.DirectoryPath & "\takuhai.ini", False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        Dim listDb As ArrayList = iniFile.GetKeys("database")
        For Each d In listDb
            Dim lvitem As New ListViewItem

            Select Case d.Name.ToString.ToLower
                Case "database"
                    If d.iscommented Then
                        Continue For
                    End If
                    dbname = d.value
                Case "servername"
                    If d.iscommented Then
                        Continue For
                    End If
                    srvname = d.value
                Case "userid"
                    If d.iscommented Then
                        Continue For
                    End If
                    username = d.value
                Case "dbpass"
                    If d.iscommented Then
                        Continue For
                    End If
                    pass = d.value
                Case Else
                    Continue For
            End Select

        Next

        ' A target catalog of master means the application has not been started since
        ' installation, so setup stops before any connection string is built.
        If dbname.ToLower = "master" Then
            MessageBox.Show("インストール後に起動がされていない可能性があります。" & vbCrLf & "起動を行ってからデータ取り込みを行ってください。")
            Exit Sub
        End If

        ' An early exit leaves the connections without connection strings, so later Open calls
        ' fail.
        If srvname = "" Then
            MessageBox.Show("設定ファイルにエラーが見つかりました。")
            Exit Sub
        End If

        ' An empty user falls back to sa, and an empty password to a fixed default.
        If username = "" Then username = "sa"
        If pass = "" Then pass = "YOUR_DB_PASSWORD"

        ' The three strings differ only in Initial Catalog; constring ends up holding the master
        ' string.
        constring = "Data Source=" & srvname & ";" & "Provider=SQLOLEDB;Initial Catalog=temptakuhai;" & _
                    "User ID=" & username & ";Password=" & pass & ";"
        connection_kyu.ConnectionString = constring

        constring = "Data Source=" & srvname & ";" & "Provider=SQLOLEDB;Initial Catalog=" & dbname & ";" & _
                    "User ID=" & username & ";Password=" & pass & ";"
        connection_new.ConnectionString = constring

        constring = "Data Source=" & srvname & ";" & "Provider=SQLOLEDB;Initial Catalog=master;" & _
                    "User ID=" & username & ";Password=" & pass & ";"
        connection_master.ConnectionString = constring
    End Sub



    ''' <summary>
    ''' Issues the next number from the m_ctrl row for company com (ctrl_id and ctrl_kbn both 'se')
    ''' and returns it in ag_no. A stored 41 becomes 42 and is written back, a stored 999999 wraps
    ''' to 1, and with no row present a row holding 1 is inserted and ag_no is 1.
    ''' </summary>
    Public Function bmf_CtrldtUpd(ByRef ag_no As Int64, ByVal com As String) As Boolean

        Dim i As Integer
        Dim itm As String
        Dim dr As OleDbDataReader
        Dim cmd As New OleDbCommand
        Dim Udcmd As OleDbCommand

        cmd.Connection = connection_new
        cmd.CommandType = CommandType.Text

        itm = "select * from m_ctrl where ctrl_id = 'se' and ctrl_kbn = 'se' and company_cd = ? ;"

        cmd.CommandText = itm
        cmd.Parameters.AddWithValue("@company_cd", com)
        '
        ' 管理マスター初期セット
        '
        Try
            connection_new.Open()
        Catch oleDbEx As Exception
            If connection_new.State = ConnectionState.Open Then connection_new.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Try
            dr = cmd.ExecuteReader()
        Catch oleDbEx As Exception
            If connection_new.State = ConnectionState.Open Then connection_new.Close()
            MessageBox.Show("読み込み失敗")
            Return False
        End Try

        Try
            '
            ' 請求書番号
            '
            If dr.HasRows Then
                ' If several rows match, the number from the last row read is used.
                Do Until Not dr.Read
                    ag_no = CType(dr("ctrl_number"), Int64)
                Loop
                If ag_no = 999999 Then
                    ag_no = 1
                Else
                    ag_no = ag_no + 1
                End If
                ' The reader must be closed before another command runs on this connection,
                ' because a connection allows only one open reader.
                dr.Close()
                '
                ' 更新
                '
                Udcmd = cmd
                Udcmd.CommandText = "update m_ctrl set ctrl_number = " & ag_no.ToString & " where ctrl_id = 'se' and ctrl_kbn = 'se' and company_cd = ? ;"
                Try
                    i = Udcmd.ExecuteNonQuery
                Catch ex As Exception
                    MessageBox.Show("管理マスタの更新に失敗しました。" & vbCrLf & ex.Message)
                    dr.Close()
                    If connection_new.State = ConnectionState.Open Then connection_new.Close()
                    Return False
                End Try


            Else
                dr.Close()
                '
                ' 請求書番号
                '
                cmd.CommandText = "Insert m_ctrl (ctrl_number, ctrl_id, ctrl_kbn, ctrl_explanation,company_cd) Values (1,'se','se','請求書番号',?)"
                Try
                    i = cmd.ExecuteNonQuery
                Catch ex As Exception
                    MessageBox.Show("管理マスタの更新に失敗しました。" & vbCrLf & ex.Message)
                    dr.Close()
                    If connection_new.State = ConnectionState.Open Then connection_new.Close()
                    Return False
                End Try
                ag_no = 1
            End If

            ' Closing an already closed reader has no effect, so this is harmless on both
            ' branches.
            dr.Close()
            connection_new.Close()
        Catch ex As Exception
            MessageBox.Show("管理マスタの確認に失敗しました。" & vbCrLf & ex.Message)
            dr.Close()
            If connection_new.State = ConnectionState.Open Then connection_new.Close()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Runs sql on the target database with positional parameters taken from the paired arrays
    ''' ParmName and Parm. OLE DB binds by position, so the entries with non-empty names must follow
    ''' the order of the ? markers.
    ''' </summary>
    Public Function ParmExecute(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String) As Boolean
        Dim i As Integer
        Dim cmd As New OleDbCommand

        ' This Open is outside the Try, so a connection failure throws to the caller instead of
        ' returning False.
        connection_new.Open()

        cmd = New OleDbCommand
        cmd.Connection = connection_new
        cmd.CommandType = CommandType.Text

        cmd.CommandText = sql
        cmd.Parameters.Clear()
        i = 0
        ' The loop runs to Parm's length, so ParmName must be at least as long; entries with an
        ' empty name are skipped, and a Nothing value is sent as DBNull.
        For i = 0 To Parm.Length - 1
            If ParmName(i) <> "" Then
                If Parm(i) Is Nothing Then
                    cmd.Parameters.AddWithValue(ParmName(i), DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue(ParmName(i), Parm(i))
                End If
            End If
        Next

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If
            MessageBox.Show(ex.Message)
            Return False
        End Try

        If connection_new.State = ConnectionState.Open Then
            connection_new.Close()
        End If

        Return True

    End Function

End Module
