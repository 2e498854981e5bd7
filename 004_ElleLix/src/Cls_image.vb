Imports Plugin

''' <summary>
''' Has no fields of its own. Each database method builds its own connection and command and depends
''' only on the shared settings variables, so an instance carries no state between calls; the one
''' required call order is the one noted for GetPostId.
''' </summary>
Public Class Cls_image
    ''' <summary>
    ''' Returns a DataSet whose first table holds Kiji, Kiji_Memo, Mydate and Tenki of Nisshi rows
    ''' dated from searchval(0) to searchval(1) inclusive, where Kiji or Kiji_Memo contains
    ''' searchval(2), sorted by Mydate. searchval needs at least three elements, and the two dates
    ''' are strings that are converted when the command runs. When webtakuhai is "1", the result
    ''' comes from pbSearchTakuhai instead, and that result has more columns, so callers must not
    ''' rely on a fixed column set.
    ''' </summary>
    Public Function pbSearch(ByVal searchval() As String) As DataSet
        ' portal.ini is looked for in the application directory on every call. When the file is
        ' missing, gs_webtakuhai keeps whatever value an earlier call or other code left in it.
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            ' Only the exact text "1" selects the server path; any other value falls through to
            ' the local database below.
            If gs_webtakuhai = "1" Then
                Return pbSearchTakuhai(searchval, "0")
            End If
        End If

        ' _ds is returned even on failure, so a caller whose query could not run gets a DataSet
        ' with no tables, not Nothing.
        Dim _ds As New DataSet
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _da As OleDb.OleDbDataAdapter
        Dim _sql As String = ""

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                ' The connection string is read from key noubo into g_connect. If portal.ini is
                ' absent, whatever g_connect already holds is used as it is.
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            ' An empty connection string makes Open throw, and the Catch below then returns the
            ' still-empty DataSet.
            _cn.ConnectionString = g_connect
            _cn.Open()
            _sql = ""
            _sql = "SELECT Kiji, Kiji_Memo, Mydate, Tenki " & vbCrLf
            _sql &= "FROM Nisshi " & vbCrLf
            ' Both OR branches repeat the same date range, so a row matches when it is in range
            ' and either Kiji or Kiji_Memo contains the text. Example: with searchval(2) = "abc",
            ' an in-range row with Kiji "xabcy" is returned. An empty searchval(2) turns both
            ' patterns into '%%', which returns every in-range row whose Kiji or Kiji_Memo is not
            ' NULL.
            _sql &= "WHERE ((Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji LIKE '%' + ? + '%')) OR" & vbCrLf
            _sql &= " ((Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji_Memo LIKE '%' + ? + '%')) " & vbCrLf
            _sql &= "ORDER BY Mydate"

            ' The markers are positional. OleDb binds the six parameters in the order they are
            ' added, so the two date/text triples below must stay in the same order as the markers
            ' in the SQL text, and the parameter names are only labels.
            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text
            ' searchval(0), searchval(1) and searchval(2) are each bound twice, once per OR
            ' branch, because a positional marker cannot be reused.
            _cmd.Parameters.Add("@Mydates1", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee2", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@kiji", OleDb.OleDbType.VarWChar).Value = searchval(2)
            _cmd.Parameters.Add("@Mydates3", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee4", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@memo", OleDb.OleDbType.VarWChar).Value = searchval(2)

            _da = New OleDb.OleDbDataAdapter(_cmd)
            ' Fill uses the connection that is already open and leaves it open, which is why the
            ' connection is closed explicitly right after.
            _da.Fill(_ds)

            ' On success, the command and connection are released here and set to Nothing, so the
            ' Finally block finds nothing left to close. After an exception, the Finally block
            ' does this release instead.
            _cn.Close()
            _cmd.Dispose()
            _cmd = Nothing

            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            ' Any exception from opening, binding or filling is shown to the user and swallowed.
            ' The caller can tell a failure from an empty result only by the missing table.
            MsgBox(ex.ToString)
            ' The Finally block still runs after this Return, so the connection is closed before
            ' the caller receives the DataSet.
            Return _ds
        Finally
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                ' _cmd is still set at this point only when an exception skipped the release
                ' inside the Try block.
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                ' Close is skipped for a connection that is already closed, for example when Open
                ' itself threw. Dispose runs in both cases.
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

        Return _ds

    End Function

    ''' <summary>
    ''' Runs the same local query, with the same three-element searchval, as pbSearch. The two
    ''' methods differ only when webtakuhai is "1": this one then delegates to
    ''' pbSearchTakuhaiNoImage, whose result leaves out the gazou column.
    ''' </summary>
    Public Function pbSearchNoImage(ByVal searchval() As String) As DataSet
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                ' The server variant is called with post_type "0", so only rows of that post_type
                ' and of the current company are searched.
                Return pbSearchTakuhaiNoImage(searchval, "0")
            End If
        End If

        Dim _ds As New DataSet
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _da As OleDb.OleDbDataAdapter
        Dim _sql As String = ""

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            _cn.ConnectionString = g_connect
            _cn.Open()
            _sql = ""
            _sql = "SELECT Kiji, Kiji_Memo, Mydate, Tenki " & vbCrLf
            _sql &= "FROM Nisshi " & vbCrLf
            _sql &= "WHERE ((Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji LIKE '%' + ? + '%')) OR" & vbCrLf
            _sql &= " ((Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji_Memo LIKE '%' + ? + '%')) " & vbCrLf
            _sql &= "ORDER BY Mydate"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text
            ' The six values go in marker order: start date, end date and text for the Kiji
            ' branch, then the same three for the Kiji_Memo branch.
            _cmd.Parameters.Add("@Mydates1", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee2", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@kiji", OleDb.OleDbType.VarWChar).Value = searchval(2)
            _cmd.Parameters.Add("@Mydates3", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee4", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@memo", OleDb.OleDbType.VarWChar).Value = searchval(2)

            _da = New OleDb.OleDbDataAdapter(_cmd)
            _da.Fill(_ds)

            _cn.Close()
            _cmd.Dispose()
            _cmd = Nothing

            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            ' As in pbSearch, the error is shown, and a DataSet without tables is returned after
            ' the Finally block has closed the connection.
            MsgBox(ex.ToString)
            Return _ds
        Finally
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

        Return _ds


    End Function

    ''' <summary>
    ''' Adds one local Nisshi row from val: val(0) is the Mydate string, val(1) Tenki, val(2) Kiji
    ''' and val(3) Kiji_Memo, so val needs at least four elements. A non-empty filenames names an
    ''' image file; its bytes go into gazou, and the file is deleted once the row is written. When
    ''' webtakuhai is "1", the work goes to pbInsertTakuhai, which also reads val(4) and val(5) and
    ''' is the only path that assigns id.
    ''' </summary>
    Public Sub pbInsert(ByVal filenames As String, ByVal val() As String, Optional ByRef id As String = Nothing)
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                ' id is passed on ByRef, so the identity that pbInsertTakuhai reads back reaches
                ' this method's caller.
                pbInsertTakuhai(filenames, val, id)
                ' Exit Sub keeps the local insert from running as well after the server insert.
                Exit Sub
            End If
        End If

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            _cn.ConnectionString = g_connect
            _cn.Open()

            _strFilename = filenames
            ' onFlgFlag records that the image branch ran, so the plain insert below is skipped.
            ' The two branches exclude each other, and at most one INSERT runs per call.
            Dim onFlgFlag As Boolean = False

            _sql = ""
            ' In Visual Basic a Nothing string compares equal to "", so passing Nothing for
            ' filenames selects the plain insert, just as an empty string does.
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " ,[gazou]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( @Mydate"
                _sql = _sql & " ,@Tenki"
                _sql = _sql & " ,@Kiji"
                _sql = _sql & " ,@Kiji_Memo"
                _sql = _sql & " ,@gazou"
                _sql = _sql & " )"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                ' Parameters are added in column order (Mydate, Tenki, Kiji, Kiji_Memo, gazou)
                ' because OleDb binds by position, not by the @ names written in the SQL text.
                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                ' The gazou parameter is added first, and its value is filled from the file on the
                ' next lines, before the command runs. If reading the file throws, nothing is
                ' inserted and the Catch below reports the error.
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _cmd.ExecuteNonQuery()


                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If
            End If
            ' Reached when filenames is empty. The insert leaves out gazou, so that column gets
            ' whatever the table supplies for omitted columns.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( @Mydate"
                _sql = _sql & " ,@Tenki"
                _sql = _sql & " ,@Kiji"
                _sql = _sql & " ,@Kiji_Memo"
                _sql = _sql & " )"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _cmd.ExecuteNonQuery()


            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            ' The error is shown and swallowed, so a caller of this Sub cannot tell whether the
            ' row was written.
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Rewrites Tenki, Kiji and Kiji_Memo, and also gazou when filenames is not empty, of every
    ''' local Nisshi row whose Mydate equals val(0). Mydate is only the key here and is never
    ''' changed. val uses the same layout as in pbInsert. A date with no row is not an error:
    ''' ExecuteNonQuery simply affects zero rows.
    ''' </summary>
    Public Sub pbUpdate(ByVal filenames As String, ByVal val() As String)
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                ' The server variant is called with post_type "0", so there only rows of that
                ' post_type and of the current company are updated.
                pbUpdateTakuhai(filenames, val, "0")
                Exit Sub
            End If
        End If
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            _cn.ConnectionString = g_connect
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Tenki] = @Tenki"
                _sql = _sql & " ,[Kiji] = @Kiji"
                _sql = _sql & " ,[Kiji_Memo] = @Kiji_Memo"
                _sql = _sql & " ,[gazou] = @gazou"
                ' Mydate is the last marker in the text, so its parameter is added last, after the
                ' SET values, even though val(0) comes first in the array.
                _sql = _sql & " Where Mydate = @Mydate"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)

                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _cmd.ExecuteNonQuery()


                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If
            End If
            ' Without an image, gazou is left out of SET, so an image already stored on the row is
            ' kept. pbDelImage is the method that clears it.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Tenki] = @Tenki"
                _sql = _sql & " ,[Kiji] = @Kiji"
                _sql = _sql & " ,[Kiji_Memo] = @Kiji_Memo"
                _sql = _sql & " Where Mydate = @Mydate"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)

                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)

                ' The key parameter is added after the three SET values for the same positional
                ' reason as in the image branch above.
                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _cmd.ExecuteNonQuery()

            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Deletes every local Nisshi row dated Mydate and returns True, or returns False after showing
    ''' the error. When webtakuhai is "1", it instead returns the result of pbDeleteTakuhai with
    ''' post_type "0", which first removes the matching web posts of rows that have a postid.
    ''' </summary>
    Public Function pbDelete(ByVal Mydate As DateTime) As Boolean
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                If pbDeleteTakuhai(Mydate, "0") Then
                    Return (True)
                Else
                    Return (False)
                End If
            End If
        End If

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            _cn.ConnectionString = g_connect
            _cn.Open()

            _sql = ""
            _sql = _sql & " Delete From [Nisshi]"
            _sql = _sql & " Where Mydate = @Mydate"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
            _para.Value = Mydate
            ' A date with no matching row still ends in True, because affecting zero rows raises
            ' no error.
            _cmd.ExecuteNonQuery()
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)

            ' Returning False from the Catch still runs the Finally block. The final Return (True)
            ' is reached only when no exception occurred.
            Return (False)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Reads the local Nisshi row for the date IdPrimaryKey: Tenki, Kiji and Kiji_Memo go to
    ''' val(0), val(1) and val(2), find tells whether a row exists, and any gazou bytes are written
    ''' to "temp" &amp; seq in the application directory. The path is returned whether or not an
    ''' image, or even a row, was found, so callers must check that the file exists; only an
    ''' exception returns an empty string. Different seq values give different names, e.g. seq "1"
    ''' gives "temp1", so reads with different seq do not overwrite each other's file.
    ''' </summary>
    Public Function ReturnFile(ByVal IdPrimaryKey As DateTime, ByVal seq As String, ByRef val() As String, ByRef find As Boolean) As String
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                ' The server variant fills val up to val(5) and may replace the caller's array
                ' with a new one, because val is ByRef.
                Return ReturnFileTakuhai(IdPrimaryKey, seq, val, find)
            End If
        End If

        Dim strTempFileName As String = "temp" & seq
        Try
            Dim _cn As New OleDb.OleDbConnection

            ' A file left by an earlier read with the same seq is deleted first, so a row without
            ' an image cannot leave an old picture behind at the returned path.
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\" & strTempFileName) Then
                My.Computer.FileSystem.DeleteFile(Application.Info.DirectoryPath & "\" & strTempFileName)
            End If

            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            ' The connection is opened only inside the inner Try, so the inner Finally disposes it
            ' even when Open fails. The outer Catch then turns that failure into an empty return.
            _cn.ConnectionString = g_connect
            'SQLコマンド作成
            Dim cmd As New OleDb.OleDbCommand
            Try
                cmd.Connection = _cn

                'DB接続
                _cn.Open()

                '一覧を取得する
                Dim sqlText As String = "SELECT gazou"
                sqlText &= " ,[Tenki] "
                sqlText &= " ,[Kiji] "
                sqlText &= " ,[Kiji_Memo] "
                sqlText &= " FROM Nisshi  "
                ' The date goes in as a #-delimited literal instead of a parameter. It is
                ' formatted with the invariant culture, so "/" stays a slash.
                sqlText &= " Where Mydate = #" & IdPrimaryKey.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "# "
                cmd.CommandText = sqlText

                Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()

                Try

                    Dim rowCount As Integer = 0
                    ' Only the first row is read. If several rows share the date, the others are
                    ' ignored, and which row comes first is not fixed because the query has no
                    ' ORDER BY.
                    If dr.HasRows = True Then
                        dr.Read()


                        Try
                            ' When gazou is NULL, the value is DBNull and the conversion to Byte()
                            ' throws. The empty Catch then skips the write, so the temp file
                            ' simply does not exist.
                            Dim data As Byte() = dr.Item("gazou")
                            'バイトデータをファイル書込する 
                            FileHelper.WriteFileByteArray(Application.Info.DirectoryPath & "\" & strTempFileName, data)
                        Catch ex As Exception
                            '画像がない場合
                        End Try

                        ' These assignments convert the column values to String. A NULL in Tenki,
                        ' Kiji or Kiji_Memo fails that conversion; the outer Catch turns this into
                        ' an empty return and leaves find unchanged. The lookup by "Kiji_memo"
                        ' still finds Kiji_Memo because the reader falls back to a
                        ' case-insensitive name match.
                        val(0) = dr.Item("Tenki")
                        val(1) = dr.Item("Kiji")
                        val(2) = dr.Item("Kiji_memo")

                        find = True
                    Else

                        ' With no row, val is left untouched, and the returned path names a file
                        ' that was just deleted or never existed.
                        find = False
                    End If

                Finally
                    dr.Dispose()
                End Try
            Finally
                cmd.Dispose()
                _cn.Dispose()
            End Try

        Catch ex As Exception
            Return ""

        End Try
        Return Application.Info.DirectoryPath & "\" & strTempFileName
    End Function

    ''' <summary>
    ''' Clears the image of every local Nisshi row dated Mydate by setting gazou to NULL and keeps
    ''' all other columns. With webtakuhai "1", it clears the image on the server instead, only on
    ''' post_type "0" rows of the current company.
    ''' </summary>
    Public Sub pbDelImage(ByVal Mydate As DateTime)
        If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
            GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "webtakuhai", gs_webtakuhai)
            If gs_webtakuhai = "1" Then
                pbDelImageTakuhai(Mydate, "0")
                Exit Sub
            End If
        End If
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", g_connect)
            End If
            _cn.ConnectionString = g_connect
            _cn.Open()

            _sql = ""
            _sql = _sql & " Update [Nisshi]"
            ' Setting NULL instead of deleting the row keeps Tenki and Kiji, so a later ReturnFile
            ' still finds the row but writes no temp file.
            _sql = _sql & " Set [gazou] = NULL"
            _sql = _sql & " Where Mydate = @Mydate"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
            _para.Value = Mydate
            _cmd.ExecuteNonQuery()

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Exit Sub inside the Catch still lets the Finally block close and dispose the
            ' connection.
            Exit Sub
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Server version of pbSearch: the same date range and text match, restricted to rows of the
    ''' current company_cd and the given post_type, ordered by Mydate and then id. The result also
    ''' carries gazou, id, postid, public_flg, mod_flg, Kiji_Memo_rtf and Kiji_Memo_html. searchval
    ''' uses the same three-element layout as in pbSearch.
    ''' </summary>
    Public Function pbSearchTakuhai(ByVal searchval() As String, Optional ByVal post_type As String = "0") As DataSet
        Dim _ds As New DataSet
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _da As OleDb.OleDbDataAdapter
        Dim _sql As String = ""

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                ' gs_inipath and gs_company are reloaded on each call when portal.ini exists, and
                ' an empty company_cd read from the file becomes "001". When portal.ini is
                ' missing, both keep their earlier values, empty or not.
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            ' MSSSqlConnect receives gs_inipath and the new connection before Open, so it must run
            ' after the settings above are loaded.
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()
            _sql = ""
            _sql = "SELECT Kiji, Kiji_Memo, Mydate, Tenki, gazou, id, postid, public_flg, mod_flg, Kiji_Memo_rtf, Kiji_Memo_html " & vbCrLf
            _sql &= "FROM Nisshi " & vbCrLf
            ' Each OR branch repeats company_cd and post_type, so both filters apply whichever of
            ' Kiji or Kiji_Memo matches. Without them in one branch, rows of other companies could
            ' match through that branch.
            _sql &= "WHERE ((company_cd = ?) AND (post_type = ?) AND" & vbCrLf
            _sql &= " (Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji LIKE '%' + ? + '%')) OR" & vbCrLf
            _sql &= " ((company_cd = ?) AND (post_type = ?) AND" & vbCrLf
            _sql &= " (Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji_Memo LIKE '%' + ? + '%')) " & vbCrLf
            ' Sorting by id after Mydate gives rows of the same date a fixed order.
            _sql &= "ORDER BY Mydate, id"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text
            ' Ten positional parameters go in marker order: company_cd, post_type, start, end and
            ' text, then the same five again for the second branch. Example: searchval = {start,
            ' end, "abc"} with post_type "0" binds gs_company, "0", start, end and "abc" twice
            ' over.
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@Mydates1", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee2", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@kiji", OleDb.OleDbType.VarWChar).Value = searchval(2)
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@Mydates3", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee4", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@memo", OleDb.OleDbType.VarWChar).Value = searchval(2)

            ' The connection is already open, so Fill leaves it open and the explicit Close below
            ' is still needed.
            _da = New OleDb.OleDbDataAdapter(_cmd)
            _da.Fill(_ds)

            _cn.Close()
            _cmd.Dispose()
            _cmd = Nothing

            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return _ds
        Finally
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

        Return _ds
    End Function
    ''' <summary>
    ''' Uses the same filter, order and ten parameters as pbSearchTakuhai, but gazou is left out of
    ''' the column list, so the DataSet carries no image bytes.
    ''' </summary>
    Public Function pbSearchTakuhaiNoImage(ByVal searchval() As String, Optional ByVal post_type As String = "0") As DataSet
        Dim _ds As New DataSet
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _da As OleDb.OleDbDataAdapter
        Dim _sql As String = ""

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            ' As in pbSearchTakuhai, the connection is prepared only after gs_inipath and
            ' gs_company are loaded.
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()
            _sql = ""
            _sql = "SELECT Kiji, Kiji_Memo, Mydate, Tenki, id, postid, public_flg, mod_flg, Kiji_Memo_rtf, Kiji_Memo_html " & vbCrLf
            _sql &= "FROM Nisshi " & vbCrLf
            _sql &= "WHERE ((company_cd = ?) AND (post_type = ?) AND" & vbCrLf
            _sql &= " (Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji LIKE '%' + ? + '%')) OR" & vbCrLf
            _sql &= " ((company_cd = ?) AND (post_type = ?) AND" & vbCrLf
            _sql &= " (Mydate BETWEEN ? AND ?) AND" & vbCrLf
            _sql &= " (Kiji_Memo LIKE '%' + ? + '%')) " & vbCrLf
            _sql &= "ORDER BY Mydate, id"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@Mydates1", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee2", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@kiji", OleDb.OleDbType.VarWChar).Value = searchval(2)
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@Mydates3", OleDb.OleDbType.DBDate).Value = searchval(0)
            _cmd.Parameters.Add("@Mydatee4", OleDb.OleDbType.DBDate).Value = searchval(1)
            _cmd.Parameters.Add("@memo", OleDb.OleDbType.VarWChar).Value = searchval(2)

            _da = New OleDb.OleDbDataAdapter(_cmd)
            _da.Fill(_ds)

            _cn.Close()
            _cmd.Dispose()
            _cmd = Nothing

            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return _ds
        Finally
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

        Return _ds
    End Function

    ''' <summary>
    ''' Server version of pbInsert: adds one Nisshi row stamped with the current company_cd and
    ''' returns the new identity in id. val carries six entries: val(0) Mydate, val(1) Tenki, val(2)
    ''' Kiji, val(3) Kiji_Memo, val(4) Kiji_Memo_rtf and val(5) Kiji_Memo_html. post_type is not in
    ''' the column list, so the row gets whatever the table supplies for it; pbInsertPost is the
    ''' variant that sets it.
    ''' </summary>
    Public Sub pbInsertTakuhai(ByVal filenames As String, ByVal val() As String, Optional ByRef id As String = Nothing)
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " ,[gazou]"
                _sql = _sql & " ,[company_cd]"
                _sql = _sql & " ,[Kiji_Memo_rtf]"
                _sql = _sql & " ,[Kiji_Memo_html]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( ?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?, ?, ?"
                ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch on this connection, so
                ' the identity returned is the one generated by this insert in this scope, not one
                ' from another session.
                _sql = _sql & " );SELECT SCOPE_IDENTITY();"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                ' Parameters follow the column list, with company_cd sixth, taken from gs_company,
                ' between gazou and the two memo formats. The rtf and html values come from val(4)
                ' and val(5), so an array shorter than six elements fails here.
                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)

                ' ExecuteScalar returns the first column of the first result row, which is the
                ' identity from the SELECT. Assigning it to the String id converts it; e.g. an
                ' identity of 42 arrives as "42".
                id = _cmd.ExecuteScalar

                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If

            End If
            ' Without an image, gazou drops out and seven markers remain for seven columns. The
            ' identity is read back the same way.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " ,[company_cd]"
                _sql = _sql & " ,[Kiji_Memo_rtf]"
                _sql = _sql & " ,[Kiji_Memo_html]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( ?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?, ?, ?"
                _sql = _sql & " );SELECT SCOPE_IDENTITY();"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)

                id = _cmd.ExecuteScalar
            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            ' If anything before ExecuteScalar throws, id keeps the value the caller passed in, so
            ' it must not be read as a new identity after an error.
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Rows are matched by date, post_type and the current company_cd.
    ''' </summary>
    Public Sub pbUpdateTakuhai(ByVal filenames As String, ByVal val() As String, Optional ByVal post_type As String = "0")
        ' val uses the six-entry layout of pbInsertTakuhai. val(0) only locates rows and is never
        ' written, so a row's date cannot be changed here; pbUpdatePost can change it. Every
        ' matching row is updated, so all rows of one date receive the same new values.
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Tenki] = ?"
                _sql = _sql & " ,[Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[gazou] = ?"
                _sql = _sql & " ,[company_cd] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                ' The WHERE placeholders come last, so @Mydate, @post_type and @company_cd are added
                ' after all SET values.
                _sql = _sql & " Where Mydate = ? and post_type = ? and company_cd = ? "

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                ' gs_company is bound twice, once as the new company_cd in SET and once in the
                ' WHERE clause. The nine markers take seven SET values followed by the three keys.
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)

                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar)
                _para.Value = post_type
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                ' Zero matching rows is not an error: ExecuteNonQuery reports zero affected rows,
                ' and that count is not checked.
                _cmd.ExecuteNonQuery()

                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If
            End If
            ' Without an image, gazou is left out of SET, so a stored image survives the update;
            ' pbDelImageTakuhai clears it.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Tenki] = ?"
                _sql = _sql & " ,[Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[company_cd] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                _sql = _sql & " Where Mydate = ? and post_type = ? and company_cd = ? "

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)

                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar)
                _para.Value = post_type
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _cmd.ExecuteNonQuery()
            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Deletes the current company's server rows for Mydate and post_type, after first removing
    ''' their web posts. The order is fixed: load the settings, let GetPostId collect ids and delete
    ''' the earlier web posts, delete the last row's web post, and only then delete the rows. Any
    ''' web failure returns False before a row is deleted. GetPostId looks only at post_type '0', so
    ''' with no such row for the date this returns False and deletes nothing, whatever post_type was
    ''' passed.
    ''' </summary>
    Public Function pbDeleteTakuhai(ByVal Mydate As DateTime, Optional ByVal post_type As String = "0") As Boolean
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String
        Dim post_id As Long
        Dim id As Long

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If

            ' GetPostId uses the gs_inipath and gs_company loaded just above; calling it before
            ' that load would query with stale settings.
            If GetPostId(Mydate, id, post_id) = False Then
                Return (False)
            End If
            ' A postid of 0 means GetPostId found NULL or empty there, so there is no web post to
            ' remove for that row.
            If post_id <> 0 Then
                If DelWebData(id, post_id) = False Then
                    Return (False)
                End If
            End If
            ' The database is opened only after every web deletion succeeded, so a web failure
            ' leaves all rows in place.
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _sql = ""
            _sql = _sql & " Delete From [Nisshi]"
            _sql = _sql & " Where Mydate = ? and post_type = ? and company_cd = ? "

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            ' Marker order is Mydate, post_type, company_cd. post_type here is the argument, while
            ' GetPostId always filtered on '0'.
            _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
            _para.Value = Mydate
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            ' Deletes every row of the current company with that date and post_type. GetPostId
            ' has already removed the web posts of all but the last of them.
            _cmd.ExecuteNonQuery()
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            ' Exceptions thrown inside GetPostId also land here, because it has no Catch of its
            ' own.
            MsgBox(ex.ToString)

            Return (False)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
        Return (True)
    End Function
    ''' <summary>
    ''' Server version of ReturnFile: reads the first post_type '0' row of the current company for
    ''' the date and writes its gazou to the temp file. It fills val(0) Tenki, val(1) Kiji, val(2)
    ''' Kiji_Memo, val(3) Kiji_Memo_rtf, val(4) Kiji_Memo_html and val(5) id. The returned path and
    ''' find follow the same rules as in ReturnFile, including the empty return when any of these
    ''' columns is NULL.
    ''' </summary>
    Public Function ReturnFileTakuhai(ByVal IdPrimaryKey As DateTime, ByVal seq As String, ByRef val() As String, ByRef find As Boolean) As String

        Dim strTempFileName As String = "temp" & seq
        Try
            Dim _cn As New OleDb.OleDbConnection

            ' The old temp file is removed before the settings are even read, so no earlier image
            ' is left at that path after this call, whatever happens later.
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\" & strTempFileName) Then
                My.Computer.FileSystem.DeleteFile(Application.Info.DirectoryPath & "\" & strTempFileName)
            End If

            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            'SQLコマンド作成
            Dim cmd As New OleDb.OleDbCommand
            Try
                cmd.Connection = _cn

                'DB接続
                _cn.Open()

                '一覧を取得する
                Dim sqlText As String = "SELECT gazou"
                sqlText &= " ,[Tenki] "
                sqlText &= " ,[Kiji] "
                sqlText &= " ,[Kiji_Memo] "
                sqlText &= " ,[Kiji_Memo_rtf] "
                sqlText &= " ,[Kiji_Memo_html] "
                sqlText &= " ,[id] "
                sqlText &= " FROM Nisshi  "
                ' The date is embedded as a 'yyyy/MM/dd' string instead of being bound. It is
                ' formatted with the invariant culture, so "/" stays a slash.
                sqlText &= " Where Mydate = '" & IdPrimaryKey.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "' and "
                ' Only post_type '0' rows of the current company are read, whatever post_type the
                ' caller has in mind.
                sqlText &= " post_type = '0' and company_cd = ?"
                cmd.CommandText = sqlText
                ' Only company_cd is bound: the date and post_type are already in the text, so
                ' this is the single positional parameter.
                cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company

                Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()

                Try

                    Dim rowCount As Integer = 0
                    If dr.HasRows = True Then
                        dr.Read()


                        Try
                            Dim data As Byte() = dr.Item("gazou")
                            'バイトデータをファイル書込する 
                            FileHelper.WriteFileByteArray(Application.Info.DirectoryPath & "\" & strTempFileName, data)
                        Catch ex As Exception
                            '画像がない場合
                        End Try
                        ' val is ByRef. An array of six or fewer elements is replaced by a new
                        ' six-element array (indices 0 to 5), which drops anything the caller had
                        ' put in it. A longer array is kept, and only its first six entries are
                        ' overwritten. Example: a caller passing New String(2) {} gets back a new
                        ' array of length 6.
                        If val.Length <= 6 Then
                            ReDim val(5)
                        End If
                        val(0) = dr.Item("Tenki")
                        val(1) = dr.Item("Kiji")
                        val(2) = dr.Item("Kiji_memo")
                        val(3) = dr.Item("Kiji_Memo_rtf")
                        val(4) = dr.Item("Kiji_Memo_html")
                        val(5) = dr.Item("id")
                        find = True
                    Else

                        find = False
                    End If

                Finally
                    dr.Dispose()
                End Try
            Finally
                cmd.Dispose()
                _cn.Dispose()
            End Try

        Catch ex As Exception
            Return ""

        End Try
        Return Application.Info.DirectoryPath & "\" & strTempFileName
    End Function
    ''' <summary>
    ''' Server version of pbDelImage: sets gazou to NULL on the current company's rows with this
    ''' date and post_type and keeps the other columns.
    ''' </summary>
    Public Sub pbDelImageTakuhai(ByVal Mydate As DateTime, Optional ByVal post_type As String = "0")

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _sql = ""
            _sql = _sql & " Update [Nisshi]"
            _sql = _sql & " Set [gazou] = NULL"
            _sql = _sql & " Where Mydate = ? and post_type = ? and company_cd = ?"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
            _para.Value = Mydate
            _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar).Value = post_type
            _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _cmd.ExecuteNonQuery()

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Asks the web side to delete one post and reports success as a Boolean. The request text
    ''' carries id and postid; e.g. id 5 and postid 11 give " &lt;root&gt;
    ''' &lt;nissi&gt;&lt;id&gt;5&lt;/id&gt;&lt;postid&gt;11&lt;/postid&gt;&lt;/nissi&gt;
    ''' &lt;/root&gt; ". This text is passed to Cls_upload.SignOn, and its result goes to
    ''' Cls_upload.WebUpload with selected_id "nissi". A False from WebUpload, or an ahash entry for
    ''' this id that is not "ok", shows a failure message and returns False; an ahash without an
    ''' entry for the id counts as success.
    ''' </summary>
    Public Function DelWebData(ByVal id As Long, ByVal postid As Long) As Boolean
        Dim sval As String = ""
        sval = " <root> "
        sval &= "<nissi>"
        sval &= "<id>" & id.ToString & "</id>"
        sval &= "<postid>" & postid.ToString & "</postid>"
        sval &= "</nissi>"
        sval &= " </root> "

        ' ahash is handed to WebUpload and then searched for an entry keyed by the Long id, so
        ' only an entry under that same key is checked.
        Dim ahash As New Hashtable

        Dim sign As String = ElleLix.Cls_upload.SignOn("nissidel", sval, "updPost", "")

        Dim selected_id As String = "nissi"
        Dim msg As String = ""
        ' The msg text from WebUpload is not shown; the user sees only the fixed failure message.
        If Not ElleLix.Cls_upload.WebUpload(sign, selected_id, ahash, msg) Then
            MessageBox.Show("webデータの削除に失敗しました。")
            Return False
        Else
            If ahash.ContainsKey(id) Then
                ' The entry is compared with "ok" as text, and any other value is treated as
                ' failure.
                If ahash.Item(id) <> "ok" Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Return False
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Looks up id and postid of the current company's post_type '0' rows dated Mydate, and returns
    ''' False when no such row exists. It does not load settings itself: it relies on gs_inipath and
    ''' gs_company having been loaded by the caller, as pbDeleteTakuhai does.
    ''' </summary>
    Private Function GetPostId(ByVal Mydate As DateTime, ByRef id As Long, ByRef postid As Long) As Boolean
        Dim _ds As New DataSet
        ' The date is written into the text in invariant "yyyy/MM/dd" form, as in
        ' ReturnFileTakuhai, and post_type '0' is fixed, so company_cd is the only parameter.
        Dim _sql As String = "Select id, postid From Nisshi where Mydate = '" & Mydate.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "' and post_type = '0' and company_cd = ?"
        Dim myRow As System.Data.DataRow
        Dim _cn As New OleDb.OleDbConnection
        ' The adapter opens and closes this connection itself during Fill, so it is never opened
        ' here. Dispose in the Finally releases it even when Fill throws, and that exception then
        ' passes on to the caller.
        MSSSqlConnect(gs_inipath, _cn)
        Try
            Dim _da As New OleDb.OleDbDataAdapter(_sql, _cn)
            _da.SelectCommand.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company
            _da.Fill(_ds)
        Finally
            _cn.Dispose()
        End Try

        ' Returning False here lets pbDeleteTakuhai stop before deleting anything.
        If _ds.Tables(0).Rows.Count <= 0 Then
            Return False
        End If
        ' Every row for the date is visited. The web posts of all rows but the last are deleted
        ' here, and the last row's id and postid come back.
        postid = 0
        ' Example with rows (id 5, postid 11), (id 6, NULL) and (id 7, postid 13) in that order.
        ' The first pass deletes nothing and keeps 5/11. The second deletes web post 11 of id 5
        ' and keeps 6/0. The third skips because postid is 0 and keeps 7/13, which go back to the
        ' caller. The order is the one the server returns, since there is no ORDER BY.
        For Each myRow In _ds.Tables(0).Rows
            If postid <> 0 Then
                If DelWebData(id, postid) = False Then
                    Return False
                End If
            End If
            id = myRow.Item("id")
            ' ToString of a DBNull is an empty string, and in Visual Basic an empty string equals
            ' Nothing, so both a NULL and an empty postid give 0.
            If myRow.Item("postid").ToString <> Nothing Then
                postid = myRow.Item("postid")
            Else
                postid = 0
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Updates the m_syohin row whose syohin_cd equals id within the current company: val(0) Kiji,
    ''' val(1) Kiji_Memo, val(2) Kiji_Memo_rtf and val(3) Kiji_Memo_html, plus gazou from filenames
    ''' when that is not empty. This index layout differs from the one ReturnFileSyohin fills, so
    ''' values read there must be rearranged before they are passed back here.
    ''' </summary>
    Public Sub pbUpdateSyohin(ByVal filenames As String, ByVal val() As String, ByVal id As String)
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " Update [m_syohin]"
                _sql = _sql & " Set "
                _sql = _sql & " [Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[gazou] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                _sql = _sql & " Where syohin_cd = ? AND [company_cd] = ?"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                ' Marker order is Kiji, Kiji_Memo, gazou, Kiji_Memo_rtf, Kiji_Memo_html, then
                ' syohin_cd and company_cd. The parameter named @id binds to syohin_cd.
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.VarWChar)
                _para.Value = id
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _cmd.ExecuteNonQuery()


                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If
            End If
            ' Without an image, gazou stays out of SET, so the product's stored image is kept;
            ' pbDelImageSyohin clears it.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " Update [m_syohin]"
                _sql = _sql & " Set "
                _sql = _sql & " [Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                _sql = _sql & " Where syohin_cd = ? and [company_cd] = ?"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.VarWChar)
                _para.Value = id
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _cmd.ExecuteNonQuery()
            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Reads the current company's m_syohin row whose syohin_cd is IdPrimaryKey and writes its
    ''' gazou to the temp file. It fills val(1) Kiji, val(2) Kiji_Memo, val(5) Kiji_Memo_rtf and
    ''' val(6) Kiji_Memo_html, so val needs at least seven elements, and leaves the other slots as
    ''' they were. There is no find flag: when no row matches, val is untouched and the returned
    ''' path names a file that does not exist.
    ''' </summary>
    Public Function ReturnFileSyohin(ByVal IdPrimaryKey As String, ByVal seq As String, ByRef val() As String) As String

        Dim strTempFileName As String = "temp" & seq
        Try
            Dim _cn As New OleDb.OleDbConnection

            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\" & strTempFileName) Then
                My.Computer.FileSystem.DeleteFile(Application.Info.DirectoryPath & "\" & strTempFileName)
            End If

            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            'SQLコマンド作成
            Dim cmd As New OleDb.OleDbCommand
            Try
                cmd.Connection = _cn

                'DB接続
                _cn.Open()

                '一覧を取得する
                Dim sqlText As String = "SELECT gazou"
                sqlText &= " ,[Kiji] "
                sqlText &= " ,[Kiji_Memo] "
                sqlText &= " ,[Kiji_Memo_rtf] "
                sqlText &= " ,[Kiji_Memo_html] "
                sqlText &= " FROM m_syohin  "
                sqlText &= " Where syohin_cd = ? And company_cd = ?"
                cmd.CommandText = sqlText
                ' Both values are bound positionally, syohin_cd first, in the same order as the
                ' markers.
                cmd.Parameters.Add("@syohin_cd", OleDb.OleDbType.VarWChar).Value = IdPrimaryKey.ToString
                cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar).Value = gs_company

                Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()

                Try

                    Dim rowCount As Integer = 0
                    If dr.HasRows = True Then
                        dr.Read()


                        Try
                            Dim data As Byte() = dr.Item("gazou")
                            'バイトデータをファイル書込する 
                            FileHelper.WriteFileByteArray(Application.Info.DirectoryPath & "\" & strTempFileName, data)
                        Catch ex As Exception
                            '画像がない場合
                        End Try
                        val(1) = dr.Item("Kiji")
                        val(2) = dr.Item("Kiji_memo")
                        val(5) = dr.Item("Kiji_memo_rtf")
                        val(6) = dr.Item("Kiji_memo_html")
                    End If

                Finally
                    dr.Dispose()
                End Try
            Finally
                cmd.Dispose()
                _cn.Dispose()
            End Try

        Catch ex As Exception
            Return ""

        End Try
        Return Application.Info.DirectoryPath & "\" & strTempFileName
    End Function
    ''' <summary>
    ''' Sets gazou to NULL on the current company's m_syohin row with this syohin_cd and keeps the
    ''' other columns.
    ''' </summary>
    Public Sub pbDelImageSyohin(ByVal id As String)

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _sql = ""
            _sql = _sql & " Update [m_syohin]"
            ' A later ReturnFileSyohin for this product then fills val but writes no temp file.
            _sql = _sql & " Set [gazou] = NULL"
            _sql = _sql & " Where syohin_cd = ? And company_cd = ? "

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@syohin_cd", OleDb.OleDbType.VarWChar)
            _para.Value = id
            _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
            _para.Value = gs_company
            _cmd.ExecuteNonQuery()

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' 投稿を行う関数
    ''' </summary>
    Public Sub pbInsertPost(ByVal filenames As String, ByVal val() As String, ByRef id As String, Optional ByVal post_type As String = "0")
        ' Works like pbInsertTakuhai but also writes post_type, so rows of post types other than
        ' "0" can be created. id is required here and receives the new identity as text. val uses
        ' the same six-entry layout.
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " ,[gazou]"
                _sql = _sql & " ,[company_cd]"
                _sql = _sql & " ,[post_type]"
                _sql = _sql & " ,[Kiji_Memo_rtf]"
                _sql = _sql & " ,[Kiji_Memo_html]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( ?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                ' Nine markers for nine columns. post_type sits seventh, between company_cd and
                ' Kiji_Memo_rtf, and the Add calls below keep that order.
                _sql = _sql & " ,?,?,?"
                _sql = _sql & " );SELECT SCOPE_IDENTITY();"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar)
                _para.Value = post_type
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)

                id = _cmd.ExecuteScalar

                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If

            End If
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " INSERT INTO [Nisshi]"
                _sql = _sql & " ([Mydate]"
                _sql = _sql & " ,[Tenki]"
                _sql = _sql & " ,[Kiji]"
                _sql = _sql & " ,[Kiji_Memo]"
                _sql = _sql & " ,[company_cd]"
                _sql = _sql & " ,[post_type]"
                _sql = _sql & " ,[Kiji_Memo_rtf]"
                _sql = _sql & " ,[Kiji_Memo_html]"
                _sql = _sql & " )"
                _sql = _sql & " VALUES "
                _sql = _sql & " ( ?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?"
                _sql = _sql & " ,?,?,?"
                _sql = _sql & " );SELECT SCOPE_IDENTITY();"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@post_type", OleDb.OleDbType.VarWChar)
                _para.Value = post_type
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)


                ' As in pbInsertTakuhai, id is set only when this call returns; after an exception
                ' it still holds the caller's value.
                id = _cmd.ExecuteScalar
            End If
            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' 投稿の更新を行う関数
    ''' </summary>
    Public Sub pbUpdatePost(ByVal filenames As String, ByVal val() As String, ByVal id As Long)
        ' Updates one Nisshi row chosen by its id, unlike pbUpdateTakuhai, which matches by date.
        ' Here val(0) is written into Mydate, so the row's date can change, and company_cd is set
        ' to the current company whatever it held before; post_type is left as it is. The same
        ' six-entry val layout applies.
        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _bytData() As Byte
        Dim _sql As String
        Dim _strFilename As String


        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _strFilename = filenames
            Dim onFlgFlag As Boolean = False

            _sql = ""
            If filenames <> "" Then
                onFlgFlag = True
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Mydate] = ?"
                _sql = _sql & " ,[Tenki] = ?"
                _sql = _sql & " ,[Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[gazou] = ?"
                _sql = _sql & " ,[company_cd] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                ' Only id is in the WHERE clause, so the update is not limited to the current
                ' company.
                _sql = _sql & " Where id = ?"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@gazou", OleDb.OleDbType.VarBinary)
                'ファイルデータをバイト配列へ変換 
                _bytData = FileHelper.ReturnFileByteArray(_strFilename)
                _para.Value = _bytData
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)
                ' id is bound as Decimal, and a Long converts to Decimal without loss.
                _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.Decimal)
                _para.Value = id
                _cmd.ExecuteNonQuery()

                '画像を削除
                If My.Computer.FileSystem.FileExists(_strFilename) Then
                    My.Computer.FileSystem.DeleteFile(_strFilename)
                End If
            End If
            ' Without an image, gazou is left out of SET and any stored image is kept;
            ' pbDelImagePost clears it.
            If Not onFlgFlag Then
                _sql = ""
                _sql = _sql & " Update [Nisshi]"
                _sql = _sql & " Set "
                _sql = _sql & " [Mydate] = ?"
                _sql = _sql & " ,[Tenki] = ?"
                _sql = _sql & " ,[Kiji] = ?"
                _sql = _sql & " ,[Kiji_Memo] = ?"
                _sql = _sql & " ,[company_cd] = ?"
                _sql = _sql & " ,[Kiji_Memo_rtf] = ?"
                _sql = _sql & " ,[Kiji_Memo_html] = ?"
                _sql = _sql & " Where id = ?"

                _cmd = New OleDb.OleDbCommand(_sql, _cn)
                _cmd.Parameters.Clear()
                _cmd.CommandType = CommandType.Text

                _para = _cmd.Parameters.Add("@Mydate", OleDb.OleDbType.DBDate)
                _para.Value = val(0)
                _para = _cmd.Parameters.Add("@Tenki", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(1)
                _para = _cmd.Parameters.Add("@Kiji", OleDb.OleDbType.VarWChar, 255)
                _para.Value = val(2)
                _para = _cmd.Parameters.Add("@Kiji_Memo", OleDb.OleDbType.VarWChar)
                _para.Value = val(3)
                _para = _cmd.Parameters.Add("@company_cd", OleDb.OleDbType.VarWChar)
                _para.Value = gs_company
                _para = _cmd.Parameters.Add("@Kiji_Memo_rtf", OleDb.OleDbType.VarWChar)
                _para.Value = val(4)
                _para = _cmd.Parameters.Add("@Kiji_Memo_html", OleDb.OleDbType.VarWChar)
                _para.Value = val(5)
                _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.Decimal)
                _para.Value = id
                _cmd.ExecuteNonQuery()
            End If

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Reads the Nisshi row with the given id, regardless of company or post_type, and writes its
    ''' gazou to the temp file. It fills val(0) Tenki, val(1) Kiji, val(2) Kiji_Memo, val(3) Mydate
    ''' as text, val(4) postid, val(5) Kiji_Memo_rtf and val(6) Kiji_Memo_html, so val needs seven
    ''' elements. There is no find flag: when no row matches, val stays as it was.
    ''' </summary>
    Public Function ReturnFilePost(ByVal IdPrimaryKey As Long, ByVal seq As String, ByRef val() As String) As String

        Dim strTempFileName As String = "temp" & seq
        Try
            Dim _cn As New OleDb.OleDbConnection
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\" & strTempFileName) Then
                My.Computer.FileSystem.DeleteFile(Application.Info.DirectoryPath & "\" & strTempFileName)
            End If

            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            'SQLコマンド作成
            Dim cmd As New OleDb.OleDbCommand
            Try
                cmd.Connection = _cn

                'DB接続
                _cn.Open()

                '一覧を取得する
                Dim sqlText As String = "SELECT gazou"
                sqlText &= " ,[Mydate] "
                sqlText &= " ,[Tenki] "
                sqlText &= " ,[Kiji] "
                sqlText &= " ,[Kiji_Memo] "
                sqlText &= " ,[postid] "
                sqlText &= " ,[Kiji_Memo_rtf] "
                sqlText &= " ,[Kiji_Memo_html] "
                sqlText &= " FROM Nisshi  "
                ' IdPrimaryKey is a Long, so its text holds only digits and an optional minus
                ' sign; it goes into the text instead of a parameter.
                sqlText &= " Where id = " & IdPrimaryKey.ToString
                cmd.CommandText = sqlText

                Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()

                Try

                    Dim rowCount As Integer = 0
                    If dr.HasRows = True Then
                        dr.Read()


                        Try
                            Dim data As Byte() = dr.Item("gazou")
                            'バイトデータをファイル書込する 
                            FileHelper.WriteFileByteArray(Application.Info.DirectoryPath & "\" & strTempFileName, data)
                        Catch ex As Exception
                            '画像がない場合
                        End Try
                        val(0) = dr.Item("Tenki")
                        val(1) = dr.Item("Kiji")
                        val(2) = dr.Item("Kiji_memo")
                        ' No culture is given here, unlike the date literals in the queries above,
                        ' so the "/" in the pattern becomes the current culture's date separator;
                        ' under a culture that uses "-", the text shows dashes.
                        val(3) = CDate(dr.Item("Mydate")).ToString("yyyy/MM/dd")
                        ' A NULL postid gives an empty ToString, which equals Nothing in Visual
                        ' Basic, so val(4) becomes Nothing; otherwise the postid is stored as
                        ' text.
                        If dr.Item("postid").ToString <> Nothing Then
                            val(4) = dr.Item("postid")
                        Else
                            val(4) = Nothing
                        End If
                        val(5) = dr.Item("Kiji_memo_rtf")
                        val(6) = dr.Item("Kiji_memo_html")
                    End If

                Finally
                    dr.Dispose()
                End Try
            Finally
                cmd.Dispose()
                _cn.Dispose()
            End Try

        Catch ex As Exception
            Return ""

        End Try
        Return Application.Info.DirectoryPath & "\" & strTempFileName
    End Function
    ''' <summary>
    ''' Deletes the Nisshi row with this id only, without a company filter and without contacting
    ''' the web side. pbDeleteTakuhai is the path that also removes web posts.
    ''' </summary>
    Public Sub pbDeletePost(ByVal id As Long)

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _sql = ""
            _sql = _sql & " Delete From [Nisshi]"
            _sql = _sql & " Where id = ?"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.Decimal)
            _para.Value = id
            _cmd.ExecuteNonQuery()

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Clears gazou of the row with this id and keeps every other column. Like pbDeletePost, it
    ''' filters by id alone.
    ''' </summary>
    Public Sub pbDelImagePost(ByVal id As Long)

        Dim _cn As New OleDb.OleDbConnection
        Dim _cmd As New OleDb.OleDbCommand
        Dim _para As New OleDb.OleDbParameter
        Dim _sql As String

        Try
            If My.Computer.FileSystem.FileExists(Application.Info.DirectoryPath & "\portal.ini") Then
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
                GetIniFile(Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
                If gs_company = "" Then
                    gs_company = "001"
                End If
            End If
            MSSSqlConnect(gs_inipath, _cn)
            _cn.Open()

            _sql = ""
            _sql = _sql & " Update [Nisshi]"
            ' A later ReturnFilePost for this id still fills val but writes no temp file.
            _sql = _sql & " Set [gazou] = NULL"
            _sql = _sql & " Where id = ?"

            _cmd = New OleDb.OleDbCommand(_sql, _cn)
            _cmd.Parameters.Clear()
            _cmd.CommandType = CommandType.Text

            _para = _cmd.Parameters.Add("@id", OleDb.OleDbType.Decimal)
            _para.Value = id
            _cmd.ExecuteNonQuery()

            _cn.Close()
            _para = Nothing
            _cmd.Dispose()
            _cmd = Nothing
            _cn.Dispose()
            _cn = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            _para = Nothing
            '' データベース処理 終了
            If _cmd IsNot Nothing Then
                _cmd.Dispose()
                _cmd = Nothing
            End If

            '' Close
            If _cn IsNot Nothing Then
                If _cn.State <> ConnectionState.Closed Then
                    _cn.Close()
                End If
                _cn.Dispose()
                _cn = Nothing
            End If

        End Try

    End Sub

End Class
