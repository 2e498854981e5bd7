' Prints one A5 landscape inkjet label per data row onto a PrintDocument. Each label gets a frame
' image, sorting-code and tracking-number barcodes, recipient, sender, product, date and time-band
' fields, plus optional lines, pies and text read from an XML file. ue_query must run first: it
' fills ds with either three literal sample rows or the queue rows for the SQL Server SYSTEM_USER,
' and it loads the extra drawing items into fixprintdata. pd_PrintPage then handles each page
' event, using key as the index of the next row to print. A preview pass records each page's
' starting row in pageStartKey, which a later print limited to a page range uses to jump to
' FromPage; after the last page the paging fields are reset so the document can be printed again.
Imports GrapeCity.Win.BarCode
Imports GrapeCity.Win.BarCode.ValueType
Imports cmn

''' <summary>
''' Inherits Component so it can sit on a designer surface; the designer-created PrintDocument pd
''' raises the PrintPage events that pd_PrintPage handles, and callers print or preview through that
''' field.
''' </summary>
Public Class Cpt_A5_inkjet_tyaku
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Created in InitializeComponent; WithEvents lets the Handles clause on pd_PrintPage attach to
    ''' this object's PrintPage event, so replacing the object rewires the handler automatically.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Filled by ue_query and read only through Tables(0) in pd_PrintPage, so ue_query must have
    ''' succeeded at least once before a print or preview is started.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Row index into ds.Tables(0) of the next row to print; pd_PrintPage adds one per printed row,
    ''' may jump it from pageStartKey for a page-range print, and sets it back to 0 when a job ends.
    ''' </summary>
    Public key As Integer 'switch data number
    ''' <summary>
    ''' Page counter: raised by one when another page follows, compared with ToPage for page-range
    ''' prints, copied into il_totalpage at the end of a job and then reset to 1.
    ''' </summary>
    Public il_page As Integer    'switch page nuber
    ''' <summary>
    ''' Set to 1 at the start of every page event and to il_page only when a job ends, so it holds
    ''' the real page count only between jobs.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True   'print OK false Stop
    ''' <summary>
    ''' Start row of each page, indexed by page number minus one, so page n starts at pageStartKey(n
    ''' - 1); entries are added only while pagePreViewFlg is True and the list is never cleared
    ''' here.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first complete run through all pages ends; while True the page handler
    ''' records page start rows and does not apply the ToPage limit.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

    ''' <summary>
    ''' True at the first page of a job; the FromPage jump in pd_PrintPage is applied only while it
    ''' is True, so it happens once per job and not on every page.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Millimetre margins from ue_query; added as they are to direct DrawImage positions and
    ''' divided by 10 before being passed to c_listdraw.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0


    ''' <summary>
    ''' Extra drawing items from the XML layout file; each entry is a 10-slot string array in the
    ''' order prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize, and every entry is drawn on
    ''' every label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' The parameterless constructor runs first so pd exists before the component is registered
        ' with the container, which then disposes it together with its other components.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Base construction comes before InitializeComponent so the component is fully set up when
        ' pd is created.
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'System.ComponentModel.Component をオーバーライドしてコンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, not when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block keeps the base disposal running even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナーで必要です
    'Windows コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
        '
        'pd
        '
    End Sub

    'kennsaku
    Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        ' The margins are kept for pd_PrintPage and play no part in the query.
        leftmargin = leftm
        topmargin = topm
        Dim sSQL As String = ""
        ' Removes rows left by a previous call before the new query refills ds.
        ds.Clear()
        ' Test mode builds three UNION ALL rows from literals. Each row is paired with the current
        ' company's m_company row, so the company fields hold real values. The rows differ in
        ' toiawase, kogutisu, maisu, kibo_jikan (10, 20, 18), cool_kbn ('0', '1', '2'), siwake_cd,
        ' coolreito_reizokbn and haso_print_kbn, so each frame resource and several time bands get
        ' exercised.
        If test_flg = True Then
            ' The server's current date supplies the reception year, month and day, so sample
            ' labels always show the day they are printed.
            sSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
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
            ' In pd_PrintPage, kibo_jikan 10 falls in the 1 to 11 band and prints the morning
            ' label. siwake_cd 'XXXXXXX' becomes SiwakeNo 'XXXXXX', which is then given the
            ' barcode value '00'.
            sSQL = sSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal; every company filter and the gs_dentype filter use the same
            ' replacement.
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sSQL = sSQL & "UNION ALL " & vbCrLf
            sSQL = sSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Second sample row: one piece and one sheet instead of 99, with its own tracking
            ' number so the barcode differs from the first row.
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
            ' siwake_cd '9993999' gives SiwakeNo '993999', barcode value '09939990' and the
            ' printed text '99-39-99'; kibo_jikan 20 selects the 19～21時 label and cool_kbn '1'
            ' selects the FrameChakuReizoInkJetPrint_v2 frame.
            sSQL = sSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sSQL = sSQL & "UNION ALL " & vbCrLf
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
            ' Third sample row: kibo_jikan 18 selects the 18～20時 label, and cool_kbn '2' selects
            ' the FrameChakuReitoInkJetPrint_v2 frame.
            sSQL = sSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sSQL = sSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL = sSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSQL = sSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sSQL = sSQL & " From m_company "
            sSQL = sSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live mode returns one row per queue row whose UserName equals SYSTEM_USER and whose
            ' dentype equals gs_dentype, ordered by auto_no, so labels print in queue order.
            sSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sSQL = sSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sSQL = sSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sSQL = sSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sSQL = sSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sSQL = sSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL turns each missing address part into an empty string, so one NULL part does
            ' not make the whole concatenated address NULL.
            sSQL = sSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sSQL = sSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sSQL = sSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sSQL = sSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sSQL = sSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Each product name uses the product master's okuri_print text when it is neither NULL
            ' nor empty, and otherwise the order detail's own name. print_flg1 has no ISNULL
            ' default, so an unmatched first product yields NULL, whose ToString is not '1', and
            ' that product line is not printed.
            sSQL = sSQL & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sSQL = sSQL & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sSQL = sSQL & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sSQL = sSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sSQL = sSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn defaults to 0 when NULL, and yprisize is returned under the name
            ' hakosize that the test rows also use.
            sSQL = sSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            ' Left joins keep a queue row even when no header or detail matches; the detail is
            ' matched on row_no as well, so each queue row picks out one detail line.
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
            ' m_company is joined with a comma, a cross join narrowed to one company by the WHERE
            ' clause, so every row carries that company's phone, address, name and representative.
            sSQL = sSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            sSQL = sSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sSQL = sSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sSQL = sSQL & "ORDER BY KronekoB2.auto_no"
        End If
        ' On failure the method returns before the layout file is read, so items from any earlier
        ' call remain in fixprintdata.
        If MySqlSelect(sSQL, ds, True) = False Then Exit Sub

        ' Any exception while reading either layout file is discarded; items added before the
        ' failure stay in fixprintdata, and printing proceeds with them.
        Try
            ' A company-specific file named fixb2print-<company>.xml in the application folder
            ' takes priority, and only its rows with prtno '243' are kept; the generic file is
            ' read only when the specific one is absent.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print" & "-" + ClsGloval.gs_company + ".xml") Then
                ' The list is cleared only when a file exists, so if neither file is present the
                ' entries from an earlier call survive.
                fixprintdata.Clear()
                Dim dsFixData As New DataSet
                dsFixData = New DataSet
                ' ReadXml infers the tables from the file; only the first table is scanned, and
                ' columns are looked up by name, so a missing column throws and ends loading
                ' through the outer Catch.
                dsFixData.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print-" + ClsGloval.gs_company + ".xml")
                If dsFixData.Tables.Count > 0 Then
                    For Each dsFixData_tbl As DataRow In dsFixData.Tables(0).Rows
                        ' Every value goes through BlankCheckValue with TypeS.Str and then
                        ' ToString, so each array slot holds a String that pd_PrintPage converts
                        ' when it draws.
                        If BlankCheckValue(dsFixData_tbl.Item("prtno"), TypeS.Str).ToString = "243" Then
                            ' Array.CreateInstance gives a String array with slots 0 to 9,
                            ' matching the indexes the LINE, PIE and MOJI cases read in
                            ' pd_PrintPage.
                            Dim addstr() As String = Array.CreateInstance(GetType(String), 10)
                            addstr(0) = BlankCheckValue(dsFixData_tbl.Item("prtno"), TypeS.Str).ToString
                            addstr(1) = BlankCheckValue(dsFixData_tbl.Item("x"), TypeS.Str).ToString
                            addstr(2) = BlankCheckValue(dsFixData_tbl.Item("y"), TypeS.Str).ToString
                            addstr(3) = BlankCheckValue(dsFixData_tbl.Item("x1"), TypeS.Str).ToString
                            addstr(4) = BlankCheckValue(dsFixData_tbl.Item("y1"), TypeS.Str).ToString
                            addstr(5) = BlankCheckValue(dsFixData_tbl.Item("wid"), TypeS.Str).ToString
                            addstr(6) = BlankCheckValue(dsFixData_tbl.Item("heig"), TypeS.Str).ToString
                            addstr(7) = BlankCheckValue(dsFixData_tbl.Item("syurui"), TypeS.Str).ToString
                            addstr(8) = BlankCheckValue(dsFixData_tbl.Item("moji"), TypeS.Str).ToString
                            addstr(9) = BlankCheckValue(dsFixData_tbl.Item("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(addstr)
                        End If
                    Next
                End If
                ' The temporary DataSet is disposed once its rows have been copied into
                ' fixprintdata.
                dsFixData.Dispose()
            Else
                ' Fallback to the generic fixb2print.xml, with the same column handling as above
                ' but keeping only rows whose prtno is '244'.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml") Then
                    fixprintdata.Clear()
                    Dim dsFixData As New DataSet
                    dsFixData = New DataSet
                    dsFixData.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml")
                    If dsFixData.Tables.Count > 0 Then
                        For Each dsFixData_tbl As DataRow In dsFixData.Tables(0).Rows
                            ' Rows with any other prtno are skipped, so one generic file can hold
                            ' items for several label types.
                            If BlankCheckValue(dsFixData_tbl.Item("prtno"), TypeS.Str).ToString = "244" Then
                                Dim addstr() As String = Array.CreateInstance(GetType(String), 10)
                                addstr(0) = BlankCheckValue(dsFixData_tbl.Item("prtno"), TypeS.Str).ToString
                                addstr(1) = BlankCheckValue(dsFixData_tbl.Item("x"), TypeS.Str).ToString
                                addstr(2) = BlankCheckValue(dsFixData_tbl.Item("y"), TypeS.Str).ToString
                                addstr(3) = BlankCheckValue(dsFixData_tbl.Item("x1"), TypeS.Str).ToString
                                addstr(4) = BlankCheckValue(dsFixData_tbl.Item("y1"), TypeS.Str).ToString
                                addstr(5) = BlankCheckValue(dsFixData_tbl.Item("wid"), TypeS.Str).ToString
                                addstr(6) = BlankCheckValue(dsFixData_tbl.Item("heig"), TypeS.Str).ToString
                                addstr(7) = BlankCheckValue(dsFixData_tbl.Item("syurui"), TypeS.Str).ToString
                                addstr(8) = BlankCheckValue(dsFixData_tbl.Item("moji"), TypeS.Str).ToString
                                addstr(9) = BlankCheckValue(dsFixData_tbl.Item("mojisize"), TypeS.Str).ToString
                                fixprintdata.Add(addstr)
                            End If
                        Next
                    End If
                    dsFixData.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    'print
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' During a preview the first page starts at row 0. It is added only while the list is
        ' empty, which keeps page n's start row at index n - 1.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then pageStartKey.Add(0)
        ' For a print limited to some pages that begins after page 1, the first page event jumps
        ' straight to FromPage's recorded start row. This needs the entry a preview pass leaves in
        ' pageStartKey; for example, with three rows and FromPage 2, key becomes pageStartKey(1) =
        ' 1.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            Dim ipagenum As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(ipagenum - 1)
            ' il_page starts at FromPage so that the later ToPage comparison counts from the right
            ' page number.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' The direct DrawImage calls below use millimetres, so a frame drawn 210 by 148 covers an
        ' A5 landscape sheet.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' c_listdraw wraps the event arguments and draws the text, lines and fills; the frame and
        ' barcode images are drawn on e.Graphics directly.
        Dim layout As New c_listdraw
        layout.list = e
        Dim fontFaceStr As String = "ＭＳ ゴシック"
        ' The font face comes from the okuri_font key of the OKURIJOU section; an empty result
        ' falls back to the built-in default face.
        GetIniFile("OKURIJOU", "okuri_font", fontFaceStr)
        If fontFaceStr = "" Then
            fontFaceStr = "ＭＳ ゴシック"
        End If
        layout.SetFontType(fontFaceStr)

        Dim noni As String = ""
        GetIniFile("OKURIJOU", "kakunin", noni)
        Dim sstr As String = ""
        '送り状印字（通常/冷凍）
        Dim str1 As String = ""
        ' c_listdraw receives the margins divided by 10, while the direct DrawImage calls add the
        ' undivided margins to jx*10 and jy*10; for example, a topmargin of 5 becomes 0.5 for
        ' setmargin.
        Dim dn As Decimal = topmargin
        Dim dm As Decimal = leftmargin
        dn = dn / 10
        dm = dm / 10
        layout.setmargin(dm, dn)

        ' jx and jy are the origin of the current label in c_listdraw units; jy starts at dx = 0.5
        ' and would grow by dt148 for each further label on the same page.
        Dim dt210 As Decimal = 21
        Dim dt148 As Decimal = 14.8
        Dim dx As Decimal = 0.5
        Dim df As Decimal = 0
        ' wside is the number of rows per page; with 1 the loop leaves on its second pass, so each
        ' page event prints exactly one row.
        Dim wside As Integer = 1
        Dim jx As Decimal = df
        Dim jy As Decimal = dx
        ' Reset on every page; only the end-of-job branch gives it the real count.
        il_totalpage = 1
        Dim i As Integer = 0
        Dim c As Integer = 1
        ' The loop starts at key, the next unprinted row; if key already equals the row count, the
        ' body never runs and the page is left blank.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim dtr As DataRow
            dtr = ds.Tables(0).Rows(i)
            If c > wside Then
                Exit For
            End If
            ' cool_kbn picks the frame: '1' and '2' each select their own resource, and any other
            ' value, including empty or NULL, selects the third. With jy 0.5 and topmargin 0, the
            ' frame's top edge is at 0.5*10 + 0 - 4 = 1 mm.
            Dim cool_kbn As String = dtr.Item("cool_kbn").ToString
            Select Case cool_kbn
                Case "1"
                    ' Using disposes each frame image as soon as it has been drawn.
                    Using frameImg As Image = My.Resources.FrameChakuReizoInkJetPrint_v2
                        e.Graphics.DrawImage(frameImg, (CSng(jx * 10 + leftmargin)), (CSng(jy * 10 + topmargin - 4)), 210, 148)
                    End Using
                Case "2" 'クール
                    Using frameImg As Image = My.Resources.FrameChakuReitoInkJetPrint_v2
                        e.Graphics.DrawImage(frameImg, (CSng(jx * 10 + leftmargin)), (CSng(jy * 10 + topmargin - 4)), 210, 148)
                    End Using
                Case Else
                    Using frameImg As Image = My.Resources.FrameChakuInkJetPrint_v2
                        e.Graphics.DrawImage(frameImg, (CSng(jx * 10 + leftmargin)), (CSng(jy * 10 + topmargin - 4)), 210, 148)
                    End Using
            End Select
            '仕分番号
            Dim SiwakeNo As String
            ' A non-blank siwake_cd must be at least 7 characters long: Substring(1, 6) drops the
            ' first character and keeps the next six, so '0123456' gives SiwakeNo '123456'.
            If BlankCheckValue(dtr.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                SiwakeNo = ""
            Else
                SiwakeNo = dtr.Item("siwake_cd").ToString.Substring(1, 6)
            End If
            ' The sorting code gets a yellow filled area, an NW7 barcode with a check digit and no
            ' human-readable text, then the code printed as three pairs with a line under it.
            If SiwakeNo <> "" Then
                layout.setbrushColor(System.Drawing.Brushes.Yellow)
                layout.wakufill((CDec(jx) + 5), jy, 3.9, 0.95)
                Dim barcode As New GcBarCode
                barcode.Type = BarType.NW7
                barcode.Unit = Unit.Millimeter
                barcode.BarSize = New BarSize(CSng(44), CSng(12.3))
                barcode.CheckDigit = True
                barcode.Message = False
                ' The sample value 'XXXXXX' is given the barcode value '00'; any other code is
                ' wrapped in '0' on both sides, so '123456' becomes '01234560'.
                If SiwakeNo = "XXXXXX" Then
                    barcode.Value = "00"
                Else
                    barcode.Value = "0" & SiwakeNo & "0"
                End If
                ' The barcode is rendered as a metafile and drawn 44 by 12.3 mm, 7 mm right of and
                ' 1.5 mm above the label origin; the image and the barcode object are disposed
                ' right after drawing.
                Dim mImg As Image = barcode.CreateMetafile()
                e.Graphics.DrawImage(mImg, (CSng(jx * 10 + leftmargin + 7)), (CSng(jy * 10 + topmargin) - 1.5F), 44, 12.3F)
                mImg.Dispose()
                barcode.Dispose()
                ' SiwakeNo always has six characters here because it came from Substring(1, 6), so
                ' the three pairs are safe to take and '123456' prints as '12-34-56'.
                Dim t1 As String = SiwakeNo.Substring(0, 2)
                Dim t2 As String = SiwakeNo.Substring(2, 2)
                Dim t3 As String = SiwakeNo.Substring(4, 2)
                layout.stringLT(t1 & "-" & t2 & "-" & t3, CDec(jx) + 5, jy, 26, 3.8, 1.2)
                layout.line(CDec(jx) + 5.1, jy + 0.9, CDec(jx) + 4.2 + 4.7, jy + 0.9, 0.5)
            End If
            'send TEL
            Dim soTEL As String = ""
            ' The recipient phone is drawn three times: once in the upper-left block and twice in
            ' a strip 7.9 units lower, at jx + 1 and jx + 11. The right-hand block drawn later
            ' repeats the recipient once more at jx + 11.1.
            layout.stringLT("TEL." & BlankCheckValue(dtr.Item("todoke_tel"), TypeS.Str), jx + 1, jy + 1.6, 10.5, 3.8, 0.6)

            layout.stringLT("TEL." & BlankCheckValue(dtr.Item("todoke_tel"), TypeS.Str), jx + 1, jy + 1.7 + 7.9, 9.5, 3.8, 0.5)
            layout.stringLT("TEL." & BlankCheckValue(dtr.Item("todoke_tel"), TypeS.Str), jx + 1 + 10, jy + 1.7 + 7.9, 9.5, 4.2, 0.5)

            ' zip
            If BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str) = "" Then
                soTEL = ""
            Else
                ' A seven-digit postal code '1234567' becomes '〒123-4567', because Mid takes
                ' characters 1 to 3 and then 4 onward; a shorter value such as '12' prints '〒12-'.
                soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str), 4)
            End If
            layout.stringLT(soTEL, jx + 1, jy + 2, 9.5, 3.8, 0.5)
            layout.stringLT(soTEL, jx + 1, jy + 2 + 7.9, 9.5, 3.8, 0.3)
            layout.stringLT(soTEL, jx + 1 + 10, jy + 2 + 7.9, 9.5, 4.2, 0.3)

            'ADD 
            soTEL = BlankCheckValue(dtr.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dtr.Item("todoke_add2"), TypeS.Str)
            layout.stringLT(soTEL, jx + 1, jy + 2.4, 12, 3.8, 1.3)
            layout.stringLT(soTEL, jx + 1, jy + 2.3 + 7.9, 10, 3.8, 0.7)
            layout.stringLT(soTEL, jx + 1 + 10, jy + 2.3 + 7.9, 10, 4.2, 0.7)

            ' The second name line (company or care-of) is printed in all three spots, even when
            ' empty.
            soTEL = BlankCheckValue(dtr.Item("todoke_name2"), TypeS.Str)
            layout.stringLT(soTEL, jx + 1, jy + 3.7, 11, 3.8, 0.8)
            layout.stringLT(soTEL, jx + 1, jy + 3 + 7.9, 10, 3.8, 0.4)
            layout.stringLT(soTEL, jx + 1 + 10, jy + 3 + 7.9, 10, 4.2, 0.4)

            '御中
            soTEL = BlankCheckValue(dtr.Item("todoke_name"), TypeS.Str) + " "
            ' Honorific code '002' appends 御中, '003' appends 先生, and '001' or any other value
            ' appends 様; the space added before it keeps it apart from the name.
            Select Case BlankCheckValue(dtr.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    soTEL = soTEL + "様"
                Case "002"
                    soTEL = soTEL + "御中"
                Case "003"
                    soTEL = soTEL + "先生"
                Case Else
                    soTEL = soTEL + "様"
            End Select
            layout.stringLT(soTEL, jx + 1, jy + 4.5, 12, 3.8, 1)
            layout.stringLT(soTEL, jx + 1, jy + 3.4 + 7.9, 10, 3.8, 0.5)
            layout.stringLT(soTEL, jx + 1 + 10, jy + 3.4 + 7.9, 10, 4.2, 0.5)

            soTEL = ""
            ' Sender block: ids are compared as strings, so two NULL ids count as equal. When
            ' requester and recipient match, irai_print_kbn decides: '1' prints the requester's
            ' own details, '2' prints the company's details, and any other value leaves the sender
            ' area empty.
            If dtr.Item("irai_id").ToString = dtr.Item("todoke_id").ToString Then
                Select Case dtr.Item("irai_print_kbn").ToString
                    Case "1" '受取人
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1, jy + 5.5, 11, 2.2, 0.3)
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1, jy + 4.3 + 7.4, 11, 2.2, 0.2)
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1 + 10, jy + 4.2 + 7.4, 11, 2.2, 0.2)
                        ' zip
                        If BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str) = "" Then
                            soTEL = ""
                        Else
                            soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        ' The postal code sits 2.5 units right of the phone on the same row, in
                        ' each of the three copies.
                        layout.stringLT(soTEL, jx + 3.5, jy + 5.5, 11, 1.2, 0.3)
                        layout.stringLT(soTEL, jx + 3.5, jy + 4.3 + 7.4, 11, 1.2, 0.2)
                        layout.stringLT(soTEL, jx + 3.5 + 10, jy + 4.2 + 7.4, 11, 1.2, 0.2)
                        'ADD 
                        soTEL = BlankCheckValue(dtr.Item("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                            soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str)
                        End If
                        ' When a second name line follows, the last stringLT argument for the
                        ' address drops from 0.9 to 0.6 in the upper copy and from 0.5 to 0.4 in
                        ' the lower two.
                        If BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                            layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.6)
                            layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.4)
                            layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.4)
                        Else
                            layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.9)
                            layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.5)
                            layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.5)
                        End If

                        soTEL = BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str)
                        layout.stringLT(soTEL, jx + 1, jy + 6.4, 11, 7.2, 0.3)
                        layout.stringLT(soTEL, jx + 1, jy + 4.9 + 7.4, 11, 3.8, 0.3)
                        layout.stringLT(soTEL, jx + 1 + 10, jy + 4.8 + 7.4, 11, 4.2, 0.3)

                        ' The requester honorific uses the same code mapping as the recipient's.
                        soTEL = BlankCheckValue(dtr.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dtr.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                soTEL = soTEL + "様"
                            Case "002"
                                soTEL = soTEL + "御中"
                            Case "003"
                                soTEL = soTEL + "先生"
                            Case Else
                                soTEL = soTEL + "様"
                        End Select
                        layout.stringLT(soTEL, jx + 1, jy + 6.7, 11, 7.2, 0.5)
                        layout.stringLT(soTEL, jx + 1, jy + 5.2 + 7.4, 11, 3.8, 0.4)
                        layout.stringLT(soTEL, jx + 1 + 10, jy + 5.1 + 7.4, 11, 4.2, 0.4)

                    Case "2" '発送元
                        ' Company variant: company_tel and company_zip fill the phone and postal
                        ' slots, company_name takes the second-name slot, and daihyo_name takes
                        ' the name slot with no honorific added.
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("company_tel"), TypeS.Str), jx + 1, jy + 5.5, 11, 2.2, 0.3)
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("company_tel"), TypeS.Str), jx + 1, jy + 4.3 + 7.4, 11, 2.2, 0.2)
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("company_tel"), TypeS.Str), jx + 1 + 10, jy + 4.2 + 7.4, 11, 2.2, 0.2)
                        ' zip
                        If BlankCheckValue(dtr.Item("company_zip"), TypeS.Str) = "" Then
                            soTEL = ""
                        Else
                            soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("company_zip"), TypeS.Str), 4)
                        End If
                        layout.stringLT(soTEL, jx + 3.5, jy + 5.5, 11, 1.2, 0.3)
                        layout.stringLT(soTEL, jx + 3.5, jy + 4.3 + 7.4, 11, 1.2, 0.2)
                        layout.stringLT(soTEL, jx + 3.5 + 10, jy + 4.2 + 7.4, 11, 1.2, 0.2)
                        'ADD 
                        soTEL = BlankCheckValue(dtr.Item("company_add1"), TypeS.Str)
                        If BlankCheckValue(dtr.Item("company_add2"), TypeS.Str).ToString <> "" Then
                            soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("company_add2"), TypeS.Str)
                        End If
                        ' Here the address is drawn with the smaller arguments when company_name
                        ' has text, just as irai_name2 decides that in the requester variant.
                        If BlankCheckValue(dtr.Item("company_name"), TypeS.Str).ToString <> "" Then
                            layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.6)
                            layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.4)
                            layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.4)
                        Else
                            layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.9)
                            layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.5)
                            layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.5)
                        End If

                        soTEL = BlankCheckValue(dtr.Item("company_name"), TypeS.Str)
                        layout.stringLT(soTEL, jx + 1, jy + 6.4, 11, 7.2, 0.3)
                        layout.stringLT(soTEL, jx + 1, jy + 4.9 + 7.4, 11, 3.8, 0.3)
                        layout.stringLT(soTEL, jx + 1 + 10, jy + 4.8 + 7.4, 11, 4.2, 0.3)

                        soTEL = BlankCheckValue(dtr.Item("daihyo_name"), TypeS.Str) + " "
                        layout.stringLT(soTEL, jx + 1, jy + 6.7, 11, 7.2, 0.5)
                        layout.stringLT(soTEL, jx + 1, jy + 5.2 + 7.4, 11, 3.8, 0.4)
                        layout.stringLT(soTEL, jx + 1 + 10, jy + 5.1 + 7.4, 11, 4.2, 0.4)

                    Case Else
                End Select
            Else
                ' When requester and recipient differ, the requester's details are printed
                ' whatever irai_print_kbn holds.
                layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1, jy + 5.5, 11, 2.2, 0.3)
                layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1, jy + 4.3 + 7.4, 11, 2.2, 0.2)
                layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 1 + 10, jy + 4.2 + 7.4, 11, 2.2, 0.2)
                ' zip
                If BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str) = "" Then
                    soTEL = ""
                Else
                    soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 4)
                End If
                layout.stringLT(soTEL, jx + 3.5, jy + 5.5, 11, 1.2, 0.3)
                layout.stringLT(soTEL, jx + 3.5, jy + 4.3 + 7.4, 11, 1.2, 0.2)
                layout.stringLT(soTEL, jx + 3.5 + 10, jy + 4.2 + 7.4, 11, 1.2, 0.2)
                'ADD 
                soTEL = BlankCheckValue(dtr.Item("irai_add1"), TypeS.Str)
                ' The line break and second address line are added only when irai_add2 has text,
                ' so a one-line address leaves no trailing blank line.
                If BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str) <> "" Then
                    soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                    layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.6)
                    layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.4)
                    layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.4)
                Else
                    layout.stringLT(soTEL, jx + 1, jy + 5.8, 11, 3.8, 0.9)
                    layout.stringLT(soTEL, jx + 1, jy + 4.5 + 7.4, 10, 3.8, 0.5)
                    layout.stringLT(soTEL, jx + 1 + 10, jy + 4.4 + 7.4, 10, 4.2, 0.5)
                End If

                soTEL = BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str)
                layout.stringLT(soTEL, jx + 1, jy + 6.4, 11, 7.2, 0.3)
                layout.stringLT(soTEL, jx + 1, jy + 4.9 + 7.4, 11, 3.8, 0.3)
                layout.stringLT(soTEL, jx + 1 + 10, jy + 4.8 + 7.4, 11, 4.2, 0.3)

                soTEL = BlankCheckValue(dtr.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dtr.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        soTEL = soTEL + "様"
                    Case "002"
                        soTEL = soTEL + "御中"
                    Case "003"
                        soTEL = soTEL + "先生"
                    Case Else
                        soTEL = soTEL + "様"
                End Select
                layout.stringLT(soTEL, jx + 1, jy + 6.7, 11, 7.2, 0.5)
                layout.stringLT(soTEL, jx + 1, jy + 5.2 + 7.4, 11, 3.8, 0.4)
                layout.stringLT(soTEL, jx + 1 + 10, jy + 5.1 + 7.4, 11, 4.2, 0.4)

            End If
            soTEL = ""
            ' Each product whose print_flg is '1' adds 'name × qty', leaving the quantity off when
            ' it is 0; a line break is added only after text already collected. For example, Apple
            ' with 3 and Pear with 0 give 'Apple × 3', a line break, then 'Pear'.
            If dtr.Item("print_flg1").ToString = "1" Then
                soTEL = BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name1"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su1"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            If dtr.Item("print_flg2").ToString = "1" Then
                If soTEL <> "" Then
                    soTEL = soTEL + vbCrLf
                End If
                soTEL = soTEL + BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name2"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su2"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            If dtr.Item("print_flg3").ToString = "1" Then
                If soTEL <> "" Then
                    soTEL = soTEL + vbCrLf
                End If
                soTEL = soTEL + BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name3"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su3"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            ' The upper copy gets a taller area (10) for the product lines than the two lower
            ' copies (3.8 and 4.2).
            layout.stringLT(soTEL, jx + 1, jy + 7.1, 10, 10, 0.6)
            layout.stringLT(soTEL, jx + 1, jy + 5.5 + 7.4, 10, 3.8, 0.6)
            layout.stringLT(soTEL, jx + 1 + 10, jy + 5.4 + 7.4, 10, 4.2, 0.6)
            '            tekiyo
            soTEL = ""
            ' Remarks and noshi text are printed only when their flags are '1', each on its own
            ' row in the upper-left block.
            If dtr.Item("tekiyo_print_kbn").ToString = "1" Then
                soTEL = BlankCheckValue(dtr.Item("tekiyo"), TypeS.Str)
                layout.stringLT(soTEL, jx + 1, jy + 7.7, 10, 2.6, 0.6)
            End If
            soTEL = ""
            If dtr.Item("nosi_print_kbn").ToString = "1" Then
                soTEL = BlankCheckValue(dtr.Item("nosi"), TypeS.Str)
                layout.stringLT(soTEL, jx + 1, jy + 8.2, 10, 2.6, 0.6)
            End If
            'toiawase
            Dim toiawase As String = BlankCheckValue(dtr.Item("toiawase"), TypeS.Str)
            ' A non-blank toiawase must be at least 12 characters long: it prints as three groups
            ' of four, so '123456789012' becomes '1234-5678-9012', in three places.
            If toiawase <> "" Then
                layout.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), jx + 7.65, jy + 1.25, 11, 2.3, 0.5)
                layout.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), jx + 6.35, jy + 1.95 + 7.9, 11, 2.3, 0.5)
                layout.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), jx + 7.55 + 9, jy + 1.95 + 7.9, 11, 2.3, 0.5)
                Dim barcode As New GcBarCode
                barcode.Type = BarType.Code39
                ' The Code39 value is the raw toiawase wrapped in 'a' on both sides, with no check
                ' digit, and it is drawn 57 by 11.5 mm at 49 mm right of and 78 mm below the label
                ' origin.
                barcode.Value = "a" + dtr.Item("toiawase").ToString + "a"
                barcode.Unit = Unit.Millimeter
                barcode.CheckDigit = False
                ' A new font, barcode and metafile are made for each label, and all three are
                ' disposed after drawing.
                Dim msgFont As New System.Drawing.Font("Courier New", 7)
                barcode.MessageFont = msgFont
                Dim mImg As Image = barcode.CreateMetafile()
                e.Graphics.DrawImage(mImg, (CSng(jx * 10 + 49 + leftmargin)), (CSng(jy * 10 + 78 + topmargin)), 57, 11.5F)
                mImg.Dispose()
                barcode.Dispose()
                msgFont.Dispose()
            End If
            '            ukedt
            If dtr.Item("ukedt_print_kbn").ToString = "1" Then
                ' The year is left-padded to four characters and its last two kept, so 2024 prints
                ' '24' and an empty year prints two spaces; month and day are padded to width 2,
                ' so 5 prints ' 5'.
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) _
                    , jx + 6.4, jy + 2.2, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 7.8, jy + 2.2, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 8.8, jy + 2.2, 11, 0.4, 0.5)

                ' The same reception date is printed again in the two lower copies, the last one
                ' shifted 10 units right with slightly larger x offsets.
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) _
                    , jx + 6.4, jy + 2.35 + 7.9, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 7.8, jy + 2.35 + 7.9, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 8.8, jy + 2.35 + 7.9, 11, 0.4, 0.5)

                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) _
                    , (jx + 6.9) + 10, jy + 2.4 + 7.9, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , (jx + 8.2) + 10, jy + 2.4 + 7.9, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , (jx + 9.3) + 10, jy + 2.4 + 7.9, 11, 0.4, 0.5)

            End If

            '            haitatsu_kibo_dt
            If dtr.Item("haitatu_print_kbn").ToString = "1" _
                           AndAlso dtr.Item("kibo_dt").ToString <> Nothing Then
                ' Comparing the string with Nothing tests for a non-empty value, so a NULL kibo_dt
                ' (empty ToString) is skipped; the value is then converted implicitly to Date and
                ' printed as two-digit month and day.
                Dim DelDT As Date = dtr.Item("kibo_dt")
                layout.stringLT(DelDT.Month.ToString("00"), jx + 7.8, jy + 2.6, 11, 0.5, 0.5)
                layout.stringLT(DelDT.Day.ToString("00"), jx + 8.8, jy + 2.6, 11, 0.5, 0.5)

                layout.stringLT(DelDT.Month.ToString("00"), jx + 7.8, jy + 2.8 + 7.9, 11, 0.5, 0.5)
                layout.stringLT(DelDT.Day.ToString("00"), jx + 8.8, jy + 2.8 + 7.9, 11, 0.5, 0.5)

                layout.stringLT(DelDT.Month.ToString("00"), jx + 8.2 + 10, jy + 2.8 + 7.9, 11, 0.5, 0.5)
                layout.stringLT(DelDT.Day.ToString("00"), jx + 9.3 + 10, jy + 2.8 + 7.9, 11, 0.5, 0.5)

            End If
            '            haitatsu_kibo_time
            If dtr.Item("kibo_jikan").ToString <> Nothing Then
                ' A time band is printed only for numeric values, and Int truncates, so '14.5'
                ' counts as 14. The bands are 1 to 11, 14 to 15, 16 to 17, 18 to 19 and 20 to 21,
                ' each with its own label; 12 to 13, 0, negatives and 22 or above print nothing.
                If IsNumeric(dtr.Item("kibo_jikan").ToString) Then
                    Dim KiboJi As Object = Int(dtr.Item("kibo_jikan").ToString)
                    ' KiboJi is typed Object, so these comparisons are resolved at run time on the
                    ' number Int returned.
                    If KiboJi >= 1 AndAlso KiboJi <= 11 Then
                        layout.stringLT("午前中", jx + 6.9, jy + 3, 11, 2, 0.5)
                        layout.stringLT("午前中", jx + 6.9, jy + 3.2 + 7.9, 11, 2, 0.5)
                        layout.stringLT("午前中", jx + 7.3 + 10, jy + 3.2 + 7.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 12 AndAlso KiboJi <= 13 Then
                    ElseIf KiboJi >= 14 AndAlso KiboJi <= 15 Then
                        layout.stringLT("14～16時", jx + 6.9, jy + 3, 11, 2, 0.5)
                        layout.stringLT("14～16時", jx + 6.9, jy + 3.2 + 7.9, 11, 2, 0.5)
                        layout.stringLT("14～16時", jx + 7.3 + 10, jy + 3.2 + 7.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 16 AndAlso KiboJi <= 17 Then
                        layout.stringLT("16～18時", jx + 6.9, jy + 3, 11, 2, 0.5)
                        layout.stringLT("16～18時", jx + 6.9, jy + 3.2 + 7.9, 11, 2, 0.5)
                        layout.stringLT("16～18時", jx + 7.3 + 10, jy + 3.2 + 7.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 18 AndAlso KiboJi <= 19 Then
                        layout.stringLT("18～20時", jx + 6.9, jy + 3, 11, 2, 0.5)
                        layout.stringLT("18～20時", jx + 6.9, jy + 3.2 + 7.9, 11, 2, 0.5)
                        layout.stringLT("18～20時", jx + 7.3 + 10, jy + 3.2 + 7.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 20 AndAlso KiboJi <= 21 Then
                        layout.stringLT("19～21時", jx + 6.9, jy + 3, 11, 2, 0.5)
                        layout.stringLT("19～21時", jx + 6.9, jy + 3.2 + 7.9, 11, 2, 0.5)
                        layout.stringLT("19～21時", jx + 7.3 + 10, jy + 3.2 + 7.9, 11, 2, 0.5)
                    Else
                    End If
                End If
            End If
            '            LCD
            soTEL = ""
            ' lcd is printed unformatted in three spots, and the next two lines print the same
            ' fixed phone text at two positions.
            soTEL = BlankCheckValue(dtr.Item("lcd"), TypeS.Str)
            layout.stringLT(soTEL, jx + 6.4, jy + 5.5, 7, 1, 0.3)
            layout.stringLT(soTEL, jx + 8.8, jy + 13.2, 7, 1, 0.3)
            layout.stringLT(soTEL, jx + 9.2 + 10, jy + 13.2, 7, 1, 0.3)
            layout.stringLT("0120-01-9625", jx + 1.8, jy + 8.55 + 5.2, 8, 2.2, 0.4)
            layout.stringLT("0120-01-9625", jx + 1.8 + 10, jy + 8.35 + 5.2, 8, 1.5, 0.3)

            Dim hakkou_dt As Date
            ' The printed limit date is 29 days after today, written as yy年MM月dd日迄, with the year
            ' cut to its last two digits and month and day padded to two.
            hakkou_dt = Today.AddDays(29)
            layout.stringLT(hakkou_dt.Year.ToString.Substring(2, 2) + "年" + hakkou_dt.Month.ToString("00") + "月" + hakkou_dt.Day.ToString("00") + "日迄", jx + 2.6, jy + 8.6, 7, 2.2, 0.4)
            layout.stringLT(hakkou_dt.Year.ToString.Substring(2, 2) + "年" + hakkou_dt.Month.ToString("00") + "月" + hakkou_dt.Day.ToString("00") + "日迄", jx + 18.8, jy + 5.9, 7, 2.2, 0.4)

            'TEL.
            layout.stringLC("TEL." & BlankCheckValue(dtr.Item("todoke_tel"), TypeS.Str), jx + 11.1, jy + 0.5, 10.5, 6.5, 0.6)
            ' The right-hand block starts here: it repeats the recipient once at x = jx + 11.1,
            ' using stringLC for the phone and postal code and stringLT for the address and names.
            soTEL = ""
            If BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str) = "" Then
                soTEL = ""
            Else
                soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("todoke_zip"), TypeS.Str), 4)
            End If
            layout.stringLC(soTEL, jx + 11.1, jy + 1, 9.5, 6.5, 0.5)
            soTEL = ""
            soTEL = BlankCheckValue(dtr.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dtr.Item("todoke_add2"), TypeS.Str)
            ' The address is drawn once here with last argument 1.5, again joined by a line break
            ' even when its second line is empty.
            layout.stringLT(soTEL, jx + 11.1, jy + 1.5, 12, 4.1, 1.5)

            soTEL = ""
            soTEL = BlankCheckValue(dtr.Item("todoke_name2"), TypeS.Str)
            layout.stringLT(soTEL, jx + 11.1, jy + 3, 11, 4.1, 0.8)


            soTEL = ""
            soTEL = BlankCheckValue(dtr.Item("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dtr.Item("todoke_keisyo"), TypeS.Str)
                Case "001"
                    soTEL = soTEL + "様"
                Case "002"
                    soTEL = soTEL + "御中"
                Case "003"
                    soTEL = soTEL + "先生"
                Case Else
                    soTEL = soTEL + "様"
            End Select
            layout.stringLT(soTEL, jx + 11.1, jy + 3.8, 12, 4.1, 1)

            'ご依頼主
            soTEL = ""
            ' Same sender selection as the upper-left block, drawn once; the address's last
            ' argument is 0.7 when a second name line follows and 1.1 when it does not.
            If dtr.Item("irai_id").ToString = dtr.Item("todoke_id").ToString Then
                Select Case dtr.Item("irai_print_kbn").ToString
                    Case "1" '受取人
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 11.1, jy + 4.8, 12, 2.2, 0.3)
                        ' zip
                        If BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str) = "" Then
                            soTEL = ""
                        Else
                            soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 4)
                        End If
                        layout.stringLT(soTEL, jx + 13.5, jy + 4.8, 12, 1.2, 0.3)
                        'ADD 
                        soTEL = BlankCheckValue(dtr.Item("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                            soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                            layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 0.7)
                        Else
                            layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 1.1)
                        End If

                        soTEL = BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str)
                        layout.stringLT(soTEL, jx + 11.1, jy + 5.8, 11, 4.1, 0.5)

                        soTEL = BlankCheckValue(dtr.Item("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dtr.Item("irai_keisyo"), TypeS.Str)
                            Case "001"
                                soTEL = soTEL + "様"
                            Case "002"
                                soTEL = soTEL + "御中"
                            Case "003"
                                soTEL = soTEL + "先生"
                            Case Else
                                soTEL = soTEL + "様"
                        End Select
                        layout.stringLT(soTEL, jx + 11.1, jy + 6.3, 12, 5, 0.6)
                    Case "2" '発送元
                        ' As in the upper block, the company variant puts company_name and
                        ' daihyo_name in the name slots with no honorific.
                        layout.stringLT("TEL." & BlankCheckValue(dtr.Item("company_tel"), TypeS.Str), jx + 11.1, jy + 4.8, 12, 2.2, 0.3)
                        ' zip
                        If BlankCheckValue(dtr.Item("company_zip"), TypeS.Str) = "" Then
                            soTEL = ""
                        Else
                            soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("company_zip"), TypeS.Str), 4)
                        End If
                        layout.stringLT(soTEL, jx + 13.5, jy + 4.8, 12, 1.2, 0.3)
                        'ADD 
                        soTEL = BlankCheckValue(dtr.Item("company_add1"), TypeS.Str)
                        If BlankCheckValue(dtr.Item("company_add2"), TypeS.Str).ToString <> "" Then
                            soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dtr.Item("company_name"), TypeS.Str).ToString <> "" Then
                            layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 0.7)
                        Else
                            layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 1.1)
                        End If

                        soTEL = BlankCheckValue(dtr.Item("company_name"), TypeS.Str)
                        layout.stringLT(soTEL, jx + 11.1, jy + 5.8, 11, 4.1, 0.5)

                        soTEL = BlankCheckValue(dtr.Item("daihyo_name"), TypeS.Str) + " "
                        layout.stringLT(soTEL, jx + 11.1, jy + 6.3, 12, 5, 0.6)
                    Case Else
                End Select
            Else
                layout.stringLT("TEL." & BlankCheckValue(dtr.Item("irai_tel"), TypeS.Str), jx + 11.1, jy + 4.8, 12, 2.2, 0.3)
                ' zip
                If BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str) = "" Then
                    soTEL = ""
                Else
                    soTEL = "〒" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dtr.Item("irai_zip"), TypeS.Str), 4)
                End If
                layout.stringLT(soTEL, jx + 13.5, jy + 4.8, 12, 1.2, 0.3)
                'ADD 
                soTEL = BlankCheckValue(dtr.Item("irai_add1"), TypeS.Str)
                If BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                    soTEL = soTEL & vbCrLf & BlankCheckValue(dtr.Item("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                    layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 0.7)
                Else
                    layout.stringLT(soTEL, jx + 11.1, jy + 5.1, 10, 4.1, 1.1)
                End If

                soTEL = BlankCheckValue(dtr.Item("irai_name2"), TypeS.Str)
                layout.stringLT(soTEL, jx + 11.1, jy + 5.8, 11, 4.1, 0.5)

                soTEL = BlankCheckValue(dtr.Item("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dtr.Item("irai_keisyo"), TypeS.Str)
                    Case "001"
                        soTEL = soTEL + "様"
                    Case "002"
                        soTEL = soTEL + "御中"
                    Case "003"
                        soTEL = soTEL + "先生"
                    Case Else
                        soTEL = soTEL + "様"
                End Select
                layout.stringLT(soTEL, jx + 11.1, jy + 6.3, 12, 5, 0.6)
            End If
            '            shou hin
            soTEL = ""
            ' The product text is rebuilt by the same rules for the right block and drawn once.
            If dtr.Item("print_flg1").ToString = "1" Then
                soTEL = BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name1"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su1"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            If dtr.Item("print_flg2").ToString = "1" Then
                If soTEL <> "" Then
                    soTEL = soTEL + vbCrLf
                End If
                soTEL = soTEL + BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name2"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su2"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            If dtr.Item("print_flg3").ToString = "1" Then
                If soTEL <> "" Then
                    soTEL = soTEL + vbCrLf
                End If
                soTEL = soTEL + BlankCheckValue( _
                    BlankCheckValue(dtr.Item("syohin_name3"), TypeS.Str) _
                    & IIf(BlankCheckValue(dtr.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " + BlankCheckValue(dtr.Item("Syohin_su3"), TypeS.Num).ToString) _
                    , TypeS.Str)
            End If
            layout.stringLT(soTEL, jx + 11.1, jy + 6.8, 8, 5.6, 0.6)

            '            tekiyo
            soTEL = ""
            If dtr.Item("tekiyo_print_kbn").ToString = "1" Then
                soTEL = BlankCheckValue(dtr.Item("tekiyo"), TypeS.Str)
            End If

            ' Remarks and noshi share one line here, joined by a space, so a noshi printed without
            ' remarks starts with a space.
            If dtr.Item("nosi_print_kbn").ToString = "1" Then
                soTEL = soTEL + " " + BlankCheckValue(dtr.Item("nosi"), TypeS.Str)
            End If
            layout.stringLT(soTEL, jx + 11.1, jy + 7.4, 8, 5.6, 0.3)

            'toiawase
            If toiawase <> "" Then
                ' The right-hand tracking number and a second Code39 barcode are drawn 56 mm wide
                ' at 146 mm right of the origin, at the same height and depth as the left one.
                layout.stringLC(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), jx + 17.7, jy + 0.1, 11, 3, 0.5)

                Dim barcode As New GcBarCode
                barcode.Type = BarType.Code39
                barcode.Value = "a" + dtr.Item("toiawase").ToString + "a"
                barcode.Unit = Unit.Millimeter
                barcode.CheckDigit = False
                Dim msgFont As New System.Drawing.Font("Courier New", 7)
                barcode.MessageFont = msgFont
                Dim mImg As Image = barcode.CreateMetafile()
                e.Graphics.DrawImage(mImg, (CSng(jx * 10 + 146 + leftmargin)), (CSng(jy * 10 + 78 + topmargin)), 56, 11.5F)
                mImg.Dispose()
                barcode.Dispose()
                msgFont.Dispose()

            End If
            '            ukedt
            If dtr.Item("ukedt_print_kbn").ToString = "1" Then
                ' The right block's reception date is printed once, with the same padding rules as
                ' the upper copies.
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) _
                    , jx + 16.9, jy + 1.1, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 18.2, jy + 1.1, 11, 0.4, 0.5)
                layout.stringLT( _
                    BlankCheckValue(dtr.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) _
                    , jx + 19.3, jy + 1.1, 11, 0.4, 0.5)
            End If

            '            haitatsu_kibo_dt
            If dtr.Item("haitatu_print_kbn").ToString = "1" _
                           AndAlso dtr.Item("kibo_dt").ToString <> Nothing Then
                ' The desired delivery date is printed only as month and day, with the same NULL
                ' check as before.
                Dim DelDT As Date = dtr.Item("kibo_dt")
                layout.stringLT(DelDT.Month.ToString("00"), jx + 18.2, jy + 1.55, 11, 0.5, 0.5)
                layout.stringLT(DelDT.Day.ToString("00"), jx + 19.3, jy + 1.55, 11, 0.5, 0.5)
            End If
            '            haitatsu_kibo_time

            If dtr.Item("kibo_jikan").ToString <> Nothing Then
                ' The same time bands as the left block, printed once at jx + 17.3.
                If IsNumeric(dtr.Item("kibo_jikan").ToString) Then
                    Dim KiboJi As Object = Int(dtr.Item("kibo_jikan").ToString)
                    If KiboJi >= 1 AndAlso KiboJi <= 11 Then
                        layout.stringLT("午前中", jx + 17.3, jy + 1.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 12 AndAlso KiboJi <= 13 Then
                    ElseIf KiboJi >= 14 AndAlso KiboJi <= 15 Then
                        layout.stringLT("14～16時", jx + 17.3, jy + 1.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 16 AndAlso KiboJi <= 17 Then
                        layout.stringLT("16～18時", jx + 17.3, jy + 1.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 18 AndAlso KiboJi <= 19 Then
                        layout.stringLT("18～20時", jx + 17.3, jy + 1.9, 11, 2, 0.5)
                    ElseIf KiboJi >= 20 AndAlso KiboJi <= 21 Then
                        layout.stringLT("19～21時", jx + 17.3, jy + 1.9, 11, 2, 0.5)
                    Else
                    End If
                End If
            End If
            '            LCD
            soTEL = ""
            ' lcd again, followed by the fixed phone text, closing the right block before the
            ' file-driven items are drawn.
            soTEL = BlankCheckValue(dtr.Item("lcd"), TypeS.Str)
            layout.stringLT(soTEL, jx + 19.35, jy + 2.4, 7, 1, 0.3)
            layout.stringLT("0120-01-9625", jx + 12.2, jy + 7.95, 8, 2.2, 0.4)
            '            fix print data

            Try
                ' Every item in fixprintdata is drawn on every label, offset by the label origin
                ' jx, jy; an item whose numbers fail to convert is skipped on its own, and a
                ' failure outside the items is discarded.
                If fixprintdata.Count > 0 Then
                    For Each fixdata_row As String() In fixprintdata
                        Dim frmx1 As Decimal = 0
                        Dim frmy1 As Decimal = 0
                        Dim frmx2 As Decimal = 0
                        Dim frmy2 As Decimal = 0
                        Dim ls_width As Decimal

                        ' Slot 7 chooses the kind, compared without regard to case through
                        ' ToUpper; kinds other than LINE, PIE and MOJI are ignored, and every
                        ' array has 10 slots because ue_query creates it that way.
                        Select Case fixdata_row(7).ToUpper
                            Case "LINE"
                                ' LINE draws from (x, y) in slots 1 and 2 to (x1, y1) in slots 3
                                ' and 4, with slot 5 as the width; for example, x 2 and y 3 on a
                                ' label with jx 0 and jy 0.5 start at (2, 3.5).
                                Try
                                    frmx1 = Convert.ToDecimal(fixdata_row(1))
                                    frmx1 = jx + frmx1
                                    frmx2 = Convert.ToDecimal(fixdata_row(3))
                                    frmx2 = jx + frmx2
                                    frmy1 = Convert.ToDecimal(fixdata_row(2))
                                    frmy1 = jy + frmy1
                                    frmy2 = Convert.ToDecimal(fixdata_row(4))
                                    frmy2 = jy + frmy2
                                    ls_width = Convert.ToDouble(fixdata_row(5))
                                    layout.line(frmx1, frmy1, frmx2, frmy2, ls_width)
                                Catch ex As Exception
                                End Try
                            ' PIE passes the same four offset coordinates and slot 5 to
                            ' layout.pie.
                            Case "PIE"
                                Try
                                    frmx1 = Convert.ToDecimal(fixdata_row(1))
                                    frmx1 = jx + frmx1
                                    frmx2 = Convert.ToDecimal(fixdata_row(3))
                                    frmx2 = jx + frmx2
                                    frmy1 = Convert.ToDecimal(fixdata_row(2))
                                    frmy1 = jy + frmy1
                                    frmy2 = Convert.ToDecimal(fixdata_row(4))
                                    frmy2 = jy + frmy2
                                    ls_width = Convert.ToDouble(fixdata_row(5))
                                    layout.pie(frmx1, frmy1, frmx2, frmy2, ls_width)
                                Catch ex As Exception
                                End Try
                            ' MOJI draws the text in slot 8 at (x, y), with slot 9 as the third
                            ' argument; when slot 5 is empty it passes 0 and 0 as the last two
                            ' arguments, otherwise slots 5 and 6.
                            Case "MOJI"
                                Try
                                    frmx1 = Convert.ToDecimal(fixdata_row(1))
                                    frmx1 = jx + frmx1
                                    frmy1 = Convert.ToDecimal(fixdata_row(2))
                                    frmy1 = jy + frmy1
                                    If fixdata_row(5) = "" Then
                                        layout.stringLT(fixdata_row(8), frmx1, frmy1, Convert.ToDecimal(fixdata_row(9)), 0, 0)
                                    Else
                                        layout.stringLT(fixdata_row(8), frmx1, frmy1, Convert.ToDecimal(fixdata_row(9)), CDec(fixdata_row(5)), CDec(fixdata_row(6)))
                                    End If
                                Catch ex As Exception
                                End Try

                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try

            ' c counts labels on this page; jy moves down by dt148 only while another label still
            ' fits, which never happens with wside 1.
            c = c + 1
            If Not c > wside Then
                jy = jy + dt148
            End If
            ' key now points to the row after the one just printed, ready for the next loop pass
            ' or page.
            key = key + 1
        Next
        ' While rows remain, another page is requested. A preview records where that page starts,
        ' and a page-range print stops once il_page passes ToPage. For example, with three rows
        ' and pages 2 to 2, the jump prints row 1, il_page becomes 3, which is greater than 2, and
        ' the job ends.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1  '+1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops the FromPage jump from repeating on later pages of
                    ' this job.
                    printStart = False
                Else
                    ' Ending a page-range print resets the same fields as the end-of-job branch,
                    ' except that pagePreViewFlg is left as it is.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' After the last row the job ends: key, il_page and printStart are reset so the next
            ' job starts at row 0, the page count is stored, and preview recording is turned off.
            ' With three rows and il_page starting at 1, il_totalpage ends at 3 and pageStartKey
            ' holds 0, 1 and 2.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
