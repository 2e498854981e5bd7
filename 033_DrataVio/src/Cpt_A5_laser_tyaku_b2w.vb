' Prints shipping labels onto a laser sheet, drawing one 210 × 148 mm frame per page from the rows
' that ue_query loads into the shared DataSet ds. ue_query must run first. It stores the margins
' and fills ds, either with three sample rows when test_flg is set or with the KronekoB2 rows for
' the current SQL Server login and gs_dentype. It also reloads the fixed-print entries from
' fixb2print.xml into fixprintdata. pd_PrintPage then draws the row at index key, with one row per
' page. It writes each field into several panels of the frame, adds barcodes and overlays the
' fixprintdata shapes and text. Between pages the fields key, il_page, pageStartKey,
' pagePreViewFlg and printStart carry the position, so a preview pass records where each page
' starts and a later page-range print can jump straight to its first row.
Imports GrapeCity.Win.BarCode
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class Cpt_A5_laser_tyaku_b2w

    ''' <summary>
    ''' Holds the label rows. ue_query fills Tables(0) and pd_PrintPage reads it by index, so the
    ''' column aliases chosen in the SELECT statements are the names the drawing code looks up.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to print. pd_PrintPage advances it by one per label
    ''' and resets it to 0 when the rows or the requested page range run out, so it starts each new
    ''' job at 0 unless the page-range jump sets it.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number, counting from 1. It grows when another page follows and goes back to 1
    ''' when a job ends, and it is compared against ToPage when a page range is printed.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Page count of the last finished job. pd_PrintPage sets it to 1 at the top of every page and
    ''' writes the real count only when the job ends.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Start row index for each page: element n holds the key at which page n+1 begins. It is
    ''' filled only while pagePreViewFlg is True, and it is read when a page range starting after
    ''' page 1 is printed.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' True during the first pass, which records page starts in pageStartKey. It turns False once
    ''' the last row has been drawn, so later passes reuse the recorded starts instead of adding to
    ''' them.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Allows the jump to FromPage only on the first PrintPage call of a job. It is cleared once
    ''' further pages follow in a real print and set again when the job ends.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer

    ''' <summary>
    ''' Margins in millimetres as passed to ue_query. Drawing adds them directly to image positions
    ''' and divides them by 10 before calling l.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

#Region "固定文字列印字"
    ''' <summary>
    ''' Each entry is a ten-element string array read from fixb2print.xml, in the order prtno, x, y,
    ''' x1, y1, wid, heig, syurui, moji, mojisize. pd_PrintPage draws every entry on every label.
    ''' </summary>
    Private fixprintdata As New List(Of String())
#End Region

    ''' <summary>
    ''' Loads the label data and the fixed-print entries. It must be called before printing, because
    ''' pd_PrintPage reads ds.Tables(0) and fixprintdata without checking them. test_flg selects
    ''' sample data in place of the user's queued slips.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim msg As String
        ' 既に作成されているデータセットをクリアする。
        msg = ""
        ' Clearing first keeps rows from an earlier call from being printed again alongside the
        ' new result.
        ds.Clear()

        ' The test branch builds three rows from literal values plus the real m_company columns,
        ' so a layout check prints real company details with placeholder customer data. If the
        ' company code matches no m_company row, no rows come back.
        If test_flg Then

            msg = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            msg &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            msg &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            msg &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            msg &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            msg &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            msg &= " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal. The same filter is repeated in each branch of the UNION ALL.
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ' The three sample rows differ only in fields where a drawing branch changes:
            ' toiawase, kibo_jikan, cool_kbn, siwake_cd, coolreito_reizokbn and haso_print_kbn.
            ' For example, the first row has kibo_jikan 10 and cool_kbn '0', so it prints 午前中 and
            ' no cold mark.
            msg &= "UNION ALL " & vbCrLf
            msg &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            msg &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' In the second sample, kibo_jikan 20 falls in the 20–21 range and prints 19～21時, and
            ' cool_kbn '1' draws the 冷蔵 mark. siwake_cd '9993999' yields the six characters
            ' 993999, which become the sort barcode and the text 99-39-99.
            msg &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            msg &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            msg &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            msg &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            msg &= " From m_company "
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            msg &= "UNION ALL " & vbCrLf
            msg &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            msg &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            msg &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            msg &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            msg &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            msg &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            msg &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            msg &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            msg &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            msg &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            msg &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            msg &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' In the third sample, kibo_jikan 18 prints 18～20時 and cool_kbn '2' draws the 冷凍 mark.
            msg &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            msg &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            msg &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            msg &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            msg &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            msg &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            msg &= " From m_company "
            msg = msg & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else

            msg = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            msg = msg & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            msg = msg & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            msg = msg & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            msg = msg & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            msg = msg & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each half lets the two address parts join even when one of them is NULL,
            ' since plain + with a NULL would make the whole address NULL.
            msg = msg & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            msg = msg & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            msg = msg & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            msg = msg & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            msg = msg & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            msg = msg & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            msg = msg & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A product's okuri_print text replaces the detail's own name whenever it is
            ' non-empty, and the detail name is used when no m_syohin row matches. print_flg1 is
            ' taken as stored, so a missing product 1 gives NULL, which is not "1" and so is not
            ' printed.
            msg = msg & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' For products 2 and 3, a missing m_syohin row gives print_flg '0', so those lines are
            ' not printed.
            msg = msg & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            msg = msg & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            msg = msg & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            msg = msg & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            msg = msg & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            ' All joins are LEFT OUTER, so a KronekoB2 row is still returned when Buy or
            ' Buy_detail has no match, with NULL fields in their place.
            msg = msg & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            msg = msg & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            msg = msg & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            msg = msg & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            msg = msg & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            msg = msg & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            msg = msg & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company follows a comma, so it is cross-joined to every row. The WHERE filter on
            ' company_cd narrows it to the one company, and every label gets the same company
            ' columns.
            msg = msg & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            msg = msg & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            msg = msg & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' Rows are printed in auto_no order, and because each page holds one row, page n shows
            ' row n-1 of this order.
            msg = msg & "ORDER BY KronekoB2.auto_no"

        End If
        ' When MySqlSelect reports failure, the method returns here before the fixed-print file is
        ' read, so fixprintdata keeps its previous contents.
        If Not MySqlSelect(msg, ds, True) Then Exit Sub

        Try

            ' fixprintdata is cleared only when the file exists. Without the file, the entries
            ' loaded by an earlier call stay in use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()

                Dim sw As New DataSet

                sw = New DataSet

                ' ReadXml infers the table layout from the file and only the first table is used.
                ' Each row must have all ten columns read below, or the exception ends the load
                ' silently, keeping the entries added so far.
                sw.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If sw.Tables.Count > 0 Then
                    For Each sw_row As DataRow In sw.Tables(0).Rows

                        ' Only rows whose prtno is 241 are kept; rows with any other prtno are
                        ' skipped.
                        If BlankCheckValue(sw_row("prtno"), TypeS.Str).ToString = "241" Then
                            ' Dim st(9) gives ten elements, indexes 0 to 9. pd_PrintPage reads
                            ' them by these fixed positions, so the order here must match it.
                            Dim st(9) As String
                            st(0) = BlankCheckValue(sw_row("prtno"), TypeS.Str).ToString
                            st(1) = BlankCheckValue(sw_row("x"), TypeS.Str).ToString
                            st(2) = BlankCheckValue(sw_row("y"), TypeS.Str).ToString
                            st(3) = BlankCheckValue(sw_row("x1"), TypeS.Str).ToString
                            st(4) = BlankCheckValue(sw_row("y1"), TypeS.Str).ToString
                            st(5) = BlankCheckValue(sw_row("wid"), TypeS.Str).ToString
                            st(6) = BlankCheckValue(sw_row("heig"), TypeS.Str).ToString
                            st(7) = BlankCheckValue(sw_row("syurui"), TypeS.Str).ToString
                            st(8) = BlankCheckValue(sw_row("moji"), TypeS.Str).ToString
                            st(9) = BlankCheckValue(sw_row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(st)
                        End If
                    Next
                End If

                sw.Dispose()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws one label per call as the handler for pd's PrintPage event, starting at row key.
    ''' Afterwards it decides, from the remaining rows, the preview flag and the requested page
    ''' range, whether another page follows. It resets key, il_page and printStart when the job
    ''' ends.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' The first page always starts at row 0, so the preview pass seeds pageStartKey with 0
        ' before anything else is recorded.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        Dim sfont As String
        Dim kakuninflg As String
        Dim dno As String
        Dim sordr As String

        Dim l As cmn.c_listdraw

        ' When the user prints a page range starting after page 1, the first call jumps straight
        ' to that page's recorded start row. For example, FromPage 3 reads pageStartKey(2), which
        ' a preview pass set to row 2 because each page holds one row. A preview pass must have
        ' recorded that page, or the index is out of range.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim ilen As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(ilen - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        Dim ag_x As Decimal  ' 用紙上のX座標
        Dim ag_y As Decimal  ' 用紙上のY座標

        ' Millimetres make the DrawImage sizes and offsets below real sizes on paper, such as the
        ' 210 × 148 frame, which matches an A5 sheet in landscape.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter

        ' A new c_listdraw is bound to each page's event arguments, so its margin and font
        ' settings are set afresh on every page.
        l = New cmn.c_listdraw
        l.list = e

        sfont = "ＭＳ ゴシック"

        ' The font name can be overridden in the INI file under section OKURIJOU, key okuri_font.
        ' An empty value falls back to the default set just above.
        GetIniFile("OKURIJOU", "okuri_font", sfont)

        If sfont = "" Then
            sfont = "ＭＳ ゴシック"
        End If
        Call l.SetFontType(sfont)

        kakuninflg = ""
        GetIniFile("OKURIJOU", "kakunin", kakuninflg)

        dno = ""
        sordr = ""

        ag_y = topmargin
        ag_x = leftmargin

        ' Positions handed to l are in units of 10 mm, since the DrawImage calls multiply the same
        ' positions by 10. The millimetre margins are therefore divided by 10 here; for example, a
        ' topmargin of 5 mm becomes 0.5.
        ag_y = ag_y / 10
        ag_x = ag_x / 10

        ' setmargin receives the scaled margins, while the DrawImage calls add the unscaled
        ' millimetre margins themselves, so text and images stay aligned.
        l.setmargin(ag_x, ag_y)

        ' One label is 21 by 14.8 units, that is 210 by 148 mm. ag_yoffst moves the next label
        ' down when more than one row fits on a page.
        Dim ag_xoffst As Decimal = 21
        Dim ag_yoffst As Decimal = 14.8
        Dim ag_y1st As Decimal = 0.5
        Dim ag_x1st As Decimal = 0

        ' 何行で１ページとするか
        Dim ag_rowpage As Integer = 1

        ' ag_posx and ag_posy are the top-left corner of the current label in 10 mm units. Every
        ' field below is placed relative to them, so moving a label only needs these two values.
        ' With ag_rowpage at 1, each page prints exactly one row.
        Dim ag_posx As Decimal = ag_x1st   ' 出力位置：Ｘ
        Dim ag_posy As Decimal = ag_y1st   ' 出力位置：Ｙ

        Dim siwake_cd As String
        Dim tel As String
        Dim toiawase As String
        Dim k_dt As DateTime

        ' il_totalpage is reset on every page and gets its final value only when the job ends.
        il_totalpage = 1

        Dim iacctbl As Integer
        iacctbl = 0
        Dim icnt As Integer = 1
        Dim row As DataRow
        ' The loop starts at key rather than 0, so each page continues where the previous one
        ' stopped. icnt counts the labels on this page and ends the loop after ag_rowpage of them.
        For iacctbl = key To ds.Tables(0).Rows.Count - 1
            row = ds.Tables(0).Rows(iacctbl)

            If icnt > ag_rowpage Then
                Exit For
            End If

            ' The frame image is drawn first so all text and barcodes are painted over it. It is
            ' raised 4 mm above the label origin.
            e.Graphics.DrawImage(My.Resources.FrameChakuLaserPrint_v3, CSng(ag_posx * 10 + leftmargin), CSng(ag_posy * 10 + topmargin - 4), 210.0F, 148.0F)

            ' A non-empty siwake_cd must have at least 7 characters, because Substring(1, 6) drops
            ' the first character and keeps the next six.
            If BlankCheckValue(row("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                siwake_cd = row("siwake_cd").ToString.Substring(1, 6)
            End If
            If siwake_cd <> "" Then
                ' The sort-code barcode is rendered 44 by 12.3 mm and drawn at that same size, 9
                ' mm right of the label's left edge. The sizes in BarSize and in DrawImage must be
                ' changed together.
                Dim gcb_obj As New GcBarCode
                gcb_obj.Type = 5
                gcb_obj.Unit = 1
                gcb_obj.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44.0F, 12.3F)
                gcb_obj.CheckDigit = True
                gcb_obj.Message = False
                ' A code of six X characters, as in the first test row ('XXXXXXX'), prints the
                ' fixed value "00" instead of the code. Otherwise the six characters are wrapped
                ' in zeros; for example, 993999 becomes 09939990.
                If siwake_cd = "XXXXXX" Then
                    gcb_obj.Value = "00"
                Else
                    gcb_obj.Value = "0" & siwake_cd & "0"
                End If

                ' CreateMetafile gives a vector image, which is drawn and then disposed before the
                ' next field.
                Dim img As Image = gcb_obj.CreateMetafile()
                e.Graphics.DrawImage(img, CSng(ag_posx * 10 + leftmargin) + 9, CSng(ag_posy * 10 + topmargin) - 0.8F, 44.0F, 12.3F)
                img.Dispose()
                ' 仕訳コード
                Dim siwake1 As String
                Dim siwake2 As String
                Dim siwake3 As String
                ' The six characters are split into pairs for the printed text, so 993999 prints
                ' as 99-39-99. The call below then draws a rule of width 0.5 under it.
                siwake1 = siwake_cd.Substring(0, 2)
                siwake2 = siwake_cd.Substring(2, 2)
                siwake3 = siwake_cd.Substring(4, 2)
                Call l.stringLT(siwake1 & "-" & siwake2 & "-" & siwake3, CDec(ag_posx + 5.2), CDec(ag_posy + 0.2), 26, 3.8, 1.2)

                Call l.line(CDec(ag_posx + 5.2), CDec(ag_posy + 1.1), CDec(ag_posx + 4.5 + 4.6), CDec(ag_posy + 1.1), 0.5)
            End If

            ' お届け先の電話番号
            tel = ""
            ' Each recipient field is drawn three times: once in the main panel and once in each
            ' of two lower panels, which sit at the same height 10 units apart. The arguments
            ' after the position are the font size, then the box width and height, which is how
            ' the fixed-print MOJI entries pass mojisize, wid and heig.
            Call l.stringLT("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), CDec(ag_posx + 1.6), CDec(ag_posy + 1.7), 12, 3.5, 0.5)
            Call l.stringLT("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), CDec(ag_posx + 1.6), CDec(ag_posy + 1.65 + 8), 10, 2.2, 0.5)
            Call l.stringLT("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), CDec(ag_posx + 1.6 + 10), CDec(ag_posy + 1.65 + 8), 10, 2.2, 0.5)

            ' お届け先の郵便番号
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                tel = ""
            Else
                ' Mid inserts a hyphen after the third digit, so 9999999 becomes 〒999-9999. An
                ' empty zip prints nothing rather than a bare 〒.
                tel = "〒" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 2.15), 12, 3.5, 0.4)
            Call l.stringLT(tel, CDec(ag_posx + 4.15), CDec(ag_posy + 1.65 + 8), 10, 1, 0.4)
            Call l.stringLT(tel, CDec(ag_posx + 4.15 + 10), CDec(ag_posy + 1.65 + 8), 10, 1, 0.4)

            ' お届け先の住所
            tel = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("todoke_add2"), TypeS.Str)
            ' The two address parts are always joined with a line break, so an empty second part
            ' still takes up a blank second line in the box.
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 2.55), 11, 3.5, 1.6)
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 1.95 + 8), 10, 3.5, 0.75)
            Call l.stringLT(tel, CDec(ag_posx + 1.6 + 10), CDec(ag_posy + 1.95 + 8), 10, 3.5, 0.75)

            ' お届け先の会社等
            tel = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 4.15), 12, 3.5, 0.6)
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 2.7 + 8), 10, 3.5, 0.4)
            Call l.stringLT(tel, CDec(ag_posx + 1.6 + 10), CDec(ag_posy + 2.7 + 8), 10, 3.5, 0.4)

            ' お届け先の氏名
            tel = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            ' The honorific is chosen by code: 001 gives 様, 002 gives 御中 and 003 gives 先生. Any
            ' other value, including empty, falls back to 様.
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001" : tel = tel & "様"
                Case "002" : tel = tel & "御中"
                Case "003" : tel = tel & "先生"
                Case Else : tel = tel & "様"
            End Select
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 4.75), 12, 3.5, 0.6)
            Call l.stringLT(tel, CDec(ag_posx + 1.6), CDec(ag_posy + 3.1 + 8), 10, 3.5, 0.5)
            Call l.stringLT(tel, CDec(ag_posx + 1.6 + 10), CDec(ag_posy + 3.1 + 8), 10, 3.5, 0.5)

            tel = ""
            ' When requester and recipient have the same customer id, irai_print_kbn decides the
            ' requester block. "1" prints the customer's own details, "2" prints the company's
            ' details instead, and any other value prints no requester block. Two NULL ids compare
            ' equal as empty strings and also take this branch. When the ids differ, the
            ' customer's details are printed regardless of irai_print_kbn.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        ' ご依頼主の電話番号
                        Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.94), CDec(ag_posy + 5.4), 11, 3.2, 0.3)
                        Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.85), CDec(ag_posy + 4.25 + 7.4), 11, 2, 0.3)
                        Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 2, 0.3)
                        ' ご依頼主の郵便番号
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 5.7), 11, 3.2, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 4.2), CDec(ag_posy + 4.25 + 7.4), 11, 1, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 4.2 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 1, 0.3)

                        ' ご依頼主の住所
                        tel = BlankCheckValue(row("irai_add1"), TypeS.Str)
                        ' The second address line is appended only when it is non-empty, so a
                        ' one-line address does not leave a trailing break.
                        If BlankCheckValue(row("irai_add2"), TypeS.Str).ToString <> "" Then
                            tel = tel + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                        End If
                        ' When a company line exists, the address box gets height 0.4 instead of
                        ' 0.7, leaving room for the company line drawn below it.
                        If BlankCheckValue(row("irai_name2"), TypeS.Str).ToString <> "" Then
                            Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.4)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                        Else
                            Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.7)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                        End If

                        ' ご依頼主の会社等
                        tel = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.4), 11, 6.5, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.95 + 7.4), 11, 3.2, 0.2)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.93 + 7.4), 11, 3.2, 0.2)

                        ' ご依頼主の氏名
                        tel = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001" : tel = tel & "様"
                            Case "002" : tel = tel & "御中"
                            Case "003" : tel = tel & "先生"
                            Case Else : tel = tel & "様"
                        End Select
                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.7), 12, 6.5, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 5.15 + 7.4), 11, 3.2, 0.27)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 5.13 + 7.4), 11, 3.2, 0.27)
                    ' Code 2 substitutes the company's phone, zip, address, name and
                    ' representative. The representative's name is printed without an honorific.
                    Case "2"
                        ' ご依頼主の電話番号（自社）
                        Call l.stringLT("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), CDec(ag_posx + 1.94), CDec(ag_posy + 5.4), 11, 3.2, 0.3)
                        Call l.stringLT("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), CDec(ag_posx + 1.85), CDec(ag_posy + 4.25 + 7.4), 11, 2, 0.3)
                        Call l.stringLT("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 2, 0.3)
                        ' ご依頼主の郵便番号
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 5.7), 11, 3.2, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 4.2), CDec(ag_posy + 4.25 + 7.4), 11, 1, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 4.2 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 1, 0.3)

                        ' ご依頼主の住所
                        tel = BlankCheckValue(row("company_add1"), TypeS.Str)
                        If BlankCheckValue(row("company_add2"), TypeS.Str).ToString <> "" Then
                            tel = tel + vbCrLf + BlankCheckValue(row("company_add2"), TypeS.Str)
                        End If
                        ' Here the address box height depends on company_name, in the same way as
                        ' the irai_name2 test in case 1.
                        If BlankCheckValue(row("company_name"), TypeS.Str).ToString <> "" Then
                            Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.4)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                        Else
                            Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.7)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                            Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                        End If

                        ' ご依頼主の会社等
                        tel = BlankCheckValue(row("company_name"), TypeS.Str)
                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.4), 11, 6.5, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.95 + 7.4), 11, 3.2, 0.2)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.93 + 7.4), 11, 3.2, 0.2)

                        ' ご依頼主の氏名
                        tel = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "

                        Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.7), 11, 6.5, 0.3)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 5.15 + 7.4), 11, 3.2, 0.27)
                        Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 5.13 + 7.4), 11, 3.2, 0.27)
                End Select

            Else
                ' ご依頼主の電話番号
                Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.94), CDec(ag_posy + 5.4), 11, 3.2, 0.3)
                ' These are the same fields as in case 1, but the phone in the lower panels gets a
                ' slightly smaller height (0.27).
                Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.85), CDec(ag_posy + 4.25 + 7.4), 11, 2, 0.27)
                Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 2, 0.27)
                ' ご依頼主の郵便番号
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    tel = ""
                Else
                    tel = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 5.7), 11, 3.2, 0.3)
                Call l.stringLT(tel, CDec(ag_posx + 4.2), CDec(ag_posy + 4.25 + 7.4), 11, 1, 0.3)
                Call l.stringLT(tel, CDec(ag_posx + 4.2 + 10), CDec(ag_posy + 4.23 + 7.4), 11, 1, 0.3)

                ' ご依頼主の住所
                tel = BlankCheckValue(row("irai_add1"), TypeS.Str)
                If BlankCheckValue(row("irai_add2"), TypeS.Str).ToString <> "" Then
                    tel = tel + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(row("irai_name2"), TypeS.Str).ToString <> "" Then
                    Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.4)
                    Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                    Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.4)
                Else
                    Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6), 11, 3.2, 0.7)
                    Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                    Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.51 + 7.4), 10, 3.2, 0.7)
                End If

                ' ご依頼主の会社等
                tel = BlankCheckValue(row("irai_name2"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.4), 11, 6.5, 0.3)
                Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 4.95 + 7.4), 11, 3.2, 0.2)
                Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 4.93 + 7.4), 11, 3.2, 0.2)

                ' ご依頼主の氏名
                tel = BlankCheckValue(row("irai_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001" : tel = tel & "様"
                    Case "002" : tel = tel & "御中"
                    Case "003" : tel = tel & "先生"
                    Case Else : tel = tel & "様"
                End Select

                Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 6.7), 11, 3.2, 0.3)
                Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 5.15 + 7.4), 11, 3.2, 0.27)
                Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 5.13 + 7.4), 11, 3.2, 0.27)
            End If

            '--------------------------------------------------------------------------------
            ' 品名出力
            '--------------------------------------------------------------------------------
            tel = ""
            ' Up to three product lines are joined with line breaks, and each is included only
            ' when its print flag is exactly "1". A line reads as the name followed by × and the
            ' quantity, or just the name when the quantity is 0; for example, quantity 2 appends "
            ' × 2".
            If row("print_flg1").ToString = "1" Then
                tel = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
            End If
            If row("print_flg2").ToString = "1" Then
                ' The break is added only when an earlier line exists, so hiding product 1 does
                ' not leave an empty first line.
                If tel <> "" Then tel = tel & vbCrLf
                tel = tel + BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
            End If
            If row("print_flg3").ToString = "1" Then
                If tel <> "" Then tel = tel & vbCrLf
                tel = tel + BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
            End If
            ' The same product text goes to the main panel and, in a smaller font, to both lower
            ' panels.
            Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 7.05), 10, 6.5, 0.55)
            Call l.stringLT(tel, CDec(ag_posx + 1.85), CDec(ag_posy + 5.4 + 7.4), 8, 3.5, 0.9)
            Call l.stringLT(tel, CDec(ag_posx + 1.85 + 10), CDec(ag_posy + 5.4 + 7.4), 8, 3.5, 0.9)

            ' 摘要
            tel = ""
            ' The remarks and the noshi name are printed only in the main panel here, each only
            ' when its print flag is "1".
            If row("tekiyo_print_kbn").ToString = "1" Then
                tel = BlankCheckValue(row("tekiyo"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 7.6), 10, 3, 0.5)
            End If

            ' のし
            tel = ""
            If row("nosi_print_kbn").ToString = "1" Then
                tel = BlankCheckValue(row("nosi"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 1.94), CDec(ag_posy + 8.1), 10, 3, 0.5)
            End If

            ' 問い合わせコード
            toiawase = BlankCheckValue(row("toiawase"), TypeS.Str)
            ' A non-empty toiawase must hold at least 12 characters. It is shown as three groups
            ' of four, so 111111111111 prints as 1111-1111-1111.
            If toiawase <> "" Then
                Call l.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), CDec(ag_posx + 8.45), CDec(ag_posy + 1.3), 10, 2.1, 0.5)

                Call l.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), CDec(ag_posx + 6.75), CDec(ag_posy + 2.45 + 7.9), 10, 2.3, 0.5)
                Call l.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), CDec(ag_posx + 7.75 + 9), CDec(ag_posy + 2.45 + 7.9), 10, 2.3, 0.5)
                ' バーコード
                Dim gcb_obj2 As New GcBarCode
                ' The inquiry-code barcode wraps the code in 'a' characters and uses no check
                ' digit. Type 17 is the GcBarCode setting used for both inquiry-code barcodes on
                ' the label.
                gcb_obj2.Type = 17
                gcb_obj2.Value = "a" & row("toiawase").ToString & "a"
                gcb_obj2.Unit = 1
                gcb_obj2.CheckDigit = False
                gcb_obj2.MessageFont = New Font("Courier New", 7)

                Dim img2 As Image = gcb_obj2.CreateMetafile()

                ' This barcode is drawn 53 by 13 mm, 54 mm right of and 78 mm below the label
                ' origin. The right-panel copy uses the same height offset but is 14 mm tall.
                e.Graphics.DrawImage(img2, CSng(ag_posx * 10 + 54 + leftmargin), CSng(ag_posy * 10 + 78 + topmargin), 53.0F, 13.0F)
                img2.Dispose()
                ' The message font is a new Font for every label, and it is disposed here along
                ' with the image.
                gcb_obj2.MessageFont.Dispose()
            End If

            ' For the shipping date, the year is left-padded to four characters and its last two
            ' are kept. A four-digit year prints its last two digits, and a short value does not
            ' throw; for example, "5" becomes "   5" and prints as " 5".
            If row("ukedt_print_kbn").ToString = "1" Then
                ' 出荷日
                Call l.stringLT(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), CDec(ag_posx + 7), CDec(ag_posy + 2.33), 11, 0.5, 0.5)
                ' Month and day are padded on the left with spaces, not zeros, so 7 prints as "
                ' 7".
                Call l.stringLT(BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 8), CDec(ag_posy + 2.33), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 9), CDec(ag_posy + 2.33), 11, 0.5, 0.5)
                ' 依頼主控え
                Call l.stringLT(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), CDec(ag_posx + 7.2), CDec(ag_posy + 2.7 + 8), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 8.1), CDec(ag_posy + 2.7 + 8), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 8.95), CDec(ag_posy + 2.7 + 8), 11, 0.5, 0.5)

                Call l.stringLT(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), CDec(ag_posx + 7.2 + 10), CDec(ag_posy + 2.75 + 8), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 8.1 + 10), CDec(ag_posy + 2.75 + 8), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 9.2 + 10), CDec(ag_posy + 2.75 + 8), 11, 0.5, 0.5)

            End If

            If row("haitatu_print_kbn").ToString = "1" Then
                ' Comparing the text with Nothing treats Nothing as an empty string, so a NULL
                ' kibo_dt, whose ToString gives "", skips the delivery date.
                If row("kibo_dt").ToString <> Nothing Then
                    ' The delivery month and day use the "00" format, so July prints as 07, unlike
                    ' the space-padded shipping date.
                    k_dt = Convert.ToDateTime(row("kibo_dt"))
                    ' お届け日
                    Call l.stringLT(k_dt.Month.ToString("00"), CDec(ag_posx + 7.5), CDec(ag_posy + 2.73), 11, 0.5, 0.5)
                    Call l.stringLT(k_dt.Day.ToString("00"), CDec(ag_posx + 8.35), CDec(ag_posy + 2.73), 11, 0.5, 0.5)

                    Call l.stringLT(k_dt.Month.ToString("00"), CDec(ag_posx + 7.55), CDec(ag_posy + 3.2 + 7.9), 11, 0.5, 0.5)
                    Call l.stringLT(k_dt.Day.ToString("00"), CDec(ag_posx + 8.55), CDec(ag_posy + 3.2 + 7.9), 11, 0.5, 0.5)
                    ' お届け先
                    Call l.stringLT(k_dt.Month.ToString("00"), CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.2 + 7.9), 11, 0.5, 0.5)
                    Call l.stringLT(k_dt.Day.ToString("00"), CDec(ag_posx + 8.52 + 10), CDec(ag_posy + 3.2 + 7.9), 11, 0.5, 0.5)
                End If
            End If

            ' kibo_jikan must be non-empty and numeric. Any other value prints no time slot at
            ' all, not even 指定なし.
            If row("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(row("kibo_jikan").ToString) Then

                    ' Int keeps the whole part of the numeric text, so "10" gives 10.
                    Dim kibo_jikan_int = Int(row("kibo_jikan").ToString)

                    ' Select Case True runs the first Case whose condition holds. 1–11 prints 午前中,
                    ' 14–15, 16–17 and 18–19 print the matching two-hour slot, 20–21 prints
                    ' 19～21時, and 0 or any value outside these ranges prints 指定なし.
                    Select Case True
                        Case kibo_jikan_int >= 1 AndAlso kibo_jikan_int <= 11
                            ' 午前中
                            Call l.stringLT("午前中", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("午前中", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("午前中", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                        ' Values 12 and 13 match this Case, which has no body, so nothing is
                        ' printed for them and they do not fall through to 指定なし.
                        Case kibo_jikan_int >= 12 AndAlso kibo_jikan_int <= 13
                        Case kibo_jikan_int >= 14 AndAlso kibo_jikan_int <= 15
                            ' 14-16時
                            Call l.stringLT("14～16時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("14～16時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("14～16時", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                        Case kibo_jikan_int >= 16 AndAlso kibo_jikan_int <= 17
                            ' 16-18時
                            Call l.stringLT("16～18時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("16～18時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("16～18時", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                        Case kibo_jikan_int >= 18 AndAlso kibo_jikan_int <= 19
                            ' 18-20時
                            Call l.stringLT("18～20時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("18～20時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("18～20時", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                        Case kibo_jikan_int >= 20 AndAlso kibo_jikan_int <= 21
                            ' 19-21時
                            Call l.stringLT("19～21時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("19～21時", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("19～21時", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                        Case Else
                            ' 指定なし
                            Call l.stringLT("指定なし", CDec(ag_posx + 7.55), CDec(ag_posy + 3.1), 11, 1.5, 0.4)
                            ' 送り状控え
                            Call l.stringLT("指定なし", CDec(ag_posx + 7.55), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                            ' お届け先用 送り状控え
                            Call l.stringLT("指定なし", CDec(ag_posx + 7.55 + 10), CDec(ag_posy + 3.6 + 7.88), 11, 1.5, 0.4)
                    End Select
                End If
            End If
            ' cool_kbn "1" and "2" draw a filled box with a white label over it. Any other value,
            ' such as "0", draws no mark.
            Select Case row("cool_kbn").ToString
                Case "1"    '冷蔵
                    Call l.wakufill(CDec(ag_posx + 9.3), CDec(ag_posy + 0.15), 1.6, 0.8)
                    ' The brush is switched to white after the box is filled, so the label shows
                    ' against the filled box.
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷蔵", CDec(ag_posx + 9.15), CDec(ag_posy + 0.15), 2, 0.9, 22)
                Case "2"    '冷凍
                    Call l.wakufill(CDec(ag_posx + 9.3), CDec(ag_posy + 0.15), 1.6, 0.8)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷凍", CDec(ag_posx + 9.15), CDec(ag_posy + 0.15), 2, 0.9, 22)
                Case Else
            End Select

            tel = ""
            ' lcd is printed at three positions, one in each left-hand panel.
            tel = BlankCheckValue(row("lcd"), TypeS.Str)
            Call l.stringLT(tel, CDec(ag_posx + 6.83), CDec(ag_posy + 5.38), 10, 1, 0.3)
            Call l.stringLT(tel, CDec(ag_posx + 9.55), CDec(ag_posy + 8.15 + 5.2), 10, 1, 0.3)
            Call l.stringLT(tel, CDec(ag_posx + 8.95 + 10), CDec(ag_posy + 8.15 + 5.2), 10, 1, 0.3)

            ' The same fixed literal is printed at two positions, and it does not depend on the
            ' row.
            Call l.stringLT("0120-01-9625", CDec(ag_posx + 6.85), CDec(ag_posy + 9.28), 8, 1, 0.4)
            Call l.stringLT("0120-01-9625", CDec(ag_posx + 7 + 10), CDec(ag_posy + 9.54), 8, 1.3, 0.3)

            ' The printed limit date is 29 days after the day of printing, not after the shipping
            ' date. For example, printing on the 1st of a 31-day month gives the 30th. The year
            ' shows only its last two digits.
            k_dt = Date.Today.AddDays(29)
            Call l.stringLT(k_dt.Year.ToString.Substring(2, 2) & "年" & k_dt.Month.ToString("00") & "月" & k_dt.Day.ToString("00") & "日迄", CDec(ag_posx + 3.4), CDec(ag_posy + 8.67), 7, 2.2, 0.4)
            Call l.stringLT(k_dt.Year.ToString.Substring(2, 2) & "年" & k_dt.Month.ToString("00") & "月" & k_dt.Day.ToString("00") & "日迄", CDec(ag_posx + 3.45 + 10), CDec(ag_posy + 8.3), 7, 0.9, 0.3)

            ' 電話番号　送り状控え
            Call l.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), CDec(ag_posx + 11.63), CDec(ag_posy + 0.7), 12, 3.5, 0.5)
            ' From here the right-hand panel repeats the recipient, requester, product and date
            ' fields at x 11.63 and beyond, with a single copy of each.
            tel = ""
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                tel = ""
            Else
                tel = "〒" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            Call l.stringLC(tel, CDec(ag_posx + 11.63), CDec(ag_posy + 1.1), 11, 3.5, 0.5)

            tel = ""
            ' 住所 送り状控え
            tel = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("todoke_add2"), TypeS.Str)
            Call l.stringLT(tel, CDec(ag_posx + 11.63), CDec(ag_posy + 1.5), 12, 3.5, 2)
            tel = ""
            tel = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            ' 会社名　送り状控え
            Call l.stringLT(tel, CDec(ag_posx + 11.63), CDec(ag_posy + 3.5), 12, 3.5, 0.5)
            tel = ""
            tel = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "

            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001" : tel = tel & "様"
                Case "002" : tel = tel & "御中"
                Case "003" : tel = tel & "先生"
                Case Else : tel = tel & "様"
            End Select
            ' お名前　送り状控え
            Call l.stringLT(tel, CDec(ag_posx + 11.63), CDec(ag_posy + 4.1), 12, 3.5, 0.6)

            tel = ""
            ' The requester block here follows the same rules as in the left panels: matching ids
            ' with irai_print_kbn "1" or "2", and otherwise the customer's own details.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        ' ご依頼主の電話番号
                        Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 12), CDec(ag_posy + 4.7), 12, 2.2, 0.4)
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5), 12, 1.2, 0.4)
                        ' ご依頼主の住所
                        tel = BlankCheckValue(row("irai_add1"), TypeS.Str)
                        If BlankCheckValue(row("irai_add2"), TypeS.Str).ToString <> "" Then
                            tel = tel + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                        End If
                        ' The address height drops from 0.9 to 0.6 when a company line follows.
                        If BlankCheckValue(row("irai_name2"), TypeS.Str).ToString <> "" Then
                            Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.6)
                        Else
                            Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.9)
                        End If
                        ' ご依頼主の会社等
                        tel = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.9), 11, 6, 0.3)
                        ' ご依頼主の氏名
                        tel = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001" : tel = tel & "様"
                            Case "002" : tel = tel & "御中"
                            Case "003" : tel = tel & "先生"
                            Case Else : tel = tel & "様"
                        End Select
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 6.19), 11, 6, 0.35)
                    Case "2"
                        ' ご依頼主の電話番号（自社）
                        Call l.stringLT("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), CDec(ag_posx + 12), CDec(ag_posy + 4.7), 12, 2.2, 0.4)
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            tel = ""
                        Else
                            tel = "〒" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5), 12, 1.2, 0.4)
                        ' ご依頼主の住所
                        tel = BlankCheckValue(row("company_add1"), TypeS.Str)
                        If BlankCheckValue(row("company_add2"), TypeS.Str).ToString <> "" Then
                            tel = tel + vbCrLf + BlankCheckValue(row("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(row("company_name"), TypeS.Str).ToString <> "" Then
                            Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.6)
                        Else
                            Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.9)
                        End If
                        ' ご依頼主の会社等
                        tel = BlankCheckValue(row("company_name"), TypeS.Str)
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.9), 11, 6, 0.3)
                        ' ご依頼主の氏名
                        tel = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                        ' As on the left, the representative's name for case 2 carries no
                        ' honorific.
                        Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 6.19), 11, 6, 0.35)
                End Select
            Else
                ' ご依頼主の電話番号
                Call l.stringLT("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), CDec(ag_posx + 12), CDec(ag_posy + 4.7), 12, 2.2, 0.4)
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    tel = ""
                Else
                    tel = "〒" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5), 12, 1.2, 0.4)
                ' ご依頼主の住所
                tel = BlankCheckValue(row("irai_add1"), TypeS.Str)
                If BlankCheckValue(row("irai_add2"), TypeS.Str).ToString <> "" Then
                    tel = tel + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(row("irai_name2"), TypeS.Str).ToString <> "" Then
                    Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.6)
                Else
                    Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.33), 11, 6, 0.9)
                End If
                ' ご依頼主の会社等
                tel = BlankCheckValue(row("irai_name2"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 5.9), 11, 6, 0.3)
                ' ご依頼主の氏名
                tel = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001" : tel = tel & "様"
                    Case "002" : tel = tel & "御中"
                    Case "003" : tel = tel & "先生"
                    Case Else : tel = tel & "様"
                End Select
                Call l.stringLT(tel, CDec(ag_posx + 12), CDec(ag_posy + 6.19), 11, 6, 0.35)
            End If

            '--------------------------------------------------------------------------------
            ' 品名出力
            '--------------------------------------------------------------------------------
            tel = ""
            ' The product text is rebuilt with the same rules as for the left panels, then drawn
            ' once in the right panel.
            If row("print_flg1").ToString = "1" Then
                tel = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
            End If
            If row("print_flg2").ToString = "1" Then
                If tel <> "" Then tel = tel & vbCrLf
                tel = tel + BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
            End If
            If row("print_flg3").ToString = "1" Then
                If tel <> "" Then tel = tel & vbCrLf
                tel = tel + BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
            End If
            Call l.stringLT(tel, CDec(ag_posx + 12.1), CDec(ag_posy + 6.47), 8, 5.6, 0.7)

            ' 摘要　送り状控え
            tel = ""
            If row("tekiyo_print_kbn").ToString = "1" Then
                tel = BlankCheckValue(row("tekiyo"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 12.1), CDec(ag_posy + 7.2), 8, 5.6, 0.2)
            End If
            ' のし　送り状控え
            tel = ""
            If row("nosi_print_kbn").ToString = "1" Then
                tel = BlankCheckValue(row("nosi"), TypeS.Str)
                Call l.stringLT(tel, CDec(ag_posx + 12.1), CDec(ag_posy + 7.4), 8, 5.6, 0.2)
            End If

            ' toiawase was read earlier in this iteration, so the right-panel code and barcode
            ' follow the same non-empty test.
            If toiawase <> "" Then
                ' 問い合わせコード　右上
                Call l.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), CDec(ag_posx + 17.6), CDec(ag_posy + 0.2), 10, 2.3, 0.5)

                ' バーコード　送り状控え
                Dim gcb_obj3 As New GcBarCode
                gcb_obj3.Type = 17
                gcb_obj3.Value = "a" & row("toiawase").ToString & "a"
                gcb_obj3.Unit = 1
                gcb_obj3.CheckDigit = False
                gcb_obj3.MessageFont = New Font("Courier New", 7)

                Dim img3 As Image = gcb_obj3.CreateMetafile()

                ' This copy is 147 mm right of the label origin and 14 mm tall, compared with 54
                ' mm and 13 mm for the left copy.
                e.Graphics.DrawImage(img3, CSng(ag_posx * 10 + 147 + leftmargin), CSng(ag_posy * 10 + 78 + topmargin), 53.0F, 14.0F)
                img3.Dispose()
                gcb_obj3.MessageFont.Dispose()
            End If

            ' The right panel has only one copy of the shipping date, with the same padding rules.
            If row("ukedt_print_kbn").ToString = "1" Then
                ' 出荷日　送り状控え
                Call l.stringLT(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), CDec(ag_posx + 7 + 10), CDec(ag_posy + 1.33), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 8.1 + 10), CDec(ag_posy + 1.33), 11, 0.5, 0.5)
                Call l.stringLT(BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), CDec(ag_posx + 9 + 10), CDec(ag_posy + 1.33), 11, 0.5, 0.5)
            End If

            If row("haitatu_print_kbn").ToString = "1" Then
                If row("kibo_dt").ToString <> Nothing Then
                    k_dt = Convert.ToDateTime(row("kibo_dt"))
                    ' お届け日　送り状控え
                    Call l.stringLT(k_dt.Month.ToString("00"), CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 1.73), 11, 0.5, 0.5)
                    Call l.stringLT(k_dt.Day.ToString("00"), CDec(ag_posx + 8.5 + 10), CDec(ag_posy + 1.73), 11, 0.5, 0.5)
                End If
            End If

            ' The time-slot mapping repeats the left-panel ranges, including the empty 12–13 case,
            ' with a single copy.
            If row("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(row("kibo_jikan").ToString) Then

                    Dim kibo_jikan_int = Int(row("kibo_jikan").ToString)

                    Select Case True
                        Case kibo_jikan_int >= 1 AndAlso kibo_jikan_int <= 11
                            Call l.stringLT("午前中", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                        Case kibo_jikan_int >= 12 AndAlso kibo_jikan_int <= 13
                        Case kibo_jikan_int >= 14 AndAlso kibo_jikan_int <= 15
                            Call l.stringLT("14～16時", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                        Case kibo_jikan_int >= 16 AndAlso kibo_jikan_int <= 17
                            Call l.stringLT("16～18時", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                        Case kibo_jikan_int >= 18 AndAlso kibo_jikan_int <= 19
                            Call l.stringLT("18～20時", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                        Case kibo_jikan_int >= 20 AndAlso kibo_jikan_int <= 21
                            Call l.stringLT("19～21時", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                        Case Else
                            Call l.stringLT("指定なし", CDec(ag_posx + 7.5 + 10), CDec(ag_posy + 2.1), 11, 2.2, 0.5)
                    End Select
                End If
            End If

            ' In the right-hand area the cold mark is drawn three times in a smaller box: two near
            ' the bottom and one at the top.
            Select Case row("cool_kbn").ToString
                Case "1"    '冷蔵
                    Call l.wakufill(CDec(ag_posx + 4.73), CDec(ag_posy + 9.2), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷蔵", CDec(ag_posx + 4.63), CDec(ag_posy + 9.2), 1, 0.4, 10)

                    Call l.wakufill(CDec(ag_posx + 3.95 + 10), CDec(ag_posy + 9.2), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷蔵", CDec(ag_posx + 3.85 + 10), CDec(ag_posy + 9.2), 1, 0.4, 10)

                    Call l.wakufill(CDec(ag_posx + 14.8), CDec(ag_posy + 0.1), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷蔵", CDec(ag_posx + 14.7), CDec(ag_posy + 0.15), 1, 0.4, 10)
                Case "2"    '冷凍
                    Call l.wakufill(CDec(ag_posx + 4.73), CDec(ag_posy + 9.2), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷凍", CDec(ag_posx + 4.63), CDec(ag_posy + 9.2), 1, 0.4, 10)

                    Call l.wakufill(CDec(ag_posx + 3.95 + 10), CDec(ag_posy + 9.2), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷凍", CDec(ag_posx + 3.85 + 10), CDec(ag_posy + 9.2), 1, 0.4, 10)

                    Call l.wakufill(CDec(ag_posx + 14.8), CDec(ag_posy + 0.1), 0.8, 0.4)
                    Call l.setbrushColor(Brushes.White)
                    Call l.stringCC("冷凍", CDec(ag_posx + 14.7), CDec(ag_posy + 0.15), 1, 0.4, 10)
                Case Else
            End Select

            tel = ""
            ' lcd appears once more, in a small font near the top right.
            tel = BlankCheckValue(row("lcd"), TypeS.Str)
            Call l.stringLT(tel, CDec(ag_posx + 18.9), CDec(ag_posy + 2.5), 7, 1, 0.3)
            Call l.stringLT("0120-01-9625", CDec(ag_posx + 13.4), CDec(ag_posy + 7.96), 8, 1, 0.4)

            ' 固定印刷項目
            Try
                ' The fixprintdata entries are drawn on every label, relative to its origin.
                ' syurui selects the shape: LINE and PIE use x, y, x1, y1 and wid, and MOJI prints
                ' moji at x, y with mojisize. Entries with any other syurui are ignored.
                If fixprintdata.Count > 0 Then
                    For Each prt As String() In fixprintdata
                        Dim fx As Decimal = 0
                        Dim fx1 As Decimal = 0
                        Dim fy As Decimal = 0
                        Dim fy1 As Decimal = 0
                        Dim fwid As Decimal
                        ' ToUpper makes the syurui match case-insensitive, so 'line' works as well
                        ' as 'LINE'.
                        Select Case prt(7).ToUpper
                            Case "LINE"
                                Try
                                    ' Each coordinate is added to the label origin, so fixed-print
                                    ' coordinates use the same 10 mm units as the rest of the
                                    ' layout. For example, x 1.5 on the label at ag_posx 0 lands
                                    ' 15 mm from its left edge.
                                    fx = Convert.ToDecimal(prt(1))
                                    fx = ag_posx + fx
                                    fx1 = Convert.ToDecimal(prt(3))
                                    fx1 = ag_posx + fx1
                                    fy = Convert.ToDecimal(prt(2))
                                    fy = ag_posy + fy
                                    fy1 = Convert.ToDecimal(prt(4))
                                    fy1 = ag_posy + fy1
                                    ' Each entry has its own Try, so a malformed number skips only
                                    ' that entry and the rest still print.
                                    fwid = Convert.ToDouble(prt(5))
                                    Call l.line(fx, fy, fx1, fy1, fwid)
                                Catch ex As Exception
                                End Try
                            Case "PIE"
                                Try
                                    fx = Convert.ToDecimal(prt(1))
                                    fx = ag_posx + fx
                                    fx1 = Convert.ToDecimal(prt(3))
                                    fx1 = ag_posx + fx1
                                    fy = Convert.ToDecimal(prt(2))
                                    fy = ag_posy + fy
                                    fy1 = Convert.ToDecimal(prt(4))
                                    fy1 = ag_posy + fy1
                                    fwid = Convert.ToDouble(prt(5))
                                    Call l.pie(fx, fy, fx1, fy1, fwid)
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    fx = Convert.ToDecimal(prt(1))
                                    fx = ag_posx + fx
                                    fy = Convert.ToDecimal(prt(2))
                                    fy = ag_posy + fy
                                    ' An empty wid passes 0 for both width and height. Otherwise
                                    ' wid and heig are passed as the box size.
                                    If prt(5) = "" Then
                                        Call l.stringLT(prt(8), fx, fy, Convert.ToDecimal(prt(9)), 0, 0)
                                    Else
                                        Call l.stringLT(prt(8), fx, fy, Convert.ToDecimal(prt(9)), prt(5), prt(6))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try

            ' The next label on the same page would sit ag_yoffst lower, and this offset is
            ' skipped after the last label of the page.
            icnt = icnt + 1
            If Not icnt > ag_rowpage Then
                ag_posy = ag_posy + ag_yoffst
            End If
            ' key moves past the row just drawn, so the next page or pass resumes at the following
            ' row.
            key = key + 1
        Next

        '次ページ有り確認
        If Not key > ds.Tables(0).Rows.Count - 1 Then
            ' Rows remain, so the page count grows and another page is requested.
            il_page = il_page + 1
            e.HasMorePages = True

            ' During the preview pass, the start row of the next page is recorded so that a later
            ' range print can jump to it.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            If Not pagePreViewFlg Then

                ' In a real print, another page follows unless a page range is active and its last
                ' page has just been printed. In that case the job ends early and the counters
                ' reset for the next job.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse Not il_page > e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' Ending a range print stores il_page as il_totalpage and resets key, il_page
                    ' and printStart.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If

            End If
        Else
            ' All rows are printed, so the counters are reset for the next job.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Clearing pagePreViewFlg after the first complete pass stops later passes from
            ' appending duplicate start rows to pageStartKey.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
