' Shows one order detail line so it can be marked as shipped. On load or search, ue_query asks the
' user to pick a line in a modal dialog and keeps its key (slip number, registration date, row
' number) in three fields. It reads the line's shipping date to see whether it has already
' shipped. If not, it builds one row control per item and per breakdown item, then shows the
' completion button. That button runs ue_update_hassou, which stamps today's date using the same
' stored key and then runs ue_query again, so the user picks the next line.
Imports cmn

Public Class Frm_sakusei_kanryo
    Implements cls.If_plugin

    ''' <summary>
    ''' Slip number of the chosen line. With idt_torokudt, il_row and the global company code it
    ''' forms the WHERE key used by every query and by the update.
    ''' </summary>
    Private il_denno As Long
    ''' <summary>
    ''' Registration date of the chosen slip. It is sent to SQL as a quoted yyyy/MM/dd literal.
    ''' </summary>
    Private idt_torokudt As Date
    ''' <summary>
    ''' Row number of the chosen detail line. Set only in ue_query, so ue_update_hassou acts on
    ''' whatever line was last loaded.
    ''' </summary>
    Private il_row As Long

    ''' <summary>
    ''' When the global zoom flag is on, the resize component may scale controls with the window.
    ''' The form is then maximized and the selection dialog opens at once.
    ''' </summary>
    Private Sub Frm_sakusei_kanryo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized
        ue_query()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the screen to its blank state before each lookup. The completion button stays hidden
    ''' until a valid unshipped line has been loaded, so the update cannot run against a stale key
    ''' after a failed search.
    ''' </summary>
    Private Sub InitialSetup()
        Me.cb_kanryo.Visible = False
        Me.lbl_tyui.Visible = False
        Me.lbl_irai.Text = ""
        Me.lbl_memo.Text = ""
        Me.lbl_todoke.Text = ""
        Me.lbl_tyui.Text = ""
        ' The controls are copied into an array and the panel is cleared before any of them is
        ' disposed. This way the loop does not walk the panel's own collection while it changes.
        ' If there are no controls, the array has zero length and nothing is disposed.
        Dim lo_old(Me.pnl_syolist.Controls.Count - 1) As Control
        Me.pnl_syolist.Controls.CopyTo(lo_old, 0)
        Me.pnl_syolist.Controls.Clear()
        For Each lo_ctl As Control In lo_old
            lo_ctl.Dispose()
        Next

    End Sub
    ''' <summary>
    ''' Returns False when the dialog is cancelled, the query fails or the line has already shipped.
    ''' Returns True when no data is found or the line was loaded. Only a successful load ends with
    ''' the completion button visible.
    ''' </summary>
    Private Function ue_query() As Boolean
        InitialSetup()
        Dim ls_Where As String = ""

        ' The openkbn value tells the shared selection dialog which screen opened it. The selected
        ' key is read back from its public fields after ShowDialog returns.
        Dim frm As New frm_SelectToiawase
        frm.ib_openkbn = frm_SelectToiawase.openkbn.sakuseikanryo
        '問い合わせ先選択フォームを開く
        frm.ShowDialog()
        '戻り値取得
        If frm.ib_rt = False Then
            frm.Dispose()
            Return False
        Else

            ' The key is copied out before the dialog is disposed. ue_update_hassou later depends
            ' on these three fields.
            il_denno = frm.il_denno
            idt_torokudt = frm.idt_dt
            il_row = frm.il_row
            frm.Dispose()

            Dim ls_sql As String
            ls_sql = ""
            ' This first query reads only the shipping date, to decide whether the line may still
            ' be completed.
            ls_sql = " SELECT hasou_dt, sort_no, kibo_hi "
            ls_sql = ls_sql + " FROM Buy_detail "
            ls_sql = ls_sql + " WHERE ( Buy_detail.Denno = " + il_denno.ToString + " ) AND  "
            ls_sql = ls_sql + " ( Buy_detail.den_toroku_dt = '" + idt_torokudt.ToString("yyyy/MM/dd") + "' ) AND  "
            ls_sql = ls_sql + " ( Buy_detail.row_no = " + il_row.ToString + " ) AND  "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal. The same escaping is repeated in every statement below.
            ls_sql = ls_sql + " ( Buy_detail.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' )   ;"

            Dim ds_hd As New DataSet
            ds_hd = New DataSet

            ' MySqlSelect is called with True; as the comment below notes, the error message has
            ' already been shown when it returns False.
            If MySqlSelect(ls_sql, ds_hd, True) = False Then
                'メッセージは表示済み
                lbl_tyui.Visible = True
                lbl_tyui.Text = "注文の確認失敗"
                cb_kanryo.Visible = False
                Return False
            End If
            If ds_hd.Tables(0).Rows.Count <= 0 Then
                '検索データなし
                lbl_tyui.Visible = True
                lbl_tyui.Text = "注文データ無し"
                cb_kanryo.Visible = False
                Return True
            End If

            Dim idt_hasoudt As Date
            Dim lo_sort_no As Long

            ' idt_hasoudt is overwritten on each pass, so the date from the last row read decides
            ' the check below. A value that cannot be converted to a date, such as a database
            ' null, is treated as "no shipping date".
            For Each lo_ROW As DataRow In ds_hd.Tables(0).Rows
                Try
                    idt_hasoudt = Convert.ToDateTime(lo_ROW("hasou_dt"))
                Catch ex As Exception
                    idt_hasoudt = Date.MinValue
                End Try
                lo_sort_no = Convert.ToInt64(lo_ROW("sort_no"))
            Next
            ' Date.MinValue means not shipped, and processing goes on to the full query. Any real
            ' date shows the 発送済み notice and stops without offering the completion button.
            If idt_hasoudt = Date.MinValue Then
                '発送日が設定されたいない

            Else
                '発送日が設定されている
                '発送済み画面を開く
                lbl_tyui.Visible = True
                lbl_tyui.Text = "発　送　済　み"
                cb_kanryo.Visible = False
                Return False
            End If

            'SQL作成
            ls_sql = "SELECT          1 AS union_no, 1 AS pagenum, Buy.Denno, Buy.den_toroku_dt, " & vbNewLine

            ls_sql = ls_sql + "                      Buy.Customer_name AS irai_name, Buy.Customer_name2 AS irai_kaisya, " & vbNewLine
            ls_sql = ls_sql + "                      Buy.Customer_add1 AS irai_add1, Buy.Customer_add2 AS irai_add2, " & vbNewLine
            ls_sql = ls_sql + "                      Buy.Customer_add3 AS irai_add3, Buy.Customer_zip AS irai_zip, " & vbNewLine
            ls_sql = ls_sql + "                      Buy.Customer_id AS irai_id, Buy.Customer_tel AS irai_tel, Buy.Customer_nyukin, " & vbNewLine
            ls_sql = ls_sql + "                      Buy.Customer_hurikomi, Buy.Nyukin_Status, " & vbNewLine

            ls_sql = ls_sql + "                      v_syohin_detail.Customer_id AS todoke_id, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_name AS todoke_name, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_add1 AS todoke_add1, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_add2 AS todoke_add2, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_add3 AS todoke_add3, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.syohin_name1 AS syohin_name, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Syohin_su1 AS suryo, v_syohin_detail.Syohin_amount1 AS amount," & vbNewLine
            ls_sql = ls_sql + "                       v_syohin_detail.Syohin_tanka1 AS tanka, v_syohin_detail.kibo_hi, " & vbNewLine

            ls_sql = ls_sql + "                      DenType.denname, v_syohin_detail.nosiprn, v_syohin_detail.nosi, " & vbNewLine
            ' Honorific codes are turned into text here: 001 becomes 様, 002 becomes 御中, 003
            ' becomes 先生, and any other code becomes an empty string. The same mapping is used for
            ' the delivery side and in the second SELECT.
            ls_sql = ls_sql + "                      CASE Buy.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN" & vbNewLine
            ls_sql = ls_sql + "                       '先生' ELSE '' END AS irai_keisyo, m_noshi.noshi_name, v_syohin_detail.row_no," & vbNewLine
            ls_sql = ls_sql + "                       v_syohin_detail.sort_no, '1' AS flg, v_syohin_detail.haitatsu_kibo_dt, " & vbNewLine
            ls_sql = ls_sql + "                      m_company.company_cd, m_company.company_name, m_company.company_zip, " & vbNewLine
            ls_sql = ls_sql + "                      m_company.company_add1, m_company.company_add2, m_company.company_tel," & vbNewLine
            ls_sql = ls_sql + "                       m_company.company_fax, m_company.daihyo_name, v_syohin_detail.Soryo, " & vbNewLine
            ' Weight and unit are fixed placeholders (0.00 and an empty nvarchar) on the main
            ' line, so the column types line up with the real breakdown values in the second
            ' SELECT.
            ls_sql = ls_sql + "                      v_syohin_detail.kbn, 0.00 AS juryo, CAST('' AS nvarchar(50)) AS tani, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_name2 AS todoke_kaisya, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Customer_zip AS todoke_zip, " & vbNewLine
            ls_sql = ls_sql + "                      CASE v_syohin_detail.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN" & vbNewLine
            ls_sql = ls_sql + "                       '003' THEN '先生' ELSE '' END AS todoke_keisyo, 0 AS narabi, tyui_flg, buy.biko, " & vbNewLine
            ' kensu counts the breakdown rows that match this detail line on slip, date, company,
            ' row, sort number and kbn. The row loop uses it to mark lines that have breakdowns.
            ls_sql = ls_sql + "(select count(*) from  buy_detail_utiwake Where v_syohin_detail.Denno = buy_detail_utiwake.Denno AND" & vbNewLine
            ls_sql = ls_sql + "                       v_syohin_detail.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.company_cd = buy_detail_utiwake.company_cd AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.row_no = buy_detail_utiwake.row_no AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.sort_no = buy_detail_utiwake.sort_no AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.kbn = buy_detail_utiwake.kbn ) kensu "
            ls_sql = ls_sql + "FROM            v_syohin_detail LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      DenType ON v_syohin_detail.dentype = DenType.dentype AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.company_cd = DenType.company_cd LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.company_cd = m_noshi.company_cd INNER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      Buy LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      Customer ON Buy.seikyu_cd = Customer.Customer_id AND " & vbNewLine
            ls_sql = ls_sql + "                      Buy.company_cd = Customer.company_cd ON " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.Denno = Buy.Denno AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail.company_cd = Buy.company_cd CROSS JOIN" & vbNewLine
            ls_sql = ls_sql + "                      m_company" & vbNewLine
            ls_sql = ls_sql + "WHERE           (Buy.Denno = " + il_denno.ToString + ") AND (Buy.den_toroku_dt = '" + idt_torokudt.ToString("yyyy/MM/dd") + "') AND " & vbNewLine
            ls_sql = ls_sql + " v_syohin_detail.row_no = " + il_row.ToString + " and (Buy.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "') AND (m_company.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "')" & vbNewLine
            ls_sql = ls_sql + "UNION ALL" & vbNewLine

            ' The second SELECT returns one row per breakdown item as union_no 2. It joins
            ' buy_detail_utiwake on the same six-column key as the kensu subquery. Amount and
            ' postage are 0, and its final column of 0 fills the kensu position.
            ls_sql = ls_sql + "SELECT          2 AS union_no, 1 AS pagenum, Buy_3.Denno, Buy_3.den_toroku_dt, " & vbNewLine
            ls_sql = ls_sql + "                      Buy_3.Customer_name, Buy_3.Customer_name2, Buy_3.Customer_add1, " & vbNewLine
            ls_sql = ls_sql + "                      Buy_3.Customer_add2, Buy_3.Customer_add3, Buy_3.Customer_zip, " & vbNewLine
            ls_sql = ls_sql + "                      Buy_3.Customer_id, Buy_3.Customer_tel, Buy_3.Customer_nyukin, " & vbNewLine
            ls_sql = ls_sql + "                      Buy_3.Customer_hurikomi, Buy_3.Nyukin_Status, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_id AS Expr1, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_name AS Expr2, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_add1 AS Expr3, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_add2 AS Expr4, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_add3 AS Expr5, " & vbNewLine
            ls_sql = ls_sql + "                      buy_detail_utiwake.syohin_name AS Expr6, buy_detail_utiwake.Syohin_su, " & vbNewLine
            ls_sql = ls_sql + "                      0 AS amount, buy_detail_utiwake.Syohin_tanka, v_syohin_detail_3.kibo_hi, " & vbNewLine
            ls_sql = ls_sql + "                      DenType_3.denname, v_syohin_detail_3.nosiprn, v_syohin_detail_3.nosi, " & vbNewLine
            ls_sql = ls_sql + "                      CASE Buy_3.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN" & vbNewLine
            ls_sql = ls_sql + "                       '先生' ELSE '' END AS Expr7, m_noshi_3.noshi_name, " & vbNewLine
            ls_sql = ls_sql + "                      buy_detail_utiwake.row_no, buy_detail_utiwake.sort_no, '1' AS flg, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.haitatsu_kibo_dt, m_company_3.company_cd, " & vbNewLine
            ls_sql = ls_sql + "                      m_company_3.company_name, m_company_3.company_zip, " & vbNewLine
            ls_sql = ls_sql + "                      m_company_3.company_add1, m_company_3.company_add2, " & vbNewLine
            ls_sql = ls_sql + "                      m_company_3.company_tel, m_company_3.company_fax, " & vbNewLine
            ls_sql = ls_sql + "                      m_company_3.daihyo_name, 0 AS Expr8, buy_detail_utiwake.kbn, " & vbNewLine
            ls_sql = ls_sql + "                      buy_detail_utiwake.juryo, buy_detail_utiwake.tani, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_name2 AS Expr9, " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Customer_zip AS Expr10, " & vbNewLine
            ls_sql = ls_sql + "                      CASE v_syohin_detail_3.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN" & vbNewLine
            ls_sql = ls_sql + "                       '003' THEN '先生' ELSE '' END AS Expr11, buy_detail_utiwake.narabi_jun, tyui_flg, buy_3.biko, 0" & vbNewLine
            ls_sql = ls_sql + "FROM            v_syohin_detail AS v_syohin_detail_3 LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      DenType AS DenType_3 ON " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.dentype = DenType_3.dentype AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.company_cd = DenType_3.company_cd LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      m_noshi AS m_noshi_3 ON v_syohin_detail_3.nosi = m_noshi_3.noshi_cd AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.company_cd = m_noshi_3.company_cd INNER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      Buy AS Buy_3 LEFT OUTER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      Customer AS Customer_3 ON Buy_3.seikyu_cd = Customer_3.Customer_id AND" & vbNewLine
            ls_sql = ls_sql + "                       Buy_3.company_cd = Customer_3.company_cd ON " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.Denno = Buy_3.Denno AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.den_toroku_dt = Buy_3.den_toroku_dt AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.company_cd = Buy_3.company_cd INNER JOIN" & vbNewLine
            ls_sql = ls_sql + "                      buy_detail_utiwake ON v_syohin_detail_3.Denno = buy_detail_utiwake.Denno AND" & vbNewLine
            ls_sql = ls_sql + "                       v_syohin_detail_3.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.company_cd = buy_detail_utiwake.company_cd AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.row_no = buy_detail_utiwake.row_no AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.sort_no = buy_detail_utiwake.sort_no AND " & vbNewLine
            ls_sql = ls_sql + "                      v_syohin_detail_3.kbn = buy_detail_utiwake.kbn CROSS JOIN" & vbNewLine
            ls_sql = ls_sql + "                      m_company AS m_company_3" & vbNewLine
            ls_sql = ls_sql + "WHERE  v_syohin_detail_3.row_no = " + il_row.ToString + " and (Buy_3.Denno = " + il_denno.ToString + ") AND (Buy_3.den_toroku_dt = '" + idt_torokudt.ToString("yyyy/MM/dd") + "') AND " & vbNewLine
            ls_sql = ls_sql + "                      (Buy_3.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "') AND (m_company_3.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "')" & vbNewLine
            ' Rows are sorted by sort number and kbn first, then by union_no. Each main line
            ' (union_no 1) is therefore followed by its breakdown rows. The breakdown rows come in
            ' narabi_jun order, because the main line's narabi is always 0.
            ls_sql = ls_sql + "ORDER BY     pagenum, v_syohin_detail.sort_no, v_syohin_detail.kbn, union_no, narabi"
            ' The DataSet from the shipping-date query is thrown away and a new one is filled with
            ' the combined result.
            ds_hd.Dispose()
            ds_hd = New DataSet

            If MySqlSelect(ls_sql, ds_hd, True) = False Then
                'メッセージは表示済み
                lbl_tyui.Visible = True
                lbl_tyui.Text = "注文の確認失敗"
                cb_kanryo.Visible = False
                Return False
            End If
            If ds_hd.Tables(0).Rows.Count <= 0 Then
                '検索データなし
                lbl_tyui.Visible = True
                lbl_tyui.Text = "注文データ無し"
                cb_kanryo.Visible = False
                Return True
            End If
            ' lo_no gates the header labels (delivery name, requester name, caution, memo). The
            ' loop never changes it, so every row passes this check.
            Dim lo_no As Long = 1
            For Each lo_ROW As DataRow In ds_hd.Tables(0).Rows
                '基本情報
                If lo_no = 1 Then
                    Me.lbl_todoke.Text = lo_ROW("todoke_name").ToString
                    Me.lbl_irai.Text = lo_ROW("irai_name").ToString
                    ' A tyui_flg of "1" shows the 発送注意 warning. The completion button is still
                    ' offered in that case.
                    If lo_ROW("tyui_flg").ToString = "1" Then
                        lbl_tyui.Visible = True
                        Me.lbl_tyui.Text = "発　送　注　意"
                    End If
                    Me.lbl_memo.Text = lo_ROW("biko").ToString
                End If

                ' One Uc_syobutton is built for each result row, whether it is a main line or a
                ' breakdown item. It shows name, weight, unit, quantity and kbn, plus two flags.
                Dim objUc As New Uc_syobutton
                With lo_ROW
                    If lo_ROW("syohin_name").ToString Is Nothing Then
                        objUc.syoname = ""
                    Else
                        objUc.syoname = lo_ROW("syohin_name").ToString
                    End If
                    If lo_ROW("juryo").ToString Is Nothing Then
                        objUc.juryo = ""
                    Else
                        objUc.juryo = lo_ROW("juryo").ToString
                    End If
                    If lo_ROW("tani").ToString Is Nothing Then
                        objUc.tani = ""
                    Else
                        objUc.tani = lo_ROW("tani").ToString
                    End If
                    If lo_ROW("suryo").ToString Is Nothing Then
                        objUc.suryo = ""
                    Else
                        objUc.suryo = lo_ROW("suryo").ToString
                    End If
                    If lo_ROW("kbn").ToString Is Nothing Then
                        objUc.no = "1"
                    Else
                        objUc.no = lo_ROW("kbn").ToString
                    End If
                    ' setflg becomes "1" when kensu is not "0". For example, a main line with two
                    ' breakdown rows has kensu 2, so setflg is "1". Its breakdown rows always
                    ' carry 0 there, so their setflg is "0".
                    If lo_ROW("kensu").ToString Is Nothing Then
                        objUc.setflg = "0"
                    Else
                        If lo_ROW("kensu").ToString <> "0" Then
                            objUc.setflg = "1"
                        Else
                            objUc.setflg = "0"
                        End If
                    End If
                    ' utiwakeflg is "0" for main lines (union_no 1) and "1" for anything else. In
                    ' that example, the main line gets "0" and each of its two breakdown rows gets
                    ' "1".
                    If lo_ROW("union_no").ToString Is Nothing Then
                        objUc.utiwakeflg = "0"
                    Else
                        If lo_ROW("union_no").ToString = "1" Then
                            objUc.utiwakeflg = "0"
                        Else
                            objUc.utiwakeflg = "1"
                        End If
                    End If
                End With
                pnl_syolist.Controls.Add(objUc)
                ' The size is set after the control is added to the panel, and each row uses the
                ' same fixed 978 by 68 size.
                objUc.Size = New System.Drawing.Size(978, 68)
            Next
            ds_hd.Dispose()

        End If
        ' This line is reached only after the line was found unshipped and its rows were built. It
        ' is the only place the completion button is turned on.
        cb_kanryo.Visible = True

        Return True
    End Function


    ''' <summary>
    ''' Writes today's date into both the shipping date and the requested date of the detail line
    ''' stored by the last ue_query. The WHERE clause is the same four-part key as the first lookup.
    ''' </summary>
    Private Function ue_update_hassou() As Boolean
        Dim ls_sql As String
        ls_sql = ""
        ls_sql = " Update Buy_detail "
        ls_sql = ls_sql + " SET hasou_dt = '" & Date.Today.Date.ToString("yyyy/MM/dd") & "' ,"
        ls_sql = ls_sql + " kibo_hi =  '" & Date.Today.Date.ToString("yyyy/MM/dd") & "'"

        ls_sql = ls_sql + " WHERE ( Buy_detail.Denno = " + il_denno.ToString + " ) AND  "
        ls_sql = ls_sql + " ( Buy_detail.den_toroku_dt = '" + idt_torokudt.ToString("yyyy/MM/dd") + "' ) AND  "
        ls_sql = ls_sql + " ( Buy_detail.row_no = " + il_row.ToString + " ) AND  "
        ls_sql = ls_sql + " ( Buy_detail.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' )   ;"

        ' On failure, a message is shown and the screen is left unchanged, so the user can press
        ' the button again.
        If MySqlUpdate(ls_sql, True) = False Then
            MessageBox.Show("発送日の更新に失敗しました。")
            Return False
        Else
            ' After a short confirmation wait, ue_query runs again. It clears the screen and
            ' reopens the selection dialog for the next line.
            sWaitTime(1000, "設定しました")
            ue_query()
        End If
    End Function
    ''' <summary>
    ''' Plugin interface member that gives the host the shared global object this form uses.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Plugin interface member that receives the host's global object. The zoom flag read in Load
    ''' and the company code used in every SQL statement come from this value.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)

    End Sub

    ''' <summary>
    ''' Search starts the whole cycle again: the screen is cleared, the selection dialog opens, and
    ''' the stored key is replaced.
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    ''' <summary>
    ''' The button is visible only after ue_query has loaded an unshipped line, so the stored key
    ''' refers to that line.
    ''' </summary>
    Private Sub cb_kanryo_Click(sender As Object, e As EventArgs) Handles cb_kanryo.Click
        ue_update_hassou()
    End Sub
End Class
