' Prints shipping labels, three side by side per page, from rows held in a shared DataSet.
' ue_query must run first. It stores the margins and fills ds either with three fixed sample rows
' or with the current login's queued slips, joined to order, product, gift-wrap and company data.
' pd_PrintPage then answers each PrintPage event of pd. It draws up to three rows starting at key,
' each as an upper and a lower copy with text, Code93 and NW7 barcodes and boxes. key, il_page,
' pageStartKey, pagePreViewFlg and printStart carry state between page events, so a preview pass
' can record each page's first row and a later range print can jump straight to it.
Option Strict Off
Imports GrapeCity.Win.BarCode
Imports GrapeCity.Win.BarCode.ValueType
Imports cmn
''' <summary>
''' Component that owns a PrintDocument. Callers load rows with ue_query, then print or preview
''' through pd, whose PrintPage handler does all the drawing.
''' </summary>
Public Class Cpt_A4_laser
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer container. The shown InitializeComponent never assigns it, so Dispose skips it
    ''' while it is Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so pd_PrintPage can attach through Handles. InitializeComponent creates
    ''' the PrintDocument, so it exists once either constructor has run.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Rows for every label of a run. ue_query clears and refills it, and pd_PrintPage reads only
    ''' its first table, so one query serves every page.
    ''' </summary>
    Dim ds As New DataSet
    'データの位置を記憶する変数 
    Public key As Integer   '全体的に一つのﾃﾞｰﾀを表す行を設定するキー
    ''' <summary>
    ''' Page counter for the current run. It grows after each page that has more to follow, is
    ''' compared with ToPage in range prints, and is reset to 1 when a run stops.
    ''' </summary>
    Public il_page As Integer   '印刷したページ数

    ''' <summary>
    ''' Set to 1 at the top of every page and given il_page only when a run stops, so its final
    ''' value follows il_page at that moment.
    ''' </summary>
    Public il_totalpage As Integer  '総ページ数

    Public ag_status As Boolean = True     'True=通常表示 False=Fax用印字

    ''' <summary>
    ''' First row index of each page, stored at page number minus one. Entries are added only while
    ''' pagePreViewFlg is True: 0 on the first page event, then key after each full page. A later
    ''' range print reads it to find FromPage's row.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first complete run ends, and page starts are recorded only while it is True.
    ''' Once False it stays False, so later runs add no entries and do apply the ToPage stop.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

    ''' <summary>
    ''' True when the next page event is the first of a run, so the FromPage jump happens only once.
    ''' It is set False between pages of a range print and back to True whenever a run stops.
    ''' </summary>
    Dim printStart As Boolean = True

    Private startno As Integer

    ''' <summary>
    ''' Offset in the units of the direct Graphics draws, which are millimetres once PageUnit is
    ''' set. pd_PrintPage divides it by 10 for rprt calls but adds it undivided to barcode and
    ''' rectangle positions.
    ''' </summary>
    Public leftmargin As Decimal = 0        '左余白

    ''' <summary>
    ''' Vertical counterpart of leftmargin, with the same units and the same two uses.
    ''' </summary>
    Public topmargin As Decimal = 0         '上余白

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, so pd exists before the component joins the
        ' container.
        MyClass.New()

        ' A Nothing container is accepted; the component is then simply not added to any
        ' container.
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base Component disposal still runs if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Component デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()

    End Sub

    '============================================================
    'プロシージャ名 ： ue_query
    '
    'ﾌﾟﾛｼｰｼﾞｬ説明  ：条件設定に基づいてデータを取り出す
    '※　calboをオープンした後に行う必要あり
    '============================================================

    Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sSql As String = ""

        ' The margins are saved before the query runs, so they are in place even if MySqlSelect
        ' then fails.
        leftmargin = leftm
        topmargin = topm

        '全てクリアする
        ds.Clear()

        If test_flg Then
            'テスト印字用データ
            sSql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' '999999999999' has the twelve characters pd_PrintPage needs to print it as three
            ' groups of four. maisu 99 makes this the only sample row that draws the multi-box
            ' block, since the other two have maisu 1.
            sSql &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, " & vbCrLf
            sSql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' After pd_PrintPage drops its first character, 'XXXXXXX' becomes 'XXXXXX'. That is
            ' the one code the barcode step encodes as '00'.
            sSql &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sSql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' Neither query includes an ukedt_sitei_kbn column in these rows, so it has no effect
            ' here. hakosize 140 is printed as given.
            sSql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize " & vbCrLf
            sSql &= "UNION ALL " & vbCrLf
            sSql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSql &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            sSql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' This sample code traces to Substring(1, 6) = '993999', barcode value '09939990' and
            ' printed text '99-39-99'.
            sSql &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sSql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3 , '0' coolreito_reizokbn, 140 hakosize" & vbCrLf
            sSql &= "UNION ALL " & vbCrLf
            sSql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSql &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            sSql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSql &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sSql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize "
        Else
            ' One row per KronekoB2 entry. Every join is a LEFT OUTER JOIN, so a queued entry
            ' without a matching order, detail line, product or gift-wrap row still yields a
            ' label, with those fields null.
            sSql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sSql &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sSql &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sSql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sSql &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sSql &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part keeps one null address part from nulling the joined line. add3
            ' becomes the second printed address line.
            sSql &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sSql &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sSql &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sSql &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sSql &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sSql &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sSql &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' The product master's okuri_print replaces the order's product name whenever it is
            ' non-empty. Only print_flg2 and print_flg3 are given '0' when null. print_flg1 stays
            ' null when no master row matches, and pd_PrintPage then skips product line one
            ' because its flag is not '1'.
            sSql &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sSql &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sSql &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sSql &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sSql &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' The company columns come from m_company. coolreito_reizokbn defaults to 0, and
            ' yprisize is returned under the hakosize name the printer code reads.
            sSql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            sSql &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sSql &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sSql &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sSql &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sSql &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sSql &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sSql &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sSql &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sSql &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sSql &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sSql &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sSql &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added after a comma, a cross join narrowed by the company_cd test in
            ' WHERE, so every row carries the same company columns.
            sSql &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Rows are limited to the current database login and to gs_dentype. Single quotes in
            ' both values are doubled so each value stays inside its string literal.
            sSql &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sSql &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the row order. That order is also the label order and decides which
            ' rows each pageStartKey entry points at.
            sSql &= "ORDER BY KronekoB2.auto_no"
        End If

        ' On a False result the method just returns; nothing is raised here, and pd_PrintPage
        ' later reads whatever ds then holds.
        If Not MySqlSelect(sSql, ds, True) Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Draws one page of up to lw labels starting at row key, each dx to the right of the last. It
    ''' then sets HasMorePages and updates the shared paging state.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' On the first page event of the first run, row 0 is recorded as page 1's start. The Count
        ' test keeps it from being added again.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        Dim startPage As Integer
        '指定ページからの印刷
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            ' Only on the first page event of a SomePages print from page 2 onward, key jumps to
            ' the row recorded for FromPage. For example, FromPage 3 reads pageStartKey(2). That
            ' entry exists only if an earlier recording run reached that page.
            startPage = e.PageSettings.PrinterSettings.FromPage
            key = CInt(pageStartKey(startPage - 1))
            ' il_page is set to the real starting page number, so the ToPage comparison at the end
            ' counts actual pages.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Direct Graphics draws below work in millimetres. rprt calls take values that the direct
        ' draws scale by 10, such as x * 10 for the same x.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' c_listdraw receives this page's event args and draws every string, line and box except
        ' the barcodes and the multi-box rectangle.
        Dim rprt As New c_listdraw
        rprt.list = e

        ' Starts with a default font name, which the INI value may replace. An empty INI result
        ' restores the default.
        Dim fontName As String = "ＭＳ ゴシック"
        '印字フォントの取得
        GetIniFile("OKURIJOU", "okuri_font", fontName)
        If fontName = "" Then
            fontName = "ＭＳ ゴシック"
        End If
        rprt.SetFontType(fontName)
        Dim pixKbn As String = ""
        Dim kentai As String = ""
        Dim marginY As Decimal
        Dim marginX As Decimal
        Dim dx As Decimal
        Dim dy As Decimal
        Dim startX As Decimal
        Dim lw As Integer
        Dim x As Decimal
        Dim y As Decimal

        marginY = topmargin
        marginX = leftmargin

        '位置調整
        marginY /= CDec(10)
        ' Both margins are divided by 10 for rprt; for example, topmargin 25 becomes 2.5. Barcode
        ' and rectangle draws instead add the undivided margins to x * 10 and y * 10.
        marginX /= CDec(10)

        '原点補正
        rprt.setmargin(marginX, marginY)

        ' Horizontal pitch between labels in rprt units. x takes 0, 9.9 and 19.8 on a page, which
        ' the direct draws turn into 0, 99 and 198 mm.
        dx = 9.9

        'y軸方向のマージン
        dy = 0.5

        startX = 0

        ' Labels per page. temp counts labels on this page, starting at 1.
        lw = 3

        ' All labels on a page share y; only x moves between them.
        x = startX
        y = dy

        ' Reset on every page and only given a real total when the run stops.
        il_totalpage = 1

        Dim i As Integer
        Dim temp As Integer
        i = 0
        temp = 1
        ' Starts at key, so each page resumes where the last one stopped. When a fourth row comes
        ' up, the loop exits before key advances, and that row opens the next page.
        For i = key To ds.Tables(0).Rows.Count - 1
            '行の取り出し
            Dim dro As DataRow = ds.Tables(0).Rows(i)

            'ページあたりの印刷限界に達していれば抜ける
            If temp > lw Then
                Exit For
            End If

            Dim siwake_cd As String
            ' A non-blank siwake_cd must have at least 7 characters, or Substring throws. Its
            ' first character is dropped and the next six are kept; for example, '9994099' gives
            ' '994099'.
            If BlankCheckValue(dro("siwake_cd").ToString(), TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                siwake_cd = CType(dro("siwake_cd").ToString(), String).Substring(1, 6)
            End If

            ' The sort-code barcode, its printed pairs and the underline appear only for a
            ' non-blank code.
            If siwake_cd <> "" Then
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode()
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code93
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                ' 43 x 12.3 mm, the same size passed to DrawImage below. CheckDigit True has the
                ' library add a check character. Message False hides the barcode's own caption,
                ' because the code is printed separately.
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(43, 12.3)
                barcode.CheckDigit = True


                barcode.Message = False
                ' The test row's trimmed code is encoded as '00'. Any other code is wrapped in a
                ' leading and a trailing zero; for example, '994099' becomes '09940990'.
                If siwake_cd = "XXXXXX" Then
                    barcode.Value = "00"
                Else
                    barcode.Value = "0" & siwake_cd & "0"
                End If

                '　　描画
                Dim barImage As Image = barcode.CreateMetafile()
                ' Placed at x * 10 + leftmargin - 6 and y * 10 + topmargin - 1 mm. For the first
                ' label with zero margins that is (-6, 4).
                e.Graphics.DrawImage(barImage, CSng(x * 10 + leftmargin) - 6, CSng(y * 10 + topmargin) - 1, 43, 12.3F)
                ' A new barcode and metafile are made for every label, so both are released in
                ' each iteration.
                barImage.Dispose()
                barcode.Dispose()

                Dim cd1, cd2, cd3 As String
                ' The six characters print as three pairs, for example '994099' as '99-40-99',
                ' with a short underline drawn beneath.
                cd1 = siwake_cd.Substring(0, 2)
                cd2 = siwake_cd.Substring(2, 2)
                cd3 = siwake_cd.Substring(4, 2)
                rprt.stringLC(cd1 & "-" & cd2 & "-" & cd3, CType(x, Decimal) + 3.5, y, 24, 3.8, 1.2)
                rprt.line(CType(x, Decimal) + 3.6, y + 0.9, CType(x, Decimal) + 2.7 + 3.5 + 0.8, y + 0.9, 0.5)
            End If


            ' kentai is a scratch string, reassigned before each field is drawn.
            kentai = ""

            '届け先
            '電話
            rprt.stringLC("TEL." + BlankCheckValue(dro("todoke_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 1.2, 11, 3.5, 0.5)

            '郵便番号
            If BlankCheckValue(dro("todoke_zip"), TypeS.Str) = "" Then
                kentai = ""
            Else
                ' Mid splits the zip after three characters; for example, '9999999' prints as
                ' '〒999-9999'. A blank zip prints an empty string rather than a lone mark.
                kentai = "〒" & Mid(BlankCheckValue(dro("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("todoke_zip"), TypeS.Str), 4)
            End If
            rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.5, y + 1.2, 9, 1.5, 0.5)

            '住所
            kentai = BlankCheckValue(dro("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("todoke_add2"), TypeS.Str)
            ' The two address lines are joined with a line break, so rprt draws them as two lines
            ' in one box.
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 1.6, 10, 5, 1.1)

            '会社
            kentai = BlankCheckValue(dro("todoke_name2"), TypeS.Str)
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 2.8, 10, 5, 0.4)

            '氏名
            kentai = BlankCheckValue(dro("todoke_name"), TypeS.Str) + " "
            ' '001' gives 様, '002' 御中 and '003' 先生. A blank or any other code also gives 様. The
            ' space before it is always added.
            Select Case BlankCheckValue(dro("todoke_keisyo"), TypeS.Str)
                Case "001"
                    kentai += "様"
                Case "002"
                    kentai += "御中"
                Case "003"
                    kentai += "先生"
                Case Else
                    kentai += "様"
            End Select
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 3.2, 10, 5, 0.4)


            ' When requester and recipient ids match, irai_print_kbn picks the sender block: '1'
            ' prints the requester, '2' the company and its representative, and any other value
            ' leaves the block empty. When the ids differ, the requester is always printed. The
            ' ids are compared as strings, so two null ids count as equal.
            If dro("irai_id").ToString() = dro("todoke_id").ToString() Then
                '売り手
                Select Case dro("irai_print_kbn").ToString()
                    Case "1"
                        '荷受人

                        '電話
                        rprt.stringLC("TEL." + BlankCheckValue(dro("irai_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 3.7, 8, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(dro("irai_zip"), TypeS.Str) = "" Then
                            kentai = ""
                        Else
                            kentai = "〒" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 4)
                        End If
                        rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 3.7, 8, 1.2, 0.3)


                        '住所
                        kentai = BlankCheckValue(dro("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("irai_add2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 3.9, 9, 5, 0.6)

                        '会社
                        kentai = BlankCheckValue(dro("irai_name2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.5, 9, 5, 0.3)

                        '氏名
                        kentai = BlankCheckValue(dro("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dro("irai_keisyo"), TypeS.Str)
                            Case "001"
                                kentai += "様"
                            Case "002"
                                kentai += "御中"
                            Case "003"
                                kentai += "先生"
                            Case Else
                                kentai += "様"
                        End Select
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.8, 10, 5, 0.3)

                    ' The company branch reads company_* and daihyo_name, which only the
                    ' non-sample query returns, and it adds no honorific.
                    Case "2"
                        '弊社

                        '電話
                        rprt.stringLC("TEL." + BlankCheckValue(dro("company_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 3.7, 8, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(dro("company_zip"), TypeS.Str) = "" Then
                            kentai = ""
                        Else
                            kentai = "〒" & Mid(BlankCheckValue(dro("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("company_zip"), TypeS.Str), 4)
                        End If
                        rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 3.7, 8, 1.2, 0.3)

                        '住所
                        kentai = BlankCheckValue(dro("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("company_add2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 3.9, 9, 5, 0.6)

                        '会社
                        kentai = BlankCheckValue(dro("company_name"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.5, 9, 5, 0.3)

                        '氏名
                        kentai = BlankCheckValue(dro("daihyo_name"), TypeS.Str) + " "
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.8, 10, 5, 0.3)

                End Select

            Else
                '電話
                rprt.stringLC("TEL." + BlankCheckValue(dro("irai_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 3.7, 8, 2.2, 0.3)

                '郵便番号
                If BlankCheckValue(dro("irai_zip"), TypeS.Str) = "" Then
                    kentai = ""
                Else
                    kentai = "〒" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 4)
                End If
                rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 3.7, 8, 1.2, 0.3)

                '住所
                kentai = BlankCheckValue(dro("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("irai_add2"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 3.9, 9, 5, 0.6)

                '会社
                kentai = BlankCheckValue(dro("irai_name2"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.5, 9, 5, 0.3)

                '氏名
                kentai = BlankCheckValue(dro("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dro("irai_keisyo"), TypeS.Str)
                    Case "001"
                        kentai += "様"
                    Case "002"
                        kentai += "御中"
                    Case "003"
                        kentai += "先生"
                    Case Else
                        kentai += "様"
                End Select
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 4.8, 10, 5, 0.3)
            End If

            '品名１
            If dro("print_flg1").ToString() = "1" Then
                ' The quantity suffix is added only when the numeric check of Syohin_su1 is not 0.
                ' For example, a name X with 9999 prints as 'X × 9999'.
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 5.1, 8, 2.6, 0.45)
            End If

            '品名２
            If dro("print_flg2").ToString() = "1" Then
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 5.5, 8, 2.6, 0.45)
            End If

            '品名３
            If dro("print_flg3").ToString() = "1" Then
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 5.9, 8, 2.6, 0.45)
            End If

            '摘要
            If dro("tekiyo_print_kbn").ToString() = "1" Then
                ' The note and the gift-wrap name print only when their own flags are '1'. Other
                ' values, including null, skip them.
                kentai = BlankCheckValue(dro("tekiyo"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 6.5, 8, 2.6, 0.6)
            End If
            '熨斗
            If dro("nosi_print_kbn").ToString() = "1" Then
                kentai = BlankCheckValue(dro("nosi"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 7.1, 8, 2.6, 0.3)
            End If

            'トレーサビリティ
            Dim toiawase As String = BlankCheckValue(dro("toiawase"), TypeS.Str)

            '受付ナンバー
            If toiawase <> "" Then
                ' toiawase is read once and reused by the lower copy. When non-blank it needs at
                ' least 12 characters, or Substring throws. It prints in groups of four, so
                ' '111111111111' shows as '1111-1111-1111'.
                rprt.stringLC(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), CType(x, Decimal) + 6.2, y + 1.2, 10, 2.3, 0.5)
                ' Instance creation.
                Dim barcode_tra As New GrapeCity.Win.BarCode.GcBarCode()
                ' CodeType NW7.
                barcode_tra.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                ' a & Value & a
                barcode_tra.Value = "a" & dro("toiawase").ToString() & "a"
                ' Unit of Size.
                barcode_tra.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                ' hide CheckDigit char
                barcode_tra.CheckDigit = False
                ' Set Font of Message
                Dim msgFont As New System.Drawing.Font("Courier New", 7)
                ' The NW7 value is the raw column between 'a' start and stop characters, for
                ' example 'a111111111111a'. CheckDigit off adds nothing more. This font is used
                ' for the caption under the bars.
                barcode_tra.MessageFont = msgFont
                ' Create metafile.
                Dim image_tra As Image = barcode_tra.CreateMetafile()
                ' Draw barcode.

                e.Graphics.DrawImage(image_tra, CSng(x * 10 + 39 + leftmargin), CSng(y * 10 + 80 + topmargin), 50, 14)
                ' The barcode is drawn 50 x 14 mm at 39 mm right and 80 mm down from the label
                ' origin plus margins. The image, barcode and font are each disposed right after
                ' drawing.
                image_tra.Dispose()
                barcode_tra.Dispose()
                msgFont.Dispose()
            End If

            '受付日付
            If dro("ukedt_print_kbn").ToString() = "1" Then
                ' The year is right-aligned to four characters and its last two are kept, so a
                ' four-digit year prints two digits. Month and day are padded to two so single
                ' digits keep their column.
                rprt.stringCC(BlankCheckValue(dro("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), CType(x, Decimal) + 7.0, y + 1.6, 0.4, 0.3, 6)
                rprt.stringCC(BlankCheckValue(dro("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c), CType(x, Decimal) + 7.6, y + 1.6, 0.4, 0.3, 6)
                rprt.stringCC(BlankCheckValue(dro("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c), CType(x, Decimal) + 8.2, y + 1.6, 0.4, 0.3, 6)
            End If

            ' VB compares a string with Nothing as with an empty string, so a null kibo_dt, whose
            ' ToString is empty, skips month and day. A non-empty value must convert to a date, or
            ' Convert.ToDateTime throws.
            If dro("haitatu_print_kbn").ToString() = "1" AndAlso dro("kibo_dt").ToString() <> Nothing Then

                Dim tmpdate As Date = Convert.ToDateTime(dro("kibo_dt"))
                rprt.stringCC(tmpdate.Month.ToString("00"), CType(x, Decimal) + 7.5, y + 2.8, 0.5, 0.5, 10)
                rprt.stringCC(tmpdate.Day.ToString("00"), CType(x, Decimal) + 8.1, y + 2.8, 0.5, 0.5, 10)
            End If

            If dro("kibo_jikan").ToString() <> Nothing Then
                If IsNumeric(dro("kibo_jikan").ToString()) Then
                    ' Only numeric kibo_jikan values choose a band, and Int truncates them. 1 to
                    ' 11 prints 午前中, 12 and 13 print nothing, and 14 to 21 print the two-hour
                    ' bands below. 0, negatives and 22 and above print 指定なし. The sample values 20
                    ' and 18 give 19～21時 and 18～20時.
                    Select Case Int(dro("kibo_jikan").ToString())
                        Case 1 To 11
                            '午前
                            rprt.stringCC("午前中", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                        Case 12 To 13
                            Exit Select
                        Case 14 To 15
                            '14時
                            rprt.stringCC("14～16時", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                        Case 16 To 17
                            '16時
                            rprt.stringCC("16～18時", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                        Case 18 To 19
                            '18時
                            rprt.stringCC("18～20時", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                        Case 20 To 21
                            '19時
                            rprt.stringCC("19～21時", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                        Case Else
                            '指定なし
                            rprt.stringCC("指定なし", CType(x, Decimal) + 7.3, y + 4.2, 1.5, 0.4, 8)
                    End Select
                End If
            End If

            'クール
            Select Case dro("cool_kbn").ToString()
                ' cool_kbn '1' and '2' draw a header word and a filled box, then switch the brush
                ' to white so the next word shows inside the box. Any other value draws none of
                ' this.
                Case "1"
                    rprt.stringCC("クール", CType(x, Decimal) + 7.0, y, 2, 0.2, 8)
                    rprt.wakufill(CType(x, Decimal) + 7.2, CType(y, Decimal) + 0.2, 1.6, 0.8)
                    '塗り潰した中を白にする
                    rprt.setbrushColor(Brushes.White)
                    rprt.stringCC("冷蔵", CType(x, Decimal) + 7.0, y + 0.2, 2, 0.9, 22)
                Case "2"
                    rprt.stringCC("クール", CType(x, Decimal) + 7.0, y, 2, 0.2, 8)
                    rprt.wakufill(CType(x, Decimal) + 7.2, CType(y, Decimal) + 0.2, 1.6, 0.8)
                    '塗り潰した中を白にする
                    rprt.setbrushColor(Brushes.White)
                    rprt.stringCC("冷凍", CType(x, Decimal) + 7.0, y + 0.2, 2, 0.9, 22)
            End Select

            ' Convert.ToDecimal needs a non-null maisu. The block below draws only when maisu
            ' exceeds 1, so of the sample rows only the first, with 99, reaches it.
            If Convert.ToDecimal(dro("maisu")) > 1 Then
                Dim boxPen As New Pen(Color.Black, 3)
                ' Set pattern.
                Dim cmp() As Single = {0.0F, 0.1F, 0.2F, 0.3F}
                ' RelativeDimension
                boxPen.CompoundArray = cmp
                ' decorate cap
                boxPen.StartCap = Drawing2D.LineCap.Flat
                ' CompoundArray {0, 0.1, 0.2, 0.3} splits the 3 mm pen width into two stripes, at
                ' 0–10% and 20–30%, with a gap between them.
                boxPen.EndCap = Drawing2D.LineCap.NoAnchor
                ' Draw
                e.Graphics.DrawRectangle(boxPen, CSng(CType(x, Decimal) * 10 + 60 + leftmargin), CSng(CType(y, Decimal) * 10 + 40 + topmargin), 9, 7)
                ' The 9 x 7 mm box sits 60 mm right and 40 mm down from the label origin plus
                ' margins.
                boxPen.Dispose()

                rprt.line(CType(x, Decimal) + 6.0, y + 4.7, CType(x, Decimal) + 6.9, y + 4.1, 0.1)

                rprt.stringCC("個", CType(x, Decimal) + 6.9, y + 4.4, 0.6, 0.3, 6)
                rprt.stringCC("口", CType(x, Decimal) + 6.9, y + 4.6, 0.6, 0.3, 6)

                ' kogutisu and maisu print as stored, placed on either side of the slash drawn
                ' above.
                rprt.stringCC(dro("kogutisu").ToString(), CType(x, Decimal) + 6.0, y + 4.1, 0.5, 0.4, 9)
                rprt.stringCC(dro("maisu").ToString(), CType(x, Decimal) + 6.4, y + 4.4, 0.6, 0.4, 9)
            End If



            kentai = BlankCheckValue(dro("lcd"), TypeS.Str)
            rprt.stringLT(kentai, CType(x, Decimal) + 0.2, y + 8.4, 7, 1, 0.3)

            '有効期限
            Dim kigen_dt As DateTime = DateTime.Today.AddDays(29)
            ' The expiry is today plus 29 days, shown as yy年MM月dd日迄; for example, the 1st of a
            ' 31-day month gives the 30th. It depends on the print date, not on row data.
            rprt.stringLT(kigen_dt.Year.ToString().Substring(2, 2) + "年" + kigen_dt.Month.ToString("00") + "月" + kigen_dt.Day.ToString("00") + "日迄", CType(x, Decimal) + 0.2, y + 8.7, 7, 2.2, 0.4)

            ' The box size prints as stored.
            rprt.stringLT(BlankCheckValue(dro("hakosize"), TypeS.Str).ToString(), CType(x, Decimal) + 2.4, y + 8.5, 12, 1, 0.5)

            '段の受領印
            rprt.stringCC("受領印", CType(x, Decimal) + 4.1, y + 6.3, 1, 0.3, 8)
            ' Unlike the other rprt calls, this one gets x * 10 + 41 and y * 10 + 62, the scaling
            ' used by the direct millimetre draws.
            rprt.wakuline(x * 10 + 41, y * 10 + 62, 18, 15, 0.5)


            '電話
            rprt.stringLC("TEL." + BlankCheckValue(dro("todoke_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 9.6, 11, 3.5, 0.5)

            '郵便番号
            If BlankCheckValue(dro("todoke_zip"), TypeS.Str) = "" Then
                kentai = ""
            Else
                kentai = "〒" & Mid(BlankCheckValue(dro("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("todoke_zip"), TypeS.Str), 4)
            End If
            rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 9.6, 9, 1.5, 0.5)

            '住所
            kentai = BlankCheckValue(dro("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("todoke_add2"), TypeS.Str)
            ' The lower copy repeats the upper copy's fields 8.4 rprt units lower: the address
            ' sits at y + 1.6 above and y + 10 here. The product and note lines are tighter here.
            ' A layout change to one copy needs the matching change to the other.
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 10, 10, 5, 1.1)

            '会社
            kentai = BlankCheckValue(dro("todoke_name2"), TypeS.Str)
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 11.2, 10, 5, 0.4)

            '氏名
            kentai = BlankCheckValue(dro("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dro("todoke_keisyo"), TypeS.Str)
                Case "001"
                    kentai += "様"
                Case "002"
                    kentai += "御中"
                Case "003"
                    kentai += "先生"
                Case Else
                    kentai += "様"
            End Select
            rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 11.6, 10, 5, 0.4)

            ' The same sender choice as the upper copy: matching ids defer to irai_print_kbn,
            ' otherwise the requester prints.
            If dro("irai_id").ToString() = dro("todoke_id").ToString() Then
                '売り手
                Select Case dro("irai_print_kbn").ToString()
                    Case "1"
                        '荷受人

                        '電話
                        rprt.stringLC("TEL." + BlankCheckValue(dro("irai_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 12.1, 8, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(dro("irai_zip"), TypeS.Str) = "" Then
                            kentai = ""
                        Else
                            kentai = "〒" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 4)
                        End If
                        rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 12.1, 8, 1.2, 0.3)


                        '住所
                        kentai = BlankCheckValue(dro("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("irai_add2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.3, 9, 5, 0.6)

                        '会社
                        kentai = BlankCheckValue(dro("irai_name2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.9, 9, 5, 0.3)

                        '氏名
                        kentai = BlankCheckValue(dro("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dro("irai_keisyo"), TypeS.Str)
                            Case "001"
                                kentai += "様"
                            Case "002"
                                kentai += "御中"
                            Case "003"
                                kentai += "先生"
                            Case Else
                                kentai += "様"
                        End Select

                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 13.2, 10, 5, 0.3)

                    Case "2"
                        '弊社

                        '電話
                        rprt.stringLC("TEL." + BlankCheckValue(dro("company_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 12.1, 8, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(dro("company_zip"), TypeS.Str) = "" Then
                            kentai = ""
                        Else
                            kentai = "〒" & Mid(BlankCheckValue(dro("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("company_zip"), TypeS.Str), 4)
                        End If
                        rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 12.1, 8, 1.2, 0.3)

                        '住所
                        kentai = BlankCheckValue(dro("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("company_add2"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.3, 9, 5, 0.6)

                        '会社
                        kentai = BlankCheckValue(dro("company_name"), TypeS.Str)
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.9, 9, 5, 0.3)

                        '氏名
                        kentai = BlankCheckValue(dro("daihyo_name"), TypeS.Str) + " "
                        rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 13.2, 10, 5, 0.3)

                End Select

            Else
                '電話
                rprt.stringLC("TEL." + BlankCheckValue(dro("irai_tel"), TypeS.Str), CType(x, Decimal) + 0.3, y + 12.1, 8, 2.2, 0.3)

                '郵便番号
                If BlankCheckValue(dro("irai_zip"), TypeS.Str) = "" Then
                    kentai = ""
                Else
                    kentai = "〒" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dro("irai_zip"), TypeS.Str), 4)
                End If
                rprt.stringLC(kentai, CType(x, Decimal) + 0.3 + 3.4, y + 12.1, 8, 1.2, 0.3)

                '住所
                kentai = BlankCheckValue(dro("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dro("irai_add2"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.3, 9, 5, 0.6)

                '会社
                kentai = BlankCheckValue(dro("irai_name2"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 12.9, 9, 5, 0.3)

                '氏名
                kentai = BlankCheckValue(dro("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dro("irai_keisyo"), TypeS.Str)
                    Case "001"
                        kentai += "様"
                    Case "002"
                        kentai += "御中"
                    Case "003"
                        kentai += "先生"
                    Case Else
                        kentai += "様"
                End Select
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 13.2, 10, 5, 0.3)

            End If

            '品名１
            If dro("print_flg1").ToString() = "1" Then
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 13.5, 8, 7, 0.3)
            End If

            '品名２
            If dro("print_flg2").ToString() = "1" Then
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 13.8, 8, 7, 0.3)
            End If

            '品名３
            If dro("print_flg3").ToString() = "1" Then
                kentai = BlankCheckValue(BlankCheckValue(dro("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dro("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dro("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 14.1, 8, 7, 0.3)
            End If

            '摘要
            If dro("tekiyo_print_kbn").ToString() = "1" Then
                kentai = BlankCheckValue(dro("tekiyo"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 14.4, 8, 7, 0.3)
            End If
            '熨斗
            If dro("nosi_print_kbn").ToString() = "1" Then
                kentai = BlankCheckValue(dro("nosi"), TypeS.Str)
                rprt.stringLT(kentai, CType(x, Decimal) + 0.3, y + 14.7, 8, 7, 0.3)
            End If

            'トレーサビリティ
            '受付ナンバー
            If toiawase <> "" Then
                ' Uses the toiawase read for the upper copy. This barcode is drawn 155 mm down
                ' instead of 80, with the same size and start and stop characters.
                rprt.stringLC(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), CType(x, Decimal) + 6.2, y + 9.6, 10, 2.3, 0.5)
                ' Instance creation.
                Dim barcode_tra As New GrapeCity.Win.BarCode.GcBarCode()
                ' CodeType NW7.
                barcode_tra.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                ' a & Value & a
                barcode_tra.Value = "a" & dro("toiawase").ToString() & "a"
                ' Unit of Size.
                barcode_tra.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                ' hide CheckDigit char
                barcode_tra.CheckDigit = False
                ' Set Font of Message
                Dim msgFont As New System.Drawing.Font("Courier New", 7)
                barcode_tra.MessageFont = msgFont
                ' Create metafile.
                Dim image_tra As Image = barcode_tra.CreateMetafile()
                ' Draw barcode.

                e.Graphics.DrawImage(image_tra, CSng(x * 10 + 39 + leftmargin), CSng(y * 10 + 155 + topmargin), 50, 14)
                image_tra.Dispose()
                barcode_tra.Dispose()
                msgFont.Dispose()

            End If

            '受付日付
            If dro("ukedt_print_kbn").ToString() = "1" Then
                rprt.stringCC(BlankCheckValue(dro("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), CType(x, Decimal) + 7.0, y + 10, 0.4, 0.3, 6)
                rprt.stringCC(BlankCheckValue(dro("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c), CType(x, Decimal) + 7.6, y + 10, 0.4, 0.3, 6)
                rprt.stringCC(BlankCheckValue(dro("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c), CType(x, Decimal) + 8.2, y + 10, 0.4, 0.3, 6)
            End If

            ' The same empty-string test as the upper copy, so a null kibo_dt is skipped and a
            ' non-empty one must convert to a date.
            If dro("haitatu_print_kbn").ToString() = "1" AndAlso dro("kibo_dt").ToString() <> Nothing Then

                Dim tmpdate As Date = Convert.ToDateTime(dro("kibo_dt"))
                rprt.stringCC(tmpdate.Month.ToString("00"), CType(x, Decimal) + 7.6, y + 11.2, 0.5, 0.5, 10)
                rprt.stringCC(tmpdate.Day.ToString("00"), CType(x, Decimal) + 8.2, y + 11.2, 0.5, 0.5, 10)
            End If

            If dro("kibo_jikan").ToString() <> Nothing Then
                If IsNumeric(dro("kibo_jikan").ToString()) Then
                    Select Case Int(dro("kibo_jikan").ToString())
                        Case 1 To 11
                            '午前
                            rprt.stringCC("午前中", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                        Case 12 To 13
                            Exit Select
                        Case 14 To 15
                            '14時
                            rprt.stringCC("14～16時", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                        Case 16 To 17
                            '16時
                            rprt.stringCC("16～18時", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                        Case 18 To 19
                            '18時
                            rprt.stringCC("18～20時", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                        Case 20 To 21
                            '19時
                            rprt.stringCC("19～21時", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                        Case Else
                            '指定なし
                            rprt.stringCC("指定なし", CType(x, Decimal) + 7.3, y + 12.6, 1.5, 0.4, 8)
                    End Select
                End If
            End If

            'クール
            Select Case dro("cool_kbn").ToString()
                Case "1"
                    ' The lower cool mark has no header word and a smaller box. The brush is again
                    ' set to white before the word is drawn.
                    rprt.wakufill(CType(x, Decimal) + 6.1, CType(y, Decimal) + 12.3, 1.1, 0.5)
                    '塗り潰した中を白にする
                    rprt.setbrushColor(Brushes.White)
                    rprt.stringCC("冷蔵", CType(x, Decimal) + 6.0, y + 12.3, 1.3, 0.6, 12)
                Case "2"
                    rprt.wakufill(CType(x, Decimal) + 6.1, CType(y, Decimal) + 12.3, 1.1, 0.5)
                    '塗り潰した中を白にする
                    rprt.setbrushColor(Brushes.White)
                    rprt.stringCC("冷凍", CType(x, Decimal) + 6.0, y + 12.3, 1.3, 0.6, 12)
            End Select


            kentai = BlankCheckValue(dro("lcd"), TypeS.Str)
            rprt.stringLT(kentai, CType(x, Decimal) + 0.2, y + 15.8, 7, 1, 0.3)

            '窓口名
            rprt.stringLT("0120-01-9625", CType(x, Decimal) + 0.2, y + 16.2, 7, 2.2, 0.4)

            ' temp counts this label. x moves right only while another label still fits, so after
            ' the third label it stays at 19.8, and the next page call starts again from startX.
            temp += 1
            If temp <= lw Then
                x += dx
            End If
            ' key advances once per drawn label. The early exit at the top of the loop skips this
            ' line, so the row that did not fit stays next.
            key += 1
        Next i

        ' All rows are drawn, so the run stops and the state returns to row 0 and page 1 for the
        ' next print or preview. pagePreViewFlg turns False here, so pageStartKey keeps the
        ' entries recorded in this first full run.
        If key > ds.Tables(0).Rows.Count - 1 Then
            '全ページ印刷終了
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        Else
            ' Rows remain, so the page count advances and another page is requested.
            il_page += 1

            e.HasMorePages = True

            ' While recording, key is the first row of the next page, and adding it places it at
            ' that page number minus one.
            If pagePreViewFlg Then
                '最後の場所記録
                pageStartKey.Add(key)
            End If

            If Not pagePreViewFlg Then
                ' In later runs printing stops once il_page passes ToPage, even with rows left.
                ' key and il_page are reset, and printStart returns to True so the next run can
                ' jump again.
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    '印刷終了なので残りTrueは無視
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1

                    printStart = True
                Else
                    ' Stays False for the rest of this run, so the FromPage jump is not repeated
                    ' on later pages.
                    printStart = False
                End If

            End If
        End If

    End Sub

End Class
