' Builds the rows for delivery slips and draws one slip per printed page. ue_query must run before
' printing: it stores the margins and fills ds with either one sample row or the current SQL
' login's queued KronekoB2 rows, joined to Buy, Buy_detail, m_syohin, m_noshi and m_company. The
' PrintPage handler of pd reads ds.Tables(0) from row key onward. For that row it draws the
' recipient, requester, item, delivery-time and tracking details several times on the sheet, using
' text, sort-code, QR and Code39 images, and some rotated text. The fields key, il_page,
' il_totalpage, pageStartKey, pagePreViewFlg and printStart carry paging state between handler
' calls. A preview run records where each page starts, and a later print of a page range jumps
' straight there. DrawPageOf swaps in another DataSet and runs the same handler against this
' shared state.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cls
Imports Mod_variable

Public Class Cpt_A4_laser_782
    ''' <summary>
    ''' Result set of ue_query. Only Tables(0) is read by pd_PrintPage, one DataRow per slip, in the
    ''' order the query returned them. DrawPageOf replaces this reference with a caller's DataSet.
    ''' After that, a later ue_query clears and refills that caller's object rather than a private
    ''' one.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Zero-based index of the next row of ds.Tables(0) to draw. pd_PrintPage starts its loop here
    ''' and adds one for each row drawn. It puts key back to 0 when the last row is done or the
    ''' requested page range ends. A page-range print also overwrites key from pageStartKey.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' One-based number of the page being drawn. pd_PrintPage raises it each time more rows remain.
    ''' It is compared with PrinterSettings.ToPage in print mode, and reset to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer = 1
    ''' <summary>
    ''' Page count of the last finished run. pd_PrintPage sets it to 1 at the start of each page and
    ''' to the final il_page when the run ends. For example, three rows give 3.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Start row of each page, recorded during preview. Index n holds the key at which page n+1
    ''' begins, so five rows give 0,1,2,3,4. A page-range print looks up FromPage-1 here to find its
    ''' first row without drawing the earlier pages.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' True while pages are being produced for preview. In that mode each page's start row is
    ''' recorded in pageStartKey. It is set to False when a run reaches the last row, so later runs
    ''' through this instance are treated as real printing and skip both the recording and the
    ''' ToPage stop check.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Guards the FromPage jump so that it happens only on the first page of a print run. It is
    ''' cleared once a printed page is followed by more pages, and set again whenever a run ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Left offset added to every image position in millimetres. It is also divided by 10 before
    ''' being passed to setmargin, so the text drawn through c_listdraw and the images stay aligned.
    ''' ue_query overwrites it.
    ''' </summary>
    Public leftmargin As Decimal = 0
    ''' <summary>
    ''' Top offset, treated the same way as leftmargin: added directly to image Y positions and
    ''' divided by 10 for setmargin.
    ''' </summary>
    Public topmargin As Decimal = 0

    '--------------------------------------------------------
    '   クエリーセットアップ
    '--------------------------------------------------------
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        ' The margins are only stored here. They take effect when pd_PrintPage runs, so they must
        ' be set before printing starts and must not change between the pages of one run.
        leftmargin = leftm
        topmargin = topm
        ' Holds the SQL text. It is built by concatenation, and vbCrLf only breaks lines in the
        ' statement text for readability.
        Dim narr As String = ""

        'データセット初期化
        ds.Clear()

        ' The test flag selects a one-row sample so the layout can be checked without queued data.
        ' The sample fills every print flag with '1', so each optional block on the slip is drawn.
        If test_flg = True Then
            'テスト印刷
            narr = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' The sample toiawase has twelve digits, which matches the 4-4-4 split the print
            ' handler applies with Substring. Any value shorter than twelve characters would make
            ' those Substring calls throw.
            narr = narr & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            narr = narr & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            narr = narr & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            narr = narr & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            narr = narr & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            narr = narr & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            narr = narr & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            narr = narr & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            narr = narr & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            narr = narr & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            narr = narr & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            narr = narr & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' The sample kibo_jikan of 10 falls in the 1 to 11 band of the handler. It therefore
            ' prints 午前中 and puts "51" in the QR time slot. cool_kbn '0' takes the Case Else
            ' paths, so no chilled or frozen prefix appears.
            narr = narr & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn," & vbCrLf
            narr = narr & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            narr = narr & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            narr = narr & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            narr = narr & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, " & vbCrLf
            ' Only the company columns are read from a table; all other sample columns are
            ' constants. The row count therefore equals the number of m_company rows that match
            ' the company code, and no match gives an empty slip run.
            narr = narr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn  " & vbCrLf
            narr = narr & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal it is concatenated into.
            narr = narr & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else
            ' Real data path: one result row per KronekoB2 queue row. The row's own columns come
            ' from Buy (the requester side) and Buy_detail (the recipient side), and product,
            ' noshi and company columns are joined alongside.
            narr = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            narr = narr & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            narr = narr & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            narr = narr & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            narr = narr & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            narr = narr & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Both address parts are wrapped in ISNULL before the + concatenation. In SQL Server,
            ' a NULL on either side would otherwise make the whole irai_add1 NULL.
            narr = narr & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            narr = narr & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            narr = narr & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            narr = narr & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            narr = narr & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            narr = narr & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            narr = narr & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Each item name prefers m_syohin.okuri_print when it is non-empty and falls back to
            ' the detail's own name. print_flg1 is not wrapped in ISNULL, unlike print_flg2 and
            ' print_flg3, so an unmatched first product yields DBNull. DBNull.ToString gives an
            ' empty string, which is not "1", so the handler then skips that item line.
            narr = narr & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            narr = narr & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            narr = narr & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            narr = narr & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            narr = narr & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            ' haso_print_kbn and the company address columns come from m_company. The handler uses
            ' them for the 発送元 block and for the sender block when irai_print_kbn is "2".
            narr = narr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn  " & vbCrLf
            ' All joins are LEFT OUTER, so a queue row with no matching Buy or Buy_detail still
            ' produces a row. Its customer columns are then NULL.
            narr = narr & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            narr = narr & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            narr = narr & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            narr = narr & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no ties each queue row to a single detail line of the order. An
            ' order with several detail rows therefore yields one slip per queued row_no.
            narr = narr & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            narr = narr & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            narr = narr & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            narr = narr & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            narr = narr & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            narr = narr & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            narr = narr & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            narr = narr & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma, as a cross join restricted by the WHERE clause to one
            ' company code. If no m_company row matches, the query returns nothing even when queue
            ' rows exist.
            narr = narr & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' SYSTEM_USER limits the rows to those queued under the current SQL Server login.
            ' dentype is quoted the same way as the company code.
            narr = narr & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            narr = narr & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the page order. Page n prints the row at index n-1, and pageStartKey
            ' indexes rely on this order staying the same between preview and print.
            narr = narr & "ORDER BY KronekoB2.auto_no"
        End If

        ' Fills ds so that pd_PrintPage can read the rows as Tables(0). No branch runs on the
        ' returned value.
        If MySqlSelect(narr, ds, True) = False Then
        End If

    End Sub

    '------------------------------------------------------------------
    '   印刷処理
    '------------------------------------------------------------------
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Draws the row at index key onto the page. maxrow is 1, so each call draws one slip, then
        ' advances key and sets HasMorePages. Positions are built from setxCal and setyCal plus
        ' fixed offsets. c_listdraw text calls take them directly after setmargin, while images
        ' multiply them by 10 and add the margins in millimetres.
        Dim blListDraw As cmn.c_listdraw
        Dim strFont As String
        Dim strWork As String
        Dim il_row As Integer
        Dim sety As Decimal
        Dim setx As Decimal
        Dim maxrow As Integer
        Dim linePitch As Decimal
        Dim senterPitch As Decimal
        Dim sleftPitch As Decimal
        Dim drowMoto As DataRow
        Dim irow As Integer
        Dim setxCal As Decimal
        Dim setyCal As Decimal

        ' The first preview page starts at row 0. This entry is added once, when the list is still
        ' empty, so pageStartKey(0) is 0 before any later page appends its start row.
        If (pagePreViewFlg = True And pageStartKey.Count = 0) Then
            pageStartKey.Add(0)
        End If
        ' Runs only for a SomePages print starting after page 1, and only on the first call of
        ' that run (printStart). Pages before FromPage are never drawn.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            Dim ipage As Integer = e.PageSettings.PrinterSettings.FromPage
            ' pageStartKey holds page starts from an earlier preview. For example, after a
            ' five-row preview, FromPage 3 gives key = pageStartKey(2) = 2. Without a preview, the
            ' list has only its initial entry, so this index is out of range for FromPage above 1.
            key = pageStartKey(ipage - 1)
            ' il_page jumps to FromPage so that the ToPage comparison at the end of the page
            ' counts from the right number.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        'mmでプリントする
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        'クラス生成
        blListDraw = New cmn.c_listdraw
        ' c_listdraw draws through the event's Graphics. It is created again for every page and
        ' given this page's event args.
        blListDraw.list = e

        strFont = "ＭＳ ゴシック"
        ' The font name may be overridden by the OKURIJOU section of the ini file. The default is
        ' restored below if the lookup leaves an empty name.
        GetIniFile("OKURIJOU", "okuri_font", strFont)
        If strFont = "" Then strFont = "ＭＳ ゴシック"
        blListDraw.SetFontType(strFont)
        strWork = ""

        Dim Denno As String = ""
        ' レーザープリンタは少し左気味からスタート
        sety = topmargin
        ' Worked example: leftm 5 gives setx 0.5, the same value that 5 mm of image offset takes
        ' in setxCal's tenfold unit.
        setx = leftmargin
        ' The division by 10 turns millimetre margins into the unit of the setxCal/setyCal
        ' offsets, which the image calls scale back with *10. For example, topm 3 becomes sety
        ' 0.3.
        sety = sety / 10
        setx = setx / 10

        ' ヘッダー用に固定印字
        blListDraw.setmargin(setx, sety)

        ' 印刷文字ピッチ設定
        linePitch = 0
        ' These pitches place the slip origin. setyCal -1.3 and setxCal 1.2 shift every element;
        ' for example, an image at setxCal*10+40 lands at 12+40 mm plus the left margin.
        senterPitch = -1.3
        ' linePitch is 0, so even a second row per page would reuse the same origin.
        sleftPitch = 1.2

        '印刷処理
        ' １ページのrowを１から開始する
        maxrow = 1
        ' setxCal and setyCal are the only origin for every element below. Changing them moves the
        ' text and the images together.
        setxCal = sleftPitch
        setyCal = senterPitch

        '印刷最大ページをセット
        Me.il_totalpage = 1
        '------------------------------------------------------
        '明細データ
        '------------------------------------------------------
        irow = 0
        il_row = 1
        ' Starts at key, so each page continues where the previous one stopped. An empty table
        ' skips the loop entirely, and the page is left blank.
        For irow = key To ds.Tables(0).Rows.Count - 1
            drowMoto = ds.Tables(0).Rows(irow)

            '---------------------------------------------------------
            '   下記の処理は１行分ずつを処理しているものである　Start
            '---------------------------------------------------------
            ' maxrow(１ページの行数)にたっした場合次ページとする
            If il_row > maxrow Then
                ' The second pass of the loop exits here because il_row has reached 2. key already
                ' points at the next unread row.
                Exit For
            End If
            'お届け先伝票左側
            '問い合わせ番号
            Dim tmpToiawase As String = ""
            ' The tracking number is read once and reused by every copy on the slip. The 4-4-4
            ' splits below require at least twelve characters whenever it is not empty.
            tmpToiawase = cmn.cmnModule.BlankCheckValue(drowMoto.Item("toiawase"), cmn.cmnModule.TypeS.Str).ToString
            Dim siwakeStr As String
            ' An empty sort code skips the sort-code barcode and its printed text. Otherwise the
            ' code is kept as a string for the Substring splits.
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("siwake_cd").ToString, cmn.cmnModule.TypeS.Str) = "" Then
                siwakeStr = ""
            Else
                siwakeStr = drowMoto.Item("siwake_cd").ToString
            End If

            Dim before2 As String
            Dim before3 As String
            Dim before4 As String

            ' The sort-code block needs a six-character code, because the text split below reads
            ' positions 0 to 5.
            If siwakeStr <> "" Then
                '仕分けコード
                Dim _cbc2 As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
                _cbc2.Type = GrapeCity.Win.BarCode.ValueType.BarType.CustomerCodeC
                _cbc2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                _cbc2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 10)
                _cbc2.CheckDigit = True
                _cbc2.Message = False
                ' The literal "XXXXXX" is replaced by "00" only as the barcode value. The printed
                ' text below still splits the X characters.
                If siwakeStr = "XXXXXX" Then
                    _cbc2.Value = "00"
                Else
                    _cbc2.Value = siwakeStr
                End If
                Dim _img2 As Image = _cbc2.CreateMetafile()
                ' The 35×10 mm sort-code metafile is placed at setxCal*10+leftmargin+40 by
                ' setyCal*10+topmargin+16. With zero margins that is 52 mm across and 3 mm down.
                e.Graphics.DrawImage(_img2, Convert.ToSingle((setxCal * 10) + leftmargin) + 40, Convert.ToSingle((setyCal * 10) + topmargin) + 16, 35, 10)
                _img2.Dispose()
                '仕分けコード
                before2 = siwakeStr.Substring(0, 2)
                before3 = siwakeStr.Substring(2, 2)
                before4 = siwakeStr.Substring(4, 2)
                '仕分けコード
                blListDraw.stringLC(before2 & "-" & before3, setxCal + 0.7, setyCal + 1.6, 32, 2.9, 1)
                blListDraw.stringLC("-" & before4, setxCal + 3, setyCal + 1.8, 22, 1.2, 0.7)
            End If
            'お届け先枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' Left copy begins: a filled grey box with the white 届け先 caption. The zip code sits to
            ' its right on the same line.
            blListDraw.wakufillText("お届け先", Brushes.White, setxCal + 0.6, setyCal + 2.64, 1.2, 0.4, 7)
            strWork = ""
            'お届け先郵便番号
            strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            blListDraw.stringLT(strWork, setxCal + 1.91, setyCal + 2.64, 8, 5.69, 0.3)
            strWork = ""
            ' The recipient block is four lines (address 1, address 2, name2, name), followed by
            ' an honorific, a phone line and an optional customer number. The middle, right and
            ' lower-right copies rebuild the same text with their own sizes.
            strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add2"), cmn.cmnModule.TypeS.Str) + _
            vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            ' Honorific codes: "001" gives 様, "002" gives 御中, "003" gives 先生. Any other value,
            ' empty included, falls back to 様.
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    strWork = strWork & "様"
                Case "002"
                    strWork = strWork & "御中"
                Case "003"
                    strWork = strWork & "先生"
                Case Else
                    strWork = strWork & "様"
            End Select
            strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString
            ' Only "0" suppresses the number; any other value, including empty, appends two
            ' spaces, №, and the recipient id.
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    strWork = strWork & ""
                Case "1"
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
                Case Else
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
            End Select
            'お届け先住所・電話番号　
            blListDraw.stringLT(strWork, setxCal + 0.61, setyCal + 3.01, 9, 6.8, 2.2)
            '依頼主枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("ご依頼主", Brushes.White, setxCal + 0.6, setyCal + 5.21, 1.2, 0.4, 7)
            '依頼主郵便番号
            strWork = ""
            ' The ids are compared as strings. When the requester is also the recipient,
            ' irai_print_kbn decides the sender zip. A value other than "1" or "2" leaves strWork
            ' empty, so no zip is drawn.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        ' "1" prints the requester's own zip in the same 3-4 split used for the
                        ' recipient.
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                    Case "2"
                        ' "2" substitutes the company master zip from m_company.
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                End Select
            Else
                ' A requester who differs from the recipient always gets their own zip, whatever
                ' irai_print_kbn holds.
                strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            blListDraw.stringLC(strWork, setxCal + 1.91, setyCal + 5.21, 8, 5.69, 0.3)
            strWork = ""
            ' 依頼主住所・依頼主電話番号　
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str).ToString & " "

                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                            Case "001"
                                strWork = strWork & "様"
                            Case "002"
                                strWork = strWork & "御中"
                            Case "003"
                                strWork = strWork & "先生"
                            Case Else
                                strWork = strWork & "様"
                        End Select

                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                            Case "0"
                                strWork = strWork & ""
                            Case "1"
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                            Case Else
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                        End Select
                    ' The company variant has no honorific and no customer number. daihyo_name
                    ' takes the place of the personal name line.
                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            Else
                ' A requester who differs from the recipient prints their own address, honorific,
                ' phone and optional number, as in the "1" branch.
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                    Case "001"
                        strWork = strWork & "様"
                    Case "002"
                        strWork = strWork & "御中"
                    Case "003"
                        strWork = strWork & "先生"
                    Case Else
                        strWork = strWork & "様"
                End Select

                strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "0"
                        strWork = strWork & ""
                    Case "1"
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                    Case Else
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            End If
            blListDraw.stringLC(strWork, setxCal + 0.61, setyCal + 5.5, 8, 7.01, 1.78)
            '品名枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("品　　名", Brushes.White, setxCal + 0.6, setyCal + 7.14, 1.2, 0.4, 7)
            strWork = ""

            ' Each item line is printed only when its print_flg is "1". If the first line is
            ' skipped but a later one prints, strWork starts with vbCrLf, leaving a blank first
            ' line.
            If drowMoto.Item("print_flg1").ToString = "1" Then
                strWork = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                                IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("print_flg2").ToString = "1" Then
                ' A quantity of 0 prints the name alone. For example, a name with Syohin_su2 = 3
                ' becomes "name × 3".
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                        IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("print_flg3").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                        IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' All three item lines go into one text box 7.01 wide by 1.0 high.
            blListDraw.stringLT(strWork, setxCal + 0.61, setyCal + 7.6, 9, 7.01, 1.0)

            '月
            If drowMoto.Item("ukedt_print_kbn").ToString = "1" Then
                ' Month and day are padded to two characters so single digits line up in their
                ' boxes. For example, 3 becomes " 3".
                blListDraw.stringCC(cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), setxCal + 5.3, setyCal + 9, 2.2, 0.5, 10)
                '日
                blListDraw.stringCC(cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), setxCal + 6.2, setyCal + 9, 2.2, 0.5, 10)
            End If
            '受付№
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                ' The order number is printed as Denno, a hyphen, then sort_no, for example
                ' "受付番号:123-2".
                blListDraw.stringLT("受付番号:" & drowMoto.Item("Denno").ToString & "-" & drowMoto.Item("sort_no").ToString, setxCal + 4.7, setyCal + 8.57, 7, 7.01, 1.0)
            End If

            ' The 発送元 block lists the company name, representative and phone. It is controlled
            ' only by haso_print_kbn and does not depend on irai_print_kbn.
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("haso_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                blListDraw.stringLT("発送元：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & "Tel " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString, setxCal + 0.6, setyCal + 8.57, 9, 4, 0.7)
            End If

            strWork = ""
            '希望配達日、時間帯
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                ' The ToString test treats DBNull and empty values as absent, because comparing a
                ' String with Nothing in VB compares against "". Only then is kibo_dt converted,
                ' so only a value Convert.ToDateTime can parse reaches this line.
                Dim ikiboDate As Date = Convert.ToDateTime(drowMoto.Item("kibo_dt"))
                blListDraw.stringCC(ikiboDate.ToString("MM/dd"), setxCal + 0.64, setyCal + 9.95, 1.27, 0.76, 12)
            End If

            ' kibo_jikan must be numeric text. Int drops any fraction, and the value is then
            ' sorted into two-hour bands.
            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                ' Bands: 1 to 11 gives 午前中, and 12 to 13, 14 to 15, 16 to 17, 18 to 19 and 20 to
                ' 21 give the matching time range. Anything else, such as 0 or 22, prints 希望なし.
                ' For example, 14 prints 14～16時. Unlike haitatu_print_kbn for the date, no print
                ' flag controls this text.
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    strWork = "午前中"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    strWork = "12～14時"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    strWork = "14～16時"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    strWork = "16～18時"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    strWork = "18～20時"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    strWork = "20～21時"
                Else
                    strWork = "希望なし"
                End If
                blListDraw.stringCC(strWork, setxCal + 2.39, setyCal + 9.95, 1.51, 0.91, 11)
            End If
            '摘要
            strWork = ""
            ' cool_kbn "1" and "2" add a temperature prefix ending in two spaces, which separates
            ' it from the tekiyo text that follows. Other values add nothing.
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    strWork = "ﾁﾙﾄﾞ  "
                Case "2"
                    strWork = "冷凍  "
            End Select
            ' tekiyo is appended after the temperature prefix, on the same line.
            If drowMoto.Item("tekiyo_print_kbn").ToString = "1" Then
                strWork = strWork + cmn.cmnModule.BlankCheckValue(drowMoto.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("nosi_print_kbn").ToString = "1" Then
                ' The noshi name always goes on a new line. If both flags are off but
                ' nosi_print_kbn is "1", the text starts with a blank line.
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("nosi"), cmn.cmnModule.TypeS.Str)
            End If
            ' The left copy's combined temperature, tekiyo and noshi box.
            blListDraw.stringLT(strWork, setxCal + 4.21, setyCal + 10.01, 7, 3.4, 1.0)
            'お問合せ№
            If tmpToiawase <> "" Then
                ' The tracking number is printed as 4-4-4. For example, "123456789012" becomes
                ' "1234-5678-9012". Characters past the twelfth are not printed.
                strWork = tmpToiawase.Substring(0, 4) & "-" & tmpToiawase.Substring(4, 4) & "-" & tmpToiawase.Substring(8, 4)
                blListDraw.stringLC(strWork, setxCal + 11.2, setyCal + 2, 11, 3.51, 0.51)
            End If

            'お届け先枠、中央
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' Middle copy begins at setxCal+8.41. It repeats the recipient and requester blocks in
            ' smaller type (size 7 instead of 8 or 9).
            blListDraw.wakufillText("お届け先", Brushes.White, setxCal + 8.41, setyCal + 3.61, 1.2, 0.3, 6)
            strWork = ""
            'お届け先郵便番号
            strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            blListDraw.stringLT(strWork, setxCal + 9.7, setyCal + 3.61, 7, 5.08, 0.25)
            strWork = ""
            ' The same four-line recipient text as the left copy. Its box is 5.9 by 1.51.
            strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add2"), cmn.cmnModule.TypeS.Str) + _
            vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                Case "001"
                    strWork = strWork & "様"
                Case "002"
                    strWork = strWork & "御中"
                Case "003"
                    strWork = strWork & "先生"
                Case Else
                    strWork = strWork & "様"
            End Select
            strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                Case "0"
                    strWork = strWork & ""
                Case "1"
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
                Case Else
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
            End Select
            'お届け先住所・電話番号　
            blListDraw.stringLT(strWork, setxCal + 8.41, setyCal + 3.89, 7, 5.9, 1.51)
            '依頼主枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("ご依頼主", Brushes.White, setxCal + 8.41, setyCal + 5.42, 1.2, 0.3, 6)
            '依頼主郵便番号
            strWork = ""
            ' Middle-copy sender zip, chosen by the same id comparison and irai_print_kbn rule as
            ' the left copy.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                    Case "2"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                End Select
            Else
                strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            blListDraw.stringLC(strWork, setxCal + 9.7, setyCal + 5.42, 7, 5.08, 0.25)
            strWork = ""
            ' Middle-copy sender block. Its sources match the left copy, so both copies show the
            ' same sender.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                            Case "001"
                                strWork = strWork & "様"
                            Case "002"
                                strWork = strWork & "御中"
                            Case "003"
                                strWork = strWork & "先生"
                            Case Else
                                strWork = strWork & "様"
                        End Select

                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                            Case "0"
                                strWork = strWork & ""
                            Case "1"
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                            Case Else
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                        End Select
                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                    Case "001"
                        strWork = strWork & "様"
                    Case "002"
                        strWork = strWork & "御中"
                    Case "003"
                        strWork = strWork & "先生"
                    Case Else
                        strWork = strWork & "様"
                End Select

                strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "0"
                        strWork = strWork & ""
                    Case "1"
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                    Case Else
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            End If
            blListDraw.stringLC(strWork, setxCal + 8.41, setyCal + 5.67, 7, 4.8, 1.51)
            '希望日付
            Dim _kiboDate As String
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                ' The QR date slot is yyyyMMdd, for example 20240315. It stays empty when no
                ' delivery date is to be printed.
                _kiboDate = Convert.ToDateTime(drowMoto.Item("kibo_dt")).ToString("yyyyMMdd")
            Else
                _kiboDate = ""
            End If
            Dim _kiboTime As String
            ''希望時間帯
            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                ' The time slot uses the same bands as the printed text, so the two always agree.
                ' For example, 10 gives "51" and 16 gives "54". An out-of-band number gives "00",
                ' and non-numeric or missing input gives an empty string.
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    _kiboTime = "51"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    _kiboTime = "52"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    _kiboTime = "53"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    _kiboTime = "54"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    _kiboTime = "55"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    _kiboTime = "56"
                Else
                    _kiboTime = "00"
                End If
            Else
                _kiboTime = ""
            End If

            ' The middle QR code is a Model 2, version 4 symbol with error level L. It is created
            ' as a 35 mm square metafile and drawn scaled down to 15 mm.
            Dim _cbc As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
            _cbc.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            _cbc.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
            _cbc.QRCode.Version = 4
            _cbc.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            _cbc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            _cbc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
            _cbc.Message = False
            ' Each cool_kbn value passes a different pair of flags to CreateQrString. "1" passes
            ' False, True. "2" passes True, False. Any other value passes False, False. The other
            ' inputs are the tracking number, the recipient zip and the two slots built above.
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    _cbc.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                         , _kiboDate, _kiboTime, False, True, False, "", "")
                Case "2"
                    _cbc.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                         , _kiboDate, _kiboTime, True, False, False, "", "")
                Case Else
                    _cbc.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                         , _kiboDate, _kiboTime, False, False, False, "", "")
            End Select
            Dim _img As Image = _cbc.CreateMetafile()
            ' Drawn at setxCal*10+leftmargin+133 by setyCal*10+topmargin+54.2. With zero margins
            ' that is 145 mm across and 41.2 mm down.
            e.Graphics.DrawImage(_img, Convert.ToSingle((setxCal * 10) + leftmargin) + 133, Convert.ToSingle((setyCal * 10) + topmargin) + 54.2F, 15, 15)
            _img.Dispose()
            '↑引受用↑
            blListDraw.stringCC("↑引受用↑", setxCal + 13.3, setyCal + 7.0, 1.5, 0.2, 6)

            '希望日・時間帯
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' The middle copy's delivery-time caption and text sit on one row. The date is printed
            ' as MM/dd plus a space, followed by the band text.
            blListDraw.wakufillText("希望日・時間帯", Brushes.White, setxCal + 8.41, setyCal + 7.23, 1.85, 0.3, 6)
            strWork = ""
            '希望配達日、時間帯
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                Dim ikiboDate As Date = Convert.ToDateTime(drowMoto.Item("kibo_dt"))
                strWork = ikiboDate.ToString("MM/dd") & " "
            End If

            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                ' Same bands as the left copy, but the band text is appended to the date here
                ' instead of being drawn in its own box.
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    strWork = strWork & "午前中"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    strWork = strWork & "12～14時"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    strWork = strWork & "14～16時"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    strWork = strWork & "16～18時"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    strWork = strWork & "18～20時"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    strWork = strWork & "20～21時"
                Else
                    strWork = strWork & "希望なし"
                End If
            End If
            blListDraw.stringLC(strWork, setxCal + 10.31, setyCal + 7.25, 7, 4.47, 0.25)

            '摘要枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' The middle copy's tekiyo box, built the same way as the left copy's.
            blListDraw.wakufillText("摘要", Brushes.White, setxCal + 8.41, setyCal + 7.55, 0.7, 0.3, 6)

            strWork = ""
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    strWork = "ﾁﾙﾄﾞ  "
                Case "2"
                    strWork = "冷凍  "
            End Select
            If drowMoto.Item("tekiyo_print_kbn").ToString = "1" Then
                strWork = strWork + cmn.cmnModule.BlankCheckValue(drowMoto.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("nosi_print_kbn").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("nosi"), cmn.cmnModule.TypeS.Str)
            End If
            blListDraw.stringLT(strWork, setxCal + 9.19, setyCal + 7.56, 7, 5.59, 1.0)

            '受付№
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                ' The middle copy's order-number line, placed to the right of the 発送元 block on the
                ' same row.
                blListDraw.stringLT("受付番号:" & drowMoto.Item("Denno").ToString & "-" & drowMoto.Item("sort_no").ToString, setxCal + 12.41, setyCal + 8.57, 7, 5.59, 1.0)
            End If

            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("haso_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                blListDraw.stringLT("発送元：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & "Tel " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString, setxCal + 8.41, setyCal + 8.57, 9, 4, 0.7)
            End If

            'お問合せ№
            If tmpToiawase <> "" Then
                strWork = tmpToiawase.Substring(0, 4) & "-" & tmpToiawase.Substring(4, 4) & "-" & tmpToiawase.Substring(8, 4)
                blListDraw.stringLC(strWork, setxCal + 10.21, setyCal + 9.35, 11, 4.52, 0.51)
            End If

            'お問合せ№バーコード
            If tmpToiawase <> "" Then
                Dim _cbc2 As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
                _cbc2.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                ' The Code39 value wraps the tracking number in "A" characters on both sides.
                ' CheckDigit is off, so nothing is appended.
                _cbc2.Value = "A" & drowMoto.Item("toiawase").ToString & "A"
                _cbc2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                _cbc2.CheckDigit = False
                Dim _font2 As New System.Drawing.Font("ＭＳ ゴシック", 8)
                _cbc2.MessageFont = _font2
                _cbc2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                Dim _img2 As Image = _cbc2.CreateMetafile()
                ' Drawn 62 × 12.2 mm at setxCal*10+86+leftmargin by setyCal*10+100.7+topmargin.
                ' With zero margins that is 98 mm across and 87.7 mm down.
                e.Graphics.DrawImage(_img2, Convert.ToSingle((setxCal * 10) + 86 + leftmargin), Convert.ToSingle(setyCal * 10) + 100.7F + Convert.ToSingle(topmargin), 62, 12.2F)
                _img2.Dispose()
                ' The font passed as MessageFont is disposed only after CreateMetafile has
                ' produced the image, so it is still valid while the barcode is rendered.
                _font2.Dispose()
            End If


            'お届け先枠、右側
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' Right copy begins at setxCal+16.9 in the upper half. It has its own QR code and
            ' order number, plus the shipping fee box.
            blListDraw.wakufillText("お届け先", Brushes.White, setxCal + 16.9, setyCal + 1.61, 1.2, 0.3, 6)
            strWork = ""
            'お届け先郵便番号
            strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            blListDraw.stringLT(strWork, setxCal + 18.1, setyCal + 1.61, 7, 5.51, 0.25)
            strWork = ""
            strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                Case "001"
                    strWork = strWork & "様"
                Case "002"
                    strWork = strWork & "御中"
                Case "003"
                    strWork = strWork & "先生"
                Case Else
                    strWork = strWork & "様"
            End Select
            strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                Case "0"
                    strWork = strWork & ""
                Case "1"
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
                Case Else
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
            End Select
            'お届け先住所・電話番号
            blListDraw.stringLT(strWork, setxCal + 16.91, setyCal + 1.92, 7, 6.3, 1.51)
            '依頼主枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("ご依頼主", Brushes.White, setxCal + 16.9, setyCal + 3.4, 1.2, 0.3, 6)
            '依頼主郵便番号
            strWork = ""
            ' Right-copy sender zip, chosen by the same id and irai_print_kbn rule as the other
            ' copies.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                    Case "2"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                End Select
            Else
                strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            blListDraw.stringLC(strWork, setxCal + 18.1, setyCal + 3.44, 7, 5.51, 0.25)
            strWork = ""
            ' 依頼人住所・依頼人電話番号　
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                            Case "001"
                                strWork = strWork & "様"
                            Case "002"
                                strWork = strWork & "御中"
                            Case "003"
                                strWork = strWork & "先生"
                            Case Else
                                strWork = strWork & "様"
                        End Select

                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                            Case "0"
                                strWork = strWork & ""
                            Case "1"
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                            Case Else
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                        End Select

                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                    Case "001"
                        strWork = strWork & "様"
                    Case "002"
                        strWork = strWork & "御中"
                    Case "003"
                        strWork = strWork & "先生"
                    Case Else
                        strWork = strWork & "様"
                End Select

                strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "0"
                        strWork = strWork & ""
                    Case "1"
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                    Case Else
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            End If
            '依頼主住所・依頼主電話番号　
            blListDraw.stringLC(strWork, setxCal + 16.91, setyCal + 3.7, 7, 5.2, 1.51)

            strWork = ""
            Dim _kiboDate1 As String = ""
            ' The right copy recomputes the date and time slots into separate variables using the
            ' same rules, so its QR content matches the middle copy's.
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                _kiboDate1 = Convert.ToDateTime(drowMoto.Item("kibo_dt")).ToString("yyyyMMdd")
            Else
                _kiboDate1 = ""
            End If
            Dim _kiboTime1 As String = ""
            ''希望時間帯
            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    _kiboTime1 = "51"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    _kiboTime1 = "52"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    _kiboTime1 = "53"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    _kiboTime1 = "54"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    _kiboTime1 = "55"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    _kiboTime1 = "56"
                Else
                    _kiboTime1 = "00"
                End If
            Else
                _kiboTime1 = ""
            End If

            ' The right QR code uses the same symbol settings and the same cool_kbn flag mapping
            ' as the middle one.
            Dim _cbc4 As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
            _cbc4.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            _cbc4.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
            _cbc4.QRCode.Version = 4
            _cbc4.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            _cbc4.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            _cbc4.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
            _cbc4.Message = False
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    _cbc4.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                          , _kiboDate1, _kiboTime1, False, True, False, "", "")
                Case "2"
                    _cbc4.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                          , _kiboDate1, _kiboTime1, True, False, False, "", "")
                Case Else
                    _cbc4.Value = cls_ypri.CreateQrString(drowMoto.Item("toiawase").ToString, cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) _
                                                          , _kiboDate1, _kiboTime1, False, False, False, "", "")
            End Select
            Dim _img4 As Image = _cbc4.CreateMetafile()
            ' Placed at setxCal*10+leftmargin+223 by setyCal*10+topmargin+34.4. With zero margins
            ' that is 235 mm across and 21.4 mm down.
            e.Graphics.DrawImage(_img4, Convert.ToSingle((setxCal * 10) + leftmargin) + 223, Convert.ToSingle((setyCal * 10) + topmargin) + 34.4F, 15, 15)
            _img4.Dispose()
            '↑引受用↑
            blListDraw.stringCC("↑引受用↑", setxCal + 22.3, setyCal + 5.0, 1.5, 0.2, 6)

            '品名枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' The right copy's item box uses size 7 type and a 0.7-high box, smaller than the left
            ' copy's size 9 and 1.0.
            blListDraw.wakufillText("品名", Brushes.White, setxCal + 16.9, setyCal + 5.28, 0.79, 0.3, 6)
            strWork = ""

            If drowMoto.Item("print_flg1").ToString = "1" Then
                strWork = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("print_flg2").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' The third item line follows the same print_flg and quantity rule as the first two.
            If drowMoto.Item("print_flg3").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If

            blListDraw.stringLT(strWork, setxCal + 17.71, setyCal + 5.3, 7, 5.59, 0.7)

            '希望日時枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("希望日・時間帯", Brushes.White, setxCal + 16.91, setyCal + 5.96, 1.85, 0.3, 6)
            strWork = ""
            '希望配達日、時間帯
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                Dim ikiboDate As Date = Convert.ToDateTime(drowMoto.Item("kibo_dt"))
                strWork = ikiboDate.ToString("MM/dd") & " "
            End If

            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    strWork = strWork & "午前中"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    strWork = strWork & "12～14時"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    strWork = strWork & "14～16時"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    strWork = strWork & "16～18時"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    strWork = strWork & "18～20時"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    strWork = strWork & "20～21時"
                Else
                    strWork = strWork & "希望なし"
                End If
            End If
            ' The right copy's combined date and band text.
            blListDraw.stringLC(strWork, setxCal + 18.74, setyCal + 5.98, 7, 4.61, 0.25)

            '摘要枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("摘要", Brushes.White, setxCal + 16.91, setyCal + 6.24, 0.79, 0.3, 6)

            strWork = ""
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    strWork = "ﾁﾙﾄﾞ  "
                Case "2"
                    strWork = "冷凍  "
            End Select
            If drowMoto.Item("tekiyo_print_kbn").ToString = "1" Then
                strWork = strWork + cmn.cmnModule.BlankCheckValue(drowMoto.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("nosi_print_kbn").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("nosi"), cmn.cmnModule.TypeS.Str)
            End If
            blListDraw.stringLT(strWork, setxCal + 17.71, setyCal + 6.28, 7, 4.61, 0.7)

            '受付№
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                blListDraw.stringLT("受付番号:" & drowMoto.Item("Denno").ToString & "-" & drowMoto.Item("sort_no").ToString, setxCal + 20.91, setyCal + 6.9, 7, 4.61, 1.0)
            End If

            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("haso_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                blListDraw.stringLT("発送元：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & "Tel " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString, setxCal + 16.91, setyCal + 6.9, 9, 4, 0.7)
            End If

            '★送料表示----------------------------------------------------
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                Dim soryoStr As String = ""
                ' A fee of "" or "0" prints an empty string, so only a non-zero fee shows. The
                ' value is printed as it comes from the row, with no number formatting.
                If cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString = "" _
                    Or cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                    soryoStr = ""
                Else
                    soryoStr = cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString
                End If

                blListDraw.stringLT(soryoStr, setxCal + 18.88, setyCal + 8.63, 11, 1.51, 0.71)
            End If

            'お問合せ№
            If tmpToiawase <> "" Then
                strWork = tmpToiawase.Substring(0, 4) & "-" & tmpToiawase.Substring(4, 4) & "-" & tmpToiawase.Substring(8, 4)
                blListDraw.stringLC(strWork, setxCal + 18.7, setyCal + 9.35, 11, 4.52, 0.51)
            End If

            'お問合せ№バーコード
            If tmpToiawase <> "" Then
                Dim _cbc5 As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
                _cbc5.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                _cbc5.Value = "A" & drowMoto.Item("toiawase").ToString & "A"
                _cbc5.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                _cbc5.CheckDigit = False
                Dim _font5 As New System.Drawing.Font("ＭＳ ゴシック", 8)
                _cbc5.MessageFont = _font5
                _cbc5.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                Dim _img5 As Image = _cbc5.CreateMetafile()
                ' The right Code39 is placed at setxCal*10+174.2+leftmargin, which is 186.2 mm
                ' with zero margins. It uses the same Y as the middle copy.
                e.Graphics.DrawImage(_img5, Convert.ToSingle(setxCal * 10) + 174.2F + Convert.ToSingle(leftmargin), Convert.ToSingle(setyCal * 10) + 100.7F + Convert.ToSingle(topmargin), 62.1F, 12.2F)
                _img5.Dispose()
                _font5.Dispose()
            End If

            'お届け先枠、右下
            blListDraw.setbrushColor(Brushes.DarkGray)
            ' Lower-right copy begins at setyCal+12.11, with the same X column as the right copy.
            ' It has no QR code or barcode of its own.
            blListDraw.wakufillText("お届け先", Brushes.White, setxCal + 16.91, setyCal + 12.11, 1.2, 0.3, 6)
            strWork = ""
            'お届け先郵便番号
            strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            blListDraw.stringLT(strWork, setxCal + 18.19, setyCal + 12.11, 7, 5.51, 0.25)
            strWork = ""
            ' Lower-right recipient block, built identically to the other copies.
            strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                Case "001"
                    strWork = strWork & "様"
                Case "002"
                    strWork = strWork & "御中"
                Case "003"
                    strWork = strWork & "先生"
                Case Else
                    strWork = strWork & "様"
            End Select
            strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString
            Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                Case "0"
                    strWork = strWork & ""
                Case "1"
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
                Case Else
                    strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_id"), cmn.cmnModule.TypeS.Str).ToString
            End Select
            'お届け先住所・電話番号
            blListDraw.stringLT(strWork, setxCal + 16.91, setyCal + 12.42, 7, 6.3, 1.51)
            '依頼主枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("ご依頼主", Brushes.White, setxCal + 16.91, setyCal + 13.94, 1.2, 0.3, 6)
            '依頼主郵便番号
            strWork = ""
            ' Lower-right sender zip, using the same id and irai_print_kbn selection.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                    Case "2"
                        strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                End Select
            Else
                strWork = Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            blListDraw.stringLC(strWork, setxCal + 18.19, setyCal + 13.94, 7, 5.51, 0.25)
            strWork = ""
            ' 依頼人住所・依頼人電話番号　
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                            Case "001"
                                strWork = strWork & "様"
                            Case "002"
                                strWork = strWork & "御中"
                            Case "003"
                                strWork = strWork & "先生"
                            Case Else
                                strWork = strWork & "様"
                        End Select

                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                            Case "0"
                                strWork = strWork & ""
                            Case "1"
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                            Case Else
                                strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                        End Select

                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                    Case "001"
                        strWork = strWork & "様"
                    Case "002"
                        strWork = strWork & "御中"
                    Case "003"
                        strWork = strWork & "先生"
                    Case Else
                        strWork = strWork & "様"
                End Select

                strWork = strWork & vbCrLf & "TEL：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_tel"), cmn.cmnModule.TypeS.Str).ToString
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("custno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "0"
                        strWork = strWork & ""
                    Case "1"
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                    Case Else
                        strWork = strWork & "  №" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_id"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            End If
            ' Lower-right sender block, a 6.31 by 1.51 box below the 依頼主 caption.
            blListDraw.stringLC(strWork, setxCal + 16.91, setyCal + 14.2, 7, 6.31, 1.51)

            '品名枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("品名", Brushes.White, setxCal + 16.91, setyCal + 15.78, 0.79, 0.3, 6)
            strWork = ""

            If drowMoto.Item("print_flg1").ToString = "1" Then
                strWork = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("print_flg2").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' Lower-right item lines, built the same way as the right copy.
            If drowMoto.Item("print_flg3").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(drowMoto.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                    IIf(cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If

            blListDraw.stringLT(strWork, setxCal + 17.71, setyCal + 15.78, 7, 5.59, 0.7)

            '希望日時枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("希望日・時間帯", Brushes.White, setxCal + 16.91, setyCal + 16.48, 1.85, 0.3, 6)
            strWork = ""
            '希望配達日、時間帯
            If drowMoto.Item("haitatu_print_kbn").ToString = "1" AndAlso drowMoto.Item("kibo_dt").ToString <> Nothing Then
                Dim ikiboDate As Date = Convert.ToDateTime(drowMoto.Item("kibo_dt"))
                strWork = ikiboDate.ToString("MM/dd") & " "
            End If

            If drowMoto.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(drowMoto.Item("kibo_jikan").ToString()) Then
                Dim kiboTime As Object = Int(drowMoto.Item("kibo_jikan").ToString())
                If kiboTime >= 1 AndAlso kiboTime <= 11 Then
                    strWork = strWork & "午前中"
                ElseIf kiboTime >= 12 AndAlso kiboTime <= 13 Then
                    strWork = strWork & "12～14時"
                ElseIf kiboTime >= 14 AndAlso kiboTime <= 15 Then
                    strWork = strWork & "14～16時"
                ElseIf kiboTime >= 16 AndAlso kiboTime <= 17 Then
                    strWork = strWork & "16～18時"
                ElseIf kiboTime >= 18 AndAlso kiboTime <= 19 Then
                    strWork = strWork & "18～20時"
                ElseIf kiboTime >= 20 AndAlso kiboTime <= 21 Then
                    strWork = strWork & "20～21時"
                Else
                    strWork = strWork & "希望なし"
                End If
            End If
            blListDraw.stringLC(strWork, setxCal + 18.7, setyCal + 16.48, 7, 4.61, 0.25)

            '摘要枠
            blListDraw.setbrushColor(Brushes.DarkGray)
            blListDraw.wakufillText("摘要", Brushes.White, setxCal + 16.91, setyCal + 16.74, 0.79, 0.3, 6)

            strWork = ""
            Select Case drowMoto.Item("cool_kbn").ToString
                Case "1"
                    strWork = "ﾁﾙﾄﾞ  "
                Case "2"
                    strWork = "冷凍  "
            End Select
            If drowMoto.Item("tekiyo_print_kbn").ToString = "1" Then
                strWork = strWork + cmn.cmnModule.BlankCheckValue(drowMoto.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If
            If drowMoto.Item("nosi_print_kbn").ToString = "1" Then
                strWork = strWork + vbCrLf + cmn.cmnModule.BlankCheckValue(drowMoto.Item("nosi"), cmn.cmnModule.TypeS.Str)
            End If
            blListDraw.stringLT(strWork, setxCal + 17.71, setyCal + 16.78, 7, 4.61, 0.7)

            '受付№
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                ' The order number sits 17.4 down, level with the lower-right 発送元 block.
                blListDraw.stringLT("受付番号:" & drowMoto.Item("Denno").ToString & "-" & drowMoto.Item("sort_no").ToString, setxCal + 20.91, setyCal + 17.4, 7, 4.61, 1.0)
            End If

            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("haso_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                blListDraw.stringLT("発送元：" & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & "Tel " & cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_tel"), cmn.cmnModule.TypeS.Str).ToString, setxCal + 16.91, setyCal + 17.4, 9, 4, 0.7)
            End If

            '★送料表示----------------------------------------------------
            If cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                Dim soryoStr As String = ""
                ' Lower-right fee, with the same empty-or-zero suppression as the right copy.
                If cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString = "" _
                    Or cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                    soryoStr = ""
                Else
                    soryoStr = cmn.cmnModule.BlankCheckValue(drowMoto.Item("soryo"), cmn.cmnModule.TypeS.Str).ToString
                End If

                blListDraw.stringLT(soryoStr, setxCal + 18.88, setyCal + 19.23, 11, 1.51, 0.71)
            End If

            'お問合せ№
            If tmpToiawase <> "" Then
                strWork = tmpToiawase.Substring(0, 4) & "-" & tmpToiawase.Substring(4, 4) & "-" & tmpToiawase.Substring(8, 4)
                ' The last horizontal element. Everything after this is drawn under a rotation.
                blListDraw.stringLC(strWork, setxCal + 18.7, setyCal + 19.82, 11, 4.61, 0.51)
            End If

            '縦書き部分
            blListDraw.setmargin(sety, setx * -1)

            '依頼主郵便番号
            strWork = "      "
            ' The margins were just passed to setmargin swapped, with the left one negated. Under
            ' RotateTransform(90) the local x axis runs down the page and the local y axis runs
            ' left, so the top and left margins still move the text down and right. strWork starts
            ' as six spaces, so if the ids match and irai_print_kbn is neither "1" nor "2", blanks
            ' are drawn instead of digits.
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str).ToString
                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_zip"), cmn.cmnModule.TypeS.Str).ToString
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_zip"), cmn.cmnModule.TypeS.Str).ToString
            End If
            ' Each zip character is drawn separately under a fresh translate and rotate, 7 mm
            ' apart down the page. The first starts at setxCal*10+138 by setyCal*10+151, which is
            ' 150 by 138 mm. Mid past the end of the string returns "", so a six-character zip
            ' leaves the seventh cell empty.
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 151, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 1, 1), 0, 0, 13, 5.51, 1.0)
            ' ResetTransform must come before every TranslateTransform, because transforms
            ' accumulate. Skipping it would offset each character from the previous one and rotate
            ' it a further 90 degrees.
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 158, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 2, 1), 0, 0, 13, 5.51, 1.0)
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 165, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 3, 1), 0, 0, 13, 5.51, 1.0)
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 172, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 4, 1), 0, 0, 13, 5.51, 1.0)
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 179, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 5, 1), 0, 0, 13, 5.51, 1.0)
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 186, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 6, 1), 0, 0, 13, 5.51, 1.0)
            ' The seventh character position, 42 mm below the first.
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 138, Single), CType((setyCal * 10) + 193, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            '依頼主郵便番号
            blListDraw.stringLC(Mid(strWork, 7, 1), 0, 0, 13, 5.51, 1.0)

            ' The rotated sender address has the two address lines only. Its source follows the
            ' same id and irai_print_kbn rule, and an unmatched code leaves it empty.
            strWork = ""
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                                 cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_add2"), cmn.cmnModule.TypeS.Str)
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                    cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
            End If
            ' The rotated address is drawn at setxCal*10+130 by setyCal*10+145, beside the zip
            ' column.
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 130, Single), CType((setyCal * 10) + 145, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            'ご依頼主住所
            blListDraw.stringLC(strWork, 0, 0, 11, 5.5, 2)

            ' The rotated sender name is name2 then name with an honorific. The company variant
            ' uses the company name and representative and has no honorific.
            strWork = ""
            If drowMoto.Item("irai_id").ToString = drowMoto.Item("todoke_id").ToString Then
                Select Case drowMoto.Item("irai_print_kbn").ToString
                    Case "1"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                        cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                        Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                            Case "001"
                                strWork = strWork & "様"
                            Case "002"
                                strWork = strWork & "御中"
                            Case "003"
                                strWork = strWork & "先生"
                            Case Else
                                strWork = strWork & "様"
                        End Select
                    Case "2"
                        strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("company_name"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                            cmn.cmnModule.BlankCheckValue(drowMoto.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                End Select
            Else
                strWork = cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + _
                cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(drowMoto.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str).ToString
                    Case "001"
                        strWork = strWork & "様"
                    Case "002"
                        strWork = strWork & "御中"
                    Case "003"
                        strWork = strWork & "先生"
                    Case Else
                        strWork = strWork & "様"
                End Select
            End If
            ' The rotated name is drawn 25 mm to the left of the address, at setxCal*10+105.
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 105, Single), CType((setyCal * 10) + 145, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)
            'ご依頼主名
            blListDraw.stringLC(strWork, 0, 0, 12, 5.5, 2)

            '中央伝票上のお届け先名
            e.Graphics.ResetTransform()
            ' 回転の中心点を移動する。
            e.Graphics.TranslateTransform(CType((setxCal * 10) + 35, Single), CType((setyCal * 10) + 125, Single))
            ' 回転する角度を 90度に指定する。
            e.Graphics.RotateTransform(90)

            'お届け先名
            blListDraw.stringLC(cmn.cmnModule.BlankCheckValue(drowMoto.Item("todoke_name"), cmn.cmnModule.TypeS.Str).ToString, 0, 0, 12, 6, 0.9)
            ' The rotated tracking number is drawn only when one exists. The recipient name above
            ' it is drawn regardless, at setxCal*10+35.
            If tmpToiawase <> "" Then
                'お問合せ№
                strWork = tmpToiawase.Substring(0, 4) & "-" & tmpToiawase.Substring(4, 4) & "-" & tmpToiawase.Substring(8, 4)
                ' Drawn at setxCal*10+15 by setyCal*10+130 in size 14, the largest text on the
                ' slip.
                e.Graphics.ResetTransform()
                ' 回転の中心点を移動する。
                e.Graphics.TranslateTransform(CType((setxCal * 10) + 15, Single), CType((setyCal * 10) + 130, Single))
                ' 回転する角度を 90度に指定する。
                e.Graphics.RotateTransform(90)
                blListDraw.stringLC(strWork, 0, 0, 14, 6, 0.7)
            End If

            ' Clears the last rotation so that nothing drawn later on this Graphics inherits it.
            e.Graphics.ResetTransform()

            ' Restores the unrotated margins for any further row on the page. With maxrow 1, that
            ' only happens if maxrow is raised.
            blListDraw.setmargin(setx, sety)
            '-------------------------------------------------------
            '   下記の処理は１行分ずつを処理しているものである　End
            '-------------------------------------------------------

            ' ページ内の行数カウント
            il_row = il_row + 1

            ' 書き出し行をセット
            If il_row <= maxrow Then
                ' With linePitch 0 this leaves setxCal unchanged.
                setxCal = setxCal + linePitch
            End If

            ' マスタから明細をカウント
            key += 1
        Next

        ' Rows remain, so another page is requested. For example, with three rows, the call that
        ' draws row 1 leaves key 2, which is at most 2, so page 3 follows.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            ' In preview, the next page's first row is recorded, which builds pageStartKey as
            ' 0,1,2,… in row order.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' In print mode, the run stops early once il_page passes ToPage. The state is
                ' reset so the next run starts from row 0 and page 1. For example, when printing
                ' pages 3 to 4 of 5, the call for page 4 makes il_page 5, which is greater than 4,
                ' so printing stops.
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Cleared so that the FromPage jump at the top of the handler is not applied
                    ' again on the following pages of this run.
                    printStart = False
                End If
            End If
        Else
            ' The last row has been drawn. The paging state resets so the next run starts fresh at
            ' row 0 and page 1.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' A completed run switches the instance to print mode. Later runs no longer append to
            ' pageStartKey, and they begin honouring ToPage.
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of this layout from the rows of a class that shares it.
    ''' </summary>
    Friend Sub DrawPageOf(ByVal rows As DataSet, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The caller's DataSet becomes the row source. key, il_page and the other paging fields
        ' are the same ones used by this instance's own printing.
        ds = rows
        ' Runs the normal handler with pd as the sender, so one page is drawn from row key, and
        ' key and HasMorePages advance exactly as in a normal print.
        pd_PrintPage(pd, e)
    End Sub

End Class
