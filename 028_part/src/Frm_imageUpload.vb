' Lets a user attach files to one is_cust and is_seq pair, list them, open them and delete them,
' with each file's bytes stored in the cust_document table. The caller sets is_cust and is_seq,
' and the host supplies the shared global object through SetValue. Every query filters on those
' two fields plus its company code. pbRefresh_Click fills the grid with one row per document and
' puts DocumentID as text in column 0, and both opening and deleting read that column back by row
' index. Opened documents are written to a temp folder under the application directory, and that
' folder is removed when the form closes.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports FarPoint.Win.Spread
Imports cmn

''' <summary>
''' Implements the host's plugin interface so the host can pass its global values in and read them
''' back through the members in the region at the end.
''' </summary>
Public Class Frm_imageUpload
    Implements cls.If_plugin

    ''' <summary>
    ''' 顧客Id
    ''' </summary>
    ''' <remarks></remarks>
    Public is_cust As String = ""

    ''' <summary>
    ''' 続柄
    ''' </summary>
    ''' <remarks></remarks>
    Public is_seq As String = ""

    ''' <summary>
    ''' Handles PbInsert_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PbInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInsert.Click
        ' Cancel returns before any connection is opened. An error from the dialog itself is shown
        ' and also ends the handler.
        Try
            Dim dr_result As DialogResult = OpenFileDialog1.ShowDialog()
            If (dr_result = DialogResult.Cancel) Then
                Return
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return
        End Try

        ' Declared outside the Try so the Finally block can close and dispose whatever was
        ' created, even after a failure.
        Dim conn As SqlConnection = Nothing
        Dim SQLA As SqlCommand = Nothing
        Dim tParam As SqlParameter = Nothing

        Try
            GetSQLCLIConnection(conn, True)
            conn.Open()
            Dim files() As String
            files = OpenFileDialog1.FileNames
            Dim fileName As String
            ' Each selected file becomes its own INSERT with a new command. No transaction wraps
            ' them, so files inserted before a failing one remain in the table and the list is not
            ' refreshed.
            For Each fileName In files
                Dim str_ins As String = ""
                str_ins += " INSERT INTO [cust_document]"
                str_ins += " ([Customer_id]"
                str_ins += " ,[seq_no]"
                str_ins += " ,[Company_cd]"
                str_ins += " ,[File_Names]"
                str_ins += " ,[Documentbinary]"
                str_ins += " ,[toroku_dt]"
                str_ins += " ,[koshin_dt], ActualFileLength)"
                str_ins += " VALUES "
                str_ins += " ( @Customer_id"
                str_ins += " ,@seq_no"
                str_ins += " ,@Company_cd"
                str_ins += " ,@File_Names"
                str_ins += " ,@Documentbinary"
                str_ins += " ,@toroku_dt"
                str_ins += " ,@koshin_dt, @ActualFileLength)"
                SQLA = New SqlCommand(str_ins, conn)
                SQLA.Parameters.Clear()
                SQLA.CommandType = CommandType.Text

                ' is_cust and is_seq are strings sent as BigInt, so ADO.NET converts them when the
                ' command runs. A value that is not a whole number makes ExecuteNonQuery throw,
                ' and the catch shows the error.
                tParam = SQLA.Parameters.Add("@Customer_id", SqlDbType.BigInt)
                tParam.Value = is_cust
                tParam = SQLA.Parameters.Add("@seq_no", SqlDbType.BigInt)
                tParam.Value = is_seq

                tParam = SQLA.Parameters.Add("@Company_cd", SqlDbType.NVarChar)
                tParam.Value = ClsGloval.gs_company

                ' Path.GetFileName drops the folder part, so C:\docs\a.pdf is stored as a.pdf.
                ' ReturnFile later writes the file under this name.
                tParam = SQLA.Parameters.Add("@File_Names", SqlDbType.NVarChar, 400)
                tParam.Value = Path.GetFileName(fileName)

                ' In the following line, the ByteStream will contain the
                ' Image represented as an array of bytes
                tParam = SQLA.Parameters.Add("@Documentbinary", SqlDbType.VarBinary)
                Dim ByteStream() As Byte
                ByteStream = FileHelper.ReturnFileByteArray(fileName)
                tParam.Value = ByteStream

                ' Both dates take Now, so a new row's update date equals its registration date,
                ' apart from the small gap between the two calls.
                tParam = SQLA.Parameters.Add("@toroku_dt", SqlDbType.DateTime)
                tParam.Value = Now


                tParam = SQLA.Parameters.Add("@koshin_dt", SqlDbType.DateTime)
                tParam.Value = Now

                ' Stores the byte count read from disk, which pbRefresh_Click shows in grid column
                ' 5. A 2,048-byte file stores 2048.
                tParam = SQLA.Parameters.Add("@ActualFileLength", SqlDbType.BigInt)
                tParam.Value = ByteStream.Length

                SQLA.ExecuteNonQuery()
            Next
            conn.Close()

            'List Bind
            Call pbRefresh_Click()

            ' Disposed here and set to Nothing so the Finally block, which checks for Nothing,
            ' does not dispose them twice.
            tParam = Nothing
            SQLA.Dispose()
            SQLA = Nothing
            conn.Dispose()
            conn = Nothing
        Catch ex As Exception
            ' Display an Error Message
            MessageBox.Show(ex.ToString)
        Finally
            tParam = Nothing
            If SQLA IsNot Nothing Then
                SQLA.Dispose()
                SQLA = Nothing
            End If
            If conn IsNot Nothing Then
                ' On success the connection was already closed after the loop, so it is closed
                ' here only when a failure left it open.
                If conn.State <> ConnectionState.Closed Then
                    conn.Close()
                End If
                conn.Dispose()
                conn = Nothing
            End If
        End Try
    End Sub

    Private Sub Frm_imageUpload_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ReturnFile writes opened documents into this temp folder, so removing it on close clears
        ' them. Any error, such as a file still held open by another program, is ignored so the
        ' form still closes.
        Try
            'temp\object Click Open Document の もう一度 Open する時用
            If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\temp") Then
                My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\temp", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The list is queried as soon as the form loads, so is_cust, is_seq and the global value must
    ''' be set before the form is shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'List Bind
        Call pbRefresh_Click()
        SetWindowState()
    End Sub

    ''' <summary>
    ''' The body is empty, so the calls made to it after loading, clicking, opening and deleting
    ''' change nothing.
    ''' </summary>
    Private Sub SetWindowState()

    End Sub

    ''' <summary>
    ''' 選択した添付ファイルを実行
    ''' </summary>
    ''' <param name="IdPrimaryKey"></param>
    ''' <remarks></remarks>
    Private Sub ReturnFile(ByVal IdPrimaryKey As Integer)
        Dim conn As New SqlConnection
        ' When GetSQLCLIConnection returns False, nothing is queried and the status text is left
        ' unchanged.
        If Not GetSQLCLIConnection(conn, True) Then
            Return
        End If
        Using sqlComm = New SqlCommand()
            sqlComm.Connection = conn
            conn.Open()
            Dim SqlString As String = "SELECT File_Names"
            SqlString += " ,Documentbinary "
            SqlString += " FROM cust_document  "
            SqlString += " Where Customer_id = @Customer_id And "
            SqlString += " seq_no = @seq_no And "
            SqlString += " company_cd = @company_cd and "
            SqlString += " DocumentID = @DocumentID "
            SqlString += " Order By DocumentID "
            sqlComm.CommandText = SqlString
            sqlComm.Parameters.Add("@Customer_id", SqlDbType.BigInt).Value = is_cust
            sqlComm.Parameters.Add("@seq_no", SqlDbType.BigInt).Value = is_seq
            ' Concatenating with an empty string turns a Nothing company code into an empty string
            ' rather than a null parameter.
            sqlComm.Parameters.Add("@company_cd", SqlDbType.NVarChar).Value = ClsGloval.gs_company & ""
            sqlComm.Parameters.Add("@DocumentID", SqlDbType.Int).Value = IdPrimaryKey

            Using rdr As SqlDataReader = sqlComm.ExecuteReader()
                Me.Cursor = Cursors.WaitCursor
                Dim i As Integer = 0

                ' The filter includes DocumentID, so only the first row is read. If the document
                ' was deleted after the list was loaded, the status line reports that no data was
                ' found.
                If rdr.HasRows = True Then
                    rdr.Read()
                    Dim FileName As String
                    ' GetFileName keeps only the name part, so the written file lands directly in
                    ' the temp folder.
                    FileName = Path.GetFileName(rdr.Item("File_Names").ToString())
                    Dim ImageDatas() As Byte
                    ImageDatas = rdr.Item("Documentbinary")

                    Dim psi As Process

                    Try
                        'temp\Document\ を作ります
                        If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\temp") Then
                        Else
                            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\temp")
                        End If
                    Catch ex As Exception

                    End Try

                    ' The file is saved under its stored name, so two documents with the same name
                    ' are written to the same path.
                    FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\" & FileName, ImageDatas)
                    txtStatus.Text = "ファイル (" & ImageDatas.Length & " bytes) 保存先: " _
                        & My.Application.Info.DirectoryPath & "\temp\" & FileName
                    ' Process.Start with a file path opens it in the program Windows associates
                    ' with its extension. The returned Process is not used further.
                    psi = Process.Start(My.Application.Info.DirectoryPath & "\temp\" & FileName)
                Else
                    txtStatus.Text = "データが見つかりませんでした。"

                End If
            End Using

        End Using
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
        Call SetWindowState()
        ' Restores the wait cursor that was set inside the reader, after both Using blocks have
        ' released the command and reader.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles PbRetrieve_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRetrieve.Click
        '行選択
        Dim rng As Model.CellRange() = fps_list.GetSelections
        ' Ranges are visited from the last returned to the first. For a range with Row 3 and
        ' RowCount 2, the inner loop opens rows 3 and 4.
        Dim rng_len As Integer = rng.Length - 1
        For rng_cnt As Integer = rng_len To 0 Step -1
            For row As Integer = rng(rng_cnt).Row To rng(rng_cnt).Row + rng(rng_cnt).RowCount - 1
                Try
                    ' Column 0 holds DocumentID as text, which is converted to Integer for the
                    ' parameter. Every row of each selected range is opened.
                    Call ReturnFile(fps_list.Cells(row, 0).Value)
                Catch ex As Exception
                    ' A failure on one row is shown, and the loop goes on to the next row.
                    MessageBox.Show(ex.ToString)
                Finally
                    SetWindowState()
                End Try
            Next

        Next

    End Sub


    ''' <summary>
    ''' List Load
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub pbRefresh_Click()
        Dim conn As New SqlConnection
        If Not GetSQLCLIConnection(conn, True) Then
            Return
        End If
        Using sqlComm = New SqlCommand()
            sqlComm.Connection = conn
            conn.Open()
            Dim SqlString As String = "SELECT DocumentID, File_Names"
            SqlString += " ,toroku_dt "
            SqlString += " ,koshin_dt "
            SqlString += " ,ActualFileLength "
            SqlString += " FROM cust_document  "
            SqlString += " Where Customer_id = @Customer_id And "
            SqlString += " seq_no = @seq_no And "
            SqlString += " company_cd = @company_cd  "
            SqlString += " Order By DocumentID "
            sqlComm.CommandText = SqlString
            sqlComm.Parameters.Add("@Customer_id", SqlDbType.BigInt).Value = is_cust
            sqlComm.Parameters.Add("@seq_no", SqlDbType.BigInt).Value = is_seq
            sqlComm.Parameters.Add("@company_cd", SqlDbType.NVarChar).Value = ClsGloval.gs_company & ""

            ' The active cell is moved to the top before RowCount = 0 empties the grid ahead of
            ' reloading.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            'List Clear
            fps_list.RowCount = 0
            Try
                Using rdr As SqlDataReader = sqlComm.ExecuteReader()

                    ' Layout is suspended while rows are added one at a time. ResumeLayout after
                    ' the Using blocks still runs when the query fails, because the catch is
                    ' inside.
                    fp_list.SuspendLayout()
                    Me.Cursor = Cursors.WaitCursor

                    Dim i As Integer = 0

                    If rdr.HasRows = True Then
                        ' Rows are added through the sheet's data model, each at index i, giving
                        ' one grid row per document in DocumentID order. Column 4 is never set, so
                        ' it stays blank.
                        Dim dm As Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, Model.DefaultSheetDataModel)
                        While rdr.Read()
                            dm.AddRows(i, 1)
                            ' DocumentID is stored as text. ReturnFile converts it back to
                            ' Integer, and ue_detail_delete parses it as Long.
                            dm.SetValue(i, 0, rdr.Item("DocumentID").ToString())
                            dm.SetValue(i, 1, rdr.Item("File_Names").ToString())

                            dm.SetValue(i, 2, rdr.Item("toroku_dt").ToString())
                            dm.SetValue(i, 3, rdr.Item("koshin_dt").ToString())
                            dm.SetValue(i, 5, rdr.Item("ActualFileLength").ToString())
                            i += 1
                        End While
                        fp_list.Select()
                        fps_list.ActiveRowIndex = 0
                    End If
                End Using
            Catch ex As Exception
                ' Only the message is shown here, while the other handlers show the full exception
                ' text.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
        fp_list.ResumeLayout(True)
        Call SetWindowState()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' 単一クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored. A data-cell click only calls SetWindowState.
        If e.RowHeader Then
            Return
        End If
        If e.ColumnHeader Then
            Return
        End If
        SetWindowState()
    End Sub

    ''' <summary>
    ''' ダブルクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        If e.RowHeader Then
            Return
        End If
        If e.ColumnHeader Then
            Return
        End If
        Try
            ' Opens the document whose DocumentID sits in column 0 of the double-clicked row.
            Call ReturnFile(fps_list.Cells(e.Row, 0).Value)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            SetWindowState()
        End Try
    End Sub

    ''' <summary>
    ''' 戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 行削除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_rowdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_rowdel.Click
        Dim ret As DialogResult
        Dim caption As String = "削除の確認"
        Dim message As String = "反転表示されている行を削除します。よろしいですか？"
        ' Button2 makes No the default, so pressing Enter cancels. Cancelling also clears the grid
        ' selection.
        ret = MessageBox.Show(message, caption, _
                              MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Question, _
                              MessageBoxDefaultButton.Button2)
        If ret = DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        '行選択
        Dim rng As Model.CellRange() = fps_list.GetSelections

        Dim rng_len As Integer = rng.Length - 1
        ' Ranges are handled from last to first, and every row of each range is deleted. The
        ' loop stops at the first failure, so earlier deletions stay and the list is not
        ' refreshed.
        For rng_cnt As Integer = rng_len To 0 Step -1
            ' Grid rows are not removed until pbRefresh_Click runs, so each row index still points
            ' at the same document while the loop deletes.
            For row As Integer = rng(rng_cnt).Row To rng(rng_cnt).Row + rng(rng_cnt).RowCount - 1
                '明細削除
                If Not ue_detail_delete(row) Then
                    Exit Sub
                End If
            Next
        Next

        '行選択解除
        fps_list.ClearSelection()

        ' Reloading after all deletions is what removes the deleted rows from the grid.
        Call pbRefresh_Click()
        'List Bind
        Call sWaitTime(1000, "削除しました")
    End Sub

    ''' <summary>
    ''' Deletes the document in one grid row. True means deleted or skipped, and False stops the
    ''' caller's delete loop.
    ''' </summary>
    Private Function ue_detail_delete(ByVal row As Long) As Boolean

        Dim yCD As String
        yCD = Nothing

        ' A row with no value in column 0 leaves yCD as Nothing.
        If Not IsNothing(fps_list.Cells(row, 0).Value) Then
            yCD = fps_list.Cells(row, 0).Value.ToString()
        End If

        '削除
        If yCD <> Nothing Then
            Dim custId As Long
            Dim seqNo As Long
            Dim docId As Long
            ' Each key must parse as a whole number before any SQL is built. A parse failure
            ' returns False without touching the database.
            If Not Long.TryParse(is_cust, custId) OrElse _
               Not Long.TryParse(is_seq, seqNo) OrElse _
               Not Long.TryParse(yCD, docId) Then
                Return False
            End If
            Dim sSql As String
            sSql = "DELETE "
            sSql += " FROM cust_document  "
            ' Numbers are formatted with the invariant culture so no locale separators enter the
            ' statement. 1234 is written as 1234.
            sSql += " Where Customer_id = " & custId.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And "
            sSql += " seq_no = " & seqNo.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And "
            ' Single quotes in the company code are doubled to keep the literal intact, so A'B
            ' becomes 'A''B'.
            sSql += " company_cd ='" & (ClsGloval.gs_company & "").Replace("'", "''") & "' and "
            sSql += " DocumentID = " & docId.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "

            'Sqlの実行
            If Not MySqlDelete(sSql, True) Then Return False
        End If
        Return True
    End Function

#Region " If_plugin Interface "

    ''' <summary>
    ''' Returns the shared global object so the host can read it back.
    ''' </summary>
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the form's global object with the host's, and a value of another type makes CType
    ''' throw InvalidCastException. Every query here reads gs_company from this object, so it
    ''' decides which company's documents are listed, added, opened and deleted.
    ''' </summary>
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
#End Region

End Class
