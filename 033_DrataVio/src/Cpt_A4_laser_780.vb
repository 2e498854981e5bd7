' Renders shipping slips, two per page, from rows that ue_query loads into ds. Each slip carries
' recipient, sender, item, delivery date and time, and remark text, plus Code128, Code39 and QR
' codes. ue_query must run before printing: it stores the margins and fills ds with the queued
' order rows for the current SQL login, or with two fixed sample rows in test mode. pd_PrintPage
' then prints up to il_maxrow rows starting at key and asks for another page while rows remain. A
' preview pass records each page's first row in pageStartKey, so a later print of a page range can
' start at the right row.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cls.ClsGloval
Imports cmn.c_listdraw
Imports GrapeCity.Win.BarCode
Imports GrapeCity.Win.BarCode.MetaFileReport
Imports cls

''' <summary>
''' The component owns pd and keeps the paging state (key, il_page, pageStartKey and the flags) in
''' instance fields. That state therefore carries from one PrintPage call to the next, and from the
''' preview pass into the printing pass.
''' </summary>
Public Class Cpt_A4_laser_780
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()>
    Sub New(container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first so pd exists before the component is
        ' registered. A Nothing container just skips registration; otherwise the container takes
        ' over disposing the component.
        MyClass.New()

        If Not (container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しはコンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'Component は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing components throws.
        ' components is only disposed on an explicit Dispose call, not from finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使って変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on pd_PrintPage binds it to every PrintPage event
    ''' this document raises.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Result set shared between ue_query and pd_PrintPage. The printer reads only Tables(0), and
    ''' that table's row order (auto_no in the live query) decides which slips land on which page.
    ''' </summary>
    Dim ds As New System.Data.DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to print. It advances once per printed slip, goes
    ''' back to 0 when a pass ends, and is replaced from pageStartKey when a FromPage range is
    ''' printed.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being drawn. It increments whenever more rows remain and resets to 1 when
    ''' a pass ends, which is also when its last value is copied to il_totalpage.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and overwritten with il_page at the end of a pass, so it
    ''' only holds the final page count after a pass completes.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Row index at which each page starts, with position 0 for page 1. It is filled only while
    ''' pagePreViewFlg is True, and read as pageStartKey(FromPage - 1) when a page range is printed.
    ''' Example: five rows give 0, 2, 4.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True for the first full pass, which records page starts. It is cleared when that pass
    ''' reaches the last row, so the next pass is handled as real printing and checks ToPage after
    ''' each page.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True when the next page is the first of a pass, so the FromPage seek runs at most once per
    ''' pass. It is cleared after each printed page that is still within ToPage.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer

    ''' <summary>
    ''' Loads the slip data into ds and stores the margins pd_PrintPage uses. With test_flg the
    ''' query returns two fixed sample rows whose company columns come from m_company for
    ''' gs_company. Otherwise it returns one row per queued KronekoB2 entry of the current login and
    ''' document type. pd_PrintPage reads every column by its alias name, so an alias change has to
    ''' be made in both branches.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)

        ' Margins are kept in millimetres: pd_PrintPage adds them directly to DrawImage
        ' coordinates and divides them by 10 for c_listdraw.
        leftmargin = leftm
        topmargin = topm

        Dim SQLSTRING As String = ""
        ' Removes rows left from a previous query so a reprint does not mix old and new slips.
        ds.Clear()
        ' Test mode sets every print flag to '1' so every optional field appears, and fixed filler
        ' text shows how much space each field takes. The company columns are real, so both sample
        ' rows disappear if gs_company has no m_company record.
        If test_flg = True Then
            SQLSTRING = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQLSTRING &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            SQLSTRING &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLSTRING &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLSTRING &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLSTRING &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLSTRING &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLSTRING &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, " & vbCrLf
            SQLSTRING &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn " & vbCrLf
            SQLSTRING &= " From m_company "
            ' Single quotes in gs_company are doubled so the value stays inside the SQL string
            ' literal.
            SQLSTRING &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' UNION ALL appends the second sample row. It differs in toiawase ('111111111111'),
            ' uses counts of 1, kibo_jikan 20 instead of 10 and cool_kbn '1' instead of '0'. One
            ' preview therefore shows the plain and the cool_kbn '1' remark text and two different
            ' time bands.
            SQLSTRING &= "UNION ALL " & vbCrLf

            SQLSTRING &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQLSTRING &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, 99999 soryo," & vbCrLf
            SQLSTRING &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLSTRING &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLSTRING &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '196203' siwake_cd, " & vbCrLf
            SQLSTRING &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLSTRING &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLSTRING &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLSTRING &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, " & vbCrLf
            SQLSTRING &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn " & vbCrLf
            SQLSTRING &= " From m_company "
            SQLSTRING &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else

            SQLSTRING = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            SQLSTRING &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            SQLSTRING &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            SQLSTRING &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            SQLSTRING &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            SQLSTRING &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            SQLSTRING &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            SQLSTRING &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            SQLSTRING &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            SQLSTRING &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            SQLSTRING &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            SQLSTRING &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            SQLSTRING &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A non-empty okuri_print on m_syohin replaces the item name from Buy_detail.
            ' print_flg1 comes through without ISNULL, so a missing item record gives NULL, which
            ' pd_PrintPage reads as "" and does not print.
            SQLSTRING &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' For items 2 and 3 a missing m_syohin record defaults print_flg to '0', so those item
            ' lines are left out.
            SQLSTRING &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            SQLSTRING &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            SQLSTRING &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, haso_print_kbn," & vbCrLf
            SQLSTRING &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            SQLSTRING &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn  " & vbCrLf
            ' The LEFT OUTER JOINs keep every KronekoB2 row even when order or item data is
            ' missing; those columns then arrive as NULL.
            SQLSTRING &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            SQLSTRING &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            SQLSTRING &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            SQLSTRING &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            SQLSTRING &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            SQLSTRING &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            SQLSTRING &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            SQLSTRING &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            SQLSTRING &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            SQLSTRING &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            SQLSTRING &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            SQLSTRING &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company follows a comma, so it is cross-joined. Every result row carries the
            ' company columns, and the company_cd filter below narrows them to the current
            ' company.
            SQLSTRING &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only entries whose UserName equals the SQL Server login (SYSTEM_USER) and whose
            ' dentype equals gs_dentype are printed. Quotes in both filter values are doubled.
            SQLSTRING &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            SQLSTRING &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the row order, and with it which slip falls on which page and the row
            ' indexes stored in pageStartKey.
            SQLSTRING &= "ORDER BY KronekoB2.auto_no"

        End If

        ' A False result from MySqlSelect ends the method early; by then the margins have already
        ' been stored.
        If MySqlSelect(SQLSTRING, ds, True) = False Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Set by ue_query and read on every page, in millimetres; pd_PrintPage divides them by 10 for
    ''' c_listdraw.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Draws one page: up to il_maxrow slips side by side, starting at row key. Each slip has four
    ''' areas, upper-left and upper-right near il_gyo + 1 to +11 and lower-left and lower-right near
    ''' +12 to +19, repeating the same recipient and sender data. Text and heading boxes go through
    ''' c_listdraw on the scale of il_retu and il_gyo. Barcodes go straight to e.Graphics, whose
    ''' calls multiply those two by 10 to get millimetres. At the end the method advances the paging
    ''' state and sets HasMorePages.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        Dim font_name As String

        ' On the preview pass the first page always starts at row 0. It is recorded only while the
        ' list is empty, so each list index stays equal to the page number minus one.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then  'From Page が指定されていないと判断
            pageStartKey.Add(0)
        End If

        ' Seeks the start row when printing a page range that begins after page 1. This needs
        ' pageStartKey to hold an entry for FromPage, and only the preview pass records entries.
        ' printStart stops the seek from repeating on later pages of the same pass. Example:
        ' FromPage 2 with pageStartKey 0, 2, 4 sets key to 2 and il_page to 2.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Millimetres is the unit for every direct DrawImage call below.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim objList As cmn.c_listdraw = New cmn.c_listdraw
        objList.list = e
        ' font_name is preset and checked again after the INI read, so a missing or empty
        ' okuri_font setting leaves ＭＳ ゴシック.
        font_name = "ＭＳ ゴシック"
        cmn.GetIniFile("OKURIJOU", "okuri_font", font_name)
        If font_name = "" Then font_name = "ＭＳ ゴシック"
        ' The Code39 barcodes below set ＭＳ ゴシック as their message font directly, so okuri_font does
        ' not reach them.
        objList.SetFontType(font_name)
        Dim gs_denno As String = ""
        Dim gs_dentype_name As String = ""

        Dim leftm As Decimal
        Dim topm As Decimal
        ' The two locals take each other's field before the division, so setmargin receives
        ' leftmargin / 10 first and topmargin / 10 second. A leftmargin of 5 mm becomes 0.5.
        leftm = topmargin
        topm = leftmargin
        leftm = leftm / 10
        topm = topm / 10

        objList.setmargin(topm, leftm)

        ' Each slip column is 14.9 units (149 mm) wide. The first slip starts at -0.5 across and
        ' -0.3 down, which is -5 mm and -3 mm before margins, and a page holds two slips. il_gyo
        ' never changes, so both slips share one vertical origin.
        Dim yoko_size As Decimal = 14.9D
        Dim w_left As Decimal = -0.5D
        Dim w_top As Decimal = -0.3D
        Dim il_maxrow As Integer = 2
        Dim il_gyo As Decimal
        Dim il_retu As Decimal

        il_gyo = w_top
        il_retu = w_left
        ' Provisional value; the real total is written only when a pass finishes.
        il_totalpage = 1

        Dim rowno As Integer
        Dim row_cnt As Integer

        rowno = 0
        row_cnt = 1

        ' rowno and key rise together, one per printed slip, so after the loop key points at the
        ' first row not yet printed.
        For rowno = key To ds.Tables(0).Rows.Count - 1
            Dim DR As DataRow
            DR = ds.Tables(0).Rows(rowno)
            ' A third row on the page exits here without being drawn or counted into key, so the
            ' next page starts with it.
            If row_cnt > il_maxrow Then Exit For

            Dim ls_moji As String = ""
            Dim ls_toiawase As String
            Dim ls_siwake_cd As String

            ' ls_toiawase decides below whether the grouped toiawase text and both Code39 barcodes
            ' are drawn. When non-empty it needs at least 12 characters, because Substring cuts it
            ' at 0, 4 and 8 and throws on a shorter string.
            ls_toiawase = BlankCheckValue(DR.Item("toiawase"), TypeS.Str)

            ' A value that BlankCheckValue reports as blank suppresses the Code128 barcode and its
            ' printed split; any other value is used as its raw text.
            If BlankCheckValue(DR.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                ls_siwake_cd = ""
            Else
                ls_siwake_cd = DR.Item("siwake_cd").ToString
            End If

            If ls_siwake_cd <> "" Then

                'バーコード 上の小さい方
                Dim bar As New GrapeCity.Win.BarCode.GcBarCode
                ' Code128 with a check digit and no human-readable line, generated at 35 × 10 mm.
                ' The readable text is printed separately below.
                bar.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128
                bar.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bar.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 10)
                bar.CheckDigit = True
                bar.Message = False
                ' The value XXXXXX is encoded as 00 in the barcode, while the printed text still
                ' shows the XX parts.
                If ls_siwake_cd = "XXXXXX" Then
                    bar.Value = "00"
                Else
                    bar.Value = ls_siwake_cd
                End If
                Dim metaFile As Image = bar.CreateMetafile

                Dim dai, shou, reizo As String
                ' With zero margins in the first column, x = -0.5 × 10 + 45 = 40 mm and y = -0.3 ×
                ' 10 + 16 = 13 mm. The second column adds 149 mm to x.
                e.Graphics.DrawImage(metaFile, Convert.ToSingle(il_retu * 10 + leftmargin) + 45, Convert.ToSingle(il_gyo * 10 + topmargin + 16), 35, 10)
                ' siwake_cd is cut into three two-character parts and needs at least six
                ' characters, or Substring throws. Example: 196203 prints as 19-62, with -03 drawn
                ' separately.
                dai = ls_siwake_cd.Substring(0, 2)
                shou = ls_siwake_cd.Substring(2, 2)
                reizo = ls_siwake_cd.Substring(4, 2)
                objList.stringLC(dai & "-" & shou, il_retu + 0.8, il_gyo + 1.7, 32, 2.9, 1)
                objList.stringLC("-" & reizo, il_retu + 3.2, il_gyo + 1.9, 22, 1.2, 0.7)
            End If

            ' setbrushColor(DarkGray) is called again before every heading box drawn with
            ' wakufillText, each with white text.
            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("お届け先", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 2.64, 1.2, 0.4, 7)

            ' The postal code gets a hyphen after its third character, so 1234567 becomes
            ' 123-4567. Mid returns "" past the end, so an empty code prints as a lone hyphen.
            ls_moji = Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 4)
            objList.stringLT(ls_moji, il_retu + 1.91, il_gyo + 2.65, 8, 5.69, 0.3)

            ' The recipient block has five lines: address 1, address 2, company line, name with
            ' honorific, then phone with an optional customer number.
            ls_moji = BlankCheckValue(DR.Item("todoke_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("todoke_add2"), TypeS.Str).ToString
            ls_moji &= vbCrLf & BlankCheckValue(DR.Item("todoke_name2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("todoke_name"), TypeS.Str).ToString & " "

            ' Honorific by code: 002 gives 御中, 003 gives 先生, and 001 or any other value, including
            ' empty, gives 様. Every name block below repeats this mapping.
            Select Case BlankCheckValue(DR.Item("todoke_keisyo"), TypeS.Str)
                Case "001"      '敬称 様・御中
                    ls_moji &= "様"
                Case "002"      '敬称 様・御中
                    ls_moji &= "御中"
                Case "003"      '敬称 様・御中
                    ls_moji &= "先生"
                Case Else
                    ls_moji &= "様"
            End Select

            ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("todoke_tel"), TypeS.Str).ToString

            ' Only custno_print_kbn "0" hides the customer number. "1", any other value, and empty
            ' all append two spaces, №, and the id.
            Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                Case "0"
                    ls_moji &= ""
                Case "1"
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
                Case Else
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
            End Select

            objList.stringLT(ls_moji, il_retu + 0.61, il_gyo + 3.01, 9, 7.01, 2.2)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("ご依頼主", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 5.21, 1.2, 0.4, 7)

            ls_moji = ""
            ' The ids are compared as text, so two NULL ids also count as equal. When they are
            ' equal, irai_print_kbn picks the sender: "1" prints the client, "2" prints the
            ' company, and any other value leaves the sender zip and block empty. When they
            ' differ, the client is always printed, whatever the flag says.
            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str).ToString, 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip").ToString, TypeS.Str), 4)
                    Case "2"
                        ls_moji = Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str).ToString, 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("company_zip").ToString, TypeS.Str), 4)
                End Select

            Else
                ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str).ToString, 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str).ToString, 4)
            End If

            objList.stringLC(ls_moji, il_retu + 1.91, il_gyo + 5.22, 8, 5.69, 0.3)

            ls_moji = ""
            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_add2"), TypeS.Str).ToString
                        ls_moji &= vbCrLf & BlankCheckValue(DR.Item("irai_name2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_name"), TypeS.Str).ToString & " "

                        Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                            Case "001"      '敬称 様・御中
                                ls_moji &= "様"
                            Case "002"      '敬称 様・御中
                                ls_moji &= "御中"
                            Case "003"      '敬称 様・御中
                                ls_moji &= "先生"
                            Case Else
                                ls_moji &= "様"
                        End Select

                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                        Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                            Case "0"
                                ls_moji &= ""
                            Case "1"
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                            Case Else
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                        End Select

                    ' In the company variant, company_name takes the company line and daihyo_name
                    ' the name line, with no honorific and no customer number.
                    Case "2"
                        ls_moji = BlankCheckValue(DR.Item("company_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("company_add2"), TypeS.Str).ToString
                        ls_moji &= vbCrLf & BlankCheckValue(DR.Item("company_name"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str).ToString & " "
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString

                End Select
            Else
                ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_add2"), TypeS.Str).ToString
                ls_moji &= vbCrLf & BlankCheckValue(DR.Item("irai_name2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_name"), TypeS.Str).ToString & " "
                Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                    Case "001"      '敬称 様・御中
                        ls_moji &= "様"
                    Case "002"      '敬称 様・御中
                        ls_moji &= "御中"
                    Case "003"      '敬称 様・御中
                        ls_moji &= "先生"
                    Case Else
                        ls_moji &= "様"
                End Select

                ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                    Case "0"
                        ls_moji &= ""
                    Case "1"
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                    Case Else
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                End Select
            End If

            objList.stringLC(ls_moji, il_retu + 0.61, il_gyo + 5.5, 8, 7.01, 1.78)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("品　　名", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 7.2, 1.2, 0.4, 7)

            ls_moji = ""
            ' Each flagged item prints as its name plus " × quantity", dropping the quantity when
            ' it is 0. Later items are appended after a line break even when an earlier one was
            ' skipped, so a skipped first item leaves the first line empty.
            If DR.Item("print_flg1").ToString = "1" Then ls_moji = BlankCheckValue(BlankCheckValue(DR.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg2").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg3").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str).ToString), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 0.61, il_gyo + 7.6, 9, 7.01, 1)

            ' Month and day are padded to two characters with spaces, so 3 prints as " 3" and 12
            ' as "12".
            If DR.Item("ukedt_print_kbn").ToString = "1" Then
                objList.stringCC(BlankCheckValue(DR.Item("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "), il_retu + 5.3, il_gyo + 9, 2.2, 0.5, 10)
                objList.stringCC(BlankCheckValue(DR.Item("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "), il_retu + 6.2, il_gyo + 9, 2.2, 0.5, 10)
            End If

            ' The order number prints as Denno, a hyphen, then sort_no.
            If BlankCheckValue(DR.Item("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringRC("受付番号:" & DR.Item("Denno").ToString & "-" & DR.Item("sort_no").ToString, il_retu + 3.3, il_gyo + 8.7, 4.2, 0.3, 8)
            End If

            ' The sender company, representative and phone print on three lines, only when
            ' haso_print_kbn is "1".
            If BlankCheckValue(DR.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("発送元：" & BlankCheckValue(DR.Item("company_name"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str).ToString & vbCrLf & "Tel " & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString, il_retu + 0.6, il_gyo + 8.7, 9, 4, 0.7)
            End If

            ' In Visual Basic, comparing a string with Nothing is a non-empty test, and DBNull
            ' converts to "". A NULL kibo_dt therefore skips the date; otherwise it prints as a
            ' two-digit month and day.
            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                Dim w As Date = Convert.ToDateTime(DR.Item("kibo_dt"))
                objList.stringCC(w.ToString("MM/dd"), il_retu + 0.64, il_gyo + 9.95, 1.27, 0.76, 12)
            End If

            ls_moji = ""

            ' Time band from the numeric kibo_jikan, truncated by Int: 1–11 午前中, 12–13 12～14時,
            ' 14–15 14～16時, 16–17 16～18時, 18–19 18～20時, 20–21 20～21時, and any other number 希望なし. A
            ' non-numeric or empty value prints nothing. Example: 13 gives 12～14時, while 0 and 22
            ' give 希望なし.
            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin As Object
                Dim bl_time As Boolean

                iw_kibouin = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin >= 1 AndAlso iw_kibouin <= 11)
                If bl_time = True Then
                    ls_moji = "午前中"
                Else
                    bl_time = (iw_kibouin >= 12 AndAlso iw_kibouin <= 13)
                    If bl_time = True Then
                        ls_moji = "12～14時"
                    Else
                        bl_time = (iw_kibouin >= 14 AndAlso iw_kibouin <= 15)
                        If bl_time = True Then
                            ls_moji = "14～16時"
                        Else
                            bl_time = (iw_kibouin >= 16 AndAlso iw_kibouin <= 17)
                            If bl_time = True Then
                                ls_moji = "16～18時"
                            Else
                                bl_time = (iw_kibouin >= 18 AndAlso iw_kibouin <= 19)
                                If bl_time = True Then
                                    ls_moji = "18～20時"
                                Else
                                    bl_time = (iw_kibouin >= 20 AndAlso iw_kibouin <= 21)
                                    If bl_time = True Then
                                        ls_moji = "20～21時"
                                    Else
                                        ls_moji = "希望なし"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                objList.stringCC(ls_moji, il_retu + 2.39, il_gyo + 9.95, 1.51, 0.91, 11)

            End If

            ls_moji = ""
            ' cool_kbn "1" adds ﾁﾙﾄﾞ and "2" adds 冷凍, each followed by two spaces so the remark
            ' text comes after a gap; other values add nothing.
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    ls_moji = "ﾁﾙﾄﾞ  "
                Case "2"
                    ls_moji = "冷凍  "
                Case Else
            End Select
            ' The remark text follows on the same line and the nosi name on the next, each only
            ' when its own flag is "1".
            If DR.Item("tekiyo_print_kbn").ToString = "1" Then ls_moji += BlankCheckValue(DR.Item("tekiyo"), TypeS.Str)
            If DR.Item("nosi_print_kbn").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(DR.Item("nosi"), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 4.21, il_gyo + 10.01, 7, 3.4, 1)

            If ls_toiawase <> "" Then
                ' Groups the first twelve characters 4-4-4, so 111111111111 prints as
                ' 1111-1111-1111; characters after the twelfth are not shown.
                ls_moji = ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4)
                objList.stringLC(ls_moji, il_retu + 11.2, il_gyo + 1.7, 11, 3.51, 0.51)
            End If

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            ' The upper-right area starts here at il_retu + 8.41. It repeats recipient and sender
            ' with the same rules and adds a combined date-and-time line, remarks and the first QR
            ' code.
            objList.wakufillText("お届け先", System.Drawing.Brushes.White, il_retu + 8.41, il_gyo + 2.31, 1.2, 0.3, 6)

            ls_moji = ""
            ls_moji = Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 4)

            objList.stringLT(ls_moji, il_retu + 9.7, il_gyo + 2.31, 7, 5.08, 0.25)

            ls_moji = ""
            ' The same five-line recipient text as the upper-left area, built with + instead of &,
            ' and with the same honorific and customer number rules.
            ls_moji = BlankCheckValue(DR.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name"), TypeS.Str) + " "

            Select Case BlankCheckValue(DR.Item("todoke_keisyo"), TypeS.Str).ToString
                Case "001"      '敬称 様・御中
                    ls_moji &= "様"
                Case "002"      '敬称 様・御中
                    ls_moji &= "御中"
                Case "003"      '敬称 様・御中
                    ls_moji &= "先生"
                Case Else
                    ls_moji &= "様"
            End Select

            ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("todoke_tel"), TypeS.Str).ToString

            Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                Case "0"
                    ls_moji &= ""
                Case "1"
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
                Case Else
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
            End Select

            objList.stringLT(ls_moji, il_retu + 8.41, il_gyo + 2.59, 7, 5.9, 1.51)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("ご依頼主", System.Drawing.Brushes.White, il_retu + 8.41, il_gyo + 4.12, 1.2, 0.3, 6)

            ls_moji = ""
            ' The same sender choice as the upper-left area, including the empty result when the
            ' ids match and irai_print_kbn is neither "1" nor "2".
            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
                    Case "2"
                        ls_moji = Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 4)
                End Select
            Else
                ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
            End If

            objList.stringLC(ls_moji, il_retu + 9.7, il_gyo + 4.12, 7, 5.08, 0.25)

            ls_moji = ""

            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_add2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_name2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("irai_name"), TypeS.Str).ToString & " "
                        Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                            Case "001"      '敬称 様・御中
                                ls_moji &= "様"
                            Case "002"      '敬称 様・御中
                                ls_moji &= "御中"
                            Case "003"      '敬称 様・御中
                                ls_moji &= "先生"
                            Case Else
                                ls_moji &= "様"
                        End Select
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                        Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                            Case "0"
                                ls_moji &= ""
                            Case "1"
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                            Case Else
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                        End Select

                    Case "2"
                        ls_moji = BlankCheckValue(DR.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str) + " "
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString

                End Select

            Else
                ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                    Case "001"      '敬称 様・御中
                        ls_moji &= "様"
                    Case "002"      '敬称 様・御中
                        ls_moji &= "御中"
                    Case "003"      '敬称 様・御中
                        ls_moji &= "先生"
                    Case Else
                        ls_moji &= "様"
                End Select
                ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                    Case "0"
                        ls_moji &= ""
                    Case "1"
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                    Case Else
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                End Select
            End If

            objList.stringLC(ls_moji, il_retu + 8.41, il_gyo + 4.37, 7, 4.5, 1.51)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("希望日・時間帯", System.Drawing.Brushes.White, il_retu + 8.41, il_gyo + 5.95, 1.85, 0.3, 6)

            ls_moji = ""

            ' Date and time share one line here: the date is followed by a space and then the band
            ' text, for example MM/dd 午前中. Either part may be missing.
            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                Dim w As Date = Convert.ToDateTime(DR.Item("kibo_dt"))
                ls_moji = w.ToString("MM/dd") & " "
            End If

            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin As Object
                Dim bl_time As Boolean

                iw_kibouin = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin >= 1 AndAlso iw_kibouin <= 11)
                If bl_time = True Then
                    ls_moji &= "午前中"
                Else
                    bl_time = (iw_kibouin >= 12 AndAlso iw_kibouin <= 13)
                    If bl_time = True Then
                        ls_moji &= "12～14時"
                    Else
                        bl_time = (iw_kibouin >= 14 AndAlso iw_kibouin <= 15)
                        If bl_time = True Then
                            ls_moji &= "14～16時"
                        Else
                            bl_time = (iw_kibouin >= 16 AndAlso iw_kibouin <= 17)
                            If bl_time = True Then
                                ls_moji &= "16～18時"
                            Else
                                bl_time = (iw_kibouin >= 18 AndAlso iw_kibouin <= 19)
                                If bl_time = True Then
                                    ls_moji &= "18～20時"
                                Else
                                    bl_time = (iw_kibouin >= 20 AndAlso iw_kibouin <= 21)
                                    If bl_time = True Then
                                        ls_moji &= "20～21時"
                                    Else
                                        ls_moji &= "希望なし"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            objList.stringLC(ls_moji, il_retu + 10.31, il_gyo + 5.95, 7, 4.47, 0.25)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("摘要", System.Drawing.Brushes.White, il_retu + 8.41, il_gyo + 6.24, 0.7, 0.3, 6)

            ls_moji = ""

            ' The cool and remark text is built here, but the nosi line is added only after the QR
            ' code is made and before ls_moji is printed.
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    ls_moji = "ﾁﾙﾄﾞ  "
                Case "2"
                    ls_moji = "冷凍  "
                Case Else
            End Select
            If DR.Item("tekiyo_print_kbn").ToString = "1" Then ls_moji += BlankCheckValue(DR.Item("tekiyo"), TypeS.Str)

            Dim strKiboki As String
            ' The QR date uses yyyyMMdd under the same condition as the printed date, so turning
            ' off haitatu_print_kbn also drops the date from the QR value.
            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                strKiboki = Convert.ToDateTime(DR.Item("kibo_dt")).ToString("yyyyMMdd")
            Else
                strKiboki = ""
            End If

            Dim kibo_time As String
            ' The QR time code uses the same bands as the printed text: 1–11 → 51, 12–13 → 52,
            ' 14–15 → 53, 16–17 → 54, 18–19 → 55, 20–21 → 56, and other numbers → 00. It is ""
            ' when kibo_jikan is empty or non-numeric. Example: 20 gives 56.
            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin As Object
                Dim bl_time As Boolean
                iw_kibouin = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin >= 1 AndAlso iw_kibouin <= 11)
                If bl_time = True Then
                    kibo_time = "51"
                Else
                    bl_time = (iw_kibouin >= 12 AndAlso iw_kibouin <= 13)
                    If bl_time = True Then
                        kibo_time = "52"
                    Else
                        bl_time = (iw_kibouin >= 14 AndAlso iw_kibouin <= 15)
                        If bl_time = True Then
                            kibo_time = "53"
                        Else
                            bl_time = (iw_kibouin >= 16 AndAlso iw_kibouin <= 17)
                            If bl_time = True Then
                                kibo_time = "54"
                            Else
                                bl_time = (iw_kibouin >= 18 AndAlso iw_kibouin <= 19)
                                If bl_time = True Then
                                    kibo_time = "55"
                                Else
                                    bl_time = (iw_kibouin >= 20 AndAlso iw_kibouin <= 21)
                                    If bl_time = True Then
                                        kibo_time = "56"
                                    Else
                                        kibo_time = "00"
                                    End If

                                End If
                            End If
                        End If

                    End If
                End If
            Else
                kibo_time = ""
            End If

            'QRコードの出力

            'バーコード 右上
            Dim qrcd As New GrapeCity.Win.BarCode.GcBarCode
            ' QR settings are Model 2, version 4, error level M and no text line. The code is
            ' generated at 35 × 35 mm and drawn scaled down to 15 × 15 mm.
            qrcd.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            qrcd.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.M
            qrcd.QRCode.Version = 4
            qrcd.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            qrcd.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            qrcd.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
            qrcd.Message = False

            ' cls_ypri.CreateQrString receives the raw toiawase, the recipient zip, the date and
            ' time code, then three flags. cool_kbn "1" passes False, True, False; "2" passes
            ' True, False, False; anything else passes all False.
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    qrcd.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki, kibo_time, False, True, False, "", "")
                Case "2"
                    qrcd.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki, kibo_time, True, False, False, "", "")
                Case Else
                    qrcd.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki, kibo_time, False, False, False, "", "")
            End Select

            Dim metaFile2 As Image = qrcd.CreateMetafile
            ' With zero margins in the first column, x = -5 + 130 = 125 mm and y = -3 + 40 = 37
            ' mm.
            e.Graphics.DrawImage(metaFile2, Convert.ToSingle(il_retu * 10 + leftmargin) + 130, Convert.ToSingle(il_gyo * 10 + topmargin + 40), 15, 15)
            objList.stringCC("↑引受用↑", il_retu + 13, il_gyo + 5.6, 1.5, 0.2, 6)

            ' The nosi line is appended after the QR is built, onto the cool and remark text from
            ' above, which nothing in between has changed.
            If DR.Item("nosi_print_kbn").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(DR.Item("nosi"), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 9.19, il_gyo + 6.26, 7, 5.59, 1)

            ' The order number and the sender text share the row at il_gyo + 7.27 but start at
            ' different x offsets (11.8 and 8.41).
            If BlankCheckValue(DR.Item("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("受付番号:" & DR.Item("Denno").ToString & "-" & DR.Item("sort_no").ToString, il_retu + 11.8, il_gyo + 7.27, 7, 5.59, 1)
            End If

            If BlankCheckValue(DR.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("発送元：" & BlankCheckValue(DR.Item("company_name"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str).ToString & vbCrLf & "Tel " & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString, il_retu + 8.41, il_gyo + 7.27, 9, 3.8, 0.7)
            End If

            ' Second printing of the grouped toiawase number, under the upper-right area.
            If ls_toiawase <> "" Then
                ls_moji = ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4)
                objList.stringLC(ls_moji, il_retu + 10.21, il_gyo + 8.15, 11, 4.52, 0.51)
            End If

            If ls_toiawase <> "" Then
                Dim bar3 As New GrapeCity.Win.BarCode.GcBarCode
                bar3.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                ' Encodes the raw toiawase wrapped in A characters. It runs only when ls_toiawase
                ' is non-empty, so a blank number draws no Code39 barcode.
                bar3.Value = "A" & DR.Item("toiawase").ToString & "A"
                bar3.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bar3.CheckDigit = False
                bar3.MessageFont = New System.Drawing.Font("ＭＳ ゴシック", 8)
                bar3.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2F)

                Dim metaFile3 As Image = bar3.CreateMetafile
                ' With zero margins in the first column, x = -5 + 84 = 79 mm and y = -3 + 88.1 =
                ' 85.1 mm. It is drawn at 62 × 12.2 mm, the size it was generated at.
                e.Graphics.DrawImage(metaFile3, Convert.ToSingle(il_retu * 10 + 84 + leftmargin), Convert.ToSingle(il_gyo * 10) + 88.1F + Convert.ToSingle(topmargin), 62.0F, 12.2F)
            End If

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            ' The lower-left area starts at il_gyo + 12.11 and uses the same rules as the upper
            ' areas. It holds recipient, sender, items, date and time, remarks, order number,
            ' sender company, the soryo amount and a Code39 barcode.
            objList.wakufillText("お届け先", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 12.11, 1.2, 0.3, 6)

            ls_moji = ""
            ls_moji = Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 4)

            objList.stringLT(ls_moji, il_retu + 1.8, il_gyo + 12.11, 7, 5.51, 0.25)
            ls_moji = ""
            ls_moji = BlankCheckValue(DR.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name"), TypeS.Str) + " "

            Select Case BlankCheckValue(DR.Item("todoke_keisyo"), TypeS.Str).ToString
                Case "001"      '敬称 様・御中
                    ls_moji &= "様"
                Case "002"      '敬称 様・御中
                    ls_moji &= "御中"
                Case "003"      '敬称 様・御中
                    ls_moji &= "先生"
                Case Else
                    ls_moji &= "様"
            End Select
            ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("todoke_tel"), TypeS.Str).ToString

            Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                Case "0"
                    ls_moji &= ""
                Case "1"
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
                Case Else
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
            End Select

            objList.stringLT(ls_moji, il_retu + 0.61, il_gyo + 12.42, 7, 6.3, 1.51)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("ご依頼主", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 13.9, 1.2, 0.3, 6)

            ls_moji = ""
            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
                    Case "2"
                        ls_moji = Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 4)
                End Select
            Else
                ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
            End If

            objList.stringLC(ls_moji, il_retu + 1.8, il_gyo + 13.94, 7, 5.51, 0.25)

            ls_moji = ""

            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                            Case "001"      '敬称 様・御中
                                ls_moji &= "様"
                            Case "002"      '敬称 様・御中
                                ls_moji &= "御中"
                            Case "003"      '敬称 様・御中
                                ls_moji &= "先生"
                            Case Else
                                ls_moji &= "様"
                        End Select
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                        Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                            Case "0"
                                ls_moji &= ""
                            Case "1"
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                            Case Else
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                        End Select

                    Case "2"
                        ls_moji = BlankCheckValue(DR.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str) + " "
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString

                End Select

            Else
                ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                    Case "001"      '敬称 様・御中
                        ls_moji &= "様"
                    Case "002"      '敬称 様・御中
                        ls_moji &= "御中"
                    Case "003"      '敬称 様・御中
                        ls_moji &= "先生"
                    Case Else
                        ls_moji &= "様"
                End Select
                ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                    Case "0"
                        ls_moji &= ""
                    Case "1"
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                    Case Else
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                End Select
            End If

            objList.stringLC(ls_moji, il_retu + 0.61, il_gyo + 14.2, 7, 5.31, 1.51)

            Dim strKiboki2 As String
            ' Second set of QR date and time codes, computed with the same rules as strKiboki and
            ' kibo_time.
            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                strKiboki2 = Convert.ToDateTime(DR.Item("kibo_dt")).ToString("yyyyMMdd")
            Else
                strKiboki2 = ""
            End If

            Dim kibo_time2 As String
            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin As Object
                Dim bl_time As Boolean
                iw_kibouin = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin >= 1 AndAlso iw_kibouin <= 11)
                If bl_time = True Then
                    kibo_time2 = "51"
                Else
                    bl_time = (iw_kibouin >= 12 AndAlso iw_kibouin <= 13)
                    If bl_time = True Then
                        kibo_time2 = "52"
                    Else
                        bl_time = (iw_kibouin >= 14 AndAlso iw_kibouin <= 15)
                        If bl_time = True Then
                            kibo_time2 = "53"
                        Else
                            bl_time = (iw_kibouin >= 16 AndAlso iw_kibouin <= 17)
                            If bl_time = True Then
                                kibo_time2 = "54"
                            Else
                                bl_time = (iw_kibouin >= 18 AndAlso iw_kibouin <= 19)
                                If bl_time = True Then
                                    kibo_time2 = "55"
                                Else
                                    bl_time = (iw_kibouin >= 20 AndAlso iw_kibouin <= 21)
                                    If bl_time = True Then
                                        kibo_time2 = "56"
                                    Else
                                        kibo_time2 = "00"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                kibo_time2 = ""
            End If

            'バーコード 左下
            Dim qrcd2 As New GrapeCity.Win.BarCode.GcBarCode
            qrcd2.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            qrcd2.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.M
            qrcd2.QRCode.Version = 4
            qrcd2.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            qrcd2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            qrcd2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
            qrcd2.Message = False

            ' Uses the same flag mapping as the first QR value, built from strKiboki2 and
            ' kibo_time2.
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    qrcd2.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki2, kibo_time2, False, True, False, "", "")
                Case "2"
                    qrcd2.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki2, kibo_time2, True, False, False, "", "")
                Case Else
                    qrcd2.Value = cls_ypri.CreateQrString(DR.Item("toiawase").ToString, BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), strKiboki2, kibo_time2, False, False, False, "", "")
            End Select

            Dim metaFile5 As Image = qrcd.CreateMetafile
            ' Draws metaFile5 at 15 × 15 mm. With zero margins in the first column, x = -5 + 59 =
            ' 54 mm and y = -3 + 138 = 135 mm.
            e.Graphics.DrawImage(metaFile5, Convert.ToSingle(il_retu * 10 + leftmargin) + 59, Convert.ToSingle(il_gyo * 10 + topmargin + 138), 15, 15)
            objList.stringCC("↑引受用↑", il_retu + 5.9, il_gyo + 15.3, 1.5, 0.2, 6)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("品名", System.Drawing.Brushes.White, il_retu + 0.6, il_gyo + 15.78, 0.79, 0.3, 6)

            ls_moji = ""
            If DR.Item("print_flg1").ToString = "1" Then ls_moji = BlankCheckValue(BlankCheckValue(DR.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg2").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg3").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str).ToString), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 1.38, il_gyo + 15.78, 7, 5.59, 0.7)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("希望日・時間帯", System.Drawing.Brushes.White, il_retu + 0.61, il_gyo + 16.48, 1.83, 0.3, 6)

            ls_moji = ""

            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                Dim w As Date = Convert.ToDateTime(DR.Item("kibo_dt"))
                ls_moji = w.ToString("MM/dd") & " "
            End If

            ' Same time bands as the upper areas, appended after the optional date and a space.
            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin As Object
                Dim bl_time As Boolean

                iw_kibouin = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin >= 1 AndAlso iw_kibouin <= 11)
                If bl_time = True Then
                    ls_moji &= "午前中"
                Else
                    bl_time = (iw_kibouin >= 12 AndAlso iw_kibouin <= 13)
                    If bl_time = True Then
                        ls_moji &= "12～14時"
                    Else
                        bl_time = (iw_kibouin >= 14 AndAlso iw_kibouin <= 15)
                        If bl_time = True Then
                            ls_moji &= "14～16時"
                        Else
                            bl_time = (iw_kibouin >= 16 AndAlso iw_kibouin <= 17)
                            If bl_time = True Then
                                ls_moji &= "16～18時"
                            Else
                                bl_time = (iw_kibouin >= 18 AndAlso iw_kibouin <= 19)
                                If bl_time = True Then
                                    ls_moji &= "18～20時"
                                Else
                                    bl_time = (iw_kibouin >= 20 AndAlso iw_kibouin <= 21)
                                    If bl_time = True Then
                                        ls_moji &= "20～21時"
                                    Else
                                        ls_moji &= "希望なし"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            objList.stringLC(ls_moji, il_retu + 2.44, il_gyo + 16.49, 7, 4.61, 0.25)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("摘要", System.Drawing.Brushes.White, il_retu + 0.61, il_gyo + 16.74, 0.79, 0.3, 6)
            ls_moji = ""
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    ls_moji = "ﾁﾙﾄﾞ  "
                Case "2"
                    ls_moji = "冷凍  "
                Case Else
            End Select
            If DR.Item("tekiyo_print_kbn").ToString = "1" Then ls_moji += BlankCheckValue(DR.Item("tekiyo"), TypeS.Str)
            If DR.Item("nosi_print_kbn").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(DR.Item("nosi"), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 1.39, il_gyo + 16.78, 7, 4.61, 0.7)

            If BlankCheckValue(DR.Item("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("受付番号:" & DR.Item("Denno").ToString & "-" & DR.Item("sort_no").ToString, il_retu + 4.6, il_gyo + 17.4, 7, 4.61, 1)
            End If

            If BlankCheckValue(DR.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                ' Here the sender line holds only the company name, unlike the three-line version
                ' in the upper areas.
                objList.stringLT("発送元：" & BlankCheckValue(DR.Item("company_name"), TypeS.Str).ToString, il_retu + 0.6, il_gyo + 17.4, 7, 3.8, 0.7)
            End If

            ' soryo prints only when soryo_print_kbn is "1". An empty value or the text 0 prints
            ' nothing; anything else prints as is, for example 99999 from the test rows.
            If BlankCheckValue(DR.Item("soryo_print_kbn"), TypeS.Str).ToString = "1" Then
                Dim sorymoji As String
                sorymoji = ""
                If BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString = "" Or BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString = "0" Then
                    sorymoji = ""
                Else
                    sorymoji = BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString()
                End If
                objList.stringLT(sorymoji, il_retu + 2.38, il_gyo + 18.23, 11, 1.51, 0.71)
            End If

            If ls_toiawase <> "" Then
                ' Built like the upper-right Code39 barcode from the same toiawase value, but
                ' drawn 62.1 mm wide.
                Dim bar4 As New GrapeCity.Win.BarCode.GcBarCode
                bar4.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                bar4.Value = "A" & DR.Item("toiawase").ToString & "A"
                bar4.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bar4.CheckDigit = False
                bar4.MessageFont = New System.Drawing.Font("ＭＳ ゴシック", 8)
                bar4.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2F)

                Dim metaFile4 As Image = bar4.CreateMetafile
                ' With zero margins in the first column, x = -5 + 11.2 = 6.2 mm and y = -3 + 190.3
                ' = 187.3 mm.
                e.Graphics.DrawImage(metaFile4, Convert.ToSingle(il_retu * 10) + 11.2F + Convert.ToSingle(leftmargin), Convert.ToSingle(il_gyo * 10) + 190.3F + Convert.ToSingle(topmargin), 62.1F, 12.2F)

            End If

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            ' The lower-right area at il_retu + 7.91 is the last copy of recipient, sender, items,
            ' date and time, remarks, order number, soryo and the grouped toiawase. It draws no
            ' barcode of its own.
            objList.wakufillText("お届け先", System.Drawing.Brushes.White, il_retu + 7.91, il_gyo + 12.11, 1.2, 0.3, 6)

            ls_moji = ""
            ls_moji = Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("todoke_zip"), TypeS.Str), 4)

            objList.stringLT(ls_moji, il_retu + 9.19, il_gyo + 12.11, 7, 5.51, 0.25)
            ls_moji = ""
            ls_moji = BlankCheckValue(DR.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("todoke_name"), TypeS.Str) + " "

            Select Case BlankCheckValue(DR.Item("todoke_keisyo"), TypeS.Str).ToString
                Case "001"      '敬称 様・御中
                    ls_moji &= "様"
                Case "002"      '敬称 様・御中
                    ls_moji &= "御中"
                Case "003"      '敬称 様・御中
                    ls_moji &= "先生"
                Case Else
                    ls_moji &= "様"
            End Select
            ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("todoke_tel"), TypeS.Str).ToString

            Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                Case "0"
                    ls_moji &= ""
                Case "1"
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
                Case Else
                    ls_moji &= "  №" & BlankCheckValue(DR.Item("todoke_id"), TypeS.Str).ToString
            End Select

            objList.stringLT(ls_moji, il_retu + 7.91, il_gyo + 12.42, 7, 5.9, 1.51)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("ご依頼主", System.Drawing.Brushes.White, il_retu + 7.91, il_gyo + 13.94, 1.2, 0.3, 6)

            ls_moji = ""
            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
                    Case "2"
                        ls_moji = Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("company_zip"), TypeS.Str), 4)
                End Select
            Else
                ls_moji = Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(DR.Item("irai_zip"), TypeS.Str), 4)
            End If

            objList.stringLC(ls_moji, il_retu + 9.2, il_gyo + 13.94, 7, 5.51, 0.25)

            ls_moji = ""

            If DR.Item("irai_id").ToString = DR.Item("todoke_id").ToString Then
                Select Case DR.Item("irai_print_kbn").ToString
                    Case "1"
                        ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                            Case "001"      '敬称 様・御中
                                ls_moji &= "様"
                            Case "002"      '敬称 様・御中
                                ls_moji &= "御中"
                            Case "003"      '敬称 様・御中
                                ls_moji &= "先生"
                            Case Else
                                ls_moji &= "様"
                        End Select
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                        Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                            Case "0"
                                ls_moji &= ""
                            Case "1"
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                            Case Else
                                ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                        End Select

                    Case "2"
                        ls_moji = BlankCheckValue(DR.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("daihyo_name"), TypeS.Str) + " "
                        ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("company_tel"), TypeS.Str).ToString

                End Select

            Else
                ls_moji = BlankCheckValue(DR.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(DR.Item("irai_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(DR.Item("irai_keisyo"), TypeS.Str).ToString
                    Case "001"      '敬称 様・御中
                        ls_moji &= "様"
                    Case "002"      '敬称 様・御中
                        ls_moji &= "御中"
                    Case "003"      '敬称 様・御中
                        ls_moji &= "先生"
                    Case Else
                        ls_moji &= "様"
                End Select
                ls_moji &= vbCrLf & "TEL：" & BlankCheckValue(DR.Item("irai_tel"), TypeS.Str).ToString

                Select Case BlankCheckValue(DR.Item("custno_print_kbn"), TypeS.Str).ToString
                    Case "0"
                        ls_moji &= ""
                    Case "1"
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                    Case Else
                        ls_moji &= "  №" & BlankCheckValue(DR.Item("irai_id"), TypeS.Str).ToString
                End Select
            End If

            objList.stringLC(ls_moji, il_retu + 7.91, il_gyo + 14.2, 7, 6.31, 1.51)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("品名", System.Drawing.Brushes.White, il_retu + 7.91, il_gyo + 15.78, 0.79, 0.3, 6)

            ls_moji = ""
            If DR.Item("print_flg1").ToString = "1" Then ls_moji = BlankCheckValue(BlankCheckValue(DR.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su1"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg2").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su2"), TypeS.Str).ToString), TypeS.Str)
            If DR.Item("print_flg3").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(BlankCheckValue(DR.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str) = 0, "", " × " & BlankCheckValue(DR.Item("Syohin_su3"), TypeS.Str).ToString), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 8.71, il_gyo + 15.78, 7, 5.59, 0.7)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("希望日・時間帯", System.Drawing.Brushes.White, il_retu + 7.91, il_gyo + 16.48, 1.83, 0.3, 6)

            ls_moji = ""

            If DR.Item("haitatu_print_kbn").ToString = "1" AndAlso DR.Item("kibo_dt").ToString <> Nothing Then
                Dim w As Date = Convert.ToDateTime(DR.Item("kibo_dt"))
                ls_moji = w.ToString("MM/dd") & " "
            End If

            If DR.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(DR.Item("kibo_jikan").ToString) Then
                Dim iw_kibouin1 As Object
                Dim bl_time As Boolean

                ' Same time bands as the other copies; only the variable name differs.
                iw_kibouin1 = Int(DR.Item("kibo_jikan").ToString)
                bl_time = (iw_kibouin1 >= 1 AndAlso iw_kibouin1 <= 11)
                If bl_time = True Then
                    ls_moji &= "午前中"
                Else
                    bl_time = (iw_kibouin1 >= 12 AndAlso iw_kibouin1 <= 13)
                    If bl_time = True Then
                        ls_moji &= "12～14時"
                    Else
                        bl_time = (iw_kibouin1 >= 14 AndAlso iw_kibouin1 <= 15)
                        If bl_time = True Then
                            ls_moji &= "14～16時"
                        Else
                            bl_time = (iw_kibouin1 >= 16 AndAlso iw_kibouin1 <= 17)
                            If bl_time = True Then
                                ls_moji &= "16～18時"
                            Else
                                bl_time = (iw_kibouin1 >= 18 AndAlso iw_kibouin1 <= 19)
                                If bl_time = True Then
                                    ls_moji &= "18～20時"
                                Else
                                    bl_time = (iw_kibouin1 >= 20 AndAlso iw_kibouin1 <= 21)
                                    If bl_time = True Then
                                        ls_moji &= "20～21時"
                                    Else
                                        ls_moji &= "希望なし"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            objList.stringLC(ls_moji, il_retu + 9.7, il_gyo + 16.48, 7, 4.61, 0.25)

            objList.setbrushColor(System.Drawing.Brushes.DarkGray)
            objList.wakufillText("摘要", System.Drawing.Brushes.White, il_retu + 7.91, il_gyo + 16.74, 0.79, 0.3, 6)
            ls_moji = ""
            Select Case DR.Item("cool_kbn").ToString
                Case "1"
                    ls_moji = "ﾁﾙﾄﾞ  "
                Case "2"
                    ls_moji = "冷凍  "
                Case Else
            End Select
            If DR.Item("tekiyo_print_kbn").ToString = "1" Then ls_moji += BlankCheckValue(DR.Item("tekiyo"), TypeS.Str)
            If DR.Item("nosi_print_kbn").ToString = "1" Then ls_moji = ls_moji + vbCrLf + BlankCheckValue(DR.Item("nosi"), TypeS.Str)

            objList.stringLT(ls_moji, il_retu + 8.71, il_gyo + 16.78, 7, 4.61, 0.7)

            If BlankCheckValue(DR.Item("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("受付番号:" & DR.Item("Denno").ToString & "-" & DR.Item("sort_no").ToString, il_retu + 11.8, il_gyo + 17.4, 7, 4.61, 1)
            End If

            If BlankCheckValue(DR.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                objList.stringLT("発送元：" & BlankCheckValue(DR.Item("company_name"), TypeS.Str).ToString, il_retu + 7.91, il_gyo + 17.4, 7, 3.8, 0.7)
            End If


            If BlankCheckValue(DR.Item("soryo_print_kbn"), TypeS.Str).ToString = "1" Then
                Dim sorymoji As String
                sorymoji = ""
                If BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString = "" Or BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString = "0" Then
                    sorymoji = ""
                Else
                    sorymoji = BlankCheckValue(DR.Item("soryo"), TypeS.Str).ToString()
                End If
                objList.stringLT(sorymoji, il_retu + 9.8, il_gyo + 18.23, 11, 1.51, 0.71)
            End If

            If ls_toiawase <> "" Then
                ls_moji = ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4)
                ' Third printing of the grouped toiawase number, at the bottom of the lower-right
                ' area.
                objList.stringLC(ls_moji, il_retu + 9.7, il_gyo + 18.92, 11, 4.61, 0.51)
            End If

            ' After the first slip row_cnt becomes 2, so il_retu moves one column right (-0.5 +
            ' 14.9 = 14.4). After the second slip it becomes 3 and il_retu stays put, because the
            ' next loop pass exits before drawing.
            row_cnt += 1
            If row_cnt <= il_maxrow Then il_retu = il_retu + yoko_size

            ' Counts only printed rows, so key ends as the index of the first row for the next
            ' page.
            key += 1
        Next

        ' Rows remain while key is still a valid row index. A page holding fewer than two slips
        ' always means the data ran out and takes the other branch.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            e.HasMorePages = True
            ' On the preview pass the next page's start row is recorded. Example with five rows:
            ' key is 2 after page 1 and 4 after page 2, giving 0, 2, 4.
            If pagePreViewFlg = True Then  '中間改ページ時
                pageStartKey.Add(key)
            End If

            ' When printing, il_page has already moved to the next page number, so a value above
            ' ToPage ends the job and resets the state for the next pass. Otherwise printStart is
            ' cleared so the FromPage seek does not repeat. Example: FromPage 2 and ToPage 2 with
            ' 0, 2, 4 prints rows 2 and 3, il_page becomes 3, and printing stops with il_totalpage
            ' 3.
            If pagePreViewFlg = False Then  '最後まで印刷
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    printStart = False
                End If
            End If

        Else
            ' After the last row, the pass ends, key and il_page return to their start values, and
            ' il_totalpage takes the final page number. With il_page starting at 1, five rows give
            ' 3.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Clearing the preview flag makes the next pass count as printing: pageStartKey stops
            ' growing and ToPage is checked after each page.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub


End Class
