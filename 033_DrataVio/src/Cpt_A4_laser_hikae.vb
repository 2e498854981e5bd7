' Loads delivery-slip rows into a DataSet and prints them through a PrintDocument, one row per
' page, each row drawn as three side-by-side copies that each hold an upper and a lower block.
' ue_query must run first: it clears ds, fills it from a fixed three-row SELECT or the live joined
' query, and stores the margins that pd_PrintPage reads. pd_PrintPage uses the shared key field as
' the index of the next row to draw. A preview run records in pageStartKey the row each page
' starts at, so a later print limited to a page range can jump to the right row; pagePreViewFlg
' and printStart pick the mode and are reset after the last page.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports cmn

''' <summary>
''' Component that owns the PrintDocument pd and the DataSet ds. Callers set the margins and load
''' the data through ue_query, may adjust the public fields key and pagePreViewFlg, and then run pd
''' for preview or print, which raises PrintPage once per page.
''' </summary>
Public Class Cpt_A4_laser_hikae
    Inherits System.ComponentModel.Component

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on pd_PrintPage attaches to it. The instance is
    ''' created only in InitializeComponent, which both constructors call, so pd is Nothing until
    ''' construction finishes.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

#Region "変数"

    '発行先と取得データ
    Dim ds As New DataSet
    '発行する件数、総ページ数
    Public key As Integer, il_page As Integer, il_totalpage As Integer
    '領収書、カレンダー発行のフラグ
    Public ag_status As Boolean = True
    '印刷開始を制御
    Dim pageStartKey As New ArrayList()
    ''' <summary>
    ''' While True, pd_PrintPage appends each page's starting row index to pageStartKey. It turns
    ''' False when the last row has been drawn, so the next run through pd is handled as a real
    ''' print that may be limited to a page range.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Only while True does pd_PrintPage honour FromPage and jump to a recorded start row. It is
    ''' cleared after the first page of a non-preview run so later pages carry on from key, and it
    ''' is set True again whenever a run ends.
    ''' </summary>
    Private printStart As Boolean = True
    '開始位置
    Dim startno As Integer
    ''' <summary>
    ''' Millimetres, set by ue_query. The direct Graphics calls add these values as they are, while
    ''' pd_PrintPage divides them by 10 for ls.setmargin, the same scale as the w and l coordinates,
    ''' which the direct calls multiply by 10 to get millimetres.
    ''' </summary>
    Public leftmargin As Decimal = 0
    ''' <summary>
    ''' Vertical counterpart of leftmargin; for example 15 becomes 1.5 in ls.setmargin and is added
    ''' as 15 mm to the y of every direct DrawImage and DrawRectangle call.
    ''' </summary>
    Public topmargin As Decimal = 0
#End Region

    ''' <summary>
    ''' Designer constructor: runs the parameterless constructor first so pd exists, then registers
    ''' with the container so the component is disposed along with it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor, which is where pd gets created.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナーのサポートに必要です。
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' Creates pd through InitializeComponent; without that call pd stays Nothing and no PrintPage
    ''' event can reach pd_PrintPage.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the designer container
        ' throws.
        Try
            ' components is only non-Nothing when designer-added parts exist; pd is not placed in
            ' it, so it is not disposed here.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Must run before printing, because pd_PrintPage reads only ds.Tables(0). leftm and topm are
    ''' millimetre margins kept for every later page. ds.Clear removes the rows of any earlier query
    ''' so pages never mix two loads. With test_flg True the query reads no tables and returns three
    ''' fixed rows; otherwise it selects the rows queued for the current SQL Server login and the
    ''' current gs_dentype.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)

        leftmargin = leftm
        topmargin = topm
        'The SQL query.
        Dim strSql As String = ""
        '新しく取得しなおすたびに行う
        ds.Clear()
        If test_flg Then

            ' getdate with Year, Month and Day supplies today's parts, so the acceptance date and
            ' the desired delivery date printed from these rows always equal the day of the query.
            ' UNION ALL keeps all three rows even though most columns repeat. The first row's
            ' siwake_cd of seven X characters reaches the special case in pd_PrintPage that
            ' encodes "00".
            strSql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " &
                vbNewLine & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " &
                vbNewLine & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " &
                vbNewLine & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " &
                vbNewLine & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " &
                vbNewLine & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " &
                vbNewLine & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " &
                vbNewLine & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " &
                vbNewLine & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " &
                vbNewLine & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " &
                vbNewLine & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " &
                vbNewLine & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " &
                vbNewLine & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " &
                vbNewLine & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " &
                vbNewLine & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " &
                vbNewLine & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " &
                vbNewLine & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, " &
                "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize  " &
                vbNewLine & "UNION ALL " &
                vbNewLine & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " &
                vbNewLine & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " &
                vbNewLine & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " &
                vbNewLine & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " &
                vbNewLine & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " &
                vbNewLine & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " &
                vbNewLine & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " &
                vbNewLine & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " &
                vbNewLine & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " &
                vbNewLine & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " &
                vbNewLine & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " &
                vbNewLine & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " &
                vbNewLine & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " &
                vbNewLine & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " &
                vbNewLine & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " &
                vbNewLine & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " &
                vbNewLine & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, " &
                "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize " &
                vbNewLine & "UNION ALL " &
                vbNewLine & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " &
                vbNewLine & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " &
                vbNewLine & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " &
                vbNewLine & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " &
                vbNewLine & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " &
                vbNewLine & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " &
                vbNewLine & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " &
                vbNewLine & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " &
                vbNewLine & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " &
                vbNewLine & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " &
                vbNewLine & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " &
                vbNewLine & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " &
                vbNewLine & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " &
                vbNewLine & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " &
                vbNewLine & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " &
                vbNewLine & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " &
                vbNewLine & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, " &
                "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize "

        Else
            ' Each KronekoB2 row is matched to its Buy header and, through row_no, to one
            ' Buy_detail line; the LEFT OUTER JOINs keep the row even without a match, leaving
            ' those columns NULL. Each product slot joins its own m_syohin alias and uses
            ' okuri_print unless it is NULL or empty. print_flg2 and print_flg3 default to '0',
            ' while print_flg1 stays NULL when unmatched. m_company follows a comma, a cross join
            ' narrowed to one company by WHERE, with quotes doubled in the embedded values. ORDER
            ' BY auto_no fixes the page order.
            strSql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " &
            vbNewLine & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " &
            vbNewLine & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " &
            vbNewLine & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " &
            vbNewLine & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " &
            vbNewLine & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " &
            vbNewLine & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " &
            vbNewLine & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " &
            vbNewLine & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " &
            vbNewLine & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " &
            vbNewLine & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " &
            vbNewLine & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " &
            vbNewLine & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " &
            vbNewLine & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " &
            vbNewLine & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " &
            vbNewLine & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " &
            vbNewLine & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " &
            vbNewLine & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " &
            vbNewLine & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " &
            vbNewLine & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " &
            vbNewLine & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " &
            vbNewLine & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " &
            vbNewLine & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " &
            vbNewLine & "KronekoB2.row_no = Buy_detail.row_no " &
            vbNewLine & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " &
            vbNewLine & "Buy_detail.syohin_id1 = syohin1.syohin_cd " &
            vbNewLine & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " &
            vbNewLine & "Buy_detail.syohin_id2 = syohin2.syohin_cd " &
            vbNewLine & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " &
            vbNewLine & "Buy_detail.syohin_id3 = syohin3.syohin_cd " &
            vbNewLine & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " &
            vbNewLine & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " &
            vbNewLine & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " &
            vbNewLine & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " &
            vbNewLine & "ORDER BY KronekoB2.auto_no"
        End If
        'Query string.
        If Not MySqlSelect(strSql, ds, True) Then
            ' A False result ends the method with no further step; being a Sub, ue_query gives the
            ' caller no success value of its own.
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Draws one page per call. It starts at row key, draws that row's three copies in the upper
    ''' and lower blocks, advances key by one and sets HasMorePages. key, il_page and il_totalpage
    ''' are public fields that persist between calls, so the position survives from one PrintPage
    ''' event to the next and is reset to 0 and 1 only when a run ends.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' The first preview page always begins at row 0; adding it here makes pageStartKey(n - 1)
        ' the starting row of page n. With three rows the list ends as 0, 1, 2, because the last
        ' page adds nothing.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        '1ページ毎に印刷データを作成する
        Dim ls As cmn.c_listdraw
        Dim as_font As String, str As String, str2 As String
        Dim mt As Decimal, ml As Decimal
        Dim wmargin As Decimal, lmargin As Decimal
        Dim lpitch As Decimal, wpitch As Integer
        Dim w As Decimal, l As Decimal
        Dim ilCounter As Integer
        Dim cur_key As Integer
        Dim drow As DataRow

        ' A print limited to pages FromPage..ToPage skips ahead using the list built during
        ' preview, so a preview must have run before such a print. Example: FromPage 3 sets key to
        ' pageStartKey(2), which is row 2 since each page holds one row, and il_page to 3.
        ' printStart confines the jump to the first page of the run.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            cur_key = e.PageSettings.PrinterSettings.FromPage
            key = CInt(pageStartKey(cur_key - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        '描画単位をmmにする
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' A fresh c_listdraw is made for every page and handed this page's event args through its
        ' list member before any text is drawn.
        ls = New cmn.c_listdraw
        ls.list = e

        as_font = "ＭＳ ゴシック"
        ' GetIniFile may replace the default with the value of okuri_font in section OKURIJOU; an
        ' empty result falls back to the built-in default at the next check.
        GetIniFile("OKURIJOU", "okuri_font", as_font)

        If as_font = "" Then
            as_font = "ＭＳ ゴシック"
        End If

        ' The font is set before any text call so every ls string on this page uses it.
        ls.SetFontType(as_font)
        '
        str = ""
        str2 = ""
        '
        mt = topmargin                                   'mm
        ml = leftmargin                                  'mm
        '
        mt = mt / 10                            '上余白
        ' The stored margins are millimetres, while the ls positions below use a unit ten times
        ' larger. Example: leftmargin 5 becomes ml 0.5.
        ml = ml / 10                            '左余白

        ls.setmargin(ml, mt)                             '余白設定
        '
        wmargin = 9.9
        ' wmargin (9.9) is the horizontal distance between the three copies: copy 1 sits at w,
        ' copy 2 at w + 9.9 and copy 3 at w + 19.8, which the direct Graphics calls turn into 99
        ' mm steps. lmargin 0.5 becomes the top offset l.
        lmargin = 0.5
        '
        lpitch = 0
        wpitch = 3
        ' w and l are set once here and not changed later in the page, so every position below is
        ' a fixed offset from the margins.
        w = lpitch
        l = lmargin
        '
        il_totalpage = 1

        ilCounter = 0
        cur_key = 1
        ' Despite the For, one row is drawn per page: the Exit For at the bottom leaves after the
        ' row at index key. If key is already past the last row the body never runs and the page
        ' comes out blank before the end-of-run branch resets the state.
        For ilCounter = key To ds.Tables(0).Rows.Count - 1
            drow = ds.Tables(0).Rows(ilCounter)
            Dim ls_siwake_cd As String
            ' An empty siwake_cd skips the CODE39 barcode and its printed code on all three
            ' copies.
            If BlankCheckValue(drow.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                ls_siwake_cd = ""
            Else
                ' Substring(1, 6) drops the first character and keeps the next six, so any
                ' non-empty value must be at least seven characters long. Example: "9993999" gives
                ' "993999".
                ls_siwake_cd = (drow.Item("siwake_cd").ToString).Substring(1, 6)
            End If

            Dim ls1 As String, ls2 As String, ls3 As String, str3 As String
            Dim dt As DateTime
            If ls_siwake_cd <> "" Then
                'BARコード取得する
                Dim gcBarCode1 As New GrapeCity.Win.BarCode.GcBarCode()

                ' CODE39 with a check digit and no text under the bars. BarSize 43 by 12.3 mm
                ' matches the 43 by 12.3 rectangle each DrawImage call below draws into.
                gcBarCode1.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE39
                '単位をmmにします
                gcBarCode1.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gcBarCode1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(43, 12.3!)
                'チェックデジットはONです
                gcBarCode1.CheckDigit = True
                'バーコードの下のメッセージを表示しません
                gcBarCode1.Message = False

                ' The all-X value of the first fixed row is encoded as "00"; any other code is
                ' wrapped in a leading and trailing "0", so "993999" becomes "09939990".
                If ls_siwake_cd = "XXXXXX" Then
                    gcBarCode1.Value = "00"
                Else
                    gcBarCode1.Value = "0" & ls_siwake_cd & "0"
                End If

                Dim bimg1 As System.Drawing.Image
                ' One metafile serves all three copies. Each copy is drawn 6 mm left of and 1 mm
                ' above its origin, with x = w * 10 + leftmargin plus 99 mm per copy; leftmargin 5
                ' puts the copies at x -1, 98 and 197 mm.
                bimg1 = gcBarCode1.CreateMetafile()
                'バーコードを描画します
                e.Graphics.DrawImage _
                        (bimg1, CType((w * 10 + leftmargin), Single) - 6, CType((l * 10 + topmargin), Single) - 1, 43, 12.3!)
                e.Graphics.DrawImage _
                        (bimg1, CType(((w + wmargin) * 10 + leftmargin), Single) - 6, CType((l * 10 + topmargin), Single) - 1, 43, 12.3!)
                e.Graphics.DrawImage _
                        (bimg1, CType(((w + wmargin * 2) * 10 + leftmargin), Single) - 6, CType((l * 10 + topmargin), Single) - 1, 43, 12.3!)
                ' The image and barcode are disposed only after the third DrawImage, the last call
                ' that uses them.
                bimg1.Dispose()
                gcBarCode1.Dispose()

                ' The six characters are shown as three hyphen-joined pairs, so "993999" prints as
                ' "99-39-99" in each copy, each followed by a horizontal ls.line at l + 0.9.
                ls1 = ls_siwake_cd.Substring(0, 2)
                ls2 = ls_siwake_cd.Substring(2, 2)
                ls3 = ls_siwake_cd.Substring(4, 2)
                ls.stringLC(ls1 & "-" & ls2 & "-" & ls3, w + 3.5, l, 24, 3.8, 1.2)
                ls.line(w + 3.6, l + 0.9, w + 2.7 + 3.5 + 0.8, l + 0.9, 0.5)
                ls.stringLC(ls1 & "-" & ls2 & "-" & ls3, w + wmargin + 3.5, l, 24, 3.8, 1.2)
                ls.line(w + wmargin + 3.6, l + 0.9, w + wmargin + 2.7 + 3.5 + 0.8, l + 0.9, 0.5)
                ls.stringLC(ls1 & "-" & ls2 & "-" & ls3, w + wmargin * 2 + 3.5, l, 24, 3.8, 1.2)
                ls.line(w + wmargin * 2 + 3.6, l + 0.9, w + wmargin * 2 + 2.7 + 3.5 + 0.8, l + 0.9, 0.5)
            End If
            '
            str = ""
            '電話番号表示
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + 0.3, l + 1.2, 11, 3.5, 0.5)
            ' From here on every field is drawn three times with only the x offset changing by
            ' wmargin, so a change to one copy's position or text usually has to be repeated for
            ' all three.
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + wmargin + 0.3, l + 1.2, 11, 3.5, 0.5)
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 1.2, 11, 3.5, 0.5)
            '郵便番号表示
            If BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str) = "" Then
                str = ""
            Else
                ' The zip is split after its third character, so "1234567" prints as "〒123-4567";
                ' an empty value prints an empty string rather than a lone "〒-".
                str = "〒" & Mid(BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str), 4)
            End If
            ' The zip shares line l + 1.2 with the phone number, 3.5 units to its right in each
            ' copy.
            ls.stringLC(str, w + 0.3 + 3.5, l + 1.2, 9, 1.5, 0.5)
            ls.stringLC(str, w + wmargin + 0.3 + 3.5, l + 1.2, 9, 1.5, 0.5)
            ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.5, l + 1.2, 9, 1.5, 0.5)
            '住所表示
            str = BlankCheckValue(drow.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("todoke_add2"), TypeS.Str)
            ' add1 and add2 are joined with CRLF so the address fills two lines of one text box.
            ls.stringLT(str, w + 0.3, l + 1.6, 10, 5, 1.1)
            ls.stringLT(str, w + wmargin + 0.3, l + 1.6, 10, 5, 1.1)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 1.6, 10, 5, 1.1)
            str = BlankCheckValue(drow.Item("todoke_name2"), TypeS.Str)
            ls.stringLT(str, w + 0.3, l + 2.8, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin + 0.3, l + 2.8, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 2.8, 10, 5, 0.4)
            str = BlankCheckValue(drow.Item("todoke_name"), TypeS.Str) + " "
            ' Code 001, and any unknown or empty code, appends 様; 002 appends 御中 and 003 appends
            ' 先生. The name already ends with a space before the honorific is added.
            Select Case BlankCheckValue(drow.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    str = str & "様"
                Case "002"
                    str = str & "御中"
                Case "003"
                    str = str & "先生"
                Case Else
                    str = str & "様"
            End Select

            ls.stringLT(str, w + 0.3, l + 3.2, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin + 0.3, l + 3.2, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 3.2, 10, 5, 0.4)

            str = ""
            ' The sender area depends on whether sender and recipient ids match. When they differ,
            ' the sender's own details print. When they match, irai_print_kbn "1" prints the
            ' sender's details, "2" prints the company phone, address, name and daihyo_name, and
            ' any other value leaves the area empty. The comparison uses ToString, so two NULL
            ' ids, both empty strings, count as equal.
            If drow.Item("irai_id").ToString = drow.Item("todoke_id").ToString Then
                Select Case drow.Item("irai_print_kbn").ToString
                    Case "1"
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + 0.3, l + 3.7, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin + 0.3, l + 3.7, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 3.7, 8, 2.2, 0.3)
                        '郵便番号表示
                        If BlankCheckValue(drow.Item("irai_zip"), TypeS.Str) = "" Then
                            str = ""
                        Else
                            str = "〒" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        ls.stringLC(str, w + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        '
                        str = BlankCheckValue(drow.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("irai_add2"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 3.9, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin + 0.3, l + 3.9, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 3.9, 9, 5, 0.6)

                        str = BlankCheckValue(drow.Item("irai_name2"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 4.5, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 4.5, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.5, 9, 5, 0.3)
                        str = BlankCheckValue(drow.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(drow.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                str = str & "様"
                            Case "002"
                                str = str & "御中"
                            Case "003"
                                str = str & "先生"
                            Case Else
                                str = str & "様"
                        End Select
                        ls.stringLT(str, w + 0.3, l + 4.8, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 4.8, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.8, 10, 5, 0.3)
                    ' The company values come from the cross-joined m_company row, so they are the
                    ' same on every page of the run.
                    Case "2"
                        '会社電話番号
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + 0.3, l + 3.7, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + wmargin + 0.3, l + 3.7, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 3.7, 8, 2.2, 0.3)

                        '会社郵便番号
                        If BlankCheckValue(drow.Item("company_zip"), TypeS.Str) = "" Then
                            str = ""
                        Else
                            str = "〒" & Mid(BlankCheckValue(drow.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("company_zip"), TypeS.Str), 4)
                        End If
                        ls.stringLC(str, w + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                        '会社住所
                        str = BlankCheckValue(drow.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("company_add2"), TypeS.Str)

                        ls.stringLT(str, w + 0.3, l + 3.9, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin + 0.3, l + 3.9, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 3.9, 9, 5, 0.6)

                        '会社名称
                        str = BlankCheckValue(drow.Item("company_name"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 4.5, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 4.5, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.5, 9, 5, 0.3)

                        '代表者名称
                        str = BlankCheckValue(drow.Item("daihyo_name"), TypeS.Str) + " "
                        ls.stringLT(str, w + 0.3, l + 4.8, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 4.8, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.8, 10, 5, 0.3)

                End Select
            Else
                '依頼者電話番号
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + 0.3, l + 3.7, 8, 2.2, 0.3)
                ' Same layout and rows as the "1" case above, drawn here without checking
                ' irai_print_kbn.
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin + 0.3, l + 3.7, 8, 2.2, 0.3)
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 3.7, 8, 2.2, 0.3)
                '郵便番号表示
                If BlankCheckValue(drow.Item("irai_zip"), TypeS.Str) = "" Then
                    str = ""
                Else
                    str = "〒" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 4)
                End If
                ls.stringLC(str, w + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 3.7, 8, 1.2, 0.3)
                '
                str = BlankCheckValue(drow.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("irai_add2"), TypeS.Str)
                '
                ls.stringLT(str, w + 0.3, l + 3.9, 9, 5, 0.6)
                ls.stringLT(str, w + wmargin + 0.3, l + 3.9, 9, 5, 0.6)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 3.9, 9, 5, 0.6)

                str = BlankCheckValue(drow.Item("irai_name2"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 4.5, 9, 5, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 4.5, 9, 5, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.5, 9, 5, 0.3)
                str = BlankCheckValue(drow.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(drow.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        str = str & "様"
                    Case "002"
                        str = str & "御中"
                    Case "003"
                        str = str & "先生"
                    Case Else
                        str = str & "様"
                End Select
                ls.stringLT(str, w + 0.3, l + 4.8, 10, 5, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 4.8, 10, 5, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 4.8, 10, 5, 0.3)
            End If

            str = ""
            If drow.Item("print_flg1").ToString = "1" Then
                ' Each product line is the name plus " × " and the quantity, or just the name when
                ' the quantity check gives 0; name "ABC" with 2 prints "ABC × 2". The line appears
                ' only when print_flg1 is exactly "1"; a NULL flag from a missing m_syohin match
                ' becomes "" and is skipped.
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 5.1, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin + 0.3, l + 5.1, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 5.1, 8, 2.6, 0.45)
            End If

            str = ""
            ' Slots 2 and 3 repeat slot 1 at 0.4 steps further down, at l + 5.5 and l + 5.9.
            If drow.Item("print_flg2").ToString = "1" Then
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 5.5, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin + 0.3, l + 5.5, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 5.5, 8, 2.6, 0.45)
            End If

            str = ""
            If drow.Item("print_flg3").ToString = "1" Then
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 5.9, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin + 0.3, l + 5.9, 8, 2.6, 0.45)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 5.9, 8, 2.6, 0.45)
            End If

            str = ""
            '
            If drow.Item("tekiyo_print_kbn").ToString = "1" Then
                ' tekiyo is the Buy_detail tekiyo_cd value as selected; a NULL tekiyo_print_kbn or
                ' any value other than "1" suppresses it.
                str = BlankCheckValue(drow.Item("tekiyo"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 6.5, 8, 2.6, 0.6)
                ls.stringLT(str, w + wmargin + 0.3, l + 6.5, 8, 2.6, 0.6)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 6.5, 8, 2.6, 0.6)
            End If

            str = ""
            ' nosi is the m_noshi name joined through Buy_detail.nosi; an unmatched code leaves it
            ' NULL, which is printed through BlankCheckValue.
            If drow.Item("nosi_print_kbn").ToString = "1" Then
                str = BlankCheckValue(drow.Item("nosi"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 7.1, 8, 2.6, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 7.1, 8, 2.6, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 7.1, 8, 2.6, 0.3)
            End If

            '
            'お問い合わせ伝票番号
            str3 = BlankCheckValue(drow.Item("toiawase"), TypeS.Str)
            ' toiawase is kept in str3 for the lower block's identical check. It is printed as
            ' three groups of four, so it needs at least twelve characters; "111111111111" prints
            ' "1111-1111-1111".
            If str3 <> "" Then
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + 6.2, l + 1.2, 10, 2.3, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin + 6.2, l + 1.2, 10, 2.3, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin * 2 + 6.2, l + 1.2, 10, 2.3, 0.5)
                ' The NW-7 value wraps the raw toiawase in "a", the NW-7 start and stop character,
                ' with no check digit, for example "a111111111111a". Only copies 1 and 2 get the
                ' bars, 50 by 14 mm, placed 39 mm right of and 80 mm below each copy's origin;
                ' copy 3 gets a large printed number instead.
                Dim gcBarCode2 As New GrapeCity.Win.BarCode.GcBarCode()

                gcBarCode2.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                gcBarCode2.Value = "a" & drow.Item("toiawase").ToString & "a"
                gcBarCode2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter

                gcBarCode2.CheckDigit = False
                ' The Courier New 7 pt message font, the image and the barcode are all disposed
                ' after the second DrawImage, their last use.
                Dim msgFont2 As New Font("Courier New", 7)
                gcBarCode2.MessageFont = msgFont2

                Dim bimg2 As System.Drawing.Image
                bimg2 = gcBarCode2.CreateMetafile()
                e.Graphics.DrawImage(bimg2, CType((w * 10 + 39 + leftmargin), Single), CType((l * 10 + 80 + topmargin), Single), 50.0!, 14.0!)

                ls.stringLC("お問合せ伝票番号", w + wmargin + 4.1, l + 7.3, 9, 5, 0.5)

                e.Graphics.DrawImage _
                        (bimg2, CType(((w + wmargin) * 10 + 39 + leftmargin), Single), CType((l * 10 + 80 + topmargin), Single), 50.0!, 14.0!)
                bimg2.Dispose()
                gcBarCode2.Dispose()
                msgFont2.Dispose()

                ' In copy 3 the heading and an 18-size printed number take the place of the
                ' barcode.
                ls.stringLC("お問合せ伝票番号", w + wmargin * 2 + 3.9, l + 7.7, 9, 5, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin * 2 + 3.9, l + 8.0, 18, 5, 1.2)
            End If

            '日付
            If drow.Item("ukedt_print_kbn").ToString = "1" Then
                ' ukedt_yy is left-padded to four characters and its last two kept, so a
                ' four-digit year prints as two digits and an empty value as two spaces. Month and
                ' day are padded with spaces, not zeros, so "5" prints as " 5".
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + 7.0, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + 7.6, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + 8.2, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + wmargin + 7.0, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin + 7.6, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin + 8.2, l + 1.6, 0.4, 0.3, 6)

                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + wmargin * 2 + 7.0, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin * 2 + 7.6, l + 1.6, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin * 2 + 8.2, l + 1.6, 0.4, 0.3, 6)
            End If

            '配達希望日
            If drow.Item("haitatu_print_kbn").ToString = "1" Then
                ' A NULL kibo_dt gives an empty ToString, which VB string comparison treats as
                ' equal to Nothing, so no date prints. Otherwise month and day print as two digits
                ' with leading zeros, so a month of 3 prints "03".
                If drow.Item("kibo_dt").ToString <> Nothing Then
                    ' Convert.ToDateTime requires kibo_dt to be a date or a string that parses as
                    ' one.
                    dt = Convert.ToDateTime(drow.Item("kibo_dt"))

                    ls.stringCC(dt.Month.ToString("00"), w + 7.5, l + 2.8, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + 8.1, l + 2.8, 0.5, 0.5, 10)
                    ls.stringCC(dt.Month.ToString("00"), w + wmargin + 7.5, l + 2.8, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + wmargin + 8.1, l + 2.8, 0.5, 0.5, 10)
                    ls.stringCC(dt.Month.ToString("00"), w + wmargin * 2 + 7.5, l + 2.8, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + wmargin * 2 + 8.1, l + 2.8, 0.5, 0.5, 10)
                End If
            End If

            '時間指定
            If drow.Item("kibo_jikan").ToString <> Nothing AndAlso
                IsNumeric(drow.Item("kibo_jikan").ToString) Then

                ' The hour picks a fixed label by range: 1–11 午前中, 14–15 "14～16時", 16–17 "16～18時",
                ' 18–19 "18～20時", 20–21 "19～21時". Empty or non-numeric values skip the whole
                ' block. Example: 20 from the second fixed row prints "19～21時".
                Select Case Int(drow.Item("kibo_jikan").ToString)
                    Case 1 To 11
                        ls.stringCC("午前中", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("午前中", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("午前中", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                    ' 12 and 13 match a Case with no body, so they print no label at all, unlike
                    ' other unmatched numbers.
                    Case 12 To 13
                    Case 14 To 15
                        ls.stringCC("14～16時", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("14～16時", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("14～16時", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                    Case 16 To 17
                        ls.stringCC("16～18時", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("16～18時", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("16～18時", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                    Case 18 To 19
                        ls.stringCC("18～20時", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("18～20時", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("18～20時", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                    Case 20 To 21
                        ls.stringCC("19～21時", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("19～21時", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("19～21時", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                    ' Catches 0, negatives and anything above 21, which print 指定なし.
                    Case Else
                        ls.stringCC("指定なし", w + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("指定なし", w + wmargin + 7.3, l + 4.2, 1.5, 0.4, 8)
                        ls.stringCC("指定なし", w + wmargin * 2 + 7.3, l + 4.2, 1.5, 0.4, 8)
                End Select
            End If


            ' cool_kbn "1" adds a "クール" caption and a filled box labelled 冷蔵, and "2" does the
            ' same with 冷凍; "0" and any other value draw nothing. In each copy the order is the
            ' fill, then setbrushColor(Brushes.White), then the label.
            Select Case drow.Item("cool_kbn").ToString
                Case "1"
                    ls.stringCC("クール", w + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + 7.0, l + 0.2, 2, 0.9, 22)

                    ls.stringCC("クール", w + wmargin + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + wmargin + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + wmargin + 7.0, l + 0.2, 2, 0.9, 22)

                    ls.stringCC("クール", w + wmargin * 2 + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + wmargin * 2 + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + wmargin * 2 + 7.0, l + 0.2, 2, 0.9, 22)
                Case "2"
                    ls.stringCC("クール", w + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + 7.0, l + 0.2, 2, 0.9, 22)

                    ls.stringCC("クール", w + wmargin + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + wmargin + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + wmargin + 7.0, l + 0.2, 2, 0.9, 22)

                    ls.stringCC("クール", w + wmargin * 2 + 7.0, l, 2, 0.2, 8)
                    ls.wakufill(w + wmargin * 2 + 7.2, l + 0.2, 1.6, 0.8)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + wmargin * 2 + 7.0, l + 0.2, 2, 0.9, 22)
                Case Else

            End Select


            ' The piece-count box appears only when maisu is above 1, so maisu must be convertible
            ' to Decimal for every row.
            If Convert.ToDecimal(drow.Item("maisu")) > 1 Then
                Dim bp As Pen
                bp = New Pen(Color.Black, 3)
                Dim dash(3) As Single
                dash(0) = 0F
                dash(1) = 0.1F
                dash(2) = 0.2F
                dash(3) = 0.3F
                ' CompoundArray 0, 0.1, 0.2, 0.3 splits the 3 mm pen into two strokes, each 10
                ' percent of its width (0.3 mm) with a 0.3 mm gap between them.
                bp.CompoundArray = dash
                bp.StartCap = LineCap.Flat
                bp.EndCap = LineCap.NoAnchor

                '口数と個数
                e.Graphics.DrawRectangle(bp, CType((w * 10 + 60 + leftmargin), Single), CType((l * 10 + 40 + topmargin), Single), 9, 7)
                ' The 9 by 7 mm rectangle sits 60 mm right of and 40 mm below each copy's origin;
                ' a diagonal ls.line divides it, with kogutisu and maisu printed as raw ToString
                ' values on either side.
                ls.line(w + 6.0, l + 4.7, w + 6.9, l + 4.1, 0.1)
                ls.stringCC("個", w + 6.9, l + 4.4, 0.6, 0.3, 6)
                ls.stringCC("口", w + 6.9, l + 4.6, 0.6, 0.3, 6)
                ls.stringCC(drow.Item("kogutisu").ToString, w + 6.0, l + 4.1, 0.5, 0.4, 9)
                ls.stringCC(drow.Item("maisu").ToString, w + 6.4, l + 4.4, 0.6, 0.4, 9)

                e.Graphics.DrawRectangle(bp, CType(((w + wmargin) * 10 + 60 + leftmargin), Single), CType((l * 10 + 40 + topmargin), Single), 9, 7)
                ls.line(w + wmargin + 6.0, l + 4.7, w + wmargin + 6.9, l + 4.1, 0.1)
                ls.stringCC("個", w + wmargin + 6.9, l + 4.4, 0.6, 0.3, 6)
                ls.stringCC("口", w + wmargin + 6.9, l + 4.6, 0.6, 0.3, 6)
                ls.stringCC(drow.Item("kogutisu").ToString, w + wmargin + 6.0, l + 4.1, 0.5, 0.4, 9)
                ls.stringCC(drow.Item("maisu").ToString, w + wmargin + 6.4, l + 4.4, 0.6, 0.4, 9)

                e.Graphics.DrawRectangle(bp, CType(((w + wmargin * 2) * 10 + 60 + leftmargin), Single), CType((l * 10 + 40 + topmargin), Single), 9, 7)
                ls.line(w + wmargin * 2 + 6.0, l + 4.7, w + wmargin * 2 + 6.9, l + 4.1, 0.1)
                ls.stringCC("個", w + wmargin * 2 + 6.9, l + 4.4, 0.6, 0.3, 6)
                ls.stringCC("口", w + wmargin * 2 + 6.9, l + 4.6, 0.6, 0.3, 6)
                ls.stringCC(drow.Item("kogutisu").ToString, w + wmargin * 2 + 6.0, l + 4.1, 0.5, 0.4, 9)
                ls.stringCC(drow.Item("maisu").ToString, w + wmargin * 2 + 6.4, l + 4.4, 0.6, 0.4, 9)
                ' The pen is disposed once all three copies have used it.
                bp.Dispose()

            End If


            '
            str = ""
            'ＬＣ
            str = BlankCheckValue(drow.Item("lcd"), TypeS.Str)
            ' lcd is printed as stored.
            ls.stringLT(str, w + 0.2, l + 8.4, 7, 1, 0.3)
            ls.stringLT(str, w + wmargin + 0.2, l + 8.4, 7, 1, 0.3)
            ls.stringLT(str, w + wmargin * 2 + 0.2, l + 8.4, 7, 1, 0.3)

            ' A date 29 days after the day of printing, not taken from the row, is printed on each
            ' copy as a two-digit year, month and day followed by 迄.
            dt = Date.Today.AddDays(29)
            ls.stringLT(dt.Year.ToString.Substring(2, 2) + "年" & dt.Month.ToString("00") & "月" & dt.Day.ToString("00") & "日迄", w + 0.2, l + 8.7, 7, 2.2, 0.4)
            ls.stringLT(dt.Year.ToString.Substring(2, 2) + "年" & dt.Month.ToString("00") & "月" & dt.Day.ToString("00") & "日迄", w + wmargin + 0.2, l + 8.7, 7, 2.2, 0.4)
            ls.stringLT(dt.Year.ToString.Substring(2, 2) + "年" & dt.Month.ToString("00") & "月" & dt.Day.ToString("00") & "日迄", w + wmargin * 2 + 0.2, l + 8.7, 7, 2.2, 0.4)

            '箱サイズ
            ls.stringLT(BlankCheckValue(drow.Item("hakosize"), TypeS.Str).ToString, w + 2.4, l + 8.5, 12, 1, 0.5)
            ' hakosize is yprisize in the live query and 140 in the fixed rows.
            ls.stringLT(BlankCheckValue(drow.Item("hakosize"), TypeS.Str).ToString, w + wmargin + 2.4, l + 8.5, 12, 1, 0.5)
            ls.stringLT(BlankCheckValue(drow.Item("hakosize"), TypeS.Str).ToString, w + wmargin * 2 + 2.4, l + 8.5, 12, 1, 0.5)

            ' The 受領印 caption and its frame appear on copy 1 only; wakuline receives w * 10 and l
            ' * 10 offsets, the millimetre scale the direct Graphics calls use.
            ls.stringCC("受領印", w + 4.1, l + 6.3, 1, 0.3, 8)
            ls.wakuline(w * 10 + 41, l * 10 + 62, 18, 15, 0.5)
            ' The reception number joins Denno and sort_no with "-", so 999999 and 99 give
            ' "受付番号:999999-99"; only copies 2 and 3 show it.
            str = "受付番号:" & drow.Item("Denno").ToString & "-" & drow.Item("sort_no").ToString
            ls.stringLT(str, w + wmargin + 3.9, l + 5.6, 14, 4.5, 1.2)
            ls.stringLT(str, w + wmargin * 2 + 3.9, l + 5.6, 14, 4.5, 1.2)

            ' The lower block starts here. Most fields repeat 8.4 units below their upper
            ' positions, so the phone moves from l + 1.2 to l + 9.6, while the products, notes,
            ' nosi and barcode use their own offsets.
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + 0.3, l + 9.6, 11, 3.5, 0.5)
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + wmargin + 0.3, l + 9.6, 11, 3.5, 0.5)
            ls.stringLC("TEL." + BlankCheckValue(drow.Item("todoke_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 9.6, 11, 3.5, 0.5)
            '
            str = ""
            '郵便番号表示
            If BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str) = "" Then
                str = ""
            Else
                str = "〒" & Mid(BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("todoke_zip"), TypeS.Str), 4)
            End If
            '
            ls.stringLC(str, w + 0.3 + 3.4, l + 9.6, 9, 1.5, 0.5)
            ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 9.6, 9, 1.5, 0.5)
            ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 9.6, 9, 1.5, 0.5)

            str = ""
            str = BlankCheckValue(drow.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("todoke_add2"), TypeS.Str)
            ls.stringLT(str, w + 0.3, l + 10, 10, 5, 1.1)
            ls.stringLT(str, w + wmargin + 0.3, l + 10, 10, 5, 1.1)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 10, 10, 5, 1.1)

            str = ""
            str = BlankCheckValue(drow.Item("todoke_name2"), TypeS.Str)
            ls.stringLT(str, w + 0.3, l + 11.2, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin + 0.3, l + 11.2, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 11.2, 10, 5, 0.4)

            str = ""
            str = BlankCheckValue(drow.Item("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(drow.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    str = str & "様"
                Case "002"
                    str = str & "御中"
                Case "003"
                    str = str & "先生"
                Case Else
                    str = str & "様"
            End Select

            ls.stringLT(str, w + 0.3, l + 11.6, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin + 0.3, l + 11.6, 10, 5, 0.4)
            ls.stringLT(str, w + wmargin * 2 + 0.3, l + 11.6, 10, 5, 0.4)


            str = ""
            ' Same sender or company choice as in the upper block, drawn from l + 12.1 to l +
            ' 13.2.
            If drow.Item("irai_id").ToString = drow.Item("todoke_id").ToString Then
                Select Case drow.Item("irai_print_kbn").ToString
                    Case "1"
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + 0.3, l + 12.1, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin + 0.3, l + 12.1, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 12.1, 8, 2.2, 0.3)
                        If BlankCheckValue(drow.Item("irai_zip"), TypeS.Str) = "" Then
                            str = ""
                        Else
                            str = "〒" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        ls.stringLC(str, w + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        str = BlankCheckValue(drow.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("irai_add2"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 12.3, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin + 0.3, l + 12.3, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.3, 9, 5, 0.6)

                        str = BlankCheckValue(drow.Item("irai_name2"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 12.9, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 12.9, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.9, 9, 5, 0.3)
                        str = BlankCheckValue(drow.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(drow.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                str = str & "様"
                            Case "002"
                                str = str & "御中"
                            Case "003"
                                str = str & "先生"
                            Case Else
                                str = str & "様"
                        End Select

                        ls.stringLT(str, w + 0.3, l + 13.2, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 13.2, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 13.2, 10, 5, 0.3)


                    ' Company fields again come from the cross-joined m_company row.
                    Case "2"
                        '会社電話番号
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + 0.3, l + 12.1, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + wmargin + 0.3, l + 12.1, 8, 2.2, 0.3)
                        ls.stringLC("TEL." + BlankCheckValue(drow.Item("company_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 12.1, 8, 2.2, 0.3)

                        '会社郵便番号
                        If BlankCheckValue(drow.Item("company_zip"), TypeS.Str) = "" Then
                            str = ""
                        Else
                            str = "〒" & Mid(BlankCheckValue(drow.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("company_zip"), TypeS.Str), 4)
                        End If

                        ls.stringLC(str, w + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                        '会社住所
                        str = BlankCheckValue(drow.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("company_add2"), TypeS.Str)

                        ls.stringLT(str, w + 0.3, l + 12.3, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin + 0.3, l + 12.3, 9, 5, 0.6)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.3, 9, 5, 0.6)

                        str = BlankCheckValue(drow.Item("company_name"), TypeS.Str)
                        ls.stringLT(str, w + 0.3, l + 12.9, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 12.9, 9, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.9, 9, 5, 0.3)

                        '会社担当者
                        str = BlankCheckValue(drow.Item("daihyo_name"), TypeS.Str) + " "
                        ls.stringLT(str, w + 0.3, l + 13.2, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin + 0.3, l + 13.2, 10, 5, 0.3)
                        ls.stringLT(str, w + wmargin * 2 + 0.3, l + 13.2, 10, 5, 0.3)

                End Select
            Else
                ' Sender details when the ids differ, as in the upper block.
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + 0.3, l + 12.1, 8, 2.2, 0.3)
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin + 0.3, l + 12.1, 8, 2.2, 0.3)
                ls.stringLC("TEL." + BlankCheckValue(drow.Item("irai_tel"), TypeS.Str), w + wmargin * 2 + 0.3, l + 12.1, 8, 2.2, 0.3)
                '郵便番号表示
                If BlankCheckValue(drow.Item("irai_zip"), TypeS.Str) = "" Then
                    str = ""
                Else
                    str = "〒" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drow.Item("irai_zip"), TypeS.Str), 4)
                End If
                ls.stringLC(str, w + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                ls.stringLC(str, w + wmargin + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                ls.stringLC(str, w + wmargin * 2 + 0.3 + 3.4, l + 12.1, 8, 1.2, 0.3)
                '住所
                str = BlankCheckValue(drow.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(drow.Item("irai_add2"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 12.3, 9, 5, 0.6)
                ls.stringLT(str, w + wmargin + 0.3, l + 12.3, 9, 5, 0.6)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.3, 9, 5, 0.6)

                str = BlankCheckValue(drow.Item("irai_name2"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 12.9, 9, 5, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 12.9, 9, 5, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 12.9, 9, 5, 0.3)
                str = BlankCheckValue(drow.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(drow.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        str = str & "様"
                    Case "002"
                        str = str & "御中"
                    Case "003"
                        str = str & "先生"
                    Case Else
                        str = str & "様"
                End Select

                ls.stringLT(str, w + 0.3, l + 13.2, 10, 5, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 13.2, 10, 5, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 13.2, 10, 5, 0.3)

            End If
            str = ""
            ' Lower product lines sit 0.3 apart starting at l + 13.5, with the same flag and
            ' quantity rules as the upper ones.
            If drow.Item("print_flg1").ToString = "1" Then
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 13.5, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 13.5, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 13.5, 8, 7, 0.3)
            End If

            str = ""
            If drow.Item("print_flg2").ToString = "1" Then
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 13.8, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 13.8, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 13.8, 8, 7, 0.3)
            End If

            str = ""
            If drow.Item("print_flg3").ToString = "1" Then
                str = BlankCheckValue(BlankCheckValue(drow.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(drow.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(drow.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 14.1, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 14.1, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 14.1, 8, 7, 0.3)
            End If


            str = ""
            If drow.Item("tekiyo_print_kbn").ToString = "1" Then
                str = BlankCheckValue(drow.Item("tekiyo"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 14.4, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 14.4, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 14.4, 8, 7, 0.3)
            End If


            str = ""
            If drow.Item("nosi_print_kbn").ToString = "1" Then
                str = BlankCheckValue(drow.Item("nosi"), TypeS.Str)
                ls.stringLT(str, w + 0.3, l + 14.7, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin + 0.3, l + 14.7, 8, 7, 0.3)
                ls.stringLT(str, w + wmargin * 2 + 0.3, l + 14.7, 8, 7, 0.3)
            End If

            '
            'お問い合わせ伝票番号
            If str3 <> "" Then
                ' Same twelve-character formatting and NW-7 barcode as above, but the barcode y
                ' offset is 155 mm instead of 80, 75 mm lower.
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + 6.2, l + 9.6, 10, 2.3, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin + 6.2, l + 9.6, 10, 2.3, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin * 2 + 6.2, l + 9.6, 10, 2.3, 0.5)
                Dim gcBarCode3 As New GrapeCity.Win.BarCode.GcBarCode()

                gcBarCode3.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                gcBarCode3.Value = "a" & drow.Item("toiawase").ToString & "a"
                gcBarCode3.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter

                gcBarCode3.CheckDigit = False
                Dim msgFont3 As New Font("Courier New", 7)
                gcBarCode3.MessageFont = msgFont3

                Dim bimg3 As System.Drawing.Image
                bimg3 = gcBarCode3.CreateMetafile()
                e.Graphics.DrawImage(bimg3, CType((w * 10 + 39 + leftmargin), Single), CType((l * 10 + 155 + topmargin), Single), 50.0!, 14.0!)

                ls.stringLC("お問合せ伝票番号", w + wmargin + 4.1, l + 14.8, 9, 5, 0.5)


                e.Graphics.DrawImage _
                        (bimg3, CType(((w + wmargin) * 10 + 39 + leftmargin), Single), CType((l * 10 + 155 + topmargin), Single), 50.0!, 14.0!)
                bimg3.Dispose()
                gcBarCode3.Dispose()
                msgFont3.Dispose()

                ls.stringLC("お問合せ伝票番号", w + wmargin * 2 + 3.9, l + 15.2, 9, 5, 0.5)
                ls.stringLC(str3.Substring(0, 4) & "-" & str3.Substring(4, 4) & "-" & str3.Substring(8, 4), w + wmargin * 2 + 3.9, l + 15.5, 18, 5, 1.2)
            End If

            '日付
            If drow.Item("ukedt_print_kbn").ToString = "1" Then
                ' Same two-digit year and space-padded month and day as the upper block, on line l
                ' + 10.
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + 7.0, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + 7.6, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + 8.2, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + wmargin + 7.0, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin + 7.6, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin + 8.2, l + 10, 0.4, 0.3, 6)

                ls.stringCC(BlankCheckValue(drow.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w + wmargin * 2 + 7.0, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin * 2 + 7.6, l + 10, 0.4, 0.3, 6)
                ls.stringCC(BlankCheckValue(drow.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w + wmargin * 2 + 8.2, l + 10, 0.4, 0.3, 6)
            End If
            '
            If drow.Item("haitatu_print_kbn").ToString = "1" Then

                ' Same NULL check as the upper block; the month and day sit 0.1 further right
                ' here.
                If drow.Item("kibo_dt").ToString <> Nothing Then
                    dt = Convert.ToDateTime(drow.Item("kibo_dt"))
                    ls.stringCC(dt.Month.ToString("00"), w + 7.6, l + 11.2, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + 8.2, l + 11.2, 0.5, 0.5, 10)

                    ls.stringCC(dt.Month.ToString("00"), w + wmargin + 7.6, l + 11.2, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + wmargin + 8.2, l + 11.2, 0.5, 0.5, 10)

                    ls.stringCC(dt.Month.ToString("00"), w + wmargin * 2 + 7.6, l + 11.2, 0.5, 0.5, 10)
                    ls.stringCC(dt.Day.ToString("00"), w + wmargin * 2 + 8.2, l + 11.2, 0.5, 0.5, 10)
                End If
            End If
            '時間指定
            If drow.Item("kibo_jikan").ToString <> Nothing AndAlso
                IsNumeric(drow.Item("kibo_jikan").ToString) Then

                ' Same range mapping as the upper block; 12 and 13 again print nothing.
                Select Case Int(drow.Item("kibo_jikan").ToString)
                    Case 1 To 11
                        ls.stringCC("午前中", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("午前中", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("午前中", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                    Case 12 To 13
                    Case 14 To 15
                        ls.stringCC("14～16時", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("14～16時", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("14～16時", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                    Case 16 To 17
                        ls.stringCC("16～18時", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("16～18時", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("16～18時", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                    Case 18 To 19
                        ls.stringCC("18～20時", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("18～20時", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("18～20時", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                    Case 20 To 21
                        ls.stringCC("19～21時", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("19～21時", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("19～21時", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                    Case Else
                        ls.stringCC("指定なし", w + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("指定なし", w + wmargin + 7.3, l + 12.6, 1.5, 0.4, 8)
                        ls.stringCC("指定なし", w + wmargin * 2 + 7.3, l + 12.6, 1.5, 0.4, 8)
                End Select
            End If


            ' The lower cool mark has a smaller box, a 12-size label and no "クール" caption; values
            ' other than "1" and "2" draw nothing.
            Select Case drow.Item("cool_kbn").ToString
                Case "1"
                    ls.wakufill(w + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + 6.0, l + 12.3, 1.3, 0.6, 12)

                    ls.wakufill(w + wmargin + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + wmargin + 6.0, l + 12.3, 1.3, 0.6, 12)


                    ls.wakufill(w + wmargin * 2 + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷蔵", w + wmargin * 2 + 6.0, l + 12.3, 1.3, 0.6, 12)
                Case "2"
                    ls.wakufill(w + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + 6.0, l + 12.3, 1.3, 0.6, 12)


                    ls.wakufill(w + wmargin + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + wmargin + 6.0, l + 12.3, 1.3, 0.6, 12)


                    ls.wakufill(w + wmargin * 2 + 6.1, l + 12.3, 1.1, 0.5)
                    ls.setbrushColor(Brushes.White)
                    ls.stringCC("冷凍", w + wmargin * 2 + 6.0, l + 12.3, 1.3, 0.6, 12)
                Case Else
            End Select

            str = ""
            'ＬＣ
            str = BlankCheckValue(drow.Item("lcd"), TypeS.Str)
            ' lcd repeated at the foot of the lower block.
            ls.stringLT(str, w + 0.2, l + 15.8, 7, 1, 0.3)
            ls.stringLT(str, w + wmargin + 0.2, l + 15.8, 7, 1, 0.3)
            ls.stringLT(str, w + wmargin * 2 + 0.2, l + 15.8, 7, 1, 0.3)
            '電話番号
            ls.stringLT("0120-01-9625", w + 0.2, l + 16.2, 7, 2.2, 0.4)
            ' A fixed phone string, not read from the row, printed in every copy.
            ls.stringLT("0120-01-9625", w + wmargin + 0.2, l + 16.2, 7, 2.2, 0.4)
            ls.stringLT("0120-01-9625", w + wmargin * 2 + 0.2, l + 16.2, 7, 2.2, 0.4)


            ' Copy 2 is captioned 販売店控 and copy 3 ご依頼主控 in large text; copy 1 has no caption and
            ' carries the 受領印 frame instead.
            ls.stringCC("販売店控", w + wmargin + 0.2, l + 17.1, 8.5, 2.5, 36)
            ls.stringCC("ご依頼主控", w + wmargin * 2 + 0.2, l + 17.1, 8.5, 2.5, 36)


            ' key moves to the next row, and Exit For ends the loop so the page holds only this
            ' row. Without Exit For, every remaining row would be drawn onto the same positions of
            ' one page, since w and l never change.
            key = key + 1

            Exit For
        Next
        '
        If key <= (ds.Tables(0).Rows.Count - 1) Then

            ' il_page becomes the number of the page about to be printed.
            il_page = il_page + 1

            ' HasMorePages True makes PrintDocument raise PrintPage again, which resumes at the
            ' new key.
            e.HasMorePages = True
            If pagePreViewFlg Then
                ' Stores the starting row of the next page, keeping the list index equal to the
                ' page number minus one.
                pageStartKey.Add(key)
            End If


            ' The range check applies only outside preview, where every page must still be laid
            ' out to build pageStartKey.
            If Not pagePreViewFlg Then
                ' Once il_page passes ToPage the run stops and the state resets as at the end of
                ' the data. Example with at least four rows, FromPage 2 and ToPage 3: the run
                ' starts at key 1; after row 1 il_page becomes 3 and printing continues; after row
                ' 2 il_page becomes 4, above 3, so it stops with pages 2 and 3 printed.
                If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Clearing printStart keeps the FromPage jump from running again on the next
                    ' page, which would otherwise reset key to the same start row every time.
                    printStart = False
                End If
            End If
        Else
            '
            e.HasMorePages = False
            ' Last row done: key returns to 0 and il_page to 1 for the next run, and il_totalpage
            ' takes the final page number. pageStartKey is kept so a later page-range print can
            ' use it.
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' From now on runs are handled as real prints, so later pages are checked against
            ' ToPage and no more start rows are recorded.
            pagePreViewFlg = False
            ' Lets the first page of the next page-range print jump to its recorded start row
            ' again.
            printStart = True
        End If
        '
    End Sub
End Class
