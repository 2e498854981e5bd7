' Loads delivery-slip rows into a DataSet and draws one row per page as an A5 laser slip with
' barcodes, addresses, item names, dates, amounts and cool marks. ue_query must run first: it
' fills ds either with three fixed sample rows (test mode) or with a join of the current login's
' slip rows to order, product, noshi and company tables, and it also loads optional drawing
' overrides from fixb2print.xml into fixprintdata. The pd.PrintPage handler then prints the row at
' index key, adds one to key and asks for another page while rows remain. A first (preview) pass
' records each page's starting row in pageStartKey, so a later print with a page range can jump
' straight to the right row. The fields key, il_page, printStart and pagePreViewFlg carry this
' state from one page event to the next and are reset when a pass ends.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports cmn.cmnModule

Public Class Cpt_A5_laser_collect
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Rows fetched by ue_query. pd_PrintPage reads ds.Tables(0) by row index, so ue_query must
    ''' have run successfully before printing starts, and the row order it returns must stay the
    ''' same between the preview pass and the real print.
    ''' </summary>
    Dim ds As New DataSet

    'DBから印刷データ取得 
    Public key As Integer
    ''' <summary>
    ''' Page number being printed. It is set to FromPage when a range print starts, goes up by one
    ''' each time another page follows, and returns to 1 after the last page. The row that page
    ''' prints is held in key, declared just above, which also returns to 0 when a pass ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and to the final il_page value when a pass ends, so
    ''' after a complete pass it holds the number of the last page printed.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Starting row index for each page, recorded only while pagePreViewFlg is True. Element n
    ''' belongs to page n+1, so a print from page FromPage reads element FromPage-1. Because every
    ''' page prints exactly one row, element n ends up equal to n.
    ''' </summary>
    Dim pageStartKey As New ArrayList

    ''' <summary>
    ''' True during the first pass, which fills pageStartKey. It becomes False once that pass prints
    ''' its last row, so later passes read the stored keys instead of appending to them, and they
    ''' also apply the ToPage limit.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

    ''' <summary>
    ''' True while the next page event is the first of a pass. Only then does a page-range print
    ''' move key to the stored start row. It is cleared after a page when printing goes on, and set
    ''' again whenever a pass ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margin offsets in millimetres (the handler sets PageUnit to millimetres), taken from
    ''' ue_query's arguments and applied to every drawn item.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Overlay items read from fixb2print.xml. Each entry is a 10-element string array in the order
    ''' prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize. pd_PrintPage reads them by these
    ''' fixed indexes and draws them on top of every slip.
    ''' </summary>
    Private fixprintdata As New Generic.List(Of String())

    ''' <summary>
    ''' Stores the margins, reloads ds and then reloads fixprintdata. With test_flg the query
    ''' returns three sample rows built from the current company's master row. Otherwise it joins
    ''' the login's slip rows to their orders. If the select fails, the method returns before
    ''' touching fixprintdata, so any overrides from an earlier call stay in place.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)

        Dim strSQL As String

        ' The margins are stored before the query runs, so they take effect even when the select
        ' fails and no rows are printed.
        leftmargin = leftm
        topmargin = topm
        strSQL = ""

        'ディスプレーをクリア 
        ds.Clear()

        'DataSet作成（データ有り）
        If test_flg Then

            ' Sample row 1. Its siwake_cd 'XXXXXXX' takes the special '00' barcode branch in
            ' pd_PrintPage, kibo_jikan 10 prints the morning slot, and cool_kbn '0' prints no cool
            ' mark. Each sample SELECT takes its company columns from m_company, so the company_cd
            ' filter must match a row or that sample row does not appear.
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            ' All print switches are '1', so every optional block appears on sample slips.
            ' print_flg1 to print_flg3 are also '1', so all three item slots print, each as 'name
            ' × 9999'.
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' 54000 and 4000 make daibiki_amount minus tax exactly 50000. That meets the threshold
            ' in pd_PrintPage, so the tax figure prints on sample slips.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            ' Any quote in gs_company is doubled before the value is placed inside the SQL
            ' literal. The same is done for every embedded value in both branches.
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strSQL = strSQL & "UNION ALL " & vbCrLf

            ' Sample row 2. siwake_cd '9993999' produces barcode value '09939990' and the printed
            ' number '99-39-99'. kibo_jikan 20 prints the 19～21時 slot, and cool_kbn '1' prints the
            ' 冷蔵 mark.
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strSQL = strSQL & "UNION ALL " & vbCrLf

            ' Sample row 3. kibo_jikan 18 prints 18～20時 and cool_kbn '2' prints 冷凍. This SELECT
            ' has no trailing UNION ALL, so it closes the test query.
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else
            ' ORDER BY 句にカラム[KronekoB2.auto_no]を追加
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            ' Den_toiawase is renamed toiawase. pd_PrintPage formats it as three groups of four
            ' characters and encodes it in two barcodes, one on the front and one in the
            ' right-hand block.
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' The requester's first printed address line is Customer_add1 and Customer_add2 joined
            ' together. ISNULL stops a NULL half from making the whole value NULL. Customer_add3
            ' becomes the second printed line.
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If any of the three daihiki_Syoname columns has text, all three item slots use those
            ' names with quantity '0' and print flag '1'. Otherwise they use the detail's names
            ' and quantities and each product's print_flg. Example: daihiki_Syoname1 'A' with the
            ' other two NULL prints 'A' in slot 1 and blanks in slots 2 and 3, with no quantity
            ' suffix.
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf

            ' tax: the base is daihiki_amount when set, otherwise the three item amounts plus
            ' soryo, with NULLs counted as 0. With tax_kbn '1' the base already includes tax, so
            ' tax = base − base/(tax_rates+1). Otherwise tax = base × tax_rates. Either result
            ' goes through dbo.hasusyori with hasusyori_kbn. Example: base 10800, tax_rates 0.08,
            ' tax_kbn '1' gives 10800 − 10000 = 800 before dbo.hasusyori.
            strSQL = strSQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            strSQL = strSQL & " ( ( KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' The item amounts are cast to numeric(15,3) before they are summed and divided, so
            ' the division keeps three decimal places for dbo.hasusyori to work on.
            strSQL = strSQL & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            strSQL = strSQL & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL & "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            strSQL = strSQL & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base. With tax_kbn '1' the base is taken as is.
            ' Otherwise it is the base plus the dbo.hasusyori result of base × tax_rates. Example:
            ' base 10000, tax_rates 0.08, tax_kbn '0' gives 10000 + 800 = 10800.
            strSQL = strSQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            strSQL = strSQL & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            strSQL = strSQL & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            strSQL = strSQL & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            strSQL = strSQL & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL & "  * (m_company.tax_rates ))) end end daibiki_amount "

            ' Left joins keep every slip row even when its order, detail, product or noshi row is
            ' missing. The missing columns arrive as DBNull and print as blanks. Buy_detail is
            ' also matched on row_no, so each slip row pairs with a single detail line.
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company joins through a comma with no ON clause. The WHERE clause restricts it to
            ' one company_cd, so every slip row gets that company's address, tax_kbn, tax_rates
            ' and hasusyori_kbn.
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows whose UserName equals the SQL login of this connection and whose dentype
            ' equals gs_dentype are selected.
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strSQL = strSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the page order. The indexes stored in pageStartKey refer to positions
            ' in this ordered result.
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"

        End If

        ' MySqlSelect fills the field ds. When it returns False the method exits, and the override
        ' file is not read.
        If cmn.modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
            Exit Sub
        End If
        '伝票印刷修正

        Try


            ' The override file is optional. Without fixb2print.xml in the application folder,
            ' fixprintdata is left as it is and is not cleared.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\" + "fixb2print.xml") Then

                ' The list is cleared only when the file exists, so a fresh read replaces earlier
                ' entries instead of adding to them.
                fixprintdata.Clear()

                ' This local ds hides the class field of the same name. The XML data therefore
                ' stays separate from the slip rows loaded above.
                Dim ds As DataSet
                ds = New DataSet
                '修正内容を取得する
                ds = New DataSet()
                ' The reader prohibits DTD processing and uses no resolver, so a file containing a
                ' DTD fails to load. Any load error falls into the empty Catch, and the overrides
                ' stay empty because of the Clear above.
                Using xr As Xml.XmlReader = Xml.XmlReader.Create(My.Application.Info.DirectoryPath + "\" + "fixb2print.xml", New Xml.XmlReaderSettings With {.DtdProcessing = Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing})
                    ds.ReadXml(xr)
                End Using

                ' Only the first table of the XML is read. A row missing any of the ten columns
                ' throws, which ends the loop and keeps the entries added so far.
                If ds.Tables.Count > 0 Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        'プリンタタイプ「レーザー」のデータのみ取得する
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "152" Then

                            ' Only rows whose prtno is '152' reach here. Each column is converted
                            ' through BlankCheckValue as a string and stored by position: 1–4
                            ' coordinates, 5–6 width and height, 7 the kind, 8 the text, 9 the
                            ' text size.
                            Dim s As String() = New String(9) {}
                            s(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                            s(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                            s(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                            s(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                            s(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                            s(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                            s(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                            s(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                            s(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                            s(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(s)
                        End If
                    Next
                End If

                ' This disposes the local XML DataSet, not the field that holds the slip rows.
                ds.Dispose()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws exactly one slip per call, using the row at index key. Positions passed to o_cpl_A5
    ''' are offsets from wk_startx and wk_starty. Many fields are drawn two or three times: the
    ''' front copy, a copy about 7.4–7.9 lower, and often a third copy 9–10 to the right. A separate
    ''' right-hand block starts at x 11.5. The end of the method sets HasMorePages and updates key,
    ''' il_page, pageStartKey and printStart for the next call.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        Dim o_cpl_A5 As cmn.c_listdraw

        Dim wv_toiawase As String
        Dim wv_lcd As String
        Dim wv_tel As String
        Dim wv_zip As String
        Dim wv_addr As String

        Dim wv_string As String

        Dim wv_basex, wv_basey As Decimal    'ラベル貼り付け位置X

        Dim wv_sizex As Decimal
        Dim wv_sizey As Decimal

        Dim wv_loop As Integer
        Dim wk_startx As Decimal
        Dim wk_starty As Decimal

        Dim dr As DataRow
        Dim tdt As Date

        ' The first preview page seeds pageStartKey with 0, so page 1 starts at row 0. Later pages
        ' add their start rows at the end of this method.
        If pagePreViewFlg And pageStartKey.Count = 0 Then

            pageStartKey.Add(0)

        End If

        ' On the first page of a range print that starts after page 1, key jumps to the row
        ' recorded for FromPage and il_page takes FromPage. Example: FromPage 3 reads
        ' pageStartKey(2), which is 2 when each page holds one row. A preview pass must already
        ' have recorded at least FromPage entries.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim ss As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(ss - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Millimetres are the unit for the direct DrawImage calls below. Those calls add
        ' leftmargin and topmargin without scaling.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        o_cpl_A5 = New cmn.c_listdraw
        o_cpl_A5.list = e

        Dim fontName As String = "ＭＳ ゴシック"

        ' The font name is looked up in section OKURIJOU, key okuri_font. When the lookup leaves
        ' the name empty, the default Gothic font set above is used again.
        GetIniFile("OKURIJOU", "okuri_font", fontName)

        If fontName = "" Then
            fontName = "ＭＳ ゴシック"
        End If

        ' The font is set once, before any text is drawn, and applies to every stringLT, stringLC,
        ' stringRC and stringCC call on this page.
        o_cpl_A5.SetFontType(fontName)


        '初期化 
        wv_toiawase = ""

        '1行目初期化
        wv_lcd = ""

        '最初にページ全体に枠罫線を印刷する

        wv_basey = topmargin
        wv_basex = leftmargin

        ' The margins are divided by 10 before setmargin, while the DrawImage calls multiply
        ' wk_startx and wk_starty by 10. Positions given to o_cpl_A5 are therefore one tenth of
        ' the millimetre figures; for example, a topmargin of 5 becomes 0.5. Keep both scalings in
        ' step when moving items.
        wv_basey = wv_basey / 10
        wv_basex = wv_basex / 10

        o_cpl_A5.setmargin(wv_basex, wv_basey)

        wv_sizex = 9.9
        wv_sizey = 0.5

        wk_startx = 0
        ' wk_startx 0 and wk_starty 0.5 are the origin for every text, line and image on the page.
        ' Changing them moves all content together.
        wk_starty = 0.5
        wv_loop = 1

        ' Reset on every page. Only the end-of-pass branch below gives it a real total.
        il_totalpage = 1

        ' The background frame is drawn first, at 210 × 148 mm starting 4 mm above the origin, so
        ' everything drawn later appears on top of it.
        e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v2, CType((wk_startx * 10) + leftmargin, Single), CType((wk_starty * 10) + topmargin - 4, Single), _
                             210, 148)

        ' The requester-copy frame and the logo sit 95 mm below the frame's top edge. The logo is
        ' 31.5 mm to the right of the copy frame's left edge.
        e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, CType((wk_startx * 10) + leftmargin + 10, Single), CType((wk_starty * 10) + topmargin - 4 + 95, Single),
                             99.5F, 48)

        e.Graphics.DrawImage(My.Resources.FreeAreaCollectLogo, CType((wk_startx * 10) + leftmargin + 10, Single) + 31.5F, CType((wk_starty * 10) + topmargin - 4 + 95, Single),
                             9, 4)

        Dim i As Integer = 0
        ' The loop starts at key and always leaves after one row through the Exit For at the end,
        ' so each page event prints one slip. If key is already past the last row, the body does
        ' not run and the code after the loop ends the pass.
        For i = key To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)

            '仕訳コード
            Dim siwake_cd As String

            ' An empty sorting code skips both its barcode and its printed number.
            If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                ' Characters 2 to 7 of siwake_cd are taken, so the stored value needs at least 7
                ' characters. Example: '9993999' becomes '993999'.
                siwake_cd = dr("siwake_cd").ToString.Substring(1, 6)
            End If

            If siwake_cd = "" Then

            Else

                '1次元バーコード印刷
                Dim bcd3of9 As New GrapeCity.Win.BarCode.GcBarCode()
                ' Bar type and unit are given as numeric enum values, with a 37 × 12.3 bar size.
                ' Both CheckDigit and Message settings apply to this sorting barcode only.
                bcd3of9.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)
                bcd3of9.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bcd3of9.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37, 12.3F)
                bcd3of9.CheckDigit = True
                bcd3of9.Message = False

                ' The sample code 'XXXXXXX' reduces to 'XXXXXX' and is encoded as '00'. Any other
                ' code is wrapped in '0' on both sides, so '993999' becomes '09939990'.
                If siwake_cd = "XXXXXX" Then
                    bcd3of9.Value = "00"
                Else
                    bcd3of9.Value = "0" + siwake_cd + "0"
                End If

                ' The barcode is rendered to a metafile and drawn 44 × 12.3 mm, 9 mm right of the
                ' origin. The image is disposed right after drawing.
                Dim cd_Image As System.Drawing.Image = bcd3of9.CreateMetafile()

                e.Graphics.DrawImage(cd_Image, CType((wk_startx * 10) + leftmargin, Single) + 9, CType((wk_starty * 10) + topmargin, Single) - 0.8F, 44, 12.3F)
                cd_Image.Dispose()

                '仕訳番号 
                Dim rno1 As String
                Dim rno2 As String
                Dim rno3 As String

                ' The six characters are shown in pairs, so '993999' prints as '99-39-99'. A line
                ' is drawn under them at y + 1.1.
                rno1 = siwake_cd.Substring(0, 2)
                rno2 = siwake_cd.Substring(2, 2)
                rno3 = siwake_cd.Substring(4, 2)

                o_cpl_A5.stringLT(rno1 + "-" + rno2 + "-" + rno3, wk_startx + 5.2, wk_starty + 0.2, 26, 3.8, 1.2)

                o_cpl_A5.line(wk_startx + 5.2, wk_starty + 1.1, wk_startx + 4.5 + 4.6, wk_starty + 1.1, 0.5)

            End If

            '電話番号印刷
            wv_tel = ""

            'Front
            o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), wk_startx + 1.6, wk_starty + 1.7, 11, 3.5, 0.5)

            'Back
            o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), wk_startx + 1.6, wk_starty + 1.7 + 7.9, 10, 3.5, 0.5)
            ' The recipient's phone, postcode, address and names repeat about 7.9 lower and again
            ' 9–10 to the right. Moving one of them usually means checking its copies too.
            o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), wk_startx + 1.6 + 9.8, wk_starty + 1.77 + 7.9, 9, 3.5, 0.5)

            '郵便番号印刷

            'Front
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                wv_zip = ""
            Else
                ' A postcode is split after its third character, so '1234567' becomes '〒123-4567'.
                ' An empty value prints nothing, not a bare '〒-'.
                wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 4)
            End If

            o_cpl_A5.stringLT(wv_zip, wk_startx + 5.2, wk_starty + 1.7, 11, 2, 0.5)

            'Back
            o_cpl_A5.stringLT(wv_zip, wk_startx + 5.7, wk_starty + 1.7 + 7.9, 10, 2, 0.5)
            o_cpl_A5.stringLT(wv_zip, wk_startx + 5.2 + 9.1, wk_starty + 1.77 + 7.9, 9, 2, 0.5)

            wv_addr = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 2.1, 11, 5, 1)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 2.1 + 7.9, 10, 7, 0.8)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6 + 9.8, wk_starty + 2.1 + 7.9, 10, 4, 0.8)

            ' name2 is printed alone, with no honorific. The honorific is added only to the main
            ' name below.
            wv_addr = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 3.1, 11, 5, 0.5)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 2.9 + 7.9, 10, 7, 0.4)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6 + 9.8, wk_starty + 2.9 + 7.9, 10, 5.5, 0.4)

            wv_addr = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            ' Honorific codes: '002' gives 御中 and '003' gives 先生. '001' and every other value,
            ' including empty, give 様. A space separates the honorific from the name.
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wv_addr = wv_addr + "様"
                Case "002"
                    wv_addr = wv_addr + "御中"
                Case "003"
                    wv_addr = wv_addr + "先生"
                Case Else
                    wv_addr = wv_addr + "様"
            End Select
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 3.6, 11, 5, 0.5)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6, wk_starty + 3.3 + 7.9, 10, 7, 0.5)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 1.6 + 9.8, wk_starty + 3.3 + 7.9, 10, 5.5, 0.5)

            '依頼主情報印刷
            wv_addr = ""
            ' When the requester and recipient ids match, irai_print_kbn picks the block: '1'
            ' prints the requester and '2' prints the company. Any other value leaves the block
            ' empty. When the ids differ, the requester is printed whatever irai_print_kbn holds.
            ' The comparison uses the text form, so two DBNull ids count as equal.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                '依頼主＝届先の場合

                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        '依頼主情報印刷
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.15, 10, 2.2, 0.3)
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9 + 10, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            wv_zip = ""
                        Else
                            wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                        End If

                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.15, 10, 1.2, 0.3)
                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)
                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4 + 9, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)

                        wv_addr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.45, 10, 5, 0.6)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.5 + 7.4, 10, 7, 0.6)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 4.5 + 7.4, 10, 6, 0.5)

                        wv_addr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.05, 10, 5, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.1 + 7.4, 10, 7, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.01 + 7.4, 10, 6, 0.3)

                        wv_addr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wv_addr = wv_addr + "様"
                            Case "002"
                                wv_addr = wv_addr + "御中"
                            Case "003"
                                wv_addr = wv_addr + "先生"
                            Case Else
                                wv_addr = wv_addr + "様"
                        End Select
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.35, 10, 5, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.4 + 7.4, 10, 7, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.25 + 7.4, 10, 6, 0.3)

                    ' The company block puts company_name where name2 goes and daihyo_name where
                    ' the name goes, with no honorific.
                    Case "2"
                        '当社情報印刷 
                        '依頼主情報印刷
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.15, 10, 2.2, 0.3)
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), wk_startx + 1.9 + 10, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            wv_zip = ""
                        Else
                            wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 4)
                        End If

                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.15, 10, 1.2, 0.3)
                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)
                        o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4 + 9, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)

                        wv_addr = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.45, 10, 5, 0.6)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.5 + 7.4, 10, 7, 0.6)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 4.5 + 7.4, 10, 6, 0.5)

                        wv_addr = BlankCheckValue(dr("company_name"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.05, 10, 5, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.1 + 7.4, 10, 7, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.01 + 7.4, 10, 6, 0.3)

                        wv_addr = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.35, 10, 5, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.4 + 7.4, 10, 7, 0.3)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.25 + 7.4, 10, 6, 0.3)

                End Select

            Else
                'エラーの場合 
                '依頼主情報印刷
                o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.15, 10, 2.2, 0.3)
                o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)
                o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 1.9 + 10, wk_starty + 4.2 + 7.4, 10, 2.2, 0.3)

                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    wv_zip = ""
                Else
                    wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                End If

                o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.15, 10, 1.2, 0.3)
                o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)
                o_cpl_A5.stringLT(wv_zip, wk_startx + 5.4 + 9, wk_starty + 4.2 + 7.4, 10, 1.2, 0.3)

                wv_addr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.45, 10, 5, 0.6)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 4.5 + 7.4, 10, 7, 0.6)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 4.5 + 7.4, 10, 6, 0.5)

                wv_addr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.05, 10, 5, 0.3)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.1 + 7.4, 10, 7, 0.3)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.01 + 7.4, 10, 6, 0.3)

                wv_addr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wv_addr = wv_addr + "様"
                    Case "002"
                        wv_addr = wv_addr + "御中"
                    Case "003"
                        wv_addr = wv_addr + "先生"
                    Case Else
                        wv_addr = wv_addr + "様"
                End Select
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.35, 10, 5, 0.3)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9, wk_starty + 5.4 + 7.4, 10, 7, 0.3)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 1.9 + 10, wk_starty + 5.25 + 7.4, 10, 6, 0.3)

            End If

            '品名１印刷
            wv_string = ""
            ' An item slot prints only when its flag is '1'. Example: syohin_name1 'Tea' with
            ' Syohin_su1 3 prints 'Tea × 3'. A quantity of 0 prints the name alone, which is the
            ' case for every slot filled from daihiki_Syoname.
            If dr("print_flg1").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 5.7, 10, 4, 0.45)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 5.7 + 7.4, 8, 7, 0.2)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9 + 10, wk_starty + 5.55 + 7.4, 8, 6, 0.2)
            End If

            '品名2印刷 
            wv_string = ""
            ' Slot 2 uses the same rule as slot 1, one row lower. In the live query, print_flg2
            ' comes from the product master unless the daihiki names override it.
            If dr("print_flg2").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 6.1, 10, 4, 0.45)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 5.9 + 7.4, 8, 7, 0.2)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9 + 10, wk_starty + 5.75 + 7.4, 8, 6, 0.2)
            End If


            '品名3印刷
            wv_string = ""

            If dr("print_flg3").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 6.5, 10, 4, 0.45)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 6.1 + 7.4, 8, 7, 0.2)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9 + 10, wk_starty + 5.95 + 7.4, 8, 6, 0.2)
            End If

            '摘要印刷
            wv_string = ""
            ' The remark prints only when tekiyo_print_kbn is '1'. In the live query, tekiyo holds
            ' Buy_detail.tekiyo_cd.
            If dr("tekiyo_print_kbn").ToString = "1" Then
                wv_string = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 6.95, 10, 2.6, 0.6)
            End If

            '熨斗印刷
            wv_string = ""
            ' nosi holds m_noshi.noshi_name, which is blank when the detail's nosi code has no
            ' matching noshi row.
            If dr("nosi_print_kbn").ToString = "1" Then
                wv_string = BlankCheckValue(dr("nosi"), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 1.9, wk_starty + 7.55, 10, 2.6, 0.3)
            End If


            ' The tracking number is kept in wv_toiawase for the right-hand block further down as
            ' well.
            wv_toiawase = BlankCheckValue(dr("toiawase"), TypeS.Str)

            ' The tracking number is printed as three groups of four, so '111111111111' becomes
            ' '1111-1111-1111'. This format needs at least 12 characters.
            If wv_toiawase <> "" Then
                'Front
                o_cpl_A5.stringLT(wv_toiawase.Substring(0, 4) & "-" & wv_toiawase.Substring(4, 4) & "-" & wv_toiawase.Substring(8, 4), wk_startx + 8.45, wk_starty + 1.3, 10, 2.3, 0.5)
                'Back
                o_cpl_A5.stringLT(wv_toiawase.Substring(0, 4) & "-" & wv_toiawase.Substring(4, 4) & "-" & wv_toiawase.Substring(8, 4), wk_startx + 8.45, wk_starty + 1.3 + 7.9, 10, 2.3, 0.5)
                o_cpl_A5.stringLT(wv_toiawase.Substring(0, 4) & "-" & wv_toiawase.Substring(4, 4) & "-" & wv_toiawase.Substring(8, 4), wk_startx + 8.5 + 6, wk_starty + 1.3 + 7.9, 10, 2.3, 0.5)

                Dim bcd3of9 As New GrapeCity.Win.BarCode.GcBarCode()

                ' 1次元バーコードを表示する設定
                bcd3of9.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                ' The front barcode wraps the number in 'a' on both ends, while the right-hand one
                ' uses 'b'. CheckDigit is off, so the value is encoded as given.
                bcd3of9.Value = "a" + dr("toiawase").ToString + "a"
                bcd3of9.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bcd3of9.CheckDigit = False
                bcd3of9.MessageFont = New System.Drawing.Font("Courier New", 7)

                '1次元バーコード印刷
                Dim nw_image As System.Drawing.Image = bcd3of9.CreateMetafile()

                ' Drawn 57 mm right and 78 mm down from the origin, at 53 × 13 mm. The font is
                ' disposed only after CreateMetafile has used it.
                e.Graphics.DrawImage(nw_image, CType((wk_startx * 10) + 57 + leftmargin, Single), CType((wk_starty * 10) + 78 + topmargin, Single), 53, 13)
                nw_image.Dispose()
                bcd3of9.MessageFont.Dispose()
            End If

            '受付日印刷/front
            If dr("ukedt_print_kbn").ToString = "1" Then

                '年
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_startx + 9.1, wk_starty + 1.7, 8, 0.4, 0.3)

                '月
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 9.8, wk_starty + 1.7, 8, 0.4, 0.3)

                '日
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 10.3, wk_starty + 1.7, 8, 0.4, 0.3)

                '年
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_startx + 9.1, wk_starty + 1.7 + 7.9, 8, 0.4, 0.3)

                '月
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 9.8, wk_starty + 1.7 + 7.9, 8, 0.4, 0.3)

                '日
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 10.3, wk_starty + 1.7 + 7.9, 8, 0.4, 0.3)

            End If

            ' The desired delivery date prints only when haitatu_print_kbn is '1' and kibo_dt is
            ' non-empty. A DBNull gives an empty string, which VB treats as equal to Nothing.
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString = Nothing Then
                Else

                    ' Month and day are printed as two digits each, followed by 月 and 日, at the
                    ' front position and again 7.9 lower.
                    tdt = Convert.ToDateTime(dr("kibo_dt"))

                    '月
                    o_cpl_A5.stringLT(tdt.Month.ToString("00"), wk_startx + 8.9, wk_starty + 2.35, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("月", wk_startx + 9.3, wk_starty + 2.35, 11, 0.5, 0.5)

                    '日
                    o_cpl_A5.stringLT(tdt.Day.ToString("00"), wk_startx + 9.7, wk_starty + 2.35, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("日", wk_startx + 10.1, wk_starty + 2.35, 11, 0.5, 0.5)

                    '月
                    o_cpl_A5.stringLT(tdt.Month.ToString("00"), wk_startx + 9.2, wk_starty + 2.6 + 7.9, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("月", wk_startx + 9.6, wk_starty + 2.6 + 7.9, 11, 0.5, 0.5)

                    '日
                    o_cpl_A5.stringLT(tdt.Day.ToString("00"), wk_startx + 10, wk_starty + 2.6 + 7.9, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("日", wk_startx + 10.4, wk_starty + 2.6 + 7.9, 11, 0.5, 0.5)

                End If
            End If

            '時間指定
            If dr("kibo_jikan").ToString <> Nothing Then
                ' Non-numeric time codes print nothing. Numeric codes map to slots: 1–11 午前中,
                ' 14–15 14～16時, 16–17 16～18時, 18–19 18～20時, 20–21 19～21時. Codes 12–13 print no
                ' slot text, and 0, negatives and 22 or more print 指定なし. Example: 20 gives 19～21時.
                If IsNumeric(dr("kibo_jikan").ToString) = True Then
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            o_cpl_A5.stringLT("午前中", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("午前中", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                        Case 12 To 13
                            '12時～14時指定
                        Case 14 To 15
                            o_cpl_A5.stringLT("14～16時", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("14～16時", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                        Case 16 To 17
                            o_cpl_A5.stringLT("16～18時", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("16～18時", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                        Case 18 To 19
                            o_cpl_A5.stringLT("18～20時", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("18～20時", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                        Case 20 To 21
                            o_cpl_A5.stringLT("19～21時", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("19～21時", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                        Case Else
                            o_cpl_A5.stringLT("指定なし", wk_startx + 9, wk_starty + 3.1, 11, 1.5, 0.4)
                            o_cpl_A5.stringLT("指定なし", wk_startx + 9.2, wk_starty + 3.6 + 7.9, 11, 1.5, 0.4)
                    End Select
                End If
            End If

            '代引金額 
            Try
                ' Convert.ToInt64 rounds a decimal to the nearest whole number, with halves going
                ' to even, and throws on DBNull. The empty Catch then leaves both amount fields
                ' blank.
                o_cpl_A5.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), wk_startx + 8.6, wk_starty + 3.8, 2.1, 0.8, 11)
                o_cpl_A5.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), wk_startx + 8.6 + 9.2, wk_starty + 2.0 + 7.85, 2.05, 0.8, 11)

            Catch ex As Exception

            End Try

            Try
                ' The 消費税額等 label always prints, while the figure next to it depends on the
                ' threshold below.
                o_cpl_A5.stringLC("消費税額等 ", wk_startx + 8.6 + 9.2, wk_starty + 2.0 + 8.32, 5, 2.1, 0.5)

                ' The tax figure prints only when the amount without tax reaches 50000. Example:
                ' the sample rows give 54000 − 4000 = 50000, so it prints; 40000 − 3000 = 37000
                ' leaves it blank. A DBNull tax throws into the empty Catch after the label.
                If Convert.ToInt64(dr("daibiki_amount")) - Convert.ToInt64(dr("tax")) >= 50000 Then
                    o_cpl_A5.stringRC(Convert.ToInt64(dr("tax")).ToString("#,##0"), wk_startx + 8.6 + 8.9, wk_starty + 2.0 + 8.33, 2.3, 0.5, 7)
                End If

            Catch ex As Exception

            End Try

            '現金
            o_cpl_A5.stringLT("現金", wk_startx + 7, wk_starty + 4.4, 6, 4.6, 1.5)

            '冷凍冷蔵フラグ
            Select Case dr("cool_kbn").ToString
                ' Cool marks: '1' gives 冷蔵 and '2' gives 冷凍, each drawn as white text on a filled
                ' box at the top right. Any other value draws no mark.
                Case "1"
                    '冷蔵
                    o_cpl_A5.wakufill(wk_startx + 9.3, wk_starty + 0.2, 1.6, 0.8)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷蔵", wk_startx + 9.15, wk_starty + 0.2, 2, 0.9, 22)

                Case "2"  '冷凍 
                    o_cpl_A5.wakufill(wk_startx + 9.3, wk_starty + 0.2, 1.6, 0.8)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷凍", wk_startx + 9.15, wk_starty + 0.2, 2, 0.9, 22)

            End Select

            'LCD/Fronnt
            wv_lcd = ""
            ' The lcd value prints at the front position and near the bottom of the lower copy.
            wv_lcd = BlankCheckValue(dr("lcd"), TypeS.Str)
            o_cpl_A5.stringLT(wv_lcd, wk_startx + 2.7, wk_starty + 8.2, 7, 1, 0.3)
            'Back
            o_cpl_A5.stringLT(wv_lcd, wk_startx + 9.9, wk_starty + 8.43 + 5.2, 7, 1, 0.3)
            ' Fixed texts printed on every slip, whatever the row holds.
            o_cpl_A5.stringLT("0120-01-9625", wk_startx + 4.7, wk_starty + 8.45 + 5.2, 8, 2.2, 0.4)
            o_cpl_A5.stringLT("TEL. 03-6671-8080", wk_startx + 1.6 + 10, wk_starty + 8.5 + 5.2, 9, 1.5, 0.3)

            ' The date 29 days from today is printed as a two-digit year, month and day, followed
            ' by 迄. Example: counting from the 1st of a 31-day month gives the 30th of that month.
            tdt = System.DateTime.Today.AddDays(29)
            o_cpl_A5.stringLT(tdt.Year.ToString.Substring(2, 2) + "年" + tdt.Month.ToString("00") + "月" + tdt.Day.ToString("00") + "日迄", wk_startx + 3.3, wk_starty + 7.9, 7, 2.2, 0.4)

            ' The right-hand block starting at x 11.5 repeats the recipient and requester data
            ' once each, in larger boxes and without copies.
            o_cpl_A5.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), wk_startx + 11.5, wk_starty + 0.7, 12, 6.5, 0.5)

            wv_addr = ""
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                wv_addr = ""
            Else
                wv_addr = "〒" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 4)
            End If
            o_cpl_A5.stringLC(wv_addr, wk_startx + 11.5, wk_starty + 1.1, 12, 6.5, 0.5)

            wv_addr = ""
            wv_addr = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 11.5, wk_starty + 1.5, 12, 6.5, 1.6)

            wv_addr = ""
            wv_addr = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            o_cpl_A5.stringLT(wv_addr, wk_startx + 11.5, wk_starty + 3, 11, 6.5, 0.5)

            wv_addr = ""
            wv_addr = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wv_addr = wv_addr + "様"
                Case "002"
                    wv_addr = wv_addr + "御中"
                Case "003"
                    wv_addr = wv_addr + "先生"
                Case Else
                    wv_addr = wv_addr + "様"
            End Select

            o_cpl_A5.stringLT(wv_addr, wk_startx + 11.5, wk_starty + 3.5, 12, 6.5, 0.5)

            '依頼主情報印刷
            wv_addr = ""
            ' Same requester-or-company choice as the front block, using the same id comparison
            ' and irai_print_kbn values.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                '依頼主＝届先の場合

                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        '依頼主情報印刷
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 11.9, wk_starty + 4.05, 11, 2.2, 0.5)

                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            wv_zip = ""
                        Else
                            wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                        End If

                        o_cpl_A5.stringLT(wv_zip, wk_startx + 15.6, wk_starty + 4.05, 11, 1.2, 0.5)

                        wv_addr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 4.35, 11, 6, 0.7)

                        wv_addr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.04, 11, 6, 0.4)

                        wv_addr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wv_addr = wv_addr + "様"
                            Case "002"
                                wv_addr = wv_addr + "御中"
                            Case "003"
                                wv_addr = wv_addr + "先生"
                            Case Else
                                wv_addr = wv_addr + "様"
                        End Select
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.43, 11, 6, 0.4)

                    Case "2"
                        '当社情報印刷 
                        '依頼主情報印刷
                        o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), wk_startx + 11.9, wk_starty + 4.05, 11, 2.2, 0.5)

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            wv_zip = ""
                        Else
                            wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 4)
                        End If
                        o_cpl_A5.stringLT(wv_zip, wk_startx + 15.6, wk_starty + 4.05, 11, 1.2, 0.5)

                        wv_addr = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 4.35, 11, 6, 0.7)

                        wv_addr = BlankCheckValue(dr("company_name"), TypeS.Str)
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.04, 11, 6, 0.4)

                        wv_addr = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.43, 11, 6, 0.4)

                End Select

            Else
                'エラーの場合 
                '依頼主情報印刷
                o_cpl_A5.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), wk_startx + 11.9, wk_starty + 4.05, 11, 2.2, 0.5)

                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    wv_zip = ""
                Else
                    wv_zip = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                End If
                o_cpl_A5.stringLT(wv_zip, wk_startx + 15.6, wk_starty + 4.05, 11, 1.2, 0.5)

                wv_addr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 4.35, 11, 6, 0.7)

                wv_addr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.04, 11, 6, 0.4)

                wv_addr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wv_addr = wv_addr + "様"
                    Case "002"
                        wv_addr = wv_addr + "御中"
                    Case "003"
                        wv_addr = wv_addr + "先生"
                    Case Else
                        wv_addr = wv_addr + "様"
                End Select
                o_cpl_A5.stringLT(wv_addr, wk_startx + 11.9, wk_starty + 5.43, 11, 6, 0.4)

            End If

            '品名１印刷
            wv_string = ""
            ' Item lines in the right-hand block use the same flag and quantity rules as the
            ' front, at size 8 in three rows about 0.25 apart.
            If dr("print_flg1").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 11.9, wk_starty + 5.8, 8, 5.6, 0.25)
            End If

            '品名2印刷 
            wv_string = ""
            If dr("print_flg2").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 11.9, wk_starty + 6.04, 8, 5.6, 0.25)
            End If

            '品名3印刷
            wv_string = ""

            If dr("print_flg3").ToString = "1" Then
                wv_string = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 11.9, wk_starty + 6.29, 8, 5.6, 0.25)
            End If

            '摘要印刷
            wv_string = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then
                wv_string = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 11.9, wk_starty + 6.6, 8, 5.6, 0.3)
            End If

            '熨斗印刷
            wv_string = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                wv_string = BlankCheckValue(dr("nosi"), TypeS.Str)
                o_cpl_A5.stringLT(wv_string, wk_startx + 11.9, wk_starty + 6.9, 8, 5.6, 0.3)
            End If

            ' Reuses wv_toiawase from the front, so an empty tracking number skips both the text
            ' and the barcode here too.
            If wv_toiawase <> "" Then
                'back
                o_cpl_A5.stringLC(wv_toiawase.Substring(0, 4) & "-" & wv_toiawase.Substring(4, 4) & "-" & wv_toiawase.Substring(8, 4), wk_startx + 17.6, wk_starty + 0.2, 10, 2.3, 0.5)

                Dim bcd3of9 As New GrapeCity.Win.BarCode.GcBarCode()

                ' 1次元バーコードを表示する設定
                bcd3of9.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                bcd3of9.Value = "b" + dr("toiawase").ToString + "b"
                bcd3of9.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bcd3of9.CheckDigit = False
                bcd3of9.MessageFont = New System.Drawing.Font("Courier New", 7)
                ' MessageVal sets the readable text under the bars to the bare number, without the
                ' 'b' wrappers that are encoded in the bars.
                bcd3of9.MessageVal = dr("toiawase").ToString
                ' 1次元バーコード印刷
                Dim nw_image As System.Drawing.Image = bcd3of9.CreateMetafile()

                ' Placed 151 mm right and 75 mm down from the origin, at 53 × 14 mm, then the
                ' image and font are disposed.
                e.Graphics.DrawImage(nw_image, CType((wk_startx * 10) + 151 + leftmargin, Single), CType((wk_starty * 10) + 75 + topmargin, Single), 53, 14)
                nw_image.Dispose()
                bcd3of9.MessageFont.Dispose()
            End If

            'back

            '年
            If dr("ukedt_print_kbn").ToString = "1" Then

                ' The year is padded to four characters before characters 3–4 are taken, so short
                ' values do not make Substring throw, and a four-digit year keeps its last two
                ' digits. Month and day are right-aligned in two places.
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_startx + 18.1, wk_starty + 0.6, 8, 0.4, 0.3)

                '月
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 18.8, wk_starty + 0.6, 8, 0.4, 0.3)

                '日
                o_cpl_A5.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), wk_startx + 19.35, wk_starty + 0.6, 8, 0.4, 0.3)

            End If

            ' Same date rule as the front: haitatu_print_kbn '1' and a non-empty kibo_dt. Here
            ' only one copy is printed, at x 18.3.
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString = Nothing Then
                Else

                    tdt = Convert.ToDateTime(dr("kibo_dt"))

                    o_cpl_A5.stringLT(tdt.Month.ToString("00"), wk_startx + 18.3, wk_starty + 1.5, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("月", wk_startx + 18.6, wk_starty + 1.5, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT(tdt.Day.ToString("00"), wk_startx + 18.95, wk_starty + 1.5, 11, 0.5, 0.5)
                    o_cpl_A5.stringLT("日", wk_startx + 19.3, wk_starty + 1.5, 11, 0.5, 0.5)
                End If

            End If

            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) = True Then
                    ' Same time-slot mapping as the front, but each slot is centred with stringCC
                    ' in a 1.7-wide box.
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            o_cpl_A5.stringCC("午前中", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)
                        Case 12 To 13
                            '12時～14時指定

                        Case 14 To 15
                            o_cpl_A5.stringCC("14～16時", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)

                        Case 16 To 17
                            o_cpl_A5.stringCC("16～18時", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)
                        Case 18 To 19
                            o_cpl_A5.stringCC("18～20時", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)

                        Case 20 To 21
                            o_cpl_A5.stringCC("19～21時", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)

                        Case Else
                            '指定なし
                            o_cpl_A5.stringCC("指定なし", wk_startx + 18.2, wk_starty + 2.5, 1.7, 0.4, 10)
                    End Select
                End If
            End If

            '冷凍冷蔵フラグ
            Select Case dr("cool_kbn").ToString
                ' In this pass each cool mark is drawn twice: once at y 12.3 near the lower copy
                ' and once at x 18.8 in the right-hand block. These are added to the front mark
                ' drawn earlier.
                Case "1"
                    '冷蔵
                    o_cpl_A5.wakufill(wk_startx + 9.8, wk_starty + 12.3, 1.1, 0.5)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷蔵", wk_startx + 9.7, wk_starty + 12.3, 1.3, 0.6, 12)

                    o_cpl_A5.wakufill(wk_startx + 18.8, wk_starty + 3.3, 1.1, 0.5)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷蔵", wk_startx + 18.7, wk_starty + 3.3, 1.3, 0.6, 12)


                Case "2"  '冷凍 
                    o_cpl_A5.wakufill(wk_startx + 9.8, wk_starty + 12.3, 1.1, 0.5)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷凍", wk_startx + 9.7, wk_starty + 12.3, 1.3, 0.6, 12)

                    o_cpl_A5.wakufill(wk_startx + 18.8, wk_starty + 3.3, 1.1, 0.5)
                    o_cpl_A5.setbrushColor(System.Drawing.Brushes.White)
                    o_cpl_A5.stringCC("冷凍", wk_startx + 18.7, wk_starty + 3.3, 1.3, 0.6, 12)

            End Select

            'LCD/back
            wv_lcd = ""
            wv_lcd = BlankCheckValue(dr("lcd"), TypeS.Str)
            ' lcd again, for the right-hand block, followed by a fixed text line under it.
            o_cpl_A5.stringLT(wv_lcd, wk_startx + 12.7, wk_starty + 7.55, 7, 1, 0.3)

            '代行TEL/back
            o_cpl_A5.stringLT("0120-01-9625", wk_startx + 11.7, wk_starty + 8.1, 8, 2.2, 0.4)


            'キーデータ追加
            Try
                ' Overlay items from fixb2print.xml are drawn last, on top of all fixed content.
                ' The kind in kd(7) is compared in upper case. LINE and PIE take x, y, x1 and y1
                ' offset from the origin, plus a width from kd(5). MOJI takes x, y, text kd(8) and
                ' size kd(9). Each item has its own empty Catch, so a bad number skips only that
                ' item.
                If fixprintdata.Count > 0 Then

                    For Each kd As String() In fixprintdata

                        Dim x As Decimal = 0
                        Dim y As Decimal = 0
                        Dim hx As Decimal = 0
                        Dim hy As Decimal = 0
                        Dim w As Decimal

                        Select Case kd(7).ToUpper
                            Case "LINE"
                                Try
                                    x = Convert.ToDecimal(kd(1))
                                    x = wk_startx + x
                                    hx = Convert.ToDecimal(kd(3))
                                    hx = wk_startx + hx
                                    y = Convert.ToDecimal(kd(2))
                                    y = wk_starty + y
                                    hy = Convert.ToDecimal(kd(4))
                                    hy = wk_starty + hy
                                    ' kd(5) is converted as Double and stored in a Decimal. A
                                    ' non-numeric value throws and skips the item.
                                    w = Convert.ToDouble(kd(5))
                                    o_cpl_A5.line(x, y, hx, hy, w)
                                Catch ex As Exception
                                End Try
                            Case "PIE"
                                Try
                                    x = Convert.ToDecimal(kd(1))
                                    x = wk_startx + x
                                    hx = Convert.ToDecimal(kd(3))
                                    hx = wk_startx + hx
                                    y = Convert.ToDecimal(kd(2))
                                    y = wk_starty + y
                                    hy = Convert.ToDecimal(kd(4))
                                    hy = wk_starty + hy
                                    w = Convert.ToDouble(kd(5))
                                    o_cpl_A5.pie(x, y, hx, hy, w)
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    x = Convert.ToDecimal(kd(1))
                                    x = wk_startx + x
                                    y = Convert.ToDecimal(kd(2))
                                    y = wk_starty + y
                                    ' An empty wid passes 0 for both box dimensions. Otherwise wid
                                    ' and heig set the text box size.
                                    If kd(5) = "" Then
                                        o_cpl_A5.stringLT(kd(8), x, y, Convert.ToDecimal(kd(9)), 0, 0)
                                    Else
                                        o_cpl_A5.stringLT(kd(8), x, y, Convert.ToDecimal(kd(9)), CDec(kd(5)), CDec(kd(6)))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try


            ' Adding one to key and leaving the loop is what keeps each page to a single row.
            ' Without the Exit For, every remaining row would be drawn over the same page.
            key = key + 1
            Exit For
        Next

        ' Rows remain, so another page is requested. Example with 5 rows: after printing row 2,
        ' key is 3, which is ≤ 4, so il_page goes up and HasMorePages is True.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True

            If pagePreViewFlg Then
                ' Recorded only in the preview pass. Element il_page−1 now holds the row the next
                ' page starts at.
                pageStartKey.Add(key)
            End If

            If pagePreViewFlg = False Then
                ' In a real print, pages continue unless a page range is set and il_page has
                ' passed ToPage. Example: FromPage 2 and ToPage 3 with 5 rows start at key 1.
                ' After row 1, il_page 3 ≤ 3 goes on. After row 2, il_page 4 > 3 stops and resets.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops the next page event from jumping key back to the
                    ' range start.
                    printStart = False
                Else
                    ' Stops at the end of the range and resets state, so the next pass starts from
                    ' row 0 and page 1.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' The last row is printed, so the pass ends and key, il_page and printStart are reset.
            ' pagePreViewFlg turns False here, so pageStartKey is filled only by the first
            ' complete pass and later passes reuse it.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub

End Class
