' Prints collect-on-delivery shipping labels on A4 sheets, two 210 × 148 mm labels stacked per
' page, from the rows ue_query loads into the private DataSet. ue_query must run first: it stores
' the margins, fills ds with either three dummy test rows or the current login's queued slips
' joined to order, product, noshi and company data, and loads optional overlay shapes into
' fixprintdata. pd_PrintPage then renders one page per PrintPage event, starting at row key and
' advancing it past each row drawn. The fields key, il_page, pageStartKey, pagePreViewFlg and
' printStart carry the position between events, so a full preview pass records each page's first
' row and a later range print can jump straight to it.
Imports System.Drawing.Printing
''' <summary>
''' Holds the query result and the paging state shared by ue_query and pd_PrintPage; page starts
''' recorded in one pass on an instance are reused by later passes on the same instance.
''' </summary>
Public Class Cpt_A5_inkjet_collect_a4
    ''' <summary>
    ''' Filled by ue_query and read by pd_PrintPage through Tables(0) only, one row per label, in
    ''' the ORDER BY of the query.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to draw; each drawn row adds 1, a page that fills up
    ''' leaves it on the first row of the next page, and a finished run resets it to 0.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Page counter, incremented once for each page that is followed by another, set to FromPage on
    ''' a range jump, and reset to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and overwritten with il_page when a run ends, either
    ''' after the last row or after ToPage.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' First row index of each page, indexed by page number minus 1 and appended only while
    ''' pagePreViewFlg is True; five rows at two per page give 0, 2, 4.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' True until a run reaches the last row; while True each page's start row is recorded, and
    ''' once False the printer's page range is applied instead.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True at the start of a run; the FromPage jump happens only while it is True, and it is
    ''' cleared after the first page of a print so later pages continue from key.
    ''' </summary>
    Private printStart As Boolean = True
    ''' <summary>
    ''' Holds FromPage only to look up its start row in pageStartKey.
    ''' </summary>
    Private startno As Integer
    ''' <summary>
    ''' Millimetre offsets added directly to each DrawImage position; the text helper gets them
    ''' divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0  '左位置
    Public topmargin As Decimal = 0   '上位置
    ''' <summary>
    ''' Overlay items read from the fixb2print XML, each a ten-element array in the order prtno, x,
    ''' y, x1, y1, wid, heig, syurui, moji, mojisize; pd_PrintPage draws them on each label it
    ''' renders.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    ''' <summary>
    ''' Loads label rows and overlay data for the next print. test_flg True builds three dummy rows
    ''' from the m_company row of ClsGloval.gs_company instead of reading queued slips. If the
    ''' select fails the method returns before the overlay file is read, so fixprintdata keeps the
    ''' items of an earlier call.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim sql As String = ""

        ' Clear empties the rows of every table so a previous query's rows never mix with the new
        ' ones.
        ds.Clear()

        ' Each SELECT in this branch yields one row of full-width X placeholders with its print
        ' flags set; the three rows differ in toiawase, kogutisu, maisu, kibo_jikan (10, 20, 18),
        ' cool_kbn ('0', '1', '2') and siwake_cd, so each frame, time band and sorting-code case
        ' shows up once. All three read the real company columns, so no rows come back when
        ' gs_company has no m_company row.
        If test_flg Then
            '印字テスト
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf    '  tuika  '20180429
            sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' siwake_cd 'XXXXXXX' becomes 'XXXXXX' once pd_PrintPage drops its first character,
            ' which selects the short '00' barcode instead of the framed code.
            sql &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ' print_flg3 is '0', so only the first two product lines appear in test output.
            sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' daibiki_amount 54000 and tax 4000 give 54000 − 4000 = 50000, which meets the ≥ 50000
            ' test in pd_PrintPage, so the tax line is printed on test labels.
            sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql &= " From m_company "
            ' Single quotes in the company code are doubled before it is placed inside the SQL
            ' string literal.
            sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL keeps all three rows even where many columns are identical.
            sql &= "UNION ALL " & vbCrLf
            sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf    '  tuika  '20180429
            sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' cool_kbn '1' selects the reizo frame and small mark; kibo_jikan 20 falls in the
            ' 20–21 band.
            sql &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql &= " From m_company "
            sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql &= "UNION ALL " & vbCrLf
            sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' cool_kbn '2' selects the reito frame; kibo_jikan 18 falls in the 18–19 band, and
            ' siwake_cd '9994099' becomes '994099', printed as 99-40-99 and encoded as 09940990.
            sql &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql &= " From m_company "
            sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else

            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sql &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL keeps one missing address part from nulling the joined first line; add3
            ' becomes the second line.
            sql &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If KronekoB2 holds any collect product name, all three names come from KronekoB2,
            ' quantities become '0' so no ' × n' suffix prints, and all three print flags become
            ' '1'; otherwise names, quantities and each product's print_flg come from Buy_detail
            ' and m_syohin. The same test, combined length of the three ISNULL'd names ≤ 0, is
            ' repeated in all nine CASE expressions, so a change to it must be made in each.
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            sql &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            sql &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sql &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' A missing coolreito_reizokbn comes back as 0, and yprisize is exposed as hakosize.
            sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' tax: the base is KronekoB2.daihiki_amount when present, else the three product
            ' amounts plus soryo with nulls counted as 0, cast to numeric(15,3). With tax_kbn '1'
            ' the base already includes tax, so tax = base − base / (tax_rates + 1); otherwise tax
            ' = base × tax_rates. Both pass through dbo.hasusyori with hasusyori_kbn. Example:
            ' base 10800, tax_rates 0.08, tax_kbn '1' gives 10800 − 10000 = 800 before hasusyori.
            sql &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql &= " ( ( KronekoB2.daihiki_amount ) "
            sql &= "  / (m_company.tax_rates + 1))) else "
            sql &= " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            sql &= "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql &= " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql &= "  / (m_company.tax_rates + 1))) else "
            sql &= " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql &= "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base: with tax_kbn '1' it is the base unchanged,
            ' otherwise base plus hasusyori(base × tax_rates). Example: base 10000, tax_rates
            ' 0.08, tax_kbn not '1' gives 10000 + 800 = 10800 when hasusyori returns 800
            ' unchanged.
            sql &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            sql &= " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            sql &= " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            sql &= "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql &= " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            sql &= " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql &= "  * (m_company.tax_rates ))) end end daibiki_amount "   '20180628　代引き金額、消費税等出力文に追加
            ' Queue rows and slips match on company_cd, Denno and den_toroku_dt together.
            sql &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sql &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' row_no ties each queue row to one detail line, so one slip with several queued
            ' detail lines yields one label per line.
            sql &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sql &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sql &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is comma-joined with no ON clause and narrowed to one company in the
            ' WHERE, so every row carries that company's tax settings and sender details.
            sql &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the current SQL login are returned; gs_dentype has its quotes
            ' doubled like the company code.
            sql &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf

            sql &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the row order that key and pageStartKey index into; any other order
            ' would make recorded page starts point at different rows.
            sql &= "ORDER BY KronekoB2.auto_no"

        End If

        ' MySqlSelect fills ds; on False nothing further is loaded.
        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        'v1.3 20180502
        Try
            ' The company-specific fixb2print-<company>.xml in the application folder wins; the
            ' shared fixb2print.xml is read only when it is absent. When neither exists,
            ' fixprintdata is not cleared and keeps the items from an earlier call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml") = True Then
                ' Cleared only once a file has been found, just before it is read.
                fixprintdata.Clear()
                Dim xdt As New DataSet

                xdt = New DataSet

                ' ReadXml builds the tables from the file; only the first table is used below.
                xdt.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml")
                If xdt.Tables.Count > 0 Then
                    For Each row As DataRow In xdt.Tables(0).Rows
                        ' Only rows whose prtno is '240' are kept; rows with any other prtno are
                        ' skipped.
                        If Cmn.cmnModule.BlankCheckValue(row.Item("prtno"), Cmn.cmnModule.TypeS.Str).ToString = "240" Then
                            Dim column() As String = {}
                            ' The array order must match the indexes pd_PrintPage reads: 1–4
                            ' coordinates, 5 wid, 6 heig, 7 syurui, 8 moji, 9 mojisize. A missing
                            ' column makes row.Item throw, and the outer Catch swallows it,
                            ' leaving only the items added before that row.
                            column = {Cmn.cmnModule.BlankCheckValue(row.Item("prtno"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("x"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("y"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("x1"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("y1"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("wid"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("heig"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("syurui"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("moji"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("mojisize"), Cmn.cmnModule.TypeS.Str).ToString}
                            fixprintdata.Add(column)
                        End If
                    Next
                End If
                ' The DataSet is only a reader; the values live on in fixprintdata after it is
                ' disposed.
                xdt.Dispose()
            Else
                ' Fallback file shared by all companies, read and filtered the same way.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") = True Then
                    fixprintdata.Clear()
                    Dim xdt As New DataSet
                    xdt = New DataSet
                    xdt.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                    If xdt.Tables.Count > 0 Then
                        For Each row As DataRow In xdt.Tables(0).Rows
                            ' Same prtno '240' filter as the company-specific file.
                            If Cmn.cmnModule.BlankCheckValue(row.Item("prtno"), Cmn.cmnModule.TypeS.Str).ToString = "240" Then
                                Dim column() As String = {}
                                column = {Cmn.cmnModule.BlankCheckValue(row.Item("prtno"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("x"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("y"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("x1"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("y1"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("wid"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("heig"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("syurui"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("moji"), Cmn.cmnModule.TypeS.Str).ToString,
                                Cmn.cmnModule.BlankCheckValue(row.Item("mojisize"), Cmn.cmnModule.TypeS.Str).ToString}
                                ' Same ten-field layout as the company-specific branch, so both
                                ' files feed identical arrays.
                                fixprintdata.Add(column)
                            End If
                        Next
                    End If
                    xdt.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
        'v1.3 end

    End Sub

    ''' <summary>
    ''' Draws one A4 page with up to two labels starting at row key, then sets HasMorePages and the
    ''' paging fields for the next event. Each label repeats the destination and requester text in
    ''' several places: top left, again 7.9 units lower, again 10 units right of that copy, and once
    ''' more in the right-hand column from x 11.6, each copy with its own font and box sizes.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As PrintPageEventArgs) Handles pd.PrintPage
        ' The first preview page seeds pageStartKey with row 0 for page 1; later entries are
        ' appended at the end of each page.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' A range print starting after page 1 jumps to that page's first row using the preview's
        ' recorded starts; with starts 0, 2, 4, FromPage 3 sets key to 4 and il_page to 3.
        ' pageStartKey must already hold at least FromPage entries, so the preview must have
        ' reached that page; printStart limits the jump to the run's first page.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            startno = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey.Item(startno - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' From here the sizes and offsets of direct DrawImage calls are millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' c_listdraw wraps the PrintPage arguments and does all text, line and fill drawing below.
        Dim list As New cmn.c_listdraw
        With list

            .list = e

            ' Default font, also restored when the OKURIJOU/okuri_font INI entry comes back empty.
            Dim fontName As String = "ＭＳ ゴシック"
            cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", fontName)
            If fontName = "" Then fontName = "ＭＳ ゴシック"
            .SetFontType(fontName)

            Dim toiawase As String = ""
            Dim friki As String = ""
            Dim tmargin As Decimal = topmargin
            Dim lmargin As Decimal = leftmargin
            ' The helper gets positions in posX2/posY2 units, a tenth of the millimetre values
            ' DrawImage uses (posX2 * 10), so the millimetre margins are divided by 10 to match;
            ' topmargin 5 becomes 0.5.
            tmargin = (tmargin / 10)
            lmargin = (lmargin / 10)
            .setmargin(lmargin, tmargin)

            'define print range --------------------------------
            Dim topwidth1 As Decimal = 21      '上段横
            ' Vertical step between the two labels: 14.8 units, i.e. 148 mm, the height of each
            ' frame image.
            Dim topwidth2 As Decimal = 14.8      '上段横
            ' Top offset of the first label; with posY2 * 10 − 4 its frame starts 1 mm plus
            ' topmargin from the page top, and the second at 149 mm plus topmargin.
            Dim topheight As Decimal = 0.5     '上段縦
            Dim posX As Decimal = 0             '開始位置縦
            ' Labels per page; once y passes this the loop stops drawing.
            Dim pagex As Integer = 2      '１直の横枚数

            Dim posX2 As Decimal = posX    '画像縦
            ' posY2 is the top of the label being drawn, moved down by topwidth2 after the first
            ' label.
            Dim posY2 As Decimal = topheight    '画像横

            'begin print ---------------------------------------
            il_totalpage = 1
            Dim x, y As Integer
            x = 0
            ' y counts labels on this page from 1.
            y = 1
            Dim dr As DataRow
            ' The upper bound is read once; key advances separately and is left on the first
            ' undrawn row when the loop exits. With five rows the pages start at rows 0, 2 and 4,
            ' and page 3 draws only row 4.
            For x = key To ds.Tables(0).Rows.Count - 1

                dr = ds.Tables(0).Rows.Item(x)

                If y <= pagex Then

                    Dim coo_kbn As String = dr.Item("cool_kbn").ToString

                    ' '1' picks the reizo frame, '2' the reito frame, anything else, blank
                    ' included, the plain frame; each is drawn 210 × 148 mm, 4 mm above the label
                    ' origin.
                    Select Case coo_kbn
                        Case "1"
                            e.Graphics.DrawImage(My.Resources.FrameCollectReizoInkJetPrint, Convert.ToSingle((posX2 * 10) + leftmargin), Convert.ToSingle(((posY2 * 10) + topmargin) - 4), 210, 148)
                        Case "2"
                            e.Graphics.DrawImage(My.Resources.FrameCollectReitoInkJetPrint, Convert.ToSingle((posX2 * 10) + leftmargin), Convert.ToSingle(((posY2 * 10) + topmargin) - 4), 210, 148)
                        Case Else
                            e.Graphics.DrawImage(My.Resources.FrameCollectInkJetPrint, Convert.ToSingle((posX2 * 10) + leftmargin), Convert.ToSingle(((posY2 * 10) + topmargin) - 4), 210, 148)
                    End Select

                    ' The requester-copy frame lies inside the label, 5.05 mm right of the frame
                    ' and 95 mm below its top.
                    e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, Convert.ToSingle((posX2 * 10) + leftmargin) + 5.05F, Convert.ToSingle((posY2 * 10) + topmargin - 4 + 95), 99.5F, 53)

                    '振分表示-ラベル
                    Dim siwake_cd As String
                    If cmn.cmnModule.BlankCheckValue(dr.Item("siwake_cd").ToString, cmn.cmnModule.TypeS.Str) = "" Then
                        siwake_cd = ""
                    Else
                        ' Drops the first character and keeps the next six, so a non-blank
                        ' siwake_cd needs at least 7 characters for Substring; '9993999' gives
                        ' '993999'.
                        siwake_cd = dr.Item("siwake_cd").ToString.Substring(1, 6)
                    End If

                    If siwake_cd <> "" Then

                        ' A yellow box is filled first so the barcode and sorting text are drawn
                        ' on top of it.
                        .setbrushColor(Brushes.Yellow)
                        .wakufill(posX2 + 5.0, posY2, 3.9, 0.95)

                        ' A new NW7 barcode object is built for each label that has a sorting
                        ' code.
                        Dim bw As New GrapeCity.Win.BarCode.GcBarCode
                        bw.Type = GrapeCity.Win.BarCode.ValueType.BarType.Nw7
                        bw.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        bw.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                        ' The bars include a check digit and no human-readable caption; the
                        ' readable form is drawn separately below.
                        bw.CheckDigit = True
                        bw.Message = False
                        ' The six-X placeholder from the test row is encoded as '00'; any other
                        ' code gets a '0' on each side, so '993999' becomes '09939990'.
                        If siwake_cd = "XXXXXX" Then
                            bw.Value = "00"
                        Else
                            bw.Value = "0" & siwake_cd & "0"
                        End If
                        ' The barcode is rendered as a metafile and drawn 44 × 12.3 mm, 7 mm right
                        ' of and 1.5 mm above the label origin.
                        Dim im As Image = bw.CreateMetafile
                        '印刷
                        e.Graphics.DrawImage(im, Convert.ToSingle(((posX2 * 10) + leftmargin + 7)), Convert.ToSingle((posY2 * 10) + topmargin) - 1.5F, 44, 12.3F)

                        ' Splits the six characters into pairs, so '993999' prints as '99-39-99'.
                        Dim sw1 As String = siwake_cd.Substring(0, 2)
                        Dim sw2 As String = siwake_cd.Substring(2, 2)
                        Dim sw3 As String = siwake_cd.Substring(4, 2)
                        .stringLT(sw1 & "-" & sw2 & "-" & sw3, posX2 + 5.0, posY2, 26, 3.8, 1.2)

                        ' Rule drawn under the sorting-code box.
                        .line(posX2 + 5.1, posY2 + 0.9, posX2 + 4.2 + 4.7, posY2 + 0.9, 0.5)

                    End If

                    '届け先電話番号
                    Dim tel As String = ""
                    ' Three copies of the destination phone: top left, 7.9 units lower, and 10
                    ' units right of that second copy.
                    .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 1.15, 9.5, 3.5, 0.5)
                    .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 1.5 + 7.9, 9.5, 3.5, 0.5)
                    .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.7 + 10, posY2 + 1.7 + 7.9, 9.5, 3.5, 0.3)

                    '届け先郵便番号
                    If cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                        tel = ""
                    Else
                        ' Inserts a hyphen after the third character, so '1234567' prints as
                        ' '〒123-4567'; shorter values still print with whatever Mid returns.
                        tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
                    End If
                    .stringLT(tel, posX2 + 4.8, posY2 + 1.15, 9.5, 2, 0.5)
                    .stringLT(tel, posX2 + 4.6, posY2 + 1.5 + 7.9, 9.5, 2, 0.3)
                    .stringLT(tel, posX2 + 4.7 + 10, posY2 + 1.7 + 7.9, 9.5, 2, 0.3)

                    '届け先住所
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add2"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 1.6, posY2 + 1.6, 12, 5.2, 1)
                    .stringLT(tel, posX2 + 1.6, posY2 + 1.9 + 7.9, 12, 5.5, 0.8)
                    ' The third copy appends the company/care-of name as a third line, so that
                    ' copy gets no separate company line below.
                    .stringLT(tel + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name2"), cmn.cmnModule.TypeS.Str), posX2 + 1.7 + 10, posY2 + 1.9 + 7.95, 12, 4.5, 1.2)

                    '届け先会社名
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name2"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 1.6, posY2 + 2.6, 12, 5.2, 0.5)
                    .stringLT(tel, posX2 + 1.6, posY2 + 2.7 + 7.9, 12, 5.5, 0.4)

                    '届け先名
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
                    ' '001' adds 様, '002' 御中, '003' 先生, and any other value, blank included, falls
                    ' back to 様.
                    Select Case cmn.cmnModule.BlankCheckValue(dr.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                        Case "001"
                            tel = tel & "様"
                        Case "002"
                            tel = tel & "御中"
                        Case "003"
                            tel = tel & "先生"
                        Case Else
                            tel = tel & "様"
                    End Select
                    .stringLT(tel, posX2 + 1.6, posY2 + 3.1, 12, 6, 0.7)
                    .stringLT(tel, posX2 + 1.6, posY2 + 3.1 + 7.9, 10, 6, 0.5)
                    .stringLT(tel, posX2 + 1.7 + 10, posY2 + 3.1 + 7.9, 10, 6, 0.5)

                    '依頼主

                    tel = ""

                    ' IDs are compared as strings, so two nulls count as equal and take this
                    ' branch. When sender and recipient are the same customer, irai_print_kbn
                    ' chooses: '1' prints the customer's own data, '2' prints the company's phone,
                    ' zip, address, name and representative, and any other value leaves the
                    ' requester area empty.
                    If dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString Then
                        '依頼主=届け先
                        '依頼先電話番号
                        Dim irai_print_kbn As String = dr.Item("irai_print_kbn").ToString
                        Select Case irai_print_kbn
                            Case "1"
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 3.8, 10, 2.2, 0.3)
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.7 + 10, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)

                                '依頼先郵便番号
                                If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    tel = ""
                                Else
                                    tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                                End If
                                .stringLT(tel, posX2 + 4.6, posY2 + 3.8, 10, 1.2, 0.3)
                                .stringLT(tel, posX2 + 5.1, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)
                                .stringLT(tel, posX2 + 5.1 + 9, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)

                                '依頼主住所
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.1, 10, 4.2, 0.6)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.4 + 7.4, 10, 5, 0.6)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 4.4 + 7.4, 10, 4, 0.6)

                                '依頼主会社名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.7, 10, 4.2, 0.3)
                                .stringLT(tel, posX2 + 1.6, posY2 + 5.0 + 7.4, 10, 5, 0.3)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.0 + 7.4, 10, 4, 0.3)

                                '依頼主名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                                Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                                    Case "001"
                                        tel = tel & "様"
                                    Case "002"
                                        tel = tel & "御中"
                                    Case "003"
                                        tel = tel & "先生"
                                    Case Else
                                        tel = tel & "様"
                                End Select
                                .stringLT(tel, posX2 + 1.6, posY2 + 5, 10, 5, 0.4)
                                .stringLT(tel, posX2 + 1.6, posY2 + 5.3 + 7.4, 10, 7, 0.3)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.3 + 7.4, 10, 5, 0.3)
                            ' Company data stands in for the requester, in the same three copies
                            ' and positions as Case "1".
                            Case "2"
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 3.8, 10, 2.2, 0.3)
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.7 + 10, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)

                                '依頼先郵便番号
                                If cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    tel = ""
                                Else
                                    tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                                End If
                                .stringLT(tel, posX2 + 4.6, posY2 + 3.8, 10, 1.2, 0.3)
                                .stringLT(tel, posX2 + 5.1, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)
                                .stringLT(tel, posX2 + 5.1 + 9, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)

                                '依頼主住所
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("company_add2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.1, 10, 4.2, 0.6)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.4 + 7.4, 10, 5, 0.6)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 4.4 + 7.4, 10, 4, 0.6)

                                '依頼主会社名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 1.6, posY2 + 4.7, 10, 4.2, 0.3)
                                .stringLT(tel, posX2 + 1.6, posY2 + 5.0 + 7.4, 10, 5, 0.3)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.0 + 7.4, 10, 4, 0.3)

                                '依頼主名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                                .stringLT(tel, posX2 + 1.6, posY2 + 5, 10, 5, 0.4)
                                .stringLT(tel, posX2 + 1.6, posY2 + 5.3 + 7.4, 10, 7, 0.3)
                                .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.3 + 7.4, 10, 5, 0.3)

                        End Select


                    Else   'irai_id <> todoke_id

                        '依頼先電話番号
                        .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 3.8, 10, 2.2, 0.3)
                        .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.6, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)
                        .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 1.7 + 10, posY2 + 4.1 + 7.4, 10, 2.2, 0.3)

                        '依頼先郵便番号
                        If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        .stringLT(tel, posX2 + 4.6, posY2 + 3.8, 10, 1.2, 0.3)
                        .stringLT(tel, posX2 + 5.1, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)
                        .stringLT(tel, posX2 + 5.1 + 9, posY2 + 4.1 + 7.4, 10, 1.2, 0.3)

                        '依頼主住所
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 1.6, posY2 + 4.1, 10, 4.2, 0.6)
                        .stringLT(tel, posX2 + 1.6, posY2 + 4.4 + 7.4, 10, 5, 0.6)
                        .stringLT(tel, posX2 + 1.7 + 10, posY2 + 4.4 + 7.4, 10, 4, 0.6)

                        '依頼主会社名
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 1.6, posY2 + 4.7, 10, 4.2, 0.3)
                        .stringLT(tel, posX2 + 1.6, posY2 + 5 + 7.4, 10, 5, 0.3)
                        .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5 + 7.4, 10, 4, 0.3)

                        '依頼主名
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                        Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                tel = tel & "様"
                            Case "002"
                                tel = tel & "御中"
                            Case "003"
                                tel = tel & "先生"
                            Case Else
                                tel = tel & "様"
                        End Select
                        .stringLT(tel, posX2 + 1.6, posY2 + 5, 10, 5, 0.4)
                        .stringLT(tel, posX2 + 1.6, posY2 + 5.3 + 7.4, 10, 7, 0.3)
                        .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.3 + 7.4, 10, 5, 0.3)

                    End If

                    '品名印字
                    '**********************************************************************************************?
                    tel = ""
                    ' Each flagged product adds a line 'name × qty'; a zero quantity drops the
                    ' suffix, so name A with 3 gives 'A × 3', and a newline is added only after a
                    ' non-empty line so unflagged products leave no blank line.
                    If dr.Item("print_flg1").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                    End If
                    If dr.Item("print_flg2").ToString = "1" Then
                        If tel <> "" Then
                            tel = tel & vbNewLine
                        End If
                        tel = tel + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                    End If
                    If dr.Item("print_flg3").ToString = "1" Then
                        If tel <> "" Then
                            tel = tel & vbNewLine
                        End If
                        tel = tel + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                    End If

                    ' The combined product text prints in three copies with different box and font
                    ' sizes.
                    .stringLT(tel, posX2 + 1.6, posY2 + 5.5, 12, 4, 1.35)
                    .stringLT(tel, posX2 + 1.6, posY2 + 5.6 + 7.4, 12, 7, 0.8)
                    .stringLT(tel, posX2 + 1.7 + 10, posY2 + 5.6 + 7.4, 12, 6.5, 0.66)

                    '摘要印字
                    '**********************************************************************************************?
                    tel = ""
                    ' Notes print only in the first left-hand copy.
                    If dr.Item("tekiyo_print_kbn").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 1.6, posY2 + 6.7, 10, 4, 0.6)
                    End If

                    '熨斗印字
                    '**********************************************************************************************?
                    tel = ""
                    ' Noshi text likewise prints once on the left, just below the notes.
                    If dr.Item("nosi_print_kbn").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("nosi"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 1.6, posY2 + 7.2, 10, 2.6, 0.6)
                    End If

                    ' toiawase drives both the printed number and the two Code39 barcodes; when
                    ' blank neither is drawn.
                    Dim uke As String = cmn.cmnModule.BlankCheckValue(dr.Item("toiawase"), cmn.cmnModule.TypeS.Str)
                    Dim bw1 As GrapeCity.Win.BarCode.GcBarCode
                    Dim im1 As Image
                    If uke <> "" Then

                        ' toiawase needs at least 12 characters for these Substring calls; it
                        ' prints as three groups of four, so '111111111111' becomes
                        ' '1111-1111-1111'.
                        .stringLT(uke.Substring(0, 4) & "-" & uke.Substring(4, 4) & "-" & uke.Substring(8, 4), posX2 + 7.65, posY2 + 1.25, 10, 2.3, 0.5)
                        .stringLT(uke.Substring(0, 4) & "-" & uke.Substring(4, 4) & "-" & uke.Substring(8, 4), posX2 + 8.05, posY2 + 1.35 + 7.9, 8, 2.3, 0.5)
                        .stringLT(uke.Substring(0, 4) & "-" & uke.Substring(4, 4) & "-" & uke.Substring(8, 4), posX2 + 4.05 + 9, posY2 + 1.35 + 7.9, 8, 2.3, 0.5)

                        bw1 = New GrapeCity.Win.BarCode.GcBarCode
                        bw1.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                        ' The encoded value wraps toiawase in 'a' on both sides; the right-hand
                        ' barcode uses 'b' instead.
                        bw1.Value = "a" & dr.Item("toiawase").ToString & "a"
                        bw1.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        bw1.CheckDigit = False
                        bw1.MessageFont = New Font("Courier New", 7)

                        ' The barcode metafile is drawn 57 × 13 mm at 49 mm right and 76 mm down
                        ' from the label origin.
                        im1 = bw1.CreateMetafile
                        '印刷
                        e.Graphics.DrawImage(im1, Convert.ToSingle((posX2 * 10) + 49 + leftmargin), Convert.ToSingle((posY2 * 10) + 76 + topmargin), 57, 13)
                    End If

                    ' Receipt date as two-digit year, month and day; the year is left-padded to
                    ' four characters before characters 3–4 are taken, so a blank year prints two
                    ' spaces instead of throwing.
                    If dr.Item("ukedt_print_kbn").ToString = "1" Then

                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) & "年", posX2 + 8.4, posY2 + 1.65, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "月", posX2 + 9.1, posY2 + 1.65, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "日", posX2 + 9.8, posY2 + 1.65, 8, 0.4, 0.3)

                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) & "年", posX2 + 8.2, posY2 + 1.75 + 7.9, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "月", posX2 + 8.9, posY2 + 1.75 + 7.9, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "日", posX2 + 9.6, posY2 + 1.75 + 7.9, 8, 0.4, 0.3)
                    End If

                    ' Comparing a string with Nothing tests for an empty string, so a null
                    ' kibo_dt, whose ToString is '', skips the delivery date.
                    If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                        Dim kibo_dt As Date = Convert.ToDateTime(dr.Item("kibo_dt"))
                        .stringLT(kibo_dt.Month.ToString("00"), posX2 + 8.2, posY2 + 2.4, 11, 0.5, 0.5)
                        .stringLT("月", posX2 + 8.6, posY2 + 2.4, 11, 0.5, 0.5)
                        .stringLT(kibo_dt.Day.ToString("00"), posX2 + 9.0, posY2 + 2.4, 11, 0.5, 0.5)
                        .stringLT("日", posX2 + 9.4, posY2 + 2.4, 11, 0.5, 0.5)

                        .stringLT(kibo_dt.Month.ToString("00"), posX2 + 8.6, posY2 + 2.9 + 7.9, 11, 0.5, 0.5)
                        .stringLT("月", posX2 + 9, posY2 + 2.9 + 7.9, 11, 0.5, 0.5)
                        .stringLT(kibo_dt.Day.ToString("00"), posX2 + 9.2, posY2 + 3.3 + 7.9, 11, 0.5, 0.5)
                        .stringLT("日", posX2 + 9.6, posY2 + 3.3 + 7.9, 11, 0.5, 0.5)
                    End If

                    ' An empty or non-numeric kibo_jikan draws no time mark.
                    If dr.Item("kibo_jikan").ToString <> Nothing Then
                        If IsNumeric(dr.Item("kibo_jikan").ToString) Then
                            ' Int truncates, so '18.5' lands in the 18–19 band.
                            Dim ji As Object = Int(dr.Item("kibo_jikan").ToString)
                            ' Bands: 1–11 AM, 12–13 nothing, then 14–15, 16–17, 18–19 and 20–21
                            ' with their marks; any other number draws nothing. Each band draws a
                            ' 24 × 4 mm strip at (79, 29) mm and a 15 × 9 mm mark at (89, 117) mm.
                            If ji >= 1 AndAlso ji <= 11 Then
                                e.Graphics.DrawImage(My.Resources.AM_IJ02, Convert.ToSingle((posX2 * 10) + 79 + leftmargin), Convert.ToSingle(posY2 * 10) + 29 + Convert.ToSingle(topmargin), 24, 4)
                                e.Graphics.DrawImage(My.Resources.AM_IJ01, Convert.ToSingle((posX2 * 10) + 89 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                            ElseIf ji >= 12 AndAlso ji <= 13 Then
                            ElseIf ji >= 14 AndAlso ji <= 15 Then
                                e.Graphics.DrawImage(My.Resources._1416_IJ02, Convert.ToSingle((posX2 * 10) + 79 + leftmargin), Convert.ToSingle(posY2 * 10) + 29 + Convert.ToSingle(topmargin), 24, 4)
                                e.Graphics.DrawImage(My.Resources._1416_IJ01, Convert.ToSingle((posX2 * 10) + 89 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                            ElseIf ji >= 16 AndAlso ji <= 17 Then
                                e.Graphics.DrawImage(My.Resources._1618_IJ02, Convert.ToSingle((posX2 * 10) + 79 + leftmargin), Convert.ToSingle(posY2 * 10) + 29 + Convert.ToSingle(topmargin), 24, 4)
                                e.Graphics.DrawImage(My.Resources._1618_IJ01, Convert.ToSingle((posX2 * 10) + 89 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                            ElseIf ji >= 18 AndAlso ji <= 19 Then
                                e.Graphics.DrawImage(My.Resources._1820_IJ02, Convert.ToSingle((posX2 * 10) + 79 + leftmargin), Convert.ToSingle(posY2 * 10) + 29 + Convert.ToSingle(topmargin), 24, 4)
                                e.Graphics.DrawImage(My.Resources._1820_IJ01, Convert.ToSingle((posX2 * 10) + 89 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                            ElseIf ji >= 20 AndAlso ji <= 21 Then
                                e.Graphics.DrawImage(My.Resources._2021_IJ02, Convert.ToSingle((posX2 * 10) + 79 + leftmargin), Convert.ToSingle(posY2 * 10) + 29 + Convert.ToSingle(topmargin), 24, 4)
                                e.Graphics.DrawImage(My.Resources._2021_IJ01, Convert.ToSingle((posX2 * 10) + 89 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                            Else
                            End If
                        End If
                    End If

                    ' The total prints with thousands separators, 54000 as '54,000', in two
                    ' places; a null or non-numeric daibiki_amount throws in Convert.ToInt64 and
                    ' both copies are silently skipped while the rest of the label still prints.
                    Try
                        '代引き金額印刷
                        .stringRC(Convert.ToInt64(dr.Item("daibiki_amount")).ToString("#,##0"), posX2 + 7.6, posY2 + 3.5, 2.1, 0.8, 11)  '合計金額

                        .stringRC(Convert.ToInt64(dr.Item("daibiki_amount")).ToString("#,##0"), posX2 + 8.6 + 9.2, posY2 + 2.0 + 7.85, 2.05, 0.8, 11)
                    Catch ex As Exception

                    End Try
                    ' The tax line prints only when daibiki_amount minus tax is at least 50000:
                    ' 54000 − 4000 = 50000 prints it, a difference of 49999 does not, and a failed
                    ' conversion skips it.
                    Try
                        '消費税印刷
                        If (Convert.ToInt64(dr.Item("daibiki_amount")) - Convert.ToInt64(dr.Item("tax"))) >= 50000 Then
                            .stringLC("消費税額等 ", posX2 + 8.9 + 9.2, posY2 + 2.0 + 8.42, 5, 2.1, 0.5)
                            .stringRC(Convert.ToInt64(dr.Item("tax")).ToString("#,##0"), posX2 + 8.9 + 8.9, posY2 + 2.0 + 8.42, 2.3, 0.5, 7)
                        End If
                    Catch ex As Exception

                    End Try
                    ' The payment-method text is a literal drawn on every label regardless of row
                    ' data.
                    .stringLT("現金", posX2 + 7.0, posY2 + 4.05, 6, 4.6, 1.5)

                    'コレクト 　v1.2　20180815 新様式に関する依頼文書
                    .setbrushColor(New SolidBrush(Color.FromArgb(230, 66, 148)))
                    ' コレクト is drawn one katakana at a time, each 0.3 units lower, in the pink
                    ' brush (230, 66, 148), so the word reads vertically.
                    .stringLT("コ", posX2 + 0.7, posY2 + 5.3 + 7.4, 10, 7, 0.3)
                    .setbrushColor(New SolidBrush(Color.FromArgb(230, 66, 148)))
                    .stringLT("レ", posX2 + 0.7, posY2 + 5.6 + 7.4, 10, 7, 0.3)
                    .setbrushColor(New SolidBrush(Color.FromArgb(230, 66, 148)))
                    .stringLT("ク", posX2 + 0.7, posY2 + 5.9 + 7.4, 10, 7, 0.3)
                    .setbrushColor(New SolidBrush(Color.FromArgb(230, 66, 148)))
                    .stringLT("ト", posX2 + 0.7, posY2 + 6.2 + 7.4, 10, 7, 0.3)
                    'コレクト　v1.2　end


                    Select Case dr.Item("cool_kbn").ToString
                        ' Small cool-delivery marks at (73, 117) mm follow the same cool_kbn codes
                        ' as the frame; any other value draws none.
                        Case "1"
                            e.Graphics.DrawImage(My.Resources.reizo_small, Convert.ToSingle((posX2 * 10) + 73 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                        Case "2"
                            e.Graphics.DrawImage(My.Resources.reito_small, Convert.ToSingle((posX2 * 10) + 73 + leftmargin), Convert.ToSingle((posY2 * 10) + 117 + topmargin), 15, 9)
                        Case Else
                    End Select

                    'LCD
                    tel = ""
                    ' LCD prints once near the left copies and once lower right within the left
                    ' part.
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("lcd"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 2.2, posY2 + 8.0, 7, 1, 0.3)
                    .stringLT(tel, posX2 + 9.3, posY2 + 8.43 + 5.2, 7, 1, 0.3)

                    '電話番号
                    .stringLT("0120-01-9625", posX2 + 5.4, posY2 + 8.45 + 5.2, 8, 2.2, 0.4)
                    .stringLT("TEL.03-6671-8080", posX2 + 1.6 + 9.8, posY2 + 8.5 + 5.2, 8, 1.5, 0.3)

                    '30日後
                    Dim ted As Date = Date.Today.AddDays(29)
                    ' Deadline is the print-time date plus 29 days, not any row field; printed on
                    ' the 1st of a 31-day month it shows the 30th.
                    .stringLT(ted.Year.ToString.Substring(2, 2) & "年" & ted.Month.ToString("00") & "月" & ted.Day.ToString("00") & "日迄", posX2 + 2.8, posY2 + 7.7, 7, 2.2, 0.4)

                    '電話番号2
                    .stringLC("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), posX2 + 11.6, posY2 + 0.1, 9.5, 6.5, 0.5)

                    '郵便番号
                    tel = ""
                    ' Right-hand column from x 11.6: destination zip, address, company and name
                    ' once each, with the phone and zip drawn through stringLC.
                    If cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                        tel = ""
                    Else
                        tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
                    End If
                    .stringLC(tel, posX2 + 14.8, posY2 + 0.1, 9.5, 6.5, 0.5)

                    '住所
                    tel = ""
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add2"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 11.6, posY2 + 0.6, 12, 5.8, 1.1)

                    '届け先会社名
                    tel = ""
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name2"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 11.6, posY2 + 1.7, 11, 6.5, 0.5)

                    '届け先名
                    tel = ""
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
                    ' Same honorific mapping as the left copies: '001' 様, '002' 御中, '003' 先生,
                    ' anything else 様.
                    Select Case cmn.cmnModule.BlankCheckValue(dr.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                        Case "001"
                            tel = tel & "様"
                        Case "002"
                            tel = tel & "御中"
                        Case "003"
                            tel = tel & "先生"
                        Case Else
                            tel = tel & "様"
                    End Select
                    .stringLT(tel, posX2 + 11.6, posY2 + 2.2, 12, 6.5, 0.5)

                    '依頼主

                    tel = ""

                    ' Same sender-equals-recipient rule as the left part, one copy each here; Case
                    ' Else draws nothing.
                    If dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString Then
                        '依頼主=届け先
                        '依頼先電話番号
                        Dim irai_print_kbn As String = dr.Item("irai_print_kbn").ToString
                        Select Case irai_print_kbn
                            Case "1"
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 11.6, posY2 + 2.7, 12, 2.2, 0.3)

                                '依頼先郵便番号
                                If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    tel = ""
                                Else
                                    tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                                End If
                                .stringLT(tel, posX2 + 14.4, posY2 + 2.7, 12, 1.2, 0.3)

                                '依頼主住所
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 11.6, posY2 + 3.0, 12, 6, 0.7)

                                '依頼主会社名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 11.6, posY2 + 3.7, 11, 6, 0.4)

                                '依頼主名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                                Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                                    Case "001"
                                        tel = tel & "様"
                                    Case "002"
                                        tel = tel & "御中"
                                    Case "003"
                                        tel = tel & "先生"
                                    Case Else
                                        tel = tel & "様"
                                End Select
                                .stringLT(tel, posX2 + 11.6, posY2 + 4.1, 12, 6, 0.4)
                            ' Company data again replaces the requester, with the representative
                            ' name printed without an honorific.
                            Case "2"

                                '依頼先電話番号
                                .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), posX2 + 11.6, posY2 + 2.7, 12, 2.2, 0.3)

                                '依頼先郵便番号
                                If cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    tel = ""
                                Else
                                    tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                                End If
                                .stringLT(tel, posX2 + 14.4, posY2 + 2.7, 12, 1.2, 0.3)

                                '依頼主住所
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("company_add2"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 11.6, posY2 + 3.0, 12, 6, 0.7)

                                '依頼主会社名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str)
                                .stringLT(tel, posX2 + 11.6, posY2 + 3.7, 11, 6, 0.4)

                                '依頼主名
                                tel = cmn.cmnModule.BlankCheckValue(dr.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                                .stringLT(tel, posX2 + 11.6, posY2 + 4.1, 12, 6, 0.4)
                            Case Else
                        End Select
                    Else   'irai_id <> todoke_id

                        '依頼先電話番号
                        .stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), posX2 + 11.6, posY2 + 2.7, 12, 2.2, 0.3)

                        '依頼先郵便番号
                        If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        .stringLT(tel, posX2 + 14.4, posY2 + 2.7, 12, 1.2, 0.3)

                        '依頼主住所
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbNewLine + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 11.6, posY2 + 3.0, 12, 6, 0.7)

                        '依頼主会社名
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 11.6, posY2 + 3.7, 11, 6, 0.4)

                        '依頼主名
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                        Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                tel = tel & "様"
                            Case "002"
                                tel = tel & "御中"
                            Case "003"
                                tel = tel & "先生"
                            Case Else
                                tel = tel & "様"
                        End Select
                        .stringLT(tel, posX2 + 11.6, posY2 + 4.1, 12, 6, 0.4)

                    End If

                    '品名印字
                    '**********************************************************************************************?
                    tel = ""
                    ' Unlike the left part, each product has its own fixed line at 4.4, 4.7 and
                    ' 5.0, so an unflagged product leaves a gap instead of closing up.
                    If dr.Item("print_flg1").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 11.6, posY2 + 4.4, 8, 8, 0.5)
                    End If
                    '品名2印字
                    '**********************************************************************************************?
                    tel = ""
                    If dr.Item("print_flg2").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 11.6, posY2 + 4.7, 8, 8, 0.5)
                    End If
                    '品名3印字
                    '**********************************************************************************************?
                    tel = ""
                    If dr.Item("print_flg3").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                        .stringLT(tel, posX2 + 11.6, posY2 + 5.0, 8, 4, 0.3)
                    End If

                    '摘要印字
                    '**********************************************************************************************?
                    tel = ""
                    ' Notes and noshi share one line here: with both flags set it reads tekiyo, a
                    ' space, then nosi; with only the noshi flag the text starts with a space.
                    If dr.Item("tekiyo_print_kbn").ToString = "1" Then
                        tel = cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
                    End If
                    '熨斗印字
                    '**********************************************************************************************?
                    If dr.Item("nosi_print_kbn").ToString = "1" Then
                        tel = tel + " " + cmn.cmnModule.BlankCheckValue(dr.Item("nosi"), cmn.cmnModule.TypeS.Str)
                    End If

                    .stringLT(tel, posX2 + 11.6, posY2 + 5.3, 8, 5.6, 0.3)

                    'toiawase
                    Dim bw2 As GrapeCity.Win.BarCode.GcBarCode
                    Dim im2 As Image
                    If uke <> "" Then
                        ' Right-hand copy of the formatted tracking number, with the same
                        ' 12-character requirement.
                        .stringLC(uke.Substring(0, 4) & "-" & uke.Substring(4, 4) & "-" & uke.Substring(8, 4), posX2 + 17.7, posY2 + 0.15, 10, 2.3, 0.5)

                        bw2 = New GrapeCity.Win.BarCode.GcBarCode
                        bw2.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                        ' Value carries the 'b' markers while MessageVal gets the bare number, so
                        ' the caption text differs from the encoded value.
                        bw2.Value = "b" & dr.Item("toiawase").ToString & "b"
                        bw2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        bw2.CheckDigit = False
                        bw2.MessageFont = New Font("Courier New", 7)
                        bw2.MessageVal = dr.Item("toiawase").ToString

                        ' Drawn 56 × 11.5 mm at (146, 56) mm from the label origin.
                        im2 = bw2.CreateMetafile
                        '印刷
                        e.Graphics.DrawImage(im2, Convert.ToSingle((posX2 * 10) + 146 + leftmargin), Convert.ToSingle((posY2 * 10) + 56 + topmargin), 56, 11.5F)
                    End If

                    ' Receipt date for the right column, padded the same way as the left copies.
                    If dr.Item("ukedt_print_kbn").ToString = "1" Then

                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) & "年", posX2 + 18.4, posY2 + 0.6, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "月", posX2 + 19, posY2 + 0.6, 8, 0.4, 0.3)
                        .stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " ") & "日", posX2 + 19.55, posY2 + 0.6, 8, 0.4, 0.3)
                    End If

                    ' Delivery date for the right column, skipped when kibo_dt is null or empty as
                    ' on the left.
                    If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                        Dim kibo_dt As Date = Convert.ToDateTime(dr.Item("kibo_dt"))
                        .stringLT(kibo_dt.Month.ToString("00"), posX2 + 18.8, posY2 + 1.8, 11, 0.5, 0.5)
                        .stringLT("月", posX2 + 19.2, posY2 + 1.8, 11, 0.5, 0.5)
                        .stringLT(kibo_dt.Day.ToString("00"), posX2 + 19.45, posY2 + 2.25, 11, 0.5, 0.5)
                        .stringLT("日", posX2 + 19.8, posY2 + 2.25, 11, 0.5, 0.5)
                    End If



                    If dr.Item("kibo_jikan").ToString <> Nothing Then
                        If IsNumeric(dr.Item("kibo_jikan").ToString) Then
                            ' Int truncates here too, so the right column always matches the left
                            ' band.
                            Dim ji As Object = Int(dr.Item("kibo_jikan").ToString)
                            ' Same bands as the left part but drawn as a 20 × 20 mm mark at (181,
                            ' 68) mm and a 15 × 9 mm mark at (188, 27) mm; 12–13 and out-of-range
                            ' values draw nothing.
                            If ji >= 1 AndAlso ji <= 11 Then
                                e.Graphics.DrawImage(My.Resources.AM, Convert.ToSingle((posX2 * 10) + 181 + leftmargin), Convert.ToSingle((posY2 * 10) + 68 + topmargin), 20, 20)
                                e.Graphics.DrawImage(My.Resources.AM_IJ01, Convert.ToSingle((posX2 * 10) + 188 + leftmargin), Convert.ToSingle((posY2 * 10) + 27 + topmargin), 15, 9)
                            ElseIf ji >= 12 AndAlso ji <= 13 Then
                            ElseIf ji >= 14 AndAlso ji <= 15 Then
                                e.Graphics.DrawImage(My.Resources._1416, Convert.ToSingle((posX2 * 10) + 181 + leftmargin), Convert.ToSingle((posY2 * 10) + 68 + topmargin), 20, 20)
                                e.Graphics.DrawImage(My.Resources._1416_IJ01, Convert.ToSingle((posX2 * 10) + 188 + leftmargin), Convert.ToSingle((posY2 * 10) + 27 + topmargin), 15, 9)
                            ElseIf ji >= 16 AndAlso ji <= 17 Then
                                e.Graphics.DrawImage(My.Resources._1618, Convert.ToSingle((posX2 * 10) + 181 + leftmargin), Convert.ToSingle((posY2 * 10) + 68 + topmargin), 20, 20)
                                e.Graphics.DrawImage(My.Resources._1618_IJ01, Convert.ToSingle((posX2 * 10) + 188 + leftmargin), Convert.ToSingle((posY2 * 10) + 27 + topmargin), 15, 9)
                            ElseIf ji >= 18 AndAlso ji <= 19 Then
                                e.Graphics.DrawImage(My.Resources._1820, Convert.ToSingle((posX2 * 10) + 181 + leftmargin), Convert.ToSingle((posY2 * 10) + 68 + topmargin), 20, 20)
                                e.Graphics.DrawImage(My.Resources._1820_IJ01, Convert.ToSingle((posX2 * 10) + 188 + leftmargin), Convert.ToSingle((posY2 * 10) + 27 + topmargin), 15, 9)
                            ElseIf ji >= 20 AndAlso ji <= 21 Then
                                e.Graphics.DrawImage(My.Resources._2021, Convert.ToSingle((posX2 * 10) + 181 + leftmargin), Convert.ToSingle((posY2 * 10) + 68 + topmargin), 20, 20)
                                e.Graphics.DrawImage(My.Resources._2021_IJ01, Convert.ToSingle((posX2 * 10) + 188 + leftmargin), Convert.ToSingle((posY2 * 10) + 27 + topmargin), 15, 9)
                            Else
                            End If

                        End If
                    End If

                    'LCD
                    tel = ""
                    ' LCD once more in the right column.
                    tel = cmn.cmnModule.BlankCheckValue(dr.Item("lcd"), cmn.cmnModule.TypeS.Str)
                    .stringLT(tel, posX2 + 19.35, posY2 + 3.85, 7, 1, 0.3)

                    '電話番号
                    .stringLT("0120-01-9625", posX2 + 12.2, posY2 + 5.65, 8, 2.2, 0.4)

                    ' Overlay items are drawn on each label, offset by posX2/posY2, so XML
                    ' coordinates are relative to the label's top-left in helper units.
                    If fixprintdata.Count > 0 Then
                        Try
                            For Each formdata As String() In fixprintdata

                                Dim px As Decimal = 0
                                Dim py As Decimal = 0
                                Dim px1 As Decimal = 0
                                Dim py1 As Decimal = 0
                                Dim wid As Decimal
                                ' syurui is compared in upper case, so 'line' and 'LINE' match;
                                ' values other than LINE, PIE and MOJI are skipped.
                                Select Case formdata(7).ToUpper
                                    Case "LINE"
                                        Try
                                            ' x/y become the start point and x1/y1 the end point,
                                            ' each shifted by the label position.
                                            px = Convert.ToDecimal(formdata(1))
                                            px = posX2 + px
                                            px1 = Convert.ToDecimal(formdata(3))
                                            px1 = posX2 + px1
                                            py = Convert.ToDecimal(formdata(2))
                                            py = posY2 + py
                                            py1 = Convert.ToDecimal(formdata(4))
                                            py1 = posY2 + py1
                                            ' wid is parsed as Double and stored in a Decimal; a
                                            ' bad number in any field skips just this item through
                                            ' the inner Catch.
                                            wid = Convert.ToDouble(formdata(5))

                                            .line(px, py, px1, py1, wid)
                                        Catch ex As Exception

                                        End Try

                                    Case "PIE"
                                        Try
                                            px = Convert.ToDecimal(formdata(1))
                                            px = posX2 + px
                                            px1 = Convert.ToDecimal(formdata(3))
                                            px1 = posX2 + px1
                                            py = Convert.ToDecimal(formdata(2))
                                            py = posY2 + py
                                            py1 = Convert.ToDecimal(formdata(4))
                                            py1 = posY2 + py1
                                            wid = Convert.ToDouble(formdata(5))

                                            ' PIE uses the same five parsed values as LINE, passed
                                            ' in the same order.
                                            .pie(px, py, px1, py1, wid)
                                        Catch ex As Exception

                                        End Try

                                    Case "MOJI"
                                        Try
                                            px = Convert.ToDecimal(formdata(1))
                                            px = posX2 + px
                                            py = Convert.ToDecimal(formdata(2))
                                            py = posY2 + py
                                            ' An empty wid draws the text with width and height 0;
                                            ' otherwise wid and heig give the box. mojisize goes
                                            ' in the fourth argument, the slot other stringLT
                                            ' calls fill with sizes such as 12 or 9.5.
                                            If formdata(5) = "" Then
                                                .stringLT(formdata(8), px, py, Convert.ToDecimal(formdata(9)), 0, 0)
                                            Else
                                                .stringLT(formdata(8), px, py, Convert.ToDecimal(formdata(9)), CDec(formdata(5)), CDec(formdata(6)))
                                            End If
                                        Catch ex As Exception

                                        End Try

                                End Select

                            Next
                        Catch ex As Exception

                        End Try

                    End If
                Else
                    ' A third row reached on a full page: leave the loop without counting it, so
                    ' key stays on that row for the next page.
                    Exit For
                End If
                '改行
                y += 1
                ' Moves down only while another label still fits; after the second label posY2 is
                ' left where it is.
                If y <= pagex Then
                    ' 148 mm below the first label.
                    posY2 += topwidth2
                End If

                '開始位置(y)の記憶
                key += 1
            Next
            '現在ケースの情報設定
            If key <= ds.Tables(0).Rows.Count - 1 Then
                ' Rows remain: count the page and request another PrintPage event.
                il_page += 1
                'すでに表示しているで無ければ保存する
                e.HasMorePages = True
                ' During preview the next page's first row is recorded, building pageStartKey's
                ' per-page entries.
                If pagePreViewFlg Then pageStartKey.Add(key)
                If pagePreViewFlg = False Then
                    ' In a real print the run goes on when all pages are wanted or the next page
                    ' is still within ToPage. FromPage 2, ToPage 2 over five rows draws rows 2 and
                    ' 3, il_page becomes 3, and the run stops here.
                    If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                        ' Clearing printStart keeps the next page from jumping back to FromPage's
                        ' start row.
                        printStart = False
                    Else
                        ' Past ToPage: stop and reset key and il_page as at the end of data;
                        ' pagePreViewFlg is already False here.
                        e.HasMorePages = False
                        '開始位置(y)の初期化
                        key = 0
                        il_totalpage = il_page
                        il_page = 1
                        printStart = True
                    End If
                End If
            Else
                '開始位置(y)の初期化
                e.HasMorePages = False
                ' All rows drawn: reset key and il_page so the next run starts at row 0 and
                ' records a fresh page count.
                key = 0
                il_totalpage = il_page
                il_page = 1
                ' Ends preview mode, so later runs apply page ranges and no longer append to
                ' pageStartKey.
                pagePreViewFlg = False
                printStart = True
            End If


        End With
    End Sub

End Class
