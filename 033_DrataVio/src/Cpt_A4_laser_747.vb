' Prints shipping labels on A4 sheets, one database row per page. ue_query must run first: it
' fills ds with the label rows, sets the margins and loads any extra drawing elements from
' fixyprint.xml into fixprintdata. pd_PrintPage then draws the current row through a c_listdraw
' helper, plus GrapeCity barcode and QR images drawn straight onto the page Graphics. Most fields
' are drawn at a base position and again shifted left by xoffset, and mode748 repeats them yoffset
' further down. key, il_page, pageStartKey, pagePreViewFlg and printStart carry paging state
' between PrintPage calls, so a preview pass can record where each page starts.
Imports System.Drawing.Printing
Imports GrapeCity.Win.BarCode
Imports GrapeCity.Win.BarCode.ValueType
Imports cmn
Imports cmn.cmnModule
Public Class Cpt_A4_laser_747
    ''' <summary>
    ''' Holds the label rows that ue_query loads. pd_PrintPage reads them from Tables(0) in query
    ''' order, indexed by key.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to print. It moves forward one row per page and is
    ''' reset to 0 once the last row is printed or the requested range ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number. It restarts at 1 after each finished run and is set to FromPage when a
    ''' page range starts part way in.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page. It takes il_page's value only when printing stops.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Starting row index of each page, recorded during preview. Element n is the first row of page
    ''' n+1, which lets a range print jump straight to a later page's row.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True while the first, previewing pass runs. The page that prints the last row clears it, and
    ''' after that pageStartKey is no longer extended.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the FromPage jump in pd_PrintPage happen only once per run. It is cleared after each
    ''' page of a ranged print and set again when printing stops.
    ''' </summary>
    Dim printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Both margins are stored as passed to ue_query. DrawImage adds them directly in millimetres,
    ''' while the c_listdraw helper receives them divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Selects the "162" fixed-layout entries instead of "163" and turns on the second copy of each
    ''' label, drawn yoffset lower.
    ''' </summary>
    Public mode748 As Boolean = True         '(btype 1:748 2:752

    ''' <summary>
    ''' Each entry is a 10-element string array built in ue_query (prtno, x, y, x1, y1, wid, heig,
    ''' syurui, moji, mojisize). pd_PrintPage replays these entries on every label.
    ''' </summary>
    Dim fixprintdata As New Generic.List(Of String())

    ''' <summary>
    ''' Loads the print data. With test_flg it builds one sample row of placeholder values plus the
    ''' current company's details; otherwise it reads the current user's queued shipment rows. It
    ''' then loads the fixed layout entries that match mode748.
    ''' </summary>
    Public Overloads Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim la_sqlcmd As String
        leftmargin = leftm
        topmargin = topm
        la_sqlcmd = ""

        ' Emptying ds first keeps a failed or empty query from leaving rows from an earlier call
        ' to be printed again.
        ds.Clear()

        ' The test query selects only literals and company columns from m_company. The single
        ' company row therefore yields exactly one sample label showing every optional field,
        ' since all the *_print_kbn and print_flg values are '1'.
        If test_flg Then
            la_sqlcmd = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            la_sqlcmd += "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            la_sqlcmd += "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            la_sqlcmd += "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            la_sqlcmd += "getdate() kibo_dt, 10 kibo_jikan, '1' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn, " & vbCrLf
            la_sqlcmd += "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            la_sqlcmd += "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            la_sqlcmd += "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            la_sqlcmd += "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax," & vbCrLf
            la_sqlcmd += "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name,"
            ' In the sample row, a missing coolreito_reizokbn becomes 1. The live query defaults
            ' it to 0.
            la_sqlcmd += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,1) coolreito_reizokbn , " & vbCrLf
            la_sqlcmd += "kok1,kok2,kok3,kok4,kokname1,kokname2,'60' yprisize " & vbCrLf
            la_sqlcmd += " From m_company "
            ' Doubling single quotes keeps a quote inside the company code from ending the SQL
            ' literal early.
            la_sqlcmd += " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else
            ' Builds one row per queued KronekoB2 entry. Each row is joined to its order header
            ' (Buy) for the client side and to the matching order line (Buy_detail, by row_no) for
            ' the recipient, products and amounts.
            la_sqlcmd = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            la_sqlcmd += "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            la_sqlcmd += "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf
            la_sqlcmd += "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            la_sqlcmd += "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            la_sqlcmd += "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            la_sqlcmd += "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            la_sqlcmd += "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            la_sqlcmd += "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            la_sqlcmd += "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            la_sqlcmd += "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            la_sqlcmd += "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            la_sqlcmd += "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If any of the three daihiki_Syoname columns is non-empty, those names replace the
            ' order-line product names, the quantities become '0' (so no " × n" is printed) and
            ' all three print flags become '1'. Otherwise the order-line values and each product's
            ' own print_flg are used.
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            la_sqlcmd += "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            la_sqlcmd += "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            la_sqlcmd += "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            la_sqlcmd += "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbCrLf
            la_sqlcmd += "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbCrLf
            ' Tax is taken from daihiki_amount when present, else from the sum of syohin_amount1-3
            ' plus soryo with nulls as 0. With tax_kbn '1' the amount already contains tax, so tax
            ' = amount - amount/(rate+1); for example 1100 at rate 0.1 gives 1100 - 1000 = 100.
            ' For any other tax_kbn, tax = amount * rate, so 1000 gives 100. Both results pass
            ' through dbo.hasusyori with hasusyori_kbn.
            la_sqlcmd += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            la_sqlcmd += " ( ( KronekoB2.daihiki_amount ) "
            la_sqlcmd += "  / (m_company.tax_rates + 1))) else "
            la_sqlcmd += " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            la_sqlcmd += "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            la_sqlcmd += " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            la_sqlcmd += "  / (m_company.tax_rates + 1))) else "
            la_sqlcmd += " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            la_sqlcmd += "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' The cash-on-delivery total uses the same amount source. With tax_kbn '1' it is the
            ' amount unchanged; otherwise the amount plus the rounded tax, so 1000 at rate 0.1
            ' becomes 1100.
            la_sqlcmd += "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            la_sqlcmd += " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            la_sqlcmd += " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            la_sqlcmd += "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            la_sqlcmd += " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            la_sqlcmd += " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            la_sqlcmd += " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            la_sqlcmd += "  * (m_company.tax_rates ))) end end daibiki_amount , "
            la_sqlcmd += " isnull(coolreito_reizokbn,0) coolreito_reizokbn, " & vbCrLf
            la_sqlcmd += "kok1,kok2,kok3,kok4,kokname1,kokname2, yprisize " & vbCrLf
            ' All joins are LEFT OUTER. A KronekoB2 row without a matching Buy or Buy_detail still
            ' appears, with nulls in those columns, which the later BlankCheckValue calls have to
            ' absorb.
            la_sqlcmd += "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            la_sqlcmd += "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            la_sqlcmd += "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            la_sqlcmd += "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            la_sqlcmd += "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            la_sqlcmd += "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            la_sqlcmd += "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            la_sqlcmd += "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            la_sqlcmd += "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            la_sqlcmd += "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            la_sqlcmd += "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            la_sqlcmd += "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added with a comma (cross join). The WHERE clause narrows it to the
            ' current company, so each shipment row gets exactly that company's columns.
            la_sqlcmd += "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the database login running the query (SYSTEM_USER) and of the
            ' current gs_dentype are printed.
            la_sqlcmd += "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            la_sqlcmd += "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no order is the page order, and pageStartKey positions refer to it.
            la_sqlcmd += "ORDER BY KronekoB2.auto_no"
        End If

        ' On failure ds stays empty, and fixprintdata keeps whatever an earlier call loaded.
        If MySqlSelect(la_sqlcmd, ds, True) = False Then
            Exit Sub
        End If

        ' Picks which prtno group of fixyprint.xml applies: "162" when mode748 is set, otherwise
        ' "163".
        Dim fixname As String = "163"
        If mode748 Then fixname = "162"

        '固定帳票データの取得
        Try
            ' Any error while reading the XML is swallowed. Entries already added before the error
            ' stay in fixprintdata, and printing goes ahead with them.
            Dim fixds As DataSet
            ' fixprintdata is cleared only inside this branch, so when the file is absent, entries
            ' from an earlier call remain in use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixyprint.xml") Then
                fixprintdata.Clear()
                fixds = New DataSet
                fixds = New DataSet
                fixds.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixyprint.xml")
                If fixds.Tables.Count > 0 Then
                    For Each fixrow As DataRow In fixds.Tables(0).Rows
                        If BlankCheckValue(fixrow("prtno"), TypeS.Str).ToString = fixname Then
                            ' Column order here must match the indexes pd_PrintPage reads: 1-4
                            ' coordinates, 5-6 width/height, 7 element kind, 8 text, 9 text size.
                            Dim st(9) As String
                            st(0) = BlankCheckValue(fixrow("prtno"), TypeS.Str).ToString
                            st(1) = BlankCheckValue(fixrow("x"), TypeS.Str).ToString
                            st(2) = BlankCheckValue(fixrow("y"), TypeS.Str).ToString
                            st(3) = BlankCheckValue(fixrow("x1"), TypeS.Str).ToString
                            st(4) = BlankCheckValue(fixrow("y1"), TypeS.Str).ToString
                            st(5) = BlankCheckValue(fixrow("wid"), TypeS.Str).ToString
                            st(6) = BlankCheckValue(fixrow("heig"), TypeS.Str).ToString
                            st(7) = BlankCheckValue(fixrow("syurui"), TypeS.Str).ToString
                            st(8) = BlankCheckValue(fixrow("moji"), TypeS.Str).ToString
                            st(9) = BlankCheckValue(fixrow("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(st)
                        End If
                    Next
                End If
                fixds.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one label for the row at key, then decides whether another page follows. During the
    ''' preview pass it also records each page's starting row, and on a later ranged print it starts
    ''' from the row saved for FromPage.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim row As System.Data.DataRow
        Dim list As c_listdraw
        Dim string_ As String
        Dim d As String
        Dim wstr As String
        Dim yminus As Decimal
        Dim xminus As Decimal
        Dim xaddspace As Decimal = 0
        Dim dpheight As Decimal
        Dim dpwidth As Decimal
        Dim labelcnt As Integer = 1
        Dim ContinueY As Integer
        Dim linecount As Integer = 1

        ' Page 1 always starts at row 0. Seeding the list on the first preview page keeps indexes
        ' aligned so that pageStartKey(n-1) is page n's start.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' Only on the first page of a ranged print starting after page 1. For example, FromPage 3
        ' sets key to pageStartKey(2) and il_page to 3, which relies on an earlier preview pass
        ' having filled pageStartKey.
        If e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages And _
      e.PageSettings.PrinterSettings.FromPage > 1 And _
      printStart = True Then
            ContinueY = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(ContinueY - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' DrawImage calls below therefore use millimetres directly, which is why they scale x and
        ' y by 10.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        list = New c_listdraw
        list.list = e

        string_ = "ＭＳ ゴシック"
        ' string_ keeps the default font name unless GetIniFile supplies one, and an empty result
        ' falls back to the same default.
        GetIniFile("OKURIJOU", "okuri_font", string_)
        If string_ = "" Then
            string_ = "ＭＳ ゴシック"
        End If
        list.SetFontType(string_)

        d = ""
        wstr = ""
        yminus = Me.topmargin
        xminus = Me.leftmargin
        ' The helper's coordinates are one tenth of the millimetre values used by DrawImage. A
        ' left margin of 5 therefore becomes 0.5 for setmargin, while DrawImage still adds the raw
        ' 5.
        yminus = yminus / 10
        xminus = xminus / 10
        list.setmargin(xminus, yminus)
        xaddspace = 0

        ' The label origin starts slightly up and left, at x = -0.2 and y = -0.4 in helper units
        ' (-2 mm and -4 mm on the page).
        dpheight = CDec(-4) / CDec(10)
        dpwidth = CDec(-2) / CDec(10)
        labelcnt = 1
        Dim x As Decimal = dpwidth
        Dim y As Decimal = dpheight
        ' Reset per page. It keeps the 1 unless the end-of-print branch copies il_page into it.
        il_totalpage = 1
        Dim i As Integer = key
        linecount = 1
        ' With labelcnt at 1, only the first row from key is drawn. On the next iteration
        ' linecount is 2, so the loop exits and the page ends.
        For i = key To ds.Tables(0).Rows.Count - 1
            row = ds.Tables(0).Rows(i)

            If linecount <= labelcnt Then
            Else
                '矩数を超えたため抜ける
                Exit For
            End If

            Dim toiawase As String = ""
            Dim tokui As String = ""
            Dim kibo_jikan As String = ""
            Dim ypri_tel As String = "             "
            Dim tax_str As String = ""

            ' tax_str stays empty if tax is null or not convertible. The lower tax text and the QR
            ' string then get an empty value instead of stopping the page.
            Try
                tax_str = Convert.ToInt64(row("tax")).ToString("#,##0")
            Catch ex As Exception

            End Try

            toiawase = BlankCheckValue(row("toiawase"), TypeS.Str).ToString

            Dim xoffset As Decimal
            Dim yoffset As Decimal

            ' xoffset (-10.3) places a second copy of each field to the left. yoffset (14.8)
            ' places the mode748 copies lower; in DrawImage millimetres that is 148 mm.
            xoffset = CDec(-103) / 10
            yoffset = CDec(148) / 10

            '店舗控え(左上)
            If mode748 Then
                ' The store-copy marks appear only in the lower half, at yoffset, and only when
                ' mode748 is set.
                list.line(x + 3, y + 0.6 + yoffset, x + 6.2, y + 0.6 + yoffset, 1)
                list.line(x + 3, y + 0.8 + yoffset, x + 6.2, y + 0.8 + yoffset, 1)
                list.stringLT("店舗控え", x + 6.5, y + 0.5 + yoffset, 15, 4, _
                      0.5)

                '店舗控え(右上)
                list.line(x + 13.4, y + 0.6 + yoffset, x + 15.6, y + 0.6 + yoffset, 1)
                list.line(x + 13.4, y + 0.8 + yoffset, x + 15.6, y + 0.8 + yoffset, 1)
                list.stringLT("店舗控え", x + 16, y + 0.5 + yoffset, 15, 4, _
                      0.5)
            End If

            '問い合わせ番号
            If toiawase <> "" Then
                ' The inquiry number is split 4-4-4, so '999999999999' prints as 9999-9999-9999.
                ' Substring requires at least 12 characters.
                tokui = toiawase.Substring(0, 4) & "-" & _
                         toiawase.Substring(4, 4) & "-" & _
                         toiawase.Substring(8, 4)

                list.stringLC(tokui, x + 16.5, y + 5.9, 12, 4, _
                      0.4)
                list.stringLC(tokui, x + 16.5 + xoffset, y + 5.9, 12, 4, _
                              0.4)
                If mode748 Then
                    list.stringLC(tokui, x + 16.5, y + 5.9 + yoffset, 12, 4, _
                         0.4)
                    list.stringLC(tokui, x + 16.5 + xoffset, y + 5.9 + yoffset, 12, 4, _
                          0.4)
                End If
            End If

            '届け先郵便番号
            tokui = ""
            ' The zip gets a hyphen after its third character: '9999999' becomes 999-9999. An
            ' empty zip prints as a lone hyphen.
            tokui = Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & _
                 Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            list.stringLT(tokui, x + 11.6, y + 2.8, 8, 2.5, _
                   0.3)
            list.stringLT(tokui, x + 11.6 + xoffset, y + 2.8, 8, 2.5, _
                   0.3)
            If mode748 Then
                list.stringLT(tokui, x + 11.6, y + 2.8 + yoffset, 8, 2.5, _
                       0.3)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 2.8 + yoffset, 8, 2.5, _
                       0.3)
            End If

            '届け先TEL
            list.stringLT("TEL：" & BlankCheckValue(row("todoke_tel"), TypeS.Str).ToString, x + 13, y + 2.8, 8, 3, _
                   0.3)
            list.stringLT("TEL：" & BlankCheckValue(row("todoke_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 2.8, 8, 3, _
                   0.3)
            If mode748 Then
                list.stringLT("TEL：" & BlankCheckValue(row("todoke_tel"), TypeS.Str).ToString, x + 13, y + 2.8 + yoffset, 8, 3, _
                      0.3)
                list.stringLT("TEL：" & BlankCheckValue(row("todoke_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 2.8 + yoffset, 8, 3, _
                      0.3)
            End If

            '届け先住所
            tokui = ""
            tokui = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + _
                     BlankCheckValue(row("todoke_add2"), TypeS.Str) + vbCrLf + _
                     BlankCheckValue(row("todoke_name2"), TypeS.Str)
            list.stringLT(tokui, x + 11.6, y + 3.1, 11, 5.7, 1)
            list.stringLT(tokui, x + 11.6 + xoffset, y + 3.1, 11, 5.7, 1)
            If mode748 Then
                list.stringLT(tokui, x + 11.6, y + 3.1 + yoffset, 11, 5.7, 1)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 3.1 + yoffset, 11, 5.7, 1)
            End If

            '届け先名前
            tokui = ""
            tokui = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            ' Honorifics: "001" gives 様, "002" 御中, "003" 先生, and any other code, including empty,
            ' falls back to 様.
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    tokui += "様"
                Case "002"
                    tokui += "御中"
                Case "003"
                    tokui += "先生"
                Case Else
                    tokui += "様"
            End Select
            list.stringLT(tokui, x + 11.6, y + 4.1, 12, 5.7, 0.4)
            list.stringLT(tokui, x + 11.6 + xoffset, y + 4.1, 12, 5.7, 0.4)
            If mode748 Then
                list.stringLT(tokui, x + 11.6, y + 4.1 + yoffset, 12, 5.7, 0.4)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 4.1 + yoffset, 12, 5.7, 0.4)
            End If

            '依頼主郵便番号（通常は依頼主）
            tokui = ""
            ' When client and recipient are the same customer, irai_print_kbn decides the sender:
            ' "1" prints the client's own zip, "2" prints the company's. Any other value leaves
            ' the zip empty. When they differ, the client's zip is always used.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        tokui = Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & _
                            Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                    Case "2"
                        'coop設定：貸し出し可(自社番号に置き換え・差出人=届け先になる)
                        tokui = Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & _
                            Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                End Select
            Else
                tokui = Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & _
                  Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
            End If

            list.stringLT(tokui, x + 11.6, y + 4.6, 8, 2.5, _
                   0.3)
            list.stringLT(tokui, x + 11.6 + xoffset, y + 4.6, 8, 2.5, _
                  0.3)
            If mode748 Then
                list.stringLT(tokui, x + 11.6, y + 4.6 + yoffset, 8, 2.5, _
                    0.3)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 4.6 + yoffset, 8, 2.5, _
                      0.3)
            End If


            '依頼主TEL(次行へ移動）
            tokui = ""
            ' The same three-way choice as the zip above, applied to TEL, address block and name.
            ' Case "2" swaps in the company's phone, address and representative name without an
            ' honorific. Any other value with equal ids draws no sender details at all.
            If row("irai_id").ToString = row("todoke_id").ToString Then
                Select Case row("irai_print_kbn").ToString
                    Case "1"
                        list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13, y + 4.6, 8, 3, _
                       0.3)
                        list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6, 8, 3, _
                       0.3)
                        If mode748 Then
                            list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                            list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                        End If

                        '依頼主住所
                        tokui = BlankCheckValue(row("irai_add1"), TypeS.Str).ToString & vbCrLf & _
                              BlankCheckValue(row("irai_add2"), TypeS.Str).ToString & vbCrLf & _
                              BlankCheckValue(row("irai_name2"), TypeS.Str).ToString
                        list.stringLT(tokui, x + 11.6, y + 4.9, 11, 4.5, 1)
                        list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9, 11, 4.5, 1)
                        If mode748 Then
                            list.stringLT(tokui, x + 11.6, y + 4.9 + yoffset, 11, 4.5, 1)
                            list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9 + yoffset, 11, 4.5, 1)
                        End If

                        '依頼主名前
                        tokui = ""
                        tokui = BlankCheckValue(row("irai_name"), TypeS.Str).ToString
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str).ToString
                            Case "001"
                                tokui += "様"
                            Case "002"
                                tokui += "御中"
                            Case "003"
                                tokui += "先生"
                            Case Else
                                tokui += "様"
                        End Select

                        list.stringLT(tokui, x + 11.6, y + 5.9, 12, 4.5, 0.4)
                        list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9, 12, 4.5, 0.4)
                        If mode748 Then
                            list.stringLT(tokui, x + 11.6, y + 5.9 + yoffset, 12, 4.5, 0.4)
                            list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9 + yoffset, 12, 4.5, 0.4)
                        End If

                    Case "2"
                        'coop設定：貸し出し可(自社番号に置き換え・差出人=届け先になる)
                        list.stringLT("TEL：" & BlankCheckValue(row("company_tel"), TypeS.Str).ToString, x + 13, y + 4.6, 8, 3, _
                       0.3)
                        list.stringLT("TEL：" & BlankCheckValue(row("company_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6, 8, 3, _
                       0.3)
                        If mode748 Then
                            list.stringLT("TEL：" & BlankCheckValue(row("company_tel"), TypeS.Str).ToString, x + 13, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                            list.stringLT("TEL：" & BlankCheckValue(row("company_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                        End If

                        '依頼主住所
                        tokui = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + _
                              BlankCheckValue(row("company_add2"), TypeS.Str) + vbCrLf + _
                              BlankCheckValue(row("company_name"), TypeS.Str)
                        list.stringLT(tokui, x + 11.6, y + 4.9, 11, 4.5, 1)
                        list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9, 11, 4.5, 1)
                        If mode748 Then
                            list.stringLT(tokui, x + 11.6, y + 4.9 + yoffset, 11, 4.5, 1)
                            list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9 + yoffset, 11, 4.5, 1)
                        End If

                        '依頼主名前
                        tokui = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                        list.stringLT(tokui, x + 11.6, y + 5.9, 12, 4.5, 0.4)
                        list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9, 12, 4.5, 0.4)
                        If mode748 Then
                            list.stringLT(tokui, x + 11.6, y + 5.9 + yoffset, 12, 4.5, 0.4)
                            list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9 + yoffset, 12, 4.5, 0.4)
                        End If
                End Select
            Else
                list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13, y + 4.6, 8, 3, _
                       0.3)
                list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6, 8, 3, _
                       0.3)
                If mode748 Then
                    list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                    list.stringLT("TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString, x + 13 + xoffset, y + 4.6 + yoffset, 8, 3, _
                           0.3)
                End If
                '依頼主住所
                tokui = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                      BlankCheckValue(row("irai_add2"), TypeS.Str) + vbCrLf + _
                      BlankCheckValue(row("irai_name2"), TypeS.Str)
                list.stringLT(tokui, x + 11.6, y + 4.9, 11, 4.5, 1)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9, 11, 4.5, 1)
                If mode748 Then
                    list.stringLT(tokui, x + 11.6, y + 4.9 + yoffset, 11, 4.5, 1)
                    list.stringLT(tokui, x + 11.6 + xoffset, y + 4.9 + yoffset, 11, 4.5, 1)
                End If

                '依頼主名前
                tokui = ""
                tokui = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str).ToString
                    Case "001"
                        tokui += "様"
                    Case "002"
                        tokui += "御中"
                    Case "003"
                        tokui += "先生"
                    Case Else
                        tokui += "様"
                End Select

                list.stringLT(tokui, x + 11.6, y + 5.9, 12, 4.5, 0.4)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9, 12, 4.5, 0.4)
                If mode748 Then
                    list.stringLT(tokui, x + 11.6, y + 5.9 + yoffset, 12, 4.5, 0.4)
                    list.stringLT(tokui, x + 11.6 + xoffset, y + 5.9 + yoffset, 12, 4.5, 0.4)
                End If
            End If


            '商品名
            tokui = ""
            If row("print_flg1").ToString = "1" Then
                tokui = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
            End If

            If row("print_flg2").ToString = "1" Then
                tokui = tokui + vbCrLf + BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
            End If

            If row("print_flg3").ToString = "1" Then
                tokui = tokui + vbCrLf + BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
            End If
            '2018/01変更前の左上商品区分が欠番のため削除（箱数へ移行）

            list.stringLT(tokui, x + 11.6, y + 6.4, 11, 5.5, 0.7)
            list.stringLT(tokui, x + 11.6 + xoffset, y + 6.4, 11, 5.5, 0.7)
            If mode748 Then
                list.stringLT(tokui, x + 11.6, y + 6.4 + yoffset, 11, 5.5, 0.7)
                list.stringLT(tokui, x + 11.6 + xoffset, y + 6.4 + yoffset, 11, 5.5, 0.7)
            End If

            '箱数
            If BlankCheckValue(row("kogutisu"), TypeS.Num) > 0 Then
                ' A package count of 2 prints as "2" above "個口" on two lines. A zero or negative
                ' count prints nothing.
                tokui = BlankCheckValue(row("kogutisu"), TypeS.Num).ToString + vbCrLf + "個口"
            Else
                tokui = ""
            End If

            list.stringLT(tokui, x + 17.2, y + 6.4, 11, 0.9, 0.7)
            list.stringLT(tokui, x + 17.2 + xoffset, y + 6.4, 11, 0.9, 0.7)
            If mode748 Then
                list.stringLT(tokui, x + 17.2, y + 6.4 + yoffset, 11, 0.9, 0.7)
                list.stringLT(tokui, x + 17.2 + xoffset, y + 6.4 + yoffset, 11, 0.9, 0.7)
            End If

            '配送日
            tokui = ""
            ' The desired delivery date prints as MM/dd, only when haitatu_print_kbn is "1" and
            ' kibo_dt is non-empty. In VB, comparing a string to Nothing treats Nothing as an
            ' empty string.
            If row("haitatu_print_kbn").ToString = "1" Then
                If row("kibo_dt").ToString <> Nothing Then
                    Dim dt As Date = Convert.ToDateTime(row("kibo_dt"))
                    list.stringLT(dt.ToString("MM/dd"), x + 16.8, y + 7.9, 10, 1.27, 0.3)
                    list.stringLT(dt.ToString("MM/dd"), x + 16.8 + xoffset, y + 7.9, 10, 1.27, 0.3)
                    If mode748 Then
                        list.stringLT(dt.ToString("MM/dd"), x + 16.8, y + 7.9 + yoffset, 10, 1.27, 0.3)
                        list.stringLT(dt.ToString("MM/dd"), x + 16.8 + xoffset, y + 7.9 + yoffset, 10, 1.27, 0.3)
                    End If
                End If
            End If

            '時間帯
            If row("kibo_jikan").ToString <> Nothing Then
                ' kibo_jikan is truncated with Int and mapped in two-hour bands, so 14 or 15
                ' prints 14～16時. Values outside 1-21, such as 0, print 希望なし. A non-numeric or
                ' empty value prints nothing.
                If IsNumeric(row("kibo_jikan").ToString) Then
                    Dim 時間 = Int(row("kibo_jikan").ToString)
                    If 時間 >= 1 AndAlso 時間 <= 11 Then
                        kibo_jikan = "午前中"
                    ElseIf 時間 >= 12 AndAlso 時間 <= 13 Then
                        kibo_jikan = "12～14時"
                    ElseIf 時間 >= 14 AndAlso 時間 <= 15 Then
                        kibo_jikan = "14～16時"
                    ElseIf 時間 >= 16 AndAlso 時間 <= 17 Then
                        kibo_jikan = "16～18時"
                    ElseIf 時間 >= 18 AndAlso 時間 <= 19 Then
                        kibo_jikan = "18～20時"
                    ElseIf 時間 >= 20 AndAlso 時間 <= 21 Then
                        kibo_jikan = "20～21時"
                    Else
                        kibo_jikan = "希望なし"
                    End If

                    list.stringLT(kibo_jikan, x + 10 + 9, y + 7.9, 10, 1.5, 0.3)
                    list.stringLT(kibo_jikan, x + 10 + 9 + xoffset, y + 7.9, 10, 1.5, 0.3)
                    If mode748 Then
                        list.stringLT(kibo_jikan, x + 10 + 9, y + 7.9 + yoffset, 10, 1.5, 0.3)
                        list.stringLT(kibo_jikan, x + 10 + 9 + xoffset, y + 7.9 + yoffset, 10, 1.5, 0.3)
                    End If
                End If
            End If

            'クール指定
            tokui = ""
            ' cool_kbn "1" or "2" draws a filled box with white vertical text at the side and a
            ' smaller filled badge near the top left. Any other value draws no temperature mark.
            Select Case row("cool_kbn").ToString
                Case "1"
                    list.wakufill(x + 10.5, y + 4.5, 0.6, 2.6)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("チ", x + 10.5, y + 4.6, 12, 0.5, 1)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("ル", x + 10.5, y + 5.6, 12, 0.5, 1)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("ド", x + 10.5, y + 6.6, 12, 0.5, 1)

                    list.wakufill(x + 3.7, y + 1.9, 1.4, 0.6)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("ﾁﾙﾄﾞ", x + 3.9, y + 2, 12, 1.5, 1)
                    If mode748 Then
                        list.wakufill(x + 10.5, y + 4.5 + yoffset, 0.6, 2.6)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("チ", x + 10.5, y + 4.6 + yoffset, 12, 0.5, 1)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("ル", x + 10.5, y + 5.6 + yoffset, 12, 0.5, 1)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("ド", x + 10.5, y + 6.6 + yoffset, 12, 0.5, 1)

                        list.wakufill(x + 3.7, y + 1.9 + yoffset, 1.4, 0.6)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("ﾁﾙﾄﾞ", x + 3.9, y + 2 + yoffset, 12, 1.5, 1)
                    End If
                Case "2"
                    list.wakufill(x + 10.5, y + 4.5, 0.6, 2.6)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("冷", x + 10.5, y + 4.6, 12, 1.5, 1)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("凍", x + 10.5, y + 6.6, 12, 1.5, 1)

                    list.wakufill(x + 3.7, y + 1.9, 1.4, 0.6)
                    list.setbrushColor(System.Drawing.Brushes.White)
                    list.stringLT("冷凍", x + 3.9, y + 2, 12, 1.5, 1)
                    If mode748 Then
                        list.wakufill(x + 10.5, y + 4.5 + yoffset, 0.6, 2.6)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("冷", x + 10.5, y + 4.6 + yoffset, 12, 1.5, 1)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("凍", x + 10.5, y + 6.6 + yoffset, 12, 1.5, 1)

                        list.wakufill(x + 3.7, y + 1.9 + yoffset, 1.4, 0.6)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT("冷凍", x + 3.9, y + 2 + yoffset, 12, 1.5, 1)
                    End If
            End Select

            '摘要/のし
            tokui = ""
            ' Remarks print first and the gift-wrap name goes on the next line. If only the latter
            ' is enabled, the text begins with a blank line.
            If row("tekiyo_print_kbn").ToString = "1" Then
                tokui += BlankCheckValue(row("tekiyo"), TypeS.Str)
            End If
            If row("nosi_print_kbn").ToString = "1" Then
                tokui = tokui + vbCrLf + BlankCheckValue(row("nosi"), TypeS.Str)
            End If
            list.stringLT(tokui, x + 12, y + 7.3, 8, 8, 0.5)
            list.stringLT(tokui, x + 12 + xoffset, y + 7.3, 8, 8, 0.5)
            If mode748 Then
                list.stringLT(tokui, x + 12, y + 7.3 + yoffset, 8, 8, 0.5)
                list.stringLT(tokui, x + 12 + xoffset, y + 7.3 + yoffset, 8, 8, 0.5)
            End If

            'プリズムサイズ
            list.stringLT(BlankCheckValue(row("yprisize"), TypeS.Str).ToString, x + 12, y + 7.8, 13, 3, 0.75)
            ' yprisize comes straight from the query (a literal '60' in the test data) and is
            ' printed as text.
            list.stringLT(BlankCheckValue(row("yprisize"), TypeS.Str).ToString, x + 12 + xoffset, y + 7.8, 13, 3, 0.75)
            If mode748 Then
                list.stringLT(BlankCheckValue(row("yprisize"), TypeS.Str).ToString, x + 12, y + 7.8 + yoffset, 13, 3, 0.75)
                list.stringLT(BlankCheckValue(row("yprisize"), TypeS.Str).ToString, x + 12 + xoffset, y + 7.8 + yoffset, 13, 3, 0.75)
            End If

            '伝票番号
            tokui = ""
            ' The receipt number joins order number and line sort number, so Denno 999999 and
            ' sort_no 99 give 受付番号:999999-99.
            tokui = "受付番号:" + row("Denno").ToString + "-" + row("sort_no").ToString
            '送り状番号
            If BlankCheckValue(row("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                list.stringLT(tokui, x + 16.5, y + 5, 12, 4, 0.4)
                list.stringLT(tokui, x + 16.5 + xoffset, y + 5, 12, 4, 0.4)
            End If
            If mode748 Then
                list.stringLT(tokui, x + 16.5, y + 5 + yoffset, 12, 4, 0.4)
                list.stringLT(tokui, x + 16.5 + xoffset, y + 5 + yoffset, 12, 4, 0.4)
            End If

            '代引き金額
            Try
                ' A null or non-numeric daibiki_amount throws inside this Try, which silently
                ' skips the amount, including any copies not yet drawn.
                list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 18.3, y + 6.85, 1.7, 0.4, 9)
                list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 18.3 + xoffset, y + 6.85, 1.7, 0.4, 9)
                If mode748 Then
                    list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 18.3, y + 6.85 + yoffset, 1.7, 0.4, 9)
                    list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 18.3 + xoffset, y + 6.85 + yoffset, 1.7, 0.4, 9)
                End If
            Catch ex As Exception

            End Try
            'バーコード位置用文字列作成 64ml
            Dim skts As String
            ' The sort code is drawn as an NW7 barcode with a check digit and a human-readable
            ' caption. Empty codes produce no barcode.
            If BlankCheckValue(row("siwake_cd").ToString, TypeS.Str) = "" Then
                skts = ""
            Else
                skts = row("siwake_cd").ToString
            End If

            If skts <> "" Then
                Dim gc As New GrapeCity.Win.BarCode.GcBarCode
                gc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                gc.Unit = Unit.Millimeter
                gc.BarSize = New BarSize(35, 10)
                gc.MessageFont = New Font("ＭＳ ゴシック", 10)
                gc.CheckDigit = True
                gc.Message = True
                gc.MessageVal = ""
                ' The literal placeholder XXXXXX cannot be encoded as NW7 data, so it is printed
                ' as the barcode value "00" instead.
                If skts = "XXXXXX" Then
                    gc.Value = "00"
                    gc.MessageVal = "00"
                Else
                    gc.Value = skts
                    gc.MessageVal = skts
                End If
                ' The metafile is drawn straight onto the page in millimetres, bypassing the
                ' helper's margins. With x = -0.2 and a left margin of 5, the image lands at -2 +
                ' 5 + 111 = 114 mm.
                Dim img As Image = gc.CreateMetafile

                'barcode 比較せず
                e.Graphics.DrawImage(img, CSng(x * 10 + Me.leftmargin) + 111, CSng(y * 10 + Me.topmargin) + 15, 40, 12.2F)
                If mode748 Then
                    e.Graphics.DrawImage(img, CSng(x * 10 + Me.leftmargin) + 111, CSng(y * 10 + Me.topmargin) + 15 + CSng(yoffset * 10), 40, 12.2F)
                End If
                img.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If

            '仕訳コードの表示
            If BlankCheckValue(row("siwake_cd").ToString, TypeS.Str) = "" Then
                skts = ""
            Else
                skts = row("siwake_cd").ToString
            End If
            If skts <> "" Then
                Dim g1 As String
                Dim g2 As String
                Dim g3 As String

                ' The sort code is shown as three 2-character groups, so 196203 prints as
                ' 19-62-03. This requires at least six characters.
                g1 = skts.Substring(0, 2)
                g2 = skts.Substring(2, 2)
                g3 = skts.Substring(4, 2)


                list.stringLT(g1 & "-" & g2 & "-" & g3, x + 1.2, y + 2, 14, 3, 0.7)
                If mode748 Then
                    list.stringLT(g1 & "-" & g2 & "-" & g3, x + 1.2, y + 2 + yoffset, 14, 3, 0.7)
                End If
            End If


            If toiawase <> "" Then
                '問い合わせ番号バーコード
                Dim gc As New GrapeCity.Win.BarCode.GcBarCode
                gc.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                ' The inquiry number is encoded as Code39 with no check digit, wrapped with the
                ' letter "A" at both ends.
                gc.Value = "A" & row("toiawase").ToString & "A"
                gc.Unit = Unit.Millimeter
                gc.CheckDigit = False
                gc.MessageFont = New Font("ＭＳ ゴシック", 10)
                gc.Message = True
                gc.BarSize = New BarSize(45, 12.2)
                Dim img As Image = gc.CreateMetafile
                ' The barcode is drawn at the base position and again xoffset*10 mm to the left
                ' (103 mm). The lower pair is added when mode748 is set.
                e.Graphics.DrawImage(img, CSng(x * 10) + 157 + CSng(Me.leftmargin), CSng(y * 10) + 15 + CSng(Me.topmargin), 45, 12.2F)
                e.Graphics.DrawImage(img, CSng(x * 10) + 157 + CSng(Me.leftmargin) + CSng(xoffset * 10), CSng(y * 10) + 15 + CSng(Me.topmargin), 45, 12.2F)
                If mode748 Then
                    e.Graphics.DrawImage(img, CSng(x * 10) + 157 + CSng(Me.leftmargin), CSng(y * 10) + 15 + CSng(Me.topmargin) + CSng(yoffset * 10), 45, 12.2F)
                    e.Graphics.DrawImage(img, CSng(x * 10) + 157 + CSng(Me.leftmargin) + CSng(xoffset * 10), CSng(y * 10) + 15 + CSng(Me.topmargin) + CSng(yoffset * 10), 45, 12.2F)
                End If
                img.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If

            ' 出荷支社
            d = ""
            ' The shipping-branch text is printed only when all four kok parts are non-empty, as
            ' kok1-kok2-kok3-kok4. d keeps this text for reuse next to the customer-code QR below.
            If BlankCheckValue(row("kok1"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok2"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok3"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok4"), TypeS.Str).ToString <> "" Then
                d = BlankCheckValue(row("kok1"), TypeS.Str).ToString & "-" & BlankCheckValue(row("kok2"), TypeS.Str).ToString & "-" & BlankCheckValue(row("kok3"), TypeS.Str).ToString & "-" & BlankCheckValue(row("kok4"), TypeS.Str).ToString
                list.stringLT(d, x + 13.7, y + 9, 6.5, 5, 0.2)
                If mode748 Then
                    list.stringLT(d, x + 13.7, y + 9 + yoffset, 6.5, 5, 0.2)
                End If
            End If

            ' Once today reaches the fixed cutoff date, this branch only overprints two areas of
            ' the left copy with runs of 600 asterisks, centred and clipped by stringCC. The
            ' detailed lower block in the Else branch is not drawn.
            If Date.Today.Date >= Convert.ToDateTime("2016/2/1").Date Then
                Dim ydoccode As String = New String("*", 600)
                list.stringCC(ydoccode, x + 11.2 + xoffset + 0.5, y + 9.4, 18.5, 3, 12)
                list.stringCC(ydoccode, x + 11.2 + xoffset + 0.5, y + 12.4, 14.5, 1.8, 12)
            Else
                ' This block repeats inquiry number, receipt number, recipient, sender,
                ' temperature mark, products and amounts in a smaller layout lower on the label,
                ' using the same client/company choice rules as the upper block.
                If toiawase <> "" Then
                    tokui = toiawase.Substring(0, 4) & "-" & _
                             toiawase.Substring(4, 4) & "-" & _
                             toiawase.Substring(8, 4)
                    list.stringLC(tokui, x + 15, y + 11.9, 9, 5, 0.4)
                    list.stringLC(tokui, x + 16.5 + xoffset, y + 11.85, 9, 5, 0.4)
                    If mode748 Then
                        list.stringLC(tokui, x + 15, y + 11.9 + yoffset, 9, 5, 0.4)
                        list.stringLC(tokui, x + 16.5 + xoffset, y + 11.85 + yoffset, 9, 5, 0.4)
                    End If
                End If

                '送り状番号
                tokui = ""
                tokui = "受付番号:" + row("Denno").ToString + "-" + row("sort_no").ToString
                If BlankCheckValue(row("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    list.stringLT(tokui, x + 1.3, y + 11.85, 12, 4, 0.4)
                End If
                If mode748 Then
                    list.stringLT(tokui, x + 1.3, y + 11.85 + yoffset, 12, 4, 0.4)
                End If
                '届け先郵便番号
                tokui = ""
                tokui = Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) & "-" & _
                     Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)

                tokui += "　TEL：" & BlankCheckValue(row("todoke_tel"), TypeS.Str).ToString
                list.stringLT(tokui, x + 11.2, y + 10.4, 6.5, 4.2, 0.3)
                list.stringLT(tokui, x + 11.2 + xoffset + 0.5, y + 10.4 - 0.2, 6.5, 4.2, 0.3)
                If mode748 Then
                    list.stringLT(tokui, x + 11.2, y + 10.4 + yoffset, 6.5, 4.2, 0.3)
                    list.stringLT(tokui, x + 11.2 + xoffset + 0.5, y + 10.4 - 0.2 + yoffset, 6.5, 4.2, 0.3)
                End If
                '届け先住所
                tokui = ""
                tokui = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + _
                         BlankCheckValue(row("todoke_add2"), TypeS.Str) + vbCrLf + _
                         BlankCheckValue(row("todoke_name2"), TypeS.Str) + vbCrLf + _
                         BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        tokui += "様"
                    Case "002"
                        tokui += "御中"
                    Case "003"
                        tokui += "先生"
                    Case Else
                        tokui += "様"
                End Select
                list.stringLT(tokui, x + 11.2, y + 10.7, 6.5, 4.2, 1)
                list.stringLT(tokui, x + 11.2 + xoffset + 0.5, y + 10.7 - 0.2, 6.5, 4.2, 1)
                If mode748 Then
                    list.stringLT(tokui, x + 11.2, y + 10.7 + yoffset, 6.5, 4.2, 1)
                    list.stringLT(tokui, x + 11.2 + xoffset + 0.5, y + 10.7 - 0.2 + yoffset, 6.5, 4.2, 1)
                End If
                '依頼主郵便番号
                tokui = ""
                ' Zip and TEL share one line here, separated by a full-width space. With equal ids
                ' and an irai_print_kbn other than "1" or "2", the line stays empty.
                If row("irai_id").ToString = row("todoke_id").ToString Then
                    Select Case row("irai_print_kbn").ToString
                        Case "1"
                            tokui = Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & _
                                Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                            tokui += "　TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString
                        Case "2"
                            'coop設定：貸し出し可(自社番号に置き換え・差出人=届け先になる
                            tokui = Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) & "-" & _
                               Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)

                            tokui += "　TEL：" & BlankCheckValue(row("company_tel"), TypeS.Str).ToString
                    End Select
                Else
                    tokui = Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) & "-" & _
                      Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                    tokui += "　TEL：" & BlankCheckValue(row("irai_tel"), TypeS.Str).ToString
                End If
                list.stringLT(tokui, x + 15.9, y + 10.4, 6.5, 4.2, 0.3)
                list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.4 - 0.2, 6.5, 4.2, 0.3)
                If mode748 Then
                    list.stringLT(tokui, x + 15.9, y + 10.4 + yoffset, 6.5, 4.2, 0.3)
                    list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.4 - 0.2 + yoffset, 6.5, 4.2, 0.3)
                End If
                '依頼主住所
                tokui = ""
                If row("irai_id").ToString = row("todoke_id").ToString Then
                    Select Case row("irai_print_kbn").ToString
                        Case "1"
                            tokui = BlankCheckValue(row("irai_add1"), TypeS.Str).ToString & vbCrLf & _
                                BlankCheckValue(row("irai_add2"), TypeS.Str).ToString & vbCrLf & _
                                BlankCheckValue(row("irai_name2"), TypeS.Str).ToString & vbCrLf & _
                                BlankCheckValue(row("irai_name"), TypeS.Str).ToString & " "
                            Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    tokui += "様"
                                Case "002"
                                    tokui += "御中"
                                Case "003"
                                    tokui += "先生"
                                Case Else
                                    tokui += "様"
                            End Select
                            list.stringLT(tokui, x + 15.9, y + 10.7, 6.5, 4.2, 1)
                            list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2, 6.5, 3.8, 1)
                            If mode748 Then
                                list.stringLT(tokui, x + 15.9, y + 10.7 + yoffset, 6.5, 4.2, 1)
                                list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2 + yoffset, 6.5, 3.8, 1)
                            End If
                        Case "2"
                            'coop設定：貸し出し可(自社番号に置き換え・差出人=届け先になる
                            tokui = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + _
                                    BlankCheckValue(row("company_add2"), TypeS.Str) + vbCrLf + _
                                    BlankCheckValue(row("company_name"), TypeS.Str) + vbCrLf + _
                                    BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "
                            list.stringLT(tokui, x + 15.9, y + 10.7, 6.5, 4.2, 1)
                            list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2, 6.5, 3.8, 1)
                            If mode748 Then
                                list.stringLT(tokui, x + 15.9, y + 10.7 + yoffset, 6.5, 4.2, 1)
                                list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2 + yoffset, 6.5, 3.8, 1)
                            End If
                    End Select
                Else
                    tokui = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + _
                                BlankCheckValue(row("irai_add2"), TypeS.Str) + vbCrLf + _
                                BlankCheckValue(row("irai_name2"), TypeS.Str) + vbCrLf + _
                                BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            tokui += "様"
                        Case "002"
                            tokui += "御中"
                        Case "003"
                            tokui += "先生"
                        Case Else
                            tokui += "様"
                    End Select
                    list.stringLT(tokui, x + 15.9, y + 10.7, 6.5, 4.2, 1)
                    list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2, 6.5, 3.8, 1)
                    If mode748 Then
                        list.stringLT(tokui, x + 15.9, y + 10.7 + yoffset, 6.5, 4.2, 1)
                        list.stringLT(tokui, x + 15.9 + xoffset + 0.6, y + 10.7 - 0.2 + yoffset, 6.5, 3.8, 1)
                    End If
                End If


                'クール指定
                tokui = ""
                ' Only the text badge is drawn in this lower area. The left copy sits 0.2 higher
                ' than the base copy, matching the -0.2 shifts used throughout this block.
                Select Case row("cool_kbn").ToString
                    Case "1"
                        tokui = "ﾁﾙﾄﾞ"
                        list.wakufill(x + 13.3, y + 9.6, 1, 0.5)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT(tokui, x + 13.35, y + 9.65, 11, 1, 0.5)

                        list.wakufill(x + 13.3 + xoffset, y + 9.6 - 0.2, 1, 0.5)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT(tokui, x + 13.35 + xoffset, y + 9.65 - 0.2, 11, 1, 0.5)
                        If mode748 Then
                            list.wakufill(x + 13.3, y + 9.6 + yoffset, 1, 0.5)
                            list.setbrushColor(System.Drawing.Brushes.White)
                            list.stringLT(tokui, x + 13.35, y + 9.65 + yoffset, 11, 1, 0.5)

                            list.wakufill(x + 13.3 + xoffset, y + 9.6 - 0.2 + yoffset, 1, 0.5)
                            list.setbrushColor(System.Drawing.Brushes.White)
                            list.stringLT(tokui, x + 13.35 + xoffset, y + 9.65 - 0.2 + yoffset, 11, 1, 0.5)
                        End If
                    Case "2"
                        tokui = "冷凍"
                        list.wakufill(x + 13.3, y + 9.6, 1, 0.5)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT(tokui, x + 13.35, y + 9.65, 11, 1, 0.5)

                        list.wakufill(x + 13.3 + xoffset, y + 9.6 - 0.2, 1, 0.5)
                        list.setbrushColor(System.Drawing.Brushes.White)
                        list.stringLT(tokui, x + 13.35 + xoffset, y + 9.65 - 0.2, 11, 1, 0.5)
                        If mode748 Then
                            list.wakufill(x + 13.3, y + 9.6 + yoffset, 1, 0.5)
                            list.setbrushColor(System.Drawing.Brushes.White)
                            list.stringLT(tokui, x + 13.35, y + 9.65 + yoffset, 11, 1, 0.5)

                            list.wakufill(x + 13.3 + xoffset, y + 9.6 - 0.2 + yoffset, 1, 0.5)
                            list.setbrushColor(System.Drawing.Brushes.White)
                            list.stringLT(tokui, x + 13.35 + xoffset, y + 9.65 - 0.2 + yoffset, 11, 1, 0.5)
                        End If
                End Select

                '商品名
                tokui = ""
                If row("print_flg1").ToString = "1" Then
                    tokui = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If

                If row("print_flg2").ToString = "1" Then
                    tokui = tokui + vbCrLf + BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If

                If row("print_flg3").ToString = "1" Then
                    tokui = tokui + vbCrLf + BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                list.stringLT(tokui, x + 1.5, y + 12.3, 11, 6.9, 0.7)
                If mode748 Then
                    list.stringLT(tokui, x + 1.5, y + 12.3 + yoffset, 11, 6.9, 0.7)
                End If
                ' As in the upper block, a failed conversion skips the remaining amount copies
                ' without affecting the rest of the label.
                Try
                    list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 12.8, y + 13.6, 2.2, 0.5, 9)
                    list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 13.6 + xoffset, y + 13.6 - 0.5, 2.2, 0.5, 9)
                    If mode748 Then
                        list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 12.8, y + 13.6 + yoffset, 2.2, 0.5, 9)
                        list.stringRC(Convert.ToInt64(row("daibiki_amount")).ToString("#,##0"), x + 13.6 + xoffset, y + 13.6 - 0.5 + yoffset, 2.2, 0.5, 9)
                    End If
                Catch ex As Exception

                End Try

                ' The tax is drawn only on the left copy (and its lower twin), in the same slot
                ' height as the left amount.
                list.stringRC(tax_str, x + 13.6 + xoffset, y + 13.6, 2.2, 0.5, 9)
                If mode748 Then
                    list.stringRC(tax_str, x + 13.6 + xoffset, y + 13.6 + yoffset, 2.2, 0.5, 9)

                    list.stringLT("*********", x + 8.3, y + 12.5 + yoffset, 10, 2, 0.5)
                    list.stringLT("*********", x + 8.3, y + 13 + yoffset, 10, 2, 0.5)
                    list.stringLT("*********", x + 8.3, y + 13.5 + yoffset, 10, 2, 0.5)
                End If
            End If

            'QRコード-右側(依頼主情報)
            Dim ykyu As String = ""
            Dim qrdata As New GrapeCity.Win.BarCode.GcBarCode
            qrdata.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            qrdata.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
            qrdata.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.ExtendedMode
            qrdata.Unit = Unit.Millimeter
            qrdata.BarSize = New BarSize(35, 35)
            qrdata.Message = False

            '供給者コードセット
            ykyu = ""
            ' The customer-code QR text joins the four kok parts without separators inside the
            ' "CCH:01;CID:...;CPD::" frame. When any part is empty, ykyu stays empty and no
            ' customer QR is drawn.
            If BlankCheckValue(row("kok1"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok2"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok3"), TypeS.Str).ToString <> "" And BlankCheckValue(row("kok4"), TypeS.Str).ToString <> "" Then
                ykyu = "CCH:01;CID:" & BlankCheckValue(row("kok1"), TypeS.Str).ToString & BlankCheckValue(row("kok2"), TypeS.Str).ToString & BlankCheckValue(row("kok3"), TypeS.Str).ToString & BlankCheckValue(row("kok4"), TypeS.Str).ToString & ";CPD::"
                ' d was set from the same four-part condition above, so it holds the hyphenated
                ' code here.
                list.stringLT(d, x + 15, y + 14.3, 6, 4, 0.2)
                If mode748 Then
                    list.stringLT(d, x + 15, y + 14.3 + yoffset, 6, 4, 0.2)
                End If

            End If

            If ykyu <> "" Then
                qrdata.Value = ykyu
                Dim img As Image = qrdata.CreateMetafile
                ' The QR is drawn 15 mm square at 185 mm / 125 mm from the origin plus the raw
                ' margins, regardless of the 35 mm BarSize set on the generator.
                e.Graphics.DrawImage(img, CSng(x * 10 + Me.leftmargin) + 185, CSng(y * 10 + Me.topmargin) + 125, 15, 15)
                list.stringCC("↑顧客ｺｰﾄﾞ↑", x + 18.5, y + 14, 1.5, 0.2, 6)
                If mode748 Then
                    e.Graphics.DrawImage(img, CSng(x * 10 + Me.leftmargin) + 185, CSng(y * 10 + Me.topmargin) + 125 + CSng(yoffset * 10), 15, 15)
                    list.stringCC("↑顧客ｺｰﾄﾞ↑", x + 18.5, y + 14 + yoffset, 1.5, 0.2, 6)
                End If
                img.Dispose()
            End If
            ' The generator is disposed on every row, whether or not a QR image was created from
            ' it.
            qrdata.Dispose()




            Dim YPRI_TARGET_DATE As String

            ' The QR's target date is yyyyMMdd only under the same conditions that print the MM/dd
            ' date. Otherwise it is an empty string.
            If row("haitatu_print_kbn").ToString = "1" Then
                If row("kibo_dt").ToString <> Nothing Then
                    YPRI_TARGET_DATE = Convert.ToDateTime(row("kibo_dt")).ToString("yyyyMMdd")
                Else
                    '希望時間なし
                    YPRI_TARGET_DATE = ""
                End If
            Else
                '希望時間なし
                YPRI_TARGET_DATE = ""
            End If

            Dim YPRI_TIMECODE As String
            ' The same hour bands as the printed time slot map to codes "51" to "56", with "00"
            ' for numbers outside them and "" for empty or non-numeric input. For example, 18
            ' gives "55".
            If row("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(row("kibo_jikan").ToString) Then
                Dim 時間 = Int(row("kibo_jikan").ToString)
                If 時間 >= 1 AndAlso 時間 <= 11 Then
                    YPRI_TIMECODE = "51"
                ElseIf 時間 >= 12 AndAlso 時間 <= 13 Then
                    YPRI_TIMECODE = "52"
                ElseIf 時間 >= 14 AndAlso 時間 <= 15 Then
                    YPRI_TIMECODE = "53"
                ElseIf 時間 >= 16 AndAlso 時間 <= 17 Then
                    YPRI_TIMECODE = "54"
                ElseIf 時間 >= 18 AndAlso 時間 <= 19 Then
                    YPRI_TIMECODE = "55"
                ElseIf 時間 >= 20 AndAlso 時間 <= 21 Then
                    YPRI_TIMECODE = "56"
                Else
                    YPRI_TIMECODE = "00"
                End If
            Else
                YPRI_TIMECODE = ""
            End If

            'QRコード-左側(引受用)
            Dim ypriqr As New GrapeCity.Win.BarCode.GcBarCode
            ypriqr.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            ypriqr.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
            ' A fixed symbol version keeps this QR's module grid the same size from label to
            ' label.
            ypriqr.QRCode.Version = 4
            ypriqr.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.ExtendedMode
            ypriqr.Unit = Unit.Millimeter
            ypriqr.BarSize = New BarSize(35.0, 35.0)
            ypriqr.Message = False

            ' Only the two boolean arguments after the time code change with cool_kbn: (False,
            ' True) for "1", (True, False) for "2", and (False, False) for anything else. The
            ' amount is converted without a Try, so a null daibiki_amount raises an exception
            ' here.
            Select Case row("cool_kbn").ToString
                Case "1"    '冷蔵
                    ypriqr.Value = cls_ypri.CreateQrString(row("toiawase").ToString, BlankCheckValue(row("todoke_zip"), TypeS.Str), YPRI_TARGET_DATE, YPRI_TIMECODE, False, True, True, Convert.ToInt64(row("daibiki_amount")).ToString, tax_str)
                Case "2"    '冷凍
                    ypriqr.Value = cls_ypri.CreateQrString(row("toiawase").ToString, BlankCheckValue(row("todoke_zip"), TypeS.Str), YPRI_TARGET_DATE, YPRI_TIMECODE, True, False, True, Convert.ToInt64(row("daibiki_amount")).ToString, tax_str)
                Case Else   '常温
                    ypriqr.Value = cls_ypri.CreateQrString(row("toiawase").ToString, BlankCheckValue(row("todoke_zip"), TypeS.Str), YPRI_TARGET_DATE, YPRI_TIMECODE, False, False, True, Convert.ToInt64(row("daibiki_amount")).ToString, tax_str)
            End Select
            Dim img2 As Image = ypriqr.CreateMetafile
            ' Drawn 20 mm left of the customer-code QR, at the same height and size.
            e.Graphics.DrawImage(img2, CSng(x * 10 + Me.leftmargin) + 165, CSng(y * 10 + Me.topmargin) + 125, 15, 15)
            list.stringCC("↑引受用↑", x + 16.5, y + 14, 1.5, 0.2, 6)
            If mode748 Then
                e.Graphics.DrawImage(img2, CSng(x * 10 + Me.leftmargin) + 165, CSng(y * 10 + Me.topmargin) + 125 + CSng(yoffset * 10), 15, 15)
                list.stringCC("↑引受用↑", x + 16.5, y + 14 + yoffset, 1.5, 0.2, 6)
            End If
            img2.Dispose()
            ypriqr.Dispose()

            Try
                ' The fixed entries are drawn on every label, offset only by the base x and y, so
                ' they appear once per page and not in the xoffset or yoffset copies. Each entry
                ' has its own Try, so one malformed entry skips only itself.
                If fixprintdata.Count > 0 Then
                    For Each strw As String() In fixprintdata
                        Dim dx1 As Decimal = 0
                        Dim dx2 As Decimal = 0
                        Dim dy1 As Decimal = 0
                        Dim dy2 As Decimal = 0

                        Dim dwidth As Decimal
                        ' The kind name is compared in upper case, so "line", "Line" and "LINE"
                        ' all match. Unknown kinds are ignored.
                        Select Case strw(7).ToUpper
                            Case "LINE"
                                Try
                                    dx1 = Convert.ToDecimal(strw(1))
                                    dx1 = x + dx1
                                    dx2 = Convert.ToDecimal(strw(3))
                                    dx2 = x + dx2
                                    dy1 = Convert.ToDecimal(strw(2))
                                    dy1 = y + dy1
                                    dy2 = Convert.ToDecimal(strw(4))
                                    dy2 = y + dy2
                                    dwidth = Convert.ToDouble(strw(5))
                                    '線 
                                    list.line(dx1, dy1, dx2, dy2, dwidth)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    dx1 = Convert.ToDecimal(strw(1))
                                    dx1 = x + dx1
                                    dx2 = Convert.ToDecimal(strw(3))
                                    dx2 = x + dx2
                                    dy1 = Convert.ToDecimal(strw(2))
                                    dy1 = y + dy1
                                    dy2 = Convert.ToDecimal(strw(4))
                                    dy2 = y + dy2
                                    dwidth = Convert.ToDouble(strw(5))
                                    list.pie(dx1, dy1, dx2, dy2, dwidth)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                Try
                                    dx1 = Convert.ToDecimal(strw(1))

                                    dx1 = x + dx1
                                    dy1 = Convert.ToDecimal(strw(2))
                                    dy1 = y + dy1
                                    ' When wid is empty the text is drawn with zero width and
                                    ' height. Otherwise wid and heig give its box.
                                    If strw(5) = "" Then
                                        list.stringLT(strw(8), dx1, dy1, Convert.ToDecimal(strw(9)), 0, 0)
                                    Else
                                        list.stringLT(strw(8), dx1, dy1, Convert.ToDecimal(strw(9)), CDec(strw(5)), CDec(strw(6)))
                                    End If
                                Catch ex As Exception

                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try

            ' After the first row, linecount exceeds labelcnt, so x is not advanced and the next
            ' loop pass exits.
            linecount += 1

            If linecount <= labelcnt Then
                x += xaddspace
            End If
            ' key now points at the first row of the next page. The check below compares it with
            ' the last row index.
            key += 1
        Next i
        ' All rows are printed. The state is reset so the next preview or print starts again at
        ' row 0, page 1. After a first pass, pagePreViewFlg stays False, so later passes no longer
        ' extend pageStartKey.
        If key > ds.Tables(0).Rows.Count - 1 Then
            il_totalpage = il_page
            e.HasMorePages = False
            key = 0
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        Else
            ' During preview, every page's starting row is appended. For 3 rows, pageStartKey
            ' grows to 0, 1, 2 before the third page ends the run.
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            ' After preview, printing stops once il_page passes ToPage. For example, printing
            ' pages 2-2 of 3 starts at row 1, then stops with il_page 3 and resets key and
            ' il_page.
            If pagePreViewFlg = False Then
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        End If
    End Sub

End Class
