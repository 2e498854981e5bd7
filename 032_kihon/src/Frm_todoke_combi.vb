' Lists the current company's customers that are not yet linked in Combination to the customer
' held in il_custid, lets the user tick rows in column 0, and on save links every ticked customer
' to that customer. Load runs InitialSetup and then ue_query. InitialSetup fills the category
' lists, the default search mode and the grid setup that ue_query relies on. The radio groups set
' CustKbn and SearchKbn, which ue_query turns into extra WHERE conditions. ue_update reads the
' tick column and the hidden raw id in column 16. il_custid must be set before the form is shown,
' because Load runs the first search with it.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Mod_variable.ClsGloval

Public Class Frm_todoke_combi
    ''' <summary>
    ''' Last column index for Enter navigation; fp_list_KeyDown wraps to the next row when the
    ''' active column equals it.
    ''' </summary>
    Private column_maxNo As Integer = 0                 '列の数

    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied to the grid's selection style.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing       '選択行の文字色
    Private gs_selectbackcolor As Color = Nothing       '選択行の背景色

    ''' <summary>
    ''' Kept index-aligned with cbo_con.Items, and entry 0 is an empty string, so ue_query reads
    ''' ListBunCd(cbo_con.SelectedIndex) and index 0 means no category filter.
    ''' </summary>
    Private ListBunCd As New List(Of String)            'お客様分類マスター用のリスト配列
    ''' <summary>
    ''' Set by the customer-type radio buttons and read by ue_query; All adds no flag condition.
    ''' SearchKbn below is set the same way by the search-mode buttons, and il_custid_ is the
    ''' customer every ticked row gets linked to.
    ''' </summary>
    Private CustKbn As EnumCustomerKbn = EnumCustomerKbn.All
                                                        'お客区分（選択用）
    Private SearchKbn As EnumCustSearch = EnumCustSearch.All
                                                        '検索区分
    Private il_custid_ As Long                          '依頼人のCustomer_id

    ''' <summary>
    ''' Anchor row for shift-click ticking, updated by clicks that tick and reset by each search.
    ''' </summary>
    Private il_lastclickedrow As Long = 0               'クリック時の行保持用

    ''' <summary>
    ''' Same index alignment as ListBunCd, but with cbo_con2 and cust_bunrui2.
    ''' </summary>
    Private ListBunCd2 As New List(Of String)           'お客様分類2マスター用のリスト配列

    ''' <summary>
    ''' Ctrl+S moves focus to the save button, saves and closes. The form closes even when ue_update
    ''' stopped early because the grid was empty or a write failed.
    ''' </summary>
    Private Sub Frm_todoke_combi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_update.Focus()
            ue_update()                                         '保存
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' InitialSetup must run before ue_query because it fills ListBunCd and ListBunCd2, picks
    ''' SearchKbn and locks the grid columns that the first search fills.
    ''' </summary>
    Private Sub Frm_todoke_combi_Load(sender As Object, e As EventArgs) Handles Me.Load

        'フォーム全体のリサイズ
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        WindowState = FormWindowState.Maximized

        Call InitialSetup()
        ue_query()

    End Sub
    '           検索処理                                            '
    '　　　　　【引数】なし
    '　　　　　【戻値】なし
    Private Sub ue_query()

        ' Builds one SELECT from the fixed exclusions plus the customer-type and search-mode
        ' conditions, then refills the grid from scratch. Every call clears the old rows first.
        Me.Cursor = Cursors.WaitCursor
        Dim idst_adodata As New DataSet

        Dim ls_Select As String = ""
        Dim ls_where As String = ""
        Dim ls_where2 As String = ""
        Dim lst_param As New List(Of String)

        ' Defaults for the number range search, used when a box is empty or not numeric.
        Dim ls_con As String = ""
        Dim ll_nos As Long = 0
        Dim ll_noe As Long = 9999999
        '顧客区分
        Select Case CustKbn
            Case EnumCustomerKbn.Irai
                ls_where2 = "AND ( Customer.send_flg = '1' ) "
            Case EnumCustomerKbn.Todoke
                ls_where2 = "AND ( Customer.receive_flg = '1' ) "
            Case EnumCustomerKbn.Seikyu
                ls_where2 = "AND ( Customer.seikyu_flg = '1' ) "
        End Select

        ' Text modes wrap the input in % for a substring LIKE, and an empty input adds no
        ' condition, so every row passes. Values go into lst_param in the same order as their ?
        ' placeholders, and they are bound after the two company placeholders of the fixed part.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                ls_con = txt_con.Text
                If ls_con <> "" Then
                    ls_where = "AND ( Customer_kana like ? ) "
                    lst_param.Add("%" & ls_con & "%")
                End If
            Case EnumCustSearch.Name
                ls_con = txt_con.Text
                If ls_con <> "" Then
                    ls_where = "AND ( ( Customer_name like ? ) OR ( Customer_name2 like ? ) ) "
                    lst_param.Add("%" & ls_con & "%")
                    lst_param.Add("%" & ls_con & "%")
                End If
            Case EnumCustSearch.Tel
                ls_con = txt_con.Text
                If ls_con <> "" Then
                    ' Hyphens are stripped from both the stored numbers and the pattern. For
                    ' example, input 12-34 becomes %1234%, which matches a stored 0-1234-5 stored
                    ' as 012345 after stripping.
                    ls_where = "AND ( ( REPLACE( Customer_tel, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    ls_where += "( REPLACE( Customer_keitai, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    ls_where += "( REPLACE( Customer_tel2, '-', '' ) like REPLACE( ?, '-', '' ) ) ) "
                    lst_param.Add("%" & ls_con & "%")
                    lst_param.Add("%" & ls_con & "%")
                    lst_param.Add("%" & ls_con & "%")
                End If
            Case EnumCustSearch.Add
                ls_con = txt_con.Text
                If ls_con <> "" Then
                    ' ISNULL keeps one NULL address part from making the whole concatenation NULL.
                    ' Because the parts are joined, a match can span the boundary between add1 and
                    ' add2.
                    ls_where = "AND ( ISNULL( Customer_add1, '' ) + ISNULL( Customer_add2, '' ) + ISNULL( Customer_add3, '' ) like ? ) "
                    lst_param.Add("%" & ls_con & "%")
                End If
            Case EnumCustSearch.Bunrui
                ' Index 0 of ListBunCd is empty, so the blank combo entry skips the condition.
                ls_con = ListBunCd(cbo_con.SelectedIndex)
                If ls_con <> "" Then
                    ls_where = "AND ( cust_bunrui = ? ) "
                    lst_param.Add(ls_con)
                End If
            Case EnumCustSearch.No
                ' A start or end that cannot be converted falls back to 0 or 9999999. The two
                ' longs are written into the SQL text as numbers. With start 100 and end 50,
                ' BETWEEN matches nothing.
                Try
                    ll_nos = Convert.ToInt64(txt_nos.Text)
                Catch ex As Exception
                    ll_nos = 0
                End Try
                Try
                    ll_noe = Convert.ToInt64(txt_noe.Text)
                Catch ex As Exception
                    ll_noe = 9999999
                End Try
                ls_where = "AND ( Customer_id between " & ll_nos.ToString & " and " & ll_noe.ToString & " ) "
            Case EnumCustSearch.Memo
                ls_con = txt_con.Text
                If ls_con <> "" Then
                    ls_where = "AND ( Cust_memo like ? ) "
                    lst_param.Add("%" & ls_con & "%")
                End If
            Case EnumCustSearch.Bunrui2
                ls_con = ListBunCd2(cbo_con2.SelectedIndex)
                If ls_con <> "" Then
                    ls_where = "AND ( cust_bunrui2 = ? ) "
                    lst_param.Add(ls_con)
                End If
        End Select

        ' The fixed part drops customers already paired with il_custid_ in Combination for this
        ' company, rows with non_search_flg other than '0', and il_custid_ itself. The first ? is
        ' Combination.company_cd and the second is Customer.company_cd.
        ls_Select &= "SELECT Customer_id, Customer_name, Customer_name2, Customer_zip, Customer_add1," & vbCrLf
        ls_Select &= "Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_kana, send_flg, " & vbCrLf
        ls_Select &= "receive_flg, seikyu_flg, cust_memo, cust_bunrui, keisyo FROM Customer " & vbCrLf
        ls_Select &= "WHERE NOT EXISTS ( SELECT * FROM Combination WHERE ( Combination.company_cd = ? ) AND " & vbCrLf
        ls_Select &= "( Combination.Irainin_id = " + il_custid_.ToString + " ) AND " & vbCrLf
        ls_Select &= "( Combination.Todoke_id = Customer.Customer_id ) ) AND " & vbCrLf
        ls_Select &= "( company_cd = ? ) and ( non_search_flg = '0' ) and " & vbCrLf
        ls_Select &= "( Customer_id <> " + il_custid_.ToString + " ) " & vbCrLf
        ls_Select &= ls_where2 & vbCrLf
        ls_Select &= ls_where & vbCrLf
        ls_Select &= "ORDER BY Customer_kana, Customer_name, Customer_id"

        'データ取得
        Dim cn As New OleDb.OleDbConnection

        ' If no connection is obtained, the cursor is restored and the grid keeps its previous
        ' rows.
        If MSSSqlConnect(cn, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using cm As New OleDb.OleDbCommand
            cm.Connection = cn
            cn.Open()
            cm.CommandText = ls_Select
            ' OleDb binds ? by position, so the @p names are only labels, and the add order must
            ' follow the placeholder order in ls_Select. A Nothing company becomes an empty
            ' string.
            cm.Parameters.AddWithValue("@p" & cm.Parameters.Count.ToString(), If(ClsGloval.gs_company, ""))
            cm.Parameters.AddWithValue("@p" & cm.Parameters.Count.ToString(), If(ClsGloval.gs_company, ""))
            For Each ls_param As String In lst_param
                cm.Parameters.AddWithValue("@p" & cm.Parameters.Count.ToString(), ls_param)
            Next

            With Me.fps_list
                ' Clearing rows and resetting the shift-click anchor together keeps the anchor
                ' from pointing at a row of the previous result.
                .ActiveRowIndex = 0                              'アクティブ行を失くす
                .ActiveColumnIndex = 0                          'アクティブ列を失くす
                .RowCount = 0                                   '行数を失くす
            End With
            il_lastclickedrow = 0

            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader()
                Dim i As Integer = 0

                If dr.HasRows Then
                    ' Sort indicators are cleared because rows arrive in the query's ORDER BY, not
                    ' in any column sort the user chose.
                    fp_list.SuspendLayout()
                    'ソートを外す
                    For jj = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(jj).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    ' Rows are written through the data model. AddRows(i, 1) appends, because i
                    ' always equals the number of rows added so far.
                    Dim data_model = DirectCast(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

                    While dr.Read()

                        'スプレッドに1行追加する
                        data_model.AddRows(i, 1)

                        ' Blank values leave the cell empty instead of writing an empty string.
                        ' Column 0 is never set, so every new row starts unticked.
                        If BlankCheckValue(dr("Customer_name")) <> "" Then
                            data_model.SetValue(i, 1, BlankCheckValue(dr("Customer_name")))
                        End If
                        If BlankCheckValue(dr("Customer_name2")) <> "" Then
                            data_model.SetValue(i, 2, BlankCheckValue(dr("Customer_name2")))
                        End If
                        If BlankCheckValue(dr("Customer_kana")) <> "" Then
                            data_model.SetValue(i, 3, BlankCheckValue(dr("Customer_kana")))
                        End If
                        If BlankCheckValue(dr("Customer_zip")) <> "" Then
                            data_model.SetValue(i, 4, dr("Customer_zip"))
                        End If
                        If BlankCheckValue(dr("Customer_add1")) <> "" Then
                            data_model.SetValue(i, 5, BlankCheckValue(dr("Customer_add1")))

                        End If
                        If BlankCheckValue(dr("Customer_add2")) <> "" Then
                            data_model.SetValue(i, 6, BlankCheckValue(dr("Customer_add2")))

                        End If
                        If BlankCheckValue(dr("Customer_add3")) <> "" Then
                            data_model.SetValue(i, 7, BlankCheckValue(dr("Customer_add3")))
                        End If
                        If BlankCheckValue(dr("Customer_tel")) <> "" Then
                            data_model.SetValue(i, 8, BlankCheckValue(dr("Customer_tel")))
                        End If
                        If BlankCheckValue(dr("Customer_fax")) <> "" Then
                            data_model.SetValue(i, 9, BlankCheckValue(dr("Customer_fax")))
                        End If
                        ' Columns 10 to 12 hold booleans. Any flag value other than "1", including
                        ' NULL, becomes False.
                        If dr("send_flg").ToString = "1" Then
                            data_model.SetValue(i, 10, True)
                        Else
                            data_model.SetValue(i, 10, False)
                        End If

                        If dr("receive_flg").ToString = "1" Then
                            data_model.SetValue(i, 11, True)
                        Else
                            data_model.SetValue(i, 11, False)
                        End If
                        If dr("seikyu_flg").ToString = "1" Then
                            data_model.SetValue(i, 12, True)
                        Else
                            data_model.SetValue(i, 12, False)
                        End If
                        ' DBNull.ToString gives an empty string, and VB compares an empty string
                        ' as equal to Nothing, so an empty category leaves column 13 unset.
                        If dr("cust_bunrui").ToString <> Nothing Then
                            data_model.SetValue(i, 13, dr("cust_bunrui").ToString)
                        End If
                        If BlankCheckValue(dr("cust_memo")) <> "" Then
                            data_model.SetValue(i, 14, BlankCheckValue(dr("cust_memo")))
                        End If
                        ' Column 15 shows the id padded to six digits, so 42 shows as 000042 and
                        ' larger ids show all their digits. Column 16 keeps the raw id that
                        ' ue_update reads back.
                        data_model.SetValue(i, 15, CLng(dr("Customer_id")).ToString("000000"))
                        data_model.SetValue(i, 16, dr("Customer_id"))

                        i = i + 1
                    End While
                    With Me.fps_list
                        .ActiveRowIndex = 0                              'アクティブ行は0
                    End With
                    fp_list.ResumeLayout(True)
                End If
                ' The count label is refreshed whether or not rows were found.
                Call SetSelectKensu()
            End Using
        End Using
        Finally

        ' Runs whether the read finished or threw, so the connection is closed and the wait cursor
        ' is cleared in both cases.
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only checks that the grid has rows. A grid with rows but none ticked passes, and ue_update
    ''' then writes nothing and still shows its saved message.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' For each ticked row, inserts a Combination row pairing il_custid_ with that customer, then
    ''' sets the customer's receive_flg. The first failure ends the loop, and rows written before it
    ''' are not undone here.
    ''' </summary>
    Private Sub ue_update()

        Dim ls_sql As String
        Dim ii As Integer = 0
        Dim ll_dbcd As Long

        If ue_preupdate() = False Then
            Exit Sub
        End If

        Do While ii < fps_list.RowCount

            Dim bl_checked As Boolean = False
            Try
                ' A tick value that cannot be converted counts as unticked.
                bl_checked = Convert.ToBoolean(fps_list.Cells(ii, 0).Value)                          '選択欄の取得
            Catch ex As Exception
                bl_checked = False
            End Try
            If bl_checked Then

                Try
                    ' Reads the raw id from hidden column 16; if it cannot be read, the whole save
                    ' stops.
                    ll_dbcd = Convert.ToInt64(fps_list.Cells(ii, 16).Value)                          'データベースコードの取得
                Catch ex As Exception
                    MessageBox.Show("届け先番号の取得に失敗しました。")
                    Exit Sub
                End Try

                ' str_start holds parameter names and str_end holds their values, paired by index.
                ' The same two arrays are refilled for the UPDATE that follows.
                Dim str_start() As String = {"", "", ""}
                Dim str_end() As String = {"", "", ""}
                ls_sql = "INSERT INTO Combination ( Irainin_id, Todoke_id, company_cd ) VALUES ( ?, ?, ? )"

                str_start(0) = "@Irainin_id"
                str_end(0) = il_custid_.ToString()
                str_start(1) = "@Todoke_id"
                str_end(1) = ll_dbcd.ToString()
                str_start(2) = "@company_cd"
                str_end(2) = ClsGloval.gs_company
                If ParmExecute(ls_sql, str_start, str_end, True) = False Then
                    Exit Sub
                End If

                'お客様テーブルのフラグを1にする
                ls_sql = "UPDATE Customer set receive_flg = ? " & vbCrLf
                ls_sql &= "WHERE customer_id = ? and company_cd = ?"

                str_start(0) = "@receive_flg"
                str_end(0) = "1"
                str_start(1) = "@customer_id"
                str_end(1) = ll_dbcd.ToString()
                str_start(2) = "@company_cd"
                str_end(2) = ClsGloval.gs_company
                If ParmExecute(ls_sql, str_start, str_end, True) = False Then
                    Exit Sub
                End If

            End If
            ii = ii + 1
        Loop

        ' Reached only when every ticked row was written without an early exit.
        Call sWaitTime(1000, "保存しました")

    End Sub


    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes even if ue_update returned early.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps plain Enter to no action in the grid's input map so the built-in Enter behaviour does
    ''' not run and fp_list_KeyDown handles Enter instead.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim newInputMap As New InputMap
        newInputMap = Me.fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        newInputMap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    ''' <summary>
    ''' A shift-click on the tick column ticks every row from the anchor to the clicked row
    ''' inclusive, in either direction. For example, with the anchor at 2, shift-clicking row 5
    ''' ticks rows 2 to 5. That range includes the clicked row, so it ends ticked and becomes the
    ''' new anchor. A plain click moves the anchor only when it leaves the row ticked.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        If e.Column = 0 Then
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow > e.Row Then
                    For ii As Long = il_lastclickedrow To e.Row Step -1
                        Me.fps_list.Cells(CInt(ii), 0).Value = True
                    Next
                Else
                    For ii As Long = il_lastclickedrow To e.Row
                        Me.fps_list.Cells(CInt(ii), 0).Value = True
                    Next
                End If
            End If
            Try
                If Convert.ToBoolean(fps_list.Cells(e.Row, 0).Value) Then                          '選択欄の取得
                    il_lastclickedrow = e.Row
                End If
            Catch ex As Exception
                Dim bl_checked As Boolean = False
            End Try
            Call SetSelectKensu()
        End If
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; any other click makes the clicked row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then             'グレーのエリアはクリック禁止
            Exit Sub
        End If
        If e.ColumnHeader Then             'グレーのエリアはクリック禁止
            Exit Sub
        End If
        With fps_list
            .ActiveRowIndex = e.Row
        End With
    End Sub
    ''////////////////////////////////
    ''　Enterキーで次の行へ移動する処理　　
    ''//////////////////////////////// 
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        ' Enter moves one cell right and wraps to column 0 of the next row after column_maxNo; on
        ' the last row at column_maxNo the position is kept. If the target cell is locked, the
        ' handler calls itself with the same event to step again. KeyData includes modifiers, so
        ' Shift+Enter is not handled here.
        Dim KeyCode As Keys
        Dim sv_Row As Integer
        Dim sv_Col As Integer

        KeyCode = e.KeyData

        Select Case KeyCode
            Case Keys.Enter '
                fp_list.EditMode = False
                ' "アクティブセル行"に既定値を設定する
                sv_Row = fps_list.ActiveRowIndex               'アクティブ行の取得
                sv_Col = fps_list.ActiveColumnIndex            'アクティブ列の取得

                If sv_Row = fps_list.RowCount - 1 And sv_Col = column_maxNo Then
                Else
                    If sv_Col = column_maxNo Then             'フォーカスが最終列にあった場合
                        sv_Row = sv_Row + 1         '行・列の変更
                        sv_Col = 0
                    Else
                        sv_Col = sv_Col + 1
                    End If
                End If

                fps_list.SetActiveCell(sv_Row, sv_Col)                  '指定位置に移動

                If fps_list.Cells(sv_Row, sv_Col).Locked Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub
    ''////////////////////////////////
    ''　編集モード離脱時
    ''//////////////////////////////// 
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        ' Detaches the handler added in EditModeOn, so each editing session has at most one
        ' subscription.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub
    ''////////////////////////////////
    ''　編集モード突入時
    ''//////////////////////////////// 
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        ' While a cell is in edit mode, keys go to the editing control instead of the grid, so
        ' Enter handling is attached to that control.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Enter in any filter control moves focus to the search button without running a search. The
    ''' number-start box is the exception and moves to the end box.
    ''' </summary>
    Private Sub rb_nasi_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_nasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_irai_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_irai.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_todoke_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_todoke.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_seikyu_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_seikyu.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub txt_con_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub cbo_con_KeyDown(sender As Object, e As KeyEventArgs) Handles cbo_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub
    Private Sub txt_nos_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_nos.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_noe.Select()
        End If
    End Sub

    Private Sub txt_noe_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_noe.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The customer-type buttons only set CustKbn, which takes effect on the next search.
    ''' CheckedChanged also fires for the button being unchecked, so only the checked one acts.
    ''' </summary>
    Private Sub rb_nasi_CheckedChanged(sender As Object, e As EventArgs) Handles rb_nasi.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.All
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Irai
        End If
    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Todoke
        End If
    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Seikyu
        End If
    End Sub

    ''' <summary>
    ''' The search-mode buttons set SearchKbn and then reconfigure the input controls to match it.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.All
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Kana
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Name
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Tel
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Add
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Bunrui
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_no_CheckedChanged(sender As Object, e As EventArgs) Handles rb_no.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.No
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Memo
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui2.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Bunrui2
            Call RbCheckedChanged()
        End If
    End Sub

    ''' <summary>
    ''' Clears all typed conditions, shows only the input that the new mode uses, and focuses it.
    ''' The combo selections are kept.
    ''' </summary>
    Private Sub RbCheckedChanged()
        Me.txt_con.Text = ""
        Me.txt_nos.Text = ""
        Me.txt_noe.Text = ""

        Select Case SearchKbn
            Case EnumCustSearch.All
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con2.Visible = False
                cb_search.Focus()

            Case EnumCustSearch.Kana
                Me.txt_con.Visible = True
                ' Kana search opens the IME in half-width katakana. Tel disables the IME, and
                ' name, address and memo use hiragana.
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

            ' Number mode is the only one that shows both range boxes and the separator label.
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
    ''' Copies the start number into the end box, so typing only 100 and leaving searches exactly id
    ''' 100 unless the end box is edited afterwards.
    ''' </summary>
    Private Sub txt_nos_Leave(sender As Object, e As EventArgs) Handles txt_nos.Leave
        txt_noe.Text = txt_nos.Text
    End Sub

    ''' <summary>
    ''' Fills the category lists first so the combo indexes are valid. It then sets the customer
    ''' type to All and picks the search mode from the ini value: "0" to "3" select All, Kana, Name
    ''' and Tel, and anything else falls back to All. Checking a radio button fires its handler,
    ''' which runs RbCheckedChanged.
    ''' </summary>
    Private Sub InitialSetup()

        Call GetBunrui()                                '顧客区分マスターからデータを取得
        Call GetBunrui2()                               '顧客区分マスター2からデータを取得

        Me.rb_nasi.Checked = True

        Dim ls_buf As String = ""
        Call GetIniFile("TYUMONSYO", "searchflg", ls_buf)       '注文書.iniから検索区分の初期値を取得
        If ls_buf = "" Or ls_buf = Nothing Then
            ls_buf = "0"
        End If

        Select Case ls_buf
            Case "0"
                SearchKbn = EnumCustSearch.All
                rb_all.Checked = True

            Case "1"
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True

            Case "2"
                SearchKbn = EnumCustSearch.Name
                rb_name.Checked = True

            Case "3"
                SearchKbn = EnumCustSearch.Tel
                rb_tel.Checked = True

            Case Else
                SearchKbn = EnumCustSearch.All
                rb_all.Checked = True

        End Select

        ' Applies the selection colors before the first search fills the grid.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)                          '選択行の色を取得
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff()

        ' Columns 1 to 15 are locked so only tick column 0 is editable. Column 16 is hidden but
        ' still read by ue_update.
        For ii As Integer = 1 To 15                                '1から15列目までロックを掛ける
            Me.fps_list.Columns(ii).Locked = True
        Next

        fps_list.Columns(16).Visible = False

    End Sub

    ''' <summary>
    ''' Loads the categories into ListBunCd and cbo_con side by side, after an empty first entry
    ''' that means no filter. If the query fails, both stay empty and no selection is set.
    ''' </summary>
    Private Sub GetBunrui()
        Dim ls_Select As String
        Dim idst_adodata As New DataSet

        '顧客分類マスターの検索
        ls_Select = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        ls_Select += "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"

        If MySqlSelect(ls_Select, idst_adodata, True) = False Then  '顧客分類を取得
            Exit Sub
        End If
        ListBunCd.Add("")
        Me.cbo_con.Items.Add("")

        If idst_adodata.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In idst_adodata.Tables(0).Rows
                ListBunCd.Add(BlankCheckValue(dr("cust_bunrui")).ToString())
                Me.cbo_con.Items.Add(BlankCheckValue(dr("cust_bunrui")).ToString())
            Next
        End If

        Me.cbo_con.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Ticks every row without moving the shift-click anchor, then refreshes the count label.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        With fp_list
            .SuspendLayout()
            '全ての行の選択をONにする
            For ii As Integer = 0 To fps_list.RowCount - 1
                fps_list.Cells(ii, 0).Value = True
            Next

            Call SetSelectKensu()

            .ResumeLayout(True)

        End With
    End Sub

    ''' <summary>
    ''' Unticks every row; the anchor stays where it was.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        With fp_list
            .SuspendLayout()
            '全ての行の選択をOFFにする
            For ii As Integer = 0 To fps_list.RowCount - 1
                fps_list.Cells(ii, 0).Value = False
            Next
            Call SetSelectKensu()

            .ResumeLayout(True)

        End With

    End Sub

    ''' <summary>
    ''' Counts ticked rows and shows them over the total, so 3 ticked out of 20 shows as 3/20.
    ''' Values that cannot be converted count as unticked.
    ''' </summary>
    Private Sub SetSelectKensu()                          '選択件数を表示する

        Dim ll_select As Integer = 0
        For ii As Integer = 0 To fps_list.RowCount - 1
            Try
                If Convert.ToBoolean(fps_list.Cells(ii, 0).Value) Then                          '選択欄の取得
                    ll_select = ll_select + 1
                End If
            Catch ex As Exception
                Dim bl_checked As Boolean = False
            End Try
        Next
        lbl_kensu.Text = ll_select.ToString() + "/" + fps_list.RowCount.ToString()

    End Sub

    ''' <summary>
    ''' Same layout as GetBunrui, for the second category master and cbo_con2.
    ''' </summary>
    Private Sub GetBunrui2()
        Dim ls_Select As String
        Dim idst_adodata As New DataSet

        '顧客分類2マスターの検索
        ls_Select = "Select cust_bunrui2 From m_cust_bunrui2 " & vbCrLf
        ls_Select += "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui2"

        If MySqlSelect(ls_Select, idst_adodata, True) = False Then  '顧客分類を取得
            Exit Sub
        End If
        ListBunCd2.Add("")
        Me.cbo_con2.Items.Add("")

        If idst_adodata.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In idst_adodata.Tables(0).Rows
                ListBunCd2.Add(BlankCheckValue(dr("cust_bunrui2")).ToString())
                Me.cbo_con2.Items.Add(BlankCheckValue(dr("cust_bunrui2")).ToString())
            Next
        End If

        Me.cbo_con2.SelectedIndex = 0
    End Sub

    '戻り値
    Public Property il_custid() As Long
        Set(value As Long)
            ' ue_query and ue_update read this id; setting it does not rerun the search.
            il_custid_ = value
        End Set
        Get
            Return il_custid_
        End Get
    End Property
End Class
