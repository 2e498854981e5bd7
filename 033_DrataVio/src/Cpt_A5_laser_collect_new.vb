' Loads shipping-slip rows from the database, or three fixed sample rows in test mode, and prints
' one A5 slip per row with frame images, addresses, product lines, amounts and GrapeCity barcodes.
' ue_query must run first: it fills the shared DataSet ds and the list of extra drawing commands
' read from fixb2print.xml. pd_PrintPage then handles the PrintPage event and draws the row at
' index key. It moves key forward one row per page, so the field key carries the position from one
' page to the next. A first pass with pagePreViewFlg set records each page's starting row in
' pageStartKey, and a later print of a page range jumps to those rows.
Imports cmn
Imports cmn.cmnModule
Imports cmn.BaseCellLinkDef
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports GrapeCity.Win.BarCode
Imports System.Web.UI.WebControls
Imports System.Drawing
Imports System.Data.SqlClient

Public Class Cpt_A5_laser_collect_new
    ''' <summary>
    ''' Result of the last ue_query, shared with pd_PrintPage, which reads only Tables(0); each row
    ''' becomes one printed page.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the row the next PrintPage call draws; set back to 0 once the
    ''' last row or the last requested page has been printed.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being printed; reset to 1 when a job ends and advanced by one for each
    ''' further page.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of each page and to the final page count when a job ends.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Starting row index for each page, filled during the preview pass: entry n-1 holds the row
    ''' that page n starts on. Because every page prints exactly one row, entry n-1 equals n-1.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first job has run to the last row, so only that first complete pass records
    ''' pageStartKey; later jobs are treated as real prints that honour the printer's page range.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only on the first page of a job, so the jump to FromPage happens once per job and not
    ''' on every later page.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins in millimetres, applied both to direct DrawImage calls and, divided by 10, to the
    ''' c_listdraw helper.
    ''' </summary>
    Public leftmargin As Decimal = 0.0
    Public topmargin As Decimal = 0.0

    ''' <summary>
    ''' Extra drawing commands from fixb2print.xml, each a 10-element string array: prtno, x, y, x1,
    ''' y1, wid, heig, syurui, moji, mojisize. They are redrawn on every page.
    ''' </summary>
    Dim fixprintdata As New Generic.List(Of String())

    ''' <summary>
    ''' Stores the margins, fills ds with the slip rows, then reloads the extra drawing commands.
    ''' test_flg selects three synthetic rows built from the company master in place of real data,
    ''' so a layout can be checked without pending slips.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sql As String

        leftmargin = leftm
        topmargin = topm

        sql = ""
        ' Clearing first keeps rows from an earlier query from being printed again along with the
        ' new ones.
        ds.Clear()
        ' Test mode: three SELECTs joined by UNION ALL, each returning one constant row per
        ' matching m_company record. Only the company columns come from the table, so an unknown
        ' company code yields no rows.
        If test_flg Then
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql = sql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql = sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql = sql & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal.
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' The second and third sample rows change the tracking number, piece counts, delivery
            ' time band, cool category, sort code and two print flags. Together with the first
            ' row, they exercise the 午前中, 19～21時 and 18～20時 time labels, plain, 冷蔵 and 冷凍 boxes,
            ' and both the "XXXXXX" and numeric sort-code barcodes.
            sql = sql & "UNION ALL " & vbCrLf
            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql = sql & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql = sql & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql = sql & "UNION ALL " & vbCrLf
            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql = sql & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql = sql & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Real data: one row per KronekoB2 entry, with requester (Buy) and recipient
            ' (Buy_detail) details, product print flags, the noshi name and company details. The
            ' column aliases match the test branch so pd_PrintPage can read either result the same
            ' way.
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql = sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql = sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql = sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql = sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sql = sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' The two address parts are joined with ISNULL so that a missing part becomes an empty
            ' string and does not turn the whole address into NULL.
            sql = sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql = sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql = sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql = sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql = sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql = sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql = sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' When all three daihiki_Syoname columns are NULL or empty, their combined length is 0
            ' and the Buy_detail product name, quantity and m_syohin print flag are used.
            ' Otherwise the daihiki name is printed with quantity '0' and print flag '1'. The zero
            ' quantity makes pd_PrintPage leave off the " × n" suffix.
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            sql = sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sql = sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' tax: with KronekoB2.daihiki_amount present, that amount is used, otherwise the sum
            ' of the three product amounts plus soryo, each cast to numeric(15,3) with NULL
            ' treated as 0. With tax_kbn '1' the tax is extracted from the amount: 11000 at
            ' tax_rates 0.10 gives 11000 - 11000/1.1 = 1000. With any other tax_kbn it is added on
            ' top: 10000 × 0.10 = 1000. Both results pass through dbo.hasusyori with
            ' hasusyori_kbn.
            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql = sql & " ( ( KronekoB2.daihiki_amount ) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "
            sql = sql & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            sql = sql & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql = sql & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "
            sql = sql & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql = sql & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base amount. With tax_kbn '1' it is printed as is,
            ' because tax is already included. Otherwise the hasusyori-processed tax is added, so
            ' a base of 10000 at 0.10 becomes 10000 plus the processed 1000.
            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            sql = sql & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            sql = sql & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql = sql & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' Every join is LEFT OUTER, so a KronekoB2 row with no matching Buy, detail, product
            ' or noshi still prints, with those columns NULL. Buy_detail is matched on row_no, so
            ' each KronekoB2 row pairs with a single detail line.
            sql = sql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sql = sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql = sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql = sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sql = sql & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by a comma with no join condition, which adds its columns to
            ' every row. The WHERE clause limits it to the current company, so rows are not
            ' multiplied.
            sql = sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the current login (SYSTEM_USER) and the current document type
            ' are printed. gs_dentype is quote-escaped like the company code.
            sql = sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql = sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the page order, which pageStartKey relies on when a page range is
            ' reprinted.
            sql = sql & "ORDER BY KronekoB2.auto_no"
        End If
        ' When the query fails, the method returns before the XML is read, so fixprintdata keeps
        ' whatever an earlier call loaded.
        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        Try

            ' The extra drawing list is optional. It is cleared and rebuilt only when
            ' fixb2print.xml exists beside the executable. Any exception while reading it is
            ' swallowed, leaving the entries added up to that point.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then

                fixprintdata.Clear()

                Dim dsPrint As New DataSet

                dsPrint = New DataSet
                dsPrint.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")

                If dsPrint.Tables.Count > 0 Then

                    For Each row As DataRow In dsPrint.Tables(0).Rows

                        ' Only entries whose prtno is "152" belong to this slip layout; rows for
                        ' other layouts in the same file are skipped.
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "152" Then

                            Dim data As String()
                            ' Each column is read through BlankCheckValue as a string, so
                            ' pd_PrintPage must convert x, y, wid, heig and mojisize itself and
                            ' handle text that is not numeric.
                            data = CType(Array.CreateInstance(GetType(String), 10), String())

                            data(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            data(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            data(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            data(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            data(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString

                            data(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            data(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString

                            data(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            data(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            data(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(data)

                        End If

                    Next

                End If
                dsPrint.Dispose()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws one slip per call, for the row at key, then decides whether another page follows.
    ''' Across calls, state lives in key, il_page, pageStartKey, pagePreViewFlg and printStart.
    ''' During the preview pass it records page starts, and during a real print it limits output to
    ''' the requested FromPage..ToPage range.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first page of the preview pass, page 1 is recorded as starting at row 0.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' For a page range starting after page 1, the first call jumps straight to that page's
        ' recorded start row. printStart is cleared later so the jump is not repeated on following
        ' pages.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And _
            e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then

            Dim index As Integer

            index = e.PageSettings.PrinterSettings.FromPage
            ' FromPage 3 reads pageStartKey(2), which is 2 because each page holds one row, so
            ' printing begins with the third row and il_page becomes 3.
            key = CInt(pageStartKey.Item(index - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage

        End If

        ' All direct Graphics calls on this page are in millimetres; the frame image sizes 210 ×
        ' 148 are the A5 landscape page.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim list As New c_listdraw
        list.list = e
        Dim str_font As String

        str_font = "ＭＳ ゴシック"
        ' str_font is set to the default before the INI lookup (section OKURIJOU, key okuri_font)
        ' and reset to it if the lookup leaves it empty, so the helper always gets a font name.
        GetIniFile("OKURIJOU", "okuri_font", str_font)
        If str_font = "" Then
            str_font = "ＭＳ ゴシック"
        End If
        list.SetFontType(str_font)

        Dim i As Integer
        Dim hyoji_denno As String
        Dim baai_denno As String

        Dim y_top As Decimal
        Dim left As Decimal
        Dim sql As String

        hyoji_denno = ""
        baai_denno = ""

        y_top = topmargin 'Topマージン
        left = leftmargin  '左マージン

        ' The helper is given the margins divided by 10, while DrawImage calls below use x_left *
        ' 10 + leftmargin in millimetres. For example, a 5 mm top margin is passed to setmargin as
        ' 0.5.
        y_top = y_top / 10
        left = left / 10

        list.setmargin(left, y_top)

        Dim last_amount As Decimal = 9.9
        Dim linectrl As Decimal = 0.5
        Dim tarstart As Decimal = 0
        Dim rowcnt As Integer = 1
        Dim j As Integer
        Dim x_left As Decimal
        Dim y_ue As Decimal

        x_left = tarstart
        y_ue = linectrl

        ' Set on every page; the real total is stored only when the job ends.
        il_totalpage = 1

        ' The background frame is drawn first so that all later text, boxes and barcodes sit on
        ' top of it. It is shifted up by 4 mm from the top margin.
        e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v2_new, CSng(x_left * 10 + leftmargin), CSng(y_ue * 10 + topmargin - 4), 210, 148)

        ' The two smaller images are placed with the same margins and the same 4 mm upward shift
        ' as the frame, plus 10 mm right and 95 mm down, so they move together with it.
        e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, CSng(x_left * 10 + leftmargin + 10), CSng(y_ue * 10 + topmargin - 4 + 95), 99.5F, 48)

        e.Graphics.DrawImage(My.Resources.FreeAreaCollectLogo, CSng(x_left * 10 + leftmargin + 10) + 31.5F, CSng(y_ue * 10 + topmargin - 4 + 95), 9, 4)

        i = 0
        j = 1

        ' The loop body runs once and leaves through Exit For after moving key forward, so each
        ' PrintPage call draws exactly one row.
        For i = key To ds.Tables(0).Rows.Count - 1

            Dim tmp_row As DataRow = Me.ds.Tables(0).Rows(i)


            'シール貼付先バーコード＆住所行
            '----------- 左１ --------------------------------------
            Dim siwake_cd As String
            ' The sort-code barcode and its dashed text are drawn only when siwake_cd is
            ' non-empty.
            If BlankCheckValue(tmp_row.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                ' Characters 2 to 7 of the code are used, so a non-empty siwake_cd must be at
                ' least 7 characters long. For example, '9993999' becomes '993999'.
                siwake_cd = tmp_row.Item("siwake_cd").ToString.Substring(1, 6)
            End If


            If siwake_cd <> "" Then

                Dim barcode22 As New GcBarCode
                barcode22.Type = ValueType.BarType.Code39
                barcode22.Unit = ValueType.Unit.Millimeter
                barcode22.BarSize = New ValueType.BarSize(37.0F, 12.3F)
                barcode22.CheckDigit = True
                barcode22.Message = False
                ' The six-character value "XXXXXX" from the first test row is printed as the
                ' barcode "00"; any other code is wrapped in a leading and trailing 0.
                If siwake_cd = "XXXXXX" Then
                    barcode22.Value = "00"
                Else
                    ' Example: '993999' gives the Code39 value "09939990", with a check digit
                    ' added and no built-in caption.
                    barcode22.Value = "0" & siwake_cd & "0"

                End If
                Dim image22 As Image = barcode22.CreateMetafile

                e.Graphics.DrawImage(image22, CSng(x_left * 10 + leftmargin) + 9, CSng(y_ue * 10 + topmargin) - 0.8F, 44, 12.3F)
                image22.Dispose()

                Dim str1 As String
                Dim str2 As String
                Dim str3 As String

                ' The caption is drawn separately from the barcode as three pairs joined by
                ' dashes; '993999' prints as "99-39-99".
                str1 = siwake_cd.Substring(0, 2)
                str2 = siwake_cd.Substring(2, 2)
                str3 = siwake_cd.Substring(4, 2)

                list.stringLT(str1 & "-" & str2 & "-" & str3, x_left + 5.2, y_ue + 0.2, 26, 3.8, 1.2)

                list.line(x_left + 5.2, y_ue + 1.1, x_left + 4.5 + 4.6, y_ue + 1.1, 0.5)

            End If


            sql = ""
            ' Each recipient field is drawn three times on the left half: at its base position,
            ' 7.9 lower, and 7.9 lower and about 9.8 to the right. Each copy has its own box width
            ' and height.
            list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("todoke_tel"), TypeS.Str), x_left + 1.6, y_ue + 1.7, 11, 3.5, 0.5)
            list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("todoke_tel"), TypeS.Str), x_left + 1.6, y_ue + 1.7 + 7.9, 10, 3.5, 0.5)
            list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("todoke_tel"), TypeS.Str), x_left + 1.6 + 9.8, y_ue + 1.77 + 7.9, 9, 3.5, 0.5)

            If BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str) = "" Then
                sql = ""
            Else
                ' A seven-digit postal code is split after the third character: '1234567' prints
                ' as "〒123-4567". An empty code prints nothing.
                sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str), 4)

            End If

            list.stringLT(sql, x_left + 5.2, y_ue + 1.7, 11, 2, 0.5)
            list.stringLT(sql, x_left + 5.7, y_ue + 1.7 + 7.9, 10, 2, 0.5)
            list.stringLT(sql, x_left + 5.2 + 9.1, y_ue + 1.77 + 7.9, 9, 2, 0.5)

            sql = BlankCheckValue(tmp_row.Item("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("todoke_add2"), TypeS.Str)

            list.stringLT(sql, x_left + 1.6, y_ue + 2.1, 11, 5, 1)
            list.stringLT(sql, x_left + 1.6, y_ue + 2.1 + 7.9, 10, 7, 0.8)
            list.stringLT(sql, x_left + 1.6 + 9.8, y_ue + 2.1 + 7.9, 10, 4, 0.8)

            sql = BlankCheckValue(tmp_row.Item("todoke_name2"), TypeS.Str)
            '20190311文字数が５文字でも文字が切れてしまう事象の対応
            list.stringLT(sql, x_left + 1.6, y_ue + 3.1, 11, 5, 0.5)
            list.stringLT(sql, x_left + 1.6, y_ue + 2.9 + 7.9, 10, 7, 0.4)
            list.stringLT(sql, x_left + 1.6 + 9.8, y_ue + 2.9 + 7.9, 10, 5.5, 0.4)

            sql = BlankCheckValue(tmp_row.Item("todoke_name"), TypeS.Str) + " "

            ' Honorific codes: 001 adds 様, 002 adds 御中, 003 adds 先生, and any other value,
            ' including empty, falls back to 様.
            Select Case BlankCheckValue(tmp_row.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    sql = sql & "様"
                Case "002"
                    sql = sql & "御中"
                Case "003"
                    sql = sql & "先生"
                Case Else
                    sql = sql & "様"
            End Select
            '20190311文字数が５文字でも文字が切れてしまう事象の対応
            list.stringLT(sql, x_left + 1.6, y_ue + 3.6, 11, 5, 0.5)
            list.stringLT(sql, x_left + 1.6, y_ue + 3.3 + 7.9, 10, 7, 0.5)
            list.stringLT(sql, x_left + 1.6 + 9.8, y_ue + 3.3 + 7.9, 10, 5.5, 0.5)

            '依頼主を表示する場合
            sql = ""
            ' When requester and recipient are the same customer, irai_print_kbn chooses what
            ' fills the sender area. When they differ, the requester's own details are always
            ' printed. The test rows share the id 999999 and use kbn '1'.
            If tmp_row.Item("irai_id").ToString = tmp_row.Item("todoke_id").ToString Then

                ' "1" prints the customer's own details, "2" prints the company's phone, address,
                ' name and representative, and any other value leaves the sender area blank on
                ' every copy.
                Select Case tmp_row.Item("irai_print_kbn").ToString
                    Case "1"

                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.15, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9 + 10, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str) = "" Then
                            sql = ""
                        Else
                            sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 4)

                        End If


                        list.stringLT(sql, x_left + 5.4, y_ue + 4.15, 10, 1.2, 0.3)
                        list.stringLT(sql, x_left + 5.4, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)
                        list.stringLT(sql, x_left + 5.4 + 9, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)

                        sql = BlankCheckValue(tmp_row.Item("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("irai_add2"), TypeS.Str)

                        list.stringLT(sql, x_left + 1.9, y_ue + 4.45, 10, 5, 0.6)
                        list.stringLT(sql, x_left + 1.9, y_ue + 4.5 + 7.4, 10, 7, 0.6)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 4.5 + 7.4, 10, 3 * 2, 0.5)

                        sql = BlankCheckValue(tmp_row.Item("irai_name2"), TypeS.Str)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.05, 10, 5, 0.3)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.1 + 7.4, 10, 7, 0.3)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.01 + 7.4, 10, 3 * 2, 0.3)

                        sql = BlankCheckValue(tmp_row.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(tmp_row.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                sql = sql & "様"
                            Case "002"
                                sql = sql & "御中"
                            Case "003"
                                sql = sql & "先生"
                            Case Else
                                sql = sql & "様"
                        End Select

                        list.stringLT(sql, x_left + 1.9, y_ue + 5.35, 10, 5, 0.3)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.4 + 7.4, 10, 7, 0.3)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.25 + 7.4, 10, 3 * 2, 0.3)


                    ' The company name takes the place of irai_name2, and daihyo_name takes the
                    ' place of the personal name, without an honorific.
                    Case "2"

                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("company_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.15, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("company_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("company_tel"), TypeS.Str), x_left + 1.9 + 10, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)


                        If BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str) = "" Then

                            sql = ""
                        Else
                            sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str), 4)

                        End If

                        list.stringLT(sql, x_left + 5.4, y_ue + 4.15, 10, 1.2, 0.3)
                        list.stringLT(sql, x_left + 5.4, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)
                        list.stringLT(sql, x_left + 5.4 + 9, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)

                        sql = BlankCheckValue(tmp_row.Item("company_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("company_add2"), TypeS.Str)

                        list.stringLT(sql, x_left + 1.9, y_ue + 4.45, 10, 5, 0.6)
                        list.stringLT(sql, x_left + 1.9, y_ue + 4.5 + 7.4, 10, 7, 0.6)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 4.5 + 7.4, 10, 3 * 2, 0.5)

                        sql = BlankCheckValue(tmp_row.Item("company_name"), TypeS.Str)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.05, 10, 5, 0.3)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.1 + 7.4, 10, 7, 0.3)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.01 + 7.4, 10, 3 * 2, 0.3)

                        sql = BlankCheckValue(tmp_row.Item("daihyo_name"), TypeS.Str) + " "
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.35, 10, 5, 0.3)
                        list.stringLT(sql, x_left + 1.9, y_ue + 5.4 + 7.4, 10, 7, 0.3)
                        list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.25 + 7.4, 10, 3 * 2, 0.3)

                End Select

            Else

                ' Requester and recipient differ, so the requester's details are printed whatever
                ' irai_print_kbn says.
                list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.15, 10, 2.2, 0.3)
                list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)
                list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 1.9 + 10, y_ue + 4.2 + 7.4, 10, 2.2, 0.3)

                If BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str) = "" Then

                    sql = ""
                Else
                    sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 4)

                End If

                list.stringLT(sql, x_left + 5.4, y_ue + 4.15, 10, 1.2, 0.3)
                list.stringLT(sql, x_left + 5.4, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)
                list.stringLT(sql, x_left + 5.4 + 9, y_ue + 4.2 + 7.4, 10, 1.2, 0.3)

                sql = BlankCheckValue(tmp_row.Item("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("irai_add2"), TypeS.Str)

                list.stringLT(sql, x_left + 1.9, y_ue + 4.45, 10, 5, 0.6)
                list.stringLT(sql, x_left + 1.9, y_ue + 4.5 + 7.4, 10, 7, 0.6)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 4.5 + 7.4, 10, 3 * 2, 0.5)

                sql = BlankCheckValue(tmp_row.Item("irai_name2"), TypeS.Str)
                list.stringLT(sql, x_left + 1.9, y_ue + 5.05, 10, 5, 0.3)
                list.stringLT(sql, x_left + 1.9, y_ue + 5.1 + 7.4, 10, 7, 0.3)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.01 + 7.4, 10, 3 * 2, 0.3)

                sql = BlankCheckValue(tmp_row.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(tmp_row.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        sql = sql & "様"
                    Case "002"
                        sql = sql & "御中"
                    Case "003"
                        sql = sql & "先生"
                    Case Else
                        sql = sql & "様"
                End Select

                list.stringLT(sql, x_left + 1.9, y_ue + 5.35, 10, 5, 0.3)
                list.stringLT(sql, x_left + 1.9, y_ue + 5.4 + 7.4, 10, 7, 0.3)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.25 + 7.4, 10, 3 * 2, 0.3)

            End If

            '商品名１
            sql = ""
            ' A product line is printed only when its print flag is "1"; the flag comes from
            ' m_syohin, or is forced to '1' for daihiki product names.
            If tmp_row.Item("print_flg1").ToString = "1" Then
                ' A quantity of 0 drops the suffix. A name with quantity 3 prints as "name × 3",
                ' and daihiki product names always have quantity 0.
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 1.9, y_ue + 5.7, 10, 4, 0.45)
                list.stringLT(sql, x_left + 1.9, y_ue + 5.7 + 7.4, 8, 7, 0.2)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.55 + 7.4, 8, 3 * 2, 0.2)

            End If
            '商品名２
            sql = ""
            If tmp_row.Item("print_flg2").ToString = "1" Then
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 1.9, y_ue + 6.1, 10, 4, 0.45)
                list.stringLT(sql, x_left + 1.9, y_ue + 5.9 + 7.4, 8, 7, 0.2)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.75 + 7.4, 8, 3 * 2, 0.2)

            End If

            '商品名３
            sql = ""
            If tmp_row.Item("print_flg3").ToString = "1" Then
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 1.9, y_ue + 6.5, 10, 4, 0.45)
                list.stringLT(sql, x_left + 1.9, y_ue + 6.1 + 7.4, 8, 7, 0.2)
                list.stringLT(sql, x_left + 1.9 + 10, y_ue + 5.95 + 7.4, 8, 3 * 2, 0.2)

            End If

            '摘要/のしの印字
            sql = ""
            ' The tekiyo and noshi lines each have their own print flag and are printed only in
            ' the base copy on the left half.
            If tmp_row.Item("tekiyo_print_kbn").ToString = "1" Then
                sql = BlankCheckValue(tmp_row.Item("tekiyo"), TypeS.Str)
                list.stringLT(sql, x_left + 1.9, y_ue + 6.95, 10, 2.6, 0.2 * 3)
            End If

            sql = ""
            If tmp_row.Item("nosi_print_kbn").ToString = "1" Then
                sql = BlankCheckValue(tmp_row.Item("nosi"), TypeS.Str)
                list.stringLT(sql, x_left + 1.9, y_ue + 7.55, 10, 2.6, 0.3)
            End If

            '貴社管理番号バーコード
            Dim the_num As String
            ' the_num is reused for the right-hand barcode later in the same row. When non-empty,
            ' it must have at least 12 characters for the three Substring calls.
            the_num = BlankCheckValue(tmp_row.Item("toiawase"), TypeS.Str)
            If the_num <> "" Then
                ' The tracking number is shown in groups of four: '111111111111' prints as
                ' "1111-1111-1111" in the three left copies.
                list.stringLT(the_num.Substring(0, 4) + "-" + the_num.Substring(4, 4) + "-" + the_num.Substring(8, 4), x_left + 8.45, y_ue + 1.3, 10, 2.3, 0.5)
                list.stringLT(the_num.Substring(0, 4) + "-" + the_num.Substring(4, 4) + "-" + the_num.Substring(8, 4), x_left + 8.45, y_ue + 1.3 + 7.9, 10, 2.3, 0.5)
                list.stringLT(the_num.Substring(0, 4) + "-" + the_num.Substring(4, 4) + "-" + the_num.Substring(8, 4), x_left + 8.5 + 6, y_ue + 1.3 + 7.9, 10, 2.3, 0.5)


                Dim barcode11 As New GcBarCode
                barcode11.Type = ValueType.BarType.NW7
                ' The NW7 value wraps the raw tracking number in the start/stop characters "a";
                ' the right-hand copy later uses "b" instead. The image is placed in millimetres
                ' at 57 mm across and 73 mm down from the margins.
                barcode11.Value = "a" + tmp_row.Item("toiawase").ToString + "a"
                barcode11.Unit = ValueType.Unit.Millimeter
                barcode11.BarSize = New ValueType.BarSize(53.0F, 17.3F)
                barcode11.CheckDigit = False
                barcode11.MessageFont = New Font("Courier New", 7)
                Dim image11 As Image = barcode11.CreateMetafile

                e.Graphics.DrawImage(image11, CSng(x_left * 10 + 57 + leftmargin), CSng(y_ue * 10 + 73 + topmargin), 53, 17.3F)
                image11.Dispose()
                ' The metafile and the caption font are disposed straight after drawing, because a
                ' new GcBarCode is built for every row.
                barcode11.MessageFont.Dispose()

            End If

            '受取日印字
            If tmp_row.Item("ukedt_print_kbn").ToString = "1" Then
                ' The year is padded to four characters, then its last two digits are taken, so
                ' 2024 prints as "24". Month and day are padded with a space to two characters,
                ' for example " 3".
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), x_left + 9.1, y_ue + 1.7, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 9.8, y_ue + 1.7, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 10.3, y_ue + 1.7, 8, 0.4, 0.3)


                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), x_left + 9.1, y_ue + 1.7 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 9.8, y_ue + 1.7 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 10.3, y_ue + 1.7 + 7.9, 8, 0.4, 0.3)


            End If

            '配達希望日
            If tmp_row.Item("haitatu_print_kbn").ToString = "1" Then

                ' A DBNull kibo_dt turns into an empty string, which VB treats as equal to
                ' Nothing, so no date is printed. Otherwise the month and day are printed as two
                ' digits each.
                If tmp_row.Item("kibo_dt").ToString <> Nothing Then
                    Dim kiboday As Date = Convert.ToDateTime(tmp_row.Item("kibo_dt"))

                    list.stringLT(kiboday.Month.ToString("00"), x_left + 8.9, y_ue + 2.35, 11, 0.5, 0.5)
                    list.stringLT("月", x_left + 9.3, y_ue + 2.35, 11, 0.5, 0.5)

                    list.stringLT(kiboday.Day.ToString("00"), x_left + 9.7, y_ue + 2.35, 11, 0.5, 0.5)
                    list.stringLT("日", x_left + 10.1, y_ue + 2.35, 11, 0.5, 0.5)

                    list.stringLT(kiboday.Month.ToString("00"), x_left + 9.2, y_ue + 2.6 + 7.9, 11, 0.5, 0.5)
                    list.stringLT("月", x_left + 9.6, y_ue + 2.6 + 7.9, 11, 0.5, 0.5)

                    list.stringLT(kiboday.Day.ToString("00"), x_left + 10, y_ue + 2.6 + 7.9, 11, 0.5, 0.5)
                    list.stringLT("日", x_left + 10.4, y_ue + 2.6 + 7.9, 11, 0.5, 0.5)

                End If

            End If

            '配達希望時間
            If tmp_row.Item("kibo_jikan").ToString <> Nothing Then
                ' Only a numeric kibo_jikan is mapped to a time label. A NULL or non-numeric value
                ' prints no label at all, not even 指定なし.
                If IsNumeric(tmp_row.Item("kibo_jikan").ToString) Then

                    Dim kiboj As Object
                    kiboj = Int(tmp_row.Item("kibo_jikan").ToString)

                    ' Time codes 1–11 print 午前中, 12–13 print nothing, 14–15, 16–17, 18–19 and
                    ' 20–21 print their bands, and 0 or anything above 21 prints 指定なし. Test values
                    ' 10, 20 and 18 give 午前中, 19～21時 and 18～20時.
                    If kiboj >= 1 AndAlso kiboj <= 11 Then
                        list.stringLT("午前中", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("午前中", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    ElseIf kiboj >= 12 AndAlso kiboj <= 13 Then

                    ElseIf kiboj >= 14 AndAlso kiboj <= 15 Then
                        list.stringLT("14～16時", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("14～16時", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    ElseIf kiboj >= 16 AndAlso kiboj <= 17 Then
                        list.stringLT("16～18時", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("16～18時", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    ElseIf kiboj >= 18 AndAlso kiboj <= 19 Then
                        list.stringLT("18～20時", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("18～20時", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    ElseIf kiboj >= 20 AndAlso kiboj <= 21 Then
                        list.stringLT("19～21時", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("19～21時", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    Else
                        list.stringLT("指定なし", x_left + 9, y_ue + 3.1, 11, 1.5, 0.4)
                        list.stringLT("指定なし", x_left + 9.2, y_ue + 3.6 + 7.9, 11, 1.5, 0.4)

                    End If
                End If

            End If

            '代引額
            Try
                ' The amount is converted to Int64 and formatted with thousands separators: 54000
                ' prints as "54,000". A NULL or unconvertible value throws inside the Try, and the
                ' amount is then left off.
                list.stringRC(Convert.ToInt64(tmp_row.Item("daibiki_amount")).ToString("#,##0"), x_left + 8.6, y_ue + 3.8, 2.1, 0.8, 11)
                list.stringRC(Convert.ToInt64(tmp_row.Item("daibiki_amount")).ToString("#,##0"), x_left + 8.6 + 9.2, y_ue + 2 + 7.85, 2.05, 0.8, 11)
            Catch ex As Exception

            End Try
            '消費税額
            Try
                ' The 消費税額等 label is printed whenever this Try is reached, even if the tax figure
                ' after it is skipped.
                list.stringLC("消費税額等 ", x_left + 8.6 + 9.2, y_ue + 2 + 8.32, 5, 2.1, 0.5)

                ' The tax figure is printed only when the amount minus tax is at least 50000. The
                ' test rows give 54000 - 4000 = 50000, so "4,000" is printed.
                If (Convert.ToInt64(tmp_row.Item("daibiki_amount")) - Convert.ToInt64(tmp_row.Item("tax"))) < 50000 Then

                Else
                    list.stringRC(Convert.ToInt64(tmp_row.Item("tax")).ToString("#,##0"), x_left + 8.6 + 8.9, y_ue + 2 + 8.33, 2.3, 0.5, 7)
                End If
            Catch ex As Exception

            End Try

            ' The payment method text is fixed and printed on every slip, whatever the row data.
            list.stringLT("現金", x_left + 7, y_ue + 4.4, 6, 4.6, 1.5)

            ' cool_kbn "1" and "2" draw a filled box with the white-brush label 冷蔵 or 冷凍 over it;
            ' any other value, including "0", draws no box.
            Select Case tmp_row.Item("cool_kbn").ToString
                Case "1" '冷蔵
                    list.wakufill(x_left + 9.3, y_ue + 0.2, 1.6, 0.8)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", x_left + 9.15, y_ue + 0.2, 2, 0.9, 22)

                Case "2" '冷凍
                    list.wakufill(x_left + 9.3, y_ue + 0.2, 1.6, 0.8)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", x_left + 9.15, y_ue + 0.2, 2, 0.9, 22)
            End Select

            '新ロケーションコード
            sql = ""
            ' lcd is printed at two positions on the left half, and later a third time on the
            ' right half.
            sql = BlankCheckValue(tmp_row.Item("lcd"), TypeS.Str)
            list.stringLT(sql, x_left + 2.7, y_ue + 8.2, 7, 1, 0.3)
            list.stringLT(sql, x_left + 9.9, y_ue + 8.43 + 5.2, 7, 1, 0.3)

            list.stringLT("0120-01-9625", x_left + 4.7, y_ue + 8.45 + 5.2, 8, 2.2, 0.4)
            list.stringLT("TEL. 03-6671-8080", x_left + 1.6 + 10, y_ue + 8.5 + 5.2, 9, 1.5, 0.3)

            '発行日の29日後
            Dim hakoubi As Date = Date.Today.AddDays(29)
            ' The deadline is today plus 29 days, written as two-digit year, month and day
            ' followed by 迄, so a slip printed on the 1st of a 31-day month shows the 30th. It
            ' depends on the print date, not on any row value.
            list.stringLT(hakoubi.Year.ToString().Substring(2, 2) + "年" + hakoubi.Month.ToString("00") + "月" + hakoubi.Day.ToString("00") + "日迄", x_left + 3.3, y_ue + 7.9, 7, 2.2, 0.4)

            '住所
            list.stringLC("TEL." + BlankCheckValue(tmp_row.Item("todoke_tel"), TypeS.Str), x_left + 11.5, y_ue + 0.7, 12, 6.5, 0.5)

            ' The right half repeats the recipient block once, at x from 11.5, using the same
            ' postal-code split and honorific rules as the left half.
            sql = ""
            If BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str) = "" Then
                sql = ""
            Else
                sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("todoke_zip"), TypeS.Str), 4)

            End If


            list.stringLC(sql, x_left + 11.5, y_ue + 1.1, 12, 6.5, 0.5)
            sql = ""
            sql = BlankCheckValue(tmp_row.Item("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("todoke_add2"), TypeS.Str)
            list.stringLT(sql, x_left + 11.5, y_ue + 1.5, 12, 6.5, 1.6)
            sql = ""
            sql = BlankCheckValue(tmp_row.Item("todoke_name2"), TypeS.Str)
            list.stringLT(sql, x_left + 11.5, y_ue + 3, 11, 6.5, 0.5)

            sql = ""
            sql = BlankCheckValue(tmp_row.Item("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(tmp_row.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    sql = sql & "様"
                Case "002"
                    sql = sql & "御中"
                Case "003"
                    sql = sql & "先生"
                Case Else
                    sql = sql & "様"
            End Select
            list.stringLT(sql, x_left + 11.5, y_ue + 3.5, 12, 6.5, 0.5)

            '依頼主を表示する場合
            sql = ""
            ' Same choice of sender details as on the left half, drawn once in the right-hand area
            ' starting at x 11.9.
            If tmp_row.Item("irai_id").ToString = tmp_row.Item("todoke_id").ToString Then

                Select Case tmp_row.Item("irai_print_kbn").ToString
                    Case "1"

                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 11.9, y_ue + 4.05, 11, 2.2, 0.5)

                        If BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str) = "" Then
                            sql = ""
                        Else
                            sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 4)

                        End If


                        list.stringLT(sql, x_left + 15.6, y_ue + 4.05, 11, 1.2, 0.5)

                        sql = BlankCheckValue(tmp_row.Item("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("irai_add2"), TypeS.Str)

                        list.stringLT(sql, x_left + 11.9, y_ue + 4.35, 11, 6, 0.7)

                        sql = BlankCheckValue(tmp_row.Item("irai_name2"), TypeS.Str)
                        list.stringLT(sql, x_left + 11.9, y_ue + 5.04, 11, 6, 0.4)

                        sql = BlankCheckValue(tmp_row.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(tmp_row.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                sql = sql & "様"
                            Case "002"
                                sql = sql & "御中"
                            Case "003"
                                sql = sql & "先生"
                            Case Else
                                sql = sql & "様"
                        End Select

                        list.stringLT(sql, x_left + 11.9, y_ue + 5.43, 11, 6, 0.4)


                    ' With kbn "2" the right half also prints the company details, with the
                    ' representative's name in place of a personal name.
                    Case "2"

                        list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("company_tel"), TypeS.Str), x_left + 11.9, y_ue + 4.05, 11, 2.2, 0.5)

                        If BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str) = "" Then

                            sql = ""
                        Else
                            sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("company_zip"), TypeS.Str), 4)

                        End If
                        list.stringLT(sql, x_left + 15.6, y_ue + 4.05, 11, 1.2, 0.5)

                        sql = BlankCheckValue(tmp_row.Item("company_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("company_add2"), TypeS.Str)
                        list.stringLT(sql, x_left + 11.9, y_ue + 4.35, 11, 6, 0.7)

                        sql = BlankCheckValue(tmp_row.Item("company_name"), TypeS.Str)
                        list.stringLT(sql, x_left + 11.9, y_ue + 5.04, 11, 6, 0.4)

                        sql = BlankCheckValue(tmp_row.Item("daihyo_name"), TypeS.Str) + " "
                        list.stringLT(sql, x_left + 11.9, y_ue + 5.43, 11, 6, 0.4)

                End Select

            Else

                list.stringLT("TEL." + BlankCheckValue(tmp_row.Item("irai_tel"), TypeS.Str), x_left + 11.9, y_ue + 4.05, 11, 2.2, 0.5)

                If BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str) = "" Then
                    sql = ""
                Else
                    sql = "〒" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(tmp_row.Item("irai_zip"), TypeS.Str), 4)

                End If


                list.stringLT(sql, x_left + 15.6, y_ue + 4.05, 11, 1.2, 0.5)

                sql = BlankCheckValue(tmp_row.Item("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(tmp_row.Item("irai_add2"), TypeS.Str)

                list.stringLT(sql, x_left + 11.9, y_ue + 4.35, 11, 6, 0.7)

                sql = BlankCheckValue(tmp_row.Item("irai_name2"), TypeS.Str)
                list.stringLT(sql, x_left + 11.9, y_ue + 5.04, 11, 6, 0.4)

                sql = BlankCheckValue(tmp_row.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(tmp_row.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        sql = sql & "様"
                    Case "002"
                        sql = sql & "御中"
                    Case "003"
                        sql = sql & "先生"
                    Case Else
                        sql = sql & "様"
                End Select

                list.stringLT(sql, x_left + 11.9, y_ue + 5.43, 11, 6, 0.4)

            End If

            '商品名１
            sql = ""
            ' The right-hand product lines follow the same flag and quantity rules as the left
            ' half, drawn smaller in one column.
            If tmp_row.Item("print_flg1").ToString = "1" Then
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 11.9, y_ue + 5.8, 8, 5.6, 0.25)

            End If
            '商品名２
            sql = ""
            If tmp_row.Item("print_flg2").ToString = "1" Then
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 11.9, y_ue + 6.04, 8, 5.6, 0.25)

            End If

            '商品名３
            sql = ""
            If tmp_row.Item("print_flg3").ToString = "1" Then
                sql = BlankCheckValue(BlankCheckValue(tmp_row.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(tmp_row.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(tmp_row.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(sql, x_left + 11.9, y_ue + 6.29, 8, 5.6, 0.25)

            End If

            '摘要
            sql = ""
            ' On the right half, tekiyo and noshi follow the same print flags as on the left.
            If tmp_row.Item("tekiyo_print_kbn").ToString = "1" Then
                sql = BlankCheckValue(tmp_row.Item("tekiyo"), TypeS.Str)
                list.stringLT(sql, x_left + 11.9, y_ue + 6.6, 8, 5.6, 0.3)
            End If

            '熨斗
            sql = ""
            If tmp_row.Item("nosi_print_kbn").ToString = "1" Then
                sql = BlankCheckValue(tmp_row.Item("nosi"), TypeS.Str)
                list.stringLT(sql, x_left + 11.9, y_ue + 6.9, 8, 5.6, 0.3)
            End If

            '貴社管理番号バーコード
            If the_num <> "" Then
                ' Uses the_num set earlier in this row; the grouped number is drawn once,
                ' left-centred at the top of the right half.
                list.stringLC(the_num.Substring(0, 4) + "-" + the_num.Substring(4, 4) + "-" + the_num.Substring(8, 4), x_left + 17.6, y_ue + 0.2, 10, 2.3, 0.5)

                Dim barcode11 As New GcBarCode
                barcode11.Type = ValueType.BarType.NW7
                ' The right-hand barcode uses "b" as start/stop character and sets MessageVal to
                ' the bare number, so its caption shows the number without the wrapping
                ' characters.
                barcode11.Value = "b" + tmp_row.Item("toiawase").ToString + "b"
                barcode11.Unit = ValueType.Unit.Millimeter
                barcode11.BarSize = New ValueType.BarSize(53.0F, 17.3F)
                barcode11.CheckDigit = False
                barcode11.MessageFont = New Font("Courier New", 7)
                barcode11.MessageVal = tmp_row.Item("toiawase").ToString
                Dim image11 As Image = barcode11.CreateMetafile

                e.Graphics.DrawImage(image11, CSng(x_left * 10 + 151 + leftmargin), CSng(y_ue * 10 + 73 + topmargin), 53, 17.3F)
                image11.Dispose()
                barcode11.MessageFont.Dispose()

            End If

            '受取日印字
            If tmp_row.Item("ukedt_print_kbn").ToString = "1" Then
                ' Only one copy of the receipt date on the right half, using the same two-digit
                ' year and space-padded month and day.
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), x_left + 18.1, y_ue + 0.6, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 18.8, y_ue + 0.6, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(tmp_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), x_left + 19.35, y_ue + 0.6, 8, 0.4, 0.3)

            End If

            '配達希望日
            If tmp_row.Item("haitatu_print_kbn").ToString = "1" Then

                ' The same NULL check as on the left half keeps an empty kibo_dt from reaching
                ' Convert.ToDateTime.
                If tmp_row.Item("kibo_dt").ToString <> Nothing Then
                    Dim kiboday As Date = Convert.ToDateTime(tmp_row.Item("kibo_dt"))

                    list.stringLT(kiboday.Month.ToString("00"), x_left + 18.3, y_ue + 1.5, 11, 0.5, 0.5)
                    list.stringLT("月", x_left + 18.6, y_ue + 1.5, 11, 0.5, 0.5)

                    list.stringLT(kiboday.Day.ToString("00"), x_left + 18.95, y_ue + 1.5, 11, 0.5, 0.5)
                    list.stringLT("日", x_left + 19.3, y_ue + 1.5, 11, 0.5, 0.5)

                End If

            End If

            '配達希望時間
            If tmp_row.Item("kibo_jikan").ToString <> Nothing Then
                ' The right-hand time label uses the same code bands as the left half, centred in
                ' one small box.
                If IsNumeric(tmp_row.Item("kibo_jikan").ToString) Then
                    Dim kiboj As Object
                    kiboj = Int(tmp_row.Item("kibo_jikan").ToString)

                    If kiboj >= 1 AndAlso kiboj <= 11 Then
                        list.stringCC("午前中", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)
                    ElseIf kiboj >= 12 AndAlso kiboj <= 13 Then

                    ElseIf kiboj >= 14 AndAlso kiboj <= 15 Then
                        list.stringCC("14～16時", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)
                    ElseIf kiboj >= 16 AndAlso kiboj <= 17 Then
                        list.stringCC("16～18時", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)
                    ElseIf kiboj >= 18 AndAlso kiboj <= 19 Then
                        list.stringCC("18～20時", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)
                    ElseIf kiboj >= 20 AndAlso kiboj <= 21 Then
                        list.stringCC("19～21時", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)
                    Else
                        list.stringCC("指定なし", x_left + 18.2, y_ue + 2.5, 1.7, 0.4, 10)

                    End If

                End If
            End If


            ' The right half repeats the cool box at two positions, lower left and near the date
            ' area. The label is drawn with the brush set to white after the fill, as on the left
            ' half.
            Select Case tmp_row.Item("cool_kbn").ToString
                Case "1" '冷蔵
                    list.wakufill(x_left + 9.8, y_ue + 12.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", x_left + 9.7, y_ue + 12.3, 1.3, 0.6, 12)

                    '取扱日程
                    list.wakufill(x_left + 18.8, y_ue + 3.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", x_left + 18.7, y_ue + 3.3, 1.3, 0.6, 12)

                Case "2" '冷凍
                    list.wakufill(x_left + 9.8, y_ue + 12.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", x_left + 9.7, y_ue + 12.3, 1.3, 0.6, 12)

                    '取扱日程
                    list.wakufill(x_left + 18.8, y_ue + 3.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", x_left + 18.7, y_ue + 3.3, 1.3, 0.6, 12)

            End Select

            '新ロケーションコード
            sql = ""
            ' The location code and the fixed phone text are drawn again on the right half.
            sql = BlankCheckValue(tmp_row.Item("lcd"), TypeS.Str)
            list.stringLT(sql, x_left + 12.7, y_ue + 7.55, 7, 1, 0.3)
            list.stringLT("0120-01-9625", x_left + 11.7, y_ue + 8.1, 8, 2.2, 0.4)

            ' Extra commands from fixb2print.xml are drawn last, offset by x_left and y_ue like
            ' the built-in fields. Each command has its own Try, so a bad number skips only that
            ' command.
            Try
                If fixprintdata.Count > 0 Then

                    For Each data As String() In fixprintdata

                        Dim x1 As Decimal = 0.0
                        Dim y1 As Decimal = 0.0
                        Dim x2 As Decimal = 0.0
                        Dim y2 As Decimal = 0.0
                        Dim wid As Decimal
                        ' syurui is matched without regard to case. "LINE" and "PIE" use (x, y)
                        ' and (x1, y1) with wid as the width, "MOJI" draws the moji text, and any
                        ' other kind is ignored.
                        Select Case data(7).ToUpper
                            Case "LINE"

                                Try
                                    x1 = Convert.ToDecimal(data(1))
                                    x1 = x_left + x1

                                    x2 = Convert.ToDecimal(data(3))
                                    x2 = x_left + x2

                                    y1 = Convert.ToDecimal(data(2))
                                    y1 = y_ue + y1

                                    y2 = Convert.ToDecimal(data(4))
                                    y2 = y_ue + y2

                                    ' wid is parsed as a Double and stored in a Decimal, then
                                    ' passed to the helper as a Double.
                                    wid = Convert.ToDouble(data(5))

                                    list.line(x1, y1, x2, y2, CDbl(wid))
                                Catch ex As Exception

                                End Try

                            Case "PIE"

                                Try
                                    x1 = Convert.ToDecimal(data(1))
                                    x1 = x_left + x1

                                    x2 = Convert.ToDecimal(data(3))
                                    x2 = x_left + x2

                                    y1 = Convert.ToDecimal(data(2))
                                    y1 = y_ue + y1

                                    y2 = Convert.ToDecimal(data(4))
                                    y2 = y_ue + y2

                                    wid = Convert.ToDouble(data(5))

                                    list.pie(x1, y1, x2, y2, CDbl(wid))
                                Catch ex As Exception

                                End Try

                            Case "MOJI"

                                Try
                                    x1 = Convert.ToDecimal(data(1))
                                    x1 = x_left + x1

                                    y1 = Convert.ToDecimal(data(2))
                                    y1 = y_ue + y1

                                    ' An empty wid means no text box is given, and the helper
                                    ' receives 0 for both width and height. Otherwise wid and heig
                                    ' set the box, and mojisize is the third argument in both
                                    ' cases.
                                    If data(5) = "" Then
                                        list.stringLT(data(8), x1, y1, Convert.ToDecimal(data(9)), 0D, 0D)
                                    Else
                                        list.stringLT(data(8), x1, y1, Convert.ToDecimal(data(9)), CDec(data(5)), CDec(data(6)))
                                    End If

                                Catch ex As Exception

                                End Try

                        End Select

                    Next

                End If
            Catch ex As Exception
            End Try
            ' Moving key forward before Exit For is what makes the next PrintPage call draw the
            ' following row.
            key = key + 1
            Exit For

        Next
        ' More rows remain. With five rows, after drawing row 1 key is 2, so another page is
        ' requested and il_page advances.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                ' During the preview pass, the row the next page starts on is recorded, keeping
                ' pageStartKey in step with il_page.
                pageStartKey.Add(key)
            End If

            If pagePreViewFlg = False Then

                ' In a real print, the job continues while the range is not SomePages or il_page
                ' is still within ToPage. For FromPage 2 and ToPage 3, page 3 prints, then il_page
                ' reaches 4 and the job stops.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' Past ToPage, the job ends early with the same reset as a normal finish, so
                    ' the next job starts again from row 0 and may seek again.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If

            End If

        Else
            ' The last row has been drawn. The job ends, key and il_page are reset, and
            ' il_totalpage records the page count.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Clearing pagePreViewFlg after the first full pass freezes pageStartKey, and later
            ' jobs apply the printer's page range against it.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
