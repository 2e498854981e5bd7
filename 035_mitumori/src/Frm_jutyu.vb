' Edits one t_jutyu_h record and its t_jutyu_d lines in a Spread grid, either loaded by jutyu_no
' plus jutyu_reg_dt, started blank, or copied from a t_mitumori_h record. The grid holds the
' detail lines followed by three footer rows: subtotal at RowCount-3, tax at RowCount-2 and total
' at RowCount-1, all in column 8. The wf_calc_* methods keep those footer rows in step whenever a
' quantity, price, amount, product or customer changes. Pending changes are tracked two ways:
' header controls are compared against a name-keyed snapshot taken by CheckOrginal, and grid edits
' set ib_modflg plus a per-line flag in hidden column 10. ue_update writes the header and every
' line in one OLE DB transaction, then reloads through ue_retrieve so row numbers and flags match
' the database.
Option Explicit On

Imports cls
Imports cmn
''' <summary>
''' Implements If_plugin so a host can hand over ClsGloval through SetValue and read it back through
''' GetValue.
''' </summary>
Public Class Frm_jutyu
    '受注
    Implements If_plugin

    ''' <summary>
    ''' Together with idt_regdt this identifies the loaded record. The value 0 (what Nothing means
    ''' for a Long) marks an unsaved record, which decides INSERT versus UPDATE in ue_update,
    ''' whether Load retrieves, and whether F9 quote import is allowed. A caller may set both fields
    ''' before showing the form.
    ''' </summary>
    Public il_denno As Long
    ''' <summary>
    ''' This is the second key part, always written to SQL as a "yyyy/MM/dd HH:mm:ss" string, so any
    ''' milliseconds from DateTime.Now never reach a query.
    ''' </summary>
    Public idt_regdt As Date

    ''' <summary>
    ''' Set by grid edits, product lookups and quote copying; header controls are covered by the ht
    ''' snapshot instead. ue_new and ue_retrieve clear it.
    ''' </summary>
    Private ib_modflg As Boolean = False
    ''' <summary>
    ''' Snapshot of header control values keyed by control name, filled by CheckOrginal and compared
    ''' by CheckEdit. Text controls store Text, check boxes and radio buttons store Checked, and
    ''' combo boxes store SelectedIndex.
    ''' </summary>
    Private ht As New Hashtable

    ''' <summary>
    ''' Last column Enter stops at within a line; Enter here wraps to column 0 of the next line,
    ''' appending a line first when on the last detail line.
    ''' </summary>
    Private column_maxNo As Integer = 8
    ''' <summary>
    ''' Filled by GetSelectionColor in wf_initialsetup and applied as the grid's selection colors,
    ''' which is what makes the line highlighted by ue_detail_delete visible.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing

    ''' <summary>
    ''' Cell value captured by EditModeOn. EditModeOff compares against it to skip recalculation and
    ''' flagging when nothing changed, and to restore an unknown product code.
    ''' </summary>
    Private originalval As String = ""

    ''' <summary>
    ''' Company defaults read by GetCompany, both "0" when absent, and applied by ue_new. A loaded
    ''' record or a selected customer overrides the labels they feed.
    ''' </summary>
    Private ls_taxkbn As String
    Private ls_hasusyori As String

    '見積連携用
    Public il_mitumori_no As Long
    ''' <summary>
    ''' Source quote key set by wf_copy_mitumori. It is written to mitumori_no and mitumori_reg_dt
    ''' only when a new header is inserted, and sent as Nothing while it is 0 or Nothing.
    ''' </summary>
    Public idt_mitumori_reg_dt As Date

    ''' <summary>
    ''' Payment-condition codes parallel to the cbo_siharaijouken items: entry i is the code for
    ''' display item i. Index 0 is the blank entry that ue_preupdate rejects.
    ''' </summary>
    Private ListSiharai As New List(Of String)

    Private Sub Frm_jutyu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Header changes come from the snapshot and grid changes from ib_modflg. The form stays
        ' open when the save is attempted and fails.
        If Me.CheckEdit(Me.Panel2) = False Or ib_modflg = True Then
            Dim dialogresult As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                               "保存の確認",
                                                               MessageBoxButtons.YesNo,
                                                               MessageBoxIcon.None,
                                                               MessageBoxDefaultButton.Button2)
            ' Answering No lets the form close and discards the changes.
            If dialogresult = Windows.Forms.DialogResult.Yes Then
                If ue_update() = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Function-key shortcuts mirror the toolbar buttons. Each one focuses its button first, as a
    ''' click would, so focus leaves the grid or text box before the action reads any values.
    ''' EnterKeyOff maps the same keys to no action inside the grid.
    ''' </summary>
    Private Sub Frm_jutyu_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F1
                cb_new.Focus()
                Call ue_new()
            Case Keys.F2
                cb_update.Focus()
                Call ue_update()
            Case Keys.F3
                cb_detail_delete.Focus()
                Call ue_detail_delete()
            Case Keys.F4
                cb_delete.Focus()
                Call ue_delete()
            Case Keys.F5
                cb_query.Focus()
                Call ue_query()
            Case Keys.F6
                cb_close.Focus()
                Call Me.Close()
            Case Keys.F11
                cb_detail_insert.Focus()
                Call ue_detail_insert()
            Case Keys.F12
                cb_detail_add.Focus()
                Call ue_detail_add()
            ' Quote import is offered only for an unsaved record (il_denno 0), matching cb_post
            ' being disabled once a record is loaded.
            Case Keys.F9
                If il_denno = Nothing Then
                    cb_post.Focus()
                    Call ue_query_mitumori()
                End If
        End Select
    End Sub

    Private Sub Frm_jutyu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Zoom resizing follows the global flag.
        If ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        ' Setup must run first: it fills ListSiharai and the company tax defaults that ue_new
        ' reads, and attaches the Enter-key handlers.
        Call wf_initialsetup()

        ' A caller that preset il_denno and idt_regdt gets that record; otherwise the form starts
        ' blank.
        If il_denno = Nothing Then
            ue_new()
        Else
            Call ue_retrieve(il_denno, idt_regdt)
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button, then deletes the header row matching
    ''' company, jutyu_no and jutyu_reg_dt. An unsaved record (il_denno 0) is simply cleared. If the
    ''' database call fails, the screen stays as it is.
    ''' </summary>
    Public Sub ue_delete()
        Dim dialogresult As DialogResult = MessageBox.Show("現在表示している内容を削除します。よろしいですか？",
                                                           "削除の確認",
                                                           MessageBoxButtons.YesNo,
                                                           MessageBoxIcon.Question,
                                                           MessageBoxDefaultButton.Button2)
        If dialogresult = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If il_denno <> Nothing Then

            Dim sql As String = "DELETE FROM t_jutyu_h WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
            sql += "jutyu_no = " & il_denno.ToString() & " AND "
            sql += "jutyu_reg_dt = '" & idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "'"


            If modMSSSql.MySqlDelete(sql, True) = False Then
                Exit Sub
            End If

        End If

        ' After a deletion the form resets to a blank record, then reports completion through
        ' sWaitTime.
        Call ue_new()
        Call sWaitTime(1000, "削除しました")

    End Sub

    ''' <summary>
    ''' Appends a blank line just above the three footer rows. Example: RowCount 5 (two lines plus
    ''' footers) gives start_row 2, so the new line becomes row 2 and the subtotal moves to row 3.
    ''' The clamp at 0 covers a grid with fewer than three rows. Numeric cells start at 0, and
    ''' column 10 starts at 0, meaning unmodified, so ue_preupdate drops the line if it stays
    ''' untouched.
    ''' </summary>
    Public Sub ue_detail_add()

        Dim start_row As Integer = fps_list.RowCount
        start_row = start_row - 3
        If start_row < 0 Then
            start_row = 0
        End If

        Call fps_list.AddRows(start_row, 1)

        fps_list.Cells(start_row, 5).Value = 0
        fps_list.Cells(start_row, 7).Value = 0
        fps_list.Cells(start_row, 8).Value = 0
        fps_list.Cells(start_row, 10).Value = 0
        fps_list.Cells(start_row, 11).Value = "0"

        ' Scrolls the new line into view and puts the cursor on its first column; focus moves to
        ' the grid only if it is elsewhere.
        Call Me.fp_list.SetViewportTopRow(0, start_row)
        fps_list.ActiveRowIndex = start_row
        Call fps_list.SetActiveCell(start_row, 0)
        If fp_list.Focused = False Then
            Call fp_list.Select()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the active detail line after a confirmation. A line that already has a row_no in
    ''' column 9 is deleted from t_jutyu_d at once, without the save transaction, so declining to
    ''' save later does not bring it back. A line that was never saved only leaves the grid.
    ''' </summary>
    Public Sub ue_detail_delete()

        Dim strMsg As String

        ' A RowCount of 3 or less means only the footer rows exist.
        If fps_list.RowCount <= 3 Then
            Exit Sub
        End If

        Dim row As Integer = fps_list.ActiveRowIndex

        ' Footer rows (index RowCount-3 and above) and a negative active row cannot be deleted; a
        ' beep signals this.
        If 0 > row OrElse row >= fps_list.RowCount - 3 Then
            Beep()
        Else
            '削除確認前に明細行を反転する
            Call Me.fp_list.SetViewportTopRow(0, row)
            Call fps_list.AddSelection(row, 0, 1, 9)

            Dim DialogResult As DialogResult

            DialogResult = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If DialogResult = Windows.Forms.DialogResult.No Then
                fps_list.ClearSelection()
                Exit Sub
            End If


            Dim row_no As String = Nothing

            If Not IsNothing(fps_list.Cells(row, 9).Value) Then
                row_no = fps_list.Cells(row, 9).Value.ToString
            End If

            If row_no <> Nothing Then

                ' The four values fill the ? markers in order: company, jutyu_no, jutyu_reg_dt as
                ' a seconds-precision string, and row_no.
                Dim strParm(3) As String
                Dim strValue(3) As String

                strMsg = "DELETE FROM t_jutyu_d WHERE company_cd = ? AND jutyu_no = ? AND "
                strMsg += "jutyu_reg_dt = ? AND row_no = ?"

                strParm(0) = "@company_cd"
                strValue(0) = ClsGloval.gs_company
                strParm(1) = "@jutyu_no"
                strValue(1) = il_denno.ToString()
                strParm(2) = "@jutyu_reg_dt"
                strValue(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                strParm(3) = "@row_no"
                strValue(3) = row_no

                If modMSSSql.ParmExecute(strMsg, strParm, strValue, True) = False Then
                    Exit Sub
                End If

            End If
            '画面処理
            fps_list.RemoveRows(row, 1)

            If fps_list.RowCount <= 0 Then
                Call ue_detail_add()
            End If

            '合計行を再計算
            wf_calc_syokei()
            wf_calc_tax()
            wf_calc_gokei()
        End If

    End Sub

    ''' <summary>
    ''' Inserts a blank line above the active one, with the index clamped to 0..RowCount-3, so with
    ''' the cursor on a footer row the line goes just above the subtotal. Example: RowCount 6 with
    ''' active row 5 (the total) gives row 3. Default cell values match those of ue_detail_add.
    ''' </summary>
    Public Sub ue_detail_insert()
        Dim row As Integer = fps_list.ActiveRowIndex

        If row <= 0 Then
            row = 0
        End If
        If row > fps_list.RowCount - 3 Then
            row = fps_list.RowCount - 3
        End If

        Call fps_list.AddRows(row, 1)

        fps_list.Cells(row, 5).Value = 0
        fps_list.Cells(row, 7).Value = 0
        fps_list.Cells(row, 8).Value = 0
        fps_list.Cells(row, 10).Value = 0
        fps_list.Cells(row, 11).Value = "0"
        Call Me.fp_list.SetViewportTopRow(0, row)
        fps_list.ActiveRowIndex = row
        Call fps_list.SetActiveCell(row, 0)
        Call fp_list.Select()


    End Sub

    ''' <summary>
    ''' Resets to an unsaved record: keys and the quote link are cleared, quote import is
    ''' re-enabled, and dates are set to today. The payment condition goes to the blank entry, tax
    ''' class and rounding come from the company defaults, and the rate comes from ClsGloval.gde_tax
    ''' (for example 0.08 shows as "8").
    ''' </summary>
    Private Sub ue_new()

        il_denno = Nothing
        idt_regdt = Nothing

        il_mitumori_no = Nothing
        idt_mitumori_reg_dt = Nothing
        cb_post.Enabled = True

        lbl_jutyu_no.ResetText()

        lbl_cust_name.ResetText()

        lbl_cust_cd.ResetText()

        dtp_jutyu_dt.Value = Date.Today
        txt_kenmei.ResetText()
        dtp_seikyu_dt.Value = Date.Today
        dtp_nouhin_dt.Value = Date.Today
        dtp_seikyu_yotei_dt.Value = Date.Today
        dtp_nyukin_yotei_dt.Value = Date.Today

        cbo_siharaijouken.SelectedIndex = 0


        txt_biko1.ResetText()
        txt_biko2.ResetText()
        txt_biko3.ResetText()

        lbl_taxkbn_name.Text = GetTaxKbnName(ls_taxkbn)
        lbl_tax_kbn.Text = ls_taxkbn
        lbl_tax_rate.Text = (ClsGloval.gde_tax * 100).ToString("##0")
        lbl_hasu_name.Text = GetHasusyoriName(ls_hasusyori)
        lbl_t_hasusyori.Text = ls_hasusyori

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Removes every detail line but keeps the three footer rows, then adds one blank line at
        ' row 0 and zeroes the subtotal, tax and total.
        If fps_list.RowCount - 3 > 0 Then
            fps_list.RemoveRows(0, fps_list.RowCount - 3)
        End If

        fps_list.AddRows(0, 1)
        fps_list.Cells(0, 5).Value = 0
        fps_list.Cells(0, 7).Value = 0
        fps_list.Cells(0, 8).Value = 0
        fps_list.Cells(0, 10).Value = 0
        fps_list.Cells(0, 11).Value = "0"

        fps_list.Cells(fps_list.RowCount - 3, 8).Value = 0
        fps_list.Cells(fps_list.RowCount - 2, 8).Value = 0
        fps_list.Cells(fps_list.RowCount - 1, 8).Value = 0

        ' The snapshot is taken after the reset, so CheckEdit reports no change until the user
        ' edits a header control.
        ib_modflg = False

        Call CheckOrginal(Me.Panel2)

        dtp_jutyu_dt.Select()


    End Sub

    ''' <summary>
    ''' Validation that ue_update runs before any database work. It returns False after showing a
    ''' message and focusing the control that needs fixing.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        If lbl_cust_cd.Text = "" Then
            MessageBox.Show("お客様が入力されていません。", "確認")
            cb_cust.Select()
            Return False
        End If

        ' SelectedIndex indexes ListSiharai directly; index 0 holds the blank code, so having no
        ' choice fails here.
        If ListSiharai(cbo_siharaijouken.SelectedIndex) = "" Then
            MessageBox.Show("支払条件が入力されていません。", "確認")
            cbo_siharaijouken.Select()
            Return False
        End If

        '空行の削除
        Dim i As Integer = 0
        Do While i < fps_list.RowCount - 3
            Dim strDenno As String
            If Not IsNothing(fps_list.Cells(i, 9).Value) Then
                strDenno = fps_list.Cells(i, 9).Value.ToString
            Else
                strDenno = Nothing
            End If

            If strDenno = Nothing And fps_list.Cells(i, 10).Value = 0 Then
                fps_list.RemoveRows(i, 1)
                i = i - 1
            End If

            i = i + 1
        Loop

        ' At least one detail line must survive; a fresh blank line is added so the user has
        ' somewhere to type.
        If fps_list.RowCount - 3 <= 0 Then
            MessageBox.Show("明細行を1行以上入力してください。", "確認")
            Call ue_detail_add()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Opens the search dialog; on OK the form is reset and the chosen key is loaded.
    ''' </summary>
    Public Sub ue_query()

        Dim frm As New Frm_search_jutyu
        frm.ShowDialog()

        If frm.DialogResult = Windows.Forms.DialogResult.OK Then

            Call ue_new()

            Call ue_retrieve(frm.il_denno, frm.idt_regdt)

            frm.Dispose()

        Else
            frm.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Loads one header and its lines with a single query. The LEFT OUTER JOIN keeps the header
    ''' even without lines, and each result row yields one grid line in sort_no order. Header fields
    ''' and tax come from the first row only. On query failure it returns before touching the grid.
    ''' </summary>
    Private Sub ue_retrieve(denno As Long, regdt As Date)


        Dim strSQL As String = ""

        strSQL = "SELECT t_jutyu_h.Customer_id, t_jutyu_h.kenmei, t_jutyu_h.jutyu_dt, t_jutyu_h.seikyu_dt, " & vbCrLf
        strSQL += "t_jutyu_h.nouhin_dt, t_jutyu_h.seikyu_yotei_dt, t_jutyu_h.nyukin_yotei_dt, t_jutyu_h.seikyu_print_flg, " & vbCrLf
        strSQL += "t_jutyu_h.tax_kbn, t_jutyu_h.tax_rate, t_jutyu_h.t_hasusyori, t_jutyu_h.tax, " & vbCrLf
        strSQL += "t_jutyu_h.biko1, t_jutyu_h.biko2, t_jutyu_h.biko3, t_jutyu_d.row_no, t_jutyu_d.sort_no, " & vbCrLf
        strSQL += "t_jutyu_d.koumoku, t_jutyu_d.syohin_cd, t_jutyu_d.syohin_name, t_jutyu_d.suryo, t_jutyu_d.tanka, " & vbCrLf
        strSQL += "t_jutyu_d.amount, t_jutyu_d.tani, Customer.Customer_name, t_jutyu_d.syo_flg, t_jutyu_h.siharaijouken " & vbCrLf
        strSQL += "FROM t_jutyu_h LEFT OUTER JOIN t_jutyu_d ON " & vbCrLf
        strSQL += "t_jutyu_h.company_cd = t_jutyu_d.company_cd AND " & vbCrLf
        strSQL += "t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no AND " & vbCrLf
        strSQL += "t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt " & vbCrLf
        strSQL += "LEFT OUTER JOIN Customer ON t_jutyu_h.company_cd = Customer.company_cd AND " & vbCrLf
        strSQL += "t_jutyu_h.Customer_id = Customer.Customer_id " & vbCrLf


        strSQL += "WHERE t_jutyu_h.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        strSQL += "t_jutyu_h.jutyu_no = " & denno.ToString & " and" & vbCrLf
        strSQL += "t_jutyu_h.jutyu_reg_dt = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' " & vbCrLf

        strSQL += "ORDER BY sort_no"

        Dim rsdataset As New DataSet

        If modMSSSql.MySqlSelect(strSQL, rsdataset, True) = False Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Same reset as in ue_new: the detail lines are removed and only the footer rows are kept.
        If fps_list.RowCount - 3 > 0 Then
            fps_list.RemoveRows(0, fps_list.RowCount - 3)
        End If

        Dim row_i As Integer = 0

        fp_list.ResumeLayout(False)

        ' The keys are adopted only when the header exists; an empty result leaves only the footer
        ' rows and il_denno unchanged.
        If rsdataset.Tables(0).Rows.Count > 0 Then

            il_denno = denno
            idt_regdt = regdt

            lbl_jutyu_no.Text = il_denno.ToString("000000")

            For Each dtrow As DataRow In rsdataset.Tables(0).Rows
                If row_i = 0 Then
                    lbl_cust_cd.Text = dtrow("Customer_id").ToString
                    lbl_cust_name.Text = BlankCheckValue(dtrow("Customer_name"), TypeS.Str)
                    dtp_jutyu_dt.Value = Convert.ToDateTime(dtrow("jutyu_dt")).Date
                    txt_kenmei.Text = BlankCheckValue(dtrow("kenmei"), TypeS.Str)
                    dtp_seikyu_dt.Value = Convert.ToDateTime(dtrow("seikyu_dt")).Date
                    dtp_nouhin_dt.Value = Convert.ToDateTime(dtrow("nouhin_dt")).Date
                    dtp_seikyu_yotei_dt.Value = Convert.ToDateTime(dtrow("seikyu_yotei_dt")).Date
                    dtp_nyukin_yotei_dt.Value = Convert.ToDateTime(dtrow("nyukin_yotei_dt")).Date
                    '支払条件
                    If ListSiharai.IndexOf(dtrow("siharaijouken").ToString()) < 0 Then
                        Me.cbo_siharaijouken.SelectedIndex = 0
                    Else
                        Me.cbo_siharaijouken.SelectedIndex = ListSiharai.IndexOf(dtrow("siharaijouken").ToString())
                    End If
                    txt_biko1.Text = BlankCheckValue(dtrow("biko1"), TypeS.Str)
                    txt_biko2.Text = BlankCheckValue(dtrow("biko2"), TypeS.Str)
                    txt_biko3.Text = BlankCheckValue(dtrow("biko3"), TypeS.Str)
                    lbl_tax_kbn.Text = dtrow("tax_kbn").ToString
                    lbl_taxkbn_name.Text = GetTaxKbnName(dtrow("tax_kbn").ToString)
                    lbl_tax_rate.Text = (Convert.ToDecimal(dtrow("tax_rate")) * 100).ToString("##0")
                    lbl_t_hasusyori.Text = dtrow("t_hasusyori").ToString()
                    lbl_hasu_name.Text = GetHasusyoriName(dtrow("t_hasusyori").ToString())
                    If dtrow("seikyu_print_flg").ToString() = "1" Then
                        ckb_seikyu.Checked = True
                    Else
                        ckb_seikyu.Checked = False
                    End If
                    ' The stored tax goes into the tax row first. AddRows below inserts above it
                    ' at row_i, so RowCount-2 keeps pointing at it. wf_calc_tax later recalculates
                    ' it from the loaded rate.
                    fps_list.Cells(fps_list.RowCount - 2, 8).Value = Convert.ToDecimal(dtrow("tax"))

                End If

                fps_list.AddRows(row_i, 1)
                fps_list.Cells(row_i, 0).Value = BlankCheckValue(dtrow("koumoku"), TypeS.Str)
                fps_list.Cells(row_i, 1).Value = BlankCheckValue(dtrow("syohin_cd"), TypeS.Str)
                fps_list.Cells(row_i, 3).Value = BlankCheckValue(dtrow("syohin_name"), TypeS.Str)
                fps_list.Cells(row_i, 5).Value = BlankCheckValue(dtrow("suryo"), TypeS.Num)
                fps_list.Cells(row_i, 6).Value = BlankCheckValue(dtrow("tani"), TypeS.Str)
                fps_list.Cells(row_i, 7).Value = BlankCheckValue(dtrow("tanka"), TypeS.Num)
                fps_list.Cells(row_i, 8).Value = BlankCheckValue(dtrow("amount"), TypeS.Num)
                ' A row_no in hidden column 9 marks the line as existing in t_jutyu_d. Flag 0 in
                ' column 10 means unchanged, so a later save only rewrites its sort_no unless it
                ' gets edited.
                fps_list.Cells(row_i, 9).Value = dtrow("row_no")
                fps_list.Cells(row_i, 10).Value = 0
                fps_list.Cells(row_i, 11).Value = BlankCheckValue(dtrow("syo_flg"), TypeS.Str)
                row_i += 1

            Next
        End If

        fp_list.ResumeLayout(True)

        '合計行を再計算
        wf_calc_syokei()
        wf_calc_tax()
        wf_calc_gokei()

        ' The loaded state becomes the new baseline: the grid flag is cleared, the header snapshot
        ' is retaken and quote import is disabled.
        ib_modflg = False
        Call CheckOrginal(Me.Panel2)

        cb_post.Enabled = False

        dtp_jutyu_dt.Select()

    End Sub

    ''' <summary>
    ''' Saves when the grid flag or the header snapshot shows a change. Everything runs on one
    ''' OleDbConnection and transaction: optional number allocation, the header INSERT or UPDATE,
    ''' then one statement per detail line. Any failure rolls back; for a never-saved record
    ''' il_denno and idt_regdt return to Nothing so the next try allocates again. Returns True on
    ''' success and also when nothing changed.
    ''' </summary>
    Private Function ue_update() As Boolean

        'データーチェック、ＯＫならＤＢ更新処理
        Dim rowno As Integer
        Dim cnRead As New System.Data.OleDb.OleDbConnection
        Dim tran As System.Data.OleDb.OleDbTransaction

        ' With no change, the database block is skipped, but the completion message and reload
        ' below still run.
        If ib_modflg = True OrElse Me.CheckEdit(Me.Panel2) = False Then
            If ue_preupdate() = False Then
                Return False
            End If

            If (modMSSSql.MSSSqlConnect(cnRead, True)) = False Then
                Return False
            End If

            Try
                cnRead.Open()
            Catch ex As Exception
                If cnRead.State = ConnectionState.Open Then
                    cnRead.Close()
                End If
                MessageBox.Show("接続に失敗しました。")
                Return False
            End Try

            Me.Cursor = Cursors.WaitCursor
            tran = cnRead.BeginTransaction       'トランザクション開始

            Try
                Dim sqlcmd As String = ""
                Dim sqlParm(22) As String
                Dim sqlValue(22) As String

                Dim dt_now As DateTime = DateTime.Now
                Dim tax_rate As Decimal = 0
                ' The rate label holds a percentage, so "10" becomes 0.10 for tax_rate.
                tax_rate = Convert.ToDecimal(BlankCheckValue(lbl_tax_rate.Text, TypeS.Num)) / 100

                Dim ls_flg As String = ""
                If ckb_seikyu.Checked = True Then
                    ls_flg = "1"
                Else
                    ls_flg = "0"
                End If

                ' il_denno 0 means a new record. f_get_denno receives the open connection and
                ' transaction and fills il_denno by reference. The save time becomes idt_regdt,
                ' the second key part.
                If il_denno = Nothing Then
                    If f_get_denno("ju", "ju", "受注番号", il_denno, ClsGloval.gs_company, "2", cnRead, tran) = False Then
                        tran.Rollback()
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    idt_regdt = dt_now

                    sqlcmd = "INSERT INTO t_jutyu_h ( company_cd, jutyu_no, jutyu_reg_dt, mitumori_no, mitumori_reg_dt, Customer_id, " & vbCrLf
                    sqlcmd += "kenmei, jutyu_dt, seikyu_dt, seikyu_yotei_dt, nyukin_yotei_dt, nouhin_dt, seikyu_print_flg, " & vbCrLf
                    sqlcmd += "tax_kbn, tax_rate, t_hasusyori, tax, biko1, biko2, biko3, toroku_dt, koshin_dt, siharaijouken ) " & vbCrLf
                    ' OLE DB binds ? markers by position, not by name, so the sqlValue order must
                    ' match the column list exactly: 23 columns, indexes 0 to 22.
                    sqlcmd += "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

                    sqlParm(0) = "company_cd"
                    sqlValue(0) = ClsGloval.gs_company
                    sqlParm(1) = "jutyu_no"
                    sqlValue(1) = il_denno.ToString
                    sqlParm(2) = "jutyu_reg_dt"
                    sqlValue(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                    sqlParm(3) = "mitumori_no"
                    ' mitumori_no and mitumori_reg_dt are sent as Nothing unless the record was
                    ' copied from a quote.
                    If il_mitumori_no = Nothing Then
                        sqlValue(3) = Nothing
                    Else
                        sqlValue(3) = il_mitumori_no.ToString
                    End If

                    sqlParm(4) = "mitumori_reg_dt"
                    If idt_mitumori_reg_dt = Nothing Then
                        sqlValue(4) = Nothing
                    Else
                        sqlValue(4) = idt_mitumori_reg_dt.ToString("yyyy/MM/dd HH:mm:ss")
                    End If

                    sqlParm(5) = "Customer_id"
                    sqlValue(5) = lbl_cust_cd.Text
                    sqlParm(6) = "kenmei"
                    Dim ls_kenmei As String = ""
                    ls_kenmei = txt_kenmei.Text
                    sqlValue(6) = ls_kenmei
                    sqlParm(7) = "jutyu_dt"
                    sqlValue(7) = Me.dtp_jutyu_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(8) = "seikyu_dt"
                    sqlValue(8) = Me.dtp_seikyu_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(9) = "seikyu_yotei_dt"
                    sqlValue(9) = Me.dtp_seikyu_yotei_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(10) = "nyukin_yotei_dt"
                    sqlValue(10) = Me.dtp_nyukin_yotei_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(11) = "nouhin_dt"
                    sqlValue(11) = Me.dtp_nouhin_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(12) = "seikyu_print_flg"
                    sqlValue(12) = ls_flg
                    sqlParm(13) = "tax_kbn"
                    sqlValue(13) = lbl_tax_kbn.Text
                    sqlParm(14) = "tax_rate"
                    sqlValue(14) = tax_rate.ToString
                    sqlParm(15) = "t_hasusyori"
                    sqlValue(15) = lbl_t_hasusyori.Text
                    sqlParm(16) = "tax"
                    ' The tax value is taken from the grid's tax row, not recomputed here.
                    sqlValue(16) = fps_list.Cells(fps_list.RowCount - 2, 8).Value.ToString
                    sqlParm(17) = "biko1"
                    sqlValue(17) = txt_biko1.Text
                    sqlParm(18) = "biko2"
                    sqlValue(18) = txt_biko2.Text
                    sqlParm(19) = "biko3"
                    sqlValue(19) = txt_biko3.Text
                    sqlParm(20) = "toroku_dt"
                    sqlValue(20) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")

                    sqlParm(21) = "koshin_dt"
                    sqlValue(21) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")

                    sqlParm(22) = "siharaijouken"
                    ' Stores the code from ListSiharai at the combo's index, not the displayed
                    ' name.
                    sqlValue(22) = ListSiharai(cbo_siharaijouken.SelectedIndex)

                Else
                    ' Update path: 20 values, with the SET columns in order and the three key
                    ' parts last for the WHERE clause. The header's quote link and toroku_dt are
                    ' left as they are.
                    ReDim sqlParm(19)
                    ReDim sqlValue(19)

                    ReDim sqlParm(19)
                    ReDim sqlValue(19)

                    sqlcmd = "UPDATE t_jutyu_h SET Customer_id = ?, kenmei = ?, jutyu_dt = ?, seikyu_dt = ?, seikyu_yotei_dt = ?, " & vbCrLf
                    sqlcmd += "nyukin_yotei_dt = ?, nouhin_dt = ?, seikyu_print_flg = ?, tax_kbn = ?, tax_rate = ?, " & vbCrLf
                    sqlcmd += "t_hasusyori = ?, tax = ?, biko1 = ?, biko2 = ?, biko3 = ?, koshin_dt = ?, siharaijouken = ? " & vbCrLf
                    sqlcmd += "WHERE company_cd = ? AND jutyu_no = ? AND jutyu_reg_dt = ? "


                    sqlParm(0) = "Customer_id"
                    sqlValue(0) = lbl_cust_cd.Text
                    sqlParm(1) = "kenmei"
                    Dim ls_kenmei As String = ""
                    ls_kenmei = txt_kenmei.Text
                    sqlValue(1) = ls_kenmei
                    sqlParm(2) = "jutyu_dt"
                    sqlValue(2) = Me.dtp_jutyu_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(3) = "seikyu_dt"
                    sqlValue(3) = Me.dtp_seikyu_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(4) = "seikyu_yotei_dt"
                    sqlValue(4) = Me.dtp_seikyu_yotei_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(5) = "nyukin_yotei_dt"
                    sqlValue(5) = Me.dtp_nyukin_yotei_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(6) = "nouhin_dt"
                    sqlValue(6) = Me.dtp_nouhin_dt.Value.ToString("yyyy/MM/dd")
                    sqlParm(7) = "seikyu_print_flg"
                    sqlValue(7) = ls_flg
                    sqlParm(8) = "tax_kbn"
                    sqlValue(8) = lbl_tax_kbn.Text
                    sqlParm(9) = "tax_rate"
                    sqlValue(9) = tax_rate.ToString
                    sqlParm(10) = "t_hasusyori"
                    sqlValue(10) = lbl_t_hasusyori.Text
                    sqlParm(11) = "tax"
                    sqlValue(11) = fps_list.Cells(fps_list.RowCount - 2, 8).Value.ToString
                    sqlParm(12) = "biko1"
                    sqlValue(12) = txt_biko1.Text
                    sqlParm(13) = "biko2"
                    sqlValue(13) = txt_biko2.Text
                    sqlParm(14) = "biko3"
                    sqlValue(14) = txt_biko3.Text
                    sqlParm(15) = "koshin_dt"
                    sqlValue(15) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")

                    sqlParm(16) = "siharaijouken"
                    sqlValue(16) = ListSiharai(cbo_siharaijouken.SelectedIndex)

                    sqlParm(17) = "company_cd"
                    sqlValue(17) = ClsGloval.gs_company
                    sqlParm(18) = "jutyu_no"
                    sqlValue(18) = il_denno.ToString
                    sqlParm(19) = "jutyu_reg_dt"
                    sqlValue(19) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                End If

                If sqlcmd <> "" Then
                    If modMSSSql.ParmExecuteTranSaction(sqlcmd, sqlParm, sqlValue, cnRead, tran, True) = False Then
                        tran.Rollback()
                        If cnRead.State = ConnectionState.Open Then
                            cnRead.Close()
                        End If
                        Me.Cursor = Cursors.Default
                        ' An empty number label means this record was never saved; clearing the
                        ' keys keeps it new so a retry inserts again.
                        If lbl_jutyu_no.Text = "" Then
                            il_denno = Nothing
                            idt_regdt = Nothing
                        End If
                        Return False
                    End If
                End If


                ' New lines get row_no values above the current maximum. With a maximum of 7 they
                ' are numbered 8, 9 and so on; with no lines stored, 0 comes back and numbering
                ' starts at 1.
                If GetMaxRow(rowno) = False Then
                    tran.Rollback()
                    Me.Cursor = Cursors.Default
                    If lbl_jutyu_no.Text = "" Then
                        il_denno = Nothing
                        idt_regdt = Nothing
                    End If
                    MessageBox.Show("行番号の最大値の取得に失敗しました。")
                    Return False
                End If
                rowno += 1
                ' Walks the detail lines only (0 to RowCount-4). sort_no is always the grid
                ' position plus one, so insertions and deletions renumber every line.
                For i As Integer = 0 To fps_list.RowCount - 4
                    ' A line with no row_no is inserted with the next row_no, and the counter then
                    ' advances.
                    If BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str).ToString = "" Then

                        ReDim sqlParm(14)
                        ReDim sqlValue(14)

                        ReDim sqlParm(14)
                        ReDim sqlValue(14)


                        sqlcmd = "INSERT INTO t_jutyu_d ( company_cd, jutyu_no, jutyu_reg_dt, row_no, sort_no, koumoku, " & vbCrLf
                        sqlcmd += "syohin_cd, syohin_name, suryo, tanka, amount, tani, syo_flg, toroku_dt, koshin_dt ) " & vbCrLf
                        sqlcmd += "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

                        sqlParm(0) = "company_cd"
                        sqlValue(0) = ClsGloval.gs_company
                        sqlParm(1) = "jutyu_no"
                        sqlValue(1) = il_denno.ToString
                        sqlParm(2) = "jutyu_reg_dt"
                        sqlValue(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                        sqlParm(3) = "row_no"
                        sqlValue(3) = rowno.ToString
                        sqlParm(4) = "sort_no"
                        sqlValue(4) = (i + 1).ToString
                        sqlParm(5) = "koumoku"
                        sqlValue(5) = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str)
                        sqlParm(6) = "syohin_cd"
                        sqlValue(6) = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str)
                        sqlParm(7) = "syohin_name"
                        sqlValue(7) = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str)
                        sqlParm(8) = "suryo"
                        sqlValue(8) = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Num)
                        sqlParm(9) = "tanka"
                        sqlValue(9) = BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Num)

                        sqlParm(10) = "amount"
                        sqlValue(10) = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num)

                        sqlParm(11) = "tani"
                        sqlValue(11) = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)
                        sqlParm(12) = "syo_flg"
                        sqlValue(12) = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)
                        sqlParm(13) = "toroku_dt"
                        sqlValue(13) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")
                        sqlParm(14) = "koshin_dt"
                        sqlValue(14) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")
                        rowno += 1
                    Else
                        ' An existing line that was edited (flag 1) has all its values rewritten.
                        If fps_list.Cells(i, 10).Value = 1 Then
                            ReDim sqlParm(13)
                            ReDim sqlValue(13)

                            ReDim sqlParm(13)
                            ReDim sqlValue(13)

                            sqlcmd = "UPDATE t_jutyu_d SET sort_no = ?, koumoku = ?, syohin_cd = ?, syohin_name = ?, " & vbCrLf
                            sqlcmd += "suryo = ?, tanka = ?, amount = ?, tani = ?, syo_flg = ?, koshin_dt = ? " & vbCrLf
                            sqlcmd += "WHERE company_cd = ? AND jutyu_no = ? AND jutyu_reg_dt = ? AND row_no = ?"

                            sqlParm(0) = "sort_no"
                            sqlValue(0) = (i + 1).ToString

                            sqlParm(1) = "koumoku"
                            sqlValue(1) = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str)
                            sqlParm(2) = "syohin_cd"
                            sqlValue(2) = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str)
                            sqlParm(3) = "syohin_name"
                            sqlValue(3) = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str)
                            sqlParm(4) = "suryo"
                            sqlValue(4) = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Num)
                            sqlParm(5) = "tanka"
                            sqlValue(5) = BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Num)
                            sqlParm(6) = "amount"
                            sqlValue(6) = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num)
                            sqlParm(7) = "tani"
                            sqlValue(7) = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)
                            sqlParm(8) = "syo_flg"
                            sqlValue(8) = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)

                            sqlParm(9) = "koshin_dt"
                            sqlValue(9) = dt_now.ToString("yyyy/MM/dd HH:mm:ss")
                            sqlParm(10) = "company_cd"
                            sqlValue(10) = ClsGloval.gs_company
                            sqlParm(11) = "jutyu_no"
                            sqlValue(11) = il_denno.ToString
                            sqlParm(12) = "jutyu_reg_dt"
                            sqlValue(12) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                            sqlParm(13) = "row_no"
                            ' The existing row_no comes from hidden column 9.
                            sqlValue(13) = fps_list.Cells(i, 9).Value

                        Else
                            ' An existing, untouched line gets only its sort_no updated, to follow
                            ' its new position.
                            ReDim sqlParm(4)
                            ReDim sqlValue(4)

                            ReDim sqlParm(4)
                            ReDim sqlValue(4)

                            sqlcmd = "UPDATE t_jutyu_d SET sort_no = ? " & vbCrLf
                            sqlcmd += "WHERE company_cd = ? AND jutyu_no = ? AND jutyu_reg_dt = ? AND row_no = ?"

                            sqlParm(0) = "sort_no"
                            sqlValue(0) = (i + 1).ToString
                            sqlParm(1) = "company_cd"
                            sqlValue(1) = ClsGloval.gs_company
                            sqlParm(2) = "jutyu_no"
                            sqlValue(2) = il_denno.ToString
                            sqlParm(3) = "jutyu_reg_dt"
                            sqlValue(3) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                            sqlParm(4) = "row_no"
                            sqlValue(4) = fps_list.Cells(i, 9).Value
                        End If
                    End If

                    If sqlcmd <> "" Then
                        If modMSSSql.ParmExecuteTranSaction(sqlcmd, sqlParm, sqlValue, cnRead, tran, True) = False Then
                            tran.Rollback()
                            Me.Cursor = Cursors.Default
                            If cnRead.State = ConnectionState.Open Then
                                cnRead.Close()
                            End If
                            If lbl_jutyu_no.Text = "" Then
                                il_denno = Nothing
                                idt_regdt = Nothing
                            End If
                            Return False
                        End If
                    End If
                Next
                ' The number label is filled only after the commit; the failure paths test that
                ' label to tell a new record from a saved one.
                tran.Commit()

                If lbl_jutyu_no.Text = "" Then
                    lbl_jutyu_no.Text = il_denno.ToString("000000")
                End If

            Catch ex As Exception
                ' Any exception rolls back and keeps the new-record state as above; Finally closes
                ' the connection on every path.
                tran.Rollback()
                Me.Cursor = Cursors.Default
                If lbl_jutyu_no.Text = "" Then
                    il_denno = Nothing
                    idt_regdt = Nothing
                End If
                MessageBox.Show(ex.Message)
                Return False
            Finally
                If cnRead.State = ConnectionState.Open Then
                    cnRead.Close()
                End If
            End Try


            cnRead.Dispose()
            Me.Cursor = Cursors.Default

        End If

        ' ue_retrieve at the end reloads the saved record, which gives new lines their row_no and
        ' clears the grid flag and snapshot again.
        ib_modflg = True
        Call CheckOrginal(Me.Panel2)

        Call sWaitTime(1000, "保存しました")

        ue_retrieve(il_denno, idt_regdt)

        Return True

    End Function

    ''' <summary>
    ''' Returns the highest row_no stored for the current key through maxrow; a NULL MAX (no lines)
    ''' yields 0. It is called while the save transaction is open, but its query goes through
    ''' MySqlSelect, which is not given cnRead or tran.
    ''' </summary>
    Private Function GetMaxRow(ByRef maxrow As Integer) As Boolean

        Dim rsdataset As New DataSet
        Dim strSQL As String

        strSQL = "SELECT MAX(row_no) maxrow FROM t_jutyu_d "
        strSQL += "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
        strSQL += "jutyu_reg_dt = '" & idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' AND "
        strSQL += "jutyu_no = " & il_denno.ToString

        If modMSSSql.MySqlSelect(strSQL, rsdataset, True) = False Then
            Return False
        Else
            For Each dtrow As DataRow In rsdataset.Tables(0).Rows
                If Not dtrow("maxrow").ToString = Nothing Then
                    maxrow = dtrow("maxrow")
                Else
                    maxrow = 0
                End If
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Printing requires a saved record with no pending changes, so the output matches the
    ''' database.
    ''' </summary>
    Public Sub ue_print()

        If Me.il_denno = Nothing Then
            Exit Sub
        End If

        If Me.CheckEdit(Me.Panel2) = False Or ib_modflg = True Then
            MessageBox.Show("表示されているデータには変更が加えられています。" & vbNewLine &
                            "保存後に印刷を行ってください。", "確認")
            Exit Sub
        End If

        Dim frm As New Frm_print_select

        frm.ShowDialog()

        If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
            frm.Dispose()
            Exit Sub
        End If

        Dim main_title As String

        ' Frm_print_select reports its choice in is_print. "Seikyusyo" selects one title and
        ' anything else selects the other, and is_print is passed on as the list name.
        If frm.is_print = "Seikyusyo" Then
            main_title = "請求書"
        Else
            main_title = "納品書"
        End If
        Dim list_name As String = frm.is_print

        frm.Dispose()

        Dim preview As New Frm_Preview
        preview.SetValue(ClsGloval)

        preview.w_title = main_title
        preview.list_name = list_name
        preview.il_denno = Me.il_denno
        ' Round-trips the key through the seconds-precision format, so the preview gets the same
        ' value the SQL uses, without any milliseconds left by DateTime.Now.
        preview.idt_regdt = Date.Parse(Me.idt_regdt.ToString("yyyy/MM/dd HH:mm:ss"))

        preview.ShowDialog()

        preview.Dispose()

        ' Reloads the record so the screen reflects the database after the preview closes.
        ue_retrieve(Me.il_denno, Me.idt_regdt)


    End Sub

    ''' <summary>
    ''' Opens the quote search with this form as parent; on OK the form is reset and the chosen
    ''' quote is copied in as an unsaved record.
    ''' </summary>
    Private Sub ue_query_mitumori()

        Dim frm As New Frm_search_mitumori
        frm.ParentFrm = EnumParentFrm.Jutyu
        frm.ShowDialog()

        If frm.DialogResult = Windows.Forms.DialogResult.OK Then

            Call ue_new()

            Call wf_copy_mitumori(frm.il_denno, frm.idt_regdt)

            frm.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Copies a quote's customer, subject, payment condition, tax settings and lines into the form.
    ''' Column 9 is left empty so every line is inserted on save, and column 10 is set to 1 so none
    ''' is dropped as empty. Quote dates are selected but not copied; the date pickers keep today's
    ''' date from ue_new.
    ''' </summary>
    Private Sub wf_copy_mitumori(denno As Long, regdt As Date)

        Dim strSQL As String = ""

        strSQL = "SELECT t_mitumori_h.Customer_id, t_mitumori_h.kenmei, t_mitumori_h.sakusei_dt, t_mitumori_h.teisyutu_dt, " & vbCrLf
        strSQL += "t_mitumori_h.yukoukigen, t_mitumori_h.ukewatasi, t_mitumori_h.nouki, t_mitumori_h.siharaijouken, " & vbCrLf
        strSQL += "t_mitumori_h.tax_kbn, t_mitumori_h.tax_rate, t_mitumori_h.t_hasusyori, t_mitumori_h.tax, " & vbCrLf
        strSQL += "t_mitumori_h.biko1, t_mitumori_h.biko2, t_mitumori_h.biko3, t_mitumori_d.row_no, t_mitumori_d.sort_no, " & vbCrLf
        strSQL += "t_mitumori_d.koumoku, t_mitumori_d.syohin_cd, t_mitumori_d.syohin_name, t_mitumori_d.suryo, t_mitumori_d.tanka, " & vbCrLf
        strSQL += "t_mitumori_d.amount, t_mitumori_d.tani, Customer.Customer_name, t_mitumori_d.syo_flg " & vbCrLf
        strSQL += "FROM t_mitumori_h LEFT OUTER JOIN t_mitumori_d ON " & vbCrLf
        strSQL += "t_mitumori_h.company_cd = t_mitumori_d.company_cd AND " & vbCrLf
        strSQL += "t_mitumori_h.mitumori_no = t_mitumori_d.mitumori_no AND " & vbCrLf
        strSQL += "t_mitumori_h.reg_dt = t_mitumori_d.reg_dt " & vbCrLf
        strSQL += "LEFT OUTER JOIN Customer ON t_mitumori_h.company_cd = Customer.company_cd AND " & vbCrLf
        strSQL += "t_mitumori_h.Customer_id = Customer.Customer_id " & vbCrLf


        strSQL += "WHERE t_mitumori_h.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        strSQL += "t_mitumori_h.mitumori_no = " & denno.ToString & " and" & vbCrLf
        strSQL += "t_mitumori_h.reg_dt = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' " & vbCrLf

        strSQL += "ORDER BY sort_no"

        Dim rsdataset As New DataSet

        If modMSSSql.MySqlSelect(strSQL, rsdataset, True) = False Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        If fps_list.RowCount - 3 > 0 Then
            fps_list.RemoveRows(0, fps_list.RowCount - 3)
        End If

        Dim row_i As Integer = 0

        fp_list.ResumeLayout(False)

        If rsdataset.Tables(0).Rows.Count > 0 Then

            ' The quote key is kept for the header INSERT in ue_update.
            il_mitumori_no = denno
            idt_mitumori_reg_dt = regdt

            For Each dtrow As DataRow In rsdataset.Tables(0).Rows
                If row_i = 0 Then
                    lbl_cust_cd.Text = dtrow("Customer_id").ToString
                    lbl_cust_name.Text = BlankCheckValue(dtrow("Customer_name"), TypeS.Str)
                    txt_kenmei.Text = BlankCheckValue(dtrow("kenmei"), TypeS.Str)
                    If ListSiharai.IndexOf(dtrow("siharaijouken").ToString()) < 0 Then
                        Me.cbo_siharaijouken.SelectedIndex = 0
                    Else
                        Me.cbo_siharaijouken.SelectedIndex = ListSiharai.IndexOf(dtrow("siharaijouken").ToString())
                    End If
                    lbl_tax_kbn.Text = dtrow("tax_kbn").ToString
                    lbl_taxkbn_name.Text = GetTaxKbnName(dtrow("tax_kbn").ToString)
                    lbl_tax_rate.Text = (Convert.ToDecimal(dtrow("tax_rate")) * 100).ToString("##0")
                    lbl_t_hasusyori.Text = dtrow("t_hasusyori").ToString()
                    lbl_hasu_name.Text = GetHasusyoriName(dtrow("t_hasusyori").ToString())
                    fps_list.Cells(fps_list.RowCount - 2, 8).Value = Convert.ToDecimal(dtrow("tax"))

                End If

                fps_list.AddRows(row_i, 1)
                fps_list.Cells(row_i, 0).Value = BlankCheckValue(dtrow("koumoku"), TypeS.Str)
                fps_list.Cells(row_i, 1).Value = BlankCheckValue(dtrow("syohin_cd"), TypeS.Str)
                fps_list.Cells(row_i, 3).Value = BlankCheckValue(dtrow("syohin_name"), TypeS.Str)
                fps_list.Cells(row_i, 5).Value = BlankCheckValue(dtrow("suryo"), TypeS.Num)
                fps_list.Cells(row_i, 6).Value = BlankCheckValue(dtrow("tani"), TypeS.Str)
                fps_list.Cells(row_i, 7).Value = BlankCheckValue(dtrow("tanka"), TypeS.Num)
                fps_list.Cells(row_i, 8).Value = BlankCheckValue(dtrow("amount"), TypeS.Num)
                fps_list.Cells(row_i, 10).Value = 1
                fps_list.Cells(row_i, 11).Value = BlankCheckValue(dtrow("syo_flg"), TypeS.Str)

                row_i += 1

            Next
        End If

        fp_list.ResumeLayout(True)

        '合計行を再計算
        wf_calc_syokei()
        wf_calc_tax()

        ' Marks the copy as changed so that closing the form prompts to save; the header snapshot
        ' stays as ue_new left it.
        ib_modflg = True

        dtp_jutyu_dt.Select()

    End Sub

    ''' <summary>
    ''' Customer lookup; the dialog raises Select_Customer for the chosen entry.
    ''' </summary>
    Private Sub cb_cust_Click(sender As System.Object, e As System.EventArgs) Handles cb_cust.Click
        Dim frmCust As New PremiumCmnForm.FrmLookupCust
        frmCust.SetValue(ClsGloval)
        AddHandler frmCust.Select_Customer, AddressOf Select_Customer
        frmCust.ShowDialog()

        dtp_jutyu_dt.Select()

    End Sub

    ''' <summary>
    ''' Sets the customer and, when its master record is found, its tax class and rounding code. All
    ''' line amounts are then recomputed, because rounding affects each amount. id must parse as a
    ''' 64-bit integer or Convert.ToInt64 throws. Because CheckEdit snapshots labels, the label
    ''' change counts as an edit.
    ''' </summary>
    Private Sub Select_Customer(id As String, name As String, add1 As String)

        lbl_cust_cd.Text = id
        lbl_cust_name.Text = name
        Dim cls_cust As New Cls_customer
        If cls_cust.SearchKeyCustomer(Convert.ToInt64(id), ClsGloval.gs_company, Nothing, Nothing) = True Then
            lbl_taxkbn_name.Text = GetTaxKbnName(cls_cust.Ctax_kbn)
            lbl_tax_kbn.Text = cls_cust.Ctax_kbn
            lbl_hasu_name.Text = GetHasusyoriName(cls_cust.Chasusyori)
            lbl_t_hasusyori.Text = cls_cust.Chasusyori
        End If
        cls_cust.Dispose()

        '先に税区分の設定を行っておく　税区分の再設定後に金額計算

        Call wf_calc_amount_all()

    End Sub


    Private Sub cb_print_Click(sender As System.Object, e As System.EventArgs) Handles cb_print.Click
        Call ue_print()
    End Sub

    ''' <summary>
    ''' Maps Enter and the shortcut F-keys to no action while the grid or a child of it has focus.
    ''' This way the grid's built-in handling does not compete with fp_list_KeyDown and the form's
    ''' KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()

        Dim myInputMap As New FarPoint.Win.Spread.InputMap
        myInputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        myInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


    End Sub

    ''' <summary>
    ''' Column 2 opens the product lookup for the clicked line; column 4 searches earlier detail
    ''' lines by product name.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Dim lscd As String
        Dim lsname As String

        Select Case e.Column
            Case 2  '商品選択
                ' Select_Syohin writes into ActiveRowIndex, so the clicked row must become active
                ' before the dialog opens.
                fps_list.ActiveRowIndex = e.Row

                lscd = fps_list.Cells(e.Row, 1).Value

                Dim frm_lusyohin As New PremiumCmnForm.Frm_lookup_syohin
                frm_lusyohin.SetValue(ClsGloval)

                frm_lusyohin.is_cd = lscd

                frm_lusyohin.is_custcd = lbl_cust_cd.Text

                AddHandler frm_lusyohin.Click_Syohin, AddressOf Select_Syohin

                frm_lusyohin.ShowDialog()

                ' The form is marked changed even if the lookup was cancelled.
                ib_modflg = True

            Case 4  '商品名から検索
                fps_list.ActiveRowIndex = e.Row
                lsname = fps_list.Cells(e.Row, 3).Value

                Dim frm As New Frm_search_jutyu_meisai
                frm.custcd = lbl_cust_cd.Text
                frm.custname = lbl_cust_name.Text
                frm.syoname = BlankCheckValue(fps_list.Cells(e.Row, 3).Value, TypeS.Str).ToString
                frm.ShowDialog()

                If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' The first result fills the clicked line; each further result is inserted below
                ' it with defaults. arrStr maps index 6 to code, 0 to name, 1 to quantity, 2 to
                ' unit, 3 to price, 4 to amount and 5 to the flag in column 11. Example: three
                ' results on row 2 fill rows 2, 3 and 4 and push later lines down.
                Dim lrow As Long = e.Row

                For Each arrStr() As String In frm.ListSyohin

                    If lrow <> e.Row Then
                        fps_list.AddRows(lrow, 1)
                        fps_list.Cells(lrow, 5).Value = 0
                        fps_list.Cells(lrow, 7).Value = 0
                        fps_list.Cells(lrow, 8).Value = 0
                        fps_list.Cells(lrow, 11).Value = "0"
                    End If
                    fps_list.Cells(lrow, 1).Value = arrStr(6)
                    fps_list.Cells(lrow, 3).Value = arrStr(0)
                    fps_list.Cells(lrow, 5).Value = arrStr(1)
                    fps_list.Cells(lrow, 6).Value = arrStr(2)
                    fps_list.Cells(lrow, 7).Value = arrStr(3)
                    fps_list.Cells(lrow, 8).Value = arrStr(4)
                    fps_list.Cells(lrow, 10).Value = 1
                    fps_list.Cells(lrow, 11).Value = arrStr(5)    '作登フラグ
                    ' The name stays editable when the flag is "1" or empty; otherwise it is
                    ' locked to the product master value.
                    If arrStr(5) = "" Or arrStr(5) = "1" Then
                        fps_list.Cells(lrow, 3).Locked = False
                    Else
                        fps_list.Cells(lrow, 3).Locked = True
                    End If

                    lrow += 1
                    ib_modflg = True
                Next

                '合計行を再計算
                wf_calc_syokei()

                wf_calc_tax()

        End Select

    End Sub
    ''' <summary>
    ''' Callback from the product lookup. It fills code, name, price and flag on the active line,
    ''' takes the unit from the product master, recalculates the line amount and totals, and marks
    ''' the line changed. With flag "1" the cursor goes to the editable name; otherwise the name is
    ''' locked and the cursor goes to quantity.
    ''' </summary>
    Private Sub Select_Syohin(syohincd As String, syohinname As String, syohintanka As Decimal, syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = syohincd
        fps_list.Cells(fps_list.ActiveRowIndex, 3).Value = syohinname
        fps_list.Cells(fps_list.ActiveRowIndex, 7).Value = syohintanka
        fps_list.Cells(fps_list.ActiveRowIndex, 11).Value = frm.is_syoflg
        If frm.is_syoflg = "1" Then
            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = False
            fps_list.SetActiveCell(fps_list.ActiveRowIndex, 3)
        Else
            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = True
            fps_list.SetActiveCell(fps_list.ActiveRowIndex, 5)
        End If

        Dim allcls As New Cls_syohin
        If allcls.SearchKeySyohin(syohincd, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") = True Then
            fps_list.Cells(fps_list.ActiveRowIndex, 6).Value = allcls.Tani
        End If
        allcls.Dispose()

        wf_calc_amount(fps_list.ActiveRowIndex)

        '合計行を再計算
        wf_calc_syokei()


        wf_calc_tax()
        ib_modflg = True
        fps_list.Cells(fps_list.ActiveRowIndex, 10).Value = 1
        Call fp_list.Select()
    End Sub

    ''' <summary>
    ''' Keeps ActiveRowIndex on the clicked data cell; clicks on row or column headers are ignored.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Return
        End If

        If e.ColumnHeader = True Then
            Return
        End If

        fps_list.ActiveRowIndex = e.Row

    End Sub
    ''' <summary>
    ''' Custom Enter navigation, also attached to the editing control while a cell is being edited.
    ''' Enter moves right, skipping the button columns 2 and 4 (1 to 3, 3 to 5). At column 8 it
    ''' wraps to the next line, first appending a line when on the last detail line (RowCount-4). A
    ''' locked target makes the handler call itself again; for example, Enter in column 1 lands on a
    ''' locked name in column 3 and moves on to 5.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Dim startrow As Integer
        Dim startcolumn As Integer

        Select Case e.KeyData

            Case Keys.Return

                ' Leaving edit mode first raises EditModeOff, so the edited value is processed
                ' before the cursor moves.
                fp_list.EditMode = False
                startrow = fps_list.ActiveRowIndex
                startcolumn = fps_list.ActiveColumnIndex

                If startrow = fps_list.RowCount - 4 And startcolumn = column_maxNo Then
                    Call ue_detail_add()
                    startrow = startrow + 1
                    startcolumn = 0
                ElseIf startcolumn = column_maxNo Then
                    startrow = startrow + 1
                    startcolumn = 0
                Else
                    If startcolumn = 1 Or startcolumn = 3 Then
                        startcolumn = startcolumn + 2
                    Else
                        startcolumn = startcolumn + 1
                    End If
                End If
                fps_list.SetActiveCell(startrow, startcolumn)

                If fps_list.Cells(startrow, startcolumn).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Handles the end of a cell edit. It detaches the KeyDown hook added in EditModeOn so the hook
    ''' is never attached twice, reacts according to the column, and flags the line when the value
    ''' differs from originalval.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        If fps_list.RowCount < 0 Then
            Exit Sub
        End If

        With Me.fp_list.ActiveSheet

            Select Case .ActiveColumnIndex

                Case 1  '商品ｺｰﾄﾞ
                    ' A cleared code blanks name, unit and price and sets the flag to "1" so the
                    ' name can be typed freely. A known code copies name, unit, price and flag
                    ' from the product master. An unknown code restores the previous value and
                    ' exits without marking the line.
                    If originalval <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then

                        Dim syohincd As String
                        syohincd = BlankCheckValue(fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value, TypeS.Str)

                        If syohincd = "" Then

                            fps_list.Cells(.ActiveRowIndex, 3).Value = ""
                            fps_list.Cells(.ActiveRowIndex, 6).Value = ""
                            fps_list.Cells(.ActiveRowIndex, 7).Value = 0
                            fps_list.Cells(.ActiveRowIndex, 11).Value = "1"
                        Else
                            '商品マスタも作上げる
                            Dim cls As New Cls_syohin
                            If cls.SearchKeySyohin(syohincd, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") = True Then
                                fps_list.Cells(.ActiveRowIndex, 3).Value = cls.syohinname
                                fps_list.Cells(.ActiveRowIndex, 6).Value = cls.Tani
                                fps_list.Cells(.ActiveRowIndex, 7).Value = cls.syohintanka
                                fps_list.Cells(.ActiveRowIndex, 11).Value = cls.syoflg
                            Else
                                Dim stroriginal As String = originalval
                                MessageBox.Show("入力された商品は登録されていません。")
                                fps_list.Cells(.ActiveRowIndex, 1).Value = stroriginal
                                cls.Dispose()
                                Exit Sub
                            End If
                            cls.Dispose()
                        End If
                        '商品マスタ商品登録和フラグが商品登録フラグの場合
                        If fps_list.Cells(.ActiveRowIndex, 11).Value = "1" Then
                            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = False
                        Else
                            fps_list.Cells(fps_list.ActiveRowIndex, 3).Locked = True
                        End If
                        wf_calc_amount(.ActiveRowIndex)
                        '合計行を再計算
                        wf_calc_syokei()
                        wf_calc_tax()

                    End If
                Case 2  '商品選択ボタン

                ' A change in quantity or price recomputes the line amount and then the totals.
                Case 5 '数量
                    If originalval <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        wf_calc_amount(.ActiveRowIndex)
                        '合計行を再計算
                        wf_calc_syokei()

                        wf_calc_tax()
                    End If

                Case 7 '単価
                    If originalval <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        wf_calc_amount(.ActiveRowIndex)
                        '合計行を再計算
                        wf_calc_syokei()

                        wf_calc_tax()
                    End If

                ' An amount typed directly is kept as entered; only the totals follow it.
                Case 8


                    If originalval <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        '合計行を再計算
                        wf_calc_syokei()
                        wf_calc_tax()
                    End If

                Case 6
            End Select

            ' Any real change in any column sets both the form flag and the line's flag in column
            ' 10. ue_preupdate then keeps the line and ue_update rewrites it.
            If originalval <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                ib_modflg = True
                fps_list.Cells(.ActiveRowIndex, 10).Value = 1
            End If

        End With

    End Sub

    ''' <summary>
    ''' Hooks Enter navigation onto the editor and records the starting value for EditModeOff. It
    ''' also sets the IME per column: disabled for codes and numbers (1, 5, 7, 8), off for column 0,
    ''' and hiragana for name and unit (3, 6).
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim sheet As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet
        originalval = fps_list.Cells.Item(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value

        Select Case sheet.ActiveColumnIndex
            Case 0
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Off
            Case 1
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case 3
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case 5
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case 6
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case 7
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case 8
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
        End Select

    End Sub

    ''' <summary>
    ''' The amount is quantity times price, passed through f_calchasusyori with the rounding code
    ''' from lbl_t_hasusyori. Example: 3 × 1500.5 = 4501.5 is handed to f_calchasusyori before
    ''' landing in column 8.
    ''' </summary>
    Private Sub wf_calc_amount(row As Integer)
        Dim ldec_suryo As Decimal
        Dim ldec_tanka As Decimal
        Dim ldec_amount As Decimal

        ldec_suryo = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 5).Value, TypeS.Num))
        ldec_tanka = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 7).Value, TypeS.Num))

        ldec_amount = ldec_suryo * ldec_tanka
        ldec_amount = f_calchasusyori(ldec_amount, 0, lbl_t_hasusyori.Text)

        fps_list.Cells(row, 8).Value = ldec_amount

    End Sub

    ''' <summary>
    ''' Sums column 8 over the detail lines into the subtotal row, then refreshes the total. The tax
    ''' row is not recalculated here, so callers follow with wf_calc_tax. Example: lines of 1000 and
    ''' 2500 give a subtotal of 3500.
    ''' </summary>
    Private Sub wf_calc_syokei()
        Dim ldec_syokei As Decimal

        For i As Integer = 0 To fps_list.RowCount - 4
            ldec_syokei += Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num))
        Next

        fps_list.Cells(fps_list.RowCount - 3, 8).Value = ldec_syokei

        wf_calc_gokei()

    End Sub

    ''' <summary>
    ''' Total row = subtotal + tax, both read from column 8 of the footer rows; for example 3500 +
    ''' 350 = 3850.
    ''' </summary>
    Private Sub wf_calc_gokei()
        Dim ldec_syokei As Decimal
        Dim ldec_tax As Decimal
        Dim ldec_gokei As Decimal

        ldec_syokei = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 3, 8).Value, TypeS.Num))
        ldec_tax = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 2, 8).Value, TypeS.Num))

        ldec_gokei = ldec_syokei + ldec_tax

        fps_list.Cells(fps_list.RowCount - 1, 8).Value = ldec_gokei

    End Sub

    ''' <summary>
    ''' Tax is computed from the subtotal only for class "0": subtotal times rate/100, passed to
    ''' f_calchasusyori with the rounding code. Example: subtotal 3505 at "10" gives 350.5 before
    ''' rounding. Classes "1" and "2", or any other value, leave 0 in the tax row. It ends by
    ''' refreshing the total.
    ''' </summary>
    Private Sub wf_calc_tax()
        Dim ldec_tax_rate As Decimal
        Dim lsdec_syokei As Decimal
        Dim ldec_tax As Decimal

        ldec_tax_rate = Convert.ToDecimal(BlankCheckValue(lbl_tax_rate.Text, TypeS.Num) / 100)

        lsdec_syokei = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(fps_list.RowCount - 3, 8).Value, TypeS.Num))

        Select Case lbl_tax_kbn.Text

            Case "0"

                ldec_tax = f_calchasusyori(lsdec_syokei * ldec_tax_rate, 0, lbl_t_hasusyori.Text)

            Case "1"

                ldec_tax = 0

            Case "2"

                ldec_tax = 0

        End Select

        fps_list.Cells(fps_list.RowCount - 2, 8).Value = ldec_tax

        wf_calc_gokei()
    End Sub

    ''' <summary>
    ''' Recomputes every line amount and builds the subtotal in the same pass, then recalculates tax
    ''' and total. Used after a customer change, which can change the rounding code.
    ''' </summary>
    Private Sub wf_calc_amount_all()

        Dim ldec_syokei As Decimal

        For i As Integer = 0 To fps_list.RowCount - 4

            wf_calc_amount(i)

            ldec_syokei += Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Num))

        Next

        fps_list.Cells(fps_list.RowCount - 3, 8).Value = ldec_syokei

        wf_calc_tax()

        wf_calc_gokei()

    End Sub

    ''' <summary>
    ''' One-time setup on load. Enter-to-next-control handlers go only to direct children of Panel2
    ''' whose runtime type name matches exactly; nested containers are not walked. It then sets
    ''' selection colors and grid key overrides, hides the internal columns 9 to 11, and loads the
    ''' payment conditions and company defaults that ue_new needs.
    ''' </summary>
    Private Sub wf_initialsetup()
        For Each obj As Object In Me.Panel2.Controls
            Select Case obj.GetType().Name

                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress

                Case "DateTimePicker"
                    AddHandler DirectCast(obj, DateTimePicker).KeyPress, AddressOf conKeyPress

                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, AddressOf conKeyPress

                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, AddressOf conKeyPress

            End Select


        Next
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff()

        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False

        Call GetSiharai()
        Call GetCompany()
    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop, wrapping at the end. When focus lands in an ExTextBox the
    ''' whole text is selected, so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim strTypeName As String = Me.ActiveControl.GetType().Name

            Select Case strTypeName

                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Fills ListSiharai with codes and the combo with names from Nyukin in nyukin_cd order. Both
    ''' lists start with a blank entry so their indexes match item for item.
    ''' </summary>
    Private Sub GetSiharai()
        Dim rsdataset As New DataSet
        Dim strSQL As String

        strSQL = "Select nyukin_cd, nyukin_name From Nyukin " & vbCrLf
        strSQL += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By nyukin_cd"

        If modMSSSql.MySqlSelect(strSQL, rsdataset, True) = False Then
            Exit Sub
        End If

        ListSiharai.Add("")
        cbo_siharaijouken.Items.Add("")
        Dim i As Integer = 0

        If rsdataset.Tables(0).Rows.Count > 0 Then

            For Each dtrow As DataRow In rsdataset.Tables(0).Rows

                ListSiharai.Add(BlankCheckValue(dtrow("nyukin_cd"), TypeS.Str))
                cbo_siharaijouken.Items.Add(BlankCheckValue(dtrow("nyukin_name"), TypeS.Str))
            Next

            cbo_siharaijouken.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Defaults are set before the query, so a failed query or an empty column leaves "0" for both.
    ''' </summary>
    Private Sub GetCompany()

        ls_taxkbn = "0"
        ls_hasusyori = "0"

        Dim rsdataset As New DataSet
        Dim strSQL As String

        strSQL = "Select tax_kbn, hasusyori_kbn From m_company " & vbCrLf
        strSQL += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        If modMSSSql.MySqlSelect(strSQL, rsdataset, True) = False Then
            Exit Sub
        End If


        If rsdataset.Tables(0).Rows.Count > 0 Then

            For Each dtrow As DataRow In rsdataset.Tables(0).Rows
                If Not dtrow("tax_kbn").ToString = Nothing Then
                    ls_taxkbn = dtrow("tax_kbn").ToString
                End If
                If Not dtrow("hasusyori_kbn").ToString = Nothing Then
                    ls_hasusyori = dtrow("hasusyori_kbn").ToString
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Maps tax class codes "0", "1" and "2" to display names; any other code gives an empty
    ''' string.
    ''' </summary>
    Private Function GetTaxKbnName(ByVal kbn As String) As String
        Dim ls_kbn As String
        ls_kbn = ""

        Select Case kbn
            Case "0"
                ls_kbn = "外税"
            Case "1"
                ls_kbn = "内税"
            Case "2"
                ls_kbn = "非課税"

        End Select
        Return ls_kbn
    End Function

    ''' <summary>
    ''' Maps rounding codes to display names the same way; the calculations use the code in
    ''' lbl_t_hasusyori, not this name.
    ''' </summary>
    Private Function GetHasusyoriName(ByVal kbn As String) As String
        Dim ls_kbn As String
        ls_kbn = ""

        Select Case kbn
            Case "0"
                ls_kbn = "四捨五入"
            Case "1"
                ls_kbn = "切捨て"
            Case "2"
                ls_kbn = "切上げ"

        End Select
        Return ls_kbn
    End Function

    Private Sub cb_new_Click(sender As System.Object, e As System.EventArgs) Handles cb_new.Click
        Call ue_new()
    End Sub

    Private Sub cb_update_Click(sender As System.Object, e As System.EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_delete_Click(sender As System.Object, e As System.EventArgs) Handles cb_delete.Click
        Call ue_delete()
    End Sub

    Private Sub cb_query_Click(sender As System.Object, e As System.EventArgs) Handles cb_query.Click
        Call ue_query()

    End Sub

    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_detail_delete_Click(sender As System.Object, e As System.EventArgs) Handles cb_detail_delete.Click
        Call ue_detail_delete()
    End Sub

    Private Sub cb_detail_insert_Click(sender As System.Object, e As System.EventArgs) Handles cb_detail_insert.Click
        Call ue_detail_insert()
    End Sub

    Private Sub cb_detail_add_Click(sender As System.Object, e As System.EventArgs) Handles cb_detail_add.Click
        Call ue_detail_add()
    End Sub

    Private Sub cb_post_Click(sender As System.Object, e As System.EventArgs) Handles cb_post.Click
        Call ue_query_mitumori()
    End Sub

    ''' <summary>
    ''' Returns False at the first control whose current value differs from the ht snapshot,
    ''' descending into Panel and GroupBox. Controls are matched by exact runtime type name, so
    ''' other types are ignored. Labels in Panel2 are included, so customer and tax changes made
    ''' through labels count as edits.
    ''' </summary>
    Private Function CheckEdit(o As Object) As Boolean

        For Each co As Object In o.Controls
            Select Case co.GetType().Name

                Case "ExTextBox"
                    If ht(co.name.ToString) <> co.text Then

                        Return False
                    End If

                Case "CheckBox"
                    If ht(co.name.ToString) <> co.checked Then

                        Return False
                    End If

                Case "RadioButton"
                    If ht(co.name.ToString) <> co.checked Then

                        Return False
                    End If

                Case "ComboBox"
                    If ht(co.name.ToString) <> co.SelectedIndex Then

                        Return False
                    End If

                Case "Panel"
                    If CheckEdit(co) = False Then Return False

                Case "GroupBox"
                    If CheckEdit(co) = False Then Return False

                Case "MaskedTextBox"
                    If ht(co.name.ToString) <> co.text Then
                        Return False
                    End If

                Case "DateTimePicker"
                    If ht(co.name.ToString) <> co.text Then
                        Return False
                    End If

                Case "Label"
                    If ht(co.name.ToString) <> co.text Then
                        Return False
                    End If

            End Select
        Next
        Return True

    End Function

    ''' <summary>
    ''' Records the current values into ht using the same type rules as CheckEdit. New names are
    ''' added and existing ones overwritten, so calling it after a load or save moves the baseline.
    ''' </summary>
    Private Sub CheckOrginal(o As Object)

        For Each co As Object In o.Controls

            Select Case co.GetType().Name

                Case "ExTextBox"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.text)
                    Else
                        ht(co.name) = co.text
                    End If

                Case "CheckBox"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.checked)
                    Else
                        ht(co.name) = co.checked
                    End If

                Case "RadioButton"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.checked)
                    Else
                        ht(co.name) = co.checked
                    End If

                Case "ComboBox"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.SelectedIndex)
                    Else
                        ht(co.name) = co.SelectedIndex
                    End If

                Case "Panel"
                    Call CheckOrginal(co)

                Case "GroupBox"
                    Call CheckOrginal(co)

                Case "MaskedTextBox"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.text)
                    Else
                        ht(co.name) = co.text
                    End If

                Case "DateTimePicker"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.text)
                    Else
                        ht(co.name) = co.text
                    End If

                Case "Label"
                    If ht.ContainsKey(co.name) = False Then
                        ht.Add(co.name.ToString(), co.text)
                    Else
                        ht(co.name) = co.text
                    End If

            End Select
        Next

    End Sub
    ''' <summary>
    ''' Gives If_plugin access to ClsGloval, which supplies the company code, tax rate and zoom flag
    ''' read throughout the form.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Load reads ClsGloval, so the host must set it before the form is shown.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Registers a new customer through Frm_cust in new-row mode.
    ''' </summary>
    Private Sub GcButton1_Click(sender As System.Object, e As System.EventArgs) Handles GcButton1.Click

        Dim frmCust As New Frm_cust
        frmCust.SetValue(ClsGloval)

        ' Cleared so that an empty value after the dialog means no customer was added.
        ' AddcustomerIrai fills it through Select_Customer; the previous code is restored otherwise.
        Dim ls_prev_cd As String = lbl_cust_cd.Text
        lbl_cust_cd.Text = ""
        frmCust.RowStatus = EnumRowStatus.NewRow
        frmCust.ParentFrm = EnumParentFrm.Customer
        frmCust.CustKbn = EnumCustomerKbn.Seikyu

        AddHandler frmCust.Add_After_Customer, AddressOf AddcustomerIrai
        frmCust.ShowDialog()

        If lbl_cust_cd.Text = "" Then
            lbl_cust_cd.Text = ls_prev_cd
            Exit Sub
        End If

        ' Reapplies the customer so the tax settings and line amounts follow the new record.
        Select_Customer(lbl_cust_cd.Text, lbl_cust_name.Text, "")

    End Sub


    ''' <summary>
    ''' Edits the current customer in Frm_cust. The code passes through Int64, so for example
    ''' "00012" is handed over as "12".
    ''' </summary>
    Private Sub GcButton2_Click(sender As System.Object, e As System.EventArgs) Handles GcButton2.Click

        Dim frmCust As New Frm_cust
        frmCust.SetValue(ClsGloval)

        If lbl_cust_cd.Text = "" Then
            MessageBox.Show("お客様を選択してください。")
            Exit Sub
        Else
            frmCust.RowStatus = EnumRowStatus.ModifyRow
            frmCust.il_custid = CStr(Convert.ToInt64(lbl_cust_cd.Text))
            frmCust.ParentFrm = EnumParentFrm.Customer
            frmCust.CustKbn = EnumCustomerKbn.Seikyu

            AddHandler frmCust.Add_After_Customer, AddressOf AddcustomerIrai
            frmCust.ShowDialog()

            ' An empty code after the dialog leaves the form as it is; otherwise the customer's
            ' settings and amounts are reapplied.
            If lbl_cust_cd.Text = "" Then
                Exit Sub
            End If

            Select_Customer(lbl_cust_cd.Text, lbl_cust_name.Text, "")
        End If

    End Sub

    ''' <summary>
    ''' Callback from Frm_cust after a save. Only the first entry is used, and an empty list changes
    ''' nothing.
    ''' </summary>
    Private Sub AddcustomerIrai(items As List(Of StrCustomer))
        If items.Count <= 0 Then
            Exit Sub
        End If

        Select_Customer(BlankCheckValue(items(0).Customer_id, TypeS.Str).ToString,
                                                        BlankCheckValue(items(0).Customer_name, TypeS.Str).ToString,
                                                        BlankCheckValue(items(0).Customer_add1, TypeS.Str).ToString)

    End Sub

End Class
