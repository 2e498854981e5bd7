' Turns the customer, date, product, purchase-count, purchase-amount and period conditions entered
' on this form into one string of SQL "and ..." fragments for the plugin caller, and copies the
' chosen values into the shared ClsGloval fields. ue_ok_t clears the shared selection lists and
' then builds one fragment per condition group. It builds the date range condition before the
' others because the product, count and amount subqueries embed it. If a date is invalid, it shows
' a message, moves focus and returns with the form still open; otherwise it stores the joined
' fragments in is_addwhere_t, sets DialogResult to OK and closes. conKeyPress moves focus on
' Enter, and some of its targets depend on is_dentype.
Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin 'プラグインインターフェース

#Region "セットする値一覧"
    ''' <summary>
    ''' 伝票区分のセット
    ''' </summary>
    'Public Property is_dentype As String Implements cls.If_plugin.is_dentype

    ''' <summary>
    ''' 選択された商品cdのセット
    ''' </summary>
    'Public Property syohin_cd As List(Of String) Implements cls.If_plugin.syohin_cd

    ''' <summary>
    ''' 選択された品種cdのセット
    ''' </summary>
    'Public Property hinsyu_cd As List(Of String) Implements cls.If_plugin.hinsyu_cd

    ''' <summary>
    ''' 作成されたwhere句のセット
    ''' </summary>
    'Public Property is_addwhere_t As String Implements cls.If_plugin.is_addwhere
#End Region

#Region "OKボタン押下時処理"
    ''' <summary>
    ''' OKボタン押下時処理
    ''' </summary>
    Private Sub ue_ok_t()

        ' -------------------------------------------------------------------------
        '   変数宣言
        ' -------------------------------------------------------------------------
        Dim ls_gpname As String
        ' ls_gp1 holds the customer condition; ls_gp3 holds either the product subquery or the
        ' standalone date subquery built near the end; ls_autoname holds the
        ' years-before-base-date subquery.
        Dim ls_gp1 As String
        Dim ls_gp3 As String
        Dim ls_autoname As String

        ' ls_where holds the amount subquery and ls_where2 the count subquery; ls_wheredt is a
        ' bare date range condition with no leading "and", so each user prepends "and " itself.
        Dim ls_where As String
        Dim ls_where2 As String
        Dim ls_wheredt As String
        Dim ls_joken As String

        ' ls_bunrui collects checked customer categories, ls_bunrui2 checked product category
        ' codes and ls_syohin checked product codes; each list is handed to ClsGloval only when it
        ' is non-empty.
        Dim ls_bunrui As List(Of String)
        Dim ls_bunrui2 As List(Of String)
        Dim ls_syohin As List(Of String)
        Dim ls_syohinbunrui As List(Of String)

        ' li_sel walks CheckedItems (item text), while li_tmp walks CheckedIndices, which are used
        ' to look up codes in parallel lists.
        Dim li_sel As Object ' チェックボックス inde情報
        Dim li_tmp As Integer ' チェックボックス 値

        Dim ls_tmp As String ' 文字列(tmp)
        ' Becomes True once a product, count or amount subquery already carries the date range,
        ' which makes the standalone date subquery at the end unnecessary.
        Dim lb_setjk As Boolean

        Dim ls_priority As List(Of String)
        Dim ls_cust_bunrui2 As List(Of String)

        ' -------------------------------------------------------------------------
        '   初期値セット
        ' -------------------------------------------------------------------------
        ls_gpname = ""
        ls_joken = ""
        ls_gp1 = ""
        ls_gp3 = ""
        ls_autoname = ""
        ls_where = ""
        ls_where2 = ""

        ls_wheredt = ""

        lb_setjk = False

        ls_bunrui = New List(Of String)
        ls_bunrui2 = New List(Of String)
        ls_syohin = New List(Of String)
        ls_syohinbunrui = New List(Of String)

        ls_priority = New List(Of String)
        ls_cust_bunrui2 = New List(Of String)

        ' Clearing first means a condition type not chosen this time keeps no selections from an
        ' earlier run; later assignments replace these lists with the newly built ones.
        ClsGloval.cust_bunrui.Clear() '顧客条件絞り込み用分類リスト
        ClsGloval.syohin_cd.Clear() '商品条件絞り込み用商品リスト
        ClsGloval.hinsyu_cd.Clear() '商品条件絞り込み用品種リスト
        ClsGloval.priority.Clear() '顧客条件絞り込み用優先順リスト
        ClsGloval.cust_bunrui2.Clear() '顧客条件絞り込み用分類２リスト

        ' -------------------------------------------------------------------------
        '   絞込項目選択値セット
        ' -------------------------------------------------------------------------

        ' 条件項目
        ClsGloval.rb_joken = SearchKbn

        ' Only one customer condition is built, chosen by SearchKbn; for the text cases an empty
        ' box leaves ls_gp1 empty, so no customer filter is added.
        Select Case SearchKbn
            Case kihon.EnumCustSearch.Kana
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' Each single quote is doubled so typed text stays inside the SQL literal, and
                    ' the surrounding % makes the match a substring match.
                    ls_gp1 = "and ( Customer.Customer_kana like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') "
                End If

            Case kihon.EnumCustSearch.Name
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' The text may match either name column.
                    ls_gp1 = "and ( ( Customer.Customer_name like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') OR " & _
                             "( Customer.Customer_name2 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') ) "
                End If

            Case kihon.EnumCustSearch.Tel
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' Hyphens are removed from both the stored numbers and the input, e.g. input
                    ' "0312" becomes "%0312%" and matches a stored "03-1234", which becomes
                    ' "031234"; the landline, mobile and second phone columns are all tried.
                    ls_gp1 = "and ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) OR "
                    ls_gp1 &= "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) OR "
                    ls_gp1 &= "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) ) "
                End If

            Case kihon.EnumCustSearch.Add
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' The three address parts are joined before matching, so text spanning two
                    ' parts still matches.
                    ls_gp1 = "and ( Customer.Customer_add1 + Customer.Customer_add2 + Customer.Customer_add3 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') "
                End If

            Case kihon.EnumCustSearch.Bunrui
                ' The item text itself is used as the category value; each one is followed by the
                ' separator "','".
                For Each li_sel In ckxlb_cust_bunrui.CheckedItems
                    ls_bunrui.Add(li_sel.ToString())
                    ls_gpname &= li_sel.ToString() & "','"
                Next
                If ls_bunrui.Count > 0 Then
                    ClsGloval.cust_bunrui = ls_bunrui
                    ' Drops the trailing "','", e.g. checked A and B give "A','B','" and then
                    ' "A','B", which the next lines wrap as in ( 'A','B' ).
                    ls_gpname = Mid(ls_gpname, 1, ls_gpname.Length - 3)
                    ls_gp1 = "and ( Customer.cust_bunrui in ( '"
                    ls_gp1 &= ls_gpname & "' ) ) "
                End If

            Case kihon.EnumCustSearch.Memo
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ls_gp1 = "and ( ( Customer.cust_memo like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') OR " & _
                             "( Customer.cust_memo2 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%' ) ) "
                End If

            Case kihon.EnumCustSearch.Priority
                ' Indices are mapped through ListPriority, so that list must be in the same order
                ' as the checklist items.
                For Each li_tmp In ckxlb_priority.CheckedIndices
                    ls_priority.Add(ListPriority(li_tmp))
                    ls_gpname &= ListPriority(li_tmp) & "','"
                Next
                If ls_priority.Count > 0 Then
                    ClsGloval.priority = ls_priority
                    ls_gpname = Mid(ls_gpname, 1, ls_gpname.Length - 3)
                    ls_gp1 = "and ( Customer.priority_cd in ( '"
                    ls_gp1 &= ls_gpname & "' ) ) "
                End If

            Case kihon.EnumCustSearch.Bunrui2
                ' Works like the first category case, but against the cust_bunrui2 column.
                For Each li_sel In ckxlb_cust_bunrui2.CheckedItems
                    ls_cust_bunrui2.Add(li_sel.ToString())
                    ls_gpname &= li_sel.ToString() & "','"
                Next
                If ls_cust_bunrui2.Count > 0 Then
                    ClsGloval.cust_bunrui2 = ls_cust_bunrui2
                    ls_gpname = Mid(ls_gpname, 1, ls_gpname.Length - 3)
                    ls_gp1 = "and ( Customer.cust_bunrui2 in ( '"
                    ls_gp1 &= ls_gpname & "' ) ) "
                End If
        End Select

        ' 日付絞込項目選択値セット
        '----------------------------------------------------
        ClsGloval.dt_kbn = DtKbn

        ' DtKbn 0 means no date condition; otherwise both the start and end text must parse and
        ' pass CheckDate.
        If DtKbn <> 0 Then
            Try
                ' CDate throws on unparsable text, which is handled by the Catch; a False from
                ' CheckDate also aborts. Both paths return without setting DialogResult, so the
                ' form stays open.
                ClsGloval.ukes = CDate(txt_dts_t.Text)

                If cmn.calcCommon.CheckDate(ClsGloval.ukes, "日付") = False Then
                    ' Switches from tab index 0 to tab index 1 before focusing the date field.
                    If GcTabControl1.SelectedIndex = 0 Then
                        GcTabControl1.SelectedIndex = 1
                    End If
                    txt_dts_t.Select()
                    Exit Sub
                End If
            Catch ex As Exception

                MessageBox.Show("日付の指定に誤りがあります。" & Chr(13) & Chr(10) & "確認して入力し直して下さい。")
                If GcTabControl1.SelectedIndex = 0 Then
                    GcTabControl1.SelectedIndex = 1
                End If
                txt_dts_t.Select()
                Exit Sub
            End Try
            Try
                ClsGloval.ukee = CDate(txt_dte_t.Text)

                If cmn.calcCommon.CheckDate(ClsGloval.ukee, "日付") = False Then
                    If GcTabControl1.SelectedIndex = 0 Then
                        GcTabControl1.SelectedIndex = 1
                    End If
                    txt_dte_t.Select()
                    Exit Sub
                End If
            Catch ex As Exception

                MessageBox.Show("日付の指定に誤りがあります。" & Chr(13) & Chr(10) & "確認して入力し直して下さい。")
                If GcTabControl1.SelectedIndex = 0 Then
                    GcTabControl1.SelectedIndex = 1
                End If
                txt_dte_t.Select()
                Exit Sub
            End Try

            ' Uke filters on den_toroku_dt and Hassou on hasou_dt; BETWEEN includes both ends, and
            ' the dates are written as yyyy/MM/dd text.
            Select Case DtKbn

                Case EnumDtKbn.Uke
                    ls_wheredt = "( buy_detail.den_toroku_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "

                Case EnumDtKbn.Hassou
                    ls_wheredt = "( buy_detail.hasou_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "

            End Select
        Else
            ' Stores the default Date so an earlier range does not carry over.
            ClsGloval.ukes = New Date
            ClsGloval.ukee = New Date
        End If
        ' -------------------------------------------------------------------------
        ' 商品分類・商品選択値セット
        ' -------------------------------------------------------------------------
        ls_gpname = ""
        ' SyoKbn_t 0 means no product condition, so lb_setjk is left False by this section.
        ClsGloval.syo_kbn = SyoKbn_t

        If SyoKbn_t <> 0 Then
            Select Case SyoKbn_t
                Case EnumSyoKbn.Syohin
                    For Each li_tmp In ckxlb_syohin_t.CheckedIndices
                        ls_syohin.Add(ListSyohin.Item(li_tmp))
                        ls_gpname &= ListSyohin.Item(li_tmp) & "','"
                    Next
                    If ls_syohin.Count > 0 Then
                        ClsGloval.syohin_cd = ls_syohin
                        ls_gpname = Mid(ls_gpname, 1, ls_gpname.Length - 3)
                        ' Selects customers with any detail line whose first, second or third
                        ' product slot is in the checked list; each slot joins m_syohin separately
                        ' on product code and company, and the same list is repeated for all three
                        ' slots.
                        ls_gp3 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                        ls_gp3 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                        ls_gp3 &= " buy_detail.denno = bubu.denno and " & vbCrLf
                        ls_gp3 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms1 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms2 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms3 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                        ' The subquery is limited to the current company in ClsGloval.gs_company.
                        ls_gp3 &= " Where  buy_detail.company_cd = '" & ClsGloval.gs_company & "' /* repsql */ and " & vbCrLf
                        ls_gp3 &= " (  ms1.syohin_cd in ( '"
                        ls_gp3 &= ls_gpname & "' ) or " & vbCrLf
                        ls_gp3 &= "   ms2.syohin_cd in ( '"
                        ls_gp3 &= ls_gpname & "' ) or " & vbCrLf
                        ls_gp3 &= "   ms3.syohin_cd in ( '"
                        ls_gp3 &= ls_gpname & "' )  " & vbCrLf
                        ls_gp3 &= ") "
                    End If
                ' Same subquery shape as the product case, but it matches the slots' hinsyu_cd
                ' against the checked category codes.
                Case EnumSyoKbn.SyoBunrui
                    For Each li_tmp In ckxlb_syo_bunrui_t.CheckedIndices
                        ls_bunrui2.Add(ListSyoBunrui.Item(li_tmp))
                        ls_gpname &= ListSyoBunrui.Item(li_tmp) & "','"
                    Next
                    If ls_bunrui2.Count > 0 Then
                        ClsGloval.hinsyu_cd = ls_bunrui2
                        ls_gpname = Mid(ls_gpname, 1, ls_gpname.Length - 3)
                        ls_gp3 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                        ls_gp3 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                        ls_gp3 &= " buy_detail.denno = bubu.denno and " & vbCrLf
                        ls_gp3 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms1 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms2 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                        ls_gp3 &= " left outer join m_syohin ms3 on " & vbCrLf
                        ls_gp3 &= "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                        ls_gp3 &= "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                        ls_gp3 &= " Where buy_detail.company_cd = '" & ClsGloval.gs_company & "' /* repsql */ and " & vbCrLf
                        ls_gp3 &= " (  ms1.hinsyu_cd in ( '"
                        ls_gp3 &= ls_gpname & "' ) or " & vbCrLf
                        ls_gp3 &= "  ms2.hinsyu_cd in ( '"
                        ls_gp3 &= ls_gpname & "' ) or " & vbCrLf
                        ls_gp3 &= " ms3.hinsyu_cd in ( '"
                        ls_gp3 &= ls_gpname & "' ) " & vbCrLf
                        ls_gp3 &= ") "
                    End If
            End Select

            ' The date range goes inside the subquery before GROUP BY, so only lines in that range
            ' count as matching purchases; 300 closes the "in (" opened above.
            If ls_wheredt <> "" AndAlso ls_gp3 <> "" Then
                ls_gp3 &= "and " & ls_wheredt
            End If
            If ls_gp3 <> "" Then
                ls_gp3 &= "GROUP BY buy_detail.Customer_id ) "
            End If

            ' An empty ls_gp3 here means no item was checked, so the date range still needs its
            ' own subquery later.
            lb_setjk = (ls_gp3 <> "")
        End If

        ' -------------------------------------------------------------------------
        '   購入回数の絞り込み指定がある時は条件に追加
        ' -------------------------------------------------------------------------
        If txt_buy_su.Text <> "" Then
            ' A blank box or 0 means no count condition; a non-zero count sets lb_setjk because
            ' the count subquery embeds the date range.
            ClsGloval.kaisu = CLng(txt_buy_su.Text)
            If ClsGloval.kaisu <> 0 Then lb_setjk = True
        Else
            ClsGloval.kaisu = 0
        End If

        ' -------------------------------------------------------------------------
        '   購入金額の絞り込み指定がある時は条件に追加
        ' -------------------------------------------------------------------------
        If txt_buy_amount.Text <> "" Then
            ' Same rule as the count: 0 or blank adds nothing, and non-zero sets lb_setjk.
            ClsGloval.kingaku = CLng(txt_buy_amount.Text)
            If ClsGloval.kingaku <> 0 Then lb_setjk = True
        Else
            ClsGloval.kingaku = 0
        End If
        '----------------------------------------------------
        ' 年数
        '----------------------------------------------------
        If txt_years.Text <> "" Then
            ' The number of years is used only together with the base date read below.
            ClsGloval.beforyear = CInt(txt_years.Text)
        Else
            ClsGloval.beforyear = 0
        End If
        '---------------------------------------------------
        '購入･未購入区分
        ClsGloval.gskbn = cbo_buy_kbn.SelectedIndex.ToString
        '基準日付
        If txt_kijun.Text <> "" Then
            Try
                ' An unparsable base date shows the message and returns with the form still open.
                ClsGloval.gdt_kijun = CDate(txt_kijun.Text)
            Catch ex As Exception

                MessageBox.Show("日付の指定に誤りがあります。" & Chr(13) & Chr(10) & "確認して入力し直して下さい。")
                txt_kijun.Select()
                Exit Sub
            End Try
        Else
            ' A blank base date stores the default Date, which the years check below detects.
            ClsGloval.gdt_kijun = New Date
        End If
        '----------------------------------------------------
        If ClsGloval.kaisu <> 0 Then
            '購入回数の抽出条件書き
            ls_where2 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id  FROM buy bubu left outer join buy_detail on"
            ls_where2 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
            ls_where2 &= " buy_detail.denno = bubu.denno and " & vbCrLf
            ls_where2 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
            ls_where2 &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "' ) /* repsql */ "

            ' The same date range as the product subquery limits which slips are counted.
            If ls_wheredt <> "" Then
                ls_where2 &= "and " & ls_wheredt
            End If

            ' Counts distinct slip numbers per customer, e.g. with kaisu 3 a customer whose lines
            ' carry slips A, A and B has 2 and is excluded.
            ls_where2 &= "GROUP BY buy_detail.Customer_id " & _
                    "HAVING ( count( distinct buy_detail.denno ) >= " & _
                    ClsGloval.kaisu.ToString() & " ) ) "
        End If

        ' The amount subquery has the same shape as the count subquery and differs only in its
        ' HAVING clause.
        If ClsGloval.kingaku <> 0 Then
            '購入金額の抽出条件書き
            ls_where = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
            ls_where &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
            ls_where &= " buy_detail.denno = bubu.denno and " & vbCrLf
            ls_where &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
            ls_where &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "' ) /* repsql */ "

            If ls_wheredt <> "" Then
                ls_where &= "and " & ls_wheredt
            End If

            ' Missing amounts count as 0, e.g. a line with 1000, 500 and NULL adds 1500 to the
            ' customer's total, which must reach kingaku.
            ls_where &= "GROUP BY buy_detail.Customer_id " & _
                    "HAVING ( sum( isnull(buy_detail.Syohin_amount1,0) + " & _
                    "isnull(buy_detail.syohin_amount2,0) + " & _
                    "isnull(buy_detail.syohin_amount3,0) ) >= " & _
                    ClsGloval.kingaku.ToString() & ") ) "
        End If


        '-----------------------------------------------
        ' 年数
        '-----------------------------------------------
        If ClsGloval.beforyear <> 0 Then
            ' A years value needs a base date; the default Date left by a blank box stops here
            ' with a message.
            If ClsGloval.gdt_kijun = Nothing Then
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_kijun.Select()
                Exit Sub
            End If
            Dim kijun As Date '基準日を-1された日付
            ' The window ends the day before the base date, so the base date itself is excluded;
            ' with 2 years it runs from two years before the base date through that previous day,
            ' inclusive.
            kijun = ClsGloval.gdt_kijun.AddDays(-1)
            ' gskbn holds the combo's SelectedIndex as text; index 1 keeps customers who bought in
            ' the window, and index 0 keeps those who did not.
            Select Case ClsGloval.gskbn
                Case 1 '購入あり
                    ls_autoname = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    ls_autoname &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    ls_autoname &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    ls_autoname &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    ls_autoname &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') /* repsql */ and " & vbCrLf
                    ls_autoname &= "( buy_detail.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                    ls_autoname &= ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                    ls_autoname &= kijun.ToString("yyyy/MM/dd") & "' ) "

                Case 0  '未購入
                    ls_autoname = "and Customer.Customer_id not in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    ls_autoname &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    ls_autoname &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    ls_autoname &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    ls_autoname &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') /* repsql */ and " & vbCrLf
                    ls_autoname &= "( buy_detail.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                    ls_autoname &= ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                    ls_autoname &= kijun.ToString("yyyy/MM/dd") & "' ) "
            End Select
            ' Closes the subquery opened by either branch above.
            ls_autoname &= "GROUP BY buy_detail.Customer_id " & _
                    ") "
        End If
        '------------------------------------------------
        If lb_setjk = False Then
            ' With no other purchase subquery, a date range would filter nothing, so this adds one
            ' on its own; ls_gp3 is always empty when lb_setjk is False, so nothing is lost, and
            ' DtKbn 0 adds nothing.
            Select Case DtKbn
                Case EnumDtKbn.Uke
                    ls_gp3 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    ls_gp3 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    ls_gp3 &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    ls_gp3 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    ls_gp3 &= " where ( buy_detail.den_toroku_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                    ls_gp3 &= " ( buy_detail.company_cd = '" & ClsGloval.gs_company & "')  /* repsql */ GROUP BY buy_detail.Customer_id ) "
                Case EnumDtKbn.Hassou
                    ls_gp3 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    ls_gp3 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    ls_gp3 &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    ls_gp3 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    ls_gp3 &= " WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                    ls_gp3 &= " ( buy_detail.hasou_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                    ls_gp3 &= " ( buy_detail.company_cd = '" & ClsGloval.gs_company & "')  /* repsql */  GROUP BY buy_detail.Customer_id ) "
            End Select
        End If

        ' -------------------------------------------------------------------------
        ' 戻り値へセット
        ' -------------------------------------------------------------------------

        is_addwhere_t = ls_joken & ls_gp1 & ls_gp3 & ls_where2 & ls_where & ls_autoname
        ' The fragments are joined as customer, product or date, count, amount and then years.
        ' Closing with OK lets the caller read is_addwhere_t and the ClsGloval values; every error
        ' path above returns before this point.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region

#Region "各項目エンターキー押下時の遷移先定義"
    ''' <summary>
    ''' 各項目エンターキー押下時の遷移先定義
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        '---------------------------------------------------
        If e.KeyChar = ChrW(13) Then '↓ここからエンターキーが押された時の処理

            ' The route is chosen by the active control's Name string, so renaming a control
            ' changes its Enter behaviour.
            Select Case Me.ActiveControl.Name

                Case "rb_syohin"
                    ckxlb_syohin.Select()
                Case "rb_syo_bunrui"
                    ckxlb_syo_bunrui.Select()
                ' For these controls, Enter moves to OK only for the listed is_dentype values; for
                ' other values, focus stays where it is.
                Case "rb_syo_nasi", "txt_syohin3", "ckxlb_syo_bunrui", "ckxlb_syohin"
                    If is_dentype = "988" Or is_dentype = "998" Or is_dentype = "994" Then
                        cb_ok.Select()
                    Else
                    End If
                ' The other way round: the two listed is_dentype values keep focus here, and every
                ' other value moves to OK.
                Case "txt_detbiko6"
                    If is_dentype = "987" Or is_dentype = "985" Then
                    Else
                        cb_ok.Select()
                    End If
                Case "txt_biko2"
                    cb_ok.Select()
                Case Else
                    Dim ControlTest As Boolean
                    ' Moves forward through tab-stop controls, including nested ones, and wraps
                    ' around at the end.
                    ControlTest = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            End Select

            ' Checked after any move: if the newly focused control's type is named ExTextBox, it
            ' is cast to TextBox and its whole text is selected, so typing replaces it.
            If Me.ActiveControl.GetType.Name = "ExTextBox" Then
                Dim txt As TextBox
                txt = CType(Me.ActiveControl, TextBox)
                txt.SelectAll()
            End If

        End If
    End Sub
#End Region

End Class
