' Implements a quotation entry screen: a header panel (Panel2) holding customer, dates, terms, tax
' settings and notes, above a FarPoint grid of detail lines that ends in three summary rows. Load
' runs wf_initialsetup to read the company defaults and the payment terms. It then calls ue_new
' for a blank quote, or ue_retrieve for the quote named by il_denno and idt_regdt. Grid edits pass
' through EditModeOn and EditModeOff, which flag changed rows and cascade through wf_calc_amount,
' wf_calc_syokei, wf_calc_tax and wf_calc_gokei. ue_update writes the header and every detail line
' in one OleDb transaction, then reloads with ue_retrieve. Unsaved work is detected by comparing
' header controls with the ht snapshot taken by CheckOrginal, plus the ib_modflg flag for grid
' changes.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.calcCommon
Imports cls
Imports cls.Cls_GlovalValiable
Imports FarPoint.Win.Spread.InputMap
Imports FarPoint.Win.Spread.CellType
Imports activation
Imports CrystalDecisions.Shared
Imports GrapeCity.Win
Imports GrapeCity.Win.Buttons
Imports GrapeCity.Win.Components
''' <summary>
''' The grid fps_list keeps detail lines in rows 0 to RowCount-4 and three summary rows at the
''' bottom: RowCount-3 holds the subtotal, RowCount-2 the tax and RowCount-1 the grand total, all in
''' column 8. Every row index below relies on this layout. Example: with RowCount 5 the detail rows
''' are 0 and 1, the subtotal is row 2, the tax row 3 and the total row 4. Column 9 holds the stored
''' row_no, column 10 the changed-row flag and column 11 the product's manual-entry flag, and all
''' three are hidden.
''' </summary>
Public Class Frm_mitumori : Implements If_plugin

    '---------------------------------------------------------------------------------------------------
    ' 変数定義
    '---------------------------------------------------------------------------------------------------
    Public il_denno As Long '見積番号-1
    ''' <summary>
    ''' Registration timestamp of the record. Together with the company code and il_denno it forms
    ''' the key of every header and detail statement, and it is always formatted to whole seconds as
    ''' yyyy/MM/dd HH:mm:ss.
    ''' </summary>
    Public idt_regdt As DateTime '登録時刻-1
    ''' <summary>
    ''' Set when grid content changes: cell edits, name-search picks, row moves and copy loads. The
    ''' ht snapshot covers only the header controls, so ue_update, ue_print and FormClosing check
    ''' this flag to catch unsaved grid work.
    ''' </summary>
    Private ib_modflg As Boolean
    ''' <summary>
    ''' Snapshot of header control values keyed by control name, filled by CheckOrginal and compared
    ''' by CheckEdit.
    ''' </summary>
    Private ht As New Hashtable
    ''' <summary>
    ''' Last column of the Enter-key cycle in fp_list_KeyDown. Reaching it moves the cursor to
    ''' column 0 of the next row; 8 is the amount column.
    ''' </summary>
    Private column_maxNo As Integer = 8
    Private gs_selectforecolor As Color
    Private gs_selectbackcolor As Color
    ''' <summary>
    ''' Cell value captured when a grid cell enters edit mode. EditModeOff compares against it to
    ''' decide whether anything changed, and restores it when an unknown product code is typed.
    ''' </summary>
    Private originalval As String = ""
    ''' <summary>
    ''' Payment-term codes kept in the same order as the items of cbo_siharaijouken, so the combo's
    ''' SelectedIndex maps to the code that is saved. Index 0 is the blank entry added by
    ''' GetSiharai.
    ''' </summary>
    Private ListSiharai As New List(Of String)
    ''' <summary>
    ''' Company defaults read by GetCompany: the tax class code, the rounding code, and the delivery
    ''' and handover texts. ue_new copies them into every fresh quote.
    ''' </summary>
    Private ls_taxkbn As String
    Private ls_hasusyori As String
    Private ls_nouki As String
    Private ls_ukewatasi As String
    ''' <summary>
    ''' Number of days added to the submission date to get the valid-until date, read from the
    ''' company record.
    ''' </summary>
    Private ldb_yukoukigen As Double
    ''' <summary>
    ''' True when the current customer has a priority note. The balloon tip on the customer name is
    ''' then shown after a load and when the name is clicked.
    ''' </summary>
    Private TipFlg As Boolean = False

    '---------------------------------------------------------------------------------------------------
    ' フォームクロージングイベント
    '---------------------------------------------------------------------------------------------------
    Private Sub Frm_mitumori_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CheckEdit returns False when a header value differs from the snapshot. The form stays
        ' open when the save is attempted and fails.
        If CheckEdit(Panel2) = False Or ib_modflg = True Then
            ' Answering No lets the form close and discards the changes. Answering Yes keeps the
            ' form open unless ue_update returns True.
            Dim msres As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If msres = System.Windows.Forms.DialogResult.Yes Then
                If ue_update() = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' メニューフォームのキープレビュー制御（ファンクションキー押下処理）
    '-------------------------------------------------------------------------------
    Private Sub Frm_mitumori_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Function keys mirror the toolbar buttons. Focus moves to the matching button first, so
        ' the control being edited loses focus before the action runs. EnterKeyOff clears the
        ' grid's own bindings for the same keys.
        Select Case e.KeyCode
            Case Keys.F1
                cb_new.Focus()
                ue_new()
            Case Keys.F2
                cb_update.Focus()
                ue_update()
            Case Keys.F3
                cb_detail_delete.Focus()
                ue_detail_delete()
            Case Keys.F4
                cb_delete.Focus()
                ue_delete()
            Case Keys.F5
                cb_query.Focus()
                ue_query()
            Case Keys.F6
                cb_close.Focus()
                Me.Close()
            Case Keys.F11
                cb_detail_insert.Focus()
                ue_detail_insert()
            Case Keys.F12
                cb_detail_add.Focus()
                ue_detail_add()
        End Select
    End Sub

    '-------------------------------------------------------------------------------
    ' 起動時イベント
    '-------------------------------------------------------------------------------
    Private Sub Frm_mitumori_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' ズーム
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        ' wf_initialsetup must run first, because it loads the payment-term list and the company
        ' defaults that ue_new and ue_retrieve copy into the controls.
        Call wf_initialsetup()
        ' A nonzero il_denno set by the caller opens that quote together with idt_regdt. The False
        ' argument loads it for editing rather than as a copy.
        If il_denno = 0 Then
            Call ue_new() '新規モード
        Else
            Call ue_retrieve(il_denno, idt_regdt, False)
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' 削除イベント
    '-------------------------------------------------------------------------------
    Public Sub ue_delete()
        Dim lreturn As Boolean

        Dim msres As MsgBoxResult = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If msres = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' An unsaved quote has no database rows, so it is simply cleared. For a saved quote the
        ' header row matching company, number and timestamp is deleted. If that fails the method
        ' returns and the quote stays on screen.
        If il_denno <> 0 Then
            Dim strSql As String = "DELETE FROM t_mitumori_h WHERE company_cd = '" & _
                Replace(ClsGloval.gs_company, "'", "''") & "' AND "
            strSql = strSql & "mitumori_no = " & il_denno.ToString & " AND "
            strSql = strSql & "reg_dt = '" & idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "'"

            lreturn = MySqlDelete(strSql, True)
            If lreturn = False Then
                Exit Sub
            End If
        End If

        ' ue_new resets il_denno and idt_regdt, so a later save creates a new quote instead of
        ' updating the deleted key.
        ue_new()

        sWaitTime(1000, "削除しました")

    End Sub

    '-------------------------------------------------------------------------------
    ' 行追加イベント
    '-------------------------------------------------------------------------------
    Public Sub ue_detail_add()
        Dim ll_rownum As Integer
        ' New rows go just above the subtotal row. Example: RowCount 5 gives index 2, the current
        ' subtotal row, which moves down to row 3 after the insert. The clamp to 0 matters only if
        ' the summary rows were missing.
        ll_rownum = fps_list.RowCount
        ll_rownum = ll_rownum - 3
        If ll_rownum < 0 Then ll_rownum = 0
        Call fps_list.AddRows(ll_rownum, 1)
        ' Quantity, price and amount start at 0 so the total calculations read numbers. Flag 10 =
        ' 0 marks the row as untouched, which lets ue_preupdate discard it if it stays empty.
        ' Column 11 starts as "0".
        fps_list.Cells(ll_rownum, 5).Value = 0
        fps_list.Cells(ll_rownum, 7).Value = 0
        fps_list.Cells(ll_rownum, 8).Value = 0
        fps_list.Cells(ll_rownum, 10).Value = 0
        fps_list.Cells(ll_rownum, 11).Value = "0"

        ' Scrolls the new row to the top of the view and makes its first cell active, so typing
        ' starts there.
        fp_list.SetViewportTopRow(0, ll_rownum)
        fps_list.ActiveRowIndex = ll_rownum
        fps_list.SetActiveCell(ll_rownum, 0)
        If fp_list.Focused = False Then
            fp_list.Select()
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' 行削除イベント
    '-------------------------------------------------------------------------------
    Public Sub ue_detail_delete()
        Dim ll_row As Integer
        Dim ls_rowno As String = Nothing

        ' With three rows or fewer the grid holds only the summary rows and no detail lines.
        If fps_list.RowCount <= 3 Then
            Exit Sub
        End If

        ll_row = fps_list.ActiveRowIndex
        ' Only detail rows 0 to RowCount-4 may be deleted. When a summary row is active, or no row
        ' is active (-1), the method just beeps.
        If ll_row >= 0 And ll_row < (fps_list.RowCount - 3) Then
        Else
            Call Beep()
            Exit Sub
        End If

        fp_list.SetViewportTopRow(0, ll_row)

        ' Highlights columns 0 to 8 of the row so the user sees which line the question is about.
        fps_list.AddSelection(ll_row, 0, 1, 9)

        Dim reskakunin As DialogResult
        ' A row with no stored row_no has never been saved, so it is removed without asking.
        If BlankCheckValue(fps_list.Cells(ll_row, 9).Value, TypeS.Str).ToString = "" Then
        Else
            reskakunin = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If reskakunin = Windows.Forms.DialogResult.No Then
                fps_list.ClearSelection()
                Exit Sub
            End If
        End If

        If IsNothing(fps_list.Cells(ll_row, 9).Value) = False Then
            ls_rowno = fps_list.Cells(ll_row, 9).Value.ToString
        End If
        ' For a saved row the detail record is deleted right away by a parameterized DELETE, not
        ' at the next save. If that fails the grid row is kept, so screen and database still
        ' agree.
        If ls_rowno <> Nothing Then
            Dim strsql As String
            Dim ParamName(3) As String
            Dim ParamVal(3) As String
            strsql = "DELETE FROM t_mitumori_d WHERE company_cd = ? AND mitumori_no = ? AND "
            strsql = strsql & "reg_dt = ? AND row_no = ?"
            ParamName(0) = "@company_cd"
            ParamVal(0) = ClsGloval.gs_company
            ParamName(1) = "@mitumori_no"
            ParamVal(1) = il_denno.ToString
            ParamName(2) = "@reg_dt"
            ParamVal(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
            ParamName(3) = "@row_no"
            ParamVal(3) = ls_rowno
            Dim lreturn As Boolean = ParmExecute(strsql, ParamName, ParamVal, True)
            If lreturn = False Then
                Exit Sub
            End If
        End If

        fps_list.RemoveRows(ll_row, 1)

        ' Keeps at least one editable detail row, as ue_new does.
        If fps_list.RowCount <= 3 Then
            Call ue_detail_add()
        End If

        ' The tax is derived from the subtotal, so the subtotal must be rebuilt before wf_calc_tax
        ' runs. The total then picks up both values.
        wf_calc_syokei()
        Call wf_calc_tax()
        wf_calc_gokei()

    End Sub

    '-------------------------------------------------------------------------------
    ' 行挿入イベント
    '-------------------------------------------------------------------------------
    Public Sub ue_detail_insert()
        Dim ll_rownum As Integer
        ll_rownum = fps_list.ActiveRowIndex
        ' With no active row or the first row active, the new row goes to the top. Otherwise it is
        ' inserted above the active row, or above the subtotal row when a total row is active.
        If ll_rownum > 0 Then
        Else
            ll_rownum = 0
        End If
        ' Example: with RowCount 6 (three detail rows) and the total row 5 active, 5 > 3, so the
        ' row is inserted at 3, just above the subtotal.
        If ll_rownum > fps_list.RowCount - 3 Then
            ll_rownum = fps_list.RowCount - 3
        End If
        Call fps_list.AddRows(ll_rownum, 1)
        fps_list.Cells(ll_rownum, 5).Value = 0
        fps_list.Cells(ll_rownum, 7).Value = 0
        fps_list.Cells(ll_rownum, 8).Value = 0
        fps_list.Cells(ll_rownum, 10).Value = 0
        fps_list.Cells(ll_rownum, 11).Value = "0"

        fp_list.SetViewportTopRow(0, ll_rownum)
        fps_list.ActiveRowIndex = ll_rownum
        fps_list.SetActiveCell(ll_rownum, 0)

        fp_list.Select()

    End Sub

    '-------------------------------------------------------------------------------
    ' 新規モードイベント
    '-------------------------------------------------------------------------------
    Private Sub ue_new()

        '初期値設定
        '管理項目設定
        il_denno = 0 'ws_retrieve用としてセットする
        idt_regdt = Nothing
        lbl_mitumori_no.ResetText()
        lbl_cust_name.ResetText()
        lbl_cust_cd.ResetText()
        dtp_sakusei_dt.Value = DateTime.Today
        dtp_teisyutu_dt.Value = DateTime.Today
        txt_kenmei.ResetText()
        ' Repeats what dtp_teisyutu_dt_ValueChanged computes. This keeps the valid-until date
        ' correct even when the submission date was already today and no change event fired.
        dtp_yukoukigen.Value = DateTime.Today.AddDays(ldb_yukoukigen)
        txt_nouki.Text = ls_nouki
        txt_ukewatasi.Text = ls_ukewatasi
        ' Index 0 is the blank payment term that GetSiharai adds first.
        cbo_siharaijouken.SelectedIndex = 0
        cmb_status.SelectedIndex = 0
        txt_biko1.ResetText()
        txt_biko2.ResetText()
        txt_biko3.ResetText()
        lbl_taxkbn_name.Text = GetTaxKbnName(ls_taxkbn)
        lbl_tax_kbn.Text = ls_taxkbn
        lbl_tax_rate.Text = (ClsGloval.gde_tax * 100).ToString("##0") 'gde_tax = 0.05→5
        lbl_hasu_name.Text = GetHasusyoriName(ls_hasusyori)
        lbl_t_hasusyori.Text = ls_hasusyori

        'データグリッド初期化
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Removes every detail row, leaving only the three summary rows, then adds one blank
        ' detail row at the top.
        If fps_list.RowCount - 3 > 0 Then
            Call fps_list.RemoveRows(0, fps_list.RowCount - 3)
        End If

        Call fps_list.AddRows(0, 1)
        fps_list.Cells(0, 5).Value = 0
        fps_list.Cells(0, 7).Value = 0
        fps_list.Cells(0, 8).Value = 0
        fps_list.Cells(0, 10).Value = 0
        fps_list.Cells(0, 11).Value = "0"
        ' Zeroes the subtotal, tax and total. The indices are computed after AddRows, so with
        ' RowCount 4 they are rows 1, 2 and 3.
        fps_list.Cells(fps_list.RowCount - 3, 8).Value = 0
        fps_list.Cells(fps_list.RowCount - 2, 8).Value = 0
        fps_list.Cells(fps_list.RowCount - 1, 8).Value = 0

        ib_modflg = False 'INSERT/UPDATE判断FLG OFF
        ' The snapshot is taken after every control holds its fresh value, so an untouched new
        ' quote is not reported as changed.
        Call CheckOrginal(Panel2) '初期値確保
        dtp_sakusei_dt.Select()
    End Sub

    '-------------------------------------------------------------------------------
    ' 更新前入力チェック
    '-------------------------------------------------------------------------------
    Private Function ue_preupdate() As Boolean
        '---------------------------------------------
        'お客様入力チェック
        '---------------------------------------------
        If lbl_cust_cd.Text = "" Then
            ' An empty customer code stops the save and puts focus on the customer lookup button.
            MessageBox.Show("お客様が入力されていません。", "確認")
            cb_cust.Select()
            Return False
        End If

        '---------------------------------------------
        '有効期限が今日より古い場合メッセージ表示
        '---------------------------------------------
        If dtp_yukoukigen.Value.Date < DateTime.Today.Date Then
            ' Past dates are allowed after confirmation. The default button is Yes, and No aborts
            ' the save before anything is written. The creation and submission dates below follow
            ' the same pattern.
            Dim msres As MsgBoxResult = MessageBox.Show("有効期限が今日より前の日付になっていますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If msres = MsgBoxResult.No Then
                Return False
            End If
        End If

        '---------------------------------------------
        '作成日が今日より古い場合メッセージ表示
        '---------------------------------------------
        If dtp_sakusei_dt.Value.Date < DateTime.Today.Date Then
            Dim msres As MsgBoxResult = MessageBox.Show("作成日が今日より前の日付になっていますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If msres = MsgBoxResult.No Then
                Return False
            End If
        End If

        '---------------------------------------------
        '提出日が今日より古い場合メッセージ表示
        '---------------------------------------------
        If dtp_teisyutu_dt.Value.Date < DateTime.Today.Date Then
            Dim msres As MsgBoxResult = MessageBox.Show("提出日が今日より前の日付になっていますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If msres = MsgBoxResult.No Then
                Return False
            End If
        End If

        '---------------------------------------------
        '明細入力なしの行を削除※一覧行が1行もない場合には1行追加
        '---------------------------------------------
        Dim li_i As Integer = 0
        ' Drops detail rows that were never saved (no row_no) and never changed (flag 0), such as
        ' blank rows from ue_detail_add. RowCount is re-read on each pass because rows are removed
        ' inside the loop.
        While li_i < fps_list.RowCount - 3
            '登録されてない空白行だったら
            Dim Val As String
            If IsNothing(fps_list.Cells(li_i, 9).Value) = False Then
                Val = fps_list.Cells(li_i, 9).Value.ToString
            Else
                Val = Nothing
            End If
            ' In VB, comparing a String with Nothing is also true for an empty string, so a blank
            ' row_no cell counts as unsaved.
            If Val = Nothing And fps_list.Cells(li_i, 10).Value = 0 Then
                '行削除
                fps_list.RemoveRows(li_i, 1)
                ' Stepping back keeps the index on the row that moved up into the removed row's
                ' place. Example: if rows 0 and 1 are both empty, row 0 is removed, li_i goes to
                ' -1 and then 0, and the former row 1 is checked next.
                li_i = li_i - 1
            End If
            li_i = li_i + 1
        End While

        ' If every line was dropped, a blank line is added for the user and the save is refused.
        If fps_list.RowCount - 3 <= 0 Then
            MessageBox.Show("明細行を1行以上入力してください。", "確認")
            Call ue_detail_add()
            Return False
        End If

        Return True

    End Function

    '-------------------------------------------------------------------------------
    ' 修正イベント
    '-------------------------------------------------------------------------------
    Private Sub ue_query()
        ' The search dialog returns the chosen quote's number and timestamp, and whether the quote
        ' is to be copied.
        Dim searchfrm As New Frm_search_mitumori
        searchfrm.ShowDialog()

        If searchfrm.DialogResult <> Windows.Forms.DialogResult.OK Then
            searchfrm.Dispose()
            Exit Sub
        End If

        ' ue_new runs first so that a copy starts from new-quote values: number 0, today's dates
        ' and no row_no. A copy does not set these itself.
        Call ue_new()
        Call ue_retrieve(searchfrm.il_denno, searchfrm.idt_regdt, searchfrm.ibl_copy)
        searchfrm.Dispose()
    End Sub

    '-------------------------------------------------------------------------------
    ' データ取得
    '-------------------------------------------------------------------------------
    Private Sub ue_retrieve(ByVal denno As Long, ByVal regdt As DateTime, ByVal copyflg As Boolean)
        Dim ds As New DataSet
        Dim lreturn As Boolean
        Dim strSql As String = ""

        ' One query returns the header columns repeated on every detail row. The header values are
        ' read from the first row only.
        strSql = "SELECT t_mitumori_h.Customer_id, t_mitumori_h.kenmei, t_mitumori_h.sakusei_dt, t_mitumori_h.teisyutu_dt, " & vbCrLf
        strSql = strSql & "t_mitumori_h.yukoukigen, t_mitumori_h.ukewatasi, t_mitumori_h.nouki, t_mitumori_h.siharaijouken, " & vbCrLf
        strSql = strSql & "t_mitumori_h.tax_kbn, t_mitumori_h.tax_rate, t_mitumori_h.t_hasusyori, t_mitumori_h.tax, " & vbCrLf
        strSql = strSql & "t_mitumori_h.biko1, t_mitumori_h.biko2, t_mitumori_h.biko3, t_mitumori_d.row_no, t_mitumori_d.sort_no, " & vbCrLf
        strSql = strSql & "t_mitumori_d.koumoku, t_mitumori_d.syohin_cd, t_mitumori_d.syohin_name, t_mitumori_d.suryo, t_mitumori_d.tanka, " & vbCrLf
        strSql = strSql & "t_mitumori_d.amount, t_mitumori_d.tani, Customer.Customer_name, t_mitumori_d.syo_flg, t_mitumori_h.create_jotai " & vbCrLf
        ' The LEFT OUTER JOIN keeps the header even when it has no detail rows. The detail columns
        ' then come back as NULL, and one grid line is still built from those null values.
        strSql = strSql & "FROM t_mitumori_h LEFT OUTER JOIN t_mitumori_d ON " & vbCrLf
        strSql = strSql & "t_mitumori_h.company_cd = t_mitumori_d.company_cd AND " & vbCrLf
        strSql = strSql & "t_mitumori_h.mitumori_no = t_mitumori_d.mitumori_no AND " & vbCrLf
        strSql = strSql & "t_mitumori_h.reg_dt = t_mitumori_d.reg_dt " & vbCrLf
        strSql = strSql & "LEFT OUTER JOIN Customer ON t_mitumori_h.company_cd = Customer.company_cd AND " & vbCrLf
        strSql = strSql & "t_mitumori_h.Customer_id = Customer.Customer_id " & vbCrLf
        strSql = strSql & "WHERE t_mitumori_h.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        strSql = strSql & "t_mitumori_h.mitumori_no = " & denno.ToString & " and" & vbCrLf
        strSql = strSql & "t_mitumori_h.reg_dt = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' " & vbCrLf
        ' Lines are ordered by sort_no, which ue_update rewrites from the grid order on every
        ' save, so moved rows come back in their new order.
        strSql = strSql & "ORDER BY sort_no"

        ' If the query fails, the method returns without changing the screen.
        lreturn = MySqlSelect(strSql, ds, True)
        If lreturn = False Then
            Exit Sub
        End If

        '明細行サブルーチン呼出
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Clears the old detail rows but leaves the summary rows. Retrieved lines are then
        ' inserted above them at index i.
        If fps_list.RowCount - 3 > 0 Then
            Call fps_list.RemoveRows(0, fps_list.RowCount - 3)
        End If

        Dim i As Integer = 0

        fp_list.ResumeLayout(False)

        If ds.Tables(0).Rows.Count > 0 Then
            ' In copy mode the number, timestamp and number label are not taken. After ue_query's
            ' ue_new, il_denno therefore stays 0 and the save inserts a new quote.
            If copyflg = False Then
                il_denno = denno
                idt_regdt = regdt
                lbl_mitumori_no.Text = il_denno.ToString("000000")
            End If
            For Each dr As DataRow In ds.Tables(0).Rows
                If i = 0 Then
                    lbl_cust_cd.Text = dr.Item("Customer_id").ToString
                    lbl_cust_name.Text = BlankCheckValue(dr.Item("Customer_name"), TypeS.Str)

                    If copyflg = False Then
                        dtp_sakusei_dt.Value = Convert.ToDateTime(dr.Item("sakusei_dt")).Date
                        ' Dates are skipped when copying, so a copy keeps today's dates. The
                        ' valid-until date is assigned last because changing the submission date
                        ' fires dtp_teisyutu_dt_ValueChanged, which would otherwise overwrite the
                        ' stored valid-until date.
                        dtp_teisyutu_dt.Value = Convert.ToDateTime(dr.Item("teisyutu_dt")).Date
                        dtp_yukoukigen.Value = Convert.ToDateTime(dr.Item("yukoukigen")).Date
                    End If

                    txt_kenmei.Text = BlankCheckValue(dr.Item("kenmei"), TypeS.Str)
                    txt_nouki.Text = BlankCheckValue(dr.Item("nouki"), TypeS.Str)
                    txt_ukewatasi.Text = BlankCheckValue(dr.Item("ukewatasi"), TypeS.Str)
                    ' A stored payment code that is not in the current list falls back to index 0,
                    ' the blank entry.
                    If ListSiharai.IndexOf(dr.Item("siharaijouken").ToString) < 0 Then
                        cbo_siharaijouken.SelectedIndex = 0
                    Else
                        cbo_siharaijouken.SelectedIndex = ListSiharai.IndexOf(dr.Item("siharaijouken").ToString)
                    End If
                    If BlankCheckValue(dr.Item("create_jotai"), TypeS.Str).ToString = "" Then
                        cmb_status.SelectedIndex = 0
                    Else
                        ' create_jotai is used directly as the status combo index. A blank value
                        ' selects index 0.
                        cmb_status.SelectedIndex = CInt(BlankCheckValue(dr.Item("create_jotai"), TypeS.Str).ToString)
                    End If

                    txt_biko1.Text = BlankCheckValue(dr.Item("biko1"), TypeS.Str)
                    txt_biko2.Text = BlankCheckValue(dr.Item("biko2"), TypeS.Str)
                    txt_biko3.Text = BlankCheckValue(dr.Item("biko3"), TypeS.Str)

                    ' Tax class, rate and rounding come from the stored header, not from the
                    ' customer or company, so a reopened quote keeps the settings it was saved
                    ' with. The rate is stored as a fraction and shown multiplied by 100; for
                    ' example 0.1 becomes "10".
                    lbl_tax_kbn.Text = dr.Item("tax_kbn").ToString
                    lbl_taxkbn_name.Text = GetTaxKbnName(dr.Item("tax_kbn").ToString)
                    lbl_tax_rate.Text = (Convert.ToDecimal(dr.Item("tax_rate")) * 100).ToString("##0")
                    lbl_t_hasusyori.Text = dr.Item("t_hasusyori").ToString
                    lbl_hasu_name.Text = GetHasusyoriName(dr.Item("t_hasusyori").ToString)

                    ' The stored tax is placed in the tax row first. wf_calc_amount_total at the
                    ' end calls wf_calc_tax, which replaces it with a value computed from the
                    ' subtotal.
                    fps_list.Cells(fps_list.RowCount - 2, 8).Value = Convert.ToDecimal(dr.Item("tax"))
                End If

                ' データセット
                fps_list.AddRows(i, 1)
                fps_list.Cells(i, 0).Value = BlankCheckValue(dr.Item("koumoku"), TypeS.Str)
                fps_list.Cells(i, 1).Value = BlankCheckValue(dr.Item("syohin_cd"), TypeS.Str)
                fps_list.Cells(i, 3).Value = BlankCheckValue(dr.Item("syohin_name"), TypeS.Str)
                fps_list.Cells(i, 5).Value = BlankCheckValue(dr.Item("suryo"), TypeS.Num)
                fps_list.Cells(i, 6).Value = BlankCheckValue(dr.Item("tani"), TypeS.Str)
                fps_list.Cells(i, 7).Value = BlankCheckValue(dr.Item("tanka"), TypeS.Num)
                fps_list.Cells(i, 8).Value = BlankCheckValue(dr.Item("amount"), TypeS.Num)
                ' Original rows keep their row_no in column 9 and flag 0, so a later save only
                ' rewrites their sort_no. Copied rows get no row_no, so the save inserts each of
                ' them as a new detail record under the new quote.
                If copyflg = False Then
                    fps_list.Cells(i, 9).Value = dr.Item("row_no")
                    fps_list.Cells(i, 10).Value = 0
                Else
                    fps_list.Cells(i, 10).Value = 1
                End If
                fps_list.Cells(i, 11).Value = BlankCheckValue(dr.Item("syo_flg"), TypeS.Str)

                i = i + 1
            Next
        End If

        fp_list.ResumeLayout(True)

        '--小計計算
        Call wf_calc_syokei()
        ' Line amounts are taken as stored, not recalculated from quantity and price. Only the
        ' subtotal, tax and total are rebuilt.
        Call wf_calc_gokei()

        'コードが入っているすべての行の金額を計算
        Call wf_calc_amount_total()

        ' Shows the customer's priority note when the flag set by ShowBalloonTip is on.
        If TipFlg = True Then
            GcBalloonTip1.Show(lbl_cust_name, CType(4, TipPosition))
        End If

        ' A copy stays flagged as modified so that its rows are stored on the next save.
        ib_modflg = copyflg 'INSERT/UPDATE判断FLG（コピー時のみON）
        Call CheckOrginal(Panel2) '初期値確保
        dtp_sakusei_dt.Select()
    End Sub

    '-------------------------------------------------------------------------------
    ' 更新確認イベント
    '-------------------------------------------------------------------------------
    Private Function ue_update() As Boolean
        ' Nothing needs saving when the grid is unchanged and every header control matches the
        ' snapshot. True is returned so FormClosing lets the form close.
        If ib_modflg = False AndAlso CheckEdit(Panel2) = True Then
            MessageBox.Show("更新の対象データはありません。")
            Return True 'データに更新がない場合
        End If

        ' ue_preupdate may ask questions, and it also removes empty unsaved lines from the grid
        ' before anything is written.
        If ue_preupdate() = False Then
            Return False
        End If


        Dim con As New OleDb.OleDbConnection

        'ＤＢコネクション
        If MSSSqlConnect(con, True) = False Then
            Return False
        End If

        ' If opening fails, the connection is closed and the method aborts before any transaction
        ' exists.
        Try
            '接続チェック
            con.Open()
        Catch ex As Exception
            'コネクションが開いていたら閉じる
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            Call MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Me.Cursor = Cursors.WaitCursor

        'トランザクション開始
        Dim tra As OleDb.OleDbTransaction = con.BeginTransaction()

        Try
            Dim strsql As String = ""
            Dim ParamName(20) As String
            Dim ParamVal(20) As String
            ' One timestamp serves as reg_dt of a new quote and as toroku_dt and koshin_dt of
            ' every row written in this save.
            Dim nowtime As DateTime = DateTime.Now

            '登録
            Dim tax_rate As Decimal = Convert.ToDecimal(BlankCheckValue(lbl_tax_rate.Text, TypeS.Num)) / 100 'lbl_tax_rate = 5 ⇒ tax_rate = 0.05

            If il_denno = 0 Then

                ' For a new quote, f_get_denno is given il_denno together with this connection and
                ' transaction, and the INSERT below uses whatever il_denno holds afterwards. If it
                ' fails, nothing has been written and the transaction is rolled back.
                If f_get_denno("mi", "mi", "見積番号", il_denno, ClsGloval.gs_company, "2", con, tra) = False Then
                    tra.Rollback()
                    Me.Cursor = Cursors.Default
                    Return False
                End If

                ' The new key's timestamp is fixed here and used for every detail row of this
                ' save.
                idt_regdt = nowtime

                strsql = "INSERT INTO t_mitumori_h ( company_cd, mitumori_no, reg_dt, Customer_id, kenmei, sakusei_dt, " & vbCrLf
                strsql = strsql & "teisyutu_dt, yukoukigen, ukewatasi, nouki, siharaijouken, tax_kbn, tax_rate, t_hasusyori, " & vbCrLf
                strsql = strsql & "tax, biko1, biko2, biko3, toroku_dt, koshin_dt, create_jotai ) " & vbCrLf
                strsql = strsql & "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                ParamName(0) = "company_cd"
                ParamVal(0) = ClsGloval.gs_company
                ParamName(1) = "mitumori_no"
                ParamVal(1) = il_denno.ToString
                ParamName(2) = "reg_dt"
                ParamVal(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                ParamName(3) = "Customer_id"
                ParamVal(3) = lbl_cust_cd.Text
                ParamName(4) = "kenmei"
                ParamVal(4) = txt_kenmei.Text
                ParamName(5) = "sakusei_dt"
                ParamVal(5) = dtp_sakusei_dt.Value.ToString("yyyy/MM/dd")
                ParamName(6) = "teisyutu_dt"
                ParamVal(6) = dtp_teisyutu_dt.Value.ToString("yyyy/MM/dd")
                ParamName(7) = "yukoukigen"
                ParamVal(7) = dtp_yukoukigen.Value.ToString("yyyy/MM/dd")
                ParamName(8) = "ukewatasi"
                ParamVal(8) = txt_ukewatasi.Text
                ParamName(9) = "nouki"
                ParamVal(9) = txt_nouki.Text
                ParamName(10) = "siharaijouken"
                ' The combo index maps through ListSiharai to the payment code. Index 0 stores the
                ' blank entry.
                ParamVal(10) = ListSiharai(cbo_siharaijouken.SelectedIndex)
                ParamName(11) = "tax_kbn"
                ParamVal(11) = lbl_tax_kbn.Text
                ParamName(12) = "tax_rate"
                ParamVal(12) = tax_rate.ToString
                ParamName(13) = "t_hasusyori"
                ParamVal(13) = lbl_t_hasusyori.Text
                ParamName(14) = "tax"
                ' The tax stored is the value in the tax row, as last computed by wf_calc_tax.
                ParamVal(14) = fps_list.Cells(fps_list.RowCount - 2, 8).Value.ToString
                ParamName(15) = "biko1"
                ParamVal(15) = txt_biko1.Text
                ParamName(16) = "biko2"
                ParamVal(16) = txt_biko2.Text
                ParamName(17) = "biko3"
                ParamVal(17) = txt_biko3.Text
                ParamName(18) = "toroku_dt"
                ParamVal(18) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")
                ParamName(19) = "koshin_dt"
                ParamVal(19) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")
                ParamName(20) = "create_jotai"
                ParamVal(20) = cmb_status.SelectedIndex.ToString

            Else
                'ヘッダーUPDATE
                ReDim ParamName(18)
                ReDim ParamVal(18)
                ReDim ParamName(19)
                ReDim ParamVal(19)
                strsql = "UPDATE t_mitumori_h SET Customer_id = ?, kenmei = ?, sakusei_dt = ?, teisyutu_dt = ?, " & vbCrLf
                strsql = strsql & "yukoukigen = ?, ukewatasi = ?, nouki = ?, siharaijouken = ?, tax_kbn = ?, " & vbCrLf
                strsql = strsql & "tax_rate = ?, t_hasusyori = ?, tax = ?, biko1 = ?, biko2 = ?, biko3 = ?, " & vbCrLf
                strsql = strsql & "koshin_dt = ?, create_jotai = ? " & vbCrLf
                ' The WHERE values come last in the parameter arrays because the arrays follow the
                ' order of the ? markers.
                strsql = strsql & "WHERE company_cd = ? AND mitumori_no = ? AND reg_dt = ? "
                ParamName(0) = "Customer_id"
                ParamVal(0) = lbl_cust_cd.Text
                ParamName(1) = "kenmei"
                ParamVal(1) = txt_kenmei.Text
                ParamName(2) = "sakusei_dt"
                ParamVal(2) = dtp_sakusei_dt.Value.ToString("yyyy/MM/dd")
                ParamName(3) = "teisyutu_dt"
                ParamVal(3) = dtp_teisyutu_dt.Value.ToString("yyyy/MM/dd")
                ParamName(4) = "yukoukigen"
                ParamVal(4) = dtp_yukoukigen.Value.ToString("yyyy/MM/dd")
                ParamName(5) = "ukewatasi"
                ParamVal(5) = txt_ukewatasi.Text
                ParamName(6) = "nouki"
                ParamVal(6) = txt_nouki.Text
                ParamName(7) = "siharaijouken"
                ParamVal(7) = ListSiharai(cbo_siharaijouken.SelectedIndex)
                ParamName(8) = "tax_kbn"
                ParamVal(8) = lbl_tax_kbn.Text
                ParamName(9) = "tax_rate"
                ParamVal(9) = tax_rate.ToString
                ParamName(10) = "t_hasusyori"
                ParamVal(10) = lbl_t_hasusyori.Text
                ParamName(11) = "tax"
                ParamVal(11) = fps_list.Cells(fps_list.RowCount - 2, 8).Value.ToString
                ParamName(12) = "biko1"
                ParamVal(12) = txt_biko1.Text
                ParamName(13) = "biko2"
                ParamVal(13) = txt_biko2.Text
                ParamName(14) = "biko3"
                ParamVal(14) = txt_biko3.Text
                ParamName(15) = "koshin_dt"
                ParamVal(15) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")
                ParamName(16) = "create_jotai"
                ParamVal(16) = cmb_status.SelectedIndex.ToString
                ParamName(17) = "company_cd"
                ParamVal(17) = ClsGloval.gs_company
                ParamName(18) = "mitumori_no"
                ParamVal(18) = il_denno.ToString
                ParamName(19) = "reg_dt"
                ParamVal(19) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
            End If
            If strsql <> "" Then
                If ParmExecuteTranSaction(strsql, ParamName, ParamVal, con, tra, True) = False Then
                    tra.Rollback()
                    If con.State = ConnectionState.Open Then
                        con.Close()
                    End If
                    Me.Cursor = Cursors.Default
                    ' If the quote was never stored (its number label is still empty), the number
                    ' and timestamp are reset. The next attempt then takes the INSERT path again
                    ' instead of updating a key that was rolled back. The later failure paths do
                    ' the same.
                    If lbl_mitumori_no.Text = "" Then
                        il_denno = 0
                        idt_regdt = Nothing
                    End If
                    Return False
                End If
            End If

            '明細行の新規行番号の最大値を取得する
            Dim maxlen As Integer
            ' MAX(row_no) is read for the key in il_denno and idt_regdt. A new quote has no detail
            ' rows yet, so the result is 0.
            If GetMaxRow(maxlen) = False Then
                tra.Rollback()
                Me.Cursor = Cursors.Default
                If lbl_mitumori_no.Text = "" Then
                    il_denno = 0
                    idt_regdt = Nothing
                End If
                MessageBox.Show("行番号の最大値の取得に失敗しました。")
                Return False
            End If

            ' Example: stored rows 1, 2 and 3 give a maximum of 3, so the first new line receives
            ' row_no 4, the next 5, and so on.
            maxlen = maxlen + 1

            '明細行保存サブルーチン呼出
            Dim sort_no As Long = 1
            ' Walks detail rows 0 to RowCount-4 in screen order. sort_no counts 1, 2, 3… along
            ' that order for every row, so reordering with the arrow buttons is stored. Example
            ' with a stored maximum of 3: A (row_no 2, flag 0) gets a sort-only update to 1; new
            ' line B is inserted as row_no 4 with sort 2; C (row_no 1, flag 1) is fully updated
            ' with sort 3.
            For i = 0 To fps_list.RowCount - 4
                ' No row_no means the line is not in the database yet, so it is inserted with the
                ' next row number.
                If BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str).ToString = "" Then
                    ReDim ParamName(14)
                    ReDim ParamVal(14)
                    strsql = "INSERT INTO t_mitumori_d ( company_cd, mitumori_no, reg_dt, row_no, sort_no, koumoku, " & vbCrLf
                    strsql = strsql & "syohin_cd, syohin_name, suryo, tanka, amount, tani, syo_flg, toroku_dt, koshin_dt ) " & vbCrLf
                    strsql = strsql & "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                    ParamName(0) = "company_cd"
                    ParamVal(0) = ClsGloval.gs_company
                    ParamName(1) = "mitumori_no"
                    ParamVal(1) = il_denno.ToString
                    ParamName(2) = "reg_dt"
                    ParamVal(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                    ParamName(3) = "row_no"
                    ParamVal(3) = maxlen.ToString
                    ParamName(4) = "sort_no"
                    ParamVal(4) = sort_no.ToString
                    sort_no = sort_no + 1
                    ParamName(5) = "koumoku"
                    ParamVal(5) = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str)
                    ParamName(6) = "syohin_cd"
                    ParamVal(6) = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str)
                    ParamName(7) = "syohin_name"
                    ParamVal(7) = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str) 'イメージ商品名
                    ParamName(8) = "suryo"
                    ParamVal(8) = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Num)
                    ParamName(9) = "tanka"
                    ParamVal(9) = BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Num)
                    ParamName(10) = "amount"
                    ParamVal(10) = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num)
                    ParamName(11) = "tani"
                    ParamVal(11) = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)
                    ParamName(12) = "syo_flg"
                    ParamVal(12) = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)
                    ParamName(13) = "toroku_dt"
                    ParamVal(13) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ParamName(14) = "koshin_dt"
                    ParamVal(14) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")

                    maxlen = maxlen + 1 'row_noの追番

                ElseIf fps_list.Cells(i, 10).Value = 1 Then
                    'UPDATE
                    ReDim ParamName(13)
                    ReDim ParamVal(13)
                    ' A saved line with flag 1 was edited, so all its columns are rewritten.
                    strsql = "UPDATE t_mitumori_d SET sort_no = ?, koumoku = ?, syohin_cd = ?, syohin_name = ?, " & vbCrLf
                    strsql = strsql & "suryo = ?, tanka = ?, amount = ?, tani = ?, syo_flg = ?, koshin_dt = ? " & vbCrLf
                    strsql = strsql & "WHERE company_cd = ? AND mitumori_no = ? AND reg_dt = ? AND row_no = ?"
                    ParamName(0) = "sort_no"
                    ParamVal(0) = sort_no.ToString
                    sort_no = sort_no + 1
                    ParamName(1) = "koumoku"
                    ParamVal(1) = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str)
                    ParamName(2) = "syohin_cd"
                    ParamVal(2) = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str)
                    ParamName(3) = "syohin_name"
                    ParamVal(3) = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str)
                    ParamName(4) = "suryo"
                    ParamVal(4) = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Num)
                    ParamName(5) = "tanka"
                    ParamVal(5) = BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Num)
                    ParamName(6) = "amount"
                    ParamVal(6) = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num)
                    ParamName(7) = "tani"
                    ParamVal(7) = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)
                    ParamName(8) = "syo_flg"
                    ParamVal(8) = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)
                    ParamName(9) = "koshin_dt"
                    ParamVal(9) = nowtime.ToString("yyyy/MM/dd HH:mm:ss")
                    ParamName(10) = "company_cd"
                    ParamVal(10) = ClsGloval.gs_company
                    ParamName(11) = "mitumori_no"
                    ParamVal(11) = il_denno.ToString
                    ParamName(12) = "reg_dt"
                    ParamVal(12) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                    ParamName(13) = "row_no"
                    ParamVal(13) = fps_list.Cells(i, 9).Value

                Else
                    ReDim ParamName(4)
                    ReDim ParamVal(4)
                    ' A saved line that was not edited only gets its new position.
                    strsql = "UPDATE t_mitumori_d SET sort_no = ? " & vbCrLf
                    strsql = strsql & "WHERE company_cd = ? AND mitumori_no = ? AND reg_dt = ? AND row_no = ?"
                    ParamName(0) = "sort_no"
                    ParamVal(0) = sort_no.ToString
                    sort_no = sort_no + 1
                    ParamName(1) = "company_cd"
                    ParamVal(1) = ClsGloval.gs_company
                    ParamName(2) = "mitumori_no"
                    ParamVal(2) = il_denno.ToString
                    ParamName(3) = "reg_dt"
                    ParamVal(3) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                    ParamName(4) = "row_no"
                    ParamVal(4) = fps_list.Cells(i, 9).Value
                End If

                If strsql <> "" Then
                    ' Any failed statement rolls back the header and all earlier lines of this
                    ' save.
                    If ParmExecuteTranSaction(strsql, ParamName, ParamVal, con, tra, True) = False Then
                        tra.Rollback()
                        Me.Cursor = Cursors.Default
                        If con.State = ConnectionState.Open Then
                            con.Close()
                        End If
                        If lbl_mitumori_no.Text = "" Then
                            il_denno = 0
                            idt_regdt = Nothing
                        End If
                        Return False
                    End If
                End If
            Next i

            'コミット
            tra.Commit()

            ' The label is filled only after the commit, so in the error paths an empty label
            ' still means the quote has no stored header.
            If lbl_mitumori_no.Text = "" Then
                lbl_mitumori_no.Text = il_denno.ToString("000000")
            End If

        Catch ex As Exception

            ' Exceptions from any statement get the same rollback and key reset as the explicit
            ' failure paths.
            tra.Rollback()
            Me.Cursor = Cursors.Default
            If lbl_mitumori_no.Text = "" Then
                il_denno = 0
                idt_regdt = Nothing
            End If
            MessageBox.Show(ex.Message)
            Return False

        Finally
            ' Finally also runs on the Return False paths inside the Try, so the connection is
            ' closed in those cases too.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

        con.Dispose()

        Me.Cursor = Cursors.Default '砂時計非表示

        ' The change flag and the snapshot are reset only after a successful commit.
        ib_modflg = False 'INSERT/UPDATE判断FLG OFF
        Call CheckOrginal(Panel2) '初期値確保
        sWaitTime(1000, "保存しました")

        ' Reloading fills column 9 with the row_no values just assigned. The next save therefore
        ' updates these lines instead of inserting them again, and the reload also takes a new
        ' snapshot.
        Call ue_retrieve(il_denno, idt_regdt, False)

        Return True

    End Function

    '-------------------------------------------------------------------------------
    ' 見積明細の最大行数取得
    '-------------------------------------------------------------------------------
    Private Function GetMaxRow(ByRef maxrow As Integer) As Boolean

        Dim ds As New DataSet
        Dim lreturn As Boolean
        Dim strsql As String

        ' The maximum is taken over the detail rows of the current key only.
        strsql = "SELECT MAX(row_no) maxrow FROM t_mitumori_d "
        strsql = strsql & "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
        strsql = strsql & "reg_dt = '" & idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' AND "
        strsql = strsql & "mitumori_no = " & il_denno.ToString

        lreturn = MySqlSelect(strsql, ds, True)
        If lreturn = False Then
            Return False
        Else
            For Each dr As DataRow In ds.Tables(0).Rows
                ' MAX over no rows returns NULL, and DBNull's ToString gives an empty string. An
                ' empty string compares equal to Nothing in VB, so that case yields 0.
                If dr.Item("maxrow").ToString <> Nothing Then
                    maxrow = CInt(dr.Item("maxrow")) '最大行番号
                Else
                    maxrow = 0 'この見積書の明細の最終行を取得する
                End If
            Next

            Return True
        End If

    End Function

    '-------------------------------------------------------------------------------
    ' 見積書印刷イベント
    '-------------------------------------------------------------------------------
    Public Sub ue_print()
        ' Only a saved quote can be printed, because the preview is given its number and
        ' timestamp.
        If il_denno = 0 Then
            Exit Sub
        End If

        ' Printing is refused while the screen differs from the saved data.
        If CheckEdit(Panel2) = False Or ib_modflg = True Then
            MessageBox.Show("表示されているデータには変更が加えられています。" & vbCrLf & "保存後に印刷を行ってください。", "確認")
        Else
            Dim reportfrm As New Frm_Preview
            reportfrm.SetValue(ClsGloval)

            reportfrm.w_title = "見積書"
            reportfrm.list_name = "Mitumorisyo"

            reportfrm.il_denno = il_denno
            ' Round-trips the timestamp through the same whole-second text used in the SQL, so the
            ' value handed over carries no fractional seconds.
            reportfrm.idt_regdt = Date.Parse(idt_regdt.ToString("yyyy/MM/dd HH:mm:ss"))
            reportfrm.ShowDialog()
            reportfrm.Dispose()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' お客様コード検索イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_cust_Click(sender As Object, e As EventArgs) Handles cb_cust.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        frm.SetValue(ClsGloval)

        ' The lookup form raises Select_Customer with the chosen customer's code and name, and the
        ' handler fills the header.
        AddHandler frm.Select_Customer, AddressOf Select_Customer
        frm.ShowDialog()

        dtp_sakusei_dt.Select()
    End Sub

    '-------------------------------------------------------------------------------
    ' お客様コード検索イベント
    '-------------------------------------------------------------------------------
    Private Sub Select_Customer(ByVal id As String, name As String, add1 As String)
        ' Code and name are always taken. The customer's tax class and rounding code replace the
        ' current ones only when the customer record is found; otherwise the previous tax settings
        ' stay.
        lbl_cust_cd.Text = id
        lbl_cust_name.Text = name

        Dim custcls As New Cls_customer
        ' Convert.ToInt64 requires the code to be numeric text.
        If custcls.SearchKeyCustomer(Convert.ToInt64(id), ClsGloval.gs_company, Nothing, Nothing) = True Then
            lbl_taxkbn_name.Text = GetTaxKbnName(custcls.Ctax_kbn)
            lbl_tax_kbn.Text = custcls.Ctax_kbn
            lbl_hasu_name.Text = GetHasusyoriName(custcls.Chasusyori)
            lbl_t_hasusyori.Text = custcls.Chasusyori
        End If

        ' The balloon tip is refreshed from the same customer object, so it must be read before
        ' Dispose.
        ShowBalloonTip(custcls)

        custcls.Dispose()

        ' The tax is recomputed under the new tax class from the existing line amounts. The line
        ' amounts themselves are not re-rounded with the new rounding code.
        wf_calc_amount_total()
    End Sub

    Private Sub ShowBalloonTip(cust As Cls_customer)
        ' A customer with a priority value gets a balloon built from its priority name, comment
        ' and colour. Otherwise the tip text is cleared and TipFlg is turned off, so the tip is
        ' not shown.
        If cust.Cpriority <> "" Then
            Dim cls As New cmn.cls_balloontip
            GcBalloonTip1.SetBalloonTipInformation(lbl_cust_name, cls.BallontipInfo(ClsGloval.gs_company, cust.Cpriority_name, cust.Cpriority_comment, cust.Cpriority_colorcd))
            TipFlg = True
        Else
            GcBalloonTip1.SetBalloonTipInformation(lbl_cust_name, "")
            TipFlg = False
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' 見積提出日の値変化イベント
    '-------------------------------------------------------------------------------
    Private Sub dtp_teisyutu_dt_ValueChanged(sender As Object, e As EventArgs) Handles dtp_teisyutu_dt.ValueChanged
        Dim ei_teisyutu_dt As Date = dtp_teisyutu_dt.Value
        ' Example: with ldb_yukoukigen at 30, moving the submission date sets the valid-until date
        ' to 30 days after it. ue_retrieve assigns the stored valid-until date after this fires,
        ' so the stored value is kept.
        Dim yukoukigen As Date = ei_teisyutu_dt.AddDays(ldb_yukoukigen)
        dtp_yukoukigen.Value = yukoukigen
    End Sub

    '-------------------------------------------------------------------------------
    ' 見積書印刷イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Call ue_print()
    End Sub

    '-------------------------------------------------------------------------------
    ' エンターキーのスパナイベント設定
    '-------------------------------------------------------------------------------
    Private Sub EnterKeyOff()
        ' 入力モードキーマッピング
        Dim new_map As New FarPoint.Win.Spread.InputMap
        ' Takes the grid's input map for the focused state. Each Put below binds a key to no
        ' action, so the grid does not consume it. Enter is then handled by fp_list_KeyDown.
        new_map = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        new_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    '-------------------------------------------------------------------------------
    ' データグリッド内のボタンクリックイベント
    '-------------------------------------------------------------------------------
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column
            ' Product code lookup. The active row is set first because Select_Syohin writes into
            ' fps_list.ActiveRowIndex instead of receiving the row as an argument. The current
            ' code and the customer code are passed to the lookup.
            Case 2  '商品コード検索ボタン
                fps_list.ActiveRowIndex = e.Row
                Dim syohin_cd As String = fps_list.Cells(e.Row, 1).Value
                Dim frm As New PremiumCmnForm.Frm_lookup_syohin
                frm.SetValue(ClsGloval)
                frm.is_cd = syohin_cd
                frm.is_custcd = lbl_cust_cd.Text
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin
                frm.ShowDialog()

            ' The product-name search may return several products. The first fills the clicked
            ' row, and each further product is inserted below it, pushing later rows and the
            ' summary rows down.
            Case 4 '商品名検索ボタン
                fps_list.ActiveRowIndex = e.Row
                Dim syohin_name As String = fps_list.Cells(e.Row, 3).Value
                Dim frm As New Frm_search_mitumori_meisai
                frm.custcd = lbl_cust_cd.Text
                frm.custname = lbl_cust_name.Text
                frm.syoname = BlankCheckValue(fps_list.Cells(e.Row, 3).Value, TypeS.Str).ToString
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Example: clicking row 2 and picking three products fills row 2 and inserts
                    ' new rows at 3 and 4.
                    Dim i As Long = e.Row
                    For Each str() As String In frm.ListSyohin
                        If i = e.Row Then
                            ' 1行目の場合は現在の行を使う
                        Else
                            Call fps_list.AddRows(i, 1)
                            fps_list.Cells(i, 5).Value = 0
                            fps_list.Cells(i, 7).Value = 0
                            fps_list.Cells(i, 8).Value = 0
                            fps_list.Cells(i, 11).Value = "0"
                        End If

                        ' Each returned array holds name, quantity, unit, price, amount, manual
                        ' flag and code at indexes 0 to 6. Amounts are taken as given, not
                        ' recomputed. Flag 1 in column 10 makes the save write every filled row.
                        fps_list.Cells(i, 1).Value = str(6)        '商品CD
                        fps_list.Cells(i, 3).Value = str(0)        '商品名
                        fps_list.Cells(i, 5).Value = str(1)        '数量
                        fps_list.Cells(i, 6).Value = str(2)        '単位
                        fps_list.Cells(i, 7).Value = str(3)        '単価
                        fps_list.Cells(i, 8).Value = str(4)        '金額
                        fps_list.Cells(i, 10).Value = 1   '更新フラグ
                        fps_list.Cells(i, 11).Value = str(5)       '手入力可否フラグ
                        '----------------FLG判断処理-----------------------
                        If str(5) = "" Or str(5) = "1" Then
                            fps_list.Cells(i, 3).Locked = False
                        Else
                            fps_list.Cells(i, 3).Locked = True
                        End If
                        '--------------------------------------------------
                        i += 1
                        ib_modflg = True
                    Next

                    ' Subtotal and tax are refreshed once, after all rows are placed.
                    Call wf_calc_syokei()
                    Call wf_calc_tax()

                End If

            Case 12 '移動ボタン（↑）
                ' Row 0 cannot move up and the last detail row cannot move down, so detail rows
                ' never trade places with the subtotal row. SwapRange exchanges every column,
                ' including the hidden row_no and flags, so each line keeps its identity.
                ' ib_modflg makes the save rewrite sort_no.
                If e.Row = 0 Then
                    Exit Sub
                End If
                ib_modflg = True
                fp_list.ActiveSheet.SwapRange(e.Row, 0, e.Row - 1, 0, 1, fps_list.ColumnCount, True)
                fps_list.ActiveRowIndex = e.Row - 1
            Case 13 '移動ボタン（↓）
                ' Example: with RowCount 6, row 2 is the last detail row and cannot move down.
                If e.Row = fps_list.RowCount - 4 Then
                    Exit Sub
                End If
                ib_modflg = True
                fp_list.ActiveSheet.SwapRange(e.Row, 0, e.Row + 1, 0, 1, fps_list.ColumnCount, True)
                fps_list.ActiveRowIndex = e.Row + 1
            Case Else

        End Select

    End Sub

    '-------------------------------------------------------------------------------
    ' 商品選択後処理
    '-------------------------------------------------------------------------------
    Private Sub Select_Syohin(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        ' Writes into the active row set by fp_list_ButtonClicked, and flags the row so the save
        ' rewrites it.
        fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = syohincd
        fps_list.Cells(fps_list.ActiveRowIndex, 3).Value = syohinname
        fps_list.Cells(fps_list.ActiveRowIndex, 7).Value = syohintanka
        fps_list.Cells(fps_list.ActiveRowIndex, 11).Value = frm.is_syoflg      '手入力可否
        fps_list.Cells(fps_list.ActiveRowIndex, 10).Value = 1   '更新フラグセット

        fps_list.SetActiveCell(fps_list.ActiveRowIndex, 3)

        Dim syohincls As New cls.Cls_syohin
        ' The unit is filled only when the product record is found; otherwise the previous unit
        ' stays.
        If syohincls.SearchKeySyohin(syohincd, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") = True Then
            fps_list.Cells(fps_list.ActiveRowIndex, 6).Value = syohincls.Tani  '単位
        End If
        syohincls.Dispose()

        ' The amount is recomputed from the row's existing quantity and the new price.
        wf_calc_amount(fps_list.ActiveRowIndex)
        wf_calc_syokei() '小計再計算
        wf_calc_tax()

    End Sub

    '-------------------------------------------------------------------------------
    ' データグリッドのクリックイベント
    '-------------------------------------------------------------------------------
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Exit Sub '行ヘッダークリック時
        End If
        If e.ColumnHeader = True Then
            Exit Sub '列ヘッダークリック時
        End If

        ' Keeps ActiveRowIndex in step with clicks, so delete, insert and the row-based handlers
        ' act on the clicked row.
        fps_list.ActiveRowIndex = e.Row

    End Sub
    '-------------------------------------------------------------------------------
    ' データグリッドのKeyDownイベント
    '-------------------------------------------------------------------------------
    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case Keys.Enter
                ' Edit mode is ended first so the edited value is committed to the cell before the
                ' active cell moves.
                fp_list.EditMode = False
                Dim li_row As Integer = fps_list.ActiveRowIndex
                Dim li_column As Integer = fps_list.ActiveColumnIndex

                ' On the last detail row's amount column, Enter appends a line and continues
                ' there. On other rows the amount column wraps to column 0 of the next row.
                If li_row = fps_list.RowCount - 4 And li_column = column_maxNo Then
                    '最大行の最終入力列の場合
                    Call ue_detail_add() '行追加
                    li_row = li_row + 1
                    li_column = 0
                ElseIf li_column = column_maxNo Then
                    li_row = li_row + 1
                    li_column = 0
                Else
                    ' From the code column, Enter skips column 2 (the code lookup button) and
                    ' lands on the name.
                    If li_column = 1 Then
                        li_column = li_column + 2
                    Else
                        li_column = li_column + 1
                    End If
                End If
                fps_list.SetActiveCell(li_row, li_column)
                ' Locked cells are skipped by repeating the Enter handling from the new position.
                ' Example: a locked name cell reached from column 1 moves the cursor on to column
                ' 4.
                If fps_list.Cells(li_row, li_column).Locked = True Then
                    'ロックセルの場合は再度エンター処理
                    fp_list_KeyDown(sender, e)
                End If
        End Select
    End Sub

    '-------------------------------------------------------------------------------
    ' データグリッドのEditModeOffイベント
    '-------------------------------------------------------------------------------
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' EditModeOn adds this KeyDown handler to the editing control on every edit. Removing it
        ' here keeps one handler per edit session.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        ' Any nonzero row count counts as True.
        If fps_list.RowCount Then
            Dim sp As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

            Select Case sp.ActiveColumnIndex
                Case 1 '商品コード
                    '値が変わっていたら
                    If Not Me.originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value Then
                        Dim lv_syohin_cd As String = BlankCheckValue(fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value, TypeS.Str)
                        If lv_syohin_cd = "" Then
                            fps_list.Cells(sp.ActiveRowIndex, 3).Value = "" '品名
                            fps_list.Cells(sp.ActiveRowIndex, 6).Value = "" '単位
                            fps_list.Cells(sp.ActiveRowIndex, 7).Value = 0 '単価
                            fps_list.Cells(sp.ActiveRowIndex, 11).Value = "1"
                        Else
                            Dim syohincls As New cls.Cls_syohin
                            If syohincls.SearchKeySyohin(lv_syohin_cd, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") = True Then
                                fps_list.Cells(sp.ActiveRowIndex, 3).Value = syohincls.syohinname '品名
                                fps_list.Cells(sp.ActiveRowIndex, 6).Value = syohincls.Tani       '単位
                                fps_list.Cells(sp.ActiveRowIndex, 7).Value = syohincls.syohintanka   '単価
                                fps_list.Cells(sp.ActiveRowIndex, 11).Value = syohincls.syoflg 　　　'手入力可否
                            Else
                                ' For an unknown code, the previous value is put back and the
                                ' method returns early. The row is then not flagged as changed,
                                ' and no totals are recomputed.
                                Dim ls_code = Me.originalval
                                MessageBox.Show("入力された商品は登録されていません。")
                                fps_list.Cells(sp.ActiveRowIndex, 1).Value = ls_code
                                syohincls.Dispose()
                                Exit Sub
                            End If
                            syohincls.Dispose()
                        End If

                        ' Flag "1" leaves the name editable; any other value locks it.
                        If fps_list.Cells(sp.ActiveRowIndex, 11).Value = "1" Then    '手入力可否がFALSEの場合
                            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = False
                        Else
                            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = True
                        End If

                        '--------金額計算-------------------------------
                        wf_calc_amount(sp.ActiveRowIndex)
                        '-----------------------------------------------
                        '--小計計算
                        wf_calc_syokei() '小計再計算
                        Call wf_calc_tax()
                        '--------------------------------------------------
                    End If

                ' A quantity or price change recomputes the amount as quantity × price with
                ' rounding, then the subtotal and tax.
                Case 5 '数量
                    '値が変わっていたら
                    If Not Me.originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value Then
                        '--------金額計算-------------------------------
                        wf_calc_amount(sp.ActiveRowIndex)
                        '-----------------------------------------------
                        '--小計計算
                        wf_calc_syokei() '小計再計算
                        Call wf_calc_tax()
                    End If
                Case 7 '単価
                    '値が変わっていたら
                    If Not Me.originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value Then
                        '--------金額計算-------------------------------
                        wf_calc_amount(sp.ActiveRowIndex)
                        '-----------------------------------------------
                        '--小計計算
                        wf_calc_syokei() '小計再計算
                        Call wf_calc_tax()
                    End If

                ' A typed amount is kept as entered. Only the subtotal, tax and total follow it.
                Case 8 '金額
                    '値が変わっていたら
                    If Not Me.originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value Then
                        '--小計計算
                        wf_calc_syokei() '小計再計算
                        Call wf_calc_tax()
                    End If
                Case 6 '単位
                Case Else
            End Select

            ' A changed cell in any column marks the row for a full UPDATE and marks the quote as
            ' modified.
            If Not Me.originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value Then
                ib_modflg = True '値が変わっていたらORGと違うよフラグON
                fps_list.Cells(sp.ActiveRowIndex, 10).Value = 1   '更新フラグセット
            End If

            'SpereadカレントROWオブジェクト削除
            sp = Nothing
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' 編集時オブジェクトセット
    '-------------------------------------------------------------------------------
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        ' Paired with the RemoveHandler in EditModeOff. It routes Enter pressed inside the editing
        ' control to fp_list_KeyDown.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        '一覧用オブジェクト取得
        Dim sp As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

        '（★重要）アクティブな行のフィールドの値をセット
        originalval = fps_list.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).Value

        '項目のカラムごとにIMEモード制御
        Select Case sp.ActiveColumnIndex
            ' The IME mode follows the column: off for the item column, disabled for code and
            ' number columns, hiragana for name and unit.
            Case 0 '項目
                '英数モード
                fp_list.EditingControl.ImeMode = ImeMode.Off
            Case 1, 5, 7, 8 '商品CD, 数量, 単価, 金額
                'コード・数値のカラム（無効モード）
                fp_list.EditingControl.ImeMode = ImeMode.Disable
            Case 3, 6 '商品名, 単位
                'ひらがなモード
                fp_list.EditingControl.ImeMode = ImeMode.Hiragana
        End Select

        'SpereadカレントROWオブジェクト削除
        sp = Nothing

    End Sub

    '-------------------------------------------------------------------------------
    ' 金額計算
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_amount(ByVal row As Integer)
        Dim suuryou As Decimal
        Dim tanka As Decimal

        ' Example: quantity 3 and price 1,250 give 3,750. f_calchasusyori adjusts that product
        ' according to the rounding code in lbl_t_hasusyori, the same code the tax uses, before it
        ' becomes the row's amount.
        suuryou = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 5).Value, TypeS.Num))
        tanka = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 7).Value, TypeS.Num))
        '端数処理
        '0:小数第一位 1:整数 2:十の位 3:百の位
        Dim amount As Decimal = f_calchasusyori(suuryou * tanka, 0, lbl_t_hasusyori.Text)
        fps_list.Cells(row, 8).Value = amount

    End Sub

    '-------------------------------------------------------------------------------
    ' 小計計算
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_syokei()

        Dim amount As Decimal
        Dim syokei As Decimal

        ' Sums column 8 over detail rows 0 to RowCount-4. Example: amounts 1,000 and 2,500 give a
        ' subtotal of 3,500. The tax is not recalculated here; callers follow with wf_calc_tax.
        For li_count = 0 To fps_list.RowCount - 4
            amount = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(li_count, 8).Value, TypeS.Num))
            syokei = syokei + amount
        Next

        fps_list.Cells(fps_list.RowCount - 3, 8).Value = syokei

        '小計計算後合計を計算
        wf_calc_gokei()

    End Sub

    '-------------------------------------------------------------------------------
    ' 合計計算(消費税以外)
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_gokei()

        Dim syokei As Decimal
        Dim zeigaku As Decimal
        Dim gokei As Decimal

        ' Example: a subtotal of 3,500 plus tax of 350 gives a total of 3,850. The tax row is used
        ' as it stands, so the total is current only if the tax was refreshed first.
        syokei = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 3, 8).Value, TypeS.Num))
        zeigaku = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 2, 8).Value, TypeS.Num))
        gokei = syokei + zeigaku
        fps_list.Cells(fps_list.RowCount - 1, 8).Value = gokei

    End Sub

    '-------------------------------------------------------------------------------
    ' 消費税計算
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_tax()
        Dim tax As Decimal
        ' The label holds the percentage. Example: label 10 gives 0.1, so a subtotal of 3,500
        ' yields 350 before rounding. Only class "0" adds tax; for "1", "2" or any other value the
        ' tax stays 0.
        Dim tax_rate As Decimal = Convert.ToDecimal(BlankCheckValue(lbl_tax_rate.Text, TypeS.Num) / 100)
        Dim syokei As Decimal = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 3, 8).Value, TypeS.Num))

        Select Case lbl_tax_kbn.Text
            Case "0" '外税
                tax = f_calchasusyori(syokei * tax_rate, 0, lbl_t_hasusyori.Text)
            Case "1" '内税
                tax = 0
            Case "2" '非課税
                tax = 0
        End Select
        fps_list.Cells(fps_list.RowCount - 2, 8).Value = tax

        Call wf_calc_gokei()

    End Sub

    '-------------------------------------------------------------------------------
    ' 金額計算（Sprd内全行)
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_amount_all()
        Dim syokei As Decimal

        ' Recomputes every line amount from quantity and price, then the subtotal, tax and total.
        For i As Integer = 0 To fps_list.RowCount - 4
            Call wf_calc_amount(i)
            syokei = syokei + Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num))
        Next
        fps_list.Cells(fps_list.RowCount - 3, 8).Value = syokei
        Call wf_calc_tax()
        Call wf_calc_gokei()
    End Sub

    '-------------------------------------------------------------------------------
    ' コード入力済み全行の金額計算
    '-------------------------------------------------------------------------------
    Private Sub wf_calc_amount_total()
        Dim syokei As Decimal

        ' Same as wf_calc_amount_all, but keeps the line amounts as they are, so typed or stored
        ' amounts survive.
        For i As Integer = 0 To fps_list.RowCount - 4
            syokei = syokei + Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num))
        Next
        fps_list.Cells(fps_list.RowCount - 3, 8).Value = syokei
        Call wf_calc_tax()
        Call wf_calc_gokei()
    End Sub

    '-------------------------------------------------------------------------------
    ' 局所変数の初期化
    '-------------------------------------------------------------------------------
    Private Sub wf_initialsetup()
        Dim sc As Object

        ' Only direct children of Panel2 get an Enter handler. Types are matched by exact class
        ' name.
        For Each sc In Panel2.Controls     'formのコントロール全部
            Select Case sc.GetType().Name   'sc.GetType().ToString と同じ
                Case "ExTextBox"      'テキストボックス
                    AddHandler DirectCast(sc, TextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler DirectCast(sc, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "ComboBox"        'コンボボックス
                    AddHandler DirectCast(sc, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors              ' 選択色を有効に設定
        fps_list.SelectionBackColor = gs_selectbackcolor  ' 背景色を設定
        fps_list.SelectionForeColor = gs_selectforecolor  ' 文字色を設定

        'Enterキーでセル移動を無効化
        Call EnterKeyOff()

        ' Columns 9 to 11 carry bookkeeping for ue_update and for the name-cell locking, and stay
        ' hidden.
        fps_list.Columns(9).Visible = False    '明細.row_noを非表示
        fps_list.Columns(10).Visible = False   '更新除外フラグを非表示
        fps_list.Columns(11).Visible = False   '単価更新フラグを非表示

        '支払条件取得
        GetSiharai()
        ' Both calls run once, from Load. GetSiharai only appends to ListSiharai and the combo, so
        ' another call would add the entries twice.
        GetCompany()

    End Sub

    '-------------------------------------------------------------------------------
    ' Enterキータブカーソル選択イベント
    '-------------------------------------------------------------------------------
    Private Sub conKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter moves focus to the next control in tab order, wrapping at the end. A text box
        ' reached this way has its text selected, so typing replaces it.
        If e.KeyChar = Chr(Keys.Enter) Then
            ' 次のコントロールにフォーカスを移すのを自動でやってくれる
            Dim nextSelectCtl As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
            End Select
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' 支払条件情報取得
    '-------------------------------------------------------------------------------
    Private Sub GetSiharai()
        Dim strsql As String
        Dim ds As New DataSet
        Dim lreturn As Boolean

        strsql = "Select nyukin_cd, nyukin_name From Nyukin " & vbCrLf
        strsql = strsql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By nyukin_cd"

        lreturn = MySqlSelect(strsql, ds, True)
        If lreturn = False Then
            Exit Sub
        End If

        ' The blank first entry lets a quote have no payment term, and it is the fallback index 0
        ' used by ue_new and ue_retrieve. If the query fails, neither the list nor the combo gets
        ' any entry.
        ListSiharai.Add("")
        cbo_siharaijouken.Items.Add("")

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Codes and names are added in pairs, so the list index and the combo index stay
                ' equal. Example: payment rows with codes 10 and 20 give ListSiharai "", "10",
                ' "20".
                ListSiharai.Add(BlankCheckValue(dr.Item("nyukin_cd"), TypeS.Str))
                cbo_siharaijouken.Items.Add(BlankCheckValue(dr.Item("nyukin_name"), TypeS.Str))
            Next
            cbo_siharaijouken.SelectedIndex = 0
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' 自社情報取得
    '-------------------------------------------------------------------------------
    Private Sub GetCompany()
        ' The defaults are class "0" and rounding "0" when the company row or its values are
        ' missing.
        ls_taxkbn = "0"
        ls_hasusyori = "0"
        Dim strsql As String
        Dim ds As New DataSet
        Dim lreturn As Boolean

        strsql = "Select tax_kbn, yukoukigen, ukewatasi, nouki, hasusyori_kbn From m_company " & vbCrLf
        strsql = strsql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        lreturn = MySqlSelect(strsql, ds, True)
        If lreturn = False Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr.Item("tax_kbn").ToString <> Nothing Then
                    ls_taxkbn = dr.Item("tax_kbn").ToString
                End If
                If dr.Item("hasusyori_kbn").ToString <> Nothing Then
                    ls_hasusyori = dr.Item("hasusyori_kbn").ToString
                End If

                ls_nouki = BlankCheckValue(dr.Item("nouki"), TypeS.Str)
                ls_ukewatasi = BlankCheckValue(dr.Item("ukewatasi"), TypeS.Str)
                ' A value outside the Int16 range makes Convert.ToInt16 throw.
                ldb_yukoukigen = Convert.ToInt16(BlankCheckValue(dr.Item("yukoukigen"), TypeS.Num))
            Next
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' 税区分名取得
    '-------------------------------------------------------------------------------
    Private Function GetTaxKbnName(kbn As String) As String
        Dim name As String = ""
        ' The codes match wf_calc_tax: "0" adds tax, while "1" and "2" do not. Any other code
        ' gives an empty name.
        Select Case kbn
            Case "0"
                name = "外税"
            Case "1"
                name = "内税"
            Case "2"
                name = "非課税"
        End Select
        Return name
    End Function

    '-------------------------------------------------------------------------------
    ' 端数処理区分名取得
    '-------------------------------------------------------------------------------
    Private Function GetHasusyoriName(kbn As String) As String
        Dim name As String = ""
        ' Unknown codes give an empty name. The calculations use the code itself, not this name.
        Select Case kbn
            Case "0"
                name = "四捨五入"
            Case "1"
                name = "切捨て"
            Case "2"
                name = "切上げ"
        End Select
        Return name
    End Function

    '-------------------------------------------------------------------------------
    ' 新規イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        Call ue_new()
    End Sub

    '-------------------------------------------------------------------------------
    ' 保存イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    '-------------------------------------------------------------------------------
    ' 削除イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        Call ue_delete()
    End Sub

    '-------------------------------------------------------------------------------
    ' 修正イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click
        Call ue_query()
    End Sub

    '-------------------------------------------------------------------------------
    ' 戻るイベント
    '-------------------------------------------------------------------------------
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------
    ' 行削除イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        Call ue_detail_delete()
    End Sub

    '-------------------------------------------------------------------------------
    ' 行挿入イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_detail_insert_Click(sender As Object, e As EventArgs) Handles cb_detail_insert.Click
        Call ue_detail_insert()
    End Sub

    '-------------------------------------------------------------------------------
    ' 行追加イベント
    '-------------------------------------------------------------------------------
    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        Call ue_detail_add()
    End Sub

    '-------------------------------------------------------------------------------
    ' 項目の変更チェック
    '-------------------------------------------------------------------------------
    Private Function CheckEdit(ByVal o As Object) As Boolean
        Dim sc As Object

        ' Returns False at the first control whose value differs from the ht snapshot, descending
        ' into nested panels and group boxes. Controls are matched by exact type name, so other
        ' types, including the grid, are ignored; grid changes are tracked by ib_modflg.
        For Each sc In o.Controls      'パネル上のコントロール先ず１個
            Select Case sc.GetType().Name   'sc.GetType().ToString と同じ
                ' Text boxes, masked boxes, date pickers and labels compare by text, check and
                ' radio boxes by Checked, and combo boxes by SelectedIndex. This matches what
                ' CheckOrginal stores.
                Case "ExTextBox", "CheckBox", "RadioButton", "ComboBox"    ' テキストボックス、チェックボックス、ラジオボタン、コンボボックス
                    If sc.GetType().Name = "ExTextBox" Then
                        If ht(sc.name.ToString) <> sc.text Then
                            Return False
                        End If
                    End If
                    If sc.GetType().Name = "CheckBox" Then
                        If ht(sc.name.ToString) <> sc.checked Then
                            Return False
                        End If
                    End If
                    If sc.GetType().Name = "RadioButton" Then
                        If ht(sc.name.ToString) <> sc.checked Then
                            Return False
                        End If
                    End If
                    If sc.GetType().Name = "ComboBox" Then
                        If ht(sc.name.ToString) <> sc.SelectedIndex Then
                            Return False
                        End If
                    End If
                Case "Panel", "GroupBox"    'パネル,グループボックス上にパネルやグループがある場合は再帰処理
                    If CheckEdit(sc) = False Then Return False
                Case "MaskedTextBox"      'MaskedTextBoxに入力されている値をフォーマットをはずして取得
                    If ht(sc.name.ToString) <> sc.text Then
                        Return False
                    End If
                Case "DateTimePicker"       '年と期間
                    If ht(sc.name.ToString) <> sc.text Then
                        Return False
                    End If
                ' Labels count too, so picking another customer or tax setting marks the header as
                ' changed.
                Case "Label"
                    If ht(sc.name.ToString) <> sc.text Then
                        Return False
                    End If
            End Select
        Next

        Return True

    End Function
    '-------------------------------------------------------------------------------
    ' 現在の項目値を記憶（画面遷移時点）
    '-------------------------------------------------------------------------------
    Private Sub CheckOrginal(ByVal o As Object)

        Dim sc As Object

        ' Records the current value of every matched control, nested panels included, under its
        ' Name, overwriting any earlier snapshot. It must run on the same panel that CheckEdit
        ' checks, after each new quote, load and save.
        For Each sc In o.Controls      'パネル上のコントロール先ず１個

            Select Case sc.GetType().Name   'sc.GetType().ToString と同じ

                Case "ExTextBox", "CheckBox", "RadioButton", "ComboBox"    ' テキストボックス、チェックボックス、ラジオボタン、コンボボックス
                    '配列定義
                    If sc.GetType().Name = "ExTextBox" Then
                        If ht.ContainsKey(sc.name) = False Then
                            ht.Add(sc.name.ToString, sc.text)
                        Else
                            ht(sc.name) = sc.text
                        End If
                    End If
                    If sc.GetType().Name = "CheckBox" Then
                        If ht.ContainsKey(sc.name) = False Then
                            ht.Add(sc.name.ToString, sc.checked)
                        Else
                            ht(sc.name) = sc.checked
                        End If
                    End If
                    If sc.GetType().Name = "RadioButton" Then
                        If ht.ContainsKey(sc.name) = False Then
                            ht.Add(sc.name.ToString, sc.checked)
                        Else
                            ht(sc.name) = sc.checked
                        End If
                    End If
                    If sc.GetType().Name = "ComboBox" Then
                        If ht.ContainsKey(sc.name) = False Then
                            ht.Add(sc.name.ToString, sc.SelectedIndex)
                        Else
                            ht(sc.name) = sc.SelectedIndex
                        End If
                    End If

                Case "Panel", "GroupBox"    'パネル,グループボックス上にパネルやグループがある場合は再帰処理
                    CheckOrginal(sc)

                Case "MaskedTextBox"      'MaskedTextBoxに入力されている値をフォーマットをはずして取得
                    If ht.ContainsKey(sc.name) = False Then
                        ht.Add(sc.name.ToString, sc.text)
                    Else
                        ht(sc.name) = sc.text
                    End If
                Case "DateTimePicker"       '年と期間
                    If ht.ContainsKey(sc.name) = False Then
                        ht.Add(sc.name.ToString, sc.text)
                    Else
                        ht(sc.name) = sc.text
                    End If
                Case "Label"
                    If ht.ContainsKey(sc.name) = False Then
                        ht.Add(sc.name.ToString, sc.text)
                    Else
                        ht(sc.name) = sc.text
                    End If

            End Select
        Next

    End Sub

    '-------------------------------------------------------------------------------
    ' プラグイン用
    '-------------------------------------------------------------------------------
    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            ' Plugin interface. The host reads and replaces the shared ClsGloval object, which
            ' supplies the company code for every query on this form.
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub GcButton2_Click(sender As Object, e As EventArgs) Handles GcButton2.Click
        Dim childfrm As New Frm_cust '変更後メニュー起動
        childfrm.SetValue(ClsGloval)
        If lbl_cust_cd.Text = "" Then
            MessageBox.Show("お客様を選択してください。")
        Else
            childfrm.RowStatus = EnumRowStatus.ModifyRow
            ' Convert.ToInt64 normalises the code text, so "00123" becomes "123". The label must
            ' hold a number.
            childfrm.il_custid = CStr(Convert.ToInt64(lbl_cust_cd.Text))
            childfrm.ParentFrm = EnumParentFrm.Customer
            childfrm.CustKbn = EnumCustomerKbn.Seikyu 'お客様区分を設定
            AddHandler childfrm.Add_After_Customer, AddressOf AddcustomerIrai
            childfrm.ShowDialog()
            If lbl_cust_cd.Text = "" Then
                Exit Sub
            End If
            ' Applying the customer again afterwards refreshes the tax class, rounding and balloon
            ' tip from the edited record.
            Select_Customer(lbl_cust_cd.Text, lbl_cust_name.Text, "")
        End If
    End Sub

    Private Sub GcButton1_Click(sender As Object, e As EventArgs) Handles GcButton1.Click
        Dim childfrm As New Frm_cust '変更後メニュー起動
        childfrm.SetValue(ClsGloval)
        ' The code is cleared first, so closing the dialog without registering a customer leaves
        ' it empty; the previous code is then restored and the step below is skipped.
        Dim ls_prev_cd As String = lbl_cust_cd.Text
        lbl_cust_cd.Text = ""
        childfrm.RowStatus = EnumRowStatus.NewRow
        childfrm.ParentFrm = EnumParentFrm.Customer
        childfrm.CustKbn = EnumCustomerKbn.Seikyu 'お客様区分を設定
        AddHandler childfrm.Add_After_Customer, AddressOf AddcustomerIrai
        childfrm.ShowDialog()
        If lbl_cust_cd.Text = "" Then
            lbl_cust_cd.Text = ls_prev_cd
            Exit Sub
        End If
        ' Runs Select_Customer with the new customer's code, so the tax settings and balloon are
        ' loaded from its record.
        Select_Customer(lbl_cust_cd.Text, lbl_cust_name.Text, "")
    End Sub

    Private Sub AddcustomerIrai(ByVal cust As List(Of cls.StrCustomer))
        ' Only the first customer in the list is used. An empty list leaves the header unchanged.
        If cust.Count > 0 Then
            Select_Customer(BlankCheckValue(cust(0).Customer_id, TypeS.Str).ToString,
                            BlankCheckValue(cust(0).Customer_name, TypeS.Str).ToString,
                            BlankCheckValue(cust(0).Customer_add1, TypeS.Str).ToString)
        End If
    End Sub

    Private Sub lbl_cust_name_Click(sender As Object, e As EventArgs) Handles lbl_cust_name.Click
        ' Clicking the name shows the priority balloon again when the current customer has one.
        If TipFlg = True Then
            GcBalloonTip1.Show(lbl_cust_name, CType(4, TipPosition))
        End If
    End Sub
End Class
