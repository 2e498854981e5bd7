' Prints one A5-sized label page for each data row through the PrintDocument held in pd. ue_query
' must run first. It stores the margins and fills the shared DataSet, either with three literal
' sample rows in test mode or with the current login's queued entries joined to order, detail,
' product, gift-wrap and company data. It also loads optional extra drawing items from an XML file
' beside the executable. pd_PrintPage then draws the frame images, barcodes and recipient, sender,
' product and delivery fields for the row at index key, moves key on by one, and asks for another
' page until the rows run out. The fields key, il_page, pageStartKey, pagePreViewFlg and
' printStart carry state across pages and jobs, so a first full pass records which row starts each
' page and a later page-range print can start at the right row.
Imports prn = System.Drawing.Printing
''' <summary>
''' Derives from Component, so an instance can sit in a designer container and be disposed with it;
''' the PrintDocument it prints through is created in InitializeComponent.
''' </summary>
Public Class Cpt_A5_laser_collect_brabevik

    Inherits System.ComponentModel.Component

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Container-aware constructor: it runs the parameterless constructor first, so pd already
    ''' exists, and then registers this instance with the container when one is given; a Nothing
    ''' container is simply skipped.
    ''' </summary>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New binds to this class's own parameterless constructor even when called from a
        ' subclass, so InitializeComponent has run before the instance is added to the container.
        MyClass.New()

        'コンポーネント コンストラクタ コールをサポートするために必要です。
        If Not (container Is Nothing) Then
            ' Once added, the container's own Dispose disposes this component together with its
            ' other members.
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' Parameterless constructor; pd stays Nothing until InitializeComponent runs here, so every
    ''' instance must come through one of the two constructors before it can print.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'コンポーネント コンストラクタ コールをサポートするために必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is disposed only on an explicit Dispose call (disposing True) and
        ' only when it exists; the Finally makes the base Component clean-up run even if that call
        ' throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナで必要です。
    'Windows コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        pd = New prn.PrintDocument()
    End Sub

#End Region

    ''' <summary>
    ''' Query result shared by ue_query and pd_PrintPage; Tables(0) holds one row per label, in the
    ''' order the pages print.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. pd_PrintPage draws the row at this index,
    ''' adds one per page, may jump it forward for a page range, and resets it to 0 when a job ends;
    ''' being Public, a caller can also set it.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Running page number: it rises by one whenever another page follows and is reset to 1 when a
    ''' job ends. For the very first job it starts from the Integer default 0 unless a caller sets
    ''' it; a page-range print sets it to FromPage on its first page.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Reset to 1 at the start of every page and set to il_page when a job ends, so after a job it
    ''' holds that job's last page number as il_page counted it.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, stored at position page minus one. Entries are added
    ''' only while pagePreViewFlg is True, so a first full pass over three rows leaves 0, 1, 2; a
    ''' later page-range print reads it to find its first row. No code in this class clears it.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first job reaches its last row. While True, pages record their start rows and
    ''' the ToPage limit is not applied; once False, later jobs record nothing and stop at ToPage
    ''' when a page range is chosen.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True when the next page is the first page of a job; only then may a page-range print jump
    ''' key to its FromPage row. It turns False after the first page of a ranged print and back to
    ''' True whenever a job ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins in millimetres. Images and barcodes add them directly under the millimetre page
    ''' unit, while the drawing helper receives them divided by 10, matching its coordinates, which
    ''' the image calls scale by 10 into millimetres.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Extra drawing items read from the XML file, one String(9) per item: 0 prtno, 1 x, 2 y, 3 x1,
    ''' 4 y1, 5 wid, 6 heig, 7 kind, 8 text, 9 text size. The list is cleared only when the file
    ''' exists, so if the file is gone at a later query the earlier items stay and are still drawn.
    ''' </summary>
    Private fixprintdata As New List(Of String())
    ''' <summary>
    ''' WithEvents lets the Handles clause on pd_PrintPage receive this document's PrintPage events;
    ''' callers print or preview through this field after ue_query has filled ds.
    ''' </summary>
    Public WithEvents pd As prn.PrintDocument


    ''' <summary>
    ''' Stores the margins and reloads ds and fixprintdata for the next job. With test_flg True the
    ''' rows are literal samples, one per SELECT of a UNION ALL; otherwise the real queue is read.
    ''' If the database select returns False the method ends before the XML items are reloaded, so
    ''' the previous fixprintdata stays in use. Every alias here must match a column name read in
    ''' pd_PrintPage, because rows are read by name there.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        Dim sql As String = ""
        ' Removes the rows left from a previous query so the new select does not add to them.
        ds.Clear()

        ' Each sample SELECT reads only the caller's company row, so company telephone, zip,
        ' addresses and names are real while every other column is fixed; if that company row is
        ' missing the result has no rows. The three samples differ where the print logic branches:
        ' sort code, tracking number, cool type 0, 1 and 2, and delivery hours 10, 20 and 18, so
        ' one test print shows the plain, refrigerated and frozen cases and three time labels.
        If test_flg Then
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " + vbCrLf
            sql = sql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " + vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " + vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " + vbCrLf
            sql = sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " + vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " + vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " + vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " + vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 9999999 daibiki_amount,  " + vbCrLf
            sql = sql & "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " + vbCrLf
            sql = sql & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal.
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql = sql & "UNION ALL " + vbCrLf

            ' Second sample: tracking number of twelve ones, one box, cool type '1', hour 20; its
            ' sort code '9993999' prints as 99-39-99 with letter A, because the middle pair 39 is
            ' at most 39.
            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " + vbCrLf
            sql = sql & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " + vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " + vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " + vbCrLf
            sql = sql & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " + vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " + vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " + vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " + vbCrLf
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 9999999 daibiki_amount,  " + vbCrLf
            sql = sql & "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " + vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql = sql & "UNION ALL " + vbCrLf

            ' Third sample: cool type '2', hour 18 and sort code '9994099', whose middle pair 40
            ' is above 39 and so prints the letter B beside a small filled square.
            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " + vbCrLf
            sql = sql & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " + vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " + vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " + vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " + vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " + vbCrLf
            sql = sql & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " + vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " + vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " + vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 9999999 daibiki_amount,  " + vbCrLf
            sql = sql & "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " + vbCrLf
            sql = sql & " From m_company "
            sql = sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else


            ' Real query: one row per entry of the work table named first in FROM, restricted to
            ' the current SQL Server login, to the slip type in gs_dentype and to the caller's
            ' company, ordered by auto_no.
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " + vbCrLf
            sql = sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " + vbCrLf
            sql = sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " + vbCrLf
            sql = sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " + vbCrLf
            sql = sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," + vbCrLf
            sql = sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " + vbCrLf
            ' ISNULL keeps one missing address part from turning the whole concatenation into
            ' NULL; address part 3 becomes the second printed address line.
            sql = sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " + vbCrLf
            sql = sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " + vbCrLf
            sql = sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " + vbCrLf
            sql = sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " + vbCrLf
            sql = sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " + vbCrLf
            sql = sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " + vbCrLf
            sql = sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " + vbCrLf
            ' If all three replacement product names on the work table are empty or NULL (combined
            ' LEN 0), each slot's name, quantity and print flag come from the order detail and
            ' product master. Otherwise the replacement names are used, quantities become 0 and
            ' print flags '1'; with quantity 0 the label drops the ×quantity suffix, so a
            ' replacement name prints bare. LEN ignores trailing blanks, so names made only of
            ' spaces count as empty.
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " + vbCrLf

            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " + vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " + vbCrLf

            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " + vbCrLf

            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " + vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " + vbCrLf

            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " + vbCrLf


            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " + vbCrLf

            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " + vbCrLf


            sql = sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " + vbCrLf
            ' cool_kbn drives the refrigerated and frozen marks for values '1' and '2'; the
            ' detail's tekiyo_cd is printed as it stands, while the gift-wrap text is looked up by
            ' code in m_noshi.
            sql = sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " + vbCrLf

            ' Company columns come from the m_company row added at the end of FROM; a NULL
            ' coolreito_reizokbn reads as 0.
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " + vbCrLf

            ' tax: the base is the work table's amount when present, otherwise the three detail
            ' amounts plus soryo, each NULL read as 0 and cast to numeric(15,3). With tax_kbn '1'
            ' the base already includes tax and tax = base - base/(rate+1); otherwise tax =
            ' base*rate. Both results go through dbo.hasusyori with hasusyori_kbn. Example: base
            ' 1100, rate 0.1, tax_kbn '1' gives 1100 - 1000 = 100 before that call; base 1000 with
            ' any other tax_kbn also gives 100.
            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "

            sql = sql & " ( ( KronekoB2.daihiki_amount ) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "

            sql = sql & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            sql = sql & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "

            sql = sql & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "
            sql = sql & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql = sql & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "

            '20200806160200 st ////////////////////////
            '代引き金額をキャストする必要がない。少数点が表示される。

            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            ' daibiki_amount, the amount printed on the label, uses the same base as tax: with
            ' tax_kbn '1' the base as it is, otherwise the base plus dbo.hasusyori(hasusyori_kbn,
            ' base*rate). Example: base 1000, rate 0.1, tax_kbn other than '1' gives 1000 + 100 =
            ' 1100 when that call returns 100.
            sql = sql & " else ( KronekoB2.daihiki_amount ) +  " + vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            sql = sql & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql = sql & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " + vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  * (m_company.tax_rates ))) end end daibiki_amount, "

            '20200806160200 ed ////////////////////////

            sql = sql & "ISNULL(Buy_detail.Syohin_su1, 0) * ISNULL(syohin1.juryo, 0) syohin1_juryo, " + vbCrLf
            ' Slot weights are the detail quantity times the product master's unit weight, 0 when
            ' either is NULL. They use the detail quantity even when replacement names set the
            ' printed quantity to 0, so a weight can still appear beside a replacement name;
            ' example: quantity 3 and unit weight 2 give 6.
            sql = sql & "ISNULL(Buy_detail.Syohin_su2, 0) * ISNULL(syohin2.juryo, 0) syohin2_juryo, " + vbCrLf
            sql = sql & "ISNULL(Buy_detail.Syohin_su3, 0) * ISNULL(syohin3.juryo, 0) syohin3_juryo " + vbCrLf

            ' Every join is LEFT OUTER, so a queued entry with no matching order or detail still
            ' yields a row, with NULL in the order columns. The detail is also matched on the work
            ' table's row_no, picking that entry's own detail line.
            sql = sql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " + vbCrLf
            sql = sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " + vbCrLf
            '20171001 upd start
            sql = sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " + vbCrLf
            sql = sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " + vbCrLf
            '20171001 upd end
            sql = sql & "KronekoB2.row_no = Buy_detail.row_no " + vbCrLf

            ' The product master is joined three times under separate aliases, once per product
            ' slot, each on the detail's product id for that slot.
            sql = sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " + vbCrLf
            sql = sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " + vbCrLf

            sql = sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " + vbCrLf
            sql = sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " + vbCrLf

            sql = sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " + vbCrLf
            sql = sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " + vbCrLf

            sql = sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " + vbCrLf
            ' The comma after the m_noshi join adds m_company as a cross join; the WHERE keeps
            ' only the caller's company, so every row carries the same company columns and a
            ' missing company row leaves no rows at all.
            sql = sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " + vbCrLf

            ' SYSTEM_USER is the login of the current connection, so each user prints only the
            ' entries queued under that login; the slip type is escaped the same way as the
            ' company code.
            sql = sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " + vbCrLf
            sql = sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " + vbCrLf
            ' auto_no order fixes the page order, and the indexes in pageStartKey refer to
            ' positions in this order.
            sql = sql & "ORDER BY KronekoB2.auto_no"
        End If

        'データセットの取得
        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then Exit Sub

        '定型印字設定があれば読み込む
        Try
            '定型印字設定があれば読み込む
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\fixb2print.xml") = True Then
                Dim ds2 As DataSet
                Dim k As DataRow
                ' The list is emptied only here, after the file is known to exist, so a reload
                ' replaces rather than appends.
                fixprintdata.Clear()
                ds2 = New DataSet()
                ds2 = New DataSet()
                ' ReadXml infers the tables and columns from the file's content; the first table
                ' is the one read below.
                ds2.ReadXml(My.Application.Info.DirectoryPath + "\fixb2print.xml")

                If ds2.Tables.Count > 0 Then

                    For Each k In ds2.Tables(0).Rows
                        ' Only rows whose prtno is "152" are kept. All ten columns are read by
                        ' name, so a kept row that lacks any of them throws and ends the loading
                        ' early.
                        If cmn.cmnModule.BlankCheckValue(k("prtno"), cmn.cmnModule.TypeS.Str).ToString = "152" Then
                            Dim buf(9) As String '必要な個数の配列を予め生成しておく
                            buf(0) = cmn.cmnModule.BlankCheckValue(k("prtno"), cmn.cmnModule.TypeS.Str).ToString
                            buf(1) = cmn.cmnModule.BlankCheckValue(k("x"), cmn.cmnModule.TypeS.Str).ToString
                            buf(2) = cmn.cmnModule.BlankCheckValue(k("y"), cmn.cmnModule.TypeS.Str).ToString
                            buf(3) = cmn.cmnModule.BlankCheckValue(k("x1"), cmn.cmnModule.TypeS.Str).ToString
                            buf(4) = cmn.cmnModule.BlankCheckValue(k("y1"), cmn.cmnModule.TypeS.Str).ToString
                            buf(5) = cmn.cmnModule.BlankCheckValue(k("wid"), cmn.cmnModule.TypeS.Str).ToString
                            buf(6) = cmn.cmnModule.BlankCheckValue(k("heig"), cmn.cmnModule.TypeS.Str).ToString
                            buf(7) = cmn.cmnModule.BlankCheckValue(k("syurui"), cmn.cmnModule.TypeS.Str).ToString
                            buf(8) = cmn.cmnModule.BlankCheckValue(k("moji"), cmn.cmnModule.TypeS.Str).ToString
                            buf(9) = cmn.cmnModule.BlankCheckValue(k("mojisize"), cmn.cmnModule.TypeS.Str).ToString
                            ' Each item gets its own new array, so later rows do not overwrite
                            ' earlier entries.
                            fixprintdata.Add(buf)
                        End If
                    Next
                End If
                ' The temporary DataSet is released once its rows have been copied into string
                ' arrays.
                ds2.Dispose()
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs once per page. It draws the fixed frame images and then exactly one data row, the one
    ''' at index key, because the loop leaves after its first pass; the final block decides whether
    ''' another page follows and updates the shared paging state. Three rows therefore print as
    ''' three pages; with no row left, only the frame images are drawn and the job ends.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first page of a recording pass, page 1 is noted as starting at row 0; later pages
        ' add their own start rows at the end of this method.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' A page-range job that starts beyond page 1 jumps, on its first page only, to the row
        ' recorded for FromPage. This needs an earlier full pass that filled pageStartKey; with
        ' too few entries the lookup throws. Example: after recording 0, 1, 2, 3, 4, printing
        ' pages 2 to 3 sets key to 1 and il_page to 2.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then

            key = pageStartKey.Item(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage

        End If

        ' Millimetres for the direct DrawImage calls, so sizes such as 210 by 148 and the barcode
        ' boxes are in mm.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' The helper is handed this page's event arguments before any drawing call is made through
        ' it.
        Dim objCL As New cmn.c_listdraw
        objCL.list = e
        '***********
        'フォント設定
        '***********
        Dim 普通 As String = "ＭＳ ゴシック"

        ' The font name may be replaced from the ini section OKURIJOU, key okuri_font; an empty
        ' result falls back to the default name below.
        Call cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", 普通)
        If 普通 = "" Then
            普通 = "ＭＳ ゴシック"
        End If
        ' The font is set once per page, before any text of the row is drawn.
        objCL.SetFontType(普通)

        Dim nouhinhyo_komoku As String = ""
        Dim nouhinhyo_data As String = ""

        '*******
        '初期位置
        '*******
        Dim wt As Decimal = topmargin
        ' Margins go from millimetres to the helper's unit by dividing by 10; example: a 5 mm left
        ' margin becomes 0.5.
        Dim wl As Decimal = leftmargin
        wt = wt / 10
        wl = wl / 10
        objCL.setmargin(wl, wt)

        ' wx and wy are the label origin in helper units. wy starts at 0.5, so image calls, which
        ' multiply by 10, start 5 mm lower before their own offsets.
        Dim LR As Decimal = 9.9
        Dim TB As Decimal = 0.5
        Dim yoko As Decimal = 0

        Dim i As Integer = 1
        Dim wx As Decimal = yoko
        Dim wy As Decimal = TB
        ' Reset on every page; the end of the job overwrites it with il_page.
        il_totalpage = 1

        ' Frame image 210 by 148 mm; the -4 cancels most of wy's 5 mm, so with zero margins its
        ' top sits at 1 mm. The sender-copy frame follows 10 mm right and 95 mm lower at 99.5 by
        ' 48 mm, and the logo 31.5 mm further right at 9 by 4 mm.
        e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint, Convert.ToSingle((wx * 10) + leftmargin), Convert.ToSingle((wy * 10) + topmargin - 4), 210, 148)

        '依頼主控え
        e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, Convert.ToSingle((wx * 10) + leftmargin + 10), Convert.ToSingle((wy * 10) + topmargin - 4 + 95), 99.5F, 48)

        'エリア集荷口ロゴ
        e.Graphics.DrawImage(My.Resources.FreeAreaCollectLogo, Convert.ToSingle((wx * 10) + leftmargin + 10) + 31.5F, Convert.ToSingle((wy * 10) + topmargin - 4 + 95), 9, 4)

        Dim row_cnt As Integer = 0
        Dim cnt As Integer = 1
        ' Starts at key; the Exit For at the end of the body limits each page to one row. If key
        ' is already past the last row, nothing beyond the frames is drawn.
        For row_cnt = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(row_cnt)

            Dim siwake_cd As String
            ' Sort code: blank gives no barcode and no code text; otherwise characters 2 to 7 are
            ' taken, which needs at least seven characters.
            If cmn.cmnModule.BlankCheckValue(dr("siwake_cd").ToString, cmn.cmnModule.TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                ' Example: '9994099' gives 994099, and the sample 'XXXXXXX' gives XXXXXX.
                siwake_cd = dr("siwake_cd").ToString.Substring(1, 6)
            End If

            '仕分けコードとバーコード
            If siwake_cd <> "" Then

                ' ITF barcode 30 by 12.3 mm with a check digit and no printed text; it is drawn 12
                ' mm right of the left margin and about 4.2 mm below the top margin once wy's 5 mm
                ' is counted.
                Dim bc As New GrapeCity.Win.BarCode.GcBarCode()
                bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.ITF
                bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(30.0F, 12.3F)
                bc.CheckDigit = True
                bc.Message = False

                ' The XXXXXX code gets the barcode value "00"; any other code is wrapped in zeros,
                ' e.g. 994099 becomes 09940990.
                If siwake_cd = "XXXXXX" Then
                    bc.Value = "00"
                Else
                    bc.Value = "0" & siwake_cd & "0"
                End If

                Dim ima As System.Drawing.Image
                ima = bc.CreateMetafile()
                e.Graphics.DrawImage(ima, Convert.ToSingle((wx * 10) + leftmargin + 12), Convert.ToSingle((wy * 10) + topmargin) - 0.8F, 30, 12.3F)
                ' The metafile and barcode object are released at once, since a new pair is made
                ' for every page.
                ima.Dispose()
                bc.Dispose()

                'SSSS-SS-CC
                Dim c1 As String
                Dim c2 As String
                Dim c3 As String

                ' The six characters are split into three pairs joined by hyphens, e.g. 994099
                ' prints as 99-40-99, with a short line under its left part.
                c1 = siwake_cd.Substring(0, 2)
                c2 = siwake_cd.Substring(2, 2)
                c3 = siwake_cd.Substring(4, 2)
                objCL.stringLT(c1 & "-" & c2 & "-" & c3, wx + 4.5, wy + 0.2, 26, 3.8, 1.2)
                objCL.line(wx + 4.5, wy + 1.1, wx + 4.5 + 4.0, wy + 1.1, 0.5)

                If siwake_cd = "XXXXXX" Then
                    objCL.stringLT("X", wx + 8.6, wy + 0.2, 26, 0.7, 1.2)
                Else

                    ' The middle pair picks the letter: 39 or less prints A, higher prints B with
                    ' a small filled square beside it; the XXXXXX code prints X instead.
                    If Convert.ToInt64(cmn.cmnModule.BlankCheckValue(c2, cmn.cmnModule.TypeS.Num)) <= 39 Then
                        objCL.stringLT("A", wx + 8.6, wy + 0.2, 26, 0.7, 1.2)
                    Else
                        objCL.stringLT("■", wx + 8.35, wy + 0.8, 9, 0.6, 0.4)
                        objCL.stringLT("B", wx + 8.6, wy + 0.2, 26, 0.7, 1.2)
                    End If

                End If

            End If


            'お届け先電話１
            Dim tdke_j As String = ""
            ' Recipient details print three times: the top block, a copy 7.9 units lower, and a
            ' copy 7.9 lower and about 10 units right; the copies differ only in position and in
            ' the helper's size arguments.
            objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str), wx + 1.6, wy + 1.7, 1.1 * 10, 3.5, 0.5)
            objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str), wx + 1.6, wy + 1.7 + 7.9, 1 * 10, 3.5, 0.5)
            objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str), wx + 1.6 + 9.8, wy + 1.77 + 7.9, 0.9 * 10, 3.5, 0.5)

            '2008/11/17 ADD START ------------------------------
            '届け先郵便番号表記
            If cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                tdke_j = ""
            Else
                ' Zip format: 〒, the first three characters, a hyphen, then the rest; e.g. 1234567
                ' gives 〒123-4567. Mid returns an empty string past the end, so a two-character
                ' zip 12 prints as 〒12-.
                tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            ' The empty string from a blank zip is still passed to the three positions.
            objCL.stringLT(tdke_j, wx + 5.2, wy + 1.7, 1.1 * 10, 2, 0.5)
            objCL.stringLT(tdke_j, wx + 5.7, wy + 1.7 + 7.9, 1 * 10, 2, 0.5)
            objCL.stringLT(tdke_j, wx + 5.2 + 9.1, wy + 1.77 + 7.9, 0.9 * 10, 2, 0.5)


            'お届け先住所１−２
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str)

            ' Address parts 1 and 2 are joined with a line break so they print on two lines in
            ' each copy.
            objCL.stringLT(tdke_j, wx + 1.6, wy + 2.1, 1.1 * 10, 5, 1)
            objCL.stringLT(tdke_j, wx + 1.6, wy + 2.1 + 7.9, 1 * 10, 7, 0.8)
            objCL.stringLT(tdke_j, wx + 1.6 + 9.8, wy + 2.1 + 7.9, 1 * 10, 4, 0.8)

            'お届け先会社名様方
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str)
            objCL.stringLT(tdke_j, wx + 1.6, wy + 3.1, 1.1 * 10, 5, 0.5)
            objCL.stringLT(tdke_j, wx + 1.6, wy + 2.9 + 7.9, 1 * 10, 7, 0.4)
            objCL.stringLT(tdke_j, wx + 1.6 + 9.8, wy + 2.9 + 7.9, 1 * 10, 5.5, 0.4)

            'お届け先氏名
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) & " "
            ' Honorific by code: 001 様, 002 御中, 003 先生, anything else 様; it follows the name after
            ' a space.
            Select Case cmn.cmnModule.BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    tdke_j = tdke_j & "様"
                Case "002"
                    tdke_j = tdke_j & "御中"
                Case "003"
                    tdke_j = tdke_j & "先生"
                Case Else
                    tdke_j = tdke_j & "様"
            End Select
            objCL.stringLT(tdke_j, wx + 1.6, wy + 3.6, 1.1 * 10, 5, 0.5)
            objCL.stringLT(tdke_j, wx + 1.6, wy + 3.3 + 7.9, 1 * 10, 7, 0.5)
            objCL.stringLT(tdke_j, wx + 1.6 + 9.8, wy + 3.3 + 7.9, 1 * 10, 5.5, 0.5)


            tdke_j = ""

            ' When the sender id equals the recipient id (compared as text, so two NULLs also
            ' match), irai_print_kbn decides the sender block: '1' the sender's own data, '2' the
            ' company's telephone, zip, address, company name and representative name, any other
            ' value nothing. When the ids differ, the sender's data prints whatever irai_print_kbn
            ' holds.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        '依頼主情報
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.15, 1 * 10, 2.2, 0.3)
                        ' Sender telephone, zip, address, company line and name each print in the
                        ' same three copies as the recipient, offset 7.4 units lower for the lower
                        ' copies.
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9 + 10, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)


                        '2008/11/14 ADD START ---------------------------------------------
                        If cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tdke_j = ""
                        Else
                            tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        objCL.stringLT(tdke_j, wx + 5.4, wy + 4.15, 1 * 10, 1.2, 0.3)
                        objCL.stringLT(tdke_j, wx + 5.4, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                        objCL.stringLT(tdke_j, wx + 5.4 + 9, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                        '2008/11/14 ADD END -----------------------------------------------

                        '依頼主住所１−２
                        '2020/07/07 st ////////////////////////////
                        '依頼主住所他見栄え
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("irai_add2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 4.45, 1 * 10, 5, 0.6)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 4.5 + 7.4, 1 * 10, 7, 0.6)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 4.5 + 7.4, 1 * 10, 6, 0.5)
                        '2020/07/07 ed ////////////////////////////


                        '依頼主会社名様方
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.05, 1 * 10, 5, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.1 + 7.4, 1 * 10, 7, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.01 + 7.4, 1 * 10, 6, 0.3)

                        '依頼主氏名
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name"), cmn.cmnModule.TypeS.Str) & " "
                        Select Case cmn.cmnModule.BlankCheckValue(dr("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                tdke_j = tdke_j & "様"
                            Case "002"
                                tdke_j = tdke_j & "御中"
                            Case "003"
                                tdke_j = tdke_j & "先生"
                            Case Else
                                tdke_j = tdke_j & "様"
                        End Select

                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.35, 1 * 10, 5, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.4 + 7.4, 1 * 10, 7, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.25 + 7.4, 1 * 10, 6, 0.3)

                    Case "2"
                        '発行店情報

                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("company_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.15, 1 * 10, 2.2, 0.3)
                        ' Company data fills the sender lines: company_tel, company_zip and the
                        ' two company address parts in place of the sender's.
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("company_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("company_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9 + 10, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                        '2008/11/14 ADD START ---------------------------------------------
                        If cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tdke_j = ""
                        Else
                            tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        objCL.stringLT(tdke_j, wx + 5.4, wy + 4.15, 1 * 10, 1.2, 0.3)
                        objCL.stringLT(tdke_j, wx + 5.4, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                        objCL.stringLT(tdke_j, wx + 5.4 + 9, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                        '2008/11/14 ADD END -----------------------------------------------

                        '依頼主住所１−２
                        '2020/07/07 st ////////////////////////////
                        '依頼主住所他
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("company_add2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 4.45, 1 * 10, 5, 0.6)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 4.5 + 7.4, 1 * 10, 7, 0.6)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 4.5 + 7.4, 1 * 10, 6, 0.5)
                        '2020/07/07 ed ////////////////////////////

                        '依頼主会社名様方
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("company_name"), cmn.cmnModule.TypeS.Str)

                        ' The company name takes the sender's company line.
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.05, 1 * 10, 5, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.1 + 7.4, 1 * 10, 7, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.01 + 7.4, 1 * 10, 6, 0.3)

                        '依頼主氏名
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("daihyo_name"), cmn.cmnModule.TypeS.Str) & " "

                        ' The representative's name gets a trailing space but no honorific, unlike
                        ' the sender's name in the other cases.
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.35, 1 * 10, 5, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9, wy + 5.4 + 7.4, 1 * 10, 7, 0.3)
                        objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.25 + 7.4, 1 * 10, 6, 0.3)

                End Select

            Else
                '依頼主情報
                objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.15, 1 * 10, 2.2, 0.3)
                objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)

                objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 1.9 + 10, wy + 4.2 + 7.4, 1 * 10, 2.2, 0.3)


                '2008/11/14 ADD START ---------------------------------------------
                If cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    tdke_j = ""
                Else
                    tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                End If
                ' Same zip format as the recipient's, at the sender positions.
                objCL.stringLT(tdke_j, wx + 5.4, wy + 4.15, 1 * 10, 1.2, 0.3)
                objCL.stringLT(tdke_j, wx + 5.4, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)
                objCL.stringLT(tdke_j, wx + 5.4 + 9, wy + 4.2 + 7.4, 1 * 10, 1.2, 0.3)

                '依頼主住所１−２
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("irai_add2"), cmn.cmnModule.TypeS.Str)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 4.45, 1 * 10, 5, 0.6)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 4.5 + 7.4, 1 * 10, 7, 0.6)
                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 4.5 + 7.4, 1 * 10, 6, 0.5)

                '依頼主会社名様方
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name2"), cmn.cmnModule.TypeS.Str)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.05, 1 * 10, 5, 0.3)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.1 + 7.4, 1 * 10, 7, 0.3)
                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.01 + 7.4, 1 * 10, 6, 0.3)

                '依頼主氏名
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(dr("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                    Case "001"
                        tdke_j = tdke_j & "様"
                    Case "002"
                        tdke_j = tdke_j & "御中"
                    Case "003"
                        tdke_j = tdke_j & "先生"
                    Case Else
                        tdke_j = tdke_j & "様"
                End Select
                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.35, 1 * 10, 5, 0.3)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.4 + 7.4, 1 * 10, 7, 0.3)
                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.25 + 7.4, 1 * 10, 6, 0.3)


            End If


            tdke_j = ""
            ' Product slot 1 prints only when print_flg1 is "1". The text is the name, then
            ' ×quantity when the quantity is non-zero, then the weight and Kg in parentheses when
            ' syohin1_juryo is non-zero; e.g. name A, quantity 2, weight 0 gives A×2.
            If dr("print_flg1").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If
                ' The same text prints in the three copies, the lower two with a smaller size
                ' argument.
                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.7, 1 * 10, 4, 0.45)

                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.7 + 7.4, 0.8 * 10, 7, 0.2)
                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.55 + 7.4, 0.8 * 10, 6, 0.2)


            End If

            tdke_j = ""
            ' Slot 2 follows the same rule one line lower; slot 3 below it does the same.
            If dr("print_flg2").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If
                objCL.stringLT(tdke_j, wx + 1.9, wy + 6.1, 1 * 10, 4, 0.45)

                objCL.stringLT(tdke_j, wx + 1.9, wy + 5.9 + 7.4, 0.8 * 10, 7, 0.2)
                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.75 + 7.4, 0.8 * 10, 6, 0.2)

            End If

            tdke_j = ""
            If dr("print_flg3").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else

                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If

                objCL.stringLT(tdke_j, wx + 1.9, wy + 6.5, 1 * 10, 4, 0.45)
                objCL.stringLT(tdke_j, wx + 1.9, wy + 6.1 + 7.4, 0.8 * 10, 7, 0.2)

                objCL.stringLT(tdke_j, wx + 1.9 + 10, wy + 5.95 + 7.4, 0.8 * 10, 6, 0.2)

            End If

            tdke_j = ""
            ' Remarks print only in the top block in this part, and only when tekiyo_print_kbn is
            ' "1".
            If dr("tekiyo_print_kbn").ToString = "1" Then

                tdke_j = cmn.cmnModule.BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)

                objCL.stringLT(tdke_j, wx + 1.9, wy + 6.95, 1 * 10, 2.6, 0.6)
            End If

            tdke_j = ""
            ' Gift-wrap text likewise prints only when nosi_print_kbn is "1".
            If dr("nosi_print_kbn").ToString = "1" Then
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)

                objCL.stringLT(tdke_j, wx + 1.9, wy + 7.55, 1 * 10, 2.6, 0.3)
            End If


            '問い合わせ番号
            Dim ls_toiawase As String = cmn.cmnModule.BlankCheckValue(dr("toiawase"), cmn.cmnModule.TypeS.Str)
            ' The tracking number prints as three groups of four, e.g. 111111111111 gives
            ' 1111-1111-1111. A non-blank value shorter than twelve characters makes Substring
            ' throw, which nothing here catches, so the exception leaves the page event.
            If ls_toiawase <> "" Then
                objCL.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wx + 8.45, wy + 1.3, 1 * 10, 2.3, 0.5)
                objCL.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wx + 8.45, wy + 1.3 + 7.9, 1 * 10, 2.3, 0.5)
                objCL.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wx + 8.5 + 6, wy + 1.3 + 7.9, 1 * 10, 2.3, 0.5)

                ' NW7 barcode with start and stop character a around the number and no check
                ' digit, drawn 53 by 13 mm at 57 mm right of the left margin; the right-hand copy
                ' further down uses b instead.
                Dim bc As New GrapeCity.Win.BarCode.GcBarCode()
                bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                bc.Value = "a" + dr("toiawase").ToString + "a"
                bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bc.CheckDigit = False
                bc.MessageFont = New Font("Courier New", 7.0F)
                Dim ima As System.Drawing.Image
                ima = bc.CreateMetafile()

                e.Graphics.DrawImage(ima, Convert.ToSingle((wx * 10) + 57 + leftmargin), Convert.ToSingle((wy * 10) + 78 + topmargin), 53, 13)
                ima.Dispose()
                ' The message font is made for each barcode, so it is disposed along with it.
                bc.MessageFont.Dispose()
                bc.Dispose()

            End If

            '取　日付
            If dr("ukedt_print_kbn").ToString = "1" Then

                ' Receipt date: the year is left-padded to four characters and its last two kept;
                ' month and day are padded with spaces, not zeros, so month 5 prints as ' 5'.
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), wx + 9.1, wy + 1.7, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 9.8, wy + 1.7, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 10.3, wy + 1.7, 0.8 * 10, 0.4, 0.3)

                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), wx + 9.1, wy + 1.7 + 7.9, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 9.8, wy + 1.7 + 7.9, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 10.3, wy + 1.7 + 7.9, 0.8 * 10, 0.4, 0.3)

            End If

            Dim wkyyyymmdd As Date
            ' The delivery date prints only when its flag is "1" and the value is not NULL: DBNull
            ' gives an empty string, which VB treats as equal to Nothing. Month and day are
            ' zero-padded here, so month 5 prints as 05.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                '配達予定
                wkyyyymmdd = Convert.ToDateTime(dr("kibo_dt"))
                objCL.stringLT(wkyyyymmdd.Month.ToString("00"), wx + 8.9, wy + 2.35, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("月", wx + 9.3, wy + 2.35, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT(wkyyyymmdd.Day.ToString("00"), wx + 9.7, wy + 2.35, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("日", wx + 10.1, wy + 2.35, 1.1 * 10, 0.5, 0.5)

                ' Second copy of the delivery date, 7.9 units lower and slightly to the right.
                objCL.stringLT(wkyyyymmdd.Month.ToString("00"), wx + 9.2, wy + 2.6 + 7.9, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("月", wx + 9.6, wy + 2.6 + 7.9, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT(wkyyyymmdd.Day.ToString("00"), wx + 10.0, wy + 2.6 + 7.9, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("日", wx + 10.4, wy + 2.6 + 7.9, 1.1 * 10, 0.5, 0.5)
            End If

            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    ' Hour mapping after Int truncates the numeric text: 1 to 11 午前中, 12 and 13
                    ' nothing, 14–15, 16–17 and 18–19 their two-hour ranges, 20 and 21 19～21時, any
                    ' other number 指定なし; blank or non-numeric prints nothing. The sample hours 10,
                    ' 20 and 18 give 午前中, 19～21時 and 18～20時.
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            objCL.stringLT("午前中", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("午前中", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                        Case 12 To 13
                        Case 14 To 15
                            objCL.stringLT("14～16時", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("14～16時", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                        Case 16 To 17
                            objCL.stringLT("16～18時", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("16～18時", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                        Case 18 To 19
                            objCL.stringLT("18～20時", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("18～20時", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                        Case 20 To 21
                            objCL.stringLT("19～21時", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("19～21時", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                        Case Else
                            objCL.stringLT("指定なし", wx + 9.0, wy + 3.1, 1.1 * 10, 1.5, 0.4)
                            objCL.stringLT("指定なし", wx + 9.2, wy + 3.6 + 7.9, 1.1 * 10, 1.5, 0.4)
                    End Select
                End If
            End If


            '代引き金額
            Try
                ' Convert.ToInt64 rounds half to even, then the value is grouped with commas, e.g.
                ' 1100 prints as 1,100. A NULL amount throws, and the empty Catch leaves both
                ' places blank while the rest of the label still prints.
                objCL.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), wx + 8.6, wy + 3.8, 2.1, 0.8, 11)
                objCL.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), wx + 8.6 + 9.2, wy + 2.0 + 7.85, 2.05, 0.8, 11)
            Catch ex As Exception

            End Try


            '代引現金
            objCL.stringLT("現金", wx + 7.0, wy + 4.4, 0.6 * 10, 4.6, 1.5)


            '冷蔵・冷凍
            Select Case dr("cool_kbn").ToString
                ' Cool type '1' draws a filled box with white 冷蔵 text and '2' the same with 冷凍;
                ' any other value draws nothing.
                Case "1"
                    objCL.wakufill(wx + 9.3, wy + 0.2, 1.6, 0.8)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷蔵", wx + 9.15, wy + 0.2, 0.2 * 10, 0.9, 2.2 * 10)
                Case "2"
                    objCL.wakufill(wx + 9.3, wy + 0.2, 1.6, 0.8)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷凍", wx + 9.15, wy + 0.2, 0.2 * 10, 0.9, 2.2 * 10)

            End Select

            '出荷店
            tdke_j = ""
            ' Shipping-office code from the query, printed at two places.
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("lcd"), cmn.cmnModule.TypeS.Str)
            objCL.stringLT(tdke_j, wx + 2.7, wy + 8.2, 0.7 * 10, 1, 0.3)
            objCL.stringLT(tdke_j, wx + 9.9, wy + 8.43 + 5.2, 0.7 * 10, 1, 0.3)

            '問い合わせ番号
            objCL.stringLT("0120-01-9625", wx + 4.7, wy + 8.45 + 5.2, 0.8 * 10, 2.2, 0.4)
            ' Fixed contact texts, the same on every label regardless of the row.
            objCL.stringLT("TEL. 03-6671-8080", wx + 1.6 + 10, wy + 8.5 + 5.2, 0.9 * 10, 1.5, 0.3)
            '追加 2017/02/01
            wkyyyymmdd = System.DateTime.Today.AddDays(29)
            ' Today plus 29 days, printed as a two-digit year, zero-padded month and day with 年, 月
            ' and 日迄.
            objCL.stringLT(wkyyyymmdd.Year.ToString.Substring(2, 2) & "年" _
                           & wkyyyymmdd.Month.ToString("00") & "月" _
                           & wkyyyymmdd.Day.ToString("00") & "日迄", wx + 3.3, wy + 7.9, 0.7 * 10, 2.2, 0.4)

            '得意先情報

            'お届け先電話番号
            objCL.stringLC("TEL." + cmn.cmnModule.BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str), wx + 11.4, wy + 0.7, 1.2 * 10, 6.5, 0.5)

            '2008/11/14 ADD START ------------------------------
            '届け先郵便番号表記
            tdke_j = ""
            ' Right-hand block: the recipient's telephone and zip go through stringLC, the other
            ' lines through stringLT, all starting 11.4 units across; each line prints once.
            If cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                tdke_j = ""
            Else
                tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            objCL.stringLC(tdke_j, wx + 11.4, wy + 1.1, 1.2 * 10, 6.5, 0.5)

            '2020/07/07 st /////////

            'お届け先住所１−２
            tdke_j = ""
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str)
            ' The two-line address gets a taller box here than in the left-hand copies.
            objCL.stringLT(tdke_j, wx + 11.4, wy + 1.5, 1.2 * 10, 6.5, 1.6)
            '2020/07/07 ed /////////


            'お届け先会社名様方
            tdke_j = ""
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str)
            objCL.stringLT(tdke_j, wx + 11.4, wy + 3.0, 1.1 * 10, 6.5, 0.5)

            'お届け先氏名
            tdke_j = ""
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) & " "
            Select Case cmn.cmnModule.BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    tdke_j = tdke_j & "様"
                Case "002"
                    tdke_j = tdke_j & "御中"
                Case "003"
                    tdke_j = tdke_j & "先生"
                Case Else
                    tdke_j = tdke_j & "様"

            End Select

            ' Same honorific rule as the top block.
            objCL.stringLT(tdke_j, wx + 11.4, wy + 3.5, 1.2 * 10, 6.5, 0.5)

            '依頼主情報　
            tdke_j = ""

            ' Same sender rule as the top block: matching ids use irai_print_kbn '1' or '2',
            ' otherwise the sender's data prints.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                '発行店と依頼主が同じ場合
                Select Case dr("irai_print_kbn").ToString

                    Case "1"
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 11.9, wy + 4.05, 1.1 * 10, 2.2, 0.5)


                        '2008/11/14 ADD START ---------------------------------------------
                        If cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tdke_j = ""
                        Else
                            tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        ' The zip sits on the telephone's line, 3.7 units further right.
                        objCL.stringLT(tdke_j, wx + 15.6, wy + 4.05, 1.1 * 10, 1.2, 0.5)
                        '2008/11/14 ADD END -----------------------------------------------

                        '依頼主住所１−２
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("irai_add2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 11.9, wy + 4.35, 1.1 * 10, 6, 0.7)

                        '依頼主会社名様方
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 11.9, wy + 5.04, 1.1 * 10, 6, 0.4)

                        '依頼主氏名
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name"), cmn.cmnModule.TypeS.Str) & " "
                        Select Case cmn.cmnModule.BlankCheckValue(dr("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                tdke_j = tdke_j & "様"
                            Case "002"
                                tdke_j = tdke_j & "御中"
                            Case "003"
                                tdke_j = tdke_j & "先生"
                            Case Else
                                tdke_j = tdke_j & "様"
                        End Select

                        objCL.stringLT(tdke_j, wx + 11.9, wy + 5.43, 1.1 * 10, 6, 0.4)

                    ' Company data again: representative name with no honorific on the name line.
                    Case "2"

                        '発行店情報
                        objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("company_tel"), cmn.cmnModule.TypeS.Str), wx + 11.9, wy + 4.05, 1.1 * 10, 2.2, 0.5)

                        '2008/11/14 ADD START ---------------------------------------------
                        If cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            tdke_j = ""
                        Else
                            tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        objCL.stringLT(tdke_j, wx + 15.6, wy + 4.05, 1.1 * 10, 1.2, 0.5)
                        '2008/11/14 ADD END -----------------------------------------------

                        '依頼主住所１−２
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("company_add2"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 11.9, wy + 4.35, 1.1 * 10, 6, 0.7)

                        '依頼主会社名様方
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("company_name"), cmn.cmnModule.TypeS.Str)
                        objCL.stringLT(tdke_j, wx + 11.9, wy + 5.04, 1.1 * 10, 6, 0.4)

                        '依頼主氏名
                        tdke_j = cmn.cmnModule.BlankCheckValue(dr("daihyo_name"), cmn.cmnModule.TypeS.Str) & " "
                        objCL.stringLT(tdke_j, wx + 11.9, wy + 5.43, 1.1 * 10, 6, 0.4)

                End Select
            Else
                '依頼主情報
                objCL.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr("irai_tel"), cmn.cmnModule.TypeS.Str), wx + 11.9, wy + 4.05, 1.1 * 10, 2.2, 0.5)

                '2008/11/14 ADD START ---------------------------------------------
                If cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    tdke_j = ""
                Else
                    tdke_j = "〒" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(cmn.cmnModule.BlankCheckValue(dr("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                End If
                ' Same sender zip placement as in the matching-id case.
                objCL.stringLT(tdke_j, wx + 15.6, wy + 4.05, 1.1 * 10, 1.2, 0.5)
                '2008/11/14 ADD END -----------------------------------------------

                '依頼主住所１−２
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr("irai_add2"), cmn.cmnModule.TypeS.Str)
                objCL.stringLT(tdke_j, wx + 11.9, wy + 4.35, 1.1 * 10, 6, 0.7)

                '依頼主会社名様方
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name2"), cmn.cmnModule.TypeS.Str)
                objCL.stringLT(tdke_j, wx + 11.9, wy + 5.04, 1.1 * 10, 6, 0.4)

                '依頼主氏名
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(dr("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                    Case "001"
                        tdke_j = tdke_j & "様"
                    Case "002"
                        tdke_j = tdke_j & "御中"
                    Case "003"
                        tdke_j = tdke_j & "先生"
                    Case Else
                        tdke_j = tdke_j & "様"
                End Select
                objCL.stringLT(tdke_j, wx + 11.9, wy + 5.43, 1.1 * 10, 6, 0.4)

            End If


            ' Product lines repeat the top-block text rule here, once each with a smaller size
            ' argument.
            tdke_j = ""
            If dr("print_flg1").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin1_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If

                objCL.stringLT(tdke_j, wx + 11.9, wy + 5.8, 0.8 * 10, 5.6, 0.25)
            End If

            tdke_j = ""
            If dr("print_flg2").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin2_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If


                objCL.stringLT(tdke_j, wx + 11.9, wy + 6.04, 0.8 * 10, 5.6, 0.25)


            End If

            tdke_j = ""
            If dr("print_flg3").ToString = "1" Then
                If cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num) = 0 Then
                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num)).ToString), cmn.cmnModule.TypeS.Str)
                Else

                    tdke_j = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", "×" & (cmn.cmnModule.BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num)).ToString) & _
                                                           "(" & _
                                                           IIf(cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num) = 0, "", (cmn.cmnModule.BlankCheckValue(dr("syohin3_juryo"), cmn.cmnModule.TypeS.Num)).ToString) & "Kg)", cmn.cmnModule.TypeS.Str)
                End If

                objCL.stringLT(tdke_j, wx + 11.9, wy + 6.29, 0.8 * 10, 5.6, 0.25)

            End If

            tdke_j = ""
            ' Remarks and gift-wrap text follow the same flags as in the top block.
            If dr("tekiyo_print_kbn").ToString = "1" Then

                tdke_j = cmn.cmnModule.BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)

                objCL.stringLT(tdke_j, wx + 11.9, wy + 6.6, 0.8 * 10, 5.6, 0.3)
            End If

            tdke_j = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                tdke_j = cmn.cmnModule.BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)

                objCL.stringLT(tdke_j, wx + 11.9, wy + 6.9, 0.8 * 10, 5.6, 0.3)

            End If

            '問い合わせ番号
            If ls_toiawase <> "" Then
                ' Second tracking number line, printed once with the left-centred helper.
                objCL.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wx + 17.6, wy + 0.2, 1 * 10, 2.3, 0.5)


                ' Second tracking barcode uses start and stop character b and is drawn 53 by 14 mm
                ' at 151 mm right of the left margin.
                Dim bc As New GrapeCity.Win.BarCode.GcBarCode()
                bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                bc.Value = "b" + dr("toiawase").ToString + "b"
                bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bc.CheckDigit = False
                bc.MessageFont = New Font("Courier New", 7.0F)
                Dim ima As System.Drawing.Image
                ima = bc.CreateMetafile()

                e.Graphics.DrawImage(ima, Convert.ToSingle((wx * 10) + 151 + leftmargin), Convert.ToSingle((wy * 10) + 75 + topmargin), 53, 14)
                ima.Dispose()
                bc.MessageFont.Dispose()
                bc.Dispose()

            End If

            '取　
            If dr("ukedt_print_kbn").ToString = "1" Then

                ' Receipt date once more, single copy, same padding as above.
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2), wx + 18.1, wy + 0.6, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 18.8, wy + 0.6, 0.8 * 10, 0.4, 0.3)
                objCL.stringLT(cmn.cmnModule.BlankCheckValue(dr("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "), wx + 19.35, wy + 0.6, 0.8 * 10, 0.4, 0.3)
            End If
            ' Delivery date for the right-hand block, with the same flag and NULL rules.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                '配達予定
                wkyyyymmdd = Convert.ToDateTime(dr("kibo_dt"))
                objCL.stringLT(wkyyyymmdd.Month.ToString("00"), wx + 18.3, wy + 1.5, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("月", wx + 18.6, wy + 1.5, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT(wkyyyymmdd.Day.ToString("00"), wx + 18.95, wy + 1.5, 1.1 * 10, 0.5, 0.5)
                objCL.stringLT("日", wx + 19.3, wy + 1.5, 1.1 * 10, 0.5, 0.5)
            End If

            '指定時間
            If dr("kibo_jikan").ToString <> Nothing Then
                ' Same hour mapping as above, drawn once with the centred helper.
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            objCL.stringCC("午前中", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)
                        Case 12 To 13
                        Case 14 To 15
                            objCL.stringCC("14～16時", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)

                        Case 16 To 17
                            objCL.stringCC("16～18時", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)
                        Case 18 To 19
                            objCL.stringCC("18～20時", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)

                        Case 20 To 21
                            objCL.stringCC("19～21時", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)

                        Case Else
                            objCL.stringCC("指定なし", wx + 18.2, wy + 2.5, 1.7, 0.4, 1 * 10)
                    End Select
                End If
            End If


            '冷蔵・冷凍
            Select Case dr("cool_kbn").ToString
                Case "1"
                    ' Cool marks at two further spots: one near the lower middle of the page and
                    ' one in the right-hand block.
                    objCL.wakufill(wx + 9.8, wy + 12.3, 1.1, 0.5)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷蔵", wx + 9.7, wy + 12.3, 1.3, 0.6, 1.2 * 10)

                    objCL.wakufill(wx + 18.8, wy + 3.3, 1.1, 0.5)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷蔵", wx + 18.7, wy + 3.3, 1.3, 0.6, 1.2 * 10)

                Case "2"
                    objCL.wakufill(wx + 9.8, wy + 12.3, 1.1, 0.5)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷凍", wx + 9.7, wy + 12.3, 1.3, 0.6, 1.2 * 10)

                    objCL.wakufill(wx + 18.8, wy + 3.3, 1.1, 0.5)
                    objCL.setbrushColor(Brushes.White)
                    objCL.stringCC("冷凍", wx + 18.7, wy + 3.3, 1.3, 0.6, 1.2 * 10)
            End Select

            '出荷店
            tdke_j = ""
            tdke_j = cmn.cmnModule.BlankCheckValue(dr("lcd"), cmn.cmnModule.TypeS.Str)
            ' The shipping-office code prints once more here.
            objCL.stringLT(tdke_j, wx + 12.7, wy + 7.55, 0.7 * 10, 1, 0.3)


            '問い合わせ/
            objCL.stringLT("0120-01-9625", wx + 11.7, wy + 8.1, 0.8 * 10, 2.2, 0.4)

            '定型印字
            Try
                ' Fixed-print items from the XML are drawn on every label, each x and y added to
                ' the label origin in helper units; example: x 1.5 places a point 1.5 units from
                ' the origin.
                If fixprintdata.Count > 0 Then
                    For Each ln As String() In fixprintdata
                        Dim x1 As Decimal = 0
                        Dim x2 As Decimal = 0
                        Dim y1 As Decimal = 0
                        Dim y2 As Decimal = 0
                        Dim wid As Decimal
                        ' The kind is upper-cased, so line and Line also match; unknown kinds are
                        ' ignored. Each case has its own Try, so a value that fails to convert
                        ' skips only that item.
                        Select Case ln(7).ToUpper

                            '線
                            Case "LINE"
                                Try
                                    ' LINE: fields 1 and 2 are one end, fields 3 and 4 the other,
                                    ' field 5 the line width.
                                    x1 = Convert.ToDecimal(ln(1))
                                    x1 = wx + x1

                                    x2 = Convert.ToDecimal(ln(3))
                                    x2 = wx + x2

                                    y1 = Convert.ToDecimal(ln(2))
                                    y1 = wy + y1

                                    y2 = Convert.ToDecimal(ln(4))
                                    y2 = wy + y2

                                    wid = Convert.ToDouble(ln(5))

                                    objCL.line(x1, y1, x2, y2, Convert.ToDouble(wid))
                                Catch ex As Exception
                                End Try

                                '枠
                            Case "PIE"
                                Try
                                    x1 = Convert.ToDecimal(ln(1))
                                    x1 = wx + x1
                                    x2 = Convert.ToDecimal(ln(3))
                                    x2 = wx + x2
                                    y1 = Convert.ToDecimal(ln(2))
                                    y1 = wy + y1
                                    y2 = Convert.ToDecimal(ln(4))
                                    y2 = wy + y2
                                    wid = Convert.ToDouble(ln(5))

                                    ' PIE takes the same two points and width as LINE.
                                    objCL.pie(x1, y1, x2, y2, Convert.ToDouble(wid))
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    x1 = Convert.ToDecimal(ln(1))
                                    x1 = wx + x1
                                    y1 = Convert.ToDecimal(ln(2))
                                    y1 = wy + y1
                                    ' MOJI prints field 8 at field 9 size, passing fields 5 and 6
                                    ' as size arguments, or 0 and 0 when field 5 is blank.
                                    If ln(5) = "" Then
                                        objCL.stringLT(ln(8), x1, y1, Convert.ToDecimal(ln(9)), 0, 0)
                                    Else
                                        objCL.stringLT(ln(8), x1, y1, Convert.ToDecimal(ln(9)), ln(5), ln(6))
                                    End If

                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If

            Catch ex As Exception
            End Try

            ' Moving key on and leaving the loop makes the next event draw the following row.
            key = key + 1
            Exit For

        Next

        '最終行処理
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ' Rows remain, so another page is requested and the page number rises.
            il_page = il_page + 1
            e.HasMorePages = True
            ' During a recording pass the next page's start row is stored.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' In a page-range print the job stops once il_page passes ToPage, resetting key,
                ' il_page and printStart; example: with ToPage 3 it stops when il_page becomes 4.
                If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page

                    il_page = 1
                    printStart = True
                Else


                    ' Pages after the first must not repeat the FromPage jump.
                    printStart = False
                End If
            End If
        Else
            ' Last row done: the job ends and key, il_page and printStart are reset for the next
            ' job.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page

            il_page = 1
            ' Later jobs then record no start rows and honour ToPage.
            pagePreViewFlg = False
            printStart = True

        End If

    End Sub



End Class
