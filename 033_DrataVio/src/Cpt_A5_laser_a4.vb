' Prints parcel labels two per A4 sheet from rows in a shared DataSet, each label carrying an
' upper-left slip, a right-hand slip and lower copies. ue_query must run first: it stores the
' margins, fills ds with either three fixed sample rows or the current login's queued rows, and
' reloads fixed drawing items from fixb2print.xml. pd_PrintPage then draws from row key onward,
' two rows per page, and advances key so each call resumes where the last one stopped. A preview
' pass records each page's first row in pageStartKey, and a later page-range print uses it to jump
' to its first page.
Imports cmn
Imports GrapeCity.Win.BarCode

''' <summary>
''' The form-level fields carry state between ue_query and successive PrintPage calls. ds holds the
''' rows, key holds the next row to draw, and the page fields and flags track where a preview or
''' print job stands. One job must therefore finish, which puts key back to 0, before another
''' starts.
''' </summary>
Public Class Cpt_A5_laser_a4
    ''' <summary>
    ''' Only ue_query fills this and pd_PrintPage reads it row by row. ue_query clears it before
    ''' every query, so rows from an earlier call never reach a new job.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. It grows by one per label and survives
    ''' between PrintPage calls. It is set from pageStartKey when a page range starts after page 1,
    ''' and it returns to 0 when a job ends.
    ''' </summary>
    Public key As Integer   '### 20210621 ADD START 基準印刷位置に発元確認票を印刷する為に追加
    ''' <summary>
    ''' Number of the page being printed. pd_PrintPage adds one each time it asks for another page,
    ''' and when the job ends it copies the value into il_totalpage and puts it back to 1.
    ''' </summary>
    Public il_page As Integer  '## 2019/06/10 シリアル対応のため追加
    ''' <summary>
    ''' Reset to 1 at the start of every page. It gets the final page count only when the job ends:
    ''' il_page when every row was drawn, or il_page - 1 when a page range stopped at ToPage.
    ''' </summary>
    Public il_totalpage As Integer  '## 2019/06/10 シリアル対応のため追加
    '↓2014.12.12　【】------------------
    Public ag_status As Boolean = True
    '↑2014.12.12　【】------------------

    '2017.02.17 ADD
    Dim pageStartKey As New ArrayList

    ''' <summary>
    ''' While this is True, pd_PrintPage records page starts into pageStartKey and never stops early
    ''' at a range's ToPage. It turns False once a job has drawn every row, so later jobs, such as
    ''' the real print, use the starts already recorded.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True     '2019/03/06　シリアル対応のため追加

    ''' <summary>
    ''' True only for the first page of a job. It lets the FromPage jump run once, is cleared while
    ''' a real print continues, and becomes True again when the job ends.
    ''' </summary>
    Private printStart As Boolean = True    '2019/03/06 シリアル対応のため追加
    Dim startno As Integer
    ''' <summary>
    ''' These margins use the same millimetre scale as the DrawImage calls. pd_PrintPage also passes
    ''' them, divided by 10, to c_listd, whose positions use a scale ten times larger.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Extra drawing items from fixb2print.xml, one String(9) per item in the column order prtno,
    ''' x, y, x1, y1, wid, heig, syurui, moji, mojisize. pd_PrintPage draws all of them on every
    ''' label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    '2019/03/06　シリアル対応のため追加 ---------------------------------------------

    Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)
        ' Loads the rows to print and the fixed drawing items, and must be called before the print
        ' document starts. The margins are kept in fields because the PrintPage handler reads them
        ' on every page.
        leftmargin = leftm
        topmargin = topm
        Dim sql As String = ""
        ' Clearing first keeps rows from an earlier call out of this job. Without it, the handler,
        ' which counts rows from ds.Tables(0), would print stale rows again.
        ds.Clear()

        ' For a test print, three SELECTs joined by UNION ALL each return one fixed sample row
        ' combined with the current company's m_company row, so the sheet shows real company
        ' details. The rows differ in the fields that change the layout: inquiry number, piece
        ' count, time code, cool code, sorting code and haso_print_kbn. Page one therefore shows
        ' two ordinary labels and page two the company-info variant.
        If test_flg Then    'テスト印字時            
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' maisu 99 in this first sample row is above 1, so both multi-piece frame images are
            ' drawn on its label.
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
            ' In the first sample row, time code 10 falls in 1 To 11 and prints 午前中, and cool code
            ' 0 prints no cool mark. Sorting code 'XXXXXXX' trims to 'XXXXXX', which the handler
            ' turns into barcode value 00.
            sql = sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql = sql & " From m_company "
            ' Doubling single quotes keeps a company code that contains a quote inside the SQL
            ' string literal. The same escaping is applied to gs_dentype in the real query.
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql = sql & "UNION ALL " & vbCrLf

            ' Second sample row: count 1 gives no multi-piece frames, and time code 20 prints
            ' 19～21時. Cool code 1 prints 冷蔵. Sorting code '9993999' keeps characters 2 to 7,
            ' giving barcode value 09939990 and text 99-39-99.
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
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql = sql & "UNION ALL " & vbCrLf

            ' Third sample row: time code 18 prints 18～20時 and cool code 2 prints 冷凍. Sorting code
            ' '9994099' gives 99-40-99. haso_print_kbn 1 switches the lower-right panel to the
            ' company block, which also suppresses every third copy on this label.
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
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else    'テスト印字以外時
            ' The real print returns one row per KronekoB2 entry queued by the current login
            ' (SYSTEM_USER) for the current slip type, in auto_no order, which is the order the
            ' labels come out. The LEFT OUTER JOINs keep a queued entry even when its Buy,
            ' Buy_detail, product or noshi row is missing; those columns then arrive as DBNull.
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql = sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql = sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql = sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql = sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sql = sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            sql = sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql = sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql = sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql = sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql = sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql = sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql = sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Each product name uses the product master's okuri_print text when that text is
            ' neither NULL nor empty, and otherwise the name typed on the detail row. print_flg2
            ' and print_flg3 default to '0', while print_flg1 may arrive as DBNull. In both cases
            ' a missing product fails the handler's = "1" test and is not printed.
            sql = sql & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sql = sql & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sql = sql & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sql = sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sql = sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' yprisize is renamed hakosize, the value printed in the size box. coolreito_reizokbn
            ' becomes 0 when it is NULL.
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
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
            ' m_company is joined after a comma, which is a cross join. The WHERE clause limits it
            ' to the current company, so each queued row is paired with that company's columns.
            sql = sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            sql = sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql = sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sql = sql & "ORDER BY KronekoB2.auto_no"
        End If

        ' A failed query stops here, before the XML is read, so fixprintdata keeps whatever an
        ' earlier call loaded.
        If MySqlSelect(sql, ds, True) = False Then Exit Sub

        Try
            ' The file is optional and sits beside the executable. Only items whose prtno is "237"
            ' are kept. When the file is absent the list is left as it was. Because of the empty
            ' Catch, a file that fails partway leaves only the items read before the failure.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim setdata As New DataSet
                setdata = New DataSet
                setdata.ReadXml(My.Application.Info.DirectoryPath + "\fixb2print.xml")
                If setdata.Tables.Count > 0 Then
                    For Each row As DataRow In setdata.Tables(0).Rows
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "237" Then
                            ' Indexes 1 to 4 hold the two points. Index 5 is the width for LINE
                            ' and PIE, and with index 6 it forms the box for MOJI. Index 7 selects
                            ' the item type, index 8 is the text, and index 9 goes where other
                            ' stringLT calls pass their first size number.
                            Dim ary(9) As String
                            ary(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            ary(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            ary(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            ary(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            ary(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString
                            ary(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            ary(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString
                            ary(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            ary(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            ary(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(ary)
                        End If
                    Next
                End If
                setdata.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '2019/03/06　シリアル対応のため追加 ---------------------------------------------
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first page of the first preview, row 0 is recorded as the start of page 1. Later
        ' preview pages add their own starts at the end of this handler, so the list index stays
        ' equal to the page number minus one.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        '指定ページから印刷
        '----------------------------------------------------------------------------------------
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And _
                    e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            ' A page range that starts after page 1 jumps straight to that page's first row, using
            ' the starts a preview recorded. pageStartKey must therefore hold at least FromPage
            ' entries. printStart limits the jump to the first page of the job. Example: starts 0,
            ' 2, 4 with FromPage 3 give key 4 and il_page 3.
            Dim no As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(no - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        '-----------------------------------------------------------------------------------------

        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' c_listd draws through this page's Graphics. Its positions use a scale ten times the
        ' millimetre page unit, which is why margins are divided by 10 for it while DrawImage
        ' calls multiply cols and rows by 10.
        Dim c_listd As New cmn.c_listdraw
        c_listd.list = e

        '文字フォント取得(ｂ２連続伝票印字時と同じフォント）-----------------------------------------
        Dim str1 As String = "ＭＳ ゴシック"                                '標準フォント設定
        cmnModule.GetIniFile("OKURIJOU", "okuri_font", str1)                    '設定ファイル(sollatec.ini)よりフォント名読込
        If str1 = "" Then str1 = "ＭＳ ゴシック"                                '設定フォントが読み取れない時、標準フォント設定
        c_listd.SetFontType(str1)                                           'フォント名指定
        '---------------------------------------------------------------------------------------------
        '移動フラグ取得
        Dim moveflg = ""
        ' A kakunin value of "on" turns the lower-right panel into a sender confirmation slip for
        ' rows that have an inquiry number. Like haso_print_kbn = "1", it also stops every third
        ' copy from being drawn in that panel. Any other value keeps the ordinary recipient copy.
        cmnModule.GetIniFile("OKURIJOU", "kakunin", moveflg)

        Dim ls_lastSyainCd As String = ""
        Dim ls_lastIraiCd As String = ""

        Dim ld_top As Decimal = topmargin      '## 20190905 topmargin追加
        Dim ld_left As Decimal = leftmargin    '## 20190905 leftmargin追加

        ' The margins are in millimetres, and dividing by 10 converts them to c_listd's scale: a
        ' top margin of 5 becomes 0.5.
        ld_top = ld_top / 10
        ld_left = ld_left / 10

        c_listd.setmargin(ld_left, ld_top)

        ' ld_frame_col, 14.8, is the step between the two labels on c_listd's scale. That is 148
        ' mm on the page, the height of each frame image.
        Dim ld_frame_row As Decimal = 21
        Dim ld_frame_col As Decimal = 14.8

        ' Top of the first label on c_listd's scale. The frame images are placed at rows * 10
        ' minus 4 mm, so the first frame starts 1 mm below the top margin and the second at 149 mm
        ' (15.3 * 10 - 4).
        Dim ld_field_row As Decimal = 0.5

        '左・右の上下位置をずらすための変数
        Dim new_yoko As Decimal = 0


        Dim dr_wk As DataRow


        ''明細情報出力】
        il_totalpage = 1

        '帳票の行　列位置間隔を設定
        Dim cols, rows As Decimal

        Dim i_cnt As Integer           '汎用カウンタ

        Dim rec_point As Integer            'レコード印刷指示カウンタ
        Dim rec_cnt As Integer              '印刷レコードカウント

        ' Two labels fit on each sheet. rec_cnt counts the labels drawn on this page, and the loop
        ' exits as soon as a third would start.
        rec_point = 2

        ' cols stays 0 throughout, so every x position below is measured from the left margin
        ' alone. rows grows by ld_frame_col for the second label.
        cols = new_yoko      '2019/03/06　シリアル対応のため変更 ピッチ幅初期値変更(1シートに印字する数で設定。横printblock,縦printrow)
        rows = ld_field_row  '2019/03/06　シリアル対応のため変更 ピッチ幅初期値(縦に何行印字するか)

        rec_cnt = 1

        ' Starting from key lets one loop serve every page, because each PrintPage call resumes at
        ' the first undrawn row. When ds has no rows the body never runs and the job ends on this
        ' page.
        For i_cnt = key To ds.Tables(0).Rows.Count - 1
            dr_wk = ds.Tables(0).Rows(i_cnt)
            If rec_cnt > rec_point Then
                Exit For
            End If

            ' The frame images are drawn straight onto the Graphics, so positions are in
            ' millimetres. The full frame is 210 × 148, and the lower-left copy frame sits 10 mm
            ' in and 95 mm below the frame's top.
            e.Graphics.DrawImage(My.Resources.FrameHatsuLaserPrint, (cols * 10 + leftmargin), rows * 10 + topmargin - 4, 210, 148)
            e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, (cols * 10 + leftmargin + 10), rows * 10 + topmargin - 4 + 95, 99.5F, 48)
            e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, (cols * 10 + leftmargin + 10) + 31.5F, rows * 10 + topmargin - 4 + 95, 9, 4)

            '↓2017.02.22　共通化  ------------------
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Then

                ' When haso_print_kbn is "1", the lower-right panel shows the company block
                ' instead of a third copy. It prints the company name, or the representative name
                ' when the company name is empty, followed by the address and phone number.
                e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightLaser, (cols * 10 + leftmargin) + 110.5F, rows * 10 + topmargin - 4 + 95, 90, 48)

                If BlankCheckValue(dr_wk("company_name"), TypeS.Str).ToString <> "" Then
                    c_listd.stringLT(BlankCheckValue(dr_wk("company_name"), TypeS.Str).ToString, cols + 13, rows + 10, 12, 4, 0.7)
                Else
                    c_listd.stringLT(BlankCheckValue(dr_wk("daihyo_name"), TypeS.Str).ToString, cols + 13, rows + 10, 12, 4, 0.7)
                End If
                c_listd.stringLT(BlankCheckValue(dr_wk("company_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr_wk("company_add2"), TypeS.Str).ToString, cols + 13, rows + 10.8, 12, 5, 1.5)
                c_listd.stringLT(BlankCheckValue(dr_wk("company_tel"), TypeS.Str).ToString, cols + 13, rows + 11.9, 12, 4, 0.7)
                If BlankCheckValue(dr_wk("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    ' The receipt number prints as Denno-sort_no, so the sample rows show
                    ' 999999-99.
                    c_listd.stringLT("受付№:" & BlankCheckValue(dr_wk("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr_wk("sort_no"), TypeS.Str), cols + 13, rows + 12.6, 7, 2.8, 0.4)
                End If
            Else
                ' Without the company block, a kakunin value of "on" draws a confirmation slip,
                ' but only for rows with an inquiry number; an empty inquiry number leaves the
                ' panel blank, with no frame image. Otherwise the recipient copy frame and a
                ' second logo go there.
                If moveflg = "on" Then
                    Dim ls_kakunin_toiawase As String = BlankCheckValue(dr_wk("toiawase"), TypeS.Str)
                    If ls_kakunin_toiawase <> "" Then
                        c_listd.stringLT("発送元確認票", cols + 11.5, rows + 9.5, 11, 2.3, 0.4)
                        c_listd.stringLT("受付№:" & BlankCheckValue(dr_wk("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr_wk("sort_no"), TypeS.Str), cols + 14, rows + 9.55, 7, 2.8, 0.4)
                        ' The inquiry number prints as three groups of four, so it needs at least
                        ' 12 characters. "111111111111" prints as 1111-1111-1111.
                        c_listd.stringLT("問合せ№:" & ls_kakunin_toiawase.Substring(0, 4) & "-" & ls_kakunin_toiawase.Substring(4, 4) & "-" & ls_kakunin_toiawase.Substring(8, 4), cols + 16.6, rows + 9.55, 7, 4, 0.4)
                        c_listd.stringLT("メモ:", cols + 11.5, rows + 10.05, 11, 2.3, 0.4)
                        c_listd.stringLT(BlankCheckValue(dr_wk("tekiyo"), TypeS.Str), cols + 12.5, rows + 10.05, 11, 7.5, 1)

                        Dim bc_kakunin As New GcBarCode
                        bc_kakunin.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                        ' The barcode value wraps the raw inquiry number in an "a" at each end.
                        ' The two inquiry barcodes drawn later use the same value, so all three
                        ' encode the same data.
                        bc_kakunin.Value = "a" & dr_wk("toiawase").ToString & "a"
                        bc_kakunin.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                        bc_kakunin.CheckDigit = False
                        bc_kakunin.MessageFont = New Font("Courier New", 7)
                        Dim img_kakunin As Image = bc_kakunin.CreateMetafile()
                        ' The metafile is placed in millimetres, 120 across and 111 down from the
                        ' label origin, in a 57 × 13 box. No BarSize is set on this control,
                        ' unlike the inquiry barcodes later.
                        e.Graphics.DrawImage(img_kakunin, cols * 10 + 120 + leftmargin, rows * 10 + 111 + topmargin, 57, 13)

                        ' Eight lines draw an empty grid. Rows at 12.4, 12.9 and 13.9, and columns
                        ' every 1.5 from 14 to 20, make four cells, each with a 0.5-high upper
                        ' part and a 1.0-high lower part.
                        c_listd.line(cols + 14, rows + 12.4, cols + 20, rows + 12.4, 0.1)
                        c_listd.line(cols + 14, rows + 12.9, cols + 20, rows + 12.9, 0.1)
                        c_listd.line(cols + 14, rows + 13.9, cols + 20, rows + 13.9, 0.1)
                        c_listd.line(cols + 14, rows + 12.4, cols + 14, rows + 13.9, 0.1)
                        c_listd.line(cols + 15.5, rows + 12.4, cols + 15.5, rows + 13.9, 0.1)
                        c_listd.line(cols + 17, rows + 12.4, cols + 17, rows + 13.9, 0.1)
                        c_listd.line(cols + 18.5, rows + 12.4, cols + 18.5, rows + 13.9, 0.1)
                        c_listd.line(cols + 20, rows + 12.4, cols + 20, rows + 13.9, 0.1)

                        c_listd.stringLT("ご依頼主:", cols + 11.5, rows + 12.4, 6, 2.3, 0.3)
                        Dim ls_name As String = ""
                        ls_name = BlankCheckValue(dr_wk("irai_name"), TypeS.Str) + " "
                        ' Honorific codes: 001 and any unknown code give 様, 002 gives 御中, and 003
                        ' gives 先生, appended after a space. A name 'ABC' with code 002 prints as
                        ' 'ABC 御中'. Every name block below uses the same mapping.
                        Select Case BlankCheckValue(dr_wk("irai_keisyo"), TypeS.Str)
                            Case "001"
                                ls_name += "様"
                            Case "002"
                                ls_name += "御中"
                            Case "003"
                                ls_name += "先生"
                            Case Else
                                ls_name += "様"
                        End Select
                        c_listd.stringLT(ls_name, cols + 11.5, rows + 12.7, 6, 1.9, 0.3)

                        c_listd.stringLT("お届け先:", cols + 11.5, rows + 13, 6, 2.3, 0.4)
                        ls_name = ""
                        ls_name = BlankCheckValue(dr_wk("todoke_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr_wk("todoke_keisyo"), TypeS.Str)
                            Case "001"
                                ls_name += "様"
                            Case "002"
                                ls_name += "御中"
                            Case "003"
                                ls_name += "先生"
                            Case Else
                                ls_name += "様"
                        End Select
                        c_listd.stringLT(ls_name, cols + 11.5, rows + 13.3, 6, 1.9, 0.3)
                    End If
                Else
                    ' In the ordinary layout a second logo goes 131 mm right of the lower-left
                    ' frame's origin, and the recipient copy frame fills the lower-right panel,
                    ' where the third copies land.
                    e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, (cols * 10 + leftmargin + 10) + 131.0F, rows * 10 + topmargin - 4 + 95, 9, 4)
                    e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeLaser, (cols * 10 + leftmargin) + 110.5F, rows * 10 + topmargin - 4 + 95, 90, 48)
                End If
            End If

            '仕分けコード
            Dim ls_siwake As String
            ' Characters 2 to 7 of the sorting code are used, so a non-empty code needs at least 7
            ' characters. '9994099' gives '994099'.
            If BlankCheckValue(dr_wk("siwake_cd").ToString, TypeS.Str) = "" Then
                ls_siwake = ""
            Else
                ls_siwake = dr_wk("siwake_cd").ToString.Substring(1, 6)
            End If

            If ls_siwake <> "" Then
                Dim bc_siwake As New GcBarCode
                bc_siwake.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)
                bc_siwake.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bc_siwake.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3F)
                bc_siwake.CheckDigit = True
                bc_siwake.Message = False
                ' The all-X sample gives barcode value 00. Any other code gets a 0 on each side,
                ' so '994099' becomes '09940990'.
                If ls_siwake = "XXXXXX" Then
                    bc_siwake.Value = "00"
                Else
                    bc_siwake.Value = "0" & ls_siwake & "0"
                End If
                Dim img_siwake As Image = bc_siwake.CreateMetafile()
                e.Graphics.DrawImage(img_siwake, (cols * 10 + leftmargin) + 9.0F, (rows * 10 + topmargin) - 0.8F, 44, 12.3F)

                ' The code also prints as xx-xx-xx beside the barcode, so '994099' prints as
                ' 99-40-99, with a 0.5-wide line under it.
                Dim ls_siwake1 As String = ls_siwake.Substring(0, 2)
                Dim ls_siwake2 As String = ls_siwake.Substring(2, 2)
                Dim ls_siwake3 As String = ls_siwake.Substring(4, 2)
                c_listd.stringLT(ls_siwake1 & "-" & ls_siwake2 & "-" & ls_siwake3, cols + 5.2, rows + 0.2, 26, 3.8, 1.2)
                c_listd.line(cols + 5.2, rows + 1.1, cols + 4.5 + 4.6, rows + 1.1, 0.5)
            End If

            'お届け先
            Dim ls_wk As String = ""
            ' Each recipient field is drawn up to three times: at the top, 7.9 lower on the
            ' lower-left copy, and 9 to 10 right of that on the lower-right copy. The third copy
            ' appears only when neither haso_print_kbn = "1" nor kakunin = "on" claims that panel.
            ' The same pattern runs through every left-side field.
            c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("todoke_tel"), TypeS.Str), cols + 1.6, rows + 1.7, 12, 3.5, 0.5)
            c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("todoke_tel"), TypeS.Str), cols + 1.6, rows + 1.7 + 7.9, 10, 3.5, 0.5)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("todoke_tel"), TypeS.Str), cols + 1.6 + 10, rows + 1.7 + 7.9, 10, 3.5, 0.5)
            End If

            If BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str) = "" Then
                ls_wk = ""
            Else
                ' The postcode is split after its third character and given a 〒 mark, so '9999999'
                ' prints as 〒999-9999. An empty postcode yields an empty string, so nothing shows.
                ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str), 4)
            End If
            c_listd.stringLT(ls_wk, cols + 5.7, rows + 1.7, 12, 2, 0.5)
            c_listd.stringLT(ls_wk, cols + 5.7, rows + 1.7 + 7.9, 10, 2, 0.5)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT(ls_wk, cols + 5.7 + 9.3, rows + 1.7 + 7.9, 10, 2, 0.5)
            End If

            ls_wk = BlankCheckValue(dr_wk("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr_wk("todoke_add2"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 2.1, 12, 7, 1)
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 2.1 + 7.9, 10, 7, 0.8)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT(ls_wk, cols + 1.6 + 10, rows + 2.1 + 7.9, 10, 6, 0.8)
            End If

            ls_wk = BlankCheckValue(dr_wk("todoke_name2"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 3.1, 11, 7, 0.5)
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 2.9 + 7.9, 10, 7, 0.4)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT(ls_wk, cols + 1.6 + 10, rows + 2.9 + 7.9, 10, 6, 0.4)
            End If

            ls_wk = BlankCheckValue(dr_wk("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr_wk("todoke_keisyo"), TypeS.Str)
                Case "001"
                    ls_wk += "様"
                Case "002"
                    ls_wk += "御中"
                Case "003"
                    ls_wk += "先生"
                Case Else
                    ls_wk += "様"
            End Select
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 3.6, 12, 7, 0.5)
            c_listd.stringLT(ls_wk, cols + 1.6, rows + 3.3 + 7.9, 10, 7, 0.5)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT(ls_wk, cols + 1.6 + 10, rows + 3.3 + 7.9, 10, 6, 0.5)
            End If

            'ご依頼主
            ls_wk = ""
            ' When the sender and recipient customer ids match, irai_print_kbn decides the sender
            ' block. "1" prints the customer's own details, "2" prints the company details from
            ' m_company, and any other value leaves the sender block empty. When the ids differ,
            ' the customer's details always print.
            If dr_wk("irai_id").ToString = dr_wk("todoke_id").ToString Then
                Select Case dr_wk("irai_print_kbn").ToString
                    Case "1"
                        ' The sender fields follow the recipient's three-copy pattern. The third
                        ' copy is shifted 10 to the right, or 9 for the postcode.
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9, rows + 4.2, 11, 2.2, 0.3)
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9 + 10, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                        End If

                        If BlankCheckValue(dr_wk("irai_zip"), TypeS.Str) = "" Then
                            ls_wk = ""
                        Else
                            ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 4)
                        End If
                        c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2, 11, 1.2, 0.3)
                        c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT(ls_wk, cols + 5.4 + 9, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                        End If

                        ls_wk = BlankCheckValue(dr_wk("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr_wk("irai_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("irai_add2"), TypeS.Str)
                        If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.6)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.6)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.6)
                            End If
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.9)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.9)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.9)
                            End If
                        End If

                        ls_wk = BlankCheckValue(dr_wk("irai_name2"), TypeS.Str)
                        c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1, 11, 5, 0.3)
                        c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1 + 7.4, 11, 7, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.1 + 7.4, 11, 6, 0.3)
                        End If

                        ls_wk = BlankCheckValue(dr_wk("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr_wk("irai_keisyo"), TypeS.Str)
                            Case "001"
                                ls_wk += "様"
                            Case "002"
                                ls_wk += "御中"
                            Case "003"
                                ls_wk += "先生"
                            Case Else
                                ls_wk += "様"
                        End Select
                        If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4, 11, 5, 0.4)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.4 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3, 11, 5, 0.4)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.3 + 7.4, 11, 6, 0.4)
                            End If
                        End If

                    ' The company stands in for the sender: company_name takes the irai_name2 line
                    ' and daihyo_name takes the name line, printed with a trailing space but no
                    ' honorific. The address box shrinks when company_name has text.
                    Case "2"
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("company_tel"), TypeS.Str), cols + 1.9, rows + 4.2, 11, 2.2, 0.3)
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("company_tel"), TypeS.Str), cols + 1.9, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("company_tel"), TypeS.Str), cols + 1.9 + 10, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                        End If

                        If BlankCheckValue(dr_wk("company_zip"), TypeS.Str) = "" Then
                            ls_wk = ""
                        Else
                            ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("company_zip"), TypeS.Str), 4)
                        End If
                        c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2, 11, 1.2, 0.3)
                        c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT(ls_wk, cols + 5.4 + 9, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                        End If

                        ls_wk = BlankCheckValue(dr_wk("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr_wk("company_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("company_add2"), TypeS.Str)
                        If BlankCheckValue(dr_wk("company_name"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.6)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.6)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.6)
                            End If
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.9)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.9)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.9)
                            End If
                        End If

                        ls_wk = BlankCheckValue(dr_wk("company_name"), TypeS.Str)
                        c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1, 11, 5, 0.3)
                        c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1 + 7.4, 11, 7, 0.3)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.1 + 7.4, 11, 6, 0.3)
                        End If

                        ls_wk = BlankCheckValue(dr_wk("daihyo_name"), TypeS.Str) + " "
                        If BlankCheckValue(dr_wk("company_name"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4, 11, 5, 0.4)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.4 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3, 11, 5, 0.4)
                            c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                            Else
                                c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.3 + 7.4, 11, 6, 0.4)
                            End If
                        End If
                End Select
            Else
                ' When the ids differ, the customer's own sender details print whatever
                ' irai_print_kbn holds, with the same layout as case "1".
                c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9, rows + 4.2, 11, 2.2, 0.3)
                c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 1.9 + 10, rows + 4.2 + 7.4, 11, 2.2, 0.3)
                End If

                If BlankCheckValue(dr_wk("irai_zip"), TypeS.Str) = "" Then
                    ls_wk = ""
                Else
                    ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 4)
                End If
                c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2, 11, 1.2, 0.3)
                c_listd.stringLT(ls_wk, cols + 5.4, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_wk, cols + 5.4 + 9, rows + 4.2 + 7.4, 11, 1.2, 0.3)
                End If

                ls_wk = BlankCheckValue(dr_wk("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr_wk("irai_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("irai_add2"), TypeS.Str)
                If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.6)
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.6)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.6)
                    End If
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5, 11, 5, 0.9)
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 4.5 + 7.4, 10, 7, 0.9)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 4.5 + 7.4, 10, 6, 0.9)
                    End If
                End If

                ls_wk = BlankCheckValue(dr_wk("irai_name2"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1, 11, 5, 0.3)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.1 + 7.4, 11, 7, 0.3)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.1 + 7.4, 11, 6, 0.3)
                End If

                ls_wk = BlankCheckValue(dr_wk("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr_wk("irai_keisyo"), TypeS.Str)
                    Case "001"
                        ls_wk += "様"
                    Case "002"
                        ls_wk += "御中"
                    Case "003"
                        ls_wk += "先生"
                    Case Else
                        ls_wk += "様"
                End Select
                If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4, 11, 5, 0.4)
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.4 + 7.4, 11, 7, 0.3)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.4 + 7.4, 11, 6, 0.3)
                    End If
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3, 11, 5, 0.4)
                    c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.3 + 7.4, 11, 7, 0.4)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.3 + 7.4, 11, 6, 0.4)
                    End If
                End If
            End If

            '品名
            ls_wk = ""
            ' A product prints only when its flag is "1". A quantity of 0 drops the multiplier;
            ' otherwise the quantity is appended, so name 'ABC' with quantity 3 prints 'ABC × 3'.
            ' On the top slip the products step down by 0.4, but on the copies only by 0.2.
            If dr_wk("print_flg1").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.7, 10, 4, 0.45)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.7 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.7 + 7.4, 8, 6, 0.2)
                End If
            End If
            ls_wk = ""
            If dr_wk("print_flg2").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 6.1, 10, 4, 0.45)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 5.9 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 5.9 + 7.4, 8, 6, 0.2)
                End If
            End If
            ls_wk = ""
            If dr_wk("print_flg3").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 6.5, 10, 4, 0.45)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 6.1 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_wk, cols + 1.9 + 10, rows + 6.1 + 7.4, 8, 6, 0.2)
                End If
            End If

            '摘要・のし
            ls_wk = ""
            ' Remarks and noshi appear on the upper-left slip only, each behind its own print
            ' flag, with no copies.
            If dr_wk("tekiyo_print_kbn").ToString = "1" Then
                ls_wk = BlankCheckValue(dr_wk("tekiyo"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 7.0, 10, 2.6, 0.6)
            End If
            ls_wk = ""
            If dr_wk("nosi_print_kbn").ToString = "1" Then
                ls_wk = BlankCheckValue(dr_wk("nosi"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 1.9, rows + 7.6, 10, 2.6, 0.3)
            End If

            '問合せ番号
            Dim ls_toiawase As String = BlankCheckValue(dr_wk("toiawase"), TypeS.Str)
            ' All inquiry-number output on the left sits behind this empty check. A non-empty
            ' value must be at least 12 characters long for the three Substring calls to work.
            If ls_toiawase <> "" Then
                c_listd.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), cols + 8.45, rows + 1.3, 10, 2.3, 0.5)
                c_listd.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), cols + 8.45, rows + 1.3 + 7.9, 10, 2.3, 0.5)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), cols + 8.45 + 9, rows + 1.3 + 7.9, 10, 2.3, 0.5)
                End If

                Dim bc_toiawase As New GcBarCode
                bc_toiawase.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                bc_toiawase.Value = "a" & dr_wk("toiawase").ToString & "a"
                bc_toiawase.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                ' BarSize and the DrawImage box both measure 53 × 17.3, and the image lands 54 mm
                ' across and 73 mm down from the label origin. This barcode's image, control and
                ' font are disposed once drawn.
                bc_toiawase.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                bc_toiawase.CheckDigit = False
                Dim fnt_toiawase As New Font("Courier New", 7)
                bc_toiawase.MessageFont = fnt_toiawase
                Dim img_toiawase As Image = bc_toiawase.CreateMetafile()
                e.Graphics.DrawImage(img_toiawase, cols * 10 + 54 + leftmargin, rows * 10 + 73 + topmargin, 53, 17.3F)
                img_toiawase.Dispose()
                bc_toiawase.Dispose()
                fnt_toiawase.Dispose()
            End If

            '受付日
            If dr_wk("ukedt_print_kbn").ToString = "1" Then
                ' Year, month and day are right-aligned with spaces. The year is padded to 4
                ' characters and its last two kept, so a four-digit year shows two digits and a
                ' value of 7 shows ' 7'. Month 3 shows ' 3', not '03'.
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), cols + 9.1, rows + 1.7, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 9.8, rows + 1.7, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 10.3, rows + 1.7, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), cols + 9.1, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 9.8, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 10.3, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), cols + 9.1 + 9, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                    c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 9.8 + 9, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                    c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 10.3 + 9, rows + 1.7 + 7.9, 8, 0.4, 0.3)
                End If
            End If

            'お届け予定日
            Dim ld_date As Date
            ' The date prints only when haitatu_print_kbn is "1" and kibo_dt is not empty.
            ' DBNull's ToString is an empty string, which equals Nothing in a VB string
            ' comparison. Month and day use two digits, so the 5th prints as 05.
            If dr_wk("haitatu_print_kbn").ToString = "1" AndAlso dr_wk("kibo_dt").ToString <> Nothing Then
                ld_date = Convert.ToDateTime(dr_wk("kibo_dt"))
                c_listd.stringLT(ld_date.Month.ToString("00"), cols + 9.2, rows + 2.6, 11, 0.5, 0.5)
                c_listd.stringLT("月", cols + 9.6, rows + 2.6, 11, 0.5, 0.5)
                c_listd.stringLT(ld_date.Day.ToString("00"), cols + 10.0, rows + 2.6, 11, 0.5, 0.5)
                c_listd.stringLT("日", cols + 10.4, rows + 2.6, 11, 0.5, 0.5)
                c_listd.stringLT(ld_date.Month.ToString("00"), cols + 9.2, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                c_listd.stringLT("月", cols + 9.6, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                c_listd.stringLT(ld_date.Day.ToString("00"), cols + 10.0, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                c_listd.stringLT("日", cols + 10.4, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                Else
                    c_listd.stringLT(ld_date.Month.ToString("00"), cols + 9.2 + 9, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                    c_listd.stringLT("月", cols + 9.6 + 9, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                    c_listd.stringLT(ld_date.Day.ToString("00"), cols + 10.0 + 9, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                    c_listd.stringLT("日", cols + 10.4 + 9, rows + 2.6 + 7.9, 11, 0.5, 0.5)
                End If
            End If

            'お届け時間帯
            If dr_wk("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr_wk("kibo_jikan").ToString) Then
                ' The time code is converted with Int and mapped to a band: 1–11 print 午前中, and
                ' 14–15, 16–17, 18–19 and 20–21 print their own bands. Codes 12 and 13 print
                ' nothing, and any other code, including 0, prints 指定なし. The third copy sits 8.1
                ' lower instead of 7.9. The sample codes 10, 20 and 18 give 午前中, 19～21時 and
                ' 18～20時.
                Select Case Int(dr_wk("kibo_jikan").ToString)
                    Case 1 To 11
                        c_listd.stringLT("午前中", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("午前中", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("午前中", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 12 To 13
                    Case 14 To 15
                        c_listd.stringLT("14～16時", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("14～16時", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("14～16時", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 16 To 17
                        c_listd.stringLT("16～18時", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("16～18時", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("16～18時", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 18 To 19
                        c_listd.stringLT("18～20時", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("18～20時", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("18～20時", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 20 To 21
                        c_listd.stringLT("19～21時", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("19～21時", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("19～21時", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case Else
                        c_listd.stringLT("指定なし", cols + 9.2, rows + 3.6, 11, 1.5, 0.4)
                        c_listd.stringLT("指定なし", cols + 9.2, rows + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                        Else
                            c_listd.stringLT("指定なし", cols + 9.2 + 9, rows + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                End Select
            End If

            'クール区分
            Select Case dr_wk("cool_kbn").ToString
                ' Cool code "1" prints 冷蔵 and "2" prints 冷凍, in white on a filled box at the top
                ' of the upper-left slip. Any other code, including the sample 0, draws no mark
                ' here.
                Case "1"
                    c_listd.wakufill(cols + 9.3, rows + 0.2, 1.6, 0.8)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷蔵", cols + 9.15, rows + 0.2, 2, 0.9, 22)
                Case "2"
                    c_listd.wakufill(cols + 9.3, rows + 0.2, 1.6, 0.8)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷凍", cols + 9.15, rows + 0.2, 2, 0.9, 22)
            End Select

            '個口枠
            If Convert.ToDecimal(dr_wk("maisu")) > 1 Then
                ' When maisu is above 1, the multi-piece frame image is added to the upper-left
                ' slip. The same test later adds a second frame on the right-hand slip.
                e.Graphics.DrawImage(My.Resources.KoguchiwakuHaitatsuLaser, (cols * 10 + leftmargin + 10) + 81.5F, rows * 10 + topmargin + 42, 18.1F, 7.5F)
            End If

            'サイズ
            c_listd.wakuline(cols * 10 + 92, rows * 10 + 51, 15, 7, 0.1)
            ' wakuline gets its position times ten, on the DrawImage millimetre scale, while the
            ' three stacked characters use c_listd's scale and sit 0.2 apart.
            c_listd.stringLT("サ", cols + 9.2, rows + 5.2, 5, 0.2, 0.2)
            c_listd.stringLT("イ", cols + 9.2, rows + 5.4, 5, 0.2, 0.2)
            c_listd.stringLT("ズ", cols + 9.2, rows + 5.6, 5, 0.2, 0.2)
            ' The box size prints only when b2sizeprint.dll exists beside the executable. That
            ' file's presence is the only switch, and it is checked again for the right-hand slip.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\b2sizeprint.dll") Then
                c_listd.stringLT(CStr(dr_wk("hakosize")), cols + 9.5, rows + 5.3, 12, 1, 0.8)
            End If

            ls_wk = ""
            ' The lcd code prints twice on the left. When the lower-right panel is free, it also
            ' prints there together with the fixed number string.
            ls_wk = BlankCheckValue(dr_wk("lcd"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 2.7, rows + 8.45, 7, 1, 0.3)
            c_listd.stringLT(ls_wk, cols + 9.9, rows + 8.43 + 5.2, 7, 1, 0.3)
            c_listd.stringLT("0120-01-9625", cols + 4.7, rows + 8.45 + 5.2, 8, 2.2, 0.4)
            If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
            Else
                c_listd.stringLT(ls_wk, cols + 8.7 + 9.8, rows + 8 + 5.4, 8, 1, 0.3)
                c_listd.stringLT("0120-01-9625", cols + 8.7 + 9.8, rows + 8.45 + 5.2, 8, 1.5, 0.3)
            End If

            '保管期限
            ld_date = Date.Today.AddDays(29)
            ' The printed date is 29 days after the day of printing, in the form yy年MM月dd日迄.
            ' Printing on the 10th of a 31-day month shows the 8th of the next month.
            c_listd.stringLT(ld_date.Year.ToString.Substring(2, 2) & "年" & ld_date.Month.ToString("00") & "月" & ld_date.Day.ToString("00") & "日迄", cols + 3.3, rows + 8.15, 7, 2.2, 0.4)

            'お届け先（右側）
            c_listd.stringLC("TEL." + BlankCheckValue(dr_wk("todoke_tel"), TypeS.Str), cols + 11.4, rows + 0.7, 12, 6.5, 0.5)
            ' On the right-hand slip, starting at x 11.4, each recipient field is drawn once with
            ' no copies. Phone and postcode are left-centred through stringLC, and the postcode
            ' format and honorifics match the left side.
            ls_wk = ""
            If BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str) = "" Then
                ls_wk = ""
            Else
                ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("todoke_zip"), TypeS.Str), 4)
            End If
            c_listd.stringLC(ls_wk, cols + 11.4, rows + 1.1, 12, 6.5, 0.5)
            ls_wk = ""
            ls_wk = BlankCheckValue(dr_wk("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr_wk("todoke_add2"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 11.4, rows + 1.5, 12, 6.5, 1.1)
            ls_wk = ""
            ls_wk = BlankCheckValue(dr_wk("todoke_name2"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 11.4, rows + 2.5, 11, 6.5, 0.5)
            ls_wk = ""
            ls_wk = BlankCheckValue(dr_wk("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr_wk("todoke_keisyo"), TypeS.Str)
                Case "001"
                    ls_wk += "様"
                Case "002"
                    ls_wk += "御中"
                Case "003"
                    ls_wk += "先生"
                Case Else
                    ls_wk += "様"
            End Select
            c_listd.stringLT(ls_wk, cols + 11.4, rows + 3.0, 12, 6.5, 0.5)

            'ご依頼主（右側）
            ls_wk = ""
            ' The right-hand sender block makes the same choice as the left. Matching ids defer to
            ' irai_print_kbn ("1" customer, "2" company, otherwise empty), and different ids
            ' always print the customer. The address box drops from 1.1 to 0.7 high when a name2
            ' or company line is present.
            If dr_wk("irai_id").ToString = dr_wk("todoke_id").ToString Then
                Select Case dr_wk("irai_print_kbn").ToString
                    Case "1"
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 11.9, rows + 3.6, 12, 2.2, 0.5)
                        If BlankCheckValue(dr_wk("irai_zip"), TypeS.Str) = "" Then
                            ls_wk = ""
                        Else
                            ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 4)
                        End If
                        c_listd.stringLT(ls_wk, cols + 15.6, rows + 3.6, 12, 1.2, 0.5)
                        ls_wk = BlankCheckValue(dr_wk("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr_wk("irai_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("irai_add2"), TypeS.Str)
                        If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 0.7)
                        Else
                            c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 1.1)
                        End If
                        ls_wk = BlankCheckValue(dr_wk("irai_name2"), TypeS.Str)
                        c_listd.stringLT(ls_wk, cols + 11.9, rows + 4.6, 11, 6, 0.4)
                        ls_wk = BlankCheckValue(dr_wk("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr_wk("irai_keisyo"), TypeS.Str)
                            Case "001"
                                ls_wk += "様"
                            Case "002"
                                ls_wk += "御中"
                            Case "003"
                                ls_wk += "先生"
                            Case Else
                                ls_wk += "様"
                        End Select
                        c_listd.stringLT(ls_wk, cols + 11.9, rows + 5.0, 11, 6, 0.5)

                    Case "2"
                        c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("company_tel"), TypeS.Str), cols + 11.9, rows + 3.6, 12, 2.2, 0.5)
                        If BlankCheckValue(dr_wk("company_zip"), TypeS.Str) = "" Then
                            ls_wk = ""
                        Else
                            ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("company_zip"), TypeS.Str), 4)
                        End If
                        c_listd.stringLT(ls_wk, cols + 15.6, rows + 3.6, 12, 1.2, 0.5)
                        ls_wk = BlankCheckValue(dr_wk("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr_wk("company_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("company_add2"), TypeS.Str)
                        If BlankCheckValue(dr_wk("company_name"), TypeS.Str).ToString <> "" Then
                            c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 0.7)
                        Else
                            c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 1.1)
                        End If
                        ls_wk = BlankCheckValue(dr_wk("company_name"), TypeS.Str)
                        c_listd.stringLT(ls_wk, cols + 11.9, rows + 4.6, 11, 6, 0.4)
                        ls_wk = BlankCheckValue(dr_wk("daihyo_name"), TypeS.Str) + " "
                        c_listd.stringLT(ls_wk, cols + 11.9, rows + 5.0, 11, 6, 0.5)
                End Select
            Else
                c_listd.stringLT("TEL." + BlankCheckValue(dr_wk("irai_tel"), TypeS.Str), cols + 11.9, rows + 3.6, 12, 2.2, 0.5)
                If BlankCheckValue(dr_wk("irai_zip"), TypeS.Str) = "" Then
                    ls_wk = ""
                Else
                    ls_wk = "〒" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr_wk("irai_zip"), TypeS.Str), 4)
                End If
                c_listd.stringLT(ls_wk, cols + 15.6, rows + 3.6, 12, 1.2, 0.5)
                ls_wk = BlankCheckValue(dr_wk("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr_wk("irai_add2"), TypeS.Str).ToString <> "" Then ls_wk = ls_wk + vbCrLf + BlankCheckValue(dr_wk("irai_add2"), TypeS.Str)
                If BlankCheckValue(dr_wk("irai_name2"), TypeS.Str).ToString <> "" Then
                    c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 0.7)
                Else
                    c_listd.stringLT(ls_wk, cols + 11.9, rows + 3.9, 11, 6, 1.1)
                End If
                ls_wk = BlankCheckValue(dr_wk("irai_name2"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 4.6, 11, 6, 0.4)
                ls_wk = BlankCheckValue(dr_wk("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr_wk("irai_keisyo"), TypeS.Str)
                    Case "001"
                        ls_wk += "様"
                    Case "002"
                        ls_wk += "御中"
                    Case "003"
                        ls_wk += "先生"
                    Case Else
                        ls_wk += "様"
                End Select
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 5.0, 11, 6, 0.5)
            End If

            '品名（右側）
            ls_wk = ""
            ' The right-hand products stack 0.3 apart at 5.5, 5.8 and 6.1, with the same flag and
            ' quantity rules as the left.
            If dr_wk("print_flg1").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 5.5, 8, 5.6, 0.3)
            End If
            ls_wk = ""
            If dr_wk("print_flg2").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 5.8, 8, 5.6, 0.3)
            End If
            ls_wk = ""
            If dr_wk("print_flg3").ToString = "1" Then
                ls_wk = BlankCheckValue(BlankCheckValue(dr_wk("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr_wk("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr_wk("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 6.1, 8, 5.6, 0.3)
            End If

            ' This is the same more-than-one-piece test as on the left. It places the second
            ' multi-piece frame 178 mm across and 57 mm down.
            If Convert.ToDecimal(dr_wk("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.KoguchiwakuChofuLaser, (cols * 10 + leftmargin) + 178.0F, rows * 10 + topmargin + 57, 22, 15)
            End If

            ls_wk = ""
            ' Unlike the left side, the right-hand remarks and noshi use the product lines' size
            ' and spacing, continuing at 6.4 and 6.7.
            If dr_wk("tekiyo_print_kbn").ToString = "1" Then
                ls_wk = BlankCheckValue(dr_wk("tekiyo"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 6.4, 8, 5.6, 0.3)
            End If
            ls_wk = ""
            If dr_wk("nosi_print_kbn").ToString = "1" Then
                ls_wk = BlankCheckValue(dr_wk("nosi"), TypeS.Str)
                c_listd.stringLT(ls_wk, cols + 11.9, rows + 6.7, 8, 5.6, 0.3)
            End If

            ' The third inquiry barcode has the same value and size as the upper-left one and sits
            ' 151 mm across. The formatted number is left-centred above the date area.
            If ls_toiawase <> "" Then
                c_listd.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), cols + 17.6, rows + 0.2, 10, 2.3, 0.5)

                Dim bc_toiawase2 As New GcBarCode
                bc_toiawase2.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                bc_toiawase2.Value = "a" & dr_wk("toiawase").ToString & "a"
                bc_toiawase2.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bc_toiawase2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                bc_toiawase2.CheckDigit = False
                bc_toiawase2.MessageFont = New Font("Courier New", 7)
                Dim img_toiawase2 As Image = bc_toiawase2.CreateMetafile()
                e.Graphics.DrawImage(img_toiawase2, cols * 10 + 151 + leftmargin, rows * 10 + 73 + topmargin, 53, 17.3F)
            End If

            ' The same right-aligned year, month and day as on the left are moved to the top right
            ' of the right-hand slip.
            If dr_wk("ukedt_print_kbn").ToString = "1" Then
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), cols + 18.2, rows + 0.6, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 18.8, rows + 0.6, 8, 0.4, 0.3)
                c_listd.stringLT(BlankCheckValue(dr_wk("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), cols + 19.35, rows + 0.6, 8, 0.4, 0.3)
            End If

            ' The same guard and two-digit month and day as on the left, drawn once with a smaller
            ' size.
            If dr_wk("haitatu_print_kbn").ToString = "1" AndAlso dr_wk("kibo_dt").ToString <> Nothing Then
                ld_date = Convert.ToDateTime(dr_wk("kibo_dt"))
                c_listd.stringLT(ld_date.Month.ToString("00"), cols + 18.5, rows + 1.6, 10, 0.5, 0.5)
                c_listd.stringLT("月", cols + 18.8, rows + 1.6, 10, 0.5, 0.5)
                c_listd.stringLT(ld_date.Day.ToString("00"), cols + 19.15, rows + 1.6, 10, 0.5, 0.5)
                c_listd.stringLT("日", cols + 19.5, rows + 1.6, 10, 0.5, 0.5)
            End If

            ' The same bands as on the left are drawn once and centred with stringCC. Codes 12 and
            ' 13 again print nothing.
            If dr_wk("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr_wk("kibo_jikan").ToString) Then
                Select Case Int(dr_wk("kibo_jikan").ToString)
                    Case 1 To 11
                        c_listd.stringCC("午前中", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                    Case 12 To 13
                    Case 14 To 15
                        c_listd.stringCC("14～16時", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                    Case 16 To 17
                        c_listd.stringCC("16～18時", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                    Case 18 To 19
                        c_listd.stringCC("18～20時", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                    Case 20 To 21
                        c_listd.stringCC("19～21時", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                    Case Else
                        c_listd.stringCC("指定なし", cols + 18.5, rows + 2.6, 1.5, 0.4, 8)
                End Select
            End If

            ' Small cool marks go on the lower-left copy and beside the right-hand time band, and
            ' a third goes on the lower-right copy when that panel is free. The mapping matches
            ' the top mark: "1" prints 冷蔵, "2" prints 冷凍, and any other code prints nothing.
            Select Case dr_wk("cool_kbn").ToString
                Case "1"
                    c_listd.wakufill(cols + 9.8, rows + 12.3, 1.1, 0.5)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷蔵", cols + 9.7, rows + 12.3, 1.3, 0.6, 12)
                    c_listd.wakufill(cols + 18.8, rows + 3.3, 1.1, 0.5)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷蔵", cols + 18.7, rows + 3.3, 1.3, 0.6, 12)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.wakufill(cols + 9.9 + 9, rows + 12.4, 1.1, 0.5)
                        c_listd.setbrushColor(Brushes.White)
                        c_listd.stringCC("冷蔵", cols + 9.8 + 9, rows + 12.4, 1.3, 0.6, 12)
                    End If
                Case "2"
                    c_listd.wakufill(cols + 9.8, rows + 12.3, 1.1, 0.5)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷凍", cols + 9.7, rows + 12.3, 1.3, 0.6, 12)
                    c_listd.wakufill(cols + 18.8, rows + 3.3, 1.1, 0.5)
                    c_listd.setbrushColor(Brushes.White)
                    c_listd.stringCC("冷凍", cols + 18.7, rows + 3.3, 1.3, 0.6, 12)
                    If BlankCheckValue(dr_wk("haso_print_kbn"), TypeS.Str).ToString = "1" Or moveflg = "on" Then
                    Else
                        c_listd.wakufill(cols + 9.9 + 9, rows + 12.4, 1.1, 0.5)
                        c_listd.setbrushColor(Brushes.White)
                        c_listd.stringCC("冷凍", cols + 9.8 + 9, rows + 12.4, 1.3, 0.6, 12)
                    End If
            End Select

            ' The right-hand size box uses the same scales and dll switch as the left one, at 185
            ' and 43 on the times-ten scale.
            c_listd.wakuline(cols * 10 + 185, rows * 10 + 43, 15, 7, 0.1)
            c_listd.stringLT("サ", cols + 18.6, rows + 4.4, 5, 0.2, 0.2)
            c_listd.stringLT("イ", cols + 18.6, rows + 4.6, 5, 0.2, 0.2)
            c_listd.stringLT("ズ", cols + 18.6, rows + 4.8, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\b2sizeprint.dll") Then
                c_listd.stringLT(CStr(dr_wk("hakosize")), cols + 18.9, rows + 4.5, 12, 1, 0.8)
            End If

            ls_wk = ""
            ls_wk = BlankCheckValue(dr_wk("lcd"), TypeS.Str)
            c_listd.stringLT(ls_wk, cols + 12.7, rows + 7.55, 7, 1, 0.3)
            c_listd.stringLT("0120-01-9625", cols + 11.7, rows + 8.1, 8, 2.2, 0.4)

            '固定印字データ(fixb2print.xml)
            Try
                ' Items from fixb2print.xml are drawn on every label, with cols and rows added so
                ' their coordinates are relative to each label. The type is compared upper-cased,
                ' and types other than LINE, PIE and MOJI are ignored. Each item has its own empty
                ' Catch, so a bad number drops only that item.
                If fixprintdata.Count > 0 Then
                    For Each prt As String() In fixprintdata
                        Dim ld_x As Decimal = 0
                        Dim ld_x1 As Decimal = 0
                        Dim ld_y As Decimal = 0
                        Dim ld_y1 As Decimal = 0
                        Dim ld_width As Decimal
                        Select Case prt(7).ToUpper
                            Case "LINE"
                                Try
                                    ld_x = Convert.ToDecimal(prt(1))
                                    ld_x = cols + ld_x
                                    ld_x1 = Convert.ToDecimal(prt(3))
                                    ld_x1 = cols + ld_x1
                                    ld_y = Convert.ToDecimal(prt(2))
                                    ld_y = rows + ld_y
                                    ld_y1 = Convert.ToDecimal(prt(4))
                                    ld_y1 = rows + ld_y1
                                    ' The width is read as a Double and stored in a Decimal local.
                                    ' LINE and PIE both use the two points plus this width.
                                    ld_width = Convert.ToDouble(prt(5))
                                    c_listd.line(ld_x, ld_y, ld_x1, ld_y1, ld_width)
                                Catch ex As Exception
                                End Try
                            Case "PIE"
                                Try
                                    ld_x = Convert.ToDecimal(prt(1))
                                    ld_x = cols + ld_x
                                    ld_x1 = Convert.ToDecimal(prt(3))
                                    ld_x1 = cols + ld_x1
                                    ld_y = Convert.ToDecimal(prt(2))
                                    ld_y = rows + ld_y
                                    ld_y1 = Convert.ToDecimal(prt(4))
                                    ld_y1 = rows + ld_y1
                                    ld_width = Convert.ToDouble(prt(5))
                                    c_listd.pie(ld_x, ld_y, ld_x1, ld_y1, ld_width)
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    ld_x = Convert.ToDecimal(prt(1))
                                    ld_x = cols + ld_x
                                    ld_y = Convert.ToDecimal(prt(2))
                                    ld_y = rows + ld_y
                                    ' A MOJI item with an empty wid passes 0 for both box sizes;
                                    ' otherwise wid and heig give the box.
                                    If prt(5) = "" Then
                                        c_listd.stringLT(prt(8), ld_x, ld_y, Convert.ToDecimal(prt(9)), 0, 0)
                                    Else
                                        c_listd.stringLT(prt(8), ld_x, ld_y, Convert.ToDecimal(prt(9)), CDec(prt(5)), CDec(prt(6)))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try

            ' rows advances only when another label will fit, so after the second label rows stays
            ' put and the next pass exits at the top of the loop.
            rec_cnt = rec_cnt + 1
            If rec_cnt <= rec_point Then
                rows = rows + ld_frame_col
            End If
            ' key always moves past the row just drawn, so the next page starts at the first
            ' undrawn row.
            key = key + 1
        Next
        '-------------------------------------------------------------------------------------------

        If key <= ds.Tables(0).Rows.Count - 1 Then
            ' Rows remain, so another page is requested. A real print continues unless it is
            ' printing a page range and the new page number passes ToPage. In that case it stops
            ' early, resets key and il_page for the next job, and counts il_page - 1 pages.
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                ' With 5 rows, the preview appends 2 after page 1 and 4 after page 2, giving 0, 2,
                ' 4.
                pageStartKey.Add(key)
            End If
            If Not pagePreViewFlg Then
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' printStart becomes False so that the FromPage jump at the top does not move
                    ' key back on later pages.
                    printStart = False
                Else
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page - 1
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' Every row has been drawn, so the job ends and key, il_page and printStart are reset
            ' for the next one. pagePreViewFlg turns False here, so from now on no page starts are
            ' recorded and page ranges stop at ToPage.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

    '2019/03/06　シリアル対応のため追加 ---------------------------------------------
End Class
