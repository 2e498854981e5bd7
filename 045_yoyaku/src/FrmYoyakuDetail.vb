' Shows, for one product code, either unshipped sales detail lines or reservation product slots
' with no schedule yet, in a maximized spreadsheet grid that ends in a pinned totals row. Callers
' set the public date range, product code and name, and the two flags before the form loads. Load
' styles the grid, turns off the Enter key and calls ue_query, which builds the SQL, fills ds and
' writes visible columns 0–9 plus hidden key columns 10–14. Button cells in columns 0 and 2 open
' edit dialogs from those hidden keys, then re-run ue_query and reselect the same row. Header
' clicks re-sort only the data rows, and Print hands ds and the date range to a preview form.
Imports cmn
Public Class FrmYoyakuDetail
    ''' <summary>
    ''' Selection colors are filled by GetSelectionColor on load and then applied to the grid's
    ''' selected cells.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Start and end of the yotei_dt filter range; the unset Date value (Nothing) tells ue_query to
    ''' filter on whether yotei_dt is null instead of on a range.
    ''' </summary>
    Public idt_hiduke As Date
    Public idt_hidukee As Date
    ''' <summary>
    ''' Product code used to filter every branch of the query; its single quotes are doubled before
    ''' it is placed in the SQL.
    ''' </summary>
    Public is_syohincd As String = ""
    Public is_syohinname As String = ""
    ''' <summary>
    ''' Holds the result of the last ue_query; Print passes this same DataSet to the preview, so the
    ''' printout follows the query's row order, not a sort done in the grid.
    ''' </summary>
    Private ds As Data.DataSet = New Data.DataSet
    Private idt_date As Date = Date.Today.Date
    ''' <summary>
    ''' With saveflg False, waiateflg selects the yotei_dt condition: True requires a scheduled
    ''' date, False either requires no date or applies the date range. saveflg True switches to the
    ''' reservation query.
    ''' </summary>
    Public waiateflg As Boolean = False
    Public saveflg As Boolean = False
    Private Sub FrmYoyakuJokyoDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        ' Columns 10–14 keep denno, den_toroku_dt, sort_no, reserve_no and row_No for each row;
        ' the button handlers read their keys from these hidden cells, not from the padded display
        ' text.
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False
        fps_list.Columns(12).Visible = False
        fps_list.Columns(13).Visible = False
        fps_list.Columns(14).Visible = False
        idt_date = Date.Today.Date
        ' Enter is disabled before the first query so it does not move the active cell inside the
        ' grid.
        Call EnterKeyOff()
        Call ue_query()
    End Sub
    Private Sub ue_query()
        ' The grid is cleared first, so a failed query leaves an empty grid with no totals row.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        lbl_syohin.Text = is_syohinname
        Dim sMySql As String = ""
        ' Two data sources fill the same grid: detail lines from v_syohin_detail joined to Buy
        ' (constant yoteisakusei_flg 1), or product slots of t_reservation rows still flagged
        ' yoteisakusei_flg 0.
        If Not saveflg Then
            sMySql = " SELECT Buy.reserve_no, Buy.den_toroku_dt,    Buy.Denno,  v_syohin_detail.sort_no,  " & vbCrLf
            ' order_type comes from the reservation whose company, reserve_no and den_toroku_dt
            ' match the Buy row; with no matching reservation it is null and the type column is
            ' shown blank.
            sMySql = sMySql & "(SELECT  t_reservation.order_type" & vbCrLf
            sMySql = sMySql & "FROM      t_reservation WHERE Buy.company_cd = t_reservation.company_cd AND" & vbCrLf
            sMySql = sMySql & "Buy.reserve_no = t_reservation.reserve_no AND " & vbCrLf
            sMySql = sMySql & "Buy.den_toroku_dt = t_reservation.den_toroku_dt)  order_type, " & vbCrLf

            sMySql = sMySql & " Buy.Customer_name irai_name, v_syohin_detail.row_no,   " & vbCrLf
            sMySql = sMySql & " v_syohin_detail.Customer_name todoke_name,    v_syohin_detail.Syohin_name,    " & vbCrLf
            sMySql = sMySql & " v_syohin_detail.Syohin_tanka,    v_syohin_detail.Syohin_su1,    v_syohin_detail.Syohin_amount1, " & vbCrLf
            sMySql = sMySql & " m_company.company_name,  buy.biko ordermemo, 1 yoteisakusei_flg  " & vbCrLf
            sMySql = sMySql & " FROM v_syohin_detail,    Buy  ,m_company " & vbCrLf
            sMySql = sMySql & " WHERE ( v_syohin_detail.Denno = Buy.Denno ) and" & vbCrLf
            sMySql = sMySql & " ( v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt ) and" & vbCrLf
            sMySql = sMySql & " ( v_syohin_detail.company_cd = Buy.company_cd ) and" & vbCrLf
            ' Only lines with no hasou_dt are listed, restricted to the current company and to the
            ' product code.
            sMySql = sMySql & " ( ( v_syohin_detail.hasou_dt is null ) AND   " & vbCrLf
            sMySql = sMySql & " ( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
            sMySql = sMySql & " ( v_syohin_detail.syohin_id1 = '" & Replace(is_syohincd, "'", "''") & "' ) )   and " & vbCrLf
            sMySql = sMySql & " v_syohin_detail.company_cd = m_company.company_cd  " & vbCrLf

            ' Example: with no range and waiateflg False, only lines whose yotei_dt is null are
            ' listed. With a range, both ends are inclusive, and the bounds are sent as yyyy/MM/dd
            ' strings. When waiateflg is True, the range is ignored and only lines with a yotei_dt
            ' are listed.
            If idt_hiduke = Nothing Then
                If waiateflg Then
                    sMySql = sMySql & " and v_syohin_detail.yotei_dt is not null  "
                Else
                    sMySql = sMySql & " and v_syohin_detail.yotei_dt is null  "
                End If
            Else
                If Not waiateflg Then
                    sMySql = sMySql & " and v_syohin_detail.yotei_dt >= '" & Me.idt_hiduke.ToString("yyyy/MM/dd") & "' "
                    sMySql = sMySql & " and v_syohin_detail.yotei_dt <= '" & Me.idt_hidukee.ToString("yyyy/MM/dd") & "' "
                Else
                    sMySql = sMySql & " and v_syohin_detail.yotei_dt is not null  "
                End If
            End If
        Else
            ' Each reservation can hold up to three product slots, and each UNION ALL arm reads
            ' one slot (1, 2 or 3), placing its slot number in the sort_no column. The output
            ' column names come from this first arm, so arms 2 and 3 are also read as sort_no,
            ' syohin_su1, syohin_amount1 and ordermemo.
            sMySql = sMySql & "SELECT t_reservation.reserve_no, t_reservation.den_toroku_dt, null denno, " & vbCrLf
            sMySql = sMySql & "1 sort_no,t_reservation.order_type, " & vbCrLf
            sMySql = sMySql & "( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "WHERE t_reservation.company_cd = Customer.company_cd and" & vbCrLf
            sMySql = sMySql & " t_reservation.irai_id = Customer.Customer_id ) as irai_name, 0 row_no," & vbCrLf
            sMySql = sMySql & "    ( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "    WHERE t_reservation.company_cd = Customer.company_cd and " & vbCrLf
            sMySql = sMySql & "    t_reservation.todoke_id = Customer.Customer_id ) as todoke_name," & vbCrLf
            sMySql = sMySql & " m_syohin.syohin_name," & vbCrLf
            ' order_type '0' prices from the product master, while '1' uses the stored spot
            ' values. Example: order_type '0', period_syohin_su 3 and m_syohin.tanka 500 give
            ' syohin_su1 3 and syohin_amount1 1500.
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_tanka1] end syohin_tanka, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su1] end syohin_su1, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su * m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_amount1] end syohin_amount1, " & vbCrLf
            sMySql = sMySql & "m_company.company_name," & vbCrLf
            sMySql = sMySql & "t_reservation.order_memo ordermemo, yoteisakusei_flg" & vbCrLf
            sMySql = sMySql & "     FROM [t_reservation], m_syohin ,m_company" & vbCrLf
            ' A slot is listed only when its quantity is nonzero, its product id is present, the
            ' reservation's yoteisakusei_flg is 0 and the slot's product equals is_syohincd.
            sMySql = sMySql & "Where case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohin_su]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su1] end <> 0 and" & vbCrLf
            sMySql = sMySql & "case [order_type]" & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id1] end is not null and" & vbCrLf
            sMySql = sMySql & "yoteisakusei_flg = 0" & vbCrLf
            sMySql = sMySql & " and case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id1] end = m_syohin.syohin_cd and " & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_syohin.company_cd and" & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_company.company_cd " & vbCrLf
            sMySql = sMySql & " and t_reservation.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and" & vbCrLf
            sMySql = sMySql & "m_syohin.syohin_cd = '" & Replace(is_syohincd, "'", "''") & "' " & vbCrLf

            sMySql = sMySql & "UNION ALL" & vbCrLf
            sMySql = sMySql & "" & vbCrLf
            sMySql = sMySql & "SELECT t_reservation.reserve_no, t_reservation.den_toroku_dt, null denno, 2 sortno," & vbCrLf
            sMySql = sMySql & "t_reservation.order_type, " & vbCrLf
            sMySql = sMySql & "( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "WHERE t_reservation.company_cd = Customer.company_cd and" & vbCrLf
            sMySql = sMySql & " t_reservation.irai_id = Customer.Customer_id ) as irai_name, 0 row_no," & vbCrLf
            sMySql = sMySql & "    ( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "    WHERE t_reservation.company_cd = Customer.company_cd and " & vbCrLf
            sMySql = sMySql & "    t_reservation.todoke_id = Customer.Customer_id ) as todoke_name," & vbCrLf
            sMySql = sMySql & " m_syohin.syohin_name," & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_tanka2] end syohin_tanka, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su2" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su2] end syohin_su, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su2 * m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_amount2] end syohin_amount, " & vbCrLf
            sMySql = sMySql & "m_company.company_name," & vbCrLf
            sMySql = sMySql & "t_reservation.order_memo, yoteisakusei_flg" & vbCrLf
            sMySql = sMySql & "     FROM [t_reservation], m_syohin ,m_company" & vbCrLf
            sMySql = sMySql & "Where case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohin_su2]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su2] end <> 0 and" & vbCrLf
            sMySql = sMySql & "case [order_type]" & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins2]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id2] end is not null and" & vbCrLf
            sMySql = sMySql & "yoteisakusei_flg = 0" & vbCrLf
            sMySql = sMySql & " and case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins2]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id2] end = m_syohin.syohin_cd and " & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_syohin.company_cd and" & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_company.company_cd " & vbCrLf
            sMySql = sMySql & " and t_reservation.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and" & vbCrLf
            sMySql = sMySql & "m_syohin.syohin_cd = '" & Replace(is_syohincd, "'", "''") & "' " & vbCrLf

            sMySql = sMySql & "UNION ALL" & vbCrLf
            sMySql = sMySql & "" & vbCrLf
            sMySql = sMySql & "SELECT t_reservation.reserve_no, t_reservation.den_toroku_dt, null denno, 3 sortno,t_reservation.order_type, " & vbCrLf
            sMySql = sMySql & "( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "WHERE t_reservation.company_cd = Customer.company_cd and" & vbCrLf
            sMySql = sMySql & " t_reservation.irai_id = Customer.Customer_id ) as irai_name, 0 row_no," & vbCrLf
            sMySql = sMySql & "    ( SELECT Customer.Customer_name FROM Customer " & vbCrLf
            sMySql = sMySql & "    WHERE t_reservation.company_cd = Customer.company_cd and " & vbCrLf
            sMySql = sMySql & "    t_reservation.todoke_id = Customer.Customer_id ) as todoke_name," & vbCrLf
            sMySql = sMySql & " m_syohin.syohin_name," & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_tanka3] end syohin_tanka, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su3" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su3] end syohin_su, " & vbCrLf
            sMySql = sMySql & "case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then period_syohin_su3 * m_syohin.tanka" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_amount3] end syohin_amount, " & vbCrLf
            sMySql = sMySql & "m_company.company_name," & vbCrLf
            sMySql = sMySql & "t_reservation.order_memo, yoteisakusei_flg" & vbCrLf
            sMySql = sMySql & "     FROM [t_reservation], m_syohin ,m_company" & vbCrLf
            sMySql = sMySql & "Where case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohin_su3]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_su3] end <> 0 and" & vbCrLf
            sMySql = sMySql & "case [order_type]" & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins3]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id3] end is not null and" & vbCrLf
            sMySql = sMySql & "yoteisakusei_flg = 0" & vbCrLf
            sMySql = sMySql & " and case [order_type] " & vbCrLf
            sMySql = sMySql & "when '0' then [period_syohins3]" & vbCrLf
            sMySql = sMySql & "when '1' then [spot_syohin_id3] end = m_syohin.syohin_cd and " & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_syohin.company_cd and" & vbCrLf
            sMySql = sMySql & "t_reservation.company_cd = m_company.company_cd " & vbCrLf
            sMySql = sMySql & " and t_reservation.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and" & vbCrLf
            sMySql = sMySql & "m_syohin.syohin_cd = '" & Replace(is_syohincd, "'", "''") & "' "

        End If
        ds = New Data.DataSet
        ' When MySqlSelect reports failure the method returns before any rows or totals are
        ' written.
        If Not cmn.modMSSSql.MySqlSelect(sMySql, ds, True) Then
            Exit Sub
        End If
        ' Running totals of quantity and amount for the totals row. Convert.ToInt64 raises on a
        ' DBNull value, so each row must carry a quantity and an amount.
        Dim ll_sum_su1 As Int64 = 0
        Dim ll_allsum1 As Int64 = 0

        fp_list.SuspendLayout()
        ' Sort arrows are cleared on every refresh, because rows are written in query order and no
        ' longer match a previous header sort.
        For i As Integer = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Next

        Dim i1 As Integer = 0
        For Each row1 As Data.DataRow In ds.Tables(0).Rows
            fps_list.RowCount = fps_list.RowCount + 1
            ' In Visual Basic a string compared with Nothing matches the empty string, so a null
            ' reserve_no (ToString gives "") takes the Else path and the cell is locked with no
            ' button. Example: reserve_no 42 becomes a button labelled 000042.
            If row1("reserve_no").ToString <> Nothing Then
                fps_list.Cells(i1, 0).Value = row1("reserve_no").ToString.PadLeft(6, "0")
                Dim CellTypeObj_b As New FarPoint.Win.Spread.CellType.ButtonCellType
                CellTypeObj_b.Text = row1("reserve_no").ToString.PadLeft(6, "0")
                CellTypeObj_b.ShadowSize = 3
                fps_list.Cells(i1, 0).CellType = CellTypeObj_b
                fps_list.Cells(i1, 0).Locked = False
            Else
                fps_list.Cells(i1, 0).Locked = True
            End If
            fps_list.Cells(i1, 1).Value = row1("den_toroku_dt")
            ' Example: denno 1234 with sort_no 5 shows as 001234-005. Reservation rows carry a
            ' null denno, so their column 2 is locked and has no button.
            If row1("denno").ToString <> Nothing Then
                fps_list.Cells(i1, 2).Value = row1("denno").ToString.PadLeft(6, "0") & "-" & row1("sort_no").ToString.PadLeft(3, "0")

                Dim CellTypeObj_b As New FarPoint.Win.Spread.CellType.ButtonCellType
                CellTypeObj_b.Text = row1("denno").ToString.PadLeft(6, "0") & "-" & row1("sort_no").ToString.PadLeft(3, "0")
                CellTypeObj_b.ShadowSize = 3
                fps_list.Cells(i1, 2).CellType = CellTypeObj_b
                fps_list.Cells(i1, 2).Locked = False
            Else
                fps_list.Cells(i1, 2).Locked = True
            End If
            ' order_type "0" is labelled 定期 and "1" is labelled ｽﾎﾟｯﾄ; any other value, including
            ' null, is left blank.
            Dim s_order_type As String = BlankCheckValue(row1("order_type"), TypeS.Str).ToString
            If s_order_type = "0" Then
                fps_list.Cells(i1, 3).Value = "定期"
            ElseIf s_order_type = "1" Then
                fps_list.Cells(i1, 3).Value = "ｽﾎﾟｯﾄ"
            Else
                fps_list.Cells(i1, 3).Value = ""
            End If
            fps_list.Cells(i1, 4).Value = row1("irai_name")
            fps_list.Cells(i1, 5).Value = row1("todoke_name")
            fps_list.Cells(i1, 6).Value = row1("Syohin_tanka")
            fps_list.Cells(i1, 7).Value = row1("Syohin_su1")
            ll_sum_su1 = ll_sum_su1 + Convert.ToInt64(row1("Syohin_su1"))
            fps_list.Cells(i1, 8).Value = row1("Syohin_amount1")
            ll_allsum1 = ll_allsum1 + Convert.ToInt64(row1("Syohin_amount1"))
            fps_list.Cells(i1, 9).Value = row1("ordermemo")
            fps_list.Cells(i1, 10).Value = row1("denno")
            fps_list.Cells(i1, 11).Value = row1("den_toroku_dt")
            fps_list.Cells(i1, 12).Value = row1("sort_no")
            fps_list.Cells(i1, 13).Value = row1("reserve_no")
            fps_list.Cells(i1, 14).Value = row1("row_No")
            i1 = i1 + 1
        Next row1
        ' The totals row is appended at index i1, directly after the data rows. Its label spans
        ' columns 0–6 so that the sums line up under the quantity (7) and amount (8) columns.
        fps_list.AddRows(i1, 1)
        Dim ctTEXT1 As New FarPoint.Win.Spread.CellType.TextCellType
        fps_list.Cells(i1, 0).CellType = ctTEXT1
        fps_list.Cells(i1, 0).Value = "合　　計"
        fps_list.Cells(i1, 0).ColumnSpan = 7
        fps_list.Cells(i1, 7).Value = ll_sum_su1.ToString("#,##0")
        fps_list.Cells(i1, 8).Value = ll_allsum1.ToString("#,##0")
        fps_list.Rows(i1).BackColor = Color.SkyBlue
        fps_list.Rows(i1).Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
        Dim ctTEXT2 As New FarPoint.Win.Spread.CellType.TextCellType
        ' Column 9 is given a plain text cell and cleared, so the memo column stays blank on the
        ' totals row.
        fps_list.Cells(i1, 9).CellType = ctTEXT2
        fps_list.Cells(i1, 9).Value = ""
        ' Freezing one trailing row keeps the totals visible at the bottom while the data rows
        ' scroll.
        fps_list.FrozenTrailingRowCount = 1
        fps_list.SetActiveCell(0, 0)
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Only the button columns 0 and 2 are handled; clicks on any other column do nothing.
        Select Case e.Column
            Case 0
                ' Column 13 holds reserve_no and column 11 holds den_toroku_dt; both are passed to
                ' FrmReservation, which is opened modally with li_entrykbn and ParentKbn set to 1.
                Dim tmpLlDenno As Int64 = Convert.ToInt64(fps_list.Cells(e.Row, 13).Value)
                Dim tmpLdtUketsuke As Date = Convert.ToDateTime(fps_list.Cells(e.Row, 11).Value)
                Dim fc As New FrmReservation
                fc.ll_denno = tmpLlDenno
                fc.ldt_uketuke = tmpLdtUketsuke
                fc.li_entrykbn = 1

                fc.ParentKbn = 1
                fc.ShowDialog()
                fc.Dispose()
                ' After the dialog closes the grid is rebuilt, because the edit can change or
                ' remove rows.
                Call ue_query()
                ' The search looks for the first row with the same reserve_no and date, then
                ' selects it and scrolls it to the top. If no row matches, or a comparison throws
                ' (for example on the totals row), the error is swallowed and the active cell
                ' stays at 0,0.
                Try
                    For z As Int64 = 0 To fps_list.RowCount - 1
                        If Not IsDBNull(fps_list.Cells(z, 13).Value) AndAlso (fps_list.Cells(z, 13).Value = tmpLlDenno And tmpLdtUketsuke = fps_list.Cells(z, 11).Value) Then
                            fps_list.ActiveRowIndex = z
                            fp_list.SetViewportTopRow(0, CInt(z))
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try

            Case 2
                ' Column 10 holds denno, column 11 holds den_toroku_dt and column 12 holds
                ' sort_no. These keys, together with the company, are handed to
                ' frm_uketuke.ue_query before its modal dialog is shown.
                Dim tmpLlDenno As Int64 = Convert.ToInt64(fps_list.Cells(e.Row, 10).Value)
                Dim tmpLdtUketsuke As Date = Convert.ToDateTime(fps_list.Cells(e.Row, 11).Value)
                Dim tmpLlrow_no As Int64 = Convert.ToInt64(fps_list.Cells(e.Row, 12).Value)
                Dim fc As New hassou.frm_uketuke(ClsGloval)
                fc.ue_query(tmpLlDenno, tmpLdtUketsuke, ClsGloval.gs_company, tmpLlrow_no)
                fc.ShowDialog()
                fc.Dispose()
                Call ue_query()
                Try
                    ' The row is reselected by matching all three keys after the grid is rebuilt.
                    ' On reservation rows the denno cell is DBNull, and any exception from the
                    ' comparison ends the search without an error.
                    For z As Int64 = 0 To fps_list.RowCount - 1
                        If fps_list.Cells(z, 10).Value = tmpLlDenno And tmpLdtUketsuke = fps_list.Cells(z, 11).Value And tmpLlrow_no = fps_list.Cells(z, 12).Value Then
                            fps_list.ActiveRowIndex = z
                            fp_list.SetViewportTopRow(0, CInt(z))
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try
        End Select

    End Sub

    Private Sub fp_list_AutoSortingColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn
        ' The built-in sort is cancelled so that the totals row can be kept out of the sorted
        ' range.
        e.Cancel = True
        Dim sortInd As FarPoint.Win.Spread.Model.SortIndicator = fps_list.Columns(e.Column).SortIndicator
        For i As Integer = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Next
        Dim si(0) As FarPoint.Win.Spread.SortInfo
        ' The direction toggles: no arrow or descending becomes ascending, and ascending becomes
        ' descending. All other columns lose their arrows, so only one column ever shows one.
        If sortInd = FarPoint.Win.Spread.Model.SortIndicator.None Or sortInd = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
            fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
            si(0) = New FarPoint.Win.Spread.SortInfo(e.Column, True)
        Else
            fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
            si(0) = New FarPoint.Win.Spread.SortInfo(e.Column, False)
        End If
        ' Sorting starts at row 0 and covers RowCount - 1 rows across all columns, leaving the
        ' trailing totals row in place.
        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, si)
        fps_list.Models.ResetViewRowIndexes()
        fps_list.Models.ResetViewColumnIndexes()
    End Sub

    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Clicks on row or column headers are ignored; a click on a cell moves the active row to
        ' the clicked row.
        If e.RowHeader Then
            Return
        End If
        If e.ColumnHeader Then
            Return
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    Private Sub EnterKeyOff()
        Dim p_imap As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        ' The map is replaced by the one in effect while focus is inside the grid, and Enter is
        ' mapped to no action there.
        p_imap = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        p_imap.Put(New FarPoint.Win.Spread.Keystroke( _
        System.Windows.Forms.Keys.Enter, _
        System.Windows.Forms.Keys.None), _
        FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ' The preview receives the title 予約照会明細, the report name YoyakuJokyo, the current ds and
        ' the date range; it is shown modally and disposed when it closes.
        Dim p_frmPreview As New FrmPreview
        p_frmPreview.w_title = "予約照会明細"
        p_frmPreview.list_name = "YoyakuJokyo"
        p_frmPreview.ds = Me.ds
        p_frmPreview.idt_hiduke = idt_hiduke
        p_frmPreview.idt_hidukee = idt_hidukee
        p_frmPreview.ShowDialog()
        p_frmPreview.Dispose()
    End Sub

End Class
