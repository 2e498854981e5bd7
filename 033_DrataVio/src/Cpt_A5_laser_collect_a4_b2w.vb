' Prints collect-on-delivery shipping labels on laser paper, two 210 x 148 mm frames per page,
' from rows loaded by ue_query. ue_query must run first: it stores the margins, fills ds with the
' queued KronekoB2 rows of the current database user (or, in test mode, three placeholder rows),
' and loads optional overlay items from fixb2print.xml into fixprintdata. pd_PrintPage is raised
' once per page; it draws up to two rows starting at the shared cursor key, moves key forward, and
' decides whether another page follows. During a preview pass it records each page's first row in
' pageStartKey, which a later page-range print uses to jump straight to the first requested page.
Imports cmn
Imports GrapeCity.Win.BarCode
Public Class Cpt_A5_laser_collect_a4_b2w
    ''' <summary>
    ''' Query result shared by both methods: ue_query fills it, and pd_PrintPage reads Tables(0) row
    ''' by row.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the next row of ds.Tables(0) to draw. pd_PrintPage advances it by one per label and
    ''' resets it to 0 when a run ends or a page range is finished.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being printed. It goes up each time another page follows and is reset to
    ''' 1 at the end of a run.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and only set to the real page count when a run finishes,
    ''' so it holds the total only after the last page.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, one entry per page in order (entry 0 for page 1). It is
    ''' filled only while pagePreViewFlg is True.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first complete pass finishes. While True, page starts are recorded; after it
    ''' turns False, the stored starts are used for page-range printing.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the page-range jump happen only on the first page of a print job. It is cleared after a
    ''' page that has a successor and set again when the job ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Offsets in the Graphics millimetre unit. They are added directly to frame and barcode
    ''' positions and divided by 10 before li.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Overlay drawing items from fixb2print.xml, one ten-string array per item, drawn on every
    ''' label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Loads the rows to print and the overlay items, and stores the margins that pd_PrintPage
    ''' uses. With test_flg True it supplies placeholder data instead of queued shipments.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim sql As String = ""

        ' Clearing first drops the rows of any earlier call before the new result is loaded.
        ds.Clear()
        ' Test mode builds three placeholder rows for checking where fields land on the paper. All
        ' values are literals except the date parts, kibo_dt and the company columns. The rows
        ' differ in toiawase, counts, kibo_jikan (10, 20, 18), cool_kbn (0, 1, 2), siwake_cd and a
        ' few flags, so the two test pages show each cool branch and several time slots.
        If test_flg Then
            '印字位置確認用
            sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' The twelve-digit toiawase has the length that the 4-4-4 formatting and Substring
            ' calls in pd_PrintPage require.
            sql += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_dt and the ukedt parts come from getdate(), so test labels always carry the
            ' current date.
            sql += "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' The company columns are not literals; they are read from m_company. If no company
            ' row matches gs_company, this SELECT yields no row at all.
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql += " From m_company "
            ' Apostrophes in gs_company are doubled so the value stays inside its SQL string
            ' literal.
            sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL stacks the rows without removing duplicates. Every SELECT must list the
            ' same columns in the same order, so a column added to one branch has to be added to
            ' all three.
            sql += "UNION ALL " & vbCrLf

            sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql += "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql += "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql += " From m_company "
            sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            sql += "UNION ALL " & vbCrLf

            sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql += "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql += "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql += " From m_company "
            sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live mode selects one row per KronekoB2 entry. Requester data comes from Buy,
            ' recipient and product data from Buy_detail, and company and tax settings from
            ' m_company.
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql += "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sql += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each half keeps a null half from making the joined address null. add3
            ' becomes the second address line.
            sql += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf

            '商品名ヘ大引した商品名を印字する場合
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf

            sql += "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            ' tekiyo is the raw tekiyo_cd column. nosi is the m_noshi name and is null when no
            ' noshi row matches.
            sql += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' A null coolreito_reizokbn is returned as 0, and hakosize is taken from yprisize.
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' The tax base is KronekoB2.daihiki_amount when set; otherwise it is the three product
            ' amounts plus soryo, with nulls read as 0. tax_kbn '1' treats the base as
            ' tax-inclusive and takes base - base / (1 + tax_rates); any other tax_kbn takes base
            ' * tax_rates. Both results pass through dbo.hasusyori with hasusyori_kbn. Example
            ' with tax_rates 0.1: a base of 11000 under '1' gives 11000 - 10000 = 1000 before
            ' rounding.
            sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql += " ( ( KronekoB2.daihiki_amount ) "
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            sql += "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql += " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql += "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base. Under tax_kbn '1' it is the base unchanged;
            ' otherwise it is the base plus dbo.hasusyori(base * tax_rates). Example: a base of
            ' 10000 with tax_rates 0.1 under another tax_kbn gives 10000 + 1000 = 11000.
            sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            sql += " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            sql += " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            sql += "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql += " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            sql += " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql += "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' Every join is LEFT OUTER from KronekoB2. A queued row whose Buy, Buy_detail, product
            ' or noshi record is missing still appears, with those columns null.
            sql += "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sql += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no as well ties each KronekoB2 row to the detail line with the same
            ' row number, not to every line of the slip.
            sql += "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf

            sql += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma with no ON clause. The WHERE filter on company_cd
            ' narrows it to the current company, whose columns then repeat on every row. With no
            ' matching company row, the query returns nothing.
            sql += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under this connection's login (SYSTEM_USER) and the current
            ' gs_dentype are printed. gs_dentype's apostrophes are doubled like gs_company's.
            sql += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' pageStartKey stores row indexes into this ordered result. Calling ue_query again
            ' between a preview and a print can change which row a recorded page start points at.
            sql += "ORDER BY KronekoB2.auto_no"
        End If


        ' If the select reports failure, the method returns at once. ds is left emptied by the
        ' Clear above, and the overlay file is not read.
        If Not MySqlSelect(sql, ds, True) Then
            Return
        End If

        Try
            ' The overlay file is optional and is looked up in the application folder.
            ' fixprintdata is cleared only when the file exists, so without the file the list
            ' keeps whatever an earlier call loaded.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()

                Dim dt As New DataSet
                Dim drimg As DataRow
                dt = New DataSet
                dt.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If dt.Tables.Count > 0 Then
                    For Each drimg In dt.Tables(0).Rows
                        ' Only rows whose prtno is 238 are taken. Rows with any other prtno in the
                        ' same file are ignored by this class.
                        If BlankCheckValue(drimg("prtno"), TypeS.Str).ToString = "238" Then
                            ' Each kept row becomes a ten-string array: 0 prtno, 1 x, 2 y, 3 x1, 4
                            ' y1, 5 wid, 6 heig, 7 syurui, 8 moji, 9 mojisize. The overlay loop in
                            ' pd_PrintPage reads these exact positions, so the two places must
                            ' stay in step.
                            Dim ar(9) As String
                            ar(0) = BlankCheckValue(drimg("prtno"), TypeS.Str).ToString
                            ar(1) = BlankCheckValue(drimg("x"), TypeS.Str).ToString
                            ar(2) = BlankCheckValue(drimg("y"), TypeS.Str).ToString
                            ar(3) = BlankCheckValue(drimg("x1"), TypeS.Str).ToString
                            ar(4) = BlankCheckValue(drimg("y1"), TypeS.Str).ToString
                            ar(5) = BlankCheckValue(drimg("wid"), TypeS.Str).ToString
                            ar(6) = BlankCheckValue(drimg("heig"), TypeS.Str).ToString
                            ar(7) = BlankCheckValue(drimg("syurui"), TypeS.Str).ToString
                            ar(8) = BlankCheckValue(drimg("moji"), TypeS.Str).ToString
                            ar(9) = BlankCheckValue(drimg("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(ar)


                        End If
                    Next
                End If
                ' Any exception from reading the file, such as a missing column, is caught and
                ' ignored. Items added before the failure stay in fixprintdata, and printing still
                ' goes ahead.
                dt.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one page: up to colcnt labels starting at row key, then tells the print system whether
    ''' another page follows. It relies on ue_query having filled ds. If Tables(0) is empty, nothing
    ''' is drawn, the end-of-run branch resets state, and a single blank page results.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' A preview pass starts the page list with row 0 for page 1, so pageStartKey(n - 1) is
        ' always the first row of page n.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' For a printed range starting after page 1, the first call jumps key to that page's
        ' recorded start row. Example: five rows give pageStartKey 0, 2, 4 after preview, so
        ' FromPage 3 sets key to 4 and il_page to 3. The requested page must already have been
        ' recorded by a preview pass.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' Direct Graphics draws use millimetres, while li coordinates are on a scale ten times
        ' coarser. That is why m_art_x and m_art_y are multiplied by 10 for DrawImage but passed
        ' unchanged to li.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim li As New c_listdraw
        li.list = e
        Dim fontname As String = "ＭＳ ゴシック"
        ' The label font comes from the okuri_font key of the OKURIJOU section. When that lookup
        ' leaves the name empty, ＭＳ ゴシック is used.
        GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then
            fontname = "ＭＳ ゴシック"
        End If
        li.SetFontType(fontname)
        Dim st As String = ""
        Dim pno As String = ""
        '■　各項目設定
        Dim y As Decimal = topmargin
        Dim x As Decimal = leftmargin

        ' Dividing the millimetre margins by 10 puts them on li's scale, so a 10 mm margin becomes
        ' 1.
        y = y / 10
        x = x / 10
        li.setmargin(x, y)

        Dim fontpoint As Decimal = 21
        Dim fontline As Decimal = 14.8
        Dim fontlineY As Decimal = 0.5
        Dim rowcnt As Decimal = 0
        ' Two labels fit per page. fontline is the vertical step between them in li units, so the
        ' second label sits 148 mm below the first, matching the frame height.
        Dim colcnt As Integer = 2
        Dim cntline As Integer

        ' m_art_x stays 0, so labels are only stacked vertically. m_art_y starts at 0.5: with
        ' topmargin 0, the first frame is drawn at 0.5 * 10 - 4 = 1 mm and the second at 15.3 * 10
        ' - 4 = 149 mm.
        Dim m_art_x As Decimal = rowcnt
        Dim m_art_y As Decimal = fontlineY

        Me.il_totalpage = 1


        '----------------表示処理
        Dim i As Integer = 0
        cntline = 1
        ' i and key advance together, so i equals key throughout the body. The upper bound is
        ' fixed from the row count when the loop starts.
        For i = key To ds.Tables(0).Rows.Count - 1

            Dim r As DataRow = ds.Tables(0).Rows(i)
            ' Only the first colcnt rows of the page are drawn. The next row fails this test and
            ' leaves through Exit For, with key still on it for the following page. Each label
            ' starts with the frame image, stretched to 210 x 148 mm and placed 4 mm above
            ' m_art_y.
            If cntline <= colcnt Then
                '枠
                e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v3, Convert.ToSingle(m_art_x * 10 + leftmargin), Convert.ToSingle(m_art_y * 10 + topmargin - 4), 210, 148)

                '出荷日付情報なし（bookNoのみ）
                Dim bookstr As String
                ' The booking number is characters 2 to 7 of siwake_cd, so siwake_cd needs at
                ' least seven characters. An empty siwake_cd skips both the barcode and the
                ' printed number.
                If BlankCheckValue(r("siwake_cd").ToString, TypeS.Str) = "" Then
                    bookstr = ""

                Else
                    bookstr = r("siwake_cd").ToString.Substring(1, 6)
                End If
                If bookstr <> "" Then
                    Dim bookno1 As String
                    Dim bookno2 As String
                    Dim bookno3 As String

                    ' A new Code39 barcode object is built for each label, with millimetre units
                    ' and a fixed 37 x 12.3 bar size. Message is switched off.
                    Dim barcode As New GcBarCode
                    barcode.Type = ValueType.BarType.Code39
                    barcode.Unit = ValueType.Unit.Millimeter
                    barcode.BarSize = New ValueType.BarSize(37, 12.3F)
                    barcode.CheckDigit = True
                    barcode.Message = False
                    ' XXXXXX is encoded as 00; any other booking number becomes 0 + number + 0.
                    ' The test value 9993999 yields 993999 and then barcode value 09939990, with
                    ' the library adding the check digit.
                    If bookstr = "XXXXXX" Then
                        barcode.Value = "00"
                    Else
                        barcode.Value = "0" & bookstr & "0"
                    End If
                    Dim m As Image = barcode.CreateMetafile()
                    ' The metafile is stretched into a 44 x 12.3 mm box, 9 mm right of the label
                    ' origin. The image and the barcode object are disposed after every label.
                    e.Graphics.DrawImage(m, Convert.ToSingle(m_art_x * 10 + leftmargin) + 9, Convert.ToSingle(m_art_y * 10 + topmargin) - 0.8F, 44, 12.3F)
                    m.Dispose()
                    barcode.Dispose()

                    ' The same six characters are also printed as three pairs, so 993999 becomes
                    ' 99-39-99, with a short rule drawn beneath them.
                    bookno1 = bookstr.Substring(0, 2)
                    bookno2 = bookstr.Substring(2, 2)
                    bookno3 = bookstr.Substring(4, 2)

                    li.stringLT(bookno1 & "-" & bookno2 & "-" & bookno3, m_art_x + 5.2, m_art_y + 0.2, 26, 38 / 10, 12 / 10)

                    li.line(m_art_x + 5.2, m_art_y + 1.1, m_art_x + 4.5 + 4.6, m_art_y + 1.1, 0.5)
                End If

                Dim lcd As String = ""


                ' The left frame receives most fields three times: at the base position, 7.9 units
                ' lower, and 7.9 lower and about 10 to the right. Each copy has its own font size
                ' and box.
                li.stringLT("TEL." & BlankCheckValue(r("todoke_tel"), TypeS.Str), m_art_x + 1.6, m_art_y + 1.7, 11, 35 / 10, 5 / 10)
                li.stringLT("TEL." & BlankCheckValue(r("todoke_tel"), TypeS.Str), m_art_x + 1.6, m_art_y + 1.7 + 7.9, 10, 35 / 10, 5 / 10)
                li.stringLT("TEL." & BlankCheckValue(r("todoke_tel"), TypeS.Str), m_art_x + 1.7 + 9.9, m_art_y + 1.73 + 7.9, 9, 35 / 10, 5 / 10)


                ' A postal code prints as 〒, its first three characters, a hyphen and the rest, so
                ' 9999999 becomes 〒999-9999. An empty code prints nothing.
                If BlankCheckValue(r("todoke_zip"), TypeS.Str) = "" Then
                    lcd = ""
                Else
                    lcd = "〒" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 4)
                End If
                li.stringLT(lcd, m_art_x + 5.2, m_art_y + 1.7, 11, 2, 5 / 10)
                li.stringLT(lcd, m_art_x + 5.7, m_art_y + 1.7 + 7.9, 10, 2, 5 / 10)
                li.stringLT(lcd, m_art_x + 5.4 + 9.05, m_art_y + 1.73 + 7.9, 9, 2, 5 / 10)

                lcd = BlankCheckValue(r("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("todoke_add2"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 2.1, 12, 5, 1.0)
                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 2.1 + 7.9, 10, 7, 8 / 10)
                li.stringLT(lcd, m_art_x + 1.7 + 9.9, m_art_y + 2.05 + 7.9, 10, 4, 8 / 10)

                lcd = BlankCheckValue(r("todoke_name2"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 3.1, 11, 5, 5 / 10)
                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 2.9 + 7.9, 10, 7, 4 / 10)
                li.stringLT(lcd, m_art_x + 1.7 + 9.9, m_art_y + 2.85 + 7.9, 10, 55 / 10, 4 / 10)

                ' Honorific by keisyo code: 001 gives 様, 002 gives 御中, 003 gives 先生, and any other
                ' code, including empty, falls back to 様. The trailing space separates it from the
                ' name.
                lcd = BlankCheckValue(r("todoke_name"), TypeS.Str) & " "
                Select Case BlankCheckValue(r("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        lcd = lcd & "様"
                    Case "002"
                        lcd = lcd & "御中"
                    Case "003"
                        lcd = lcd & "先生"
                    Case Else
                        lcd = lcd & "様"
                End Select

                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 3.6, 11, 5, 5 / 10)
                li.stringLT(lcd, m_art_x + 1.6, m_art_y + 3.3 + 7.9, 10, 7, 5 / 10)
                li.stringLT(lcd, m_art_x + 1.7 + 9.9, m_art_y + 3.25 + 7.9, 10, 55 / 10, 5 / 10)

                lcd = ""

                ' Ids are compared as strings, so two nulls count as equal. When requester and
                ' recipient match, irai_print_kbn decides the sender block: 1 prints the
                ' requester, 2 prints the company with daihyo_name and no honorific, and any other
                ' value leaves it blank. When they differ, the requester block always prints.
                If r("irai_id").ToString = r("todoke_id").ToString Then
                    '依頼主と届先が同一の場合
                    Select Case r("irai_print_kbn").ToString
                        Case "1"
                            li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.1, 10, 22 / 10, 3 / 10)
                            li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.2 + 7.4, 10, 22 / 10, 3 / 10)
                            li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.95 + 10, m_art_y + 4.09 + 7.4, 10, 22 / 10, 3 / 10)
                            If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                                lcd = ""
                            Else
                                lcd = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                            End If
                            li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.1, 10, 12 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.2 + 7.4, 10, 12 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 5.45 + 9, m_art_y + 4.09 + 7.4, 10, 12 / 10, 3 / 10)
                            lcd = BlankCheckValue(r("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("irai_add2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4, 10, 45 / 10, 6 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4 + 7.45, 10, 7, 6 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 4.39 + 7.4, 10, 48 / 10, 5 / 10)
                            lcd = BlankCheckValue(r("irai_name2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0, 10, 45 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0 + 7.4, 10, 7, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.0 + 7.3, 10, 48 / 10, 3 / 10)

                            lcd = BlankCheckValue(r("irai_name"), TypeS.Str) & " "
                            Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    lcd = lcd & "様"
                                Case "002"
                                    lcd = lcd & "御中"
                                Case "003"
                                    lcd = lcd & "先生"
                                Case Else
                                    lcd = lcd & "様"
                            End Select
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3, 10, 5, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3 + 7.4, 10, 7, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.24 + 7.3, 10, 5, 3 / 10)
                        Case "2"
                            li.stringLT("TEL." & BlankCheckValue(r("company_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.1, 10, 22 / 10, 3 / 10)
                            li.stringLT("TEL." & BlankCheckValue(r("company_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.2 + 7.4, 10, 22 / 10, 3 / 10)
                            li.stringLT("TEL." & BlankCheckValue(r("company_tel"), TypeS.Str), m_art_x + 1.95 + 10, m_art_y + 4.09 + 7.4, 10, 22 / 10, 3 / 10)
                            If BlankCheckValue(r("company_zip"), TypeS.Str) = "" Then
                                lcd = ""
                            Else
                                lcd = "〒" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 4)
                            End If
                            li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.1, 10, 12 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.2 + 7.4, 10, 12 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 5.45 + 9, m_art_y + 4.09 + 7.4, 10, 12 / 10, 3 / 10)
                            lcd = BlankCheckValue(r("company_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("company_add2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4, 10, 45 / 10, 6 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4 + 7.45, 10, 7, 6 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 4.39 + 7.4, 10, 48 / 10, 5 / 10)


                            lcd = BlankCheckValue(r("company_name"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0, 10, 45 / 10, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0 + 7.4, 10, 7, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.0 + 7.3, 10, 48 / 10, 3 / 10)

                            lcd = BlankCheckValue(r("daihyo_name"), TypeS.Str) & " "
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3, 10, 5, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3 + 7.4, 10, 7, 3 / 10)
                            li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.24 + 7.3, 10, 5, 3 / 10)

                    End Select
                Else
                    '届先
                    li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.1, 10, 22 / 10, 3 / 10)
                    li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.9, m_art_y + 4.2 + 7.4, 10, 22 / 10, 3 / 10)
                    li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 1.95 + 10, m_art_y + 4.09 + 7.4, 10, 22 / 10, 3 / 10)

                    If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                        lcd = ""
                    Else
                        lcd = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                    End If
                    li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.1, 10, 12 / 10, 3 / 10)
                    li.stringLT(lcd, m_art_x + 5.4, m_art_y + 4.2 + 7.4, 10, 12 / 10, 3 / 10)
                    li.stringLT(lcd, m_art_x + 5.45 + 9, m_art_y + 4.09 + 7.4, 10, 12 / 10, 3 / 10)

                    lcd = BlankCheckValue(r("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("irai_add2"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4, 10, 45 / 10, 6 / 10)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 4.4 + 7.45, 10, 7, 6 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 4.39 + 7.4, 10, 48 / 10, 5 / 10)

                    lcd = BlankCheckValue(r("irai_name2"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0, 10, 45 / 10, 3 / 10)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.0 + 7.4, 10, 7, 3 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.0 + 7.3, 10, 48 / 10, 3 / 10)

                    lcd = BlankCheckValue(r("irai_name"), TypeS.Str) & " "
                    Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                        Case "001"
                            lcd = lcd & "様"
                        Case "002"
                            lcd = lcd & "御中"
                        Case "003"
                            lcd = lcd & "先生"
                        Case Else
                            lcd = lcd & "様"
                    End Select
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3, 10, 5, 3 / 10)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.3 + 7.4, 10, 7, 3 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.24 + 7.3, 10, 5, 3 / 10)
                End If


                '商品１
                lcd = ""
                ' A product line is the name plus " × " and the quantity when the quantity is
                ' nonzero, so a name with 3 prints "name × 3". A zero quantity, as forced for
                ' daihiki names, prints the name alone. A line prints only when its print_flg is
                ' 1.
                If r("print_flg1").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.7, 10, 4, 45 / 100)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.6 + 7.4, 8, 7, 2 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.52 + 7.3, 8, 6, 2 / 10)
                End If


                '商品２
                lcd = ""
                If r("print_flg2").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 6.1, 10, 4, 45 / 100)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 5.8 + 7.4, 8, 7, 2 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.73 + 7.3, 8, 6, 2 / 10)
                End If

                '商品３
                lcd = ""
                If r("print_flg3").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 6.5, 10, 4, 45 / 100)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 6.0 + 7.4, 8, 7, 2 / 10)
                    li.stringLT(lcd, m_art_x + 1.95 + 10, m_art_y + 5.92 + 7.3, 8, 6, 2 / 10)
                End If

                '摘要
                lcd = ""
                ' Remarks and noshi text print only when their print_kbn is 1, and only at the
                ' first left-hand position.
                If r("tekiyo_print_kbn").ToString = "1" Then
                    lcd = BlankCheckValue(r("tekiyo"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 6.93, 10, 26 / 10, 6 / 10)
                End If

                lcd = ""
                If r("nosi_print_kbn").ToString = "1" Then
                    lcd = BlankCheckValue(r("nosi"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 1.9, m_art_y + 7.53, 10, 26 / 10, 3 / 10)
                End If
                '問合せ
                Dim Toiawase As String = BlankCheckValue(r("toiawase"), TypeS.Str)
                ' toiawase prints as three groups of four, so 111111111111 becomes 1111-1111-1111.
                ' Substring needs at least 12 characters, and an empty value skips both the text
                ' and the barcode.
                If Not Toiawase = "" Then

                    li.stringLT(Toiawase.Substring(0, 4) & "-" & Toiawase.Substring(4, 4) & "-" & Toiawase.Substring(8, 4), m_art_x + 8.45, m_art_y + 1.25, 10, 23 / 10, 5 / 10)
                    li.stringLT(Toiawase.Substring(0, 4) & "-" & Toiawase.Substring(4, 4) & "-" & Toiawase.Substring(8, 4), m_art_x + 8.45, m_art_y + 1.25 + 7.9, 10, 23 / 10, 5 / 10)
                    li.stringLT(Toiawase.Substring(0, 4) & "-" & Toiawase.Substring(4, 4) & "-" & Toiawase.Substring(8, 4), m_art_x + 8.9 + 6, m_art_y + 1.3 + 7.9, 10, 23 / 10, 5 / 10)
                    Dim bcode1 As New GcBarCode
                    bcode1.Type = ValueType.BarType.NW7
                    ' The first copy of the Codabar barcode wraps the number in "a"; the second
                    ' copy wraps it in "b".
                    bcode1.Value = "a" & CStr(r("toiawase").ToString & "a")
                    bcode1.Unit = ValueType.Unit.Millimeter
                    bcode1.CheckDigit = False
                    bcode1.MessageFont = New Font("Courier New", 7)
                    Dim bm1 As Image = bcode1.CreateMetafile()
                    ' The Codabar image is stretched to 53 x 13 mm, 57 mm right and 78 mm down
                    ' from the label origin plus margins. The font created for it is disposed
                    ' along with the barcode.
                    e.Graphics.DrawImage(bm1, Convert.ToSingle(m_art_x * 10 + 57 + leftmargin), Convert.ToSingle(m_art_y * 10 + 78 + topmargin), 53, 13)
                    bm1.Dispose()
                    bcode1.MessageFont.Dispose()
                    bcode1.Dispose()
                End If




                '発行日：YYMMDD
                If r("ukedt_print_kbn").ToString = "1" Then

                    ' The year is padded to four characters and its last two kept, so a four-digit
                    ' year prints as two digits. Month and day are left-padded with spaces, not
                    ' zeros.
                    li.stringLT(BlankCheckValue(r("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), m_art_x + 9.1, m_art_y + 1.63, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 9.81, m_art_y + 1.63, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 10.4, m_art_y + 1.63, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), m_art_x + 9.1, m_art_y + 1.65 + 7.9, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 9.81, m_art_y + 1.65 + 7.9, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 10.4, m_art_y + 1.65 + 7.9, 8, 4 / 10, 3 / 10)

                End If

                ' The requested delivery date prints as MM月DD日 only when haitatu_print_kbn is 1
                ' and kibo_dt is not null. A null field's ToString is empty, which equals Nothing
                ' in a VB string comparison.
                If r("haitatu_print_kbn").ToString = "1" Then
                    If Not r("kibo_dt").ToString = Nothing Then
                        Dim dtdate As Date

                        dtdate = Convert.ToDateTime(r("kibo_dt"))
                        li.stringLT(dtdate.Month.ToString("00"), m_art_x + 8.9, m_art_y + 2.3, 11, 5 / 10, 5 / 10)
                        li.stringLT("月", m_art_x + 9.3, m_art_y + 2.3, 11, 5 / 10, 5 / 10)
                        li.stringLT(dtdate.Day.ToString("00"), m_art_x + 9.7, m_art_y + 2.3, 11, 5 / 10, 5 / 10)
                        li.stringLT("日", m_art_x + 10.1, m_art_y + 2.3, 11, 5 / 10, 5 / 10)

                        li.stringLT(dtdate.Month.ToString("00"), m_art_x + 9.15, m_art_y + 2.6 + 7.9, 11, 5 / 10, 5 / 10)
                        li.stringLT("月", m_art_x + 9.55, m_art_y + 2.6 + 7.9, 11, 5 / 10, 5 / 10)
                        li.stringLT(dtdate.Day.ToString("00"), m_art_x + 9.95, m_art_y + 2.6 + 7.9, 11, 5 / 10, 5 / 10)
                        li.stringLT("日", m_art_x + 10.35, m_art_y + 2.6 + 7.9, 11, 5 / 10, 5 / 10)
                    End If
                End If
                '希望時間　優ぴ12,13,14,16,18,19

                If Not r("kibo_jikan").ToString = Nothing Then
                    ' Non-numeric slot codes print nothing. Numeric codes are truncated to a whole
                    ' number and matched by range: 1 to 11 gives 午前中, and 14–15, 16–17, 18–19 and
                    ' 20–21 give the time labels shown. Values matching no branch, such as 0 or
                    ' 22, give 指定なし. The test rows use 10, 20 and 18.
                    If IsNumeric(r("kibo_jikan").ToString) Then
                        Dim jikan As Object


                        jikan = Int(r("kibo_jikan").ToString)
                        If jikan >= 1 AndAlso jikan <= 11 Then
                            li.stringLT("午前中", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("午前中", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        ElseIf jikan >= 12 AndAlso jikan <= 13 Then

                        ElseIf jikan >= 14 AndAlso jikan <= 15 Then
                            li.stringLT("14～16時", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("14～16時", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        ElseIf jikan >= 16 AndAlso jikan <= 17 Then

                            li.stringLT("16～18時", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("16～18時", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        ElseIf jikan >= 18 AndAlso jikan <= 19 Then

                            li.stringLT("18～20時", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("18～20時", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        ElseIf jikan >= 20 AndAlso jikan <= 21 Then

                            li.stringLT("19～21時", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("19～21時", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        Else
                            li.stringLT("指定なし", m_art_x + 9.0, m_art_y + 3.05, 11, 15 / 10, 4 / 10)
                            li.stringLT("指定なし", m_art_x + 9.3, m_art_y + 3.63 + 7.9, 11, 15 / 10, 4 / 10)
                        End If

                    End If
                End If


                '代引き金額
                Try
                    ' The amount is converted with Convert.ToInt64 and shown with thousands
                    ' separators, so 54000 prints 54,000. A null amount throws, the exception is
                    ' caught, and both copies stay blank.
                    li.stringRC(Convert.ToInt64(r("daibiki_amount")).ToString("#,##0"), m_art_x + 8.6, m_art_y + 3.75, 2.1, 0.8, 11)
                    li.stringRC(Convert.ToInt64(r("daibiki_amount")).ToString("#,##0"), m_art_x + 8.6 + 9.3, m_art_y + 1.9 + 7.85, 2.05, 0.8, 11)


                Catch ex As Exception

                End Try

                Try
                    ' The 消費税額等 caption always prints. The tax figure follows only when
                    ' daibiki_amount minus tax is at least 50000; for the test rows, 54000 - 4000
                    ' = 50000, so 4,000 prints. A null in either column throws and skips the
                    ' figure.
                    li.stringLC("消費税額等 ", m_art_x + 8.6 + 9.35, m_art_y + 1.93 + 8.33, 5, 2.1, 0.5)

                    '代引き金額と消費税額が50000以上の場合は印字
                    If Convert.ToInt64(r("daibiki_amount")) - Convert.ToInt64(r("tax")) >= 50000 Then
                        li.stringRC(Convert.ToInt64(r("tax")).ToString("#,##0"), m_art_x + 8.7 + 8.9, m_art_y + 1.93 + 8.35, 2.3, 0.5, 7)
                    End If

                Catch ex As Exception

                End Try

                ' Fixed payment-method text, printed on every label regardless of the row.
                li.stringLT("現金", m_art_x + 7.0, m_art_y + 4.4, 6, 4.6, 1.5)

                '枠

                Select Case r("cool_kbn").ToString
                    ' cool_kbn 1 or 2 draws a filled box with 冷蔵 or 冷凍 near the top of the left
                    ' frame. Any other value, such as the test row's 0, draws neither.
                    Case "1"
                        li.wakufill(m_art_x + 9.3, m_art_y + 0.2, 1.6, 0.8)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷蔵", m_art_x + 9.15, m_art_y + 0.2, 2, 0.9, 22)

                    Case "2"
                        li.wakufill(m_art_x + 9.3, m_art_y + 0.2, 1.6, 0.8)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷凍", m_art_x + 9.15, m_art_y + 0.2, 2, 0.9, 22)
                End Select
                ' The size box outline is positioned on the millimetre scale (m_art_y * 10 + 51),
                ' while its three vertical characters use li units.
                li.wakuline(m_art_x * 10 + 92, m_art_y * 10 + 51, 15, 7, 1 / 10)
                li.stringLT("サ", m_art_x + 9.2, m_art_y + 5.2, 5, 0.2, 0.2)
                li.stringLT("イ", m_art_x + 9.2, m_art_y + 5.4, 5, 0.2, 0.2)
                li.stringLT("ズ", m_art_x + 9.2, m_art_y + 5.6, 5, 0.2, 0.2)

                ' The box size prints only when b2sizeprint.dll is present in the application
                ' folder. The file's existence alone acts as the switch and is checked for each
                ' label.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                    li.stringLT(CStr(r("hakosize")), m_art_x + 9.5, m_art_y + 5.3, 12, 1, 0.8)
                End If


                lcd = ""


                ' The lcd column prints in two small boxes. The fixed numbers on the following
                ' lines are identical on every label.
                lcd = BlankCheckValue(r("lcd"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 27 / 10.0, m_art_y + (812 / 100.0), 7, 1, 0.3)
                li.stringLT(lcd, m_art_x + (990.0 / 100.0), m_art_y + 8.4 + 5.2, 7, 1, 0.3)


                li.stringLT("0120-01-9625", m_art_x + 5.5, m_art_y + 8.45 + 5.2, 8, 22 / 10, 4 / 10)
                li.stringLT("TEL. 03-6671-8080", m_art_x + 1.6 + 10, m_art_y + 8.40 + 5.2, 9, 15 / 10, 3 / 10)

                Dim dtdate1 As Date
                ' The deadline comes from the printing machine's date plus 29 days, not from any
                ' row value. It prints as two-digit year, month and day followed by 日迄.
                dtdate1 = Date.Today.AddDays(29)

                li.stringLT(dtdate1.Year.ToString.Substring(2, 2) & "年" & dtdate1.Month.ToString("00") & "月" & dtdate1.Day.ToString("00") & "日迄", m_art_x + 033 / 10.0, m_art_y + 7.84, 7, 22 / 10, 4 / 10)
                ' From here the right half of the frame is drawn, mostly one copy per field at x
                ' offsets from 11.6 upward. It repeats the recipient, sender, product, date and
                ' time rules of the left half.
                li.stringLC("TEL." & BlankCheckValue(r("todoke_tel"), TypeS.Str), m_art_x + 11.6, m_art_y + 0.65, 12, 65 / 10, 5 / 10)
                lcd = ""

                If BlankCheckValue(r("todoke_zip"), TypeS.Str) = "" Then
                    lcd = ""
                Else
                    lcd = "〒" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 4)
                End If
                li.stringLC(lcd, m_art_x + 11.6, m_art_y + 1.05, 12, 65 / 10, 5 / 10)
                lcd = ""
                lcd = BlankCheckValue(r("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("todoke_add2"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 11.6, m_art_y + 1.45, 12, 65 / 10, 16 / 10)
                lcd = ""
                lcd = BlankCheckValue(r("todoke_name2"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 11.6, m_art_y + 2.95, 11, 65 / 10, 5 / 10)
                lcd = ""
                lcd = BlankCheckValue(r("todoke_name"), TypeS.Str) & " "
                Select Case BlankCheckValue(r("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        lcd = lcd & "様"
                    Case "002"
                        lcd = lcd & "御中"
                    Case "003"
                        lcd = lcd & "先生"
                    Case Else
                        lcd = lcd & "様"
                End Select

                li.stringLT(lcd, m_art_x + 11.6, m_art_y + 3.45, 12, 65 / 10, 5 / 10)

                lcd = ""

                ' Same sender rule as the left half: ids compared as strings, irai_print_kbn 1 or
                ' 2 only when they match, and the requester always printed when they differ.
                If r("irai_id").ToString = r("todoke_id").ToString Then
                    '依頼主と届先が同一の場合
                    Select Case r("irai_print_kbn").ToString
                        Case "1"
                            li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 12.07, m_art_y + 3.93, 11, 22 / 10, 5 / 10)
                            If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                                lcd = ""
                            Else
                                lcd = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                            End If

                            li.stringLT(lcd, m_art_x + 15.77, m_art_y + 3.93, 11, 12 / 10, 5 / 10)
                            lcd = BlankCheckValue(r("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("irai_add2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.23, 11, 6, 7 / 10)

                            lcd = BlankCheckValue(r("irai_name2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.93, 11, 6, 4 / 10)

                            lcd = BlankCheckValue(r("irai_name"), TypeS.Str) & " "
                            Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    lcd = lcd & "様"
                                Case "002"
                                    lcd = lcd & "御中"
                                Case "003"
                                    lcd = lcd & "先生"
                                Case Else
                                    lcd = lcd & "様"
                            End Select
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 5.33, 11, 6, 4 / 10)
                        Case "2"
                            li.stringLT("TEL." & BlankCheckValue(r("company_tel"), TypeS.Str), m_art_x + 12.05, m_art_y + 3.93, 11, 22 / 10, 5 / 10)
                            If BlankCheckValue(r("company_zip"), TypeS.Str) = "" Then
                                lcd = ""
                            Else
                                lcd = "〒" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 4)
                            End If

                            li.stringLT(lcd, m_art_x + 15.77, m_art_y + 3.93, 11, 12 / 10, 5 / 10)
                            lcd = BlankCheckValue(r("company_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("company_add2"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.23, 11, 6, 7 / 10)

                            lcd = BlankCheckValue(r("company_name"), TypeS.Str)
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.93, 11, 6, 4 / 10)

                            lcd = BlankCheckValue(r("daihyo_name"), TypeS.Str) & " "
                            li.stringLT(lcd, m_art_x + 12.07, m_art_y + 5.33, 11, 6, 4 / 10)

                    End Select
                Else
                    '届先
                    li.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), m_art_x + 12.07, m_art_y + 3.93, 11, 22 / 10, 5 / 10)
                    If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                        lcd = ""
                    Else
                        lcd = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                    End If

                    li.stringLT(lcd, m_art_x + 15.77, m_art_y + 3.93, 11, 12 / 10, 5 / 10)
                    lcd = BlankCheckValue(r("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(r("irai_add2"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.23, 11, 6, 7 / 10)

                    lcd = BlankCheckValue(r("irai_name2"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 4.93, 11, 6, 4 / 10)

                    lcd = BlankCheckValue(r("irai_name"), TypeS.Str) & " "
                    Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                        Case "001"
                            lcd = lcd & "様"
                        Case "002"
                            lcd = lcd & "御中"
                        Case "003"
                            lcd = lcd & "先生"
                        Case Else
                            lcd = lcd & "様"
                    End Select
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 5.33, 11, 6, 4 / 10)
                End If


                lcd = ""
                ' Right-side product lines use the same name × quantity rule with an 8-point font
                ' in a narrower box.
                If r("print_flg1").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 5.7, 8, 56 / 10, 25 / 100)
                End If
                lcd = ""

                If r("print_flg2").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 5.94, 8, 56 / 10, 25 / 100)
                End If
                lcd = ""

                If r("print_flg3").ToString = "1" Then
                    lcd = BlankCheckValue(BlankCheckValue(r("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 6.19, 8, 56 / 10, 25 / 100)
                End If


                lcd = ""

                If r("tekiyo_print_kbn").ToString = "1" Then
                    lcd = BlankCheckValue(r("tekiyo"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 6.45, 8, 56 / 10, 3 / 10)
                End If
                lcd = ""


                If r("nosi_print_kbn").ToString = "1" Then
                    lcd = BlankCheckValue(r("nosi"), TypeS.Str)
                    li.stringLT(lcd, m_art_x + 12.07, m_art_y + 6.75, 8, 56 / 10, 3 / 10)
                End If

                ' The second Codabar copy, 53 x 14 mm, is placed 151 mm right and 75 mm down.
                ' MessageVal is set to the bare toiawase value.
                If Not Toiawase = "" Then
                    li.stringLC(Toiawase.Substring(0, 4) & "-" & Toiawase.Substring(4, 4) & "-" & Toiawase.Substring(8, 4), m_art_x + 17.6, m_art_y + 0.2, 10, 23 / 10, 5 / 10)
                    Dim bcode1 As New GcBarCode
                    bcode1.Type = ValueType.BarType.NW7
                    bcode1.Value = "b" & CStr(r("toiawase").ToString & "b")
                    bcode1.Unit = ValueType.Unit.Millimeter
                    bcode1.CheckDigit = False
                    bcode1.MessageFont = New Font("Courier New", 7)
                    bcode1.MessageVal = r("toiawase").ToString
                    Dim bm1 As Image = bcode1.CreateMetafile()
                    e.Graphics.DrawImage(bm1, Convert.ToSingle(m_art_x * 10 + 151 + leftmargin), Convert.ToSingle(m_art_y * 10 + 75 + topmargin), 53, 14)
                    bm1.Dispose()
                    bcode1.MessageFont.Dispose()
                    bcode1.Dispose()

                End If

                ' Receipt date and delivery date print once here, with the same padding and null
                ' rules as the left copies.
                If r("ukedt_print_kbn").ToString = "1" Then

                    li.stringLT(BlankCheckValue(r("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), m_art_x + 18.2, m_art_y + 0.5, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 18.9, m_art_y + 0.5, 8, 4 / 10, 3 / 10)
                    li.stringLT(BlankCheckValue(r("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "), m_art_x + 19.5, m_art_y + 0.5, 8, 4 / 10, 3 / 10)
                End If

                If r("haitatu_print_kbn").ToString = "1" Then
                    If Not r("kibo_dt").ToString = Nothing Then
                        Dim dtdate As Date

                        dtdate = Convert.ToDateTime(r("kibo_dt"))
                        li.stringLT(dtdate.Month.ToString("00"), m_art_x + 18.3, m_art_y + 1.45, 11, 5 / 10, 5 / 10)
                        li.stringLT("月", m_art_x + 18.7, m_art_y + 1.45, 11, 5 / 10, 5 / 10)
                        li.stringLT(dtdate.Day.ToString("00"), m_art_x + 19.1, m_art_y + 1.45, 11, 5 / 10, 5 / 10)
                        li.stringLT("日", m_art_x + 19.5, m_art_y + 1.45, 11, 5 / 10, 5 / 10)

                    End If
                End If
                '希望時間　優ぴ12,13,14,16,18,19

                If Not r("kibo_jikan").ToString = Nothing Then
                    If IsNumeric(r("kibo_jikan").ToString) Then
                        Dim jikan As Object


                        jikan = Int(r("kibo_jikan").ToString)
                        ' Same slot ranges as the left half, but each label is drawn centred in a
                        ' single box.
                        If jikan >= 1 AndAlso jikan <= 11 Then
                            li.stringCC("午前中", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        ElseIf jikan >= 12 AndAlso jikan <= 13 Then

                        ElseIf jikan >= 14 AndAlso jikan <= 15 Then
                            li.stringCC("14～16時", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        ElseIf jikan >= 16 AndAlso jikan <= 17 Then
                            li.stringCC("16～18時", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        ElseIf jikan >= 18 AndAlso jikan <= 19 Then
                            li.stringCC("18～20時", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        ElseIf jikan >= 20 AndAlso jikan <= 21 Then
                            li.stringCC("19～21時", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        Else
                            li.stringCC("指定なし", m_art_x + 18.3, m_art_y + 2.45, 17 / 10, 4 / 10, 10)
                        End If

                    End If
                End If
                ' The right half adds two cool boxes, one at x 9.8, y 12.3 and one at x 18.8, y
                ' 3.3, with the same 1/2 rule as the top-left box.
                Select Case r("cool_kbn").ToString
                    Case "1"
                        li.wakufill(m_art_x + 9.8, m_art_y + 12.3, 11 / 10, 5 / 10)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷蔵", m_art_x + 9.7, m_art_y + 12.3, 1.3, 0.6, 12)

                        li.wakufill(m_art_x + 18.8, m_art_y + 3.3, 11 / 10, 5 / 10)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷蔵", m_art_x + 18.7, m_art_y + 3.3, 1.3, 0.6, 12)
                    Case "2"
                        li.wakufill(m_art_x + 9.8, m_art_y + 12.3, 11 / 10, 5 / 10)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷凍", m_art_x + 9.7, m_art_y + 12.3, 1.3, 0.6, 12)

                        li.wakufill(m_art_x + 18.8, m_art_y + 3.3, 11 / 10, 5 / 10)
                        li.setbrushColor(Brushes.White)
                        li.stringCC("冷凍", m_art_x + 18.7, m_art_y + 3.3, 1.3, 0.6, 12)
                End Select
                ' Right-side size box, following the left-side rule: outline in millimetres,
                ' characters in li units, and the number only when b2sizeprint.dll exists.
                li.wakuline(m_art_x * 10 + 185, m_art_y * 10 + 43, 15, 7, 1 / 10)
                li.stringLT("サ", m_art_x + 18.6, m_art_y + 4.4, 5, 0.2, 0.2)
                li.stringLT("イ", m_art_x + 18.6, m_art_y + 4.6, 5, 0.2, 0.2)
                li.stringLT("ズ", m_art_x + 18.6, m_art_y + 4.8, 5, 0.2, 0.2)

                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                    li.stringLT(CStr(r("hakosize")), m_art_x + 18.90, m_art_y + 4.5, 12, 1, 0.8)
                End If
                lcd = ""

                lcd = BlankCheckValue(r("lcd"), TypeS.Str)
                li.stringLT(lcd, m_art_x + 12.9, m_art_y + 7.45, 7, 1, 0.3)
                li.stringLT("0120-01-9625", m_art_x + 11.90, m_art_y + 8.00, 8, 22 / 10, 4 / 10)

                ' Overlay items are drawn on every label, offset by that label's m_art_x and
                ' m_art_y. One set of file coordinates, in li units, therefore repeats on both
                ' labels of the page.
                Try
                    If fixprintdata.Count > 0 Then
                        For Each ar As String() In fixprintdata
                            Dim x3 As Decimal = 0
                            Dim y3 As Decimal = 0
                            Dim x4 As Decimal = 0
                            Dim y4 As Decimal = 0
                            Dim lw As Decimal

                            ' syurui is compared in upper case, so line, LINE and Line all match.
                            ' Unknown types are ignored.
                            Dim shubetu As String = ar(7).ToUpper
                            Select Case shubetu
                                ' LINE draws from (x, y) to (x1, y1) with wid as the line width.
                                ' Each item has its own Try, so a bad number skips only that item.
                                Case "LINE"
                                    Try
                                        x3 = Convert.ToDecimal(ar(1))
                                        x3 = m_art_x + x3
                                        x4 = Convert.ToDecimal(ar(3))
                                        x4 = m_art_x + x4
                                        y3 = Convert.ToDecimal(ar(2))
                                        y3 = m_art_y + y3
                                        y4 = Convert.ToDecimal(ar(4))
                                        y4 = m_art_y + y4
                                        lw = Convert.ToDouble(ar(5))
                                        li.line(x3, y3, x4, y4, lw)
                                    Catch ex As Exception

                                    End Try
                                ' PIE receives the same four label-relative coordinates and wid as
                                ' LINE.
                                Case "PIE"
                                    Try
                                        x3 = Convert.ToDecimal(ar(1))
                                        x3 = m_art_x + x3
                                        x4 = Convert.ToDecimal(ar(3))
                                        x4 = m_art_x + x4
                                        y3 = Convert.ToDecimal(ar(2))
                                        y3 = m_art_y + y3
                                        y4 = Convert.ToDecimal(ar(4))
                                        y4 = m_art_y + y4
                                        lw = Convert.ToDouble(ar(5))
                                        li.pie(x3, y3, x4, y4, lw)
                                    Catch ex As Exception

                                    End Try
                                ' MOJI prints moji at (x, y) with mojisize. When wid is blank, a 0
                                ' x 0 box is passed; otherwise wid and heig give the box.
                                Case "MOJI"
                                    Try
                                        x3 = Convert.ToDecimal(ar(1))
                                        x3 = m_art_x + x3
                                        y3 = Convert.ToDecimal(ar(2))
                                        y3 = m_art_y + y3
                                        If ar(5) = "" Then
                                            li.stringLT(ar(8), x3, y3, Convert.ToDecimal(ar(9)), 0, 0)
                                        Else
                                            li.stringLT(ar(8), x3, y3, Convert.ToDecimal(ar(9)), CDec(ar(5)), CDec(ar(6)))
                                        End If

                                    Catch ex As Exception

                                    End Try

                            End Select


                        Next
                    End If

                Catch ex As Exception

                End Try

            Else

                ' Reached on the first row beyond colcnt. key already points at that row, so the
                ' next page starts there.
                Exit For
            End If
            ' cntline is the number of labels drawn plus one. m_art_y steps by fontline only while
            ' another label still fits, and key moves to the next row after every drawn label.
            cntline += 1
            If cntline <= colcnt Then
                m_art_y = m_art_y + fontline
            End If
            key = key + 1

        Next
        ' Rows remain, so another page is requested. Example: with five rows, pages start at rows
        ' 0, 2 and 4; the third page ends with key 5, beyond the last index 4, and takes the Else
        ' branch.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ''次の改ページがまだ実施可能か？
            il_page = il_page + 1
            e.HasMorePages = True

            ''現在の開始インデックスを保存（プレビュー表示用）
            If pagePreViewFlg Then

                ' Stores the first row of the next page, so pageStartKey grows to one entry per
                ' page during preview.
                pageStartKey.Add(key)
            End If

            ' During a real print of a page range, printing stops once il_page passes ToPage: key,
            ' il_page and printStart are reset, and il_totalpage records il_page. Otherwise
            ' printStart is cleared so the jump at the top of the method is not repeated on later
            ' pages.
            If Not pagePreViewFlg Then
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False

                Else
                    e.HasMorePages = False
                    key = 0
                    Me.il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If

            End If


        Else
            ' All rows are drawn, so the run ends. il_totalpage takes the final page number, and
            ' key and il_page return to their starting values. pagePreViewFlg turns False, so
            ' later runs stop adding to pageStartKey and use it for page ranges instead.
            e.HasMorePages = False

            key = 0
            Me.il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If


    End Sub

End Class
