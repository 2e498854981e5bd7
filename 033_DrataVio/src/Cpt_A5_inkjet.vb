' Prints A5 shipping labels on an ink-jet printer through a PrintDocument. ue_query loads the rows
' to print into a DataSet: three constant sample rows when test_flg is set, otherwise the current
' SQL login's KronekoB2 rows joined to order, product, noshi and company data. It also loads an
' optional list of extra layout items from an XML file beside the executable. The PrintPage
' handler draws exactly one row per page with frame images, c_listdraw text and lines, and NW7
' barcodes from GcBarCode, then advances the shared row cursor key. A first run with
' pagePreViewFlg set records the row each page starts at, so a later print of a page range can
' jump straight to FromPage. ue_query must run before any printing, because the handler reads its
' DataSet, margins and layout list.
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cmn
Imports R_Front.Mod_variable
Imports R_Front
Imports GrapeCity.Win.BarCode

''' <summary>
''' Component that hosts the PrintDocument. All paging state lives in instance fields and persists
''' from one print run to the next, so a single instance can serve a preview followed by the real
''' print.
''' </summary>
Public Class Cpt_A5_inkjet
    Inherits System.ComponentModel.Component

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created in InitializeComponent. WithEvents lets pd_PrintPage handle every PrintPage event,
    ''' so callers preview or print through this object.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Result of ue_query. pd_PrintPage reads only Tables(0), taking one row per page in the order
    ''' the query returned them.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the row the next page will print. It grows by one per page and is
    ''' reset to 0 when a run ends, so every new run starts again at the first row unless the
    ''' FromPage jump moves it.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' 1-based number of the page being produced. It is compared with ToPage when a page range is
    ''' printed, and it returns to 1 at the end of every run.
    ''' </summary>
    Public il_page As Integer = 1
    ''' <summary>
    ''' Set to 1 at the start of each page and given its final value only when a run ends. After a
    ''' complete run it equals the page count, for example 3 for the three sample rows.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, indexed by page number minus 1. It is filled only while
    ''' pagePreViewFlg is True. Each page holds one row, so the list reads 0, 1, 2, and so on, and
    ''' this class never clears it.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True during the first run. pd_PrintPage sets it to False when a run reaches the last row, so
    ''' later runs stop recording page starts and start honouring the ToPage limit.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True until the first page of a print run has been produced. It limits the FromPage jump to
    ''' the first page of each run.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer

    ''' <summary>
    ''' Offsets in millimetres that are added to every image drawn directly on e.Graphics.
    ''' pd_PrintPage passes them to c_listdraw.setmargin divided by 10.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Extra layout items loaded by ue_query. Each item is a ten-element string array in the order
    ''' prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize, and pd_PrintPage draws every item on
    ''' every page.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Adds the component to the container so it is disposed together with it. A Nothing container
    ''' is accepted and simply skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component は dispose をオーバーライドしてコンポーネントリストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer container when disposing is True. The base class is always called
        ' from Finally, even if the container's Dispose throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Loads the label data and the fixed layout items. It must run before printing, because
    ''' pd_PrintPage reads ds.Tables(0) and fixprintdata. leftm and topm are stored unchanged as
    ''' millimetre offsets. test_flg chooses the constant sample rows instead of the queued data.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        leftmargin = leftm
        topmargin = topm

        Dim strSQL As String = ""

        ' Empties the previous result so rows from an earlier call are not printed again.
        ds.Clear()

        ' Test mode builds three constant SELECTs joined with UNION ALL. Each one reads the
        ' company columns from m_company for ClsGloval.gs_company, so the result is empty when
        ' that company row is missing. The rows vary toiawase, cool_kbn (0, 1, 2), kibo_jikan (10,
        ' 20, 18), siwake_cd and haso_print_kbn (0, 0, 1), so the main frame and icon branches of
        ' pd_PrintPage each get a row.
        If test_flg Then
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & ControlChars.CrLf
            ' The first sample row has maisu 99, so it gets the koguti images. The other two rows
            ' use 1 and do not.
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & ControlChars.CrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & ControlChars.CrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & ControlChars.CrLf
            ' siwake_cd 'XXXXXXX' becomes siwaken 'XXXXXX' in pd_PrintPage, which is the one value
            ' encoded as '00' in the barcode.
            strSQL = strSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & ControlChars.CrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & ControlChars.CrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & ControlChars.CrLf
            strSQL = strSQL & " From m_company "
            ' Single quotes in the company code are doubled before it is placed inside the SQL
            ' string literal. gs_dentype below gets the same treatment.
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            strSQL = strSQL & "UNION ALL " & ControlChars.CrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & ControlChars.CrLf
            strSQL = strSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & ControlChars.CrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & ControlChars.CrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & ControlChars.CrLf
            ' Second sample row: cool_kbn '1' selects the FrameHatsuReizoInkJetPrint frame and
            ' reizo_small, and kibo_jikan 20 falls into the 20 To 21 icon case.
            strSQL = strSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & ControlChars.CrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & ControlChars.CrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            strSQL = strSQL & "UNION ALL " & ControlChars.CrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & ControlChars.CrLf
            strSQL = strSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & ControlChars.CrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & ControlChars.CrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & ControlChars.CrLf
            strSQL = strSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & ControlChars.CrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & ControlChars.CrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' Third sample row: haso_print_kbn 1 sends it through the branch that prints the
            ' company block in the lower right and skips the third copy. cool_kbn '2' and
            ' kibo_jikan 18 select the other frame and time icon.
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & ControlChars.CrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Real data gives one row per KronekoB2 entry. Each entry is LEFT joined to Buy and to
            ' Buy_detail (matching company, Denno, den_toroku_dt and row_no), to m_syohin three
            ' times and to m_noshi. m_company is comma-joined and limited by company_cd, so every
            ' row carries the company columns.
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & ControlChars.CrLf
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & ControlChars.CrLf
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & ControlChars.CrLf
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & ControlChars.CrLf
            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & ControlChars.CrLf
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & ControlChars.CrLf
            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & ControlChars.CrLf
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & ControlChars.CrLf
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & ControlChars.CrLf
            ' Product text uses m_syohin.okuri_print when it is non-empty, otherwise the name
            ' stored on Buy_detail. print_flg1 has no ISNULL, so a missing product yields DBNull;
            ' its ToString is empty and never equals '1' in pd_PrintPage. Products 2 and 3 default
            ' to '0' instead.
            strSQL = strSQL & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & ControlChars.CrLf
            strSQL = strSQL & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & ControlChars.CrLf
            strSQL = strSQL & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & ControlChars.CrLf
            ' lcd, coolreito_reizokbn and yprisize are unqualified, so they come from whichever
            ' joined table has the column. coolreito_reizokbn becomes 0 when it is null, and
            ' yprisize is renamed hakosize for the size box.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & ControlChars.CrLf
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & ControlChars.CrLf
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & ControlChars.CrLf
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & ControlChars.CrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & ControlChars.CrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & ControlChars.CrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & ControlChars.CrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & ControlChars.CrLf
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & ControlChars.CrLf
            ' Only rows queued under the current login (SYSTEM_USER) with the current gs_dentype
            ' are selected. ORDER BY auto_no sets the page order.
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & ControlChars.CrLf
            strSQL = strSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & ControlChars.CrLf
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"
        End If


        'SELECT文の場合
        If MySqlSelect(strSQL, ds, True) = False Then Exit Sub

        ' This point is reached only when MySqlSelect succeeded; a failed query returns earlier
        ' and leaves fixprintdata as an earlier call left it. Everything in this Try ends in an
        ' empty Catch, so any error while reading the layout file stops loading without reporting
        ' it.
        Try

            ' A company-specific file fixb2print-<gs_company>.xml beside the executable takes
            ' precedence over the shared fixb2print.xml. Only the first table of the chosen file
            ' is read. When neither file exists, fixprintdata is not cleared, so items from an
            ' earlier call stay in effect.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml") Then
                fixprintdata.Clear()
                Dim wds As New DataSet

                wds = New DataSet
                wds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml")
                If wds.Tables.Count > 0 Then
                    For Each drow As DataRow In wds.Tables(0).Rows
                        ' Only rows whose prtno is '153' are kept; all others are ignored. If the
                        ' table lacks any of the ten columns, the indexer throws and loading
                        ' stops, keeping the items already added.
                        If BlankCheckValue(drow("prtno"), TypeS.Str).ToString = "153" Then
                            ' The ten slots have fixed positions. pd_PrintPage reads 1 to 4 as
                            ' coordinates, 5 and 6 as size, 7 as the item kind, 8 as text and 9 as
                            ' the font size.
                            Dim wks As String() = Array.CreateInstance(GetType(String), 10)
                            wks(0) = BlankCheckValue(drow("prtno"), TypeS.Str).ToString
                            wks(1) = BlankCheckValue(drow("x"), TypeS.Str).ToString
                            wks(2) = BlankCheckValue(drow("y"), TypeS.Str).ToString
                            wks(3) = BlankCheckValue(drow("x1"), TypeS.Str).ToString
                            wks(4) = BlankCheckValue(drow("y1"), TypeS.Str).ToString
                            wks(5) = BlankCheckValue(drow("wid"), TypeS.Str).ToString
                            wks(6) = BlankCheckValue(drow("heig"), TypeS.Str).ToString
                            wks(7) = BlankCheckValue(drow("syurui"), TypeS.Str).ToString
                            wks(8) = BlankCheckValue(drow("moji"), TypeS.Str).ToString
                            wks(9) = BlankCheckValue(drow("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(wks)
                        End If
                    Next
                End If
                ' The strings have already been copied into fixprintdata, so the temporary DataSet
                ' can be released.
                wds.Dispose()
            ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim wds As New DataSet

                wds = New DataSet
                wds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If wds.Tables.Count > 0 Then
                    For Each drow As DataRow In wds.Tables(0).Rows
                        If BlankCheckValue(drow("prtno"), TypeS.Str).ToString = "153" Then
                            Dim wks As String() = Array.CreateInstance(GetType(String), 10)
                            wks(0) = BlankCheckValue(drow("prtno"), TypeS.Str).ToString
                            wks(1) = BlankCheckValue(drow("x"), TypeS.Str).ToString
                            wks(2) = BlankCheckValue(drow("y"), TypeS.Str).ToString
                            wks(3) = BlankCheckValue(drow("x1"), TypeS.Str).ToString
                            wks(4) = BlankCheckValue(drow("y1"), TypeS.Str).ToString
                            wks(5) = BlankCheckValue(drow("wid"), TypeS.Str).ToString
                            wks(6) = BlankCheckValue(drow("heig"), TypeS.Str).ToString
                            wks(7) = BlankCheckValue(drow("syurui"), TypeS.Str).ToString
                            wks(8) = BlankCheckValue(drow("moji"), TypeS.Str).ToString
                            wks(9) = BlankCheckValue(drow("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(wks)
                        End If
                    Next
                End If
                wds.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws one label page for the row at key and decides whether another page follows. Text,
    ''' lines and boxes go through c_listdraw; frame images, barcodes and time or cool icons go
    ''' straight onto e.Graphics. The INI font and kakunin settings are read again on every page.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' The first time a preview run starts, page 1 is seeded with row 0, so pageStartKey(n - 1)
        ' always holds the first row of page n.
        If pagePreViewFlg And pageStartKey.Count = 0 Then pageStartKey.Add(0)

        ' When a page range starting after page 1 is printed, the first page of the run jumps to
        ' the row recorded for FromPage. For example, FromPage 3 reads pageStartKey(2), which is 2
        ' because each page holds one row. A preview must have filled pageStartKey at least that
        ' far, otherwise ArrayList.Item throws. And evaluates all three operands.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages _
            And (e.PageSettings.PrinterSettings.FromPage > 1) And printStart Then
            key = CInt(pageStartKey.Item(e.PageSettings.PrinterSettings.FromPage - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Every direct e.Graphics call below uses millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' c_listdraw wraps this page's PrintPageEventArgs, so each stringLT, stringLC, line,
        ' wakuline and wakufill call draws on the current page.
        Dim pcls As New cmn.c_listdraw
        pcls.list = e

        ' The font name comes from the OKURIJOU section of the INI file. An empty value falls back
        ' to the MS Gothic face set above.
        Dim tmpFont As String = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", tmpFont)
        If tmpFont = "" Then
            tmpFont = "ＭＳ ゴシック"
        End If
        pcls.SetFontType(tmpFont)


        Dim kakunin As String = ""
        ' When haso_print_kbn is not '1', kakunin 'on' puts a check slip in the lower right
        ' instead of the third copy. In every branch, 'on' also suppresses all third-copy text
        ' below.
        GetIniFile("OKURIJOU", "kakunin", kakunin)

        Dim prtStr As String = ""
        Dim lclStr As String = ""

        ' The margins reach c_listdraw divided by 10, matching the factor of 10 applied to line_x
        ' and line_y in the direct DrawImage calls. For example, a topmargin of 5 mm becomes 0.5.
        Dim p1 As Decimal = topmargin
        Dim p2 As Decimal = leftmargin
        p1 = p1 / 10
        p2 = p2 / 10
        pcls.setmargin(p2, p1)

        Const B1 As Decimal = 9.9
        Const B2 As Decimal = 0.5
        Const mslen As Decimal = 0
        Dim tmplen As Integer
        Dim strw As String
        Dim nmhit As Integer

        Dim line_x As Decimal
        Dim line_y As Decimal

        ' line_x is always 0 and line_y is 0.5, so all positions below are constants shifted by
        ' the margins. For example, the frame's top edge at line_y * 10 + topmargin - 4 is 1 +
        ' topmargin mm.
        line_x = mslen
        line_y = B2

        ' Reset on every page; only the end-of-run branch gives it its final value.
        il_totalpage = 1

        ' The body runs only for the row at key and leaves with Exit For, so each call prints
        ' exactly one row. If key is already past the last row, nothing is drawn and the run ends
        ' below.
        For i As Integer = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(i)

            Dim siwaken As String
            Dim Value As DateTime
            Dim toiawase_sc As String
            Dim image As System.Drawing.Image
            Dim toiawase As String
            Dim daibun As String
            Dim minami_jp As String
            Dim candl As String


            '-------タイトルの表示--------
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Then

                ' In this haso_print_kbn '1' branch, the lower right shows the company block on
                ' FrameShukkaMotoInfoRightInkJet. The same value also suppresses every third-copy
                ' draw later on. cool_kbn '1' and '2' each select their own full 210 x 148 mm
                ' frame; any other value, including the sample '0', uses FrameHatsuInkJetPrint.
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReizoInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                    Case "2"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReitoInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                    Case Else
                        e.Graphics.DrawImage(My.Resources.FrameHatsuInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                End Select
                ' The lower-left and lower-right sub-frames are drawn 95 mm below the main frame's
                ' top edge and 53 mm high, so they cover the bottom of the sheet.
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, line_x * 10 + leftmargin + 5.05F, line_y * 10 + topmargin - 4 + 95, 99.5F, 53)
                e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightInkJet, line_x * 10 + leftmargin + 105.7F, line_y * 10 + topmargin - 4 + 95, 102, 53)
                ' company_name is printed when present; otherwise daihyo_name takes its place.
                If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                    pcls.stringLT(BlankCheckValue(dr("company_name"), TypeS.Str).ToString, line_x + 13, line_y + 10.1, 12, 6, 0.7)
                Else
                    pcls.stringLT(BlankCheckValue(dr("daihyo_name"), TypeS.Str).ToString, line_x + 13, line_y + 10.1, 12, 6, 0.7)
                End If
                pcls.stringLT(BlankCheckValue(dr("company_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str).ToString, line_x + 13, line_y + 10.8, 12, 6, 1.5)
                pcls.stringLT(BlankCheckValue(dr("company_tel"), TypeS.Str).ToString, line_x + 13, line_y + 12.1, 12, 6, 0.7)
                If BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    ' Printed only when ukeno_print_kbn is '1'. For example, Denno 999999 and
                    ' sort_no 99 appear as 受付№:999999-99.
                    pcls.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str), line_x + 13, line_y + 12.8, 7, 2.8, 0.4)
                End If
            Else
                ' Same frame choice by cool_kbn as in the other branch. Only the lower-left
                ' sub-frame is drawn here; the lower right depends on kakunin.
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReizoInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                    Case "2"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReitoInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                    Case Else
                        e.Graphics.DrawImage(My.Resources.FrameHatsuInkJetPrint, line_x * 10 + leftmargin, line_y * 10 + topmargin - 4, 210, 148)
                End Select
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, line_x * 10 + leftmargin + 5.05F, line_y * 10 + topmargin - 4 + 95, 99.5F, 53)

                ' With kakunin 'on', the check slip is drawn only when toiawase is non-empty. If
                ' it is empty, the lower right stays without a frame or content.
                If kakunin = "on" Then
                    toiawase_sc = BlankCheckValue(dr("toiawase"), TypeS.Str)
                    If toiawase_sc <> "" Then

                        pcls.stringLT("発送元確認票", line_x + 11, line_y + 9.5, 11, 2.3, 0.4)
                        pcls.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str), line_x + 13.5, line_y + 9.55, 7, 2.8, 0.4)
                        ' toiawase must have at least 12 characters, or Substring throws. For
                        ' example, '111111111111' prints as 1111-1111-1111.
                        pcls.stringLT("問合せ№:" & toiawase_sc.Substring(0, 4) & "-" & toiawase_sc.Substring(4, 4) & "-" & toiawase_sc.Substring(8, 4), line_x + 16.6, line_y + 9.55, 7, 4, 0.4)
                        pcls.stringLT("メモ:", line_x + 11, line_y + 10.05, 11, 2.3, 0.4)
                        pcls.stringLT(BlankCheckValue(dr("tekiyo"), TypeS.Str), line_x + 12.0, line_y + 10.05, 11, 8, 1)

                        ' NW7 barcode of toiawase, wrapped in 'a' start and stop characters and
                        ' without a check digit. It is rendered as a metafile and drawn 57 x 13 mm
                        ' inside the slip. The image, the message font and the barcode object are
                        ' disposed right after drawing.
                        Dim gc As New GcBarCode
                        gc.Type = ValueType.BarType.NW7
                        gc.Value = "a" & dr("toiawase").ToString & "a"
                        gc.Unit = ValueType.Unit.Millimeter
                        gc.CheckDigit = False
                        gc.MessageFont = New System.Drawing.Font("Courier New", 7)
                        '--- Metafileオブジェクトの取得 
                        image = gc.CreateMetafile()

                        e.Graphics.DrawImage(image, line_x * 10 + 120 + leftmargin, line_y * 10 + 111 + topmargin, 57, 13)
                        image.Dispose()
                        gc.MessageFont.Dispose()
                        gc.Dispose()
                        ' Eight lines form a grid of three horizontal rules (12.4, 12.9, 13.9) and
                        ' five vertical ones spaced 1.5 apart from 14 to 20. Together they make
                        ' four columns by two rows of empty boxes.
                        pcls.line(line_x + 14, line_y + 12.4, line_x + 20, line_y + 12.4, 0.1)
                        pcls.line(line_x + 14, line_y + 12.9, line_x + 20, line_y + 12.9, 0.1)
                        pcls.line(line_x + 14, line_y + 13.9, line_x + 20, line_y + 13.9, 0.1)
                        pcls.line(line_x + 14, line_y + 12.4, line_x + 14, line_y + 13.9, 0.1)
                        pcls.line(line_x + 15.5, line_y + 12.4, line_x + 15.5, line_y + 13.9, 0.1)
                        pcls.line(line_x + 17, line_y + 12.4, line_x + 17, line_y + 13.9, 0.1)
                        pcls.line(line_x + 18.5, line_y + 12.4, line_x + 18.5, line_y + 13.9, 0.1)
                        pcls.line(line_x + 20, line_y + 12.4, line_x + 20, line_y + 13.9, 0.1)
                        pcls.stringLT("ご依頼主:", line_x + 11, line_y + 12.4, 6, 2.3, 0.3)
                        strw = ""
                        strw = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        ' The honorific comes from the keisyo code: '001' 様, '002' 御中, '003' 先生.
                        ' Any other code, including an empty one, falls back to 様. The same
                        ' mapping is repeated for every name printed later.
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                strw = strw + "様"
                            Case "002"
                                strw = strw + "御中"
                            Case "003"
                                strw = strw + "先生"
                            Case Else
                                strw = strw + "様"
                        End Select
                        pcls.stringLT(strw, line_x + 11, line_y + 12.7, 6, 2.7, 0.3)

                        pcls.stringLT("お届け先:", line_x + 11, line_y + 13, 6, 2.3, 0.4)
                        strw = ""
                        strw = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                            Case "001"
                                strw = strw + "様"
                            Case "002"
                                strw = strw + "御中"
                            Case "003"
                                strw = strw + "先生"
                            Case Else
                                strw = strw + "様"
                        End Select
                        pcls.stringLT(strw, line_x + 11, line_y + 13.3, 6, 2.7, 0.3)
                    End If
                Else
                    ' Normal case: the lower right gets FrameTodokesakiHikaeInkJet and holds the
                    ' third copy of the fields drawn below, shifted right by 10 (9 for postal
                    ' codes).
                    e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeInkJet, line_x * 10 + leftmargin + 105.7F, line_y * 10 + topmargin - 4 + 95, 102, 53)
                End If
            End If

            ' siwake_cd must have at least 7 characters when non-empty. Characters 2 to 7 become
            ' siwaken, so '9993999' gives '993999'. An empty code skips the whole band below.
            If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                siwaken = ""
            Else
                siwaken = dr("siwake_cd").ToString.Substring(1, 6)
            End If

            ' Draws a yellow band, a barcode, the code split into three pairs and an underline.
            ' For example, '993999' prints as 99-39-99.
            If siwaken <> "" Then
                pcls.setbrushColor(Brushes.Yellow)
                pcls.wakufill(line_x + 5.0, line_y, 3.9, 0.95)

                Dim gc As New GcBarCode
                gc.Type = CType(5, ValueType.BarType)
                gc.Unit = ValueType.Unit.Millimeter
                gc.BarSize = New ValueType.BarSize(44, 12.3)
                gc.CheckDigit = True
                gc.Message = False
                ' The value 'XXXXXX' is encoded as '00'. Any other code gets a '0' added at each
                ' end, so '993999' becomes '09939990'. CheckDigit is enabled for this barcode,
                ' unlike the NW7 ones.
                If siwaken = "XXXXXX" Then
                    gc.Value = "00"
                Else
                    gc.Value = "0" & siwaken & "0"
                End If
                '--- Metafileオブジェクトの取得 
                image = gc.CreateMetafile()
                e.Graphics.DrawImage(image, line_x * 10 + leftmargin + 7, line_y * 10 + topmargin - 1.0F, 44, 12.3F)
                image.Dispose()
                gc.Dispose()
                ' tmpFont is reused as scratch text. The font has already been applied to pcls,
                ' and the next page reads it again from the INI file.
                tmpFont = siwaken.Substring(0, 2)
                daibun = siwaken.Substring(2, 2)
                minami_jp = siwaken.Substring(4, 2)
                pcls.stringLT(tmpFont + "-" + daibun + "-" + minami_jp, line_x + 5.0, line_y, 26, 3.8, 1.2)
                pcls.line(line_x + 5.1, line_y + 0.9, line_x + 4.2 + 4.7, line_y + 0.9, 0.5)
            End If

            '***************************
            '**   ヤマト届け先        **
            '***************************
            candl = ""



            ' The recipient fields are drawn up to three times: on the upper-left label, on the
            ' lower-left copy 7.9 lower, and on the lower-right copy 10 further right. The third
            ' copy is skipped when haso_print_kbn is '1' or kakunin is 'on', which is what the
            ' empty Then branches express.
            pcls.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), line_x + 1.6, line_y + 1.2, 9.5, 3.5, 0.5)
            pcls.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), line_x + 1.6, line_y + 1.5 + 7.9, 9.5, 3.5, 0.5)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), line_x + 1.6 + 10, line_y + 1.5 + 7.9, 9.5, 3.5, 0.5)
            End If
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                candl = ""
            Else
                ' Formats the postal code as 〒, the first three characters, '-' and the rest, so
                ' '9999999' gives 〒999-9999. Mid accepts short values, so '12' gives 〒12-.
                candl = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If
            pcls.stringLT(candl, line_x + 4.8, line_y + 1.2, 9.5, 2, 0.5)
            pcls.stringLT(candl, line_x + 4.6, line_y + 1.5 + 7.9, 9.5, 2, 0.3)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT(candl, line_x + 4.6 + 10, line_y + 1.5 + 7.9, 9.5, 2, 0.3)
            End If
            ' add2 always follows add1 on a new line, even when empty. The sender address, by
            ' contrast, appends add2 only when present.
            candl = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            pcls.stringLT(candl, line_x + 1.6, line_y + 1.6, 12, 5.5, 0.8)
            pcls.stringLT(candl, line_x + 1.6, line_y + 1.9 + 7.9, 10, 5.5, 0.8)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 1.9 + 7.9, 10, 5.5, 0.8)
            End If
            candl = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            pcls.stringLT(candl, line_x + 1.6, line_y + 2.6, 11, 5.5, 0.5)
            pcls.stringLT(candl, line_x + 1.6, line_y + 2.7 + 7.9, 10, 5.5, 0.4)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 2.7 + 7.9, 10, 5.5, 0.4)
            End If
            candl = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    candl = candl + "様"
                Case "002"
                    candl = candl + "御中"
                Case "003"
                    candl = candl + "先生"
                Case Else
                    candl = candl + "様"
            End Select
            pcls.stringLT(candl, line_x + 1.6, line_y + 3.1, 12, 6, 0.7)
            pcls.stringLT(candl, line_x + 1.6, line_y + 3.1 + 7.9, 10, 6, 0.5)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 3.1 + 7.9, 10, 6, 0.5)
            End If

            candl = ""
            'SIハンド依頼主
            If dr("irai_id").ToString = dr("todoke_id").ToString Then

                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6, line_y + 3.8, 11, 2.2, 0.3)
                        pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6 + 10, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                        End If
                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            candl = ""
                        Else
                            candl = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If
                        pcls.stringLT(candl, line_x + 5.1, line_y + 3.8, 11, 1.2, 0.3)
                        pcls.stringLT(candl, line_x + 5.1, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT(candl, line_x + 5.1 + 9, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                        End If
                        ' When irai_name2 is present, the address gets 0.6 instead of 0.9 as its
                        ' last argument, leaving room for the name2 text drawn at y + 4.7.
                        candl = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                            candl = candl + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.6)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.6)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.6)
                            End If
                        Else
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.9)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.9)
                            End If
                        End If
                        '5行目
                        candl = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        pcls.stringLT(candl, line_x + 1.6, line_y + 4.7, 11, 5, 0.3)
                        pcls.stringLT(candl, line_x + 1.6, line_y + 5.0 + 7.4, 11, 5, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.0 + 7.4, 11, 4, 0.3)
                        End If
                        candl = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                candl = candl + "様"
                            Case "002"
                                candl = candl + "御中"
                            Case "003"
                                candl = candl + "先生"
                            Case Else
                                candl = candl + "様"
                        End Select
                        ' With irai_name2 present, the lower-copy name moves to 5.3 instead of 5.2
                        ' (5.25 on the third copy) and takes 0.3 instead of 0.4. The upper-left
                        ' position stays at 5.
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5.3 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.3 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5.2 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.25 + 7.4, 11, 6, 0.4)
                            End If
                        End If
                    ' Company as sender: company_name decides the address layout the way
                    ' irai_name2 does in case '1', and daihyo_name is printed with a trailing
                    ' space but no honorific.
                    Case "2"
                        pcls.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), line_x + 1.6, line_y + 3.8, 11, 2.2, 0.3)
                        pcls.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), line_x + 1.6, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), line_x + 1.6 + 10, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                        End If
                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            candl = ""
                        Else
                            candl = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If
                        pcls.stringLT(candl, line_x + 5.1, line_y + 3.8, 11, 1.2, 0.3)
                        pcls.stringLT(candl, line_x + 5.1, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT(candl, line_x + 5.1 + 9, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                        End If
                        ' The company address takes a second line only when company_add2 is
                        ' non-empty.
                        candl = BlankCheckValue(dr("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                            candl = candl + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        End If

                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.6)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.6)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.6)
                            End If
                        Else
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.9)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.9)
                            End If
                        End If
                        '5行目
                        candl = BlankCheckValue(dr("company_name"), TypeS.Str)
                        pcls.stringLT(candl, line_x + 1.6, line_y + 4.7, 11, 5, 0.3)
                        pcls.stringLT(candl, line_x + 1.6, line_y + 5.0 + 7.4, 11, 5, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.0 + 7.4, 11, 4, 0.3)
                        End If
                        candl = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5.3 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.3 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                            pcls.stringLT(candl, line_x + 1.6, line_y + 5.2 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.25 + 7.4, 11, 6, 0.4)
                            End If
                        End If
                End Select
            Else
                ' Different IDs: the customer's own fields, in the same layout as case '1'.
                pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6, line_y + 3.8, 11, 2.2, 0.3)
                pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 1.6 + 10, line_y + 4.1 + 7.4, 11, 2.2, 0.3)
                End If
                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    candl = ""
                Else
                    candl = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                pcls.stringLT(candl, line_x + 5.1, line_y + 3.8, 11, 1.2, 0.3)
                pcls.stringLT(candl, line_x + 5.1, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(candl, line_x + 5.1 + 9, line_y + 4.1 + 7.4, 11, 1.2, 0.3)
                End If
                candl = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr("irai_add2"), TypeS.Str) <> "" Then
                    candl = candl + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                    pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.6)
                    pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.6)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.6)
                    End If
                Else
                    pcls.stringLT(candl, line_x + 1.6, line_y + 4.1, 11, 5, 0.9)
                    pcls.stringLT(candl, line_x + 1.6, line_y + 4.4 + 7.4, 10, 5, 0.9)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 4.4 + 7.4, 10, 4, 0.9)
                    End If
                End If
                '5行目
                candl = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 4.7, 11, 5, 0.3)
                pcls.stringLT(candl, line_x + 1.6, line_y + 5 + 7.4, 11, 5, 0.3)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5 + 7.4, 11, 4, 0.3)
                End If
                candl = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        candl = candl + "様"
                    Case "002"
                        candl = candl + "御中"
                    Case "003"
                        candl = candl + "先生"
                    Case Else
                        candl = candl + "様"
                End Select
                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                    pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                    pcls.stringLT(candl, line_x + 1.6, line_y + 5.3 + 7.4, 11, 7, 0.3)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.3 + 7.4, 11, 6, 0.3)
                    End If
                Else
                    pcls.stringLT(candl, line_x + 1.6, line_y + 5, 11, 5, 0.5)
                    pcls.stringLT(candl, line_x + 1.6, line_y + 5.2 + 7.4, 11, 7, 0.4)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.25 + 7.4, 11, 6, 0.4)
                    End If
                End If
            End If

            candl = ""
            ' Product lines are printed only when print_flgN is '1'. The quantity is appended as '
            ' × n' unless it is 0, so name1 with quantity 3 prints 'name1 × 3'. The lines sit 0.4
            ' apart on the upper label (5.5, 5.9, 6.3) and 0.2 apart on the lower copies.
            If dr("print_flg1").ToString = "1" Then
                ' IIf evaluates both branches, so the quantity is converted even when it is 0 and
                ' not shown.
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 5.5, 10, 4, 0.45)
                pcls.stringLT(candl, line_x + 1.6, line_y + 5.6 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.6 + 7.4, 8, 6, 0.2)
                End If
            End If

            candl = ""
            If dr("print_flg2").ToString = "1" Then
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 5.9, 10, 4, 0.45)
                pcls.stringLT(candl, line_x + 1.6, line_y + 5.8 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 5.8 + 7.4, 8, 6, 0.2)
                End If
            End If

            candl = ""
            If dr("print_flg3").ToString = "1" Then
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 6.3, 10, 4, 0.45)
                pcls.stringLT(candl, line_x + 1.6, line_y + 6.0 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(candl, line_x + 1.6 + 10, line_y + 6.0 + 7.4, 8, 6, 0.2)
                End If
            End If

            candl = ""
            ' On the left side, tekiyo and nosi appear only on the upper label, each behind its
            ' own print flag.
            If dr("tekiyo_print_kbn").ToString = "1" Then
                candl = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 6.7, 10, 2.6, 0.6)
            End If

            candl = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                candl = BlankCheckValue(dr("nosi"), TypeS.Str)
                pcls.stringLT(candl, line_x + 1.6, line_y + 7.2, 10, 2.6, 0.6)
            End If
            ' toiawase is also used by the right-hand block further down. An empty value skips its
            ' text and barcode in both places.
            toiawase = BlankCheckValue(dr("toiawase"), TypeS.Str)
            If toiawase <> "" Then
                ' Printed in groups of four characters; fewer than 12 characters makes Substring
                ' throw.
                pcls.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), line_x + 7.65, line_y + 1.25, 10, 2.3, 0.5)
                pcls.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), line_x + 8.05, line_y + 1.35 + 7.9, 8, 2.3, 0.5)
                '発送元確認なしのときは２つ表示
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), line_x + 9.05 + 9, line_y + 1.35 + 7.9, 8, 2.3, 0.5)
                End If

                ' Same NW7 barcode as in the check slip, placed at (49, 76) mm plus the margins on
                ' the upper-left label.
                Dim gc As New GcBarCode
                gc.Type = ValueType.BarType.NW7
                gc.Value = "a" & dr("toiawase").ToString & "a"
                gc.Unit = ValueType.Unit.Millimeter
                gc.CheckDigit = False
                gc.MessageFont = New System.Drawing.Font("Courier New", 7)
                '--- Metafileオブジェクトの取得 
                image = gc.CreateMetafile()
                e.Graphics.DrawImage(image, line_x * 10 + 49 + leftmargin, line_y * 10 + 76 + topmargin, 57, 13)
                image.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If

            If dr("ukedt_print_kbn").ToString = "1" Then
                ' The year is left-padded to four characters and its last two are kept; month and
                ' day are padded to two. Single-digit values therefore stay aligned, so month 5
                ' prints as ' 5月'.
                pcls.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", line_x + 8.4, line_y + 1.65, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", line_x + 9.1, line_y + 1.65, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", line_x + 9.8, line_y + 1.65, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", line_x + 8.2, line_y + 1.75 + 7.9, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", line_x + 8.9, line_y + 1.75 + 7.9, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", line_x + 9.6, line_y + 1.75 + 7.9, 8, 0.4, 0.3)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    pcls.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", line_x + 9.1 + 9, line_y + 1.8 + 7.9, 8, 0.4, 0.3)
                    pcls.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", line_x + 9.8 + 9, line_y + 1.8 + 7.9, 8, 0.4, 0.3)
                    pcls.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", line_x + 10.3 + 9, line_y + 1.8 + 7.9, 8, 0.4, 0.3)
                End If
            End If

            If dr("haitatu_print_kbn").ToString = "1" Then
                ' VB compares a string with Nothing as if it were the empty string, so a DBNull
                ' kibo_dt (whose ToString is '') is skipped. Any other value must be accepted by
                ' Convert.ToDateTime, or the exception leaves this handler.
                If dr("kibo_dt").ToString <> Nothing Then
                    Value = Convert.ToDateTime(dr("kibo_dt"))
                    pcls.stringLT(Value.Month.ToString("00"), line_x + 8.2, line_y + 2.2, 11, 0.5, 0.5)
                    pcls.stringLT("月", line_x + 8.6, line_y + 2.2, 11, 0.5, 0.5)
                    pcls.stringLT(Value.Day.ToString("00"), line_x + 9.0, line_y + 2.2, 11, 0.5, 0.5)
                    pcls.stringLT("日", line_x + 9.4, line_y + 2.2, 11, 0.5, 0.5)
                    ' On the lower copies the day sits 0.4 below the month (3.3 against 2.9). On
                    ' the upper label both are on 2.2.
                    pcls.stringLT(Value.Month.ToString("00"), line_x + 8.6, line_y + 2.9 + 7.9, 11, 0.5, 0.5)
                    pcls.stringLT("月", line_x + 9, line_y + 2.9 + 7.9, 11, 0.5, 0.5)
                    pcls.stringLT(Value.Day.ToString("00"), line_x + 9.2, line_y + 3.3 + 7.9, 11, 0.5, 0.5)
                    pcls.stringLT("日", line_x + 9.6, line_y + 3.3 + 7.9, 11, 0.5, 0.5)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        pcls.stringLT(Value.Month.ToString("00"), line_x + 9.7 + 9, line_y + 2.9 + 7.9, 11, 0.5, 0.5)
                        pcls.stringLT("月", line_x + 10.1 + 9, line_y + 2.9 + 7.9, 11, 0.5, 0.5)
                        pcls.stringLT(Value.Day.ToString("00"), line_x + 10.2 + 9, line_y + 3.3 + 7.9, 11, 0.5, 0.5)
                        pcls.stringLT("日", line_x + 10.6 + 9, line_y + 3.3 + 7.9, 11, 0.5, 0.5)
                    End If
                End If
            End If

            ' The time icon is chosen from kibo_jikan truncated with Int: 1-11 draws AM_IJ01;
            ' 14-15, 16-17, 18-19 and 20-21 draw their own images; 12-13 and anything else draw
            ' nothing. Non-numeric text is skipped by IsNumeric. The sample rows give 10 →
            ' AM_IJ01, 20 → _2021_IJ01 and 18 → _1820_IJ01.
            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, line_x + 89 + leftmargin, line_y + 33 + topmargin, 15, 9)
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, line_x + 89 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                e.Graphics.DrawImage(My.Resources.AM_IJ01, line_x + 187 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            End If
                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, line_x + 89 + leftmargin, line_y + 33 + topmargin, 15, 9)
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, line_x + 89 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                e.Graphics.DrawImage(My.Resources._1416_IJ01, line_x + 187 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            End If
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, line_x + 89 + leftmargin, line_y + 33 + topmargin, 15, 9)
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, line_x + 89 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                e.Graphics.DrawImage(My.Resources._1618_IJ01, line_x + 187 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            End If
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, line_x + 89 + leftmargin, line_y + 33 + topmargin, 15, 9)
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, line_x + 89 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                e.Graphics.DrawImage(My.Resources._1820_IJ01, line_x + 187 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            End If
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, line_x + 89 + leftmargin, line_y + 33 + topmargin, 15, 9)
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, line_x + 89 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                e.Graphics.DrawImage(My.Resources._2021_IJ01, line_x + 187 + leftmargin, line_y + 122 + topmargin, 15, 9)
                            End If
                        Case Else
                    End Select

                End If
            End If
            ' The small cool icon goes on the lower copies only for cool_kbn '1' (reizo_small) or
            ' '2' (reito_small). The upper label's frame was already selected from the same value.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_small, line_x + 73 + leftmargin, line_y + 122 + topmargin, 15, 9)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        e.Graphics.DrawImage(My.Resources.reizo_small, line_x + 171 + leftmargin, line_y + 122 + topmargin, 15, 9)
                    End If
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_small, line_x + 73 + leftmargin, line_y + 122 + topmargin, 15, 9)
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        e.Graphics.DrawImage(My.Resources.reito_small, line_x + 171 + leftmargin, line_y + 122 + topmargin, 15, 9)
                    End If
            End Select

            ' maisu above 1 adds koguti_small here and koguti in the right-hand block. maisu must
            ' be non-null and numeric, because Convert.ToDecimal throws on DBNull.
            If Convert.ToDecimal(dr("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.koguti_small, line_x + 89 + leftmargin, line_y + 44 + topmargin, 15, 9)
            End If

            ' wakuline is given millimetres (line_x * 10 + 89), and the サ, イ, ズ characters sit at
            ' the matching stringLT position 9.0. hakosize is printed only when b2sizeprint.dll
            ' exists beside the executable; the file's presence alone acts as the switch.
            pcls.wakuline(line_x * 10 + 89, line_y * 10 + 49, 15, 7, 0.1)
            pcls.stringLT("サ", line_x + 9.0, line_y + 5.0, 5, 0.2, 0.2)
            pcls.stringLT("イ", line_x + 9.0, line_y + 5.2, 5, 0.2, 0.2)
            pcls.stringLT("ズ", line_x + 9.0, line_y + 5.4, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                pcls.stringLT(dr("hakosize"), line_x + 9.5, line_y + 5.1, 12, 1, 0.8)
            End If
            pcls.wakuline(line_x * 10 + 89, line_y * 10 + 127, 15, 6, 0.1)
            pcls.stringLT("サ", line_x + 9.0, line_y + 12.75, 5, 0.2, 0.2)
            pcls.stringLT("イ", line_x + 9.0, line_y + 12.95, 5, 0.2, 0.2)
            pcls.stringLT("ズ", line_x + 9.0, line_y + 13.15, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                pcls.stringLT(dr("hakosize"), line_x + 9.5, line_y + 12.8, 12, 1, 0.8)
            End If
            ' lcd and the constant number text appear on the lower copies. Their third-copy pair
            ' follows the same skip rule as the other fields.
            candl = ""
            candl = BlankCheckValue(dr("lcd"), TypeS.Str)
            pcls.stringLT(candl, line_x + 2.2, line_y + 8.55, 7, 1, 0.3)
            pcls.stringLT(candl, line_x + 9.3, line_y + 8.43 + 5.2, 7, 1, 0.3)
            pcls.stringLT("0120-01-9625", line_x + 5.4, line_y + 8.45 + 5.2, 8, 2.2, 0.4)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                pcls.stringLT(candl, line_x + 9.5 + 9.8, line_y + 8.45 + 5.2, 8, 1, 0.3)
                pcls.stringLT("0120-01-9625", line_x + 5.7 + 9.8, line_y + 8.45 + 5.2, 8, 1.5, 0.3)
            End If

            ' The date printed is today plus 29 days on the local clock, in the form yy年MM月dd日迄.
            ' The year keeps its last two digits.
            Value = Date.Today.AddDays(29)
            pcls.stringLT(Value.Year.ToString.Substring(2, 2) & "年" & Value.Month.ToString("00") & "月" & Value.Day.ToString("00") & "日迄", line_x + 2.8, line_y + 8.2, 7, 2.2, 0.4)
            ' Right-hand block: recipient, sender, products, remarks, barcode and time icons
            ' again, starting at x 11.6 with no copies. The telephone and postal code use stringLC
            ' instead of stringLT.
            pcls.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), line_x + 11.6, line_y + 0.1, 9.5, 6.5, 0.5)
            candl = ""
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                candl = ""
            Else
                candl = "〒" + Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If
            pcls.stringLC(candl, line_x + 14.8, line_y + 0.1, 9.5, 6.5, 0.5)

            candl = ""
            candl = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            pcls.stringLT(candl, line_x + 11.6, line_y + 0.6, 12, 5, 1.1)

            candl = ""
            candl = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            pcls.stringLT(candl, line_x + 11.6, line_y + 1.7, 11, 6.5, 0.5)

            candl = ""
            candl = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    candl = candl + "様"
                Case "002"
                    candl = candl + "御中"
                Case "003"
                    candl = candl + "先生"
                Case Else
                    candl = candl + "様"
            End Select
            pcls.stringLT(candl, line_x + 11.6, line_y + 2.2, 12, 6.5, 0.5)

            'SIハンド依頼主
            candl = ""
            ' Same sender rules as on the left: with equal IDs, '1' prints the customer and '2'
            ' the company, and any other value prints nothing. With different IDs, the customer
            ' fields are printed.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 11.6, line_y + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            candl = ""
                        Else
                            candl = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If
                        pcls.stringLT(candl, line_x + 14.4, line_y + 2.7, 12, 1.2, 0.3)

                        candl = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                            candl = candl + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        End If
                        ' Here the address gets 0.7 instead of 1.1 when a name2 line follows at y
                        ' + 3.7.
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 0.7)
                        Else
                            pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 1.1)
                        End If
                        candl = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        pcls.stringLT(candl, line_x + 11.6, line_y + 3.7, 11, 6, 0.4)
                        candl = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                candl = candl + "様"
                            Case "002"
                                candl = candl + "御中"
                            Case "003"
                                candl = candl + "先生"
                            Case Else
                                candl = candl + "様"
                        End Select
                        pcls.stringLT(candl, line_x + 11.6, line_y + 4.1, 11, 6, 0.4)
                    Case "2"
                        pcls.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), line_x + 11.6, line_y + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            candl = ""
                        Else
                            candl = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If
                        pcls.stringLT(candl, line_x + 14.4, line_y + 2.7, 12, 1.2, 0.3)

                        candl = BlankCheckValue(dr("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                            candl = candl + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 0.7)
                        Else
                            pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 1.1)
                        End If
                        candl = BlankCheckValue(dr("company_name"), TypeS.Str)
                        pcls.stringLT(candl, line_x + 11.6, line_y + 3.7, 11, 6, 0.4)
                        candl = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        pcls.stringLT(candl, line_x + 11.6, line_y + 4.1, 11, 6, 0.4)
                End Select
            Else
                pcls.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), line_x + 11.6, line_y + 2.7, 12, 2.2, 0.3)
                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    candl = ""
                Else
                    candl = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                pcls.stringLT(candl, line_x + 14.4, line_y + 2.7, 12, 1.2, 0.3)

                candl = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                    candl = candl + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                End If

                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                    pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 0.7)
                Else
                    pcls.stringLT(candl, line_x + 11.6, line_y + 3.0, 10, 6, 1.1)
                End If
                candl = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                pcls.stringLT(candl, line_x + 11.6, line_y + 3.7, 11, 6, 0.4)
                candl = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        candl = candl + "様"
                    Case "002"
                        candl = candl + "御中"
                    Case "003"
                        candl = candl + "先生"
                    Case Else
                        candl = candl + "様"
                End Select
                pcls.stringLT(candl, line_x + 11.6, line_y + 4.1, 11, 6, 0.4)
            End If

            candl = ""
            ' Same product rules as on the left, printed once at 0.3 spacing (4.4, 4.7, 5.0).
            If dr("print_flg1").ToString = "1" Then
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 11.6, line_y + 4.4, 8, 5.6, 0.3)
            End If

            candl = ""
            If dr("print_flg2").ToString = "1" Then
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 11.6, line_y + 4.7, 8, 5.6, 0.3)
            End If

            candl = ""
            If dr("print_flg3").ToString = "1" Then
                candl = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                pcls.stringLT(candl, line_x + 11.6, line_y + 5.0, 8, 5.6, 0.3)
            End If

            If Convert.ToDecimal(dr("maisu")) > 1 Then
                ' The larger koguti image (20 x 20 mm) for maisu above 1, on the right-hand block.
                e.Graphics.DrawImage(My.Resources.koguti, line_x + 10 + leftmargin + 150.0F, line_y + 73 + topmargin, 20, 20)
            End If

            ' tekiyo and nosi share one line here. With only nosi enabled the text starts with a
            ' space; with neither enabled the line is empty.
            candl = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then
                candl = BlankCheckValue(dr("tekiyo"), TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                candl = candl + " " + BlankCheckValue(dr("nosi"), TypeS.Str)
            End If
            pcls.stringLT(candl, line_x + 11.6, line_y + 5.3, 8, 5.6, 0.3)


            ' Third NW7 barcode for the same toiawase, slightly smaller at 56 x 11.5 mm.
            If toiawase <> "" Then
                pcls.stringLC(toiawase.Substring(0, 4) + "-" + toiawase.Substring(4, 4) + "-" + toiawase.Substring(8, 4), line_x + 17.7, line_y + 0.15, 10, 2.3, 0.5)

                Dim gc As New GcBarCode
                gc.Type = ValueType.BarType.NW7
                gc.Value = "a" & dr("toiawase").ToString & "a"
                gc.Unit = ValueType.Unit.Millimeter
                gc.CheckDigit = False
                gc.MessageFont = New System.Drawing.Font("Courier New", 7)
                '--- Metafileオブジェクトの取得 
                image = gc.CreateMetafile()
                e.Graphics.DrawImage(image, line_x * 10 + 146 + leftmargin, line_y * 10 + 56 + topmargin, 56, 11.5F)
                image.Dispose()
                gc.MessageFont.Dispose()
                gc.Dispose()
            End If

            ' Receipt date on the right-hand block, padded the same way as on the left.
            If dr("ukedt_print_kbn").ToString = "1" Then
                pcls.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", line_x + 18.4, line_y + 0.6, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", line_x + 19, line_y + 0.6, 8, 0.4, 0.3)
                pcls.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", line_x + 19.55, line_y + 0.6, 8, 0.4, 0.3)
            End If

            ' Delivery date on the right-hand block. It follows the same DBNull rule, and the day
            ' sits 0.45 lower than the month.
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString <> Nothing Then
                    Value = Convert.ToDateTime(dr("kibo_dt"))
                    pcls.stringLT(Value.Month.ToString("00"), line_x + 18.8, line_y + 1.8, 11, 0.5, 0.5)
                    pcls.stringLT("月", line_x + 19.2, line_y + 1.8, 11, 0.5, 0.5)
                    pcls.stringLT(Value.Day.ToString("00"), line_x + 19.45, line_y + 2.25, 11, 0.5, 0.5)
                    pcls.stringLT("日", line_x + 19.8, line_y + 2.25, 11, 0.5, 0.5)
                End If
            End If

            ' Each time slot here draws two images: a 20 x 20 mm icon at (181, 73) and the smaller
            ' _IJ01 variant at (188, 32). The ranges are the same as on the left.
            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Select Case Int(dr("kibo_jikan").ToString)
                        Case 1 To 11
                            e.Graphics.DrawImage(My.Resources.AM, line_x + 181 + leftmargin, line_y + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, line_x + 188 + leftmargin, line_y + 32 + topmargin, 15, 9)
                        Case 12 To 13
                        Case 14 To 15
                            e.Graphics.DrawImage(My.Resources._1416, line_x + 181 + leftmargin, line_y + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1416_IJ01, line_x + 188 + leftmargin, line_y + 32 + topmargin, 15, 9)
                        Case 16 To 17
                            e.Graphics.DrawImage(My.Resources._1618, line_x + 181 + leftmargin, line_y + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1618_IJ01, line_x + 188 + leftmargin, line_y + 32 + topmargin, 15, 9)
                        Case 18 To 19
                            e.Graphics.DrawImage(My.Resources._1820, line_x + 181 + leftmargin, line_y + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._1820_IJ01, line_x + 188 + leftmargin, line_y + 32 + topmargin, 15, 9)
                        Case 20 To 21
                            e.Graphics.DrawImage(My.Resources._2021, line_x + 181 + leftmargin, line_y + 73 + topmargin, 20, 20)
                            e.Graphics.DrawImage(My.Resources._2021_IJ01, line_x + 188 + leftmargin, line_y + 32 + topmargin, 15, 9)
                        Case Else
                    End Select

                End If
            End If

            candl = ""
            ' lcd printed once on the right-hand block.
            candl = BlankCheckValue(dr("lcd"), TypeS.Str)
            pcls.stringLT(candl, line_x + 19.35, line_y + 3.85, 7, 1, 0.3)

            ' The size box and hakosize follow the same b2sizeprint.dll rule as on the left.
            pcls.wakuline(line_x * 10 + 188, line_y * 10 + 43, 15, 7, 0.1)
            pcls.stringLT("サ", line_x + 18.9, line_y + 4.4, 5, 0.2, 0.2)
            pcls.stringLT("イ", line_x + 18.9, line_y + 4.6, 5, 0.2, 0.2)
            pcls.stringLT("ズ", line_x + 18.9, line_y + 4.8, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                pcls.stringLT(dr("hakosize"), line_x + 19.2, line_y + 4.5, 12, 1, 0.8)
            End If
            pcls.stringLT("0120-01-9625", line_x + 12.2, line_y + 5.65, 8, 2.2, 0.4)

            ' The layout items from ue_query are drawn on every page in file order. The
            ' upper-cased syurui selects LINE, PIE or MOJI, and other kinds are ignored. Each item
            ' has its own Try, so a malformed number drops only that item.
            Try
                If fixprintdata.Count > 0 Then
                    For Each strs() As String In fixprintdata
                        Dim x1 As Decimal = 0, y1 As Decimal = 0, x2 As Decimal = 0, y2 As Decimal = 0, wid As Decimal
                        Select Case strs(7).ToUpper
                            Case "LINE"
                                ' The origin is added to each coordinate. pcls.line then receives,
                                ' in order, x, y, x1 and y1 from the file, followed by wid.
                                Try
                                    x1 = Convert.ToDecimal(strs(1))
                                    x1 = line_x + x1
                                    y1 = Convert.ToDecimal(strs(3))
                                    y1 = line_x + y1
                                    x2 = Convert.ToDecimal(strs(2))
                                    x2 = line_y + x2
                                    y2 = Convert.ToDecimal(strs(4))
                                    y2 = line_y + y2
                                    wid = Convert.ToDouble(strs(5))
                                    pcls.line(x1, x2, y1, y2, wid)
                                Catch ex As Exception

                                End Try

                            Case "PIE"
                                ' PIE passes the same four offset coordinates and wid to pcls.pie.
                                Try
                                    x1 = Convert.ToDecimal(strs(1))
                                    x1 = line_x + x1
                                    y1 = Convert.ToDecimal(strs(3))
                                    y1 = line_x + y1
                                    x2 = Convert.ToDecimal(strs(2))
                                    x2 = line_y + x2
                                    y2 = Convert.ToDecimal(strs(4))
                                    y2 = line_y + y2
                                    wid = Convert.ToDouble(strs(5))
                                    pcls.pie(x1, x2, y1, y2, wid)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                ' MOJI draws moji at (x, y) with mojisize. An empty wid passes 0
                                ' for both wid and heig; otherwise both are converted to Decimal,
                                ' and a non-numeric value drops the item.
                                Try
                                    x1 = Convert.ToDecimal(strs(1))
                                    x1 = line_x + x1
                                    x2 = Convert.ToDecimal(strs(2))
                                    x2 = line_y + x2
                                    If strs(5) = "" Then
                                        pcls.stringLT(strs(8), x1, x2, Convert.ToDecimal(strs(9)), 0, 0)
                                    Else
                                        pcls.stringLT(strs(8), x1, x2, Convert.ToDecimal(strs(9)), CType(strs(5), Decimal), CType(strs(6), Decimal))
                                    End If
                                Catch ex As Exception

                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try

            ' Moves the cursor past the row just printed; Exit For then ends the page after this
            ' one row.
            key = key + 1
            Exit For
        Next

        ' Example with the three sample rows in preview: page 1 prints row 0 and pageStartKey
        ' becomes 0, 1; page 2 adds 2. Page 3 sets key to 3, which fails this test, so the run
        ' ends with il_totalpage 3.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            ' The next page's first row is recorded only during a preview run.
            If pagePreViewFlg Then pageStartKey.Add(key)
            If pagePreViewFlg = False Then
                ' With a page range, printing stops once il_page passes ToPage. The state is then
                ' reset exactly as at the normal end, so the next run starts at row 0.
                If e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages _
                    OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Inside the range, or with no range at all, later pages of this run no longer
                    ' jump to FromPage.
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
            ' Normal end: the cursor and page number are reset for the next run, and printStart is
            ' re-armed for its FromPage jump.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Only this end-of-run branch clears the preview flag. The next run is then treated as
            ' a real print, and pageStartKey stops growing.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub
End Class
