' Prints shipping slips from a DataSet, one data row per page, and lets a preview pass be followed
' by a print of a chosen page range. ue_query fills the shared DataSet, either with three literal
' test rows or with a joined query over the current login's rows, and it must run before printing
' starts. pd_PrintPage is then raised once per page. It draws the form background, a sorting
' barcode and an inquiry barcode, and it draws the recipient, sender, product and date fields
' twice, in an upper block and in a lower block. The fields key, il_page, pageStartKey,
' pagePreViewFlg and printStart carry the position from one page event to the next, and from the
' preview pass to the print pass.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class Cpt_inkjet

    ''' <summary>
    ''' Holds the result of ue_query. pd_PrintPage reads Tables(0) by row index, so this table must
    ''' be filled before a preview or a print begins.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into Tables(0) of the next row to draw. Each drawn row advances it by one. It is reset
    ''' to 0 when a job ends, and it is jumped forward from pageStartKey when a page range starts
    ''' after page 1.
    ''' </summary>
    Public key As Integer '表示開始レコード保持
    ''' <summary>
    ''' Number of the page being drawn. It goes up by one each time another page follows, and it is
    ''' set back to 1 when the job ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and to il_page only when the job finishes. It therefore
    ''' holds the real page count only after the last page.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Entry n holds the row index that page n+1 starts on. Entry 0 is seeded with 0, and later
    ''' entries are appended only while pagePreViewFlg is True. A later print of FromPage k reads
    ''' entry k-1.
    ''' </summary>
    Dim pageStartKey As New ArrayList

    ''' <summary>
    ''' While True, each page records its start key in pageStartKey. The last page of a job sets it
    ''' to False, so a print that follows a preview reuses the recorded keys and is bounded by
    ''' ToPage instead of appending keys again.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True     'ページ逆戻りのプレビューなどにはfalseにすること
    ''' <summary>
    ''' Lets the FromPage jump in pd_PrintPage happen only on the first page of a job. It is cleared
    ''' while a bounded print continues and set again whenever a job ends.
    ''' </summary>
    Dim printStart As Boolean = True

    Private startno As Integer

#Region " マージン調整関係 "
    ''' <summary>
    ''' Added directly to the DrawImage positions on the millimetre page unit. It is passed to the
    ''' drawing helper only after being divided by ten.
    ''' </summary>
    Public leftmargin As Decimal = 0    'mm
    Public topmargin As Decimal = 0     'mm
#End Region

    ''' <summary>
    ''' Stores the margins for pd_PrintPage and replaces the contents of ds. With test_flg set, it
    ''' uses a fixed three-row query. Otherwise it uses the query that joins the slip rows for the
    ''' current login and document type.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim s_sql As String = ""
        ' Clears earlier rows so that a failed query cannot leave the previous job's slips to be
        ' printed.
        ds.Clear()
        If test_flg = True Then
            'テスト印字
            s_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' The first test row has maisu 99, so the piece-count image is drawn. Its toiawase of
            ' twelve nines prints as 9999-9999-9999.
            s_sql &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, " & vbCrLf
            s_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            s_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' cool_kbn '0' selects the default background. kibo_jikan 10 falls in the 1–11 band
            ' and draws the AM image. siwake_cd 'XXXXXXX' takes the dummy sorting-barcode path.
            s_sql &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            s_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            s_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ' Every *_print_kbn and print_flg column is '1', so every optional field on the slip
            ' is drawn for the test print.
            s_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize" & vbCrLf
            s_sql &= "UNION ALL " & vbCrLf
            s_sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            s_sql &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            s_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            s_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Second test row: cool_kbn '1' selects the inkjet_reizo background. siwake_cd
            ' '9993999' is cut to '993999', so the middle pair is 39 and the letter A is printed.
            ' kibo_jikan 20 draws the 20–21 image.
            s_sql &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            s_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            s_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            s_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn , 140 hakosize" & vbCrLf
            s_sql &= "UNION ALL " & vbCrLf
            s_sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            s_sql &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            s_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            s_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            s_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            s_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third test row: cool_kbn '2' selects the inkjet_reito background. siwake_cd
            ' '9994099' is cut to '994099', so the middle pair is 40, which exceeds 39 and prints
            ' a ■ and the letter B. kibo_jikan 18 draws the 18–19 image.
            s_sql &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            s_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            s_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            s_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize "
        Else
            s_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            s_sql &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            s_sql &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            s_sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            s_sql &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            s_sql &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Each part of the address is wrapped in ISNULL, so a missing half still yields the
            ' other half instead of turning the whole concatenation into NULL.
            s_sql &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            s_sql &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            s_sql &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            s_sql &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            s_sql &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            s_sql &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            s_sql &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Uses the product master's okuri_print text when it is present and not empty;
            ' otherwise it uses the name stored on the detail row. Only print_flg1 has no ISNULL
            ' default, so a missing master row gives an empty flag, and pd_PrintPage then skips
            ' that line.
            s_sql &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' Products 2 and 3 default print_flg to '0' when no master row matches, so those lines
            ' are not drawn.
            s_sql &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            s_sql &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            s_sql &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            s_sql &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn defaults to 0 when NULL. hakosize is taken from yprisize.
            s_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize  " & vbCrLf
            ' The LEFT OUTER JOINs keep every KronekoB2 row even when no header or detail matches.
            ' In that case the joined columns arrive as NULL and print as empty text through
            ' BlankCheckValue.
            s_sql &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            s_sql &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            s_sql &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            s_sql &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no as well ties each KronekoB2 row to a single detail line of the
            ' order, not to all of its lines.
            s_sql &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            s_sql &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            s_sql &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            s_sql &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            s_sql &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            s_sql &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            s_sql &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            s_sql &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The comma joins m_company as a cross join. The WHERE clause below narrows it to the
            ' current company code, so each row gets that company's columns.
            s_sql &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' SYSTEM_USER restricts the result to rows registered under the current database
            ' login. Single quotes in the two literal values are doubled before they are placed
            ' into the SQL text.
            s_sql &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            s_sql &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf

            ' The row order decides both the page order and the row indexes stored in
            ' pageStartKey, so a preview and the print that follows it must see the same order.
            s_sql &= "ORDER BY KronekoB2.auto_no"  'ソートキーを追加しました
        End If

        '実行
        If Not MySqlSelect(s_sql, ds, True) Then
            Return
        End If
    End Sub

    ''' <summary>
    ''' Draws one slip per call, starting at row key. It sets e.HasMorePages to ask for another call
    ''' while rows remain, and it resets the shared position fields when the job ends.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

#Region " キーリスト作成 "
        'キー存在せず ※ページ逆戻りなどでプレビューを呼ぶ時は、pagePreViewFlgにはfalseを設定する事
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            'キーをセットする
            pageStartKey.Add(0)
        End If
#End Region
#Region " ページ表示（プリンター設定の頁指定用） "
        ' Runs only on the first page of a job, and only when the printer dialog asked for a range
        ' starting after page 1.
        If _
        e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages _
        And e.PageSettings.PrinterSettings.FromPage > 1 _
        And printStart Then
            Dim idx As Integer = e.PageSettings.PrinterSettings.FromPage
            ' Reads the start row recorded for that page during preview. If the preview never
            ' reached FromPage, the ArrayList index is out of range and an exception is raised.
            key = pageStartKey(idx - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
#End Region

        '単位設定（default=1/100インチ）
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new drawing helper is created for every page and bound to this page's event arguments,
        ' so it draws on the current page's Graphics.
        Dim Insatu As New cmn.c_listdraw      '印刷用クラス

        Insatu.list = e     'e は &grDに渡ってくる引数を置き換え

        '書体
        Dim font_type As String = "ＭＳ ゴシック"
        ' Reads the font name from the OKURIJOU section of the ini file. An empty result falls
        ' back to the default font on the next line.
        GetIniFile("OKURIJOU", "okuri_font", font_type)
        If font_type = "" Then font_type = "ＭＳ ゴシック"

        Insatu.SetFontType(font_type)                            'ＭＳ ゴシック

        Dim target As String
        target = ""

        Dim wk_noui_flg As String = ""

        Dim curr_top As Decimal        'カレントのy座標
        Dim curr_left As Decimal       'カレントのx座標

        ' The helper's margin is given as the millimetre margin divided by ten. For example,
        ' leftmargin 5 becomes 0.5, while DrawImage calls add the full 5.
        Dim leftm = leftmargin / 10
        Dim topm = topmargin / 10

        Insatu.setmargin(leftm, topm)   'mm単位

        '脱??用システムの配置
        Dim toji As Decimal = 9.9D
        ' Start position of the first slip. The helper positions below add small offsets to
        ' curr_top, and the barcode positions multiply it by ten.
        Dim top As Decimal = 0.5D
        Dim nin As Decimal = 0          '開始位置のインデント
        ' One row per page. With maisu at 1, the horizontal shift by toji is never applied, so
        ' every slip is drawn at curr_left 0 and curr_top 0.5.
        Dim maisu As Integer = 1        '１枚に出力する件数
        curr_left = nin
        curr_top = top
        ' Reset on every page. Only the end-of-job branch gives it a meaningful total.
        il_totalpage = 1
        Dim l_count As Integer = 1
        ' Walks from key towards the last row. The count check below stops the loop after maisu
        ' rows, so the loop draws at most one slip per call.
        For i As Integer = key To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(i)

            ' On the second pass, l_count is 2, which is greater than maisu (1), so the loop exits
            ' before drawing a second row.
            Select Case l_count
                Case Is > maisu
                    Exit For
            End Select

#Region "表示表面"
            ' Chooses the slip background from cool_kbn: '1' and '2' select the two cool variants,
            ' and any other value, including NULL, selects the default. The image is drawn at 97
            ' by 210 in page units.
            Select Case row.Item("cool_kbn").ToString()
                Case "1" '冷蔵品発送伝票
                    e.Graphics.DrawImage(My.Resources.inkjet_reizo, CType(curr_left + leftmargin, Single), CType(curr_top + topmargin, Single), 97, 210)
                Case "2" '冷凍品発送伝票
                    e.Graphics.DrawImage(My.Resources.inkjet_reito, CType(curr_left + leftmargin, Single), CType(curr_top + topmargin, Single), 97, 210)
                Case Else
                    e.Graphics.DrawImage(My.Resources.inkjet_default, CType(curr_left + leftmargin, Single), CType(curr_top + topmargin, Single), 97, 210)
            End Select
            '********************
            'シュリンク上部部分クロネコマーク出力
            '********************

            Dim wsiwake As String
            ' An empty or NULL sorting code skips both the sorting barcode and its text.
            If BlankCheckValue(row("siwake_cd").ToString(), TypeS.Str) = "" Then
                wsiwake = ""
            Else
                ' Drops the first character and keeps the next six, so siwake_cd needs at least
                ' seven characters. For example, '9993999' becomes '993999'.
                wsiwake = row("siwake_cd").ToString().Substring(1, 6)
            End If

            ' The sorting code is drawn as an NW7 barcode with a check digit, sized 23 by 12.3 in
            ' millimetre units.
            If wsiwake <> "" Then
                Dim gcb As New GrapeCity.Win.BarCode.GcBarCode
                gcb.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                gcb.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gcb.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(23.0F, 12.3F) 'バーコード幅、高さ寸法
                gcb.CheckDigit = True
                gcb.Message = False
                ' The dummy code 'XXXXXX' encodes "00" instead of letters.
                If wsiwake = "XXXXXX" Then
                    'Codebarの先頭コードだけ意味があり、後ろ5桁は単純連番（ダミー）を指定する
                    gcb.Value = "00"
                Else

                    ' Wraps the six digits in zeros. For example, '993999' is encoded as
                    ' '09939990'.
                    gcb.Value = "0" & wsiwake & "0"
                End If
                Dim imgx = gcb.CreateMetafile
                ' With curr_left 0 and curr_top 0.5, the barcode is placed at leftmargin+1 across
                ' and 0.5×10+1+topmargin−1, which is topmargin+5, down.
                e.Graphics.DrawImage(imgx, CType(curr_left * 10 + 1 + leftmargin, Single), CType(curr_top * 10 + 1 + topmargin, Single) - 1, 30, 12.3F)
                '頭２桁
                Dim wsiwake_1 As String = wsiwake.Substring(0, 2)
                ' Splits the six characters into three pairs, which are printed as 99-39-99 style
                ' text above the barcode.
                Dim wsiwake_2 As String = wsiwake.Substring(2, 2)
                Dim wsiwake_3 As String = wsiwake.Substring(4, 2)
                Insatu.stringLC(wsiwake_1 + "-" + wsiwake_2 + "-" + wsiwake_3, curr_left + 3.5, curr_top + 0.3, 25, 3.8, 1.2)
                '線を描く
                Insatu.line(curr_left + 3.6, curr_top + 1.1, curr_left + 3.6 + 3.5, curr_top + 1.1, 0.8)  'xy位置指定線（ｘ1，ｙ1，ｘ2，ｙ2，太さ）
                If wsiwake = "XXXXXX" Then
                    'Codebarの先頭コードだけ意味があり、後ろ5桁は単純連番（ダミー）を指定する
                    Insatu.stringLC("X", curr_left + 7.5, curr_top + 0.2, 25, 0.7, 1.2)
                Else
                    ' The middle pair decides the letter. A value up to 39 prints A alone, and
                    ' anything higher prints a ■ and B. For example, '39' gives A and '40' gives
                    ' B.
                    If Convert.ToInt64(BlankCheckValue(wsiwake_2, TypeS.Num)) <= 39 Then
                        Insatu.stringLC("A", curr_left + 7.5, curr_top + 0.2, 25, 0.7, 1.2)
                    Else
                        Insatu.stringCC("■", curr_left + 7.1, curr_top + 0.8, 0.6, 0.4, 10)
                        Insatu.stringLC("B", curr_left + 7.5, curr_top + 0.2, 25, 0.7, 1.2)
                    End If
                End If
            End If

            ' Reused as the text buffer for every field below. Each block overwrites it before
            ' drawing.
            Dim wk_value As String = ""

            '********************
            '送り伝票 住所TEL
            '********************
            Insatu.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), curr_left + 0.9, curr_top + 2, 11, 3.5, 0.5)
            ' An empty postcode prints nothing. Otherwise the first three characters and the rest
            ' are split with a hyphen, so '1234567' prints as 〒123-4567.
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                wk_value = ""
            Else
                wk_value = "〒" + Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            Insatu.stringLC(wk_value, curr_left + 0.9 + 3.8, curr_top + 2, 9, 1.5, 0.5)

            '********************
            '送り伝票 住所１
            '********************
            wk_value = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("todoke_add2"), TypeS.Str)
            ' The two address parts are printed on two lines by joining them with a line break.
            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 2.4, 10, 6, 1.1)

            '********************
            '送り伝票 会社名
            '********************
            wk_value = BlankCheckValue(row("todoke_name2"), TypeS.Str)

            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 3.6, 10, 6, 0.4)

            '********************
            '送り伝票 お届け先
            '********************
            wk_value = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            ' Honorific codes: 001 adds 様, 002 adds 御中 and 003 adds 先生. Any other value, including
            ' empty, falls back to 様.
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wk_value = wk_value + "様"
                Case "002"
                    wk_value = wk_value + "御中"
                Case "003"
                    wk_value = wk_value + "先生"
                Case Else
                    wk_value = wk_value + "様"
            End Select
            '*********************************

            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 4, 10, 6, 0.4)

            '********************
            '依頼主載せる
            '********************
            If row.Item("irai_id").ToString() = row.Item("todoke_id").ToString() Then
                ' The ids are compared as text, so two NULL ids also count as equal. When they are
                ' equal, irai_print_kbn "1" prints the requester and "2" prints the company's own
                ' details; any other value leaves the sender area blank. When the ids differ, the
                ' requester is always printed.
                Select Case row.Item("irai_print_kbn").ToString()
                    Case "1"  '依頼主を印刷する
                        '********************
                        '依頼主 TEL
                        '********************
                        Insatu.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), curr_left + 0.9, curr_top + 4.5, 8, 2.2, 0.3)
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            wk_value = ""
                        Else
                            wk_value = "〒" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 4.5, 8, 1.2, 0.3)
                        '********************
                        '依頼主 住所１
                        '********************
                        wk_value = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 4.8, 9, 5, 0.6)
                        '********************
                        '依頼主 部署
                        '********************
                        wk_value = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.4, 9, 5, 0.3)
                        '********************
                        '依頼主 お届け先
                        '********************
                        wk_value = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wk_value = wk_value + "様"
                            Case "002"
                                wk_value = wk_value + "御中"
                            Case "003"
                                wk_value = wk_value + "先生"
                            Case Else
                                wk_value = wk_value + "様"
                        End Select

                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.7, 10, 5, 0.4)
                        '*********************************
                    Case "2"
                        '********************
                        '差出人 TEL
                        '********************
                        Insatu.stringLC("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), curr_left + 0.9, curr_top + 4.5, 8, 2.2, 0.3)
                        ' The same postcode formatting is used, but the data comes from the
                        ' m_company columns.
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            wk_value = ""
                        Else
                            wk_value = "〒" + Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 4.5, 8, 1.2, 0.3)
                        '********************
                        '差出人 住所１
                        '********************
                        wk_value = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("company_add2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 4.8, 9, 5, 0.6)
                        '********************
                        '差出人 部署
                        '********************
                        wk_value = BlankCheckValue(row("company_name"), TypeS.Str)
                        ' The company name goes into the same slot that holds irai_name2 in the
                        ' requester layout.
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.4, 9, 5, 0.3)
                        '********************
                        '差出人 お届け先
                        '********************
                        wk_value = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "

                        ' The representative's name is printed with a trailing space and no
                        ' honorific.
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.7, 10, 5, 0.4)
                End Select
            Else
                '********************
                '依頼主 TEL
                '********************
                Insatu.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), curr_left + 0.9, curr_top + 4.5, 8, 2.2, 0.3)
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    wk_value = ""
                Else
                    wk_value = "〒" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 4.5, 8, 1.2, 0.3)
                '********************
                '依頼主 住所１
                '********************
                wk_value = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 4.8, 9, 5, 0.6)
                '********************
                '依頼主 部署
                '********************
                wk_value = BlankCheckValue(row("irai_name2"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.4, 9, 5, 0.3)
                '********************
                '依頼主 お届け先
                '********************
                wk_value = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wk_value = wk_value + "様"
                    Case "002"
                        wk_value = wk_value + "御中"
                    Case "003"
                        wk_value = wk_value + "先生"
                    Case Else
                        wk_value = wk_value + "様"
                End Select

                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 5.7, 10, 5, 0.4)
            End If
            '********************
            '送り伝票 品名
            '********************
            If row.Item("print_flg1").ToString() = "1" Then
                ' Appends " × quantity" only when the quantity is non-zero. For example, a name
                ' with quantity 3 prints as "name × 3", and quantity 0 prints the name alone.
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 6.1, 8, 2.8, 0.45)  '四角く囲う
            End If

            If row.Item("print_flg2").ToString() = "1" Then
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 6.5, 8, 2.8, 0.45)  '四角く囲う
            End If
            If row.Item("print_flg3").ToString() = "1" Then
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 6.9, 8, 2.8, 0.45)  '四角く囲う
            End If

            '********************
            '適用
            '********************
            If row.Item("tekiyo_print_kbn").ToString() = "1" Then
                ' The upper block prints the tekiyo and the noshi on separate lines. The lower
                ' block merges them into one line.
                wk_value = BlankCheckValue(row("tekiyo"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 7.5, 8, 2.8, 0.6)  '四角く囲う
            End If

            '********************
            '熨斗
            '********************
            If row.Item("nosi_print_kbn").ToString() = "1" Then
                wk_value = BlankCheckValue(row("nosi"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 8.1, 8, 2.8, 0.3)  '四角く囲う

            End If

            ' Read once and reused for the upper and lower inquiry number and barcode. An empty
            ' value skips both.
            Dim den_keizoku As String
            den_keizoku = BlankCheckValue(row("toiawase"), TypeS.Str)
            '********************
            'お問い合わせバーコード
            '********************
            If den_keizoku <> "" Then
                ' Formats the inquiry number as three groups of four, so it needs at least twelve
                ' characters; a shorter value makes Substring throw.
                Insatu.stringLC(den_keizoku.Substring(0, 4) + "-" + den_keizoku.Substring(4, 4) + "-" + den_keizoku.Substring(8, 4), curr_left + 6.7, curr_top + 1.5, 11, 3, 0.6)

                Dim gcb As New GrapeCity.Win.BarCode.GcBarCode
                gcb.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128B
                ' The raw toiawase is wrapped in a leading and a trailing "a" and drawn as
                ' Code128B with no check digit.
                gcb.Value = "a" + row.Item("toiawase").ToString() & "a"
                gcb.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gcb.CheckDigit = False
                gcb.MessageFont = New Font("Courier New", 7)
                Dim imgx = gcb.CreateMetafile
                ' With curr_left 0 and curr_top 0.5, the barcode goes at 45+leftmargin across and
                ' 84+topmargin down, sized 54 by 14.
                e.Graphics.DrawImage(imgx, CType(curr_left * 10 + 45 + leftmargin, Single), CType(curr_top * 10 + 79 + topmargin, Single), 54, 14)

            End If

            '********************
            '取扱年月日
            '********************
            If row.Item("ukedt_print_kbn").ToString() = "1" Then
                ' The year, month and day are padded with spaces, not zeros. For example, month 5
                ' prints as " 5月".
                Insatu.stringCC(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString().PadLeft(4) + "年" + BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString().PadLeft(2) + "月" + BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString().PadLeft(2) + "日", curr_left + 7.3, curr_top + 2, 2.2, 0.5, 8)
            End If

            '********************
            '発日（印刷確認後）
            '********************
            If row.Item("haitatu_print_kbn").ToString() = "1" Then
                ' A DBNull value becomes an empty string, and VB treats an empty string as equal
                ' to Nothing, so a missing date is skipped instead of reaching Convert.ToDateTime.
                If row.Item("kibo_dt").ToString() <> Nothing Then
                    Dim wkdate As DateTime = Convert.ToDateTime(row("kibo_dt"))
                    ' Unlike the date above, the delivery date uses zero padding. For example,
                    ' month 5 prints as 05月.
                    Insatu.stringCC(wkdate.Month.ToString("00") + "月" + wkdate.Day.ToString("00") + "日", curr_left + 7.5, curr_top + 2.8, 1.8, 0.5, 10)
                End If
            End If

            Dim wk_create As Object
            '********************
            '希望時刻
            '********************
            If row.Item("kibo_jikan").ToString() <> Nothing AndAlso
                IsNumeric(row.Item("kibo_jikan").ToString()) = True Then
                ' A numeric string is truncated to a whole number. For example, "18" becomes 18,
                ' which is then matched against the hour bands below.
                wk_create = Int(row.Item("kibo_jikan").ToString())
                ' Select Case True takes the first band whose condition holds: 1–11, 12–13, 14–15,
                ' 16–17, 18–19 and 20–21.
                Select Case True
                    Case wk_create >= 1 AndAlso wk_create <= 11
                        e.Graphics.DrawImage(My.Resources.AM_IJ01,
                        CType(curr_left + 81 + leftmargin, Single),
                        CType(curr_top + 38 + topmargin, Single), 15, 9)
                    ' Values 12 and 13 match this band, which draws no image.
                    Case wk_create >= 12 AndAlso wk_create <= 13
                    Case wk_create >= 14 AndAlso wk_create <= 15
                        e.Graphics.DrawImage(My.Resources._1416_IJ01,
                        CType(curr_left + 81 + leftmargin, Single),
                        CType(curr_top + 38 + topmargin, Single), 15, 9)
                    Case wk_create >= 16 AndAlso wk_create <= 17
                        e.Graphics.DrawImage(My.Resources._1618_IJ01,
                        CType(curr_left + 81 + leftmargin, Single),
                        CType(curr_top + 38 + topmargin, Single), 15, 9)
                    Case wk_create >= 18 AndAlso wk_create <= 19
                        e.Graphics.DrawImage(My.Resources._1820_IJ01,
                        CType(curr_left + 81 + leftmargin, Single),
                        CType(curr_top + 38 + topmargin, Single), 15, 9)
                    Case wk_create >= 20 AndAlso wk_create <= 21
                        e.Graphics.DrawImage(My.Resources._2021_IJ01,
                        CType(curr_left + 81 + leftmargin, Single),
                        CType(curr_top + 38 + topmargin, Single), 15, 9)
                    ' Values outside 1–21, such as 0 or 22, draw no time image.
                    Case Else
                End Select

            End If

            '********************
            '個口数表示
            '********************
            If Convert.ToDecimal(row("maisu")) > 1 Then
                ' Only a piece count above 1 draws the small piece-count image with kogutisu and
                ' maisu over it. A NULL maisu makes Convert.ToDecimal throw.
                e.Graphics.DrawImage(My.Resources.koguti_small,
                                     CType(curr_left + 81 + leftmargin, Single),
                                     CType(curr_top + 47 + topmargin, Single),
                                     15, 8)
                Insatu.stringCC(row.Item("kogutisu").ToString() _
                        , curr_left + 8.2, curr_top + 4.3, 0.5, 0.4, 8)
                Insatu.stringCC(row.Item("maisu").ToString() _
                        , curr_left + 8.5, curr_top + 4.6, 0.7, 0.5, 8)
            End If

            '**********************
            'LC出力処理
            '**********************
            wk_value = BlankCheckValue(row("lcd"), TypeS.Str)       '                                「おうち用・　・おしごと用」に適用
            ' Prints lcd as it comes from the row, with no formatting.
            Insatu.stringLT(wk_value, curr_left + 1.9, curr_top + 8.9, 9, 1.5, 0.5)
            '********************
            '送り状使用期限
            '********************
            Dim shiyoukigen As DateTime = DateTime.Today.AddDays(29)    '送り状都度印刷するために30日後としてある

            ' The expiry is 29 days after today, printed as a two-digit year (the last two digits
            ' of the four-digit year) with a zero-padded month and day, followed by 日迄.
            Insatu.stringLT("送り状使用期限 " + shiyoukigen.Year.ToString().Substring(2, 2) + "年" + shiyoukigen.Month.ToString("00") + "月" + shiyoukigen.Day.ToString("00") + _
                "日迄", curr_left + 0.6, curr_top + 8.6, 7, 3.5, 0.4)

            ' The lower block repeats the recipient fields eight units lower than the upper block.
            ' For example, the phone line moves from curr_top+2 to curr_top+10, and the address
            ' from 2.4 to 10.4.
            Insatu.stringLC("TEL." + BlankCheckValue(row("todoke_tel"), TypeS.Str), curr_left + 0.9, curr_top + 10, 11, 3.5, 0.5)
            If BlankCheckValue(row("todoke_zip"), TypeS.Str) = "" Then
                wk_value = ""
            Else
                wk_value = "〒" + Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("todoke_zip"), TypeS.Str), 4)
            End If
            Insatu.stringLC(wk_value, curr_left + 0.9 + 3.8, curr_top + 10, 9, 1.5, 0.5)
            wk_value = BlankCheckValue(row("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("todoke_add2"), TypeS.Str)
            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 10.4, 9, 6, 1.1)
            wk_value = BlankCheckValue(row("todoke_name2"), TypeS.Str)
            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 11.4, 9, 6, 0.4)

            wk_value = BlankCheckValue(row("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(row("todoke_keisyo"), TypeS.Str)
                Case "001"
                    wk_value = wk_value + "様"
                Case "002"
                    wk_value = wk_value + "御中"
                Case "003"
                    wk_value = wk_value + "先生"
                Case Else
                    wk_value = wk_value + "様"
            End Select
            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 11.7, 10, 6, 0.4)

            '********************
            '依頼主載せる
            '********************
            If row.Item("irai_id").ToString() = row.Item("todoke_id").ToString() Then
                ' Uses the same id comparison and irai_print_kbn branching as the upper block, at
                ' the lower positions.
                Select Case row.Item("irai_print_kbn").ToString()
                    Case "1"  '依頼主を印刷する
                        '********************
                        '依頼主 TEL
                        '********************
                        Insatu.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), curr_left + 0.9, curr_top + 12.1, 8, 2.2, 0.3)
                        If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                            wk_value = ""
                        Else
                            wk_value = "〒" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                        End If
                        Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 12.1, 8, 1.2, 0.3)
                        '********************
                        '依頼主 住所１
                        '********************
                        wk_value = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.3, 9, 5, 0.6)
                        '********************
                        '依頼主 部署
                        '********************
                        wk_value = BlankCheckValue(row("irai_name2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.9, 9, 5, 0.3)
                        '********************
                        '依頼主 お届け先
                        '********************
                        wk_value = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                            Case "001"
                                wk_value = wk_value + "様"
                            Case "002"
                                wk_value = wk_value + "御中"
                            Case "003"
                                wk_value = wk_value + "先生"
                            Case Else
                                wk_value = wk_value + "様"
                        End Select
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 13.2, 10, 5, 0.4)

                        '*********************************
                    Case "2"
                        '********************
                        '差出人 TEL
                        '********************
                        Insatu.stringLC("TEL." + BlankCheckValue(row("company_tel"), TypeS.Str), curr_left + 0.9, curr_top + 12.1, 8, 2.2, 0.3)
                        If BlankCheckValue(row("company_zip"), TypeS.Str) = "" Then
                            wk_value = ""
                        Else
                            wk_value = "〒" + Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("company_zip"), TypeS.Str), 4)
                        End If
                        Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 12.1, 8, 1.2, 0.3)
                        '********************
                        '差出人 住所１
                        '********************
                        wk_value = BlankCheckValue(row("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("company_add2"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.3, 9, 5, 0.6)
                        '********************
                        '差出人 部署
                        '********************
                        wk_value = BlankCheckValue(row("company_name"), TypeS.Str)
                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.9, 9, 5, 0.3)
                        '********************
                        '差出人 お届け先
                        '********************
                        wk_value = BlankCheckValue(row("daihyo_name"), TypeS.Str) + " "

                        Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 13.2, 10, 5, 0.4)

                End Select
            Else
                '********************
                '依頼主 TEL
                '********************
                Insatu.stringLC("TEL." + BlankCheckValue(row("irai_tel"), TypeS.Str), curr_left + 0.9, curr_top + 12.1, 8, 2.2, 0.3)
                If BlankCheckValue(row("irai_zip"), TypeS.Str) = "" Then
                    wk_value = ""
                Else
                    wk_value = "〒" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(row("irai_zip"), TypeS.Str), 4)
                End If
                Insatu.stringLC(wk_value, curr_left + 0.9 + 3.4, curr_top + 12.1, 8, 1.2, 0.3)
                '********************
                '依頼主 住所１
                '********************
                wk_value = BlankCheckValue(row("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(row("irai_add2"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.3, 9, 5, 0.6)
                '********************
                '依頼主 部署
                '********************
                wk_value = BlankCheckValue(row("irai_name2"), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 12.9, 9, 5, 0.3)
                '********************
                '依頼主 お届け先
                '********************
                wk_value = BlankCheckValue(row("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(row("irai_keisyo"), TypeS.Str)
                    Case "001"
                        wk_value = wk_value + "様"
                    Case "002"
                        wk_value = wk_value + "御中"
                    Case "003"
                        wk_value = wk_value + "先生"
                    Case Else
                        wk_value = wk_value + "様"
                End Select
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 13.2, 10, 5, 0.4)
            End If

            '********************
            '送り伝票 品名
            '********************
            wk_value = ""
            ' Each product line is cleared first, so a line whose flag is not "1" draws nothing.
            If (row.Item("print_flg1").ToString() = "1") Then
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name1"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 13.6, 7, 6, 0.25)  '四角く囲う
            End If

            wk_value = ""
            If (row.Item("print_flg2").ToString() = "1") Then
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name2"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 13.8, 7, 6, 0.25)  '四角く囲う
            End If
            wk_value = ""
            If (row.Item("print_flg3").ToString() = "1") Then
                wk_value = BlankCheckValue(BlankCheckValue(row("syohin_name3"), TypeS.Str) _
                        & IIf(BlankCheckValue(row("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(row("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 14.0, 7, 6, 0.25) '四角く囲う
            End If

            '********************
            '適用
            '********************
            wk_value = ""
            ' The tekiyo is kept in wk_value so that the noshi step below can append to it.
            If (row.Item("tekiyo_print_kbn").ToString() = "1") Then
                wk_value = BlankCheckValue(row("tekiyo"), TypeS.Str).ToString()
            End If

            '********************
            '熨斗
            '********************
            If (row.Item("nosi_print_kbn").ToString() = "1") Then
                ' When no tekiyo was taken, the noshi text stands alone. Otherwise a non-empty
                ' noshi is joined with a slash, so tekiyo "A" and noshi "B" print as "A/B".
                If wk_value = "" Then
                    wk_value = BlankCheckValue(row("nosi"), TypeS.Str).ToString()
                Else
                    If BlankCheckValue(row("nosi"), TypeS.Str).ToString() <> "" Then
                        wk_value = wk_value + "/" + BlankCheckValue(row("nosi"), TypeS.Str).ToString()
                    End If
                End If
            End If
            ' This line is always drawn. When both flags are off, it draws an empty string.
            Insatu.stringLT(wk_value, curr_left + 0.9, curr_top + 14.3, 7, 6, 0.25)   '四角く囲う

            '********************
            'お問い合わせバーコード
            '********************
            If den_keizoku <> "" Then
                ' The inquiry text and barcode are drawn again for the lower block, eight units
                ' lower than the upper block.
                Insatu.stringLC(den_keizoku.Substring(0, 4) + "-" + den_keizoku.Substring(4, 4) + "-" + den_keizoku.Substring(8, 4), curr_left + 6.7, curr_top + 9.5, 11, 3, 0.6)

                Dim gcb As New GrapeCity.Win.BarCode.GcBarCode
                gcb.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128B
                gcb.Value = "a" + row.Item("toiawase").ToString() & "a"
                gcb.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gcb.CheckDigit = False
                gcb.MessageFont = New Font("Courier New", 7)
                Dim imgx = gcb.CreateMetafile
                ' With curr_top 0.5, the lower barcode sits at 176+topmargin, 92 units below the
                ' upper one.
                e.Graphics.DrawImage(imgx, CType(curr_left * 10 + 45 + leftmargin, Single), CType(curr_top * 10 + 171 + topmargin, Single), 54, 14)

            End If

            '********************
            '取扱年月日
            '********************
            If row.Item("ukedt_print_kbn").ToString() = "1" Then
                ' This is the same padded date as the upper block, at curr_top+9.9.
                Insatu.stringCC(BlankCheckValue(row("ukedt_yy"), TypeS.Str).ToString().PadLeft(4) + "年" + BlankCheckValue(row("ukedt_mm"), TypeS.Str).ToString().PadLeft(2) + "月" + BlankCheckValue(row("ukedt_dd"), TypeS.Str).ToString().PadLeft(2) + "日", curr_left + 7.3, curr_top + 9.9, 2.2, 0.5, 8)
            End If

            '********************
            '発日（印刷確認後）
            '********************
            If row.Item("haitatu_print_kbn").ToString() = "1" Then

                If row.Item("kibo_dt").ToString() <> Nothing Then
                    Dim wkdate As DateTime = Convert.ToDateTime(row("kibo_dt"))
                    ' The lower block places the month and the day at two separate positions
                    ' instead of one string.
                    Insatu.stringCC(wkdate.Month.ToString("00") + "月", curr_left + 8, curr_top + 11.4, 1, 0.5, 10)
                    Insatu.stringCC(wkdate.Day.ToString("00") + "日", curr_left + 8.6, curr_top + 11.7, 1, 0.5, 10)
                End If
            End If

            '********************
            '希望時刻
            '********************
            If row.Item("kibo_jikan").ToString() <> Nothing AndAlso
                  IsNumeric(row.Item("kibo_jikan").ToString()) = True Then
                ' The same hour bands as above choose the images for the lower block, drawn at 22
                ' by 22 rather than 15 by 9.
                wk_create = Int(row.Item("kibo_jikan").ToString())
                Select Case True
                    Case wk_create >= 1 AndAlso wk_create <= 11
                        e.Graphics.DrawImage(My.Resources.AM,
                            CType(curr_left + 73 + leftmargin, Single),
                            CType(curr_top + 152 + topmargin, Single), 22, 22)
                    Case wk_create >= 12 AndAlso wk_create <= 13
                    Case wk_create >= 14 AndAlso wk_create <= 15
                        e.Graphics.DrawImage(My.Resources._1416, CType(curr_left + 73 + leftmargin, Single),
                            CType(curr_top + 152 + topmargin, Single), 22, 22)
                    Case wk_create >= 16 AndAlso wk_create <= 17
                        e.Graphics.DrawImage(My.Resources._1618, CType(curr_left + 73 + leftmargin, Single),
                            CType(curr_top + 152 + topmargin, Single), 22, 22)
                    Case wk_create >= 18 AndAlso wk_create <= 19
                        e.Graphics.DrawImage(My.Resources._1820, CType(curr_left + 73 + leftmargin, Single),
                            CType(curr_top + 152 + topmargin, Single), 22, 22)
                    Case wk_create >= 20 AndAlso wk_create <= 21
                        e.Graphics.DrawImage(My.Resources._2021, CType(curr_left + 73 + leftmargin, Single),
                            CType(curr_top + 152 + topmargin, Single), 22, 22)
                    Case Else
                End Select
            End If

            '********************
            '個口数表示
            '********************
            If Convert.ToDecimal(row("maisu")) > 1 Then
                ' The lower piece-count image is larger, 22 by 22, and the counts are drawn over
                ' it.
                e.Graphics.DrawImage(My.Resources.koguti,
                                     CType(curr_left + 51 + leftmargin, Single),
                                     CType(curr_top + 152 + topmargin, Single),
                                     22, 22)
                Insatu.stringCC(row.Item("kogutisu").ToString() _
                        , curr_left + 5.2, curr_top + 15.5, 1, 1, 11)
                Insatu.stringCC(row.Item("maisu").ToString() _
                        , curr_left + 5.7, curr_top + 16, 1, 1, 11)
            End If

            '**********************
            'LC出力処理
            '**********************
            wk_value = BlankCheckValue(row("lcd"), TypeS.Str)       '                                「おうち用・　・おしごと用」に適用
            ' Prints lcd a second time at the lower-block position.
            Insatu.stringLT(wk_value, curr_left + 8.2, curr_top + 14.2, 8, 1.2, 0.3)

            ' A fixed phone number string is printed on every slip, whatever the row contains.
            Insatu.stringLT("0120-01-9625", curr_left + 2.3, curr_top + 17.4, 7, 2.2, 0.4)

#End Region

            ' Counts drawn slips. Once it exceeds maisu, the next loop pass exits.
            l_count += 1

            ' Moves right by toji only while another slip still fits on the page. With maisu 1 the
            ' count is already 2 here, so no shift happens.
            Select Case l_count
                Case Is > maisu
                Case Else
                    curr_left += toji
            End Select

            ' Moves to the next row. After the single slip, key points to the row that the next
            ' page should start with.
            key += 1

        Next

        ' Rows remain, so another page event is requested. For example, with three rows, the call
        ' that drew row 0 leaves key at 1, so 1 <= 2 and a page follows.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            '繰り返しの継続
            il_page += 1

            e.HasMorePages = True
            ' During preview, the start row of the coming page is recorded. The entry that is
            ' added becomes the index that a later FromPage reads.
            If pagePreViewFlg = True Then
                '次ページのキーをセットする
                pageStartKey.Add(key)
            End If

            ' Outside preview, the print stops once il_page passes ToPage. Hitting ToPage resets
            ' the position fields in the same way as a normal end of job.
            If pagePreViewFlg = False Then
                '単純印刷(プリンター設定で頁指定した場合)
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' The remaining rows are dropped because they lie past the requested range.
                    ' key and il_page are reset so the next job starts at the first row.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            '繰り返しの終了
            e.HasMorePages = False
            ' All rows are drawn, so the shared position is reset for the next job, and
            ' il_totalpage takes the final page count.
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' The first completed job switches off key recording, so the following print reuses
            ' the keys collected during preview.
            pagePreViewFlg = False    'ページ逆戻りのプレビューなどにはfalseにすること
            printStart = True
        End If

    End Sub
End Class
