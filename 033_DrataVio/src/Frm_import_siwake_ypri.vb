' Imports a fixed-width text file of postal sorting codes into the Shiwake_ypri table. The user
' first picks a folder with cb_gyosei, and cb_exec then starts ue_import. ue_import checks that
' ZIPSIWAKE.TXT is in that folder and parses it into a three-column DataTable. Only after every
' line has been parsed does it truncate the table and bulk-load the rows. OnSqlRowsCopied reports
' progress on lbl_SYORI while the copy runs.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports cmn.modMSSSql
Imports cmn.cmnModule
Public Class Frm_import_siwake_ypri
    ''' <summary>
    ''' Fills txt_zip with the chosen folder, which ue_import later reads. On Cancel the text box
    ''' keeps its previous value, and the dialog is disposed on both paths.
    ''' </summary>
    Private Sub cb_gyosei_Click(sender As Object, e As EventArgs) Handles cb_gyosei.Click
        Dim folder_dialog As New System.Windows.Forms.FolderBrowserDialog()
        Dim result As DialogResult
        folder_dialog.Description = "フォルダーを指定してください"
        result = folder_dialog.ShowDialog()
        If result = DialogResult.Cancel Then
            folder_dialog.Dispose()
            Return
        End If
        txt_zip.Text = folder_dialog.SelectedPath
        folder_dialog.Dispose()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_exec_Click(sender As Object, e As EventArgs) Handles cb_exec.Click
        ue_import()
    End Sub

    ''' <summary>
    ''' Reads every line of ZIPSIWAKE.TXT into memory, empties Shiwake_ypri, then bulk-copies all
    ''' rows in one pass.
    ''' </summary>
    Private Sub ue_import()
        'フォルダー指定チェック
        If txt_zip.Text = "" Then
            MessageBox.Show("フォルダー名が指定されていません。")
            Exit Sub
        End If
        'Cursorの設定
        Me.Cursor = Cursors.WaitCursor

        'テーブルの作成
        Dim dt_import As New DataTable
        ' The three string columns are added in destination-table order, because SqlBulkCopy
        ' without explicit column mappings matches columns by position.
        dt_import.Columns.Add(New DataColumn("record_kbn", Type.GetType("System.String")))
        dt_import.Columns.Add(New DataColumn("key_code", Type.GetType("System.String")))
        dt_import.Columns.Add(New DataColumn("sort_code_taku", Type.GetType("System.String")))
        Try
            Dim row_import As DataRow
            Dim Sql As String = ""
            Dim Value() As String = {"", "", ""}
            Dim Field() As String = {"", "", ""}
            Dim BcpRecord As Long = 1
            Dim record_kbn As String
            Dim key_code As String
            Dim sort_code_taku As String
            Dim sr As StreamReader
            Dim Line As String
            Dim iLineLen As Long
            If System.IO.File.Exists(txt_zip.Text & "\ZIPSIWAKE.TXT") Then
            Else
                MessageBox.Show("郵便仕分マスタ(ZIPSIWAKE.TXT)のファイルが見つかりません。")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            lbl_SYORI.Text = "郵便仕分マスタを読み込んでいます"
            Me.Refresh()
            Call System.Windows.Forms.Application.DoEvents()
            '郵便マスタの取り込み
            iLineLen = 40
            ' Code page 932 is Shift-JIS. The 40-length check below counts decoded characters, not
            ' bytes.
            sr = New StreamReader(txt_zip.Text & "\ZIPSIWAKE.TXT", System.Text.Encoding.GetEncoding(932))
            iLineLen = 40
            Do While sr.Peek() >= 0
                Line = sr.ReadLine
                ' A single line of the wrong length stops the whole import before the truncate, so
                ' the database is left untouched.
                If Line.Length <> iLineLen Then
                    MessageBox.Show("ファイルの長さが違います。" & vbCrLf & "ファイルが違う可能性があります。")
                    sr.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                'ZIPSIWAKE.TXT
                record_kbn = Line.Substring(0, 2)       '0+2
                key_code = Line.Substring(2, 7)         '2+7
                ' On a 40-character line, characters 0–1 become record_kbn, 2–8 become key_code
                ' and 15–20 become sort_code_taku. Characters 9–14 and 21–39 are ignored.
                sort_code_taku = Line.Substring(15, 6)  '15+6

                row_import = dt_import.NewRow
                row_import(0) = record_kbn
                row_import(1) = key_code
                row_import(2) = sort_code_taku
                dt_import.Rows.Add(row_import)
                BcpRecord = BcpRecord + 1
            Loop

            sr.Dispose()
            lbl_SYORI.Text = "郵便仕分マスタを初期化中..."
            Me.Refresh()
            Call System.Windows.Forms.Application.DoEvents()
            Sql = "TRUNCATE TABLE Shiwake_ypri"
            ' The table is emptied only after the whole file has been read and checked.
            If MySqlDelete(Sql, True) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            'Cursorを元に戻す
            Me.Cursor = Cursors.Default
        End Try
        Try
            ' This is reached only when truncation succeeded. WriteToServer sends the whole
            ' in-memory table in one call, with a 180-second timeout.
            Using bcp As SqlBulkCopy = New SqlBulkCopy(GetSQLCLIConnectionString())
                With bcp
                    .DestinationTableName = "Shiwake_ypri"
                    .BulkCopyTimeout = 180
                    AddHandler .SqlRowsCopied,
                    New SqlRowsCopiedEventHandler(AddressOf OnSqlRowsCopied)
                    .NotifyAfter = 1000
                    .WriteToServer(dt_import)
                End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            dt_import.Dispose()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        dt_import.Dispose()
        Call sWaitTime(1000, "完了しました")
        'Cursorを元に戻す
        Me.Cursor = Cursors.Default
        ' The form closes only after a successful copy. On the failure paths above it stays open,
        ' so the user can retry.
        Me.Close()

    End Sub

    ''' <summary>
    ''' e.RowsCopied is a running total, and the event fires only at multiples of NotifyAfter. For
    ''' example, with 2,500 rows the label shows 1,000 and then 2,000, and the last 500 rows are
    ''' never reported here.
    ''' </summary>
    Private Sub OnSqlRowsCopied(ByVal sender As System.Object, ByVal e As SqlRowsCopiedEventArgs)
        lbl_SYORI.Text = "郵便仕分マスタを更新中...  取り込み件数：" & e.RowsCopied.ToString("#,##0")
    End Sub

    Private Sub Frm_import_siwake_ypri_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
