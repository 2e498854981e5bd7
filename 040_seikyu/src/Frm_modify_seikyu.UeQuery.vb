' Loads the invoice lines staged in temp_seikyu for the current company and fills both the form's
' header fields and the grid. A single UNION ALL query returns slip lines (union_no 1) and their
' breakdown lines (union_no 2), ordered so that rows of the same slip stay together. ue_query
' reads the result once with a data reader: the first record supplies header values, tax settings
' and rounding settings, and every record becomes one grid row. While filling the grid, it works
' out a status text and flag columns from the print, shipping, invoice-print and payment markers,
' and it locks cells according to row type and shipping state. After the reader closes, it calls
' TotalSum and clears mod_flg, so the totals and the change flag match the freshly loaded data.
Imports cls.clsMultiRowEx
Imports GrapeCity.Win.MultiRow

Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class Frm_modify_seikyu
    Inherits Form

#Region "メソッド"

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    '   処理名 : データ取得処理
    ' 機能説明 : 画面項目の条件指定を元にDBからデータを取得する
    ' 　返り値 : 無し
    ' 　　引数 : 無し
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub ue_query()
        Dim ds_list As New DataSet
        Dim oExecSql As String = ""                                     'SQL文格納変数
        Dim ofreedom_val As String = ""                                 '汎用

        '------------------------------------------
        ' SQL文組立 
        '------------------------------------------
        'UNIONですべてのデータを取得する　SELECT設定時、数値項目は必ず0でNULLを返すようにすること
        oExecSql = "SELECT 1 AS union_no, Buy.seikyu_cd, Customer.Customer_name, " + vbCrLf
        oExecSql = oExecSql + "Customer.hasusyori_kbn AS Customer_hasusyori_kbn," + vbCrLf
        oExecSql = oExecSql + " v_syohin_detail.den_toroku_dt , v_syohin_detail.Customer_id AS todoke_id, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Customer_name AS todoke_name, v_syohin_detail.syohin_id1 AS syohin_cd, " + vbCrLf
        ' Quantities and amounts are summed per GROUP BY group, and ISNULL turns an all-null sum
        ' into 0, so numeric grid cells never receive NULL.
        oExecSql = oExecSql + "v_syohin_detail.syohin_name1 AS syohin_name, ISNULL(SUM(v_syohin_detail.Syohin_su1)," + vbCrLf
        oExecSql = oExecSql + "0) AS suryo, v_syohin_detail.Syohin_tanka1 AS tanka, " + vbCrLf
        oExecSql = oExecSql + "ISNULL(SUM(v_syohin_detail.Syohin_amount1), 0) AS amount, v_syohin_detail.Denno," + vbCrLf
        oExecSql = oExecSql + " v_syohin_detail.sort_no, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Soryo," + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt," + vbCrLf
        oExecSql = oExecSql + " temp_seikyu.nebiki_amount, temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.biko4, temp_seikyu.tax_rates, temp_seikyu.tax_kbn, temp_seikyu.hasusyori_kbn, " + vbCrLf
        ' Slip lines have no breakdown sequence, so seq is a literal null here and grid column 21
        ' stays blank for union_no 1 rows.
        oExecSql = oExecSql + "v_syohin_detail.kbn, v_syohin_detail.row_no, null seq, v_syohin_detail.hasou_dt, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.company_cd, v_syohin_detail.yotei_dt, v_syohin_detail.print_flg," + vbCrLf
        oExecSql = oExecSql + "buy.seikyu_print_flg, isnull(t_seikyu.nyukin_kakutei_flg, 0) nyukin_kakutei, m_syohin.syo_flg, seikyu_o_dt, seikyu_origin_kbn, seikyu_sort " + vbCrLf
        ' m_syohin is outer-joined, so a slip line whose product code is missing from the master
        ' still appears, with syo_flg null; that leaves its product-name cell locked below.
        oExecSql = oExecSql + "FROM  v_syohin_detail LEFT OUTER JOIN" + vbCrLf
        oExecSql = oExecSql + "m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND" + vbCrLf
        oExecSql = oExecSql + " v_syohin_detail.company_cd = m_syohin.company_cd INNER JOIN" + vbCrLf
        ' Buy is inner-joined to temp_seikyu on company, invoice number, registration date and
        ' invoice code, so only slips tied to a staged invoice are returned. t_seikyu is
        ' outer-joined, so an invoice without a t_seikyu row reads nyukin_kakutei as 0.
        oExecSql = oExecSql + "Buy INNER JOIN" + vbCrLf
        oExecSql = oExecSql + "temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" + vbCrLf
        oExecSql = oExecSql + "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND " + vbCrLf
        oExecSql = oExecSql + "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND " + vbCrLf
        oExecSql = oExecSql + "Buy.company_cd = temp_seikyu.company_cd " + vbCrLf
        oExecSql = oExecSql + "left outer join t_seikyu on buy.seikyu_no = t_seikyu.seikyu_no and " + vbCrLf
        oExecSql = oExecSql + "buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt and buy.company_cd = t_seikyu.company_cd " + vbCrLf
        ' This ON clause belongs to the nested join and binds v_syohin_detail to the whole
        ' Buy/temp_seikyu/t_seikyu block built on the lines above.
        oExecSql = oExecSql + "ON v_syohin_detail.Denno = Buy.Denno AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.company_cd = Buy.company_cd INNER JOIN" + vbCrLf
        oExecSql = oExecSql + "Customer ON Buy.seikyu_cd = Customer.Customer_id AND Buy.company_cd = Customer.company_cd " + vbCrLf
        ' OleDb fills ? markers by position; this one takes the first parameter added below.
        oExecSql = oExecSql + "WHERE (v_syohin_detail.company_cd = ? )" + vbCrLf
        ' Every non-aggregated column in the SELECT must also be listed here. A column added to
        ' the SELECT without a matching entry here makes SQL Server reject the query.
        oExecSql = oExecSql + "GROUP BY Buy.seikyu_cd, Customer.Customer_name, v_syohin_detail.company_cd, " + vbCrLf
        oExecSql = oExecSql + "Customer.hasusyori_kbn, v_syohin_detail.company_cd, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.den_toroku_dt, v_syohin_detail.Customer_id, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Customer_name, v_syohin_detail.Denno, v_syohin_detail.syohin_id1, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.syohin_name1, v_syohin_detail.print_flg," + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Syohin_tanka1, v_syohin_detail.sort_no, v_syohin_detail.Soryo, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, temp_seikyu.nebiki_amount, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, temp_seikyu.biko4, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.kbn, seikyu_origin_kbn, seikyu_sort," + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.row_no, v_syohin_detail.hasou_dt, v_syohin_detail.yotei_dt," + vbCrLf
        oExecSql = oExecSql + "buy.seikyu_print_flg, t_seikyu.nyukin_kakutei_flg, m_syohin.syo_flg, seikyu_o_dt, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.tax_rates, temp_seikyu.tax_kbn, temp_seikyu.hasusyori_kbn " + vbCrLf
        ' Both halves must keep the same column count and order. UNION ALL keeps every row, so a
        ' slip line and its breakdown rows are all returned.
        oExecSql = oExecSql + "UNION ALL" + vbCrLf
        oExecSql = oExecSql + "SELECT 2 AS union_no, Buy.seikyu_cd, Customer.Customer_name, " + vbCrLf
        oExecSql = oExecSql + "Customer.hasusyori_kbn, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.den_toroku_dt , v_syohin_detail.Customer_id, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Customer_name AS Expr1, buy_detail_utiwake.syohin_id, " + vbCrLf
        oExecSql = oExecSql + " buy_detail_utiwake.syohin_name AS Expr2," + vbCrLf
        oExecSql = oExecSql + " ISNULL(SUM(buy_detail_utiwake.Syohin_su), 0) AS suryo, " + vbCrLf
        ' Breakdown rows return amount 0 and shipping (Expr3) 0; the grid does not show an amount
        ' for union_no 2 rows.
        oExecSql = oExecSql + " buy_detail_utiwake.Syohin_tanka, 0 AS amount, " + vbCrLf
        oExecSql = oExecSql + "buy_detail_utiwake.Denno, buy_detail_utiwake.sort_no, 0 AS Expr3," + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.nebiki_amount, temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.biko4, temp_seikyu.tax_rates, temp_seikyu.tax_kbn, temp_seikyu.hasusyori_kbn, " + vbCrLf
        oExecSql = oExecSql + "buy_detail_utiwake.kbn, v_syohin_detail.row_no, buy_detail_utiwake.seq," + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.hasou_dt, v_syohin_detail.company_cd, v_syohin_detail.yotei_dt," + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.print_flg,buy.seikyu_print_flg, isnull(t_seikyu.nyukin_kakutei_flg, '0') nyukin_kakutei, m_syohin.syo_flg, seikyu_o_dt, seikyu_origin_kbn, seikyu_sort " + vbCrLf
        oExecSql = oExecSql + "FROM v_syohin_detail AS v_syohin_detail INNER JOIN" + vbCrLf
        oExecSql = oExecSql + "Buy AS Buy INNER JOIN" + vbCrLf
        oExecSql = oExecSql + "temp_seikyu AS temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" + vbCrLf
        oExecSql = oExecSql + " Buy.seikyu_no = temp_seikyu.seikyu_no AND " + vbCrLf
        oExecSql = oExecSql + "Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND Buy.seikyu_cd = temp_seikyu.seikyu_cd AND " + vbCrLf
        oExecSql = oExecSql + "Buy.company_cd = temp_seikyu.company_cd " + vbCrLf
        oExecSql = oExecSql + "left outer join t_seikyu on buy.seikyu_no = t_seikyu.seikyu_no and " + vbCrLf
        oExecSql = oExecSql + "buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt and buy.company_cd = t_seikyu.company_cd " + vbCrLf
        oExecSql = oExecSql + "ON v_syohin_detail.Denno = Buy.Denno AND v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.company_cd = Buy.company_cd INNER JOIN" + vbCrLf
        oExecSql = oExecSql + "Customer AS Customer ON Buy.seikyu_cd = Customer.Customer_id AND " + vbCrLf
        oExecSql = oExecSql + "Buy.company_cd = Customer.company_cd INNER JOIN" + vbCrLf
        ' Breakdown rows are matched on the full line key (Denno, den_toroku_dt, company_cd,
        ' row_no, sort_no, kbn). The join is inner, so only lines that have breakdowns contribute
        ' to this half.
        oExecSql = oExecSql + "buy_detail_utiwake ON v_syohin_detail.Denno = buy_detail_utiwake.Denno AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.company_cd = buy_detail_utiwake.company_cd AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.row_no = buy_detail_utiwake.row_no AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.sort_no = buy_detail_utiwake.sort_no AND " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.kbn = buy_detail_utiwake.kbn LEFT OUTER JOIN" + vbCrLf
        oExecSql = oExecSql + "m_syohin ON buy_detail_utiwake.syohin_id = m_syohin.syohin_cd AND" + vbCrLf
        oExecSql = oExecSql + " buy_detail_utiwake.company_cd = m_syohin.company_cd" + vbCrLf
        ' This second ? takes the second parameter, which holds the same company code.
        oExecSql = oExecSql + "WHERE (v_syohin_detail.company_cd = ? )" + vbCrLf
        oExecSql = oExecSql + "GROUP BY Buy.seikyu_cd, Customer.Customer_name, " + vbCrLf
        oExecSql = oExecSql + "Customer.hasusyori_kbn, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.company_cd, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.den_toroku_dt, v_syohin_detail.Customer_id, " + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.Customer_name, v_syohin_detail.print_flg," + vbCrLf
        oExecSql = oExecSql + "buy_detail_utiwake.Denno, buy_detail_utiwake.syohin_id, buy_detail_utiwake.syohin_name, " + vbCrLf
        oExecSql = oExecSql + "buy_detail_utiwake.Syohin_tanka, buy_detail_utiwake.sort_no, temp_seikyu.seikyu_no, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, temp_seikyu.nebiki_amount, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, temp_seikyu.biko4, seikyu_sort, seikyu_origin_kbn, " + vbCrLf
        oExecSql = oExecSql + "buy_detail_utiwake.kbn,buy.seikyu_print_flg,t_seikyu.nyukin_kakutei_flg,seikyu_o_dt," + vbCrLf
        oExecSql = oExecSql + "v_syohin_detail.row_no, buy_detail_utiwake.seq, v_syohin_detail.hasou_dt, v_syohin_detail.yotei_dt, m_syohin.syo_flg, " + vbCrLf
        oExecSql = oExecSql + "temp_seikyu.tax_rates, temp_seikyu.tax_kbn, temp_seikyu.hasusyori_kbn " + vbCrLf
        ' The ORDER BY applies to the combined result. union_no is the last key, so within one
        ' slip line the union_no 1 row comes before its breakdown rows, and the grouping check in
        ' the loop sees them one after another.
        oExecSql = oExecSql + "ORDER BY     temp_seikyu.seikyu_no,  Buy.seikyu_cd, seikyu_sort, "

        ' When is_narabi is "entrysort", rows are ordered by slip number. Any other value orders
        ' first by the column named in dtkbn, then by delivery destination. dtkbn is pasted in as
        ' a raw column name and is also read through reader.Item(dtkbn), so it must name a column
        ' of this result.
        If is_narabi = "entrysort" Then
            oExecSql = oExecSql + " v_syohin_detail.Denno, v_syohin_detail.sort_no, v_syohin_detail.kbn, union_no"
        Else
            oExecSql = oExecSql + dtkbn + ", " + vbCrLf
            oExecSql = oExecSql + " todoke_id, v_syohin_detail.Denno, v_syohin_detail.sort_no, v_syohin_detail.kbn, union_no"
        End If

        'DB接続
        Dim cn As New OleDb.OleDbConnection
        ' If the connection cannot be made, the method returns before the grid is cleared, so the
        ' current display, the cursor and mod_flg are left as they were.
        If MSSSqlConnect(cn, True) = False Then Return

        ' The Using block disposes only the command; the connection is closed separately after the
        ' reader is done.
        Using cmd As New OleDb.OleDbCommand
            cmd.Connection = cn : cn.Open()
            cmd.CommandText = oExecSql
            ' OleDb ignores these parameter names and uses the order in which they are added.
            ' If(...) passes an empty string when gs_company is Nothing.
            cmd.Parameters.AddWithValue("@company_cd1", If(ClsGloval.gs_company, ""))
            cmd.Parameters.AddWithValue("@company_cd2", If(ClsGloval.gs_company, ""))

            'SORT解除
            fps_list.ActiveRowIndex = 0
            ' The active cell is moved to the top before the rows are cleared, so every reload
            ' starts from an empty grid even when the query returns nothing.
            fps_list.ActiveColumnIndex = 0

            fps_list.RowCount = 0
            Me.Cursor = Cursors.WaitCursor

            ' readcnt is both the count of records read and the index of the grid row being
            ' written; a value of 0 marks the first record, which fills the header.
            Dim readcnt As Integer = 0

            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader()
            Using (reader)

                ' With no rows, the grid stays empty and the header controls keep their previous
                ' values, but TotalSum and the mod_flg reset still run afterwards.
                If (reader.HasRows) Then

                    ' Layout stays suspended until ResumeLayout(True) after the loop, so the grid
                    ' redraws once instead of once per row.
                    fp_list.SuspendLayout() '-- 再描画を一時停止
                    '------------------------------------------
                    ' 取得データを一覧に表示
                    '------------------------------------------

                    For i = 0 To fps_list.ColumnCount - 1
                        ' The sort arrows are cleared because the rows now come in query order
                        ' rather than in any column sort.
                        fps_list.Columns(i).SortIndicator = 0
                    Next
                    '行インサートする
                    Dim mdl As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data


                    Dim val As String = ""
                    ' These hold the row_no, den_toroku_dt and Denno of the last row that started
                    ' a group; the next row is compared against them.
                    Dim row_no As String = ""
                    Dim den_toroku_dt As String = ""
                    Dim Denno As String = ""

                    While (reader.Read())
                        Dim state_text As String
                        '------------------------------------------
                        ' ヘッダー情報設定
                        ' (※ヘッダー項目(テキストボックスorラベル)に設定)
                        '------------------------------------------
                        If readcnt = 0 Then
                            '請求書日付差し込み
                            If reader.Item("seikyu_dt").ToString <> Nothing Then
                                ' If the value cannot be converted, the exception is swallowed and
                                ' txt_seikyu_dt keeps its previous text.
                                Try
                                    ' 日付変換
                                    txt_seikyu_dt.Text = Convert.ToDateTime(reader.Item("seikyu_dt")).ToString("yyyy/MM/dd")
                                Catch ex As Exception

                                End Try
                            End If
                            ' The customer name and remarks 1–4 overwrite their controls only when
                            ' non-blank, so a blank value leaves the earlier text in place.
                            If BlankCheckValue(reader.Item("Customer_name"), TypeS.Str) <> "" Then
                                lbl_seikyu_name.Text = BlankCheckValue(reader.Item("Customer_name"), TypeS.Str)
                            End If
                            If BlankCheckValue(reader.Item("biko1"), TypeS.Str) <> "" Then
                                txt_biko1.Text = BlankCheckValue(reader.Item("biko1"), TypeS.Str)
                            End If
                            If BlankCheckValue(reader.Item("biko2"), TypeS.Str) <> "" Then
                                txt_biko2.Text = BlankCheckValue(reader.Item("biko2"), TypeS.Str)
                            End If
                            If BlankCheckValue(reader.Item("biko3"), TypeS.Str) <> "" Then
                                txt_biko3.Text = BlankCheckValue(reader.Item("biko3"), TypeS.Str)
                            End If
                            If BlankCheckValue(reader.Item("biko4"), TypeS.Str) <> "" Then
                                txt_biko4.Text = BlankCheckValue(reader.Item("biko4"), TypeS.Str)
                            End If
                            ' The discount is always written, even when blank, and the field then
                            ' receives focus.
                            txt_nebiki.Text = BlankCheckValue(reader.Item("nebiki_amount"), TypeS.Num)
                            txt_nebiki.Select()

                            is_seikyudt = txt_seikyu_dt.Text
                            ' The loaded date and the discount are kept with commas removed, for
                            ' example "1,500" becomes "1500".
                            is_nebiki = txt_nebiki.Text.Replace(",", "")
                            seikyu_cd = BlankCheckValue(reader.Item("seikyu_cd"), TypeS.Str)

                            ' DBNull.ToString gives an empty string, and VB treats an empty string
                            ' as equal to Nothing, so this branch runs only for a non-empty rate;
                            ' otherwise the global gde_tax is used.
                            If reader.Item("tax_rates").ToString <> Nothing Then
                                idc_taxrate = Convert.ToDecimal(BlankCheckValue(reader.Item("tax_rates"), TypeS.Num))
                            Else
                                idc_taxrate = ClsGloval.gde_tax
                            End If

                            If reader.Item("tax_kbn").ToString <> Nothing Then
                                is_taxkbn = BlankCheckValue(reader.Item("tax_kbn"), TypeS.Str) '設定された消費税計算区分をセット
                            Else
                                ' An empty tax type defaults to "1", which falls into the Else
                                ' branch below and hides the tax labels.
                                is_taxkbn = "1"
                            End If

                            ' Customer's column is named Customer_hasusyori_kbn, so this is
                            ' the invoice's own temp_seikyu.hasusyori_kbn.
                            If reader.Item("hasusyori_kbn").ToString <> Nothing Then
                                is_hasusyori = BlankCheckValue(reader.Item("hasusyori_kbn"), TypeS.Str) '設定された端数処理区分をセット
                            Else
                                ' An empty rounding setting defaults to "0".
                                is_hasusyori = "0"
                            End If

                            ' Only tax type "0" shows the tax and invoice-total labels; any other
                            ' value, including the default "1", hides them.
                            If is_taxkbn = "0" Then   '内税の場合

                                lbl_tax_t.Visible = True
                                lbl_tax.Visible = True
                                lbl_seikyu_gokei_t.Visible = True
                                lbl_seikyu_gokei.Visible = True

                            Else    '外税、非課税の場合

                                lbl_tax_t.Visible = False
                                lbl_tax.Visible = False
                                lbl_seikyu_gokei_t.Visible = False
                                lbl_seikyu_gokei.Visible = False

                            End If


                        End If

                        '------------------------------------------
                        ' データグリッドビュー部分　設定
                        '------------------------------------------
                        '最初にモデルに行インサート
                        mdl.AddRows(readcnt, 1)
                        ' Each record appends one row at index readcnt, so grid rows 0 to n-1
                        ' follow read order. Column 0 shows whichever result column dtkbn names.
                        mdl.SetValue(readcnt, 0, BlankCheckValue(reader.Item(dtkbn), TypeS.Str))                       '発行日付
                        mdl.SetValue(readcnt, 2, BlankCheckValue(reader.Item("todoke_name"), TypeS.Str))               '届先名
                        ' The destination name spans columns 2 and 3 and is read-only.
                        fps_list.Cells(readcnt, 2).ColumnSpan = 2
                        fps_list.Cells(readcnt, 2).Locked = True
                        mdl.SetValue(readcnt, 4, BlankCheckValue(reader.Item("syohin_cd"), TypeS.Str))                 '商品コード
                        mdl.SetValue(readcnt, 6, BlankCheckValue(reader.Item("syohin_name"), TypeS.Str))               '商品名
                        mdl.SetValue(readcnt, 7, BlankCheckValue(reader.Item("tanka"), TypeS.Str))                     '単価
                        mdl.SetValue(readcnt, 8, BlankCheckValue(reader.Item("suryo"), TypeS.Str))                     '数量
                        ' For union_no "2" rows, column 9 is merged with column 10 and locked, and
                        ' no amount is written. Slip rows get their amount, with the span reset
                        ' and the cell unlocked.
                        If BlankCheckValue(reader.Item("union_no"), TypeS.Str).ToString = "2" Then '入金の場合

                            fps_list.Cells(readcnt, 9).ColumnSpan = 2
                            fps_list.Cells(readcnt, 9).Locked = True
                        Else

                            mdl.SetValue(readcnt, 9, BlankCheckValue(reader.Item("amount"), TypeS.Str))                '金額

                            fps_list.Cells(readcnt, 9).ColumnSpan = 0
                            fps_list.Cells(readcnt, 9).Locked = False

                        End If

                        ' kbn "1" makes shipping editable and fills it. kbn "2" and "3" lock it.
                        ' Any other value leaves column 10's lock state unchanged.
                        Select Case BlankCheckValue(reader.Item("kbn"), TypeS.Str).ToString.Trim
                            Case "1"
                                fps_list.Cells(readcnt, 10).Locked = False
                                mdl.SetValue(readcnt, 10, BlankCheckValue(reader.Item("soryo"), TypeS.Str))            '送料
                            Case "2"
                                fps_list.Cells(readcnt, 10).Locked = True
                            Case "3"
                                fps_list.Cells(readcnt, 10).Locked = True
                        End Select


                        ' The slip number is shown zero-padded, for example Denno 123 with sort_no
                        ' 4 becomes "000123-004".
                        mdl.SetValue(readcnt, 11, reader.Item("Denno").ToString.PadLeft(6, "0") + "-" + reader.Item("sort_no").ToString.PadLeft(3, "0"))             '伝票No

                        ' All five flag columns start at "0", and only the checks below raise them
                        ' to "1".
                        mdl.SetValue(readcnt, 13, "0")          '送り状発行済フラグに0を設定
                        mdl.SetValue(readcnt, 14, "0")          '請求書発行済フラグに0を設定
                        mdl.SetValue(readcnt, 15, "0")          '発送済フラグ
                        mdl.SetValue(readcnt, 16, "0")          '請求済フラグ
                        mdl.SetValue(readcnt, 17, "0")          '入金済フラグ
                        ' The first matching branch wins. Example: print_flg "1", no hasou_dt and
                        ' seikyu_print_flg "0" gives 送り状印刷済. Once hasou_dt is set,
                        ' seikyu_print_flg "0" gives 発送済. Note that print_flg "0" with no hasou_dt
                        ' shows 送り状印刷前 whatever the invoice and payment flags are.
                        If reader.Item("print_flg").ToString = "0" And reader.Item("hasou_dt").ToString = Nothing Then              '送り状発行前を更新 0:前 1:済
                            state_text = "送り状印刷前"
                        ElseIf reader.Item("print_flg").ToString = "1" And reader.Item("hasou_dt").ToString = Nothing And reader.Item("seikyu_print_flg").ToString = "0" Then              '送り状印刷済を表示
                            state_text = "送り状印刷済"
                        ElseIf reader.Item("hasou_dt").ToString <> Nothing And reader.Item("seikyu_print_flg").ToString = "0" Then     '発送済を表示
                            state_text = "発送済"
                        ElseIf reader.Item("seikyu_print_flg").ToString <> "0" And reader.Item("nyukin_kakutei").ToString = "0" Then
                            state_text = "請求済"
                        ElseIf reader.Item("nyukin_kakutei").ToString = "1" Then
                            state_text = "入金済"
                        Else
                            state_text = ""
                        End If
                        If reader.Item("print_flg").ToString = "0" Then
                            mdl.SetValue(readcnt, 13, "0")          '送り状発行済フラグに0を設定
                            mdl.SetValue(readcnt, 14, "0")          '請求書発行済フラグに0を設定
                        End If
                        ' print_flg "1" raises both column 13 and column 14, the same way
                        ' print_flg "0" lowers both.
                        If reader.Item("print_flg").ToString = "1" Then
                            mdl.SetValue(readcnt, 13, "1")          '送り状発行済フラグに1を設定
                            mdl.SetValue(readcnt, 14, "1")          '請求書発行済フラグに1を設定
                        End If
                        ' Column 15 is read back after the grouping check to decide whether the
                        ' row is locked.
                        If reader.Item("hasou_dt").ToString <> Nothing Then
                            mdl.SetValue(readcnt, 15, "1")          '発送済フラグに1を設定
                        End If
                        If reader.Item("seikyu_print_flg").ToString <> "0" Then
                            mdl.SetValue(readcnt, 16, "1")          '請求済フラグに1を設定
                        End If
                        If reader.Item("nyukin_kakutei").ToString = "1" Then
                            mdl.SetValue(readcnt, 17, "1")          '入金済フラグに1を設定
                        End If
                        mdl.SetValue(readcnt, 12, state_text)          '状態更新
                        ' Columns 18 to 27 hold raw key and type values, such as the unpadded
                        ' Denno, row_no, seq, kbn and union_no, rather than the formatted display
                        ' text.
                        If reader.Item("Denno").ToString <> Nothing Then
                            mdl.SetValue(readcnt, 18, reader.Item("Denno").ToString)
                        End If
                        mdl.SetValue(readcnt, 19, BlankCheckValue(reader.Item("den_toroku_dt"), TypeS.Str))
                        mdl.SetValue(readcnt, 20, BlankCheckValue(reader.Item("row_no"), TypeS.Str))
                        mdl.SetValue(readcnt, 21, BlankCheckValue(reader.Item("seq"), TypeS.Str))
                        mdl.SetValue(readcnt, 22, BlankCheckValue(reader.Item("kbn"), TypeS.Str).ToString.Trim)
                        mdl.SetValue(readcnt, 23, BlankCheckValue(reader.Item("union_no"), TypeS.Str))
                        mdl.SetValue(readcnt, 24, "0")
                        mdl.SetValue(readcnt, 25, BlankCheckValue(reader.Item("todoke_id"), TypeS.Str))
                        mdl.SetValue(readcnt, 26, BlankCheckValue(reader.Item("syo_flg"), TypeS.Str))
                        mdl.SetValue(readcnt, 27, BlankCheckValue(reader.Item("seikyu_origin_kbn"), TypeS.Str))
                        ' Only products whose master syo_flg is "1" allow the product name in
                        ' column 6 to be edited.
                        If BlankCheckValue(reader.Item("syo_flg"), TypeS.Str).ToString = "1" Then

                            fps_list.Cells(readcnt, 6).Locked = False
                        Else
                            fps_list.Cells(readcnt, 6).Locked = True
                        End If

                        Try

                            ' A row whose row_no, Denno and den_toroku_dt match the last group
                            ' start is a continuation row. Its column 0 spans four columns and is
                            ' locked, and the date and destination are blanked, so they show only
                            ' once per group. Rows of a group must therefore arrive one after
                            ' another.
                            If BlankCheckValue(reader.Item("row_no"), TypeS.Str).ToString = row_no And reader.Item("Denno").ToString = Denno And den_toroku_dt = BlankCheckValue(reader.Item("den_toroku_dt"), TypeS.Str).ToString Then
                                fps_list.Cells(readcnt, 0).ColumnSpan = 4

                                fps_list.Cells(readcnt, 0).Locked = True
                                fps_list.Cells(readcnt, 0).Value = ""
                                fps_list.Cells(readcnt, 2).Value = ""
                                fps_list.Cells(readcnt, 10).Locked = True
                            Else
                                fps_list.Cells(readcnt, 0).ColumnSpan = 0
                                fps_list.Cells(readcnt, 0).Locked = False
                                row_no = BlankCheckValue(reader.Item("row_no"), TypeS.Str).ToString
                                den_toroku_dt = BlankCheckValue(reader.Item("den_toroku_dt"), TypeS.Str).ToString
                                Denno = reader.Item("Denno").ToString
                            End If
                        Catch ex As Exception
                            ' The error is shown and the loop carries on with the next record, so
                            ' one bad row does not stop the load.
                            MessageBox.Show(ex.Message)


                        End Try


                        ' Shipped rows (flag "1") lock the whole row and columns 6 to 10. Columns
                        ' 0 and 1 are unlocked at cell level unless the row is a continuation row,
                        ' whose column 0 span is 4.
                        If fps_list.Cells(readcnt, 15).Value = "1" Then
                            fps_list.Rows(readcnt).Locked = True
                            If fps_list.Cells(readcnt, 0).ColumnSpan >= 2 Then
                            Else
                                'セルの結合解除
                                fps_list.Cells(readcnt, 0).Locked = False
                                fps_list.Cells(readcnt, 1).Locked = False
                            End If
                            fps_list.Cells(readcnt, 6).Locked = True
                            fps_list.Cells(readcnt, 7).Locked = True
                            fps_list.Cells(readcnt, 8).Locked = True
                            fps_list.Cells(readcnt, 9).Locked = True
                            fps_list.Cells(readcnt, 10).Locked = True
                        Else
                            ' Unshipped rows are unlocked as a whole row; a continuation row's
                            ' merged column 0 keeps the lock set above.
                            fps_list.Rows(readcnt).Locked = False
                            If fps_list.Cells(readcnt, 0).ColumnSpan >= 2 Then
                            Else
                                'セルの結合解除
                                fps_list.Cells(readcnt, 0).Locked = False
                                fps_list.Cells(readcnt, 1).Locked = False
                            End If
                        End If

                        readcnt = readcnt + 1
                    End While
                    ' The selection goes back to the first row once all rows are in place.
                    fps_list.ActiveRowIndex = 0

                    fp_list.ResumeLayout(True) 'SuspendLayoutを実行した場合まとめて再描画
                End If
            End Using
        End Using

        ' The connection is closed explicitly because the Using blocks cover only the command and
        ' the reader.
        If cn.State = ConnectionState.Open Then cn.Close()

        ' TotalSum runs after the grid is fully built, so the totals are computed from the rows
        ' just loaded.
        Call TotalSum()

        ' The change flag is cleared after all the header and grid writes above, so the load
        ' itself is not left marked as a change.
        mod_flg = False '変更フラグ初期化


        'Cursor戻す
        Me.Cursor = Cursors.Default

    End Sub
#End Region

End Class
