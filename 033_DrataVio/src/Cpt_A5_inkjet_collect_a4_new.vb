' Prints shipping labels that carry an amount to collect, two A5 labels stacked on each A4 page.
' ue_query must run first: it fills the shared DataSet with one row per label, either from the
' per-user queue tables or as three fixed sample rows. It also loads optional extra drawing
' instructions from an XML file next to the executable. pd_PrintPage then runs once per page. It
' draws the rows starting at key, advances key, and uses pageStartKey, il_page and printStart to
' carry position between page events and between a preview pass and a later print of a page range.
Imports GrapeCity.Win.BarCode
Imports cmn
''' <summary>
''' One instance holds its whole print position in fields (key, il_page, printStart, pageStartKey),
''' so the same instance must serve ue_query and every page event of a job. The fields are reset
''' only when the last page has been drawn.
''' </summary>
Public Class Cpt_A5_inkjet_collect_a4_new

    ''' <summary>
    ''' Result of ue_query, read by pd_PrintPage through Tables(0). Each row is one label, and the
    ''' row order decides which label lands on which page.
    ''' </summary>
    Dim ds As New DataSet

#Region "印刷用パブリック変数"
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. It persists between PrintPage events, rises
    ''' by one per drawn label, and goes back to 0 once the final page is done.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number, starting at 1. It is used to compare against PrinterSettings.ToPage,
    ''' and is set to FromPage when printing starts part-way through.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page event. It only holds the real page count after the last
    ''' page, when it is copied from il_page.
    ''' </summary>
    Public il_totalpage As Integer
    ''' <summary>
    ''' Number of label rows drawn per page. pd_PrintPage stops its row loop once this many labels
    ''' have been placed.
    ''' </summary>
    Protected labelsPerPage As Integer = 2
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Filled only while pagePreViewFlg is True: entry n holds the row index that starts page n+1.
    ''' For example, with 5 rows it becomes {0, 2, 4}, which lets a later page-range print jump
    ''' straight to a page's first row.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True while pages are being rendered for preview. It is switched to False after the last
    ''' page, so the next pass over the same instance is treated as real printing, which uses
    ''' pageStartKey instead of adding to it.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

#End Region
    ''' <summary>
    ''' True only for the first page event of a job. It makes the FromPage jump in pd_PrintPage
    ''' happen once rather than on every page.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins are kept in millimetres. They are added directly to DrawImage coordinates and
    ''' divided by 10 before being handed to the text helper, whose positions are in
    ''' centimetre-sized units.
    ''' </summary>
    Public leftmargin As Decimal = 0.0
    Public topmargin As Decimal = 0.0

    ''' <summary>
    ''' Extra drawing instructions loaded by ue_query. Each entry is a 10-string array in the column
    ''' order prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize, which pd_PrintPage reads back
    ''' by index.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Stores the margins, fills ds with the label rows and reloads fixprintdata. With test_flg the
    ''' rows are three fixed samples built only from the company master, so a layout can be checked
    ''' without queued data.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        Dim SQL As String = ""
        ' Clears the previous result, so a failed query below leaves no rows behind from an
        ' earlier run.
        ds.Clear()

        ' Each sample SELECT reads the company master, so the company's own phone, address and
        ' name columns appear on the sample labels. If that row is missing, the result is empty.
        If test_flg Then
            SQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' The first sample uses 99 for the copy counts and '999999999999' as the 12-character
            ' tracking value that pd_PrintPage splits into 4-4-4 groups.
            SQL = SQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQL = SQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQL = SQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQL = SQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            SQL = SQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQL = SQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' The sample rows have a daibiki_amount of 54000 and a tax of 4000. Their difference
            ' is exactly 50000, so the consumption-tax line in pd_PrintPage is printed on the
            ' samples.
            SQL = SQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQL = SQL & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal.
            SQL = SQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL keeps all three samples, even though most of their columns are identical.
            SQL = SQL & "UNION ALL " & vbCrLf
            SQL = SQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQL = SQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQL = SQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQL = SQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' The second sample differs in tracking value, counts (1), delivery time 20, cool_kbn
            ' '1' and sort code '9993999'. It therefore exercises the refrigerated frame, the
            ' 20-21 time image and a numeric sort-code barcode.
            SQL = SQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            SQL = SQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQL = SQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQL = SQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQL = SQL & " From m_company "
            SQL = SQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            SQL = SQL & "UNION ALL " & vbCrLf
            SQL = SQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQL = SQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQL = SQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQL = SQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQL = SQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' The third sample uses time 18, cool_kbn '2', coolreito_reizokbn '1' and
            ' haso_print_kbn 1. It covers the frozen frame and the 18-19 time image.
            SQL = SQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            SQL = SQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQL = SQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQL = SQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQL = SQL & " From m_company "
            SQL = SQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else

            ' The real query reads the queue rows for the current database login and document
            ' type. It joins each one to its order header (requester), order detail (destination
            ' and items), item master print flags and gift-wrap name.
            SQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            SQL = SQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            SQL = SQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            SQL = SQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            SQL = SQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            SQL = SQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL keeps one null half from making the whole concatenated address null. A header
            ' with add1 'A' and null add2 yields 'A'.
            SQL = SQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            SQL = SQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            SQL = SQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            SQL = SQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            SQL = SQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If all three alternative item names on the queue row are null or empty (combined
            ' length 0), the detail's item names are used. Otherwise the alternative names replace
            ' all three together.
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            ' When the alternative names are used, the quantity comes back as '0'. pd_PrintPage
            ' omits the ' × n' suffix for a zero quantity, so those names print without counts.
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            ' With alternative names, every print flag is forced to '1'. All three lines are then
            ' printed regardless of the item master's flags.
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            SQL = SQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            SQL = SQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            SQL = SQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' A null coolreito_reizokbn becomes 0, and the yprisize column is exposed under the
            ' name hakosize.
            SQL = SQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' Tax is computed from the queue row's own amount when it has one. With tax_kbn '1'
            ' the amount is treated as tax-included: tax = amount - amount/(rate+1), so 11000 at
            ' rate 0.1 gives 11000 - 10000 = 1000. Otherwise tax = amount * rate. In both cases
            ' the result passes through dbo.hasusyori with the company's hasusyori_kbn.
            SQL = SQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            SQL = SQL & " ( ( KronekoB2.daihiki_amount ) "
            SQL = SQL & "  / (m_company.tax_rates + 1))) else "
            SQL = SQL & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' Without a queue amount, the base is the sum of the three item amounts plus soryo,
            ' each null counted as 0. The sum is cast to numeric(15,3) so the division and
            ' multiplication keep three decimal places before dbo.hasusyori is applied.
            SQL = SQL & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            SQL = SQL & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQL = SQL & "  / (m_company.tax_rates + 1))) else "
            SQL = SQL & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            SQL = SQL & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' The amount to collect follows the same split. A tax-included company (tax_kbn '1')
            ' collects the base unchanged. Any other company collects base plus the passed-through
            ' tax, so 10000 at rate 0.1 becomes 10000 + dbo.hasusyori(..., 1000).
            SQL = SQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            SQL = SQL & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            SQL = SQL & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            SQL = SQL & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            SQL = SQL & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            SQL = SQL & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQL = SQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQL = SQL & "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' The left joins keep every queue row even when the order header or detail is missing.
            ' The related columns then come back null and are printed as blanks.
            SQL = SQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            SQL = SQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            SQL = SQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' row_no ties each queue row to exactly one detail line, so an order with several
            ' detail lines gives one label per queued line.
            SQL = SQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            SQL = SQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            SQL = SQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            SQL = SQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            SQL = SQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined with a comma, which is a cross join narrowed by the WHERE clause
            ' to one company. Every label row therefore carries the company columns and tax
            ' settings, and no company row means no labels.
            SQL = SQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only queue rows written under the current login (SYSTEM_USER) and the current
            ' document type are printed.
            SQL = SQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(Mod_variable.gs_dentype, "'", "''") & "' AND " & vbCrLf
            SQL = SQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the label order, which drives both page breaks and the pageStartKey
            ' indexes.
            SQL = SQL & "ORDER BY KronekoB2.auto_no"
        End If

        ' MySqlSelect fills ds. On failure the method returns before loading the layout file, so
        ' fixprintdata keeps what an earlier call loaded.
        If Not MySqlSelect(SQL, ds, True) Then
            Exit Sub
        End If

        ' A company-specific layout file ("fixb2print-" plus company code) is preferred. The
        ' generic "fixb2print.xml" is read only when the specific one does not exist. Any
        ' exception while reading is swallowed, and the query result in ds is kept.
        Try
            'print param check
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml") Then
                ' The list is cleared only when a file is found. If neither file exists, the
                ' entries from an earlier call stay in use.
                fixprintdata.Clear()
                Dim ds = New DataSet
                Dim datalist As String()
                ds = New DataSet
                ' The local DataSet shadows the field ds, so reading the XML does not disturb the
                ' label rows. Only its first table is used.
                ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml")
                If ds.Tables.Count > 0 Then
                    For Each row As DataRow In ds.Tables(0).Rows
                        ' Only rows whose prtno is "240" are kept. Rows for other values are
                        ' ignored by this report.
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString() = "240" Then
                            ' The index order here is the contract with the drawing loop in
                            ' pd_PrintPage: 1-4 coordinates, 5 width, 6 height, 7 kind, 8 text, 9
                            ' text size.
                            datalist = CType(Array.CreateInstance(GetType(String), 10), String())
                            datalist(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString()
                            datalist(1) = BlankCheckValue(row("x"), TypeS.Str).ToString()
                            datalist(2) = BlankCheckValue(row("y"), TypeS.Str).ToString()
                            datalist(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString()
                            datalist(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString()
                            datalist(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString()
                            datalist(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString()
                            datalist(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString()
                            datalist(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString()
                            datalist(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString()
                            fixprintdata.Add(datalist)

                        End If
                    Next

                End If
                ds.Dispose()
            Else

                ' This is the generic fallback file, read the same way as the company-specific
                ' one.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                    fixprintdata.Clear()
                    Dim ds = New DataSet
                    Dim datalist As String()
                    ds = New DataSet
                    ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                    If ds.Tables.Count > 0 Then
                        For Each row As DataRow In ds.Tables(0).Rows
                            If BlankCheckValue(row("prtno"), TypeS.Str).ToString() = "240" Then
                                datalist = CType(Array.CreateInstance(GetType(String), 10), String())
                                datalist(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString()
                                datalist(1) = BlankCheckValue(row("x"), TypeS.Str).ToString()
                                datalist(2) = BlankCheckValue(row("y"), TypeS.Str).ToString()
                                datalist(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString()
                                datalist(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString()
                                datalist(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString()
                                datalist(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString()
                                datalist(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString()
                                datalist(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString()
                                datalist(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString()
                                fixprintdata.Add(datalist)

                            End If
                        Next

                    End If
                    ds.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws up to labelsPerPage labels starting at row key, then decides through e.HasMorePages
    ''' whether another page follows. It expects ue_query to have filled ds, and it carries all its
    ''' state between calls in the class fields.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim list As c_listdraw
        Dim sFont As String
        Dim toiawase As String

        Dim wktext As String

        Dim st_unsoui As String
        Dim st_kanrino As String

        Dim r As DataRow

        ' On the first preview page, 0 is recorded as the start row of page 1, so
        ' pageStartKey(n-1) is always the first row of page n.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' When printing a range that starts after page 1, the first event jumps key to that page's
        ' recorded start row. For example, FromPage 3 with pageStartKey {0, 2, 4} starts at row 4.
        ' This depends on a preview pass having filled pageStartKey.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            key = CInt(pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' All direct DrawImage coordinates below are in millimetres, for example a 210 x 148 frame
        ' for one A5 label.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        list = New c_listdraw
        ' The helper draws onto this page's Graphics. Its positions are in units of 10 mm, which
        ' is why every DrawImage call multiplies x and y by 10.
        list.list = e


        sFont = "ＭＳ ゴシック"  'フォント名セット

        ' The font name can be overridden from the ini file's OKURIJOU section. An empty value
        ' falls back to the default Gothic font.
        Call GetIniFile("OKURIJOU", "okuri_font", sFont)

        If sFont = "" Then
            sFont = "ＭＳ ゴシック"  'フォント名セット
        End If
        list.SetFontType(sFont)

        st_unsoui = ""
        st_kanrino = ""

        Dim topMarg As Decimal
        Dim leftMarg As Decimal

        topMarg = topmargin
        leftMarg = leftmargin
        ' The millimetre margins are scaled by 1/10 to match the helper's units. A left margin of
        ' 5 mm becomes 0.5.
        topMarg = topMarg / 10
        leftMarg = leftMarg / 10

        list.setmargin(leftMarg, topMarg)

        Dim lyokotate As Decimal = 21
        ' lnShita is the vertical step between labels in helper units: 14.8 is 148 mm, the height
        ' of one A5 frame. lnYoko, 0.5 (5 mm), is the top offset of the first label.
        Dim lnShita As Decimal = 14.8
        Dim lnYoko As Decimal = 0.5
        Dim lnYohaku As Decimal = 0

        Dim x As Decimal
        Dim y As Decimal

        Dim il As Integer
        Dim il_maxyoko As Integer
        Dim jj As Integer

        ' Two labels per page with this class's default.
        il_maxyoko = labelsPerPage

        x = lnYohaku
        y = lnYoko

        il_totalpage = 1

        il = 0
        jj = 1
        Dim collectBrush As New System.Drawing.SolidBrush(Color.FromArgb(230, 66, 148))
        ' The loop starts at the persisted key and stops either at the end of the rows or after
        ' il_maxyoko labels. With 5 rows, pages hold rows 0-1, 2-3 and 4.
        For il = key To ds.Tables(0).Rows.Count - 1 Step 1
            r = ds.Tables(0).Rows(il)
            ' jj counts labels placed on this page, starting at 1. Once it passes the limit, the
            ' remaining rows are left for the next page event.
            If jj > il_maxyoko Then
                Exit For
            End If
            '改ページは依存

            Select Case r.Item("cool_kbn").ToString()
                Case "1"
                    ' The frame image is chosen by cool_kbn: '1' and '2' select the two
                    ' cold-delivery frames, and any other value selects the plain frame. It is
                    ' drawn 4 mm above the label origin.
                    e.Graphics.DrawImage(My.Resources.FrameCollectReizoInkJetPrint_new, CType(((x * 10) + leftmargin), Single), CType(((y * 10) + topmargin - 4), Single), CType(210, Single), CType(148, Single))
                Case "2"
                    e.Graphics.DrawImage(My.Resources.FrameCollectReitoInkJetPrint_new, CType(((x * 10) + leftmargin), Single), CType(((y * 10) + topmargin - 4), Single), CType(210, Single), CType(148, Single))
                Case Else
                    e.Graphics.DrawImage(My.Resources.FrameCollectInkJetPrint_new, CType(((x * 10) + leftmargin), Single), CType(((y * 10) + topmargin - 4), Single), CType(210, Single), CType(148, Single))
            End Select
            ' A second frame image is overlaid 95 mm below the label top and 5.05 mm in from its
            ' left edge.
            e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, CType(((x * 10) + leftmargin), Single) + 5.05F, CType((((y * 10) + topmargin - 4) + 95), Single), CType((99.5), Single), CType((53), Single))


            Dim siwake_cd As String
            If BlankCheckValue(r.Item("siwake_cd").ToString(), TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                ' The first character of the sort code is dropped and the next six are kept, so
                ' the code needs at least 7 characters. '9993999' gives '993999'.
                siwake_cd = r.Item("siwake_cd").ToString().Substring(1, 6)
            End If

            If siwake_cd <> "" Then
                list.setbrushColor(System.Drawing.Brushes.Yellow)
                ' A yellow box is filled behind the sort-code area before the barcode and text are
                ' drawn on top of it.
                list.wakufill(x + 5.0, y, 3.9, 0.95)
                Dim bar As New GcBarCode
                ' The barcode is sized 44 x 12.3 mm, with a check digit added and no
                ' human-readable text under the bars.
                bar.Type = CType(5, ValueType.BarType)
                bar.Unit = ValueType.Unit.Millimeter
                bar.BarSize = New ValueType.BarSize(44.0, 12.3)
                bar.CheckDigit = True
                bar.Message = False
                ' The placeholder 'XXXXXX' (from the first sample row) is encoded as "00". Any
                ' other code is wrapped in zeros, so '993999' is encoded as "09939990".
                If siwake_cd = "XXXXXX" Then
                    bar.Value = "00"
                Else
                    bar.Value = "0" & siwake_cd & "0"
                End If

                Dim img As Image = bar.CreateMetafile()

                e.Graphics.DrawImage(img, CType((((x * 10) + leftmargin) + 7), Single), CType(((y * 10) + topmargin), Single) - 1.5F, CType((44), Single), CType((12.3), Single))
                img.Dispose()
                bar.Dispose()
                Dim st_yy, st_mm, st_dd As String
                ' The six characters are printed as three hyphen-separated pairs, so '993999'
                ' shows as "99-39-99".
                st_yy = siwake_cd.Substring(0, 2)
                st_mm = siwake_cd.Substring(2, 2)
                st_dd = siwake_cd.Substring(4, 2)

                list.stringLT(st_yy & "-" & st_mm & "-" & st_dd, x + 5.0, y, 26, 3.8, 1.2)
                list.line(x + 5.1, y + 0.9, x + 4.2 + 4.7, y + 0.9, 0.5)

            End If
            wktext = ""
            ' Most destination fields are drawn three times. The first position is near the label
            ' top, the second is 7.9 units (79 mm) lower, and the third shares that lower height
            ' 10 units (100 mm) to the right. Each copy uses its own box size and font size.
            list.stringLT("TEL." + BlankCheckValue(r.Item("todoke_tel"), TypeS.Str), x + 1.6, y + 1.15, 9.5, 3.5, 0.5)
            list.stringLT("TEL." + BlankCheckValue(r.Item("todoke_tel"), TypeS.Str), x + 1.6, y + 1.5 + 7.9, 9.5, 3.5, 0.5)
            list.stringLT("TEL." + BlankCheckValue(r.Item("todoke_tel"), TypeS.Str), x + 1.7 + 10, y + 1.7 + 7.9, 9.5, 3.5, 0.3)

            If BlankCheckValue(r.Item("todoke_zip"), TypeS.Str) = "" Then
                wktext = ""
            Else
                ' Mid splits the postcode after its third character: '1234567' becomes
                ' "〒123-4567". An empty postcode prints nothing.
                wktext = "〒" & Mid(BlankCheckValue(r.Item("todoke_zip"), TypeS.Str), 1, 3) &
                        "-" & Mid(BlankCheckValue(r.Item("todoke_zip"), TypeS.Str), 4)
            End If
            list.stringLT(wktext, x + 4.8, y + 1.15, 9.5, 2, 0.5)
            list.stringLT(wktext, x + 4.6, y + 1.5 + 7.9, 9.5, 2, 0.3)
            list.stringLT(wktext, x + 4.7 + 10, y + 1.7 + 7.9, 9.5, 2, 0.3)

            ' The two address lines are joined with a line break, so each lands on its own line
            ' inside the text box.
            wktext = BlankCheckValue(r.Item("todoke_add1"), TypeS.Str) + vbCrLf +
                    BlankCheckValue(r.Item("todoke_add2"), TypeS.Str)
            list.stringLT(wktext, x + 1.6, y + 1.6, 12, 5.2, 1)
            list.stringLT(wktext, x + 1.6, y + 1.9 + 7.9, 12, 5.5, 0.8)
            ' Only the third copy adds the company/care-of line under the address. The other two
            ' copies print it separately just below.
            list.stringLT(wktext + vbCrLf + BlankCheckValue(r.Item("todoke_name2"), TypeS.Str), x + 1.7 + 10, y + 1.9 + 7.95, 12, 4.5, 1.2)

            wktext = BlankCheckValue(r.Item("todoke_name2"), TypeS.Str)
            list.stringLT(wktext, x + 1.6, y + 2.6, 12, 5.2, 0.5)
            list.stringLT(wktext, x + 1.6, y + 2.7 + 7.9, 12, 5.5, 0.4)

            wktext = BlankCheckValue(r.Item("todoke_name"), TypeS.Str) + " "
            ' Honorific code '002' gives 御中 and '003' gives 先生. '001' and any other value,
            ' including blank, give 様.
            Select Case BlankCheckValue(r.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wktext = wktext & "様"
                Case "002"
                    wktext = wktext & "御中"
                Case "003"
                    wktext = wktext & "先生"
                Case Else
                    wktext = wktext & "様"
            End Select
            list.stringLT(wktext, x + 1.6, y + 3.1, 12, 6, 0.7)
            list.stringLT(wktext, x + 1.6, y + 3.1 + 7.9, 10, 6, 0.5)
            list.stringLT(wktext, x + 1.7 + 10, y + 3.1 + 7.9, 10, 6, 0.5)

            wktext = ""

            ' When requester and destination are the same customer, irai_print_kbn decides the
            ' sender block. '1' prints the requester's own data, '2' prints the company master's
            ' data with daihyo_name, and any other value leaves the sender block empty. Different
            ' customers always print the requester.
            If r.Item("irai_id").ToString() = r.Item("todoke_id").ToString() Then
                Select Case r.Item("irai_print_kbn").ToString()
                    Case "1"
                        list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.6, y + 3.8, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.6, y + 4.1 + 7.4, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.7 + 10, y + 4.1 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(r.Item("irai_zip"), TypeS.Str) = "" Then
                            wktext = ""
                        Else
                            wktext = "〒" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 1, 3) &
                                    "-" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(wktext, x + 4.6, y + 3.8, 10, 1.2, 0.3)
                        list.stringLT(wktext, x + 5.1, y + 4.1 + 7.4, 10, 1.2, 0.3)
                        list.stringLT(wktext, x + 5.1 + 9, y + 4.1 + 7.4, 10, 1.2, 0.3)

                        wktext = BlankCheckValue(r.Item("irai_add1"), TypeS.Str) + vbCrLf +
                                BlankCheckValue(r.Item("irai_add2"), TypeS.Str)
                        list.stringLT(wktext, x + 1.6, y + 4.1, 10, 4.2, 0.6)
                        list.stringLT(wktext, x + 1.6, y + 4.4 + 7.4, 10, 5, 0.6)
                        list.stringLT(wktext, x + 1.7 + 10, y + 4.4 + 7.4, 10, 4, 0.6)

                        wktext = BlankCheckValue(r.Item("irai_name2"), TypeS.Str)
                        list.stringLT(wktext, x + 1.6, y + 4.7, 10, 4.2, 0.3)
                        list.stringLT(wktext, x + 1.6, y + 5.0 + 7.4, 10, 5, 0.3)
                        list.stringLT(wktext, x + 1.7 + 10, y + 5.0 + 7.4, 10, 4, 0.3)

                        wktext = BlankCheckValue(r.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(r.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wktext = wktext & "様"
                            Case "002"
                                wktext = wktext & "御中"
                            Case "003"
                                wktext = wktext & "先生"
                            Case Else
                                wktext = wktext & "様"
                        End Select
                        list.stringLT(wktext, x + 1.6, y + 5, 10, 5, 0.4)
                        list.stringLT(wktext, x + 1.6, y + 5.3 + 7.4, 10, 7, 0.3)
                        list.stringLT(wktext, x + 1.7 + 10, y + 5.3 + 7.4, 10, 5, 0.3)

                    ' In the company variant daihyo_name is printed without an honorific.
                    Case "2"
                        list.stringLT("TEL." + BlankCheckValue(r.Item("company_tel"), TypeS.Str), x + 1.6, y + 3.8, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(r.Item("company_tel"), TypeS.Str), x + 1.6, y + 4.1 + 7.4, 10, 2.2, 0.3)
                        list.stringLT("TEL." + BlankCheckValue(r.Item("company_tel"), TypeS.Str), x + 1.7 + 10, y + 4.1 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(r.Item("company_zip"), TypeS.Str) = "" Then
                            wktext = ""
                        Else
                            wktext = "〒" & Mid(BlankCheckValue(r.Item("company_zip"), TypeS.Str), 1, 3) &
                                    "-" & Mid(BlankCheckValue(r.Item("company_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(wktext, x + 4.6, y + 3.8, 10, 1.2, 0.3)
                        list.stringLT(wktext, x + 5.1, y + 4.1 + 7.4, 10, 1.2, 0.3)
                        list.stringLT(wktext, x + 5.1 + 9, y + 4.1 + 7.4, 10, 1.2, 0.3)

                        wktext = BlankCheckValue(r.Item("company_add1"), TypeS.Str) + vbCrLf +
                                BlankCheckValue(r.Item("company_add2"), TypeS.Str)
                        list.stringLT(wktext, x + 1.6, y + 4.1, 10, 4.2, 0.6)
                        list.stringLT(wktext, x + 1.6, y + 4.4 + 7.4, 10, 5, 0.6)
                        list.stringLT(wktext, x + 1.7 + 10, y + 4.4 + 7.4, 10, 4, 0.6)

                        wktext = BlankCheckValue(r.Item("company_name"), TypeS.Str)
                        list.stringLT(wktext, x + 1.6, y + 4.7, 10, 4.2, 0.3)
                        list.stringLT(wktext, x + 1.6, y + 5.0 + 7.4, 10, 5, 0.3)
                        list.stringLT(wktext, x + 1.7 + 10, y + 5.0 + 7.4, 10, 4, 0.3)

                        wktext = BlankCheckValue(r.Item("daihyo_name"), TypeS.Str) + " "
                        list.stringLT(wktext, x + 1.6, y + 5, 10, 5, 0.4)
                        list.stringLT(wktext, x + 1.6, y + 5.3 + 7.4, 10, 7, 0.3)
                        list.stringLT(wktext, x + 1.7 + 10, y + 5.3 + 7.4, 10, 5, 0.3)

                End Select
            Else

                ' Sender data for a requester who differs from the destination. The positions
                ' match the '1' case above.
                list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.6, y + 3.8, 10, 2.2, 0.3)
                list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.6, y + 4.1 + 7.4, 10, 2.2, 0.3)
                list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 1.7 + 10, y + 4.1 + 7.4, 10, 2.2, 0.3)

                If BlankCheckValue(r.Item("irai_zip"), TypeS.Str) = "" Then
                    wktext = ""
                Else
                    wktext = "〒" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 1, 3) &
                            "-" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 4)
                End If
                list.stringLT(wktext, x + 4.6, y + 3.8, 10, 1.2, 0.3)
                list.stringLT(wktext, x + 5.1, y + 4.1 + 7.4, 10, 1.2, 0.3)
                list.stringLT(wktext, x + 5.1 + 9, y + 4.1 + 7.4, 10, 1.2, 0.3)

                wktext = BlankCheckValue(r.Item("irai_add1"), TypeS.Str) + vbCrLf +
                        BlankCheckValue(r.Item("irai_add2"), TypeS.Str)
                list.stringLT(wktext, x + 1.6, y + 4.1, 10, 4.2, 0.6)
                list.stringLT(wktext, x + 1.6, y + 4.4 + 7.4, 10, 5, 0.6)
                list.stringLT(wktext, x + 1.7 + 10, y + 4.4 + 7.4, 10, 4, 0.6)

                wktext = BlankCheckValue(r.Item("irai_name2"), TypeS.Str)
                list.stringLT(wktext, x + 1.6, y + 4.7, 10, 4.2, 0.3)
                list.stringLT(wktext, x + 1.6, y + 5 + 7.4, 10, 5, 0.3)
                list.stringLT(wktext, x + 1.7 + 10, y + 5 + 7.4, 10, 4, 0.3)

                wktext = BlankCheckValue(r.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(r.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wktext = wktext & "様"
                    Case "002"
                        wktext = wktext & "御中"
                    Case "003"
                        wktext = wktext & "先生"
                    Case Else
                        wktext = wktext & "様"
                End Select
                list.stringLT(wktext, x + 1.6, y + 5, 10, 5, 0.4)
                list.stringLT(wktext, x + 1.6, y + 5.3 + 7.4, 10, 7, 0.3)
                list.stringLT(wktext, x + 1.7 + 10, y + 5.3 + 7.4, 10, 5, 0.3)

            End If

            wktext = ""
            ' Item lines are collected into one text, but only for items whose print flag is '1'.
            ' The alternative-name case in the query forces all three to '1'.
            If r.Item("print_flg1").ToString() = "1" Then
                ' A zero quantity drops the suffix: 'Apple' with 3 prints as "Apple × 3", and with
                ' 0 prints as "Apple".
                wktext = BlankCheckValue(BlankCheckValue(r.Item("syohin_name1"), TypeS.Str) &
                    IIf(BlankCheckValue(r.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
            End If

            If r.Item("print_flg2").ToString() = "1" Then
                ' A line break is added only when earlier text exists, so skipped items leave no
                ' blank lines.
                If wktext <> "" Then
                    wktext = wktext & vbCrLf
                End If
                wktext = wktext + BlankCheckValue(BlankCheckValue(r.Item("syohin_name2"), TypeS.Str) &
                    IIf(BlankCheckValue(r.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
            End If

            If r.Item("print_flg3").ToString() = "1" Then
                If wktext <> "" Then
                    wktext = wktext & vbCrLf
                End If
                wktext = wktext + BlankCheckValue(BlankCheckValue(r.Item("syohin_name3"), TypeS.Str) &
                  IIf(BlankCheckValue(r.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
            End If

            ' The same item text is printed in three boxes with decreasing font sizes (1.35, 0.8,
            ' 0.66).
            list.stringLT(wktext, x + 1.6, y + 5.5, 12, 4, 1.35)

            list.stringLT(wktext, x + 1.6, y + 5.6 + 7.4, 12, 7, 0.8)
            list.stringLT(wktext, x + 1.7 + 10, y + 5.6 + 7.4, 12, 6.5, 0.66)

            wktext = ""
            ' The remarks text is drawn only in the first area and only when its print flag is
            ' '1'. The same holds for the gift-wrap name below.
            If r.Item("tekiyo_print_kbn").ToString() = "1" Then
                wktext = BlankCheckValue(r.Item("tekiyo"), TypeS.Str)
                list.stringLT(wktext, x + 1.6, y + 6.7, 10, 4, 0.6)
            End If

            wktext = ""
            If r.Item("nosi_print_kbn").ToString() = "1" Then
                wktext = BlankCheckValue(r.Item("nosi"), TypeS.Str)
                list.stringLT(wktext, x + 1.6, y + 7.2, 10, 2.6, 0.6)
            End If


            ' The tracking value is printed as 4-4-4 digit groups, which needs at least 12
            ' characters. '111111111111' shows as "1111-1111-1111".
            toiawase = BlankCheckValue(r.Item("toiawase"), TypeS.Str)
            If toiawase <> "" Then
                list.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), x + 7.65, y + 1.25, 10, 2.3, 0.5)
                list.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), x + 8.05, y + 1.35 + 7.9, 8, 2.3, 0.5)
                list.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), x + 4.05 + 9, y + 1.35 + 7.9, 8, 2.3, 0.5)

                Dim bar As New GcBarCode

                bar.Type = ValueType.BarType.NW7
                ' The tracking number becomes an NW7 barcode framed by the start/stop character
                ' 'a'. The right-hand copy further down uses 'b' instead.
                bar.Value = "a" & r.Item("toiawase").ToString() & "a"
                bar.Unit = ValueType.Unit.Millimeter
                bar.CheckDigit = False
                Dim msgFont As New Font("Courier New", 7.0F)
                bar.MessageFont = msgFont
                Dim img As Image = bar.CreateMetafile()
                ' The barcode is placed 49 mm right and 76 mm down from the label origin, scaled
                ' to 57 x 13 mm.
                e.Graphics.DrawImage(img, CType((((x * 10) + 49) + leftmargin), Single), CType((((y * 10) + 76) + topmargin), Single), CType((57), Single), CType((13), Single))
                img.Dispose()
                bar.Dispose()
                msgFont.Dispose()

            End If
            'day--
            If r.Item("ukedt_print_kbn").ToString() = "1" Then

                ' The year is padded to four characters and its last two are kept, so only the
                ' two-digit year is printed before 年. Month and day are right-aligned to width 2.
                list.stringLT(BlankCheckValue(r.Item("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2) & "年", x + 8.4, y + 1.65, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c) & "月", x + 9.1, y + 1.65, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c) & "日", x + 9.8, y + 1.65, 8, 0.4, 0.3)

                list.stringLT(BlankCheckValue(r.Item("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2) & "年", x + 8.2, y + 1.75 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c) & "月", x + 8.9, y + 1.75 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c) & "日", x + 9.6, y + 1.75 + 7.9, 8, 0.4, 0.3)


            End If

            ' A null kibo_dt gives an empty ToString, and VB treats comparing a string with
            ' Nothing as comparing with "". This skips missing dates before the Convert.ToDateTime
            ' call.
            If r.Item("haitatu_print_kbn").ToString() = "1" AndAlso r.Item("kibo_dt").ToString() <> Nothing Then

                Dim dtime As DateTime
                dtime = Convert.ToDateTime(r.Item("kibo_dt"))


                list.stringLT(dtime.Month.ToString("00"), x + 8.2, y + 2.4, 11, 0.5, 0.5)
                list.stringLT("月", x + 8.6, y + 2.4, 11, 0.5, 0.5)

                list.stringLT(dtime.Day.ToString("00"), x + 9.0, y + 2.4, 11, 0.5, 0.5)
                list.stringLT("日", x + 9.4, y + 2.4, 11, 0.5, 0.5)

                list.stringLT(dtime.Month.ToString("00"), x + 8.6, y + 2.9 + 7.9, 11, 0.5, 0.5)
                list.stringLT("月", x + 9, y + 2.9 + 7.9, 11, 0.5, 0.5)

                list.stringLT(dtime.Day.ToString("00"), x + 9.2, y + 3.3 + 7.9, 11, 0.5, 0.5)
                list.stringLT("日", x + 9.6, y + 3.3 + 7.9, 11, 0.5, 0.5)

            End If

            ' The requested time is mapped to two time-band images. Hours 1-11 select the morning
            ' images, and 14-15, 16-17, 18-19 and 20-21 select their own pairs. 12-13 and every
            ' other value draw nothing. The test rows (10, 20, 18) hit the morning, 20-21 and
            ' 18-19 bands.
            If r.Item("kibo_jikan").ToString() <> Nothing Then
                If IsNumeric(r.Item("kibo_jikan").ToString()) Then
                    Select Case Int(r.Item("kibo_jikan").ToString())
                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM_IJ02, CType(((x * 10) + 79 + leftmargin), Single), CType((y * 10), Single) + 29 + topmargin, CType((24), Single), CType((4), Single))
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, CType(((x * 10) + 89 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416_IJ02, CType(((x * 10) + 79 + leftmargin), Single), CType((y * 10), Single) + 29 + topmargin, CType((24), Single), CType((4), Single))
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, CType(((x * 10) + 89 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618_IJ02, CType(((x * 10) + 79 + leftmargin), Single), CType((y * 10), Single) + 29 + topmargin, CType((24), Single), CType((4), Single))
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, CType(((x * 10) + 89 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820_IJ02, CType(((x * 10) + 79 + leftmargin), Single), CType((y * 10), Single) + 29 + topmargin, CType((24), Single), CType((4), Single))
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, CType(((x * 10) + 89 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021_IJ02, CType(((x * 10) + 79 + leftmargin), Single), CType((y * 10), Single) + 29 + topmargin, CType((24), Single), CType((4), Single))
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, CType(((x * 10) + 89 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                        Case Else

                    End Select


                End If

            End If


            ' The amount to collect is printed as a whole number with thousands separators, twice.
            ' If the value is null or not convertible, the exception is swallowed and no amount
            ' appears.
            Try
                list.stringRC(Convert.ToInt64(r.Item("daibiki_amount")).ToString("#,##0"), x + 7.6, y + 3.5, 2.1, 0.8, 11)
                list.stringRC(Convert.ToInt64(r.Item("daibiki_amount")).ToString("#,##0"), x + 8.6 + 9.2, y + 2.0 + 7.85, 2.05, 0.8, 11)

            Catch ex As Exception

            End Try
            Try
                ' The tax line appears only when amount minus tax is 50000 or more. The sample
                ' rows give 54000 - 4000 = 50000, which prints it. 49999 would not.
                If Not (Convert.ToInt64(r.Item("daibiki_amount")) - Convert.ToInt64(r.Item("tax")) < 50000) Then
                    list.stringLC("消費税額等 ", x + 8.9 + 9.2, y + 2.0 + 8.42, 5, 2.1, 0.5)
                    list.stringRC(Convert.ToInt64(r.Item("tax")).ToString("#,##0"), x + 8.9 + 8.9, y + 2.0 + 8.42, 2.3, 0.5, 7)
                End If

            Catch ex As Exception

            End Try
            list.stringLT("現金", x + 7.0, y + 4.05, 6, 4.6, 1.5)
            ' The four characters below are drawn one under another, 0.3 units apart, in the pink
            ' brush created before the loop.
            list.setbrushColor(collectBrush)
            list.stringLT("コ", x + 0.7, y + 5.3 + 7.4, 10, 7, 0.3)
            list.setbrushColor(collectBrush)
            list.stringLT("レ", x + 0.7, y + 5.6 + 7.4, 10, 7, 0.3)
            list.setbrushColor(collectBrush)
            list.stringLT("ク", x + 0.7, y + 5.9 + 7.4, 10, 7, 0.3)
            list.setbrushColor(collectBrush)
            list.stringLT("ト", x + 0.7, y + 6.2 + 7.4, 10, 7, 0.3)


            ' A small cold-delivery mark matching cool_kbn '1' or '2' is placed beside the
            ' time-band image. Plain deliveries get no mark.
            Select Case r.Item("cool_kbn").ToString()
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_small, CType(((x * 10) + 73 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_small, CType(((x * 10) + 73 + leftmargin), Single), CType(((y * 10) + 117 + topmargin), Single), CType((15), Single), CType((9), Single))
                Case Else

            End Select

            'todoke--
            wktext = ""
            ' lcd is printed in two places, lower left and lower right of the left area.
            wktext = BlankCheckValue(r.Item("lcd"), TypeS.Str)
            list.stringLT(wktext, x + 2.2, y + 8.0, 7, 1, 0.3)
            list.stringLT(wktext, x + 9.3, y + 8.43 + 5.2, 7, 1, 0.3)
            list.stringLT("0120-01-9625", x + 5.4, y + 8.45 + 5.2, 8, 2.2, 0.4)
            list.stringLT("TEL.03-6671-8080", x + 1.6 + 9.8, y + 8.5 + 5.2, 8, 1.5, 0.3)

            Dim lyear As Date
            ' The printed deadline is always today plus 29 days, shown as two-digit year, month
            ' and day followed by 日迄.
            lyear = DateTime.Today.AddDays(29)
            list.stringLT(lyear.Year.ToString().Substring(2, 2) & "年" & lyear.Month.ToString("00") & "月" & lyear.Day.ToString("00") & "日迄", x + 2.8, y + 7.7, 7, 2.2, 0.4)

            'tel No--
            list.stringLC("TEL." + BlankCheckValue(r.Item("todoke_tel"), TypeS.Str), x + 11.6, y + 0.1, 9.5, 6.5, 0.5)
            ' From here the destination, requester and items are drawn once more in the right-hand
            ' section, starting at x + 11.6 (116 mm). The TEL line just above also belongs to this
            ' section.
            wktext = ""
            If BlankCheckValue(r.Item("todoke_zip"), TypeS.Str) = "" Then
                wktext = ""
            Else
                wktext = "〒" & Mid(BlankCheckValue(r.Item("todoke_zip"), TypeS.Str), 1, 3) &
                        "-" & Mid(BlankCheckValue(r.Item("todoke_zip"), TypeS.Str), 4)
            End If
            list.stringLC(wktext, x + 14.8, y + 0.1, 9.5, 6.5, 0.5)

            wktext = ""
            wktext = BlankCheckValue(r.Item("todoke_add1"), TypeS.Str) + vbCrLf +
                    BlankCheckValue(r.Item("todoke_add2"), TypeS.Str)
            ' Unlike the left area, the company/care-of line and the name each get their own line
            ' here.
            list.stringLT(wktext, x + 11.6, y + 0.6, 12, 5.8, 1.1)
            wktext = ""
            wktext = BlankCheckValue(r.Item("todoke_name2"), TypeS.Str)
            list.stringLT(wktext, x + 11.6, y + 1.7, 11, 6.5, 0.5)
            wktext = ""
            wktext = BlankCheckValue(r.Item("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(r.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wktext = wktext & "様"
                Case "002"
                    wktext = wktext & "御中"
                Case "003"
                    wktext = wktext & "先生"
                Case Else
                    wktext = wktext & "様"
            End Select
            list.stringLT(wktext, x + 11.6, y + 2.2, 12, 6.5, 0.5)


            'irai_info--
            wktext = ""
            ' The same requester/company/blank choice as in the left area, drawn at the right-hand
            ' positions.
            If r.Item("irai_id").ToString() = r.Item("todoke_id").ToString() Then
                Select Case r.Item("irai_print_kbn").ToString()
                    Case "1"
                        list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 11.6, y + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(r.Item("irai_zip"), TypeS.Str) = "" Then
                            wktext = ""
                        Else
                            wktext = "〒" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 1, 3) &
                                    "-" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(wktext, x + 14.4, y + 2.7, 12, 1.2, 0.3)
                        wktext = BlankCheckValue(r.Item("irai_add1"), TypeS.Str) + vbCrLf +
                                BlankCheckValue(r.Item("irai_add2"), TypeS.Str)
                        list.stringLT(wktext, x + 11.6, y + 3.0, 12, 6, 0.7)
                        wktext = BlankCheckValue(r.Item("irai_name2"), TypeS.Str)
                        list.stringLT(wktext, x + 11.6, y + 3.7, 11, 6, 0.4)
                        wktext = BlankCheckValue(r.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(r.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wktext = wktext & "様"
                            Case "002"
                                wktext = wktext & "御中"
                            Case "003"
                                wktext = wktext & "先生"
                            Case Else
                                wktext = wktext & "様"
                        End Select
                        list.stringLT(wktext, x + 11.6, y + 4.1, 12, 6, 0.4)

                    Case "2"
                        list.stringLT("TEL." + BlankCheckValue(r.Item("company_tel"), TypeS.Str), x + 11.6, y + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(r.Item("company_zip"), TypeS.Str) = "" Then
                            wktext = ""
                        Else
                            wktext = "〒" & Mid(BlankCheckValue(r.Item("company_zip"), TypeS.Str), 1, 3) &
                                    "-" & Mid(BlankCheckValue(r.Item("company_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(wktext, x + 14.4, y + 2.7, 12, 1.2, 0.3)
                        wktext = BlankCheckValue(r.Item("company_add1"), TypeS.Str) + vbCrLf +
                                BlankCheckValue(r.Item("company_add2"), TypeS.Str)
                        list.stringLT(wktext, x + 11.6, y + 3.0, 12, 6, 0.7)
                        wktext = BlankCheckValue(r.Item("company_name"), TypeS.Str)
                        list.stringLT(wktext, x + 11.6, y + 3.7, 11, 6, 0.4)
                        wktext = BlankCheckValue(r.Item("daihyo_name"), TypeS.Str) + " "
                        list.stringLT(wktext, x + 11.6, y + 4.1, 12, 6, 0.4)
                End Select
            Else
                list.stringLT("TEL." + BlankCheckValue(r.Item("irai_tel"), TypeS.Str), x + 11.6, y + 2.7, 12, 2.2, 0.3)
                If BlankCheckValue(r.Item("irai_zip"), TypeS.Str) = "" Then
                    wktext = ""
                Else
                    wktext = "〒" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 1, 3) &
                            "-" & Mid(BlankCheckValue(r.Item("irai_zip"), TypeS.Str), 4)
                End If
                list.stringLT(wktext, x + 14.4, y + 2.7, 12, 1.2, 0.3)
                wktext = BlankCheckValue(r.Item("irai_add1"), TypeS.Str) + vbCrLf +
                        BlankCheckValue(r.Item("irai_add2"), TypeS.Str)
                list.stringLT(wktext, x + 11.6, y + 3.0, 12, 6, 0.7)
                wktext = BlankCheckValue(r.Item("irai_name2"), TypeS.Str)
                list.stringLT(wktext, x + 11.6, y + 3.7, 11, 6, 0.4)
                wktext = BlankCheckValue(r.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(r.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wktext = wktext & "様"
                    Case "002"
                        wktext = wktext & "御中"
                    Case "003"
                        wktext = wktext & "先生"
                    Case Else
                        wktext = wktext & "様"
                End Select
                list.stringLT(wktext, x + 11.6, y + 4.1, 12, 6, 0.4)
            End If

            wktext = ""
            ' In this section each flagged item gets its own fixed line (y + 4.4, 4.7, 5.0)
            ' instead of one joined text. A skipped item therefore leaves its line empty.
            If r.Item("print_flg1").ToString() = "1" Then
                wktext = BlankCheckValue(BlankCheckValue(r.Item("syohin_name1"), TypeS.Str) &
                   IIf(BlankCheckValue(r.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                list.stringLT(wktext, x + 11.6, y + 4.4, 8, 8, 0.5)
            End If

            wktext = ""
            If r.Item("print_flg2").ToString() = "1" Then
                wktext = BlankCheckValue(BlankCheckValue(r.Item("syohin_name2"), TypeS.Str) &
                   IIf(BlankCheckValue(r.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                list.stringLT(wktext, x + 11.6, y + 4.7, 8, 8, 0.5)
            End If

            wktext = ""
            If r.Item("print_flg3").ToString() = "1" Then
                wktext = BlankCheckValue(BlankCheckValue(r.Item("syohin_name3"), TypeS.Str) &
                    IIf(BlankCheckValue(r.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r.Item("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                list.stringLT(wktext, x + 11.6, y + 5.0, 8, 4, 0.3)
            End If

            ' Remarks and gift-wrap name share one line here. With only the gift-wrap flag set,
            ' the text begins with a space.
            wktext = ""
            If r.Item("tekiyo_print_kbn").ToString() = "1" Then
                wktext = BlankCheckValue(r.Item("tekiyo"), TypeS.Str)
            End If
            If r.Item("nosi_print_kbn").ToString() = "1" Then
                wktext = wktext + " " + BlankCheckValue(r.Item("nosi"), TypeS.Str)

            End If
            list.stringLT(wktext, x + 11.6, y + 5.3, 8, 5.6, 0.3)


            ' The second tracking barcode uses 'b' start/stop characters. Its MessageVal is set to
            ' the bare tracking value, so any message text shows the number without those
            ' characters.
            If toiawase <> "" Then
                list.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), x + 17.7, y + 0.15, 10, 2.3, 0.5)
                Dim bar As New GcBarCode

                bar.Type = ValueType.BarType.NW7
                bar.Value = "b" & r.Item("toiawase").ToString() & "b"
                bar.Unit = ValueType.Unit.Millimeter
                bar.CheckDigit = False
                Dim msgFont As New Font("Courier New", 7.0F)
                bar.MessageFont = msgFont
                bar.MessageVal = r.Item("toiawase").ToString()
                Dim img As Image = bar.CreateMetafile()
                e.Graphics.DrawImage(img, CType(((x * 10) + 146) + leftmargin, Single), CType(((y * 10) + 56) + topmargin, Single), CType((56), Single), CType((11.5), Single))
                img.Dispose()
                bar.Dispose()
                msgFont.Dispose()

            End If

            ' The received date is drawn once more here, only when ukedt_print_kbn is '1', with
            ' the same two-digit-year formatting.
            If r.Item("ukedt_print_kbn").ToString() = "1" Then
                list.stringLT(BlankCheckValue(r.Item("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2) & "年", x + 18.4, y + 0.6, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c) & "月", x + 19, y + 0.6, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r.Item("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c) & "日", x + 19.55, y + 0.6, 8, 0.4, 0.3)
            End If

            ' The null-date guard works the same way as in the left area.
            If r.Item("haitatu_print_kbn").ToString() = "1" AndAlso r.Item("kibo_dt").ToString() <> Nothing Then

                Dim dtime As DateTime
                dtime = Convert.ToDateTime(r.Item("kibo_dt"))


                list.stringLT(dtime.Month.ToString("00"), x + 18.8, y + 1.8, 11, 0.5, 0.5)
                list.stringLT("月", x + 19.2, y + 1.8, 11, 0.5, 0.5)

                list.stringLT(dtime.Day.ToString("00"), x + 19.45, y + 2.25, 11, 0.5, 0.5)
                list.stringLT("日", x + 19.8, y + 2.25, 11, 0.5, 0.5)

            End If

            '時間指定
            '午前 79,29

            If r.Item("kibo_jikan").ToString() <> Nothing Then
                ' The same hour bands as the left area, but with the larger images at this
                ' section's positions: 181 mm across and 68 mm down for the 20 x 20 mm mark.
                If IsNumeric(r.Item("kibo_jikan").ToString()) Then
                    Select Case Int(r.Item("kibo_jikan").ToString())
                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM, CType(((x * 10) + 181 + leftmargin), Single), CType(((y * 10) + 68) + topmargin, Single), CType((20), Single), CType((20), Single))
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, CType(((x * 10) + 188 + leftmargin), Single), CType(((y * 10) + 27) + topmargin, Single), CType((15), Single), CType((9), Single))
                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416, CType(((x * 10) + 181 + leftmargin), Single), CType(((y * 10) + 68) + topmargin, Single), CType((20), Single), CType((20), Single))
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, CType(((x * 10) + 188 + leftmargin), Single), CType(((y * 10) + 27) + topmargin, Single), CType((15), Single), CType((9), Single))
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618, CType(((x * 10) + 181 + leftmargin), Single), CType(((y * 10) + 68) + topmargin, Single), CType((20), Single), CType((20), Single))
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, CType(((x * 10) + 188 + leftmargin), Single), CType(((y * 10) + 27) + topmargin, Single), CType((15), Single), CType((9), Single))
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820, CType(((x * 10) + 181 + leftmargin), Single), CType(((y * 10) + 68) + topmargin, Single), CType((20), Single), CType((20), Single))
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, CType(((x * 10) + 188 + leftmargin), Single), CType(((y * 10) + 27) + topmargin, Single), CType((15), Single), CType((9), Single))
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021, CType(((x * 10) + 181 + leftmargin), Single), CType(((y * 10) + 68) + topmargin, Single), CType((20), Single), CType((20), Single))
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, CType(((x * 10) + 188 + leftmargin), Single), CType(((y * 10) + 27) + topmargin, Single), CType((15), Single), CType((9), Single))
                        Case Else

                    End Select


                End If

            End If


            Select Case r.Item("cool_kbn").ToString()
                Case "1"
                    If BlankCheckValue(r.Item("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    Else
                    End If
                Case "2"
                    If BlankCheckValue(r.Item("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    Else
                    End If
                Case Else

            End Select

            wktext = ""
            wktext = BlankCheckValue(r.Item("lcd"), TypeS.Str)
            ' lcd and the fixed text are repeated at the right-hand section's positions.
            list.stringLT(wktext, x + 19.35, y + 3.85, 7, 1, 0.3)
            list.stringLT("0120-01-9625", x + 12.2, y + 5.65, 8, 2.2, 0.4)

            Try
                ' Extra layout items from the XML are drawn on top of every label. Their
                ' coordinates are offsets from this label's x and y, so one definition applies to
                ' both labels on a page.
                If fixprintdata.Count > 0 Then
                    For Each ss As String() In fixprintdata
                        Dim xx As Decimal = 0
                        Dim yy As Decimal = 0
                        Dim x1 As Decimal = 0
                        Dim y1 As Decimal = 0
                        Dim wid As Decimal
                        ' The kind column is compared in upper case, so 'line', 'Pie' and 'MOJI'
                        ' are all accepted. Unknown kinds are ignored.
                        Select Case ss(7).ToUpper()
                            Case "LINE"
                                Try
                                    ' Both end points are shifted by the label origin. An x of 2
                                    ' on the second label of a page is drawn at 0 + 2, while its y
                                    ' is y + 14.8 further down.
                                    xx = Convert.ToDecimal(ss(1))
                                    xx = x + xx
                                    x1 = Convert.ToDecimal(ss(3))
                                    x1 = x + x1
                                    yy = Convert.ToDecimal(ss(2))
                                    yy = y + yy
                                    y1 = Convert.ToDecimal(ss(4))
                                    y1 = y + y1
                                    ' A malformed number makes only this item fail and be skipped.
                                    ' The other items still draw.
                                    wid = Convert.ToDouble(ss(5))
                                    list.line(xx, yy, x1, y1, wid)
                                Catch ex As Exception

                                End Try

                            Case "PIE"
                                Try
                                    xx = Convert.ToDecimal(ss(1))
                                    xx = x + xx
                                    x1 = Convert.ToDecimal(ss(3))
                                    x1 = x + x1
                                    yy = Convert.ToDecimal(ss(2))
                                    yy = y + yy
                                    y1 = Convert.ToDecimal(ss(4))
                                    y1 = y + y1
                                    wid = Convert.ToDouble(ss(5))
                                    list.pie(xx, yy, x1, y1, wid)
                                Catch ex As Exception

                                End Try

                            Case "MOJI"
                                Try
                                    xx = Convert.ToDecimal(ss(1))
                                    xx = x + xx
                                    yy = Convert.ToDecimal(ss(2))
                                    yy = y + yy
                                    ' Text items with an empty width are drawn with a zero-sized
                                    ' box. Otherwise the width and height columns set the box.
                                    If ss(5) = "" Then
                                        list.stringLT(ss(8), xx, yy, Convert.ToDecimal(ss(9)), 0, 0)
                                    Else
                                        list.stringLT(ss(8), xx, yy, Convert.ToDecimal(ss(9)), ss(5), ss(6))
                                    End If
                                Catch ex As Exception

                                End Try


                            Case Else

                        End Select


                    Next

                End If
            Catch ex As Exception

            End Try

            ' After each label the count goes up. The drawing position moves down by one label
            ' height only if another label still fits on this page.
            jj = jj + 1

            If jj > il_maxyoko Then
            Else
                y = y + lnShita
            End If

            ' key moves with every drawn row, so the next page event resumes at the first undrawn
            ' row.
            key = key + 1
        Next
        collectBrush.Dispose()

        ' Rows remaining means another page. With 5 rows, key is 2 after page 1 and 4 after page
        ' 2. After page 3 it is 5, which is past the last index 4, so printing ends.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            ' During preview, each new page's start row is recorded so a later range print can
            ' jump to it.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            '印刷処理の判定ルーチンに変更
            If Not pagePreViewFlg Then   '印刷処理

                ' When printing, the job continues unless a page range is set and its last page
                ' has been passed. In that case the job ends early and the position state is reset
                ' for the next job.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    '最終ページ
                    e.HasMorePages = False
                    ' key, il_page and printStart are reset so the next job starts from row 0 and
                    ' honours FromPage again.
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' After the last row the position state is reset. pagePreViewFlg is cleared so the
            ' following pass, normally the actual print after a preview, uses the recorded
            ' pageStartKey rather than adding to it.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
