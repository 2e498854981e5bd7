' Prints one shipping label per row of a query result. ue_query fills a DataSet with either three
' fixed sample rows or the current login's KronekoB2 rows, joined to order, detail, product, noshi
' and company data, and can also load extra drawing items from fixb2print.xml. The PrintDocument
' pd then raises PrintPage once per page, and pd_PrintPage draws a background frame image followed
' by the fields, barcodes and extra items for the row at index key. The fields key, il_page,
' pageStartKey, pagePreViewFlg and printStart carry state across pages and across print jobs: a
' preview pass records the row that starts each page, so a later print of a page range can jump to
' it. ue_query must run before printing, because pd_PrintPage reads ds.Tables(0) without checking
' that it exists.
Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.SystemDatetime

Public Class Cpt_A5_laser_collect_b2w_new
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer-style constructor. It runs the parameterless constructor first, so pd exists, and
    ''' then registers this component with the container so that the container disposes it together
    ''' with its other components.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Windows.Forms クラス作成デザイナーのサポートに必要です
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' Builds pd through InitializeComponent. Without this call, pd stays Nothing and no PrintPage
    ''' events can be raised.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'Component は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Component is disposed even if disposing the
        ' designer container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Component デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so that pd_PrintPage, through its Handles clause, receives every
    ''' PrintPage event raised while pd prints or previews.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the label rows loaded by ue_query. Table 0 is the only table read when printing, one
    ''' row per page.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to print. pd_PrintPage advances it by one per page
    ''' and resets it to 0 when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Page number of the page being produced. It is incremented before each further page, set from
    ''' FromPage when a page range starts, and reset to 1 at the end of a job.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 on every page and overwritten with the final il_page value when a job ends.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, filled only while pagePreViewFlg is True. Entry n holds
    ''' the key that starts page n+1, so a range print from page p reads entry p-1.
    ''' </summary>
    Dim pageStartKey As ArrayList = New ArrayList
    ''' <summary>
    ''' True while the first (preview) pass runs, so page start rows are recorded. pd_PrintPage sets
    ''' it to False once the last row has been printed, and later jobs then reuse the recorded list
    ''' instead of extending it.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only on the first page of a job. It gates the jump to FromPage, so that jump happens
    ''' once rather than on every page.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Offsets in millimetres that are added to every drawing position. ue_query sets them, and
    ''' pd_PrintPage also passes them to CL scaled down by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Extra drawing items read from fixb2print.xml. Each array holds the ten fields prtno, x, y,
    ''' x1, y1, wid, heig, syurui, moji and mojisize, in that order, and each item is drawn on every
    ''' label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Stores the margins, rebuilds ds from the database and reloads fixprintdata. When test_flg is
    ''' True, the query returns three sample rows instead of real data. It must be called before pd
    ''' prints, and a failed query leaves ds cleared and fixprintdata unchanged.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim SQLw As String = ""

        ' Rows from an earlier query are removed first, so a re-query does not mix old and new
        ' labels.
        ds.Clear()
        ' The sample branch selects literal values joined to the current company's m_company row.
        ' This produces exactly three rows if that company row exists and none if it does not. The
        ' rows vary cool_kbn ('0', '1', '2'), kibo_jikan (10, 20, 18), siwake_cd and toiawase, so
        ' each marking path can be seen in a preview.
        If test_flg = True Then
            SQLw = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' toiawase must have at least 12 characters because the print code slices it into
            ' three 4-character groups; '999999999999' prints as 9999-9999-9999. A siwake_cd value
            ' must have at least 7 characters, because characters 2 to 7 are taken from it.
            SQLw = SQLw & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLw = SQLw & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLw = SQLw & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' The siwake_cd value 'XXXXXXX' reduces to 'XXXXXX' in pd_PrintPage. That is the one
            ' value for which the sorting barcode becomes "00" instead of "0" plus six characters
            ' plus "0".
            SQLw = SQLw & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLw = SQLw & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLw = SQLw & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLw = SQLw & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            SQLw = SQLw & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQLw = SQLw & " From m_company "
            ' Single quotes in the company code are doubled before being placed inside the SQL
            ' literal, so the value stays inside the quotes.
            SQLw = SQLw & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ' UNION ALL keeps all three sample rows even though they share most of their values,
            ' where a plain UNION would merge identical rows.
            SQLw = SQLw & "UNION ALL " & vbCrLf
            SQLw = SQLw & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQLw = SQLw & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLw = SQLw & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLw = SQLw & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLw = SQLw & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLw = SQLw & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLw = SQLw & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLw = SQLw & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            SQLw = SQLw & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQLw = SQLw & " From m_company "
            SQLw = SQLw & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            SQLw = SQLw & "UNION ALL " & vbCrLf
            SQLw = SQLw & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            SQLw = SQLw & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            SQLw = SQLw & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            SQLw = SQLw & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            SQLw = SQLw & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            SQLw = SQLw & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            SQLw = SQLw & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            SQLw = SQLw & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' The third sample row also sets coolreito_reizokbn and haso_print_kbn to 1.
            ' pd_PrintPage does not read these two columns, so they only reach the DataSet.
            SQLw = SQLw & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            SQLw = SQLw & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            SQLw = SQLw & " From m_company "
            SQLw = SQLw & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else
            SQLw = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            SQLw = SQLw & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf

            SQLw = SQLw & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            SQLw = SQLw & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            SQLw = SQLw & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf

            SQLw = SQLw & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' The first two address parts are concatenated with ISNULL so that a missing part
            ' becomes an empty string rather than making the whole irai_add1 NULL.
            SQLw = SQLw & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            SQLw = SQLw & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            SQLw = SQLw & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            SQLw = SQLw & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            SQLw = SQLw & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            SQLw = SQLw & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            SQLw = SQLw & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Every product column below uses the same test. If all three daihiki_Syoname values
            ' together are empty or NULL, the Buy_detail product name, quantity and the m_syohin
            ' print_flg are used. Otherwise the daihiki names are used with quantity '0' and print
            ' flag '1'. For example, daihiki_Syoname1 'A' with the other two NULL gives
            ' syohin_name1 'A', Syohin_su1 '0' and print_flg1 '1', so the label shows 'A' without
            ' a quantity suffix.
            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf

            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf

            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then syohin2.print_flg else '1' end print_flg2, " & vbCrLf

            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf

            SQLw = SQLw & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " &
            " then syohin3.print_flg else '1' end print_flg3, " & vbCrLf

            SQLw = SQLw & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            SQLw = SQLw & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' isnull turns a missing coolreito_reizokbn into 0. yprisize is renamed hakosize,
            ' which is the value printed in the size box when b2sizeprint.dll is present.
            SQLw = SQLw & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' tax column. The base amount is KronekoB2.daihiki_amount when it is not NULL.
            ' Otherwise it is the sum of syohin_amount1 to 3 plus soryo, each NULL taken as 0 and
            ' cast to numeric(15,3). With tax_kbn '1', the tax is the base minus
            ' base/(tax_rates+1): 11000 at a rate of 0.1 gives 11000 − 10000 = 1000. With any
            ' other tax_kbn, it is base × tax_rates, so 10000 gives 1000. Either result passes
            ' through dbo.hasusyori with hasusyori_kbn.
            SQLw = SQLw & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            SQLw = SQLw & " ( ( KronekoB2.daihiki_amount ) "
            SQLw = SQLw & "  / (m_company.tax_rates + 1))) else "
            SQLw = SQLw & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            SQLw = SQLw & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            SQLw = SQLw & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQLw = SQLw & "  / (m_company.tax_rates + 1))) else "
            SQLw = SQLw & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            SQLw = SQLw & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "

            ' daibiki_amount column, using the same choice of base amount as tax. With tax_kbn '1'
            ' the base is returned unchanged. With any other value, base × tax_rates is passed
            ' through dbo.hasusyori and added to the base. For example, 10000 at a rate of 0.1
            ' gives 10000 + 1000 = 11000 before that function's treatment of the 1000.
            SQLw = SQLw & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            SQLw = SQLw & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            SQLw = SQLw & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            SQLw = SQLw & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            SQLw = SQLw & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            SQLw = SQLw & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            SQLw = SQLw & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            SQLw = SQLw & "  * (m_company.tax_rates ))) end end daibiki_amount "

            ' Left joins keep every KronekoB2 row even if its Buy or Buy_detail row is missing;
            ' the fields from the missing tables then come back NULL. Buy_detail is matched line
            ' by line through row_no.
            SQLw = SQLw & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            SQLw = SQLw & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            SQLw = SQLw & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            SQLw = SQLw & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            SQLw = SQLw & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf

            ' m_syohin is joined three times under separate aliases, one for each product slot, so
            ' that each slot gets its own print_flg.
            SQLw = SQLw & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            SQLw = SQLw & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            SQLw = SQLw & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            SQLw = SQLw & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            SQLw = SQLw & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            SQLw = SQLw & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf

            SQLw = SQLw & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The comma after the m_noshi join cross-joins m_company. The WHERE filter on
            ' company_cd then narrows it to the current company's row, attaching the same company
            ' data and tax settings to every label row.
            SQLw = SQLw & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' The rows are limited to those whose UserName equals the SQL login of the current
            ' connection and to the current dentype. The ORDER BY on auto_no fixes the page order,
            ' which pageStartKey relies on when a page range is printed later.
            SQLw = SQLw & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            SQLw = SQLw & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            SQLw = SQLw & "ORDER BY KronekoB2.auto_no"

        End If

        ' MySqlSelect reports failure with False. In that case nothing else is loaded and ds is
        ' left as cleared above.
        If MySqlSelect(SQLw, ds, True) = False Then
            Exit Sub
        End If

        Try

            ' fixprintdata is reloaded only when the XML file exists. If the file is absent,
            ' whatever an earlier call loaded stays in the list and is still drawn.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") = True Then
                fixprintdata.Clear()

                Dim settings = New DataSet

                settings = New DataSet
                settings.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If settings.Tables.Count > 0 Then
                    ' Only rows whose prtno is "152" are kept. BlankCheckValue is applied to each
                    ' column before ToString, and the ten values are copied in the index order
                    ' that the drawing loop in pd_PrintPage expects.
                    For Each row As DataRow In settings.Tables(0).Rows
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "152" Then
                            Dim onePrintData(9) As String
                            onePrintData(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            onePrintData(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            onePrintData(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            onePrintData(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            onePrintData(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString
                            onePrintData(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            onePrintData(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString
                            onePrintData(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            onePrintData(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            onePrintData(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(onePrintData)
                        End If
                    Next
                End If
                settings.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one label per call. It handles the starting row for page ranges, draws the frame and
    ''' the row at index key, and then decides whether another page follows. Each call reads and
    ''' updates the shared fields listed above, so calls depend on earlier pages and earlier jobs.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first page of a preview, page 1 is recorded as starting at row 0, so that
        ' pageStartKey(0) exists for range lookups.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' On the first page of a job that prints pages FromPage..ToPage with FromPage above 1, key
        ' jumps to the row that the preview recorded for that page. For example, FromPage 3 takes
        ' key from pageStartKey(2). If no preview filled the list up to that page, the lookup has
        ' no entry to read.
        If e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages And _
           e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        '用紙設定
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        'コピー用紙設定
        Dim CL As cmn.c_listdraw = New cmn.c_listdraw
        ' CL draws through this page's Graphics, so a new drawer is created for each page.
        CL.list = e

        Dim fontyped As String = "ＭＳ ゴシック"
        ' Reads the font name from the OKURIJOU section. If the setting leaves fontyped empty, the
        ' font falls back to the built-in default.
        GetIniFile("OKURIJOU", "okuri_font", fontyped)
        If fontyped = "" Then
            fontyped = "ＭＳ ゴシック"
        End If
        CL.SetFontType(fontyped)

        Dim SagyouYMD As String = "" '作業予定日
        Dim Pstr As String = ""
        '余白設定
        Dim lmargin As Decimal
        Dim tmargin As Decimal
        tmargin = topmargin
        lmargin = leftmargin
        ' CL takes positions on a scale ten times coarser than the millimetre values used with
        ' DrawImage: one CL unit matches 10 mm, which is why listxy and listyx are multiplied by
        ' 10 in the DrawImage calls. A topmargin of 5 is therefore passed to CL as 0.5.
        tmargin = tmargin / 10
        lmargin = lmargin / 10
        CL.setmargin(lmargin, tmargin)
        Dim y As Integer
        Dim x As Integer
        Dim hesei As Decimal = 9.9D
        Dim tatesei As Decimal = 0.5D
        Dim CNT As Decimal = 0
        ' Each page holds exactly one label. listxy and listyx, 0 and 0.5 here, are the label
        ' origin on CL's scale, and every field position below is added to them.
        y = 1 '１ページのみ

        Dim listxy As Decimal
        Dim listyx As Decimal
        listxy = CNT
        listyx = tatesei
        il_totalpage = 1
        ' The background frame is drawn on every page, even when no row is left. With tatesei 0.5
        ' its top lands at 0.5×10 + topmargin − 4, which is 1 mm below the top margin, and it is
        ' drawn 210 × 148 mm.
        e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v3_new, CType((listxy * 10) + leftmargin, Single), CType((listyx * 10) + topmargin - 4, Single), 210, 148)

        x = 0
        Dim posi As Integer = 1

        ' The loop runs its body at most once: it prints the row at key, advances key and exits.
        ' Looping from key only serves to skip drawing when key is already past the last row.
        For x = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(x)
            Dim wakecd As String
            ' Characters 2 to 7 of siwake_cd (Substring(1, 6)) become the sorting code. A
            ' non-empty value shorter than 7 characters makes Substring throw, which ends the page
            ' with an exception.
            If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                wakecd = ""
            Else
                wakecd = dr("siwake_cd").ToString.Substring(1, 6)
            End If

            If wakecd <> "" Then
                ' CODE39 sorting barcode with a check digit and no human-readable text. The value
                ' is "0" + code + "0", so siwake_cd '9993999' gives code "993999" and barcode
                ' "09939990". The image is placed 9 mm right of the left margin and 0.8 mm above
                ' the top margin, sized 44 × 12.3 mm.
                Dim barcode As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE39
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37, 12.3)
                barcode.CheckDigit = True
                barcode.Message = False

                ' The sample value 'XXXXXXX' gives the code "XXXXXX", which is encoded as "00"
                ' instead.
                If wakecd = "XXXXXX" Then
                    barcode.Value = "00"
                Else
                    barcode.Value = "0" & wakecd & "0"
                End If
                Dim ii As System.Drawing.Image
                ii = barcode.CreateMetafile
                e.Graphics.DrawImage(ii, CType((listxy * 10) + leftmargin, Single) + 9.0!, CType((listyx * 10) + topmargin, Single) - 0.8!, 44, 12.3!)
                ii.Dispose()
                barcode.Dispose()

                ' The same code is also printed as three 2-character pairs with an underline, for
                ' example "993999" as "99-39-99".
                Dim str1 As String = wakecd.Substring(0, 2)
                Dim str2 As String = wakecd.Substring(2, 2)
                Dim str3 As String = wakecd.Substring(4, 2)
                CL.stringLT(str1 & "-" & str2 & "-" & str3, listxy + 5.2, listyx + 0.2, 26, 3.8, 1.2)
                CL.line(listxy + 5.2, listyx + 1.1, listxy + 4.5 + 4.6, listyx + 1.1, 0.5)

            End If


            Dim strMain As String = ""
            ' Most fields are printed in three places on the form with different offsets and
            ' sizes. The third copy sits further right (9.9 units) and the second and third lower
            ' (7.9 units). Each copy must be moved separately when the layout changes.
            CL.stringLT("TEL." & BlankCheckValue(dr("todoke_tel"), TypeS.Str), listxy + 1.6, listyx + 1.7, 11, 3.5, 0.5)
            CL.stringLT("TEL." & BlankCheckValue(dr("todoke_tel"), TypeS.Str), listxy + 1.6, listyx + 1.7 + 7.9, 10, 3.5, 0.5)
            CL.stringLT("TEL." & BlankCheckValue(dr("todoke_tel"), TypeS.Str), listxy + 1.7 + 9.9, listyx + 1.73 + 7.9, 9, 3.5, 0.5)

            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                strMain = ""
            Else
                ' The postal code is split after its third character: '1234567' prints as
                ' 〒123-4567. An empty value prints nothing at all, including no 〒 sign.
                strMain = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If

            CL.stringLT(strMain, listxy + 5.2, listyx + 1.7, 11, 2, 0.5)

            CL.stringLT(strMain, listxy + 5.7, listyx + 1.7 + 7.9, 10, 2, 0.5)

            CL.stringLT(strMain, listxy + 5.4 + 9.05, listyx + 1.73 + 7.9, 9, 2, 0.5)

            ' The two address parts go on separate lines. This relies on stringLT wrapping at the
            ' embedded CR LF inside its box.
            strMain = BlankCheckValue(dr("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            CL.stringLT(strMain, listxy + 1.6, listyx + 2.1, 12, 5, 1)
            CL.stringLT(strMain, listxy + 1.6, listyx + 2.1 + 7.9, 10, 7, 0.8)
            CL.stringLT(strMain, listxy + 1.7 + 9.9, listyx + 2.05 + 7.9, 10, 4, 0.8)

            strMain = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            CL.stringLT(strMain, listxy + 1.6, listyx + 3.1, 11, 5, 0.5)
            CL.stringLT(strMain, listxy + 1.6, listyx + 2.9 + 7.9, 10, 7, 0.4)
            CL.stringLT(strMain, listxy + 1.7 + 9.9, listyx + 2.85 + 7.9, 10, 5.5, 0.4)

            strMain = BlankCheckValue(dr("todoke_name"), TypeS.Str) & " "
            ' The honorific code sets the suffix: '001' gives 様, '002' gives 御中, '003' gives 先生,
            ' and any other value, empty included, also gives 様. The same mapping is repeated for
            ' every name printed below.
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    strMain = strMain & "様"
                Case "002"
                    strMain = strMain & "御中"
                Case "003"
                    strMain = strMain & "先生"
                Case Else
                    strMain = strMain & "様"
            End Select
            CL.stringLT(strMain, listxy + 1.6, listyx + 3.6, 11, 5, 0.5)
            CL.stringLT(strMain, listxy + 1.6, listyx + 3.3 + 7.9, 10, 7, 0.5)
            CL.stringLT(strMain, listxy + 1.7 + 9.9, listyx + 3.25 + 7.9, 10, 5.5, 0.5)

            strMain = ""
            ' When the requester and the recipient IDs match, irai_print_kbn chooses the sender
            ' block: "1" prints the requester, "2" prints the company with its representative name
            ' and no honorific, and any other value leaves the block empty. IDs are compared as
            ' text, so two NULLs count as equal and also take this branch. When the IDs differ,
            ' the requester is always printed.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then

                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        '依頼人情報を表示
                        CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.9, listyx + 4.1, 10, 2.2, 0.3)
                        CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.9, listyx + 4.2 + 7.4, 10, 2.2, 0.3)
                        CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.95 + 10, listyx + 4.09 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            strMain = ""
                        Else
                            strMain = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If

                        CL.stringLT(strMain, listxy + 5.4, listyx + 4.1, 10, 1.2, 0.3)
                        CL.stringLT(strMain, listxy + 5.4, listyx + 4.2 + 7.4, 10, 1.2, 0.3)
                        CL.stringLT(strMain, listxy + 5.45 + 9, listyx + 4.09 + 7.4, 10, 1.2, 0.3)

                        strMain = BlankCheckValue(dr("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 4.4, 10, 4.5, 0.6)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 4.4 + 7.45, 10, 7, 0.6)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 4.39 + 7.4, 10, 4.8, 0.5)

                        strMain = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.0, 10, 4.5, 0.3)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.0 + 7.4, 10, 7, 0.3)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.0 + 7.3, 10, 4.8, 0.3)

                        strMain = BlankCheckValue(dr("irai_name"), TypeS.Str) & " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                strMain = strMain & "様"
                            Case "002"
                                strMain = strMain & "御中"
                            Case "003"
                                strMain = strMain & "先生"
                            Case Else
                                strMain = strMain & "様"
                        End Select
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.3, 10, 5, 0.3)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.3 + 7.4, 10, 7, 0.3)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.24 + 7.3, 10, 5, 0.3)
                    Case "2"
                        '発行者情報を表示
                        CL.stringLT("TEL." & BlankCheckValue(dr("company_tel"), TypeS.Str), listxy + 1.9, listyx + 4.1, 10, 2.2, 0.3)
                        CL.stringLT("TEL." & BlankCheckValue(dr("company_tel"), TypeS.Str), listxy + 1.9, listyx + 4.2 + 7.4, 10, 2.2, 0.3)
                        CL.stringLT("TEL." & BlankCheckValue(dr("company_tel"), TypeS.Str), listxy + 1.95 + 10, listyx + 4.09 + 7.4, 10, 2.2, 0.3)

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            strMain = ""
                        Else
                            strMain = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If

                        CL.stringLT(strMain, listxy + 5.4, listyx + 4.1, 10, 1.2, 0.3)
                        CL.stringLT(strMain, listxy + 5.4, listyx + 4.2 + 7.4, 10, 1.2, 0.3)
                        CL.stringLT(strMain, listxy + 5.45 + 9, listyx + 4.09 + 7.4, 10, 1.2, 0.3)

                        strMain = BlankCheckValue(dr("company_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("company_add2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 4.4, 10, 4.5, 0.6)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 4.4 + 7.45, 10, 7, 0.6)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 4.39 + 7.4, 10, 4.8, 0.5)

                        strMain = BlankCheckValue(dr("company_name"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.0, 10, 4.5, 0.3)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.0 + 7.4, 10, 7, 0.3)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.0 + 7.3, 10, 4.8, 0.3)

                        strMain = BlankCheckValue(dr("daihyo_name"), TypeS.Str) & " "

                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.3, 10, 5, 0.3)
                        CL.stringLT(strMain, listxy + 1.9, listyx + 5.3 + 7.4, 10, 7, 0.3)
                        CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.24 + 7.3, 10, 5, 0.3)

                End Select


            Else
                '依頼人情報を表示
                CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.9, listyx + 4.1, 10, 2.2, 0.3)
                CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.9, listyx + 4.2 + 7.4, 10, 2.2, 0.3)
                CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 1.95 + 10, listyx + 4.09 + 7.4, 10, 2.2, 0.3)

                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    strMain = ""
                Else
                    strMain = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If

                CL.stringLT(strMain, listxy + 5.4, listyx + 4.1, 10, 1.2, 0.3)
                CL.stringLT(strMain, listxy + 5.4, listyx + 4.2 + 7.4, 10, 1.2, 0.3)
                CL.stringLT(strMain, listxy + 5.45 + 9, listyx + 4.09 + 7.4, 10, 1.2, 0.3)

                strMain = BlankCheckValue(dr("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 4.4, 10, 4.5, 0.6)
                CL.stringLT(strMain, listxy + 1.9, listyx + 4.4 + 7.45, 10, 7, 0.6)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 4.39 + 7.4, 10, 4.8, 0.5)

                strMain = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.0, 10, 4.5, 0.3)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.0 + 7.4, 10, 7, 0.3)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.0 + 7.3, 10, 4.8, 0.3)

                strMain = BlankCheckValue(dr("irai_name"), TypeS.Str) & " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        strMain = strMain & "様"
                    Case "002"
                        strMain = strMain & "御中"
                    Case "003"
                        strMain = strMain & "先生"
                    Case Else
                        strMain = strMain & "様"
                End Select
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.3, 10, 5, 0.3)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.3 + 7.4, 10, 7, 0.3)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.24 + 7.3, 10, 5, 0.3)


            End If
            strMain = ""
            If dr("print_flg1").ToString = "1" Then
                ' The quantity is appended as " × n" only when it is non-zero. A quantity of 3
                ' gives "name × 3", while the 0 forced for daihiki names gives just the name. The
                ' print flag has to be the string "1" for the line to be drawn.
                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.7, 10, 4, 0.45)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.6 + 7.4, 8, 7, 0.2)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.52 + 7.3, 8, 6, 0.2)
            End If
            strMain = ""
            If dr("print_flg2").ToString = "1" Then

                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 6.1, 10, 4, 0.45)
                CL.stringLT(strMain, listxy + 1.9, listyx + 5.8 + 7.4, 8, 7, 0.2)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.73 + 7.3, 8, 6, 0.2)
            End If
            strMain = ""
            If dr("print_flg3").ToString = "1" Then

                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 6.5, 10, 4, 0.45)
                CL.stringLT(strMain, listxy + 1.9, listyx + 6.0 + 7.4, 8, 7, 0.2)
                CL.stringLT(strMain, listxy + 1.95 + 10, listyx + 5.92 + 7.3, 8, 6, 0.2)
            End If

            strMain = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then

                strMain = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 6.93, 10, 2.6, 0.6)

            End If

            strMain = ""
            If dr("nosi_print_kbn").ToString = "1" Then

                strMain = BlankCheckValue(dr("nosi"), TypeS.Str)
                CL.stringLT(strMain, listxy + 1.9, listyx + 7.53, 10, 2.6, 0.3)

            End If

            ' Tracking number, printed as three 4-character groups; '111111111111' prints as
            ' 1111-1111-1111. Any non-empty value shorter than 12 characters makes Substring
            ' throw.
            Dim toiawase As String = BlankCheckValue(dr("toiawase"), TypeS.Str)
            If toiawase <> "" Then

                CL.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), listxy + 8.45, listyx + 1.25, 10, 2.3, 0.5)
                CL.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), listxy + 8.45, listyx + 1.25 + 7.9, 10, 2.3, 0.5)
                CL.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), listxy + 8.9 + 6, listyx + 1.3 + 7.9, 10, 2.3, 0.5)

                ' CODE128B barcode of the tracking number, wrapped as "a" + number + "a", without
                ' a check digit. It is drawn 57 mm right and 73 mm down from the margins at 53 ×
                ' 17.3 mm. The second copy further down uses "b" wrappers and a separate message
                ' text.
                Dim barcode As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE128B
                barcode.Value = "a" & dr("toiawase").ToString & "a"
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                barcode.CheckDigit = False
                barcode.MessageFont = New Font("Courier New", 7)
                Dim ii As System.Drawing.Image
                ii = barcode.CreateMetafile
                e.Graphics.DrawImage(ii, CType((listxy * 10) + 57 + leftmargin, Single), CType((listyx * 10) + 73 + topmargin, Single), 53, 17.3!)
                ii.Dispose()
                barcode.Dispose()
            End If

            '集荷日
            If dr("ukedt_print_kbn").ToString = "1" Then

                ' The year is left-padded to four characters and its last two are kept: a
                ' four-digit year prints its last two digits, and "5" becomes "   5", which prints
                ' " 5". Month and day are padded to two characters with a space.
                strMain = BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2)
                CL.stringLT(strMain, listxy + 9.1, listyx + 1.63, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 9.81, listyx + 1.63, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 10.4, listyx + 1.63, 8, 0.4, 0.3)

                strMain = BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2)
                CL.stringLT(strMain, listxy + 9.1, listyx + 1.65 + 7.9, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 9.81, listyx + 1.65 + 7.9, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 10.4, listyx + 1.65 + 7.9, 8, 0.4, 0.3)
            End If
            '配達予定日
            If dr("haitatu_print_kbn").ToString = "1" Then
                ' A NULL kibo_dt converts to an empty string, so nothing is printed. Any other
                ' value must convert to a date, otherwise Convert.ToDateTime throws. Month and day
                ' print as two digits, for example 3 as 03.
                If dr("kibo_dt").ToString <> "" Then
                    Dim acd As Date = Convert.ToDateTime(dr("kibo_dt"))
                    CL.stringLT(acd.Month.ToString("00"), listxy + 8.9, listyx + 2.3, 11, 0.5, 0.5)
                    CL.stringLT("月", listxy + 9.3, listyx + 2.3, 11, 0.5, 0.5)
                    CL.stringLT(acd.Day.ToString("00"), listxy + 9.7, listyx + 2.3, 11, 0.5, 0.5)
                    CL.stringLT("日", listxy + 10.1, listyx + 2.3, 11, 0.5, 0.5)

                    CL.stringLT(acd.Month.ToString("00"), listxy + 9.15, listyx + 2.6 + 7.9, 11, 0.5, 0.5)
                    CL.stringLT("月", listxy + 9.55, listyx + 2.6 + 7.9, 11, 0.5, 0.5)
                    CL.stringLT(acd.Day.ToString("00"), listxy + 9.95, listyx + 2.6 + 7.9, 11, 0.5, 0.5)
                    CL.stringLT("日", listxy + 10.35, listyx + 2.6 + 7.9, 11, 0.5, 0.5)

                End If
            End If
            ' Only numeric kibo_jikan values reach the banding below: 1–11 prints 午前中, 12–13
            ' prints nothing, 14–15 prints 14～16時, 16–17 prints 16～18時, 18–19 prints 18～20時, 20–21
            ' prints 19～21時, and any other number prints 指定なし. The sample values 10, 20 and 18
            ' give 午前中, 19～21時 and 18～20時.
            If dr("kibo_jikan").ToString <> "" Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Dim amoji As Object = Int(dr("kibo_jikan").ToString)
                    If amoji >= CInt(1) AndAlso amoji <= CInt(11) Then
                        CL.stringLT("午前中", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("午前中", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    ElseIf amoji >= CInt(12) AndAlso amoji <= CInt(13) Then
                    ElseIf amoji >= CInt(14) AndAlso amoji <= CInt(15) Then
                        CL.stringLT("14～16時", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("14～16時", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    ElseIf amoji >= CInt(16) AndAlso amoji <= CInt(17) Then
                        CL.stringLT("16～18時", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("16～18時", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    ElseIf amoji >= CInt(18) AndAlso amoji <= CInt(19) Then
                        CL.stringLT("18～20時", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("18～20時", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    ElseIf amoji >= CInt(20) AndAlso amoji <= CInt(21) Then
                        CL.stringLT("19～21時", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("19～21時", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    Else
                        CL.stringLT("指定なし", listxy + 9.0, listyx + 3.05, 11, 1.5, 0.4)
                        CL.stringLT("指定なし", listxy + 9.3, listyx + 3.63 + 7.9, 11, 1.5, 0.4)
                    End If
                End If
            End If

            '代引金額
            Try
                ' Convert.ToInt64 rounds the amount to a whole number, which "#,##0" then groups:
                ' 54000 prints as 54,000. A NULL amount throws, which is caught, so no amount is
                ' printed on either copy, because both calls share the Try.
                CL.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), listxy + 8.6, listyx + 3.75, 2.1, 0.8, 11)

                CL.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), listxy + 8.6 + 9.3, listyx + 1.9 + 7.85, 2.05, 0.8, 11)
            Catch ex As Exception

            End Try

            Try
                ' The label is drawn before the conversion, so it still appears when a NULL tax
                ' makes the amount line throw and get skipped.
                CL.stringLC("消費税額等 ", listxy + 8.6 + 9.35, listyx + 1.93 + 8.33, 5, 2.1, 0.5)

                CL.stringRC(Convert.ToInt64(dr("tax")).ToString("#,##0"), listxy + 8.7 + 8.9, listyx + 1.93 + 8.35, 2.3, 0.5, 7)

            Catch ex As Exception

            End Try

            CL.stringLT("現金", listxy + 7.0, listyx + 4.4, 6, 4.6, 1.5)

            '荷物種類
            Select Case dr("cool_kbn").ToString
                Case "1"
                    CL.wakufill(listxy + 9.3, listyx + 0.2, 1.6, 0.8)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷蔵", listxy + 9.15, listyx + 0.2, 2, 0.9, 22)
                Case "2"
                    CL.wakufill(listxy + 9.3, listyx + 0.2, 1.6, 0.8)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷凍", listxy + 9.15, listyx + 0.2, 2, 0.9, 22)
            End Select

            ' Outline of the size box, drawn with millimetre-scale values (listxy × 10 + 92),
            ' unlike the CL-scale positions around it.
            CL.wakuline(listxy * 10 + 92, listyx * 10 + 51, 15, 7, 1 / 10)

            CL.stringLT("サ", listxy + 9.2, listyx + 5.2, 5, 0.2, 0.2)
            CL.stringLT("イ", listxy + 9.2, listyx + 5.4, 5, 0.2, 0.2)
            CL.stringLT("ズ", listxy + 9.2, listyx + 5.6, 5, 0.2, 0.2)

            ' The box size is printed only when a file named b2sizeprint.dll exists in the
            ' application directory, so the presence of that file acts as the switch for this
            ' field.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                CL.stringLT(dr("hakosize"), listxy + 9.5, listyx + 5.3, 12, 1, 0.8)
            End If


            strMain = ""
            strMain = BlankCheckValue(dr("lcd"), TypeS.Str)
            CL.stringLT(strMain, listxy + 2.7, listyx + 8.12, 7, 1, 0.3)
            CL.stringLT(strMain, listxy + 9.9, listyx + 8.4 + 5.2, 7, 1, 0.3)

            CL.stringLT("0120-01-9625", listxy + 5.5, listyx + 8.45 + 5.2, 8, 2.2, 0.4)
            CL.stringLT("TEL. 03-6671-8080", listxy + 1.6 + 10, listyx + 8.4 + 5.2, 9, 1.5, 0.3)

            '現在日付＋29日
            Dim ymd As Date = DateTime.Today.AddDays(29)

            CL.stringLT(ymd.Year.ToString.Substring(2, 2) & "年" & ymd.Month.ToString("00") & "月" & ymd.Day.ToString("00") & "日迄", listxy + 3.3, listyx + 7.84, 7, 2.2, 0.4)

            ' From here the second part of the form is drawn, with a layout of its own. The
            ' recipient, sender and product rules are the same as in the first part above.
            CL.stringLC("TEL." & BlankCheckValue(dr("todoke_tel"), TypeS.Str), listxy + 11.6, listyx + 0.65, 12, 6.5, 0.5)


            strMain = ""
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                strMain = ""
            Else
                strMain = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If

            CL.stringLC(strMain, listxy + 11.6, listyx + 1.05, 12, 6.5, 0.5)

            strMain = ""
            strMain = BlankCheckValue(dr("todoke_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            CL.stringLT(strMain, listxy + 11.6, listyx + 1.45, 12, 6.5, 1.6)
            strMain = ""
            strMain = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            CL.stringLT(strMain, listxy + 11.6, listyx + 2.95, 11, 6.5, 0.5)

            strMain = ""
            strMain = BlankCheckValue(dr("todoke_name"), TypeS.Str) & " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    strMain = strMain & "様"
                Case "002"
                    strMain = strMain & "御中"
                Case "003"
                    strMain = strMain & "先生"
                Case Else
                    strMain = strMain & "様"
            End Select
            CL.stringLT(strMain, listxy + 11.6, listyx + 3.45, 12, 6.5, 0.5)


            strMain = ""
            ' Same sender choice as in the first part: matching IDs use irai_print_kbn ("1"
            ' requester, "2" company, anything else nothing), and differing IDs always print the
            ' requester.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then

                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        '依頼人情報を表示
                        CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 12.07, listyx + 3.93, 11, 2.2, 0.5)

                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            strMain = ""
                        Else
                            strMain = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If

                        CL.stringLT(strMain, listxy + 15.77, listyx + 3.93, 11, 1.2, 0.5)

                        strMain = BlankCheckValue(dr("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 12.07, listyx + 4.23, 11, 6, 0.7)

                        strMain = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 12.07, listyx + 4.93, 11, 6, 0.4)

                        strMain = BlankCheckValue(dr("irai_name"), TypeS.Str) & " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                strMain = strMain & "様"
                            Case "002"
                                strMain = strMain & "御中"
                            Case "003"
                                strMain = strMain & "先生"
                            Case Else
                                strMain = strMain & "様"
                        End Select
                        CL.stringLT(strMain, listxy + 12.07, listyx + 5.33, 11, 6, 0.4)
                    Case "2"

                        '発行者情報を表示
                        CL.stringLT("TEL." & BlankCheckValue(dr("company_tel"), TypeS.Str), listxy + 12.05, listyx + 3.93, 11, 2.2, 0.5)

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            strMain = ""
                        Else
                            strMain = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If

                        CL.stringLT(strMain, listxy + 15.77, listyx + 3.93, 11, 1.2, 0.5)

                        strMain = BlankCheckValue(dr("company_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("company_add2"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 12.07, listyx + 4.23, 11, 6, 0.7)

                        strMain = BlankCheckValue(dr("company_name"), TypeS.Str)
                        CL.stringLT(strMain, listxy + 12.07, listyx + 4.93, 11, 6, 0.4)

                        strMain = BlankCheckValue(dr("daihyo_name"), TypeS.Str) & " "

                        CL.stringLT(strMain, listxy + 12.07, listyx + 5.33, 11, 6, 0.4)
                End Select
            Else
                '依頼人情報を表示
                CL.stringLT("TEL." & BlankCheckValue(dr("irai_tel"), TypeS.Str), listxy + 12.07, listyx + 3.93, 11, 2.2, 0.5)

                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    strMain = ""
                Else
                    strMain = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If

                CL.stringLT(strMain, listxy + 15.77, listyx + 3.93, 11, 1.2, 0.5)

                strMain = BlankCheckValue(dr("irai_add1"), TypeS.Str) & vbCrLf & BlankCheckValue(dr("irai_add2"), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 4.23, 11, 6, 0.7)

                strMain = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 4.93, 11, 6, 0.4)

                strMain = BlankCheckValue(dr("irai_name"), TypeS.Str) & " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        strMain = strMain & "様"
                    Case "002"
                        strMain = strMain & "御中"
                    Case "003"
                        strMain = strMain & "先生"
                    Case Else
                        strMain = strMain & "様"
                End Select
                CL.stringLT(strMain, listxy + 12.07, listyx + 5.33, 11, 6, 0.4)
            End If


            strMain = ""
            If dr("print_flg1").ToString = "1" Then
                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 5.7, 8, 5.6, 0.25)
            End If
            strMain = ""
            If dr("print_flg2").ToString = "1" Then
                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 5.94, 8, 5.6, 0.25)
            End If
            strMain = ""
            If dr("print_flg3").ToString = "1" Then
                strMain = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 6.19, 8, 5.6, 0.25)
            End If

            strMain = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then
                strMain = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 6.45, 8, 5.6, 0.3)
            End If
            strMain = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                strMain = BlankCheckValue(dr("nosi"), TypeS.Str)
                CL.stringLT(strMain, listxy + 12.07, listyx + 6.75, 8, 5.6, 0.3)
            End If

            ' Second tracking barcode, wrapped as "b" + number + "b" and drawn 151 mm right of the
            ' left margin. MessageVal is set to the bare number, so any printed text omits the
            ' wrappers.
            If toiawase <> "" Then
                CL.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), listxy + 17.6, listyx + 0.2, 10, 2.3, 0.5)

                Dim barcode As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE128B
                barcode.Value = "b" & dr("toiawase").ToString & "b"
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                barcode.CheckDigit = False
                barcode.MessageFont = New Font("Courier New", 7)
                barcode.MessageVal = dr("toiawase").ToString
                Dim ii As System.Drawing.Image
                ii = barcode.CreateMetafile
                e.Graphics.DrawImage(ii, CType((listxy * 10) + 151 + leftmargin, Single), CType((listyx * 10) + 73 + topmargin, Single), 53, 17.3!)
                ii.Dispose()
                barcode.Dispose()
            End If


            If dr("ukedt_print_kbn").ToString = "1" Then
                strMain = BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2)
                CL.stringLT(strMain, listxy + 18.2, listyx + 0.5, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 18.9, listyx + 0.5, 8, 0.4, 0.3)
                strMain = BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ")
                CL.stringLT(strMain, listxy + 19.5, listyx + 0.5, 8, 0.4, 0.3)
            End If
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString <> "" Then
                    Dim acd As Date = Convert.ToDateTime(dr("kibo_dt"))
                    CL.stringLT(acd.Month.ToString("00"), listxy + 18.3, listyx + 1.45, 11, 0.5, 0.5)
                    CL.stringLT("月", listxy + 18.7, listyx + 1.45, 11, 0.5, 0.5)
                    CL.stringLT(acd.Day.ToString("00"), listxy + 19.1, listyx + 1.45, 11, 0.5, 0.5)
                    CL.stringLT("日", listxy + 19.5, listyx + 1.45, 11, 0.5, 0.5)
                End If
            End If
            ' Same time-band mapping as in the first part, including nothing printed for 12–13,
            ' but centred with stringCC in a single place.
            If dr("kibo_jikan").ToString <> "" Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Dim amoji As Object = Int(dr("kibo_jikan").ToString)
                    If amoji >= CInt(1) AndAlso amoji <= CInt(11) Then
                        CL.stringCC("午前中", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    ElseIf amoji >= CInt(12) AndAlso amoji <= CInt(13) Then
                    ElseIf amoji >= CInt(14) AndAlso amoji <= CInt(15) Then
                        CL.stringCC("14～16時", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    ElseIf amoji >= CInt(16) AndAlso amoji <= CInt(17) Then
                        CL.stringCC("16～18時", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    ElseIf amoji >= CInt(18) AndAlso amoji <= CInt(19) Then
                        CL.stringCC("18～20時", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    ElseIf amoji >= CInt(20) AndAlso amoji <= CInt(21) Then
                        CL.stringCC("19～21時", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    Else
                        CL.stringCC("指定なし", listxy + 18.3, listyx + 2.45, 1.7, 0.4, 10)
                    End If
                End If
            End If

            '荷物種類
            Select Case dr("cool_kbn").ToString
                Case "1"
                    CL.wakufill(listxy + 9.8, listyx + 12.3, 1.1, 0.5)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷蔵", listxy + 9.7, listyx + 12.3, 1.3, 0.6, 12)
                    CL.wakufill(listxy + 18.8, listyx + 3.3, 1.1, 0.5)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷蔵", listxy + 18.7, listyx + 3.3, 1.3, 0.6, 12)
                Case "2"
                    CL.wakufill(listxy + 9.8, listyx + 12.3, 1.1, 0.5)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷凍", listxy + 9.7, listyx + 12.3, 1.3, 0.6, 12)
                    CL.wakufill(listxy + 18.8, listyx + 3.3, 1.1, 0.5)
                    CL.setbrushColor(System.Drawing.Brushes.White)
                    CL.stringCC("冷凍", listxy + 18.7, listyx + 3.3, 1.3, 0.6, 12)
            End Select

            CL.wakuline(listxy * 10 + 185, listyx * 10 + 43, 15, 7, 1 / 10)
            CL.stringLT("サ", listxy + 18.6, listyx + 4.4, 5, 0.2, 0.2)
            CL.stringLT("イ", listxy + 18.6, listyx + 4.6, 5, 0.2, 0.2)
            CL.stringLT("ズ", listxy + 18.6, listyx + 4.8, 5, 0.2, 0.2)

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then

                CL.stringLT(dr("hakosize"), listxy + 18.9, listyx + 4.5, 12, 1, 0.8)
            End If

            strMain = ""
            strMain = BlankCheckValue(dr("lcd"), TypeS.Str)
            CL.stringLT(strMain, listxy + 12.9, listyx + 7.45, 7, 1, 0.3)

            CL.stringLT("0120-01-9625", listxy + 11.9, listyx + 8, 8, 2.2, 0.4)


            'social fix print
            Try

                ' Each extra item from fixb2print.xml is drawn by type (syurui, compared in upper
                ' case): LINE and PIE use x, y, x1, y1 and wid as the width, and MOJI prints moji
                ' at x, y in font size mojisize. Positions are offsets from the label origin on
                ' CL's scale. An item whose values do not convert is skipped on its own, and the
                ' other items are still drawn.
                If fixprintdata.Count > 0 Then
                    For Each onePrintData() As String In fixprintdata
                        Dim x1 As Decimal = 0
                        Dim y1 As Decimal = 0
                        Dim x2 As Decimal = 0
                        Dim y2 As Decimal = 0
                        Dim wsize As Decimal
                        Select Case onePrintData(7).ToUpper
                            Case "LINE"
                                Try

                                    x1 = Convert.ToDecimal(onePrintData(1))
                                    x1 = listxy + x1
                                    x2 = Convert.ToDecimal(onePrintData(3))
                                    x2 = listxy + x2
                                    y1 = Convert.ToDecimal(onePrintData(2))
                                    y1 = listyx + y1
                                    y2 = Convert.ToDecimal(onePrintData(4))
                                    y2 = listyx + y2
                                    wsize = Convert.ToDouble(onePrintData(5))
                                    CL.line(x1, y1, x2, y2, wsize)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    x1 = Convert.ToDecimal(onePrintData(1))
                                    x1 = listxy + x1
                                    x2 = Convert.ToDecimal(onePrintData(3))
                                    x2 = listxy + x2
                                    y1 = Convert.ToDecimal(onePrintData(2))
                                    y1 = listyx + y1
                                    y2 = Convert.ToDecimal(onePrintData(4))
                                    y2 = listyx + y2
                                    wsize = Convert.ToDouble(onePrintData(5))
                                    CL.pie(x1, y1, x2, y2, wsize)
                                Catch ex As Exception

                                End Try

                            Case "MOJI"
                                Try
                                    x1 = Convert.ToDecimal(onePrintData(1))
                                    x1 = listxy + x1
                                    y1 = Convert.ToDecimal(onePrintData(2))
                                    y1 = listyx + y1
                                    ' When wid is empty, MOJI text is drawn with a 0 width and
                                    ' height. Otherwise wid and heig set its box.
                                    If onePrintData(5) = "" Then
                                        CL.stringLT(onePrintData(8), x1, y1, Convert.ToDecimal(onePrintData(9)), 0, 0)
                                    Else
                                        CL.stringLT(onePrintData(8), x1, y1, Convert.ToDecimal(onePrintData(9)), CDec(onePrintData(5)), CDec(onePrintData(6)))
                                    End If
                                Catch ex As Exception

                                End Try

                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try

            ' Exit For right after advancing key is what limits each page to one row.
            key = key + 1
            Exit For
        Next

        ' More rows remain. The next page number is prepared, and during a preview the row that
        ' starts that page is recorded. For example, with three rows the first page leaves key 1
        ' and records 1 as the start of page 2.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' il_page already holds the next page number here. Outside preview, with a page
                ' range chosen, pages continue only while that number is within ToPage. Past it,
                ' the job stops and the counters are reset as they are at the end of the data.
                If e.PageSettings.PrinterSettings.PrintRange <> Drawing.Printing.PrintRange.SomePages OrElse _
                   il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops the FromPage jump from being applied again on the
                    ' following pages of this job.
                    printStart = False
                Else
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' The last row has been printed. key and il_page are reset for the next job, and
            ' il_totalpage takes the final page number: three rows printed from il_page 1 give 3.
            ' Setting pagePreViewFlg to False here means later jobs read pageStartKey without
            ' adding to it.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub
End Class
