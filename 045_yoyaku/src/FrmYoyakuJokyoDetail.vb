' Lists one product's unshipped order detail lines for the current company in a FarPoint Spread
' grid, lets the user set or clear each line's scheduled date, and writes the changed dates back
' to buy_detail in one transaction. ue_query builds the grid from a SQL select and adds a frozen
' totals row. The checkbox, the on/off buttons, a calendar popup and direct edits all change
' column 13 and set flag 1 in column 15, while mod_flg records that something changed. ue_update
' saves only flagged rows and then calls ue_query again, which resets every flag to 0. The buttons
' in columns 0 and 2 open reservation and reception dialogs modally, and offer to save first
' because the reload afterwards replaces the grid.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Runtime.InteropServices
Imports GlovalValiable '2014/03/25
Imports cmn
''' <summary>
''' Grid columns the code relies on: 0 reservation button, 1 reception date, 2 slip-sort button, 3–7
''' names, price, quantity and amount, 8–11 hidden keys (slip number, registration date, sort
''' number, reservation number), 12 select checkbox, 13 scheduled date, 14 calendar button, 15
''' update flag, 16 detail row_no, 17–18 remarks.
''' </summary>
Public Class FrmYoyakuJokyoDetail

    '選択時用バックカラー
    Dim gs_selectbackcolor As Color = New Color
    '選択時用フォアカラー
    Dim gs_selectforecolor As Color = New Color
    '検索条件：予定日
    Public idt_hiduke As Date
    ''' <summary>
    ''' idt_hiduke and idt_hidukee bound the scheduled-date range inclusively; a start date left at
    ''' its default (Nothing) makes ue_query switch to the null or not-null filter instead.
    ''' </summary>
    Public idt_hidukee As Date
    '検索条件：商品
    Public is_syohincd As String = ""
    ''' <summary>
    ''' Shown only in lbl_syohin; is_syohincd is the value that filters syohin_id1 in the query,
    ''' with its quotes doubled.
    ''' </summary>
    Public is_syohinname As String = ""
    ''' <summary>
    ''' Result of the last query, handed unchanged to the print preview, so printing reflects the
    ''' data as last loaded and not unsaved grid edits.
    ''' </summary>
    Dim ds As DataSet

    ''' <summary>
    ''' Set by grid edits and checked when the form closes and before the reservation and receipt
    ''' dialogs, whose reload discards unsaved edits.
    ''' </summary>
    Dim mod_flg As Boolean = False
    ''' <summary>
    ''' Anchor row for shift-click range selection in column 12; starts at 0 and only a plain
    ''' checkbox click moves it.
    ''' </summary>
    Dim il_lastclickedrow As Integer = 0
    ''' <summary>
    ''' Date written into column 13 when rows are checked; starts as today and is replaced by each
    ''' calendar pick and each typed date, so later checks reuse the last date entered.
    ''' </summary>
    Dim idt_date As Date = Date.Today.Date 'Today

    '選択で初期入力する日付
    Public waiateflg As Boolean = False '選択チェックボックスの初期値を切り替えるフラグ
    ''' <summary>
    ''' Earliest and latest scheduled dates among the rows of the last query; used as the print
    ''' range when the query was not limited by a date range.
    ''' </summary>
    Dim yoteimindt As Date
    Dim yoteimaxdt As Date


    ''' <summary>
    ''' Asks only when mod_flg is set; answering No lets the form close and the edits are dropped.
    ''' </summary>
    Private Sub FrmYoyakuJokyoDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ret As DialogResult
        ' Closing is cancelled when ue_update returns False.
        If mod_flg = True Then
            ret = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ret = DialogResult.Yes Then
                If ue_update() = False Then e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+S moves focus to the save button before saving, so the save runs with focus off the
    ''' grid.
    ''' </summary>
    Private Sub FrmYoyakuJokyoDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.S And e.Modifiers = Keys.Control) Then
            cb_save.Select()
            cb_save.Focus()
            ue_update()
        End If
    End Sub



    ''' <summary>
    ''' Applies the shared selection colours, hides the key columns 8–11 that ue_update and the
    ''' dialog buttons read back, gives column 13 a date cell type defaulting to today, replaces
    ''' Spread's Enter handling, then loads the list.
    ''' </summary>
    Private Sub FrmYoyakuJokyoDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = 1
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False

        idt_date = Date.Today.Date
        Dim dt As New DateTimeCellType
        dt.DateDefault = Date.Today.Date
        fps_list.Columns(13).CellType = dt

        'Enter key 無効
        EnterKeyOff()

        ue_query()

    End Sub

    '************************************************************************************
    '　機能：指定条件に従い一覧データを取得する
    '　引数：
    '　戻値：
    '　機能：
    '************************************************************************************
    Private Sub ue_query()
        ' Setting RowCount to 0 clears earlier rows, so a failed select leaves an empty grid with
        ' no totals row.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        lbl_syohin.Text = is_syohinname
        '   
        Dim sqlstring As String = ""
        sqlstring = " SELECT Buy.reserve_no, Buy.den_toroku_dt,   "
        sqlstring = sqlstring & " Buy.Denno,  v_syohin_detail.sort_no, "
        sqlstring = sqlstring & " Buy.Customer_name irai_name, v_syohin_detail.row_no,  "
        sqlstring = sqlstring & " v_syohin_detail.Customer_name todoke_name,   "
        sqlstring = sqlstring & " v_syohin_detail.Syohin_name,   "
        sqlstring = sqlstring & " v_syohin_detail.Syohin_tanka,   "
        sqlstring = sqlstring & " v_syohin_detail.Syohin_su1, buy_detail.kibo_biko , buy_detail.jikan_biko,  "
        sqlstring = sqlstring & " v_syohin_detail.Syohin_amount1, m_company.company_name, v_syohin_detail.yotei_dt, v_syohin_detail.row_no "
        sqlstring = sqlstring & " FROM v_syohin_detail  "
        ' The outer join keeps detail lines that have no buy_detail row; their remark columns then
        ' come back null and get no calendar button.
        sqlstring = sqlstring & "  Left Outer Join buy_detail on v_syohin_detail.denno = buy_detail.denno and "
        sqlstring = sqlstring & " v_syohin_detail.den_toroku_dt = buy_detail.den_toroku_dt and "
        sqlstring = sqlstring & " v_syohin_detail.company_cd = buy_detail.company_cd and v_syohin_detail.row_no = buy_detail.row_no, "
        sqlstring = sqlstring & " Buy ,m_company"
        sqlstring = sqlstring & " WHERE ( v_syohin_detail.Denno = Buy.Denno ) and  "
        sqlstring = sqlstring & " ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and  "
        sqlstring = sqlstring & " ( v_syohin_detail.company_cd = Buy.company_cd ) and  "
        sqlstring = sqlstring & " ( ( v_syohin_detail.hasou_dt is null ) AND  " '新規登録時点で依頼が入っていないデータも含める
        sqlstring = sqlstring & " ( v_syohin_detail.company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "' ) and"
        sqlstring = sqlstring & " ( v_syohin_detail.syohin_id1 = '" & Replace(is_syohincd, "'", "''") & "' ) )   and"
        sqlstring = sqlstring & " v_syohin_detail.company_cd = m_company.company_cd "
        '予定日に指定がない場合、予定日未指定データと問い合わせ中データは一緒に取得する。
        If idt_hiduke = Nothing Then
            If waiateflg = True Then
                sqlstring = sqlstring & " and v_syohin_detail.yotei_dt is not null  "
            Else
                sqlstring = sqlstring & " and v_syohin_detail.yotei_dt is null  "
            End If
        Else
            If waiateflg = False Then
                sqlstring = sqlstring & " and v_syohin_detail.yotei_dt >= '" & idt_hiduke.ToString("yyyy/MM/dd") & "' "
                sqlstring = sqlstring & " and v_syohin_detail.yotei_dt <= '" & idt_hidukee.ToString("yyyy/MM/dd") & "' "
            Else
                sqlstring = sqlstring & " and v_syohin_detail.yotei_dt is not null  "
            End If
        End If

        ds = New DataSet
        If modMSSSql.MySqlSelect(sqlstring, ds, True) = False Then
            Exit Sub
        End If

        ' Running totals of quantity and amount over every listed row, written into the totals row
        ' after the loop.
        Dim num As Long = 0
        Dim amount As Long = 0

        Me.fp_list.SuspendLayout()

        'ソート属性を初期化する
        For index As Integer = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(index).SortIndicator = Model.SortIndicator.None
        Next

        ' ii counts the data rows and is also the grid row index of the current record.
        Dim ii As Integer = 0
        For Each cdr As DataRow In ds.Tables(0).Rows
            Me.fps_list.RowCount = Me.fps_list.RowCount + 1
            ' The first record seeds both bounds; Convert.ToDateTime on a null yotei_dt throws and
            ' the empty catch skips that record, so unscheduled lines never move the bounds. If
            ' the first record has no date, both bounds keep their values from the previous query
            ' or their defaults.
            If ii = 0 Then
                Try
                    yoteimindt = Convert.ToDateTime(cdr("yotei_dt"))
                Catch ex As Exception

                End Try
                Try
                    yoteimaxdt = Convert.ToDateTime(cdr("yotei_dt"))
                Catch ex As Exception

                End Try
            Else
                Try
                    If Convert.ToDateTime(cdr("yotei_dt")) <= yoteimindt Then
                        yoteimindt = Convert.ToDateTime(cdr("yotei_dt"))
                    End If
                    If Convert.ToDateTime(cdr("yotei_dt")) >= yoteimaxdt Then
                        yoteimaxdt = Convert.ToDateTime(cdr("yotei_dt"))
                    End If
                Catch ex As Exception

                End Try

            End If
            '予約の番号表示
            If cdr("reserve_no").ToString <> Nothing Then
                fps_list.Cells(ii, 0).Value = cdr("reserve_no").ToString.PadLeft(6, "0")
                Dim ButtonCellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                ButtonCellType1.Text = cdr("reserve_no").ToString.PadLeft(6, "0")
                ButtonCellType1.ShadowSize = 3
                fps_list.Cells(ii, 0).CellType = ButtonCellType1
                fps_list.Cells(ii, 0).Locked = False
                fps_list.Cells(ii, 11).Value = cdr("reserve_no")
            Else
                ' Locked cells make the Enter-key navigation in fp_list_KeyDown move on past this
                ' column.
                fps_list.Cells(ii, 0).Locked = True
            End If
            fps_list.Cells(ii, 1).Value = cdr("den_toroku_dt") '受付日
            ' The slip number is padded to 6 digits and the sort number to 3, so 1234 and 5 give
            ' "001234-005"; the button shows the same text.
            fps_list.Cells(ii, 2).Value = cdr("denno").ToString.PadLeft(6, "0") & "-" & cdr("sort_no").ToString.PadLeft(3, "0") '受付№
            Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
            ButtonCellType.Text = cdr("denno").ToString.PadLeft(6, "0") & "-" & cdr("sort_no").ToString.PadLeft(3, "0")
            ButtonCellType.ShadowSize = 3
            fps_list.Cells(ii, 2).CellType = ButtonCellType
            fps_list.Cells(ii, 2).Locked = False
            fps_list.Cells(ii, 3).Value = cdr("irai_name") '依頼主
            fps_list.Cells(ii, 4).Value = cdr("todoke_name") '届け先
            fps_list.Cells(ii, 5).Value = cdr("Syohin_tanka") '単価
            fps_list.Cells(ii, 6).Value = cdr("Syohin_su1") '数量
            num = num + Convert.ToInt64(cdr("Syohin_su1"))
            fps_list.Cells(ii, 7).Value = cdr("Syohin_amount1") '金額
            amount = amount + Convert.ToInt64(cdr("Syohin_amount1"))

            ' Hidden keys read back by ue_update and the button handlers; these column indexes
            ' must stay in step with those methods.
            fps_list.Cells(ii, 8).Value = cdr("denno") '伝票番号
            fps_list.Cells(ii, 9).Value = cdr("den_toroku_dt") '伝票登録日付
            fps_list.Cells(ii, 10).Value = cdr("sort_no") 'ソート№

            fps_list.Cells(ii, 13).Value = cdr("yotei_dt") '予定日

            fps_list.Cells(ii, 16).Value = cdr("row_No") '依頼商品詳細Row_No
            ' The checkbox starts checked exactly when the line already has a scheduled date.
            If cdr("yotei_dt").ToString = Nothing Then
                fps_list.Cells(ii, 12).Value = False '選択
            Else
                fps_list.Cells(ii, 12).Value = True '選択
            End If
            ' Flag 0 makes ue_update skip the row; every edit path sets it to 1.
            fps_list.Cells(ii, 15).Value = 0 '更新FLG '0:未更新、1:更新
            fps_list.Cells(ii, 17).Value = BlankCheckValue(cdr("kibo_biko"), TypeS.Str).ToString '配達希望：備考
            fps_list.Cells(ii, 18).Value = BlankCheckValue(cdr("jikan_biko"), TypeS.Str).ToString '時間指定：備考
            '配達希望・時間指定備考がある場合は▼ボタンを押すとそのデータが出てくる。
            If BlankCheckValue(cdr("kibo_biko"), TypeS.Str).ToString <> "" Or BlankCheckValue(cdr("jikan_biko"), TypeS.Str).ToString <> "" Then
                Dim Ewils As New FarPoint.Win.Spread.CellType.ButtonCellType
                Ewils.Text = "▼"
                Ewils.ShadowSize = 3
                Ewils.ButtonColor = Color.RoyalBlue
                Ewils.TextColor = Color.White
                fps_list.Cells(ii, 14).CellType = Ewils
            End If
            ii = ii + 1
        Next
        ' The totals row is added at index ii after the loop, so it is always last. Other loops
        ' stop at RowCount - 2 and sorting covers RowCount - 1 rows so that it is left out. Totals
        ' use thousands separators, so 12345 shows as "12,345".
        fps_list.AddRows(ii, 1)
        Dim titleCellType As New FarPoint.Win.Spread.CellType.TextCellType
        fps_list.Cells(ii, 0).CellType = titleCellType
        fps_list.Cells(ii, 0).Value = "合　　計"
        fps_list.Cells(ii, 0).ColumnSpan = 6
        fps_list.Cells(ii, 6).Value = num.ToString("#,##0")
        fps_list.Cells(ii, 7).Value = amount.ToString("#,##0")
        fps_list.Rows(ii).BackColor = Color.SkyBlue
        fps_list.Rows(ii).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Dim titleCellType1 As New FarPoint.Win.Spread.CellType.TextCellType
        ' A plain text cell spanning columns 12–14 keeps the totals row free of a checkbox, a date
        ' and a button.
        fps_list.Cells(ii, 12).CellType = titleCellType1
        fps_list.Cells(ii, 12).Value = ""
        fps_list.Cells(ii, 12).ColumnSpan = 3
        'Fixed last row
        fps_list.FrozenTrailingRowCount = 1
        'active cell set
        fps_list.SetActiveCell(0, 0)
        Me.fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispatches by column: 0 and 2 open modal dialogs and reload afterwards, 12 handles the
    ''' select checkbox, and 14 opens the calendar.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0 '予約の番号表示ボタンクリック時
                ' Column 11 holds the reservation number, which is passed to the reservation form
                ' as ll_denno.
                Dim ln_denno As Long = Convert.ToInt64(fps_list.Cells(e.Row, 11).Value)
                Dim ldt_uketuke As Date = Convert.ToDateTime(fps_list.Cells(e.Row, 9).Value)
                ' Answering No still opens the dialog, and the reload afterwards drops the unsaved
                ' edits; a failed save keeps the dialog from opening.
                If mod_flg = True Then
                    If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        If ue_update() = False Then Exit Sub
                    End If
                End If
                Dim frm_yoyaku As New FrmReservation
                frm_yoyaku.ll_denno = ln_denno
                frm_yoyaku.ldt_uketuke = ldt_uketuke
                frm_yoyaku.li_entrykbn = 1
                frm_yoyaku.ParentKbn = 1
                frm_yoyaku.ShowDialog()
                frm_yoyaku.Dispose()
                ' After the reload, the row with the same reservation number and registration date
                ' is made active and scrolled to the top; any exception in the search is ignored,
                ' leaving the cell at row 0 that ue_query made active.
                Me.ue_query()
                Try
                    For i As Long = 0 To fps_list.RowCount - 1
                        If fps_list.Cells(i, 11).Value = ln_denno And ldt_uketuke = fps_list.Cells(i, 9).Value Then
                            fps_list.ActiveRowIndex = i
                            fp_list.SetViewportTopRow(0, i)
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
            Case 2
                Dim ll_denno As Long = Convert.ToInt64(fps_list.Cells(e.Row, 8).Value)
                Dim ldt_uketuke As Date = Convert.ToDateTime(fps_list.Cells(e.Row, 9).Value)
                ' ll_row is the sort number from column 10, not the detail row_no kept in column
                ' 16.
                Dim ll_row As Long = Convert.ToInt64(fps_list.Cells(e.Row, 10).Value)
                If mod_flg = True Then
                    If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        If ue_update() = False Then Exit Sub
                    End If
                End If
                Dim frm_uketuke As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
                frm_uketuke.ue_query(ll_denno, ldt_uketuke, GlovalValiable.ClsGloval.gs_company, ll_row)
                frm_uketuke.ShowDialog()
                frm_uketuke.Dispose()
                Me.ue_query()
                '選択中の依頼主を再度アクティブに
                Try
                    ' Matches on slip number, registration date and sort number together; an
                    ' exception ends the handler.
                    For i As Long = 0 To fps_list.RowCount - 1
                        If fps_list.Cells(i, 8).Value() = ll_denno And ldt_uketuke = fps_list.Cells(i, 9).Value And ll_row = fps_list.Cells(i, 10).Value Then
                            fps_list.ActiveRowIndex = i
                            fp_list.SetViewportTopRow(0, i)
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    Exit Sub
                End Try
            Case 12
                ' With Shift held, every row from the anchor to the clicked row is checked, in
                ' either direction, and gets idt_date and flag 1. For example, anchor 3 and a
                ' click on 7 marks rows 3–7, and a click on 1 marks 3 down to 1. The anchor itself
                ' does not move.
                If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Shift) = Keys.Shift Then
                    Dim sr As Integer = e.Row
                    If il_lastclickedrow > sr Then
                        For i As Integer = il_lastclickedrow To sr Step -1
                            fps_list.Cells(i, 12).Value = True
                            fps_list.Cells(i, 13).Value = idt_date
                            fps_list.Cells(i, 15).Value = 1
                        Next
                    Else
                        For i As Integer = il_lastclickedrow To sr
                            fps_list.Cells(i, 12).Value = True
                            fps_list.Cells(i, 13).Value = idt_date
                            fps_list.Cells(i, 15).Value = 1
                        Next
                    End If
                Else
                    ' On a plain click the cell already holds the new checkbox state: checked gets
                    ' idt_date and unchecked clears the date. The row is flagged and becomes the
                    ' new anchor.
                    If Convert.ToBoolean(fps_list.Cells(e.Row, 12).Value) = True Then
                        fps_list.Cells(e.Row, 13).Value = idt_date
                    Else
                        fps_list.Cells(e.Row, 13).Value = Nothing
                    End If
                    fps_list.Cells(e.Row, 15).Value = 1
                    il_lastclickedrow = e.Row
                End If
            Case 14
                Dim rec As Rectangle
                ' The calendar opens just below the row's column 13 cell: that cell's rectangle in
                ' viewport (0,0) is converted to screen coordinates and shifted down by the
                ' default row height.
                rec = fp_list.GetCellRectangle(0, 0, e.Row, 13)
                Dim frm_cld As New Frm_Calendar

                frm_cld.Location = fp_list.PointToScreen(New Point(rec.X, rec.Y + fps_list.Rows.Default.Height))
                ' An empty cell leaves the calendar's own default selection; otherwise the current
                ' date is preselected.
                If fps_list.Cells(e.Row, 13).Value.ToString = Nothing Then

                Else
                    frm_cld.idt_selectDate = Convert.ToDateTime(fps_list.Cells(e.Row, 13).Value)
                End If

                ' The calendar is modeless; detail_dataset writes to the row whose button opened it.
                Dim cal_row As Integer = e.Row
                AddHandler frm_cld.Click_day, Sub(dt As Date) detail_dataset(dt, cal_row)

                frm_cld.Show()

        End Select
    End Sub

    ''' <summary>
    ''' Passes the last query's dataset, and a date range that mirrors the query filter. A given
    ''' range without waiateflg uses the requested range; the not-null cases use the observed min
    ''' and max; the null-only case passes idt_hiduke and idt_hidukee as they stand. The assignment
    ''' just below is always replaced by one of these branches.
    ''' </summary>
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        Dim w_title As String = "予約状況照会明細"

        Dim frm_preview As New FrmPreview
        frm_preview.w_title = w_title
        frm_preview.list_name = "YoyakuJokyo"
        frm_preview.ds = ds
        frm_preview.idt_hiduke = yoteimindt
        frm_preview.idt_hidukee = yoteimaxdt

        If idt_hiduke = Nothing Then
            If waiateflg = True Then
                frm_preview.idt_hiduke = yoteimindt
                frm_preview.idt_hidukee = yoteimaxdt
            Else
                frm_preview.idt_hiduke = idt_hiduke
                frm_preview.idt_hidukee = idt_hidukee

            End If
        Else
            If waiateflg = False Then
                frm_preview.idt_hiduke = idt_hiduke
                frm_preview.idt_hidukee = idt_hidukee
            Else
                frm_preview.idt_hiduke = yoteimindt
                frm_preview.idt_hidukee = yoteimaxdt
            End If
        End If

        frm_preview.ShowDialog()
        frm_preview.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces Spread's own sort with a toggle. A column that is unsorted or descending becomes
    ''' ascending, and an ascending one becomes descending. The other columns' indicators are
    ''' cleared so that only one shows.
    ''' </summary>
    Private Sub fp_list_AutoSortingColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn
        e.Cancel = True

        Dim sortIndicator As FarPoint.Win.Spread.Model.SortIndicator = fps_list.Columns(e.Column).SortIndicator
        'ソート属性を初期化する
        For index As Integer = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(index).SortIndicator = Model.SortIndicator.None
        Next

        Dim sortInfoArray(0) As FarPoint.Win.Spread.SortInfo
        If sortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None _
          Or sortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Ascending
            sortInfoArray(0) = New FarPoint.Win.Spread.SortInfo(e.Column, True)
        Else
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Descending
            sortInfoArray(0) = New FarPoint.Win.Spread.SortInfo(e.Column, False)
        End If

        ' The row count argument RowCount - 1 leaves the trailing totals row out; with 10 data
        ' rows plus totals, 11 rows exist and the first 10 are sorted.
        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, sortInfoArray)
        fps_list.Models.ResetViewRowIndexes()
        fps_list.Models.ResetViewColumnIndexes()
    End Sub

    ''' <summary>
    ''' Checks every data row except the totals row with idt_date and flags them all, so the next
    ''' save rewrites every listed line.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        mod_flg = True
        For i As Integer = 0 To fps_list.RowCount - 2
            fps_list.Cells(i, 12).Value = True
            fps_list.Cells(i, 13).Value = idt_date
            fps_list.Cells(i, 15).Value = 1
        Next
    End Sub

    ''' <summary>
    ''' Clears every data row's date and flags it; on save those lines get NULL.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        mod_flg = True
        For i As Integer = 0 To fps_list.RowCount - 2
            fps_list.Cells(i, 12).Value = False
            fps_list.Cells(i, 13).Value = Nothing
            fps_list.Cells(i, 15).Value = 1
        Next
    End Sub

    ''' <summary>
    ''' Returns True when there is nothing to save or the save committed, and False on a connection
    ''' or update failure, so callers can cancel closing or skip the dialog. All flagged rows go in
    ''' one transaction, so one failure rolls back the whole batch.
    ''' </summary>
    Private Function ue_update() As Boolean
        ' RowCount is zero only when ue_query stopped before adding the totals row; otherwise at
        ' least that row exists.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("保存の対象となるデータはありません。")
            Return True
        End If

        Dim sqlstring As String = ""
        Dim connection As New OleDb.OleDbConnection
        If MSSSqlConnect(connection, True) = False Then Return False
        Try
            connection.Open()
        Catch ex As Exception
            'server error
            If connection.State = ConnectionState.Open Then connection.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim f_progress As New progressform
        f_progress.Pgbar.Maximum = fps_list.RowCount - 1
        f_progress.Pgbar.Minimum = 0
        f_progress.is_syori = "データを更新中..."
        f_progress.Show()
        f_progress.Refresh()
        Application.DoEvents()

        Dim transaction As OleDb.OleDbTransaction
        transaction = connection.BeginTransaction()
        Try
            For i As Integer = 0 To fps_list.RowCount - 2
                sqlstring = ""
                ' Only rows flagged 1 are written; the rest are just counted on the progress bar.
                If fps_list.Cells(i, 15).Value.ToString = 1 Then
                    Dim denno As Long = Convert.ToInt64(fps_list.Cells(i, 8).Value)
                    Dim den_toroku_dt As Date = Convert.ToDateTime(fps_list.Cells(i, 9).Value)
                    Dim koshindt As Date = Date.Now
                    Dim koushin_dt As String = koshindt.ToString("yyyy/MM/dd HH:mm:ss")
                    Dim row_no As Long = Convert.ToInt64(fps_list.Cells(i, 16).Value)
                    Dim yoteidt As String
                    ' A cell cleared to Nothing converts to DateTime.MinValue and formats as
                    ' '0001/01/01', which the check below turns into NULL; a value that cannot
                    ' convert also yields NULL.
                    Try
                        yoteidt = "'" & Convert.ToDateTime(fps_list.Cells(i, 13).Value).ToString("yyyy/MM/dd") & "' "
                    Catch ex As Exception
                        yoteidt = "NULL"
                    End Try
                    If yoteidt.Trim = "'0001/01/01'" Then
                        yoteidt = "NULL"
                    End If
                    ' Targets one buy_detail row by slip number, registration date, row_no from
                    ' column 16 and company, and stamps koshin_dt with the current time to the
                    ' second.
                    sqlstring = " Update Buy_detail "
                    sqlstring = sqlstring & " SET yotei_dt = " & yoteidt & ", "
                    sqlstring = sqlstring & " koshin_dt = '" & koushin_dt & "' "
                    sqlstring = sqlstring & " WHERE ( Buy_detail.Denno = " & denno.ToString & " ) AND  "
                    sqlstring = sqlstring & " ( Buy_detail.den_toroku_dt = '" & den_toroku_dt.ToString("yyyy/MM/dd") & "' ) AND  "
                    sqlstring = sqlstring & " ( Buy_detail.row_no = " & row_no.ToString & " ) AND  "
                    sqlstring = sqlstring & " ( Buy_detail.company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "' )   ;"
                    ' On failure the batch is rolled back, the progress window closed and False
                    ' returned; no row of this save is kept.
                    If MySqlUpdateTransaction(sqlstring, connection, transaction, True) = False Then
                        transaction.Rollback()
                        If connection.State = ConnectionState.Open Then connection.Close()
                        f_progress.Close()
                        f_progress.Dispose()
                        MessageBox.Show("更新に失敗しました。")
                        Return False
                    End If
                End If
                f_progress.Pgbar.Value = i
                '20件ごとに再描画
                If i Mod 20 = 0 Then
                    f_progress.Refresh()
                    ' DoEvents lets pending window messages run mid-loop so the progress window
                    ' keeps painting.
                    Application.DoEvents()
                End If
            Next
            transaction.Commit()

        Catch ex As Exception
            ' Any exception inside the loop rolls back the batch and shows its message.
            transaction.Rollback()
            If connection.State = ConnectionState.Open Then connection.Close()
            connection.Dispose()
            f_progress.Close()
            f_progress.Dispose()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Runs on both paths; the success path disposes the connection afterwards.
            If connection.State = ConnectionState.Open Then connection.Close()
        End Try

        connection.Dispose()
        f_progress.Close()
        f_progress.Dispose()
        ' mod_flg is cleared only after commit; the following ue_query reloads the grid, resetting
        ' the column 15 flags to 0 and recomputing the min and max dates.
        mod_flg = False
        Call sWaitTime(1000, "保存しました")

        Call ue_query()
        Return True
    End Function

    ''' <summary>
    ''' Runs on each Click_day of a calendar opened from column 14. It writes the date as yyyy/MM/dd
    ''' text, makes it the default for later checks, and flags the row and the form. Column 12 is
    ''' left as it was.
    ''' </summary>
    Private Sub detail_dataset(ByVal dt As Date, ByVal row As Integer)
        fps_list.Cells(row, 13).Value = dt.ToString("yyyy/MM/dd")
        idt_date = dt
        fps_list.Cells(row, 15).Value = 1
        mod_flg = True
    End Sub

    ''' <summary>
    ''' Keeps the remarks preview in step with the clicked row; does nothing while the preview form
    ''' is disposed.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '********************************************
        'Purpose : 列ヘッダー、行ヘッダーの場合は何もしない
        '********************************************
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        ' The clicked row becomes active, so the remarks button acts on it.
        Me.fps_list.ActiveRowIndex = e.Row
        '********************************************
        'Purpose : 配達希望プレビューを表示する（時間指定、配達希望が備考にある場合のみ）
        '********************************************
        If frm_bikopre.IsDisposed = True Or frm_bikopre Is Nothing Then
            Exit Sub
        Else
            frm_bikopre.is_kibobiko = BlankCheckValue(fps_list.Cells(e.Row, 17).Value, TypeS.Str).ToString
            frm_bikopre.is_jikanbiko = BlankCheckValue(fps_list.Cells(e.Row, 18).Value, TypeS.Str).ToString()
            frm_bikopre.ue_query()
        End If
    End Sub

    ''' <summary>
    ''' Same preview update as CellClick, for selection changes made by keyboard or drag, using the
    ''' first row of the new range.
    ''' </summary>
    Private Sub fp_list_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp_list.SelectionChanged
        '********************************************
        'Purpose : 配達希望プレビューを表示する（時間指定、配達希望が備考にある場合のみ）
        '********************************************
        If frm_bikopre.IsDisposed = True Or frm_bikopre Is Nothing Then
            Exit Sub
        Else
            frm_bikopre.is_kibobiko = BlankCheckValue(fps_list.Cells(e.Range.Row, 17).Value, TypeS.Str).ToString
            frm_bikopre.is_jikanbiko = BlankCheckValue(fps_list.Cells(e.Range.Row, 18).Value, TypeS.Str).ToString()
            frm_bikopre.ue_query()
        End If
    End Sub

    ''' <summary>
    ''' Maps Enter to no action while focus is inside the grid, so Spread's own Enter move does not
    ''' run and fp_list_KeyDown picks the next cell.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim map As New FarPoint.Win.Spread.InputMap

        map = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        mod_flg = True
    End Sub

    ''' <summary>
    ''' Enter from column 1 goes to column 0 of the next row, or of the same row on the last row;
    ''' from any other column it moves one column right. If the target cell is locked, the method
    ''' calls itself to move again. For example, row 2 column 1 goes to row 3 column 0, and if row 3
    ''' has no reservation button it continues to row 3 column 1.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Dim irow As Integer         '行
        Dim icol As Integer         '列


        Select Case e.KeyData
            Case Keys.Enter
                fp_list.EditMode = False

                irow = fps_list.ActiveRowIndex
                icol = fps_list.ActiveColumnIndex

                If irow = fps_list.RowCount - 1 And icol = 1 Then
                    irow = irow
                    icol = 0
                ElseIf icol = 1 And irow < fps_list.RowCount - 1 Then
                    irow = irow + 1
                    icol = 0

                Else
                    icol = icol + 1
                End If

                fps_list.SetActiveCell(irow, icol)

                If fps_list.Cells(irow, icol).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Removes the handler added in fp_list_EditModeOn, so handlers do not pile up across edit
    ''' sessions. In column 13 the text "0001/01/01" is cleared to Nothing, and any other date
    ''' becomes idt_date for later checks.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        RemoveHandler Me.fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Select Case fps_list.ActiveColumnIndex
            Case 13
                If fps_list.Cells(fps_list.ActiveRowIndex, 13).Value Is Nothing Then

                ElseIf fps_list.Cells(fps_list.ActiveRowIndex, 13).Value.ToString = "0001/01/01" Then
                    fps_list.Cells(fps_list.ActiveRowIndex, 13).Value = Nothing
                Else
                    idt_date = Convert.ToDateTime(fps_list.Cells(fps_list.ActiveRowIndex, 13).Value)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Hooks the editing control's KeyDown so Enter pressed while editing also reaches
    ''' fp_list_KeyDown; IME is disabled while editing the date column.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler Me.fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With Me.fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 13
                    Me.fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Same save as Ctrl+S and the closing prompt; the return value is not used here.
    ''' </summary>
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        ue_update()
    End Sub
    '========================================================================================
    ' Purpose： 配達希望プレビュー用フォーム
    '========================================================================================
    Dim frm_bikopre As New Frm_kibo_preview
    '========================================================================================
    ' Purpose： 配達希望、時間指定備考を開く
    '========================================================================================
    Private Sub cb_bikoopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_bikoopen.Click
        ' Recreates the preview once the user has closed it (disposed). Show(Me) makes this form
        ' its owner; any exception from Show is ignored and the remarks are still loaded.
        If frm_bikopre.IsDisposed = True Or frm_bikopre Is Nothing Then
            frm_bikopre = New Frm_kibo_preview
        End If
        Try
            frm_bikopre.Show(Me)
        Catch ex As Exception

        End Try
        ' Loads the remarks of the active row, which CellClick keeps equal to the last clicked
        ' row.
        frm_bikopre.is_kibobiko = BlankCheckValue(Me.fps_list.Cells(fps_list.ActiveRowIndex, 17).Value, TypeS.Str).ToString
        frm_bikopre.is_jikanbiko = BlankCheckValue(Me.fps_list.Cells(fps_list.ActiveRowIndex, 18).Value, TypeS.Str).ToString()
        frm_bikopre.ue_query()
    End Sub
End Class
