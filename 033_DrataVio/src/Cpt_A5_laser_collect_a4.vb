' Fetches the rows for collect-on-delivery shipping slips and draws them onto printed pages, two
' 210 by 148 mm slips stacked on each page. ue_query must run first: it stores the margins, fills
' ds with either three fixed sample rows or the current login's KronekoB2 rows joined to order,
' product, gift-wrap and company data, and loads extra fixed drawing items from fixb2print.xml.
' pd_PrintPage then runs once per page, drawing rows of ds from index key onward. The fields key,
' il_page, pageStartKey, printStart and pagePreViewFlg carry position from one page to the next
' and from a preview run to a later print. During preview the first row of each page is recorded,
' so a print limited to a page range can jump straight to its first page.
Imports cmn

Public Class Cpt_A5_laser_collect_a4

    ''' <summary>
    ''' Holds the query result; pd_PrintPage reads only Tables(0), in the row order set by the
    ''' query.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. pd_PrintPage advances it by one per slip
    ''' and sets it back to 0 when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being printed. It rises by one each time another page follows, is set to
    ''' FromPage when a ranged print jumps ahead, and is set back to 1 when a job ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and to il_page when the job ends, so it holds the page
    ''' count only after the last page.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True     '含む(T)/除く(F)
    ''' <summary>
    ''' Row index that starts each page, filled during preview: entry n-1 is the first row of page
    ''' n. A ranged print reads its FromPage entry from here.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' True while the preview pass runs. Set False after the last page, so the next job is treated
    ''' as a direct print that reuses pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True until the first page of a print job has been positioned. It stops the FromPage jump
    ''' from running again on later pages of the same job.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Left offset in millimetres, added as-is to DrawImage positions and divided by 10 for mDP
    ''' positions.
    ''' </summary>
    Public leftmargin As Decimal = 0
    ''' <summary>
    ''' Top offset in millimetres, used the same way as leftmargin.
    ''' </summary>
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Fixed drawing items read from fixb2print.xml. Each entry is a ten-string array whose slots
    ''' pd_PrintPage reads by index, so the slot order set in ue_query must not change.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Stores the margins, then runs one of two queries into ds. test_flg selects three built-in
    ''' sample rows; otherwise the query takes the current login's queued slip rows. Finally it
    ''' reloads the fixed drawing items. If the query fails the method returns early and
    ''' fixprintdata keeps its earlier contents.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        Dim msg As String
        ' Removes rows left from an earlier call, so a reprint does not add to the old rows.
        ds.Clear()

        leftmargin = leftm
        topmargin = topm

        msg = ""
        ' Test branch: three SELECTs joined by UNION ALL, each reading the caller's own m_company
        ' row, so the sender and company fields are real and only the slip data is sample data.
        ' Every SELECT must list the same columns in the same order, or the UNION fails.
        If test_flg = True Then
            msg = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            ' First sample row: twelve nines as toiawase, kibo_jikan 10 and cool_kbn '0'. At print
            ' time this gives the 午前中 time band and no cool mark.
            msg = msg & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg = msg & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg = msg & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' siwake_cd 'XXXXXXX' gives Substring(1,6) = "XXXXXX", which pd_PrintPage turns into
            ' the barcode value "00" instead of the normal zero-wrapped code.
            msg = msg & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            msg = msg & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg = msg & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg = msg & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' This line has no vbCrLf, so its text runs straight on after the previous fragment.
            ' The trailing comma and space keep the SQL valid.
            msg = msg & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf

            ' daibiki_amount 54000 and tax 4000 leave a difference of 50000, which is not below
            ' 50000, so a test print also shows the tax figure.
            msg = msg & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            msg = msg & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal. Each of the three SELECTs repeats this filter.
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL keeps all three rows even where their values match.
            msg = msg & "UNION ALL " & vbCrLf

            msg = msg & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Second sample row uses toiawase 111111111111 and a count of 1 in place of 99.
            msg = msg & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg = msg & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg = msg & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_jikan 20 falls in the 20–21 band, which prints "19～21時". cool_kbn '1' draws the
            ' 冷蔵 mark. siwake_cd '9993999' gives Substring(1,6) = "993999", so the barcode value
            ' is "09939990" and the text prints as 99-39-99.
            msg = msg & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            msg = msg & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg = msg & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg = msg & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            msg = msg & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf

            msg = msg & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            msg = msg & " From m_company "
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            msg = msg & "UNION ALL " & vbCrLf

            msg = msg & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Third sample row, with toiawase 222222222222.
            msg = msg & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg = msg & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg = msg & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg = msg & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg = msg & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_jikan 18 prints "18～20時", and cool_kbn '2' draws the 冷凍 mark.
            msg = msg & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            msg = msg & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg = msg & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg = msg & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' Unlike the other two rows, this one sets coolreito_reizokbn and haso_print_kbn to 1.
            ' There is no vbCrLf here, and the next fragment starts right after the comma.
            msg = msg & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"

            msg = msg & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            msg = msg & " From m_company "
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live branch: one result row per KronekoB2 entry of the current SQL login. The column
            ' aliases match the test branch, so pd_PrintPage reads both result shapes the same
            ' way.
            msg = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            msg = msg & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            ' print_maisu and print_kogutimaisu are renamed to the maisu and kogutisu aliases used
            ' by the test rows.
            msg = msg & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            msg = msg & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            msg = msg & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            msg = msg & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part stops a NULL address line from turning the whole joined address
            ' into NULL. For example, add1 'A' with add2 NULL gives 'A', not NULL.
            msg = msg & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            msg = msg & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            msg = msg & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            msg = msg & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            msg = msg & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            msg = msg & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            msg = msg & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' The same test repeats in nine CASE expressions: if the three daihiki_Syoname columns
            ' join into an empty string, the order line's product names, quantities and m_syohin
            ' print_flg are used. Otherwise the daihiki names are used, with quantity '0' and
            ' print flag '1'. For example, all three names NULL gives len('') = 0, so Buy_detail
            ' values are used.
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            ' Quantity '0' makes pd_PrintPage print the name without a " × n" suffix.
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            ' print_flg comes from the m_syohin row of each product slot. With no matching product
            ' the LEFT JOIN yields NULL, which is not "1", so that line is not printed.
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            msg = msg & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            msg = msg & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            ' coolsoryo is renamed to cool_kbn. pd_PrintPage draws the 冷蔵 mark for '1' and the 冷凍
            ' mark for '2'.
            msg = msg & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' yprisize is returned as hakosize, and a NULL coolreito_reizokbn becomes 0.
            msg = msg & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' tax: when KronekoB2.daihiki_amount is set, it is the base amount; otherwise the base
            ' is syohin_amount1–3 plus soryo, each NULL taken as 0. With tax_kbn '1' the tax is
            ' base − base/(tax_rates+1); otherwise it is base × tax_rates. Either figure is passed
            ' through dbo.hasusyori with hasusyori_kbn. Example: base 11000 and tax_rates 0.1 give
            ' 1000 for tax_kbn '1' and 1100 for any other tax_kbn, before dbo.hasusyori.
            msg = msg & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            msg = msg & " ( ( KronekoB2.daihiki_amount ) "
            msg = msg & "  / (m_company.tax_rates + 1))) else "
            msg = msg & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' The casts to numeric(15,3) keep the division from being done in the integer or money
            ' type of the source columns.
            msg = msg & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            msg = msg & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            msg = msg & "  / (m_company.tax_rates + 1))) else "
            msg = msg & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            ' tax_kbn is also returned as its own column.
            msg = msg & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            '### <<20200918>> <<21220>> 冷凍組み合わせ時の代引き金額対応 -------------------------------------------------------------------------------------------------------------------------------------'
            msg = msg & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            ' daibiki_amount, whose expression starts just above, uses the same base as tax. With
            ' tax_kbn '1' the base is taken as-is. Otherwise the tax is added: base +
            ' dbo.hasusyori(base × tax_rates). Example: base 10000 and tax_rates 0.1 give 10000
            ' plus the result of dbo.hasusyori on 1000.
            msg = msg & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            msg = msg & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            msg = msg & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            msg = msg & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            msg = msg & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            msg = msg & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            msg = msg & "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' Every join is a LEFT OUTER JOIN, so a KronekoB2 row still appears when its order,
            ' product or gift-wrap data is missing. Those columns are then NULL.
            msg = msg & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            msg = msg & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            msg = msg & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            msg = msg & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' row_no ties each KronekoB2 row to one order line, so an order with several lines
            ' gives one slip per line.
            msg = msg & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma with no join condition. The WHERE clause limits it to
            ' one company row, which adds that company's fields to every row.
            msg = msg & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the current SQL login (SYSTEM_USER) with the current
            ' gs_dentype are returned. Quotes in gs_dentype are doubled in the same way as the
            ' company code.
            msg = msg & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            msg = msg & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no sets the print order, so page starts recorded in preview stay valid for the
            ' print only if the rows are unchanged in between.
            msg = msg & "ORDER BY KronekoB2.auto_no"
        End If

        ' If the query fails the method returns early, skipping the XML reload below.
        If MySqlSelect(msg, ds, True) = False Then Exit Sub
        Try

            ' The list is cleared only when the file exists. When the file is absent, the list
            ' keeps whatever an earlier call loaded.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim dt As New DataSet
                dt = New DataSet
                ' ReadXml builds tables from the file. Only its first table is read below.
                dt.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If dt.Tables.Count > 0 Then
                    For Each r As DataRow In dt.Tables(0).Rows
                        ' Only rows whose prtno is "238" are kept. Other layouts' entries in the
                        ' same file are skipped.
                        If BlankCheckValue(r.Item("prtno")).ToString = "238" Then
                            ' Ten slots, 0 to 9, filled in the order noted below. pd_PrintPage
                            ' reads them by index: 1–4 for coordinates, 5–6 for width and length,
                            ' 7 for the kind, 8 for text and 9 for text size.
                            Dim ss(9) As String
                            '印字NO
                            ss(0) = BlankCheckValue(r.Item("prtno")).ToString
                            '印字開始座標X
                            ss(1) = BlankCheckValue(r.Item("x")).ToString
                            '印字開始座標Y
                            ss(2) = BlankCheckValue(r.Item("y")).ToString
                            '印字終了座標X
                            ss(3) = BlankCheckValue(r.Item("x1")).ToString
                            '印字終了座標y
                            ss(4) = BlankCheckValue(r.Item("y1")).ToString
                            '線幅
                            ss(5) = BlankCheckValue(r.Item("wid")).ToString
                            '罫線長
                            ss(6) = BlankCheckValue(r.Item("heig")).ToString
                            '種類
                            ss(7) = BlankCheckValue(r.Item("syurui")).ToString
                            '印字文字列
                            ss(8) = BlankCheckValue(r.Item("moji")).ToString
                            '文字サイズ
                            ss(9) = BlankCheckValue(r.Item("mojisize")).ToString

                            ' The array is added in file order, and pd_PrintPage draws the items
                            ' in that order.
                            fixprintdata.Add(ss)
                        End If
                    Next
                End If
                ' Any exception from reading or parsing the file ends loading with no message.
                ' Items added before the failure stay in fixprintdata.
                dt.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per page. It draws up to maxRow slips starting at row key, then sets HasMorePages
    ''' and updates the paging fields for the next call. Positions passed to mDP are treated as
    ''' ten-millimetre units; direct DrawImage calls multiply x and y by 10 to get millimetres.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage


        ' The first page of a preview always starts at row 0. Later page starts are added at the
        ' end of this method.
        If pagePreViewFlg = True And (pageStartKey.Count = 0) Then
            pageStartKey.Add(0)
        End If

        ' For a ranged print whose FromPage is above 1, the first call jumps key to the row
        ' recorded for that page in preview. For example, with two slips per page the recorded
        ' starts are 0, 2, 4, so FromPage 3 reads pageStartKey(2) = 4. This needs a preview with
        ' at least FromPage pages to have run first.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages _
            And e.PageSettings.PrinterSettings.FromPage > 1 _
            And printStart = True Then
            Dim tmpKey As Integer = e.PageSettings.PrinterSettings.FromPage
            key = CInt(pageStartKey(tmpKey - 1))
            ' il_page follows the jump, so the ToPage check at the end counts from the right page.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Millimetre units make the 210 by 148 frame size and the barcode sizes below real
        ' millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim mDP As New cmn.c_listdraw
        mDP.list = e

        Dim fontname As String = "ＭＳ ゴシック"
        ' The font name comes from the OKURIJOU section of the ini file. An empty result falls
        ' back to the built-in name.
        cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then
            fontname = "ＭＳ ゴシック"
        End If
        mDP.SetFontType(fontname)

        'output character()
        Dim msg1 As String = ""
        Dim fax_no As String = ""
        Dim hz As Decimal
        Dim vt As Decimal

        ' Margins are stored in millimetres but mDP works in tens of millimetres. For example, a 5
        ' mm top margin becomes 0.5.
        vt = topmargin / 10
        hz = leftmargin / 10
        ''Sets margin
        mDP.setmargin(CDec(hz), CDec(vt))

        Dim sizeX As New Decimal(21)
        ' Height of one slip in mDP units: 14.8 × 10 = 148 mm, matching the frame image height.
        Dim sizeY As New Decimal(14.8)
        ' The first slip starts 0.5 units (5 mm) down the page.
        Dim spaceY As New Decimal(0.5)
        Dim poi As New Decimal(0)

        ' Two slips per page. Changing this also changes which rows pageStartKey records.
        Dim maxRow As Integer = 2 '１枚当たりの最大件数

        Dim x As Decimal = poi
        Dim y As Decimal = spaceY
        ' Counts slips on this page, from 1. When it passes maxRow the loop exits before drawing.
        Dim rowCnt As Integer = 1
        Dim i As Integer
        Dim dr As DataRow

        '総頁数
        il_totalpage = 1

        ' Rows are drawn from key to the end. When the page is full the loop exits with key still
        ' pointing at the first row not yet drawn.
        For i = key To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)

            ' Example with five rows and key 0: row 0 is drawn at y 0.5, row 1 at y 15.3, and then
            ' rowCnt is 3, so the loop exits with key 2.
            If rowCnt <= maxRow Then

                ' The frame image is drawn at the slip origin. y*10 returns to millimetres, and
                ' the −4 shifts the image up 4 mm against the text.
                e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v2, (x * 10) + leftmargin, y * 10 + topmargin - 4, 210, 148)

                '依頼主控え
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, (x * 10) + leftmargin + 10, y * 10 + topmargin - 4 + 95, 99.5F, 48)
                '黒猫ロゴ
                e.Graphics.DrawImage(My.Resources.FreeAreaCollectLogo, (x * 10) + leftmargin + 10 + 31.5F, y * 10 + topmargin - 4 + 95, 9, 4)

                'サービスコード
                Dim SeriveCode As String
                ' siwake_cd is read from its second character: Substring(1,6) takes characters 2
                ' to 7, so a non-empty code needs at least seven characters.
                If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                    SeriveCode = ""
                Else
                    SeriveCode = dr("siwake_cd").ToString.Substring(1, 6)
                End If
                If SeriveCode <> "" Then
                    ' Code39 barcode in millimetres with a check digit and no printed caption,
                    ' drawn into a 44 by 12.3 mm area.
                    Dim bar As New GrapeCity.Win.BarCode.GcBarCode()
                    bar.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                    bar.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bar.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37, 12.3)
                    bar.CheckDigit = True
                    bar.Message = False
                    ' The test value "XXXXXX" is encoded as "00". Any other code is wrapped in a
                    ' leading and a trailing "0", for example "993999" becomes "09939990".
                    If SeriveCode = "XXXXXX" Then
                        bar.Value = "00"
                    Else
                        bar.Value = "0" & SeriveCode & "0"
                    End If
                    ' The barcode is rendered as a metafile so it scales to the target rectangle
                    ' without pixel steps.
                    Dim bitmap As Image = bar.CreateMetafile()
                    e.Graphics.DrawImage(bitmap, (x * 10) + leftmargin + 9, y * 10 + topmargin - 0.8D, 44, 12.3F)

                    ' The six characters print in pairs as "ab-cd-ef", with a short line under
                    ' them.
                    Dim d1 As String = SeriveCode.Substring(0, 2)
                    Dim d2 As String = SeriveCode.Substring(2, 2)
                    Dim d3 As String = SeriveCode.Substring(4, 2)
                    mDP.stringLT(d1 & "-" & d2 & "-" & d3, (x) + 5.2, (y) + 0.2, 26, 3.8, 1.2)
                    mDP.line((x) + 5.2, (y) + 1.1, (x) + 4.5 + 4.6, (y) + 1.1, 0.5)
                End If

                'TEL.
                msg1 = ""
                ' Most values on the left half are drawn three times: at the main position, 7.9
                ' units lower, and 7.9 lower and further right. Changing one position usually
                ' means checking all three calls.
                mDP.stringLT("TEL." + BlankCheckValue(dr("todoke_tel")), (x) + 1.6, (y) + 1.7, 1.1 * 10, 3.5, 0.5)
                mDP.stringLT("TEL." + BlankCheckValue(dr("todoke_tel")), (x) + 1.6, (y) + 1.7 + 7.9, 1 * 10, 3.5, 0.5)
                mDP.stringLT("TEL." + BlankCheckValue(dr("todoke_tel")), (x) + 1.6 + 9.8, (y) + 1.77 + 7.9, 1 * 9, 3.5, 0.5)

                '〒
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    msg1 = ""
                Else
                    ' Mid takes the first three digits and then the rest, so "1234567" prints as
                    ' "〒123-4567". An empty zip prints nothing.
                    msg1 = "〒" & Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                End If
                mDP.stringLT(msg1, (x) + 5.2, (y) + 1.7, 1.1 * 10, 2, 0.5)
                mDP.stringLT(msg1, (x) + 5.7, (y) + 1.7 + 7.9, 1 * 10, 2, 0.5)
                mDP.stringLT(msg1, (x) + 5.2 + 9.1, (y) + 1.77 + 7.9, 1 * 9, 2, 0.5)

                '届け先住所
                msg1 = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                mDP.stringLT(msg1, (x) + 1.6, (y) + 2.1, 1.1 * 10, 5, 1)
                mDP.stringLT(msg1, (x) + 1.6, (y) + 2.1 + 7.9, 1 * 10, 7, 0.8)
                mDP.stringLT(msg1, (x) + 1.6 + 9.8, (y) + 2.1 + 7.9, 1 * 10, 4, 0.8)

                '届け先様方名
                msg1 = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                mDP.stringLT(msg1, (x) + 1.6, (y) + 3.1, 1.1 * 10, 5, 0.5)
                mDP.stringLT(msg1, (x) + 1.6, (y) + 2.9 + 7.9, 1 * 10, 7, 0.4)
                mDP.stringLT(msg1, (x) + 1.6 + 9.8, (y) + 2.9 + 7.9, 1 * 10, 5.5, 0.4)

                '届け先名
                msg1 = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001" : msg1 = msg1 & "様"
                    Case "002" : msg1 = msg1 & "御中"
                    Case "003" : msg1 = msg1 & "先生"
                    Case Else : msg1 = msg1 & "様"
                End Select
                mDP.stringLT(msg1, (x) + 1.6, (y) + 3.6, 1.1 * 10, 5, 0.5)
                mDP.stringLT(msg1, (x) + 1.6, (y) + 3.3 + 7.9, 1 * 10, 7, 0.5)
                mDP.stringLT(msg1, (x) + 1.6 + 9.8, (y) + 3.3 + 7.9, 1 * 10, 5.5, 0.5)

                'TEL.
                msg1 = ""
                ' When the sender and recipient ids match, irai_print_kbn decides the sender
                ' block: "1" prints the sender's own data, "2" prints company data, and any other
                ' value leaves the block empty. When the ids differ, the sender's data always
                ' prints.
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9, (y) + 4.15, 1 * 10, 2.2, 0.3)
                            mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)
                            mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9 + 10, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                            '依頼主
                            '〒
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                msg1 = ""
                            Else
                                msg1 = "〒" & Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                            End If
                            mDP.stringLT(msg1, (x) + 5.4, (y) + 4.15, 1 * 10, 1.2, 0.3)
                            mDP.stringLT(msg1, (x) + 5.4, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                            mDP.stringLT(msg1, (x) + 5.4 + 9, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)

                            '依頼主住所
                            msg1 = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 4.45, 1 * 10, 5, 0.6)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 4.5 + 7.4, 1 * 10, 7, 0.6)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 4.5 + 7.4, 1 * 10, 6, 0.5)

                            '依頼主様方名
                            msg1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.05, 1 * 10, 5, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.1 + 7.4, 1 * 10, 7, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.01 + 7.4, 1 * 10, 6, 0.3)

                            '依頼主名
                            msg1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001" : msg1 = msg1 & "様"
                                Case "002" : msg1 = msg1 & "御中"
                                Case "003" : msg1 = msg1 & "先生"
                                Case Else : msg1 = msg1 & "様"
                            End Select
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.35, 1 * 10, 5, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.4 + 7.4, 1 * 10, 7, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.25 + 7.4, 1 * 10, 6, 0.3)

                        ' Company data fills the sender block: company_name goes in the name2
                        ' slot, and daihyo_name is printed with no honorific.
                        Case "2"
                            '自社
                            mDP.stringLT("TEL." + BlankCheckValue(dr("company_tel")), (x) + 1.9, (y) + 4.15, 1 * 10, 2.2, 0.3)
                            mDP.stringLT("TEL." + BlankCheckValue(dr("company_tel")), (x) + 1.9, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)
                            mDP.stringLT("TEL." + BlankCheckValue(dr("company_tel")), (x) + 1.9 + 10, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                            '依頼主
                            '〒
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                msg1 = ""
                            Else
                                msg1 = "〒" & Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                            End If
                            mDP.stringLT(msg1, (x) + 5.4, (y) + 4.15, 1 * 10, 1.2, 0.3)
                            mDP.stringLT(msg1, (x) + 5.4, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                            mDP.stringLT(msg1, (x) + 5.4 + 9, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)

                            '依頼主住所
                            msg1 = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 4.45, 1 * 10, 5, 0.6)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 4.5 + 7.4, 1 * 10, 7, 0.6)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 4.5 + 7.4, 1 * 10, 6, 0.5)

                            '依頼主様方名
                            msg1 = BlankCheckValue(dr("company_name"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.05, 1 * 10, 5, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.1 + 7.4, 1 * 10, 7, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.01 + 7.4, 1 * 10, 6, 0.3)

                            '依頼主名
                            msg1 = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.35, 1 * 10, 5, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9, (y) + 5.4 + 7.4, 1 * 10, 7, 0.3)
                            mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.25 + 7.4, 1 * 10, 6, 0.3)

                    End Select
                Else
                    ' Same layout as the "1" case above, used whenever sender and recipient ids
                    ' differ, whatever irai_print_kbn holds.
                    mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9, (y) + 4.15, 1 * 10, 2.2, 0.3)
                    mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)
                    mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 1.9 + 10, (y) + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                    '依頼主
                    '〒
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        msg1 = ""
                    Else
                        msg1 = "〒" & Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                    End If
                    mDP.stringLT(msg1, (x) + 5.4, (y) + 4.15, 1 * 10, 1.2, 0.3)
                    mDP.stringLT(msg1, (x) + 5.4, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                    mDP.stringLT(msg1, (x) + 5.4 + 9, (y) + 4.2 + 7.4, 1 * 10, 1.2, 0.3)

                    '依頼主住所
                    msg1 = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 4.45, 1 * 10, 5, 0.6)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 4.5 + 7.4, 1 * 10, 7, 0.6)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 4.5 + 7.4, 1 * 10, 6, 0.5)

                    '依頼主様方名
                    msg1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.05, 1 * 10, 5, 0.3)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.1 + 7.4, 1 * 10, 7, 0.3)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.01 + 7.4, 1 * 10, 6, 0.3)

                    '依頼主名
                    msg1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001" : msg1 = msg1 & "様"
                        Case "002" : msg1 = msg1 & "御中"
                        Case "003" : msg1 = msg1 & "先生"
                        Case Else : msg1 = msg1 & "様"
                    End Select
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.35, 1 * 10, 5, 0.3)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.4 + 7.4, 1 * 10, 7, 0.3)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.25 + 7.4, 1 * 10, 6, 0.3)
                End If

                '商品１
                msg1 = ""
                ' A product line prints only when its flag is exactly "1". For the live query that
                ' is m_syohin.print_flg or the forced '1' for daihiki names.
                If dr("print_flg1").ToString = "1" Then
                    ' " × n" is appended only when the quantity is not 0. For example, sample
                    ' quantity 9999 gives "name × 9999", while a daihiki row's quantity '0' gives
                    ' the name alone.
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.7, 1 * 10, 4, 0.45)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.7 + 7.4, 1 * 8, 7, 0.2)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.55 + 7.4, 1 * 8, 6, 0.2)
                End If

                '商品２
                msg1 = ""
                If dr("print_flg2").ToString = "1" Then
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 6.1, 1 * 10, 4, 0.45)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 5.9 + 7.4, 1 * 8, 7, 0.2)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.75 + 7.4, 1 * 8, 6, 0.2)
                End If

                '商品３
                msg1 = ""
                If dr("print_flg3").ToString = "1" Then
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 6.5, 1 * 10, 4, 0.45)
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 6.1 + 7.4, 1 * 8, 7, 0.2)
                    mDP.stringLT(msg1, (x) + 1.9 + 10, (y) + 5.95 + 7.4, 1 * 8, 6, 0.2)
                End If

                '摘要
                msg1 = ""
                ' tekiyo prints only when tekiyo_print_kbn is "1". In the live query, tekiyo holds
                ' Buy_detail.tekiyo_cd.
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    msg1 = BlankCheckValue(dr("tekiyo"))
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 6.95, 1 * 10, 2.6, 0.6)
                End If

                'のし
                msg1 = ""
                ' The gift-wrap name comes from m_noshi through the LEFT JOIN. If no row matches,
                ' the value is empty.
                If dr("nosi_print_kbn").ToString = "1" Then
                    msg1 = BlankCheckValue(dr("nosi"))
                    mDP.stringLT(msg1, (x) + 1.9, (y) + 7.55, 1 * 10, 2.6, 0.3)
                End If

                'バーコード
                Dim toiawase As String = BlankCheckValue(dr("toiawase"))
                ' toiawase is split 4-4-4, so a non-empty value needs at least twelve characters.
                ' For example, "111111111111" prints as "1111-1111-1111".
                If toiawase <> "" Then
                    '問い合わせ番号
                    mDP.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), (x) + 8.45, (y) + 1.3, 1 * 10, 2.3, 0.5)
                    ' The same number is drawn at the other two left-half positions, 7.9 units
                    ' lower.
                    mDP.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), (x) + 8.45, (y) + 1.3 + 7.9, 1 * 10, 2.3, 0.5)
                    mDP.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), (x) + 8.5 + 6, (y) + 1.3 + 7.9, 1 * 10, 2.3, 0.5)

                    Dim bar As New GrapeCity.Win.BarCode.GcBarCode()

                    ' NW7 barcode with the value framed by "a" start and stop characters and no
                    ' check digit, drawn into a 53 by 13 mm area.
                    bar.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    bar.Value = "a" & dr("toiawase").ToString & "a"
                    bar.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bar.CheckDigit = False
                    bar.MessageFont = New Font("Courier New", 7)
                    Dim bitmap As Image = bar.CreateMetafile()

                    ' This position is in millimetres (57, 78) from the slip origin, not mDP
                    ' units.
                    e.Graphics.DrawImage(bitmap, (x * 10) + 57 + leftmargin, (y * 10) + 78 + topmargin, 53, 13)
                End If

                ' The receipt date prints only when ukedt_print_kbn is "1". For test rows it comes
                ' from getdate() on the database server.
                If dr("ukedt_print_kbn").ToString = "1" Then
                    '受付日付
                    mDP.stringLT(BlankCheckValue(dr("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), (x) + 9.1, (y) + 1.7, 1 * 8, 0.4, 0.3)
                    ' The year is left-padded to four characters and its last two are kept. Month
                    ' and day are left-padded with spaces to two characters.
                    mDP.stringLT(BlankCheckValue(dr("ukedt_mm")).ToString.PadLeft(2, " "c), (x) + 9.8, (y) + 1.7, 1 * 8, 0.4, 0.3)
                    mDP.stringLT(BlankCheckValue(dr("ukedt_dd")).ToString.PadLeft(2, " "c), (x) + 10.3, (y) + 1.7, 1 * 8, 0.4, 0.3)

                    ' Repeat of the date, 7.9 units lower.
                    mDP.stringLT(BlankCheckValue(dr("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), (x) + 9.1, (y) + 1.7 + 7.9, 1 * 8, 0.4, 0.3)
                    mDP.stringLT(BlankCheckValue(dr("ukedt_mm")).ToString.PadLeft(2, " "c), (x) + 9.8, (y) + 1.7 + 7.9, 1 * 8, 0.4, 0.3)
                    mDP.stringLT(BlankCheckValue(dr("ukedt_dd")).ToString.PadLeft(2, " "c), (x) + 10.3, (y) + 1.7 + 7.9, 1 * 8, 0.4, 0.3)
                End If


                '配達希望日
                Dim keibu As Date
                Dim kibo_jikan_val As Object
                ' Delivery date prints only when haitatu_print_kbn is "1" and kibo_dt is set.
                If dr("haitatu_print_kbn").ToString = "1" Then
                    ' A NULL kibo_dt gives an empty string, and in VB an empty string equals
                    ' Nothing, so the block is skipped. A non-date string would throw at
                    ' Convert.ToDateTime.
                    If dr("kibo_dt").ToString <> Nothing Then
                        keibu = Convert.ToDateTime(dr("kibo_dt"))

                        '月
                        mDP.stringLT(keibu.Month.ToString("00"), (x) + 8.9, (y) + 2.35, 1 * 11, 0.5, 0.5)
                        ' Month and day are zero-padded, with the 月 and 日 characters drawn
                        ' separately beside them.
                        mDP.stringLT("月", (x) + 9.3, (y) + 2.35, 1 * 11, 0.5, 0.5)
                        '日
                        mDP.stringLT(keibu.Day.ToString("00"), (x) + 9.7, (y) + 2.35, 1 * 11, 0.5, 0.5)
                        mDP.stringLT("日", (x) + 10.1, (y) + 2.35, 1 * 11, 0.5, 0.5)

                        '月
                        mDP.stringLT(keibu.Month.ToString("00"), (x) + 9.2, (y) + 2.6 + 7.9, 1 * 11, 0.5, 0.5)
                        mDP.stringLT("月", (x) + 9.6, (y) + 2.6 + 7.9, 1 * 11, 0.5, 0.5)
                        '日
                        mDP.stringLT(keibu.Day.ToString("00"), (x) + 10, (y) + 2.6 + 7.9, 1 * 11, 0.5, 0.5)
                        mDP.stringLT("日", (x) + 10.4, (y) + 2.6 + 7.9, 1 * 11, 0.5, 0.5)
                    End If
                End If

                '時間指定
                If dr("kibo_jikan").ToString <> Nothing Then
                    ' Time band from the number in kibo_jikan: 1–11 prints 午前中, 12–13 prints
                    ' nothing, 14–15, 16–17, 18–19 and 20–21 print their band labels, and any
                    ' other number prints 指定なし. Non-numeric values print nothing.
                    If IsNumeric(dr("kibo_jikan").ToString) Then
                        kibo_jikan_val = Int(dr("kibo_jikan").ToString)

                        ' Example: the sample values 10, 20 and 18 print 午前中, 19～21時 and 18～20時.
                        If kibo_jikan_val >= 1 And kibo_jikan_val <= 11 Then
                            mDP.stringLT("午前中", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("午前中", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        ElseIf kibo_jikan_val >= 12 And kibo_jikan_val <= 13 Then

                        ElseIf kibo_jikan_val >= 14 And kibo_jikan_val <= 15 Then
                            mDP.stringLT("14～16時", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("14～16時", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        ElseIf kibo_jikan_val >= 16 And kibo_jikan_val <= 17 Then
                            mDP.stringLT("16～18時", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("16～18時", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        ElseIf kibo_jikan_val >= 18 And kibo_jikan_val <= 19 Then
                            mDP.stringLT("18～20時", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("18～20時", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        ElseIf kibo_jikan_val >= 20 And kibo_jikan_val <= 21 Then
                            mDP.stringLT("19～21時", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("19～21時", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        Else
                            mDP.stringLT("指定なし", (x) + 9, (y) + 3.1, 1 * 11, 1.5, 0.4)
                            mDP.stringLT("指定なし", (x) + 9.2, (y) + 3.6 + 7.9, 1 * 11, 1.5, 0.4)
                        End If
                    End If
                End If

                '代引き総額
                Try
                    ' Convert.ToInt64 rounds a decimal amount to the nearest whole number and
                    ' formats it with thousands separators. A NULL amount throws, and the empty
                    ' Catch then leaves the amount blank.
                    mDP.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x) + 8.6, y + 3.8, 2.1, 0.8, 11)
                    mDP.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x) + 8.6 + 9.2, y + 2 + 7.85, 2.05, 0.8, 11)
                Catch ex As Exception

                End Try

                ' The tax label always prints. The tax figure prints only when daibiki_amount −
                ' tax is at least 50000. For example, 54000 − 4000 = 50000 prints the tax, and
                ' 53999 − 4000 does not.
                Try
                    mDP.stringLC("消費税額等 ", x + 8.6 + 9.2, y + 2 + 8.32, 5, 2.1, 0.5)
                    If Convert.ToInt64(dr("daibiki_amount")) - Convert.ToInt64(dr("tax")) < 50000 Then

                    Else
                        mDP.stringRC(Convert.ToInt64(dr("tax")).ToString("#,##0"), (x) + 8.6 + 8.9, y + 2 + 8.33, 2.3, 0.5, 7)
                    End If
                Catch ex As Exception

                End Try

                '現金お取引/代金引換
                mDP.stringLT("現金", (x) + 7, (y) + 4.4, 6, 4.6, 1.5)

                ' Cool mark near the top of the slip: a filled box, a white brush, then the text
                ' centred in the box. Values other than "1" and "2" draw no mark.
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        mDP.wakufill((x) + 9.3, (y) + 0.2, 1.6, 0.8)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷蔵", (x) + 9.15, (y) + 0.2, 2, 0.9, 22)
                    Case "2"
                        mDP.wakufill((x) + 9.3, (y) + 0.2, 1.6, 0.8)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷凍", (x) + 9.15, (y) + 0.2, 2, 0.9, 22)
                End Select
                'LCD
                msg1 = ""
                ' The lcd value prints on the left half and again near the bottom of the
                ' right-hand area.
                msg1 = BlankCheckValue(dr("lcd"))
                mDP.stringLT(msg1, (x) + 2.7, (y) + 8.2, 7, 1, 0.3)
                mDP.stringLT(msg1, (x) + 9.9, (y) + 8.43 + 5.2, 7, 1, 0.3)


                mDP.stringLT("0120-01-9625", (x) + 4.7, (y) + 8.45 + 5.2, 1 * 8, 2.2, 0.4)
                mDP.stringLT("TEL. 03-6671-8080", (x) + 1.6 + 10, (y) + 8.5 + 5.2, 1 * 9, 1.5, 0.3)
                ' The date printed is today plus 29 days, in the local clock, shown as a two-digit
                ' year, month and day followed by 迄.
                Dim hikizukesimekiri1 As Date = CDate(Date.Today().AddDays(29))
                mDP.stringLT(hikizukesimekiri1.Year.ToString().Substring(2, 2) & "年" & _
                             hikizukesimekiri1.Month.ToString("00") & "月" & _
                             hikizukesimekiri1.Day.ToString("00") & "日迄", (x) + 3.3, (y) + 7.9, 1 * 7, 2.2, 0.4)
                'TEL.
                mDP.stringLC("TEL." + BlankCheckValue(dr("todoke_tel")), (x) + 11.5, (y) + 0.7, 1.2 * 10, 6.5, 0.5)
                msg1 = ""
                ' Same zip format as above, drawn left-centred in a single position.
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    msg1 = ""
                Else
                    msg1 = "〒" & Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                End If
                mDP.stringLC(msg1, (x) + 11.5, (y) + 1.1, 1.2 * 10, 6.5, 0.5)

                '届け先住所
                msg1 = ""
                msg1 = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                ' The address block here is 1.6 units high, so long two-line addresses have more
                ' room than on the left half.
                mDP.stringLT(msg1, (x) + 11.5, (y) + 1.5, 1.2 * 10, 6.5, 1.6)

                '届け先様方名
                msg1 = ""
                msg1 = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                mDP.stringLT(msg1, (x) + 11.5, (y) + 3, 1.1 * 10, 6.5, 0.5)

                '届け先名
                msg1 = ""
                ' Same honorific rule as the left half: "001" 様, "002" 御中, "003" 先生, and 様 for
                ' anything else.
                msg1 = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001" : msg1 = msg1 & "様"
                    Case "002" : msg1 = msg1 & "御中"
                    Case "003" : msg1 = msg1 & "先生"
                    Case Else : msg1 = msg1 & "様"
                End Select
                mDP.stringLT(msg1, (x) + 11.5, (y) + 3.5, 1.2 * 10, 6.5, 0.5)

                '依頼主
                'TEL.
                msg1 = ""
                ' Same sender rule as the left half: matching ids use irai_print_kbn ("1" sender,
                ' "2" company, else nothing); differing ids always print the sender.
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 11.9, (y) + 4.05, 1.1 * 10, 2.2, 0.5)

                            '〒
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                msg1 = ""
                            Else
                                msg1 = "〒" & Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                            End If
                            mDP.stringLT(msg1, (x) + 15.6, (y) + 4.05, 1.1 * 10, 1.2, 0.5)

                            '依頼主住所
                            msg1 = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 4.35, 1.1 * 10, 6, 0.7)

                            '依頼主様方名
                            msg1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 5.04, 1.1 * 10, 6, 0.4)


                            '依頼主名
                            msg1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001" : msg1 = msg1 & "様"
                                Case "002" : msg1 = msg1 & "御中"
                                Case "003" : msg1 = msg1 & "先生"
                                Case Else : msg1 = msg1 & "様"
                            End Select
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 5.43, 1.1 * 10, 6, 0.4)
                        ' In the company case the name slot again carries daihyo_name with no
                        ' honorific.
                        Case "2"
                            '自社
                            mDP.stringLT("TEL." + BlankCheckValue(dr("company_tel")), (x) + 11.9, (y) + 4.05, 1.1 * 10, 2.2, 0.5)

                            '依頼主
                            '〒
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                msg1 = ""
                            Else
                                msg1 = "〒" & Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                            End If
                            mDP.stringLT(msg1, (x) + 15.6, (y) + 4.05, 1.1 * 10, 1.2, 0.5)

                            '依頼主住所
                            msg1 = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 4.35, 1.1 * 10, 6, 0.7)

                            '依頼主様方名

                            msg1 = BlankCheckValue(dr("company_name"), TypeS.Str)
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 5.04, 1.1 * 10, 6, 0.4)


                            '依頼主名
                            msg1 = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            mDP.stringLT(msg1, (x) + 11.9, (y) + 5.43, 1.1 * 10, 6, 0.4)
                    End Select
                Else
                    ' Printed whenever sender and recipient ids differ.
                    mDP.stringLT("TEL." + BlankCheckValue(dr("irai_tel")), (x) + 11.9, (y) + 4.05, 1.1 * 10, 2.2, 0.5)

                    '依頼主
                    '〒
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        msg1 = ""
                    Else
                        msg1 = "〒" & Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                    End If
                    mDP.stringLT(msg1, (x) + 15.6, (y) + 4.05, 1.1 * 10, 1.2, 0.5)

                    '依頼主住所
                    msg1 = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 4.35, 1.1 * 10, 6, 0.7)

                    '依頼主様方名
                    msg1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 5.04, 1.1 * 10, 6, 0.4)


                    '依頼主名
                    msg1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001" : msg1 = msg1 & "様"
                        Case "002" : msg1 = msg1 & "御中"
                        Case "003" : msg1 = msg1 & "先生"
                        Case Else : msg1 = msg1 & "様"
                    End Select
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 5.43, 1.1 * 10, 6, 0.4)
                End If

                '商品１
                msg1 = ""
                ' The same flag and quantity rule as the left half applies, but the text is drawn
                ' at 0.8 × 10 size.
                If dr("print_flg1").ToString = "1" Then
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 5.8, 0.8 * 10, 5.6, 0.25)
                End If

                '商品２
                msg1 = ""
                If dr("print_flg2").ToString = "1" Then
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 6.04, 0.8 * 10, 5.6, 0.25)
                End If
                '商品３
                msg1 = ""
                If dr("print_flg3").ToString = "1" Then
                    msg1 = BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 6.29, 0.8 * 10, 5.6, 0.25)
                End If

                '摘要
                msg1 = ""
                ' tekiyo and nosi reuse their print flags from the left half.
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    msg1 = BlankCheckValue(dr("tekiyo"))
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 6.6, 0.8 * 10, 5.6, 0.3)
                End If

                'のし
                msg1 = ""
                If dr("nosi_print_kbn").ToString = "1" Then
                    msg1 = BlankCheckValue(dr("nosi"))
                    mDP.stringLT(msg1, (x) + 11.9, (y) + 6.9, 0.8 * 10, 5.6, 0.3)
                End If

                'バーコード
                If toiawase <> "" Then
                    ' Twelve characters are needed here too for the 4-4-4 split.
                    mDP.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), (x) + 17.6, (y) + 0.2, 1 * 10, 2.3, 0.5)
                    '連絡用バーコード
                    Dim bar As New GrapeCity.Win.BarCode.GcBarCode()
                    bar.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    ' A second NW7 barcode framed by "b" instead of "a", with MessageVal set to
                    ' the bare number without the framing letters.
                    bar.Value = "b" & dr("toiawase").ToString & "b"
                    bar.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bar.CheckDigit = False
                    bar.MessageFont = New Font("Courier New", 7)
                    bar.MessageVal = dr("toiawase").ToString
                    Dim bitmap As Image = bar.CreateMetafile()
                    ' Drawn at 151, 75 mm from the slip origin, in a 53 by 14 mm area.
                    e.Graphics.DrawImage(bitmap, (x * 10) + 151 + leftmargin, (y * 10) + 75 + topmargin, 53, 14)
                End If

                ' Receipt date for the right half, with the same padding as the left half.
                If dr("ukedt_print_kbn").ToString = "1" Then
                    '受付日付
                    mDP.stringLT(BlankCheckValue(dr("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), (x) + 18.1, (y) + 0.6, 1 * 8, 0.4, 0.3)
                    mDP.stringLT(BlankCheckValue(dr("ukedt_mm")).ToString.PadLeft(2, " "c), (x) + 18.8, (y) + 0.6, 1 * 8, 0.4, 0.3)
                    mDP.stringLT(BlankCheckValue(dr("ukedt_dd")).ToString.PadLeft(2, " "c), (x) + 19.35, (y) + 0.6, 1 * 8, 0.4, 0.3)
                End If
                '配達希望日
                If dr("haitatu_print_kbn").ToString = "1" Then
                    ' Same NULL check as the left half. keibu is reassigned from the same column.
                    If dr("kibo_dt").ToString <> Nothing Then
                        keibu = Convert.ToDateTime(dr("kibo_dt"))
                        '月
                        mDP.stringLT(keibu.Month.ToString("00"), (x) + 18.3, (y) + 1.5, 1 * 11, 0.5, 0.5)
                        mDP.stringLT("月", (x) + 18.6, (y) + 1.5, 1 * 11, 0.5, 0.5)
                        '日
                        mDP.stringLT(keibu.Day.ToString("00"), (x) + 18.95, (y) + 1.5, 1 * 11, 0.5, 0.5)
                        mDP.stringLT("日", (x) + 19.3, (y) + 1.5, 1 * 11, 0.5, 0.5)
                    End If
                End If
                '時間指定
                If dr("kibo_jikan").ToString <> Nothing Then
                    ' Same bands as the left half, drawn once and centred.
                    If IsNumeric(dr("kibo_jikan").ToString) Then
                        kibo_jikan_val = Int(dr("kibo_jikan").ToString)
                        ' kibo_jikan_val is an Object holding Int's result, so these comparisons
                        ' are late-bound numeric comparisons.
                        If kibo_jikan_val >= 1 And kibo_jikan_val <= 11 Then
                            mDP.stringCC("午前中", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        ElseIf kibo_jikan_val >= 12 And kibo_jikan_val <= 13 Then

                        ElseIf kibo_jikan_val >= 14 And kibo_jikan_val <= 15 Then
                            mDP.stringCC("14～16時", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        ElseIf kibo_jikan_val >= 16 And kibo_jikan_val <= 17 Then
                            mDP.stringCC("16～18時", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        ElseIf kibo_jikan_val >= 18 And kibo_jikan_val <= 19 Then
                            mDP.stringCC("18～20時", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        ElseIf kibo_jikan_val >= 20 And kibo_jikan_val <= 21 Then
                            mDP.stringCC("19～21時", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        Else
                            mDP.stringCC("指定なし", (x) + 18.2, (y) + 2.5, 1.7, 0.4, 1 * 10)
                        End If
                    End If
                End If

                ' Two more cool marks: one low in the left half and one in the right half. Same
                ' value rules as above.
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        mDP.wakufill((x) + 9.8, (y) + 12.3, 1.1, 0.5)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷蔵", (x) + 9.7, (y) + 12.3, 1.3, 0.6, 12)

                        mDP.wakufill((x) + 18.8, (y) + 3.3, 1.1, 0.5)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷蔵", (x) + 18.7, (y) + 3.3, 1.3, 0.6, 12)
                    Case "2"
                        mDP.wakufill((x) + 9.8, (y) + 12.3, 1.1, 0.5)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷凍", (x) + 9.7, (y) + 12.3, 1.3, 0.6, 12)

                        mDP.wakufill((x) + 18.8, (y) + 3.3, 1.1, 0.5)
                        mDP.setbrushColor(Brushes.White)
                        mDP.stringCC("冷凍", (x) + 18.7, (y) + 3.3, 1.3, 0.6, 12)
                End Select
                'LCD
                msg1 = ""
                ' lcd again, at the right-half position.
                msg1 = BlankCheckValue(dr("lcd"))
                mDP.stringLT(msg1, (x) + 12.7, (y) + 7.55, 7, 1, 0.3)

                mDP.stringLT("0120-01-9625", (x) + 11.7, (y) + 8.1, 1 * 8, 2.2, 0.4)

                '帳票にフィックス部品がある場合に印字する
                Try

                    ' Draws each item from fixb2print.xml relative to the current slip origin, so
                    ' every item repeats on both slips. The kind in slot 7 is matched without
                    ' regard to case; kinds other than LINE, PIE and MOJI are skipped.
                    If fixprintdata.Count > 0 Then
                        For Each xs In fixprintdata
                            ' All four coordinates are reset for each item, so values from an
                            ' earlier item never carry over.
                            Dim fx1, fx2, fy1, fy2 As Decimal
                            fx1 = 0
                            fx2 = 0
                            fy1 = 0
                            fy2 = 0

                            Select Case xs(7).ToUpper
                                ' LINE: from (x1,y1) to (x2,y2) in mDP units, with the width from
                                ' slot 5.
                                Case "LINE"
                                    Try
                                        fx1 = Convert.ToDecimal(xs(1))
                                        fx1 = (x) + fx1
                                        fx2 = Convert.ToDecimal(xs(3))
                                        fx2 = (x) + fx2
                                        fy1 = Convert.ToDecimal(xs(2))
                                        fy1 = (y) + fy1
                                        fy2 = Convert.ToDecimal(xs(4))
                                        fy2 = (y) + fy2
                                        ' The width passes through Double and then Decimal and
                                        ' back to Double. A non-numeric width throws and skips
                                        ' only this item.
                                        Dim f6 As Decimal = New Decimal(Convert.ToDouble(xs(5)))
                                        mDP.line(fx1, fy1, fx2, fy2, Convert.ToDouble(f6))
                                    Catch ex As Exception

                                    End Try
                                ' PIE passes the same four coordinates and width to mDP.pie.
                                Case "PIE"
                                    Try
                                        fx1 = Convert.ToDecimal(xs(1))
                                        fx1 = (x) + fx1
                                        fx2 = Convert.ToDecimal(xs(3))
                                        fx2 = (x) + fx2
                                        fy1 = Convert.ToDecimal(xs(2))
                                        fy1 = (y) + fy1
                                        fy2 = Convert.ToDecimal(xs(4))
                                        fy2 = (y) + fy2
                                        Dim f6 As Decimal = New Decimal(Convert.ToDouble(xs(5)))
                                        mDP.pie(fx1, fy1, fx2, fy2, Convert.ToDouble(f6))
                                    Catch ex As Exception

                                    End Try
                                ' MOJI: text from slot 8 at (x,y) with the size from slot 9. An
                                ' empty slot 5 passes 0, 0 as width and height; otherwise slots 5
                                ' and 6 give them.
                                Case "MOJI"
                                    Try
                                        fx1 = Convert.ToDecimal(xs(1))
                                        fx1 = (x) + fx1

                                        fy1 = Convert.ToDecimal(xs(2))
                                        fy1 = (y) + fy1

                                        ' Each item has its own Try, so one bad entry does not
                                        ' stop the rest from drawing.
                                        If xs(5) = "" Then
                                            mDP.stringLT(xs(8), fx1, fy1, Convert.ToDecimal(xs(9)), 0, 0)
                                        Else
                                            mDP.stringLT(xs(8), fx1, fy1, Convert.ToDecimal(xs(9)), CType(xs(5), Decimal), CType(xs(6), Decimal))
                                        End If

                                    Catch ex As Exception

                                    End Try
                            End Select

                        Next
                    End If

                Catch ex As Exception

                End Try

            Else
                ' The page is full. key is not advanced, so it still names the first undrawn row.
                Exit For
            End If

            ' y moves down only while another slip fits. After the second slip it stays put,
            ' because the loop exits next.
            rowCnt += 1
            If rowCnt <= maxRow Then
                y = y + sizeY
            End If
            ' key moves past the row just drawn. The checks after the loop depend on this.
            key += 1

        Next

        ' Rows remain: another page follows.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                ' During preview, key is recorded as the first row of the next page. Entry n-1
                ' ends up holding the start of page n.
                pageStartKey.Add(key)
            End If
            ''簡易印刷時の処理
            If pagePreViewFlg = False Then
                ' Direct print: with no page range, or while il_page is still within ToPage,
                ' printing continues and printStart is cleared so the FromPage jump is not
                ' repeated.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' Past ToPage: the job stops here and the paging fields are reset for the next
                    ' job. Example: six rows, FromPage 2 and ToPage 2 jump to row 2, draw rows 2
                    ' and 3, and then il_page 3 > 2 ends the job.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True

                End If
            End If
        Else
            ' All rows are drawn: reset for the next job and record the page count.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' After the first complete run, later jobs are handled as direct prints. pageStartKey
            ' keeps the page starts from this run.
            pagePreViewFlg = False
            printStart = True

        End If

    End Sub
End Class
