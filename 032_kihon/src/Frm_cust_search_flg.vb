' Lists the company's customers in a spreadsheet grid whose first column is a tick box for the
' non_search_flg column, and writes changed ticks back to the Customer table. Load calls
' InitialSetup to reset the shared search criteria and configure the grid, then ue_query fills the
' grid. Editing hooks record each tick change in hidden column 17 and in mod_flg, while ii_select
' tracks the ticked count. ue_update saves only the flagged rows in one transaction. ClsGloval and
' is_addwhere are shared with the filter dialog and the plugin host, and is_addwhere is spliced
' into every query.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.OleDb

Public Class Frm_cust_search_flg
    Implements cls.If_plugin

    ''' <summary>
    ''' Last column that Enter walks to before wrapping. It stays 0 here, so Enter moves to column 0
    ''' of the next row, and on the last row it stays in column 0.
    ''' </summary>
    Dim column_maxNo As Integer = 0
    Dim gs_selectforecolor As Color = Nothing '選択選択時文字色
    Dim gs_selectbackcolor As Color = Nothing '選択選択時背景色
    ''' <summary>
    ''' Text of the column 0 cell when editing starts; EditModeOff compares the cell against it.
    ''' </summary>
    Dim OriginalVal As String
    ''' <summary>
    ''' Set by any tick edit or bulk on/off, and cleared only at the end of a successful ue_update;
    ''' FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Dim mod_flg As Boolean = False '変更フラグ
    ''' <summary>
    ''' Raw SQL text from Frm_siborikomi, joined directly between the flag condition and ORDER BY.
    ''' It must supply its own leading connective and trailing space, and must add no ?
    ''' placeholders, because only the company code is bound.
    ''' </summary>
    Dim is_addwhere As String = "" 'SQLAND文（検索窓、条件絞込み用）

    ''' <summary>
    ''' Count of ticked rows shown by SetSelectKensu. It is adjusted step by step on each click or
    ''' bulk action rather than recounted from the grid.
    ''' </summary>
    Dim ii_select As Integer = 0 '選択件員数

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' Answering No closes without saving. If the user answers Yes but the save aborts, mod_flg is
    ''' still True, so the close is cancelled while rows exist and the ticks are kept.
    ''' </summary>
    Private Sub Frm_cust_search_flg_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg = True Then
            Dim r As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo,
     MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If r = DialogResult.Yes Then
                '更新処理
                ue_update()
                If mod_flg = True AndAlso fps_list.RowCount > 0 Then e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moving focus to the update button first takes focus off the grid before the save reads the
    ''' rows.
    ''' </summary>
    Private Sub Frm_cust_search_flg_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_update.Focus()
            ue_update()
        End If

    End Sub

    ''' <summary>
    ''' InitialSetup must run before ue_query, because it locks the columns, hides the helper
    ''' columns and attaches the checkbox handler.
    ''' </summary>
    Private Sub Frm_cust_search_flg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        '画面最大化
        Me.WindowState = FormWindowState.Maximized
        InitialSetup()
        ue_query()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database, showing only customers whose non_search_flg matches the
    ''' checkbox: '0' when unchecked, '1' when checked.
    ''' </summary>
    Private Sub ue_query()

        Me.Cursor = Cursors.WaitCursor

        Dim inner_select As String = ""
        Dim mydataset As New DataSet
        '前準備　迅速化のため微調整

        inner_select += "SELECT Customer.non_search_flg, Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1,"
        inner_select += vbNewLine + "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, "
        inner_select += vbNewLine + "Customer.receive_flg, Customer.seikyu_flg, Customer.cust_memo, Customer.cust_bunrui FROM Customer "
        ' OleDb binds ? placeholders by position, so the single parameter added below fills this
        ' company code.
        inner_select += vbNewLine + "WHERE ( Customer.company_cd = ? ) " + vbCrLf '会社コード

        If chk_taisyogai.Checked = False Then
            inner_select &= "and ( Customer.non_search_flg = '0' ) "
        Else
            inner_select &= "and ( Customer.non_search_flg = '1' ) "
        End If

        If is_addwhere <> "" Then
            inner_select &= is_addwhere
        End If

        inner_select += "ORDER BY Customer_kana, Customer.Customer_name, Customer_id"
        '********************************************************************************************

        Dim SqlConnection As New OleDbConnection
        ' If no connection can be prepared, the cursor is restored and the grid keeps its current
        ' rows.
        If MSSSqlConnect(SqlConnection, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using SqlCommand As OleDbCommand = New OleDbCommand

            SqlCommand.Connection = SqlConnection

            SqlConnection.Open()

            SqlCommand.CommandText = inner_select
            ' A null company code is sent as an empty string.
            SqlCommand.Parameters.AddWithValue("@company_cd", If(ClsGloval.gs_company, ""))

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Emptying the grid discards any unsaved ticks. When the query returns no rows the
            ' grid stays empty.
            fps_list.RowCount = 0
            ' The tick counter is reset together with the grid, so the label reads 0/0 until rows
            ' arrive.
            ii_select = 0
            SetSelectKensu()


            Using SqlReader As OleDbDataReader = SqlCommand.ExecuteReader()
                Dim max_cnt As Integer = 0

                ' With no rows, the sort, cursor and layout steps are skipped and the grid stays
                ' empty.
                If SqlReader.HasRows = True Then

                    fp_list.SuspendLayout()

                    Dim i As Integer
                    For i = 0 To fps_list.ColumnCount - 1
                        ' Sort arrows are cleared because rows arrive in the SQL ORDER BY order,
                        ' not in a grid sort.
                        fps_list.Columns.Item(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None

                    Next

                    ''高速化
                    Dim defaultdataModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    ' Cells are written by index: 0 is the tick, 1 to 14 are text and flags, 15 is
                    ' the padded number, 16 is the raw id, and 17 is the change flag.
                    defaultdataModel = fp_list.ActiveSheet.Models.Data

                    '件数分データを取得
                    While SqlReader.Read

                        ' max_cnt always equals the current row count, so each new row is appended
                        ' at the end.
                        fps_list.AddRows(max_cnt, 1)

                        '対象外フラグ

                        If SqlReader("non_search_flg").ToString() = "1" Then
                            ' The WHERE clause makes every row share the checkbox's flag value, so
                            ' ii_select ends equal to the row count (checked) or 0 (unchecked).
                            defaultdataModel.SetValue(max_cnt, 0, True)
                            ii_select += 1
                        Else
                            defaultdataModel.SetValue(max_cnt, 0, False)
                        End If


                        'お客様名
                        If BlankCheckValue(SqlReader("Customer_name")).ToString() <> "" Then
                            ' Blank values skip SetValue and leave the fresh row's cell empty.
                            defaultdataModel.SetValue(max_cnt, 1, BlankCheckValue(SqlReader("Customer_name")))
                        End If
                        '様方/会社名
                        If BlankCheckValue(SqlReader("Customer_name2")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 2, BlankCheckValue(SqlReader("Customer_name2")))
                        End If
                        'カナ
                        If BlankCheckValue(SqlReader("Customer_kana")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 3, BlankCheckValue(SqlReader("Customer_kana")))
                        End If
                        '郵便番号
                        If BlankCheckValue(SqlReader("Customer_zip")).ToString() <> "" Then
                            ' Zip is stored as the raw reader value, unlike the neighbouring
                            ' columns.
                            defaultdataModel.SetValue(max_cnt, 4, SqlReader("Customer_zip"))
                        End If
                        '県
                        If BlankCheckValue(SqlReader("Customer_add1")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 5, BlankCheckValue(SqlReader("Customer_add1")))
                        End If
                        '住所1
                        If BlankCheckValue(SqlReader("Customer_add2")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 6, BlankCheckValue(SqlReader("Customer_add2")))
                        End If
                        '住所2
                        If BlankCheckValue(SqlReader("Customer_add3")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 7, BlankCheckValue(SqlReader("Customer_add3")))
                        End If
                        '電話番号
                        If BlankCheckValue(SqlReader("Customer_tel")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 8, BlankCheckValue(SqlReader("Customer_tel")))
                        End If
                        'FAX番号
                        If BlankCheckValue(SqlReader("Customer_fax")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 9, BlankCheckValue(SqlReader("Customer_fax")))
                        End If
                        '依頼主フラグ
                        If SqlReader("send_flg").ToString() = "1" Then
                            defaultdataModel.SetValue(max_cnt, 10, True)
                        Else
                            defaultdataModel.SetValue(max_cnt, 10, False)
                        End If
                        '届先フラグ
                        If SqlReader("receive_flg").ToString() = "1" Then
                            defaultdataModel.SetValue(max_cnt, 11, True)
                        Else
                            defaultdataModel.SetValue(max_cnt, 11, False)
                        End If
                        '請求先フラグ
                        If SqlReader("seikyu_flg").ToString() = "1" Then
                            defaultdataModel.SetValue(max_cnt, 12, True)
                        Else
                            defaultdataModel.SetValue(max_cnt, 12, False)
                        End If
                        'お客様分類
                        If SqlReader("cust_bunrui").ToString() <> Nothing Then
                            defaultdataModel.SetValue(max_cnt, 13, SqlReader("cust_bunrui").ToString())
                        End If
                        'メモ
                        If BlankCheckValue(SqlReader("cust_memo")).ToString() <> "" Then
                            defaultdataModel.SetValue(max_cnt, 14, BlankCheckValue(SqlReader("cust_memo")))
                        End If
                        'お客様番号 6桁ゼロ埋め
                        defaultdataModel.SetValue(max_cnt, 15, CLng(SqlReader("Customer_id")).ToString("000000"))

                        'DBコード ﾃﾞｰﾀ取得用隠し項目
                        defaultdataModel.SetValue(max_cnt, 16, SqlReader("Customer_id"))
                        '更新フラグ ﾃﾞｰﾀ取得用隠し項目
                        defaultdataModel.SetValue(max_cnt, 17, 0)


                        max_cnt += 1
                    End While

                    '選択件数移し
                    SetSelectKensu()

                    'カーソル移動
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)

                    fp_list.Select()

                    ' Resumes only inside the HasRows branch, matching the SuspendLayout above.
                    fp_list.ResumeLayout(True)

                End If
            End Using
        End Using
        Finally

        ' Runs whether loading succeeded or threw, so the connection is closed and the wait cursor
        ' is cleared.
        If SqlConnection.State = ConnectionState.Open Then
            SqlConnection.Close()
        End If

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Only checks that rows exist, not that any row is flagged; a grid with no changes still runs
    ''' an empty transaction.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        '前処理
        If fps_list.RowCount > 0 Then
            Return True
        End If

        '更新データがない場合
        MessageBox.Show("登録の対象となるデータはありません。")
        Return False

    End Function

    ''' <summary>
    ''' Saves every row whose column 17 is 1 in one transaction: a ticked row writes '1' and an
    ''' unticked row writes '0'. After the commit it clears all flags and mod_flg. Rows stay in the
    ''' grid even when their new flag no longer matches the filter, until the next query.
    ''' </summary>
    Private Sub ue_update()

        If ue_preupdate() = False Then
            Exit Sub
        End If

        Dim sSql As String = ""
        Dim i_row As Integer = 0

        'SQL接続
        Dim SqlConnection As OleDbConnection = New OleDbConnection
        If MSSSqlConnect(SqlConnection, True) = False Then
            Exit Sub
        End If

        'SQL開始
        Try
            SqlConnection.Open()
        Catch ex As Exception
            If SqlConnection.State = ConnectionState.Open Then SqlConnection.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        '更新中表示
        Dim pgForm As New cmn.progressform
        ' Row indexes run from 0 to RowCount-1, so the progress value set in the loop stays in
        ' range. For example, 1 row gives a maximum of 0.
        pgForm.Pgbar.Maximum = fps_list.RowCount - 1
        pgForm.Pgbar.Minimum = 0
        pgForm.Is_syori = "データを更新中..."
        pgForm.Show()
        pgForm.Refresh()
        System.Windows.Forms.Application.DoEvents()

        'トランザクション開始
        Dim SqlTran As OleDbTransaction

        SqlTran = SqlConnection.BeginTransaction
        Try
            For i_row = 0 To fps_list.RowCount - 1
                ' Rows without the change flag are skipped, but the progress bar still advances
                ' for them.
                If fps_list.Cells(i_row, 17).Value = 1 Then 'データ変更フラグチェック

                    Dim s_cust_code As String
                    Dim s_hikitugi_flg As String


                    'Customer_code　更新
                    Try
                        ' A null id makes ToString throw, which is caught and aborts the save.
                        s_cust_code = CType(fps_list.Cells(i_row, 16).Value, Object).ToString()
                    Catch ex As Exception
                        pgForm.Close()
                        pgForm.Dispose()
                        MessageBox.Show("お客様番号が未設定です。")
                        Exit Sub
                    End Try

                    Try
                        ' A null cell converts to False; a value that cannot be converted is
                        ' treated as unticked as well.
                        If Convert.ToBoolean(fps_list.Cells(i_row, 0).Value) = True Then
                            s_hikitugi_flg = "1"
                        Else
                            s_hikitugi_flg = "0"
                        End If

                    Catch ex2 As Exception
                        Dim f_lockset As Boolean = False
                        s_hikitugi_flg = "0"
                    End Try

                    Dim Erow() As String = {"", "", ""}     'パラメータ
                    Dim Value() As String = {"", "", ""}    '値

                    ' Erow and Value list the parameter names and values in the same order as the
                    ' ? placeholders: flag, company, id.
                    sSql = " Update Customer Set non_search_flg = ?  Where company_cd = ? and Customer_id = ?"

                    '---------------------------------------------------------------------------
                    Erow(0) = "@non_search_flg"
                    Value(0) = s_hikitugi_flg
                    Erow(1) = "@company_cd"
                    Value(1) = ClsGloval.gs_company
                    Erow(2) = "@Customer_id"
                    Value(2) = s_cust_code


                    ' On failure the whole batch is rolled back; the change flags and mod_flg are
                    ' left set, so the save can be retried.
                    If ParmExecuteTranSaction(sSql, Erow, Value, SqlConnection, SqlTran, True) = False Then
                        SqlTran.Rollback()
                        If SqlConnection.State = ConnectionState.Open Then SqlConnection.Close()
                        pgForm.Close()
                        pgForm.Dispose()
                        MessageBox.Show("発送日の更新に失敗しました。")
                        Exit Sub
                    End If

                End If

                '更新中pg表示
                pgForm.Pgbar.Value = i_row

                ' Repaints only every 20 rows (0, 20, 40, and so on) to limit refresh cost.
                If i_row Mod 20 = 0 Then
                    'Pg表示用
                    pgForm.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If

            Next

            ' The commit comes after the last row, so the save applies either all flagged rows or
            ' none.
            SqlTran.Commit()

        Catch ex As Exception
            ' Any unexpected error rolls back the whole batch and leaves the flags set for a
            ' retry.
            SqlTran.Rollback()
            pgForm.Close()
            pgForm.Dispose()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If SqlConnection.State = ConnectionState.Open Then SqlConnection.Close()
        End Try
        SqlConnection.Dispose()

        ' Flags are cleared only after the commit, so the next save does not resend these rows.
        For i_row = 0 To fps_list.RowCount - 1
            fps_list.Cells(i_row, 17).Value = 0
        Next


        '更新中ｸﾛｰｽﾞ
        pgForm.Close()
        pgForm.Dispose()

        sWaitTime(1000, "保存しました")

        '変更フラグ=FALSE
        mod_flg = False

    End Sub

    ''' <summary>
    ''' Replaces Spread's own Enter navigation so that fp_list_KeyDown alone decides where Enter
    ''' moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        '****************************************************
        'Enter Keyによる前後のセル移動を停止する
        '****************************************************
        Dim inputMap As New FarPoint.Win.Spread.InputMap
        inputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        inputMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Runs after a tick box click, so the cell already holds the new state: ticked adds one to
    ''' ii_select and unticked subtracts one. A value that cannot be converted counts as an untick.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Dim sv As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

        If sv.ActiveColumnIndex = 0 Then
            Try
                If Convert.ToBoolean(fps_list.Cells(sv.ActiveRowIndex, sv.ActiveColumnIndex).Value) = True Then
                    ii_select += 1
                Else
                    ii_select -= 1
                End If
            Catch ex As Exception
                Dim f_lockset As Boolean = False
                ii_select -= 1
            End Try
            Call SetSelectKensu()

        End If

        sv = Nothing
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then
            Exit Sub
        End If

        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row

    End Sub

    ''' <summary>
    ''' Enter first ends editing, which fires EditModeOff and flags a changed tick, then moves the
    ''' active cell. The same handler is attached to the editing control while a cell is being
    ''' edited.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case Keys.Enter

                fp_list.EditMode = False

                Dim i_row As Integer = fps_list.ActiveRowIndex
                Dim i_column As Integer = fps_list.ActiveColumnIndex

                ' With column_maxNo at 0, every column index is at or past the maximum, so Enter
                ' goes to column 0 of the next row, or stays on the last row.
                If i_row = fps_list.RowCount - 1 And i_column >= column_maxNo Then
                    i_column = column_maxNo
                ElseIf i_column >= column_maxNo Then
                    i_row += 1
                    i_column = 0
                Else
                    i_column += 1
                End If

                fps_list.SetActiveCell(i_row, i_column)

                ' Recurses to skip locked cells; a column past column_maxNo wraps to column 0,
                ' which is unlocked.
                If fps_list.Cells(i_row, i_column).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Detaches the editor handler added in EditModeOn so that handlers do not pile up over
    ''' repeated edits.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim sv As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

        If sv.ActiveColumnIndex = 0 Then
            ' Only tick changes are tracked. A row whose tick is put back to its starting value is
            ' not flagged, but a flag once set stays until a save.
            If OriginalVal <> fps_list.Cells(sv.ActiveRowIndex, sv.ActiveColumnIndex).Value Then
                mod_flg = True
                '更新フラグ
                fps_list.Cells(sv.ActiveRowIndex, 17).Value = 1

            End If
        End If

        sv = Nothing
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        '編集時イベント
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim sv As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

        If sv.ActiveColumnIndex = 0 Then

            Try
                ' A null cell throws here, and the error is ignored, so OriginalVal keeps the
                ' value from the previous edit.
                OriginalVal = fps_list.Cells(sv.ActiveRowIndex, sv.ActiveColumnIndex).Value.ToString()
            Catch ex As Exception

            End Try

        End If

        sv = Nothing
    End Sub


    ''' <summary>
    ''' Resets the shared search criteria in ClsGloval so that the filter dialog starts empty, picks
    ''' the search mode from the ini file, and prepares the grid.
    ''' </summary>
    Private Sub InitialSetup()

        ClsGloval.rb_custkbn = 1

        ClsGloval.gs_data = "" '訂正データ作成の対象

        ClsGloval.dt_kbn = "0"      '日付区分 0:問い合わせ日 1:受付日
        ClsGloval.syo_kbn = "0"          '正式受付区分
        ClsGloval.ukes = Nothing    '問い合わせ開始
        ClsGloval.ukee = Nothing    '問い合わせ終了
        ClsGloval.kaisu = 0         '購入回数
        ClsGloval.kingaku = 0       '購入金額回数
        ClsGloval.beforyear = 0     '日付区分 0:問い合わせ日 1:受付日
        ClsGloval.gskbn = Nothing        '全店区分(””:全て "1":全店 "0":未送店)
        ClsGloval.syohin_cd.Clear()     '条件商品コード
        ClsGloval.hinsyu_cd.Clear()     '条件品種コード
        ClsGloval.cust_bunrui.Clear()   'お客様分類
        ClsGloval.tag1 = "0"        'DM送信済み
        ClsGloval.tag2 = "0"        'ハガキ運賃納付済み
        ClsGloval.tag3 = "0"        'お届け日前日到着
        ClsGloval.gs_falmily = False '訂正.ini 家族表示反映　追加　2010.11.20
        ClsGloval.cust_bunrui2.Clear() 'お客様分類2 2014.05.28

        Dim s_kyouyuu As String = "0"

        'お客様検索折り畳み式に対応
        GetIniFile("TYUMONSYO", "searchflg", s_kyouyuu)

        ' Maps "0" to "3" onto rb_joken 1 to 4; any other value gives 1.
        Select Case s_kyouyuu

            Case "0"
                ClsGloval.rb_joken = 1

            Case "1"
                ClsGloval.rb_joken = 2

            Case "2"
                ClsGloval.rb_joken = 3

            Case "3"
                ClsGloval.rb_joken = 4

            Case Else
                ClsGloval.rb_joken = 1

        End Select

        '選択時、文字色
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        '詳細グリッド背景
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        '全てのセルをロック
        Dim i_column As Integer = 0
        ' Columns 1 to 15 are locked, leaving column 0 as the only editable column; 16 and 17 are
        ' hidden.
        For i_column = 1 To 15 Step 1
            fps_list.Columns(i_column).Locked = True
        Next

        fps_list.Columns(16).Visible = False
        fps_list.Columns(17).Visible = False

        ' Each toggle calls ue_query, which empties the grid and drops unsaved ticks without
        ' asking.
        AddHandler Me.chk_taisyogai.CheckedChanged, AddressOf chk_taisyogai_CheckedChanged

    End Sub

    ''' <summary>
    ''' Ticks and flags every row, so the next save writes all listed customers, not only the
    ''' changed ones.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click

        fp_list.SuspendLayout()

        Dim i_column As Integer = 0
        For i_column = 0 To fps_list.RowCount - 1 Step 1
            fps_list.Cells(i_column, 0).Value = True
            fps_list.Cells(i_column, 17).Value = 1
        Next

        mod_flg = True

        ' The count is set directly to the row count instead of being adjusted row by row.
        ii_select = fps_list.RowCount

        SetSelectKensu()

        fp_list.ResumeLayout(True)

    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click

        fp_list.SuspendLayout()

        Dim i_column As Integer = 0
        For i_column = 0 To fps_list.RowCount - 1 Step 1
            fps_list.Cells(i_column, 0).Value = False
            fps_list.Cells(i_column, 17).Value = 1
        Next

        ii_select = 0
        mod_flg = True

        SetSelectKensu()

        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Switches the list between the '0' rows and the '1' rows by querying again.
    ''' </summary>
    Private Sub chk_taisyogai_CheckedChanged(sender As Object, e As EventArgs)

        '一覧取得
        ue_query()

    End Sub

    ''' <summary>
    ''' Shows ticked/total, for example "3/10".
    ''' </summary>
    Private Sub SetSelectKensu()
        '選択件数
        lbl_kensu.Text = ii_select.ToString() & "/" & fps_list.RowCount.ToString()
    End Sub

    ''' <summary>
    ''' Opens the filter dialog with the shared criteria. On OK it takes the dialog's WHERE fragment
    ''' and updated criteria and queries again; on any other result the current filter is kept.
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        Dim SelBox As Frm_siborikomi
        SelBox = New Frm_siborikomi

        SelBox.CustEnabled = True   'お客様情報ボタン制御

        SelBox.SetValue(ClsGloval)
        SelBox.ShowDialog()

        If SelBox.DialogResult <> DialogResult.OK Then

            SelBox.Dispose()

            Exit Sub
        End If

        is_addwhere = SelBox.is_addwhere
        ClsGloval = SelBox.GetValue

        SelBox.Dispose()

        Me.ue_query()


    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub
End Class
