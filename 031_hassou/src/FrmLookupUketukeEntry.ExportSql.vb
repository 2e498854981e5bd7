' Builds two SQL Server SELECT texts that export order rows for the current company, and drives
' the form's date pickers, edit-mode menu and filter radio buttons. Both queries join each Buy
' header to its Buy_detail rows and read the company code from ClsGloval, the same object that
' SetValue replaces and GetValue returns. CreateExportSQL produces a wide report with requester,
' delivery, billing, product, weight, total and payment columns. CreateExportSQL_B2 produces a
' fixed column order for a shipping-label layout, with literal empty columns holding unused
' positions. Each returned string ends after the company condition with no ORDER BY, so text a
' caller appends extends the WHERE clause.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Returns one row per Buy_detail line. Header-side tables are left-joined to Buy, and
    ''' detail-side tables are left-joined to Buy_detail. The two groups are combined with a comma
    ''' join, and the WHERE clause pairs them on slip number, registration date and company.
    ''' </summary>
    Private Function CreateExportSQL() As String
        Dim rtn As String = ""

        ' Style 111 in convert formats dates as yyyy/mm/dd text, so the date columns export as
        ' strings rather than datetime values.
        rtn = "SELECT Buy.Denno 受付番号, convert(nvarchar, Buy.den_toroku_dt, 111) 受付日, Buy_detail.sort_no 行番号," & vbCrLf
        rtn = rtn & "Buy.Customer_id 依頼主ID, Buy.Customer_name as 依頼主名, Buy.Customer_kana 依頼主ｶﾅ, " & vbCrLf
        ' SQL string concatenation with + yields NULL when either part is NULL under the default
        ' CONCAT_NULL_YIELDS_NULL setting, so a missing add2 blanks the whole 住所1.
        rtn = rtn & "Buy.customer_zip 郵便番号, Buy.customer_add1 + Buy.customer_add2 住所1, " & vbCrLf
        rtn = rtn & "Buy.customer_add3 住所2, Buy.customer_name2 様方会社名, Buy.customer_tel 電話番号, " & vbCrLf
        rtn = rtn & "Buy.customer_fax FAX番号, Buy.customer_keitai 携帯番号, Buy.customer_email EMAIL, " & vbCrLf
        rtn = rtn & "Irai.cust_bunrui お客様分類, Buy.biko 注文メモ, Buy_detail.Customer_id 届け先ID, " & vbCrLf
        rtn = rtn & "Buy_detail.Customer_name 届け先名, Buy_detail.Customer_kana 届け先ｶﾅ, " & vbCrLf
        rtn = rtn & "Buy_detail.customer_zip 届け先郵便番号, Buy_detail.customer_add1 + Buy_detail.customer_add2 届け先住所1, " & vbCrLf
        rtn = rtn & "Buy_detail.customer_add3 届け先住所2, Buy_detail.customer_name2 届け先様方会社名, " & vbCrLf
        rtn = rtn & "Buy_detail.customer_tel 届け先電話番号, Buy_detail.customer_fax 届け先FAX番号, " & vbCrLf
        rtn = rtn & "Buy_detail.customer_keitai 届け先携帯番号, Buy_detail.customer_email 届け先EMAIL, " & vbCrLf
        rtn = rtn & " seikyu.Customer_id 請求先ID, " & vbCrLf
        rtn = rtn & "seikyu.Customer_name 請求先名, seikyu.Customer_kana 請求先ｶﾅ, " & vbCrLf
        rtn = rtn & "seikyu.customer_zip 請求先郵便番号, seikyu.customer_add1 + seikyu.customer_add2 請求先住所1, " & vbCrLf
        rtn = rtn & "seikyu.customer_add3 請求先住所2, seikyu.customer_name2 請求先様方会社名, " & vbCrLf
        rtn = rtn & "seikyu.customer_tel 請求先電話番号, seikyu.customer_fax 請求先FAX番号, " & vbCrLf
        rtn = rtn & "seikyu.customer_keitai 請求先携帯番号, seikyu.customer_email 請求先EMAIL, " & vbCrLf
        rtn = rtn & "seikyu.cust_bunrui 請求先お客様分類, Buy_detail.syohin_id1 商品ID1, Buy_detail.syohin_name1 商品名1, " & vbCrLf
        rtn = rtn & "ms1.hinsyu_cd 商品分類1, bun1.hinsyu_name 商品分類名1,  Buy_detail.Syohin_su1 数量1, " & vbCrLf
        rtn = rtn & "Buy_detail.syohin_tanka1 単価1, Buy_detail.syohin_amount1 金額1, " & vbCrLf
        ' Each line weight is quantity times the master weight, and it is NULL when the product
        ' code has no m_Syohin match for the company.
        rtn = rtn & "ms1.juryo 商品重量1, Buy_detail.Syohin_su1 * ms1.juryo 購入重量1," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_id2 商品ID2," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_name2 商品名2, ms2.hinsyu_cd 商品分類2, bun2.hinsyu_name 商品分類名2, " & vbCrLf
        rtn = rtn & "Buy_detail.Syohin_su2 数量2, Buy_detail.syohin_tanka2 単価2, Buy_detail.syohin_amount2 金額2," & vbCrLf
        rtn = rtn & "ms2.juryo 商品重量2, Buy_detail.Syohin_su2 * ms2.juryo 購入重量2," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_id3 商品ID3, Buy_detail.syohin_name3 商品名3, ms3.hinsyu_cd 商品分類3, " & vbCrLf
        rtn = rtn & "bun3.hinsyu_name 商品分類名3, Buy_detail.Syohin_su3 数量3, Buy_detail.syohin_tanka3 単価3," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_amount3 金額3, " & vbCrLf
        rtn = rtn & "ms3.juryo 商品重量3, Buy_detail.Syohin_su3 * ms3.juryo 購入重量3," & vbCrLf
        ' Each line weight is wrapped in isnull, so a missing product contributes 0. For example,
        ' 2×1.5, then NULL, then 1×0.5 gives 3.5.
        rtn = rtn & "isnull(Buy_detail.Syohin_su1 * ms1.juryo,0) + isnull(Buy_detail.Syohin_su2 * ms2.juryo, 0) + isnull( Buy_detail.Syohin_su3 * ms3.juryo, 0) 購入総重量," & vbCrLf

        ' Only amounts 2 and 3 default to 0, so a NULL syohin_amount1 makes both totals NULL. A
        ' NULL soryo does the same to 総合計金額. Example: 1000 + NULL + 500 = 1500, plus shipping 800
        ' = 2300.
        rtn = rtn & "Buy_detail.syohin_amount1 + isnull( Buy_detail.syohin_amount2, 0) + " & vbCrLf
        rtn = rtn & "isnull(Buy_detail.syohin_amount3, 0) 商品合計金額, Buy_detail.soryo 送料, " & vbCrLf
        rtn = rtn & "Buy_detail.syohin_amount1 + isnull( Buy_detail.syohin_amount2, 0) + " & vbCrLf
        rtn = rtn & "isnull(Buy_detail.syohin_amount3, 0) + Buy_detail.soryo 総合計金額, " & vbCrLf
        rtn = rtn & "Dentype.denname 送り状種類, " & vbCrLf

        ' Picks the smallest inquiry number among Print_status rows for this detail line. Because
        ' NULLs become '', any NULL entry makes the result ''. With no matching rows the column is
        ' NULL.
        rtn = rtn & "( SELECT min( isnull(den_toiawase, '') ) FROM Print_status " & vbCrLf
        rtn = rtn & " WHERE print_status.denno = Buy_detail.denno and" & vbCrLf
        rtn = rtn & " print_status.den_toroku_dt = Buy_detail.den_toroku_dt and" & vbCrLf
        rtn = rtn & " print_status.row_no = Buy_detail.row_No and company_cd = Buy_detail.company_cd " & vbCrLf
        rtn = rtn & " ) 代表問合せ番号, " & vbCrLf


        rtn = rtn & "Buy_detail.tekiyo_cd 摘要, m_noshi.noshi_name のし, " & vbCrLf
        rtn = rtn & "convert(nvarchar, Buy_detail.haitatsu_kibo_dt, 111) 配達希望日, Buy_detail.kibo_jikan 配達希望時間, " & vbCrLf
        rtn = rtn & "convert(nvarchar, Buy_detail.hasou_dt, 111) 発送日, t_seikyu.seikyu_no 請求書番号, " & vbCrLf

        ' With no t_nyukin rows for the invoice, the payment code comes from t_seikyu itself; with
        ' one or more rows it is NULL. The same COUNT subquery is repeated in each of the three
        ' CASE columns below.
        rtn = rtn & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        rtn = rtn & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        rtn = rtn & "WHEN 0 THEN t_seikyu.nyukin_cd ELSE NULL END 入金CD, " & vbCrLf

        rtn = rtn & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        rtn = rtn & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        ' When t_nyukin holds payments for the invoice, the method shows the fixed
        ' multiple-payment label instead of a single method name.
        rtn = rtn & "WHEN 0 THEN nyukin.nyukin_name ELSE '複数回入金' END 入金方法, " & vbCrLf

        ' This piece has no line break, so the trailing space is what separates it from the CASE
        ' that follows.
        rtn = rtn & "t_seikyu.nyukin_amount 入金金額, convert(nvarchar,t_seikyu.seikyu_dt, 111)  請求日, "
        rtn = rtn & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        rtn = rtn & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        ' With t_nyukin rows present, the payment date is the latest nyukin_dt among them,
        ' formatted the same way as the other dates.
        rtn = rtn & "WHEN 0 THEN convert(nvarchar, t_seikyu.nyukin_dt, 111) ELSE " & vbCrLf
        rtn = rtn & "convert(nvarchar, (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbCrLf
        rtn = rtn & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbCrLf
        rtn = rtn & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt), 111) END 入金日, " & vbCrLf


        ' dbo.GetJokyo derives the status text from the print flag, ship date, invoice print flag
        ' and payment-confirmed flag. web_orderno is cast to nvarchar(50) so the column exports as
        ' text.
        rtn = rtn & " dbo.GetJokyo(buy_detail.print_flg, buy_detail.hasou_dt, buy.seikyu_print_flg, t_seikyu.nyukin_kakutei_flg ) 状況, buy_detail.yotei_dt 予定日, cast(buy.web_orderno as nvarchar(50)) お客様管理番号 " & vbCrLf

        ' The left joins keep every Buy even when the billing customer, requester, invoice or
        ' payment method is absent. The comma after the Nyukin join starts the second table group,
        ' which the WHERE clause turns into an inner match, so a Buy without detail rows is
        ' dropped.
        rtn = rtn & "FROM Buy left outer join Customer seikyu on seikyu.Customer_id = Buy.seikyu_cd and " & vbCrLf
        rtn = rtn & "seikyu.company_cd = Buy.company_cd left outer join Customer Irai on " & vbCrLf
        rtn = rtn & "Buy.Customer_id = Irai.Customer_id and Buy.company_cd = Irai.company_cd " & vbCrLf
        rtn = rtn & " LEFT OUTER JOIN t_seikyu ON Buy.company_cd = t_seikyu.company_cd AND " & vbCrLf
        rtn = rtn & " Buy.seikyu_no = t_seikyu.seikyu_no AND " & vbCrLf
        rtn = rtn & " Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt " & vbCrLf

        rtn = rtn & " LEFT OUTER JOIN Nyukin ON t_seikyu.company_cd = Nyukin.company_cd AND " & vbCrLf
        rtn = rtn & " t_seikyu.nyukin_cd = Nyukin.nyukin_cd , " & vbCrLf

        rtn = rtn & "Buy_detail left outer join Dentype on Dentype.company_cd = Buy_detail.company_cd and " & vbCrLf
        rtn = rtn & "Buy_detail.dentype = Dentype.dentype " & vbCrLf

        rtn = rtn & "left outer join m_noshi on Buy_detail.nosi = m_noshi.noshi_cd and Buy_detail.company_cd = m_noshi.company_cd " & vbCrLf


        rtn = rtn & "left outer join Customer Todoke on Buy_detail.Customer_id = Todoke.Customer_id and " & vbCrLf
        rtn = rtn & "Buy_detail.company_cd = Todoke.company_cd " & vbCrLf

        ' Each of the three product slots gets its own m_Syohin and m_hinsyu alias. company_cd is
        ' part of each condition so codes only match masters of the same company.
        rtn = rtn & "left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        rtn = rtn & "ms1.company_cd = Buy_detail.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun1 on ms1.hinsyu_cd = bun1.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms1.company_cd = bun1.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        rtn = rtn & "ms2.company_cd = Buy_detail.company_cd  " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun2 on ms2.hinsyu_cd = bun2.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms2.company_cd = bun2.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        rtn = rtn & "ms3.company_cd = Buy_detail.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun3 on ms3.hinsyu_cd = bun3.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms3.company_cd = bun3.company_cd " & vbCrLf

        rtn = rtn & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        rtn = rtn & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        rtn = rtn & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        ' Replace doubles any single quote so the company code stays inside the literal. For
        ' example, O'K becomes 'O''K'.
        rtn = rtn & "( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf
        Return rtn
    End Function
    ''' <summary>
    ''' Uses the same FROM and WHERE as CreateExportSQL, plus m_company joined on company_cd for tax
    ''' settings. The column order and the '' placeholders fix each field's position in the exported
    ''' layout.
    ''' </summary>
    Private Function CreateExportSQL_B2() As String
        Dim rtn As String = ""

        ' Swaps cool codes '1' and '2' and passes any other value through. For example, '1'
        ' exports as '2', and '0' stays '0'.
        rtn = "SELECT cast(buy.web_orderno as nvarchar(50)) お客様管理番号, Dentype.denname 送り状種別, case Buy_detail.coolsoryo when '1' then '2' when '2' then '1' else Buy_detail.coolsoryo end クール区分, " & vbCrLf

        rtn = rtn & "( SELECT min( isnull(den_toiawase, '') ) FROM Print_status " & vbCrLf
        rtn = rtn & " WHERE print_status.denno = Buy_detail.denno and " & vbCrLf
        rtn = rtn & " print_status.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
        rtn = rtn & " print_status.row_no = Buy_detail.row_No and company_cd = Buy_detail.company_cd " & vbCrLf
        rtn = rtn & " ) 伝票番号, " & vbCrLf


        rtn = rtn & "convert(nvarchar, Buy.den_toroku_dt, 111) 出荷予定日,  " & vbCrLf
        rtn = rtn & "convert(nvarchar, Buy_detail.haitatsu_kibo_dt, 111) [お届け予定（指定）日], " & vbCrLf
        ' Maps the delivery-time code to a four-digit slot, for example '12' becomes '1214'. Any
        ' other value, including NULL, gives NULL because the CASE has no ELSE.
        rtn = rtn & "case Buy_detail.kibo_jikan when '9' then '0812' when '12' then '1214' when '14' then '1416' when '16' then '1618' when '18' then '1820' when '20' then '2021' end  配達時間帯, " & vbCrLf

        rtn = rtn & "Buy_detail.Customer_id お届け先コード," & vbCrLf
        rtn = rtn & "Buy_detail.customer_tel お届け先電話番号," & vbCrLf
        rtn = rtn & "'' お届け先電話番号枝番," & vbCrLf
        rtn = rtn & "Buy_detail.customer_zip お届け先郵便番号," & vbCrLf
        ' All three address parts are joined with +, so a NULL in any one of them makes the whole
        ' address NULL.
        rtn = rtn & "Buy_detail.customer_add1 + Buy_detail.customer_add2 + Buy_detail.customer_add3 お届け先住所," & vbCrLf
        rtn = rtn & "Buy_detail.customer_name2 [お届け先住所（アパートマンション名）]," & vbCrLf
        rtn = rtn & "'' お届け先会社・部門名１," & vbCrLf
        rtn = rtn & "'' お届け先会社・部門名２," & vbCrLf
        rtn = rtn & "Buy_detail.Customer_name お届け先名," & vbCrLf
        rtn = rtn & "Buy_detail.Customer_kana お届け先名略称カナ," & vbCrLf
        rtn = rtn & "Buy_detail.keisyo 敬称," & vbCrLf
        rtn = rtn & "Buy.Customer_id ご依頼主コード," & vbCrLf
        rtn = rtn & "Buy.customer_tel ご依頼主電話番号," & vbCrLf
        rtn = rtn & "'' ご依頼主電話番号枝番," & vbCrLf
        rtn = rtn & "Buy.customer_zip ご依頼主郵便番号," & vbCrLf
        rtn = rtn & "Buy.customer_add1 + Buy.customer_add2 + Buy.customer_add3 ご依頼主住所," & vbCrLf
        rtn = rtn & "Buy.customer_name2 [ご依頼主住所（アパートマンション名）]," & vbCrLf
        rtn = rtn & "Buy.Customer_name ご依頼主名," & vbCrLf
        rtn = rtn & "Buy.Customer_kana ご依頼主略称カナ," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_id1 品名コード１," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_name1 品名１," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_id2 品名コード２," & vbCrLf
        rtn = rtn & "Buy_detail.syohin_name2 品名２," & vbCrLf
        rtn = rtn & "'' 荷扱い１," & vbCrLf
        rtn = rtn & "'' 荷扱い２," & vbCrLf
        rtn = rtn & "Buy_detail.tekiyo_cd 記事," & vbCrLf

        ' When tax_kbn is '1', the sum of the three amounts plus shipping is used as is. Otherwise
        ' hasusyori of the sum times tax_rates is added. Example: 1000 + 500 + 0 + 800 = 2300, and
        ' with tax_rates 0.10 the added part is hasusyori of 230.000. Without an m_company row,
        ' tax_kbn is NULL, so the else branch runs with a NULL rate and the result is NULL.
        rtn = rtn & "case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) " & vbCrLf
        rtn = rtn & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
        rtn = rtn & " (dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " & vbCrLf
        rtn = rtn & "  * (m_company.tax_rates ))) end [コレクト代金引換額（税込）], " & vbCrLf

        ' For tax_kbn '1', the included tax is extracted as sum − sum/(rate+1) before hasusyori.
        ' For example, 2200 at 0.10 gives 2200 − 2000 = 200. Otherwise the tax is hasusyori of sum
        ' × rate. The numeric(15,3) casts keep three decimals so the fractions reach hasusyori.
        rtn = rtn & "case m_company.tax_kbn when '1' then dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - " & vbCrLf
        rtn = rtn & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " & vbCrLf
        rtn = rtn & "  / (m_company.tax_rates + 1))) else " & vbCrLf
        rtn = rtn & " dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        rtn = rtn & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) " & vbCrLf
        rtn = rtn & "  * (m_company.tax_rates )) end  コレクト内消費税額等,  " & vbCrLf
        rtn = rtn & "'' 営業所止置き," & vbCrLf
        rtn = rtn & "'' 営業所コード," & vbCrLf
        rtn = rtn & "buy_detail.print_su 発行枚数," & vbCrLf
        rtn = rtn & "'' 個数口枠の印字," & vbCrLf
        ' The billing customer code comes from the company master, not from the order's billing
        ' customer.
        rtn = rtn & "m_company.rcd ご請求先顧客コード," & vbCrLf
        rtn = rtn & "'' ご請求先分類コード," & vbCrLf
        rtn = rtn & "'' 運賃管理番号," & vbCrLf
        rtn = rtn & "'' 注文時カード払いデータ登録," & vbCrLf
        rtn = rtn & "'' 注文時カード払い加盟店番号," & vbCrLf
        rtn = rtn & "'' 注文時カード払い申込受付番号１," & vbCrLf
        rtn = rtn & "'' 注文時カード払い申込受付番号２," & vbCrLf
        rtn = rtn & "'' 注文時カード払い申込受付番号３," & vbCrLf
        rtn = rtn & "'' お届け予定ｅメール利用区分," & vbCrLf
        rtn = rtn & "'' [お届け予定ｅメールe-mailアドレス]," & vbCrLf
        rtn = rtn & "'' 入力機種," & vbCrLf
        rtn = rtn & "'' お届け予定eメールメッセージ ," & vbCrLf
        rtn = rtn & "'' お届け完了ｅメール利用区分," & vbCrLf
        rtn = rtn & "'' [お届け完了ｅメールe-mailアドレス]," & vbCrLf
        rtn = rtn & "'' お届け完了eメールメッセージ," & vbCrLf
        rtn = rtn & "'' クロネコ収納代行利用区分," & vbCrLf
        rtn = rtn & "'' 予備," & vbCrLf
        rtn = rtn & "'' [収納代行請求金額(税込)]," & vbCrLf
        rtn = rtn & "'' 収納代行内消費税額等," & vbCrLf
        rtn = rtn & "'' 収納代行請求先郵便番号," & vbCrLf
        rtn = rtn & "'' 収納代行請求先住所," & vbCrLf
        rtn = rtn & "'' [収納代行請求先住所（アパートマンション名）]," & vbCrLf
        rtn = rtn & "'' 収納代行請求先会社・部門名１," & vbCrLf
        rtn = rtn & "'' 収納代行請求先会社・部門名２," & vbCrLf
        rtn = rtn & "'' [収納代行請求先名(漢字)]," & vbCrLf
        rtn = rtn & "'' [収納代行請求先名(カナ)]," & vbCrLf
        rtn = rtn & "'' [収納代行問合せ先名(漢字)]," & vbCrLf
        rtn = rtn & "'' 収納代行問合せ先郵便番号," & vbCrLf
        rtn = rtn & "'' 収納代行問合せ先住所," & vbCrLf
        rtn = rtn & "'' [収納代行問合せ先住所（アパートマンション名）]," & vbCrLf
        rtn = rtn & "'' 収納代行問合せ先電話番号," & vbCrLf
        rtn = rtn & "'' 収納代行管理番号," & vbCrLf
        rtn = rtn & "'' 収納代行品名," & vbCrLf
        rtn = rtn & "'' 収納代行備考 " & vbCrLf


        ' Same header-group joins as CreateExportSQL, with m_company inserted. The comma after
        ' Nyukin again separates the detail group.
        rtn = rtn & "FROM Buy left outer join Customer seikyu on seikyu.Customer_id = Buy.seikyu_cd and " & vbCrLf
        rtn = rtn & "seikyu.company_cd = Buy.company_cd left outer join Customer Irai on " & vbCrLf
        rtn = rtn & "Buy.Customer_id = Irai.Customer_id and Buy.company_cd = Irai.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_company on m_company.company_cd = buy.company_cd " & vbCrLf

        rtn = rtn & " LEFT OUTER JOIN t_seikyu ON Buy.company_cd = t_seikyu.company_cd AND " & vbCrLf
        rtn = rtn & " Buy.seikyu_no = t_seikyu.seikyu_no AND " & vbCrLf
        rtn = rtn & " Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt " & vbCrLf

        rtn = rtn & " LEFT OUTER JOIN Nyukin ON t_seikyu.company_cd = Nyukin.company_cd AND " & vbCrLf
        rtn = rtn & " t_seikyu.nyukin_cd = Nyukin.nyukin_cd , " & vbCrLf

        rtn = rtn & "Buy_detail left outer join Dentype on Dentype.company_cd = Buy_detail.company_cd and " & vbCrLf
        rtn = rtn & "Buy_detail.dentype = Dentype.dentype " & vbCrLf

        rtn = rtn & "left outer join m_noshi on Buy_detail.nosi = m_noshi.noshi_cd and Buy_detail.company_cd = m_noshi.company_cd " & vbCrLf

        rtn = rtn & "left outer join Customer Todoke on Buy_detail.Customer_id = Todoke.Customer_id and " & vbCrLf
        rtn = rtn & "Buy_detail.company_cd = Todoke.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        rtn = rtn & "ms1.company_cd = Buy_detail.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun1 on ms1.hinsyu_cd = bun1.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms1.company_cd = bun1.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        rtn = rtn & "ms2.company_cd = Buy_detail.company_cd  " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun2 on ms2.hinsyu_cd = bun2.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms2.company_cd = bun2.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        rtn = rtn & "ms3.company_cd = Buy_detail.company_cd " & vbCrLf

        rtn = rtn & "left outer join m_hinsyu bun3 on ms3.hinsyu_cd = bun3.hinsyu_cd and" & vbCrLf
        rtn = rtn & "ms3.company_cd = bun3.company_cd " & vbCrLf

        ' The slip number, registration date and company pairing links each detail row to its
        ' header. The last condition restricts both groups to the current company.
        rtn = rtn & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        rtn = rtn & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        rtn = rtn & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        rtn = rtn & "( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf
        Return rtn
    End Function

    ''' <summary>
    ''' Hands the shared ClsGloval object back to the plugin host as a plain Object.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces ClsGloval with the object passed in. The export queries read gs_company from
    ''' whatever object this assigns.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val

    End Sub

    ''' <summary>
    ''' Opens a new, non-modal calendar for each click, preselecting the box's date when its text
    ''' parses. A parse failure is swallowed, so the calendar keeps its own default. The popup is
    ''' placed 20 pixels below the box's top-left corner in screen coordinates, and its Click_day
    ''' event writes the chosen date back through setdate_s.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim wkdate As New cmn.Frm_Calendar

        If dtp_s.Text = "" Then

        Else
            Try
                wkdate.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try
        End If

        wkdate.Location = dtp_s.PointToScreen(New Point(0, 20))
        AddHandler wkdate.Click_day, AddressOf setdate_s
        wkdate.Show()
    End Sub
    ''' <summary>
    ''' Writes the picked date as yyyy/MM/dd. In a .NET custom format, / becomes the current
    ''' culture's date separator, and Convert.ToDateTime reads the text back when the calendar is
    ''' opened again.
    ''' </summary>
    Private Sub setdate_s(dt As DateTime)
        Me.dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Same popup pattern for dtp_e, with setdate_e writing the result back.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim wkdate As New cmn.Frm_Calendar

        If dtp_e.Text = "" Then

        Else
            Try
                wkdate.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try
        End If

        wkdate.Location = dtp_e.PointToScreen(New Point(0, 20))
        AddHandler wkdate.Click_day, AddressOf setdate_e
        wkdate.Show()
    End Sub
    Private Sub setdate_e(dt As DateTime)
        Me.dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Same popup pattern for dtp_hidukes, with setdate2_s writing the result back.
    ''' </summary>
    Private Sub cb_calendar2_s_Click(sender As Object, e As EventArgs) Handles cb_calendar2_s.Click
        Dim wkdate As New cmn.Frm_Calendar

        If dtp_hidukes.Text = "" Then

        Else
            Try
                wkdate.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try
        End If

        wkdate.Location = dtp_hidukes.PointToScreen(New Point(0, 20))
        AddHandler wkdate.Click_day, AddressOf setdate2_s
        wkdate.Show()
    End Sub
    Private Sub setdate2_s(dt As DateTime)
        Me.dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Same popup pattern for dtp_hidukee, with setdate2_e writing the result back.
    ''' </summary>
    Private Sub cb_calendar2_e_Click(sender As Object, e As EventArgs) Handles cb_calendar2_e.Click
        Dim wkdate As New cmn.Frm_Calendar

        If dtp_hidukee.Text = "" Then

        Else
            Try
                wkdate.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception
            End Try
        End If

        wkdate.Location = dtp_hidukee.PointToScreen(New Point(0, 20))
        AddHandler wkdate.Click_day, AddressOf setdate2_e
        wkdate.Show()
    End Sub
    Private Sub setdate2_e(dt As DateTime)
        Me.dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    ''' <summary>
    ''' Switches to normal edit mode. Column 0 becomes a 修正 button, renzokuflg is cleared and the
    ''' continuous-edit button is hidden. Every row's column 0 value is set to Nothing so checkbox
    ''' states from continuous mode do not linger.
    ''' </summary>
    Private Sub 通常修正モードToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 通常修正モードToolStripMenuItem.Click
        Me.続けて修正モードToolStripMenuItem.Checked = False
        Me.通常修正モードToolStripMenuItem.Checked = True
        renzokuflg = False

        Dim colbtn As New ButtonCellType
        colbtn.Text = "修正"
        colbtn.ShadowSize = 3
        Me.fps_list.Columns(0).CellType = colbtn

        Me.cb_renzoku.Visible = False
        For ii As Integer = 0 To Me.fps_list.RowCount - 1
            Me.fps_list.Cells(ii, 0).Value = Nothing

        Next
    End Sub

    ''' <summary>
    ''' Switches to continuous edit mode. Column 0 becomes a checkbox, renzokuflg is set and
    ''' cb_renzoku is shown. Existing cell values are left as they are.
    ''' </summary>
    Private Sub 続けて修正モードToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 続けて修正モードToolStripMenuItem.Click
        Me.続けて修正モードToolStripMenuItem.Checked = True
        Me.通常修正モードToolStripMenuItem.Checked = False
        renzokuflg = True

        Dim colchk As New CheckBoxCellType
        Me.fps_list.Columns(0).CellType = colchk

        Me.cb_renzoku.Visible = True

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to cb_renzoku and runs ue_selectrenzoku for the
    ''' continuous edit mode.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_renzoku.Click
        ue_selectrenzoku()

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler. Leaving product mode
    ''' disables the combo and sets SelectedIndex to -1 so an earlier product choice no longer
    ''' applies.
    ''' </summary>
    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syohin.Checked = True Then
            Me.cmb_syohin.Enabled = True


        Else
            Me.cmb_syohin.Enabled = False
            Me.cmb_syohin.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the product radio handler for the category combo: enabled while checked, otherwise
    ''' disabled with its selection cleared to -1.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syobun.Checked = True Then

            Me.cmb_syobun.Enabled = True


        Else

            Me.cmb_syobun.Enabled = False
            Me.cmb_syobun.SelectedIndex = -1
        End If
    End Sub
End Class
