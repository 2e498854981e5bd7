' Prints one shipping label per page on an A5 sheet (210 x 148 mm) from rows held in the shared
' DataSet ds. ue_query must run before printing: it stores the margins, fills ds with sample rows
' (test mode) or the current login's queued slips, and loads overlay items from fixb2print.xml.
' Each PrintPage event then draws the frame images, renders the row at index key onto the left,
' lower-copy and right-hand areas, adds the overlays and advances key. The fields key, il_page,
' pageStartKey, pagePreViewFlg and printStart carry state across pages and from a preview run into
' a later ranged print.
Imports System.Drawing.Printing
Imports cmn
Imports cmn.cmnModule
''' <summary>
''' Derives from Component so it can be placed in a designer container. The only designer-created
''' member is the PrintDocument pd, whose PrintPage event is handled below. Callers load data
''' through ue_query and then start printing or preview through pd.
''' </summary>
Public Class Cpt_A5_laser_b2w
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナによって生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, so pd already exists before the instance is
        ' registered with the container.
        MyClass.New()
        'コンポーネント デザイナ サポートに必要です。
        If Not (container Is Nothing) Then
            ' Registering with the container makes the container dispose this component when the
            ' container itself is disposed; a Nothing container simply skips registration.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only when called with disposing True, that is, from an
        ' explicit Dispose rather than from finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Component cleanup sits in Finally, so it runs even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナによって必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナによって必要です。
    'コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
    End Sub

#End Region

    ''' <summary>
    ''' WithEvents is what connects pd.PrintPage to pd_PrintPage through its Handles clause;
    ''' assigning another PrintDocument to pd moves the handler to the new instance.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Result set shared by ue_query and pd_PrintPage. pd_PrintPage reads ds.Tables(0) by column
    ''' alias, so both SQL branches of ue_query must keep producing the same alias names.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to print. pd_PrintPage draws the row at key and
    ''' increments it, resets it to 0 when a run ends, and may move it forward to the first row of a
    ''' requested page range.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Page number within the current run; incremented after each page that has a successor and set
    ''' back to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer                               '/* 印刷ページ */
    ''' <summary>
    ''' Set to 1 at the top of every page and overwritten with il_page when a run ends, so it only
    ''' holds a count after a run has finished.
    ''' </summary>
    Public il_totalpage As Integer                               '/* 印刷ページ */
    Public ag_status As Boolean = True           '/* プリンターステイタス */
    ''' <summary>
    ''' Start row for each page, filled only while pagePreViewFlg is True: entry 0 is 0 for page 1,
    ''' and after each page the next key is appended. Because one row is printed per page, entry n
    ''' ends up holding n; a later ranged print reads entry FromPage - 1 to find its first row.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until a run first reaches the last row. While True, page start rows are recorded and
    ''' the To-page limit is not applied, so the first complete run is expected to be a preview that
    ''' builds pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True at the start of a run. The FromPage jump in pd_PrintPage happens only while it is True;
    ''' it is cleared after the first page of a non-preview run that continues, and set again when a
    ''' run ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins in millimetres: added as they are to Graphics coordinates (PageUnit is Millimeter)
    ''' and divided by 10 before being handed to c_listdraw.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Overlay items read from fixb2print.xml, one String(9) per item in the fixed order prtno, x,
    ''' y, x1, y1, wid, heig, syurui, moji, mojisize; pd_PrintPage reads them back by these indexes.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Prepares a print run and must be called before pd prints: it keeps the margins, replaces the
    ''' rows in ds and reloads the overlay list. With test_flg True the rows are fixed sample
    ''' values, so the layout can be checked without any queued data.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        Dim sql_txt As String = ""

        ' Clearing first drops the previous run's rows. With an empty table, pd_PrintPage prints
        ' one page holding only the frame images and ends the run, because no row exists at key 0.
        ds.Clear()
        If test_flg Then
            ' Test mode: three SELECTs over m_company joined with UNION ALL, so each matching
            ' company row yields three sample labels. They differ to exercise the branches of
            ' pd_PrintPage: inquiry numbers 999999999999, 111111111111 and 222222222222, cool_kbn
            ' '0', '1' and '2', kibo_jikan 10, 20 and 18, and haso_print_kbn 0, 0 and 1. The
            ' company columns come from m_company itself.
            sql_txt = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql_txt &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql_txt &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql_txt &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sql_txt &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql_txt &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql_txt &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql_txt &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql_txt &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            sql_txt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql_txt &= " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the quoted
            ' SQL literal; gs_dentype gets the same treatment in the live branch.
            sql_txt &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql_txt &= "UNION ALL " & vbCrLf
            sql_txt &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql_txt &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql_txt &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql_txt &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Second sample: cool_kbn '1' draws the 冷蔵 marks, kibo_jikan 20 falls in the 20 To 21
            ' case (19～21時), and siwake_cd '9993999' gives the sort code 993999 after Substring(1,
            ' 6).
            sql_txt &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sql_txt &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql_txt &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql_txt &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql_txt &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            sql_txt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql_txt &= " From m_company "
            sql_txt &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            sql_txt &= "UNION ALL " & vbCrLf
            sql_txt &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql_txt &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            sql_txt &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql_txt &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql_txt &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql_txt &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third sample: cool_kbn '2' selects 冷凍, kibo_jikan 18 prints 18～20時, and
            ' haso_print_kbn 1 puts the shipper information frame in the right half and suppresses
            ' the right-hand copies.
            sql_txt &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sql_txt &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql_txt &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql_txt &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sql_txt &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            sql_txt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            sql_txt &= " From m_company "
            sql_txt &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live mode: one row per KronekoB2 entry, left-joined to the order header (Buy), the
            ' matching detail line (Buy_detail by row_no), up to three product masters and the
            ' noshi master. Left joins keep a queue entry even when a joined row is missing; those
            ' columns come back Null, and where the drawing code calls ToString on them they
            ' become empty strings.
            sql_txt = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sql_txt &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql_txt &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql_txt &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql_txt &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            sql_txt &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part keeps one missing address part from turning the whole
            ' concatenation Null; the two parts are joined with no separator.
            sql_txt &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sql_txt &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sql_txt &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql_txt &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql_txt &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql_txt &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql_txt &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A non-empty okuri_print in the product master replaces the name stored on the detail
            ' line. print_flg1 has no ISNULL default while print_flg2 and print_flg3 default to
            ' '0'; a Null flag becomes an empty string in pd_PrintPage, which is not "1", so the
            ' line is skipped in either case.
            sql_txt &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sql_txt &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sql_txt &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sql_txt &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sql_txt &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            sql_txt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            sql_txt &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sql_txt &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql_txt &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql_txt &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sql_txt &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sql_txt &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql_txt &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql_txt &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql_txt &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql_txt &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql_txt &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sql_txt &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma with no ON clause and narrowed to one company code in
            ' the WHERE, so its columns repeat on every row.
            sql_txt &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only entries queued under the current SQL Server login (SYSTEM_USER) and the current
            ' slip type gs_dentype are selected.
            sql_txt &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql_txt &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no fixes the print order, and row position in this order is what key and
            ' pageStartKey index.
            sql_txt &= "ORDER BY KronekoB2.auto_no"
        End If
        ' On failure the method returns before the overlay file is read, so fixprintdata keeps
        ' whatever an earlier call loaded.
        If MySqlSelect(sql_txt, ds, True) = False Then
            Exit Sub
        End If
        Try
            ' The overlay file is looked for beside the executable. When it is absent,
            ' fixprintdata is not cleared and items from an earlier call stay in use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim rds As New DataSet
                rds = New DataSet
                ' ReadXml infers the schema from the file; the first table's rows are the overlay
                ' items and each needs every column read below, otherwise the indexer throws and
                ' the load stops with the items read so far.
                rds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If rds.Tables.Count > 0 Then
                    For Each r As DataRow In rds.Tables(0).Rows
                        ' Only items whose prtno is 151 belong to this layout; other prtno values
                        ' in the same file are skipped.
                        If BlankCheckValue(r("prtno"), TypeS.Str).ToString = "151" Then
                            ' Ten slots, indexes 0 to 9, in the column order that pd_PrintPage
                            ' reads.
                            Dim s(9) As String
                            s(0) = BlankCheckValue(r("prtno"), TypeS.Str).ToString
                            s(1) = BlankCheckValue(r("x"), TypeS.Str).ToString
                            s(2) = BlankCheckValue(r("y"), TypeS.Str).ToString
                            s(3) = BlankCheckValue(r("x1"), TypeS.Str).ToString
                            s(4) = BlankCheckValue(r("y1"), TypeS.Str).ToString
                            s(5) = BlankCheckValue(r("wid"), TypeS.Str).ToString
                            s(6) = BlankCheckValue(r("heig"), TypeS.Str).ToString
                            s(7) = BlankCheckValue(r("syurui"), TypeS.Str).ToString
                            s(8) = BlankCheckValue(r("moji"), TypeS.Str).ToString
                            s(9) = BlankCheckValue(r("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(s)
                        End If
                    Next
                End If
                ' Any failure during the load is swallowed by the empty Catch below, so a damaged
                ' file yields a partial or empty overlay list rather than stopping the print.
                rds.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one page per call. The loop starts at key, draws that row and leaves with Exit For
    ''' after incrementing key, so at most one row appears per page. The frame images are drawn
    ''' before the loop, so a call with no row left still produces a page of empty forms. Afterwards
    ''' the method sets HasMorePages and updates the paging state.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' During the first run page 1 starts at row 0; adding it only while the list is empty
        ' keeps entry 0 meaning page 1.
        If pagePreViewFlg And pageStartKey.Count = 0 Then pageStartKey.Add(0)
        ' On the first page of a ranged print starting after page 1, jump key to the row recorded
        ' for FromPage. Example: FromPage 3 reads pageStartKey(2), which holds 2, so the third row
        ' prints first and il_page becomes 3. The entry must already exist, which only an earlier
        ' run with pagePreViewFlg True provides.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim sp As Integer = e.PageSettings.PrinterSettings.FromPage
            ' pageStartKey is an ArrayList, so the element comes back as Object and is converted
            ' to Integer when assigned to key.
            key = pageStartKey(sp - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' Direct Graphics drawing below is in millimetres; positions given to c_listdraw use a
        ' tenth of that scale, as the after_sy * 10 conversions in the image calls show.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim list As New c_listdraw
        list.list = e

        ' The font name comes from the OKURIJOU section of the ini file; MS Gothic is used when
        ' the setting is empty.
        Dim printFont As String = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", printFont)
        ' This second check covers an empty value coming back from GetIniFile, which would
        ' otherwise replace the default set above.
        If printFont = "" Then
            printFont = "ＭＳ ゴシック"
        End If
        list.SetFontType(printFont)

        ' The kakunin setting switches confirmation-slip mode. When it is "on", a row without
        ' shipper data gets a confirmation summary on the right instead of the recipient copy, and
        ' the right-hand duplicates guarded by the haso_print_kbn test below are skipped.
        Dim kakunin_s As String = ""
        GetIniFile("OKURIJOU", "kakunin", kakunin_s)

        ' Margins divided by 10 for c_listdraw. Example: leftmargin 5 becomes 0.5 here, while
        ' image positions below still add the full 5.
        Dim W_topmargin As Decimal = topmargin
        Dim w_leftmargin As Decimal = leftmargin
        W_topmargin = W_topmargin / 10
        w_leftmargin = w_leftmargin / 10
        list.setmargin(w_leftmargin, W_topmargin)

        ' Base offset of the whole label in c_listdraw units: x 0 and y 0.5. Image positions
        ' multiply it by 10, so after_sy contributes 5 mm to their y coordinates.
        Dim Xnum As Decimal = 0.5
        Dim xSpac As Decimal = 0

        Dim after_sx As Decimal = xSpac
        Dim after_sy As Decimal = Xnum
        ' Reset on every page; it only takes a real count when the run ends below.
        il_totalpage = 1
        '=========================================================================
        '帳票の処理
        '=========================================================================
        DrawAndDispose(e.Graphics, My.Resources.FrameHatsuLaserPrint_v3, Convert.ToSingle((after_sx * 10) + leftmargin), Convert.ToSingle(after_sy * 10 + topmargin - 4), 210, 148)


        ' The main frame just above is placed at y = topmargin + 1 (0.5 * 10 - 4) and sized 210 x
        ' 148 mm; the requester-copy frame and a logo follow 95 mm further down on the left. These
        ' are drawn on every page, whether or not a row remains.
        DrawAndDispose(e.Graphics, My.Resources.FrameIrainushiHikaeLaser, Convert.ToSingle((after_sx * 10) + leftmargin + 12), Convert.ToSingle((after_sy * 10) + topmargin - 4 + 95), 98.5F, 48)
        DrawAndDispose(e.Graphics, My.Resources.FreeAreaHatsubaraiLogo, Convert.ToSingle((after_sx * 10) + leftmargin + 10) + 31.5F, Convert.ToSingle((after_sy * 10) + topmargin - 4 + 95), 9, 4)

        '■行
        For rec_idx As Integer = key To ds.Tables(0).Rows.Count - 1
            ' The body ends with Exit For, so only the row at key is drawn on this page.
            Dim r_data As DataRow = ds.Tables(0).Rows(rec_idx)

            ' haso_print_kbn "1" fills the right half of the lower section with the shipper
            ' information frame and company columns; the same flag also suppresses the right-hand
            ' duplicates further down.
            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                DrawAndDispose(e.Graphics, My.Resources.FrameShukkaMotoInfoRightLaser, Convert.ToSingle(after_sx * 10 + leftmargin) + 112.5F, Convert.ToSingle(after_sy * 10 + topmargin - 4 + 95), 90, 48)
                ' The company name is printed when present; otherwise the representative name
                ' takes the same position.
                If BlankCheckValue(r_data("company_name"), TypeS.Str).ToString <> "" Then
                    list.stringLT(BlankCheckValue(r_data("company_name"), TypeS.Str).ToString, after_sx + 13.2, after_sy + 10, 12, 4, 0.7)
                Else
                    list.stringLT(BlankCheckValue(r_data("daihyo_name"), TypeS.Str).ToString, after_sx + 13.2, after_sy + 10, 12, 4, 0.7)
                End If
                list.stringLT(BlankCheckValue(r_data("company_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(r_data("company_add2"), TypeS.Str).ToString, after_sx + 13.2, after_sy + 10.8, 12, 5, 1.5)
                list.stringLT(BlankCheckValue(r_data("company_tel"), TypeS.Str).ToString, after_sx + 13.2, after_sy + 11.9, 12, 4, 0.7)
                ' The receipt number is printed as Denno-sort_no, e.g. 受付№:999999-99 for the
                ' sample rows.
                If BlankCheckValue(r_data("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    list.stringLT("受付№:" & BlankCheckValue(r_data("Denno"), TypeS.Str) & "-" & BlankCheckValue(r_data("sort_no"), TypeS.Str), after_sx + 13.2, after_sy + 12.6, 7, 2.8, 0.4)
                End If
            Else
                ' Confirmation-slip mode draws its summary only when the row has an inquiry
                ' number; without one this area of the page stays empty.
                If kakunin_s = "on" Then
                    '確認票モード
                    Dim toiawase_k As String = BlankCheckValue(r_data("toiawase"), TypeS.Str)
                    If toiawase_k <> "" Then
                        list.stringLT("発送元確認票", after_sx + 11.5, after_sy + 9.5, 11, 2.3, 0.4)
                        list.stringLT("受付№:" & BlankCheckValue(r_data("Denno"), TypeS.Str) & "-" & BlankCheckValue(r_data("sort_no"), TypeS.Str), after_sx + 14, after_sy + 9.55, 7, 2.8, 0.4)
                        ' The inquiry number is split into three groups of four, e.g. 111111111111
                        ' becomes 1111-1111-1111. The value needs at least 12 characters,
                        ' otherwise Substring throws and nothing in this method catches it.
                        list.stringLT("問合せ№:" & toiawase_k.Substring(0, 4) & "-" &
                        toiawase_k.Substring(4, 4) & "-" &
                        toiawase_k.Substring(8, 4), after_sx + 16.6, after_sy + 9.55, 7, 4, 0.4)
                        list.stringLT("メモ:", after_sx + 11.5, after_sy + 10.05, 11, 2.3, 0.4)
                        list.stringLT(BlankCheckValue(r_data("tekiyo"), TypeS.Str), after_sx + 12.5, after_sy + 10.05, 11, 7.5, 1)


                        ' NW7 barcode of the inquiry number without a check digit, drawn 57 x 13
                        ' mm at the lower right. The metafile, message font and barcode object are
                        ' disposed right after drawing.
                        Dim brc As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                        brc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                        ' NW7 (Codabar) values carry start and stop characters; here the letter a
                        ' wraps both ends, e.g. a111111111111a.
                        brc.Value = "a" & r_data("toiawase").ToString & "a"
                        brc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        brc.CheckDigit = False
                        brc.MessageFont = New Font("Courier New", 7)
                        Dim rImage As Image = brc.CreateMetafile
                        e.Graphics.DrawImage(rImage, Convert.ToSingle(after_sx * 10 + 120 + leftmargin), Convert.ToSingle(after_sy * 10 + 111 + topmargin), 57, 13)
                        rImage.Dispose()
                        brc.MessageFont.Dispose()
                        brc.Dispose()

                        ' Three horizontal and five vertical lines make a grid of four boxes
                        ' between x 14 and 20, each 1.5 wide, split into a 12.4 to 12.9 row and a
                        ' 12.9 to 13.9 row.
                        list.line(after_sx + 14, after_sy + 12.4, after_sx + 20, after_sy + 12.4, 0.1)
                        list.line(after_sx + 14, after_sy + 12.9, after_sx + 20, after_sy + 12.9, 0.1)
                        list.line(after_sx + 14, after_sy + 13.9, after_sx + 20, after_sy + 13.9, 0.1)
                        list.line(after_sx + 14, after_sy + 12.4, after_sx + 14, after_sy + 13.9, 0.1)
                        list.line(after_sx + 15.5, after_sy + 12.4, after_sx + 15.5, after_sy + 13.9, 0.1)
                        list.line(after_sx + 17, after_sy + 12.4, after_sx + 17, after_sy + 13.9, 0.1)
                        list.line(after_sx + 18.5, after_sy + 12.4, after_sx + 18.5, after_sy + 13.9, 0.1)
                        list.line(after_sx + 20, after_sy + 12.4, after_sx + 20, after_sy + 13.9, 0.1)
                        list.stringLT("ご依頼主:", after_sx + 11.5, after_sy + 12.4, 6, 2.3, 0.3)
                        Dim keisyo As String = ""
                        keisyo = BlankCheckValue(r_data("irai_name"), TypeS.Str) + " "
                        ' Honorific from the code: 001 様, 002 御中, 003 先生, any other value 様.
                        ' Example: name X with 002 prints "X 御中". The requester and recipient
                        ' names use this same mapping throughout.
                        Select Case BlankCheckValue(r_data("irai_keisyo"), TypeS.Str)
                            Case "001"
                                keisyo += "様"
                            Case "002"
                                keisyo += "御中"
                            Case "003"
                                keisyo += "先生"
                            Case Else
                                keisyo += "様"
                        End Select
                        list.stringLT(keisyo, after_sx + 11.5, after_sy + 12.7, 6, 1.9, 0.3)

                        list.stringLT("お届け先:", after_sx + 11.5, after_sy + 13, 6, 2.3, 0.4)
                        keisyo = ""
                        keisyo = BlankCheckValue(r_data("todoke_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(r_data("todoke_keisyo"), TypeS.Str)
                            Case "001"
                                keisyo += "様"
                            Case "002"
                                keisyo += "御中"
                            Case "003"
                                keisyo += "先生"
                            Case Else
                                keisyo += "様"
                        End Select
                        list.stringLT(keisyo, after_sx + 11.5, after_sy + 13.3, 6, 1.9, 0.3)

                    End If
                Else
                    ' Normal mode without shipper data: a second logo and the recipient-copy frame
                    ' fill the right half of the lower section.
                    DrawAndDispose(e.Graphics, My.Resources.FreeAreaHatsubaraiLogo, Convert.ToSingle((after_sx * 10) + leftmargin + 10) + 131, Convert.ToSingle((after_sy * 10) + topmargin - 4 + 95), 9, 4)

                    DrawAndDispose(e.Graphics, My.Resources.FrameTodokesakiHikaeLaser, Convert.ToSingle((after_sx * 10) + leftmargin) + 112.5F, Convert.ToSingle((after_sy * 10) + topmargin - 4 + 95), 90, 48)
                End If
            End If

            '区分マーク
            Dim siwake As String
            ' A blank sort code means neither the sort barcode nor the sort-code text is drawn for
            ' this label.
            If BlankCheckValue(r_data("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake = ""
            Else
                ' Characters 2 to 7 of siwake_cd form the six-character sort code, so the column
                ' must hold at least seven characters. Example: 9993999 gives 993999.
                siwake = r_data("siwake_cd").ToString.Substring(1, 6)
            End If

            If siwake <> "" Then
                ' Code39 sort barcode with a check digit and no human-readable text, 44 x 12.3 mm
                ' near the top left.
                Dim brc As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                brc.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                brc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                brc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                brc.CheckDigit = True
                brc.Message = False
                ' The sample value XXXXXXX yields XXXXXX, which is encoded as 00; other codes get
                ' a leading and trailing 0, e.g. 993999 becomes 09939990.
                If siwake = "XXXXXX" Then
                    brc.Value = "00"
                Else
                    brc.Value = "0" & siwake & "0"
                End If
                Dim rImage As Image = brc.CreateMetafile
                e.Graphics.DrawImage(rImage, Convert.ToSingle(after_sx * 10 + leftmargin) + 9, Convert.ToSingle(after_sy * 10 + topmargin) - 0.8F, 44, 12.3F)
                rImage.Dispose()
                brc.Dispose()

                Dim b_kan As String
                Dim b_mon As String
                Dim b_bd As String
                ' The six characters are printed as three pairs, e.g. 993999 as 99-39-99, with a
                ' line drawn under them.
                b_kan = siwake.Substring(0, 2)
                b_mon = siwake.Substring(2, 2)
                b_bd = siwake.Substring(4, 2)

                list.stringLT(b_kan & "-" & b_mon & "-" & b_bd, after_sx + 5.2, after_sy + 0.2, 26, 3.8, 1.2)

                list.line(after_sx + 5.2, after_sy + 1.1, after_sx + 4.5 + 4.6, after_sy + 1.1, 0.5)
            End If

            Dim string_w As String = ""
            ' From here most fields are drawn up to three times: in the upper section, 7.9 lower
            ' (7.4 for the requester block) in the lower section, and about 9 to 10 to the right
            ' of that copy; the last only when haso_print_kbn is not "1" and confirmation mode is
            ' off.
            list.stringLT("TEL." + BlankCheckValue(r_data("todoke_tel"), TypeS.Str), after_sx + 1.6, after_sy + 1.7, 12, 3.5, 0.5)
            '複式伝票時の再印字用
            list.stringLT("TEL." + BlankCheckValue(r_data("todoke_tel"), TypeS.Str), after_sx + 1.6, after_sy + 1.7 + 7.9, 10, 3.5, 0.5)

            ' The empty Then branch is how the right-hand copy is skipped; the right-hand
            ' duplicates below repeat this same condition.
            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT("TEL." + BlankCheckValue(r_data("todoke_tel"), TypeS.Str), after_sx + 1.6 + 10, after_sy + 1.7 + 7.9, 10, 3.5, 0.5)
            End If
            If BlankCheckValue(r_data("todoke_zip"), TypeS.Str) = "" Then
                string_w = ""
            Else
                ' Postal code formatting: the first three characters, a hyphen, then the rest,
                ' e.g. 1234567 becomes 〒123-4567; an empty code prints nothing.
                string_w = "〒" + Mid(BlankCheckValue(r_data("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("todoke_zip"), TypeS.Str), 4)

            End If
            list.stringLT(string_w, after_sx + 5.7, after_sy + 1.7, 12, 2, 0.5)
            list.stringLT(string_w, after_sx + 5.7, after_sy + 1.7 + 7.9, 10, 2, 0.5)

            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT(string_w, after_sx + 5.7 + 9.3, after_sy + 1.7 + 7.9, 10, 2, 0.5)
            End If

            ' The two recipient address lines are joined with a line break even when the second is
            ' blank, whereas the requester address adds the break only when its second line has
            ' text.
            string_w = BlankCheckValue(r_data("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(r_data("todoke_add2"), TypeS.Str)
            list.stringLT(string_w, after_sx + 1.6, after_sy + 2.1, 12, 7, 1)
            list.stringLT(string_w, after_sx + 1.6, after_sy + 2.1 + 7.9, 10, 7, 0.8)

            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT(string_w, after_sx + 1.6 + 10, after_sy + 2.1 + 7.9, 10, 6, 0.8)
            End If

            string_w = BlankCheckValue(r_data("todoke_name2"), TypeS.Str)
            list.stringLT(string_w, after_sx + 1.6, after_sy + 3.1, 11, 7, 0.5)
            list.stringLT(string_w, after_sx + 1.6, after_sy + 2.9 + 7.9, 10, 7, 0.4)

            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT(string_w, after_sx + 1.6 + 10, after_sy + 2.9 + 7.9, 10, 6, 0.4)
            End If

            string_w = BlankCheckValue(r_data("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(r_data("todoke_keisyo"), TypeS.Str)
                Case "001"
                    string_w += "様"
                Case "002"
                    string_w += "御中"
                Case "003"
                    string_w += "先生"
                Case Else
                    string_w += "様"
            End Select
            list.stringLT(string_w, after_sx + 1.6, after_sy + 3.6, 12, 7, 0.5)
            list.stringLT(string_w, after_sx + 1.6, after_sy + 3.3 + 7.9, 10, 7, 0.5)

            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT(string_w, after_sx + 1.6 + 10, after_sy + 3.3 + 7.9, 10, 6, 0.5)

            End If

            string_w = ""
            ' When requester and recipient share a customer id, irai_print_kbn decides the
            ' requester block: "1" prints the customer's own data, "2" prints the company data,
            ' any other value leaves the block empty. Different ids print the requester. The ids
            ' are compared as strings, so two Null ids count as equal.
            If r_data("irai_id").ToString = r_data("todoke_id").ToString Then
                '依頼主と届け先が同じ
                Select Case r_data("irai_print_kbn").ToString
                    Case "1"
                        '依頼主を印字
                        list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.9, after_sy + 4.15, 11, 2.2, 0.3)

                        list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.95, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)


                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.95 + 10, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)

                        End If

                        If BlankCheckValue(r_data("irai_zip"), TypeS.Str) = "" Then
                            string_w = ""
                        Else
                            string_w = "〒" + Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 4)

                        End If
                        list.stringLT(string_w, after_sx + 5.4, after_sy + 4.15, 11, 1.2, 0.3)

                        list.stringLT(string_w, after_sx + 5.45, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT(string_w, after_sx + 5.45 + 9, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                        End If

                        string_w = BlankCheckValue(r_data("irai_add1"), TypeS.Str)
                        If BlankCheckValue(r_data("irai_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("irai_add2"), TypeS.Str)
                        ' With a company line present the address box is drawn shorter (last
                        ' argument 0.6 instead of 0.9) and the name further down moves from 5.25
                        ' to 5.35, leaving room for the company line at 5.05.
                        If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.6)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.6)
                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.6)

                            End If
                        Else
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.9)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.9)
                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.9)

                            End If
                        End If
                        string_w = BlankCheckValue(r_data("irai_name2"), TypeS.Str)
                        list.stringLT(string_w, after_sx + 1.9, after_sy + 5.05, 11, 5, 0.3)

                        list.stringLT(string_w, after_sx + 1.95, after_sy + 5.1 + 7.4, 11, 7, 0.3)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.1 + 7.4, 11, 6, 0.3)

                        End If

                        string_w = BlankCheckValue(r_data("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(r_data("irai_keisyo"), TypeS.Str)
                            Case "001"
                                string_w += "様"
                            Case "002"
                                string_w += "御中"
                            Case "003"
                                string_w += "先生"
                            Case Else
                                string_w += "様"
                        End Select
                        If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 5.35, 11, 5, 0.4)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 5.4 + 7.4, 11, 7, 0.3)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.4 + 7.4, 11, 6, 0.3)

                            End If
                        Else
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 5.25, 11, 5, 0.4)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 5.3 + 7.4, 11, 7, 0.4)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.3 + 7.4, 11, 6, 0.4)

                            End If
                        End If

                    ' Company data stands in for the requester: company telephone, postal code and
                    ' address, company name on the company line, and the representative name with
                    ' a trailing space and no honorific.
                    Case "2"
                        '発送元を印字
                        list.stringLT("TEL." + BlankCheckValue(r_data("company_tel"), TypeS.Str), after_sx + 1.9, after_sy + 4.15, 11, 2.2, 0.3)

                        list.stringLT("TEL." + BlankCheckValue(r_data("company_tel"), TypeS.Str), after_sx + 1.95, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("TEL." + BlankCheckValue(r_data("company_tel"), TypeS.Str), after_sx + 1.95 + 10, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)

                        End If

                        If BlankCheckValue(r_data("company_zip"), TypeS.Str) = "" Then
                            string_w = ""
                        Else
                            string_w = "〒" + Mid(BlankCheckValue(r_data("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("company_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(string_w, after_sx + 5.4, after_sy + 4.15, 11, 1.2, 0.3)

                        list.stringLT(string_w, after_sx + 5.45, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT(string_w, after_sx + 5.45 + 9, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                        End If
                        string_w = BlankCheckValue(r_data("company_add1"), TypeS.Str)
                        If BlankCheckValue(r_data("company_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("company_add2"), TypeS.Str)
                        If BlankCheckValue(r_data("company_name"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.6)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.6)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.6)

                            End If
                        Else
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.9)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.9)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.9)

                            End If
                        End If
                        string_w = BlankCheckValue(r_data("company_name"), TypeS.Str)
                        list.stringLT(string_w, after_sx + 1.9, after_sy + 5.05, 11, 5, 0.3)
                        list.stringLT(string_w, after_sx + 1.95, after_sy + 5.1 + 7.4, 11, 7, 0.3)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.1 + 7.4, 11, 6, 0.3)

                        End If

                        string_w = BlankCheckValue(r_data("daihyo_name"), TypeS.Str) + " "
                        If BlankCheckValue(r_data("company_name"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 5.35, 11, 5, 0.4)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 5.4 + 7.4, 11, 7, 0.3)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.4 + 7.4, 11, 6, 0.3)

                            End If
                        Else
                            list.stringLT(string_w, after_sx + 1.9, after_sy + 5.25, 11, 5, 0.4)
                            list.stringLT(string_w, after_sx + 1.95, after_sy + 5.3 + 7.4, 11, 7, 0.4)

                            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                            Else
                                list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.3 + 7.4, 11, 6, 0.4)

                            End If
                        End If

                End Select
            Else
                '依頼主部分印字
                list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.9, after_sy + 4.15, 11, 2.2, 0.3)

                ' Requester and recipient differ: the requester block is printed just as in the
                ' "1" case above, starting with the telephone line placed above this one.
                list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.95, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 1.95 + 10, after_sy + 4.2 + 7.4, 11, 2.2, 0.3)

                End If

                If BlankCheckValue(r_data("irai_zip"), TypeS.Str) = "" Then
                    string_w = ""
                Else
                    string_w = "〒" + Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 4)
                End If
                list.stringLT(string_w, after_sx + 5.4, after_sy + 4.15, 11, 1.2, 0.3)

                list.stringLT(string_w, after_sx + 5.45, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(string_w, after_sx + 5.45 + 9, after_sy + 4.2 + 7.4, 11, 1.2, 0.3)

                End If

                string_w = BlankCheckValue(r_data("irai_add1"), TypeS.Str)
                If BlankCheckValue(r_data("irai_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("irai_add2"), TypeS.Str)
                If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                    list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.6)
                    list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.6)

                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.6)

                    End If
                Else
                    list.stringLT(string_w, after_sx + 1.9, after_sy + 4.45, 11, 5, 0.9)
                    list.stringLT(string_w, after_sx + 1.95, after_sy + 4.5 + 7.4, 10, 7, 0.9)
                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 4.5 + 7.4, 10, 6, 0.9)

                    End If
                End If
                string_w = BlankCheckValue(r_data("irai_name2"), TypeS.Str)
                list.stringLT(string_w, after_sx + 1.9, after_sy + 5.05, 11, 5, 0.3)
                list.stringLT(string_w, after_sx + 1.95, after_sy + 5.1 + 7.4, 11, 7, 0.3)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.1 + 7.4, 11, 6, 0.3)

                End If

                string_w = BlankCheckValue(r_data("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(r_data("irai_keisyo"), TypeS.Str)
                    Case "001"
                        string_w += "様"
                    Case "002"
                        string_w += "御中"
                    Case "003"
                        string_w += "先生"
                    Case Else
                        string_w += "様"
                End Select
                If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                    list.stringLT(string_w, after_sx + 1.9, after_sy + 5.35, 11, 5, 0.4)
                    list.stringLT(string_w, after_sx + 1.95, after_sy + 5.4 + 7.4, 11, 7, 0.3)

                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.4 + 7.4, 11, 6, 0.3)

                    End If
                Else
                    list.stringLT(string_w, after_sx + 1.9, after_sy + 5.25, 11, 5, 0.4)
                    list.stringLT(string_w, after_sx + 1.95, after_sy + 5.3 + 7.4, 11, 7, 0.4)

                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.stringLT(string_w, after_sx + 1.95 + 10, after_sy + 5.3 + 7.4, 11, 6, 0.4)

                    End If
                End If

            End If

            string_w = ""
            ' Each product line prints only when its flag is "1". Example: name A with quantity 3
            ' gives "A × 3"; quantity 0 prints the name alone.
            If r_data("print_flg1").ToString = "1" Then
                ' IIf evaluates both branches, so the quantity is converted even when it is 0; the
                ' outer BlankCheckValue is applied to the finished string.
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                list.stringLT(string_w, after_sx + 1.9, after_sy + 5.7, 10, 4, 0.45)
                list.stringLT(string_w, after_sx + 1.95, after_sy + 5.7 + 7.4, 8, 7, 0.2)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(string_w, after_sx + 1.98 + 10, after_sy + 5.7 + 7.4, 8, 6, 0.2)

                End If
            End If

            string_w = ""
            If r_data("print_flg2").ToString = "1" Then
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                list.stringLT(string_w, after_sx + 1.9, after_sy + 6.1, 10, 4, 0.45)

                list.stringLT(string_w, after_sx + 1.95, after_sy + 5.9 + 7.4, 8, 7, 0.2)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(string_w, after_sx + 1.98 + 10, after_sy + 5.9 + 7.4, 8, 6, 0.2)

                End If
            End If

            string_w = ""
            If r_data("print_flg3").ToString = "1" Then
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(string_w, after_sx + 1.9, after_sy + 6.5, 10, 4, 0.45)

                list.stringLT(string_w, after_sx + 1.95, after_sy + 6.1 + 7.4, 8, 7, 0.2)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(string_w, after_sx + 1.98 + 10, after_sy + 6.1 + 7.4, 8, 6, 0.2)

                End If
            End If

            '適用ｺｰﾄﾞ
            string_w = ""
            ' Tekiyo and noshi appear only in the upper section on this side, with no lower or
            ' right-hand copy.
            If r_data("tekiyo_print_kbn").ToString = "1" Then
                string_w = BlankCheckValue(r_data("tekiyo"), TypeS.Str)

                list.stringLT(string_w, after_sx + 1.9, after_sy + 7.0, 10, 2.6, 0.6)

            End If

            '■のし 'のし区分が"1"の場合印字
            string_w = ""
            ' For live rows the noshi name comes from the left join to m_noshi, so a code with no
            ' master row gives a Null nosi here.
            If r_data("nosi_print_kbn").ToString = "1" Then
                string_w = BlankCheckValue(r_data("nosi"), TypeS.Str)
                list.stringLT(string_w, after_sx + 1.9, after_sy + 7.6, 10, 2.6, 0.3)
            End If

            ' 問い合わせ№ Barcode
            Dim toiawase As String = BlankCheckValue(r_data("toiawase"), TypeS.Str)
            ' An empty inquiry number skips both the formatted number and the barcode; a non-empty
            ' one needs at least 12 characters for the Substring calls.
            If toiawase <> "" Then
                list.stringLT(toiawase.Substring(0, 4) & "-" &
                        toiawase.Substring(4, 4) & "-" &
                        toiawase.Substring(8, 4), after_sx + 8.45, after_sy + 1.2, 10, 2.3, 0.5)
                list.stringLT(toiawase.Substring(0, 4) & "-" &
                    toiawase.Substring(4, 4) & "-" &
                    toiawase.Substring(8, 4), after_sx + 8.45, after_sy + 1.25 + 7.9, 10, 2.3, 0.5)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(toiawase.Substring(0, 4) & "-" &
                toiawase.Substring(4, 4) & "-" &
                toiawase.Substring(8, 4), after_sx + 8.6 + 9, after_sy + 1.25 + 7.9, 10, 2.3, 0.5)

                End If

                ' NW7 barcode of the inquiry number, 53 x 17.3 mm, set both as BarSize and in
                ' DrawImage; the right half draws the same barcode again at x + 151.
                Dim brc As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                brc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                brc.Value = "a" & r_data("toiawase").ToString & "a"
                brc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                brc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                brc.CheckDigit = False
                brc.MessageFont = New Font("Courier New", 7)
                Dim rImage As Image = brc.CreateMetafile
                e.Graphics.DrawImage(rImage, Convert.ToSingle(after_sx * 10 + 54 + leftmargin), Convert.ToSingle(after_sy * 10 + 73 + topmargin), 53, 17.3F)
                rImage.Dispose()
                brc.MessageFont.Dispose()
                brc.Dispose()
            End If

            '■受付日付
            If r_data("ukedt_print_kbn").ToString = "1" Then
                ' The year is left-padded to four characters and cut to four; month and day are
                ' padded to two, so 5 prints as " 5".
                list.stringLT(BlankCheckValue(r_data("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), after_sx + 8.9, after_sy + 1.65, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 9.8, after_sy + 1.65, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 10.4, after_sy + 1.65, 8, 0.4, 0.3)

                list.stringLT(BlankCheckValue(r_data("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), after_sx + 9.0, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 9.85, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 10.4, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(BlankCheckValue(r_data("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(0, 4), after_sx + 9.1 + 9, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)
                    list.stringLT(BlankCheckValue(r_data("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 9.95 + 9, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)
                    list.stringLT(BlankCheckValue(r_data("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 10.55 + 9, after_sy + 1.65 + 7.9, 8, 0.4, 0.3)
                End If
            End If
            '■発日付 / ■発時刻
            If r_data("haitatu_print_kbn").ToString = "1" AndAlso r_data("kibo_dt").ToString <> Nothing Then
                ' Reached only when haitatu_print_kbn is "1" and kibo_dt is not Null:
                ' DBNull.ToString gives an empty string, which VB string comparison treats as
                ' equal to Nothing. Convert.ToDateTime then needs a value that converts to a date.
                Dim kd As Date = Convert.ToDateTime(r_data("kibo_dt"))
                list.stringLT(kd.Month.ToString("00"), after_sx + 9.25, after_sy + 2.55, 11, 0.5, 0.5)
                list.stringLT("月", after_sx + 9.65, after_sy + 2.55, 11, 0.5, 0.5)
                list.stringLT(kd.Day.ToString("00"), after_sx + 10.05, after_sy + 2.55, 11, 0.5, 0.5)
                list.stringLT("日", after_sx + 10.45, after_sy + 2.55, 11, 0.5, 0.5)

                list.stringLT(kd.Month.ToString("00"), after_sx + 9.3, after_sy + 2.6 + 7.9, 11, 0.5, 0.5)
                list.stringLT("月", after_sx + 9.7, after_sy + 2.6 + 7.9, 11, 0.5, 0.5)
                list.stringLT(kd.Day.ToString("00"), after_sx + 10.1, after_sy + 2.6 + 7.9, 11, 0.5, 0.5)
                list.stringLT("日", after_sx + 10.5, after_sy + 2.6 + 7.9, 11, 0.5, 0.5)

                If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                Else
                    list.stringLT(kd.Month.ToString("00"), after_sx + 9.5 + 9, after_sy + 2.65 + 7.9, 11, 0.5, 0.5)
                    list.stringLT("月", after_sx + 9.9 + 9, after_sy + 2.65 + 7.9, 11, 0.5, 0.5)
                    list.stringLT(kd.Day.ToString("00"), after_sx + 10.3 + 9, after_sy + 2.65 + 7.9, 11, 0.5, 0.5)
                    list.stringLT("日", after_sx + 10.7 + 9, after_sy + 2.65 + 7.9, 11, 0.5, 0.5)
                End If
            End If

            ' IsNumeric guards Int, so non-numeric text prints no slot. Ranges: 1-11 午前中, 12-13
            ' nothing, 14-15, 16-17 and 18-19 their two-hour labels, 20-21 19～21時, anything else
            ' including 0 指定なし. Example: the sample values 10, 20 and 18 print 午前中, 19～21時 and
            ' 18～20時.
            If r_data("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(r_data("kibo_jikan").ToString) = True Then
                Select Case Int(r_data("kibo_jikan").ToString)
                    Case 1 To 11
                        list.stringLT("午前中", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)

                        list.stringLT("午前中", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("午前中", after_sx + 9.5 + 9, after_sy + 3.65 + 8.1, 11, 1.5, 0.4)

                        End If
                    ' Values 12 and 13 land in this empty case, so no time label is printed for
                    ' them.
                    Case 12 To 13
                    Case 14 To 15
                        list.stringLT("14～16時", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)

                        list.stringLT("14～16時", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("14～16時", after_sx + 9.5 + 9, after_sy + 3.65 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 16 To 17
                        list.stringLT("16～18時", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)

                        list.stringLT("16～18時", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("16～18時", after_sx + 9.5 + 9, after_sy + 3.65 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 18 To 19
                        list.stringLT("18～20時", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)

                        list.stringLT("18～20時", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("18～20時", after_sx + 9.5 + 9, after_sy + 3.65 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case 20 To 21
                        list.stringLT("19～21時", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)

                        list.stringLT("19～21時", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)

                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("19～21時", after_sx + 9.6 + 9, after_sy + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Case Else
                        list.stringLT("指定なし", after_sx + 9.3, after_sy + 3.55, 11, 1.5, 0.4)
                        list.stringLT("指定なし", after_sx + 9.4, after_sy + 3.65 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                        Else
                            list.stringLT("指定なし", after_sx + 9.5 + 9, after_sy + 3.65 + 8.1, 11, 1.5, 0.4)
                        End If

                End Select
            End If

            ' cool_kbn "1" and "2" mark the label 冷蔵 or 冷凍 near the top; other values draw no
            ' mark. The box is filled before the brush is switched to white, so the label is drawn
            ' over the filled box.
            Select Case r_data("cool_kbn").ToString
                Case "1"
                    list.wakufill(after_sx + 9.3, after_sy + 0.2, 1.6, 0.8)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", after_sx + 9.15, after_sy + 0.2, 2, 0.9, 22)
                Case "2"
                    list.wakufill(after_sx + 9.3, after_sy + 0.2, 1.6, 0.8)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", after_sx + 9.15, after_sy + 0.2, 2, 0.9, 22)
            End Select
            ' maisu above 1 adds the piece-count frame image. Convert.ToDecimal throws on a Null
            ' maisu, and nothing here catches it.
            If Convert.ToDecimal(r_data("maisu")) > 1 Then
                DrawAndDispose(e.Graphics, My.Resources.KoguchiwakuHaitatsuLaser, Convert.ToSingle(after_sx * 10 + leftmargin + 10) + 81.5F, Convert.ToSingle(after_sy * 10 + topmargin + 42), 18.1F, 7.5F)
            End If

            '小口枠数（大枠数）
            list.wakuline(after_sx * 10 + 92, after_sy * 10 + 51, 15, 7, 0.1)
            ' サイズ is written vertically, one character per call stepping 0.2 down, beside the size
            ' box drawn by wakuline, which takes coordinates already multiplied by 10.
            list.stringLT("サ", after_sx + 9.2, after_sy + 5.2, 5, 0.2, 0.2)
            list.stringLT("イ", after_sx + 9.2, after_sy + 5.4, 5, 0.2, 0.2)
            list.stringLT("ズ", after_sx + 9.2, after_sy + 5.6, 5, 0.2, 0.2)
            ' The presence of b2sizeprint.dll beside the executable acts purely as a switch for
            ' printing the box size. CStr needs a non-Null hakosize while the switch is on.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                list.stringLT(CStr(r_data("hakosize")), after_sx + 9.5, after_sy + 5.3, 12, 1, 0.8)
            End If
            string_w = ""
            string_w = BlankCheckValue(r_data("lcd"), TypeS.Str)
            list.stringLT(string_w, after_sx + 2.7, after_sy + 8.41, 7, 1, 0.3)
            list.stringLT(string_w, after_sx + 10.0, after_sy + 8.4 + 5.2, 7, 1, 0.3)
            list.stringLT("0120-01-9625", after_sx + 4.9, after_sy + 8.45 + 5.2, 8, 2.2, 0.4)

            If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

            Else
                list.stringLT(string_w, after_sx + 8.7 + 9.8, after_sy + 8 + 5.35, 8, 1, 0.3)
                list.stringLT("0120-01-9625", after_sx + 8.75 + 9.8, after_sy + 8.4 + 5.2, 8, 1.5, 0.3)
            End If

            ' The 迄 date is 29 days after today, printed with a two-digit year taken from
            ' characters 3 and 4 of the year and zero-padded month and day.
            Dim recDate As Date = DateTime.Today.AddDays(29)

            list.stringLT(recDate.Year.ToString.Substring(2, 2) + "年" + recDate.Month.ToString("00") + "月" + recDate.Day.ToString("00") + "日迄", after_sx + 3.3, after_sy + 8.15, 7, 2.2, 0.4)
            '■電話
            Dim c_pt As Decimal = 0.23 'コピー時のＰ点
            ' c_pt and c_sagyo shift most right-hand fields together, by +0.23 across and -0.15
            ' down in c_listdraw units; the right-hand piece-count image applies them times 10,
            ' that is +2.3 and -1.5 mm.
            Dim c_sagyo As Decimal = -0.15 'サイドウインドウを折った時のオフセット
            ' stringLC is used for the recipient telephone and postal code on the right, while the
            ' other fields there use stringLT.
            list.stringLC("TEL." + BlankCheckValue(r_data("todoke_tel"), TypeS.Str), after_sx + 11.4 + c_pt, after_sy + 0.7 + c_sagyo, 12, 6.5, 0.5)

            string_w = ""
            If BlankCheckValue(r_data("todoke_zip"), TypeS.Str) = "" Then
                string_w = ""
            Else
                string_w = "〒" + Mid(BlankCheckValue(r_data("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("todoke_zip"), TypeS.Str), 4)

            End If

            list.stringLC(string_w, after_sx + 11.4 + c_pt, after_sy + 1.1 + c_sagyo, 12, 6.5, 0.5)

            '■届け先 届け先郵便番号 / 住所1 / 住所2  すぐ下に続けて届け先会社
            string_w = ""
            string_w = BlankCheckValue(r_data("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(r_data("todoke_add2"), TypeS.Str)

            list.stringLT(string_w, after_sx + 11.4 + c_pt, after_sy + 1.5 + c_sagyo, 12, 6.5, 1.1)

            '■届け先 届け先会社
            string_w = ""
            string_w = BlankCheckValue(r_data("todoke_name2"), TypeS.Str)

            list.stringLT(string_w, after_sx + 11.4 + c_pt, after_sy + 2.5 + c_sagyo, 11, 6.5, 0.5)

            '■届け先 届け先名
            string_w = ""
            string_w = BlankCheckValue(r_data("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(r_data("todoke_keisyo"), TypeS.Str)
                Case "001"
                    string_w += "様"
                Case "002"
                    string_w += "御中"
                Case "003"
                    string_w += "先生"
                Case Else
                    string_w += "様"
            End Select

            list.stringLT(string_w, after_sx + 11.4 + c_pt, after_sy + 3.0 + c_sagyo, 12, 6.5, 0.5)

            '■依頼主 依頼主郵便番号 / 住所1 / 住所2  すぐ下に続けて依頼主会社
            string_w = ""
            ' Same requester selection as the left half: equal ids consult irai_print_kbn ("1"
            ' customer, "2" company, other values nothing), different ids print the requester.
            If r_data("irai_id").ToString = r_data("todoke_id").ToString Then
                '依頼主と届け先が同じ
                Select Case r_data("irai_print_kbn").ToString
                    Case "1"
                        '依頼主を印字
                        list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 11.9 + c_pt, after_sy + 3.6 + c_sagyo, 12, 2.2, 0.5)
                        If BlankCheckValue(r_data("irai_zip"), TypeS.Str) = "" Then
                            string_w = ""
                        Else
                            string_w = "〒" + Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(string_w, after_sx + 15.6 + c_pt, after_sy + 3.6 + c_sagyo, 12, 1.2, 0.5)
                        string_w = BlankCheckValue(r_data("irai_add1"), TypeS.Str)
                        If BlankCheckValue(r_data("irai_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("irai_add2"), TypeS.Str)
                        If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 0.7)
                        Else
                            list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 1.1)
                        End If
                        string_w = BlankCheckValue(r_data("irai_name2"), TypeS.Str)
                        list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 4.6 + c_sagyo, 11, 6, 0.4)
                        string_w = BlankCheckValue(r_data("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(r_data("irai_keisyo"), TypeS.Str)
                            Case "001"
                                string_w += "様"
                            Case "002"
                                string_w += "御中"
                            Case "003"
                                string_w += "先生"
                            Case Else
                                string_w += "様"
                        End Select

                        list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 5.0 + c_sagyo, 11, 6, 0.5)

                    Case "2"
                        '発送元を印字
                        list.stringLT("TEL." + BlankCheckValue(r_data("company_tel"), TypeS.Str), after_sx + 11.9 + c_pt, after_sy + 3.6 + c_sagyo, 12, 2.2, 0.5)
                        If BlankCheckValue(r_data("company_zip"), TypeS.Str) = "" Then
                            string_w = ""
                        Else
                            string_w = "〒" + Mid(BlankCheckValue(r_data("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("company_zip"), TypeS.Str), 4)
                        End If
                        list.stringLT(string_w, after_sx + 15.6 + c_pt, after_sy + 3.6 + c_sagyo, 12, 1.2, 0.5)
                        string_w = BlankCheckValue(r_data("company_add1"), TypeS.Str)
                        If BlankCheckValue(r_data("company_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("company_add2"), TypeS.Str)
                        ' With company data the address box height depends on company_name rather
                        ' than irai_name2.
                        If BlankCheckValue(r_data("company_name"), TypeS.Str).ToString <> "" Then
                            list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 0.7)
                        Else
                            list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 1.1)
                        End If
                        string_w = BlankCheckValue(r_data("company_name"), TypeS.Str)
                        list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 4.6 + c_sagyo, 11, 6, 0.4)

                        ' The representative name gets a trailing space but no honorific, as in
                        ' the left half.
                        string_w = BlankCheckValue(r_data("daihyo_name"), TypeS.Str) + " "

                        list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 5.0 + c_sagyo, 11, 6, 0.5)
                End Select
            Else
                '依頼主のみ印字
                list.stringLT("TEL." + BlankCheckValue(r_data("irai_tel"), TypeS.Str), after_sx + 11.9 + c_pt, after_sy + 3.6 + c_sagyo, 12, 2.2, 0.5)
                If BlankCheckValue(r_data("irai_zip"), TypeS.Str) = "" Then
                    string_w = ""
                Else
                    string_w = "〒" + Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r_data("irai_zip"), TypeS.Str), 4)
                End If
                list.stringLT(string_w, after_sx + 15.6 + c_pt, after_sy + 3.6 + c_sagyo, 12, 1.2, 0.5)
                string_w = BlankCheckValue(r_data("irai_add1"), TypeS.Str)
                If BlankCheckValue(r_data("irai_add2"), TypeS.Str).ToString <> "" Then string_w = string_w + vbCrLf + BlankCheckValue(r_data("irai_add2"), TypeS.Str)
                If BlankCheckValue(r_data("irai_name2"), TypeS.Str).ToString <> "" Then
                    list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 0.7)
                Else
                    list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 3.9 + c_sagyo, 11, 6, 1.1)
                End If
                string_w = BlankCheckValue(r_data("irai_name2"), TypeS.Str)
                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 4.6 + c_sagyo, 11, 6, 0.4)

                string_w = BlankCheckValue(r_data("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(r_data("irai_keisyo"), TypeS.Str)
                    Case "001"
                        string_w += "様"
                    Case "002"
                        string_w += "御中"
                    Case "003"
                        string_w += "先生"
                    Case Else
                        string_w += "様"
                End Select

                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 5.0 + c_sagyo, 11, 6, 0.5)

            End If

            string_w = ""
            ' Right-hand product lines at 0.3 spacing, with the same × quantity rule as the left
            ' half.
            If r_data("print_flg1").ToString = "1" Then
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 5.5 + c_sagyo, 8, 5.6, 0.3)
            End If

            string_w = ""
            If r_data("print_flg2").ToString = "1" Then
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)

                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 5.8 + c_sagyo, 8, 5.6, 0.3)
            End If
            string_w = ""
            If r_data("print_flg3").ToString = "1" Then
                string_w = BlankCheckValue(BlankCheckValue(r_data("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r_data("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(r_data("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 6.1 + c_sagyo, 8, 5.6, 0.3)
            End If

            ' Right-hand piece-count frame for maisu above 1. With zero margins: x = 0.23 * 10 +
            ' 178 = 180.3 mm, y = (0.5 - 0.15) * 10 + 57 = 60.5 mm.
            If Convert.ToDecimal(r_data("maisu")) > 1 Then
                DrawAndDispose(e.Graphics, My.Resources.KoguchiwakuChofuLaser, Convert.ToSingle((after_sx + c_pt) * 10 + leftmargin) + 178, Convert.ToSingle((after_sy + c_sagyo) * 10 + topmargin + 57), 22, 15)
            End If

            '■適用ｺｰﾄﾞ
            string_w = ""
            If r_data("tekiyo_print_kbn").ToString = "1" Then
                string_w = BlankCheckValue(r_data("tekiyo"), TypeS.Str)
                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 6.4 + c_sagyo, 8, 5.6, 0.3)
            End If

            '■のし 'のし区分が"1"の場合印字
            string_w = ""
            If r_data("nosi_print_kbn").ToString = "1" Then
                string_w = BlankCheckValue(r_data("nosi"), TypeS.Str)
                list.stringLT(string_w, after_sx + 11.9 + c_pt, after_sy + 6.7 + c_sagyo, 8, 5.6, 0.3)
            End If

            ' 問い合わせ№
            If toiawase <> "" Then
                ' Right-hand inquiry number and barcode; unlike most fields here they add neither
                ' c_pt nor c_sagyo.
                list.stringLC(toiawase.Substring(0, 4) & "-" &
                toiawase.Substring(4, 4) & "-" &
                toiawase.Substring(8, 4), after_sx + 17.6, after_sy + 0.2, 10, 2.3, 0.5)

                Dim brc As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode
                brc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                brc.Value = "a" & r_data("toiawase").ToString & "a"
                brc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                brc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                brc.CheckDigit = False
                brc.MessageFont = New Font("Courier New", 7)
                Dim rImage As Image = brc.CreateMetafile
                e.Graphics.DrawImage(rImage, Convert.ToSingle(after_sx * 10 + 151 + leftmargin), Convert.ToSingle(after_sy * 10 + 73 + topmargin), 53, 17.3F)
                rImage.Dispose()
                brc.MessageFont.Dispose()
                brc.Dispose()

            End If

            '■受付日付
            If r_data("ukedt_print_kbn").ToString = "1" Then
                ' The right half shows only the last two characters of the padded year.
                list.stringLT(BlankCheckValue(r_data("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), after_sx + 18.2, after_sy + 0.55, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 18.88, after_sy + 0.55, 8, 0.4, 0.3)
                list.stringLT(BlankCheckValue(r_data("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), after_sx + 19.45, after_sy + 0.55, 8, 0.4, 0.3)
            End If

            '■発日付 / ■発時刻
            If r_data("haitatu_print_kbn").ToString = "1" AndAlso r_data("kibo_dt").ToString <> Nothing Then
                ' Right-hand delivery date, behind the same Null guard as the left half; month and
                ' day are zero-padded to two digits.
                Dim kd As Date = Convert.ToDateTime(r_data("kibo_dt"))

                list.stringLT(kd.Month.ToString("00"), after_sx + 18.5 + c_pt, after_sy + 1.7 + c_sagyo, 10, 0.5, 0.5)
                list.stringLT("月", after_sx + 18.8 + c_pt, after_sy + 1.7 + c_sagyo, 10, 0.5, 0.5)
                list.stringLT(kd.Day.ToString("00"), after_sx + 19.15 + c_pt, after_sy + 1.7 + c_sagyo, 10, 0.5, 0.5)
                list.stringLT("日", after_sx + 19.5 + c_pt, after_sy + 1.7 + c_sagyo, 10, 0.5, 0.5)
            End If

            ' Same time-slot ranges as the left half, drawn with stringCC; 12 and 13 again print
            ' nothing.
            If r_data("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(r_data("kibo_jikan").ToString) = True Then
                Select Case Int(r_data("kibo_jikan").ToString)
                    Case 1 To 11
                        list.stringCC("午前中", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                    Case 12 To 13
                    Case 14 To 15
                        list.stringCC("14～16時", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                    Case 16 To 17
                        list.stringCC("16～18時", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                    Case 18 To 19
                        list.stringCC("18～20時", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                    Case 20 To 21
                        list.stringCC("19～21時", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                    Case Else
                        list.stringCC("指定なし", after_sx + 18.55, after_sy + 2.6, 1.5, 0.4, 8)
                End Select
            End If

            ' Cool marks on the right: one in the lower copy area, one near the right-hand time
            ' slot, and a third right-hand copy unless haso_print_kbn is "1" or confirmation mode
            ' is on.
            Select Case r_data("cool_kbn").ToString
                Case "1"
                    list.wakufill(after_sx + 9.8, after_sy + 12.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", after_sx + 9.7, after_sy + 12.3, 1.3, 0.6, 12)

                    list.wakufill(after_sx + 18.8, after_sy + 3.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷蔵", after_sx + 18.7, after_sy + 3.3, 1.3, 0.6, 12)

                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.wakufill(after_sx + 9.9 + 9, after_sy + 12.4, 1.1, 0.5)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷蔵", after_sx + 9.8 + 9, after_sy + 12.4, 1.3, 0.6, 12)
                    End If
                Case "2"
                    list.wakufill(after_sx + 9.8, after_sy + 12.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", after_sx + 9.7, after_sy + 12.3, 1.3, 0.6, 12)

                    list.wakufill(after_sx + 18.8, after_sy + 3.3, 1.1, 0.5)
                    list.setbrushColor(Brushes.White)
                    list.stringCC("冷凍", after_sx + 18.7, after_sy + 3.3, 1.3, 0.6, 12)

                    If BlankCheckValue(r_data("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin_s = "on" Then

                    Else
                        list.wakufill(after_sx + 9.9 + 9, after_sy + 12.4, 1.1, 0.5)
                        list.setbrushColor(Brushes.White)
                        list.stringCC("冷凍", after_sx + 9.8 + 9, after_sy + 12.4, 1.3, 0.6, 12)
                    End If
            End Select


            '小口枠数（大枠数）
            list.wakuline(after_sx * 10 + 185, after_sy * 10 + 43, 15, 7, 0.1)
            ' Vertical サイズ label beside the right-hand size box drawn by the wakuline call above,
            ' again with coordinates already multiplied by 10.
            list.stringLT("サ", after_sx + 18.6, after_sy + 4.4, 5, 0.2, 0.2)
            list.stringLT("イ", after_sx + 18.6, after_sy + 4.6, 5, 0.2, 0.2)
            list.stringLT("ズ", after_sx + 18.6, after_sy + 4.8, 5, 0.2, 0.2)

            ' Same b2sizeprint.dll switch as the left half.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                list.stringLT(CStr(r_data("hakosize")), after_sx + 18.9, after_sy + 4.5, 12, 1, 0.8)
            End If

            string_w = ""
            string_w = BlankCheckValue(r_data("lcd"), TypeS.Str)
            list.stringLT(string_w, after_sx + 12.7 + c_pt, after_sy + 7.65 + c_sagyo, 7, 1, 0.3)

            list.stringLT("0120-01-9625", after_sx + 11.7 + c_pt, after_sy + 8.16 + c_sagyo, 8, 2.2, 0.4)

            ' Overlay items from fixprintdata are drawn last, so they lie on top of everything
            ' else on the label.
            Try
                If fixprintdata.Count > 0 Then

                    For Each p_item As String() In fixprintdata
                        Dim xi As Decimal = 0
                        Dim yi As Decimal = 0
                        Dim x1i As Decimal = 0
                        Dim y1i As Decimal = 0
                        Dim d_width As Decimal
                        ' p_item(7) is the type column, compared in upper case. LINE and PIE use
                        ' both coordinate pairs and the wid column, MOJI draws the moji text at x,
                        ' y with mojisize, and any other type is ignored.
                        Select Case p_item(7).ToUpper
                            Case "LINE"
                                Try
                                    ' Item coordinates are offsets from the label origin
                                    ' (after_sx, after_sy) in c_listdraw units. A value that does
                                    ' not convert throws, and the per-item Catch skips just that
                                    ' item.
                                    xi = Convert.ToDecimal(p_item(1))
                                    xi = after_sx + xi
                                    x1i = Convert.ToDecimal(p_item(3))
                                    x1i = after_sx + x1i

                                    yi = Convert.ToDecimal(p_item(2))
                                    yi = after_sy + yi
                                    y1i = Convert.ToDecimal(p_item(4))
                                    y1i = after_sy + y1i

                                    ' The width is converted through Double and stored in the
                                    ' Decimal d_width.
                                    d_width = Convert.ToDouble(p_item(5))
                                    list.line(xi, yi, x1i, y1i, d_width)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    xi = Convert.ToDecimal(p_item(1))
                                    xi = after_sx + xi
                                    x1i = Convert.ToDecimal(p_item(3))
                                    x1i = after_sx + x1i

                                    yi = Convert.ToDecimal(p_item(2))
                                    yi = after_sy + yi
                                    y1i = Convert.ToDecimal(p_item(4))
                                    y1i = after_sy + y1i

                                    d_width = Convert.ToDouble(p_item(5))
                                    ' PIE passes the same five values as LINE.
                                    list.pie(xi, yi, x1i, y1i, d_width)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                Try
                                    xi = Convert.ToDecimal(p_item(1))
                                    xi = after_sx + xi
                                    yi = Convert.ToDecimal(p_item(2))
                                    yi = after_sy + yi
                                    ' Without a width the text is drawn with 0, 0 as the last two
                                    ' arguments; otherwise wid and heig are passed, and a
                                    ' non-numeric heig skips the item through the Catch.
                                    If p_item(5) = "" Then
                                        list.stringLT(p_item(8), xi, yi, Convert.ToDecimal(p_item(9)), 0, 0)
                                    Else
                                        list.stringLT(p_item(8), xi, yi, Convert.ToDecimal(p_item(9)), CDec(p_item(5)), CDec(p_item(6)))
                                    End If
                                Catch ex As Exception

                                End Try


                        End Select
                    Next
                End If

            Catch ex As Exception

            End Try

            ' Advancing key here is what moves the next PrintPage call on to the next row.
            key += 1
            ' Leaves after the first row, so at most one row is drawn per page.
            Exit For
        Next

        ' No row remains: the run ends and the state is reset so the next run starts at row 0 and
        ' page 1. Example: with 3 rows, the pages at key 0 and 1 continue, and the page that moves
        ' key to 3 ends the run.
        If key > ds.Tables(0).Rows.Count - 1 Then
            '印刷終了
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' After the first complete run pageStartKey stops growing and the To-page limit below
            ' applies to later runs.
            pagePreViewFlg = False
            printStart = True
        Else
            '印刷継続
            il_page += 1
            ' More rows remain; during a preview the next page's start row is recorded.
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            ' Outside preview, a ranged print stops once il_page passes ToPage, resetting the same
            ' state as a finished run; otherwise printStart is cleared so the FromPage jump is not
            ' repeated on later pages.
            If pagePreViewFlg = False Then
                If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    printStart = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws an image at a position and size in the current page unit and disposes it afterwards,
    ''' even when drawing throws. Callers must pass an image that nothing else uses later, such as
    ''' one just read from My.Resources.
    ''' </summary>
    Private Sub DrawAndDispose(ByVal g As Graphics, ByVal img As Image, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Try
            g.DrawImage(img, x, y, w, h)
        Finally
            img.Dispose()
        End Try
    End Sub

End Class
