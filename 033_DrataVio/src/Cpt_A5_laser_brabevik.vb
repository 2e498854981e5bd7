' Prints A5 delivery-slip pages, one data row per page, through a PrintDocument whose PrintPage
' handler draws frame images, text, barcodes and optional fixed items in millimetre units.
' ue_query must run first. It stores the position margins and fills the shared DataSet, either
' from three literal rows when test_flg is set or from joined order rows filtered to the current
' database login and document type. It also loads fixed drawing items from an XML file beside the
' executable. Each PrintPage call then draws the row at index key, advances key and reports
' whether rows remain. During the first complete pass pagePreViewFlg is True and each page's start
' row is recorded, so a later page-range print can jump straight to the FromPage row and stop
' after ToPage.
Imports System.Drawing.Printing
Imports cmn

''' <summary>
''' Derives from Component so it can sit on a designer surface. The PrintDocument it owns is created
''' in InitializeComponent, so every constructor path has to reach the parameterless New before pd
''' is used.
''' </summary>
Public Class Cpt_A5_laser_brabevik
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to this class's parameterless constructor first, so pd already exists when the
        ' component is registered with the container.
        MyClass.New()

        'コンポーネント デザイナのサポートに必要です。
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'コンポーネント デザイナのサポートに必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer-held components are released only on an explicit Dispose call (disposing
            ' True). The Finally makes the base Component cleanup run even if that release throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument()
    End Sub

#End Region
    ''' <summary>
    ''' WithEvents lets the Handles clause on pd_PrintPage attach to this document. Callers start
    ''' preview or printing through pd, and every page request lands in pd_PrintPage.
    ''' </summary>
    Public WithEvents pd As PrintDocument
    ''' <summary>
    ''' Result set shared by both methods: ue_query clears and refills it, and pd_PrintPage reads
    ''' ds.Tables(0) row by row using key as the index.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index in Tables(0) of the next row to print. It starts at 0, goes up by one per printed
    ''' page, and is reset to 0 whenever a job reaches its end.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number. It is incremented for each further page and set from FromPage when a
    ''' page range starts mid-document. After a completed job it is reset to 1.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and to the final il_page value when a job finishes, so
    ''' it holds a page count only after a job has ended.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Holds one entry per page: the row index that page starts at. It is filled only while
    ''' pagePreViewFlg is True. Because a page prints one row, five rows give the entries 0, 1, 2,
    ''' 3, 4.
    ''' </summary>
    Dim pageStartKey As New ArrayList

    ''' <summary>
    ''' Starts True and is switched to False when a job prints its last row. The first complete run
    ''' therefore acts as the preview, and later runs act as real prints that honour FromPage and
    ''' ToPage.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True    '印刷時にプレビューを表示するか否か
    ''' <summary>
    ''' True only on the first page of a job. A page-range start can jump key to the recorded
    ''' FromPage row only at that point.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer

    ''' <summary>
    ''' Position offsets in millimetres. They are added as they stand to every DrawImage position
    ''' and passed to the drawing helper divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0 '印刷位置±調整 20190218
    Public topmargin As Decimal = 0 '印刷位置±調整 20190218

    ''' <summary>
    ''' Fixed drawing items read from the XML file, one String(9) per item. The slots hold, in
    ''' order, prtno, x, y, x1, y1, wid, heig, syurui, moji and mojisize. pd_PrintPage draws them on
    ''' every page.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Prepares a print job by setting the margins, refilling ds and reloading the fixed items. It
    ''' has to be called before pd starts printing, because pd_PrintPage uses ds.Tables(0) and
    ''' fixprintdata exactly as this method leaves them.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        '印刷位置±調整 20190218

        leftmargin = leftm
        ' The margins are stored on the instance because pd_PrintPage, not this method, applies
        ' them when each page is drawn.
        topmargin = topm


        Dim SQLSTR As String = ""
        ' Removes rows left from an earlier call, so an old query's pages are not printed again.
        ds.Clear()

        'test印刷の場合は、ダミーデータをUNION ALLで作成
        If test_flg Then

            ' Each of the three SELECTs takes the company columns from the m_company row for
            ' ClsGloval.gs_company and fills everything else with literals. If no such company row
            ' exists the result is empty, and the job prints one page holding only the frame
            ' images.
            SQLSTR = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' First sample row: sorting code 'XXXXXXX', whose six characters after the first are
            ' 'XXXXXX'. The page therefore shows the '00' barcode and an 'X' mark. cool_kbn '0'
            ' draws no cool label, and time code 10 prints the morning slot.
            SQLSTR = SQLSTR + "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLSTR = SQLSTR + "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLSTR = SQLSTR + "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLSTR = SQLSTR + "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLSTR = SQLSTR + "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLSTR = SQLSTR + "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            SQLSTR = SQLSTR + "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name,  " & vbCrLf
            SQLSTR = SQLSTR + "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " & vbCrLf
            SQLSTR = SQLSTR + " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal. gs_dentype is treated the same way in the real query.
            SQLSTR = SQLSTR + " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            SQLSTR = SQLSTR + "UNION ALL " & vbCrLf
            SQLSTR = SQLSTR + "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Second sample row: quantities of 1, time code 20 and cool_kbn '1'. Its sorting code
            ' '9993999' yields the middle pair '39', which is not above 39, so the 'A' mark
            ' prints.
            SQLSTR = SQLSTR + "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLSTR = SQLSTR + "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLSTR = SQLSTR + "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLSTR = SQLSTR + "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLSTR = SQLSTR + "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLSTR = SQLSTR + "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name,  " & vbCrLf
            SQLSTR = SQLSTR + "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " & vbCrLf
            SQLSTR = SQLSTR + " From m_company "
            SQLSTR = SQLSTR + " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            SQLSTR = SQLSTR + "UNION ALL " & vbCrLf
            SQLSTR = SQLSTR + "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Third sample row: time code 18 and cool_kbn '2'. haso_print_kbn 1 puts the
            ' company-info frame in place of the third copies. Sorting code '9994099' yields the
            ' middle pair '40', which is above 39 and selects the 'B' mark.
            SQLSTR = SQLSTR + "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLSTR = SQLSTR + "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLSTR = SQLSTR + "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLSTR = SQLSTR + "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            SQLSTR = SQLSTR + "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLSTR = SQLSTR + "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLSTR = SQLSTR + "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            SQLSTR = SQLSTR + "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name,  " & vbCrLf
            SQLSTR = SQLSTR + "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " & vbCrLf
            SQLSTR = SQLSTR + " From m_company "
            SQLSTR = SQLSTR + " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Real data: one row per entry in the first table of the FROM clause that belongs to
            ' the current login (SYSTEM_USER) and the document type. That table is joined by
            ' company, Denno and registration date to Buy for the sender. It is joined to
            ' Buy_detail, also by row_no, for the recipient and up to three items.
            SQLSTR = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            SQLSTR = SQLSTR + "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            SQLSTR = SQLSTR + "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            SQLSTR = SQLSTR + "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            SQLSTR = SQLSTR + "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Address parts 1 and 2 are concatenated through ISNULL, so one missing part does not
            ' turn the whole irai_add1 into NULL. Part 3 becomes irai_add2, matching the two-line
            ' address block printed on the page.
            SQLSTR = SQLSTR + "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            SQLSTR = SQLSTR + "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            SQLSTR = SQLSTR + "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            SQLSTR = SQLSTR + "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' print_flg2 and print_flg3 default to '0' when the slot has no product match, so
            ' empty slots are skipped. print_flg1 has no default; a NULL there prints nothing
            ' because its ToString is empty, not '1'.
            SQLSTR = SQLSTR + "Buy_detail.syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            SQLSTR = SQLSTR + "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' Each weight column is the quantity multiplied by the product's unit weight, with
            ' NULLs counted as 0. For example, 3 units of 2.5 give 7.5. A result of 0 suppresses
            ' the weight suffix on the page.
            SQLSTR = SQLSTR + "ISNULL(Buy_detail.Syohin_su1, 0) * ISNULL(syohin1.juryo, 0) syohin1_juryo, " & vbCrLf
            SQLSTR = SQLSTR + "ISNULL(Buy_detail.Syohin_su2, 0) * ISNULL(syohin2.juryo, 0) syohin2_juryo, " & vbCrLf
            SQLSTR = SQLSTR + "ISNULL(Buy_detail.Syohin_su3, 0) * ISNULL(syohin3.juryo, 0) syohin3_juryo " & vbCrLf
            ' Every join is LEFT OUTER, so a first-table row with no matching header or detail
            ' still yields a row, with NULL fields instead of being dropped.
            SQLSTR = SQLSTR + "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            SQLSTR = SQLSTR + "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            SQLSTR = SQLSTR + "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            SQLSTR = SQLSTR + "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            SQLSTR = SQLSTR + "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            SQLSTR = SQLSTR + "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            SQLSTR = SQLSTR + "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            SQLSTR = SQLSTR + "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            SQLSTR = SQLSTR + "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            SQLSTR = SQLSTR + "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added with a comma (a cross join) and limited to one company_cd in
            ' WHERE. This attaches the same company columns to every row.
            SQLSTR = SQLSTR + "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            SQLSTR = SQLSTR + "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            SQLSTR = SQLSTR + "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' Rows come back in auto_no order, and that order is the page order, because page n
            ' prints row n-1.
            SQLSTR = SQLSTR + "ORDER BY KronekoB2.auto_no"

        End If

        ' The fixed items are reloaded only when the select reports success. If the XML file is
        ' missing, fixprintdata keeps whatever an earlier call left in it.
        If MySqlSelect(SQLSTR, ds, True) Then


            Try
                '固定項目を印刷する為のXMLデータを読み込む
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                    ' Cleared only once the file is known to exist, so the list holds items from
                    ' this reading of the file only.
                    fixprintdata.Clear()
                    Dim dsx As New DataSet
                    dsx = New DataSet
                    dsx.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")

                    If dsx.Tables.Count > 0 Then

                        For Each r As DataRow In dsx.Tables(0).Rows
                            ' Only items numbered 151 are kept. If a row lacks any of the ten
                            ' named columns, Item throws and the Catch below ends the scan; items
                            ' already added stay in the list.
                            If BlankCheckValue(r.Item("prtno")).ToString = "151" Then
                                Dim tmp(9) As String
                                tmp(0) = BlankCheckValue(r.Item("prtno")).ToString
                                tmp(1) = BlankCheckValue(r.Item("x")).ToString
                                tmp(2) = BlankCheckValue(r.Item("y")).ToString
                                tmp(3) = BlankCheckValue(r.Item("x1")).ToString
                                tmp(4) = BlankCheckValue(r.Item("y1")).ToString
                                tmp(5) = BlankCheckValue(r.Item("wid")).ToString
                                tmp(6) = BlankCheckValue(r.Item("heig")).ToString
                                tmp(7) = BlankCheckValue(r.Item("syurui")).ToString
                                tmp(8) = BlankCheckValue(r.Item("moji")).ToString
                                tmp(9) = BlankCheckValue(r.Item("mojisize")).ToString
                                fixprintdata.Add(tmp)
                            End If
                        Next r

                    End If
                    dsx.Dispose()
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Draws one page per call. The frames come first. Then the row at index key fills the
    ''' upper-left section, a copy 7.4 to 7.9 units lower, and, unless haso_print_kbn is '1', a
    ''' third copy shifted 9 to 10 units right. The upper-right section (x from about 11.4) gets one
    ''' more set. Finally key advances and HasMorePages tells PrintDocument whether to call again.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' On the very first preview page, start row 0 is recorded, so index n of pageStartKey is
        ' the start row of page n+1.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' Jumps only on the first call of a job that prints a page range starting after page 1.
        ' For example, after a preview of five rows, FromPage 3 reads pageStartKey(2) = 2.
        ' pageStartKey must already hold that entry from an earlier preview pass.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            key = CInt(pageStartKey.Item(e.PageSettings.PrinterSettings.FromPage - 1))

            'PrintPageがキックされる件数で印字位置を制御させているため、開始ページからの印刷でも同じにしておく
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' From here on every Graphics position and size is in millimetres, so the 210 x 148 frame
        ' matches an A5 sheet laid landscape.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter

        Dim lc_class01 As New cmn.c_listdraw
        ' A new helper is bound to each page's event arguments and draws through that page's
        ' Graphics.
        lc_class01.list = e

        Dim font_type As String = "ＭＳ ゴシック"
        ' The font name is read from the okuri_font key of the OKURIJOU section. If it comes back
        ' empty, the default named above is restored before the helper is set.
        GetIniFile("OKURIJOU", "okuri_font", font_type)
        If font_type = "" Then
            font_type = "ＭＳ ゴシック"
        End If
        lc_class01.SetFontType(font_type)

        Dim kensaku As String = ""
        Dim kensaku1 As String = ""

        '記載位置調整（ミリ単位）
        Dim adjustY As Decimal = topmargin
        Dim adjustX As Decimal = leftmargin

        ' DrawImage calls scale addX and addY by 10 before adding millimetres, so helper
        ' coordinates are in tens of millimetres. The margins are scaled to match. For example, a
        ' topmargin of 5 moves each image 5 mm but is passed to setmargin as 0.5.
        adjustY = adjustY / 10
        adjustX = adjustX / 10

        lc_class01.setmargin(adjustX, adjustY)


        Dim Hasitaname_soulv As Decimal = 9.9
        ' Base offsets for the whole layout. With addY 0.5, helper positions start 0.5 down and
        ' images start 5 mm down, before the 4 mm that several of them subtract.
        Dim base_indexY As Decimal = 0.5                  'index增加時のy軸の増分を入れる
        Dim base_indexX As Decimal = 0.0                  'index増加時のx軸の増分を入れる



        Dim idx As Integer = 1
        Dim addX As Decimal = base_indexX
        Dim addY As Decimal = base_indexY
        ' Reset on every page; only the job-end branch stores the real page count.
        il_totalpage = 1

        '###def 20181122 v0.24 ↓
        e.Graphics.DrawImage(My.Resources.FrameHatsuLaserPrint, CType(((addX * CType(10.0, Decimal)) + leftmargin), Single), CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)), Single), CType(210, Single), CType(148, Single))
        ' The preceding line draws the 210 x 148 full-page frame at x = leftmargin and y = 0.5*10
        ' + topmargin - 4, which is 1 mm with zero margins. This line adds a 99.5 x 48 frame 10 mm
        ' right and 95 mm lower, at (10, 96) mm with zero margins.
        e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, CType((((addX * CType(10.0, Decimal)) + leftmargin) + CType(10, Decimal)), Single), CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)) + CType(95, Decimal), Single), CType(99.5, Single), CType(48, Single))

        ' Logo drawn 31.5 mm inside that lower-left frame, at x = 41.5 mm with zero margins. A
        ' second copy goes into the lower-right area only when haso_print_kbn is not '1'.
        e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, CType((((addX * CType(10.0, Decimal)) + leftmargin) + CType(10, Decimal)), Single) + 31.5F, CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)) + CType(95, Decimal), Single), 9.0F, 4.0F)

        '###def 20181122 v0.24 ↑

        Dim i As Integer = 0
        Dim pgcnt As Integer = 1
        ' Although written as a loop from key, the body always ends in Exit For, so at most one
        ' row (the one at key) is drawn per page. With no rows left, only the frames drawn above
        ' appear.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim R As DataRow = ds.Tables(0).Rows(i)

            ' haso_print_kbn '1' fills the lower-right area with a company-info frame and the
            ' company's name, address and phone. Any other value draws the recipient-copy frame
            ' there and turns on the third copies of the fields below.
            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightLaser, CType(((addX * CType(10.0, Decimal)) + leftmargin), Single) + 110.5F, CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)) + CType(95, Decimal), Single), CType(90, Single), CType(48, Single))

                If BlankCheckValue(R("company_name")).ToString <> "" Then
                    ' The company name is preferred; daihyo_name is used only when that name is
                    ' empty.
                    lc_class01.stringLT(BlankCheckValue(R("company_name")).ToString, addX + 13, addY + 10, 12, 4, CType(0.7, Decimal))

                Else
                    lc_class01.stringLT(BlankCheckValue(R("daihyo_name")).ToString, addX + 13, addY + 10, 12, 4, CType(0.7, Decimal))

                End If

                ' The two company address lines are joined with a line break so they print as one
                ' two-line block under the name.
                lc_class01.stringLT(BlankCheckValue(R("company_add1")).ToString & vbNewLine & BlankCheckValue(R("company_add2")).ToString, addX + 13, addY + 10.8, 12, 5, 1.5)
                lc_class01.stringLT(BlankCheckValue(R("company_tel")).ToString, addX + 13, addY + 11.9, 12, 4, CType(0.7, Decimal))

            Else
                ' Recipient-copy frame at the same place and size as the company-info frame: 110.5
                ' mm right of the left margin and 96 mm down with zero margins.
                e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeLaser, CType(((addX * CType(10.0, Decimal)) + leftmargin), Single) + 110.5F, CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)) + CType(95, Decimal), Single), CType(90, Single), CType(48, Single))

                e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, CType((((addX * CType(10.0, Decimal)) + leftmargin) + CType(10, Decimal)), Single) + 131.0F, CType((((addY * CType(10.0, Decimal)) + topmargin) - CType(4, Decimal)) + CType(95, Decimal), Single), 9.0F, 4.0F)

            End If

            Dim togString As String
            ' The sorting code becomes togString, the six characters from the second one onward,
            ' for example '9993999' gives '993999'. An empty code skips the whole barcode block.
            ' Substring needs the code to have at least seven characters.
            If BlankCheckValue(R.Item("siwake_cd").ToString) = "" Then
                togString = ""
            Else
                togString = R.Item("siwake_cd").ToString.Substring(1, 6)
            End If

            Dim togString1 As String
            Dim togString2 As String
            Dim togString3 As String
            Dim toiaString As String
            Dim toiawaseString As String
            Dim Firstday As DateTime

            ' The sorting barcode is built, rendered to a metafile and disposed on every page. Its
            ' BarSize of 30 x 12.3 equals the size used when the image is drawn below.
            If togString <> "" Then
                '###定数によるバーコードの生成...
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode

                barcode.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)

                barcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(CType(30.0, Single), CType(12.3, Single))
                barcode.CheckDigit = True
                barcode.Message = False
                '################汎用以外のunknownコードデフォルトは”００”
                If togString = "XXXXXX" Then
                    ' A code made of 'X' characters is encoded as '00'. Any other code gets a '0'
                    ' added at both ends, so '993999' becomes '09939990'.
                    barcode.Value = "00"
                Else
                    '###先頭に”０”でパディング　末尾に”０”付加
                    barcode.Value = "0" & togString & "0"
                End If

                '###バーコードの描画
                Dim barimage As Image = barcode.CreateMetafile
                ' Drawn 12 mm right of the left margin and 0.8 mm above the 5 mm base offset, at
                ' (12, 4.2) mm with zero margins.
                e.Graphics.DrawImage(barimage, CType(((addX * CType(10.0, Decimal)) + leftmargin + 12), Single), CType(((addY * CType(10.0, Decimal)) + topmargin), Single) - 0.8F, 30, 12.3F)
                barimage.Dispose()
                barcode.Dispose()

                ' The six characters print as three hyphenated pairs, so '993999' prints as
                ' '99-39-99'. The middle pair also decides the letter mark below.
                togString1 = togString.Substring(0, 2)
                togString2 = togString.Substring(2, 2)
                togString3 = togString.Substring(4, 2)
                lc_class01.stringLT(togString1 & "-" & togString2 & "-" & togString3, addX + 4.5, addY + 0.2, 26, 3.8, CType(1.2, Decimal))

                lc_class01.line(addX + 4.5, addY + 1.1, addX + 4.5 + 4, addY + 1.1, 0.5)

                ' For the 'XXXXXX' code an 'X' goes where the letter mark sits, and the jump skips
                ' the numeric A/B test.
                If togString = "XXXXXX" Then
                    lc_class01.stringLT("X", addX + 8.6, addY + 0.2, 26, 0.7, CType(1.2, Decimal))
                    GoTo destiny1_List0
                End If

                ' A middle pair above 39 prints a small square plus 'B'; otherwise 'A' prints. So
                ' '40' gives B and '39' gives A.
                If Convert.ToInt64(BlankCheckValue(togString2, TypeS.Num)) > 39 Then



                    lc_class01.stringLT("■", addX + 8.35, addY + 0.8, 9, 0.6, CType(0.4, Decimal))
                    lc_class01.stringLT("B", addX + 8.6, addY + 0.2, 26, 0.7, CType(1.2, Decimal))

                Else

                    lc_class01.stringLT("A", addX + 8.6, addY + 0.2, 26, 0.7, CType(1.2, Decimal))

                End If
destiny1_List0:
            End If

            toiaString = ""


            ' Recipient phone printed in the upper-left section and again 7.9 units lower. When
            ' haso_print_kbn is not '1', a third copy goes 10 units right of the lower one. The
            ' same three-place pattern, with slightly different offsets, repeats for most fields
            ' below.
            lc_class01.stringLT("TEL." + BlankCheckValue(R("todoke_tel")), addX + 1.6, addY + 1.7, 12, 3.5, CType(0.5, Decimal))
            lc_class01.stringLT("TEL." + BlankCheckValue(R("todoke_tel")), addX + 1.6, addY + 1.7 + 7.9, 10, 3.5, CType(0.5, Decimal))

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT("TEL." + BlankCheckValue(R("todoke_tel")), addX + 1.6 + CType(10.0, Decimal), addY + 1.7 + 7.9, 10, 3.5, CType(0.5, Decimal))

            End If

            ' A seven-digit postal code is split after its third digit, so '9999999' becomes
            ' '〒999-9999'. An empty code prints an empty string rather than a lone postal mark.
            If BlankCheckValue(R("todoke_zip")) = "" Then
                toiaString = ""
            Else
                toiaString = "〒" & Mid(CType(BlankCheckValue(R("todoke_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("todoke_zip")), String), 4)

            End If
            lc_class01.stringLT(toiaString, addX + 5.7, addY + 1.7, 12, 2, CType(0.5, Decimal))
            lc_class01.stringLT(toiaString, addX + 5.7, addY + 1.7 + 7.9, 10, 2, CType(0.5, Decimal))

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT(toiaString, addX + 5.7 + CType(9.3, Decimal), addY + 1.7 + 7.9, 10, 2, CType(0.5, Decimal))

            End If
            ' Recipient address parts 1 and 2 are joined with a line break so both lines print in
            ' one block.
            toiaString = CType(BlankCheckValue(R("todoke_add1")) + vbNewLine + BlankCheckValue(R("todoke_add2")), String)
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 2.1, 12, 7, CType(1, Decimal))
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 2.1 + 7.9, 10, 7, 0.8)

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT(toiaString, addX + 1.6 + CType(10.0, Decimal), addY + 2.1 + 7.9, 10, 6, 0.8)

            End If
            toiaString = CType(BlankCheckValue(R("todoke_name2")), String)
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 3.1, 11, 7, 0.5)
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 2.9 + 7.9, 10, 7, 0.4)

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT(toiaString, addX + 1.6 + CType(10.0, Decimal), addY + 2.9 + 7.9, 10, 6, 0.4)

            End If
            toiaString = CType(BlankCheckValue(R("todoke_name")) + " ", String)
            Select Case BlankCheckValue(R("todoke_keisyo"))
                Case "001"
                    toiaString = toiaString & "様"
                Case "002"
                    toiaString = toiaString & "御中"
                Case "003"
                    toiaString = toiaString & "先生"
                Case Else
                    toiaString = toiaString & "様"
            End Select
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 3.6, 12, 7, CType(0.5, Decimal))
            lc_class01.stringLT(toiaString, addX + 1.6, addY + 3.3 + 7.9, 10, 7, CType(0.5, Decimal))

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT(toiaString, addX + 1.6 + CType(10.0, Decimal), addY + 3.3 + 7.9, 10, 6, CType(0.5, Decimal))

            End If
            toiaString = ""
            ' Sender block. When sender and recipient are the same customer, irai_print_kbn picks
            ' the source: '1' prints the sender's own data, '2' prints the company's data, and
            ' anything else leaves the block blank. Different customers always print the sender's
            ' data.
            If R("irai_id").ToString = R("todoke_id").ToString Then

                Select Case R("irai_print_kbn").ToString
                    Case "1"
                        lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9, addY + 4.2, 10, 2.2, CType(0.3, Decimal))

                        lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9, addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))
                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9 + CType(10.0, Decimal), addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))
                        End If

                        If BlankCheckValue(R("irai_zip")) = "" Then
                            toiaString = ""
                        Else
                            toiaString = "〒" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 4)

                        End If
                        lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2, 10, 1.2, CType(0.3, Decimal))
                        lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))
                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 5.4 + CType(9, Decimal), addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))
                        End If
                        toiaString = CType(BlankCheckValue(R("irai_add1")) + vbNewLine + BlankCheckValue(R("irai_add2")), String)

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5, 10, 5, CType(0.6, Decimal))
                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5 + 7.4, 10, 7, CType(0.6, Decimal))

                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 4.5 + 7.4, 10, 6, CType(0.6, Decimal))

                        End If

                        toiaString = CType(BlankCheckValue(R("irai_name2")), String)
                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1, 10, 5, CType(0.3, Decimal))
                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1 + 7.4, 10, 7, CType(0.3, Decimal))

                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.1 + 7.4, 10, 6, CType(0.3, Decimal))

                        End If

                        toiaString = CType(BlankCheckValue(R("irai_name")) + " ", String)
                        Select Case BlankCheckValue(R("irai_keisyo"))
                            Case "001"
                                toiaString = toiaString & "様"
                            Case "002"
                                toiaString = toiaString & "御中"
                            Case "003"
                                toiaString = toiaString & "先生"
                            Case Else
                                toiaString = toiaString & "様"
                        End Select

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4, 10, 5, CType(0.3, Decimal))
                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4 + 7.4, 10, 7, CType(0.3, Decimal))
                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.4 + 7.4, 10, 6, CType(0.3, Decimal))

                        End If
                    ' Company variant: company_name takes the place of irai_name2, and daihyo_name
                    ' takes the place of the named person, with no honorific added.
                    Case "2"
                        lc_class01.stringLT("TEL." + BlankCheckValue(R("company_tel")), addX + 1.9, addY + 4.2, 10, 2.2, CType(0.3, Decimal))

                        lc_class01.stringLT("TEL." + BlankCheckValue(R("company_tel")), addX + 1.9, addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))
                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT("TEL." + BlankCheckValue(R("company_tel")), addX + 1.9 + CType(10.0, Decimal), addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))

                        End If

                        If BlankCheckValue(R("company_zip")) = "" Then
                            toiaString = ""
                        Else
                            toiaString = "〒" & Mid(CType(BlankCheckValue(R("company_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("company_zip")), String), 4)

                        End If
                        lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2, 10, 1.2, CType(0.3, Decimal))
                        lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))

                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 5.4 + CType(9, Decimal), addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))

                        End If

                        toiaString = CType(BlankCheckValue(R("company_add1")) + vbNewLine + BlankCheckValue(R("company_add2")), String)

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5, 10, 5, CType(0.6, Decimal))

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5 + 7.4, 10, 7, CType(0.6, Decimal))

                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 4.5 + 7.4, 10, 6, CType(0.6, Decimal))

                        End If

                        toiaString = CType(BlankCheckValue(R("company_name")), String)

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1, 10, 5, CType(0.3, Decimal))
                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1 + 7.4, 10, 7, CType(0.3, Decimal))

                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.1 + 7.4, 10, 6, CType(0.3, Decimal))

                        End If

                        toiaString = CType(BlankCheckValue(R("daihyo_name")) + " ", String)

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4, 10, 5, CType(0.3, Decimal))

                        lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4 + 7.4, 10, 7, CType(0.3, Decimal))
                        If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        Else
                            lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.4 + 7.4, 10, 6, CType(0.3, Decimal))

                        End If

                    ' Any other irai_print_kbn value prints no sender block at all.
                    Case Else
                End Select
            Else
                ' Sender and recipient differ, so the sender's phone, postal code, address,
                ' company and name print whatever irai_print_kbn says.
                lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9, addY + 4.2, 10, 2.2, CType(0.3, Decimal))

                lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9, addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 1.9 + CType(10.0, Decimal), addY + 4.2 + 7.4, 10, 2.2, CType(0.3, Decimal))
                End If

                If BlankCheckValue(R("irai_zip")) = "" Then
                    toiaString = ""
                Else
                    toiaString = "〒" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 4)

                End If
                lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2, 10, 1.2, CType(0.3, Decimal))
                lc_class01.stringLT(toiaString, addX + 5.4, addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 5.4 + CType(9, Decimal), addY + 4.2 + 7.4, 10, 1.2, CType(0.3, Decimal))
                End If
                toiaString = CType(BlankCheckValue(R("irai_add1")) + vbNewLine + BlankCheckValue(R("irai_add2")), String)

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5, 10, 5, CType(0.6, Decimal))
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 4.5 + 7.4, 10, 7, CType(0.6, Decimal))

                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 4.5 + 7.4, 10, 6, CType(0.6, Decimal))

                End If

                toiaString = CType(BlankCheckValue(R("irai_name2")), String)
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1, 10, 5, CType(0.3, Decimal))
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.1 + 7.4, 10, 7, CType(0.3, Decimal))

                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.1 + 7.4, 10, 6, CType(0.3, Decimal))

                End If

                toiaString = CType(BlankCheckValue(R("irai_name")) + " ", String)
                Select Case BlankCheckValue(R("irai_keisyo"))
                    Case "001"
                        toiaString = toiaString & "様"
                    Case "002"
                        toiaString = toiaString & "御中"
                    Case "003"
                        toiaString = toiaString & "先生"
                    Case Else
                        toiaString = toiaString & "様"
                End Select

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4, 10, 5, CType(0.3, Decimal))
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.4 + 7.4, 10, 7, CType(0.3, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.4 + 7.4, 10, 6, CType(0.3, Decimal))

                End If

            End If
            toiaString = ""
            If R("print_flg1").ToString = "1" Then
                If BlankCheckValue(R("syohin1_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name1")) & IIf(BlankCheckValue(R("Syohin_su1"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su1"), TypeS.Num).ToString)), String)
                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name1")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su1"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su1"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin1_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin1_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)

                End If
                ' Items 1 to 3 sit at y 5.7, 6.1 and 6.5 in the upper-left section, but at 5.7,
                ' 5.9 and 6.1 (plus 7.4) in the lower copies.
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.7, 10, 4, CType(0.45, Decimal))

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.7 + 7.4, 8, 7, CType(0.2, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.7 + 7.4, 8, 6, CType(0.2, Decimal))
                End If

            End If
            toiaString = ""
            ' Second item slot, with the same text format and three-place drawing as item 1.
            If R("print_flg2").ToString = "1" Then
                If BlankCheckValue(R("syohin2_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name2")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su2"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su2"), TypeS.Num).ToString)), String)

                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name2")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su2"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su2"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin2_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin2_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)
                End If

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 6.1, 10, 4, CType(0.45, Decimal))

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 5.9 + 7.4, 8, 7, CType(0.2, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 5.9 + 7.4, 8, 6, CType(0.2, Decimal))

                End If

            End If

            toiaString = ""
            ' Third item slot, with the same text format and three-place drawing as item 1.
            If R("print_flg3").ToString = "1" Then
                If BlankCheckValue(R("syohin3_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name3")) & IIf(BlankCheckValue(R("Syohin_su3"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su3"), TypeS.Num).ToString)), String)
                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name3")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su3"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su3"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin3_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin3_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)

                End If
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 6.5, 10, 4, CType(0.45, Decimal))
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 6.1 + 7.4, 8, 7, CType(0.2, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiaString, addX + 1.9 + CType(10.0, Decimal), addY + 6.1 + 7.4, 8, 6, CType(0.2, Decimal))

                End If
            End If
            toiaString = ""
            ' tekiyo and nosi print only in the upper-left section, each gated by its own print
            ' flag; they get no lower copies.
            If R("tekiyo_print_kbn").ToString = "1" Then
                toiaString = CType(BlankCheckValue(R("tekiyo")), String)
                lc_class01.stringLT(toiaString, addX + 1.9, addY + 7, 10, 2.6, CType(0.6, Decimal))
            End If
            toiaString = ""
            If R("nosi_print_kbn").ToString = "1" Then
                toiaString = CType(BlankCheckValue(R("nosi")), String)

                lc_class01.stringLT(toiaString, addX + 1.9, addY + 7.6, 10, 2.6, CType(0.3, Decimal))
            End If

            ' A non-empty tracking value must have at least 12 characters, because it is cut into
            ' three groups of four. For example, '111111111111' prints as '1111-1111-1111'.
            toiawaseString = CType(BlankCheckValue(R("toiawase")), String)

            If toiawaseString <> "" Then
                lc_class01.stringLT(toiawaseString.Substring(0, 4) & "-" & toiawaseString.Substring(4, 4) & "-" & toiawaseString.Substring(8, 4), addX + 8.45, addY + 1.3, 10, 2.3, CType(0.5, Decimal))
                lc_class01.stringLT(toiawaseString.Substring(0, 4) & "-" & toiawaseString.Substring(4, 4) & "-" & toiawaseString.Substring(8, 4), addX + 8.45, addY + 1.3 + 7.9, 10, 2.3, CType(0.5, Decimal))

                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(toiawaseString.Substring(0, 4) & "-" & toiawaseString.Substring(4, 4) & "-" & toiawaseString.Substring(8, 4), addX + 8.45 + CType(9, Decimal), addY + 1.3 + 7.9, 10, 2.3, CType(0.5, Decimal))

                End If
                '###add 20181122 ↓
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode

                ' Tracking barcode built from the raw toiawase value with an 'a' at both ends. It
                ' is drawn 53 x 13 mm at (54, 83) mm with zero margins. Its message font is
                ' created here and disposed together with the barcode once the metafile exists.
                barcode.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                barcode.Value = "a" & R("toiawase").ToString & "a"
                barcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                barcode.CheckDigit = False
                barcode.MessageFont = New System.Drawing.Font(("Courier New"), CType(7, Single))
                '###バーコードの描画
                Dim barimage As Image = barcode.CreateMetafile
                e.Graphics.DrawImage(barimage, CType(((addX * CType(10.0, Decimal)) + 54 + leftmargin), Single), CType(((addY * CType(10.0, Decimal)) + 78 + topmargin), Single), 53, 13)
                barimage.Dispose()
                barcode.MessageFont.Dispose()
                barcode.Dispose()

                '###add 20181122 ↑
            End If

            ' Receipt date as two-digit year, month and day, each left-padded. Padding the year to
            ' four characters keeps Substring(2, 2) in range, so a year value of 7 becomes '   7'
            ' and prints ' 7'. Month 3 prints ' 3'.
            If R("ukedt_print_kbn").ToString = "1" Then
                'metric試案 
                lc_class01.stringLT(BlankCheckValue(R("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), addX + 9.1, addY + 1.7, 8, 0.4, CType(0.3, Decimal))
                lc_class01.stringLT(BlankCheckValue(R("ukedt_mm")).ToString.PadLeft(2, " "c), addX + 9.8, addY + 1.7, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_dd")).ToString.PadLeft(2, " "c), addX + 10.3, addY + 1.7, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), addX + 9.1, addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_mm")).ToString.PadLeft(2, " "c), addX + 9.8, addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_dd")).ToString.PadLeft(2, " "c), addX + 10.3, addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))
                If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                Else
                    lc_class01.stringLT(BlankCheckValue(R("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), addX + 9.1 + CType(9, Decimal), addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))
                    lc_class01.stringLT(BlankCheckValue(R("ukedt_mm")).ToString.PadLeft(2, " "c), addX + 9.8 + CType(9, Decimal), addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))

                    lc_class01.stringLT(BlankCheckValue(R("ukedt_dd")).ToString.PadLeft(2, " "c), addX + 10.3 + CType(9, Decimal), addY + 1.7 + 7.9, 8, 0.4, CType(0.3, Decimal))

                End If
            End If


            ' The delivery date prints only when haitatu_print_kbn is '1' and kibo_dt is not
            ' empty. VB treats Nothing as an empty string in this comparison, so a DBNull date,
            ' whose ToString is empty, is skipped.
            If R("haitatu_print_kbn").ToString = "1" Then
                If R("kibo_dt").ToString <> Nothing Then
                    Firstday = Convert.ToDateTime(R("kibo_dt"))


                    ' Month and day are zero-padded to two digits, so March 5 prints '03' 月 '05'
                    ' 日.
                    lc_class01.stringLT(Firstday.Month.ToString("00"), addX + 9.2, addY + 2.6, 11, 0.5, CType(0.5, Decimal))

                    lc_class01.stringLT("月", addX + 9.6, addY + 2.6, 11, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT(Firstday.Day.ToString("00"), addX + 10, addY + 2.6, 11, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT("日", addX + 10.4, addY + 2.6, 11, 0.5, CType(0.5, Decimal))

                    lc_class01.stringLT(Firstday.Month.ToString("00"), addX + 9.2, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))

                    lc_class01.stringLT("月", addX + 9.6, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT(Firstday.Day.ToString("00"), addX + 10, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT("日", addX + 10.4, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                    If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                    Else
                        lc_class01.stringLT(Firstday.Month.ToString("00"), addX + 9.2 + 9.0, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                        lc_class01.stringLT("月", addX + 9.6 + 9.0, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                        lc_class01.stringLT(Firstday.Day.ToString("00"), addX + 10.0 + 9.0, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                        lc_class01.stringLT("日", addX + 10.4 + 9.0, addY + 2.6 + 7.9, 11, 0.5, CType(0.5, Decimal))
                    End If

                End If
            End If

            ' Time-code mapping for numeric codes: 1 to 11 morning (午前中), 12 and 13 nothing, 14 to
            ' 15 '14～16時', 16 to 17 '16～18時', 18 to 19 '18～20時', 20 to 21 '19～21時', anything else
            ' '指定なし'. So the sample codes 10, 20 and 18 print morning, 19～21 and 18～20.
            If R("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(R("kibo_jikan").ToString) Then
                    Select Case Int(R("kibo_jikan").ToString)
                        Case 1 To 11
                            lc_class01.stringLT("午前中", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("午前中", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                            Else
                                lc_class01.stringLT("午前中", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                            End If


                        ' Codes 12 and 13 jump past every time label, leaving the slot empty.
                        Case 12 To 13
                            GoTo title5

                        Case 14 To 15
                            lc_class01.stringLT("14～16時", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("14～16時", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                            Else
                                lc_class01.stringLT("14～16時", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                            End If

                        Case 16 To 17
                            lc_class01.stringLT("16～18時", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("16～18時", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                            Else
                                lc_class01.stringLT("16～18時", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                            End If

                        Case 18 To 19
                            lc_class01.stringLT("18～20時", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("18～20時", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                            Else
                                lc_class01.stringLT("18～20時", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                            End If

                        Case 20 To 21
                            lc_class01.stringLT("19～21時", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("19～21時", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                            Else
                                lc_class01.stringLT("19～21時", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                            End If

                        ' Codes outside the listed ranges, such as 0 or anything above 21, print
                        ' '指定なし' in the first two places. When haso_print_kbn is '1', the jump
                        ' skips the third copy.
                        Case Else
                            lc_class01.stringLT("指定なし", addX + 9.2, addY + 3.6, 11, 1.5, CType(0.4, Decimal))
                            lc_class01.stringLT("指定なし", addX + 9.2, addY + 3.6 + 7.9, 11, 1.5, CType(0.4, Decimal))
                            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                                GoTo title5
                            End If
                            lc_class01.stringLT("指定なし", addX + 9.2 + CType(9, Decimal), addY + 3.6 + 8.1, 11, 1.5, CType(0.4, Decimal))
                    End Select
                End If
            End If

title5:
            ' cool_kbn '1' and '2' draw a filled box with white text reading 冷蔵 or 冷凍 near the top
            ' of the upper-left section; other values draw nothing here.
            Select Case R("cool_kbn").ToString
                Case "1"

                    lc_class01.wakufill(addX + 9.3, addY + 0.2, 1.6, 0.8)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷蔵", addX + 9.15, addY + 0.2, 2, 0.9, 22)

                Case "2"

                    lc_class01.wakufill(addX + 9.3, addY + 0.2, 1.6, 0.8)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷凍", addX + 9.15, addY + 0.2, 2, 0.9, 22)
                Case Else

            End Select

            '個口w/記事
            If Convert.ToDecimal(R("maisu")) > 1 Then
                ' More than one piece (maisu above 1) adds a multi-piece frame image at (91.5, 47)
                ' mm with zero margins.
                e.Graphics.DrawImage(My.Resources.KoguchiwakuHaitatsuLaser, CType(((addX * CType(10.0, Decimal)) + leftmargin + CType(10, Decimal)), Single) + 81.5F, CType(((addY * CType(10.0, Decimal)) + topmargin) + 42, Single), 18.1F, 7.5F)
            End If


            toiaString = ""
            ' The lcd value prints in the upper-left section and in the lower copy, together with
            ' the fixed number. A third copy of both goes to the lower right when haso_print_kbn
            ' is not '1'.
            toiaString = CType(BlankCheckValue(R("lcd")), String)

            lc_class01.stringLT(toiaString, addX + 2.7, addY + 8.45, 7, 1, CType(0.3, Decimal))
            lc_class01.stringLT(toiaString, addX + 9.9, addY + 8.43 + 5.2, 7, 1, CType(0.3, Decimal))
            lc_class01.stringLT("0120-01-9625", addX + 4.7, addY + 8.45 + 5.2, 8, 2.2, CType(0.4, Decimal))

            If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
            Else
                lc_class01.stringLT(toiaString, addX + 8.7 + CType(9.8, Decimal), addY + 8 + 5.4, 8, 1, CType(0.3, Decimal))
                lc_class01.stringLT("0120-01-9625", addX + 8.7 + CType(9.8, Decimal), addY + 8.45 + 5.2, 8, 1.5, CType(0.3, Decimal))

            End If

            ' A date 29 days after today, printed as two-digit year, month and day followed by 年,
            ' 月 and 日迄. It depends on the printing machine's clock, not on the row.
            Firstday = Date.Today.AddDays(29)
            lc_class01.stringLT(Firstday.Year.ToString.Substring(2, 2) & "年" & Firstday.Month.ToString("00") & "月" & Firstday.Day.ToString("00") & "日迄",
                                addX + 3.3, addY + 8.15, 7, 2.2, CType(0.4, Decimal))

            '宛先 
            lc_class01.stringLC("TEL." + BlankCheckValue(R("todoke_tel")), addX + 11.4, addY + 0.7, 12, 6.5, CType(0.5, Decimal))

            ' Upper-right section: recipient phone and postal code use stringLC, while address,
            ' company and name use stringLT, all at x 11.4. Fields here are drawn once, with no
            ' lower copies.
            toiaString = ""
            If BlankCheckValue(R("todoke_zip")) = "" Then

                toiaString = ""
            Else
                toiaString = "〒" & Mid(CType(BlankCheckValue(R("todoke_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("todoke_zip")), String), 4)

            End If

            lc_class01.stringLC(toiaString, addX + 11.4, addY + 1.1, 12, 6.5, CType(0.5, Decimal))
            toiaString = ""
            toiaString = CType(BlankCheckValue(R("todoke_add1")) + vbNewLine + BlankCheckValue(R("todoke_add2")), String)
            lc_class01.stringLT(toiaString, addX + 11.4, addY + 1.5, 12, 6.5, CType(1.1, Decimal))
            toiaString = ""
            toiaString = CType(BlankCheckValue(R("todoke_name2")), String)
            lc_class01.stringLT(toiaString, addX + 11.4, addY + 2.5, 11, 6.5, CType(0.5, Decimal))
            toiaString = ""
            toiaString = CType(BlankCheckValue(R("todoke_name")) + " ", String)
            Select Case BlankCheckValue(R("todoke_keisyo"))
                Case "001"
                    toiaString = toiaString & "様"
                Case "002"
                    toiaString = toiaString & "御中"
                Case "003"
                    toiaString = toiaString & "先生"
                Case Else
                    toiaString = toiaString & "様"
            End Select

            lc_class01.stringLT(toiaString, addX + 11.4, addY + 3, 12, 6.5, CType(0.5, Decimal))

            toiaString = ""
            ' The sender block follows the same source rules as on the left, at x 11.9, with the
            ' postal code at 15.6.
            If R("irai_id").ToString = R("todoke_id").ToString Then
                Select Case R("irai_print_kbn").ToString
                    Case "1"
                        lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 11.9, addY + 3.6, 12, 2.2, CType(0.5, Decimal))

                        If BlankCheckValue(R("irai_zip")) = "" Then
                            toiaString = ""
                        Else
                            toiaString = "〒" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 4)

                        End If
                        lc_class01.stringLT(toiaString, addX + 15.6, addY + 3.6, 12, 1.2, CType(0.5, Decimal))

                        toiaString = CType(BlankCheckValue(R("irai_add1")) + vbNewLine + BlankCheckValue(R("irai_add2")), String)
                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 3.9, 12, 6, CType(0.7, Decimal))
                        toiaString = CType(BlankCheckValue(R("irai_name2")), String)
                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 4.6, 11, 6, CType(0.4, Decimal))
                        toiaString = CType(BlankCheckValue(R("irai_name")) + " ", String)
                        Select Case BlankCheckValue(R("irai_keisyo"))
                            Case "001"
                                toiaString = toiaString & "様"
                            Case "002"
                                toiaString = toiaString & "御中"
                            Case "003"
                                toiaString = toiaString & "先生"
                            Case Else
                                toiaString = toiaString & "様"
                        End Select

                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 5, 12, 6, CType(0.5, Decimal))

                    Case "2"
                        lc_class01.stringLT("TEL." + BlankCheckValue(R("company_tel")), addX + 11.9, addY + 3.6, 12, 2.2, CType(0.5, Decimal))

                        If BlankCheckValue(R("company_zip")) = "" Then
                            toiaString = ""
                        Else
                            toiaString = "〒" & Mid(CType(BlankCheckValue(R("company_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("company_zip")), String), 4)

                        End If
                        lc_class01.stringLT(toiaString, addX + 15.6, addY + 3.6, 12, 1.2, CType(0.5, Decimal))

                        toiaString = CType(BlankCheckValue(R("company_add1")) + vbNewLine + BlankCheckValue(R("company_add2")), String)
                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 3.9, 12, 6, CType(0.7, Decimal))
                        toiaString = CType(BlankCheckValue(R("company_name")), String)
                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 4.6, 11, 6, CType(0.4, Decimal))

                        toiaString = CType(BlankCheckValue(R("daihyo_name")) + " ", String)
                        lc_class01.stringLT(toiaString, addX + 11.9, addY + 5, 12, 6, CType(0.5, Decimal))

                    Case Else
                End Select
            Else
                lc_class01.stringLT("TEL." + BlankCheckValue(R("irai_tel")), addX + 11.9, addY + 3.6, 12, 2.2, CType(0.5, Decimal))

                If BlankCheckValue(R("irai_zip")) = "" Then
                    toiaString = ""
                Else
                    toiaString = "〒" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 1, 3) & "-" & Mid(CType(BlankCheckValue(R("irai_zip")), String), 4)

                End If
                lc_class01.stringLT(toiaString, addX + 15.6, addY + 3.6, 12, 1.2, CType(0.5, Decimal))

                toiaString = CType(BlankCheckValue(R("irai_add1")) + vbNewLine + BlankCheckValue(R("irai_add2")), String)
                lc_class01.stringLT(toiaString, addX + 11.9, addY + 3.9, 12, 6, CType(0.7, Decimal))
                toiaString = CType(BlankCheckValue(R("irai_name2")), String)
                lc_class01.stringLT(toiaString, addX + 11.9, addY + 4.6, 11, 6, CType(0.4, Decimal))
                toiaString = CType(BlankCheckValue(R("irai_name")) + " ", String)
                Select Case BlankCheckValue(R("irai_keisyo"))
                    Case "001"
                        toiaString = toiaString & "様"
                    Case "002"
                        toiaString = toiaString & "御中"
                    Case "003"
                        toiaString = toiaString & "先生"
                    Case Else
                        toiaString = toiaString & "様"
                End Select

                lc_class01.stringLT(toiaString, addX + 11.9, addY + 5, 12, 6, CType(0.5, Decimal))

            End If

            '内容
            toiaString = ""
            ' Item lines for the upper-right section use the same text format as on the left,
            ' stacked at y 5.5, 5.8 and 6.1.
            If R("print_flg1").ToString = "1" Then
                If BlankCheckValue(R("syohin1_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name1")) & IIf(BlankCheckValue(R("Syohin_su1"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su1"), TypeS.Num).ToString)), String)
                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name1")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su1"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su1"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin1_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin1_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)
                End If
                lc_class01.stringLT(toiaString, addX + 11.9, addY + 5.5, 8, 5.6, CType(0.3, Decimal))

            End If
            toiaString = ""
            If R("print_flg2").ToString = "1" Then
                If BlankCheckValue(R("syohin2_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name2")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su2"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su2"), TypeS.Num).ToString)), String)

                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name2")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su2"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su2"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin2_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin2_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)
                End If

                lc_class01.stringLT(toiaString, addX + 11.9, addY + 5.8, 8, 5.6, CType(0.3, Decimal))
            End If
            toiaString = ""
            If R("print_flg3").ToString = "1" Then
                If BlankCheckValue(R("syohin3_juryo"), TypeS.Num) = 0 Then
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name3")) & IIf(BlankCheckValue(R("Syohin_su3"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su3"), TypeS.Num).ToString)), String)
                Else
                    toiaString = CType(BlankCheckValue(BlankCheckValue(R("syohin_name3")) _
                                                     & IIf(BlankCheckValue(R("Syohin_su3"), TypeS.Num) = 0, "", "×" & BlankCheckValue(R("Syohin_su3"), TypeS.Num).ToString) _
                                                     & "(" _
                                                     & IIf(BlankCheckValue(R("syohin3_juryo"), TypeS.Num) = 0, "", BlankCheckValue(R("syohin3_juryo"), TypeS.Num).ToString) _
                                                     & "Kg)"), String)

                End If
                lc_class01.stringLT(toiaString, addX + 11.9, addY + 6.1, 8, 5.6, CType(0.3, Decimal))
            End If

            ' Second multi-piece image, 22 x 15 mm at (178, 62) mm with zero margins.
            If Convert.ToDecimal(R("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.KoguchiwakuChofuLaser, CType(((addX * CType(10.0, Decimal)) + leftmargin), Single) + 178.0F, CType(((addY * CType(10.0, Decimal)) + topmargin) + 57, Single), 22, 15)
            End If

            toiaString = ""
            If R("tekiyo_print_kbn").ToString = "1" Then
                toiaString = CType(BlankCheckValue(R("tekiyo")), String)
                lc_class01.stringLT(toiaString, addX + 11.9, addY + 6.4, 8, 5.6, CType(0.3, Decimal))
            End If
            toiaString = ""
            If R("nosi_print_kbn").ToString = "1" Then
                toiaString = CType(BlankCheckValue(R("nosi")), String)

                lc_class01.stringLT(toiaString, addX + 11.9, addY + 6.7, 8, 5.6, CType(0.3, Decimal))
            End If

            ' Upper-right tracking number and barcode. The barcode is 53 x 14 mm at (151, 80) mm
            ' with zero margins, one millimetre taller than the left one.
            If toiawaseString <> "" Then
                lc_class01.stringLC(toiawaseString.Substring(0, 4) & "-" & toiawaseString.Substring(4, 4) & "-" & toiawaseString.Substring(8, 4), addX + 17.6, addY + 0.2, 10, 2.3, CType(0.5, Decimal))
                '###def 20181122 ↓
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode

                barcode.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                barcode.Value = "a" & R("toiawase").ToString & "a"
                barcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                barcode.CheckDigit = False
                barcode.MessageFont = New System.Drawing.Font(("Courier New"), CType(7, Single))
                '###バーコードの描画
                Dim barimage As Image = barcode.CreateMetafile
                e.Graphics.DrawImage(barimage, CType(((addX * CType(10.0, Decimal)) + 151 + leftmargin), Single), CType(((addY * CType(10.0, Decimal)) + 75 + topmargin), Single), 53, 14)
                barimage.Dispose()
                barcode.MessageFont.Dispose()
                barcode.Dispose()
                '###def 20181122 ↑

            End If
            ' Single copy of the receipt date, using the same padding rules as the left section.
            If R("ukedt_print_kbn").ToString = "1" Then
                'metric試案 
                lc_class01.stringLT(BlankCheckValue(R("ukedt_yy")).ToString.PadLeft(4, " "c).Substring(2, 2), addX + 18.2, addY + 0.6, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_mm")).ToString.PadLeft(2, " "c), addX + 18.8, addY + 0.6, 8, 0.4, CType(0.3, Decimal))

                lc_class01.stringLT(BlankCheckValue(R("ukedt_dd")).ToString.PadLeft(2, " "c), addX + 19.35, addY + 0.6, 8, 0.4, CType(0.3, Decimal))

            End If


            If R("haitatu_print_kbn").ToString = "1" Then
                If R("kibo_dt").ToString <> Nothing Then
                    ' The upper-right delivery date mirrors the left one but is drawn only once.
                    Firstday = Convert.ToDateTime(R("kibo_dt"))
                    lc_class01.stringLT(Firstday.Month.ToString("00"), addX + 18.5, addY + 1.6, 10, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT("月", addX + 18.8, addY + 1.6, 10, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT(Firstday.Day.ToString("00"), addX + 19.15, addY + 1.6, 10, 0.5, CType(0.5, Decimal))
                    lc_class01.stringLT("日", addX + 19.5, addY + 1.6, 10, 0.5, CType(0.5, Decimal))

                End If
            End If
            ' The upper-right section prints the time slot once with stringCC, using the same code
            ' ranges as the left, including the empty result for 12 and 13.
            If R("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(R("kibo_jikan").ToString) Then
                    Select Case Int(R("kibo_jikan").ToString)
                        Case 1 To 11
                            lc_class01.stringCC("午前中", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                        Case 12 To 13
                            GoTo title7
                        Case 14 To 15
                            lc_class01.stringCC("14～16時", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                        Case 16 To 17
                            lc_class01.stringCC("16～18時", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                        Case 18 To 19
                            lc_class01.stringCC("18～20時", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                        Case 20 To 21
                            lc_class01.stringCC("19～21時", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                        Case Else
                            lc_class01.stringCC("指定なし", addX + 18.5, addY + 2.6, 1.5, 0.4, 8)
                    End Select
                End If
            End If

title7:
            ' Cool labels lower on the page. In both the '1' and '2' cases, the lower-left label
            ' and the upper-right label are drawn. The lower-right label is skipped by the jump to
            ' title8 when haso_print_kbn is '1', because the company-info frame sits there.
            Select Case R("cool_kbn").ToString
                Case "1"
                    lc_class01.wakufill(addX + 9.8, addY + 12.3, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷蔵", addX + 9.7, addY + 12.3, 1.3, 0.6, 12)

                    lc_class01.wakufill(addX + 18.8, addY + 3.3, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷蔵", addX + 18.7, addY + 3.3, 1.3, 0.6, 12)

                    If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        GoTo title8
                    End If

                    lc_class01.wakufill(addX + 9.9 + CType(9, Decimal), addY + 12.4, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷蔵", addX + 9.8 + CType(9, Decimal), addY + 12.4, 1.3, 0.6, 12)

                Case "2"
                    lc_class01.wakufill(addX + 9.8, addY + 12.3, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷凍", addX + 9.7, addY + 12.3, 1.3, 0.6, 12)

                    lc_class01.wakufill(addX + 18.8, addY + 3.3, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷凍", addX + 18.7, addY + 3.3, 1.3, 0.6, 12)

                    If BlankCheckValue(R("haso_print_kbn")).ToString = "1" Then
                        GoTo title8
                    End If

                    lc_class01.wakufill(addX + 9.9 + CType(9, Decimal), addY + 12.4, 1.1, 0.5)
                    lc_class01.setbrushColor(System.Drawing.Brushes.White)
                    lc_class01.stringCC("冷凍", addX + 9.8 + CType(9, Decimal), addY + 12.4, 1.3, 0.6, 12)
                Case Else

            End Select

title8:

            toiaString = ""
            toiaString = CType(BlankCheckValue(R("lcd")), String)

            ' The lcd value and the fixed number print once more in the upper-right section.
            lc_class01.stringLT(toiaString, addX + 12.7, addY + 7.55, 7, 1, CType(0.3, Decimal))

            lc_class01.stringLT("0120-01-9625", addX + 11.7, addY + 8.1, 8, 2.2, CType(0.4, Decimal))

            '固定項目印刷
            Try
                ' Fixed items from the XML file are drawn on every page, offset by addX and addY.
                ' syurui picks the kind: LINE and PIE use x, y, x1, y1 and wid, and MOJI prints
                ' moji at x, y with mojisize. Other kinds are ignored.
                If fixprintdata.Count > 0 Then
                    For Each gridxstr As String() In fixprintdata
                        Dim tmpx_querystrx As Decimal = 0.0
                        Dim tmpy_querystrx As Decimal = 0.0
                        Dim tmpx1_querystrx As Decimal = 0.0
                        Dim tmpy1_querystrx As Decimal = 0.0
                        Dim tmpwid_querystrx As Decimal

                        ' ToUpper makes the kind match regardless of case, so 'line' behaves like
                        ' 'LINE'.
                        Select Case gridxstr(7).ToUpper
                            Case "LINE"
                                ' Each item has its own Try, so a non-numeric value drops only
                                ' that item and the remaining items are still drawn.
                                Try
                                    tmpx_querystrx = Convert.ToDecimal(gridxstr(1))
                                    tmpx_querystrx = addX + tmpx_querystrx
                                    tmpx1_querystrx = Convert.ToDecimal(gridxstr(3))
                                    tmpx1_querystrx = addX + tmpx1_querystrx
                                    tmpy_querystrx = Convert.ToDecimal(gridxstr(2))
                                    tmpy_querystrx = addY + tmpy_querystrx
                                    tmpy1_querystrx = Convert.ToDecimal(gridxstr(4))
                                    tmpy1_querystrx = addY + tmpy1_querystrx
                                    tmpwid_querystrx = Convert.ToDouble(gridxstr(5))

                                    lc_class01.line(tmpx_querystrx, tmpy_querystrx, tmpx1_querystrx, tmpy1_querystrx, tmpwid_querystrx)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    tmpx_querystrx = Convert.ToDecimal(gridxstr(1))
                                    tmpx_querystrx = addX + tmpx_querystrx
                                    tmpx1_querystrx = Convert.ToDecimal(gridxstr(3))
                                    tmpx1_querystrx = addX + tmpx1_querystrx
                                    tmpy_querystrx = Convert.ToDecimal(gridxstr(2))
                                    tmpy_querystrx = addY + tmpy_querystrx
                                    tmpy1_querystrx = Convert.ToDecimal(gridxstr(4))
                                    tmpy1_querystrx = addY + tmpy1_querystrx
                                    tmpwid_querystrx = Convert.ToDouble(gridxstr(5))

                                    lc_class01.pie(tmpx_querystrx, tmpy_querystrx, tmpx1_querystrx, tmpy1_querystrx, tmpwid_querystrx)
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    tmpx_querystrx = Convert.ToDecimal(gridxstr(1))
                                    tmpx_querystrx = addX + tmpx_querystrx
                                    tmpy_querystrx = Convert.ToDecimal(gridxstr(2))
                                    tmpy_querystrx = addY + tmpy_querystrx
                                    ' For MOJI, an empty wid passes 0 for both box sizes.
                                    ' Otherwise wid and heig are both converted, and a non-numeric
                                    ' heig drops the item.
                                    If gridxstr(5) = "" Then
                                        lc_class01.stringLT(gridxstr(8), tmpx_querystrx, tmpy_querystrx, Convert.ToDecimal(gridxstr(9)), 0, 0)
                                    Else
                                        lc_class01.stringLT(gridxstr(8), tmpx_querystrx, tmpy_querystrx, Convert.ToDecimal(gridxstr(9)), CType(gridxstr(5), Decimal), CType(gridxstr(6), Decimal))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next gridxstr
                End If
            Catch ex As Exception
            End Try

            ' Advancing key before Exit For is what makes the next page print the next row.
            key = key + 1
            Exit For
        Next
        ' Rows remain, so another page is counted and another PrintPage call requested. During
        ' preview the next page's start row is recorded; for example, after the page for row 0,
        ' the value 1 is added.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            ' In a real print of a page range, a page number past ToPage ends the job early. The paging state is
            ' reset so the next job starts at row 0 and applies FromPage again.
            If pagePreViewFlg = False Then
                ' Example, printing pages 2 to 3 of five rows: the first call sets key 1 and
                ' il_page 2, prints row 1 and moves il_page to 3. The second call prints row 2,
                ' and il_page becomes 4, which exceeds ToPage 3, so the job ends.
                If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Clearing printStart keeps the FromPage jump from running again on later
                    ' pages of the same job.
                    printStart = False
                End If
            End If
        Else
            ' No rows left: the job ends, key, il_page and printStart are reset for the next job,
            ' and il_totalpage keeps the last page number.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' After the first complete pass this stays False, so pageStartKey stops growing and
            ' later jobs are handled as real prints.
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub

End Class
