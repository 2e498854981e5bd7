' Saves edits from the fps_list grid to t_seikyu, prints the grid, and handles the grid's
' keyboard, edit, click and button events. Edits made by typing, button clicks or the calendar set
' the row's Flg cell to 1 and set mod_flg to True. ue_update then sends one parameterized UPDATE
' for each flagged row inside a single transaction, and clears every Flg and mod_flg only after
' the commit succeeds. idt_date holds the date last typed or picked, and a kakutei check copies it
' into the rows being confirmed. il_lastclickedrow and il_lastclickedrow2 hold the last checked
' row, which is the anchor for shift-click range checking. CreateSeikyu2 must succeed before the
' seikyu detail form opens, because it copies the chosen row into temp_seikyu.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form

#Region "変数宣言"
#End Region


    ''' <summary>
    ''' Writes all flagged rows in one transaction, so they commit together or not at all. If
    ''' ue_preupdate returns False, nothing touches the database. A bad date rolls back the whole
    ''' pass and puts the cursor on that row's date cell.
    ''' </summary>
    Private Sub ue_update()

        ' VARIABLES
        Dim i As Integer = 0
        Dim Sql As String = ""
        ' Wc holds parameter names and Wv holds their string values, paired by index. Keep the
        ' entries in the same order as the ? markers in Sql.
        Dim Wc(7) As String                     'WHERE句用配列
        Dim Wv(7) As String                     'WHERE句用値配列

        ' PROCESS

        '既入力チェック
        If Not ue_preupdate() Then
            Exit Sub
        End If

        '接続文字列の生成
        Dim sqlConnection1 As New OleDb.OleDbConnection
        ' If connection setup fails, the method returns without a message of its own.
        If Not cmn.modMSSSql.MSSSqlConnect(sqlConnection1, True) Then
            Return
        End If

        '接続オブジェクトを開く
        Try
            ' An open failure resets the cursor, shows a message and exits before any transaction
            ' is begun.
            sqlConnection1.Open()
        Catch ex As Exception
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
            Me.Cursor = Cursors.Default

            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        'トランザクション
        Dim myTrans As OleDb.OleDbTransaction = sqlConnection1.BeginTransaction
        ' Every Exit Sub inside this Try still runs the Finally block, so the connection is
        ' closed. Dispose, the mod_flg reset and the saved message below run only when the loop
        ' finishes and the commit succeeds.
        Try

            ' Visits every row index. Only rows whose Flg cell is 1 are written; the change and
            ' click handlers set that flag.
            While i < fps_list.RowCount
                '変更があった場合（セル色が変わっている場合）
                If fps_list.Cells(i, EnumList.IntElementNo.Flg).Value = 1 Then

                    ' The Else branch shrinks both arrays to five entries with ReDim, so
                    ' reassigning eight-element arrays here restores the size for a later
                    ' seikyu_type 0 row.
                    Wc = {"", "", "", "", "", "", "", ""}
                    Wv = {"", "", "", "", "", "", "", ""}

                    Dim seikyu_no As Long
                    Dim seikyu_reg_dt As Date
                    Dim nyukin_dt As String
                    Dim nyukin_kakutei_flg As String
                    Dim nyukin_cd As String
                    Dim nyukin_amount As Decimal = 0

                    seikyu_no = fps_list.Cells(i, EnumList.IntElementNo.seikyu_no).Value
                    seikyu_reg_dt = fps_list.Cells(i, EnumList.IntElementNo.seikyu_reg_dt).Value

                    ' A checked kakutei cell becomes "1" and anything else becomes "0". ue_print
                    ' uses the same encoding.
                    If fps_list.Cells(i, EnumList.IntElementNo.kakutei).Value Then
                        nyukin_kakutei_flg = "1"
                    Else
                        nyukin_kakutei_flg = "0"
                    End If

                    ' seikyu_type 0 rows write the code, date and amount as well as the flag.
                    ' Every other type writes only the flag and koshin_dt.
                    If fps_list.Cells(i, EnumList.IntElementNo.seikyu_type).Value = 0 Then
                        '通常、過入、雑請求
                        '入金コードチェック

                        If fps_list.Cells(i, EnumList.IntElementNo.nyukin_cd).Value <> Nothing Then
                            ' An empty cell leaves nyukin_cd as Nothing, and that value is passed
                            ' as the parameter.
                            nyukin_cd = fps_list.Cells(i, EnumList.IntElementNo.nyukin_cd).Value
                        Else
                            nyukin_cd = Nothing
                        End If


                        '予定日取得チェック
                        If fps_list.Cells(i, EnumList.IntElementNo.nyukin_dt).Value = Nothing Then
                            ' An empty date cell is sent as Nothing rather than as a date string.
                            nyukin_dt = Nothing
                        Else
                            Try
                                ' CDate throws on text that cannot be read as a date, and the
                                ' Catch below handles that with the same message as the range
                                ' check.
                                nyukin_dt = CDate(fps_list.Cells(i, EnumList.IntElementNo.nyukin_dt).Value).ToString("yyyy/MM/dd")
                                ' Dates before 1900/01/01 are rejected; for example, 1899/12/31
                                ' stops the save at this row.
                                If CDate(fps_list.Cells(i, EnumList.IntElementNo.nyukin_dt).Value) < Date.Parse("1900/01/01") Then
                                    MessageBox.Show((i + 1).ToString & "行目の入金日に誤りがあります。" & vbNewLine &
                                         "確認して入力し直して下さい。")
                                    ' Scrolls so row i is at the top, then activates its date
                                    ' cell. The rollback also discards updates already sent for
                                    ' earlier rows in this pass; their Flg stays 1, so they are
                                    ' sent again on the next save.
                                    fp_list.SetViewportTopRow(0, i)
                                    fps_list.ActiveRowIndex = i
                                    fps_list.SetActiveCell(i, EnumList.IntElementNo.nyukin_dt)
                                    '処理中断
                                    myTrans.Rollback()
                                    If sqlConnection1.State = ConnectionState.Open Then
                                        sqlConnection1.Close()
                                    End If
                                    Exit Sub
                                End If

                            Catch ex As Exception
                                MessageBox.Show((i + 1).ToString & "行目の入金日に誤りがあります。" & vbNewLine &
                                     "確認して入力し直して下さい。")
                                fp_list.SetViewportTopRow(0, i)
                                fps_list.ActiveRowIndex = i
                                fps_list.SetActiveCell(i, EnumList.IntElementNo.nyukin_dt)
                                '処理中断
                                myTrans.Rollback()
                                If sqlConnection1.State = ConnectionState.Open Then
                                    sqlConnection1.Close()
                                End If
                                Exit Sub
                            End Try

                        End If


                        ' The amount cell is passed through BlankCheckValue with TypeS.Num before
                        ' it is stored as a Decimal.
                        nyukin_amount = cmn.cmnModule.BlankCheckValue(fps_list.Cells(i, EnumList.IntElementNo.nyukin_amount).Value, cmn.cmnModule.TypeS.Num)


                        ' There are five SET markers and three WHERE markers, which match Wc(0)
                        ' through Wc(7) in order.
                        Sql = " Update t_seikyu Set nyukin_kakutei_flg = ?, nyukin_cd = ?, nyukin_dt = ?, nyukin_amount = ?, koshin_dt = ? "
                        Sql += "Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
                        Wc(0) = "@nyukin_kakutei_flg" : Wv(0) = nyukin_kakutei_flg
                        Wc(1) = "@nyukin_cd" : Wv(1) = nyukin_cd
                        Wc(2) = "@nyukin_dt" : Wv(2) = nyukin_dt
                        Wc(3) = "@nyukin_amount" : Wv(3) = nyukin_amount.ToString
                        ' The timestamp is taken for each row, so rows saved in one pass can carry
                        ' different koshin_dt values.
                        Wc(4) = "@koshin_dt" : Wv(4) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                        Wc(5) = "@company_cd" : Wv(5) = ClsGloval.gs_company
                        Wc(6) = "@seikyu_no" : Wv(6) = seikyu_no.ToString
                        ' The registration date is formatted down to milliseconds, so the key
                        ' value passed keeps its fractional seconds.
                        Wc(7) = "@seikyu_reg_dt" : Wv(7) = seikyu_reg_dt.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    Else
                        '繰越、立替、手数料
                        ReDim Wc(4)
                        ' Five entries, indices 0 to 4, for two SET markers and three WHERE
                        ' markers.
                        ReDim Wv(4)
                        Sql = " Update t_seikyu Set nyukin_kakutei_flg = ?, koshin_dt = ? "
                        Sql += "Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
                        Wc(0) = "@nyukin_kakutei_flg" : Wv(0) = nyukin_kakutei_flg
                        Wc(1) = "@koshin_dt" : Wv(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                        Wc(2) = "@company_cd" : Wv(2) = ClsGloval.gs_company
                        Wc(3) = "@seikyu_no" : Wv(3) = seikyu_no.ToString
                        Wc(4) = "@seikyu_reg_dt" : Wv(4) = seikyu_reg_dt.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    End If


                    'SQLの実行
                    If Not cmn.modMSSSql.ParmExecuteTranSaction(Sql, Wc, Wv, sqlConnection1, myTrans, True) Then
                        '処理中断
                        myTrans.Rollback()
                        ' A failed statement discards every update sent earlier in this pass.
                        If sqlConnection1.State = ConnectionState.Open Then
                            sqlConnection1.Close()
                        End If
                        Exit Sub
                    End If
                End If

                ' The index advances for every row, whether or not it was flagged.
                i += 1
            End While
            ' Reached only after every flagged row's statement has succeeded.
            myTrans.Commit()
            ' Flags are cleared only after the commit, so a failed save leaves the rows marked for
            ' the next attempt.
            For i = 0 To fps_list.RowCount - 1
                fps_list.Cells(i, EnumList.IntElementNo.Flg).Value = 0
            Next
        Catch se As Exception
            ' Any exception in the loop, including one from converting a cell value, undoes all
            ' updates and shows the exception text.
            myTrans.Rollback()
            MessageBox.Show(se.Message)
            Exit Sub
        Finally
            '接続オブジェクトを閉じる
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        sqlConnection1.Dispose()
        ' The grid is now treated as saved.
        mod_flg = False
        cmn.cmnModule.sWaitTime(1000, "保存しました")

    End Sub

    ''' <summary>
    ''' Builds an untyped DataTable with the same column names and types as NyukinListDataTable,
    ''' fills it from the grid and hands it to Frm_Preview under the list name NyukinList.
    ''' </summary>
    Private Sub ue_print()

        Dim ds As New DataSet
        Dim tbl As New DataTable
        Dim col As DataColumn
        Dim nyukinTable As New DsSeikyu.NyukinListDataTable

        '各項目をデータテーブルにセットし、データセットに追加
        For Each col In nyukinTable.Columns
            ' Copying the schema lets the row("name") assignments below match the typed table's
            ' columns.
            tbl.Columns.Add(col.ColumnName, col.DataType)
        Next
        ds.Tables.Add(tbl)

        ' Runs to RowCount - 2, so the last grid row is not printed; with 5 rows, indices 0 to 3
        ' are copied.
        For i As Long = 0 To fps_list.RowCount - 2
            Dim row As DataRow                  '請求印刷対象

            row = tbl.NewRow

            row("Customer_name") = fps_list.Cells(i, EnumList.IntElementNo.customer_name).Value
            ' When a cell value cannot be stored in its column, the empty Catch leaves that column
            ' at its default and the row is still added. The same applies to seikyu_dt, nyukin_dt
            ' and ukeukeno.
            Try
                row("seikyu_no") = fps_list.Cells(i, EnumList.IntElementNo.seikyu_no).Value
            Catch ex As Exception
            End Try
            Try
                row("seikyu_dt") = fps_list.Cells(i, EnumList.IntElementNo.seikyu_dt).Value
            Catch ex As Exception
            End Try

            row("seikyu_amount") = fps_list.Cells(i, EnumList.IntElementNo.seikyu_amount).Value
            If fps_list.Cells(i, EnumList.IntElementNo.kakutei).Value Then
                row("nyukin_kakutei_flg") = "1"
            Else
                row("nyukin_kakutei_flg") = "0"
            End If
            row("nyukin_name") = fps_list.Cells(i, EnumList.IntElementNo.nyukin_name).Value

            Try
                row("nyukin_dt") = fps_list.Cells(i, EnumList.IntElementNo.nyukin_dt).Value
            Catch ex As Exception
            End Try
            row("nyukin_amount") = fps_list.Cells(i, EnumList.IntElementNo.nyukin_amount).Value

            Try
                row("ukeukeno") = fps_list.Cells(i, EnumList.IntElementNo.ukeukeno).Value
            Catch ex As Exception
            End Try
            row("company_name") = fps_list.Cells(i, EnumList.IntElementNo.company_name).Value

            '行追加
            tbl.Rows.Add(row)
        Next

        Dim frmP As New Frm_Preview
        '各種パラメータ受け渡し

        frmP.w_title = "入金入力抽出者リスト"
        frmP.list_name = "NyukinList"
        frmP.ds = ds

        ' ShowDialog blocks until the preview closes, and the form is disposed right after.
        frmP.ShowDialog()
        frmP.Dispose()
    End Sub


#Region "ボタン"
    '閉じる
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '更新
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    '検索
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    '印刷
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub
#End Region

    ''' <summary>
    ''' Maps Enter, while focus is inside fp_list, to SpreadActions.None so the grid's own Enter
    ''' action does nothing and fp_list_KeyDown decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff()
        'Enterキー動作をタブキー動作にしない
        Dim im As New InputMap
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Any edit outside column 0 flags its row for the next ue_update and marks the form as
    ''' modified. Edits in column 0 are ignored here.
    ''' </summary>
    Private Sub fp_list_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        If e.Column = 0 Then Exit Sub
        fps_list.Cells(e.Row, EnumList.IntElementNo.Flg).Value = 1
        mod_flg = True
    End Sub


    ''' <summary>
    ''' Enter moves the active cell one column right. At column_maxNo it wraps to the kakutei column
    ''' of the next row; for example, row 2 at column_maxNo goes to row 3, kakutei. At the last
    ''' column of the last row it stays put.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        ' VARIABLES
        Dim keyid As Keys

        ' PROCESS
        keyid = e.KeyData
        Select Case keyid
            Case Keys.Enter         'リターンキー
                ' SpreadのEditModeOff時の処理へ
                fp_list.EditMode = False    'この１行を加えることで矢印キー操作時のエラーが解消

                Dim row As Integer = fps_list.ActiveRowIndex
                Dim col As Integer = fps_list.ActiveColumnIndex

                ' The first test must come before the wrap test, or the last cell would wrap to a
                ' row that does not exist.
                If (row = fps_list.RowCount - 1) And (col = column_maxNo) Then
                    '最終セルならば移動しない
                ElseIf (col = column_maxNo) Then
                    row = row + 1
                    col = EnumList.IntElementNo.kakutei 'フォーカス移動先のカラム位置(番号)
                Else
                    col = col + 1
                End If
                fps_list.SetActiveCell(row, col)

                ' If the new cell is locked, the handler runs again with the same key, stepping on
                ' until it reaches an unlocked cell.
                If fps_list.Cells(row, col).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub


    '入力モード終了時
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' Removes the KeyDown delegate that EditModeOn attached to the editing control, so each
        ' edit session has at most one attachment.
        Dim fpList_KeyDown As KeyEventHandler = AddressOf fp_list_KeyDown           ' Enter Key Down Event
        RemoveHandler fp_list.EditingControl.KeyDown, fpList_KeyDown

        ' Only leaving the nyukin_dt column needs handling; other columns pass through.
        Select Case fps_list.ActiveColumnIndex
            Case EnumList.IntElementNo.nyukin_dt
                If fps_list.Cells(fps_list.ActiveRowIndex, EnumList.IntElementNo.nyukin_dt).Value Is Nothing Then
                    Exit Sub
                End If
                ' The text 0001/01/01 is cleared to Nothing. Any other value becomes idt_date,
                ' which later kakutei checks copy into the rows they confirm.
                If fps_list.Cells(fps_list.ActiveRowIndex, EnumList.IntElementNo.nyukin_dt).Value = "0001/01/01" Then
                    fps_list.Cells(fps_list.ActiveRowIndex, EnumList.IntElementNo.nyukin_dt).Value = Nothing
                Else
                    idt_date = fps_list.Cells(fps_list.ActiveRowIndex, EnumList.IntElementNo.nyukin_dt).Value
                End If

        End Select

    End Sub

    '入力モード開始時
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn

        Dim fpList_KeyDown As KeyEventHandler = AddressOf fp_list_KeyDown           ' Enter Key Down Event
        ' While a cell is being edited, keys go to the editing control, so Enter is routed to
        ' fp_list_KeyDown through this handler.
        AddHandler fp_list.EditingControl.KeyDown, fpList_KeyDown

        With fp_list.ActiveSheet
            '日付の場合
            If .ActiveColumnIndex = EnumList.IntElementNo.nyukin_dt Then
                ' IME input is turned off while the date column is being edited.
                fp_list.EditingControl.ImeMode = ImeMode.Disable
            End If
        End With

    End Sub


    ''' <summary>
    ''' Dispatches button-cell clicks by column. select_flg and kakutei support shift-click ranges,
    ''' the view columns open modal forms and then reload, and cal_nyukin_date opens the calendar.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column

            ' A shift-click checks every row from il_lastclickedrow2 to the clicked row, inclusive
            ' and in either direction; with an anchor of 7 and a click on 3, rows 7 down to 3 are
            ' checked. A range only sets cells to True and never unchecks them.
            Case EnumList.IntElementNo.select_flg
                'フラグ列をクリックした時
                'シフトキーが押された状態
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    If il_lastclickedrow2 > e.Row Then
                        '上方向へ
                        Dim l As Long
                        For l = il_lastclickedrow2 To e.Row Step -1
                            fps_list.Cells(l, EnumList.IntElementNo.select_flg).Value = True
                        Next
                    Else
                        Dim l As Long
                        For l = il_lastclickedrow2 To e.Row
                            fps_list.Cells(l, EnumList.IntElementNo.select_flg).Value = True
                        Next
                    End If
                End If
                ' The anchor moves only when the clicked row ends up checked.
                If fps_list.Cells(e.Row, EnumList.IntElementNo.select_flg).Value Then
                    il_lastclickedrow2 = e.Row
                End If

                '請求番号ボタン列をクリックした時
            Case EnumList.IntElementNo.view_list
                '当初の管理№を退避
                Dim wk_seikyu_no As Long = fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_no).Value
                ' The key is read before CreateSeikyu2 runs and before ue_query reloads the grid.
                Dim wk_seikyu_reg_dt As Date = fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_reg_dt).Value

                '請求書印刷結果リストテーブルの作成
                If Not CreateSeikyu2(e.Row) Then
                    Exit Sub
                End If

                '請求書（明細）印刷画面呼び出し
                Dim frmP_seikyu_meisai As New Frm_seikyu_meisai

                '各種パラメータ受け渡し
                frmP_seikyu_meisai.w_title = "請求書印刷"
                frmP_seikyu_meisai.ParentFrm = EnumParentFrm.SeikyuSyokai
                ' DtKbn follows the rb_seikyudt radio button. idt_s and idt_e are passed on
                ' unchanged.
                If rb_seikyudt.Checked = True Then
                    frmP_seikyu_meisai.DtKbn = EnumDtKbn.Seikyu
                Else
                    frmP_seikyu_meisai.DtKbn = EnumDtKbn.Uketuke
                End If
                frmP_seikyu_meisai.idt_s = idt_s
                frmP_seikyu_meisai.idt_e = idt_e

                frmP_seikyu_meisai.il_seikyuno = wk_seikyu_no
                ' The registration date is converted to a string with milliseconds and then back
                ' to Date before it is handed over.
                frmP_seikyu_meisai.idt_regdt = CType(wk_seikyu_reg_dt.ToString("yyyy/MM/dd HH:mm:ss.fff"), Date)
                ' When the modal form closes it is disposed, and ue_query then reloads the grid.
                frmP_seikyu_meisai.ShowDialog()
                frmP_seikyu_meisai.Dispose()

                '印刷後の再検索
                ue_query()


            ' Confirming a row also fills default payment data. For seikyu_type 0 rows, an empty
            ' code takes ClsGloval.gs_nyukin, the date takes idt_date, the amount is copied from
            ' seikyu_amount, and the view_nyukin_list button becomes a locked plain cell.
            Case EnumList.IntElementNo.kakutei
                'フラグ列をクリックした時
                'シフトキーが押された状態
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' With an anchor of 9 and a click on 4, rows 9 down to 4 are processed; with a
                    ' click on 12, rows 9 to 12.
                    If il_lastclickedrow > e.Row Then
                        '上方向へ
                        Dim l As Long
                        For l = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(l, EnumList.IntElementNo.kakutei).Value = True
                            If fps_list.Cells(l, EnumList.IntElementNo.seikyu_type).Value = 0 Then


                                '####　一括日付セットロジック追加　########################################################################################

                                If fps_list.Cells(l, EnumList.IntElementNo.nyukin_cd).Value = Nothing Then
                                    ' A row keeps a code that is already present. The default is
                                    ' applied only when gs_nyukin is set.
                                    If ClsGloval.gs_nyukin <> Nothing Then
                                        fps_list.Cells(l, EnumList.IntElementNo.nyukin_cd).Value = ClsGloval.gs_nyukin
                                        Try
                                            ' The name is found at the code's position in
                                            ' ListNyukinCd. If that lookup throws, the name cell
                                            ' keeps its old value.
                                            fps_list.Cells(l, EnumList.IntElementNo.nyukin_name).Value = ListNyukinName(ListNyukinCd.IndexOf(ClsGloval.gs_nyukin))
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If

                                ' Overwrites any date already in the row with the date last
                                ' entered or picked.
                                fps_list.Cells(l, EnumList.IntElementNo.nyukin_dt).Value = idt_date

                                ' The paid amount is set equal to the billed amount.
                                fps_list.Cells(l, EnumList.IntElementNo.nyukin_amount).Value = fps_list.Cells(l, EnumList.IntElementNo.seikyu_amount).Value

                                ' A plain cell type removes the button, and locking it makes Enter
                                ' navigation skip the cell.
                                Dim txtcell10 As New GeneralCellType
                                fps_list.Cells(l, EnumList.IntElementNo.view_nyukin_list).CellType = txtcell10
                                fps_list.Cells(l, EnumList.IntElementNo.view_nyukin_list).Locked = True

                            End If
                            ' Every row in the range is flagged, whatever its type.
                            fps_list.Cells(l, EnumList.IntElementNo.Flg).Value = 1
                        Next
                    Else
                        Dim l As Long
                        For l = il_lastclickedrow To e.Row
                            fps_list.Cells(l, EnumList.IntElementNo.kakutei).Value = True
                            If fps_list.Cells(l, EnumList.IntElementNo.seikyu_type).Value = 0 Then

                                '####　一括日付セットロジック追加　########################################################################################

                                If fps_list.Cells(l, EnumList.IntElementNo.nyukin_cd).Value = Nothing Then
                                    If ClsGloval.gs_nyukin <> Nothing Then
                                        fps_list.Cells(l, EnumList.IntElementNo.nyukin_cd).Value = ClsGloval.gs_nyukin
                                        Try
                                            fps_list.Cells(l, EnumList.IntElementNo.nyukin_name).Value = ListNyukinName(ListNyukinCd.IndexOf(ClsGloval.gs_nyukin))
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If

                                fps_list.Cells(l, EnumList.IntElementNo.nyukin_dt).Value = idt_date

                                fps_list.Cells(l, EnumList.IntElementNo.nyukin_amount).Value = fps_list.Cells(l, EnumList.IntElementNo.seikyu_amount).Value

                                Dim txtcell10 As New GeneralCellType
                                fps_list.Cells(l, EnumList.IntElementNo.view_nyukin_list).CellType = txtcell10
                                fps_list.Cells(l, EnumList.IntElementNo.view_nyukin_list).Locked = True


                            End If
                            fps_list.Cells(l, EnumList.IntElementNo.Flg).Value = 1
                        Next
                    End If
                    ' mod_flg is set once after the whole range is processed.
                    mod_flg = True
                Else
                    ' A single click changes payment data only for seikyu_type 0 rows. Checking
                    ' fills the defaults; unchecking clears the code to "", the date to Nothing
                    ' and the amount to 0.
                    If fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_type).Value = 0 Then
                        If fps_list.Cells(e.Row, EnumList.IntElementNo.kakutei).Value Then

                            '####　一括日付セットロジック追加　########################################################################################

                            If fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_cd).Value = Nothing Then
                                If ClsGloval.gs_nyukin <> Nothing Then
                                    fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_cd).Value = ClsGloval.gs_nyukin
                                    Try
                                        fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_name).Value = ListNyukinName(ListNyukinCd.IndexOf(ClsGloval.gs_nyukin))
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If

                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_dt).Value = idt_date

                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_amount).Value = fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_amount).Value

                            Dim txtcell10 As New GeneralCellType
                            fps_list.Cells(e.Row, EnumList.IntElementNo.view_nyukin_list).CellType = txtcell10
                            fps_list.Cells(e.Row, EnumList.IntElementNo.view_nyukin_list).Locked = True

                        Else
                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_cd).Value = ""
                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_dt).Value = Nothing
                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_amount).Value = 0
                        End If

                        Dim index As Integer

                        Try

                            ' Refreshes the name from the current code. For a cleared code the
                            ' lookup can throw, which leaves the name unchanged.
                            index = ListNyukinCd.IndexOf(fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_cd).Value)

                            fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_name).Value = ListNyukinName(index)


                        Catch ex As Exception

                        End Try

                    End If

                    ' Flags the clicked row for saving whatever its type.
                    fps_list.Cells(e.Row, EnumList.IntElementNo.Flg).Value = 1
                    'シフトキーが押されていない状態で一行クリック
                    mod_flg = True


                End If

                ' The range anchor is updated only when the clicked row ends up checked.
                If fps_list.Cells(e.Row, EnumList.IntElementNo.kakutei).Value Then
                    il_lastclickedrow = e.Row
                End If


            Case EnumList.IntElementNo.cal_nyukin_date
                Dim pss As New Point
                Dim cls_Calendar As New cmn.Frm_Calendar
                ' GetCellRectangle gives the date cell's position inside fp_list. PointToScreen
                ' converts it, and adding the default row height places the calendar just below
                ' the cell.
                pss = fp_list.GetCellRectangle(0, 0, e.Row, EnumList.IntElementNo.nyukin_dt).Location  '帳票シートより起動するカレンダーの位置調整
                cls_Calendar.Location = fp_list.PointToScreen(New Point(pss.X, pss.Y + fps_list.Rows.Default.Height))       'フォームの起動位置指定

                If fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_dt).Value Is Nothing Then
                Else
                    ' The calendar preselects the row's existing date, if it has one.
                    cls_Calendar.idt_selectDate = fps_list.Cells(e.Row, EnumList.IntElementNo.nyukin_dt).Value
                End If

                ' The calendar is modeless, so e.Row is captured here and the picked day is
                ' written to it even if the active row changes while the calendar is open.
                Dim ln_calrow As Integer = e.Row
                ' Each calendar instance has its own handler. Click_day writes the picked day into
                ' the captured row through SetDateOfCalendar.
                AddHandler cls_Calendar.Click_day, Sub(dt As Date) SetDateOfCalendar(dt, ln_calrow)        'イベント追加
                cls_Calendar.Show()                         'カレンダーフォーム起動

            ' Opens the payment detail form for the clicked row's key, reloads the grid, then
            ' searches for the same key to restore the row's position.
            Case EnumList.IntElementNo.view_nyukin_list
                '当初の管理№を退避
                Dim wk_seikyu_no As Long = fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_no).Value
                Dim wk_seikyu_reg_dt As Date = fps_list.Cells(e.Row, EnumList.IntElementNo.seikyu_reg_dt).Value

                Dim frm As New Frm_nyukin_meisai
                frm.seikyu_no = wk_seikyu_no
                frm.seikyu_reg_dt = wk_seikyu_reg_dt
                frm.ShowDialog()
                frm.Dispose()

                '再検索
                ue_query()

                Dim index As Long = 0

                ' Searches up to RowCount - 2, as ue_print does. If no row matches, the position
                ' is left as ue_query set it.
                While index <= (fps_list.RowCount - 2)

                    '当初の管理№と一致したらスクロールバー移動
                    If fps_list.Cells(index, EnumList.IntElementNo.seikyu_no).Value = wk_seikyu_no AndAlso
                    fps_list.Cells(index, EnumList.IntElementNo.seikyu_reg_dt).Value = wk_seikyu_reg_dt Then
                        fps_list.ActiveRowIndex = index
                        fp_list.SetViewportTopRow(0, index)
                        Exit While
                    End If
                    index += 1

                End While

        End Select
    End Sub

    ''' <summary>
    ''' Returns False and blocks the detail print while temp_seikyu holds any row. Otherwise it
    ''' copies the given grid row's t_seikyu record into temp_seikyu in its own transaction and
    ''' returns True after the commit.
    ''' </summary>
    Private Function CreateSeikyu2(ByVal row As Long) As Boolean

        Dim Sql As String = ""

        '一時請求テーブルに登録があるか確認
        Dim ds As New DataSet

        Dim count As Integer = 0

        ' COUNT(*) yields a single row, whose kensu column holds the number of rows.
        Sql = "SELECT Count(*) as kensu FRom temp_seikyu"
        If Not cmn.modMSSSql.MySqlSelect(Sql, ds, True) Then Return False
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dt As DataRow In ds.Tables(0).Rows
                Dim kensuStr As String = dt("kensu").ToString
                ' count is assigned only from a non-empty value, so an empty result leaves it at
                ' 0.
                If kensuStr <> Nothing Then
                    count = dt("kensu")
                End If
            Next
        End If
        ' Any existing row, even one, stops the copy and shows instructions instead.
        If count > 0 Then
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" & vbNewLine &
                            "請求書印刷処理を終了してから実行してください。" & vbNewLine &
                            "別な端末で実行をしておらず、請求書印刷ができない場合は、" & vbNewLine &
                            "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" & vbNewLine &
                            "再度、請求書印刷を行ってください。")
            Return False
        End If

        '接続文字列の生成
        Dim sqlConnection1 As New OleDb.OleDbConnection
        If Not cmn.modMSSSql.MSSSqlConnect(sqlConnection1, True) Then
            Return False
        End If

        '接続オブジェクトを開く
        Try
            sqlConnection1.Open()
        Catch ex As Exception
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
            Me.Cursor = Cursors.Default

            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        'トランザクション
        Dim myTrans As OleDb.OleDbTransaction = sqlConnection1.BeginTransaction
        Try

            Dim seikyu_no As Long
            Dim seikyu_reg_dt As Date
            Dim seikyu_amount As Decimal

            seikyu_amount = 0
            seikyu_no = fps_list.Cells(row, EnumList.IntElementNo.seikyu_no).Value
            seikyu_reg_dt = fps_list.Cells(row, EnumList.IntElementNo.seikyu_reg_dt).Value
            ' The amount copied into temp_seikyu comes from the grid cell, not from t_seikyu.
            seikyu_amount = fps_list.Cells(row, EnumList.IntElementNo.seikyu_amount).Value


            'レコード追加（一時請求テーブルへ）
            Sql = "INSERT INTO temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbNewLine
            Sql &= "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbNewLine
            Sql &= "SELECT company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, nebiki_amount, " & vbNewLine
            ' The amount is written into the SQL text, so only three ? markers remain, matching
            ' the three entries in Wc and Wv.
            Sql &= "biko1, biko2, biko3, " & seikyu_amount.ToString & ",  tax_rates, tax_kbn, hasusyori_kbn, biko4 " & vbNewLine
            Sql &= "From t_seikyu Where company_cd = ? " & vbNewLine
            Sql &= "and seikyu_no = ? and seikyu_reg_dt = ?"
            Dim Wc() As String = {"@company_cd", "@seikyu_no", "@seikyu_reg_dt"}
            ' The registration date keeps milliseconds here, as in ue_update.
            Dim Wv() As String = {ClsGloval.gs_company, seikyu_no.ToString, seikyu_reg_dt.ToString("yyyy/MM/dd HH:mm:ss.fff")}
            If Not cmn.modMSSSql.ParmExecuteTranSaction(Sql, Wc, Wv, sqlConnection1, myTrans, True) Then
                '処理中断
                myTrans.Rollback()
                If sqlConnection1.State = ConnectionState.Open Then
                    sqlConnection1.Close()
                End If
                Return False
            End If
            myTrans.Commit()

        Catch se As Exception
            ' Any exception undoes the insert, shows its message and returns False.
            myTrans.Rollback()
            MessageBox.Show(se.Message)
            Return False
        Finally
            '接続オブジェクトを閉じる
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        sqlConnection1.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Writes the picked day into the given row as yyyy/MM/dd text. It also stores the day in
    ''' idt_date, so later kakutei checks fill it in, and flags the row for saving.
    ''' </summary>
    Private Sub SetDateOfCalendar(ByVal dt As Date, ByVal row As Integer)     'デリゲートをうけとるイベントハンドラ

        '日付をスプレッドに出力
        fps_list.Cells(row, EnumList.IntElementNo.nyukin_dt).Value = dt.ToString("yyyy/MM/dd")
        idt_date = dt
        mod_flg = True
        fps_list.Cells(row, EnumList.IntElementNo.Flg).Value = 1

    End Sub
    ''' <summary>
    ''' Clicks on row or column headers are ignored; any other click makes the clicked row active.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

End Class
