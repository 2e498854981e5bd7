' Prints parcel slips from query rows onto A4 sheets, two slips to a sheet, each drawn over a
' frame image with optional extra lines, arcs and text taken from an XML layout file. ue_query has
' to run first: it stores the margins, fills ds with three fixed sample rows or the current user's
' rows, and reloads fixprintdata. pd_PrintPage then walks ds from key and advances key, il_page
' and pageStartKey from one PrintPage call to the next. These fields outlive a single job, so a
' second job started on the same instance reuses the page starts recorded by the first.
Imports GrapeCity.Win
Imports cmn

''' <summary>
''' Component that prints parcel slips. ue_query loads the rows and the layout extras; pd then draws
''' two A5 slips per A4 page through pd_PrintPage. Only a preview pass records where each page
''' starts; a page range that the preview has not reached starts at the row for two slips a page.
''' </summary>
Public Class Cpt_A5_inkjet_tyaku_a4
    Inherits System.ComponentModel.Component

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' PrintDocument whose PrintPage event is handled by pd_PrintPage; callers start a preview or a
    ''' print through it once ue_query has filled ds.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the slip rows. pd_PrintPage reads only Tables(0), so the row order there is the print
    ''' order and decides which rows share a sheet.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. pd_PrintPage advances it once per drawn
    ''' slip, so after a page it points at the first row of the following page; it goes back to 0
    ''' when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page about to be drawn, starting at 1; it is raised after each page that has
    ''' more to follow and reset to 1 when a job ends.
    ''' </summary>
    Public il_page As Integer = 1
    ''' <summary>
    ''' pd_PrintPage sets this to 1 at the start of every page and to the final page count only when
    ''' the job ends, so it holds the real total only after the last page.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page begins: entry n-1 holds the first row of page n. For example,
    ''' five rows at two per page give 0, 2, 4.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' While True, each page that has a successor appends that successor's start row to
    ''' pageStartKey. It turns False when a job runs out of rows, and also when a FromPage jump
    ''' lands beyond the recorded pages.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

    ''' <summary>
    ''' Lets the FromPage jump happen only on the first page of a job. It becomes False after a page
    ''' once recording has stopped and more pages follow, and it becomes True again when a job ends.
    ''' </summary>
    Dim printStart As Boolean = True

    Private startno As Integer

    ''' <summary>
    ''' Margin in millimetres. It is added straight onto the millimetre coordinates of the images
    ''' and barcodes, and divided by 10 before it is handed to c_ld.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Extra layout items read from the XML file. Each is a 10-string array in the order prtno, x,
    ''' y, x1, y1, wid, heig, syurui, moji, mojisize, and only items whose prtno is 244 are kept.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first so pd exists, then registers with the container
        ' so that disposing the container also disposes this component.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Component is set up first, and InitializeComponent then creates pd, so pd is
        ' ready as soon as construction returns.
        MyBase.New()

        InitializeComponent()

    End Sub

    'Component はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call sits in Finally so the component is still released if disposing
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Prepares a print run. It stores the margins in millimetres, replaces the rows in ds and
    ''' refreshes fixprintdata; test_flg picks three constant sample rows joined to the current
    ''' company instead of the user's rows. It must run before pd prints, and it does not reset key,
    ''' il_page or pageStartKey.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sSQL As String

        leftmargin = leftm
        topmargin = topm

        sSQL = ""

        ' Empties the rows left in ds by an earlier call before it is filled again.
        Me.ds.Clear()

        ' The three sample rows differ in cool_kbn (0, 1, 2), kibo_jikan (10, 20, 18) and
        ' siwake_cd, so one test run draws each frame image, both sort-code barcode paths and
        ' three time labels. Every SELECT takes its company columns from m_company, so a company
        ' code with no row there yields no sample rows.
        If test_flg Then

            '印字テストの場合はテストデータを作成
            sSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            ' First sample: the toiawase value of twelve digits exercises the 4-4-4 grouping and
            ' the NW7 barcode, and the kogutisu and maisu values are 99.
            sSQL = sSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sSQL = sSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSQL = sSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSQL = sSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' In the first sample cool_kbn 0 falls to the plain frame and siwake_cd XXXXXXX takes
            ' the special barcode value 00, while every print_kbn and print_flg column is 1 so all
            ' optional parts are drawn.
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            ' gs_company is embedded as a string literal with any single quote doubled.
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ' UNION ALL appends the next sample row without removing duplicates, so the result has
            ' one row per SELECT in the order written.
            sSQL = sSQL & "UNION ALL " & vbCrLf

            '印字テストの場合はテストデータを作成
            sSQL = sSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            sSQL = sSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sSQL = sSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSQL = sSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Second sample: cool_kbn 1 selects the first alternate frame, kibo_jikan 20 the
            ' 19～21時 label, and siwake_cd 9993999 a real sort-code barcode.
            sSQL = sSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            sSQL = sSQL & "UNION ALL " & vbCrLf

            '印字テストの場合はテストデータを作成
            sSQL = sSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            sSQL = sSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sSQL = sSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSQL = sSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third sample: cool_kbn 2 selects the second alternate frame, kibo_jikan 18 the
            ' 18～20時 label, and coolreito_reizokbn and haso_print_kbn are 1 here.
            sSQL = sSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else
            '通常印字
            sSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf

            '宅配問合せ
            sSQL = sSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf

            ' Columns are aliased to the names the test SELECT produces, so pd_PrintPage reads
            ' either result set with the same code.
            sSQL = sSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sSQL = sSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sSQL = sSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL turns a null part into an empty string, so the two address parts are still
            ' joined when one of them is null; address part 3 becomes irai_add2.
            sSQL = sSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sSQL = sSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sSQL = sSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sSQL = sSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A non-empty okuri_print from m_syohin replaces the detail line's product name.
            ' print_flg1 is not wrapped in ISNULL, so with no matching product row it is null, and
            ' pd_PrintPage then leaves item 1 off; items 2 and 3 default to 0, which has the same
            ' effect.
            sSQL = sSQL & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sSQL = sSQL & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sSQL = sSQL & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sSQL = sSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sSQL = sSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn becomes 0 when null, and yprisize is exposed under the test
            ' branch's name hakosize.
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            sSQL = sSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sSQL = sSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sSQL = sSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sSQL = sSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sSQL = sSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sSQL = sSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sSQL = sSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sSQL = sSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sSQL = sSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sSQL = sSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sSQL = sSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sSQL = sSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added by a comma, that is a cross join, and the WHERE clause limits it
            ' to one company, so every row carries the company contact columns used when
            ' irai_print_kbn is 2.
            sSQL = sSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows saved under the current login (SYSTEM_USER) and the selected gs_dentype
            ' are read; gs_dentype is quoted with single quotes doubled.
            sSQL = sSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sSQL = sSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the print order, and so which rows share a sheet and which start rows
            ' pageStartKey records.
            sSQL = sSQL & "ORDER BY KronekoB2.auto_no"

        End If

        ' When the query fails the method returns here, before the layout file is read, so
        ' fixprintdata keeps what an earlier call loaded.
        If cmn.modMSSSql.MySqlSelect(sSQL, Me.ds, True) = False Then
            Exit Sub
        End If

        ' Any exception while finding or reading a layout file is caught and ignored, and printing
        ' then goes ahead with whatever fixprintdata holds at that point.
        Try

            '書式設定ファイル
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml") Then
                ' The list is cleared only once a file has been found, right before it is refilled
                ' from that file.
                Me.fixprintdata.Clear()

                Dim fdata As New System.Data.DataSet

                fdata = New DataSet
                fdata.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml")

                ' ReadXml puts the repeated elements into Tables(0). Each row there needs all ten
                ' columns named below, otherwise the indexer throws, the outer Catch ends the
                ' load, and only the items added before that row stay.
                If fdata.Tables.Count > 0 Then
                    For Each r As DataRow In fdata.Tables(0).Rows
                        ' Only items numbered 244 are used by this layout; items with other
                        ' numbers in the same file are skipped.
                        If BlankCheckValue(r("prtno"), cmn.cmnModule.TypeS.Str).ToString() = "244" Then
                            Dim w_data() As String
                            ' A String array of length 10 (indices 0 to 9) whose positions match
                            ' the indices pd_PrintPage reads back: 1 to 6 for coordinates and
                            ' sizes, 7 for the item kind, 8 and 9 for the text and its size.
                            w_data = Array.CreateInstance(GetType(String), 10)
                            w_data(0) = BlankCheckValue(r("prtno"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(1) = BlankCheckValue(r("x"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(2) = BlankCheckValue(r("y"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(3) = BlankCheckValue(r("x1"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(4) = BlankCheckValue(r("y1"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(5) = BlankCheckValue(r("wid"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(6) = BlankCheckValue(r("heig"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(7) = BlankCheckValue(r("syurui"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(8) = BlankCheckValue(r("moji"), cmn.cmnModule.TypeS.Str).ToString()
                            w_data(9) = BlankCheckValue(r("mojisize"), cmn.cmnModule.TypeS.Str).ToString()

                            fixprintdata.Add(w_data)
                        End If
                    Next
                End If

                ' The DataSet is needed only while copying into fixprintdata, so it is released
                ' here.
                fdata.Dispose()

            Else
                ' Fallback to the shared file; it is parsed exactly like the company file above.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                    Me.fixprintdata.Clear()

                    Dim fdata As New System.Data.DataSet

                    fdata = New DataSet
                    fdata.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")

                    If fdata.Tables.Count > 0 Then
                        For Each r As DataRow In fdata.Tables(0).Rows
                            If BlankCheckValue(r("prtno"), cmn.cmnModule.TypeS.Str).ToString() = "244" Then
                                Dim w_data() As String
                                w_data = Array.CreateInstance(GetType(String), 10)
                                w_data(0) = BlankCheckValue(r("prtno"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(1) = BlankCheckValue(r("x"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(2) = BlankCheckValue(r("y"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(3) = BlankCheckValue(r("x1"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(4) = BlankCheckValue(r("y1"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(5) = BlankCheckValue(r("wid"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(6) = BlankCheckValue(r("heig"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(7) = BlankCheckValue(r("syurui"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(8) = BlankCheckValue(r("moji"), cmn.cmnModule.TypeS.Str).ToString()
                                w_data(9) = BlankCheckValue(r("mojisize"), cmn.cmnModule.TypeS.Str).ToString()

                                fixprintdata.Add(w_data)
                            End If
                        Next
                    End If

                    fdata.Dispose()

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Called by PrintDocument once per page. It draws up to rowcnt rows starting at key and sets
    ''' HasMorePages from whether rows remain. At the end of a job it resets key, il_page and
    ''' printStart so that the next job starts from row 0.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles pd.PrintPage

        'ページ設定（改ページ時の開始キー）
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            ' Page 1 always starts at row 0. Recording it here keeps pageStartKey(n-1) in line
            ' with page n, and the Count check stops it being added again on later pages.
            pageStartKey.Add(0)
        End If

        ' For a page range that starts after page 1, jump straight to the first row of FromPage.
        ' This reads pageStartKey, which only the preview pass fills. When the preview has not
        ' reached that page, the row is worked out from two slips a page and page starts are no
        ' longer recorded. printStart limits the jump to the first page of the job; once set to
        ' False, later pages carry on from key.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And _
            e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            ' Example: FromPage 3 with 0, 2, 4 recorded gives key 4 from the list. With only 0 and
            ' 2 recorded, index 2 is out of range, so key = (3-1)*2 = 4 as well.
            Dim startp As Integer = e.PageSettings.PrinterSettings.FromPage
            If startp - 1 < pageStartKey.Count Then
                key = pageStartKey(startp - 1)
            Else
                key = (startp - 1) * 2
                pagePreViewFlg = False
            End If
            ' il_page takes FromPage so that the end-of-page test against ToPage compares the real
            ' page number.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Every direct Graphics call below works in millimetres; a frame image, for example, is
        ' 210 wide by 148 tall.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new c_ld is made for every page and draws through this page's event arguments.
        Dim c_ld As New c_listdraw
        c_ld.list = e
        Dim fonttype_okurijou As String = "ＭＳ ゴシック"
        ' The slip font comes from the OKURIJOU section of the ini file. The default stays when
        ' the key is absent and is put back when the value read is empty.
        GetIniFile("OKURIJOU", "okuri_font", fonttype_okurijou)

        If fonttype_okurijou = "" Then
            fonttype_okurijou = "ＭＳ ゴシック"
        End If
        c_ld.SetFontType(fonttype_okurijou)

        Dim ckakunin As String = ""
        GetIniFile("OKURIJOU", "kakunin", ckakunin)

        Dim iraino_s As String
        Dim iraino_e As String

        iraino_s = ""
        iraino_e = ""


        Dim wtopmargin As Decimal = Me.topmargin
        Dim wleftmargin As Decimal = Me.leftmargin

        ' Slip coordinates for c_ld are in tens of millimetres, as the direct DrawImage calls show
        ' by multiplying them by 10 before adding the raw margin, so the margins are scaled to
        ' match: 5 mm becomes 0.5.
        wtopmargin = wtopmargin / 10
        wleftmargin = wleftmargin / 10

        c_ld.setmargin(wleftmargin, wtopmargin)

        Dim sizwh As Decimal = 21  '高さ
        Dim sizww As Decimal = 14.8 '幅
        Dim bsizww As Decimal = 0.5 '幅
        Dim starth As Decimal = 0 'スタート位置

        ' Slips per page. The page-range fallback in the jump above assumes two per page, so
        ' changing this alone makes that fallback land on the wrong row.
        Dim rowcnt As Integer = 2 'ページ中の列数
        Dim wstartx As Decimal = starth
        ' The first slip starts 0.5 down (5 mm). The second is moved down by sizww, one 148 mm
        ' slip height, to 15.3, which is 153 mm.
        Dim wstarty As Decimal = bsizww
        il_totalpage = 1
        '印字
        Dim jj As Integer = 0
        ' Counts the slips placed on this page, starting at 1.
        Dim icnt As Integer = 1
        ' The loop starts at key and leaves by Exit For when a third row would be drawn, before
        ' key is advanced, so key then names the next page's first row. With five rows and key 0,
        ' rows 0 and 1 are drawn, key becomes 2, and row 2 ends the loop.
        For jj = key To ds.Tables(0).Rows.Count - 1
            Dim r As DataRow = ds.Tables(0).Rows(jj)
            If icnt <= rowcnt Then

                ' The frame is drawn first so all later text lands on top of it, placed 4 mm above
                ' the slip origin: y = 5 + topmargin - 4 for the first slip and 153 + topmargin -
                ' 4 for the second. Any cool_kbn other than 1 or 2, null included, uses the plain
                ' frame.
                Select Case r("cool_kbn").ToString()
                    Case "1"
                        '冷蔵品
                        e.Graphics.DrawImage(My.Resources.FrameChakuReizoInkJetPrint_v2, Convert.ToSingle(wstartx * 10 + leftmargin), Convert.ToSingle(wstarty * 10 + topmargin - 4), 210, 148)
                    Case "2"
                        '冷凍品
                        e.Graphics.DrawImage(My.Resources.FrameChakuReitoInkJetPrint_v2, Convert.ToSingle(wstartx * 10 + leftmargin), Convert.ToSingle(wstarty * 10 + topmargin - 4), 210, 148)
                    Case Else
                        e.Graphics.DrawImage(My.Resources.FrameChakuInkJetPrint_v2, Convert.ToSingle(wstartx * 10 + leftmargin), Convert.ToSingle(wstarty * 10 + topmargin - 4), 210, 148)
                End Select


                Dim wsiwake_cd As String

                '仕分けコード
                If BlankCheckValue(r("siwake_cd").ToString(), cmn.cmnModule.TypeS.Str) = "" Then
                    wsiwake_cd = ""
                Else
                    ' Characters 2 to 7 of the sort code form wsiwake_cd, so a non-blank code
                    ' needs at least seven characters. The sample 9993999 gives 993999.
                    wsiwake_cd = r("siwake_cd").ToString().Substring(1, 6)
                End If

                Dim barObj As GrapeCity.Win.BarCode.GcBarCode

                ' Without a sort code, the yellow box, the Code128 barcode and the grouped label
                ' are all left out.
                If wsiwake_cd <> "" Then

                    c_ld.setbrushColor(Brushes.Yellow)

                    c_ld.wakufill(wstartx + 5, wstarty, 3.9, 0.95)

                    'バーコード設定
                    '仕分けコード
                    barObj = New GrapeCity.Win.BarCode.GcBarCode
                    barObj.Type = BarCode.ValueType.BarType.Code128
                    barObj.Unit = BarCode.ValueType.Unit.Millimeter
                    barObj.BarSize = New BarCode.ValueType.BarSize(22 * 2, 12.3)
                    barObj.CheckDigit = True
                    barObj.Message = False
                    ' The sample value XXXXXXX, cut to XXXXXX, is encoded as 00. Any other code is
                    ' wrapped in zeros, so 993999 becomes 09939990. CheckDigit is on, and Message
                    ' False hides the control's own text because the label is drawn separately
                    ' below.
                    If wsiwake_cd = "XXXXXX" Then
                        barObj.Value = "00"
                    Else
                        barObj.Value = "0" & wsiwake_cd & "0"
                    End If

                    Dim objImage As Image = barObj.CreateMetafile
                    ' The barcode image is drawn 44 mm wide and 12.3 mm tall, 7 mm right of the
                    ' slip's left edge and 1.5 mm above its top offset.
                    e.Graphics.DrawImage(objImage, Convert.ToSingle(wstartx * 10 + leftmargin + 7), Convert.ToSingle(wstarty * 10 + topmargin) - 1.5F, 22 * 2, 12.3F)

                    ' The six characters are split in pairs for the label under the yellow box, so
                    ' 993999 prints as 99-39-99.
                    Dim ss1 As String = wsiwake_cd.Substring(0, 2)
                    Dim ss2 As String = wsiwake_cd.Substring(2, 2)
                    Dim ss3 As String = wsiwake_cd.Substring(4, 2)

                    c_ld.stringLT(ss1 & "-" & ss2 & "-" & ss3, wstartx + 5, wstarty, 26, 3.8, 1.2)
                    '下線
                    c_ld.line(wstartx + 5.1, wstarty + 0.9, wstartx + 4.2 + 4.7, wstarty + 0.9, 0.5)
                End If

                Dim astring As String = ""
                Dim strD As DateTime

                '電話
                c_ld.stringLT("TEL." + BlankCheckValue(r("todoke_tel")), wstartx + 1, wstarty + 1.6, 10.5, 3.8, 0.6)
                c_ld.stringLT("TEL." + BlankCheckValue(r("todoke_tel")), wstartx + 1, wstarty + 1.7 + 7.9, 9.5, 3.8, 0.5)
                c_ld.stringLT("TEL." + BlankCheckValue(r("todoke_tel")), wstartx + 1 + 10, wstarty + 1.7 + 7.9, 9.5, 4.2, 0.5)


                '郵便番号
                If BlankCheckValue(r("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    astring = ""
                Else
                    ' Mid splits the postal code after three characters, so 9999999 prints as
                    ' 〒999-9999. A blank code prints nothing, but the position is still drawn,
                    ' with an empty string.
                    astring = "〒" & Mid(BlankCheckValue(r("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip")), 4)
                End If
                c_ld.stringLT(astring, wstartx + 1, wstarty + 2, 9.5, 3.8, 0.5)
                c_ld.stringLT(astring, wstartx + 1, wstarty + 2 + 7.9, 9.5, 3.8, 0.3)
                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 2 + 7.9, 9.5, 4.2, 0.3)

                '住所1'住所２
                astring = BlankCheckValue(r("todoke_add1")) + vbCrLf + BlankCheckValue(r("todoke_add2"))
                c_ld.stringLT(astring, wstartx + 1, wstarty + 2.4, 12, 3.8, 1.3)
                c_ld.stringLT(astring, wstartx + 1, wstarty + 2.3 + 7.9, 10, 3.8, 0.7)
                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 2.3 + 7.9, 10, 4.2, 0.7)

                '会社名2
                astring = BlankCheckValue(r("todoke_name2"))
                c_ld.stringLT(astring, wstartx + 1, wstarty + 3.7, 11, 3.8, 0.8)
                c_ld.stringLT(astring, wstartx + 1, wstarty + 3.0 + 7.9, 10, 3.8, 0.4)
                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 3.0 + 7.9, 10, 4.2, 0.4)


                '担当者名・敬称
                astring = BlankCheckValue(r("todoke_name")) + " "
                ' The honorific code maps 001 to 様, 002 to 御中 and 003 to 先生; any other value,
                ' blank included, also gives 様.
                Select Case BlankCheckValue(r("todoke_keisyo"))
                    Case "001"
                        astring = astring & "様"
                    Case "002"
                        astring = astring & "御中"
                    Case "003"
                        astring = astring & "先生"
                    Case Else
                        astring = astring & "様"
                End Select
                c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5, 12, 3.8, 1)
                c_ld.stringLT(astring, wstartx + 1, wstarty + 3.4 + 7.9, 10, 3.8, 0.5)
                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 3.4 + 7.9, 10, 4.2, 0.5)


                '依頼主
                astring = ""
                Select Case r("irai_id").ToString()
                    Case r("todoke_id").ToString()
                        '依頼主印字区分(1:印字なし、2:|の欄に代理店印字、4:依頼主印字)
                        Select Case r("irai_print_kbn").ToString()
                            Case "1"
                                '電話
                                c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1, wstarty + 5.5, 11, 2.2, 0.3)
                                c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1, wstarty + 4.3 + 7.4, 11, 2.2, 0.2)
                                c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1 + 10, wstarty + 4.2 + 7.4, 11, 2.2, 0.2)

                                '郵便番号
                                If BlankCheckValue(r("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    astring = ""
                                Else
                                    astring = "〒" & Mid(BlankCheckValue(r("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip")), 4)
                                End If
                                c_ld.stringLT(astring, wstartx + 3.5, wstarty + 5.5, 11, 1.2, 0.3)
                                c_ld.stringLT(astring, wstartx + 3.5, wstarty + 4.3 + 7.4, 11, 1.2, 0.2)
                                c_ld.stringLT(astring, wstartx + 3.5 + 10, wstarty + 4.2 + 7.4, 11, 1.2, 0.2)

                                '住所1'住所２
                                astring = BlankCheckValue(r("irai_add1"))
                                If BlankCheckValue(r("irai_add2")).ToString <> "" Then
                                    astring = astring + vbCrLf + BlankCheckValue(r("irai_add2"))
                                End If
                                ' When a company or care-of line follows, the address box is made
                                ' shorter (0.6 against 0.9) to leave room for it below.
                                If BlankCheckValue(r("irai_name2")).ToString <> "" Then
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.6)
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.4)
                                    c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.4)
                                Else
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.9)
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.5)
                                    c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.5)
                                End If
                                '会社名2
                                astring = BlankCheckValue(r("irai_name2"))
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 6.4, 11, 7.2, 0.3)
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 4.9 + 7.4, 11, 3.8, 0.3)
                                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.8 + 7.4, 11, 4.2, 0.3)


                                '担当者名・敬称
                                astring = BlankCheckValue(r("irai_name")) + " "
                                Select Case BlankCheckValue(r("irai_keisyo"))
                                    Case "001"
                                        astring = astring & "様"
                                    Case "002"
                                        astring = astring & "御中"
                                    Case "003"
                                        astring = astring & "先生"
                                    Case Else
                                        astring = astring & "様"
                                End Select
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 6.7, 11, 7.2, 0.5)
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 5.2 + 7.4, 11, 3.8, 0.4)
                                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 5.1 + 7.4, 11, 4.2, 0.4)
                            ' This branch fills the same positions with the company's telephone,
                            ' postal code, address, name and daihyo_name. The address height
                            ' depends on whether company_name is blank, and no honorific is added
                            ' to daihyo_name.
                            Case "2"
                                '電話
                                c_ld.stringLT("TEL." + BlankCheckValue(r("company_tel")), wstartx + 1, wstarty + 5.5, 11, 2.2, 0.3)
                                c_ld.stringLT("TEL." + BlankCheckValue(r("company_tel")), wstartx + 1, wstarty + 4.3 + 7.4, 11, 2.2, 0.2)
                                c_ld.stringLT("TEL." + BlankCheckValue(r("company_tel")), wstartx + 1 + 10, wstarty + 4.2 + 7.4, 11, 2.2, 0.2)

                                '郵便番号
                                If BlankCheckValue(r("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                    astring = ""
                                Else
                                    astring = "〒" & Mid(BlankCheckValue(r("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip")), 4)
                                End If
                                c_ld.stringLT(astring, wstartx + 3.5, wstarty + 5.5, 11, 1.2, 0.3)
                                c_ld.stringLT(astring, wstartx + 3.5, wstarty + 4.3 + 7.4, 11, 1.2, 0.2)
                                c_ld.stringLT(astring, wstartx + 3.5 + 10, wstarty + 4.2 + 7.4, 11, 1.2, 0.2)

                                '住所1'住所２
                                astring = BlankCheckValue(r("company_add1"))
                                If BlankCheckValue(r("company_add2")).ToString <> "" Then
                                    astring = astring + vbCrLf + BlankCheckValue(r("company_add2"))
                                End If
                                If BlankCheckValue(r("company_name")).ToString <> "" Then
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.6)
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.4)
                                    c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.4)
                                Else
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.9)
                                    c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.5)
                                    c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.5)
                                End If
                                '会社名2
                                astring = BlankCheckValue(r("company_name"))
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 6.4, 11, 7.2, 0.3)
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 4.9 + 7.4, 11, 3.8, 0.3)
                                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.8 + 7.4, 11, 4.2, 0.3)


                                '担当者名・敬称
                                astring = BlankCheckValue(r("daihyo_name")) + " "
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 6.7, 11, 7.2, 0.5)
                                c_ld.stringLT(astring, wstartx + 1, wstarty + 5.2 + 7.4, 11, 3.8, 0.4)
                                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 5.1 + 7.4, 11, 4.2, 0.4)

                        End Select
                    ' Different ids: the requester's details are printed with the same layout and
                    ' honorific rules as branch 1.
                    Case Else
                        '電話
                        c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1, wstarty + 5.5, 11, 2.2, 0.3)
                        c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1, wstarty + 4.3 + 7.4, 11, 2.2, 0.2)
                        c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 1 + 10, wstarty + 4.2 + 7.4, 11, 2.2, 0.2)

                        '郵便番号
                        If BlankCheckValue(r("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            astring = ""
                        Else
                            astring = "〒" & Mid(BlankCheckValue(r("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip")), 4)
                        End If
                        c_ld.stringLT(astring, wstartx + 3.5, wstarty + 5.5, 11, 1.2, 0.3)
                        c_ld.stringLT(astring, wstartx + 3.5, wstarty + 4.3 + 7.4, 11, 1.2, 0.2)
                        c_ld.stringLT(astring, wstartx + 3.5 + 10, wstarty + 4.2 + 7.4, 11, 1.2, 0.2)

                        '住所1'住所２
                        astring = BlankCheckValue(r("irai_add1"))
                        If BlankCheckValue(r("irai_add2")) <> "" Then
                            astring = astring + vbCrLf + BlankCheckValue(r("irai_add2"))
                        End If
                        If BlankCheckValue(r("irai_name2")).ToString <> "" Then
                            c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.6)
                            c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.4)
                            c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.4)
                        Else
                            c_ld.stringLT(astring, wstartx + 1, wstarty + 5.8, 11, 3.8, 0.9)
                            c_ld.stringLT(astring, wstartx + 1, wstarty + 4.5 + 7.4, 10, 3.8, 0.5)
                            c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.4 + 7.4, 10, 4.2, 0.5)
                        End If

                        '会社名2
                        astring = BlankCheckValue(r("irai_name2"))
                        c_ld.stringLT(astring, wstartx + 1, wstarty + 6.4, 11, 7.2, 0.3)
                        c_ld.stringLT(astring, wstartx + 1, wstarty + 4.9 + 7.4, 11, 3.8, 0.3)
                        c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 4.8 + 7.4, 11, 4.2, 0.3)


                        '担当者名・敬称
                        astring = BlankCheckValue(r("irai_name")) + " "
                        Select Case BlankCheckValue(r("irai_keisyo"))
                            Case "001"
                                astring = astring & "様"
                            Case "002"
                                astring = astring & "御中"
                            Case "003"
                                astring = astring & "先生"
                            Case Else
                                astring = astring & "様"
                        End Select
                        c_ld.stringLT(astring, wstartx + 1, wstarty + 6.7, 11, 7.2, 0.5)
                        c_ld.stringLT(astring, wstartx + 1, wstarty + 5.2 + 7.4, 11, 3.8, 0.4)
                        c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 5.1 + 7.4, 11, 4.2, 0.4)
                End Select


                '品名
                astring = ""
                ' Each of up to three items is added only when its print_flg is 1. It is written
                ' as name × quantity, or as the name alone when the quantity reads as 0, one item
                ' per line. Names A with 2 and B with 0 give A × 2, then B on the next line.
                If r("print_flg1").ToString() = "1" Then
                    astring = BlankCheckValue(BlankCheckValue(r("syohin_name1")) & IIf(BlankCheckValue(r("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString()))
                End If
                If r("print_flg2").ToString() = "1" Then
                    If astring <> "" Then
                        astring = astring & vbCrLf

                    End If
                    astring = astring + BlankCheckValue(BlankCheckValue(r("syohin_name2")) & IIf(BlankCheckValue(r("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString()))
                End If
                If r("print_flg3").ToString() = "1" Then
                    If astring <> "" Then
                        astring = astring & vbCrLf

                    End If
                    astring = astring + BlankCheckValue(BlankCheckValue(r("syohin_name3")) & IIf(BlankCheckValue(r("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString()))
                End If

                ' The item list goes into a larger 10 by 10 box at the upper position; the two
                ' lower copies share the 3.8 and 4.2 box widths used by the fields above.
                c_ld.stringLT(astring, wstartx + 1, wstarty + 7.1, 10, 10, 0.6)


                c_ld.stringLT(astring, wstartx + 1, wstarty + 5.5 + 7.4, 10, 3.8, 0.6)
                c_ld.stringLT(astring, wstartx + 1 + 10, wstarty + 5.4 + 7.4, 10, 4.2, 0.6)

                '適用・のし
                astring = ""
                ' At these positions the summary and the noshi text are drawn separately, each
                ' only when its own print_kbn is 1.
                If r("tekiyo_print_kbn").ToString() = "1" Then
                    astring = BlankCheckValue(r("tekiyo"))
                    c_ld.stringLT(astring, wstartx + 1, wstarty + 7.7, 10, 2.6, 0.6)
                End If

                astring = ""
                If r("nosi_print_kbn").ToString() = "1" Then
                    astring = BlankCheckValue(r("nosi"))
                    c_ld.stringLT(astring, wstartx + 1, wstarty + 8.2, 10, 2.6, 0.6)
                End If

                '宅配問合せ
                Dim wtoiawase As String = BlankCheckValue(r("toiawase"))

                If wtoiawase <> "" Then
                    c_ld.stringLT(wtoiawase.Substring(0, 4) + "-" + wtoiawase.Substring(4, 4) + "-" + wtoiawase.Substring(8, 4), wstartx + 7.65, wstarty + 1.25, 11, 2.3, 0.5)
                    c_ld.stringLT(wtoiawase.Substring(0, 4) + "-" + wtoiawase.Substring(4, 4) + "-" + wtoiawase.Substring(8, 4), wstartx + 6.35, wstarty + 1.95 + 7.9, 11, 2.3, 0.5)
                    c_ld.stringLT(wtoiawase.Substring(0, 4) + "-" + wtoiawase.Substring(4, 4) + "-" + wtoiawase.Substring(8, 4), wstartx + 7.55 + 9, wstarty + 1.95 + 7.9, 11, 2.3, 0.5)

                    Dim bc As New BarCode.GcBarCode
                    bc.Type = BarCode.ValueType.BarType.NW7
                    ' The a characters are NW7 start and stop characters around the toiawase
                    ' value. The result is drawn 57 by 11.5 mm, 49 mm right and 78 mm down from
                    ' the slip origin.
                    bc.Value = "a" & r("toiawase").ToString() & "a"
                    bc.Unit = BarCode.ValueType.Unit.Millimeter
                    bc.CheckDigit = False
                    bc.MessageFont = New System.Drawing.Font("Courier New", 7)
                    Dim img As Image = bc.CreateMetafile()
                    e.Graphics.DrawImage(img, Convert.ToSingle(wstartx * 10 + 49 + leftmargin), Convert.ToSingle(wstarty * 10 + 78 + topmargin), 57, 11.5F)

                End If

                '受付日
                If r("ukedt_print_kbn").ToString() = "1" Then
                    ' The year is padded to four characters and its last two are kept: 9999 gives
                    ' 99, and a value of 7 pads to three spaces and 7, giving a space and 7. Month
                    ' and day are padded to two characters with spaces.
                    c_ld.stringLT(BlankCheckValue(r("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), wstartx + 6.4, wstarty + 2.2, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 7.8, wstarty + 2.2, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 8.8, wstarty + 2.2, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), wstartx + 6.4, wstarty + 2.35 + 7.9, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 7.8, wstarty + 2.35 + 7.9, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 8.8, wstarty + 2.35 + 7.9, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), wstartx + 6.9 + 10, wstarty + 2.4 + 7.9, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 8.2 + 10, wstarty + 2.4 + 7.9, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 9.3 + 10, wstarty + 2.4 + 7.9, 11, 0.4, 0.5)
                End If

                If r("haitatu_print_kbn").ToString() = "1" Then

                    ' Comparing a String with Nothing treats Nothing as an empty string, so a null
                    ' kibo_dt, whose ToString is empty, skips the delivery date.
                    If r("kibo_dt").ToString() <> Nothing Then

                        strD = Convert.ToDateTime(r("kibo_dt"))

                        c_ld.stringLT(strD.Month.ToString("00"), wstartx + 7.8, wstarty + 2.6, 11, 0.5, 0.5)
                        c_ld.stringLT(strD.Day.ToString("00"), wstartx + 8.8, wstarty + 2.6, 11, 0.5, 0.5)
                        c_ld.stringLT(strD.Month.ToString("00"), wstartx + 7.8, wstarty + 2.8 + 7.9, 11, 0.5, 0.5)
                        c_ld.stringLT(strD.Day.ToString("00"), wstartx + 8.8, wstarty + 2.8 + 7.9, 11, 0.5, 0.5)

                        c_ld.stringLT(strD.Month.ToString("00"), wstartx + 8.2 + 10, wstarty + 2.8 + 7.9, 11, 0.5, 0.5)
                        c_ld.stringLT(strD.Day.ToString("00"), wstartx + 9.3 + 10, wstarty + 2.8 + 7.9, 11, 0.5, 0.5)

                    End If
                End If

                ' Int truncates the numeric text, so 14.5 falls in 14 To 15. The values 1 to 11
                ' print 午前中, 12 and 13 print nothing, the pairs from 14 to 21 print the labels
                ' shown, and any other number prints nothing. The samples 10, 18 and 20 show three
                ' of these labels.
                If r("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(r("kibo_jikan").ToString()) = True Then
                        Select Case Int(r("kibo_jikan").ToString())
                            Case 1 To 11
                                c_ld.stringLT("午前中", wstartx + 6.9, wstarty + 3.0, 11, 2, 0.5)
                                c_ld.stringLT("午前中", wstartx + 6.9, wstarty + 3.2 + 7.9, 11, 2, 0.5)
                                c_ld.stringLT("午前中", wstartx + 7.3 + 10, wstarty + 3.2 + 7.9, 11, 2, 0.5)

                            Case 12 To 13

                                '新追加　午後指定
                            Case 14 To 15
                                c_ld.stringLT("14～16時", wstartx + 6.9, wstarty + 3.0, 11, 2, 0.5)
                                c_ld.stringLT("14～16時", wstartx + 6.9, wstarty + 3.2 + 7.9, 11, 2, 0.5)
                                c_ld.stringLT("14～16時", wstartx + 7.3 + 10, wstarty + 3.2 + 7.9, 11, 2, 0.5)

                            Case 16 To 17
                                c_ld.stringLT("16～18時", wstartx + 6.9, wstarty + 3.0, 11, 2, 0.5)
                                c_ld.stringLT("16～18時", wstartx + 6.9, wstarty + 3.2 + 7.9, 11, 2, 0.5)
                                c_ld.stringLT("16～18時", wstartx + 7.3 + 10, wstarty + 3.2 + 7.9, 11, 2, 0.5)

                            Case 18 To 19
                                c_ld.stringLT("18～20時", wstartx + 6.9, wstarty + 3.0, 11, 2, 0.5)
                                c_ld.stringLT("18～20時", wstartx + 6.9, wstarty + 3.2 + 7.9, 11, 2, 0.5)
                                c_ld.stringLT("18～20時", wstartx + 7.3 + 10, wstarty + 3.2 + 7.9, 11, 2, 0.5)

                            Case 20 To 21
                                c_ld.stringLT("19～21時", wstartx + 6.9, wstarty + 3.0, 11, 2, 0.5)
                                c_ld.stringLT("19～21時", wstartx + 6.9, wstarty + 3.2 + 7.9, 11, 2, 0.5)
                                c_ld.stringLT("19～21時", wstartx + 7.3 + 10, wstarty + 3.2 + 7.9, 11, 2, 0.5)

                            Case Else

                        End Select
                    End If
                End If

                '受注キー
                astring = ""
                ' lcd is drawn small at three places on the left half.
                astring = BlankCheckValue(r("lcd"))
                c_ld.stringLT(astring, wstartx + 6.4, wstarty + 5.5, 7, 1, 0.3)
                c_ld.stringLT(astring, wstartx + 8.8, wstarty + 13.2, 7, 1, 0.3)
                c_ld.stringLT(astring, wstartx + 9.2 + 10, wstarty + 13.2, 7, 1, 0.3)

                '枠線
                c_ld.stringLT("0120-01-9625", wstartx + 1.8, wstarty + 8.55 + 5.2, 8, 2.2, 0.4)
                c_ld.stringLT("0120-01-9625", wstartx + 1.8 + 10, wstarty + 8.35 + 5.2, 8, 1.5, 0.3)

                ' Today plus 29 days, printed as a two-digit year with 年, then month with 月 and
                ' day with 日迄. It follows the clock at print time, so a preview and a later print
                ' can differ.
                strD = DateTime.Today.AddDays(29)


                c_ld.stringLT(strD.Year.ToString().Substring(2, 2) & "年" & strD.Month.ToString("00") & "月" & strD.Day.ToString("00") & "日迄", wstartx + 2.6, wstarty + 8.6, 7, 2.2, 0.4)
                c_ld.stringLT(strD.Year.ToString().Substring(2, 2) & "年" & strD.Month.ToString("00") & "月" & strD.Day.ToString("00") & "日迄", wstartx + 18.8, wstarty + 5.9, 7, 2.2, 0.4)

                '電話
                c_ld.stringLC("TEL." + BlankCheckValue(r("todoke_tel")), wstartx + 11.1, wstarty + 0.5, 10.5, 6.5, 0.6)

                '郵便番号
                astring = ""
                If BlankCheckValue(r("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    astring = ""
                Else
                    astring = "〒" & Mid(BlankCheckValue(r("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip")), 4)
                End If
                c_ld.stringLC(astring, wstartx + 11.1, wstarty + 1, 9.5, 6.5, 0.5)

                '住所1'住所２
                astring = ""
                astring = BlankCheckValue(r("todoke_add1")) + vbCrLf + BlankCheckValue(r("todoke_add2"))
                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 1.5, 12, 4.1, 1.5)

                '会社名2
                astring = ""
                astring = BlankCheckValue(r("todoke_name2"))
                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 3, 11, 4.1, 0.8)

                '担当者名・敬称
                astring = ""
                astring = BlankCheckValue(r("todoke_name")) + " "
                Select Case BlankCheckValue(r("todoke_keisyo"))
                    Case "001"
                        astring = astring & "様"
                    Case "002"
                        astring = astring & "御中"
                    Case "003"
                        astring = astring & "先生"
                    Case Else
                        astring = astring & "様"
                End Select
                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 3.8, 12, 4.1, 1)

                '依頼主
                astring = ""
                ' The same equality rule as the Select Case above: matching ids, null on both
                ' sides included, defer to irai_print_kbn, and any value other than 1 or 2 leaves
                ' this area blank.
                If r("irai_id").ToString() = r("todoke_id").ToString() Then
                    Select Case r("irai_print_kbn").ToString()
                        Case "1"
                            '電話
                            c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 11.1, wstarty + 4.8, 12, 2.2, 0.3)

                            '郵便番号
                            If BlankCheckValue(r("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                astring = ""
                            Else
                                astring = "〒" & Mid(BlankCheckValue(r("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip")), 4)
                            End If
                            c_ld.stringLT(astring, wstartx + 13.5, wstarty + 4.8, 12, 1.2, 0.3)

                            '住所1'住所２
                            astring = BlankCheckValue(r("irai_add1"))
                            If BlankCheckValue(r("irai_add2")).ToString <> "" Then
                                astring = astring + vbCrLf + BlankCheckValue(r("irai_add2"))
                            End If
                            If BlankCheckValue(r("irai_name2")).ToString() <> "" Then
                                ' With a company or care-of line the address box is 0.7 high,
                                ' otherwise 1.1.
                                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 0.7)
                            Else
                                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 1.1)
                            End If

                            '会社名2
                            astring = BlankCheckValue(r("irai_name2"))
                            c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.8, 11, 4.1, 0.5)

                            '担当者名・敬称
                            astring = BlankCheckValue(r("irai_name")) + " "
                            Select Case BlankCheckValue(r("irai_keisyo"))
                                Case "001"
                                    astring = astring & "様"
                                Case "002"
                                    astring = astring & "御中"
                                Case "003"
                                    astring = astring & "先生"
                                Case Else
                                    astring = astring & "様"
                            End Select

                            c_ld.stringLT(astring, wstartx + 11.1, wstarty + 6.3, 12, 5, 0.6)

                        Case "2"
                            '電話
                            c_ld.stringLT("TEL." + BlankCheckValue(r("company_tel")), wstartx + 11.1, wstarty + 4.8, 12, 2.2, 0.3)

                            '郵便番号
                            If BlankCheckValue(r("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                                astring = ""
                            Else
                                astring = "〒" & Mid(BlankCheckValue(r("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip")), 4)
                            End If
                            c_ld.stringLT(astring, wstartx + 13.5, wstarty + 4.8, 12, 1.2, 0.3)

                            '住所1'住所２
                            astring = BlankCheckValue(r("company_add1"))
                            If BlankCheckValue(r("company_add2")).ToString <> "" Then
                                astring = astring + vbCrLf + BlankCheckValue(r("company_add2"))
                            End If
                            ' Here too the address height depends on company_name being blank, not
                            ' on irai_name2.
                            If BlankCheckValue(r("company_name")).ToString <> "" Then
                                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 0.7)
                            Else
                                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 1.1)
                            End If

                            '会社名2
                            astring = BlankCheckValue(r("company_name"))
                            c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.8, 11, 4.1, 0.5)

                            '担当者名・敬称
                            astring = BlankCheckValue(r("daihyo_name")) + " "
                            c_ld.stringLT(astring, wstartx + 11.1, wstarty + 6.3, 12, 5, 0.6)
                    End Select
                Else
                    '電話
                    c_ld.stringLT("TEL." + BlankCheckValue(r("irai_tel")), wstartx + 11.1, wstarty + 4.8, 12, 2.2, 0.3)

                    '郵便番号
                    If BlankCheckValue(r("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                        astring = ""
                    Else
                        astring = "〒" & Mid(BlankCheckValue(r("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip")), 4)
                    End If
                    c_ld.stringLT(astring, wstartx + 13.5, wstarty + 4.8, 12, 1.2, 0.3)

                    '住所1'住所２
                    astring = BlankCheckValue(r("irai_add1"))
                    If BlankCheckValue(r("irai_add2")).ToString <> "" Then
                        astring = astring + vbCrLf + BlankCheckValue(r("irai_add2"))
                    End If
                    If BlankCheckValue(r("irai_name2")).ToString <> "" Then
                        c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 0.7)
                    Else
                        c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.1, 10, 4.1, 1.1)
                    End If

                    '会社名2
                    astring = BlankCheckValue(r("irai_name2"))
                    c_ld.stringLT(astring, wstartx + 11.1, wstarty + 5.8, 11, 4.1, 0.5)

                    '担当者名・敬称
                    astring = BlankCheckValue(r("irai_name")) + " "
                    Select Case BlankCheckValue(r("irai_keisyo"))
                        Case "001"
                            astring = astring & "様"
                        Case "002"
                            astring = astring & "御中"
                        Case "003"
                            astring = astring & "先生"
                        Case Else
                            astring = astring & "様"
                    End Select
                    c_ld.stringLT(astring, wstartx + 11.1, wstarty + 6.3, 12, 5, 0.6)

                End If

                '品名
                astring = ""
                If r("print_flg1").ToString() = "1" Then
                    astring = BlankCheckValue(BlankCheckValue(r("syohin_name1")) & IIf(BlankCheckValue(r("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString()))
                End If
                If r("print_flg2").ToString() = "1" Then
                    If astring <> "" Then
                        astring = astring & vbCrLf

                    End If
                    astring = astring + BlankCheckValue(BlankCheckValue(r("syohin_name2")) & IIf(BlankCheckValue(r("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString()))
                End If
                If r("print_flg3").ToString() = "1" Then
                    If astring <> "" Then
                        astring = astring & vbCrLf

                    End If
                    astring = astring + BlankCheckValue(BlankCheckValue(r("syohin_name3")) & IIf(BlankCheckValue(r("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(r("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString()))
                End If
                ' The item list is built exactly as for the left copies and drawn once in a box
                ' 5.6 wide.
                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 6.8, 8, 5.6, 0.6)


                '適用・のし
                astring = ""
                If r("tekiyo_print_kbn").ToString() = "1" Then
                    astring = BlankCheckValue(r("tekiyo"))
                End If
                ' Here the summary and the noshi text share one line. With only nosi enabled, the
                ' text starts with a space; with neither enabled, it is empty.
                If r("nosi_print_kbn").ToString() = "1" Then
                    astring = astring + " " + BlankCheckValue(r("nosi"))
                End If
                c_ld.stringLT(astring, wstartx + 11.1, wstarty + 7.4, 8, 5.6, 0.3)

                '宅配問合せ
                If wtoiawase <> "" Then
                    ' The same 4-4-4 grouping, drawn with stringLC near the top right.
                    c_ld.stringLC(wtoiawase.Substring(0, 4) + "-" + wtoiawase.Substring(4, 4) + "-" + wtoiawase.Substring(8, 4), wstartx + 17.7, wstarty + 0.1, 11, 3, 0.5)

                    Dim bc As New BarCode.GcBarCode
                    bc.Type = BarCode.ValueType.BarType.NW7
                    bc.Value = "a" & r("toiawase").ToString() & "a"
                    bc.Unit = BarCode.ValueType.Unit.Millimeter
                    bc.CheckDigit = False
                    bc.MessageFont = New System.Drawing.Font("Courier New", 7)
                    Dim img As Image = bc.CreateMetafile()
                    ' The second NW7 barcode is drawn 97 mm further right than the first, at 146
                    ' mm, and is 56 mm wide against 57.
                    e.Graphics.DrawImage(img, Convert.ToSingle(wstartx * 10 + 49 + 97 + leftmargin), Convert.ToSingle(wstarty * 10 + 78 + topmargin), 56, 11.5F)

                End If

                '受付日
                If r("ukedt_print_kbn").ToString() = "1" Then
                    ' The year, month and day are formatted the same way as on the left copies and
                    ' drawn once.
                    c_ld.stringLT(BlankCheckValue(r("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(4, " "c).Substring(2, 2), wstartx + 16.9, wstarty + 1.1, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 18.2, wstarty + 1.1, 11, 0.4, 0.5)
                    c_ld.stringLT(BlankCheckValue(r("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString().PadLeft(2, " "c), wstartx + 19.3, wstarty + 1.1, 11, 0.4, 0.5)
                End If

                If r("haitatu_print_kbn").ToString() = "1" Then

                    If r("kibo_dt").ToString() <> Nothing Then
                        strD = Convert.ToDateTime(r("kibo_dt"))

                        c_ld.stringLT(strD.Month.ToString("00"), wstartx + 18.2, wstarty + 1.55, 11, 0.5, 0.5)
                        c_ld.stringLT(strD.Day.ToString("00"), wstartx + 19.3, wstarty + 1.55, 11, 0.5, 0.5)

                    End If
                End If

                If r("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(r("kibo_jikan").ToString()) = True Then
                        ' The same hour ranges and labels as the left copies, drawn once at 17.3
                        ' across.
                        Select Case Int(r("kibo_jikan").ToString())
                            Case 1 To 11
                                c_ld.stringLT("午前中", wstartx + 17.3, wstarty + 1.9, 11, 2, 0.5)
                            Case 12 To 13

                                '新追加　午後指定
                            Case 14 To 15
                                c_ld.stringLT("14～16時", wstartx + 17.3, wstarty + 1.9, 11, 2, 0.5)
                            Case 16 To 17
                                c_ld.stringLT("16～18時", wstartx + 17.3, wstarty + 1.9, 11, 2, 0.5)
                            Case 18 To 19
                                c_ld.stringLT("18～20時", wstartx + 17.3, wstarty + 1.9, 11, 2, 0.5)
                            Case 20 To 21
                                c_ld.stringLT("19～21時", wstartx + 17.3, wstarty + 1.9, 11, 2, 0.5)
                            Case Else
                        End Select
                    End If
                End If

                '受注キー
                astring = ""
                astring = BlankCheckValue(r("lcd"))
                c_ld.stringLT(astring, wstartx + 19.35, wstarty + 2.4, 7, 1, 0.3)

                c_ld.stringLT("0120-01-9625", wstartx + 12.2, wstarty + 7.95, 8, 2.2, 0.4)

                Try
                    ' Each layout item is placed relative to the current slip origin, so it
                    ' repeats on both slips of the sheet. The outer Try keeps a failure here from
                    ' stopping the page.
                    If fixprintdata.Count > 0 Then
                        For Each fp As String() In fixprintdata
                            Dim x As Decimal = 0
                            Dim y As Decimal = 0
                            Dim x1 As Decimal = 0
                            Dim y1 As Decimal = 0
                            Dim wid As Decimal
                            ' ToUpper makes the kind match whatever its case, so line also counts
                            ' as LINE; kinds other than LINE, PIE and MOJI are ignored.
                            Select Case fp(7).ToUpper()
                                Case "LINE"
                                    ' Each item has its own Try, so a value that will not convert
                                    ' to a number skips only that item.
                                    Try
                                        x = Convert.ToDecimal(fp(1))
                                        ' x and x1 are shifted by the slip's x origin and y and y1
                                        ' by its y origin. On the second slip, a y of 2 becomes
                                        ' 15.3 + 2 = 17.3.
                                        x = wstartx + x

                                        x1 = Convert.ToDecimal(fp(3))
                                        x1 = wstartx + x1

                                        y = Convert.ToDecimal(fp(2))
                                        y = wstarty + y

                                        y1 = Convert.ToDecimal(fp(4))
                                        y1 = wstarty + y1

                                        wid = Convert.ToDouble(fp(5))

                                        c_ld.line(x, y, x1, y1, wid)

                                    Catch ex As Exception

                                    End Try
                                Case "PIE"
                                    Try
                                        x = Convert.ToDecimal(fp(1))
                                        x = wstartx + x

                                        x1 = Convert.ToDecimal(fp(3))
                                        x1 = wstartx + x1

                                        y = Convert.ToDecimal(fp(2))
                                        y = wstarty + y

                                        y1 = Convert.ToDecimal(fp(4))
                                        y1 = wstarty + y1

                                        wid = Convert.ToDouble(fp(5))

                                        ' PIE uses the same two points and width value as LINE and
                                        ' passes them to c_ld.pie.
                                        c_ld.pie(x, y, x1, y1, wid)

                                    Catch ex As Exception

                                    End Try
                                Case "MOJI"
                                    Try
                                        x = Convert.ToDecimal(fp(1))
                                        x = wstartx + x

                                        y = Convert.ToDecimal(fp(2))
                                        y = wstarty + y

                                        ' A blank wid gives text with only a size, width and
                                        ' height passed as 0; otherwise wid and heig become the
                                        ' box width and height.
                                        If fp(5) = "" Then
                                            '文字サイズのみ
                                            c_ld.stringLT(fp(8), x, y, Convert.ToDecimal(fp(9)), 0, 0)
                                        Else
                                            '文字サイズと幅指定あり
                                            c_ld.stringLT(fp(8), x, y, Convert.ToDecimal(fp(9)), CDec(fp(5)), CDec(fp(6)))
                                        End If

                                    Catch ex As Exception

                                    End Try
                            End Select
                        Next
                    End If
                Catch ex As Exception

                End Try
            Else
                ' Reached on the third row of a page; leaving here before key += 1 keeps that row
                ' as the next page's first.
                Exit For
            End If

            ' icnt rises after each slip, so only the move from slip 1 to slip 2 shifts wstarty;
            ' on the move to 3 the check fails and wstarty stays put.
            icnt += 1
            If icnt <= rowcnt Then
                wstarty = wstarty + sizww
            End If
            ' Advanced once for every slip drawn, so across the pages of one job it runs from the
            ' starting row to the row count.
            key += 1

        Next jj

        ' Rows remain while key is still a valid index. With five rows, key is 4 after page 2, so
        ' page 3 is requested; after page 3 key is 5 and the job ends.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True

            'ページ設定（改ページ時の開始キー）
            If pagePreViewFlg Then
                ' Records the start row of the page about to be drawn, e.g. 2 after page 1 and 4
                ' after page 2.
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' Once recording has stopped, a SomePages job ends as soon as the next page number
                ' would pass ToPage. The same resets as at the end of the data apply, but
                ' pagePreViewFlg stays False.
                If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' More pages follow inside the range, so the FromPage jump must not run again
                    ' on the next page.
                    printStart = False

                End If
            End If
        Else
            ' Reached once key has passed the last row. The job ends, and il_totalpage gets the
            ' number of the page just drawn, e.g. 3 for five rows.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' From here on, later jobs read pageStartKey without adding to it, and printStart lets
            ' the next job make its FromPage jump again.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub
End Class
