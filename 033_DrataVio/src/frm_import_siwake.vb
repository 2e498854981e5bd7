' Loads a postal-code sorting master into the Shiwake table, and optionally an administrative-code
' master into the Daihyo_Shiwake table, from fixed-width Shift-JIS text files. The source is
' either YMSTPOST.DAT in a chosen folder or a single chosen text file, and two radio buttons keep
' these choices mutually exclusive. The execute button runs ue_import, which parses each whole
' file into an in-memory DataTable, truncates the target table and bulk-copies the rows, updating
' a progress label every 1000 rows. The postal load always completes before the administrative
' load starts, so a failure in the second step leaves Shiwake already replaced.
Option Explicit On
Option Strict On

Imports cmn.modMSSSql
Imports cmn.openCommon
Imports cmn.ClearClass
Imports cmn.cmnModule

Imports GrapeCity.Win.Editors
Imports FarPoint.Win.Spread
Imports ExtendedTextBoxUC

Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Public Class Frm_import_siwake

    ''' <summary>
    ''' ラジオボタン選択変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_zip_CheckedChanged(sender As Object, e As EventArgs) Handles rb_zip.CheckedChanged
        ' Setting the other button raises its handler, which writes back the value this button
        ' already has, so the pair settles after one round without looping.
        rb_zipeasy.Checked = Not rb_zip.Checked
        ' Only the path box of the source that is no longer selected is emptied, so ue_import
        ' never sees both paths filled.
        If Not rb_zip.Checked Then
            Me.txt_zip.Text = ""
        Else
            Me.txt_zipeasy.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' 既存の（ダウンロード直後の）郵便番号ファイル用フォルダー選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_zip_Click(sender As Object, e As EventArgs) Handles cb_zip.Click

        Dim fbd As New FolderBrowserDialog
        fbd.Description = "フォルダーを指定してください"
        ' On Cancel, the existing folder path and the radio selection are left unchanged.
        If fbd.ShowDialog() = DialogResult.Cancel Then fbd.Dispose() : Exit Sub
        Me.txt_zip.Text = fbd.SelectedPath
        ' Picking a folder also selects this source, and through the CheckedChanged handlers that
        ' empties the file path box.
        Me.rb_zip.Checked = True
        fbd.Dispose()

    End Sub

    ''' <summary>
    ''' EASYに入っている郵便番号ファイル選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_zipeasy_Click(sender As Object, e As EventArgs) Handles cb_zipeasy.Click
        Dim ofd As New OpenFileDialog()
        ofd.Multiselect = False
        ofd.Title = "ファイルを指定してください"
        ofd.DefaultExt = "TXT"
        ofd.Filter = "TXTファイル(*.TXT)|*.TXT|すべてのファイル(*.*)|*.*"
        ' On Cancel, the existing file path and the radio selection are left unchanged.
        If ofd.ShowDialog() = DialogResult.Cancel Then ofd.Dispose() : Exit Sub
        Me.txt_zipeasy.Text = ofd.FileName
        ' Choosing a file selects this source, and through the handlers that clears the folder
        ' path box.
        Me.rb_zipeasy.Checked = True
        ofd.Dispose()

    End Sub

    ''' <summary>
    ''' ラジオボタン選択変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_zipeasy_CheckedChanged(sender As Object, e As EventArgs) Handles rb_zipeasy.CheckedChanged
        rb_zip.Checked = Not rb_zipeasy.Checked
        If Not rb_zipeasy.Checked Then
            Me.txt_zipeasy.Text = ""
        Else
            Me.txt_zip.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' 行政用フォルダー選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_gyosei_Click(sender As Object, e As EventArgs) Handles cb_gyosei.Click

        Dim fbd As New FolderBrowserDialog
        fbd.Description = "フォルダーを指定してください"
        ' On Cancel, the previous folder is kept; an empty box later makes ue_import skip the
        ' administrative import entirely.
        If fbd.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Me.txt_gyosei.Text = fbd.SelectedPath
        fbd.Dispose()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_exec_Click(sender As Object, e As EventArgs) Handles cb_exec.Click
        ue_import()
    End Sub

    ''' <summary>
    ''' Validates input, reads each master file completely, and only then replaces the matching
    ''' table, so a malformed postal file leaves Shiwake untouched.
    ''' </summary>
    Private Sub ue_import()

        ' Only the selected postal source is required; the administrative folder is optional and
        ' is checked further down.
        If Me.rb_zip.Checked Then
            If Me.txt_zip.Text = "" Then
                MessageBox.Show("フォルダー名が指定されていません。")
                Exit Sub
            End If
        Else
            If Me.txt_zipeasy.Text = "" Then
                MessageBox.Show("ファイル名が指定されていません。")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim stPath As StreamReader = Nothing
        Try
            Dim sql As String = ""

            Dim temp() As String = {"", "", ""}
            Dim udptemp() As String = {"", "", ""}
            Dim total_cnt As Long = 0

            total_cnt = 1
            If Me.rb_zip.Checked Then
                ' The folder mode always expects this fixed file name inside the chosen folder.
                Dim vFileName As String = Me.txt_zip.Text & "\YMSTPOST.DAT"
                If System.IO.File.Exists(vFileName) = True Then
                Else
                    MessageBox.Show("郵便番号対応仕分マスタ(YMSTPOST.DAT)のファイルが見つかりません。")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                If System.IO.File.Exists(Me.txt_zipeasy.Text) = True Then
                Else
                    MessageBox.Show("郵便番号対応仕分マスタ(YMSTPOST(EASY).TXT)のファイルが見つかりません。")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            Me.lbl_SYORI.Text = "郵便番号対応仕分マスタを初期化中..."
            Me.Refresh()
            Application.DoEvents()

            Me.lbl_SYORI.Text = "郵便番号対応仕分マスタを読み込んでいます"
            Me.Refresh()
            Application.DoEvents()
            ' The expected line length is 50 characters for the folder file and 21 for the single
            ' text file; ReadLine strips the line terminator, so it is not counted.
            Dim zipRecLength As Long = 50
            If Me.rb_zip.Checked Then
                ' Code page 932 decodes Shift-JIS, so the lengths and offsets below count decoded
                ' characters, not bytes.
                stPath = New System.IO.StreamReader(Me.txt_zip.Text & "\YMSTPOST.DAT", System.Text.Encoding.GetEncoding(932))
                zipRecLength = 50
            Else
                stPath = New System.IO.StreamReader(Me.txt_zipeasy.Text, System.Text.Encoding.GetEncoding(932))
                zipRecLength = 21
            End If
            Dim dtTemp As New DataTable   'データテーブル作成
            dtTemp.Columns.Add(New DataColumn("record_kbn", Type.GetType("System.String")))
            dtTemp.Columns.Add(New DataColumn("key_code", Type.GetType("System.String")))
            dtTemp.Columns.Add(New DataColumn("sort_code_taku", Type.GetType("System.String")))
            While stPath.Peek() >= 0
                Dim line As String = stPath.ReadLine()
                ' A single line of the wrong length aborts the whole run before any truncate, and
                ' the message tells the user that the file is probably the wrong one.
                If line.Length <> zipRecLength Then
                    MessageBox.Show("ファイルの長さが違います。" & vbCrLf & "ファイルが違う可能性があります。")
                    stPath.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim kbn As String
                Dim key_code As String
                Dim sort_code_taku As String
                If Me.rb_zip.Checked Then
                    ' Folder layout: char 0 is the record kind, chars 1–7 the key and chars 12–18
                    ' the sort code; the remaining characters are ignored.
                    kbn = line.Substring(0, 1)
                    key_code = line.Substring(1, 7)
                    sort_code_taku = line.Substring(12, 7)
                Else
                    ' The single-file layout has no kind column, so every row gets "1"; the key is
                    ' chars 0–6 and the sort code the last 7 of the 21 characters.
                    kbn = "1"
                    key_code = line.Substring(0, 7)
                    sort_code_taku = line.Substring(14, 7)
                End If
                ' Values are set by ordinal, and SqlBulkCopy without ColumnMappings also maps by
                ' ordinal, so this column order must match the Shiwake table.
                Dim dr As DataRow = dtTemp.NewRow()
                dr(0) = kbn
                dr(1) = key_code
                dr(2) = sort_code_taku
                dtTemp.Rows.Add(dr)
                total_cnt += 1
            End While
            stPath.Dispose()

            '郵便番号対応仕分マスタを初期化
            sql = "TRUNCATE TABLE Shiwake"
            ' The table is truncated only after the file has been fully parsed; if the delete
            ' reports failure, the run stops without loading.
            If MySqlDelete(sql, True) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'bulkinsert
            Using bulkCopy As New SqlBulkCopy(GetSQLCLIConnectionString)
                With bulkCopy
                    .DestinationTableName = "Shiwake"
                    .BulkCopyTimeout = 180
                    AddHandler .SqlRowsCopied, AddressOf OnSqlRowsCopied
                    .NotifyAfter = 1000
                    .WriteToServer(dtTemp)
                End With
            End Using
            dtTemp.Dispose()

            '行政コードマスタ
            If Me.txt_gyosei.Text <> "" Then
                ReDim temp(5)
                ReDim udptemp(5)
                Dim vFileName As String = Me.txt_gyosei.Text & "\YMSTJIS5.DAT"
                ' A missing file stops the run here, even though Shiwake has already been
                ' replaced.
                If System.IO.File.Exists(vFileName) = True Then
                Else
                    MessageBox.Show("行政コードマスタ(YMSTJIS5.DAT)のファイルは見つかりません。")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Me.lbl_SYORI.Text = "行政コードマスタを初期化中..."
                Me.Refresh()
                Application.DoEvents()

                total_cnt = 1
                Me.lbl_SYORI.Text = "行政コードマスタを読み込んでいます"
                Me.Refresh()
                Application.DoEvents()
                stPath = New System.IO.StreamReader(Me.txt_gyosei.Text & "\YMSTJIS5.DAT", System.Text.Encoding.GetEncoding(932))
                Dim dtTemp2 As New DataTable   'データテーブル作成
                dtTemp2.Columns.Add(New DataColumn("gyosei_code", Type.GetType("System.String")))
                dtTemp2.Columns.Add(New DataColumn("admin_div_name", Type.GetType("System.String")))
                dtTemp2.Columns.Add(New DataColumn("county_name", Type.GetType("System.String")))
                dtTemp2.Columns.Add(New DataColumn("town_name", Type.GetType("System.String")))
                dtTemp2.Columns.Add(New DataColumn("rep_sort_code", Type.GetType("System.String")))
                dtTemp2.Columns.Add(New DataColumn("open_bigin_date", Type.GetType("System.DateTime")))

                While stPath.Peek() >= 0
                    Dim line As String = stPath.ReadLine()
                    ' Fixed layout: chars 0–4 code, 5–8, 9–20 and 21–52 names (trimmed), 53–59
                    ' sort code, 60–67 date as yyyyMMdd; a line shorter than 68 characters throws
                    ' and is caught below.
                    Dim col01 As String = line.Substring(0, 5)
                    Dim col02 As String = line.Substring(5, 4)
                    col02 = col02.Trim
                    Dim col03 As String = line.Substring(9, 12)
                    col03 = col03.Trim
                    Dim col04 As String = line.Substring(21, 32)
                    col04 = col04.Trim
                    Dim col05 As String = line.Substring(53, 7)
                    Dim col06 As String = line.Substring(60, 8)
                    ' Inserts slashes, so yyyyMMdd becomes yyyy/MM/dd, which the DateTime column
                    ' can convert from text; an invalid date throws when the row value is set.
                    col06 = col06.Substring(0, 4) & "/" & col06.Substring(4, 2) & "/" & col06.Substring(6, 2)
                    Dim dr As DataRow = dtTemp2.NewRow()
                    dr(0) = col01
                    dr(1) = col02
                    dr(2) = col03
                    dr(3) = col04
                    dr(4) = col05
                    dr(5) = col06
                    dtTemp2.Rows.Add(dr)
                    total_cnt += 1
                End While
                stPath.Dispose()

                '行政コードマスタを初期化
                sql = "TRUNCATE TABLE Daihyo_Shiwake"
                ' This truncate also happens only after the whole file has parsed without error.
                If MySqlDelete(sql, True) = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                'bulkinsert
                Using bulkCopy As New SqlBulkCopy(GetSQLCLIConnectionString)
                    With bulkCopy
                        .DestinationTableName = "Daihyo_Shiwake"
                        .BulkCopyTimeout = 180
                        AddHandler .SqlRowsCopied, AddressOf OnSqlRowsCopied2
                        .NotifyAfter = 1000
                        .WriteToServer(dtTemp2)
                    End With
                End Using
                dtTemp2.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            ' The reader may already have been disposed on the normal path, and disposing a
            ' StreamReader a second time has no effect.
            If stPath IsNot Nothing Then stPath.Dispose()
            Me.Cursor = Cursors.Default
        End Try

        Call sWaitTime(1000, "完了しました")

        Me.Cursor = Cursors.Default
        ' The form closes only when both phases have succeeded or the administrative phase was
        ' skipped.
        Me.Close()

    End Sub

    Private Sub OnSqlRowsCopied(sender As Object, e As SqlRowsCopiedEventArgs)
        ' RowsCopied is cumulative and is formatted with thousands separators, so 12000 shows as
        ' "12,000"; rows after the last full block of 1000 are never reported.
        Me.lbl_SYORI.Text = "郵便番号対応仕分マスタを更新中...  取り込み件数：" & e.RowsCopied.ToString("#,##0")
    End Sub

    Private Sub OnSqlRowsCopied2(sender As Object, e As SqlRowsCopiedEventArgs)
        ' Same progress display as above, but for the Daihyo_Shiwake copy.
        Me.lbl_SYORI.Text = "行政コードマスタを更新中...  取り込み件数：" & e.RowsCopied.ToString("#,##0")
    End Sub

End Class
