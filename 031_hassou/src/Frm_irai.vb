' Lists the rows of the Customer table for the current company in the fps_list grid, filtered by
' the search mode chosen with the radio buttons and the text typed into txt_con, and lets the user
' add, edit, delete or open the record on the active row. Load restores the saved column widths
' and visibility from My.Settings, builds the header toggle menu from them, reads the starting
' search mode from the INI file and runs ue_query. FormClosing writes the layout back. Rows loaded
' by ue_query keep the customer id in hidden column 6 and priority code, name, comment and color
' in hidden columns 7 to 10, and delete, edit, the balloon tip and OpenTodoke read these back by
' row index. The selectrow field carries the edited row from ue_detail_add into the
' ue_detail_add_after callback raised by Frm_cust.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports cmn
Imports cmn.cmnModule
Imports cls
Imports kihon
Imports ExTextBoxs

''' <summary>
''' ClsGloval comes in through SetValue and must be set before Load, because Load reads
''' ClsGloval.gs_zoom and the first ue_query binds ClsGloval.gs_company.
''' </summary>
Public Class Frm_irai
    Implements cls.If_plugin

    ''#Region "宣言"
    ''検索区分
    Private SearchKbn As EnumCustSearch = EnumCustSearch.All
    Private PrintFlg As Boolean = False
    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied as the grid's selection colors; it
    ''' stays Nothing until then.
    ''' </summary>
    Private gs_selectforecolor As System.Drawing.Color = Nothing    '選択背景文字色
    Private gs_selectbackcolor As System.Drawing.Color = Nothing    '選択背景色
    ''' <summary>
    ''' Nothing means the dialog was opened for a new row, so the callback appends. A value is the
    ''' index of the row being edited, so the callback overwrites that row in place.
    ''' </summary>
    Private selectrow As System.Nullable(Of Integer) = Nothing      '編集した行
    ''' <summary>
    ''' tags, wid and vis are parallel arrays split from the comma-joined settings strings, and
    ''' index i in each refers to the same header text. They stay Nothing if ColumnConditionSet
    ''' fails before the split.
    ''' </summary>
    Private tags() As String    'インデックス
    Private wid() As String     '幅
    Private vis() As String     '可視区分
    ''' <summary>
    ''' Only one tip is kept at a time: ShowBalloonTip disposes the old one before making a new one,
    ''' and FormClosing disposes the last.
    ''' </summary>
    Private balloontip As GrapeCity.Win.Components.GcBalloonTip = Nothing    '優先度表示

#Region "フォームのイベント処理"
    '閉じる時
    Private Sub Frm_irai_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        '画面カラムの設定を取得
        Call ColumnConditionSave()

        ' The layout is saved first, so a tip still open does not hold up the settings write.
        If balloontip IsNot Nothing Then
            balloontip.Dispose()
            balloontip = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The order matters. ColumnConditionSet fills tags and vis before CreateHeader reads them, and
    ''' InitialSetup hides columns 6 to 10 after the restore, so a saved layout cannot make the
    ''' hidden data columns visible.
    ''' </summary>
    Private Sub Frm_irai_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'リサイズ
        If ClsGloval.gs_zoom = True Then
            ' GcResize1 scales the controls with the form only when the global zoom flag is set.
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If

        'この画面を最大画面に
        Me.WindowState = FormWindowState.Maximized

        '画面カラムの設定をセットする
        Call ColumnConditionSet()

        ' cb_seikyu is shown only when dordatra.exe sits beside the running executable, because
        ' cb_seikyu_Click loads that assembly from exactly this path.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dordatra.exe") = True Then
            Me.cb_seikyu.Visible = True
        Else
            Me.cb_seikyu.Visible = False
        End If

        '画面起動初期設定
        InitialSetup()

        CreateHeader()
    End Sub

    ''' <summary>
    ''' ヘッダーを生成
    ''' </summary>
    Private Sub CreateHeader()
        ' Menu items are made for header columns 1 to 5 only, so column 0 and the hidden data
        ' columns 6 to 10 get no toggle.
        Dim listChecks As New System.Collections.Generic.List(Of System.Windows.Forms.ToolStripMenuItem)

        '縦列を取得
        For i As Integer = 1 To 5
            'トグルメニューを生成
            Dim NewToggleMenu As New System.Windows.Forms.ToolStripMenuItem
            ' The header text is the key that links a menu item to the saved vis entry here and to
            ' its grid column in ToolStrip_Click.
            NewToggleMenu.Text = fps_list.ColumnHeader.Cells(0, i).Text
            '表示状態を設定
            Try
                ' If a header has no saved entry, IndexOf returns -1 and vis(-1) throws. The catch
                ' then takes the check state from the column's current visibility, which also
                ' covers the case when no layout was ever saved.
                If vis(Array.IndexOf(tags, NewToggleMenu.Text)).ToLower = "true" Then
                    NewToggleMenu.Checked = True
                Else
                    NewToggleMenu.Checked = False
                End If
            Catch ex As Exception
                NewToggleMenu.Checked = fps_list.Columns(i).Visible
            End Try

            '選択イベント
            AddHandler NewToggleMenu.Click, AddressOf ToolStrip_Click

            listChecks.Add(NewToggleMenu)
        Next
        'チェックする項目をまとめて追加
        cms_header.Items.AddRange(listChecks.ToArray)


    End Sub

    ''' <summary>
    ''' トグルメニュー選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ToolStrip_Click(sender As Object, e As System.EventArgs)
        '選択の切り替えを行う
        DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Checked = Not DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Checked
        '設定に従いヘッダーの表示切り替え
        For i As Integer = 0 To tags.Length - 1
            ' The column is found by header text, not by index, so every column whose header
            ' equals the item's text takes the new Checked state. The change is persisted only
            ' when the form closes, through ColumnConditionSave.
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, j).Text = DirectCast(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(j).Visible = DirectCast(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' 列幅設定
    ''' </summary>
    Private Sub ColumnConditionSet()

        ' Any failure aborts the restore silently and leaves the remaining columns at their
        ' designer defaults. For example, if wid has fewer entries than tags, wid(i) throws at the
        ' first missing index. Width converts from its string (for example "120") and Visible
        ' converts from "True" or "False". With tags "A,B", wid "120,80" and vis "True,False", the
        ' column headed B becomes 80 wide and hidden.
        Try
            tags = Split(My.Settings.tagname_v3_i, ",")
            wid = Split(My.Settings.columnwidth_v3_i, ",")
            vis = Split(My.Settings.visikbn_v3_i, ",")

            For i As Integer = 0 To tags.Length - 1
                For j As Integer = 0 To fps_list.ColumnCount - 1
                    ' Columns with no header text are skipped here and in ColumnConditionSave, so
                    ' they never appear in the saved strings.
                    If IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) = False Then
                        If fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i) Then
                            fps_list.Columns(j).Width = wid(i)
                            fps_list.Columns(j).Visible = vis(i)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' カラム条件保存
    ''' </summary>
    Private Sub ColumnConditionSave()
        ' Columns are walked in grid order and the three lists grow together, keeping header,
        ' width and visibility at the same index. Any failure is swallowed, so closing the form
        ' still goes ahead.
        Try
            Dim tagsv3 As New System.Collections.Generic.List(Of String)
            Dim wv3 As New System.Collections.Generic.List(Of String)
            Dim vv3 As New System.Collections.Generic.List(Of String)

            'カラム幅を取得
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) = False Then
                    tagsv3.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString)
                    wv3.Add(fps_list.Columns(j).Width)
                    vv3.Add(fps_list.Columns(j).Visible.ToString)
                End If
            Next

            ' Joined with commas to match the Split calls in ColumnConditionSet; Save makes the
            ' values survive the next start.
            My.Settings.tagname_v3_i = Join(tagsv3.ToArray, ",")
            My.Settings.columnwidth_v3_i = Join(wv3.ToArray, ",")
            My.Settings.visikbn_v3_i = Join(vv3.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Works on the active row only. After the confirmation it either deletes the Customer row or,
    ''' when ue_predelete found references, sets non_search_flg to '1', which the non_search_flg =
    ''' '0' filter in ue_query hides. The Do loop runs once, because every path leaves it.
    ''' </summary>
    Private Sub ue_detail_delete()
        Dim d_result As DialogResult
        Dim lc_Customerid As String
        Dim lw_sql As String
        Dim lw_param() As String = {"", ""}
        Dim lw_parameter() As String = {"", ""}
        Dim lw_del_flg As Boolean = True
        Dim row As Integer

        Do While True
            If Me.fps_list.RowCount <= 0 Then Exit Sub
            row = fps_list.ActiveRowIndex
            ' Column 6 becomes active and columns 0 to 5 of the row are highlighted, so the user
            ' sees which record the question is about.
            fps_list.SetActiveCell(row, 6)
            fps_list.AddSelection(row, 0, 1, 6)

            lc_Customerid = Nothing
            ' The id comes from hidden column 6. An empty cell leaves lc_Customerid Nothing, which
            ' converts to 0 when passed to ue_predelete's Long parameter and is rejected there.
            If IsNothing(fps_list.Cells(row, 6).Value) = False Then
                lc_Customerid = fps_list.Cells(row, 6).Value.ToString()
            End If

            '●削除に関する事前チェック関数CALL
            If ue_predelete(lc_Customerid, lw_del_flg) = False Then Exit Sub


            '●削除確認メッセージ文言の設定
            d_result = MessageBox.Show("選択されている依頼主を削除します。よろしいですか？",
                            "削除の確認",
                            MessageBoxButtons.YesNo,
                            MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2)
            ' Answering No removes the highlight and leaves without touching the database.
            If d_result = System.Windows.Forms.DialogResult.No Then
                fps_list.ClearSelection()
                Exit Do
            End If

            '●削除用SQL作成
            lw_param(0) = "@cd"
            ' The SQL uses positional ? markers, so the values must stay in this order: customer
            ' id first, then company code. The @ names are only labels.
            lw_param(1) = "@com"
            lw_parameter(0) = lc_Customerid
            lw_parameter(1) = ClsGloval.gs_company

            '●実削除
            If lw_del_flg = False Then
                ' lw_del_flg is False when Buy or Buy_detail still reference the customer. In that
                ' case the record is kept and only flagged out of searches.
                lw_sql = "Update Customer Set non_search_flg = '1' WHERE Customer_id = ? and company_cd = ?"
                If modMSSSql.ParmExecute(lw_sql, lw_param, lw_parameter, True) = False Then Exit Sub
            Else
                lw_sql = "DELETE FROM Customer WHERE Customer_id = ? and company_cd = ?"
                If modMSSSql.ParmExecute(lw_sql, lw_param, lw_parameter, True) = False Then Exit Sub
            End If

            '●行削除
            fps_list.RemoveRows(row, 1)
            ' The grid row is removed only after the statement succeeded; a False from ParmExecute
            ' exits with the row still shown.
            fps_list.ClearSelection()

            sWaitTime(1000, "削除しました")

            Exit Sub
        Loop
        Exit Sub

    End Sub

    '削除前チェック関数
    Private Function ue_predelete(ByVal id As Long, Optional ByRef del_flg As Boolean = True) As Boolean

        Dim lc_sql As String = ""
        Dim dsDb As DataSet

        ' Id 0 is refused outright. A False return stops the delete in the caller, and so does a
        ' failed count query below.
        If id = 0 Then
            MessageBox.Show("この番号は削除することはできません。", "確認")
            Return False
        End If

        '伝票中に使用している場合は削除不可
        lc_sql = ""
        dsDb = New DataSet
        ' Counts Buy rows for this company and customer. id is a Long, so its ToString is plain
        ' digits.
        lc_sql = "select Count(*) as kensu from Buy where Company_cd = '" & ClsGloval.gs_company & "' and " _
                & "Customer_id = " & id.ToString
        If modMSSSql.MySqlSelect(lc_sql, dsDb, True) = False Then Return False

        ' Count(*) yields one row. A count above 0 clears del_flg, switching the caller to the
        ' flag update instead of DELETE. del_flg is never set back to True here, so the caller
        ' must pass True in, as ue_detail_delete does.
        If dsDb.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In dsDb.Tables(0).Rows
                If dtrow.Item("kensu") > 0 Then
                    del_flg = False
                End If
            Next
        End If

        '配送キャンセル伝票テーブル
        lc_sql = ""
        dsDb = New DataSet
        ' The same check on Buy_detail. A reference in either table alone is enough to keep the
        ' record.
        lc_sql = "select Count(*) as kensu from Buy_detail where Company_cd = '" & ClsGloval.gs_company & "' and " _
                & "Customer_id = " & id.ToString
        If modMSSSql.MySqlSelect(lc_sql, dsDb, True) = False Then Return False

        If dsDb.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In dsDb.Tables(0).Rows
                If dtrow.Item("kensu") > 0 Then
                    del_flg = False
                End If
            Next
        End If

        ' True means the delete may go ahead; del_flg tells the caller which statement to run.
        Return True

    End Function

    ''' <summary>
    ''' Builds one SELECT whose extra condition and ORDER BY depend on SearchKbn, binds the company
    ''' code and the search text, and refills the grid through its data model.
    ''' </summary>
    Private Sub ue_query()
        Dim sql As String
        Dim param As String = ""
        Dim param2 As String = ""
        Dim paramCnt As Integer = 0

        sql = ""
        Dim dsDb As New DataSet

        ' param adds a condition with paramCnt ? markers, and param2 becomes the ORDER BY list.
        ' paramCnt must match the number of markers in param, because the loop below binds that
        ' many copies of txt_con.
        Select Case SearchKbn
            Case EnumCustSearch.All
                param = ""
                param2 = "Customer_kana, Customer_name, Customer_id"
            Case EnumCustSearch.Name
                param = "and Customer_name like '%' + ? + '%' "
                paramCnt = 1
                param2 = "Customer_name"
            Case EnumCustSearch.Tel
                ' Hyphens are stripped from both sides. For input "03-12", the pattern '%03-12%'
                ' becomes '%0312%' and matches "03-1234" and "0312-99" in any of the three phone
                ' columns, so three markers are bound.
                param = "and ((REPLACE(Customer_tel, '-', '') like REPLACE('%' + ? + '%', '-', '')) or "
                param += "(REPLACE(Customer_keitai, '-', '') like REPLACE('%' + ? + '%', '-', '')) or "
                param += "(REPLACE(Customer_tel2, '-', '') like REPLACE('%' + ? + '%', '-', ''))) "
                paramCnt = 3
                param2 = "Customer_tel, Customer_keitai, Customer_tel2"
            Case EnumCustSearch.Kana
                param = "and Customer_kana like '%' + ? + '%' "
                paramCnt = 1
                param2 = "Customer_kana"
            Case EnumCustSearch.Add
                ' The address parts are joined with ISNULL so that one NULL part does not make the
                ' whole string NULL. A word split across add1 and add2 still matches.
                param = "and ISNULL(Customer_add1, '') + ISNULL(Customer_add2, '') + ISNULL(Customer_add3, '') like '%' + ? + '%' "
                paramCnt = 1
                param2 = "Customer_add1, Customer_add2, Customer_add3"
            Case EnumCustSearch.Memo
                param = "and ((cust_memo like '%' + ? + '%') or (cust_memo2 like '%' + ? + '%')) "
                paramCnt = 2
                param2 = "cust_memo, cust_memo2"
            ' An unknown mode falls back to the All query, with no filter and no parameters beyond
            ' the company.
            Case Else
                param = ""
                param2 = "Customer_kana, Customer_name, Customer_id"
        End Select

        sql = "Select Customer_id, Customer_name, Customer_tel, Customer_kana, " & vbCrLf
        sql &= "ISNULL(Customer_add1, '') + ISNULL(Customer_add2, '') + ISNULL(Customer_add3, '') as address, " & vbCrLf
        sql &= "cust_memo, cust_memo2, colorcd, Customer.priority_cd, priority_name, priority_comment " & vbCrLf
        sql &= "From Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        sql &= "Customer.priority_cd = m_priority.priority_cd "
        ' This ? is the first marker in the statement and is bound first, with the company code;
        ' the search-text markers from param follow it.
        sql &= " Where Customer.company_cd = ? and " & vbCrLf
        ' Only rows with non_search_flg '0' and send_flg '1' are listed; rows flagged by
        ' ue_detail_delete drop out here.
        sql = sql & "non_search_flg = '0' and send_flg = '1' " & param & "Order by " & param2

        Me.Cursor = Cursors.WaitCursor
        Dim l_cn As New OleDbConnection
        ' If the connection cannot be prepared, the cursor is restored and the grid keeps its
        ' previous contents.
        If modMSSSql.MSSSqlConnect(l_cn, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Try
        Using l_cm As New OleDbCommand
            l_cm.Connection = l_cn
            l_cn.Open()
            l_cm.CommandText = sql
            ' A Nothing company code is replaced with an empty string so the parameter always
            ' carries a value.
            l_cm.Parameters.AddWithValue("@com", If(ClsGloval.gs_company, ""))
            ' The same text is bound once for each marker, for example three times in Tel mode.
            For p As Integer = 1 To paramCnt
                l_cm.Parameters.AddWithValue("@con" & p, Me.txt_con.Text)
            Next
            Me.fps_list.ActiveRowIndex = 0
            Me.fps_list.ActiveColumnIndex = 0
            ' Setting RowCount to 0 clears the old results before reading, so an empty result
            ' leaves an empty grid.
            Me.fps_list.RowCount = 0
            Using l_dr As OleDbDataReader = l_cm.ExecuteReader()
                Dim row As Integer = 0
                If l_dr.HasRows Then
                    'データ取得開始
                    fp_list.SuspendLayout()
                    Dim dm As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    '並び順を初期化
                    For i As Integer = 0 To fps_list.ColumnCount - 1
                        ' Sort indicators are cleared because the rows arrive in the SQL ORDER BY
                        ' order, not in any column sort the user chose earlier.
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    ' Rows are added straight to the sheet's data model inside
                    ' Suspend/ResumeLayout, so the grid does not redraw for each row.
                    dm = DirectCast(Me.fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

                    Do While l_dr.Read
                        dm.AddRows(row, 1)

                        '依頼主
                        If BlankCheckValue(l_dr("Customer_name"), TypeS.Str) <> "" Then
                            ' A blank value skips SetValue, so the cell stays empty instead of
                            ' holding an empty string.
                            dm.SetValue(row, 0, BlankCheckValue(l_dr("Customer_name"), TypeS.Str))
                        End If

                        'かな
                        If BlankCheckValue(l_dr("Customer_kana"), TypeS.Str) <> "" Then
                            dm.SetValue(row, 1, BlankCheckValue(l_dr("Customer_kana"), TypeS.Str))
                        End If

                        '電話番号
                        If BlankCheckValue(l_dr("Customer_tel"), TypeS.Str) <> "" Then
                            dm.SetValue(row, 2, BlankCheckValue(l_dr("Customer_tel"), TypeS.Str))
                        End If

                        '住所
                        If BlankCheckValue(l_dr("address"), TypeS.Str) <> "" Then
                            dm.SetValue(row, 3, BlankCheckValue(l_dr("address"), TypeS.Str))
                        End If

                        'メモ1
                        If BlankCheckValue(l_dr("cust_memo"), TypeS.Str) <> "" Then
                            dm.SetValue(row, 4, BlankCheckValue(l_dr("cust_memo"), TypeS.Str))
                        End If

                        'メモ2
                        If BlankCheckValue(l_dr("cust_memo2"), TypeS.Str) <> "" Then
                            dm.SetValue(row, 5, BlankCheckValue(l_dr("cust_memo2"), TypeS.Str))
                        End If
                        ' The hidden columns are always written. Columns 7 to 10 feed
                        ' ShowBalloonTip, and column 6 is the key for delete, edit, OpenTodoke and
                        ' cb_seikyu.
                        dm.SetValue(row, 6, l_dr("Customer_id"))
                        dm.SetValue(row, 7, BlankCheckValue(l_dr("priority_cd"), TypeS.Str))
                        dm.SetValue(row, 8, BlankCheckValue(l_dr("priority_name"), TypeS.Str))
                        dm.SetValue(row, 9, BlankCheckValue(l_dr("priority_comment"), TypeS.Str))
                        dm.SetValue(row, 10, BlankCheckValue(l_dr("colorcd"), TypeS.Str))
                        '背景色設定
                        If BlankCheckValue(l_dr("colorcd"), TypeS.Str) <> "" Then
                            Dim colo As String = ""
                            colo = l_dr("colorcd").ToString
                            Try
                                ' FromHtml accepts forms such as "#FFCC00" or a known color name.
                                ' A value it cannot parse leaves the row at its default color.
                                fps_list.Rows(row).BackColor = System.Drawing.ColorTranslator.FromHtml(colo)
                            Catch ex As Exception
                            End Try
                        End If
                        row = row + 1
                    Loop

                    Me.fps_list.ActiveRowIndex = 0

                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        ' Runs on success and on any exception, so the connection is closed and disposed and the
        ' wait cursor is reset either way.
        If l_cn.State = ConnectionState.Open Then
            l_cn.Close()
        End If
        l_cn.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens Frm_cust modally. For ModifyRow it passes the id from column 6 and records the row in
    ''' selectrow for ue_detail_add_after.
    ''' </summary>
    Private Sub ue_detail_add(ByVal status As EnumRowStatus)

        '更新、削除の場合はアクティブな行のチェック
        If status = EnumRowStatus.ModifyRow Then
            ' ModifyRow with no active row does nothing; NewRow needs no row.
            If fps_list.ActiveRowIndex < 0 Then
                Exit Sub
            End If
        End If

        Dim returnForm As New Frm_cust
        '呼出し MDIフォームから呼ばれた時にセット
        Call returnForm.SetValue(ClsGloval)

        returnForm.RowStatus = status
        '更新処理の時は、更新行のキーとなる値を設定
        If status = EnumRowStatus.ModifyRow Then
            selectrow = Me.fps_list.ActiveRowIndex
            returnForm.il_custid = fps_list.Cells(selectrow, 6).Value
        Else
            ' Nothing tells ue_detail_add_after to append a row instead of overwriting one.
            selectrow = Nothing
        End If
        returnForm.ParentFrm = EnumParentFrm.Uketuke
        returnForm.CustKbn = EnumCustomerKbn.Irai

        ' The handler is attached only while the dialog is open, so the callback can run during
        ' ShowDialog and cannot fire once the dialog is disposed.
        AddHandler returnForm.Add_After_Customer, AddressOf ue_detail_add_after
        Call returnForm.ShowDialog()
        RemoveHandler returnForm.Add_After_Customer, AddressOf ue_detail_add_after
        returnForm.Dispose()

    End Sub
    '追加から抜けたとき
    Private Sub ue_detail_add_after(ByVal rtn_cust As List(Of StrCustomer))

        ' An empty list means nothing was saved; only the first element is ever used.
        If rtn_cust.Count <= 0 Then Exit Sub
        Dim i_row As Integer

        If IsNothing(selectrow) = True Then
            ' The new row is appended at the end, whatever order the grid is in.
            i_row = fps_list.RowCount
            '依頼主一覧に追加
            fps_list.AddRows(i_row, 1)
            fps_list.Cells(i_row, 0).Value = BlankCheckValue(rtn_cust(0).Customer_name, TypeS.Str).ToString '依頼主
            fps_list.Cells(i_row, 1).Value = BlankCheckValue(rtn_cust(0).Customer_kana, TypeS.Str).ToString 'かな
            fps_list.Cells(i_row, 2).Value = BlankCheckValue(rtn_cust(0).Customer_tel, TypeS.Str).ToString 'Tel
            fps_list.Cells(i_row, 3).Value = BlankCheckValue(rtn_cust(0).Customer_add1, TypeS.Str).ToString & _
                BlankCheckValue(rtn_cust(0).Customer_add2, TypeS.Str).ToString & _
                BlankCheckValue(rtn_cust(0).Customer_add3, TypeS.Str).ToString '住所
            fps_list.Cells(i_row, 4).Value = BlankCheckValue(rtn_cust(0).cust_memo, TypeS.Str).ToString 'メモ1
            fps_list.Cells(i_row, 5).Value = BlankCheckValue(rtn_cust(0).cust_memo2, TypeS.Str).ToString 'メモ2
            ' Of the hidden columns only the id is filled. Columns 7 to 10 stay empty for this row
            ' until the next ue_query.
            fps_list.Cells(i_row, 6).Value = BlankCheckValue(rtn_cust(0).Customer_id, TypeS.Num)

            fps_list.ActiveRowIndex = i_row
            fp_list.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
            fps_list.AddSelection(i_row, 0, 1, 6)

            '結合リストを作成
            Dim lc_ido As StrCustomer
            ' CreateCombination receives a list holding only the new id. If it fails, the method
            ' exits before the row color is set.
            lc_ido.Customer_id = rtn_cust(0).Customer_id
            Dim lc_lido As New List(Of StrCustomer)
            lc_lido.Add(lc_ido)
            Dim lc_clscom As New Cls_cmnV3
            If lc_clscom.CreateCombination(rtn_cust(0).Customer_id, lc_lido, ClsGloval.gs_company) = False Then
                Exit Sub
            End If

            Dim clscus As New Cls_customer
            ' The row color comes from the customer's priority color code. A failed lookup or an
            ' unparseable code leaves the default color.
            If clscus.SearchKeyCustomer(rtn_cust(0).Customer_id, ClsGloval.gs_company, Nothing, Nothing) = True Then
                Try
                    fps_list.Rows(i_row).BackColor = System.Drawing.ColorTranslator.FromHtml(clscus.Cpriority_colorcd)
                Catch ex As Exception
                End Try
            End If
            clscus.Dispose()
        Else
            '依頼主一覧に追加
            fps_list.Cells(selectrow, 0).Value = BlankCheckValue(rtn_cust(0).Customer_name, TypeS.Str).ToString '依頼主
            fps_list.Cells(selectrow, 1).Value = BlankCheckValue(rtn_cust(0).Customer_kana, TypeS.Str).ToString 'かな
            fps_list.Cells(selectrow, 2).Value = BlankCheckValue(rtn_cust(0).Customer_tel, TypeS.Str).ToString 'Tel
            fps_list.Cells(selectrow, 3).Value = BlankCheckValue(rtn_cust(0).Customer_add1, TypeS.Str).ToString & _
                BlankCheckValue(rtn_cust(0).Customer_add2, TypeS.Str).ToString & _
                BlankCheckValue(rtn_cust(0).Customer_add3, TypeS.Str).ToString '住所
            fps_list.Cells(selectrow, 4).Value = BlankCheckValue(rtn_cust(0).cust_memo, TypeS.Str).ToString 'メモ1
            fps_list.Cells(selectrow, 5).Value = BlankCheckValue(rtn_cust(0).cust_memo2, TypeS.Str).ToString 'メモ2

            Dim clscus As New Cls_customer
            If clscus.SearchKeyCustomer(rtn_cust(0).Customer_id, ClsGloval.gs_company, Nothing, Nothing) = True Then
                Try
                    Dim irow As Integer = selectrow
                    fps_list.Rows(irow).BackColor = System.Drawing.ColorTranslator.FromHtml(clscus.Cpriority_colorcd)
                Catch ex As Exception
                End Try
            End If
            clscus.Dispose()

        End If

    End Sub

    '検索入力
    Private Sub txt_con_TextChanged(sender As Object, e As EventArgs) Handles txt_con.TextChanged
        ' Every change that leaves non-empty text reruns ue_query. Clearing the box does not, so
        ' the last results stay on screen.
        If CType(sender, System.Windows.Forms.TextBox).Text <> "" Then
            '全件検索
            ue_query()
        End If
    End Sub
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_detail_delete()
    End Sub
    Private Sub cb_add_Click(sender As Object, e As EventArgs) Handles cb_add.Click
        ue_detail_add(EnumRowStatus.NewRow)
        ' Focus returns to the grid after the add dialog closes.
        fp_list.Select()
    End Sub
    Private Sub cb_edit_Click(sender As Object, e As EventArgs) Handles cb_edit.Click
        ue_detail_add(EnumRowStatus.ModifyRow)
    End Sub

    Private Sub cb_todoke_Click(sender As Object, e As EventArgs) Handles cb_todoke.Click
        OpenTodoke()
    End Sub

    ''' <summary>
    ''' スプレッドのキー割当をオフ
    ''' </summary>
    Private Sub EnterKeyOff()
        ' Enter is mapped to no action while the grid or a child has focus, so pressing Enter does
        ' not move the active cell.
        Dim imap As New FarPoint.Win.Spread.InputMap
        imap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        imap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    'スプレッドのダブルクリック
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        ' Double-clicks on row or column headers are ignored; a cell double-click opens OpenTodoke
        ' for the active row.
        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            Exit Sub
        End If

        OpenTodoke()
        fp_list.Select()
        ' Cancel stops the grid's own double-click handling after the dialog has run.
        e.Cancel = True
    End Sub

    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
    End Sub

    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As EventArgs) Handles fp_list.EditModeOff
        'KeyDown処理解除
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' The handler is added when an editor appears and removed in EditModeOff, so each editing
    ''' control holds it only while editing.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles fp_list.EditModeOn
        'KeyDown処理追加
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' A row-header click selects columns 0 to 5 of that row and shows the priority tip when column
    ''' 7 holds a priority code.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then
            fps_list.ActiveRowIndex = e.Row
            fps_list.AddSelection(e.Row, 0, 1, 6)

            If fps_list.Cells(e.Row, 7).Value <> "" Then
                ShowBalloonTip(e.Row)
            End If
        End If

        ' The header menu opens only on a right click with Ctrl held, and only once tags was
        ' loaded by ColumnConditionSet.
        If e.ColumnHeader Then
            '列選択中
            If tags Is Nothing = True Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown = True Then
                '右クリックされた場合にコンテキストメニューを表示
                If e.Button = MouseButtons.Right Then
                    cms_header.Show(fp_list, New System.Drawing.Point(e.X, e.Y))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Caption, text and back color come from hidden columns 8, 9 and 10. An empty color uses the
    ''' system Info color, and an unparseable one keeps the default.
    ''' </summary>
    Private Sub ShowBalloonTip(ByVal row As Integer)
        If balloontip IsNot Nothing Then
            balloontip.Dispose()
        End If
        Dim tip As GrapeCity.Win.Components.GcBalloonTip = New GrapeCity.Win.Components.GcBalloonTip
        balloontip = tip
        Dim tipInfo As GrapeCity.Win.Components.BalloonTipInformation = New GrapeCity.Win.Components.BalloonTipInformation
        tipInfo.Caption = fps_list.Cells(row, 8).Value
        tipInfo.Text = fps_list.Cells(row, 9).Value

        If fps_list.Cells(row, 10).Value <> "" Then
            Try
                tipInfo.BackColor = System.Drawing.ColorTranslator.FromHtml(fps_list.Cells(row, 10).Value)
            Catch ex As Exception
            End Try
        Else
            tipInfo.BackColor = System.Drawing.SystemColors.Info
        End If
        '優先度用のコメントを見やすくする為にちょっと右へずらす
        Dim animal As Integer = fps_list.Columns(0).Width / 2
        Dim rect As System.Drawing.Rectangle = fp_list.GetCellRectangle(0, 0, row, 0)
        rect = New System.Drawing.Rectangle(rect.X - animal, rect.Y, rect.Width, rect.Height)

        '表示
        tip.Show(fp_list, rect, GrapeCity.Win.Components.TipPosition.Right, tipInfo)
    End Sub
    ''' <summary>
    ''' 画面起動初期設定
    ''' </summary>
    Private Sub InitialSetup()
        ' Only INI values "0" to "3" are mapped; Add and Memo cannot be the starting mode, and any
        ' other value falls back to All.
        Dim searchflg As String = ""

        Call GetIniFile("TYUMONSYO", "searchflg", searchflg)
        If searchflg = "" Or searchflg = Nothing Then searchflg = "0"

        Select Case searchflg
            Case "0"
                SearchKbn = EnumCustSearch.All
                ' Checking a radio button raises its CheckedChanged handler when the state
                ' changes, which runs RbCheckedChanged: it clears txt_con and, for All, queries at
                ' once.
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

        'iniから選択色を取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        '縦列の選択色、選択モードを設定
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        ' Hidden after ColumnConditionSet has run, so a saved layout cannot reveal the data
        ' columns.
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False

        'データの取得
        ue_query()

    End Sub

    ''' <summary>
    ''' Opens Frm_todoke modally for the active row's id and name, then reloads the list and
    ''' reselects that customer.
    ''' </summary>
    Protected Overridable Sub OpenTodoke()
        Dim rownum As Integer
        Dim iraiId As String
        Dim iraiName As String

        rownum = fps_list.ActiveRowIndex
        '選択してある行のidを取得する
        iraiId = fps_list.Cells(rownum, 6).Value
        '選択してある行の依頼主名を取得
        iraiName = fps_list.Cells(rownum, 0).Value

        Dim frm As New Frm_todoke
        frm.IraiId = iraiId
        frm.IraiName = iraiName
        frm.MdiParent = MdiParent

        frm.ShowDialog()


        ' ue_query resets the active row to 0. Without the search below, the selection would jump
        ' to the first row.
        ue_query()
        Try
            'ソートするたびに行番号が変わるため今開いてる依頼主IDの行を選択してあげないと
            For i As Long = 0 To fps_list.RowCount - 1
                ' The row is matched by id, not by position, because the reload can reorder rows.
                ' No match leaves row 0 active.
                If fps_list.Cells(i, 6).Value = iraiId Then
                    fps_list.ActiveRowIndex = i
                    ' Scrolls so the found row is the top visible row.
                    fp_list.SetViewportTopRow(0, i)
                    fps_list.ClearSelection()
                    fps_list.AddSelection(i, 0, 1, 6)
                    fp_list.Select()
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Each handler acts only for the button becoming checked. Unchecking the previous button also
    ''' raises CheckedChanged, so RbCheckedChanged runs once per switch.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.All
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Add
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If CType(sender, System.Windows.Forms.RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Memo
            RbCheckedChanged()
        End If
    End Sub

    Private Sub RbCheckedChanged()
        ' Clearing the text raises TextChanged, but empty text triggers no query. Only All queries
        ' at once; the other modes keep the old results until the user types.
        Me.txt_con.Text = ""

        Select Case SearchKbn
            Case EnumCustSearch.All
                Me.txt_con.Visible = False
                ue_query()
            Case EnumCustSearch.Name
                Me.txt_con.Visible = True
                ' Name, address and memo use Hiragana input, phone numbers disable the IME, and
                ' kana uses half-width katakana.
                Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                Me.txt_con.Select()  'フォーカスをセット
            Case EnumCustSearch.Tel
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Disable
                Me.txt_con.Select()  'フォーカスをセット
            Case EnumCustSearch.Kana
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
                Me.txt_con.Select()
            Case EnumCustSearch.Add
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                Me.txt_con.Select()
            Case EnumCustSearch.Memo
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                Me.txt_con.Select()
            Case Else
                '何もしない。
        End Select
    End Sub

#Region "インターフェースの設定"

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns the same object that SetValue stored.
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' グローバル変数設定
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks></remarks>
    Public Sub SetValue(ByRef val) Implements cls.If_plugin.SetValue
        ' val is untyped and ByRef. A value that cannot be assigned to ClsGloval shows a message
        ' and leaves the previous value in place.
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loads dordatra.exe by path, creates dordatra.Cls_Start with ClsGloval as its constructor
    ''' argument, and passes it the active row's id from column 6.
    ''' </summary>
    Private Sub cb_seikyu_Click(sender As Object, e As EventArgs) Handles cb_seikyu.Click
        Dim asm As System.Reflection.Assembly
        Dim cls As System.Type
        Dim retcls As System.Object
        Dim row As Integer
        Dim denptn As String

        asm = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\dordatra.exe")
        row = fps_list.ActiveRowIndex
        denptn = fps_list.Cells(row, 6).Value
        '表示されているフォーム用のモジュールオブジェクト作成
        cls = asm.GetType("dordatra.Cls_Start")
        retcls = System.Activator.CreateInstance(cls, ClsGloval)

        ' retcls is typed Object, so start is resolved by name at run time through late binding.
        retcls.start(denptn)
    End Sub
End Class
