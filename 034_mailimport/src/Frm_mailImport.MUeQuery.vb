' Builds and runs the order search for the mail-import form, then fills the list grid with the
' matching order detail rows. M_ue_query puts together a positional OleDb SELECT that joins order
' headers (Buy) to their detail rows (Buy_detail) and to customer, priority, message-type and
' product lookups. It filters by company, print flag, a date range, the chosen payment and
' shipping-comment values, one search condition picked by is_conkbn and is_custkbn, and optional
' product or classification filters. Every value bound to a ? is pushed onto sqlparams in the same
' order its marker appears in the SQL text. The results are written row by row into the FarPoint
' sheet's data model, and the same pass rebuilds the payment and shipping-comment lists that feed
' the IN filters of the next search. siharai_flg and hasoudt_flg decide whether those lists are
' cleared first; syobun_flg and mod_flg are reset only after a successful load.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports cmn

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Several paths return early without querying: bad date input, a failed connection, and search
    ''' modes that don't support the chosen field. The grid then keeps its previous rows, although
    ''' the lists may already have been cleared at the top.
    ''' </summary>
    Private Sub M_ue_query()
        ' 前検索完了後にリストクリア
        If Not siharai_flg Then
            ListSiharai.Clear()
            ListSelect.Clear()
        End If
        ' The same rule applies to the shipping-comment lists, controlled by hasoudt_flg.
        If Not hasoudt_flg Then
            ListHasoudt.Clear()
            ListSelectHasou.Clear()
        End If

        Dim mds_list As New DataSet
        Dim mheadstr, mfootstr As String

        Dim wheredowork As String = ""
        ' This helper instance is used only to normalise date-picker text through
        ' RestoreFormatText before conversion.
        Dim cmn As New ExTextBoxs.Cls_Cmn
        ' OleDb parameters are matched by position, not by name, so the order of Add calls must
        ' follow the order of ? markers in the final SQL string.
        Dim sqlparams As New List(Of String)

        '前方一致(LIKE)、後方一致(Right)、指定文字 の時のSQL文字列

        '-----------------------------------------------------------------------------------------------------
        'ヘッダー部の設定 SQL文
        mheadstr = "SELECT Buy.Denno, Buy.den_toroku_dt, Buy.company_cd, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.hasou_dt, Buy_detail.syohin_name1, Buy_detail.row_no, " & vbCrLf
        mheadstr = mheadstr & "Customer.Customer_name as seikyu_name, Buy.web_orderdt, Buy.web_siharai, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.syohin_id2, Buy_detail.Syohin_su2, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy.Customer_kana as irai_kana, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.Customer_kana as todoke_kana, buy_detail.haitatsu_kibo_dt, Buy.biko, " & vbCrLf
        mheadstr = mheadstr & "buy_detail.sort_no, buy.seikyu_no, buy.seikyu_reg_dt, "
        mheadstr = mheadstr & "buy_detail.print_flg, buy.seikyu_print_flg, buy_detail.print_su, " & vbCrLf
        mheadstr = mheadstr & " denname den_name, buy_detail.tekiyo_cd, Buy.seikyu_cd ,  "
        ' Each of the three product slots has its own m_Syohin join (ms1 to ms3), and its
        ' hinsyu_cd is returned as syobun1 to syobun3. The classification filters further down
        ' depend on these aliases.
        mheadstr = mheadstr & "  ms1.hinsyu_cd  syobun1,"
        mheadstr = mheadstr & "  ms2.hinsyu_cd syobun2,"
        mheadstr = mheadstr & "  ms3.hinsyu_cd  syobun3 , buy_detail.print_su_koguti, IraiP.colorcd as irai_color, TodokeP.colorcd as todoke_color, Buy_detail.dentype, " & vbCrLf
        mheadstr = mheadstr & "ISNULL(Buy_detail.su1_flg, '0') AS su1_flg, Buy_detail.Customer_add1, Buy_detail.coolsoryo, Buy_detail.kibo_jikan, " & vbCrLf
        ' ISNULL keeps one null address part from making the whole concatenation null, so a
        ' missing third line still yields the first two lines joined.
        mheadstr = mheadstr & "Buy.Customer_zip AS irai_zip, ISNULL(Buy.Customer_add1, '')+ISNULL(Buy.Customer_add2, '')+ISNULL(Buy.Customer_add3, '') AS irai_add, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.Customer_zip AS todoke_zip, ISNULL(Buy_detail.Customer_add1, '')+ISNULL(Buy_detail.Customer_add2, '')+ISNULL(Buy_detail.Customer_add3, '') AS todoke_add, " & vbCrLf
        ' Nulls count as zero in this total. For example, amounts 1000, null and 500 with Soryo
        ' 800 give 2300.
        mheadstr = mheadstr & "ISNULL(Buy_detail.Syohin_amount1, 0)+ISNULL(Buy_detail.Syohin_amount2, 0)+ISNULL(Buy_detail.Syohin_amount3, 0)+ISNULL(Buy_detail.Soryo, 0) AS amount, " & vbCrLf
        mheadstr = mheadstr & "Buy_detail.rakuten_hasoucoment1 " & vbCrLf
        mheadstr = mheadstr & "FROM Buy "

        ' The Customer join on seikyu_cd supplies seikyu_name. The Irai and IraiP joins supply the
        ' header customer's priority colour, irai_color.
        mheadstr = mheadstr & " left outer join Customer on Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd "
        mheadstr = mheadstr & " left outer join Customer as Irai on Buy.company_cd = Irai.company_cd and Buy.Customer_id = Irai.Customer_id "
        mheadstr = mheadstr & " left outer join m_priority as IraiP on Irai.company_cd = IraiP.company_cd and Irai.priority_cd = IraiP.priority_cd "
        ' buy_detail enters through a comma join. The left joins after it attach to buy_detail,
        ' and its link to Buy is made in the WHERE clause.
        mheadstr = mheadstr & ", buy_detail " & vbCrLf

        mheadstr = mheadstr & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype"
        ' Left joins keep a detail row even when a product id has no match in m_Syohin. In that
        ' case the slot's syobun value is null, which the syobun_flg branch relies on.
        mheadstr = mheadstr & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and ms1.company_cd = buy_detail.company_cd "
        mheadstr = mheadstr & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and ms2.company_cd = buy_detail.company_cd "
        mheadstr = mheadstr & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and ms3.company_cd = buy_detail.company_cd "
        mheadstr = mheadstr & " left outer join Customer as Todoke on buy_detail.company_cd = Todoke.company_cd and buy_detail.Customer_id = Todoke.Customer_id "
        mheadstr = mheadstr & " left outer join m_priority as TodokeP on Todoke.company_cd = TodokeP.company_cd and Todoke.priority_cd = TodokeP.priority_cd "

        ' These three equalities tie each detail row to its own header. Without them every detail
        ' row would pair with every Buy row of the period.
        mheadstr = mheadstr & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        mheadstr = mheadstr & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        mheadstr = mheadstr & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf

        ' The first three parameters are, in order, the company code, is_querykbn and the company
        ' code again.
        mheadstr = mheadstr & "( Buy.company_cd = ? ) and " & vbCrLf
        sqlparams.Add(ClsGloval.gs_company)
        mheadstr = mheadstr & "  buy_detail.print_flg = ? "       '印刷(1:印刷済/0:未印刷
        sqlparams.Add(is_querykbn)
        ' Detail rows whose dentype is 999 are always left out, whatever other filter is chosen.
        mheadstr = mheadstr & " and buy.company_cd = ? and Buy_detail.dentype <> 999 "
        sqlparams.Add(ClsGloval.gs_company)

        ' Newest web orders come first, and the detail rows of one order keep their sort_no order.
        mfootstr = "ORDER BY Buy.web_orderdt DESC, Buy.Denno DESC, buy.den_toroku_dt DESC, Buy_detail.sort_no"

        '日付の検索文字列(月度検索)

        Dim dbConn As System.Data.OleDb.OleDbConnection

        ' In month mode both months share the year in mtb_y (an end month before the start month is
        ' taken from the following year).
        If rb_dt1.Checked = True Then
            ' In month mode the start is the 1st of mtb_ms in year mtb_y. A non-numeric or
            ' out-of-range month makes the parse throw, which shows the message and stops the
            ' search.
            Try
                ' 月初算出
                idt_s = DateTime.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
            ' 月末日算出( 月末算出関数 )
            Try
                ' dt_me is only an input for GetMatujitu, which fills idt_e. Its year matters when
                ' the end month falls before the start month.
                Dim dt_me As DateTime = DateTime.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < idt_s Then dt_me = dt_me.AddYears(1)
                Call calcCommon.GetMatujitu(dt_me, idt_e)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
            ' 月末日付変換(年月のみ設定してるため)
            Try
                ' Only the day of idt_e is kept from the month-end step; it is combined with the
                ' end month's year and month, at midnight. Start month 4 and end month 6 give the
                ' 1st of month 4 through the 30th of month 6.
                idt_e = DateTime.Parse(idt_e.Year.ToString & "/" & mtb_me.Text & "/" & idt_e.Day.ToString)
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else
            Try
                ' In date-picker mode both bounds come straight from the pickers after
                ' RestoreFormatText with format yyyy/MM/dd. A failed conversion focuses the picker
                ' that failed.
                idt_s = Convert.ToDateTime(cmn.RestoreFormatText(dtp_s.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Exit Sub
            End Try

            Try
                idt_e = Convert.ToDateTime(cmn.RestoreFormatText(dtp_e.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Exit Sub
            End Try
        End If
        ' Both bounds are written into the SQL as text from DateTime.ToString rather than as
        ' parameters, so they add nothing to sqlparams. That is why the IN lists that follow can
        ' append their values right after the first three.
        mheadstr = mheadstr & "and ( Buy.den_toroku_dt between '" & idt_s.ToString & "' and '" & idt_e.ToString & "' ) "

        ' One ? is emitted per selected payment value, and the values are appended in the same
        ' order. Two entries give IN (?,?) and two parameters. ISNULL turns a null web_siharai
        ' into an empty string so that an empty entry in the list can match it.
        If ListSelect.Count > 0 Then
            Dim inningstr As String
            Dim siharaiarr() As String = ListSelect.ToArray(GetType(String))
            inningstr = String.Join(",", Enumerable.Repeat("?", siharaiarr.Length))
            sqlparams.AddRange(siharaiarr)
            mheadstr = mheadstr & "AND ( ISNULL(Buy.web_siharai, '') IN (" & inningstr & ") ) "
        End If

        ' This works like the payment filter, but on the first shipping comment of the detail row,
        ' using ListSelectHasou.
        If ListSelectHasou.Count > 0 Then
            Dim hasoudtstr As String
            Dim hasouarr() As String = ListSelectHasou.ToArray(GetType(String))
            hasoudtstr = String.Join(",", Enumerable.Repeat("?", hasouarr.Length))
            sqlparams.AddRange(hasouarr)
            mheadstr = mheadstr & "AND ( ISNULL(Buy_detail.rakuten_hasoucoment1, '') IN (" & hasoudtstr & ") ) "
        End If

        '中央の表示条件(指定文字列が前方一致、後方一致、中間一致等)

        If is_custkbn <> "1" Then
            '種類の選択
            Select Case Me.is_conkbn
                ' is_custkbn picks whose data is searched. "2" searches Buy header columns, "3"
                ' searches Buy_detail columns, and any other value (the whole block is skipped for
                ' "1") matches Buy.seikyu_cd through a Customer subquery. wheredowork is assigned,
                ' not appended, so only one case contributes. An empty search text adds no
                ' condition.
                Case "1"
                    'お客様名
                    Dim moji As String
                    moji = Me.txt_sitei.Text
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            wheredowork = "and ( Buy.Customer_name like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        ElseIf is_custkbn = "3" Then
                            wheredowork = "and ( Buy_detail.Customer_name like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        Else
                            ' The subquery binds two values: the company code first, then the
                            ' search text, matching the order of its ? markers.
                            wheredowork = "and Buy.seikyu_cd in (SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = ? and Customer.Customer_name like '%' + ? + '%') "
                            sqlparams.Add(ClsGloval.gs_company)
                            sqlparams.Add(moji)
                        End If
                    End If
                Case "2"
                    'ご依頼住所
                    Dim moji As String
                    moji = Me.txt_sitei.Text
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            wheredowork = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3 like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        ElseIf is_custkbn = "3" Then
                            wheredowork = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3 like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        Else
                            ' As in the name search, the company code is bound before the search
                            ' text.
                            wheredowork = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = ? and Customer_add1 + Customer_add2 + Customer_add3 like '%' + ? + '%') "
                            sqlparams.Add(ClsGloval.gs_company)
                            sqlparams.Add(moji)
                        End If
                    End If
                Case "3"
                    '電文種別
                    Dim moji As String
                    ' The value comes from DentypeList at the combo's selected index, not from the
                    ' displayed text, so that list must stay aligned with the combo items.
                    moji = Me.DentypeList(Me.cbo_dentype.SelectedIndex)
                    If moji <> "" Then
                        ' A message-type search is only supported on detail rows. Header and
                        ' customer modes return without running any query.
                        If is_custkbn = "2" Then
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            wheredowork = "and ( Buy_detail.dentype = ? ) "
                            sqlparams.Add(moji)
                        Else
                            Exit Sub
                        End If
                    End If
                Case "4"
                    '摘要
                    Dim moji As String
                    moji = Me.cbo_tekiyo.Text
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            Exit Sub
                        ElseIf is_custkbn = "3" Then
                            ' Matching is a substring match on tekiyo_cd with the combo's text,
                            ' and only in detail mode.
                            wheredowork = "and ( Buy_detail.tekiyo_cd like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        Else
                            Exit Sub
                        End If
                    End If
                Case "5"
                    '請求書フリガナ
                    Dim moji As String
                    moji = Me.txt_sitei.Text
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            wheredowork = "and ( buy.Customer_kana like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        ElseIf is_custkbn = "3" Then
                            wheredowork = "and ( Buy_detail.Customer_kana like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        Else
                            ' The kana search follows the same company-then-text parameter order
                            ' as the name and address subqueries.
                            wheredowork = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = ? and Customer_kana like '%' + ? + '%') "
                            sqlparams.Add(ClsGloval.gs_company)
                            sqlparams.Add(moji)
                        End If
                    End If
                Case "6"
                    '電話番号
                    Dim moji As String
                    moji = Me.txt_sitei.Text
                    ' Hyphens are removed from the input, and SQL replace removes them from the
                    ' stored numbers too, so "03-1234" becomes "031234" and matches a stored
                    ' "03-1234-5678".
                    moji = moji.Replace("-", "")
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            ' The same text is bound three times, once for each phone column, in
                            ' the order the columns appear.
                            wheredowork = "and ( (replace( Buy.Customer_tel, '-','') like '%' + ? + '%') or (replace(Buy.Customer_keitai, '-','') like '%' + ? + '%') or "
                            wheredowork = wheredowork & "(replace(Buy.Customer_tel2, '-','') like '%' + ? + '%') ) "
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                        ElseIf is_custkbn = "3" Then
                            wheredowork = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%' + ? + '%') or ( replace( Buy_detail.Customer_keitai, '-','' ) like '%' + ? + '%') or "
                            wheredowork = wheredowork & "( replace(Buy_detail.Customer_tel2, '-','' ) like '%' + ? + '%') ) "
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                        Else
                            ' The subquery binds four values: the company code, then the text for
                            ' each of the three phone columns.
                            wheredowork = "and Buy.seikyu_cd in (  SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = ? and ( replace(Customer_tel,'-','') like '%' + ? + '%' or replace( Customer_keitai,'-','' ) like '%' + ? + '%' or "
                            wheredowork = wheredowork & "replace( Customer_tel2,'-','' ) like '%' + ? + '%' ) ) "
                            sqlparams.Add(ClsGloval.gs_company)
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                            sqlparams.Add(moji)
                        End If
                    End If
                Case "7"
                    '配達希望日
                    Dim dt_hidukes, dt_hidukee As DateTime
                    ' The delivery-request range is read from the same pickers as the
                    ' delivery-schedule case, and a bad date stops the search with focus on that
                    ' picker.
                    Try
                        dt_hidukes = Convert.ToDateTime(cmn.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Exit Sub
                    End Try

                    Try
                        dt_hidukee = Convert.ToDateTime(cmn.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukee.Focus()
                        Exit Sub
                    End Try
                    If is_custkbn = "2" Then
                        Exit Sub
                    ElseIf is_custkbn = "3" Then
                        ' These dates are formatted as yyyy/MM/dd text inside the SQL, so this
                        ' case adds no parameters.
                        wheredowork = "and ( Buy_detail.haitatsu_kibo_dt between '" & dt_hidukes.ToString("yyyy/MM/dd") & "' and  '" & dt_hidukee.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Sub
                    End If
                Case "8"
                    'OMS備考
                    Dim moji As String
                    moji = Me.txt_sitei.Text
                    If moji <> "" Then
                        If is_custkbn = "2" Then
                            ' The remark search is only available on the header. The other modes
                            ' return without querying.
                            wheredowork = "and ( buy.biko like '%' + ? + '%') "
                            sqlparams.Add(moji)
                        ElseIf is_custkbn = "3" Then
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If
                Case "9"
                    'NO
                    Dim num1, num2 As Int64
                    ' Defaults give the range 0 to 9999999 when a number box is blank or not
                    ' numeric.
                    num1 = 0
                    num2 = 9999999
                    Try
                        num1 = Convert.ToInt64(txt_no1.Text)
                    Catch ex As Exception
                        num1 = 0
                    End Try
                    Try
                        ' If this conversion throws, num2 still holds 9999999 from its default. A
                        ' blank second box with "12" in the first therefore gives the range 12 to
                        ' 9999999.
                        num2 = Convert.ToInt64(txt_no2.Text)
                    Catch ex As Exception
                        If num2 = 0 Then num2 = 9999999
                    End Try
                    ' The numeric bounds are inserted as text. Header mode and mode "4" compare
                    ' Buy.Denno; other modes compare Buy_detail.Denno.
                    If is_custkbn = "2" Or is_custkbn = "4" Then
                        wheredowork = " and ( buy.Denno between " & num1.ToString & " and  " & num2.ToString & " )"
                    Else
                        wheredowork = " and ( Buy_detail.Denno between " & num1.ToString & " and  " & num2.ToString & " )"
                    End If
                Case "10"
                    '配達予定日
                    Dim dt_hidukes, dt_hidukee As DateTime
                    Try
                        dt_hidukes = Convert.ToDateTime(cmn.RestoreFormatText(dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukes.Focus()
                        Exit Sub
                    End Try

                    Try
                        dt_hidukee = Convert.ToDateTime(cmn.RestoreFormatText(dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        MessageBox.Show("日付の指定が間違っています。")
                        dtp_hidukee.Focus()
                        Exit Sub
                    End Try

                    If is_custkbn = "2" Then
                        Exit Sub
                    ElseIf is_custkbn = "3" Then
                        ' This works like the delivery-request case, but compares
                        ' Buy_detail.yotei_dt. It also adds no parameters and is supported only in
                        ' detail mode.
                        wheredowork = "and ( Buy_detail.yotei_dt between '" & dt_hidukes.ToString("yyyy/MM/dd") & "' and  '" & dt_hidukee.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Sub
                    End If
            End Select
        End If

        ' This condition is appended to wheredowork, so it combines with any condition from the
        ' Select Case. A product matches if it sits in any of the three slots, so its code is
        ' bound three times.
        If rb_syohin.Checked Then
            Dim syohin As String = ""
            If cmb_syohin.SelectedIndex >= 0 Then
                syohin = SyohinList(cmb_syohin.SelectedIndex)
                If syohin <> "" Then
                    wheredowork = wheredowork & " AND ( buy_detail.syohin_id1 = ? or buy_detail.syohin_id2 = ? or buy_detail.syohin_id3 = ?)"
                    sqlparams.Add(syohin)
                    sqlparams.Add(syohin)
                    sqlparams.Add(syohin)
                End If
            End If
        End If

        ' The classification filter also appends to wheredowork. With no selection, or an empty
        ' code, it adds nothing.
        If rb_syobun.Checked Then
            Dim syobun As String = ""
            If syobun_flg = False Then
                If cmb_syobun.SelectedIndex >= 0 Then
                    syobun = SyobunList(cmb_syobun.SelectedIndex)
                    If syobun <> "" Then
                        wheredowork = wheredowork & " AND ( ms1.hinsyu_cd = ? or ms2.hinsyu_cd = ? or ms3.hinsyu_cd = ?)"
                        sqlparams.Add(syobun)
                        sqlparams.Add(syobun)
                        sqlparams.Add(syobun)
                    End If
                End If
            Else
                ' With syobun_flg set, the filter instead finds detail rows where a filled product
                ' slot has no hinsyu_cd from its m_Syohin join. This form binds no parameters.
                wheredowork = wheredowork & " AND ( ( buy_detail.syohin_id1 is not null and ms1.hinsyu_cd is null ) or ( buy_detail.syohin_id2 is not null and ms2.hinsyu_cd is null ) or ( buy_detail.syohin_id3 is not null and ms3.hinsyu_cd is null ) ) "
            End If

        End If

        ' The final order is fixed conditions, date range, IN lists, the search condition, then
        ' ORDER BY. This matches the order in which sqlparams was filled.
        mheadstr = mheadstr & wheredowork & mfootstr


        dbConn = New System.Data.OleDb.OleDbConnection()
        ' If MSSSqlConnect returns False the method stops before touching the grid.
        If MSSSqlConnect(dbConn, True) = False Then
            Exit Sub
        End If

        Try

            Using dbcmd As New System.Data.OleDb.OleDbCommand
                dbcmd.Connection = dbConn
                dbConn.Open()
                dbcmd.CommandText = mheadstr
                For Each sqlparam As String In sqlparams
                    ' The "?" name is ignored by OleDb, which binds by position. If() turns a
                    ' Nothing entry into an empty string, so a Nothing is_querykbn is sent as "".
                    dbcmd.Parameters.AddWithValue("?", If(sqlparam, ""))
                Next
                ' The active cell is reset and the row count is set to zero before reading, so an
                ' empty result leaves an empty grid.
                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                fps_list.RowCount = 0
                Me.Cursor = Cursors.WaitCursor
                ' ii is both the index of the next sheet row and the count of rows added so far.
                Dim ii As Integer = 0
                Using oradatareader As OleDbDataReader = dbcmd.ExecuteReader
                    'Reader表示開始
                    fp_list.SuspendLayout()
                    ' With no rows, sort indicators and auto-filters stay as they were and the
                    ' value lists are not rebuilt.
                    If oradatareader.HasRows Then
                        Dim i As Integer
                        For i = 0 To fps_list.ColumnCount - 1
                            fps_list.Columns(i).SortIndicator = SortIndicator.None
                        Next
                        'オートフィルタを解除する
                        fps_list.AutoFilterReset(2)
                        fps_list.AutoFilterReset(3)
                        fps_list.AutoFilterReset(4)
                        ' Values are written through the sheet's data model, while colours, cell
                        ' types and locking go through fps_list cells and rows.
                        Dim dtmodel As DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, DefaultSheetDataModel)
                        Dim stmodel As DefaultSheetStyleModel = CType(fp_list.ActiveSheet.Models.Style, DefaultSheetStyleModel)
                        While oradatareader.Read
                            ' One sheet row is inserted per reader row at position ii, so the grid
                            ' keeps the ORDER BY sequence.
                            dtmodel.AddRows(ii, 1)

                            '印刷チェック
                            If oradatareader("print_flg").ToString = "0" Then
                                ' Column 0 starts checked when print_flg is "0"; any other value,
                                ' including null, starts unchecked.
                                dtmodel.SetValue(ii, 0, True)
                            Else
                                dtmodel.SetValue(ii, 0, False)
                            End If
                            '沖縄・北海道着色
                            If BlankCheckValue(oradatareader("Customer_add1"), TypeS.Str).ToString = "北海道" Then       '送り先
                                ' Customer_add1 here is the detail row's first address line.
                                ' Column 2 is filled and coloured only for these two values and
                                ' left empty for every other row.
                                dtmodel.SetValue(ii, 2, BlankCheckValue(oradatareader("Customer_add1"), TypeS.Str).ToString)
                                fps_list.Cells(ii, 2).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 102, 255))
                            ElseIf BlankCheckValue(oradatareader("Customer_add1"), TypeS.Str).ToString = "沖縄県" Then       '送り先
                                dtmodel.SetValue(ii, 2, BlankCheckValue(oradatareader("Customer_add1"), TypeS.Str).ToString)
                                fps_list.Cells(ii, 2).BackColor = System.Drawing.Color.MediumSpringGreen
                            End If
                            'スペース有りフラグ
                            If oradatareader("su1_flg").ToString = "1" Then
                                dtmodel.SetValue(ii, 3, "○")
                            Else
                                dtmodel.SetValue(ii, 3, "")
                            End If

                            'ご依頼人と送り先が同一人物であればフラグを立てる
                            Dim irai_name As String = BlankCheckValue(oradatareader("irai_name"), TypeS.Str)
                            Dim irai_zip As String = BlankCheckValue(oradatareader("irai_zip"), TypeS.Str)
                            Dim irai_add As String = BlankCheckValue(oradatareader("irai_add"), TypeS.Str)
                            Dim todoke_name As String = BlankCheckValue(oradatareader("todoke_name"), TypeS.Str)
                            Dim todoke_zip As String = BlankCheckValue(oradatareader("todoke_zip"), TypeS.Str)
                            Dim todoke_add As String = BlankCheckValue(oradatareader("todoke_add"), TypeS.Str)
                            ' Column 4 gets a mark when CheckIraiDou returns False for the header
                            ' and delivery name, postcode and address.
                            If CheckIraiDou(irai_name, irai_zip, irai_add, todoke_name, todoke_zip, todoke_add) = False Then
                                dtmodel.SetValue(ii, 4, "○")
                            Else
                                dtmodel.SetValue(ii, 4, "")
                            End If

                            '伝票番号・行番号
                            dtmodel.SetValue(ii, 5, oradatareader("Denno").ToString.PadLeft(6, "0"c) & "-" & oradatareader("sort_no").ToString.PadLeft(3, "0"c))


                            '必要なし？誰か見ている？
                            If oradatareader("denno").ToString <> vbNullString Then
                                Dim btn1 As New ButtonCellType
                                ' Denno 123 with sort_no 4 shows as "000123-004", the same text
                                ' stored in column 5, and the button cell is unlocked so it can be
                                ' clicked.
                                btn1.Text = oradatareader("Denno").ToString.PadLeft(6, "0"c) & "-" & oradatareader("sort_no").ToString.PadLeft(3, "0"c)
                                btn1.ShadowSize = 3
                                fps_list.Cells(ii, 5).CellType = btn1
                                fps_list.Cells(ii, 5).Locked = False
                            End If

                            ' den_toroku_dt is written to both column 34 and column 24.
                            dtmodel.SetValue(ii, 34, oradatareader("den_toroku_dt")) ' hidden化
                            '伝票日付
                            If oradatareader("web_orderdt").ToString <> vbNullString Then
                                dtmodel.SetValue(ii, 6, oradatareader("web_orderdt"))
                            End If

                            dtmodel.SetValue(ii, 7, BlankCheckValue(oradatareader("rakuten_hasoucoment1"), TypeS.Str).ToString)

                            '支払区分
                            dtmodel.SetValue(ii, 8, BlankCheckValue(oradatareader("web_siharai"), TypeS.Str).ToString)

                            '金額
                            If BlankCheckValue(oradatareader("web_siharai"), TypeS.Str) = "代金引換" Then
                                ' Column 9 gets the order total only when web_siharai is exactly
                                ' 代金引換; for all other rows it stays empty.
                                dtmodel.SetValue(ii, 9, BlankCheckValue(oradatareader("amount"), TypeS.Num))
                            End If

                            dtmodel.SetValue(ii, 10, BlankCheckValue(oradatareader("irai_name"), TypeS.Str).ToString)
                            dtmodel.SetValue(ii, 11, BlankCheckValue(oradatareader("todoke_name"), TypeS.Str).ToString)
                            If BlankCheckValue(oradatareader("todoke_name"), TypeS.Str).ToString = "" Then
                                ' Rows with no delivery name get this background, but a priority
                                ' colour applied later in the loop replaces it.
                                fps_list.Rows(ii).BackColor = System.Drawing.Color.FromArgb(254, 227, 196)
                            End If
                            dtmodel.SetValue(ii, 12, BlankCheckValue(oradatareader("syohin_name1"), TypeS.Str).ToString)

                            dtmodel.SetValue(ii, 13, BlankCheckValue(oradatareader("Syohin_su1"), TypeS.Num))
                            dtmodel.SetValue(ii, 35, BlankCheckValue(oradatareader("print_su"), TypeS.Num)) ' hidden化

                            ' In Visual Basic an empty string equals Nothing, so a DBNull
                            ' cool-delivery charge, whose ToString is empty, is shown as 0.
                            If oradatareader("coolsoryo").ToString = Nothing Then
                                dtmodel.SetValue(ii, 14, 0)
                            Else
                                dtmodel.SetValue(ii, 14, oradatareader("coolsoryo"))
                            End If
                            ' Column 14 is unlocked so the charge can be edited in the grid.
                            fps_list.Cells(ii, 14).Locked = False

                            '配達希望日
                            If oradatareader("haitatsu_kibo_dt").ToString <> vbNullString Then
                                dtmodel.SetValue(ii, 15, oradatareader("haitatsu_kibo_dt"))
                            End If

                            '時間帯
                            Dim jikan_str As String = ""
                            ' A numeric kibo_jikan is mapped to a time-slot label. For example 15
                            ' gives "14−16時". Values outside 1 to 21, such as 0 or 22, leave the
                            ' column empty.
                            If oradatareader("kibo_jikan").ToString <> Nothing Then
                                If IsNumeric(oradatareader("kibo_jikan").ToString) Then
                                    Select Case Convert.ToInt16(oradatareader("kibo_jikan"))
                                        Case 1 To 11
                                            jikan_str = "午前中"
                                        Case 12 To 13
                                            jikan_str = "12−14時"
                                        Case 14 To 15
                                            jikan_str = "14−16時"
                                        Case 16 To 17
                                            jikan_str = "16−18時"
                                        Case 18 To 19
                                            jikan_str = "18−20時"
                                        Case 20 To 21
                                            jikan_str = "20−21時"
                                    End Select
                                End If
                            End If
                            dtmodel.SetValue(ii, 16, jikan_str)


                            '摘要コード
                            dtmodel.SetValue(ii, 17, BlankCheckValue(oradatareader("tekiyo_cd"), TypeS.Str))
                            '請求書CD
                            dtmodel.SetValue(ii, 18, BlankCheckValue(oradatareader("seikyu_cd"), TypeS.Str).ToString.PadLeft(6, "0"c))
                            '請求書名
                            dtmodel.SetValue(ii, 19, BlankCheckValue(oradatareader("seikyu_name"), TypeS.Str))

                            '品名２
                            dtmodel.SetValue(ii, 20, BlankCheckValue(oradatareader("syohin_name2"), TypeS.Str))
                            '数量２
                            dtmodel.SetValue(ii, 21, BlankCheckValue(oradatareader("syohin_su2"), TypeS.Num))
                            '品名３
                            dtmodel.SetValue(ii, 22, BlankCheckValue(oradatareader("syohin_name3"), TypeS.Str))
                            '数量３
                            dtmodel.SetValue(ii, 23, BlankCheckValue(oradatareader("syohin_su3"), TypeS.Num))

                            dtmodel.SetValue(ii, 24, oradatareader("den_toroku_dt"))
                            '伝票番号
                            dtmodel.SetValue(ii, 25, oradatareader("Denno"))
                            '明細行
                            dtmodel.SetValue(ii, 26, oradatareader("sort_no"))
                            '差異
                            dtmodel.SetValue(ii, 27, "0")

                            'DataModelのROWNo
                            dtmodel.SetValue(ii, 28, oradatareader("row_no"))

                            '分別・品種１
                            dtmodel.SetValue(ii, 29, oradatareader("syobun1"))
                            '分別・品種２
                            dtmodel.SetValue(ii, 30, oradatareader("syobun2"))
                            '分別・品種３
                            dtmodel.SetValue(ii, 31, oradatareader("syobun3"))
                            '小口伝票印刷枚数
                            dtmodel.SetValue(ii, 32, oradatareader("print_su_koguti"))
                            '電文種別(Buy_detail.dentype)
                            dtmodel.SetValue(ii, 33, oradatareader("dentype"))
                            '空をセットしておく
                            dtmodel.SetValue(ii, 36, 0)

                            '電文種別名(Buy_detail.dentype)
                            dtmodel.SetValue(ii, 37, BlankCheckValue(oradatareader("den_name"), TypeS.Str))

                            ' The header customer's priority colour wins over the delivery
                            ' customer's. A string that ColorTranslator.FromHtml cannot parse is
                            ' ignored, leaving any earlier row colour.
                            If BlankCheckValue(oradatareader("irai_color"), TypeS.Str) <> "" Then
                                Dim colorStr As String = ""
                                colorStr = oradatareader("irai_color").ToString
                                Try
                                    fps_list.Rows(ii).BackColor = ColorTranslator.FromHtml(colorStr)
                                Catch ex As Exception

                                End Try

                            ElseIf BlankCheckValue(oradatareader("todoke_color"), TypeS.Str) <> "" Then
                                Dim colorStr As String = ""
                                colorStr = oradatareader("todoke_color").ToString
                                Try
                                    fps_list.Rows(ii).BackColor = ColorTranslator.FromHtml(colorStr)
                                Catch ex As Exception

                                End Try

                            End If

                            'web支払一覧作成
                            If ListSiharai.Contains(BlankCheckValue(oradatareader("web_siharai"), TypeS.Str)) = False Then
                                ' Each distinct web_siharai value seen is added to both
                                ' ListSiharai and ListSelect. After a search that began with
                                ' cleared lists, ListSelect therefore holds every value found, and
                                ' that becomes the IN filter when siharai_flg is set.
                                ListSiharai.Add(BlankCheckValue(oradatareader("web_siharai"), TypeS.Str))
                                ListSelect.Add(BlankCheckValue(oradatareader("web_siharai"), TypeS.Str))
                            End If
                            'rakuten発送方法一覧
                            If ListHasoudt.Contains(BlankCheckValue(oradatareader("rakuten_hasoucoment1"), TypeS.Str)) = False Then
                                ' Distinct shipping comments are collected the same way into
                                ' ListHasoudt and ListSelectHasou.
                                ListHasoudt.Add(BlankCheckValue(oradatareader("rakuten_hasoucoment1"), TypeS.Str))
                                ListSelectHasou.Add(BlankCheckValue(oradatareader("rakuten_hasoucoment1"), TypeS.Str))
                            End If

                            ii += 1

                        End While
                        ' After loading, the first row and first cell become active.
                        fps_list.ActiveRowIndex = 0
                        fps_list.SetActiveCell(0, 0)
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' On any error the connection is closed, layout and cursor are restored and the
            ' message is shown. The method then returns before syobun_flg and mod_flg are reset,
            ' so both keep their values.
            If dbConn.State = ConnectionState.Open Then
                dbConn.Close()
            End If
            fp_list.ResumeLayout(True)
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        If dbConn.State = ConnectionState.Open Then
            dbConn.Close()
        End If

        ' This resumes the layout suspended when the reader opened, and restores the wait cursor
        ' set before the query.
        fp_list.ResumeLayout(True)
        Me.Cursor = Cursors.Default

        ' Clearing syobun_flg makes the unmatched-classification filter apply to this one search
        ' only, and mod_flg is cleared after each successful load.
        syobun_flg = False
        mod_flg = False

    End Sub


End Class
