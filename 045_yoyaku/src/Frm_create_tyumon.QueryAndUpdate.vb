' Lists the current company's searchable customers in a spread grid and saves three tag checkboxes
' per customer back to the Customer table. It also hands the rows ticked in the selection column
' to a condition dialog. ue_query fills the grid by fixed column index, and every other method
' relies on that layout: columns 0-2 hold the tags, 3 the selection, 4 a button, and 22 the raw
' Customer_id, which ue_update, ue_print and the customer dialog use as the key. ClsGloval, set
' through the plugin interface, supplies the company code for both the query and the update. The
' il_lastclickedrow1-4 fields remember the anchor row for shift-click ranges in columns 0-3.
Option Explicit On
Imports System.Data.OleDb
Imports cmn
Imports cmn.cmnModule
Imports cls
Imports FarPoint.Win.Spread.CellType

Partial Public Class Frm_create_tyumon
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "変数定義"

#End Region


#Region "FORMに対するMUSTな関数"
    ''' <summary>
    ''' Hands the shared ClsGloval object back to the plugin host; it is the same object that
    ''' SetValue stored.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' The host must call this before querying or saving, because ue_query, ue_update and both
    ''' dialogs read ClsGloval, including its gs_company code.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub
#End Region

    ''' <summary>
    ''' Asks about saving only when mod_flg is set and the first tab is showing. The default button
    ''' is No. Either answer lets the form close, since e.Cancel is never set, so choosing No
    ''' discards the changes.
    ''' </summary>
    Private Sub Frm_create_tyumon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim dr As DialogResult

        If mod_flg = True And GcTabControl1.SelectedIndex = 0 Then
            dr = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                                   "保存の確認", _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.None, _
                                   MessageBoxDefaultButton.Button2)

            If dr = Windows.Forms.DialogResult.Yes Then
                ' Saving here goes through ue_update2, not ue_update, so it does not pass through
                ' ue_preupdate's empty-grid check.
                ue_update2()
            End If
        End If
    End Sub

    Private Sub Frm_season_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call InitialSetup()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears all rows, streams the reader row by row into the
    ''' sheet's data model, then colours each row by its priority.
    ''' </summary>
    Private Sub ue_query()

        Dim MySqlConnection As OleDb.OleDbConnection
        Dim ds As DataSet 'データセットオブジェクト
        Dim Strsql As String = ""

        ds = New DataSet()

        Strsql &= "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1," & vbCrLf
        Strsql &= "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        ' CR and LF are each replaced by a space so the memo fits on one grid line, for example
        ' "a" CR LF "b" becomes "a  b" with two spaces.
        Strsql &= "Customer.receive_flg, Customer.seikyu_flg,Replace( Replace( Customer.cust_memo, Char(13), ' '), Char(10), ' ') cust_memo, " & vbCrLf
        Strsql &= "Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd " & vbCrLf
        ' A LEFT OUTER JOIN keeps customers that have no matching priority row; their colorcd
        ' comes back null and the row keeps its default colour.
        Strsql &= "FROM Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        Strsql &= "Customer.priority_cd = m_priority.priority_cd" & vbCrLf
        ' The single ? placeholder is positional under OleDb, so it is bound by the one
        ' AddWithValue call below, whatever the parameter's name.
        Strsql &= "WHERE ( Customer.company_cd = ? ) " & vbCrLf

        '検索対象以外は省く
        Strsql = Strsql & "and ( Customer.non_search_flg = '0' ) "

        '条件が指定されていれば
        If Not is_addwhere = "" Then
            ' is_addwhere is pasted in raw between the non_search_flg condition and ORDER BY. It
            ' must therefore start with its own conjunction such as "and", and end with whitespace
            ' so that ORDER BY does not fuse onto it.
            Strsql &= is_addwhere
        End If

        ' Rows arrive already sorted by kana, then name, then id, which is why the column sort
        ' indicators are cleared before loading.
        Strsql &= "ORDER BY Customer_kana, Customer.Customer_name, Customer_id"

        'ＳＱＬオブジェクトへのパラメータ設定

        MySqlConnection = New OleDb.OleDbConnection

        ' When the connect helper reports failure, the method returns before the grid is cleared,
        ' so the old rows stay on screen.
        If modMSSSql.MSSSqlConnect(MySqlConnection, True) = False Then
            Exit Sub
        End If

        Try
        Using sqlcmd As New OleDbCommand()

            sqlcmd.Connection = MySqlConnection

            '接続を開く
            MySqlConnection.Open()

            sqlcmd.CommandText = Strsql
            sqlcmd.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)

            '前ページのタブで表示している行を初期化
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Setting RowCount to 0 drops the previous result, so the loop below can add rows from
            ' index 0 and ln_loop stays equal to the row count.
            fps_list.RowCount = 0

            Cursor = Cursors.WaitCursor

            Using MyReader As OleDbDataReader = sqlcmd.ExecuteReader

                Dim ln_loop As Integer = 0

                If MyReader.HasRows = True Then 'データがあったら

                    '描画停止
                    fp_list.SuspendLayout()

                    ' Clears every column's sort arrow so the grid does not show a stale sort that
                    ' no longer matches the SQL order.
                    For i As Integer = 0 To fps_list.ColumnCount - 1

                        fps_list.Columns(i).SortIndicator = Nothing

                    Next

                    ' Rows are written straight into the data model, which is the same sheet as
                    ' fps_list, so the fps_list.Rows(ln_loop) used for colouring is the row just
                    ' added.
                    With CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

                        Do While MyReader.Read

                            ' AddRows(ln_loop, 1) inserts at the current end, so rows keep the
                            ' reader's order.
                            .AddRows(ln_loop, 1)

                            ' Only the text "1" ticks a box. "0", any other text or DBNull gives
                            ' False, and the same holds for the other flag columns.
                            If MyReader("tag1").ToString = "1" Then
                                .SetValue(ln_loop, 0, True)
                            Else
                                .SetValue(ln_loop, 0, False)
                            End If

                            If MyReader("tag2").ToString = "1" Then
                                .SetValue(ln_loop, 1, True)
                            Else
                                .SetValue(ln_loop, 1, False)
                            End If

                            If MyReader("tag3").ToString = "1" Then
                                .SetValue(ln_loop, 2, True)
                            Else
                                .SetValue(ln_loop, 2, False)
                            End If

                            If BlankCheckValue(MyReader("Customer_name"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 5, BlankCheckValue(MyReader("Customer_name"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_name2"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 6, BlankCheckValue(MyReader("Customer_name2"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_kana"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 7, BlankCheckValue(MyReader("Customer_kana"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_zip"), TypeS.Str) <> "" Then
                                ' The zip cell gets the raw field value, while the other text
                                ' columns get BlankCheckValue's string.
                                .SetValue(ln_loop, 8, MyReader("Customer_zip"))
                            End If

                            If BlankCheckValue(MyReader("Customer_add1"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 9, BlankCheckValue(MyReader("Customer_add1"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_add2"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 10, BlankCheckValue(MyReader("Customer_add2"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_add3"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 11, BlankCheckValue(MyReader("Customer_add3"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_tel"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 12, BlankCheckValue(MyReader("Customer_tel"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("Customer_fax"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 13, BlankCheckValue(MyReader("Customer_fax"), TypeS.Str))
                            End If

                            If MyReader("send_flg").ToString = "1" Then
                                .SetValue(ln_loop, 14, True)
                            Else
                                .SetValue(ln_loop, 14, False)
                            End If

                            If MyReader("receive_flg").ToString = "1" Then
                                .SetValue(ln_loop, 15, True)
                            Else
                                .SetValue(ln_loop, 15, False)
                            End If

                            If MyReader("seikyu_flg").ToString = "1" Then
                                .SetValue(ln_loop, 16, True)
                            Else
                                .SetValue(ln_loop, 16, False)
                            End If

                            ' In VB, comparing a string with Nothing treats Nothing as "", so this
                            ' is a non-empty test; a DBNull gives "" and the cell is left empty.
                            If MyReader("cust_bunrui").ToString <> Nothing Then
                                .SetValue(ln_loop, 17, MyReader("cust_bunrui").ToString)
                            End If

                            If BlankCheckValue(MyReader("cust_memo"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 18, BlankCheckValue(MyReader("cust_memo"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("priority_cd"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 19, BlankCheckValue(MyReader("priority_cd"), TypeS.Str))
                            End If

                            If BlankCheckValue(MyReader("priority_comment"), TypeS.Str) <> "" Then
                                .SetValue(ln_loop, 20, BlankCheckValue(MyReader("priority_comment"), TypeS.Str))
                            End If

                            ' Column 21 shows the id padded to six digits, for example 42 becomes
                            ' "000042". Longer ids are not cut: 1234567 stays "1234567".
                            .SetValue(ln_loop, 21, CLng(MyReader("Customer_id")).ToString("000000"))

                            ' Column 22 keeps the unformatted id; ue_update, ue_print and the
                            ' customer dialog all read the key from this column.
                            .SetValue(ln_loop, 22, MyReader("Customer_id"))

                            ' Column 23 starts at 0 on load, and ue_update sets it back to 0 after
                            ' each row it saves.
                            .SetValue(ln_loop, 23, 0)

                            .SetValue(ln_loop, 24, BlankCheckValue(MyReader("keisyo"), TypeS.Str))

                            If BlankCheckValue(MyReader("colorcd"), TypeS.Str) <> "" Then
                                Dim ls_colorcd As String = ""
                                ls_colorcd = MyReader("colorcd").ToString
                                Try
                                    ' FromHtml accepts codes such as "#FF0000". A code it cannot
                                    ' parse throws, the exception is ignored, and the row keeps
                                    ' its default colour instead of the whole load stopping.
                                    fps_list.Rows(ln_loop).BackColor = ColorTranslator.FromHtml(ls_colorcd)
                                Catch ex As Exception

                                End Try
                            End If

                            ln_loop += 1

                        Loop

                        ' Called once after the load in both branches, so it runs on an empty
                        ' result too.
                        Call SetSelectKensu()

                    End With

                    ' Puts the cursor back on the first row after loading.
                    fps_list.ActiveRowIndex = 0

                    '描画停止を解除
                    fp_list.ResumeLayout(True)
                Else
                    Call SetSelectKensu()
                End If

            End Using
        End Using

        Finally
        ' Runs even if the load throws, so the grid is never left with layout suspended. It also
        ' runs when no rows were returned, in which case layout was never suspended.
        fp_list.ResumeLayout(True)
        '接続が開いていたら閉じる
        If MySqlConnection.State = ConnectionState.Open Then
            MySqlConnection.Close()


        End If

        ' Restores the cursor on every path, including exceptions raised while reading.
        Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Guard for ue_update: with no rows there is nothing to write, so it shows a message and
    ''' returns False.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        If fps_list.RowCount <= 0 Then

            MessageBox.Show("登録の対象となるデータはありません。")
            Return False

        End If

        Return True

    End Function


    ''' <summary>
    ''' Writes every grid row's three tags to Customer inside one transaction. Any failure rolls
    ''' back the whole save, including rows already sent.
    ''' </summary>
    Private Sub ue_update()

        Dim Sqlcon As OleDbConnection
        Dim ln_row As Integer
        Dim ls_sqlcmd As String
        Dim MyTran As OleDbTransaction
        Dim ls_customer_id As String

        Dim ls_tag1 As String
        Dim ls_tag2 As String
        Dim ls_tag3 As String


        If Not ue_preupdate() Then
            Exit Sub       'チェック確認
        End If

        ln_row = 0

        Sqlcon = New OleDbConnection

        ' The connection is only prepared here; it is opened separately below so that an open
        ' failure can show its own message.
        If modMSSSql.MSSSqlConnect(Sqlcon, True) = False Then
            Exit Sub
        End If

        '接続を開く
        Try
            Sqlcon.Open()

        Catch e As Exception

            '接続が開いていたら閉じる
            If Sqlcon.State = ConnectionState.Open Then
                Sqlcon.Close()
            End If

            Cursor = Cursors.Default

            MessageBox.Show("接続に失敗しました。")
            Exit Sub

        End Try

        ' The transaction is begun only after the open succeeded, so every path below has a live
        ' connection to roll back on.
        MyTran = Sqlcon.BeginTransaction

        Try
            Do Until ln_row >= fps_list.RowCount
                ' The key is taken from column 22, the raw id, not the padded column 21.
                ls_customer_id = fps_list.Cells(ln_row, 22).Value

                ' CType of an empty cell (Nothing) gives False, so an untouched checkbox is saved
                ' as "0".
                If CType(fps_list.Cells(ln_row, 0).Value, Boolean) = True Then
                    ls_tag1 = "1"
                Else
                    ls_tag1 = "0"
                End If

                If CType(fps_list.Cells(ln_row, 1).Value, Boolean) = True Then
                    ls_tag2 = "1"
                Else
                    ls_tag2 = "0"
                End If

                If CType(fps_list.Cells(ln_row, 2).Value, Boolean) = True Then
                    ls_tag3 = "1"
                Else
                    ls_tag3 = "0"
                End If

                Dim inSqlKeys() As String = {"", "", "", "", ""}
                Dim inSqlParms() As String = {"", "", "", "", ""}

                ' Each row is updated whether or not its tags changed.
                ls_sqlcmd = " Update Customer Set tag1 = ?, tag2 = ?, tag3 = ? " &
                    " Where company_cd = ? and Customer_id = ?"

                ' The key/value arrays must follow the ? order in the SQL, tag1, tag2, tag3,
                ' company_cd, Customer_id, because OleDb binds parameters by position.
                inSqlKeys(0) = "@tag1"
                inSqlParms(0) = ls_tag1
                inSqlKeys(1) = "@tag2"
                inSqlParms(1) = ls_tag2
                inSqlKeys(2) = "@tag3"
                inSqlParms(2) = ls_tag3
                inSqlKeys(3) = "@company_cd"
                inSqlParms(3) = ClsGloval.gs_company
                inSqlKeys(4) = "@Customer_id"
                inSqlParms(4) = ls_customer_id

                ' When the helper reports failure, the transaction is rolled back and the method
                ' returns without any message from this method.
                If modMSSSql.ParmExecuteTranSaction(ls_sqlcmd, inSqlKeys, inSqlParms, Sqlcon, MyTran, True) = False Then
                    MyTran.Rollback()

                    '接続が開いていたら閉じる
                    If Sqlcon.State = ConnectionState.Open Then
                        Sqlcon.Close()
                    End If
                    Exit Sub

                End If

                ' Column 23 is reset only after this row's update returned success, before the
                ' commit.
                fps_list.Cells(ln_row, 23).Value = 0

                ln_row = ln_row + 1

            Loop

            ' Commit happens once, after the last row; until then no change is visible to other
            ' connections.
            MyTran.Commit()

        Catch ex As Exception
            ' An exception from any row, or from the commit, rolls back every row, and its message
            ' is shown.
            MyTran.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            '接続が開いていたら閉じる
            If Sqlcon.State = ConnectionState.Open Then
                Sqlcon.Close()
            End If

        End Try

        Sqlcon.Dispose()

        ' The success notice is reached only after a commit, since every failure path exits
        ' earlier.
        Call sWaitTime(1000, "保存しました")

    End Sub

    ''' <summary>
    ''' Collects the rows ticked in column 3 into a two-column table and passes it, with ClsGloval,
    ''' to FrmCreateCondition shown modally.
    ''' </summary>
    Private Sub ue_print()

        Dim MyDs As New DataSet
        Dim MyDt As New DataTable
        Dim dlg As FrmCreateCondition
        Dim dr As DataRow

        MyDt.Columns.Add("customer_add")
        MyDt.Columns.Add("customer_id")

        MyDs.Tables.Add(MyDt)

        For i As Long = 0 To fps_list.RowCount - 1 Step 1

            ' CBool of an empty selection cell is False, so unticked and untouched rows are both
            ' skipped.
            If CBool(fps_list.Cells(i, 3).Value) Then


                dr = MyDs.Tables(0).NewRow
                '注文書送付先住所２を送付先住所から為に変更 2016/11/18
                dr("customer_add") = ((BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str))).ToString


                dr("customer_id") = ((BlankCheckValue(fps_list.Cells(i, 22).Value, TypeS.Str))).ToString

                MyDs.Tables(0).Rows.Add(dr)

            End If

        Next

        ' When nothing is ticked, the dialog is never opened.
        If MyDs.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If

        dlg = New FrmCreateCondition

        dlg.SetValue(ClsGloval)
        dlg.ids_ds = MyDs
        dlg.ShowDialog()
        dlg.Dispose()

    End Sub

    ''' <summary>
    ''' Binding Enter to SpreadActions.None in the WhenAncestorOfFocused map removes the spread's
    ''' own Enter action, leaving Enter to fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()

        Dim spreadMap As New FarPoint.Win.Spread.InputMap()
        Dim hMap As FarPoint.Win.Spread.Keystroke

        spreadMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        hMap = New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None)
        spreadMap.Put(hMap, FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    ''' <summary>
    ''' Branches on the sheet's active column. Columns 0-3 support shift-click ranges, and column 4
    ''' opens the customer editor for that row.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim ln_row1_start As Long
        Dim ln_row1_end As Long
        Dim ln_row2_start As Long
        Dim ln_row2_end As Long
        Dim ln_row3_start As Long
        Dim ln_row3_end As Long
        Dim ln_row4_start As Long
        Dim ln_row4_end As Long


        With fp_list.ActiveSheet

            If .ActiveColumnIndex = 0 Then

                'シフトキーを押していたら
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                    '開始行から現在行へ上る場合（開始行が現在行より下）
                    If il_lastclickedrow1 > e.Row Then

                        For ln_row1_start = il_lastclickedrow1 To e.Row Step -1

                            '選択する行の1列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row1_start, 0).Value = True

                        Next

                    Else

                        'それ以外（開始行から現在行へ下る）
                        For ln_row1_end = il_lastclickedrow1 To e.Row

                            '選択する行の1列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row1_end, 0).Value = True

                        Next

                    End If

                End If

                ' The anchor moves only when the clicked box ends up ticked, so unticking a row
                ' leaves the earlier anchor in place.
                If CBool(fps_list.Cells(e.Row, 0).Value) Then
                    '処理終了時に行番号を取得しておく（押した時点で常に取得してしまう）

                    il_lastclickedrow1 = e.Row

                End If

            ' Same shift-click range and anchor rule as column 0, but for column 1 with its own
            ' anchor il_lastclickedrow2.
            ElseIf .ActiveColumnIndex = 1 Then

                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                    '開始行から現在行へ上る場合（開始行が現在行より下）
                    If il_lastclickedrow2 > e.Row Then

                        For ln_row2_start = il_lastclickedrow2 To e.Row Step -1
                            '選択する行の2列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row2_start, 1).Value = True
                        Next

                    Else

                        'それ以外（開始行から現在行へ下る）
                        For ln_row2_end = il_lastclickedrow2 To e.Row

                            '選択する行の2列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row2_end, 1).Value = True

                        Next

                    End If

                End If

                If CBool(fps_list.Cells(e.Row, 1).Value) Then

                    '処理終了時に行番号を取得しておく（押した時点で常に取得してしまう）
                    il_lastclickedrow2 = e.Row

                End If

            ' Same rule again for column 2, with anchor il_lastclickedrow3.
            ElseIf .ActiveColumnIndex = 2 Then

                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                    '開始行から現在行へ上る場合（開始行が現在行より下）
                    If il_lastclickedrow3 > e.Row Then

                        For ln_row3_start = il_lastclickedrow3 To e.Row Step -1
                            '選択する行の3列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row3_start, 2).Value = True
                        Next

                    Else

                        'それ以外（開始行から現在行へ下る）
                        For ln_row3_end = il_lastclickedrow3 To e.Row

                            '選択する行の3列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row3_end, 2).Value = True

                        Next

                    End If

                End If

                If CBool(fps_list.Cells(e.Row, 2).Value) Then
                    '処理終了時に行番号を取得しておく（押した時点で常に取得してしまう）

                    il_lastclickedrow3 = e.Row

                End If

            ' Column 3 is the selection read by ue_print, with anchor il_lastclickedrow4. Unlike
            ' columns 0-2, every click here also calls SetSelectKensu.
            ElseIf .ActiveColumnIndex = 3 Then

                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                    '開始行から現在行へ上る場合（開始行が現在行より下）
                    If il_lastclickedrow4 > e.Row Then

                        For ln_row4_start = il_lastclickedrow4 To e.Row Step -1
                            '選択する行の4列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row4_start, 3).Value = True
                        Next

                    Else

                        'それ以外（開始行から現在行へ下る）
                        For ln_row4_end = il_lastclickedrow4 To e.Row

                            '選択する行の4列目にチェックを付ける（Trueにする）
                            fps_list.Cells(ln_row4_end, 3).Value = True

                        Next

                    End If

                End If

                If CBool(fps_list.Cells(e.Row, 3).Value) Then
                    '処理終了時に行番号を取得しておく（押した時点で常に取得してしまう）

                    il_lastclickedrow4 = e.Row

                End If

                Call SetSelectKensu()

            ElseIf .ActiveColumnIndex = 4 Then

                ' selectrow is kept in a field, not a local, so it outlives this call.
                selectrow = .ActiveRowIndex

                Dim dlg As New kihon.Frm_cust
                dlg.SetValue(ClsGloval)
                ' The customer editor receives the raw id from column 22 and opens in modify mode.
                dlg.il_custid = fps_list.Cells(selectrow, 22).Value
                dlg.ParentFrm = kihon.EnumParentFrm.Tyumonsyo
                dlg.CustKbn = kihon.EnumCustomerKbn.All
                dlg.RowStatus = kihon.EnumRowStatus.ModifyRow
                ' ChangedCustomer is subscribed before ShowDialog so that changes saved in the
                ' editor reach this form while it is open.
                AddHandler dlg.ChangedCustomer, AddressOf ChangedCustomer
                dlg.ShowDialog()
                dlg.Dispose()

            End If

        End With
    End Sub

    ''' <summary>
    ''' Header clicks do not move the active row; only a click on a data cell makes its row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then

            Exit Sub

        ElseIf e.ColumnHeader = True Then

            If My.Computer.Keyboard.CtrlKeyDown Then

                If e.Button = Windows.Forms.MouseButtons.Right Then
                End If

            End If

        Else

            fps_list.ActiveRowIndex = e.Row

        End If

    End Sub

    ''' <summary>
    ''' Enter moves one cell right, wrapping from column column_maxNo to column 0 of the next row;
    ''' for example row 3 at column_maxNo goes to row 4, column 0. At the last column of the last
    ''' row it stays put.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Dim MyRow As Integer
        Dim MyCol As Integer


        Select Case e.KeyData
            Case Keys.Return

                ' Leaving edit mode first commits the value being typed before the active cell
                ' moves.
                fp_list.EditMode = False

                MyRow = fps_list.ActiveRowIndex
                MyCol = fps_list.ActiveColumnIndex

                If MyRow = fps_list.RowCount - 1 And MyCol = column_maxNo Then
                    Exit Sub
                Else
                    If MyCol = column_maxNo Then
                        MyRow = MyRow + 1
                        MyCol = 0
                    Else
                        MyCol = MyCol + 1
                    End If
                End If

                ' The move happens before the lock test, so a locked cell can briefly become
                ' active before the next call moves past it.
                fps_list.SetActiveCell(MyRow, MyCol)

                'SpreadシートのCellの設定を取得
                If fps_list.Cells(MyRow, MyCol).Locked = True Then
                    ' The handler calls itself with the same key, so the move repeats until it
                    ' lands on an unlocked cell or reaches the last cell.
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub


End Class
