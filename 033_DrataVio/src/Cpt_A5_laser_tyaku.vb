' Prints one A5 label per data row through the PrintDocument pd. ue_query fills the shared DataSet
' ds and caches fixed drawing items from fixb2print.xml; the rows come either from three fixed
' sample rows or from KronekoB2 rows for the current SQL login, joined to Buy, Buy_detail,
' m_syohin, m_noshi and m_company. Printing pd then raises pd_PrintPage once per page. Each call
' draws the row at key and advances key. key, il_page, il_totalpage, pageStartKey, pagePreViewFlg
' and printStart carry the position between pages and between jobs, so ue_query must run before pd
' is printed. A preview pass records the page start rows that a later page-range print looks up.
Imports System.ComponentModel
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports System.Drawing.Printing
Imports GrapeCity.Win.BarCode
Imports cls

''' <summary>
''' Component wrapper that owns pd and the state pd_PrintPage reads. Callers set the margins through
''' ue_query, then print or preview pd.
''' </summary>
Public Class Cpt_A5_laser_tyaku
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent runs first. It then registers
    ''' the instance in the container, if one is given, so the container disposes it with its other
    ''' components.
    ''' </summary>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If Not container Is Nothing Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent creates pd here. pd must exist before the WithEvents handler
    ''' pd_PrintPage can receive PrintPage events.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Component デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base component is disposed even if components.Dispose
        ' throws. Only managed parts are released, and only when disposing is True.
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Component デザイナで必要です。
    'Component デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Result set shared between ue_query, which fills it, and pd_PrintPage, which reads Tables(0)
    ''' one row per page.
    ''' </summary>
    Private ds As System.Data.DataSet = New DataSet
    ''' <summary>
    ''' Zero-based index into ds.Tables(0) of the next row to print. pd_PrintPage advances it by one
    ''' per page and resets it to 0 when a job ends.
    ''' </summary>
    Public key As Integer    'お預かり証NO
    ''' <summary>
    ''' Page number reached in the current job. pd_PrintPage increments it once for each page that
    ''' is followed by another, and resets it to 1 at the end of a job.
    ''' </summary>
    Public il_page As Integer    '現在印刷中のページ数
    ''' <summary>
    ''' Forced to 1 at the start of each page, which caps a page at one row. At the end of a job it
    ''' receives il_page, so it holds the finished page count until the next page starts.
    ''' </summary>
    Public il_totalpage As Integer    '印刷してページ総数
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Starting row index of each page, recorded while pagePreViewFlg is True. Element n is the
    ''' first row of page n + 1. Entries are only ever appended in this code.
    ''' </summary>
    Private pageStartKey As ArrayList = New ArrayList  'ページ開始キー
    ''' <summary>
    ''' True until the first job runs to its last row. While it is True, pd_PrintPage records page
    ''' starts in pageStartKey. Once it is False, a page range ends the job after ToPage.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True  '印刷処理（プレビュー）
    ''' <summary>
    ''' Lets the FromPage jump in pd_PrintPage happen only on the first page of a job. It is cleared
    ''' after a page only in non-preview mode, and set again when the job ends.
    ''' </summary>
    Private printStart As Boolean = True  '印刷処理（開始）
    Private startno As Integer    '開始位置
    ''' <summary>
    ''' Left and top offsets in millimetres, added directly to the DrawImage positions. pd_PrintPage
    ''' passes them to list divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0    '左マージン
    Public topmargin As Decimal = 0     '上マージン
    ''' <summary>
    ''' Fixed drawing items taken from fixb2print.xml, each a 10-element string array in the column
    ''' order built in ue_query. They are drawn onto every label.
    ''' </summary>
    Private fixprintdata As List(Of String()) = New List(Of String())    '帳票の固定印字

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
        'pd

    End Sub

#End Region

    ''' <summary>
    ''' Loads the rows to print into ds and refreshes fixprintdata. Call it before printing pd. When
    ''' test_flg is True it builds three sample rows from today's date and the company master.
    ''' Otherwise it selects the current login's KronekoB2 rows for the document type gs_dentype. If
    ''' the select fails, the method returns early and fixprintdata is left untouched.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        'データセット
        leftmargin = leftm
        topmargin = topm
        Dim lc_sql As String = ""

        ' Empties ds so rows from an earlier call are not printed again alongside the new ones.
        ds.Clear()
        ' Sample mode. Each SELECT emits constant filler values under the same column names as the
        ' real query, so pd_PrintPage needs no separate path for samples.
        If test_flg = True Then
            lc_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, "
            ' The first sample row uses a 12-character toiawase. pd_PrintPage cuts that into three
            ' groups of 4, so '999999999999' prints as 9999-9999-9999.
            lc_sql = lc_sql & vbCrLf & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, "
            lc_sql = lc_sql & vbCrLf & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, "
            lc_sql = lc_sql & vbCrLf & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, "
            lc_sql = lc_sql & vbCrLf & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, "
            lc_sql = lc_sql & vbCrLf & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql = lc_sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , "
            lc_sql = lc_sql & vbCrLf & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  "
            lc_sql = lc_sql & vbCrLf & " From m_company "
            ' Doubling single quotes keeps the company code inside its SQL string literal. With no
            ' matching m_company row, this SELECT and each of the other two yield no row, so ds
            ' ends up empty.
            lc_sql = lc_sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' UNION ALL keeps all three sample rows, even where they would be identical.
            lc_sql = lc_sql & "UNION ALL " & vbCrLf
            lc_sql = lc_sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, "
            lc_sql = lc_sql & vbCrLf & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, "
            lc_sql = lc_sql & vbCrLf & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, "
            lc_sql = lc_sql & vbCrLf & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, "
            ' The second sample row exercises other branches. kibo_jikan 20 prints the 19～21時
            ' band, and cool_kbn '1' draws the 冷蔵 mark. siwake_cd '9993999' gives codestr
            ' "993999", barcode value "09939990" and the printed code 99-39-99.
            lc_sql = lc_sql & vbCrLf & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, "
            lc_sql = lc_sql & vbCrLf & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql = lc_sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  "
            lc_sql = lc_sql & vbCrLf & " From m_company "
            lc_sql = lc_sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            lc_sql = lc_sql & "UNION ALL " & vbCrLf
            lc_sql = lc_sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, "
            lc_sql = lc_sql & vbCrLf & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, "
            lc_sql = lc_sql & vbCrLf & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, "
            lc_sql = lc_sql & vbCrLf & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, "
            ' The third sample row uses kibo_jikan 18 (printed as 18～20時) and cool_kbn '2' (the 冷凍
            ' mark). Its siwake_cd '9994099' yields "994099", printed as 99-40-99.
            lc_sql = lc_sql & vbCrLf & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, "
            lc_sql = lc_sql & vbCrLf & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, "
            lc_sql = lc_sql & vbCrLf & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql = lc_sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            lc_sql = lc_sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  "
            lc_sql = lc_sql & vbCrLf & " From m_company "
            lc_sql = lc_sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            lc_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, "
            lc_sql = lc_sql & vbCrLf & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, "
            lc_sql = lc_sql & vbCrLf & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, "
            lc_sql = lc_sql & vbCrLf & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn,"
            lc_sql = lc_sql & vbCrLf & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, "
            ' ISNULL on each part stops one NULL address part from making the whole concatenated
            ' address NULL.
            lc_sql = lc_sql & vbCrLf & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, "
            lc_sql = lc_sql & vbCrLf & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, "
            lc_sql = lc_sql & vbCrLf & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, "
            lc_sql = lc_sql & vbCrLf & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, "
            ' Each product line uses the product master's okuri_print text when it is non-empty,
            ' and otherwise falls back to the name stored on Buy_detail.
            lc_sql = lc_sql & vbCrLf & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, "
            ' print_flg2 and print_flg3 default to '0' when no product matches. print_flg1 is not
            ' wrapped in ISNULL, so a missing first product yields an empty value, and
            ' pd_PrintPage skips that line because the value is not "1".
            lc_sql = lc_sql & vbCrLf & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, "
            lc_sql = lc_sql & vbCrLf & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, "
            lc_sql = lc_sql & vbCrLf & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize "
            ' LEFT OUTER joins keep every KronekoB2 row even when Buy, Buy_detail, a product or a
            ' noshi entry is missing. Missing columns then arrive as DBNull.
            lc_sql = lc_sql & vbCrLf & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and "
            lc_sql = lc_sql & vbCrLf & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt "
            lc_sql = lc_sql & vbCrLf & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and "
            lc_sql = lc_sql & vbCrLf & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and "
            lc_sql = lc_sql & vbCrLf & "KronekoB2.row_no = Buy_detail.row_no "
            lc_sql = lc_sql & vbCrLf & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.syohin_id1 = syohin1.syohin_cd "
            lc_sql = lc_sql & vbCrLf & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.syohin_id2 = syohin2.syohin_cd "
            lc_sql = lc_sql & vbCrLf & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and "
            lc_sql = lc_sql & vbCrLf & "Buy_detail.syohin_id3 = syohin3.syohin_cd "
            lc_sql = lc_sql & vbCrLf & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and "
            ' m_company is cross-joined after a comma. The company_cd filter below narrows it to
            ' one row, so each slip row carries that one company's contact fields.
            lc_sql = lc_sql & vbCrLf & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows whose UserName equals the SQL login and whose dentype matches gs_dentype
            ' are selected. gs_dentype is quote-doubled like the company code.
            lc_sql = lc_sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            lc_sql = lc_sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' Sorting by auto_no fixes the order in which rows become pages.
            lc_sql = lc_sql & vbCrLf & "ORDER BY KronekoB2.auto_no"
        End If

        ' MySqlSelect fills ds. On False the method returns before the XML step, so fixprintdata
        ' keeps whatever it held from an earlier call.
        If MySqlSelect(lc_sql, ds, True) = False Then
            Exit Sub
        End If

        '帳票の固定印字を取得
        Try
            'xmlファイルが存在するか確認
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                '       「ファイルが存在する場合
                fixprintdata.Clear()
                ' 「DataSet」オブジェクトに「fixb2print.xml」ファイルを読み込む
                Dim nds As DataSet = New DataSet()
                ' Any exception from here to the end of the Try is caught and ignored. The items
                ' added before the failure stay in fixprintdata and are the only ones drawn.
                nds = New DataSet()
                Dim xmlsettings As System.Xml.XmlReaderSettings = New System.Xml.XmlReaderSettings()
                ' DTD processing is ignored and the resolver is Nothing, so the reader fetches no
                ' external DTDs or entities while loading the file.
                xmlsettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
                xmlsettings.XmlResolver = Nothing
                ' The Using block closes the file once ReadXml has loaded it into nds.
                Using xmlrd As System.Xml.XmlReader = System.Xml.XmlReader.Create(My.Application.Info.DirectoryPath & "\fixb2print.xml", xmlsettings)
                    nds.ReadXml(xmlrd)
                End Using
                'データテーブルに格納
                If nds.Tables.Count > 0 Then

                    ' Only the first table of the XML is read. Every row must have all ten named
                    ' columns, or dr.Item throws and the catch ends the load.
                    For Each dr As DataRow In nds.Tables(0).Rows
                        ' Only items whose prtno is "241" are kept. The others in the file belong
                        ' to other layouts and are dropped.
                        If BlankCheckValue(dr.Item("prtno")).ToString = "241" Then
                            ' Array layout read by pd_PrintPage: 0 prtno, 1 x, 2 y, 3 x1, 4 y1, 5
                            ' wid, 6 heig, 7 syurui, 8 moji, 9 mojisize. All values are kept as
                            ' strings and converted only when drawn.
                            Dim strary(9) As String
                            strary(0) = BlankCheckValue(dr.Item("prtno")).ToString
                            strary(1) = BlankCheckValue(dr.Item("x")).ToString
                            strary(2) = BlankCheckValue(dr.Item("y")).ToString
                            strary(3) = BlankCheckValue(dr.Item("x1")).ToString
                            strary(4) = BlankCheckValue(dr.Item("y1")).ToString
                            strary(5) = BlankCheckValue(dr.Item("wid")).ToString
                            strary(6) = BlankCheckValue(dr.Item("heig")).ToString
                            strary(7) = BlankCheckValue(dr.Item("syurui")).ToString
                            strary(8) = BlankCheckValue(dr.Item("moji")).ToString
                            strary(9) = BlankCheckValue(dr.Item("mojisize")).ToString
                            fixprintdata.Add(strary)
                        End If
                    Next
                End If
                ' nds is only a staging set. Its content has been copied into fixprintdata as
                ' string arrays.
                nds.Dispose()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handles one PrintPage event and draws exactly one row, ds.Tables(0).Rows(key), onto the
    ''' page. The row is drawn as a left-hand block with two smaller copies below it and a
    ''' right-hand block from x = 11.5 onward, plus barcodes and the fixed items. It then moves key
    ''' forward and decides HasMorePages. It also records page starts on a preview pass and enforces
    ''' FromPage and ToPage on a page-range print.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim mrow As DataRow
        Dim Denno As String
        Dim ek As String
        Dim ago As Integer
        Dim i As Integer
        Dim st_buf As String
        Dim myfont As String
        Dim sitei_dt As String
        Dim telstr As String

        Dim wkdt As Date
        Dim jikan_wk As Object

        ' On the first page of a preview pass, records row 0 as the start of page 1, so
        ' pageStartKey(n - 1) always means page n.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' Applies only on the first page of a page-range job (printStart True) whose range begins
        ' after page 1. On later pages key has already moved on.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            ' This uses the entry in pageStartKey for FromPage - 1, and only a preview pass adds
            ' those entries. Without them, one row per page means page n starts at row n - 1; page
            ' starts are then not recorded and the job stops after ToPage.
            If pageStartKey.Count >= e.PageSettings.PrinterSettings.FromPage Then
                key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            Else
                key = e.PageSettings.PrinterSettings.FromPage - 1
                pagePreViewFlg = False
            End If
            ' Aligns the page counter with the jump, so the ToPage check at the end of the page
            ' counts from FromPage.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If


        ' Millimetres become the unit of e.Graphics, so the DrawImage sizes below, such as 210 by
        ' 148 for the frame, are in millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' c_listdraw wraps this page's PrintPageEventArgs. All text, lines and fills below go
        ' through it onto the same Graphics.
        Dim list As cmn.c_listdraw = New cmn.c_listdraw
        list.list = e
        'フォント
        myfont = "ＭＳ ゴシック"
        ' The font comes from the OKURIJOU section of the ini file. An empty value falls back to
        ' ＭＳ ゴシック.
        GetIniFile("OKURIJOU", "okuri_font", myfont)
        If myfont = "" Then myfont = "ＭＳ ゴシック"
        list.SetFontType(myfont)

        '画面印刷
        st_buf = ""
        GetIniFile("OKURIJOU", "kakunin", st_buf)
        Denno = ""
        sitei_dt = ""
        Dim TopMargN As Decimal = topmargin '上余白
        Dim LeftMargN As Decimal = leftmargin '左余白
        ' DrawImage positions below are ln or Y times 10 plus the margin. list gets the margins
        ' divided by 10 so they match the scale of its own coordinates, such as ln + 5.2.
        TopMargN = TopMargN / 10
        LeftMargN = LeftMargN / 10
        list.setmargin(LeftMargN, TopMargN)
        Dim frame_y As Decimal = 21

        ' Offset between labels if more than one were drawn on a page. It is applied only while
        ' Gcnt <= il_totalpage, which never holds after the first row.
        Dim hy As Decimal = 14.8
        Dim tpn As Decimal = 0.5
        Dim ku As Decimal = 0

        Dim ln As Decimal = ku
        ' Vertical origin of the label. With tpn 0.5 the frame image lands at 0.5 * 10 + topmargin
        ' - 4, that is 1 mm plus the top margin.
        Dim Y As Decimal = tpn    '送り状行印刷座標
        ' Limits the page to one row: the first pass through the loop draws with Gcnt 1, and the
        ' second finds Gcnt 2 and leaves the loop.
        il_totalpage = 1  '印刷してページ総数

        ago = 0
        Dim Gcnt As Integer = 1
        ' Walks the rows from key. Gcnt counts the labels drawn on this page. For example, with
        ' key 2 only row 2 is drawn, then key becomes 3 and the loop exits on the next iteration.
        For i = key To ds.Tables(0).Rows.Count - 1 Step 1
            mrow = ds.Tables(0).Rows(i)
            If Gcnt <= il_totalpage Then
                ' Draws the preprinted frame artwork first, so all text and barcodes that follow
                ' are drawn over it. 210 by 148 mm is an A5 sheet in landscape.
                e.Graphics.DrawImage(My.Resources.FrameChakuLaserPrint_v2, Convert.ToSingle(ln * 10 + leftmargin), Convert.ToSingle(Y * 10 + topmargin - 4), 210, 148)
                '色分けコード
                Dim codestr As String
                ' An empty or null siwake_cd suppresses both the NW7 barcode and its printed code.
                If BlankCheckValue(mrow.Item("siwake_cd").ToString) = "" Then
                    codestr = ""
                Else
                    ' Takes the six characters after the first one. The value must be at least 7
                    ' characters long, or Substring throws and the page fails.
                    codestr = mrow.Item("siwake_cd").ToString.Substring(1, 6)
                End If

                If codestr <> "" Then
                    'ｼｭﾊﾞｰﾝ
                    Dim Syubarnn As GcBarCode = New GcBarCode
                    ' Configures an NW7 barcode, 44 by 12.3 mm, with a check digit. It is rendered
                    ' to a metafile so it scales cleanly on the millimetre Graphics.
                    Syubarnn.Type = ValueType.BarType.NW7
                    Syubarnn.Unit = ValueType.Unit.Millimeter
                    Syubarnn.BarSize = New ValueType.BarSize(44, 12.3)
                    Syubarnn.CheckDigit = True
                    Syubarnn.Message = False
                    ' The sample code XXXXXX cannot be encoded, so it is replaced by "00". Real
                    ' codes are wrapped in a leading and trailing 0. For example, "993999" becomes
                    ' "09939990".
                    If codestr = "XXXXXX" Then
                        Syubarnn.Value = "00"
                    Else
                        Syubarnn.Value = "0" & codestr & "0"
                    End If
                    Dim mt3 As Image = Syubarnn.CreateMetafile
                    ' The metafile and barcode object are disposed right after drawing because a
                    ' new pair is created for every page.
                    e.Graphics.DrawImage(mt3, Convert.ToSingle(ln * 10 + leftmargin) + 9, Convert.ToSingle(Y * 10 + topmargin) - 0.8F, 44, 12.3F)
                    mt3.Dispose()
                    Syubarnn.Dispose()
                    ''枠
                    Dim printwd1 As String
                    Dim printwd2 As String
                    Dim printwd3 As String
                    ' Splits codestr into three pairs for the text under the barcode. For example,
                    ' "993999" prints as 99-39-99.
                    printwd1 = codestr.Substring(0, 2)
                    printwd2 = codestr.Substring(2, 2)
                    printwd3 = codestr.Substring(4, 2)
                    list.stringLT(printwd1 & "-" & printwd2 & "-" & printwd3, ln + 5.2, Y + 0.2, 26, CDec(3.8), CDec(1.2))
                    list.line(ln + 5.2, Y + 1.1, ln + 4.5 + 4.6, Y + 1.1, 0.5)
                End If

                '折り返し電話番号（ｿｰﾀｰ番号）
                telstr = ""
                '電話番号
                list.stringLT("TEL." + BlankCheckValue(mrow.Item("todoke_tel")), ln + 1.4, Y + 1.75, 12, CDec(3.5), CDec(0.5))
                ' Most recipient and sender fields are drawn three times. The first call fills the
                ' upper-left block, and the next two draw smaller copies 8 units lower, at ln and
                ' at ln + 10.
                list.stringLT("TEL." + BlankCheckValue(mrow.Item("todoke_tel")), ln + 1.4, Y + 1.75 + 8, 10, CDec(2.2), CDec(0.5))
                list.stringLT("TEL." + BlankCheckValue(mrow.Item("todoke_tel")), ln + 1.4 + 10, Y + 1.75 + 8, 10, CDec(2.2), CDec(0.5))
                'お届け先郵便番号
                If BlankCheckValue(mrow.Item("todoke_zip")) = "" Then
                    telstr = ""
                Else
                    ' Builds 〒 plus the first three characters, a hyphen, then the rest of the
                    ' zip. For example, "9999999" becomes 〒999-9999. An empty zip prints nothing.
                    telstr = "〒" & Mid(BlankCheckValue(mrow.Item("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("todoke_zip")), 4)
                End If
                list.stringLT(telstr, ln + 1.4, Y + 2.2, 12, CDec(3.5), CDec(0.4))
                list.stringLT(telstr, ln + 4, Y + 1.75 + 8, 10, CDec(1), CDec(0.4))
                list.stringLT(telstr, ln + 4 + 10, Y + 1.75 + 8, 10, CDec(1), CDec(0.4))
                '届け先住所
                telstr = BlankCheckValue(mrow.Item("todoke_add1")) + vbCrLf + BlankCheckValue(mrow.Item("todoke_add2"))
                list.stringLT(telstr, ln + 1.4, Y + 2.6, 11, CDec(3.5), CDec(1.7))
                list.stringLT(telstr, ln + 1.4, Y + 2.1 + 8, 10, CDec(3.5), CDec(0.8))
                list.stringLT(telstr, ln + 1.4 + 10, Y + 2.1 + 8, 10, CDec(3.5), CDec(0.8))
                'お届け先会社
                telstr = BlankCheckValue(mrow.Item("todoke_name2"))
                list.stringLT(telstr, ln + 1.4, Y + 4.3, 12, CDec(3.5), CDec(0.6))
                list.stringLT(telstr, ln + 1.4, Y + 2.9 + 8, 10, CDec(3.5), CDec(0.4))
                list.stringLT(telstr, ln + 1.4 + 10, Y + 2.9 + 8, 10, CDec(3.5), CDec(0.4))
                'お届け先氏名
                telstr = BlankCheckValue(mrow.Item("todoke_name")) + " "
                ' Appends the honorific from the keisyo code: 001 gives 様, 002 gives 御中, 003 gives
                ' 先生. Any other or empty code also gives 様.
                Select Case BlankCheckValue(mrow.Item("todoke_keisyo"))
                    Case "001"
                        telstr = telstr & "様"
                    Case "002"
                        telstr = telstr & "御中"
                    Case "003"
                        telstr = telstr & "先生"
                    Case Else
                        telstr = telstr & "様"
                End Select
                list.stringLT(telstr, ln + 1.4, Y + 4.9, 12, CDec(3.5), CDec(0.6))
                list.stringLT(telstr, ln + 1.4, Y + 3.3 + 8, 10, CDec(3.5), CDec(0.5))
                list.stringLT(telstr, ln + 1.4 + 10, Y + 3.3 + 8, 10, CDec(3.5), CDec(0.5))
                '依頼人電話番号
                '折り返し電話番号
                telstr = ""
                ' When sender and recipient IDs match (two DBNulls also compare equal as ""),
                ' irai_print_kbn chooses the sender block. A different sender always prints its
                ' own data.
                If mrow.Item("irai_id").ToString = mrow.Item("todoke_id").ToString Then
                    ' "1" prints the customer's own sender data, "2" prints the company master's
                    ' data instead, and any other value leaves the sender block blank.
                    Select Case mrow.Item("irai_print_kbn").ToString
                        Case "1"
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.8, Y + 5.5, 11, CDec(3.2), CDec(0.3))
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.75, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.75 + 10, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                            '依頼人郵便番号
                            If BlankCheckValue(mrow.Item("irai_zip")) = "" Then
                                telstr = ""
                            Else
                                telstr = "〒" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 4)
                            End If
                            list.stringLT(telstr, ln + 1.8, Y + 5.8, 11, CDec(3.2), CDec(0.3))
                            list.stringLT(telstr, ln + 4.1, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                            list.stringLT(telstr, ln + 4.1 + 10, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                            '依頼人住所
                            telstr = BlankCheckValue(mrow.Item("irai_add1"))
                            If BlankCheckValue(mrow.Item("irai_add2")).ToString <> "" Then
                                telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("irai_add2"))
                            End If
                            ' When there is a company line under the address, the address box is
                            ' 0.4 high. Without one it gets 0.7, taking the space the company line
                            ' would use.
                            If BlankCheckValue(mrow.Item("irai_name2")).ToString <> "" Then
                                list.stringLT(telstr, ln + 1.8, Y + 6.1, 11, CDec(3.2), CDec(0.4))
                                list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                                list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                            Else
                                list.stringLT(telstr, ln + 1.8, Y + 5.8, 11, CDec(3.2), CDec(0.7))
                                list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                                list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                            End If

                            telstr = BlankCheckValue(mrow.Item("irai_name2"))
                            list.stringLT(telstr, ln + 1.8, Y + 6.5, 11, CDec(6.5), CDec(0.3))
                            list.stringLT(telstr, ln + 1.75, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                            list.stringLT(telstr, ln + 1.75 + 10, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                            telstr = BlankCheckValue(mrow.Item("irai_name")) + " "
                            Select Case BlankCheckValue(mrow.Item("irai_keisyo"))
                                Case "001"
                                    telstr = telstr & "様"
                                Case "002"
                                    telstr = telstr & "御中"
                                Case "003"
                                    telstr = telstr & "先生"
                                Case Else
                                    telstr = telstr & "様"
                            End Select
                            list.stringLT(telstr, ln + 1.8, Y + 6.8, 12, CDec(6.5), CDec(0.3))
                            list.stringLT(telstr, ln + 1.75, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                            list.stringLT(telstr, ln + 1.75 + 10, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                        ' The company fields are used as the sender: company_name takes the
                        ' company line and daihyo_name the name line, without any honorific.
                        Case "2"
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("company_tel")), ln + 1.8, Y + 5.5, 11, CDec(3.2), CDec(0.3))
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("company_tel")), ln + 1.75, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("company_tel")), ln + 1.75 + 10, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                            '依頼人郵便番号
                            If BlankCheckValue(mrow.Item("company_zip")) = "" Then
                                telstr = ""
                            Else
                                telstr = "〒" & Mid(BlankCheckValue(mrow.Item("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("company_zip")), 4)
                            End If
                            list.stringLT(telstr, ln + 1.8, Y + 5.8, 11, CDec(3.2), CDec(0.3))
                            list.stringLT(telstr, ln + 4.1, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                            list.stringLT(telstr, ln + 4.1 + 10, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                            '依頼人住所
                            telstr = BlankCheckValue(mrow.Item("company_add1"))
                            If BlankCheckValue(mrow.Item("company_add2")).ToString <> "" Then
                                telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("company_add2"))
                            End If
                            ' The same height rule as the customer branch, keyed on company_name.
                            If BlankCheckValue(mrow.Item("company_name")).ToString <> "" Then
                                list.stringLT(telstr, ln + 1.8, Y + 6.1, 11, CDec(3.2), CDec(0.4))
                                list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                                list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                            Else
                                list.stringLT(telstr, ln + 1.8, Y + 6.1, 11, CDec(3.2), CDec(0.7))
                                list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                                list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                            End If

                            telstr = BlankCheckValue(mrow.Item("company_name"))
                            list.stringLT(telstr, ln + 1.8, Y + 6.5, 11, CDec(6.5), CDec(0.3))
                            list.stringLT(telstr, ln + 1.75, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                            list.stringLT(telstr, ln + 1.75 + 10, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                            telstr = BlankCheckValue(mrow.Item("daihyo_name")) + " "
                            list.stringLT(telstr, ln + 1.9, Y + 6.8, 11, CDec(6.5), CDec(0.3))
                            list.stringLT(telstr, ln + 1.75, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                            list.stringLT(telstr, ln + 1.75 + 10, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                    End Select
                Else
                    ' A sender different from the recipient is always printed from the irai_*
                    ' fields, whatever irai_print_kbn says.
                    list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.8, Y + 5.5, 11, CDec(3.2), CDec(0.3))
                    list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.75, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                    list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 1.75 + 10, Y + 4.3 + 7.4, 11, CDec(2), CDec(0.3))
                    '依頼人郵便番号
                    If BlankCheckValue(mrow.Item("irai_zip")) = "" Then
                        telstr = ""
                    Else
                        telstr = "〒" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 4)
                    End If
                    list.stringLT(telstr, ln + 1.8, Y + 5.8, 11, CDec(3.2), CDec(0.3))
                    list.stringLT(telstr, ln + 4.1, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                    list.stringLT(telstr, ln + 4.1 + 10, Y + 4.3 + 7.4, 11, CDec(1), CDec(0.3))
                    '依頼人住所
                    telstr = BlankCheckValue(mrow.Item("irai_add1"))
                    If BlankCheckValue(mrow.Item("irai_add2")).ToString <> "" Then
                        telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("irai_add2"))
                    End If
                    If BlankCheckValue(mrow.Item("irai_name2")).ToString <> "" Then
                        list.stringLT(telstr, ln + 1.8, Y + 6.1, 11, CDec(3.2), CDec(0.4))
                        list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                        list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.4))
                    Else
                        list.stringLT(telstr, ln + 1.8, Y + 5.8, 11, CDec(3.2), CDec(0.7))
                        list.stringLT(telstr, ln + 1.75, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                        list.stringLT(telstr, ln + 1.75 + 10, Y + 4.6 + 7.4, 10, CDec(3.2), CDec(0.7))
                    End If

                    telstr = BlankCheckValue(mrow.Item("irai_name2"))
                    list.stringLT(telstr, ln + 1.8, Y + 6.5, 11, CDec(6.5), CDec(0.3))
                    list.stringLT(telstr, ln + 1.75, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                    list.stringLT(telstr, ln + 1.75 + 10, Y + 5 + 7.4, 11, CDec(3.2), CDec(0.2))
                    telstr = BlankCheckValue(mrow.Item("irai_name")) + " "
                    Select Case BlankCheckValue(mrow.Item("irai_keisyo"))
                        Case "001"
                            telstr = telstr & "様"
                        Case "002"
                            telstr = telstr & "御中"
                        Case "003"
                            telstr = telstr & "先生"
                        Case Else
                            telstr = telstr & "様"
                    End Select
                    list.stringLT(telstr, ln + 1.8, Y + 6.8, 11, CDec(3.2), CDec(0.3))
                    list.stringLT(telstr, ln + 1.75, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                    list.stringLT(telstr, ln + 1.75 + 10, Y + 5.2 + 7.4, 11, CDec(3.2), CDec(0.4))
                End If
                '商品名
                telstr = ""
                ' Builds up to three product lines, joined by CRLF, for each print_flg that is
                ' "1". A line with flag "1" and an empty name adds an empty line.
                If mrow.Item("print_flg1").ToString = "1" Then
                    ' Appends " × n" only when the quantity is non-zero. For example, name A with
                    ' quantity 2 gives "A × 2", and with quantity 0 just "A".
                    telstr = BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name1")) & IIf(BlankCheckValue(mrow.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su1"), TypeS.Num).ToString))
                End If
                If mrow.Item("print_flg2").ToString = "1" Then
                    ' The line break is added only when something precedes it, so skipped products
                    ' leave no blank leading lines.
                    If telstr <> "" Then telstr = telstr & vbCrLf
                    telstr = telstr + BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name2")) & IIf(BlankCheckValue(mrow.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su2"), TypeS.Num).ToString))
                End If
                If mrow.Item("print_flg3").ToString = "1" Then
                    If telstr <> "" Then telstr = telstr & vbCrLf
                    telstr = telstr + BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name3")) & IIf(BlankCheckValue(mrow.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su3"), TypeS.Num).ToString))
                End If
                list.stringLT(telstr, ln + 1.8, Y + 7.2, 10, 6.5, 0.55)
                list.stringLT(telstr, ln + 1.75, Y + 5.5 + 7.4, 8, 3.5, CDec(0.9))
                list.stringLT(telstr, ln + 1.75 + 10, Y + 5.5 + 7.4, 8, 3.5, CDec(0.9))
                '摘要印字
                telstr = ""
                ' Tekiyo and noshi texts are drawn once, in the upper-left block only, and only
                ' when their print flags are "1".
                If mrow.Item("tekiyo_print_kbn").ToString = "1" Then
                    telstr = BlankCheckValue(mrow.Item("tekiyo"))
                    list.stringLT(telstr, ln + 1.8, Y + 7.8, 10, 3.5, 0.5)
                End If
                '熨斗印字
                telstr = ""
                ' The noshi text comes from m_noshi.noshi_name in the live query.
                If mrow.Item("nosi_print_kbn").ToString = "1" Then
                    telstr = BlankCheckValue(mrow.Item("nosi"))
                    list.stringLT(telstr, ln + 1.8, Y + 8.3, 10, 3.5, 0.2)
                End If
                ''送り状番号
                ek = BlankCheckValue(mrow.Item("toiawase"))
                ' A non-empty toiawase must be at least 12 characters, since it is cut at 0, 4 and
                ' 8 into groups of 4. A shorter value throws here.
                If ek <> "" Then
                    list.stringLT(ek.Substring(0, 4) & "-" & ek.Substring(4, 4) & "-" & ek.Substring(8, 4), ln + 8.45, Y + 1.3, 10, CDec(2.1), CDec(0.5))
                    list.stringLT(ek.Substring(0, 4) & "-" & ek.Substring(4, 4) & "-" & ek.Substring(8, 4), ln + 6.45, Y + 2.5 + 7.9, 10, CDec(2.3), CDec(0.5))
                    list.stringLT(ek.Substring(0, 4) & "-" & ek.Substring(4, 4) & "-" & ek.Substring(8, 4), ln + 7.45 + 9, Y + 2.55 + 7.9, 10, CDec(2.3), CDec(0.5))
                    ' A Code39 barcode is built from toiawase wrapped in an "a" at each end, with
                    ' no check digit and a 7-point Courier New caption font.
                    Dim st As GcBarCode = New GcBarCode
                    st.Type = ValueType.BarType.Code39
                    ''特殊変換 20190911 ヤマト殿より修正依頼
                    st.Value = "a" & mrow.Item("toiawase").ToString & "a"

                    st.Unit = ValueType.Unit.Millimeter
                    st.CheckDigit = False
                    Dim msgfont As Font = New Font("Courier New", 7)
                    st.MessageFont = msgfont
                    Dim mt As Image = st.CreateMetafile
                    ' Placed at 54 mm plus the left margin across and 78 mm plus the top margin
                    ' down, in a box 53 by 13 mm. The barcode, the metafile and the font are
                    ' disposed after drawing.
                    e.Graphics.DrawImage(mt, Convert.ToSingle(ln * 10 + 54 + leftmargin), Convert.ToSingle(Y * 10 + 78 + topmargin), CDec(53), CDec(13))
                    mt.Dispose()
                    st.Dispose()
                    msgfont.Dispose()
                End If
                '送り状発行日付
                If mrow.Item("ukedt_print_kbn").ToString = "1" Then
                    ' PadLeft(4) before Substring(2, 2) keeps short years from throwing. A year of
                    ' 1234 prints 34, and a value of 5 prints " 5".
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), ln + 6.8, Y + 2.45, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_mm")).ToString.PadLeft(2, " "c), ln + 7.8, Y + 2.45, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_dd")).ToString.PadLeft(2, " "c), ln + 8.9, Y + 2.45, 11, 0.5, 0.5)

                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), ln + 6.8, Y + 2.8 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_mm")).ToString.PadLeft(2, " "c), ln + 7.8, Y + 2.8 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_dd")).ToString.PadLeft(2, " "c), ln + 8.9, Y + 2.8 + 8, 11, 0.5, 0.5)

                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), ln + 6.8 + 10, Y + 2.8 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_mm")).ToString.PadLeft(2, " "c), ln + 7.8 + 10, Y + 2.8 + 8, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_dd")).ToString.PadLeft(2, " "c), ln + 8.9 + 10, Y + 2.8 + 8, 11, 0.5, 0.5)
                End If

                '配達指定日付
                If mrow.Item("haitatu_print_kbn").ToString = "1" Then
                    ' In VB, comparing a String with Nothing treats Nothing as "", and
                    ' DBNull.ToString is "", so a null kibo_dt skips the delivery date.
                    If mrow.Item("kibo_dt").ToString <> Nothing Then
                        ' Convert.ToDateTime throws if kibo_dt holds something that is not a date.
                        ' Only the month and day are printed, as two digits each.
                        wkdt = Convert.ToDateTime(mrow.Item("kibo_dt"))
                        list.stringLT(wkdt.Month.ToString("00"), ln + 7.3, Y + 2.85, 11, 0.5, 0.5)
                        list.stringLT(wkdt.Day.ToString("00"), ln + 8.3, Y + 2.85, 11, 0.5, 0.5)

                        list.stringLT(wkdt.Month.ToString("00"), ln + 7.3, Y + 3.3 + 7.9, 11, 0.5, 0.5)
                        list.stringLT(wkdt.Day.ToString("00"), ln + 8.3, Y + 3.3 + 7.9, 11, 0.5, 0.5)

                        list.stringLT(wkdt.Month.ToString("00"), ln + 7.3 + 10, Y + 3.3 + 7.9, 11, 0.5, 0.5)
                        list.stringLT(wkdt.Day.ToString("00"), ln + 8.3 + 10, Y + 3.3 + 7.9, 11, 0.5, 0.5)
                    End If
                End If
                '配達指定時間
                If mrow.Item("kibo_jikan").ToString <> Nothing Then
                    ' Non-numeric values print nothing. Int truncates, so 10.5 counts as 10.
                    If IsNumeric(mrow.Item("kibo_jikan").ToString) = True Then
                        jikan_wk = Int(mrow.Item("kibo_jikan").ToString)

                        ' Maps the hour code to a band: 1–11 gives 午前中, 14–15, 16–17, 18–19 and
                        ' 20–21 give the bands shown, and 0, negative values or anything above 21
                        ' give 指定なし. Sample rows 10, 20 and 18 print 午前中, 19～21時 and 18～20時.
                        If jikan_wk >= 1 AndAlso jikan_wk <= 11 Then
                            list.stringLT("午前中", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("午前中", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("午前中", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)

                        ElseIf jikan_wk >= 12 AndAlso jikan_wk <= 13 Then
                            ' For 12 and 13 the jump goes straight to the label just after this
                            ' block, so no time text is drawn in the left-hand part.
                            GoTo GN_ULabel_99999

                        ElseIf jikan_wk >= 14 AndAlso jikan_wk <= 15 Then
                            list.stringLT("14～16時", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("14～16時", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("14～16時", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)

                        ElseIf jikan_wk >= 16 AndAlso jikan_wk <= 17 Then
                            list.stringLT("16～18時", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("16～18時", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("16～18時", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)

                        ElseIf jikan_wk >= 18 AndAlso jikan_wk <= 19 Then
                            list.stringLT("18～20時", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("18～20時", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("18～20時", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)

                        ElseIf jikan_wk >= 20 AndAlso jikan_wk <= 21 Then
                            list.stringLT("19～21時", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("19～21時", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("19～21時", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)

                        Else
                            list.stringLT("指定なし", ln + 7.3, Y + 3.2, 11, 1.5, 0.4)
                            list.stringLT("指定なし", ln + 7.3, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                            list.stringLT("指定なし", ln + 7.3 + 10, Y + 3.7 + 7.9, 11, 1.5, 0.4)
                        End If
                    End If

                End If
' Target of the jump above. The cool-type marks below are drawn for every row, whatever the time
' band.
GN_ULabel_99999:

                '冷蔵・冷凍区分
                Select Case mrow.Item("cool_kbn").ToString
                    ' Only cool_kbn "1" or "2" draws a mark. Any other value draws nothing here.
                    Case "1"
                        list.wakufill(ln + 9.3, Y + 0.2, 1.6, 0.8)
                        ' The box is filled first and the brush switched to white, so the 冷蔵 or 冷凍
                        ' text shows on top of the filled box.
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", ln + 9.15, Y + 0.2, 2, 0.9, 22)

                    Case "2"
                        list.wakufill(ln + 9.3, Y + 0.2, 1.6, 0.8)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", ln + 9.15, Y + 0.2, 2, 0.9, 22)

                End Select
                '個口数・総口数
                telstr = ""

                ' lcd is printed at three positions: in the upper block and in both lower copies.
                telstr = BlankCheckValue(mrow.Item("lcd"))

                list.stringLT(telstr, ln + 6.6, Y + 5.45, 10, 1, 0.3)
                list.stringLT(telstr, ln + 9.4, Y + 8.25 + 5.2, 10, 1, 0.3)
                list.stringLT(telstr, ln + 8.8 + 10, Y + 8.25 + 5.2, 10, 1, 0.3)

                'センター直通TEL
                list.stringLT("0120-01-9625", ln + 6.4, Y + 9.35, 8, 1, 0.4)
                ' The same fixed text is drawn a second time at the right-hand position.
                list.stringLT("0120-01-9625", ln + 6.9 + 10, Y + 9.65, 8, 1.3, 0.3)
                '出荷日+29日発送
                wkdt = DateTime.Today.AddDays(29)
                ' Prints a two-digit year via Substring(2, 2) of the four-digit year, then a
                ' two-digit month and day, followed by 日迄.
                list.stringLT(wkdt.Year.ToString.Substring(2, 2) & "年" & wkdt.Month.ToString("00") & "月" & wkdt.Day.ToString("00") & "日迄", ln + 3.4, Y + 8.75, 7, 2.2, 0.4)
                list.stringLT(wkdt.Year.ToString.Substring(2, 2) & "年" & wkdt.Month.ToString("00") & "月" & wkdt.Day.ToString("00") & "日迄", ln + 3.5 + 10, Y + 8.37, 7, 1.3, 0.4)

                '電話番号
                list.stringLC("TEL." + BlankCheckValue(mrow.Item("todoke_tel")), ln + 11.5, Y + 0.7, 12, 3.5, 0.5)

                'お届け先郵便番号
                telstr = ""
                ' From here the right-hand block (x from 11.5) repeats the recipient and sender
                ' fields once each, with its own positions and heights.
                If BlankCheckValue(mrow.Item("todoke_zip")) = "" Then
                    telstr = ""
                Else
                    telstr = "〒" & Mid(BlankCheckValue(mrow.Item("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("todoke_zip")), 4)
                End If
                ' Left-centre alignment is used here instead of the left-top used by the
                ' multi-line fields.
                list.stringLC(telstr, ln + 11.5, Y + 1.1, 11, 3.5, 0.5)
                '届け先住所
                telstr = ""
                telstr = BlankCheckValue(mrow.Item("todoke_add1")) + vbCrLf + BlankCheckValue(mrow.Item("todoke_add2"))

                ' Both address lines are always joined with CRLF, so an empty second line still
                ' takes a line in the box.
                list.stringLT(telstr, ln + 11.5, Y + 1.5, 12, 3.5, 2)
                'お届け先会社
                telstr = ""
                telstr = BlankCheckValue(mrow.Item("todoke_name2"))
                list.stringLT(telstr, ln + 11.5, Y + 3.5, 12, 3.5, 0.6)
                'お届け先氏名
                telstr = ""
                telstr = BlankCheckValue(mrow.Item("todoke_name")) + " "
                Select Case BlankCheckValue(mrow.Item("todoke_keisyo"))
                    Case "001"
                        telstr = telstr & "様"
                    Case "002"
                        telstr = telstr & "御中"
                    Case "003"
                        telstr = telstr & "先生"
                    Case Else
                        telstr = telstr & "様"
                End Select
                list.stringLT(telstr, ln + 11.5, Y + 4.1, 12, 3.5, 0.6)

                '依頼人電話番号
                '折り返し電話番号

                telstr = ""
                ' The same sender selection as in the left-hand part, with the same handling of
                ' irai_print_kbn and of unequal IDs.
                If mrow.Item("irai_id").ToString = mrow.Item("todoke_id").ToString Then
                    Select Case mrow.Item("irai_print_kbn").ToString
                        Case "1"
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 11.9, Y + 4.8, 12, 2.2, 0.5)
                            '依頼人郵便番号
                            If BlankCheckValue(mrow.Item("irai_zip")) = "" Then
                                telstr = ""
                            Else
                                telstr = "〒" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 4)
                            End If
                            list.stringLT(telstr, ln + 14.3, Y + 4.8, 12, 1.2, 0.5)
                            '依頼人住所
                            telstr = BlankCheckValue(mrow.Item("irai_add1"))
                            If BlankCheckValue(mrow.Item("irai_add2")).ToString <> "" Then
                                telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("irai_add2"))
                            End If
                            If BlankCheckValue(mrow.Item("irai_name2")).ToString <> "" Then
                                ' With a company line the address box is 0.7 high; otherwise it is
                                ' 1.1.
                                list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 0.7)
                            Else
                                list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 1.1)
                            End If
                            '依頼人会社
                            telstr = BlankCheckValue(mrow.Item("irai_name2"))
                            list.stringLT(telstr, ln + 11.9, Y + 5.8, 11, 6, 0.4)
                            '依頼人氏名
                            telstr = BlankCheckValue(mrow.Item("irai_name")) + " "
                            Select Case BlankCheckValue(mrow.Item("irai_keisyo"))
                                Case "001"
                                    telstr = telstr & "様"
                                Case "002"
                                    telstr = telstr & "御中"
                                Case "003"
                                    telstr = telstr & "先生"
                                Case Else
                                    telstr = telstr & "様"
                            End Select
                            list.stringLT(telstr, ln + 11.9, Y + 6.2, 11, 6, 0.5)
                        ' Company data stands in as the sender, as in the left-hand part.
                        Case "2"
                            list.stringLT("TEL." + BlankCheckValue(mrow.Item("company_tel")), ln + 11.9, Y + 4.8, 12, 2.2, 0.5)
                            '依頼人郵便番号
                            If BlankCheckValue(mrow.Item("company_zip")) = "" Then
                                telstr = ""
                            Else
                                telstr = "〒" & Mid(BlankCheckValue(mrow.Item("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("company_zip")), 4)
                            End If
                            list.stringLT(telstr, ln + 14.3, Y + 4.8, 12, 1.2, 0.5)
                            '依頼人住所
                            telstr = BlankCheckValue(mrow.Item("company_add1"))
                            If BlankCheckValue(mrow.Item("company_add2")).ToString <> "" Then
                                telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("company_add2"))
                            End If
                            If BlankCheckValue(mrow.Item("company_name")).ToString <> "" Then
                                list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 0.7)
                            Else
                                list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 1.1)
                            End If

                            telstr = BlankCheckValue(mrow.Item("company_name"))
                            list.stringLT(telstr, ln + 11.9, Y + 5.8, 11, 6, 0.4)

                            telstr = BlankCheckValue(mrow.Item("daihyo_name")) + " "
                            list.stringLT(telstr, ln + 11.9, Y + 6.2, 11, 6, 0.5)

                    End Select
                Else
                    ' A different sender prints the irai_* fields unconditionally.
                    list.stringLT("TEL." + BlankCheckValue(mrow.Item("irai_tel")), ln + 11.9, Y + 4.8, 12, 2.2, 0.5)
                    '依頼人郵便番号
                    If BlankCheckValue(mrow.Item("irai_zip")) = "" Then
                        telstr = ""
                    Else
                        telstr = "〒" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(mrow.Item("irai_zip")), 4)
                    End If
                    list.stringLT(telstr, ln + 14.3, Y + 4.8, 12, 1.2, 0.5)
                    '依頼人住所
                    telstr = BlankCheckValue(mrow.Item("irai_add1"))
                    If BlankCheckValue(mrow.Item("irai_add2")).ToString <> "" Then
                        telstr = telstr + vbCrLf + BlankCheckValue(mrow.Item("irai_add2"))
                    End If
                    If BlankCheckValue(mrow.Item("irai_name2")).ToString <> "" Then
                        list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 0.7)
                    Else
                        list.stringLT(telstr, ln + 11.9, Y + 5.1, 11, 6, 1.1)
                    End If
                    '依頼人会社
                    telstr = BlankCheckValue(mrow.Item("irai_name2"))
                    list.stringLT(telstr, ln + 11.9, Y + 5.8, 11, 6, 0.4)
                    '依頼人氏名
                    telstr = BlankCheckValue(mrow.Item("irai_name")) + " "
                    Select Case BlankCheckValue(mrow.Item("irai_keisyo"))
                        Case "001"
                            telstr = telstr & "様"
                        Case "002"
                            telstr = telstr & "御中"
                        Case "003"
                            telstr = telstr & "先生"
                        Case Else
                            telstr = telstr & "様"
                    End Select
                    list.stringLT(telstr, ln + 11.9, Y + 6.2, 11, 6, 0.5)
                End If

                '商品名
                telstr = ""
                ' Rebuilds the same product text as above for the right-hand block, with the same
                ' flag and quantity rules.
                If mrow.Item("print_flg1").ToString = "1" Then
                    telstr = BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name1")) & IIf(BlankCheckValue(mrow.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su1"), TypeS.Num).ToString))
                End If
                If mrow.Item("print_flg2").ToString = "1" Then
                    If telstr <> "" Then telstr = telstr & vbCrLf
                    telstr = telstr + BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name2")) & IIf(BlankCheckValue(mrow.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su2"), TypeS.Num).ToString))
                End If
                If mrow.Item("print_flg3").ToString = "1" Then
                    If telstr <> "" Then telstr = telstr & vbCrLf
                    telstr = telstr + BlankCheckValue(BlankCheckValue(mrow.Item("syohin_name3")) & IIf(BlankCheckValue(mrow.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(mrow.Item("Syohin_su3"), TypeS.Num).ToString))
                End If
                ' Drawn in a 5.6-wide, 0.5-high box at 8 points, smaller than the left-hand copy.
                list.stringLT(telstr, ln + 11.9, Y + 6.7, 8, 5.6, 0.5)
                '摘要印字
                telstr = ""
                If mrow.Item("tekiyo_print_kbn").ToString = "1" Then
                    telstr = BlankCheckValue(mrow.Item("tekiyo"))
                    list.stringLT(telstr, ln + 11.9, Y + 7.2, 8, 5.6, 0.2)
                End If
                '熨斗印字
                telstr = ""
                If mrow.Item("nosi_print_kbn").ToString = "1" Then
                    telstr = BlankCheckValue(mrow.Item("nosi"))
                    list.stringLT(telstr, ln + 11.9, Y + 7.4, 8, 5.6, 0.2)
                End If
                ''送り状番号
                If ek <> "" Then
                    ' Prints the same 4-4-4 grouping as on the left. ek was set earlier for this
                    ' row, so the same 12-character rule applies.
                    list.stringLC(ek.Substring(0, 4) & "-" & ek.Substring(4, 4) & "-" & ek.Substring(8, 4), ln + 17.6, Y + 0.2, 10, 2.3, 0.5)
                    Dim st As GcBarCode = New GcBarCode
                    st.Type = ValueType.BarType.Code39
                    ''特殊変換 20190911 ヤマト殿より修正依頼
                    st.Value = "a" & mrow.Item("toiawase").ToString & "a"

                    st.Unit = ValueType.Unit.Millimeter
                    st.CheckDigit = False
                    Dim msgfont As Font = New Font("Courier New", 7)
                    st.MessageFont = msgfont
                    Dim mt As Image = st.CreateMetafile
                    ' The second Code39 copy is placed 151 mm across, at the same height as the
                    ' first, and drawn 14 mm tall instead of 13.
                    e.Graphics.DrawImage(mt, Convert.ToSingle(ln * 10 + 151 + leftmargin), Convert.ToSingle(Y * 10 + 78 + topmargin), CDec(53), CDec(14))
                    mt.Dispose()
                    st.Dispose()
                    msgfont.Dispose()
                End If
                '送り状発行日付
                If mrow.Item("ukedt_print_kbn").ToString = "1" Then
                    ' Only the issue date is repeated on the right, with the same padding rules as
                    ' the left-hand copies.
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), ln + 6.8 + 10, Y + 1.4, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_mm")).ToString.PadLeft(2, " "c), ln + 7.8 + 10, Y + 1.4, 11, 0.5, 0.5)
                    list.stringLT(BlankCheckValue(mrow.Item("ukedt_dd")).ToString.PadLeft(2, " "c), ln + 8.8 + 10, Y + 1.4, 11, 0.5, 0.5)
                End If
                '配達指定日付
                If mrow.Item("haitatu_print_kbn").ToString = "1" Then
                    ' The same null test as the left-hand part. A null date skips the right-hand
                    ' month and day.
                    If mrow.Item("kibo_dt").ToString <> Nothing Then
                        wkdt = Convert.ToDateTime(mrow.Item("kibo_dt"))
                        list.stringLT(wkdt.Month.ToString("00"), ln + 7.3 + 10, Y + 1.8, 11, 0.5, 0.5)
                        list.stringLT(wkdt.Day.ToString("00"), ln + 8.3 + 10, Y + 1.8, 11, 0.5, 0.5)
                    End If
                End If
                '配達指定時間
                If mrow.Item("kibo_jikan").ToString <> Nothing Then
                    ' The same hour-code bands as the left-hand part, drawn once in the right-hand
                    ' block.
                    If IsNumeric(mrow.Item("kibo_jikan").ToString) = True Then
                        jikan_wk = Int(mrow.Item("kibo_jikan").ToString)

                        If jikan_wk >= 1 AndAlso jikan_wk <= 11 Then
                            list.stringLT("午前中", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        ElseIf jikan_wk >= 12 AndAlso jikan_wk <= 13 Then
                            ' Values 12 and 13 jump past the right-hand time text as well.
                            GoTo GN_ULA_99999

                        ElseIf jikan_wk >= 14 AndAlso jikan_wk <= 15 Then
                            list.stringLT("14～16時", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        ElseIf jikan_wk >= 16 AndAlso jikan_wk <= 17 Then
                            list.stringLT("16～18時", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        ElseIf jikan_wk >= 18 AndAlso jikan_wk <= 19 Then
                            list.stringLT("18～20時", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        ElseIf jikan_wk >= 20 AndAlso jikan_wk <= 21 Then
                            list.stringLT("19～21時", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        Else
                            list.stringLT("指定なし", ln + 7.3 + 10, Y + 2.15, 11, 2.2, 0.5)

                        End If
                    End If

                End If
' Target of the jump above. The right-hand cool marks follow it.
GN_ULA_99999:


                '冷蔵・冷凍区分
                Select Case mrow.Item("cool_kbn").ToString
                    ' The right-hand pass draws each cool mark at three smaller places: both lower
                    ' copies and the top right.
                    Case "1"
                        list.wakufill(ln + 4.6, Y + 9.3, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", ln + 4.5, Y + 9.3, 1, 0.4, 10)
                        list.wakufill(ln + 3.8 + 10, Y + 9.3, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", ln + 3.7 + 10, Y + 9.3, 1, 0.4, 10)
                        list.wakufill(ln + 14.8, Y + 0.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", ln + 14.7, Y + 0.2, 1, 0.4, 10)
                    Case "2"
                        list.wakufill(ln + 4.6, Y + 9.3, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", ln + 4.5, Y + 9.3, 1, 0.4, 10)
                        list.wakufill(ln + 3.8 + 10, Y + 9.3, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", ln + 3.7 + 10, Y + 9.3, 1, 0.4, 10)
                        list.wakufill(ln + 14.8, Y + 0.2, 0.8, 0.4)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", ln + 14.7, Y + 0.2, 1, 0.4, 10)
                End Select
                '個口数・総口数
                telstr = ""
                ' lcd is printed once more in the right-hand block.
                telstr = BlankCheckValue(mrow.Item("lcd"))
                ' The right-hand copy uses 7 points instead of the 10 used on the left.
                list.stringLT(telstr, ln + 18.8, Y + 2.55, 7, 1, 0.3)

                '折り返し電話番号（ｿｰﾀｰ番号）
                list.stringLT("0120-01-9625", ln + 12.9, Y + 8.05, 8, 2.2, 0.4)
                '日付欄固定出力
                Try
                    ' Draws every cached fixb2print.xml item on each label, offset by the label
                    ' origin ln and Y. An empty list draws nothing.
                    If fixprintdata.Count > 0 Then
                        For Each ptarry As String() In fixprintdata
                            Dim sx As Decimal = 0
                            Dim sy As Decimal = 0
                            Dim ex As Decimal = 0
                            Dim ey As Decimal = 0
                            Dim lw As Decimal
                            ' syurui is matched without regard to case. Items with any other type
                            ' are skipped.
                            Select Case ptarry(7).ToUpper
                                Case "LINE"
                                    Try

                                        ' LINE draws from (x, y) to (x1, y1) with width wid. A
                                        ' value that fails to convert skips only this item,
                                        ' because of its own Try.
                                        sx = Convert.ToDecimal(ptarry(1))
                                        sx = ln + sx
                                        ex = Convert.ToDecimal(ptarry(3))
                                        ex = ln + ex
                                        sy = Convert.ToDecimal(ptarry(2))
                                        sy = Y + sy
                                        ey = Convert.ToDecimal(ptarry(4))
                                        ey = Y + ey
                                        lw = Convert.ToDouble(ptarry(5))
                                        list.line(sx, sy, ex, ey, lw)
                                    Catch ex2 As Exception

                                    End Try

                                ' PIE passes the same four coordinates and wid to list.pie.
                                Case "PIE"
                                    Try

                                        sx = Convert.ToDecimal(ptarry(1))
                                        sx = ln + sx
                                        ex = Convert.ToDecimal(ptarry(3))
                                        ex = ln + ex
                                        sy = Convert.ToDecimal(ptarry(2))
                                        sy = Y + sy
                                        ey = Convert.ToDecimal(ptarry(4))
                                        ey = Y + ey
                                        lw = Convert.ToDouble(ptarry(5))
                                        list.pie(sx, sy, ex, ey, lw)
                                    Catch ex2 As Exception

                                    End Try
                                ' MOJI draws the text moji at (x, y) in size mojisize. Its x1 and
                                ' y1 are not used.
                                Case "MOJI"
                                    Try

                                        sx = Convert.ToDecimal(ptarry(1))
                                        sx = ln + sx
                                        sy = Convert.ToDecimal(ptarry(2))
                                        sy = Y + sy

                                        ' An empty wid draws the text with a 0 by 0 box. Otherwise
                                        ' wid and heig give the box size.
                                        If ptarry(5) = "" Then
                                            list.stringLT(ptarry(8), sx, sy, Convert.ToDecimal(ptarry(9)), 0, 0)
                                        Else
                                            list.stringLT(ptarry(8), sx, sy, Convert.ToDecimal(ptarry(9)), ptarry(5), ptarry(6))
                                        End If
                                    Catch ex2 As Exception

                                    End Try

                            End Select
                        Next
                    End If
                Catch exa As Exception

                End Try

            Else
                'すでに印字が終了している場合は終了
                Exit For
            End If
            ' After the first row Gcnt reaches 2, which exceeds il_totalpage 1, so Y does not move
            ' and the next iteration exits the loop.
            Gcnt += 1
            If Gcnt <= il_totalpage Then
                Y = Y + hy    'ラベルの大きさで調整
            End If

            ' key advances only for a drawn row, because the Exit For happens before this line.
            ' After this page, key points at the next page's row.
            key = key + 1

        Next

        ' More rows remain. For example, with 3 rows, printing row 1 leaves key 2, which is at
        ' most 2, so another page follows.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            ' During preview, key is the first row of the coming page and becomes the pageStartKey
            ' entry for that page.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            ' Outside preview, the print continues unless a page range has passed ToPage. For
            ' example, with FromPage 2 and ToPage 3, il_page goes 2, then 3 (continue), then 4,
            ' which stops after page 3.
            If pagePreViewFlg = False Then
                ' Clearing printStart stops the FromPage jump from firing again on the following
                ' pages of this job.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' Ends a page-range job early and resets key, the counters and printStart, so
                    ' the next job starts from row 0.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' The last row has been drawn. The state resets for the next job, and il_totalpage
            ' keeps the final il_page value.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Once any job runs to its last row, later jobs stop recording pageStartKey. From then
            ' on, page ranges are limited by ToPage as well.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
