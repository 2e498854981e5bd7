' Lets the user pick other customers to group with one base customer by writing the base
' customer's number into their setai_cd column. The caller sets il_custid. On Load, InitialSetup
' fills the two category lists and restores the default search mode, then ue_query lists the
' current company's searchable customers except the base one. The radio buttons store the customer
' kind and search mode in CustKbn and SearchKbn, which ue_query reads to build its WHERE clause.
' Checkboxes in grid column 0 mark rows, SetSelectKensu keeps a checked/total count, and ue_update
' writes the grouping for each checked row before the form closes.
Imports cls.Mod_variable.ClsGloval
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread

Public Class Frm_kazoku_combi
    ''' <summary>
    ''' Last column index used by fp_list_KeyDown; pressing Enter in this column wraps to column 0
    ''' of the next row.
    ''' </summary>
    Private column_maxNo As Integer = 0                            '最大列NO
    ''' <summary>
    ''' Selection colors fetched by GetSelectionColor in InitialSetup and applied to the grid's
    ''' SelectionBackColor and SelectionForeColor.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing                  'スプレッドのカレント行の文字色を退避
    Private gs_selectbackcolor As Color = Nothing                  'スプレッドのカレント行の背景色を退避
    ''' <summary>
    ''' Category codes in the same order as the cbo_con items, with an empty first entry, so
    ''' cbo_con.SelectedIndex indexes straight into this list in ue_query.
    ''' </summary>
    Private ListBunCd As New List(Of String)                            '分類コード
    ''' <summary>
    ''' Customer kind set by the rb_nasi, rb_irai, rb_todoke and rb_seikyu radios; ue_query turns it
    ''' into a flag filter, and All adds none.
    ''' </summary>
    Private CustKbn As EnumCustomerKbn = EnumCustomerKbn.All
    ''' <summary>
    ''' Search mode set by the search radios; it decides which input control RbCheckedChanged shows
    ''' and which WHERE clause ue_query builds.
    ''' </summary>
    Private SearchKbn As EnumCustSearch = EnumCustSearch.All
    ''' <summary>
    ''' Base customer: excluded from the search list, and written as setai_cd into each checked
    ''' customer and into itself.
    ''' </summary>
    Private il_custid_ As Long                                    '顧客番号
    ''' <summary>
    ''' Anchor row for Shift-click range checking; it is reset to 0 on every query and moves only
    ''' when a clicked row ends up checked.
    ''' </summary>
    Private il_lastclickedrow As Long = 0                        '最後にクリックした行NO

    ''' <summary>
    ''' Ctrl+S saves the checked rows and closes, the same sequence as cb_update_Click; the form
    ''' closes even when ue_update stops early or finds nothing to save.
    ''' </summary>
    Private Sub Frm_kazoku_combi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then

            ' Focus is moved to the update button first, as a mouse click on it would do, before
            ' the grid is read.
            cb_update.Focus()

            Me.ue_update()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The zoom flag decides whether GcResize1 may rescale the controls; the search runs during
    ''' Load, so il_custid must already be set by then.
    ''' </summary>
    Private Sub Frm_kazoku_combi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' InitialSetup must run before ue_query, because it fills ListBunCd and ListBunCd2 and
        ' sets SearchKbn, all of which the query reads.
        Call Me.InitialSetup()

        Call Me.ue_query()

    End Sub

    ''' <summary>
    ''' Builds one SELECT from the fixed company, searchable-flag and base-customer conditions plus
    ''' the kind filter and the search filter, runs it, and refills the grid. User text goes into
    ''' the SQL with each single quote doubled, so O'Brien becomes O''Brien inside the literal.
    ''' </summary>
    Private Sub ue_query()

        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSet
        Dim strSQL As String = ""
        Dim strCustKbn As String = ""
        Dim strWhere As String = ""
        Dim conditions As String = ""
        Dim il_nos As Long = 0
        ' Defaults for the customer-number range: a blank or non-numeric start becomes 0 and a
        ' blank or non-numeric end becomes 9999999.
        Dim il_noe As Long = 9999999

        ' お客様区分
        Select Case Me.CustKbn
            ' Each kind adds a test of its own flag column for '1'; EnumCustomerKbn.All matches no
            ' case, which leaves strCustKbn empty.
            Case EnumCustomerKbn.Irai
                strCustKbn = "AND ( Customer.send_flg = '1' ) "
            Case EnumCustomerKbn.Todoke
                strCustKbn = "AND ( Customer.receive_flg = '1' ) "
            Case EnumCustomerKbn.Seikyu
                strCustKbn = "AND ( Customer.seikyu_flg = '1' ) "
        End Select

        ' WHERE条件発生
        Select Case Me.SearchKbn
            ' Empty text in any text mode adds no filter, so the search then returns the whole
            ' list allowed by the fixed conditions.
            Case EnumCustSearch.Kana                        'カナ
                conditions = txt_con.Text.Replace("'", "''")
                If conditions <> "" Then
                    strWhere = "AND ( Customer_kana like '%" & conditions & "%') "
                End If
            Case EnumCustSearch.Name                            '氏名
                conditions = txt_con.Text.Replace("'", "''")
                If conditions <> "" Then
                    strWhere = "AND ( ( Customer_name like '%" & conditions & "%') OR " & _
                               "( Customer_name2 like '%" & conditions & "%') ) "
                End If
            Case EnumCustSearch.Tel                            '電話番号
                conditions = txt_con.Text.Replace("'", "''")
                If conditions <> "" Then
                    ' Hyphens are stripped from both the stored numbers and the typed pattern, so
                    ' typing 03-1234 or 031234 both become '%031234%' and match a stored
                    ' 03-1234-5678 in any of the three phone columns.
                    strWhere = "AND ( ( REPLACE( Customer_tel, '-', '' ) like " & _
                               "REPLACE( '%" & conditions & "%', '-', '' ) ) OR "
                    strWhere = strWhere & "( REPLACE( Customer_keitai, '-', '' ) like " & _
                               "REPLACE( '%" & conditions & "%', '-', '' ) ) OR "
                    strWhere = strWhere & "( REPLACE( Customer_tel2, '-', '' ) like " & _
                               "REPLACE( '%" & conditions & "%', '-', '' ) ) ) "
                End If
            Case EnumCustSearch.Add                        '住所
                conditions = txt_con.Text.Replace("'", "''")
                If conditions <> "" Then
                    ' The three address parts are joined, with NULL parts treated as empty, so a
                    ' text spanning the boundary between two parts still matches.
                    strWhere = "AND ( ISNULL( Customer_add1, '' ) + " & _
                               "ISNULL( Customer_add2, '' ) + " & _
                               "ISNULL( Customer_add3, '' ) " & _
                               "like '%" & conditions & "%' ) "
                End If
            Case EnumCustSearch.Bunrui                        '分類
                ' Index 0 of ListBunCd is the blank entry, so picking the blank combo item gives
                ' an empty code and no filter.
                conditions = ListBunCd.Item(cbo_con.SelectedIndex).Replace("'", "''")
                If conditions <> "" Then
                    strWhere = "AND ( cust_bunrui = '" & conditions & "') "
                End If
            Case EnumCustSearch.No                        '顧客番号
                Try
                    ' Non-numeric or blank input falls back to the full-range bound, so start
                    ' blank and end 50 gives Customer_id between 0 and 50. Leaving txt_nos copies
                    ' its text into txt_noe, so a single typed start number searches just that
                    ' number unless the end is changed.
                    il_nos = Convert.ToInt64(txt_nos.Text)
                Catch ex As Exception
                    il_nos = 0
                End Try
                Try
                    il_noe = Convert.ToInt64(txt_noe.Text)
                Catch ex As Exception
                    il_noe = 9999999
                End Try
                strWhere = "AND ( Customer_id between " & il_nos.ToString & " and " & il_noe.ToString & " ) "
            Case EnumCustSearch.Memo                        'メモ
                conditions = txt_con.Text.Replace("'", "''")
                If conditions <> "" Then
                    strWhere = "AND ( Cust_memo like '%" & conditions & "%') "
                End If
            Case EnumCustSearch.Bunrui2                        '分類2
                ' Same blank-first alignment as Bunrui, using ListBunCd2 and cbo_con2.
                conditions = ListBunCd2.Item(cbo_con2.SelectedIndex).Replace("'", "''")
                If conditions <> "" Then
                    strWhere = "AND ( cust_bunrui2 = '" & conditions & "') "
                End If
        End Select

        ' 処理モード毎のＳＱＬ条件文
        strSQL = strSQL & "SELECT Customer_id, Customer_name, Customer_name2, Customer_zip, Customer_add1," & vbCrLf
        strSQL = strSQL & "Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_kana, send_flg, " & vbCrLf
        strSQL = strSQL & "receive_flg, seikyu_flg, cust_memo, cust_bunrui, keisyo FROM Customer " & vbCrLf
        ' Only customers of the current company with non_search_flg '0' are listed. The base
        ' customer is always left out, so it can never be checked as a member of its own group.
        strSQL = strSQL & "WHERE ( company_cd = '" & ClsGloval.gs_company & "' ) and ( non_search_flg = '0' ) and " & vbCrLf
        strSQL = strSQL & "( Customer_id <> " & il_custid_.ToString & " ) " & vbCrLf
        strSQL = strSQL & strCustKbn & vbCrLf
        strSQL = strSQL & strWhere & vbCrLf
        ' Sorted by kana reading, then name, then number, which is the row order the grid shows.
        strSQL = strSQL & "ORDER BY Customer_kana, Customer_name, Customer_id"

        ' On a failed select the grid keeps its previous rows, because it is cleared only after
        ' this point.
        If MySqlSelect(strSQL, ds, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        ' Clearing all rows also drops every checkbox, and the Shift anchor goes back to row 0 to
        ' match.
        Me.fps_list.RowCount = 0
        il_lastclickedrow = 0

        Dim li As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)

            ' Sort indicators are cleared so that no column header suggests an order other than
            ' the SQL ORDER BY.
            For c As Integer = 0 To Me.fps_list.ColumnCount - 1
                Me.fps_list.Columns(c).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
            Next

            For Each OraReader As DataRow In ds.Tables(0).Rows

                ' Rows are appended one at a time at index li, which equals the current row count,
                ' so the grid order follows the DataSet order.
                fps_list.AddRows(li, 1)

                '選択は初期は false とする

                'お客様名
                If BlankCheckValue(OraReader("Customer_name"), TypeS.Str).ToString <> "" Then
                    ' Text columns 1 to 9 and 14 are written only when BlankCheckValue yields a
                    ' non-empty string, so missing values leave the cell unset.
                    fps_list.Cells(li, 1).Value = BlankCheckValue(OraReader("Customer_name"), TypeS.Str)
                End If

                '様方/会社名
                If BlankCheckValue(OraReader("Customer_name2"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 2).Value = BlankCheckValue(OraReader("Customer_name2"), TypeS.Str)
                End If

                'ｶﾅ
                If BlankCheckValue(OraReader("Customer_kana"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 3).Value = BlankCheckValue(OraReader("Customer_kana"), TypeS.Str)
                End If

                '郵便番号
                If BlankCheckValue(OraReader("Customer_zip"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 4).Value = OraReader("Customer_zip")
                End If

                '県
                If BlankCheckValue(OraReader("Customer_add1"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 5).Value = BlankCheckValue(OraReader("Customer_add1"), TypeS.Str)
                End If

                '住所1
                If BlankCheckValue(OraReader("Customer_add2"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 6).Value = BlankCheckValue(OraReader("Customer_add2"), TypeS.Str)
                End If

                '住所2
                If BlankCheckValue(OraReader("Customer_add3"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 7).Value = BlankCheckValue(OraReader("Customer_add3"), TypeS.Str)
                End If

                '電話番号
                If BlankCheckValue(OraReader("Customer_tel"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 8).Value = BlankCheckValue(OraReader("Customer_tel"), TypeS.Str)
                End If

                'FAX番号
                If BlankCheckValue(OraReader("Customer_fax"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 9).Value = BlankCheckValue(OraReader("Customer_fax"), TypeS.Str)
                End If

                ' The three flag columns become booleans: only the exact text "1" gives True, and
                ' anything else, including NULL, gives False.
                If OraReader("send_flg").ToString = "1" Then
                    fps_list.Cells(li, 10).Value = True
                Else
                    fps_list.Cells(li, 10).Value = False
                End If

                If OraReader("receive_flg").ToString = "1" Then
                    fps_list.Cells(li, 11).Value = True
                Else
                    fps_list.Cells(li, 11).Value = False
                End If

                If OraReader("seikyu_flg").ToString = "1" Then
                    fps_list.Cells(li, 12).Value = True
                Else
                    fps_list.Cells(li, 12).Value = False
                End If

                ' Comparing a String with Nothing in VB treats Nothing as an empty string, so an
                ' empty category also leaves the cell unset.
                If OraReader("cust_bunrui").ToString <> Nothing Then
                    fps_list.Cells(li, 13).Value = OraReader("cust_bunrui").ToString
                End If

                '詳しい条件
                If BlankCheckValue(OraReader("cust_memo"), TypeS.Str).ToString <> "" Then
                    fps_list.Cells(li, 14).Value = BlankCheckValue(OraReader("cust_memo"), TypeS.Str)
                End If

                'お客様番号
                fps_list.Cells(li, 15).Value = CLng(OraReader("Customer_id")).ToString("000000")

                'DBコード
                fps_list.Cells(li, 16).Value = OraReader("Customer_id")

                ' Column 15 shows the number zero-padded to six digits for display (123 becomes
                ' 000123), while hidden column 16 keeps the raw id that ue_update reads back.
                li = li + 1

            Next

            ' The count label is refreshed once after loading and shows 0 checked out of the new
            ' row total.
            Call Me.SetSelectKensu()

            fps_list.ActiveRowIndex = 0

            fp_list.ResumeLayout(True)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Refuses to save when the grid has no rows; it does not check whether any row is checked.
    ''' </summary>
    Private Function ue_preupdate() As Boolean


        If Me.fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Walks every grid row and, for each checked one, sets that customer's setai_cd to the base
    ''' customer's number with a parameterized UPDATE. If at least one row was written, the base
    ''' customer's own setai_cd is then set to its own number, so the whole group shares one code.
    ''' For base 500 and checked rows 501 and 502, all three end up with setai_cd 500.
    ''' </summary>
    Private Sub ue_update()

        Dim sql As String
        Dim li As Integer = 0
        Dim strMaeParm() As String = {"", "", ""}
        Dim strAtoParm() As String = {"", "", ""}
        Dim ll_custid As Long
        Dim rtn As Boolean = False

        If ue_preupdate() = False Then
            Exit Sub
        End If

        'データ行Loop
        While (li < Me.fps_list.RowCount)

            Dim bl_update_check As Boolean = False
            Try
                ' A checkbox value that cannot be converted counts as unchecked.
                bl_update_check = Convert.ToBoolean(Me.fps_list.Cells(li, 0).Value)
            Catch ex As Exception
                bl_update_check = False
            End Try

            ' 指定された時のみ
            If bl_update_check Then
                'お客様番号
                Try
                    ' The raw id comes from hidden column 16, not from the zero-padded text in
                    ' column 15.
                    ll_custid = Convert.ToInt64(Me.fps_list.Cells(li, 16).Value)
                Catch ex As Exception
                End Try

                strMaeParm = {"", "", ""}                                   '前引数初期化
                strAtoParm = {"", "", ""}                                   '後引数初期化

                '組み合せ先UPDATE
                sql = "UPDATE Customer set setai_cd = ? " & vbCrLf
                sql += "WHERE customer_id = ? and company_cd = ?"

                ' Each ? is bound in order from the name/value arrays: new setai_cd, target
                ' customer, then company; the company condition keeps the update within the
                ' current company.
                strMaeParm(0) = "@setai_cd"
                strAtoParm(0) = il_custid_.ToString
                strMaeParm(1) = "@customer_id"
                strAtoParm(1) = ll_custid.ToString
                strMaeParm(2) = "@company_cd"
                strAtoParm(2) = ClsGloval.gs_company

                ' The first failed statement ends the method, which skips the remaining rows, the
                ' base customer's own update and the save message.
                If ParmExecute(sql, strMaeParm, strAtoParm, True) = False Then
                    Exit Sub
                End If

                ' Records that something was written; only this flag triggers the base customer
                ' update below.
                rtn = True

            End If

            li = li + 1
        End While

        ' 登録データがあるときのみ
        If rtn = True Then

            '- 本人もセットする。（旧仕様in電話にあり）
            strMaeParm = {"", "", ""}                                       '前引数初期化
            strAtoParm = {"", "", ""}                                       '後引数初期化

            '組み合せ先UPDATE
            sql = "UPDATE Customer set setai_cd = ? " & vbCrLf
            sql += "WHERE customer_id = ? and company_cd = ?"

            strMaeParm(0) = "@setai_cd"
            ' Both setai_cd and customer_id are the base number, which ties the base customer to
            ' its own group code.
            strAtoParm(0) = il_custid_.ToString
            strMaeParm(1) = "@customer_id"
            strAtoParm(1) = il_custid_.ToString
            strMaeParm(2) = "@company_cd"
            strAtoParm(2) = ClsGloval.gs_company

            If ParmExecute(sql, strMaeParm, strAtoParm, True) = False Then
                Exit Sub
            End If

        End If

        ' Reached even when no row was checked, so the save message appears in that case too.
        sWaitTime(1000, "保存しました")

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Saves and then always closes, whatever ue_update managed to write.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click

        Call Me.ue_update()
        Call Me.Close()

    End Sub

    ''' <summary>
    ''' Maps Enter to no action in the grid's input map for when a child of the grid has focus, so
    ''' the spread's built-in Enter movement gives way to fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()
        'キーバインドの変更
        Dim im As New FarPoint.Win.Spread.InputMap
        With im
            '[Enter] 無効
            im = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        End With
    End Sub

    ''' <summary>
    ''' With Shift held, clicking a checkbox sets every row from the anchor to the clicked row to
    ''' checked, inclusive and in either direction; with anchor 2 and a Shift-click on row 5, rows 2
    ''' through 5 become checked. The clicked row then becomes the new anchor only if it is now
    ''' checked, and the count label is refreshed.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        '選択？
        If e.Column = 0 Then

            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow > e.Row Then
                    For i As Long = il_lastclickedrow To e.Row Step -1
                        fps_list.Cells(CInt(i), 0).Value = True
                    Next
                Else
                    For i As Long = il_lastclickedrow To e.Row Step 1
                        fps_list.Cells(CInt(i), 0).Value = True
                    Next
                End If
            End If

            ' A value that cannot be read as a boolean leaves the anchor unchanged.
            Try
                If Convert.ToBoolean(fps_list.Cells(e.Row, 0).Value) Then
                    il_lastclickedrow = e.Row
                End If
            Catch ex As Exception
                Dim bl_update_check As Boolean = False
            End Try

            Me.SetSelectKensu()
        End If

    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a click on a data cell makes that row the active row so that the
    ''' selection colors follow it.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        ' カレント行
        fps_list.ActiveRowIndex = e.Row

    End Sub

    ''' <summary>
    ''' Enter moves to the next cell: the next column, or column 0 of the next row after
    ''' column_maxNo, and it stays put on the last row's final column. When the cell reached is
    ''' locked, the handler calls itself with the same Enter key to move again, so locked cells are
    ''' skipped.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Dim lngCellRow As Integer
        Dim lngCellColumn As Integer

        Select Case e.KeyData

            Case Keys.Enter

                fp_list.EditMode = False

                '現在のセル位置を変数に格納
                lngCellRow = fps_list.ActiveRowIndex
                lngCellColumn = fps_list.ActiveColumnIndex

                If lngCellRow = fps_list.RowCount - 1 And lngCellColumn = column_maxNo Then
                ElseIf lngCellColumn = column_maxNo Then
                    lngCellRow = lngCellRow + 1
                    lngCellColumn = 0
                Else
                    lngCellColumn = lngCellColumn + 1
                End If

                'カーソル位置セット
                fps_list.SetActiveCell(lngCellRow, lngCellColumn)

                If fps_list.Cells(lngCellRow, lngCellColumn).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Detaches the editor KeyDown hook added in fp_list_EditModeOn once editing ends.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        RemoveHandler fp_list.EditingControl.KeyDown, New KeyEventHandler(AddressOf fp_list_KeyDown)

    End Sub

    ''' <summary>
    ''' While a cell is being edited, its editing control receives the key presses, so this handler
    ''' is attached there to let Enter navigate from inside an editor too.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        AddHandler fp_list.EditingControl.KeyDown, New KeyEventHandler(AddressOf fp_list_KeyDown)

    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click

        Call Me.ue_query()

    End Sub

    ''' <summary>
    ''' Enter on any kind radio, txt_con, cbo_con or txt_noe only jumps to the search button; the
    ''' user still presses the button to run ue_query.
    ''' </summary>
    Private Sub rb_nasi_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rb_nasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    Private Sub rb_irai_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rb_irai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    Private Sub rb_todoke_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rb_todoke.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    Private Sub rb_seikyu_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rb_seikyu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    Private Sub txt_con_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    Private Sub cbo_con_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cbo_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the start number moves on to the end number first.
    ''' </summary>
    Private Sub txt_nos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_nos.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_noe.Select()
        End If
    End Sub

    Private Sub txt_noe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_noe.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the radio that loses its check, so each handler acts only on
    ''' the one that becomes checked.
    ''' </summary>
    Private Sub rb_nasi_CheckedChanged(sender As Object, e As EventArgs) Handles rb_nasi.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.CustKbn = EnumCustomerKbn.All
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.CustKbn = EnumCustomerKbn.Irai
        End If
    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.CustKbn = EnumCustomerKbn.Todoke
        End If
    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.CustKbn = EnumCustomerKbn.Seikyu
        End If
    End Sub

    ''' <summary>
    ''' Search-mode radios also call RbCheckedChanged to swap the visible input control.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.All
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Kana
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Name
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Tel
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Add
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Bunrui
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_no_CheckedChanged(sender As Object, e As EventArgs) Handles rb_no.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.No
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Memo
            Call Me.RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui2.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            Me.SearchKbn = EnumCustSearch.Bunrui2
            Call Me.RbCheckedChanged()
        End If
    End Sub

    ''' <summary>
    ''' Clears all typed conditions, then shows only the control that the new SearchKbn reads in
    ''' ue_query and focuses it; the combo selections are kept. IME mode follows the data:
    ''' half-width katakana for kana, hiragana for name, address and memo, and disabled for phone
    ''' numbers.
    ''' </summary>
    Private Sub RbCheckedChanged()

        Me.txt_con.Text = ""
        Me.txt_nos.Text = ""
        Me.txt_noe.Text = ""

        Select Case SearchKbn

            ' All shows no input and focuses the search button, since ue_query adds no search
            ' filter for it.
            Case EnumCustSearch.All
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.cb_search.Focus()

            Case EnumCustSearch.Kana
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Name
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Tel
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Add
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Bunrui
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = True
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.cbo_con.Select()

            ' Number mode shows both range boxes and the label between them.
            Case EnumCustSearch.No
                Me.txt_con.Visible = False
                Me.txt_nos.Visible = True
                Me.txt_noe.Visible = True
                Me.cbo_con.Visible = False
                Me.lbl_to.Visible = True
                Me.cbo_con2.Visible = False
                Me.txt_nos.Select()

            Case EnumCustSearch.Memo
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Bunrui2
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = True
                Me.cbo_con2.Select()

        End Select

    End Sub

    ''' <summary>
    ''' Copies the start number into the end box on leaving, so a single number needs typing only
    ''' once; the end can still be edited afterwards.
    ''' </summary>
    Private Sub txt_nos_Leave(sender As Object, e As EventArgs) Handles txt_nos.Leave
        Me.txt_noe.Text = Me.txt_nos.Text
    End Sub

    ''' <summary>
    ''' Fills both category lists, resets the kind to all, and restores the default search mode from
    ''' the TYUMONSYO/searchflg ini entry: 0 all, 1 kana, 2 name, 3 phone. A missing, empty or other
    ''' value falls back to all. Setting a radio's Checked runs its CheckedChanged handler, which
    ''' sets SearchKbn again and calls RbCheckedChanged to show the right input.
    ''' </summary>
    Private Sub InitialSetup()

        Call Me.GetBunrui()
        Call Me.GetBunrui2()

        ' 項目ラジオボタンを設定
        Me.rb_nasi.Checked = True

        Dim sql As String = ""
        Call GetIniFile("TYUMONSYO", "searchflg", sql)
        If sql = "" Or sql = Nothing Then
            sql = "0"
        End If

        Select Case sql

            Case "0"
                Me.SearchKbn = EnumCustSearch.All
                Me.rb_all.Checked = True
            Case "1"
                Me.SearchKbn = EnumCustSearch.Kana
                Me.rb_kana.Checked = True
            Case "2"
                Me.SearchKbn = EnumCustSearch.Name
                Me.rb_name.Checked = True
            Case "3"
                Me.SearchKbn = EnumCustSearch.Tel
                Me.rb_tel.Checked = True
            Case Else
                Me.SearchKbn = EnumCustSearch.All
                Me.rb_all.Checked = True
        End Select

        '共通スプレッドの色を設定
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' The grid uses the shared selection colors fetched above rather than its own defaults.
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

        'スプレッドのｴﾝﾀｰｷｰ無効設定
        EnterKeyOff()

        '中身コーディング
        For i As Integer = 1 To 15
            ' Columns 1 to 15 are locked so that only the checkbox in column 0 can be changed;
            ' locked cells are also the ones that Enter skips.
            Me.fps_list.Columns(i).Locked = True
        Next

        ' Column 16 holds the raw customer id for ue_update and stays hidden.
        Me.fps_list.Columns(16).Visible = False

    End Sub

    ''' <summary>
    ''' Loads the company's categories, ordered by searchcd then name, into ListBunCd and cbo_con
    ''' side by side after a leading blank entry, then selects the blank. If the select fails, both
    ''' stay empty and nothing is selected.
    ''' </summary>
    Private Sub GetBunrui()

        Dim strSQL As String
        Dim ds As New DataSet

        'データーセット取得
        strSQL = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & ClsGloval.gs_company & "'" & " Order By searchcd, cust_bunrui"

        If MySqlSelect(strSQL, ds, True) <> True Then Exit Sub

        Me.ListBunCd.Add("")
        Me.cbo_con.Items.Add("")
        Dim li As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then
            'レコードの数だけ回す
            For Each OraReader As DataRow In ds.Tables(0).Rows
                Me.ListBunCd.Add(BlankCheckValue(OraReader("cust_bunrui"), TypeS.Str).ToString)
                Me.cbo_con.Items.Add(BlankCheckValue(OraReader("cust_bunrui"), TypeS.Str))
            Next

        End If

        Me.cbo_con.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Checks every row and refreshes the count; cb_off_Click does the same but unchecks every row.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        Call Me.fp_list.SuspendLayout()
        For i As Integer = 0 To Me.fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = True
        Next
        Call Me.SetSelectKensu()
        Call Me.fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        Call Me.fp_list.SuspendLayout()
        For i As Integer = 0 To Me.fps_list.RowCount - 1
            Me.fps_list.Cells(i, 0).Value = False
        Next
        Call Me.SetSelectKensu()
        Call Me.fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Counts checked rows and shows them as checked/total, such as 3/10; values that cannot be
    ''' read as booleans are not counted.
    ''' </summary>
    Private Sub SetSelectKensu()

        Dim kensu As Integer = 0
        For i As Integer = 0 To Me.fps_list.RowCount - 1
            Try
                If Convert.ToBoolean(Me.fps_list.Cells(i, 0).Value) = True Then
                    kensu = kensu + 1
                End If
            Catch ex As Exception
                Dim bl_update_check As Boolean = False
            End Try
        Next

        Me.lbl_kensu.Text = kensu.ToString & "/" & Me.fps_list.RowCount.ToString

    End Sub

    ''' <summary>
    ''' Category-2 codes aligned with the cbo_con2 items, blank first, filled by GetBunrui2.
    ''' </summary>
    Private ListBunCd2 As New List(Of String)                        '分類コード

    ''' <summary>
    ''' Same as GetBunrui for the second category table, m_cust_bunrui2, feeding ListBunCd2 and
    ''' cbo_con2.
    ''' </summary>
    Private Sub GetBunrui2()

        Dim strSQL As String
        Dim ds As New DataSet

        'データーセット取得
        strSQL = "Select cust_bunrui2 From m_cust_bunrui2 " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & ClsGloval.gs_company & "'" & " Order By searchcd, cust_bunrui2"

        If MySqlSelect(strSQL, ds, True) <> True Then Exit Sub

        Me.ListBunCd2.Add("")
        Me.cbo_con2.Items.Add("")
        Dim li As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then
            'レコードの数だけ回す
            For Each OraReader As DataRow In ds.Tables(0).Rows
                Me.ListBunCd2.Add(BlankCheckValue(OraReader("cust_bunrui2"), TypeS.Str).ToString)
                Me.cbo_con2.Items.Add(BlankCheckValue(OraReader("cust_bunrui2"), TypeS.Str))
            Next
        End If

        Me.cbo_con2.SelectedIndex = 0

    End Sub


#Region "プロパティ"

    ''' <summary>
    ''' Base customer number; set it before the form is shown, because Load already runs the search
    ''' that excludes it, and ue_update writes it as the group code.
    ''' </summary>
    Public Property il_custid() As Long
        Get
            Return Me.il_custid_
        End Get
        Set(ByVal value As Long)
            Me.il_custid_ = value
        End Set
    End Property

#End Region

End Class
