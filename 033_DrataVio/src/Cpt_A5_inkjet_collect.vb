' Prints one A5 label page for each row of a dataset, drawing frame images, text blocks, barcodes
' and time-band images for that row. ue_query must run first. It fills ds with one of two row
' sets: three fixed rows built from m_company, or the KronekoB2 rows of the current SQL login
' joined to Buy, Buy_detail, m_syohin, m_noshi and m_company. It also loads extra layout items
' from an XML file into fixprintdata. pd_PrintPage then draws the row at index key, moves key on
' by one and sets HasMorePages until every row has been drawn. Page-start row indexes recorded
' during a preview pass let a later print of a page range jump to its first row, and the paging
' counters are reset when a job ends so the same instance can print again.
Imports System.Drawing.Printing
Imports GrapeCity.Win.BarCode
Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql
Public Class Cpt_A5_inkjet_collect
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Holds the result of the last ue_query. pd_PrintPage reads only Tables(0) and walks its rows
    ''' in order, one row per page.
    ''' </summary>
    Private ds As DataSet = New DataSet
    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to draw. It moves on by one per page. It is set from
    ''' pageStartKey when a page range starts after page 1, and it is reset to 0 when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being drawn. It starts at 1, rises by one after each page that has a
    ''' successor, and goes back to 1 at the end of a job.
    ''' </summary>
    Public il_page As Integer = 1
    ''' <summary>
    ''' Set to 1 at the top of every page, then to the last il_page value when a job reaches its
    ''' end. After a full job it therefore holds the number of pages drawn; for example, three rows
    ''' give 3.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, filled only while pagePreViewFlg is True. Entry n-1 is
    ''' the first row of page n. Because each page draws exactly one row, entry i always equals i.
    ''' </summary>
    Private pageStartKey As ArrayList = New ArrayList
    ''' <summary>
    ''' True until a job first reaches the end of the data. Page starts are recorded in pageStartKey
    ''' only while it is True, so the preview pass must come before any ranged print that relies on
    ''' those entries.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True at the start of a job. It is cleared after the first page of a page-range job, so the
    ''' jump to FromPage at the top of pd_PrintPage happens only once per job.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Set by ue_query. pd_PrintPage uses these values as millimetres in its direct
    ''' Graphics.DrawImage calls and passes one tenth of them to drawdata.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Layout items read from the XML file in ue_query, one ten-element string array per item. The
    ''' fields are, in order: prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize. pd_PrintPage
    ''' draws every item on every page.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    '***************************************************************
    '　機能　：データを取得する
    '
    '　返り値：なし
    '
    '　機能説明：
    '　　データを取得する
    '
    '　備考：なし
    '***************************************************************
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        ' Builds the print query, fills ds with its rows and reloads fixprintdata, so it must run
        ' before printing. leftm and topm are only stored for pd_PrintPage. With test_flg True the
        ' data is three fixed rows; otherwise it is the real rows queued for this login.
        Dim ls_sql As String

        leftmargin = leftm
        topmargin = topm

        '印刷データを取得

        ls_sql = ""

        ' DataSet.Clear removes every row before the query runs, so if MySqlSelect fails, nothing
        ' from the previous query remains to be printed.
        ds.Clear()

        ' Each of the three SELECTs reads the company's m_company row for the company_* columns
        ' and gives every other column as a literal, joined with UNION ALL. The dataset therefore
        ' holds three rows when company_cd matches and none otherwise. The rows differ in
        ' toiawase, counts, kibo_jikan, cool_kbn ("0", "1", "2"), siwake_cd, coolreito_reizokbn
        ' and haso_print_kbn, so each frame image and time-band branch in pd_PrintPage is reached.
        If test_flg = True Then
            ls_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ls_sql += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            ls_sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            ls_sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_jikan 10 falls in the 1 To 11 range in pd_PrintPage. siwake_cd 'XXXXXXX'
            ' becomes tmp1 "XXXXXX", which is encoded as barcode value "00".
            ls_sql += "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            ls_sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            ls_sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ls_sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ls_sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' daibiki_amount 54000 minus tax 4000 leaves exactly 50000, so the tax line in
            ' pd_PrintPage is printed for every one of these rows.
            ls_sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            ls_sql += " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal. Every literal below that is built from a variable is treated the
            ' same way.
            ls_sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ls_sql += "UNION ALL " & vbCrLf
            ls_sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ls_sql += "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            ls_sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            ls_sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Second fixed row. kibo_jikan 20 selects the 20 To 21 images. siwake_cd '9993999'
            ' becomes tmp1 "993999", barcode value "09939990" and printed text "99-39-99".
            ls_sql += "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            ls_sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            ls_sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ls_sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ls_sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            ls_sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            ls_sql += " From m_company "
            ls_sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ls_sql += "UNION ALL " & vbCrLf
            ls_sql += "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ls_sql += "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            ls_sql += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            ls_sql += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            ls_sql += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            ls_sql += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third fixed row. kibo_jikan 18 selects the 18 To 19 images, and cool_kbn '2' picks
            ' the second frame and small image variants.
            ls_sql += "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            ls_sql += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            ls_sql += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ls_sql += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ls_sql += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '0' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            ls_sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            ls_sql += " From m_company "
            ls_sql += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else

            ls_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            ls_sql += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            ls_sql += "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            ls_sql += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            ls_sql += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            ls_sql += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ls_sql += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            ls_sql += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            ls_sql += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            ls_sql += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            ls_sql += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            ls_sql += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            ls_sql += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' The nine CASE columns share one test. If daihiki_Syoname1 to 3 are all null or
            ' empty, the three products come from Buy_detail with their quantities and the
            ' print_flg of the matching m_syohin row. Otherwise the three daihiki names are used
            ' with quantity '0' and print_flg '1', so pd_PrintPage prints those names without a "
            ' × n" suffix.
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            ls_sql += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            ls_sql += "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            ls_sql += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ls_sql += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' tax starts from KronekoB2.daihiki_amount when that is not null, and otherwise from
            ' syohin_amount1 to 3 plus soryo, with nulls counted as 0. With tax_kbn '1' the amount
            ' already contains tax, so tax is amount - amount / (tax_rates + 1). Otherwise tax is
            ' amount * tax_rates. Both results go through dbo.hasusyori with hasusyori_kbn.
            ' Example: amount 10800, tax_rates 0.08 and tax_kbn '1' give 10800 - 10000 = 800
            ' before dbo.hasusyori.
            ls_sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            ls_sql += " ( ( KronekoB2.daihiki_amount ) "
            ls_sql += "  / (m_company.tax_rates + 1))) else "
            ls_sql += " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' Each part of the sum is cast to numeric(15,3) before the sum is divided or
            ' multiplied, so the tax arithmetic runs on that decimal type.
            ls_sql += "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            ls_sql += " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            ls_sql += "  / (m_company.tax_rates + 1))) else "
            ls_sql += " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            ls_sql += "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount follows the same branches. With tax_kbn '1' it is the amount itself;
            ' otherwise it is the amount plus dbo.hasusyori of amount * tax_rates. For example,
            ' 10000 with tax_rates 0.08 gives 10000 plus dbo.hasusyori applied to 800.
            ls_sql += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            ls_sql += " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            ls_sql += " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            ls_sql += "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            ls_sql += " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            ls_sql += " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            ls_sql += "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' Outer joins keep every KronekoB2 row even when no Buy, Buy_detail, m_syohin or
            ' m_noshi row matches; those columns then come back null. Buy_detail is matched on
            ' row_no as well as the slip keys.
            ls_sql += "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            ls_sql += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            ls_sql += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            ls_sql += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ls_sql += "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            ls_sql += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            ls_sql += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            ls_sql += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            ls_sql += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            ls_sql += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            ls_sql += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            ls_sql += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by a comma with no join condition, so every row receives the
            ' columns of the company row chosen in the WHERE clause.
            ls_sql += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows stored under the current SQL Server login (SYSTEM_USER) and of the type in
            ' gs_dentype are printed. Their auto_no order becomes the page order.
            ls_sql += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            ls_sql += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ls_sql += "ORDER BY KronekoB2.auto_no"

        End If


        ' On failure the method returns before fixprintdata is touched, so that list keeps
        ' whatever an earlier call loaded.
        If MySqlSelect(ls_sql, ds, True) = False Then
            Exit Sub
        End If
        Try
            ' The file named with the company code is preferred, and the shared fixb2print.xml is
            ' read only when that file is absent. When neither file exists, fixprintdata is not
            ' cleared and items from an earlier call stay in use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print-" & ClsGloval.gs_company & ".xml") = True Then
                fixprintdata.Clear()
                Dim tempds As DataSet
                Dim tempdr As DataRow
                tempds = New DataSet
                tempds = New DataSet
                ' ReadXml infers the table layout, and only the first table is read. A missing
                ' column makes Item throw; the outer Catch then stops the loading, and the items
                ' already added stay in the list.
                tempds.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print-" & ClsGloval.gs_company & ".xml")
                If tempds.Tables.Count > 0 Then
                    For Each tempdr In tempds.Tables(0).Rows
                        ' Only items whose prtno is "154" are kept. All ten fields are copied as
                        ' strings and parsed later in pd_PrintPage, where an unparsable field
                        ' makes just that item be skipped.
                        If BlankCheckValue(tempdr.Item("prtno"), TypeS.Str).ToString = "154" Then
                            Dim temp1 As String() = CType(Array.CreateInstance(GetType(String), 10), String())
                            temp1(0) = BlankCheckValue(tempdr.Item("prtno"), TypeS.Str).ToString
                            temp1(1) = BlankCheckValue(tempdr.Item("x"), TypeS.Str).ToString
                            temp1(2) = BlankCheckValue(tempdr.Item("y"), TypeS.Str).ToString
                            temp1(3) = BlankCheckValue(tempdr.Item("x1"), TypeS.Str).ToString
                            temp1(4) = BlankCheckValue(tempdr.Item("y1"), TypeS.Str).ToString
                            temp1(5) = BlankCheckValue(tempdr.Item("wid"), TypeS.Str).ToString
                            temp1(6) = BlankCheckValue(tempdr.Item("heig"), TypeS.Str).ToString
                            temp1(7) = BlankCheckValue(tempdr.Item("syurui"), TypeS.Str).ToString
                            temp1(8) = BlankCheckValue(tempdr.Item("moji"), TypeS.Str).ToString
                            temp1(9) = BlankCheckValue(tempdr.Item("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(temp1)

                        End If
                    Next
                End If
                tempds.Dispose()
            Else
                ' Same loading as above, reading the shared file instead of the company one.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml") = True Then
                    fixprintdata.Clear()
                    Dim tempds As DataSet
                    Dim tempdr As DataRow
                    tempds = New DataSet
                    tempds = New DataSet
                    tempds.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml")
                    If tempds.Tables.Count > 0 Then
                        For Each tempdr In tempds.Tables(0).Rows
                            If BlankCheckValue(tempdr.Item("prtno"), TypeS.Str).ToString = "154" Then
                                Dim temp1 As String() = CType(Array.CreateInstance(GetType(String), 10), String())
                                temp1(0) = BlankCheckValue(tempdr.Item("prtno"), TypeS.Str).ToString
                                temp1(1) = BlankCheckValue(tempdr.Item("x"), TypeS.Str).ToString
                                temp1(2) = BlankCheckValue(tempdr.Item("y"), TypeS.Str).ToString
                                temp1(3) = BlankCheckValue(tempdr.Item("x1"), TypeS.Str).ToString
                                temp1(4) = BlankCheckValue(tempdr.Item("y1"), TypeS.Str).ToString
                                temp1(5) = BlankCheckValue(tempdr.Item("wid"), TypeS.Str).ToString
                                temp1(6) = BlankCheckValue(tempdr.Item("heig"), TypeS.Str).ToString
                                temp1(7) = BlankCheckValue(tempdr.Item("syurui"), TypeS.Str).ToString
                                temp1(8) = BlankCheckValue(tempdr.Item("moji"), TypeS.Str).ToString
                                temp1(9) = BlankCheckValue(tempdr.Item("mojisize"), TypeS.Str).ToString
                                fixprintdata.Add(temp1)

                            End If
                        Next
                    End If
                    tempds.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    '****************************************************************
    '
    '機能     :印刷処理
    '引数     :PrintPageEventArgs
    '復帰値   :
    '****************************************************************
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage


        '改頁を判断するキー項目の設定

        If (pagePreViewFlg = True) And (pageStartKey.Count = 0) Then

            ' Each call draws exactly one row, the one at key, as one page, and then decides
            ' whether another page follows. On the first page of a preview pass, row 0 is recorded
            ' as the start of page 1.
            pageStartKey.Add(0)
        End If

        Dim length As Integer

        ' When a page range starting after page 1 is printed, the first call moves key to the row
        ' recorded for FromPage and sets il_page to match. For example, FromPage 3 reads
        ' pageStartKey(2), which is row 2. printStart limits this jump to the first page of the
        ' job, and the lookup needs the entries recorded during the preview.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then

            length = e.PageSettings.PrinterSettings.FromPage

            key = CType(pageStartKey.Item(length - 1), Integer)
            il_page = e.PageSettings.PrinterSettings.FromPage

        End If

        ' Graphics coordinates from here on are millimetres. The frame images are 210 × 148, and
        ' positions written as margin + Ax * 10 are millimetres, while drawdata calls take Ax and
        ' Ay unscaled.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim drawdata As New cmn.c_listdraw
        drawdata.list = e
        Dim fonttemp As String = "ＭＳ ゴシック"
        ' The font name is read from key okuri_font in section OKURIJOU. If fonttemp ends up
        ' empty, the default gothic font name is put back.
        cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", fonttemp)
        If fonttemp = "" Then
            fonttemp = "ＭＳ ゴシック"
        End If
        drawdata.SetFontType(fonttemp)
        Dim wk_ship7 As String = ""
        Dim wk_company7 As String = ""

        Dim tmargin As Decimal = Me.topmargin
        Dim lmargin As Decimal = Me.leftmargin
        ' drawdata receives the margins divided by 10, matching the factor of 10 between its
        ' coordinates and the millimetre coordinates used directly. For example, a left margin of
        ' 5 is passed as 0.5.
        tmargin = tmargin / 10
        lmargin = lmargin / 10
        drawdata.setmargin(lmargin, tmargin)

        Dim iline, jline As Integer
        Dim lineWidth As Decimal = 9.9
        Dim lineheigt As Decimal = 0.5
        Dim car_no As Decimal = 0
        Dim c_row As Integer = 1
        ' Ax is 0 and Ay is 0.5 on every page. The frame therefore lands at leftmargin and
        ' topmargin + 1 (0.5 * 10 - 4).
        Dim Ax As Decimal = car_no
        Dim Ay As Decimal = lineheigt
        Dim tmp1 As String
        Dim tmp2 As String
        Dim tmp3 As String
        Dim tmp4 As String
        Dim toiawase_no As String
        Dim wk_date As DateTime

        il_totalpage = 1
        iline = 0
        jline = 1

        Dim ds_row As DataRow
        Dim ll_maisu As Integer

        ' The loop body runs at most once, because it ends with Exit For, and it only ever picks
        ' row key. If key is past the last row, or ds has no rows, nothing is drawn and the
        ' end-of-data branch below ends the job.
        For iline = key To ds.Tables(0).Rows.Count - 1

            ds_row = ds.Tables(0).Rows(iline)

            ' cool_kbn "1" and "2" each select their own full-page frame image. Any other value,
            ' including an empty one, uses the plain frame. The same value later picks the small
            ' image.
            Select Case ds_row.Item("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.FrameCollectReizoInkJetPrint, Me.leftmargin + (Ax * 10), Me.topmargin + (Ay * 10) - 4, 210, 148)

                Case "2"
                    e.Graphics.DrawImage(My.Resources.FrameCollectReitoInkJetPrint, Me.leftmargin + (Ax * 10), Me.topmargin + (Ay * 10) - 4, 210, 148)

                Case Else
                    e.Graphics.DrawImage(My.Resources.FrameCollectInkJetPrint, Me.leftmargin + (Ax * 10), Me.topmargin + (Ay * 10) - 4, 210, 148)

            End Select

            ' A second frame image is laid over the lower-left part of the page, 5.05 mm in from
            ' the main frame's left edge and 95 mm below its top, sized 99.5 × 53 mm.
            e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, Me.leftmargin + (Ax * 10) + 5.05D, Me.topmargin + (Ay * 10) - 4 + 95, 99.5F, 53)

            If BlankCheckValue(ds_row.Item("siwake_cd").ToString(), TypeS.Str) = "" Then
                tmp1 = ""
            Else
                ' siwake_cd characters 2 to 7 are used, so a non-empty siwake_cd must have at
                ' least 7 characters for Substring to succeed. For example, '9993999' gives
                ' "993999".
                tmp1 = ds_row.Item("siwake_cd").ToString().Substring(1, 6)
            End If

            ' With a siwake value, a yellow box is filled and a Code39 barcode with check digit
            ' and no caption is drawn 44 × 12.3 mm. The six characters are then printed as
            ' hyphenated pairs, such as "99-39-99". The value "XXXXXX" is encoded as "00" instead
            ' of "0" + value + "0".
            If tmp1 <> "" Then
                drawdata.setbrushColor(Brushes.Yellow)
                drawdata.wakufill(Ax + 5.0, Ay, 3.9, 0.95)

                Dim gc3 As New GrapeCity.Win.BarCode.GcBarCode()
                gc3.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                gc3.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gc3.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                gc3.CheckDigit = True
                gc3.Message = False
                If tmp1 = "XXXXXX" Then
                    gc3.Value = "00"
                Else
                    gc3.Value = "0" & tmp1 & "0"
                End If
                ' The metafile image and the GcBarCode are disposed right after drawing, so each
                ' page creates and releases its own barcode objects.
                Dim bar3 As Image = gc3.CreateMetafile()
                e.Graphics.DrawImage(bar3, Me.leftmargin + (Ax * 10) + 7, Me.topmargin + (Ay * 10) - 1.5D, 44, 12.3F)
                bar3.Dispose()
                gc3.Dispose()

                tmp2 = tmp1.Substring(0, 2)
                tmp3 = tmp1.Substring(2, 2)
                tmp4 = tmp1.Substring(4, 2)
                drawdata.stringLT(tmp2 & "-" & tmp3 & "-" & tmp4, Ax + 5.0, Ay, 26, 3.8, 1.2)
                drawdata.line(Ax + 5.1, Ay + 0.9, Ax + 4.2 + 4.7, Ay + 0.9, 0.5)
            End If
            tmp1 = ""
            ' Most fields are drawn three times: once in the upper-left block, once 7.9 lower, and
            ' once 10 further right at that lower height. The trailing size arguments differ for
            ' each copy.
            drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("todoke_tel"), TypeS.Str), Ax + 1.6, Ay + 1.15, 9.5, 3.5, 0.5)
            drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("todoke_tel"), TypeS.Str), Ax + 1.6, Ay + 1.5 + 7.9, 9.5, 3.5, 0.5)
            drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("todoke_tel"), TypeS.Str), Ax + 1.7 + 10, Ay + 1.7 + 7.9, 9.5, 3.5, 0.3)
            If BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str) = "" Then
                tmp1 = ""
            Else
                ' The postal code is split after its third character, so '9999999' prints as
                ' "〒999-9999". An empty code prints an empty string in all three places.
                tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str), 4)
            End If
            drawdata.stringLT(tmp1, Ax + 4.8, Ay + 1.15, 9.5, 2, 0.5)
            drawdata.stringLT(tmp1, Ax + 4.6, Ay + 1.5 + 7.9, 9.5, 2, 0.3)
            drawdata.stringLT(tmp1, Ax + 4.7 + 10, Ay + 1.7 + 7.9, 9.5, 2, 0.3)
            tmp1 = BlankCheckValue(ds_row.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("todoke_add2"), TypeS.Str)

            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 1.6, 12, 5.2, 1.0)
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 1.9 + 7.9, 12, 5.5, 0.8)

            drawdata.stringLT(tmp1 + vbCrLf + BlankCheckValue(ds_row.Item("todoke_name2"), TypeS.Str), Ax + 1.7 + 10, Ay + 1.9 + 7.95, 12, 4.5, 1.2)

            tmp1 = BlankCheckValue(ds_row.Item("todoke_name2"), TypeS.Str)
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 2.6, 12, 5.2, 0.5)
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 2.7 + 7.9, 12, 5.5, 0.4)
            tmp1 = BlankCheckValue(ds_row.Item("todoke_name"), TypeS.Str) + " "
            ' The suffix after the name is 様 for "001" or any unknown code, 御中 for "002" and 先生
            ' for "003". Every name printed below uses the same mapping.
            Select Case BlankCheckValue(ds_row.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    tmp1 += "様"
                Case "002"
                    tmp1 += "御中"
                Case "003"
                    tmp1 += "先生"
                Case Else
                    tmp1 += "様"
            End Select


            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 3.1, 12, 6, 0.7)
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 3.1 + 7.9, 10, 6, 0.5)
            drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 3.1 + 7.9, 10, 6, 0.5)

            tmp1 = ""
            If ds_row.Item("irai_id").ToString() = ds_row.Item("todoke_id").ToString() Then
                '依頼主が印刷対象
                Select Case ds_row.Item("irai_print_kbn").ToString()
                    Case "1"
                        '電話番号のみ
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.6, Ay + 3.8, 10, 2.2, 0.3)
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.6, Ay + 4.1 + 7.4, 10, 2.2, 0.3)
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.7 + 10, Ay + 4.1 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str) = "" Then
                            tmp1 = ""
                        Else
                            tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        drawdata.stringLT(tmp1, Ax + 4.6, Ay + 3.8, 10, 1.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 5.1, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 5.1 + 9, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("irai_add2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.1, 10, 4.2, 0.6)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.4 + 7.4, 10, 5, 0.6)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 4.4 + 7.4, 10, 4, 0.6)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_name2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.7, 10, 4.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.0 + 7.4, 10, 5, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.0 + 7.4, 10, 4, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(ds_row.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                tmp1 += "様"
                            Case "002"
                                tmp1 += "御中"
                            Case "003"
                                tmp1 += "先生"
                            Case Else
                                tmp1 += "様"
                        End Select
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5, 10, 5, 0.4)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.3 + 7.4, 10, 7, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.3 + 7.4, 10, 5, 0.3)

                    ' The company branch uses company_name where the other branches use
                    ' irai_name2, and daihyo_name where they use irai_name.
                    Case "2"
                        '会社名あり
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("company_tel"), TypeS.Str), Ax + 1.6, Ay + 3.8, 10, 2.2, 0.3)
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("company_tel"), TypeS.Str), Ax + 1.6, Ay + 4.1 + 7.4, 10, 2.2, 0.3)
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("company_tel"), TypeS.Str), Ax + 1.7 + 10, Ay + 4.1 + 7.4, 10, 2.2, 0.3)
                        If BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str) = "" Then
                            tmp1 = ""
                        Else
                            tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str), 4)
                        End If
                        drawdata.stringLT(tmp1, Ax + 4.6, Ay + 3.8, 10, 1.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 5.1, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 5.1 + 9, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("company_add2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.1, 10, 4.2, 0.6)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.4 + 7.4, 10, 5, 0.6)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 4.4 + 7.4, 10, 4, 0.6)
                        tmp1 = BlankCheckValue(ds_row.Item("company_name"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.7, 10, 4.2, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.0 + 7.4, 10, 5, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.0 + 7.4, 10, 4, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("daihyo_name"), TypeS.Str) + " "
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5, 10, 5, 0.4)
                        drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.3 + 7.4, 10, 7, 0.3)
                        drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.3 + 7.4, 10, 5, 0.3)
                    Case Else

                End Select
            Else
                '電話番号のみ
                drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.6, Ay + 3.8, 10, 2.2, 0.3)
                drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.6, Ay + 4.1 + 7.4, 10, 2.2, 0.3)
                drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 1.7 + 10, Ay + 4.1 + 7.4, 10, 2.2, 0.3)
                If BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str) = "" Then
                    tmp1 = ""
                Else
                    tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 4)
                End If
                drawdata.stringLT(tmp1, Ax + 4.6, Ay + 3.8, 10, 1.2, 0.3)
                drawdata.stringLT(tmp1, Ax + 5.1, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                drawdata.stringLT(tmp1, Ax + 5.1 + 9, Ay + 4.1 + 7.4, 10, 1.2, 0.3)
                tmp1 = BlankCheckValue(ds_row.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("irai_add2"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.1, 10, 4.2, 0.6)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.4 + 7.4, 10, 5, 0.6)
                drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 4.4 + 7.4, 10, 4, 0.6)
                tmp1 = BlankCheckValue(ds_row.Item("irai_name2"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 4.7, 10, 4.2, 0.3)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5 + 7.4, 10, 5, 0.3)
                drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5 + 7.4, 10, 4, 0.3)
                tmp1 = BlankCheckValue(ds_row.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(ds_row.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        tmp1 += "様"
                    Case "002"
                        tmp1 += "御中"
                    Case "003"
                        tmp1 += "先生"
                    Case Else
                        tmp1 += "様"
                End Select
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5, 10, 5, 0.4)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.3 + 7.4, 10, 7, 0.3)
                drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.3 + 7.4, 10, 5, 0.3)

            End If

            tmp1 = ""
            ' Each product slot whose print_flg is "1" adds its name, followed by " × " and the
            ' quantity unless the quantity is 0. A CRLF is added only when text already exists, so
            ' skipped slots leave no blank lines. For example, flags 1, 1, 0 with quantities 9999
            ' give two lines of "name × 9999".
            If ds_row.Item("print_flg1").ToString() = "1" Then
                tmp1 = BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
            End If
            If ds_row.Item("print_flg2").ToString() = "1" Then
                If tmp1 <> "" Then
                    tmp1 &= vbCrLf
                End If
                tmp1 = tmp1 + BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
            End If
            If ds_row.Item("print_flg3").ToString() = "1" Then
                If tmp1 <> "" Then
                    tmp1 &= vbCrLf
                End If
                tmp1 = tmp1 + BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
            End If
            ' The joined product text is drawn in the same three positions as the other left-side
            ' fields, with a larger first block.
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.5, 12, 4, 1.35)
            drawdata.stringLT(tmp1, Ax + 1.6, Ay + 5.6 + 7.4, 12, 7, 0.8)
            drawdata.stringLT(tmp1, Ax + 1.7 + 10, Ay + 5.6 + 7.4, 12, 6.5, 0.66)

            tmp1 = ""
            ' tekiyo and nosi are printed only when their *_print_kbn is "1", and only in the
            ' upper-left block. tmp1 is cleared after each, so the next field starts empty.
            If ds_row.Item("tekiyo_print_kbn").ToString() = "1" Then
                tmp1 = BlankCheckValue(ds_row.Item("tekiyo"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 6.7, 10, 4, 0.6)
            End If
            tmp1 = ""

            If ds_row.Item("nosi_print_kbn").ToString() = "1" Then
                tmp1 = BlankCheckValue(ds_row.Item("nosi"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 1.6, Ay + 7.2, 10, 2.6, 0.6)
            End If
            toiawase_no = BlankCheckValue(ds_row.Item("toiawase"), TypeS.Str)
            ' toiawase is printed as three groups of four characters, so a non-empty value needs
            ' at least 12 characters. For example, '111111111111' prints as "1111-1111-1111".
            If toiawase_no <> "" Then
                drawdata.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), Ax + 7.65, Ay + 1.25, 10, 2.3, 0.5)
                drawdata.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), Ax + 8.05, Ay + 1.35 + 7.9, 8, 2.3, 0.5)
                drawdata.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), Ax + 4.05 + 9, Ay + 1.35 + 7.9, 8, 2.3, 0.5)
                ' Builds a Code128C barcode of toiawase wrapped in "a" characters, drawn 57 × 13
                ' mm at 49, 76 mm from the margin origin. Its caption font and the barcode are
                ' disposed after the page.
                Dim gc As New GrapeCity.Win.BarCode.GcBarCode()
                gc.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128C
                gc.Value = "a" & ds_row.Item("toiawase").ToString & "a"
                gc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gc.CheckDigit = False
                gc.MessageFont = New Font("Courier New", 7)

                Dim bar As Image = gc.CreateMetafile()
                e.Graphics.DrawImage(bar, Me.leftmargin + (Ax * 10) + 49, Me.topmargin + (Ay * 10) + 76, 57, 13)
                bar.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If
            If ds_row.Item("ukedt_print_kbn").ToString() = "1" Then
                ' The year is padded to four characters and its last two are kept, so a four-digit
                ' year prints two digits and a one-character value "5" prints " 5". Month and day
                ' are left-padded with a space to two characters, so "3" becomes " 3月".
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", Ax + 8.4, Ay + 1.65, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") & "月", Ax + 9.1, Ay + 1.65, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") & "日", Ax + 9.8, Ay + 1.65, 8, 0.4, 0.3)

                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", Ax + 8.2, Ay + 1.75 + 7.9, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") & "月", Ax + 8.9, Ay + 1.75 + 7.9, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") & "日", Ax + 9.6, Ay + 1.75 + 7.9, 8, 0.4, 0.3)

            End If
            '配達指定日を出力するかのフラグが"1"のときのみ
            If ds_row.Item("haitatu_print_kbn").ToString() = "1" Then
                ' A DBNull kibo_dt turns into an empty string, which VB treats as equal to
                ' Nothing, so no date is printed. Otherwise month and day print as two digits,
                ' such as "03".
                If ds_row.Item("kibo_dt").ToString() <> Nothing Then
                    wk_date = Convert.ToDateTime(ds_row.Item("kibo_dt"))
                    drawdata.stringLT(wk_date.Month.ToString("00"), Ax + 8.2, Ay + 2.4, 11, 0.5, 0.5)
                    drawdata.stringLT("月", Ax + 8.6, Ay + 2.4, 11, 0.5, 0.5)
                    drawdata.stringLT(wk_date.Day.ToString("00"), Ax + 9.0, Ay + 2.4, 11, 0.5, 0.5)
                    drawdata.stringLT("日", Ax + 9.4, Ay + 2.4, 11, 0.5, 0.5)

                    drawdata.stringLT(wk_date.Month.ToString("00"), Ax + 8.6, Ay + 2.9 + 7.9, 11, 0.5, 0.5)
                    drawdata.stringLT("月", Ax + 9, Ay + 2.9 + 7.9, 11, 0.5, 0.5)
                    drawdata.stringLT(wk_date.Day.ToString("00"), Ax + 9.2, Ay + 3.3 + 7.9, 11, 0.5, 0.5)
                    drawdata.stringLT("日", Ax + 9.6, Ay + 3.3 + 7.9, 11, 0.5, 0.5)
                End If
            End If

            '********************************************************************
            '           帯丸の印刷
            '********************************************************************
            Dim KIBO_JIKAN As Object

            '配達指定時刻は、選択されていればレーザー印刷に値を表示する。


            If Not ds_row.Item("kibo_jikan").ToString() = Nothing Then
                ' kibo_jikan is parsed only when it is numeric, and Int truncates, so "14.5" falls
                ' in 14 To 15. The ranges 1–11, 14–15, 16–17, 18–19 and 20–21 each draw a pair of
                ' images; 12–13 and any other value draw none. With Ax 0 and Ay 0.5 the pair lands
                ' at leftmargin + 79, topmargin + 34 and leftmargin + 89, topmargin + 122.5.
                If IsNumeric(ds_row.Item("kibo_jikan").ToString()) = True Then

                    KIBO_JIKAN = Int(ds_row.Item("kibo_jikan").ToString)

                    Select Case KIBO_JIKAN

                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM_IJ02, Ax + 79 + leftmargin, Ay + 33.5D + topmargin, 24, 4)
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, Ax + 89 + leftmargin, Ay + 122 + topmargin, 15, 9)

                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416_IJ02, Ax + 79 + leftmargin, Ay + 33.5D + topmargin, 24, 4)
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, Ax + 89 + leftmargin, Ay + 122 + topmargin, 15, 9)
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618_IJ02, Ax + 79 + leftmargin, Ay + 33.5D + topmargin, 24, 4)
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, Ax + 89 + leftmargin, Ay + 122 + topmargin, 15, 9)
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820_IJ02, Ax + 79 + leftmargin, Ay + 33.5D + topmargin, 24, 4)
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, Ax + 89 + leftmargin, Ay + 122 + topmargin, 15, 9)
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021_IJ02, Ax + 79 + leftmargin, Ay + 33.5D + topmargin, 24, 4)
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, Ax + 89 + leftmargin, Ay + 122 + topmargin, 15, 9)
                        Case Else
                    End Select
                End If
            End If

            Try
                ' daibiki_amount is shown as a whole number with thousands separators, such as
                ' 54000 as "54,000", in two places. If it cannot convert to Int64 (a DBNull, for
                ' example), the Try skips both.
                drawdata.stringRC(CType(ds_row.Item("daibiki_amount"), Int64).ToString("#,##0"), Ax + 7.6, Ay + 3.5, 2.1, 0.8, 11)
                drawdata.stringRC(CType(ds_row.Item("daibiki_amount"), Int64).ToString("#,##0"), Ax + 8.6 + 9.2, Ay + 2.0 + 7.85, 2.05, 0.8, 11)
            Catch ex As Exception

            End Try
            Try
                ' The tax label and amount are printed only when daibiki_amount minus tax is at
                ' least 50000. The fixed rows give 54000 - 4000 = 50000, which qualifies. A value
                ' that will not convert skips the line.
                If CType(ds_row.Item("daibiki_amount"), Int64) - CType(ds_row.Item("tax"), Int64) >= 50000 Then
                    drawdata.stringLC("消費税額等 ", Ax + 8.9 + 9.2, Ay + 2.0 + 8.42, 5, 2.1, 0.5)
                    drawdata.stringRC(CType(ds_row.Item("tax"), Int64).ToString("#,##0"), Ax + 8.9 + 8.9, Ay + 2.0 + 8.42, 2.3, 0.5, 7)
                End If
            Catch ex As Exception

            End Try
            drawdata.stringLT("現金", Ax + 7.0, Ay + 4.05, 6, 4.6, 1.5)
            ' The four characters of コレクト are drawn one at a time, 0.3 apart downwards, with the
            ' colour brush set again before each. wk_brush is disposed only at the end of the row,
            ' after all the drawing that follows.
            Dim wk_brush As New SolidBrush(Color.FromArgb(230, 66, 148))
            drawdata.setbrushColor(wk_brush)
            drawdata.stringLT("コ", Ax + 0.7, Ay + 5.3 + 7.4, 10, 7, 0.3)
            drawdata.setbrushColor(wk_brush)
            drawdata.stringLT("レ", Ax + 0.7, Ay + 5.6 + 7.4, 10, 7, 0.3)
            drawdata.setbrushColor(wk_brush)
            drawdata.stringLT("ク", Ax + 0.7, Ay + 5.9 + 7.4, 10, 7, 0.3)
            drawdata.setbrushColor(wk_brush)
            drawdata.stringLT("ト", Ax + 0.7, Ay + 6.2 + 7.4, 10, 7, 0.3)
            ' The small image matches the frame choice above: cool_kbn "1" and "2" each have one,
            ' and other values draw none.
            Select Case ds_row.Item("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_small, Ax + 73 + leftmargin, Ay + 122 + topmargin, 15, 9)
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_small, Ax + 73 + leftmargin, Ay + 122 + topmargin, 15, 9)
                Case Else
            End Select

            tmp1 = ""
            ' lcd is printed twice: near the lower left and further right in the lower area.
            tmp1 = BlankCheckValue(ds_row.Item("lcd"), TypeS.Str)
            drawdata.stringLT(tmp1, Ax + 2.2, Ay + 8.0, 7, 1, 0.3)
            drawdata.stringLT(tmp1, Ax + 9.3, Ay + 8.43 + 5.2, 7, 1, 0.3)

            ' The two phone-number texts here are fixed strings, identical for every row.
            drawdata.stringLT("0120-01-9625", Ax + 5.4, Ay + 8.45 + 5.2, 8, 2.2, 0.4)

            drawdata.stringLT("TEL.03-6671-8080", Ax + 1.6 + 9.8, Ay + 8.5 + 5.2, 8, 1.5, 0.3)

            ' The date 29 days after the system date is printed as two-digit year, month and day
            ' followed by 迄. It depends on the day of printing, not on the row.
            wk_date = CType(Date.Today.AddDays(29), DateTime)
            drawdata.stringLT(wk_date.Year.ToString.Substring(2, 2) + "年" + wk_date.Month.ToString("00") + "月" + wk_date.Day.ToString("00") + "日迄", Ax + 2.8, Ay + 7.7, 7, 2.2, 0.4)
            '配達先電話番号
            drawdata.stringLC("TEL." + BlankCheckValue(ds_row.Item("todoke_tel"), TypeS.Str), Ax + 11.6, Ay + 0.1, 9.5, 6.5, 0.5)
            tmp1 = ""
            If BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str) = "" Then
                tmp1 = ""
            Else
                tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("todoke_zip"), TypeS.Str), 4)
            End If
            drawdata.stringLC(tmp1, Ax + 14.8, Ay + 0.1, 9.5, 6.5, 0.5)
            tmp1 = ""
            tmp1 = BlankCheckValue(ds_row.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("todoke_add2"), TypeS.Str)
            drawdata.stringLT(tmp1, Ax + 11.6, Ay + 0.6, 12, 5.8, 1.1)
            tmp1 = ""
            tmp1 = BlankCheckValue(ds_row.Item("todoke_name2"), TypeS.Str)
            drawdata.stringLT(tmp1, Ax + 11.6, Ay + 1.7, 11, 6.5, 0.5)
            tmp1 = ""
            tmp1 = BlankCheckValue(ds_row.Item("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(ds_row.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    tmp1 += "様"
                Case "002"
                    tmp1 += "御中"
                Case "003"
                    tmp1 += "先生"
                Case Else
                    tmp1 += "様"
            End Select
            drawdata.stringLT(tmp1, Ax + 11.6, Ay + 2.2, 12, 6.5, 0.5)
            tmp1 = ""
            ' Same choice between the irai_* and company_* columns as on the left-hand side, drawn
            ' once at Ax + 11.6.
            If ds_row.Item("irai_id").ToString() = ds_row.Item("todoke_id").ToString() Then
                '依頼主が印刷対象
                Select Case ds_row.Item("irai_print_kbn").ToString()
                    Case "1"
                        '電話番号のみ
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 11.6, Ay + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str) = "" Then
                            tmp1 = ""
                        Else
                            tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        drawdata.stringLT(tmp1, Ax + 14.4, Ay + 2.7, 12, 1.2, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("irai_add2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.0, 12, 6, 0.7)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_name2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.7, 11, 6, 0.4)
                        tmp1 = BlankCheckValue(ds_row.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(ds_row.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                tmp1 += "様"
                            Case "002"
                                tmp1 += "御中"
                            Case "003"
                                tmp1 += "先生"
                            Case Else
                                tmp1 += "様"
                        End Select
                        '依頼主
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 4.1, 12, 6, 0.4)
                    Case "2"
                        '会社名あり
                        '電話番号のみ
                        drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("company_tel"), TypeS.Str), Ax + 11.6, Ay + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str) = "" Then
                            tmp1 = ""
                        Else
                            tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("company_zip"), TypeS.Str), 4)
                        End If
                        drawdata.stringLT(tmp1, Ax + 14.4, Ay + 2.7, 12, 1.2, 0.3)
                        tmp1 = BlankCheckValue(ds_row.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("company_add2"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.0, 12, 6, 0.7)
                        tmp1 = BlankCheckValue(ds_row.Item("company_name"), TypeS.Str)
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.7, 11, 6, 0.4)
                        tmp1 = BlankCheckValue(ds_row.Item("daihyo_name"), TypeS.Str) + " "
                        drawdata.stringLT(tmp1, Ax + 11.6, Ay + 4.1, 12, 6, 0.4)
                    Case Else

                End Select
            Else
                '電話番号のみ
                drawdata.stringLT("TEL." + BlankCheckValue(ds_row.Item("irai_tel"), TypeS.Str), Ax + 11.6, Ay + 2.7, 12, 2.2, 0.3)
                If BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str) = "" Then
                    tmp1 = ""
                Else
                    tmp1 = "〒" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(ds_row.Item("irai_zip"), TypeS.Str), 4)
                End If
                drawdata.stringLT(tmp1, Ax + 14.4, Ay + 2.7, 12, 1.2, 0.3)
                tmp1 = BlankCheckValue(ds_row.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(ds_row.Item("irai_add2"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.0, 12, 6, 0.7)
                tmp1 = BlankCheckValue(ds_row.Item("irai_name2"), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 3.7, 11, 6, 0.4)
                tmp1 = BlankCheckValue(ds_row.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(ds_row.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        tmp1 += "様"
                    Case "002"
                        tmp1 += "御中"
                    Case "003"
                        tmp1 += "先生"
                    Case Else
                        tmp1 += "様"
                End Select
                '依頼主
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 4.1, 12, 6, 0.4)
            End If

            tmp1 = ""
            ' Unlike the left side, each product slot is drawn at its own fixed height (4.4, 4.7,
            ' 5.0). An unflagged slot therefore leaves a gap instead of letting the next one move
            ' up.
            If ds_row.Item("print_flg1").ToString() = "1" Then
                tmp1 = BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 4.4, 8, 8, 0.5)
            End If

            tmp1 = ""
            If ds_row.Item("print_flg2").ToString() = "1" Then
                tmp1 = BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 4.7, 8, 8, 0.5)
            End If
            tmp1 = ""
            If ds_row.Item("print_flg3").ToString() = "1" Then
                tmp1 = BlankCheckValue(BlankCheckValue(ds_row.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(ds_row.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ds_row.Item("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                drawdata.stringLT(tmp1, Ax + 11.6, Ay + 5.0, 8, 4, 0.3)
            End If
            tmp1 = ""
            ' Here tekiyo and nosi share one text, separated by a space. If only nosi is flagged
            ' the text starts with a space, and if neither is flagged an empty string is drawn.
            If ds_row.Item("tekiyo_print_kbn").ToString() = "1" Then
                tmp1 = BlankCheckValue(ds_row.Item("tekiyo"), TypeS.Str)
            End If
            If ds_row.Item("nosi_print_kbn").ToString() = "1" Then
                tmp1 = tmp1 + " " + BlankCheckValue(ds_row.Item("nosi"), TypeS.Str)
            End If
            drawdata.stringLT(tmp1, Ax + 11.6, Ay + 5.3, 8, 5.6, 0.3)

            If toiawase_no <> "" Then
                drawdata.stringLC(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), Ax + 17.7, Ay + 0.15, 10, 2.3, 0.5)
                ' This barcode wraps toiawase in "b" characters and sets MessageVal to the bare
                ' toiawase. It is drawn 56 × 11.5 mm at 146, 56 mm from the margin origin.
                Dim gc As New GrapeCity.Win.BarCode.GcBarCode()
                gc.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128C
                gc.Value = "b" & ds_row.Item("toiawase").ToString & "b"
                gc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gc.CheckDigit = False
                gc.MessageFont = New Font("Courier New", 7)
                gc.MessageVal = ds_row.Item("toiawase").ToString

                Dim bar As Image = gc.CreateMetafile()
                e.Graphics.DrawImage(bar, Me.leftmargin + (Ax * 10) + 146, Me.topmargin + (Ay * 10) + 56, 56, 11.5F)
                bar.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If

            ' Same year, month and day padding as the left-side date, printed once on the right.
            If ds_row.Item("ukedt_print_kbn").ToString() = "1" Then
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", Ax + 18.4, Ay + 0.6, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") & "月", Ax + 19, Ay + 0.6, 8, 0.4, 0.3)
                drawdata.stringLT(BlankCheckValue(ds_row.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") & "日", Ax + 19.55, Ay + 0.6, 8, 0.4, 0.3)
            End If
            '配達指定日を出力するかのフラグが"1"のときのみ
            If ds_row.Item("haitatu_print_kbn").ToString() = "1" Then
                ' Same DBNull handling as the left-side kibo_dt, with the day placed a little
                ' lower than the month.
                If ds_row.Item("kibo_dt").ToString() <> Nothing Then
                    wk_date = Convert.ToDateTime(ds_row.Item("kibo_dt"))
                    drawdata.stringLT(wk_date.Month.ToString("00"), Ax + 18.8, Ay + 1.8, 11, 0.5, 0.5)
                    drawdata.stringLT("月", Ax + 19.2, Ay + 1.8, 11, 0.5, 0.5)
                    drawdata.stringLT(wk_date.Day.ToString("00"), Ax + 19.45, Ay + 2.25, 11, 0.5, 0.5)
                    drawdata.stringLT("日", Ax + 19.8, Ay + 2.25, 11, 0.5, 0.5)
                End If
            End If

            '********************************************************************
            '           帯丸の印刷
            '********************************************************************

            '配達指定時刻は、選択されていればレーザー印刷に値を表示する。

            If Not ds_row.Item("kibo_jikan").ToString() = Nothing Then
                ' Same ranges as the left-side time band, with 20 × 20 images at Ax + 181, Ay + 73
                ' and the smaller ones at Ax + 188, Ay + 32, both plus the margins.
                If IsNumeric(ds_row.Item("kibo_jikan").ToString()) = True Then

                    KIBO_JIKAN = Int(ds_row.Item("kibo_jikan").ToString)

                    Select Case KIBO_JIKAN

                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM, Ax + 181 + leftmargin, Ay + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, Ax + 188 + leftmargin, Ay + 32 + topmargin, 15, 9)

                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416, Ax + 181 + leftmargin, Ay + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, Ax + 188 + leftmargin, Ay + 32 + topmargin, 15, 9)
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618, Ax + 181 + leftmargin, Ay + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, Ax + 188 + leftmargin, Ay + 32 + topmargin, 15, 9)
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820, Ax + 181 + leftmargin, Ay + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, Ax + 188 + leftmargin, Ay + 32 + topmargin, 15, 9)
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021, Ax + 181 + leftmargin, Ay + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, Ax + 188 + leftmargin, Ay + 32 + topmargin, 15, 9)
                        Case Else
                    End Select

                End If
            End If


            Select Case ds_row.Item("cool_kbn").ToString
                Case "1"
                    If BlankCheckValue(ds_row.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                    Else
                    End If
                Case "2"
                    If BlankCheckValue(ds_row.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                    Else
                    End If

                Case Else
            End Select

            tmp1 = ""
            tmp1 = BlankCheckValue(ds_row.Item("lcd"), TypeS.Str)
            drawdata.stringLT(tmp1, Ax + 19.35, Ay + 3.85, 7, 1, 0.3)

            drawdata.stringLT("0120-01-9625", Ax + 12.2, Ay + 5.65, 8, 2.2, 0.4)
            Try
                ' Extra items from the XML file are drawn on every page, relative to Ax and Ay.
                ' syurui, compared case-insensitively, selects LINE, PIE or MOJI; any other kind
                ' is ignored. Each item is parsed inside its own Try, so an item with a
                ' non-numeric field is skipped without affecting the others.
                If fixprintdata.Count > 0 Then
                    For Each temp1 As String() In fixprintdata
                        Dim pos_x As Decimal = 0
                        Dim pos_y As Decimal = 0
                        Dim pos_x1 As Decimal = 0
                        Dim pos_y1 As Decimal = 0
                        Dim pos_w As Decimal
                        Select Case temp1(7).ToUpper
                            Case "LINE"
                                Try
                                    ' For LINE and PIE, x, y, x1 and y1 are each offset by Ax or
                                    ' Ay, and wid is passed as the last argument after being
                                    ' parsed as Double into the Decimal pos_w.
                                    pos_x = CType(temp1(1), Decimal)
                                    pos_x = Ax + pos_x
                                    pos_x1 = CType(temp1(3), Decimal)
                                    pos_x1 = Ax + pos_x1
                                    pos_y = CType(temp1(2), Decimal)
                                    pos_y = Ay + pos_y
                                    pos_y1 = CType(temp1(4), Decimal)
                                    pos_y1 = Ay + pos_y1
                                    pos_w = CType(temp1(5), Double)
                                    drawdata.line(pos_x, pos_y, pos_x1, pos_y1, pos_w)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    pos_x = CType(temp1(1), Decimal)
                                    pos_x = Ax + pos_x
                                    pos_x1 = CType(temp1(3), Decimal)
                                    pos_x1 = Ax + pos_x1
                                    pos_y = CType(temp1(2), Decimal)
                                    pos_y = Ay + pos_y
                                    pos_y1 = CType(temp1(4), Decimal)
                                    pos_y1 = Ay + pos_y1
                                    pos_w = CType(temp1(5), Double)
                                    drawdata.pie(pos_x, pos_y, pos_x1, pos_y1, pos_w)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                Try
                                    pos_x = CType(temp1(1), Decimal)
                                    pos_x = Ax + pos_x
                                    pos_y = CType(temp1(2), Decimal)
                                    pos_y = Ay + pos_y
                                    ' For MOJI, moji is printed at x, y with mojisize as the third
                                    ' argument. When wid is empty the next two arguments are 0;
                                    ' otherwise wid and heig are used.
                                    If temp1(5) = "" Then
                                        drawdata.stringLT(temp1(8), pos_x, pos_y, CType(temp1(9), Decimal), 0, 0)
                                    Else
                                        drawdata.stringLT(temp1(8), pos_x, pos_y, CType(temp1(9), Decimal), CType(temp1(5), Decimal), CType(temp1(6), Decimal))
                                    End If

                                Catch ex As Exception

                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try
            wk_brush.Dispose()
            ' Advancing key by one and leaving the loop makes each page hold exactly one row. With
            ' 3 rows, the pages draw rows 0, 1 and 2.
            key = key + 1
            Exit For
        Next iline


        ' More pages remain while key still indexes a row. For example, with 3 rows, key 2 after
        ' page 2 continues, and key 3 after page 3 ends the job.
        If (key <= ds.Tables(0).Rows.Count() - 1) Then
            '次ページが存在する場合

            il_page = il_page + 1

            ' Setting HasMorePages makes the print system call this handler again, which draws the
            ' row now at key.
            e.HasMorePages = True
            ' During preview, the start of the next page is recorded only when pageStartKey has
            ' exactly key entries, so each start is added once. After page 1, key is 1 and entry 1
            ' is added.
            If pagePreViewFlg = True And pageStartKey.Count = key Then
                pageStartKey.Add(key)
            End If

            '改頁を判断するキー項目の設定
            If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages Then
                ' In a ranged job, preview or not, pages past ToPage are cut off here. The same counters are reset
                ' as at the end of data, so the component can print again.
                If (il_page <= e.PageSettings.PrinterSettings.ToPage) Then
                    ' Inside the range the job continues, and clearing printStart stops later
                    ' pages from jumping back to FromPage.
                    printStart = False
                Else
                    '印刷終了
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True

                End If
            End If

        Else
            '次ページが存在しない場合

            e.HasMorePages = False
            ' At the end of the data the counters return to their starting values, so the next job
            ' starts at row 0 on page 1. il_totalpage keeps the page count, such as 3 for three
            ' rows. pagePreViewFlg is cleared, so later jobs only read the page starts recorded
            ' during the preview.
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True

        End If


    End Sub

End Class
