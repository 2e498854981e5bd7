' Prints shipping labels, two per page and each 210 × 148 mm, from database rows. ue_query must
' run first. It fills ds with either three built-in sample rows or the rows queued for the current
' database user, stores the margins, and loads extra drawing instructions from fixb2print.xml into
' fixprintdata. pd_PrintPage then handles each page. It draws up to two labels from ds, starting
' at row key and moving key past each label it draws. The fields key, il_page, pageStartKey,
' pagePreViewFlg and printStart carry position between page calls, so a preview pass records where
' each page starts and a later print of a page range can jump straight there.
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.c_listdraw


Public Class Cpt_A5_laser_a4_b2w

    ''' <summary>
    ''' Result of the last ue_query call. pd_PrintPage reads Tables(0) by row index, so the row
    ''' order set by the query decides which label lands on which page.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to print. Each drawn label moves it forward by one. It
    ''' goes back to 0 when the rows run out or a page range ends, so the next job starts from the
    ''' first row.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' il_page is the number of the page being produced and returns to 1 at the end of a job.
    ''' il_totalpage is set to il_page when the job ends, so it then holds the last page number
    ''' reached.
    ''' </summary>
    Public il_page, il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Starting row index for each page, with entry n - 1 for page n. Entries are added only while
    ''' pagePreViewFlg is True, so a preview pass builds the list that a later page-range print
    ''' reads.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True during the first full pass, which is the preview. The end-of-data branch sets it to
    ''' False, so later passes neither seed nor extend pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the page-range jump in pd_PrintPage happen only on the first page of a print job. It is
    ''' cleared after a page is printed outside preview and set again whenever a job ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer

    ''' <summary>
    ''' Offsets added to every position. DrawImage calls add them directly in millimetres, while the
    ''' drawing helper receives them divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' One String(9) per extra drawing instruction read from fixb2print.xml. Index 7 holds the kind
    ''' (LINE, PIE or MOJI), 1 to 6 hold coordinates and sizes, 8 the text and 9 the text size.
    ''' Every label drawn repeats these instructions.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Loads the data for the next print job and must be called before printing. test_flg True
    ''' builds three sample labels from literals plus the company row, and False reads the queued
    ''' label rows. Either way, the XML drawing instructions are then reloaded.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)

        Dim strSQL As String

        ' Stored for pd_PrintPage, which reads them on every page. Calling this again with new
        ' values moves all later output.
        leftmargin = leftm
        topmargin = topm

        strSQL = ""

        ' Empties ds before the new select, so rows from an earlier job cannot mix with the new
        ' ones.
        ds.Clear()
        ' Sample mode: three SELECTs joined by UNION ALL, each taking its company columns from
        ' m_company. If no m_company row matches gs_company, the query returns no rows and nothing
        ' is printed.
        If test_flg Then
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine

            ' First sample row: a toiawase of twelve 9s, 99 for maisu and kogutisu (so maisu > 1
            ' draws the multi-piece frames), kibo_jikan 10 (morning band), cool_kbn '0' (no cool
            ' box) and siwake_cd 'XXXXXXX' (the "00" barcode case).
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbNewLine
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            strSQL = strSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbNewLine
            ' The same six m_company columns end each sample SELECT. UNION ALL matches columns by
            ' position, so all three SELECTs must keep the same column order and count.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbNewLine
            strSQL = strSQL & " From m_company "
            ' Single quotes in the company code are doubled, so the value stays inside the SQL
            ' string literal.
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' "
            ' Joins the next sample row. Every UNION ALL branch adds one more label per matching
            ' company row.
            strSQL = strSQL & "UNION ALL " & vbNewLine

            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine

            ' Second sample row: maisu 1 (no multi-piece frames), a toiawase of twelve 1s,
            ' kibo_jikan 20 and cool_kbn '1', which exercise the 20–21 time band and the '1' cool
            ' box.
            strSQL = strSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbNewLine
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            ' 20 falls in Case 20 To 21 of both time-band Selects. Through Substring(1, 6),
            ' siwake_cd '9993999' becomes a six-digit sort code printed as a barcode.
            strSQL = strSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbNewLine
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbNewLine
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' "
            strSQL = strSQL & "UNION ALL " & vbNewLine


            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine

            ' Third sample row: a toiawase of twelve 2s, with values further down that exercise
            ' the remaining branches.
            strSQL = strSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbNewLine
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine

            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            ' kibo_jikan 18 gives the 18–20 band and cool_kbn '2' gives the '2' cool box.
            strSQL = strSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbNewLine
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' haso_print_kbn 1 makes this sample use the sender-info layout on the lower right.
            ' The other two samples use 0 and get the default layout.
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbNewLine
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' "

        Else

            ' Live mode: one row per queued entry in KronekoB2, with order and detail data joined
            ' by company, Denno, den_toroku_dt and row_no. The column aliases must match the names
            ' pd_PrintPage reads.
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbNewLine
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbNewLine
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbNewLine
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbNewLine
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbNewLine

            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbNewLine
            ' The two address parts are joined into irai_add1. ISNULL turns a missing part into an
            ' empty string, so one NULL part does not null the whole address.
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbNewLine

            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbNewLine
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbNewLine
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbNewLine
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbNewLine
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbNewLine

            '2017.1.19 会社名の２行目を追加
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbNewLine

            ' A non-empty okuri_print in the product master replaces the order's product name.
            ' When the product is missing or its okuri_print is empty, syohin_name1 from the
            ' detail row is used.
            strSQL = strSQL & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbNewLine
            strSQL = strSQL & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbNewLine
            strSQL = strSQL & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbNewLine

            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbNewLine
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbNewLine

            ' coolreito_reizokbn defaults to 0 when NULL. hakosize comes from yprisize and is
            ' printed only when b2sizeprint.dll is present.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbNewLine

            ' KronekoB2 drives the row set. Outer joins keep a queued row even when its Buy or
            ' Buy_detail match is missing, leaving those columns NULL.
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbNewLine
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbNewLine
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbNewLine
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbNewLine
            ' row_no ties each queued row to a single detail line, so one order can yield several
            ' labels.
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbNewLine
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbNewLine
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbNewLine
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbNewLine
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbNewLine
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbNewLine
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbNewLine
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbNewLine
            ' m_company is joined with a comma, with no ON clause. The company_cd filter in the
            ' WHERE clause limits it to one row, so each queued row gets that company's columns.
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbNewLine

            '明細出力時
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(Mod_variable.gs_dentype, "'", "''") & "' AND " & vbNewLine
            ' The WHERE clause keeps only rows queued under the connected SQL login (SYSTEM_USER)
            ' and the current dentype. The ORDER BY auto_no that follows fixes the row order that
            ' key and pageStartKey index into.
            strSQL = strSQL & "m_company.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbNewLine

            '配列戻し
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"

        End If

        '指定された予約のDataを取得

        If MySqlSelect(strSQL, ds, True) = False Then

            ' If the select fails, the method leaves before the XML step, so fixprintdata keeps
            ' whatever it held from an earlier call.
            Exit Sub
        End If

        Try

            Dim xmljuryoinfo As DataSet
            Dim dr As DataRow


            ' Only the file's presence is checked. If it is missing, fixprintdata is not cleared
            ' and entries from an earlier call stay.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                ' Clearing first keeps a reload from duplicating entries.
                fixprintdata.Clear()
                xmljuryoinfo = New DataSet
                xmljuryoinfo = New DataSet
                ' ReadXml builds tables from the XML. Only the first table is read, and each row
                ' needs the columns prtno, x, y, x1, y1, wid, heig, syurui, moji and mojisize, or
                ' the lookup throws.
                xmljuryoinfo.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If xmljuryoinfo.Tables.Count > 0 Then
                    For Each dr In xmljuryoinfo.Tables(0).Rows

                        'データがあった場合
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "237" Then
                            ' Only rows whose prtno equals the literal "237" are taken. Rows for
                            ' other prtno values are ignored.
                            Dim getdata = New String(9) {}

                            getdata(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString '1プリンタNO
                            getdata(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString 'X軸
                            getdata(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString 'Y軸
                            getdata(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString 'X軸1
                            getdata(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString 'Y軸1
                            getdata(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString '幅
                            getdata(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString '高さ
                            getdata(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString '種類
                            getdata(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString '文字
                            getdata(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString '文字サイズ

                            ' The list keeps file order, and pd_PrintPage draws the entries in
                            ' that order on every label.
                            fixprintdata.Add(getdata)

                        End If

                    Next
                End If
                ' Any exception while reading is reported by the outer Catch, which also removes
                ' the entries added before it.
                xmljuryoinfo.Dispose()
            End If
        Catch ex As Exception
            ' Any failure empties the list, so the labels print without extra drawings rather than
            ' with only some of them.
            fixprintdata.Clear()
            MsgBox("fixb2print.xml" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Called once per page, for preview and for printing. It draws labels from row key until two
    ''' are on the page or the rows run out, then sets HasMorePages and the paging fields for the
    ''' next call.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        Dim maxline As Decimal
        Dim dr As DataRow
        Dim cld As c_listdraw
        Dim s1 As String
        Dim showmode As String
        Dim getdeno As String
        Dim getdevalue As String
        Dim settop As Decimal
        Dim setleft As Decimal
        Dim longheight As Decimal
        Dim minimumheight As Decimal

        ' Seeds the first preview page's start row as 0, so pageStartKey(0) exists before any
        ' later page entry is added.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        Dim i As Integer


        '2017.11.18 逆の場合のページ頭出し不具合修正
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And _
            e.PageSettings.PrinterSettings.FromPage > 1 And _
            printStart = True Then
            '２ページ目以降の場合はデータ開始位置を設定する
            i = e.PageSettings.PrinterSettings.FromPage
            ' For a page range starting at page n, where n > 1, the first call jumps to row
            ' pageStartKey(n - 1). That entry exists only after a preview pass has recorded page
            ' n.
            key = pageStartKey(i - 1)
            ' Moves the page counter to the range start, so the ToPage check at the end counts
            ' from there.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' All DrawImage positions and sizes below are in millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new drawing helper is made for each page and bound to this page's event args, so it
        ' draws on this page's Graphics.
        cld = New c_listdraw

        cld.list = e
        ' Default font. It is preset before the ini lookup and set again if the lookup returns
        ' empty.
        s1 = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", s1)
        If s1 = "" Then
            s1 = "ＭＳ ゴシック"
        End If
        cld.SetFontType(s1)

        '印刷確認用
        showmode = ""
        ' When the ini value is exactly "on", the lower-right panel shows a check slip instead of
        ' the recipient copy, and the third copies of many fields are skipped.
        GetIniFile("OKURIJOU", "kakunin", showmode)

        getdeno = ""
        getdevalue = ""

        ' The helper gets the margins divided by 10. Its coordinates are passed as xdev/ydev plus
        ' small offsets, while DrawImage multiplies xdev/ydev by 10. For example, topmargin 5
        ' reaches setmargin as 0.5.
        settop = topmargin
        setleft = leftmargin
        settop = settop / 10
        setleft = setleft / 10
        cld.setmargin(setleft, settop)

        maxline = 21
        ' Vertical step between the two labels on a page. Multiplied by 10 for the images, it is
        ' 148 mm, the height of each frame image.
        longheight = 14.8
        minimumheight = 0.5

        Dim eachobj As Decimal = 0

        ' Labels per page. The loop leaves once a third row would be drawn.
        Dim xpoint As Integer = 2        '縦枚数
        Dim xdev As Decimal = eachobj '基本ポイント
        ' The first label starts at ydev 0.5. Its frame image is drawn at 0.5 × 10 + topmargin −
        ' 4, which is 1 mm when topmargin is 0. The second label moves by 14.8 to 15.3, which puts
        ' its frame at 149 mm.
        Dim ydev As Decimal = minimumheight 'あるべき位置からのＹ軸ズレ

        ' Reset on each page call. It keeps a final value only when the job ends.
        il_totalpage = 1 '２行目からのデータにより加算される

        ' Counts labels placed on this page, starting at 1. It is compared with xpoint to decide
        ' whether another label fits.
        Dim i1 As Integer = 1

        ' Starts at the row left by the previous page (or the range start) and goes to the last
        ' row. The loop normally leaves early through Exit For when the page is full.
        For i = key To ds.Tables(0).Rows.Count - 1

            dr = ds.Tables(0).Rows(i)

            ' Draws only while the page has room. When i1 passes xpoint, the Else branch leaves
            ' the loop without moving key, so that row begins the next page.
            If i1 <= xpoint Then

                ' Full label frame, 210 × 148 mm, raised 4 mm from the label's origin. The other
                ' images use the same origin.
                e.Graphics.DrawImage(My.Resources.FrameHatsuLaserPrint_v3, xdev * 10 + leftmargin, ydev * 10 + topmargin - 4, 210, 148)

                ' Lower-left copy frame, 95 mm below the frame top, with its logo drawn on it at
                ' the next line.
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, xdev * 10 + leftmargin + 12, ydev * 10 + topmargin - 4 + 95, 98.5F, 48)
                e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, xdev * 10 + leftmargin + 10 + 21.5F + 10, ydev * 10 + topmargin - 4 + 95, 9, 4)

                Dim dt As DateTime

                ' haso_print_kbn "1" fills the lower-right panel with the sending company's
                ' details. Otherwise the panel shows either the check slip (showmode "on") or the
                ' recipient copy.
                If BlankCheckValue(dr.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then

                    e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightLaser, xdev * 10 + leftmargin + 112.5F, ydev * 10 + topmargin - 4 + 95, 90, 48)

                    ' Uses company_name when it is non-empty and falls back to daihyo_name.
                    If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                        cld.stringLT(BlankCheckValue(dr("company_name"), TypeS.Str).ToString,
                                         xdev + 13.2, ydev + 10, 12, 4, 0.7)
                    Else
                        cld.stringLT(BlankCheckValue(dr("daihyo_name"), TypeS.Str).ToString,
                                         xdev + 13.2, ydev + 10, 12, 4, 0.7)
                    End If

                    ' The two company address parts are drawn as two lines joined by a newline.
                    cld.stringLT(BlankCheckValue(dr("company_add1"), TypeS.Str).ToString & vbNewLine & BlankCheckValue(dr("company_add2"), TypeS.Str).ToString,
                                         xdev + 13.2, ydev + 10.8, 12, 5, 1.5)

                    cld.stringLT(BlankCheckValue(dr("company_tel"), TypeS.Str).ToString,
                                         xdev + 13.2, ydev + 11.9, 12, 4, 0.7)

                    If BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                        cld.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str), xdev + 13.2, ydev + 12.6, 7.0, 2.8, 0.4) '2.8で12桁

                    End If

                Else

                    '問合せ表示でなくメモ表示とする。
                    If showmode = "on" Then

                        '問合せ№
                        Dim getkawase As String = BlankCheckValue(dr("toiawase"), TypeS.Str)

                        ' The check slip is drawn only when the row has an inquiry number. If
                        ' toiawase is empty, the panel stays blank.
                        If getkawase <> "" Then

                            cld.stringLT("発送元確認票",
                             xdev + 11.5, ydev + 9.5, 11, 2.3, 0.4)

                            cld.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str),
                             xdev + 14, ydev + 9.55, 7.0, 2.8, 0.4) '2.8で12桁


                            ' Formats a 12-character number as 4-4-4, so "123456789012" prints as
                            ' "1234-5678-9012". A value shorter than 12 characters makes Substring
                            ' throw.
                            cld.stringLT("問合せ№:" & getkawase.Substring(0, 4) & "-" & getkawase.Substring(4, 4) & "-" & getkawase.Substring(8, 4),
                             xdev + 16.6, ydev + 9.55, 7.0, 4, 0.4)


                            cld.stringLT("メモ:",
                 xdev + 11.5, ydev + 10.05, 11, 2.3, 0.4)

                            cld.stringLT(BlankCheckValue(dr("tekiyo"), TypeS.Str),
             xdev + 12.5, ydev + 10.05, 11, 7.5, 1)

                            '問合せ№の印字
                            Dim barCode As New GrapeCity.Win.BarCode.GcBarCode()
                            ' Code39 barcode for the check slip, in millimetre units with no check
                            ' digit. No BarSize is set here, unlike the main barcodes.
                            Dim img As Image
                            barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                            ' The raw toiawase is wrapped with a lowercase "a" on each side before
                            ' encoding.
                            barCode.Value = "a" & dr.Item("toiawase").ToString & "a"
                            barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                            barCode.CheckDigit = False
                            Dim font As Font = New Font("Courier New", 7)
                            barCode.MessageFont = font

                            ' The barcode is rendered to a metafile and drawn 5.7 × 1.3 scaled by
                            ' 10, that is 57 × 13 mm, 120 mm right of and 111 mm below the label
                            ' origin.
                            img = barCode.CreateMetafile
                            e.Graphics.DrawImage(img, xdev * 10 + leftmargin + 120, ydev * 10 + topmargin + 111, 5.7F * 10, 1.3F * 10)
                            ' The image, barcode control and font are created for each label, so
                            ' each is disposed here once drawn.
                            img.Dispose()
                            barCode.Dispose()
                            font.Dispose()

                            ' Draws a small grid: horizontal rules at 0, 0.5 and 1.5 below y 12.4,
                            ' with verticals every 1.5 across a width of 6. This gives four
                            ' columns with a short top row.
                            cld.line(xdev + 14, ydev + 12.4, xdev + 14 + 6, ydev + 12.4, 0.1)
                            cld.line(xdev + 14, ydev + 12.4 + 0.5, xdev + 14 + 6, ydev + 12.4 + 0.5, 0.1)
                            cld.line(xdev + 14, ydev + 12.4 + 1.5, xdev + 14 + 6, ydev + 12.4 + 1.5, 0.1)

                            cld.line(xdev + 14, ydev + 12.4, xdev + 14, ydev + 12.4 + 1.5, 0.1)
                            cld.line(xdev + 14 + 1.5, ydev + 12.4, xdev + 14 + 1.5, ydev + 12.4 + 1.5, 0.1)

                            cld.line(xdev + 14 + 3, ydev + 12.4, xdev + 14 + 3, ydev + 12.4 + 1.5, 0.1)

                            cld.line(xdev + 14 + 4.5, ydev + 12.4, xdev + 14 + 4.5, ydev + 12.4 + 1.5, 0.1)

                            cld.line(xdev + 14 + 6, ydev + 12.4, xdev + 14 + 6, ydev + 12.4 + 1.5, 0.1)

                            cld.stringLT("ご依頼主:",
                                             xdev + 11.5, ydev + 12.4, 6, 2.3, 0.3)

                            Dim s2 As String
                            s2 = ""
                            s2 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            ' Honorific by code: "001" 様, "002" 御中, "003" 先生, and any other value,
                            ' empty included, falls back to 様. The same mapping is repeated for
                            ' every name drawn.
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    s2 = s2 + "様"
                                Case "002"
                                    s2 = s2 + "御中"
                                Case "003"
                                    s2 = s2 + "先生"
                                Case Else
                                    s2 = s2 + "様"
                            End Select
                            cld.stringLT(s2,
                                             xdev + 11.5, ydev + 12.7, 6, 1.9, 0.3)

                            cld.stringLT("お届け先:",
                                             xdev + 11.5, ydev + 13, 6, 2.3, 0.4)

                            s2 = ""
                            s2 = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                                Case "001"
                                    s2 = s2 + "様"
                                Case "002"
                                    s2 = s2 + "御中"
                                Case "003"
                                    s2 = s2 + "先生"
                                Case Else
                                    s2 = s2 + "様"
                            End Select
                            cld.stringLT(s2,
                                             xdev + 11.5, ydev + 13.3, 6, 1.9, 0.3)
                        End If

                    Else

                        ' Default layout: a second logo 109.5 mm further right and the recipient
                        ' copy frame on the lower-right panel. Only this layout gets the third
                        ' copies drawn later.
                        e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, xdev * 10 + leftmargin + 10 + 21.5F + 109.5F, ydev * 10 + topmargin - 4 + 95, 9, 4)

                        e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeLaser, xdev * 10 + leftmargin + 112.5F, ydev * 10 + topmargin - 4 + 95, 90, 48)

                    End If
                End If

                '仕分けコード
                If BlankCheckValue(dr.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                    getdeno = ""
                Else
                    ' Skips the first character of siwake_cd and takes the next six. For example,
                    ' "1234567" gives "234567". The code needs at least 7 characters, or Substring
                    ' throws.
                    getdeno = dr.Item("siwake_cd").ToString.Substring(1, 6)
                End If

                If getdeno <> "" Then
                    Dim barCode As New GrapeCity.Win.BarCode.GcBarCode()
                    Dim img As Image
                    barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    barCode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3F)
                    barCode.CheckDigit = True
                    barCode.Message = False

                    ' The sample code "XXXXXXX" yields "XXXXXX", which is encoded as "00" instead
                    ' of its letters.
                    If getdeno = "XXXXXX" Then
                        barCode.Value = "00"
                    Else
                        ' Any other code is wrapped in zeros, so "234567" becomes the NW7 value
                        ' "02345670", with the check digit enabled and no human-readable text.
                        barCode.Value = "0" & getdeno & "0"
                    End If
                    img = barCode.CreateMetafile
                    ' Drawn at the same 44 × 12.3 mm size as its BarSize, near the top left of the
                    ' label.
                    e.Graphics.DrawImage(img, xdev * 10 + leftmargin + 9, ydev * 10 + topmargin - 0.8F, 44, 12.3F)

                    ' The six digits are also printed as text in three pairs, so "234567" reads
                    ' "23-45-67", with a short underline drawn beneath.
                    Dim deno1 As String = getdeno.Substring(0, 2)
                    Dim deno2 As String = getdeno.Substring(2, 2)
                    Dim deno3 As String = getdeno.Substring(4, 2)

                    cld.stringLT(deno1 & "-" & deno2 & "-" & deno3, xdev + 5.2, ydev + 0.2, 26, 3.8, 1.2)

                    cld.line(xdev + 5.2, ydev + 1.1, xdev + 4.5 + 4.6, ydev + 1.1, 0.5)

                End If

                'お届け先情報電話番号チェック
                s1 = ""

                ' Recipient fields are drawn up to three times: on the top part, 7.9 lower on the
                ' lower-left copy, and shifted right by about 10 on the lower-right copy.
                cld.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str),
                  xdev + 1.6, ydev + 1.7, 12, 3.5, 0.5)
                cld.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str),
                  xdev + 1.6, ydev + 1.7 + 7.9, 10, 3.5, 0.5)

                ' The empty Then branch skips the lower-right copy whenever that panel holds
                ' sender info or the check slip. The same test guards every third copy below.
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                Else
                    cld.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str),
                         xdev + 1.6 + 10, ydev + 1.7 + 7.9, 10, 3.5, 0.5)
                End If

                'お届け先情報郵便番号チェック
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    s1 = ""
                Else
                    ' A 7-digit postcode "1234567" becomes "〒123-4567". An empty postcode prints
                    ' nothing instead of a bare 〒.
                    s1 = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If

                cld.stringLT(s1,
                  xdev + 5.7, ydev + 1.7, 12, 2, 0.5)
                cld.stringLT(s1,
                  xdev + 5.7, ydev + 1.7 + 7.9, 10, 2, 0.5)

                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                Else
                    cld.stringLT(s1,
                    xdev + 5.7 + 9.3, ydev + 1.7 + 7.9, 10, 2, 0.5)
                End If

                'お届け先住所
                s1 = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                cld.stringLT(s1,
                   xdev + 1.6, ydev + 2.1, 12, 7, 1)
                cld.stringLT(s1,
                   xdev + 1.6, ydev + 2.1 + 7.9, 10, 7, 0.8)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then

                Else
                    cld.stringLT(s1,
                    xdev + 1.6 + 10, ydev + 2.1 + 7.9, 10, 6, 0.8)
                End If


                ' Second name line (company or care-of), printed above the personal name.
                s1 = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                cld.stringLT(s1,
                  xdev + 1.6, ydev + 3.1, 11, 7, 0.5)
                cld.stringLT(s1,
                  xdev + 1.6, ydev + 2.9 + 7.9, 10, 7, 0.4)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                Else
                    cld.stringLT(s1,
                    xdev + 1.6 + 10, ydev + 2.9 + 7.9, 10, 6, 0.4)
                End If

                ' A space separates the name from the honorific, so "Name" with code "002" prints
                ' "Name 御中".
                s1 = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        s1 = s1 + "様"
                    Case "002"
                        s1 = s1 + "御中"
                    Case "003"
                        s1 = s1 + "先生"
                    Case Else
                        s1 = s1 + "様"
                End Select
                cld.stringLT(s1, xdev + 1.6, ydev + 3.6, 12, 7, 0.5)

                cld.stringLT(s1, xdev + 1.6, ydev + 3.3 + 7.9, 10, 7, 0.5)


                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                Else
                    cld.stringLT(s1, xdev + 1.6 + 10, ydev + 3.3 + 7.9, 10, 6, 0.5)
                End If

                s1 = ""

                'ご依頼主情報
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    ' Sender block when the sender is also the recipient. irai_print_kbn "1"
                    ' prints the sender's own data, "2" prints the company's data, and any other
                    ' value prints no sender block.
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                              xdev + 1.9, ydev + 4.15, 11, 2.2, 0.3)
                            cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                              xdev + 1.95, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                                  xdev + 1.95 + 10, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                            End If

                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                s1 = ""
                            Else
                                ' Same postcode formatting as the recipient's. The third copy
                                ' shifts right by 9 rather than 10.
                                s1 = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            cld.stringLT(s1, xdev + 5.4, ydev + 4.15, 11, 1.2, 0.3)
                            cld.stringLT(s1, xdev + 5.45, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT(s1, xdev + 5.45 + 9, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                            End If

                            ' The second address part is appended on a new line only when it is
                            ' non-empty. This differs from the recipient address, which always
                            ' adds the newline.
                            s1 = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                            If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                                s1 = s1 + vbNewLine + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            End If
                            ' When a second name line follows, the last argument drops from 0.9 to
                            ' 0.6, which leaves room for the name lines below the address.
                            If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.6)
                                cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.6)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.6)
                                End If
                            Else
                                cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.9)
                                cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.9)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.9)
                                End If
                            End If

                            ' Printed even when empty. An empty name2 simply draws nothing.
                            s1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            cld.stringLT(s1, xdev + 1.9, ydev + 5.05, 11, 5, 0.3)
                            cld.stringLT(s1, xdev + 1.95, ydev + 5.1 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.1 + 7.4, 11, 6, 0.3)
                            End If

                            ' With name2 present, the personal name moves down from 5.25 to 5.35
                            ' on the top part so it sits below name2.
                            s1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    s1 = s1 + "様"
                                Case "002"
                                    s1 = s1 + "御中"
                                Case "003"
                                    s1 = s1 + "先生"
                                Case Else
                                    s1 = s1 + "様"
                            End Select
                            If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 1.9, ydev + 5.35, 11, 5, 0.4)
                                cld.stringLT(s1, xdev + 1.95, ydev + 5.4 + 7.4, 11, 7, 0.3)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.4 + 7.4, 11, 6, 0.3)
                                End If
                            Else
                                cld.stringLT(s1, xdev + 1.9, ydev + 5.25, 11, 5, 0.4)
                                cld.stringLT(s1, xdev + 1.95, ydev + 5.3 + 7.4, 11, 7, 0.4)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.3 + 7.4, 11, 6, 0.4)
                                End If
                            End If

                        ' Company data replaces the sender: company_tel, company_zip, the company
                        ' address, company_name as the second line, and daihyo_name with no
                        ' honorific.
                        Case "2"
                            cld.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str),
                              xdev + 1.9, ydev + 4.15, 11, 2.2, 0.3)
                            cld.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str),
                              xdev + 1.95, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str),
                                  xdev + 1.95 + 10, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                            End If

                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                s1 = ""
                            Else
                                s1 = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            cld.stringLT(s1, xdev + 5.4, ydev + 4.15, 11, 1.2, 0.3)
                            cld.stringLT(s1, xdev + 5.45, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT(s1, xdev + 5.45 + 9, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                            End If

                            s1 = BlankCheckValue(dr("company_add1"), TypeS.Str)
                            If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                                s1 = s1 + vbNewLine + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            End If
                            ' Here the company name acts as the second name line, so its presence
                            ' picks the tighter address spacing.
                            If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.6)
                                cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.6)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.6)
                                End If
                            Else
                                cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.9)
                                cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.9)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.9)
                                End If
                            End If

                            s1 = BlankCheckValue(dr("company_name"), TypeS.Str)
                            cld.stringLT(s1, xdev + 1.9, ydev + 5.05, 11, 5, 0.3)
                            cld.stringLT(s1, xdev + 1.95, ydev + 5.1 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.1 + 7.4, 11, 6, 0.3)
                            End If

                            ' The trailing space is kept but no honorific is added for the company
                            ' representative.
                            s1 = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 1.9, ydev + 5.35, 11, 5, 0.4)
                                cld.stringLT(s1, xdev + 1.95, ydev + 5.4 + 7.4, 11, 7, 0.3)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.4 + 7.4, 11, 6, 0.3)
                                End If
                            Else
                                cld.stringLT(s1, xdev + 1.9, ydev + 5.25, 11, 5, 0.4)
                                cld.stringLT(s1, xdev + 1.95, ydev + 5.3 + 7.4, 11, 7, 0.4)
                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                                Else
                                    cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.3 + 7.4, 11, 6, 0.4)
                                End If
                            End If
                    End Select
                Else
                    ' When the sender differs from the recipient, the sender's own data is always
                    ' printed and irai_print_kbn is not consulted.
                    cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                      xdev + 1.9, ydev + 4.15, 11, 2.2, 0.3)
                    cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                      xdev + 1.95, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                          xdev + 1.95 + 10, ydev + 4.2 + 7.4, 11, 2.2, 0.3)
                    End If

                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        s1 = ""
                    Else
                        s1 = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    cld.stringLT(s1, xdev + 5.4, ydev + 4.15, 11, 1.2, 0.3)
                    cld.stringLT(s1, xdev + 5.45, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(s1, xdev + 5.45 + 9, ydev + 4.2 + 7.4, 11, 1.2, 0.3)
                    End If

                    s1 = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                    If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                        s1 = s1 + vbNewLine + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    End If
                    If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                        cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.6)
                        cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.6)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.6)
                        End If
                    Else
                        cld.stringLT(s1, xdev + 1.9, ydev + 4.45, 11, 5, 0.9)
                        cld.stringLT(s1, xdev + 1.95, ydev + 4.5 + 7.4, 10, 7, 0.9)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.stringLT(s1, xdev + 1.95 + 10, ydev + 4.5 + 7.4, 10, 6, 0.9)
                        End If
                    End If

                    s1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 5.05, 11, 5, 0.3)
                    cld.stringLT(s1, xdev + 1.95, ydev + 5.1 + 7.4, 11, 7, 0.3)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.1 + 7.4, 11, 6, 0.3)
                    End If

                    s1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            s1 = s1 + "様"
                        Case "002"
                            s1 = s1 + "御中"
                        Case "003"
                            s1 = s1 + "先生"
                        Case Else
                            s1 = s1 + "様"
                    End Select
                    If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                        cld.stringLT(s1, xdev + 1.9, ydev + 5.35, 11, 5, 0.4)
                        cld.stringLT(s1, xdev + 1.95, ydev + 5.4 + 7.4, 11, 7, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.4 + 7.4, 11, 6, 0.3)
                        End If
                    Else
                        cld.stringLT(s1, xdev + 1.9, ydev + 5.25, 11, 5, 0.4)
                        cld.stringLT(s1, xdev + 1.95, ydev + 5.3 + 7.4, 11, 7, 0.4)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.stringLT(s1, xdev + 1.95 + 10, ydev + 5.3 + 7.4, 11, 6, 0.4)
                        End If
                    End If
                End If

                '品名
                '2017.1.13
                '品名をフラグにより可変に
                s1 = ""
                ' Each of the three product lines prints only when its flag is "1". The top part
                ' uses spacing 0.4 between lines, the copies 0.2.
                If dr("print_flg1").ToString = "1" Then
                    ' Builds "name × qty". A quantity of 0 leaves the name alone, so "Item" with 3
                    ' gives "Item × 3" and with 0 gives "Item".
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 5.7, 10, 4, 0.45)
                    cld.stringLT(s1, xdev + 1.95, ydev + 5.7 + 7.4, 8, 7, 0.2)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(s1, xdev + 1.98 + 10, ydev + 5.7 + 7.4, 8, 6, 0.2)
                    End If
                End If
                s1 = ""
                If dr("print_flg2").ToString = "1" Then
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 6.1, 10, 4, 0.45)
                    cld.stringLT(s1, xdev + 1.95, ydev + 5.9 + 7.4, 8, 7, 0.2)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(s1, xdev + 1.98 + 10, ydev + 5.9 + 7.4, 8, 6, 0.2)
                    End If
                End If
                s1 = ""
                If dr("print_flg3").ToString = "1" Then
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 6.5, 10, 4, 0.45)
                    cld.stringLT(s1, xdev + 1.95, ydev + 6.1 + 7.4, 8, 7, 0.2)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(s1, xdev + 1.98 + 10, ydev + 6.1 + 7.4, 8, 6, 0.2)
                    End If
                End If
                s1 = ""
                ' The note text (tekiyo) prints on the top part only when its flag is "1". The
                ' copies do not get it.
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    s1 = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 7.0, 10, 2.6, 0.6)
                End If
                s1 = ""
                ' The noshi name prints only when its flag is "1", on the top part only.
                If dr("nosi_print_kbn").ToString = "1" Then
                    s1 = BlankCheckValue(dr("nosi"), TypeS.Str)
                    cld.stringLT(s1, xdev + 1.9, ydev + 7.6, 10, 2.6, 0.3)
                End If


                '問合せ№
                getdeno = BlankCheckValue(dr("toiawase"), TypeS.Str)
                ' getdeno now holds toiawase, replacing the sort code. The right-hand block below
                ' checks this same value.
                If getdeno <> "" Then
                    ' Inquiry number as 4-4-4 on the top part and the lower-left copy. It needs 12
                    ' characters, like the check slip.
                    cld.stringLT(getdeno.Substring(0, 4) & "-" & getdeno.Substring(4, 4) & "-" & getdeno.Substring(8, 4),
                     xdev + 8.45, ydev + 1.2, 10, 2.3, 0.5)
                    cld.stringLT(getdeno.Substring(0, 4) & "-" & getdeno.Substring(4, 4) & "-" & getdeno.Substring(8, 4),
                     xdev + 8.45, ydev + 1.25 + 7.9, 10, 2.3, 0.5)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else

                        cld.stringLT(getdeno.Substring(0, 4) & "-" & getdeno.Substring(4, 4) & "-" & getdeno.Substring(8, 4),
                     xdev + 8.6 + 9, ydev + 1.25 + 7.9, 10, 2.3, 0.5)
                    End If

                    '問合せNO　バーコード
                    Dim barCode As New GrapeCity.Win.BarCode.GcBarCode()
                    Dim img As Image
                    barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                    ' Main inquiry barcode, encoded the same way as on the check slip, with "a" on
                    ' both ends and no check digit.
                    barCode.Value = "a" & dr.Item("toiawase").ToString & "a"
                    barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    ' The 53 × 17.3 mm BarSize matches the size the image is drawn at below, so
                    ' the barcode is not stretched.
                    barCode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                    barCode.CheckDigit = False
                    Dim font As Font = New Font("Courier New", 7)
                    barCode.MessageFont = font


                    img = barCode.CreateMetafile
                    ' Placed 54 mm right and 73 mm down from the label origin, on the left half.
                    e.Graphics.DrawImage(img, xdev * 10 + leftmargin + 54, ydev * 10 + topmargin + 73, 53, 17.3F)
                    img.Dispose()
                    barCode.Dispose()
                    font.Dispose()

                End If

                '受付日
                If dr("ukedt_print_kbn").ToString = "1" Then
                    ' The year is padded to 4 and cut to 4, and month and day are padded to 2 with
                    ' spaces, so month "5" prints as " 5" and the digits line up in fixed boxes.
                    cld.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), xdev + 8.9, ydev + 1.65, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 9.8, ydev + 1.65, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 10.4, ydev + 1.65, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), xdev + 9, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 9.85, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 10.4, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), xdev + 9.1 + 9, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                        cld.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 9.95 + 9, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                        cld.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 10.55 + 9, ydev + 1.65 + 7.9, 8, 0.4, 0.3)
                    End If
                End If

                '配達希望日
                If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> "" Then
                    ' Printed only when the flag is "1" and the date is not NULL, since NULL
                    ' converts to "". Month and day use two digits, so March prints "03".
                    dt = Convert.ToDateTime(dr("kibo_dt"))
                    cld.stringLT(dt.Month.ToString("00"), xdev + 9.25, ydev + 2.55, 11, 0.5, 0.5)
                    cld.stringLT("月", xdev + 9.65, ydev + 2.55, 11, 0.5, 0.5)
                    cld.stringLT(dt.Day.ToString("00"), xdev + 10.05, ydev + 2.55, 11, 0.5, 0.5)
                    cld.stringLT("日", xdev + 10.45, ydev + 2.55, 11, 0.5, 0.5)
                    cld.stringLT(dt.Month.ToString("00"), xdev + 9.3, ydev + 2.6 + 7.9, 11, 0.5, 0.5)
                    cld.stringLT("月", xdev + 9.7, ydev + 2.6 + 7.9, 11, 0.5, 0.5)
                    cld.stringLT(dt.Day.ToString("00"), xdev + 10.1, ydev + 2.6 + 7.9, 11, 0.5, 0.5)
                    cld.stringLT("日", xdev + 10.5, ydev + 2.6 + 7.9, 11, 0.5, 0.5)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                    Else
                        cld.stringLT(dt.Month.ToString("00"), xdev + 9.5 + 9, ydev + 2.65 + 7.9, 11, 0.5, 0.5)
                        cld.stringLT("月", xdev + 9.9 + 9, ydev + 2.65 + 7.9, 11, 0.5, 0.5)
                        cld.stringLT(dt.Day.ToString("00"), xdev + 10.3 + 9, ydev + 2.65 + 7.9, 11, 0.5, 0.5)
                        cld.stringLT("日", xdev + 10.7 + 9, ydev + 2.65 + 7.9, 11, 0.5, 0.5)
                    End If
                End If

                '配達希望時間
                If dr("kibo_jikan").ToString <> "" AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                    ' The hour picks a band: 1–11 morning, 12–13 nothing, 14–15, 16–17, 18–19 and
                    ' 20–21 print their band text, and any other number, 0 included, prints 指定なし.
                    ' Empty or non-numeric values print nothing.
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            cld.stringLT("午前中", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("午前中", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("午前中", xdev + 9.5 + 9, ydev + 3.65 + 8.1, 11, 1.5, 0.4)
                            End If
                        ' Hours 12 and 13 match this empty Case, so no time text is drawn for
                        ' them.
                        Case 12 To 13
                        Case 14 To 15
                            cld.stringLT("14～16時", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("14～16時", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("14～16時", xdev + 9.5 + 9, ydev + 3.65 + 8.1, 11, 1.5, 0.4)
                            End If
                        Case 16 To 17
                            cld.stringLT("16～18時", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("16～18時", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("16～18時", xdev + 9.5 + 9, ydev + 3.65 + 8.1, 11, 1.5, 0.4)
                            End If
                        Case 18 To 19
                            cld.stringLT("18～20時", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("18～20時", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("18～20時", xdev + 9.5 + 9, ydev + 3.65 + 8.1, 11, 1.5, 0.4)
                            End If
                        Case 20 To 21
                            cld.stringLT("19～21時", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("19～21時", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("19～21時", xdev + 9.6 + 9, ydev + 3.6 + 8.1, 11, 1.5, 0.4)
                            End If
                        ' Covers 0, negative values and hours above 21.
                        Case Else
                            cld.stringLT("指定なし", xdev + 9.3, ydev + 3.55, 11, 1.5, 0.4)
                            cld.stringLT("指定なし", xdev + 9.4, ydev + 3.65 + 7.9, 11, 1.5, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                            Else
                                cld.stringLT("指定なし", xdev + 9.5 + 9, ydev + 3.65 + 8.1, 11, 1.5, 0.4)
                            End If
                    End Select
                End If

                'クール区分
                Select Case dr("cool_kbn").ToString
                    ' cool_kbn "1" or "2" draws a filled box with white text on the top part. Any
                    ' other value draws no box.
                    Case "1"
                        cld.wakufill(xdev + 9.3, ydev + 0.2, 1.6, 0.8)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷蔵", xdev + 9.15, ydev + 0.2, 2, 0.9, 22)
                    Case "2"
                        cld.wakufill(xdev + 9.3, ydev + 0.2, 1.6, 0.8)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷凍", xdev + 9.15, ydev + 0.2, 2, 0.9, 22)
                End Select

                ' maisu above 1 adds the multi-piece frame image. maisu must convert to a number,
                ' or Convert.ToDecimal throws.
                If Convert.ToDecimal(dr("maisu")) > 1 Then
                    e.Graphics.DrawImage(My.Resources.KoguchiwakuHaitatsuLaser, xdev * 10 + leftmargin + 10 + 81.5F, ydev * 10 + topmargin + 42, 18.1F, 7.5F)
                End If

                'サイズ
                cld.wakuline(xdev * 10 + 92, ydev * 10 + 51, 15, 7, 0.1)
                ' The size label is drawn one character per line, stepping down 0.2 each. The
                ' surrounding box uses xdev * 10, unlike the other helper calls.
                cld.stringLT("サ", xdev + 9.2, ydev + 5.2, 5, 0.2, 0.2)
                cld.stringLT("イ", xdev + 9.2, ydev + 5.4, 5, 0.2, 0.2)
                cld.stringLT("ズ", xdev + 9.2, ydev + 5.6, 5, 0.2, 0.2)
                ' Only the presence of b2sizeprint.dll in the program folder is checked, and it
                ' switches on printing hakosize inside the box.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                    cld.stringLT(CStr(dr("hakosize")), xdev + 9.5, ydev + 5.3, 12, 1, 0.8)
                End If

                s1 = ""
                ' lcd prints on the top part and the lower-left copy, next to the fixed literal
                ' that follows.
                s1 = BlankCheckValue(dr("lcd"), TypeS.Str)
                cld.stringLT(s1, xdev + 2.7, ydev + 8.41, 7, 1, 0.3)
                cld.stringLT(s1, xdev + 10, ydev + 8.4 + 5.2, 7, 1, 0.3)
                cld.stringLT("0120-01-9625", xdev + 4.9, ydev + 8.45 + 5.2, 8, 2.2, 0.4)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                Else
                    cld.stringLT(s1, xdev + 8.7 + 9.8, ydev + 8 + 5.35, 8, 1, 0.3)
                    cld.stringLT("0120-01-9625", xdev + 8.75 + 9.8, ydev + 8.4 + 5.2, 8, 1.5, 0.3)
                End If

                ' Date 29 days after today, shown as the year's last two digits plus month and
                ' day, for example a four-digit year ending 27 gives "27年".
                dt = DateTime.Today.AddDays(29)
                cld.stringLT(dt.Year.ToString.Substring(2, 2) & "年" & dt.Month.ToString("00") & "月" & dt.Day.ToString("00") & "日迄",
                    xdev + 3.3, ydev + 8.15, 7, 2.2, 0.4)

                ' Small shift applied to the whole upper-right block so it can be moved as one
                ' unit.
                Dim offsetx As Decimal = 0.23D
                Dim offsety As Decimal = -0.15D

                'お届け先情報
                cld.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str),
                    xdev + 11.4 + offsetx, ydev + 0.7 + offsety, 12, 6.5, 0.5)
                s1 = ""
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    s1 = ""
                Else
                    s1 = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If
                ' The recipient's phone and postcode use stringLC, while the address and names use
                ' stringLT.
                cld.stringLC(s1, xdev + 11.4 + offsetx, ydev + 1.1 + offsety, 12, 6.5, 0.5)
                s1 = ""
                s1 = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                ' Same joined address as on the left, with the newline always included.
                cld.stringLT(s1, xdev + 11.4 + offsetx, ydev + 1.5 + offsety, 12, 6.5, 1.1)
                s1 = ""
                s1 = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                cld.stringLT(s1, xdev + 11.4 + offsetx, ydev + 2.5 + offsety, 11, 6.5, 0.5)
                s1 = ""
                s1 = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        s1 = s1 + "様"
                    Case "002"
                        s1 = s1 + "御中"
                    Case "003"
                        s1 = s1 + "先生"
                    Case Else
                        s1 = s1 + "様"
                End Select
                cld.stringLT(s1, xdev + 11.4 + offsetx, ydev + 3 + offsety, 12, 6.5, 0.5)
                s1 = ""

                'ご依頼主情報
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    ' Same sender choice as on the left: "1" the sender, "2" the company, any
                    ' other value nothing, and the sender's data when the ids differ.
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                                xdev + 11.9 + offsetx, ydev + 3.6 + offsety, 12, 2.2, 0.5)
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                s1 = ""
                            Else
                                s1 = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            cld.stringLT(s1, xdev + 15.6 + offsetx, ydev + 3.6 + offsety, 12, 1.2, 0.5)
                            s1 = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                            If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                                s1 = s1 + vbNewLine + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            End If
                            If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 0.7)
                            Else
                                cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 1.1)
                            End If
                            s1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 4.6 + offsety, 11, 6, 0.4)
                            s1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    s1 = s1 + "様"
                                Case "002"
                                    s1 = s1 + "御中"
                                Case "003"
                                    s1 = s1 + "先生"
                                Case Else
                                    s1 = s1 + "様"
                            End Select
                            cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 5 + offsety, 11, 6, 0.5)

                        Case "2"
                            cld.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str),
                                xdev + 11.9 + offsetx, ydev + 3.6 + offsety, 12, 2.2, 0.5)
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                s1 = ""
                            Else
                                s1 = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            cld.stringLT(s1, xdev + 15.6 + offsetx, ydev + 3.6 + offsety, 12, 1.2, 0.5)
                            s1 = BlankCheckValue(dr("company_add1"), TypeS.Str)
                            If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                                s1 = s1 + vbNewLine + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            End If
                            If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                                cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 0.7)
                            Else
                                cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 1.1)
                            End If
                            s1 = BlankCheckValue(dr("company_name"), TypeS.Str)
                            cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 4.6 + offsety, 11, 6, 0.4)
                            s1 = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            ' The company representative again gets no honorific.
                            cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 5 + offsety, 11, 6, 0.5)
                    End Select
                Else
                    ' Sender differs from the recipient, so the sender's own data is printed here
                    ' as well.
                    cld.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str),
                        xdev + 11.9 + offsetx, ydev + 3.6 + offsety, 12, 2.2, 0.5)
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        s1 = ""
                    Else
                        s1 = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    cld.stringLT(s1, xdev + 15.6 + offsetx, ydev + 3.6 + offsety, 12, 1.2, 0.5)
                    s1 = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                    If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                        s1 = s1 + vbNewLine + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    End If
                    If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                        cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 0.7)
                    Else
                        cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 3.9 + offsety, 11, 6, 1.1)
                    End If
                    s1 = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 4.6 + offsety, 11, 6, 0.4)
                    s1 = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            s1 = s1 + "様"
                        Case "002"
                            s1 = s1 + "御中"
                        Case "003"
                            s1 = s1 + "先生"
                        Case Else
                            s1 = s1 + "様"
                    End Select
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 5 + offsety, 11, 6, 0.5)
                End If

                '品名
                s1 = ""
                If dr("print_flg1").ToString = "1" Then
                    ' Same "name × qty" rule as on the left, with tighter spacing for this
                    ' narrower area.
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 5.5 + offsety, 8, 5.6, 0.3)
                End If
                s1 = ""
                If dr("print_flg2").ToString = "1" Then
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 5.8 + offsety, 8, 5.6, 0.3)
                End If
                s1 = ""
                If dr("print_flg3").ToString = "1" Then
                    s1 = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) _
                    & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 6.1 + offsety, 8, 5.6, 0.3)
                End If

                ' The right-hand multi-piece frame includes offsetx/offsety in its position,
                ' unlike the left one.
                If Convert.ToDecimal(dr("maisu")) > 1 Then
                    e.Graphics.DrawImage(My.Resources.KoguchiwakuChofuLaser, (xdev + offsetx) * 10 + leftmargin + 178, (ydev + offsety) * 10 + topmargin + 57, 22, 15)
                End If

                s1 = ""
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    s1 = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 6.4 + offsety, 8, 5.6, 0.3)
                End If
                s1 = ""
                If dr("nosi_print_kbn").ToString = "1" Then
                    s1 = BlankCheckValue(dr("nosi"), TypeS.Str)
                    cld.stringLT(s1, xdev + 11.9 + offsetx, ydev + 6.7 + offsety, 8, 5.6, 0.3)
                End If

                '問合せ№
                If getdeno <> "" Then
                    ' Prints only when the row has a toiawase, since getdeno was reset to it
                    ' earlier in this iteration.
                    cld.stringLC(getdeno.Substring(0, 4) & "-" & getdeno.Substring(4, 4) & "-" & getdeno.Substring(8, 4),
                     xdev + 17.6, ydev + 0.2, 10, 2.3, 0.5)

                    '問合せNO　バーコード
                    Dim barCode As New GrapeCity.Win.BarCode.GcBarCode()
                    Dim img As Image
                    barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                    ' Same encoding as the left barcode, so both halves carry the same value.
                    barCode.Value = "a" & dr.Item("toiawase").ToString & "a"
                    barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    barCode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                    barCode.CheckDigit = False
                    Dim font As Font = New Font("Courier New", 7)
                    barCode.MessageFont = font

                    img = barCode.CreateMetafile
                    ' Placed 151 mm right of the origin, 97 mm to the right of the left barcode at
                    ' the same height.
                    e.Graphics.DrawImage(img, xdev * 10 + leftmargin + 151, ydev * 10 + topmargin + 73, 53, 17.3F)
                    img.Dispose()
                    barCode.Dispose()
                    font.Dispose()
                End If

                '受付日
                If dr("ukedt_print_kbn").ToString = "1" Then
                    ' Same padding as on the left, drawn once in the upper-right area.
                    cld.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), xdev + 18, ydev + 0.55, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 18.88, ydev + 0.55, 8, 0.4, 0.3)
                    cld.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), xdev + 19.45, ydev + 0.55, 8, 0.4, 0.3)
                End If

                '配達希望日
                If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> "" Then
                    ' Same NULL rule as on the left. The top-right copy adds the block offsets.
                    dt = Convert.ToDateTime(dr("kibo_dt"))
                    cld.stringLT(dt.Month.ToString("00"), xdev + 18.5 + offsetx, ydev + 1.7 + offsety, 10, 0.5, 0.5)
                    cld.stringLT("月", xdev + 18.8 + offsetx, ydev + 1.7 + offsety, 10, 0.5, 0.5)
                    cld.stringLT(dt.Day.ToString("00"), xdev + 19.15 + offsetx, ydev + 1.7 + offsety, 10, 0.5, 0.5)
                    cld.stringLT("日", xdev + 19.5 + offsetx, ydev + 1.7 + offsety, 10, 0.5, 0.5)
                End If

                '配達希望時間
                If dr("kibo_jikan").ToString <> "" AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                    ' Same hour bands as on the left, drawn centred with stringCC at one spot.
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            cld.stringCC("午前中", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                        Case 12 To 13
                        Case 14 To 15
                            cld.stringCC("14～16時", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                        Case 16 To 17
                            cld.stringCC("16～18時", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                        Case 18 To 19
                            cld.stringCC("18～20時", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                        Case 20 To 21
                            cld.stringCC("19～21時", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                        Case Else
                            cld.stringCC("指定なし", xdev + 18.55, ydev + 2.6, 1.5, 0.4, 8)
                    End Select
                End If

                'クール区分
                Select Case dr("cool_kbn").ToString
                    ' The cool box is drawn on the lower-left copy and at the top right, and on
                    ' the lower-right copy only in the default layout.
                    Case "1"
                        cld.wakufill(xdev + 9.8, ydev + 12.3, 1.1, 0.5)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷蔵", xdev + 9.7, ydev + 12.3, 1.3, 0.6, 12)
                        cld.wakufill(xdev + 18.8, ydev + 3.3, 1.1, 0.5)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷蔵", xdev + 18.7, ydev + 3.3, 1.3, 0.6, 12)
                        ' The third box goes on the recipient copy, so it is skipped when that
                        ' panel shows sender info or the check slip.
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.wakufill(xdev + 9.9 + 9, ydev + 12.4, 1.1, 0.5)
                            cld.setbrushColor(Brushes.White)
                            cld.stringCC("冷蔵", xdev + 9.8 + 9, ydev + 12.4, 1.3, 0.6, 12)
                        End If
                    Case "2"
                        cld.wakufill(xdev + 9.8, ydev + 12.3, 1.1, 0.5)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷凍", xdev + 9.7, ydev + 12.3, 1.3, 0.6, 12)
                        cld.wakufill(xdev + 18.8, ydev + 3.3, 1.1, 0.5)
                        cld.setbrushColor(Brushes.White)
                        cld.stringCC("冷凍", xdev + 18.7, ydev + 3.3, 1.3, 0.6, 12)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or showmode = "on" Then
                        Else
                            cld.wakufill(xdev + 9.9 + 9, ydev + 12.4, 1.1, 0.5)
                            cld.setbrushColor(Brushes.White)
                            cld.stringCC("冷凍", xdev + 9.8 + 9, ydev + 12.4, 1.3, 0.6, 12)
                        End If
                End Select

                'サイズ
                cld.wakuline(xdev * 10 + 185, ydev * 10 + 43, 15, 7, 0.1)
                ' Same vertical size label and dll-gated hakosize as on the left half.
                cld.stringLT("サ", xdev + 18.6, ydev + 4.4, 5, 0.2, 0.2)
                cld.stringLT("イ", xdev + 18.6, ydev + 4.6, 5, 0.2, 0.2)
                cld.stringLT("ズ", xdev + 18.6, ydev + 4.8, 5, 0.2, 0.2)
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                    cld.stringLT(CStr(dr("hakosize")), xdev + 18.9, ydev + 4.5, 12, 1, 0.8)
                End If

                s1 = ""
                s1 = BlankCheckValue(dr("lcd"), TypeS.Str)
                ' lcd and the fixed literal are repeated at the top right with the block offsets.
                cld.stringLT(s1, xdev + 12.7 + offsetx, ydev + 7.65 + offsety, 7, 1, 0.3)
                cld.stringLT("0120-01-9625", xdev + 11.7 + offsetx, ydev + 8.16 + offsety, 8, 2.2, 0.4)

                '固定印字データ
                Try
                    ' Extra drawings from fixb2print.xml are drawn on every label, with xdev/ydev
                    ' added to their positions so each label gets its own copy.
                    If fixprintdata.Count > 0 Then
                        For Each fixdata As String() In fixprintdata
                            Dim startx As Decimal = 0
                            Dim endx As Decimal = 0
                            Dim starty As Decimal = 0
                            Dim endy As Decimal = 0
                            Dim linewidth As Decimal
                            ' The kind match ignores case, so "line" and "LINE" both draw. Unknown
                            ' kinds are ignored.
                            Select Case fixdata(7).ToUpper
                                Case "LINE"
                                    Try
                                        ' LINE: index 1 and 2 give the start x and y, 3 and 4 the
                                        ' end x and y, and 5 the width. A value that fails to
                                        ' convert skips only this entry.
                                        startx = Convert.ToDecimal(fixdata(1))
                                        startx = xdev + startx
                                        endx = Convert.ToDecimal(fixdata(3))
                                        endx = xdev + endx
                                        starty = Convert.ToDecimal(fixdata(2))
                                        starty = ydev + starty
                                        endy = Convert.ToDecimal(fixdata(4))
                                        endy = ydev + endy
                                        ' Converted as Double and then stored in the Decimal
                                        ' linewidth.
                                        linewidth = Convert.ToDouble(fixdata(5))
                                        cld.line(startx, starty, endx, endy, linewidth)
                                    Catch ex As Exception
                                    End Try
                                ' PIE takes the same five values as LINE and passes them to the
                                ' helper's pie call.
                                Case "PIE"
                                    Try
                                        startx = Convert.ToDecimal(fixdata(1))
                                        startx = xdev + startx
                                        endx = Convert.ToDecimal(fixdata(3))
                                        endx = xdev + endx
                                        starty = Convert.ToDecimal(fixdata(2))
                                        starty = ydev + starty
                                        endy = Convert.ToDecimal(fixdata(4))
                                        endy = ydev + endy
                                        linewidth = Convert.ToDouble(fixdata(5))
                                        cld.pie(startx, starty, endx, endy, linewidth)
                                    Catch ex As Exception
                                    End Try
                                ' MOJI: index 8 holds the text, 9 the text size, and 1 and 2 the
                                ' position. Index 5 and 6 give the box size when 5 is non-empty.
                                Case "MOJI"
                                    Try
                                        startx = Convert.ToDecimal(fixdata(1))
                                        startx = xdev + startx
                                        starty = Convert.ToDecimal(fixdata(2))
                                        starty = ydev + starty
                                        ' An empty width sends 0 for both width and height. A
                                        ' non-empty width needs index 6 to convert as well.
                                        If fixdata(5) = "" Then
                                            cld.stringLT(fixdata(8), startx, starty, Convert.ToDecimal(fixdata(9)), 0, 0)
                                        Else
                                            cld.stringLT(fixdata(8), startx, starty, Convert.ToDecimal(fixdata(9)), CDec(fixdata(5)), CDec(fixdata(6)))
                                        End If
                                    Catch ex As Exception
                                    End Try
                            End Select
                        Next
                    End If
                Catch ex As Exception
                End Try

            Else
                ' The page is full. key is not moved, so this row becomes the first of the next
                ' page.
                Exit For
            End If

            ' Counts the label just drawn. After the first label, i1 becomes 2 and the next label
            ' moves down by 14.8.
            i1 = i1 + 1
            If i1 <= xpoint Then
                ' Moves only while another label fits, so after the second label ydev stays put
                ' and the loop exits on the next row.
                ydev = ydev + longheight
            End If

            ' Advances past the drawn row. After this page, key points at the first undrawn row or
            ' one past the last row.
            key = key + 1

        Next

        '２ページ目にデータが転送された場合の処理
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ' Rows remain. For example, with 5 rows, page 1 prints rows 0–1 and leaves key 2, page
            ' 2 leaves key 4, and page 3 prints row 4 and ends the job.
            il_page = il_page + 1
            e.HasMorePages = True
            '次ページのスタート位置を記録する
            '確認画面表示時しか記録されたくない
            If pagePreViewFlg Then
                ' Records the next page's start row during preview, so page 2 maps to
                ' pageStartKey(1).
                pageStartKey.Add(key)
            End If
            'プレビュー中でない場合
            If pagePreViewFlg = False Then
                ' When printing all pages, or while the next page is still within ToPage, printing
                ' goes on and the range jump is turned off. For pages 2–3, page 3 continues and
                ' the page after ends the job.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' The next page is beyond ToPage, so the job stops early and resets key, the
                    ' page counter and printStart for the next job.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' All rows are printed. The cursor and counters reset so the next preview or print
            ' starts from row 0.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Ends preview mode after the first complete pass, so later passes read pageStartKey
            ' and no longer add to it.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
