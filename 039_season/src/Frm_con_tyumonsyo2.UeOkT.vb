' Turns the search dialog's inputs into one SQL condition fragment for picking customers, and
' keeps the raw choices in ClsGloval for later use. ue_ok_t handles the conditions one after
' another: the customer condition, the date range, checked products or product categories,
' purchase count and amount thresholds, and a purchase test over some years before a base date.
' Each condition goes into its own string, and purchase conditions become Customer_id IN or NOT IN
' subqueries over buy joined to buy_detail. When a check fails, a message is shown, focus moves to
' the bad box, and the method leaves without setting is_addwhere_t or closing. conKeyPress makes
' Enter move focus along a path that depends on is_dentype.
Imports season.Mod_Syukei
Imports season.MOD_Const
Imports kihon

Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '商品分類リスト
    'リスト

#Region "OKクリック"
    '-----------------------------------------------------------
    '　OKクリック
    '-----------------------------------------------------------
    Private Sub ue_ok_t()
        ' Each piece holds one separate condition. All of them except addwhere_t begin with "and
        ' ", so they can be joined straight after an existing condition. addwhere_t is the bare
        ' date range, and it is reused inside several subqueries with its own "and " in front.
        Dim where_t As String               'メインwhere句
        Dim where_last As String            '　〃　　wheres句
        Dim a_bunrui As New List(Of String)     '商品分類リスト
        Dim sySyohin As New List(Of String)     '商品リスト格納用
        Dim sySyoBunrui As New List(Of String)  '商品分類リスト格納用
        ' so gets a checked item in some loops and a checked index in others, so it is declared as
        ' Object.
        Dim so As Object                        'シーク用
        Dim ln_seek As Integer                  'シーク用
        Dim msg As String = ""                  'お客様区分用
        ' wk_dentype becomes True once a product, count or amount subquery already carries the
        ' date range. That stops the stand-alone date subquery near the end from being built.
        Dim wk_dentype As Boolean = False       '伝票種別条件追加区分
        Dim sypriority As New List(Of String)   '優先度格納用
        Dim sycust_bunrui2 As New List(Of String)   '顧客分類格納用
        Dim addwheres_t As String
        Dim addwhere_t As String                '日付条件用where文
        Dim addwhere_nyu1 As String             '入力数量・金額追加用where文
        Dim addwhere_nyu2 As String             '入力数量・金額追加用where文
        Dim addwhere_years As String            '年度用where文

        addwheres_t = ""
        where_t = ""
        where_last = ""
        addwhere_nyu1 = ""
        addwhere_nyu2 = ""
        addwhere_years = ""

        ' The shared lists are emptied before this run's selections are stored. A condition kind
        ' not used this time then reads as an empty list, not as the choices from the last run.
        Call ClsGloval.cust_bunrui.Clear()
        Call ClsGloval.syohin_cd.Clear
        Call ClsGloval.hinsyu_cd.Clear
        Call ClsGloval.priority.Clear
        ClsGloval.cust_bunrui2.Clear()

        ClsGloval.rb_joken = SearchKbn 'ラジオボタン条件保存用

        'お客様条件
        Select Case SearchKbn
            ' For the free-text kinds, a condition is added only when txt_con has text. Single
            ' quotes are doubled so the value stays inside the SQL string literal. The text is
            ' kept in ClsGloval.gs_data even when it is empty.
            Case EnumCustSearch.Kana     'カナ
                'データ受取
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    'お客様カナ
                    where_t = "and ( Customer.Customer_kana like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') "
                End If

            ' Matches when either name column contains the text.
            Case EnumCustSearch.Name     '名前１
                'データ受取
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    'お客様名や送り先名を設定
                    where_t = "and ( ( Customer.Customer_name like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') OR ( Customer.Customer_name2 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') ) "
                End If

            ' REPLACE strips hyphens from both the stored number and the pattern, so typing 0312
            ' also matches a stored 03-12. The same text is tried against Customer_tel,
            ' Customer_keitai and Customer_tel2.
            Case EnumCustSearch.Tel      '電話番号
                'データ受取
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    '電話番号１、携帯番号、電話番号３を設定
                    where_t = "and ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) OR "
                    where_t &= "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) OR "
                    where_t &= "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( '%" & ClsGloval.gs_data.Replace("'", "''") & "%', '-', '' ) ) ) "
                End If

            ' The three address columns are joined before the LIKE, so a term that runs across the
            ' border between two address parts can still match.
            Case EnumCustSearch.Add      '住所
                'データ受取
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    '住所１、住所２、住所３を結合して検索
                    where_t = "and ( Customer.Customer_add1 + Customer.Customer_add2 + Customer.Customer_add3 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') "
                End If

            ' msg collects each checked item as value','. For checked A and B it becomes A','B','.
            ' Cutting the last three characters gives A','B, and the outer quotes turn this into
            ' in ( 'A','B' ). When nothing is checked, no condition is added and
            ' ClsGloval.cust_bunrui stays cleared.
            Case EnumCustSearch.Bunrui
                'お客様分類の選択チェック
                For Each so In ckxlb_cust_bunrui.CheckedItems
                    'チェックされた分類を取得
                    a_bunrui.Add(so.ToString)
                    msg &= so.ToString.Replace("'", "''") & "','"
                Next
                'チェックされた分類が1件以上ある場合
                If a_bunrui.Count > 0 Then
                    'チェックされた分類をClsGlovalに格納
                    ClsGloval.cust_bunrui = a_bunrui

                    'where条件の設定
                    msg = Mid(msg, 1, msg.Length - 3)
                    where_t = "and ( Customer.cust_bunrui in ( '"
                    where_t &= msg & "' ) ) "
                End If

            Case EnumCustSearch.Memo     'メモ
                'データ受取
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    'メモ1とメモ2に設定
                    where_t = "and ( ( Customer.cust_memo like '%" & ClsGloval.gs_data.Replace("'", "''") & "%') OR ( Customer.cust_memo2 like '%" & ClsGloval.gs_data.Replace("'", "''") & "%' ) ) "
                End If

            Case EnumCustSearch.Priority     '優先度
                ' Checked indices, not item text, are used to look up codes in ListPriority.
                ' ListPriority must therefore be in the same order as the items of ckxlb_priority.
                For Each so In ckxlb_priority.CheckedIndices
                    '優先度のインデックスを取得
                    ln_seek = so
                    '優先度を取得
                    sypriority.Add(ListPriority(ln_seek))
                    msg &= ListPriority(ln_seek).Replace("'", "''") & "','"
                Next
                If sypriority.Count > 0 Then
                    ClsGloval.priority = sypriority

                    'where条件の設定
                    msg = Mid(msg, 1, msg.Length - 3)
                    where_t = "and ( Customer.priority_cd in ( '"
                    where_t &= msg & "' ) ) "
                End If

            ' Same collect-and-trim steps as the first category list, but against
            ' Customer.cust_bunrui2.
            Case EnumCustSearch.Bunrui2
                'お客様分類２の選択チェック
                For Each so In ckxlb_cust_bunrui2.CheckedItems
                    'チェックされた分類を取得
                    sycust_bunrui2.Add(so.ToString)
                    msg &= so.ToString.Replace("'", "''") & "','"
                Next
                'チェックされた分類が1件以上ある場合
                If sycust_bunrui2.Count > 0 Then
                    'チェックされた分類をClsGlovalに格納
                    ClsGloval.cust_bunrui2 = sycust_bunrui2

                    'where条件の設定
                    msg = Mid(msg, 1, msg.Length - 3)
                    where_t = "and ( Customer.cust_bunrui2 in ( '"
                    where_t &= msg & "' ) ) "
                End If

        End Select

        '日付区分の指定
        ClsGloval.dt_kbn = DtKbn

        '日付条件
        addwhere_t = ""
        ' A nonzero DtKbn needs both dates. The start box is checked before the end box, so only
        ' the first bad one is reported and focused.
        If DtKbn <> 0 Then

            ' Text that CDate cannot read raises an error, which is caught below with a message.
            ' Text that parses but fails cmn.calcCommon.CheckDate leaves with no message here. In
            ' both cases the dialog switches from the first tab to the second before selecting the
            ' box.
            Try
                'データ受取
                ClsGloval.ukes = CDate(txt_dts_t.Text)
                '数値変換
                If cmn.calcCommon.CheckDate(ClsGloval.ukes, "日付") = False Then
                    '受付日時開始・終了ラジオボタンをチェック
                    If GcTabControl1.SelectedIndex = 0 Then
                        GcTabControl1.SelectedIndex = 1
                    End If
                    'テキストボックスの選択表示
                    txt_dts_t.Select()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                '受付日時開始・終了ラジオボタンをチェック
                If GcTabControl1.SelectedIndex = 0 Then
                    GcTabControl1.SelectedIndex = 1
                End If
                'テキストボックスの選択表示
                txt_dts_t.Select()
                Exit Sub
            End Try
            '伝票登録日時の終了
            Try
                'データ受取
                ClsGloval.ukee = CDate(txt_dte_t.Text)
                '数値変換
                If cmn.calcCommon.CheckDate(ClsGloval.ukee, "日付") = False Then
                    '受付日時開始・終了ラジオボタンをチェック
                    If GcTabControl1.SelectedIndex = 0 Then
                        GcTabControl1.SelectedIndex = 1
                    End If
                    'テキストボックスの選択表示
                    txt_dte_t.Select()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                '受付日時開始・終了ラジオボタンをチェック
                If GcTabControl1.SelectedIndex = 0 Then
                    GcTabControl1.SelectedIndex = 1
                End If
                'テキストボックスの選択表示
                txt_dte_t.Select()
                Exit Sub
            End Try

            'where作成
            Select Case DtKbn
                ' BETWEEN includes both ends, so the start and end days, written as yyyy/MM/dd
                ' strings, are both inside the range. Uke filters on den_toroku_dt and Hassou on
                ' hasou_dt.
                Case EnumDtKbn.Uke      '受付
                    addwhere_t = "( buy_detail.den_toroku_dt between '" &
                             ClsGloval.ukes.ToString("yyyy/MM/dd") &
                             "' and '" &
                             ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "

                Case EnumDtKbn.Hassou       '発送
                    addwhere_t = "( buy_detail.hasou_dt between '" &
                             ClsGloval.ukes.ToString("yyyy/MM/dd") &
                             "' and '" &
                             ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "

            End Select
        Else
            ' With no date kind chosen, the stored dates are reset and addwhere_t stays empty, so
            ' no later subquery gets a date range.
            ClsGloval.ukes = Nothing
            ClsGloval.ukee = Nothing
        End If

        '商品条件
        msg = ""
        '商品区分の設定
        ClsGloval.syo_kbn = SyoKbn_t    '商品区分保存
        ' A nonzero SyoKbn_t builds a Customer_id subquery. msg was reset just above, so
        ' customer-condition values do not leak into this list.
        If SyoKbn_t <> 0 Then
            Select Case SyoKbn_t
                Case EnumSyoKbn.Syohin  '商品
                    'チェックされたインデックスを取得
                    For Each so In ckxlb_syohin_t.CheckedIndices
                        '商品のインデックスを取得
                        ln_seek = so
                        '商品情報を取得
                        sySyohin.Add(ListSyohin(ln_seek))
                        msg &= ListSyohin(ln_seek).Replace("'", "''") & "','"
                    Next
                    'チェックされた分類が1件以上ある場合
                    If sySyohin.Count > 0 Then
                        'チェックされた分類をClsGlovalに格納
                        ClsGloval.syohin_cd = sySyohin

                        'where条件の設定
                        msg = Mid(msg, 1, msg.Length - 3)
                        ' buy_detail has three product slots, so m_syohin is joined three times. A
                        ' customer matches when the code in any slot is among the checked codes.
                        where_last = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                        where_last &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                        where_last &= " buy_detail.denno = bubu.denno and " & vbCrLf
                        where_last &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf

                        '商品の条件を結合
                        where_last &= " left outer join m_syohin ms1 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                        where_last &= " left outer join m_syohin ms2 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                        where_last &= " left outer join m_syohin ms3 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                        where_last &= " Where  buy_detail.company_cd = '" & ClsGloval.gs_company & "' /* repsql */ and " & vbCrLf
                        where_last &= " (  ms1.syohin_cd in ( '"
                        where_last &= msg & "' ) or " & vbCrLf
                        where_last &= "   ms2.syohin_cd in ( '"
                        where_last &= msg & "' ) or " & vbCrLf
                        where_last &= "   ms3.syohin_cd in ( '"
                        where_last &= msg & "' )  " & vbCrLf
                        where_last &= ") "
                    End If

                ' Same subquery as the product case, but the three joined m_syohin rows are
                ' compared by hinsyu_cd instead of syohin_cd.
                Case EnumSyoKbn.SyoBunrui   '商品分類
                    '商品分類選択チェック
                    For Each so In ckxlb_syo_bunrui_t.CheckedIndices
                        '商品分類のインデックスを取得
                        ln_seek = so
                        '商品分類を取得
                        sySyoBunrui.Add(ListSyoBunrui(ln_seek))
                        msg &= ListSyoBunrui(ln_seek).Replace("'", "''") & "','"
                    Next
                    'チェックされた分類が1件以上ある場合
                    If sySyoBunrui.Count > 0 Then
                        '商品分類をClsGlovalに格納
                        ClsGloval.hinsyu_cd = sySyoBunrui

                        'where条件の設定
                        msg = Mid(msg, 1, msg.Length - 3)
                        where_last = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                        where_last &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                        where_last &= " buy_detail.denno = bubu.denno and " & vbCrLf
                        where_last &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf

                        '商品分類の条件を結合
                        where_last &= " left outer join m_syohin ms1 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                        where_last &= " left outer join m_syohin ms2 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                        where_last &= " left outer join m_syohin ms3 on " & vbCrLf
                        where_last &= "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                        where_last &= "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                        where_last &= " Where buy_detail.company_cd = '" & ClsGloval.gs_company & "' /* repsql */ and " & vbCrLf
                        where_last &= " (  ms1.hinsyu_cd in ( '"
                        where_last &= msg & "' ) or " & vbCrLf
                        where_last &= "  ms2.hinsyu_cd in ( '"
                        where_last &= msg & "' ) or " & vbCrLf
                        where_last &= " ms3.hinsyu_cd in ( '"
                        where_last &= msg & "' ) " & vbCrLf
                        where_last &= ") "

                    End If
            End Select

            ' The date range goes inside the subquery, so the product and the date must hold on
            ' the same detail rows, not just somewhere in the customer's history.
            If addwhere_t <> "" AndAlso where_last <> "" Then
                where_last &= "and " & addwhere_t
            End If
            '商品分類か商品の選択がある場合
            If where_last <> "" Then
                ' This closes the IN ( SELECT opened at the start of where_last.
                where_last &= "GROUP BY buy_detail.Customer_id ) "
            End If
            ' If a product kind was chosen but nothing was checked, where_last is empty and
            ' wk_dentype stays False.
            wk_dentype = (where_last <> "")
        End If


        ' A nonzero purchase count or amount later builds a subquery that already includes
        ' addwhere_t, so it also sets wk_dentype. A value of 0 leaves wk_dentype as it was.
        If txt_buy_su.Text <> "" Then
            ClsGloval.kaisu = CLng(txt_buy_su.Text) 'データ受取
            If ClsGloval.kaisu <> 0 Then wk_dentype = True
        Else
            ClsGloval.kaisu = Nothing
        End If
        If txt_buy_amount.Text <> "" Then
            ClsGloval.kingaku = CLng(txt_buy_amount.Text)  'データ受取
            If ClsGloval.kingaku <> 0 Then wk_dentype = True
        Else
            ClsGloval.kingaku = Nothing
        End If
        '年数
        If txt_years.Text <> "" Then
            ClsGloval.beforyear = CInt(txt_years.Text)    'データ受取
        Else
            ClsGloval.beforyear = Nothing
        End If
        '購入区分
        ClsGloval.gskbn = cbo_buy_kbn.SelectedIndex.ToString()    'データ受取

        '基準日
        If txt_kijun.Text <> "" Then
            ' Only a parse failure is caught here. The base date is needed later only when a year
            ' count is given.
            Try
                'データ受取
                ClsGloval.gdt_kijun = CDate(txt_kijun.Text)
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                'テキストボックスの選択表示
                txt_kijun.Select()
                Exit Sub
            End Try
        Else
            ClsGloval.gdt_kijun = Nothing
        End If

        '購入回数
        If ClsGloval.kaisu <> Nothing Then
            'データ取得
            addwhere_nyu2 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id  FROM buy bubu left outer join buy_detail on"
            addwhere_nyu2 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
            addwhere_nyu2 &= " buy_detail.denno = bubu.denno and " & vbCrLf
            addwhere_nyu2 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
            addwhere_nyu2 &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "' ) /* repsql */ "
            If addwhere_t <> "" Then
                addwhere_nyu2 &= "and " & addwhere_t
            End If
            ' HAVING counts distinct denno, so a slip with several detail rows counts once. With
            ' kaisu 3, a customer needs at least three slips, all inside the date range when one
            ' was given.
            addwhere_nyu2 &= "GROUP BY buy_detail.Customer_id HAVING ( count( distinct buy_detail.denno ) >= " & ClsGloval.kaisu.ToString() & " ) ) "
        End If

        '購入金額
        If ClsGloval.kingaku <> Nothing Then
            'データ取得
            addwhere_nyu1 = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
            addwhere_nyu1 &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
            addwhere_nyu1 &= " buy_detail.denno = bubu.denno and " & vbCrLf
            addwhere_nyu1 &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
            addwhere_nyu1 &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "' ) /* repsql */ "
            If addwhere_t <> "" Then
                addwhere_nyu1 &= "and " & addwhere_t
            End If
            ' The three amount columns are added per detail row, with isnull turning missing
            ' amounts into 0. These row totals are then summed over all of the customer's rows,
            ' and the customer qualifies when the sum reaches kingaku.
            addwhere_nyu1 &= "GROUP BY buy_detail.Customer_id HAVING ( sum( isnull(buy_detail.Syohin_amount1,0) + isnull(buy_detail.syohin_amount2,0) + isnull(buy_detail.syohin_amount3,0) ) >= " & ClsGloval.kingaku.ToString() & ") ) "
        End If

        '年度
        If ClsGloval.beforyear <> Nothing Then
            ' A year count with no base date is rejected here. The other conditions have already
            ' been stored in ClsGloval by this point.
            If ClsGloval.gdt_kijun = Nothing Then
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_kijun.Select()
                Exit Sub
            End If
            '基準日を指定
            Dim getday As DateTime = ClsGloval.gdt_kijun.AddDays(-1)


            ' gskbn holds cbo_buy_kbn's index as text. Index 1 keeps customers who bought within
            ' the window, and index 0 keeps those who did not. For example, beforyear 2 with base
            ' date D gives den_toroku_dt between D minus two years and the day before D, so
            ' purchases on D itself are left out.
            Select Case ClsGloval.gskbn
                Case 1 '購入有り
                    addwhere_years = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    addwhere_years &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    addwhere_years &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    addwhere_years &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    addwhere_years &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') /* repsql */ and " & vbCrLf
                    addwhere_years &= "( buy_detail.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString() & ", '"
                    addwhere_years &= ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                    addwhere_years &= getday.ToString("yyyy/MM/dd") & "' ) "
                Case 0 '購入無し
                    addwhere_years = "and Customer.Customer_id not in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    addwhere_years &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    addwhere_years &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    addwhere_years &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    addwhere_years &= "WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') /* repsql */ and " & vbCrLf
                    addwhere_years &= "( buy_detail.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString() & ", '"
                    addwhere_years &= ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                    addwhere_years &= getday.ToString("yyyy/MM/dd") & "' ) "
            End Select

            ' Closes the subquery in either case.
            addwhere_years &= "GROUP BY buy_detail.Customer_id ) "
        End If

        '伝票種別条件が指定されていない場合
        If wk_dentype = False Then
            ' Runs only when no product, count or amount subquery carries the date range, so a
            ' date-only subquery is built instead. where_last is empty on this path, and with
            ' DtKbn 0 nothing is added.
            Select Case DtKbn

                Case EnumDtKbn.Uke      '受付
                    where_last = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    where_last &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    where_last &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    where_last &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    where_last &= " where ( buy_detail.den_toroku_dt between '" &
                        ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" &
                        ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                    where_last &= " ( buy_detail.company_cd = '" & ClsGloval.gs_company & "')  /* repsql */ GROUP BY buy_detail.Customer_id ) "

                Case EnumDtKbn.Hassou   '発送
                    where_last = "and Customer.Customer_id in ( SELECT buy_detail.Customer_id FROM buy bubu left outer join buy_detail on"
                    where_last &= "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    where_last &= " buy_detail.denno = bubu.denno and " & vbCrLf
                    where_last &= " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    where_last &= " WHERE ( buy_detail.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                    where_last &= " ( buy_detail.hasou_dt between '" &
                        ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" &
                        ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                    where_last &= " ( buy_detail.company_cd = '" & ClsGloval.gs_company & "')  /* repsql */  GROUP BY buy_detail.Customer_id ) "

            End Select
        End If

        'メインwhere句 + sub作成wheres句 + 商品分類wheres句
        is_addwhere_t = addwheres_t & where_t & where_last & addwhere_nyu2 & addwhere_nyu1 & addwhere_years

        ' The caller sees OK only after every check passed and is_addwhere_t was set. The pieces
        ' are joined in this order: customer, product or date, count, amount, years. addwheres_t
        ' is always empty in this method.
        DialogResult = DialogResult.OK
        Me.Close()

    End Sub
#End Region

#Region "テキストボックス内のキーが押された時の処理"
    ''' <summary>
    ''' Enter moves focus instead of being typed. The target depends on the Name of the active
    ''' control and, for some controls, on is_dentype.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs)

        'Enterキーの場合Tabキーを押したことにする
        If e.KeyChar = vbCr Then
            'エレメント毎に処理

            Select Case Me.ActiveControl.Name
                Case "rb_syohin"
                    ckxlb_syohin.Select()
                Case "rb_syo_bunrui"
                    ckxlb_syo_bunrui.Select()
                ' From these controls, focus goes to cb_ok when is_dentype is 988, 998 or 994, and
                ' to txt_detbiko1 otherwise.
                Case "rb_syo_nasi", "txt_syohin3", "ckxlb_syo_bunrui", "ckxlb_syohin"
                    'フッダより移動の場合
                    If is_dentype = "988" Or is_dentype = "998" Or is_dentype = "994" Then
                        cb_ok.Select()                                          'Okボタンにフォーカスをセット
                    Else
                        '桁同行　補修作業に表示されていた場合
                        txt_detbiko1.Select()                                           'コメント１
                    End If

                Case "txt_detbiko6"
                    ' When is_dentype is 987 or 985, focus goes on to txt_biko1; otherwise it goes
                    ' to cb_ok.
                    If is_dentype = "987" Or is_dentype = "985" Then
                        txt_biko1.Select()                                              'コメント１
                    Else
                        cb_ok.Select()                                          'Okボタンにフォーカスをセット
                    End If

                Case "txt_biko2"
                    cb_ok.Select()                                          'Okボタンにフォーカスをセット

                Case Else
                    ' Moves forward to the next tab stop, looking inside nested controls and
                    ' wrapping round at the end.
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End Select

            ' This test runs on the control that has just received focus, matching its type name
            ' as a string. Its whole text is selected, so the next keystroke replaces it.
            If Me.ActiveControl.GetType().Name = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

#End Region

    'Public Property is_dentype As String
    'Public Property syohin_cd As List(Of String)
    'Public Property hinsyu_cd As List(Of String)
    ''' <summary>
    ''' Output of the OK step; it is left unchanged when validation exits early.
    ''' </summary>
    'Public Property is_addwhere_t As String

End Class
