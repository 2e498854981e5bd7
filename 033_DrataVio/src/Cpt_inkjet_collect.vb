' Prints inkjet delivery slips, one row of the shared DataSet per page. ue_query must run first:
' it stores the margins, fills ds either with three fixed sample rows or with joined order data,
' and reloads optional position overrides from fixb2print.xml. Each page event then draws the row
' at key three times down the page: recipient, sender, products and notes, plus barcodes, date,
' time and cool marks. It then advances key and decides whether another page follows. A preview
' pass records the row that starts each page, so a later print of a page range can jump straight
' to its first row.
Imports cmn
Imports cmn.cmnModule
Imports cmn.c_listdraw
''' <summary>
''' Holds the query result and the paging state that ue_query and the print handler share. key,
''' il_page and the flags persist across PrintPage events, so a preview run and the print run that
''' follows it work on the same values.
''' </summary>
Public Class Cpt_inkjet_collect
    ''' <summary>
    ''' Result of ue_query. The print handler reads Tables(0) and indexes rows by key; it is cleared
    ''' at the start of every query.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Row index of the next slip to draw. It advances by one per slip, returns to 0 when a run
    ''' finishes, and moves to a recorded page start when a page range is printed.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number. It is incremented whenever another page follows and reset to 1 when a
    ''' run ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and overwritten with il_page when a run ends, so it
    ''' holds the page count only after the last page has been produced.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, in page order: entry n-1 is the first row of page n. It
    ''' is filled only while pagePreViewFlg is True and read when a page range is printed.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' True during the preview pass, which records page starts. The handler sets it to False at the
    ''' end of a run, so the next run follows the printer's page range instead of recording.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the jump to FromPage happen only on the first page of a print run. It is cleared while
    ''' further pages are pending and set again when a run stops.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins as passed to ue_query, in the millimetre unit used for direct image drawing. The
    ''' handler divides them by ten before giving them to the list drawer.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Override entries from fixb2print.xml. Each is a 10-element string array: 0 prtno, 1 x, 2 y,
    ''' 3 x1, 4 y1, 5 wid, 6 heig, 7 syurui, 8 moji, 9 mojisize. Numbers stay as text and are parsed
    ''' when each slip is drawn.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Stores the margins, loads the rows to print into ds, then reloads the override list. With
    ''' test_flg True the SQL is a constant three-row UNION ALL of placeholder values that needs no
    ''' tables; otherwise it reads the real slip rows. When the query fails, the method returns
    ''' before the override file is read.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        Dim sql As String = ""
        ' Clearing first keeps rows from an earlier call out of the new result, since the handler
        ' reads Tables(0) of this same DataSet.
        ds.Clear()
        If test_flg Then
            ' The sample rows reach several branches of the page handler. Every toiawase has
            ' twelve characters for the 4-4-4 split. siwake_cd values 'XXXXXXX', '9993999' and
            ' '9994099' reach the placeholder, 'A' and 'B' barcode marks. cool_kbn 0, 1 and 2 draw
            ' no mark, the first cool image and the second. kibo_jikan 10, 20 and 18 select three
            ' different time images.
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, " & vbCrLf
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
            sql += "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf

            sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            sql += "9999999 daibiki_amount, 999999 denno, 999 sort_no " & vbCrLf
            ' UNION ALL matches columns by position, so every SELECT must list the same columns in
            ' the same order. A column added to one sample row must be added to all three.
            sql += "UNION ALL " & vbCrLf
            sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql += "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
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
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            sql += "9999999 daibiki_amount, 999999 denno, 999 sort_no " & vbCrLf
            sql += "UNION ALL " & vbCrLf
            sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql += "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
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
            ' Only the third sample row sets coolreito_reizokbn to '1'; the first two use '0'.
            sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, "
            sql += "9999999 daibiki_amount, 999999 denno, 999 sort_no "
        Else
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql += "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sql += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            sql += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' When all three daihiki names are empty or NULL, the line's own product names,
            ' quantities and product-master print flags are used. Otherwise the three daihiki
            ' names replace them, quantity becomes '0' so the handler prints no '× n' suffix, and
            ' the print flag becomes '1' so each name prints. The same condition appears in all
            ' nine CASE expressions and must be changed in each.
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
            sql += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn becomes 0 when NULL. The company_* columns and daihyo_name feed
            ' the sender block when irai_print_kbn is '2'.
            sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn,  " & vbCrLf
            ' tax uses the daihiki amount as its base when one exists. Otherwise the base is the
            ' three product amounts plus soryo, NULLs as 0, cast to numeric(15,3). tax_kbn '1'
            ' treats the base as tax-inclusive and takes base - base/(rate+1); any other value
            ' takes base*rate. Both results are rounded through dbo.hasusyori with hasusyori_kbn.
            ' With rate 0.1, base 1100 and tax_kbn '1' give 1100 - 1000 = 100.
            sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql += " ( ( KronekoB2.daihiki_amount ) " '得意先（内消費税）
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            sql += "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql += " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " '得意先（内消費税）
            sql += "  / (m_company.tax_rates + 1))) else "
            sql += " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql += "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base. With tax_kbn '1' the base is already
            ' tax-inclusive and is returned unchanged; otherwise it is the base plus the rounded
            ' base*rate. With rate 0.1, base 1000 and another tax_kbn give 1000 + 100 = 1100. The
            ' handler prints this column at two places on the slip.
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
            ' LEFT joins keep a slip row even when its order, product or noshi rows are missing;
            ' those columns then come back NULL. m_company is joined by comma and restricted in
            ' WHERE to one company, so every row carries that company's tax settings and address.
            sql += "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sql += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sql += "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sql += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The noshi master supplies nosi, the name printed on the note lines.
            sql += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the current SQL login (SYSTEM_USER) and the current
            ' gs_dentype are read. Single quotes in the two embedded values are doubled so each
            ' value stays inside its string literal.
            sql += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no order fixes which row lands on which page. A preview and a later print must
            ' see the same order for the page starts recorded in pageStartKey to match.
            sql += "ORDER BY KronekoB2.auto_no"
        End If
        ' On failure the method stops here, so the override list is not reloaded.
        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If
        'プリント位置調整ファイルがある場合
        Try
            ' Only entries whose prtno is 150 are kept. fixprintdata is cleared only when the file
            ' exists, so with the file absent the list keeps whatever an earlier call loaded. Any
            ' exception, such as a missing column in the XML, ends the load silently; entries
            ' added before the failure remain.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim tmp_ds As DataSet
                tmp_ds = New DataSet
                tmp_ds = New DataSet
                tmp_ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If tmp_ds.Tables.Count > 0 Then
                    For Each row As DataRow In tmp_ds.Tables(0).Rows
                        ' Each kept entry is stored as text. A bad number spoils only that entry,
                        ' and only at print time, where each shape is parsed inside its own Try.
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "150" Then
                            Dim tmp(9) As String
                            tmp(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            tmp(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            tmp(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            tmp(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            tmp(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString
                            tmp(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            tmp(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString
                            tmp(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            tmp(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            tmp(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(tmp)
                        End If

                    Next
                End If
                tmp_ds.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws one slip per call. It may first jump to the first row of the requested page, then sets
    ''' millimetre units, font and margins. The row at key is drawn in three stacked sections, each
    ''' with recipient, sender, products and notes, plus barcodes, dates, time marks, cool marks and
    ''' any override shapes. Afterwards it advances key and sets HasMorePages; at the end of a run
    ''' it resets key, il_page and printStart and turns pagePreViewFlg off.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Page 1 starts at row 0. Recording it here makes pageStartKey(n-1) the first row of page
        ' n.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' For a page range starting after page 1, the first event of a run moves key to the row
        ' recorded for FromPage. This needs an earlier preview that reached that page; with fewer
        ' recorded starts the index is out of range. For example, starts [0,1,2] with FromPage 2
        ' give key 1 and il_page 2.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And _
            e.PageSettings.PrinterSettings.FromPage > 1 And _
            printStart Then
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Direct DrawImage calls below work in millimetres. The list drawer takes positions in a
        ' unit ten times larger: its margins are divided by ten, while direct draws multiply posx
        ' and posy by ten and add the raw margin.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim li As New cmn.c_listdraw
        ' All text and line calls below go through li. Its font and margin are set before anything
        ' is drawn.
        li.list = e

        Dim fontname As String = "ＭＳ ゴシック"
        ' The font name comes from the OKURIJOU section of the ini file. If the lookup leaves it
        ' empty, it falls back to the built-in gothic font.
        GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then
            fontname = "ＭＳ ゴシック"
        End If
        li.SetFontType(fontname)
        Dim find As String = ""
        Dim barc As String = ""
        Dim mrgtop As Decimal = topmargin
        Dim mrgleft As Decimal = leftmargin
        mrgtop = mrgtop / 10
        mrgleft = mrgleft / 10
        li.setmargin(mrgleft, mrgtop)

        ' lcnt is the horizontal step to a further slip on the same page. posx and posy are the
        ' offsets of the current slip and stay 0 while one slip fits per page.
        Dim lcnt As Decimal = 10.4
        Dim posin As Decimal = 0.0
        Dim posdw As Decimal = 0.0
        ' pcnt is the number of slips per page. With 1, the loop draws the row at key, pcntl
        ' becomes 2, and the next pass exits, so each page prints exactly one row.
        Dim pcnt As Integer = 1
        Dim posx As Decimal = posin
        Dim posy As Decimal = posdw

        ' 総ページ数カウント
        il_totalpage = 1

        Dim i As Integer = 0
        Dim pcntl As Integer = 1
        ' Starting at key lets each page continue where the previous one stopped. key is advanced
        ' inside the body, separately from the loop variable.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(i)
            If pcntl > pcnt Then
                Exit For
            End If
            ' The form image covers 210 by 266 mm and is drawn 4 mm above the top margin; every
            ' field below is positioned over it.
            e.Graphics.DrawImage(My.Resources.inkjet_correct_v2, Convert.ToSingle(((posx * 10) + leftmargin)), Convert.ToSingle(((posy * 10) + topmargin) - 4), 210, 266)
            find = ""

            Try
                ' The amount is rounded to whole yen and shown with thousands separators, e.g.
                ' 12345.6 becomes '12,346円'. A NULL amount makes the conversion throw, and the
                ' catch leaves the field blank.
                li.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0") & "円", posx + (7.2), posy + (0.9), 2.5, 0.8, 11)
            Catch ex As Exception

            End Try

            '伝票番号
            Dim DenNo As String = BlankCheckValue(row("toiawase"), TypeS.Str)
            ' DenNo is read once and reused for all three printed copies and both NW7 barcodes.
            If DenNo <> "" Then
                ' The tracking number is split 4-4-4, e.g. '123456789012' becomes
                ' '1234-5678-9012'. A non-empty value needs at least twelve characters; a shorter
                ' one throws outside any catch and stops the page.
                li.stringLC(DenNo.Substring(0, 4) & "-" & DenNo.Substring(4, 4) & "-" & DenNo.Substring(8, 4), posx + (2.5), posy, 11, 3, 0.7)
            End If

            '印紙、伝票1行目左
            li.wakuline((posx * 10) + (80 + 2), (posy * 10) + (11 + 18), 15, 17, 0.1)

            ' Three vertical columns of single characters, each character 0.25 below the last. The
            ' columns sit at x 9.3, 8.8 and 8.3 and read right to left.
            li.stringLC("印", (posx + 9.3), (posy + 3), 7, 0, 0)
            li.stringLC("紙", (posx + 9.3), (posy + 3.25), 7, 0, 0)
            li.stringLC("税", (posx + 9.3), (posy + 3.5), 7, 0, 0)
            li.stringLC("申", (posx + 9.3), (posy + 3.75), 7, 0, 0)
            li.stringLC("告", (posx + 9.3), (posy + 4), 7, 0, 0)
            li.stringLC("納", (posx + 9.3), (posy + 4.25), 7, 0, 0)
            li.stringLC("付", posx + (8.8), posy + (3), 7, 0, 0)
            li.stringLC("に", posx + (8.8), posy + (3.25), 7, 0, 0)
            li.stringLC("つ", posx + (8.8), posy + (3.5), 7, 0, 0)
            li.stringLC("き", posx + (8.8), posy + (3.75), 7, 0, 0)
            li.stringLC("税", posx + (8.3), posy + (3), 7, 0, 0)
            li.stringLC("務", posx + (8.3), posy + (3.25), 7, 0, 0)
            li.stringLC("署", posx + (8.3), posy + (3.5), 7, 0, 0)
            li.stringLC("承", posx + (8.3), posy + (3.75), 7, 0, 0)
            li.stringLC("認", posx + (8.3), posy + (4), 7, 0, 0)
            li.stringLC("済", posx + (8.3), posy + (4.25), 7, 0, 0)

            '届先側
            'TEL.
            li.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), posx + (1), posy + (0.5), 7, 2.5, 0.5)

            '郵便番号
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                find = ""
            Else
                ' Postal codes print as '〒', the first three digits, a hyphen and the rest, e.g.
                ' '1234567' becomes '〒123-4567'. An empty code prints nothing. The same format
                ' repeats in every address block below.
                find = "〒" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            li.stringLC(find, posx + (1 + 3), posy + (0.5), 7, 1.5, 0.5)

            '住所（行長８）（行数４）
            find = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + _
                   BlankCheckValue(row("todoke_add2"), TypeS.Str)
            ' Address parts are joined with a line break, so they print as two lines in the same
            ' box.
            li.stringLT(find, posx + (1), posy + (0.9), 8, 4.3, 0.8)

            '住所２（会社／部署名）（行長８）
            find = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            ' The company or care-of line gets its own row below the two address lines.
            li.stringLT(find, posx + (1), posy + (1.7), 8, 6, 0.4)

            '氏名（行長９）
            find = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            ' The honorific is chosen by code: '001' adds 様, '002' 御中, '003' 先生. Any other value,
            ' including empty, falls back to 様. The same table repeats in every name block.
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    find += "様"
                Case "002"
                    find += "御中"
                Case "003"
                    find += "先生"
                Case Else
                    find += "様"
            End Select
            li.stringLT(find, posx + (1), posy + (2.2), 9, 6, 0.4)
            ' When requester and recipient ids match, irai_print_kbn chooses the sender block. '1'
            ' prints the requester's own details, '2' prints the company's details, and any other
            ' value leaves the block empty. When the ids differ, the requester is printed
            ' regardless of the flag. Ids are compared as strings, so two NULL ids also count as a
            ' match.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        '依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (2.55), 7, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (2.55), 7, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("irai_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (2.85), 8, 6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (3.4), 8, 6, 0.3)

                        '氏名（行長９）
                        find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001"
                                find += "様"
                            Case "002"
                                find += "御中"
                            Case "003"
                                find += "先生"
                            Case Else
                                find += "様"
                        End Select
                        li.stringLT(find, posx + (1), posy + (3.7), 9, 5, 0.4)


                    ' Sender details come from the m_company columns instead of the order header.
                    Case "2"
                        '元請'依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), posx + (1), posy + (2.55), 7, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (2.55), 7, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("company_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (2.85), 8, 6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("company_name"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (3.4), 8, 6, 0.3)

                        '代表者名（行長９）
                        find = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                        ' The representative name gets a trailing space but no honorific.
                        li.stringLT(find, posx + (1), posy + (3.7), 9, 6, 0.4)


                End Select


            Else
                'TEL.
                li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (2.55), 7, 2.5, 0.3)

                '郵便番号
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    find = ""
                Else
                    find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                li.stringLC(find, posx + (1 + 3.2), posy + (2.55), 7, 1.6, 0.3)

                '住所（行長８）（行数４）
                find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                       BlankCheckValue(row("irai_add2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (2.85), 8, 6, 0.6)

                '住所２（会社／部署名）（行長８）
                find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (3.4), 8, 6, 0.3)

                '氏名（行長９）
                find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001"
                        find += "様"
                    Case "002"
                        find += "御中"
                    Case "003"
                        find += "先生"
                    Case Else
                        find += "様"
                End Select
                li.stringLT(find, posx + (1), posy + (3.7), 9, 6, 0.4)
            End If
            find = ""
            '商品名１
            If row("print_flg1").ToString = "1" Then
                ' A product line is the name plus ' × ' and the quantity when the quantity is
                ' non-zero. For example, 'ABC' with 3 gives 'ABC × 3', and with 0 just 'ABC'.
                ' Daihiki names arrive with quantity 0 from the query, so they print without a
                ' count.
                find = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (4.1), 7, 7, 0.25)
            End If
            '商品名２
            find = ""
            If row("print_flg2").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (4.3), 7, 7, 0.25)
            End If

            find = ""
            '商品名３
            If row("print_flg3").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (4.5), 7, 7, 0.25)
            End If

            ' The note line combines tekiyo and nosi. Both present gives 'tekiyo/nosi'; either
            ' alone prints as is; neither leaves the line blank. Each part is included only when
            ' its own print flag is '1'.
            find = ""
            '摘要
            If row("tekiyo_print_kbn").ToString = "1" Then
                find = BlankCheckValue(row("tekiyo"), TypeS.Str).ToString
            End If

            '熨斗
            If row("nosi_print_kbn").ToString = "1" Then
                If find = "" Then
                    find = BlankCheckValue(row("nosi"), TypeS.Str).ToString
                Else
                    If BlankCheckValue(row("nosi"), TypeS.Str).ToString <> "" Then
                        find = find + "/" + BlankCheckValue(row("nosi"), TypeS.Str).ToString
                    Else

                    End If
                End If
            End If

            '摘要
            li.stringLT(find, posx + (1), posy + (4.7), 7, 6, 0.25)

            ' The sorting code drops its first character and keeps the next six, e.g. '9993999'
            ' gives '993999'. A non-empty value needs at least seven characters, or Substring
            ' throws and the page stops.
            If BlankCheckValue(row("siwake_cd").ToString, TypeS.Str) = "" Then
                barc = ""
            Else
                barc = row("siwake_cd").ToString.Substring(1, 6)
            End If
            ' An empty sorting code skips the barcode, its printed text and the A/B mark.
            If barc <> "" Then

                Dim bcd As New GrapeCity.Win.BarCode.GcBarCode()

                ' Industrial 2 of 5 symbology, with the control adding a check digit and showing
                ' no text under the bars. The readable text is printed separately below.
                bcd.Type = GrapeCity.Win.BarCode.ValueType.BarType.Industrial2of5
                bcd.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bcd.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(23, 12.3)
                bcd.CheckDigit = True
                bcd.Message = False
                ' The sample placeholder 'XXXXXX' is encoded as '00'. Real values are wrapped in
                ' zeros, e.g. '993999' becomes '09939990'.
                If barc = "XXXXXX" Then
                    bcd.Value = "00"
                Else
                    bcd.Value = "0" & barc & "0"
                End If
                Dim bcdimg As Image = bcd.CreateMetafile()
                ' The barcode image is 30 by 12.3 mm, placed 3 mm across and 58 mm down from the
                ' slip's top-left corner.
                e.Graphics.DrawImage(bcdimg, Convert.ToSingle(((posx * 10) + leftmargin) + 3), Convert.ToSingle(((posy * 10) + topmargin) + 59) - 1, 30, 12.3F)

                ' The six characters print as three pairs, e.g. '994099' prints '99-40-99'.
                Dim kaisha As String = barc.Substring(0, 2)
                Dim gyomu As String = barc.Substring(2, 2)
                Dim shibu As String = barc.Substring(4, 2)
                li.stringLC(kaisha & "-" & gyomu & "-" & shibu, posx + (3.8), posy + (6), 25, 3.8, 1.2)
                li.line(posx + 3.9, posy + 6.8, posx + 3.9 + 3.5, posy + 6.8, 0.8)
                If barc = "XXXXXX" Then
                    li.stringLC("X", posx + 7.6, posy + 5.9, 25, 3.8, 1.2)
                Else
                    ' The middle pair decides the mark: above 39 prints a filled square and 'B',
                    ' otherwise 'A'. For example, '993999' has 39 and gets 'A', while '994099' has
                    ' 40 and gets 'B'.
                    If Convert.ToInt64(BlankCheckValue(gyomu, TypeS.Num)) > 39 Then
                        li.stringCC("■", posx + 7.3, posy + 6.4, 0.6, 0.4, 10)
                        li.stringLC("B", posx + 7.6, posy + 5.9, 25, 3.8, 1.2)
                    Else
                        li.stringLC("A", posx + 7.6, posy + 5.9, 25, 3.8, 1.2)
                    End If

                End If
            End If

            ' cool_kbn '1' and '2' choose the small reizo or reito image beside the first section;
            ' any other value draws no cool mark here.
            Select Case row("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_small, Convert.ToSingle(posx) + 85.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy + (59) + topmargin), 11.5F, 10)
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_small, Convert.ToSingle(posx) + 85.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy + (59) + topmargin), 11.5F, 10)
            End Select

            ' The second section repeats recipient, sender and products in larger type, starting
            ' at y 7.1.
            li.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), posx + (1), posy + (7.1), 11, 3.5, 0.5)
            '郵便番号
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                find = ""
            Else
                find = "〒" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            li.stringLC(find, posx + (0.7 + 3.8), posy + (7.2), 9, 1.5, 0.5)

            '住所（行長８）（行数４）
            find = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + _
                   BlankCheckValue(row("todoke_add2"), TypeS.Str)
            li.stringLT(find, posx + (1), posy + (7.5), 10, 4.6, 1.1)

            '住所２（会社／部署名）（行長８）
            find = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            li.stringLT(find, posx + (1), posy + (8.6), 10, 5, 0.4)

            '氏名（行長９）
            find = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    find += "様"
                Case "002"
                    find += "御中"
                Case "003"
                    find += "先生"
                Case Else
                    find += "様"
            End Select
            li.stringLT(find, posx + (1), posy + (9), 10, 5, 0.4)

            ' The sender block follows the same id and irai_print_kbn rule as the first section,
            ' in slightly larger text.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        '依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (9.4), 8, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (9.4), 8, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("irai_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (9.7), 9, 4.6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (10.3), 9, 4.6, 0.3)

                        '氏名（行長９）
                        find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001"
                                find += "様"
                            Case "002"
                                find += "御中"
                            Case "003"
                                find += "先生"
                            Case Else
                                find += "様"
                        End Select
                        li.stringLT(find, posx + (1), posy + (10.7), 10, 5, 0.4)

                    Case "2"

                        '元請 依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), posx + (1), posy + (9.4), 8, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (9.4), 8, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("company_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (9.7), 9, 4.6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("company_name"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (10.3), 9, 4.6, 0.3)

                        '代表者氏名（行長９）
                        find = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                        li.stringLT(find, posx + (1), posy + (10.7), 10, 5, 0.4)


                End Select
            Else

                'TEL.
                li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (9.4), 8, 2.5, 0.3)

                '郵便番号
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    find = ""
                Else
                    find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                li.stringLC(find, posx + (1 + 3.2), posy + (9.4), 8, 1.6, 0.3)

                '住所（行長８）（行数４）
                find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                       BlankCheckValue(row("irai_add2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (9.7), 9, 4.6, 0.6)

                '住所２（会社／部署名）（行長８）
                find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (10.3), 9, 4.6, 0.3)

                '氏名（行長９）
                find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001"
                        find += "様"
                    Case "002"
                        find += "御中"
                    Case "003"
                        find += "先生"
                    Case Else
                        find += "様"
                End Select
                li.stringLT(find, posx + (1), posy + (10.7), 10, 5, 0.4)
            End If
            ' A fixed payment-method box: horizontal rules at the top, under the heading and at
            ' the bottom, two verticals, and the text 現金.
            li.line(posx + 5.7, posy + (9.4), posx + 7.2, posy + (9.4), 0.1)

            li.stringCC("支払方法", posx + (5.7), posy + (9.4), 1.5, 0.4, 8)
            li.line(posx + 5.7, posy + (9.8), posx + 7.2, posy + (9.8), 0.1)
            li.line(posx + 5.7, posy + 10.6, posx + 7.2, posy + 10.6, 0.1)
            li.line(posx + 5.7, posy + (9.4), posx + 5.7, posy + 10.6, 0.1)
            li.line(posx + 7.2, posy + (9.4), posx + 7.2, posy + 10.6, 0.1)
            li.stringLT("現金", posx + (6), posy + (9.9), 6, 4.6, 1.5)

            '商品名１
            If row("print_flg1").ToString = "1" Then
                ' Here find is not cleared between products, but each draw sits inside its own If,
                ' so a product with a flag other than '1' prints nothing.
                find = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (11.1), 8, 3.4, 0.45)
            End If
            '商品名２
            If row("print_flg2").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (11.5), 8, 3.4, 0.45)
            End If
            '商品名３
            If row("print_flg3").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (11.9), 8, 3.4, 0.45)
            End If

            '摘要
            If row("tekiyo_print_kbn").ToString = "1" Then
                ' In this section tekiyo and nosi print on separate lines instead of being joined
                ' with '/'.
                find = BlankCheckValue(row("tekiyo"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (12.4), 8, 3.4, 0.6)
            End If
            '熨斗
            If row("nosi_print_kbn").ToString = "1" Then
                find = BlankCheckValue(row("nosi"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (13), 8, 3.4, 0.3)
            End If

            '伝票番号
            If DenNo <> "" Then
                ' The tracking number is printed again, with an NW7 barcode whose value is wrapped
                ' in 'a' start and stop characters and carries no check digit.
                li.stringLC(DenNo.Substring(0, 4) & "-" & DenNo.Substring(4, 4) & "-" & DenNo.Substring(8, 4), posx + (6.9), posy + (6.9), 11, 3, 0.7)
                Dim bcd As New GrapeCity.Win.BarCode.GcBarCode()
                bcd.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                bcd.Value = "a" & row("toiawase").ToString & "a"
                bcd.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bcd.CheckDigit = False
                bcd.MessageFont = New Font("Courier New", 7)

                Dim bcdimg As Image = bcd.CreateMetafile()
                ' The barcode is drawn 54 by 14 mm, at 45 mm across and 138 mm down from the slip
                ' origin.
                e.Graphics.DrawImage(bcdimg, Convert.ToSingle(((posx * 10) + leftmargin) + 45), Convert.ToSingle(((posy * 10) + topmargin) + 138), 54, 14)
            End If

            ' Date parts are padded with spaces to fixed widths, e.g. month '7' becomes ' 7', so
            ' 年, 月 and 日 keep the same positions from slip to slip.
            If row("ukedt_print_kbn").ToString = "1" Then
                '納品日付
                li.stringCC(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c) & "年" & _
                                   BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) & "月" & _
                                   BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) & "日", posx + (7.2), posy + (7.35), 2.5, 0.6, 8)
            End If

            If row("haitatu_print_kbn").ToString = "1" Then
                ' Comparing a string with Nothing treats Nothing as empty, so NULL dates, whose
                ' ToString is empty, are skipped. A non-empty value that is not a date throws and
                ' stops the page.
                If row("kibo_dt").ToString <> Nothing Then
                    Dim haitatsu_kibo_dt As Date = Convert.ToDateTime(row("kibo_dt"))
                    ' Only month and day print, zero-padded, e.g. month 3 and day 5 give '03月05日'.
                    li.stringCC(haitatsu_kibo_dt.Month.ToString("00") & "月" & haitatsu_kibo_dt.Day.ToString("00") & "日", posx + (7.4), posy + (8.2), 2.3, 0.6, 11)
                End If
            End If

            ' kibo_jikan picks a time image: 1 to 11 one image, and 14–15, 16–17, 18–19 and 20–21
            ' one each. 12–13, and anything outside these ranges, draws nothing. The sample values
            ' 10, 20 and 18 reach the first, the last and the 18–19 image.
            If row("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(row("kibo_jikan").ToString) Then
                ' Int drops any fraction, so '10.5' is treated as 10.
                Dim tm As Object = Int(row("kibo_jikan").ToString)
                If tm >= 1 AndAlso tm <= 11 Then
                    e.Graphics.DrawImage(My.Resources.AM_IJ02, Convert.ToSingle(posx + 73 + leftmargin), Convert.ToSingle(posy) + 87.5F + Convert.ToSingle(topmargin), 24, 4)
                ElseIf tm >= 12 AndAlso tm <= 13 Then
                ElseIf tm >= 14 AndAlso tm <= 15 Then
                    e.Graphics.DrawImage(My.Resources._1416_IJ02, Convert.ToSingle(posx + 73 + leftmargin), Convert.ToSingle(posy) + 87.5F + Convert.ToSingle(topmargin), 24, 4)
                ElseIf tm >= 16 AndAlso tm <= 17 Then
                    e.Graphics.DrawImage(My.Resources._1618_IJ02, Convert.ToSingle(posx + 73 + leftmargin), Convert.ToSingle(posy) + 87.5F + Convert.ToSingle(topmargin), 24, 4)
                ElseIf tm >= 18 AndAlso tm <= 19 Then
                    e.Graphics.DrawImage(My.Resources._1820_IJ02, Convert.ToSingle(posx + 73 + leftmargin), Convert.ToSingle(posy) + 87.5F + Convert.ToSingle(topmargin), 24, 4)
                ElseIf tm >= 20 AndAlso tm <= 21 Then
                    e.Graphics.DrawImage(My.Resources._2021_IJ02, Convert.ToSingle(posx + 73 + leftmargin), Convert.ToSingle(posy) + 87.5F + Convert.ToSingle(topmargin), 24, 4)
                End If
            End If

            Try
                ' The same amount as at the top of the slip, repeated in the second section. A
                ' NULL amount again leaves it blank.
                li.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0") & "円", posx + (7.2), posy + (9.4), 2.5, 0.8, 11)
            Catch ex As Exception

            End Try
            '送り状使用期限
            Dim kigen As Date = DateTime.Today.AddDays(29)
            ' The use-by date is today plus 29 days. The two-digit year is the last two characters
            ' of the four-digit year, and month and day are zero-padded.
            li.stringLT("送り状使用期限 " & kigen.Year.ToString.Substring(2, 2) & "年" & kigen.Month.ToString("00") & "月" & kigen.Day.ToString("00") & "日迄", posx + (0.7), posy + (13.5), 7, 3.5, 0.3)

            'LCD
            find = BlankCheckValue(row("lcd"), TypeS.Str)
            li.stringLT(find, posx + (1.8), posy + (13.8), 9, 2, 0.3)

            ' The third section repeats the second section's blocks with the same sizes, shifted
            ' down by about 8.2.
            li.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), posx + (1), posy + (15.3), 11, 3.5, 0.5)
            '郵便番号
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                find = ""
            Else
                find = "〒" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            li.stringLC(find, posx + (0.7 + 3.8), posy + (15.4), 9, 1.5, 0.5)

            '住所（行長８）（行数４）
            find = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + _
                   BlankCheckValue(row("todoke_add2"), TypeS.Str)
            li.stringLT(find, posx + (1), posy + (15.7), 10, 4.6, 1.1)

            '住所２（会社／部署名）（行長８）
            find = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            li.stringLT(find, posx + (1), posy + (16.8), 10, 5, 0.4)

            '氏名（行長９）
            find = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    find += "様"
                Case "002"
                    find += "御中"
                Case "003"
                    find += "先生"
                Case Else
                    find += "様"
            End Select
            li.stringLT(find, posx + (1), posy + (17.2), 10, 5, 0.4)

            ' Same sender rule as the two earlier sections.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        '依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (17.55), 8, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (17.55), 8, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("irai_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (17.8), 9, 4.6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (18.4), 9, 4.6, 0.3)

                        '氏名（行長９）
                        find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001"
                                find += "様"
                            Case "002"
                                find += "御中"
                            Case "003"
                                find += "先生"
                            Case Else
                                find += "様"
                        End Select
                        li.stringLT(find, posx + (1), posy + (18.7), 10, 5, 0.4)

                    Case "2"
                        '元請 依頼先
                        'TEL.
                        li.stringLC("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), posx + (1), posy + (17.55), 8, 2.5, 0.3)

                        '郵便番号
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            find = ""
                        Else
                            find = "〒" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        li.stringLC(find, posx + (1 + 3.2), posy + (17.55), 8, 1.6, 0.3)

                        '住所（行長８）（行数４）
                        find = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + _
                               BlankCheckValue(row("company_add2"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (17.8), 9, 4.6, 0.6)

                        '住所２（会社／部署名）（行長８）
                        find = BlankCheckValue(row("company_name"), TypeS.Str)
                        li.stringLT(find, posx + (1), posy + (18.4), 9, 4.6, 0.3)

                        '代表者氏名（行長９）
                        find = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                        li.stringLT(find, posx + (1), posy + (18.7), 10, 5, 0.4)

                End Select
            Else
                'TEL.
                li.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), posx + (1), posy + (17.55), 8, 2.5, 0.3)

                '郵便番号
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    find = ""
                Else
                    find = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                li.stringLC(find, posx + (1 + 3.2), posy + (17.55), 8, 1.6, 0.3)

                '住所（行長８）（行数４）
                find = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                       BlankCheckValue(row("irai_add2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (17.8), 9, 4.6, 0.6)

                '住所２（会社／部署名）（行長８）
                find = BlankCheckValue(row("irai_name2"), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (18.4), 9, 4.6, 0.3)

                '氏名（行長９）
                find = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001"
                        find += "様"
                    Case "002"
                        find += "御中"
                    Case "003"
                        find += "先生"
                    Case Else
                        find += "様"
                End Select
                li.stringLT(find, posx + (1), posy + (18.7), 10, 5, 0.4)
            End If

            ' Products and notes use the first section's small type, and tekiyo and nosi are again
            ' joined by '/'.
            find = ""
            '商品名１
            If row("print_flg1").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (19.1), 7, 7, 0.25)
            End If

            find = ""
            '商品名２
            If row("print_flg2").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (19.3), 7, 7, 0.25)
            End If

            find = ""
            '商品名３
            If row("print_flg3").ToString = "1" Then
                find = BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                li.stringLT(find, posx + (1), posy + (19.5), 7, 7, 0.25)
            End If

            find = ""
            '摘要
            If row("tekiyo_print_kbn").ToString = "1" Then
                find = BlankCheckValue(row("tekiyo"), TypeS.Str).ToString
            End If

            '熨斗
            If row("nosi_print_kbn").ToString = "1" Then
                If find = "" Then
                    find = BlankCheckValue(row("nosi"), TypeS.Str).ToString
                Else
                    If BlankCheckValue(row("nosi"), TypeS.Str).ToString <> "" Then
                        find = find + "/" + BlankCheckValue(row("nosi"), TypeS.Str).ToString
                    Else

                    End If
                End If
            End If

            '摘要
            li.stringLT(find, posx + (1), posy + (19.75), 7, 6, 0.25)

            '伝票No.
            If DenNo <> "" Then
                li.stringLC(DenNo.Substring(0, 4) & "-" & DenNo.Substring(4, 4) & "-" & DenNo.Substring(8, 4), posx + (6.9), posy + (15.2), 11, 3, 0.7)
                Dim bcd As New GrapeCity.Win.BarCode.GcBarCode()
                bcd.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                ' This copy uses 'b' start and stop characters and sets MessageVal to the bare
                ' tracking number, so the printed text omits them.
                bcd.Value = "b" & row("toiawase").ToString & "b"
                bcd.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bcd.CheckDigit = False
                bcd.MessageFont = New Font("Courier New", 7)
                bcd.MessageVal = row("toiawase").ToString
                Dim bcdimg As Image = bcd.CreateMetafile()
                ' The barcode is drawn 54 by 12 mm, at 45 mm across and 226 mm down.
                e.Graphics.DrawImage(bcdimg, Convert.ToSingle(((posx * 10) + leftmargin) + 45), Convert.ToSingle(((posy * 10) + topmargin) + 226), 54, 12)

            End If
            If row("ukedt_print_kbn").ToString = "1" Then
                '納品日付
                li.stringCC(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c) & "年" & _
                                   BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) & "月" & _
                                   BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) & "日", posx + (7.2), posy + (15.65), 2.5, 0.6, 8)
            End If

            ' Month and day are drawn here as two separate strings at staggered positions, instead
            ' of one combined string.
            If row("haitatu_print_kbn").ToString = "1" Then
                If row("kibo_dt").ToString <> Nothing Then
                    Dim haitatsu_kibo_dt As Date = Convert.ToDateTime(row("kibo_dt"))
                    'm（上段）
                    li.stringCC(haitatsu_kibo_dt.Month.ToString("00") & "月", posx + (7.5), posy + (8.45), 2.3, 17.6, 11)
                    'd（下段）
                    li.stringCC(haitatsu_kibo_dt.Day.ToString("00") & "日", posx + (8.2), posy + (8.8), 2.3, 17.6, 11)
                End If
            End If

            ' Same hour ranges as the earlier time images, but drawn with the large 22 by 22 mm
            ' set.
            If row("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(row("kibo_jikan").ToString) Then
                Dim tm As Object = Int(row("kibo_jikan").ToString)
                If tm >= 1 AndAlso tm <= 11 Then
                    e.Graphics.DrawImage(My.Resources.AM, Convert.ToSingle(posx) + 72.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                ElseIf tm >= 12 AndAlso tm <= 13 Then

                ElseIf tm >= 14 AndAlso tm <= 15 Then
                    e.Graphics.DrawImage(My.Resources._1416, Convert.ToSingle(posx) + 72.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                ElseIf tm >= 16 AndAlso tm <= 17 Then
                    e.Graphics.DrawImage(My.Resources._1618, Convert.ToSingle(posx) + 72.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                ElseIf tm >= 18 AndAlso tm <= 19 Then
                    e.Graphics.DrawImage(My.Resources._1820, Convert.ToSingle(posx) + 72.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                ElseIf tm >= 20 AndAlso tm <= 21 Then
                    e.Graphics.DrawImage(My.Resources._2021, Convert.ToSingle(posx) + 72.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                End If
            End If

            ' cool_kbn '1' and '2' add a large mark and a notice in their own colour, and each
            ' brush is disposed right after its notice is drawn. Any other value adds neither.
            Select Case row("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_big, Convert.ToSingle(posx) + 50.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)

                    Dim fnt_col_LightBlue As New System.Drawing.SolidBrush(Color.FromArgb(3, 156, 200))
                    li.setbrushColor(fnt_col_LightBlue)
                    li.stringLC("なるべく早く冷蔵室にお入れ下さい。", posx + (5.15), posy + (20.0), 7, 4.4, 0.4)
                    fnt_col_LightBlue.Dispose()
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_big, Convert.ToSingle(posx) + 50.5F + Convert.ToSingle(leftmargin), Convert.ToSingle(posy) + 202.5F + Convert.ToSingle(topmargin), 22, 22)
                    Dim fnt_col_Blue As New System.Drawing.SolidBrush(Color.FromArgb(165, 156, 151))
                    li.setbrushColor(fnt_col_Blue)
                    li.stringLC("なるべく早く冷凍室にお入れ下さい。", posx + (5.15), posy + (20.0), 7, 4.4, 0.4)
                    fnt_col_Blue.Dispose()
            End Select

            'LCD
            find = BlankCheckValue(row("lcd"), TypeS.Str)
            li.stringLT(find, posx + (8.3), posy + (19.7), 8, 2.5, 0.3)
            li.stringLT("0120-01-9625", posx + (1.9), posy + (22.8), 8, 3.5, 0.5)
            Try
                ' Override entries are drawn on every slip after the standard layout, offset by
                ' the slip's posx and posy. syurui picks the shape regardless of case, and unknown
                ' kinds are ignored. Each shape has its own Try, so an entry with an unparsable
                ' number is skipped without affecting the others.
                If fixprintdata.Count > 0 Then
                    For Each prtdata As String() In fixprintdata
                        Dim posx1 As Decimal = 0
                        Dim posy1 As Decimal = 0
                        Dim posx2 As Decimal = 0
                        Dim posy2 As Decimal = 0
                        Dim wid As Decimal
                        Select Case prtdata(7).ToUpper
                            ' LINE draws from (x, y) to (x1, y1) with line width wid.
                            Case "LINE"
                                Try
                                    posx1 = Convert.ToDecimal(prtdata(1))
                                    posx1 = posx + posx1

                                    posx2 = Convert.ToDecimal(prtdata(3))
                                    posx2 = posx + posx2

                                    posy1 = Convert.ToDecimal(prtdata(2))
                                    posy1 = posy + posy1

                                    posy2 = Convert.ToDecimal(prtdata(4))
                                    posy2 = posy + posy2

                                    wid = Convert.ToDouble(prtdata(5))

                                    li.line(posx1, posy1, posx2, posy2, wid)
                                Catch ex As Exception

                                End Try
                            ' PIE passes the same four offset coordinates and wid to the list
                            ' drawer's pie method.
                            Case "PIE"
                                Try
                                    posx1 = Convert.ToDecimal(prtdata(1))
                                    posx1 = posx + posx1

                                    posx2 = Convert.ToDecimal(prtdata(3))
                                    posx2 = posx + posx2

                                    posy1 = Convert.ToDecimal(prtdata(2))
                                    posy1 = posy + posy1

                                    posy2 = Convert.ToDecimal(prtdata(4))
                                    posy2 = posy + posy2

                                    wid = Convert.ToDouble(prtdata(5))


                                    li.pie(posx1, posy1, posx2, posy2, wid)
                                Catch ex As Exception

                                End Try
                            ' MOJI prints moji at (x, y) in size mojisize. With wid blank, the box
                            ' width and height are 0; otherwise wid and heig are used.
                            Case "MOJI"
                                Try
                                    posx1 = Convert.ToDecimal(prtdata(1))
                                    posx1 = posx + posx1
                                    posy1 = Convert.ToDecimal(prtdata(2))
                                    posy1 = posy + posy1
                                    If prtdata(5) = "" Then
                                        li.stringLT(prtdata(8), posx1, posy1, Convert.ToDecimal(prtdata(9)), 0, 0)
                                    Else
                                        li.stringLT(prtdata(8), posx1, posy1, Convert.ToDecimal(prtdata(9)), CDec(prtdata(5)), CDec(prtdata(6)))
                                    End If


                                Catch ex As Exception

                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try
            ' After one slip pcntl exceeds pcnt, so posx stays put and the loop exits on its next
            ' pass.
            pcntl = pcntl + 1
            If pcntl <= pcnt Then
                posx = posx + lcnt
            End If
            ' key now points at the first row of the next page.
            key = key + 1
        Next

        ' Rows remain, so another page follows. During preview its starting row is recorded.
        ' During printing the run continues only while il_page stays within ToPage. For example,
        ' with starts [0,1,2], FromPage 2 and ToPage 2, row 1 prints, il_page becomes 3, and the
        ' run stops.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart keeps the FromPage jump from repeating on later pages of
                    ' this run.
                    printStart = False
                Else
                    ' Past ToPage, the run stops and resets as when the rows run out, but
                    ' pagePreViewFlg stays False.
                    e.HasMorePages = False
                    key = 0
                    ' 終了した印刷物の総ページ数の取得
                    il_totalpage = il_page
                    ' 印字する最初のページへセット
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' All rows are drawn: key and il_page are reset for the next run, and the page count
            ' is recorded. For example, three rows starting at il_page 1 give pages 1 to 3 and
            ' il_totalpage 3.
            e.HasMorePages = False
            key = 0
            ' 終了した印刷物の総ページ数の取得
            il_totalpage = il_page
            ' 印字する最初のページへセット
            il_page = 1
            ' Turning preview off makes the next run a print run that uses the recorded starts and
            ' the printer's page range.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub
End Class
