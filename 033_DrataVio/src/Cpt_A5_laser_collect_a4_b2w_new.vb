' Loads label rows into a DataSet and draws each row as one label on the pages of a PrintDocument,
' two labels per page. Each label carries recipient and sender addresses, item lines, dates,
' amounts and barcodes. ue_query must run first: it stores the margins and fills ds from either
' three fixed sample rows or the KronekoB2 work rows of the current database login. It also loads
' optional extra drawing instructions from fixb2print.xml into fixprintdata. pd_PrintPage then
' walks ds from the row index in key and decides whether more pages follow. The fields key,
' il_page, pageStartKey, pagePreViewFlg and printStart keep state between PrintPage calls and
' between runs, so a first run records where each page starts and a later run can begin at a
' chosen page.
Imports DrataVio.Mod_variable

Public Class Cpt_A5_laser_collect_a4_b2w_new
    Inherits System.ComponentModel.Component

    'Component はコンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' PrintDocument whose PrintPage event drives all drawing; it is created in InitializeComponent
    ''' and handled by pd_PrintPage.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Query result shared by ue_query and pd_PrintPage. Only Tables(0) is read, and its row order,
    ''' set by the ORDER BY in ue_query, decides which label lands on which page.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. pd_PrintPage advances it by one per label
    ''' and keeps it between pages. It is reset to 0 when a run ends, so a new run starts from the
    ''' first row unless the FromPage jump moves it.
    ''' </summary>
    Public key As Integer       ' 開始キー
    ''' <summary>
    ''' Page number of the page about to be drawn. It is incremented when rows remain after a page
    ''' and reset to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer       ' 開始ページ
    ''' <summary>
    ''' Set at the end of a run to the final il_page. With il_page starting at 1, five rows give
    ''' pages 1, 2 and 3 of two labels each, so il_totalpage ends at 3.
    ''' </summary>
    Public il_totalpage As Integer       ' 総ページ
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Start row of each page, in page order: element n holds the key for page n+1. It is filled
    ''' only while pagePreViewFlg is True and is read when a later run starts at a FromPage above 1.
    ''' With two labels per page it holds 0, 2, 4 and so on.
    ''' </summary>
    Dim pageStartKey As New ArrayList    '開始キーを格納する配列
    ''' <summary>
    ''' True for the first run. The end-of-data branch sets it False, and only a caller can set it
    ''' back, so later runs stop recording page starts and honour the printer's page range instead.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only before the first page of a run, so the FromPage jump at the top of pd_PrintPage
    ''' happens at most once per run. It is cleared after a page when printing continues and
    ''' restored when the run ends.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins are given in millimetres by ue_query. They are added unchanged to millimetre image
    ''' positions and divided by 10 before being passed to l_list.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0       ' 左マージン
    Public topmargin As Decimal = 0       ' 上マージン
    ''' <summary>
    ''' Extra drawing instructions from fixb2print.xml. Each is a ten-string array in the order
    ''' prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize, and pd_PrintPage draws every entry
    ''' on every label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, so pd already exists when the component is
        ' added to the container.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナーのサポートに必要です。
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'この呼び出しは、Component デザイナーで必要です。
        InitializeComponent()
    End Sub

    'Component は、dispose をオーバーライドしてコンポーネント リストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even when disposing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Component デザイナーで必要です。
    'Component デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()

    End Sub

    ''' <summary>
    ''' Prepares the data for a print run and must be called before pd starts printing: it stores
    ''' the margins, refills ds and reloads fixprintdata. test_flg True selects three literal sample
    ''' rows instead of real data, so the layout can be checked with known values. A failed query
    ''' ends the call before the XML is read.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim strSQL1 As String
        leftmargin = leftm
        topmargin = topm
        strSQL1 = ""

        ' Removes the rows of an earlier call so pd_PrintPage sees only this query's result.
        ds.Clear()
        ' Sample mode builds three literal rows, one per SELECT, joined by UNION ALL. Each row
        ' takes the company's own tel, zip, address and names from m_company for the current
        ' company code. The rows differ only in toiawase, piece counts, kibo_jikan, cool_kbn,
        ' siwake_cd, coolreito_reizokbn and haso_print_kbn, so each branch of the drawing code can
        ' be seen.
        If test_flg = True Then
            strSQL1 = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            ' The 12-character toiawase meets the length pd_PrintPage needs to split it into three
            ' groups of four characters.
            strSQL1 &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL1 &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL1 &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' siwake_cd 'XXXXXXX' becomes "XXXXXX" once pd_PrintPage drops its first character,
            ' and that value selects the fixed barcode value "00". kibo_jikan 10 falls in the 1–11
            ' band, and cool_kbn '0' draws no cool mark.
            strSQL1 &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            strSQL1 &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL1 &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL1 &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' Every print kbn is '1', so all optional fields are drawn. The fixed daibiki_amount
            ' 54000 and tax 4000 print as "54,000" and "4,000".
            strSQL1 &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            strSQL1 &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL1 &= " From m_company "
            ' Replace doubles every single quote so the company code stays inside one SQL string
            ' literal. Each sample row appears once per m_company row that matches.
            strSQL1 &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            ' UNION ALL appends the next sample row without the duplicate removal that plain UNION
            ' would do.
            strSQL1 &= "UNION ALL " & vbCrLf

            strSQL1 &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            ' Second sample: toiawase '111111111111' prints as "1111-1111-1111", with piece counts
            ' of 1.
            strSQL1 &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL1 &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL1 &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_jikan 20 falls in the 20–21 band, and cool_kbn '1' selects the 冷蔵 marks.
            ' siwake_cd '9993999' becomes "993999", which gives barcode value "09939990" and
            ' printed text "99-39-99".
            strSQL1 &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            strSQL1 &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL1 &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL1 &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL1 &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            strSQL1 &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL1 &= " From m_company "
            strSQL1 &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            strSQL1 &= "UNION ALL " & vbCrLf

            strSQL1 &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf

            strSQL1 &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL1 &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL1 &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL1 &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third sample: kibo_jikan 18 falls in the 18–19 band, and cool_kbn '2' selects the 冷凍
            ' marks. siwake_cd '9994099' becomes "994099" and prints as "99-40-99".
            strSQL1 &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            strSQL1 &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL1 &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL1 &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL1 &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strSQL1 &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL1 &= " From m_company "
            strSQL1 &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else

            ' Real mode returns one row per KronekoB2 work row. It adds the order and its detail
            ' line from Buy and Buy_detail, product print flags from m_syohin (joined three
            ' times), the noshi name from m_noshi and the company columns from m_company. Every
            ' column pd_PrintPage reads carries the same alias in both modes.
            strSQL1 = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf

            strSQL1 &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            strSQL1 &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strSQL1 &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strSQL1 &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            strSQL1 &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL around each part stops one missing address part from making the whole
            ' concatenation NULL, because + with NULL yields NULL in T-SQL under default settings.
            strSQL1 &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            strSQL1 &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            strSQL1 &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            strSQL1 &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strSQL1 &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            strSQL1 &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            strSQL1 &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            ' The '0' quantity matters because pd_PrintPage omits the " × n" suffix when the
            ' quantity is 0.
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            strSQL1 &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            strSQL1 &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            strSQL1 &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            strSQL1 &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' The tax base is daihiki_amount when present; otherwise it is the sum of
            ' syohin_amount1–3 and soryo, with NULLs as 0, cast to numeric(15,3). For tax_kbn '1'
            ' the tax is base − base/(tax_rates+1); otherwise it is base × tax_rates. Either
            ' result goes through dbo.hasusyori with hasusyori_kbn. Example with tax_rates 0.1 and
            ' base 11000: tax_kbn '1' gives 11000 − 10000 = 1000, and other values give 1100,
            ' before dbo.hasusyori.
            strSQL1 &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            strSQL1 &= " ( ( KronekoB2.daihiki_amount ) "
            strSQL1 &= "  / (m_company.tax_rates + 1))) else "
            strSQL1 &= " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            strSQL1 &= "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            strSQL1 &= " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL1 &= "  / (m_company.tax_rates + 1))) else "
            strSQL1 &= " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            strSQL1 &= "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount uses the same base. For tax_kbn '1' the base is printed unchanged;
            ' otherwise dbo.hasusyori(base × tax_rates) is added. With the example above that is
            ' 11000, or 11000 + 1100 = 12100 before dbo.hasusyori.
            strSQL1 &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            strSQL1 &= " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            strSQL1 &= " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            strSQL1 &= "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            strSQL1 &= " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            strSQL1 &= " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL1 &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL1 &= "  * (m_company.tax_rates ))) end end daibiki_amount "

            ' LEFT OUTER JOINs keep every KronekoB2 row even when no order, detail or master row
            ' matches, and the missing columns arrive as NULL. Buy_detail is also matched on
            ' KronekoB2.row_no, which ties each work row to its own detail line.
            strSQL1 &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strSQL1 &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strSQL1 &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strSQL1 &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            strSQL1 &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            strSQL1 &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strSQL1 &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strSQL1 &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strSQL1 &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strSQL1 &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strSQL1 &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strSQL1 &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The comma after the last join cross-joins m_company, and the WHERE clause narrows it
            ' to the current company code.
            strSQL1 &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf

            ' SYSTEM_USER limits the rows to the current database login's work rows. dentype is
            ' embedded with quotes doubled, the same way as the company code.
            strSQL1 &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strSQL1 &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no order fixes the row indices. key and pageStartKey refer to these indices, so
            ' a later run that starts at a FromPage relies on ds being unchanged since the first
            ' run.
            strSQL1 &= "ORDER BY KronekoB2.auto_no"
        End If
        ' When the query fails the method returns before reading fixb2print.xml, so fixprintdata
        ' keeps whatever an earlier call loaded.
        If Not cmn.modMSSSql.MySqlSelect(strSQL1, ds, True) Then
            Exit Sub
        End If
        ' Any exception while reading or parsing the XML is swallowed, and labels then print with
        ' no overlay or with only the entries loaded before the error.
        Try
            ' fixb2print.xml in the application folder is optional. fixprintdata is cleared only
            ' when the file exists, so if the file disappears, entries from an earlier call stay
            ' in the list.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim s_ds As New DataSet

                s_ds = New DataSet()
                s_ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")   'ファイル読み出し

                ' Only the first table of the XML is used. A column missing from it raises inside
                ' the loop and stops loading the remaining rows.
                If s_ds.Tables.Count > 0 Then
                    Dim s_dt As DataTable
                    s_dt = s_ds.Tables(0)
                    For Each dr As DataRow In s_dt.Rows
                        ' Only rows whose prtno is "238" are kept; rows with any other prtno are
                        ' ignored.
                        If cmn.cmnModule.BlankCheckValue(dr("prtno"), cmn.cmnModule.TypeS.Str).ToString = "238" Then
                            ' strArray(9) has ten elements, 0 to 9, one per column copied below,
                            ' and pd_PrintPage reads them by these positions.
                            Dim strArray(9) As String
                            strArray(0) = cmn.cmnModule.BlankCheckValue(dr("prtno"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(1) = cmn.cmnModule.BlankCheckValue(dr("x"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(2) = cmn.cmnModule.BlankCheckValue(dr("y"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(3) = cmn.cmnModule.BlankCheckValue(dr("x1"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(4) = cmn.cmnModule.BlankCheckValue(dr("y1"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(5) = cmn.cmnModule.BlankCheckValue(dr("wid"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(6) = cmn.cmnModule.BlankCheckValue(dr("heig"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(7) = cmn.cmnModule.BlankCheckValue(dr("syurui"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(8) = cmn.cmnModule.BlankCheckValue(dr("moji"), cmn.cmnModule.TypeS.Str).ToString
                            strArray(9) = cmn.cmnModule.BlankCheckValue(dr("mojisize"), cmn.cmnModule.TypeS.Str).ToString
                            fixprintdata.Add(strArray)
                        End If
                    Next
                End If
                ' The temporary DataSet is disposed only after a successful read; if an exception
                ' is thrown, the Catch skips this line.
                s_ds.Dispose()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one page per call: up to two labels from ds.Tables(0), starting at row key. Each label
    ''' is a 210×148 mm frame image filled with text and barcodes in four areas: the base position,
    ''' 7.9 units lower, 9.9 right and 7.9 lower, and a block from 11.6 right at the top. After the
    ''' loop it sets HasMorePages and either records the next page start or resets the run state for
    ''' the next run.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim l_list As cmn.c_listdraw
        Dim strname As String
        Dim strData As String
        Dim torikesenStr As String
        Dim wk_x As Decimal
        Dim wk_y As Decimal
        Dim labelH As Decimal
        Dim labelW As Decimal
        Dim pen_dot As Decimal

        Dim line_count As Integer
        Dim wk_gindex As Integer
        Dim pagecount As Integer
        Dim dr As DataRow
        Dim index As Integer

        ' The first call of a run with pagePreViewFlg True seeds pageStartKey with 0, the start of
        ' page 1.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then         ' 初回プレビュー？
            pageStartKey.Add(0)                     ' 配列に１ページ目の開始ポイントを入れる
        End If

        ' At the start of a run that prints a page range beginning after page 1, key jumps to the
        ' row recorded for that page. Example: FromPage 3 reads pageStartKey(2), which is 4 with
        ' two labels per page, so rows 0–3 are skipped. An earlier run with pagePreViewFlg True
        ' must have reached that page, or the index is missing.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            pagecount = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(pagecount - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' With millimetres as the page unit, the direct DrawImage calls multiply wk_x and wk_y by
        ' 10 to match.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        l_list = New cmn.c_listdraw
        l_list.list = e
        '出力フォントタイプの取得
        strname = "ＭＳ ゴシック"
        ' The font name is read from INI section OKURIJOU, key okuri_font. strname is passed in
        ' holding the default, and an empty result falls back to the default below.
        cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", strname)
        If strname = "" Then
            strname = "ＭＳ ゴシック"
        End If
        l_list.SetFontType(strname)

        strData = ""
        torikesenStr = ""
        Dim wk_leftmargin As Decimal
        Dim wk_topmargin As Decimal
        wk_topmargin = topmargin
        wk_leftmargin = leftmargin


        ' l_list positions are in units ten times larger than the millimetre page unit, so the
        ' millimetre margins are scaled down for it; a 5 mm left margin becomes 0.5.
        wk_topmargin /= 10
        wk_leftmargin /= 10
        l_list.setmargin(wk_leftmargin, wk_topmargin)


        ' labelW 14.8 is the vertical step between the two labels on a page, and times ten it
        ' equals the 148 mm frame height.
        labelH = 21
        labelW = 14.8
        pen_dot = 0.5
        line_count = 1
        wk_y = 0
        ' wk_gindex 2 is the number of labels per page: line_count starts at 1 and the loop stops
        ' once it exceeds 2.
        wk_gindex = 2
        wk_x = 0
        ' The first label starts 0.5 units (5 mm) down. The frame image is drawn 4 mm above that,
        ' at 1 mm plus the top margin.
        wk_y = pen_dot

        ' Set to 1 on every page; it only gets its real value when the run ends.
        il_totalpage = 1

        ' The loop runs from key to the last row but stops after two labels. key is incremented in
        ' step with index, so after the loop it points at the first row not drawn.
        For index = key To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(index)

            '縦（改行）
            If line_count > wk_gindex Then
                ' A third row stops the page here without being drawn, and key still points at it
                ' for the next page.
                Exit For
            End If

            ' The frame image is drawn first so all text lands on top of it, and Using disposes
            ' the image after each label.
            Using frameImage As Image = My.Resources.FrameCollectLaserPrint_v3_new
                ' Second label: wk_y is 15.3, so the frame top is 153 + topmargin − 4 = 149 mm
                ' plus the top margin.
                e.Graphics.DrawImage(frameImage, wk_x * 10 + leftmargin, (wk_y * 10) + topmargin - 4, 210, 148)
            End Using

            '-----------------------------------------------------------------
            '枠外側に印字 
            Dim str_denno As String
            ' siwake_cd is printed outside the frame, as barcode and text, only when it is not
            ' blank.
            If cmn.cmnModule.BlankCheckValue(dr.Item("siwake_cd").ToString, cmn.cmnModule.TypeS.Str) = "" Then
                str_denno = ""
            Else
                ' The first character of siwake_cd is dropped and the next six are kept. A
                ' non-blank value must therefore be at least seven characters, or Substring throws
                ' and the page fails with an exception.
                str_denno = dr.Item("siwake_cd").ToString.Substring(1, 6)
            End If
            Dim str_den_1, str_den_2, str_den_3 As String
            If str_denno <> "" Then
                ' NW7 barcode sized in pixels, with a check digit and no human-readable text. A
                ' new barcode object is made for each label and disposed after drawing.
                Dim gcBarcode As New GrapeCity.Win.BarCode.GcBarCode
                gcBarcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Nw7
                gcBarcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Pixel
                gcBarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37.0F, 12.3F)
                gcBarcode.CheckDigit = True
                gcBarcode.Message = False
                ' The sample value "XXXXXX" gets the fixed barcode value "00" instead of letters
                ' inside the NW7 code.
                If str_denno = "XXXXXX" Then
                    gcBarcode.Value = "00"
                Else
                    ' Any other six-character code is wrapped in a leading and trailing "0":
                    ' "993999" becomes "09939990".
                    gcBarcode.Value = "0" + str_denno + "0"
                End If
                Dim metafile As Image = gcBarcode.CreateMetafile()
                e.Graphics.DrawImage(metafile, wk_x * 10 + leftmargin + 9.0F, ((wk_y * 10) + topmargin) - 0.8F, 44.0F, 12.3F)
                metafile.Dispose()
                gcBarcode.Dispose()
                ' The six characters also print as three hyphen-joined pairs, "993999" becoming
                ' "99-39-99", and the line below underlines them.
                str_den_1 = str_denno.Substring(0, 2)
                str_den_2 = str_denno.Substring(2, 2)
                str_den_3 = str_denno.Substring(4, 2)
                l_list.stringLT(str_den_1 + "-" + str_den_2 + "-" + str_den_3, (wk_x + 5.2), (wk_y + 0.2), 26, 3.8, 1.2)
                l_list.line((wk_x + 5.2), (wk_y + 1.1), (wk_x + 4.5 + 4.6), (wk_y + 1.1), 0.5)
            End If

            str_denno = ""

            ' The recipient phone is printed in three copies: at the base position, 7.9 lower, and
            ' 9.9 right plus 7.9 lower. The address, name and item fields below follow the same
            ' three-copy pattern with slightly adjusted offsets, widths and font sizes.
            l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.6, wk_y + 1.7, 11, 3.5, 0.5)
            l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.6, (wk_y + 1.7) + 7.9, 10, 3.5, 0.5)
            l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), (wk_x + 1.7) + 9.9, (wk_y + 1.73) + 7.9, 9, 3.5, 0.5)
            Dim wk_zip_todoke As String
            If cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                wk_zip_todoke = ""
            Else
                ' A ZIP is printed as "〒", its first three characters, "-", then the rest:
                ' "9999999" becomes "〒999-9999". A blank ZIP prints nothing.
                wk_zip_todoke = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            l_list.stringLT(wk_zip_todoke, wk_x + 5.2, wk_y + 1.7, 11, 2, 0.5)
            l_list.stringLT(wk_zip_todoke, wk_x + 5.7, (wk_y + 1.7) + 7.9, 10, 2, 0.5)
            l_list.stringLT(wk_zip_todoke, (wk_x + 5.4) + 9.05, (wk_y + 1.73) + 7.9, 9, 2, 0.5)
            wk_zip_todoke = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add2"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, wk_y + 2.1, 12, 5, 1)
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, (wk_y + 2.1) + 7.9, 10, 7, 0.8)
            l_list.stringLT(wk_zip_todoke, (wk_x + 1.7) + 9.9, (wk_y + 2.05) + 7.9, 10, 4, 0.8)
            wk_zip_todoke = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name2"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, wk_y + 3.1, 11, 5, 0.5)
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, (wk_y + 2.9) + 7.9, 10, 7, 0.4)
            l_list.stringLT(wk_zip_todoke, (wk_x + 1.7) + 9.9, (wk_y + 2.85) + 7.9, 10, 5.5, 0.4)
            ' The name is followed by a space and an honorific: "002" gives 御中, "003" gives 先生,
            ' and "001" or any other value gives 様.
            wk_zip_todoke = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case cmn.cmnModule.BlankCheckValue(dr.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    wk_zip_todoke = wk_zip_todoke + "様"
                Case "002"
                    wk_zip_todoke = wk_zip_todoke + "御中"
                Case "003"
                    wk_zip_todoke = wk_zip_todoke + "先生"
                Case Else
                    wk_zip_todoke = wk_zip_todoke + "様"
            End Select
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, wk_y + 3.6, 11, 5, 0.5)
            l_list.stringLT(wk_zip_todoke, wk_x + 1.6, (wk_y + 3.3) + 7.9, 10, 7, 0.5)
            l_list.stringLT(wk_zip_todoke, (wk_x + 1.7) + 9.9, (wk_y + 3.25) + 7.9, 10, 5.5, 0.5)

            '依頼主 
            wk_zip_todoke = ""
            If (dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString) Then
                Select Case dr.Item("irai_print_kbn").ToString
                    Case "1"
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, wk_y + 4.1, 10, 2.2, 0.3)
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, (wk_y + 4.2) + 7.4, 10, 2.2, 0.3)
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), (wk_x + 1.95) + 10.0, (wk_y + 4.09) + 7.4, 10, 2.2, 0.3)

                        Dim wk_zip_irai As String
                        If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            wk_zip_irai = ""
                        Else
                            wk_zip_irai = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If

                        l_list.stringLT(wk_zip_irai, wk_x + 5.4, wk_y + 4.1, 10, 1.2, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 5.4, (wk_y + 4.2) + 7.4, 10, 1.2, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 5.45) + 9.0, (wk_y + 4.09) + 7.4, 10, 1.2, 0.3)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 4.4, 10, 4.5, 0.6)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 4.4) + 7.45, 10, 7, 0.6)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 4.39) + 7.4, 10, 4.8, 0.5)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5, 10, 4.5, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5) + 7.4, 10, 7, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5) + 7.3, 10, 4.8, 0.3)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "

                        Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                wk_zip_irai = wk_zip_irai + "様"
                            Case "002"
                                wk_zip_irai = wk_zip_irai + "御中"
                            Case "003"
                                wk_zip_irai = wk_zip_irai + "先生"
                            Case Else
                                wk_zip_irai = wk_zip_irai + "様"
                        End Select
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5.3, 10, 5, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5.3) + 7.4, 10, 7, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5.24) + 7.3, 10, 5, 0.3)

                    ' Company master as sender: company_name fills the second name slot and
                    ' daihyo_name the name slot, with no honorific appended.
                    Case "2"

                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, wk_y + 4.1, 10, 2.2, 0.3)
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, (wk_y + 4.2) + 7.4, 10, 2.2, 0.3)
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), (wk_x + 1.95) + 10.0, (wk_y + 4.09) + 7.4, 10, 2.2, 0.3)

                        Dim wk_zip_irai As String
                        If cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            wk_zip_irai = ""
                        Else
                            wk_zip_irai = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        l_list.stringLT(wk_zip_irai, wk_x + 5.4, wk_y + 4.1, 10, 1.2, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 5.4, (wk_y + 4.2) + 7.4, 10, 1.2, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 5.45) + 9.0, (wk_y + 4.09) + 7.4, 10, 1.2, 0.3)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("company_add2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 4.4, 10, 4.5, 0.6)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 4.4) + 7.45, 10, 7, 0.6)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 4.39) + 7.4, 10, 4.8, 0.5)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5, 10, 4.5, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5) + 7.4, 10, 7, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5) + 7.3, 10, 4.8, 0.3)

                        wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5.3, 10, 5, 0.3)
                        l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5.3) + 7.4, 10, 7, 0.3)
                        l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5.24) + 7.3, 10, 5, 0.3)

                End Select
            Else
                ' When the ids differ, the requester is printed regardless of irai_print_kbn, with
                ' the same layout as case "1".
                l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, wk_y + 4.1, 10, 2.2, 0.3)
                l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 1.9, (wk_y + 4.2) + 7.4, 10, 2.2, 0.3)
                l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), (wk_x + 1.95) + 10.0, (wk_y + 4.09) + 7.4, 10, 2.2, 0.3)

                Dim wk_zip_irai As String
                If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    wk_zip_irai = ""
                Else
                    wk_zip_irai = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                End If

                l_list.stringLT(wk_zip_irai, wk_x + 5.4, wk_y + 4.1, 10, 1.2, 0.3)
                l_list.stringLT(wk_zip_irai, wk_x + 5.4, (wk_y + 4.2) + 7.4, 10, 1.2, 0.3)
                l_list.stringLT(wk_zip_irai, (wk_x + 5.45) + 9.0, (wk_y + 4.09) + 7.4, 10, 1.2, 0.3)

                wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 4.4, 10, 4.5, 0.6)
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 4.4) + 7.45, 10, 7, 0.6)
                l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 4.39) + 7.4, 10, 4.8, 0.5)

                wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5, 10, 4.5, 0.3)
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5) + 7.4, 10, 7, 0.3)
                l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5) + 7.3, 10, 4.8, 0.3)

                wk_zip_irai = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                    Case "001"
                        wk_zip_irai = wk_zip_irai + "様"
                    Case "002"
                        wk_zip_irai = wk_zip_irai + "御中"
                    Case "003"
                        wk_zip_irai = wk_zip_irai + "先生"
                    Case Else
                        wk_zip_irai = wk_zip_irai + "様"
                End Select
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, wk_y + 5.3, 10, 5, 0.3)
                l_list.stringLT(wk_zip_irai, wk_x + 1.9, (wk_y + 5.3) + 7.4, 10, 7, 0.3)
                l_list.stringLT(wk_zip_irai, (wk_x + 1.95) + 10.0, (wk_y + 5.24) + 7.3, 10, 5, 0.3)

            End If

            '品名
            wk_zip_todoke = ""
            ' Each item line prints only when its print_flg is "1". The text is the name plus " ×
            ' " and the quantity, unless the quantity is 0. Example: the sample name with
            ' Syohin_su1 9999 prints as the name followed by " × 9999".
            If dr.Item("print_flg1").ToString = "1" Then
                wk_zip_todoke = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, wk_y + 5.7, 10, 4, 0.45)


                ' The two lower copies use font size 8 instead of 10 to fit their smaller areas.
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, (wk_y + 5.6) + 7.4, 8, 7, 0.2)
                l_list.stringLT(wk_zip_todoke, (wk_x + 1.95) + 10.0, (wk_y + 5.52) + 7.3, 8, 6, 0.2)
            End If

            wk_zip_todoke = ""
            If dr.Item("print_flg2").ToString = "1" Then
                wk_zip_todoke = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, wk_y + 6.1, 10, 4, 0.45)

                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, (wk_y + 5.8) + 7.4, 8, 7, 0.2)
                l_list.stringLT(wk_zip_todoke, (wk_x + 1.95) + 10.0, (wk_y + 5.73) + 7.3, 8, 6, 0.2)
            End If

            wk_zip_todoke = ""
            If dr.Item("print_flg3").ToString = "1" Then
                wk_zip_todoke = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, wk_y + 6.5, 10, 4, 0.45)

                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, (wk_y + 6) + 7.4, 8, 7, 0.2)
                l_list.stringLT(wk_zip_todoke, (wk_x + 1.95) + 10.0, (wk_y + 5.92) + 7.3, 8, 6, 0.2)
            End If

            wk_zip_todoke = ""
            ' The remarks (tekiyo) and the noshi name print on the base copy only, each when its
            ' kbn is "1".
            If dr.Item("tekiyo_print_kbn").ToString = "1" Then
                wk_zip_todoke = cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, wk_y + 6.93, 10, 2.6, 0.6)
            End If

            '熨斗
            wk_zip_todoke = ""
            If dr.Item("nosi_print_kbn").ToString = "1" Then
                wk_zip_todoke = cmn.cmnModule.BlankCheckValue(dr.Item("nosi"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(wk_zip_todoke, wk_x + 1.9, wk_y + 7.53, 10, 2.6, 0.3)
            End If

            ' toiawase is printed and barcoded only when it is not blank; it is kept for the
            ' matching barcode in the top-right block.
            Dim str_toiawase As String = cmn.cmnModule.BlankCheckValue(dr.Item("toiawase"), cmn.cmnModule.TypeS.Str)
            If str_toiawase <> "" Then
                ' A non-blank toiawase must have at least 12 characters for the three Substring
                ' calls; "111111111111" prints as "1111-1111-1111" in three copies.
                l_list.stringLT(str_toiawase.Substring(0, 4) + "-" + str_toiawase.Substring(4, 4) + "-" + str_toiawase.Substring(8, 4), (wk_x + 8.45), wk_y + 1.25, 10, 2.3, 0.5)
                l_list.stringLT(str_toiawase.Substring(0, 4) + "-" + str_toiawase.Substring(4, 4) + "-" + str_toiawase.Substring(8, 4), (wk_x + 8.45), (wk_y + 1.25) + 7.9, 10, 2.3, 0.5)
                l_list.stringLT(str_toiawase.Substring(0, 4) + "-" + str_toiawase.Substring(4, 4) + "-" + str_toiawase.Substring(8, 4), (wk_x + 8.9) + 6.0, (wk_y + 1.3) + 7.9, 10, 2.3, 0.5)

                ' NW7 barcode with "a" start and stop characters around toiawase and no check
                ' digit.
                Dim barstr As New GrapeCity.Win.BarCode.GcBarCode
                barstr.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                barstr.Value = "a" + dr.Item("toiawase").ToString + "a"

                barstr.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Pixel
                barstr.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                barstr.CheckDigit = False

                barstr.MessageFont = New Font("Courier New", 7.0)
                Dim barStrimage As Image = barstr.CreateMetafile()
                ' Drawn in millimetres, 57 mm right and 73 mm down from the label origin plus
                ' margins.
                e.Graphics.DrawImage(barStrimage, (wk_x * 10) + 57 + leftmargin, (wk_y * 10) + 73 + topmargin, 53.0F, 17.3F)
            End If

            ' The reception date prints in two copies when ukedt_print_kbn is "1": the last two
            ' digits of the year, then month and day, each padded.
            If dr.Item("ukedt_print_kbn").ToString = "1" Then
                ' PadLeft(4) before Substring(2, 2) keeps short values from throwing: "5" becomes
                ' "   5" and prints " 5", and a four-digit year prints its last two digits.
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_x + 9.1, wk_y + 1.63, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 9.81, wk_y + 1.63, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 10.4, wk_y + 1.63, 8, 0.4, 0.3)

                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_x + 9.1, (wk_y + 1.65) + 7.9, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 9.81, wk_y + 1.65 + 7.9, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 10.4, wk_y + 1.65 + 7.9, 8, 0.4, 0.3)
            End If

            ' The delivery date needs haitatu_print_kbn "1" and a non-empty kibo_dt. A NULL gives
            ' "" from ToString, which equals Nothing in a VB string comparison, so it is skipped.
            If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                ' Month and day print zero-padded, so a month of 3 prints "03".
                Dim dtuday As Date = Convert.ToDateTime(dr.Item("kibo_dt"))
                l_list.stringLT(dtuday.Month.ToString("00"), wk_x + 8.9, (wk_y + 2.3), 11, 0.5, 0.5)
                l_list.stringLT("月", (wk_x + 9.3), (wk_y + 2.3), 11, 0.5, 0.5)
                l_list.stringLT(dtuday.Day.ToString("00"), (wk_x + 9.7), (wk_y + 2.3), 11, 0.5, 0.5)
                l_list.stringLT("日", (wk_x + 10.1), (wk_y + 2.3), 11, 0.5, 0.5)

                l_list.stringLT(dtuday.Month.ToString("00"), wk_x + 9.15, (wk_y + 2.6) + 7.9, 11, 0.5, 0.5)
                l_list.stringLT("月", (wk_x + 9.55), (wk_y + 2.6) + 7.9, 11, 0.5, 0.5)
                l_list.stringLT(dtuday.Day.ToString("00"), (wk_x + 9.95), (wk_y + 2.6) + 7.9, 11, 0.5, 0.5)
                l_list.stringLT("日", (wk_x + 10.35), (wk_y + 2.6) + 7.9, 11, 0.5, 0.5)
            End If

            ' kibo_jikan maps to time bands: 1–11 gives 午前中, 12–13 prints nothing, 14–15, 16–17,
            ' 18–19 and 20–21 each print their fixed text, and any other number gives 指定なし. A
            ' non-numeric value prints nothing. The samples 10, 20 and 18 fall in the first, fifth
            ' and fourth bands.
            If dr.Item("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr.Item("kibo_jikan").ToString) Then
                    ' Int truncates toward negative infinity, so "14.5" falls in the 14–15 band.
                    Dim tempInt As Object = Int(dr.Item("kibo_jikan").ToString)
                    If tempInt >= 1 AndAlso tempInt <= 11 Then
                        l_list.stringLT("午前中", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("午前中", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    ElseIf tempInt >= 12 AndAlso tempInt <= 13 Then
                    ElseIf tempInt >= 14 AndAlso tempInt <= 15 Then
                        l_list.stringLT("14～16時", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("14～16時", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    ElseIf tempInt >= 16 AndAlso tempInt <= 17 Then
                        l_list.stringLT("16～18時", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("16～18時", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    ElseIf tempInt >= 18 AndAlso tempInt <= 19 Then
                        l_list.stringLT("18～20時", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("18～20時", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    ElseIf tempInt >= 20 AndAlso tempInt <= 21 Then
                        l_list.stringLT("19～21時", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("19～21時", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    Else
                        l_list.stringLT("指定なし", wk_x + 9.0, (wk_y + 3.05), 11, 1.5, 0.4)
                        l_list.stringLT("指定なし", (wk_x + 9.3), (wk_y + 3.63) + 7.9, 11, 1.5, 0.4)
                    End If
                End If
            End If

            ' Convert.ToInt64 rounds the amount to whole units, and "#,##0" adds thousands
            ' separators: 54000 prints "54,000". A NULL makes Convert throw, the Catch swallows
            ' it, and the amount is left blank.
            Try
                l_list.stringRC(Convert.ToInt64(dr.Item("daibiki_amount")).ToString("#,##0"), wk_x + 8.6, (wk_y + 3.75), 2.1, 0.8, 11)
                l_list.stringRC(Convert.ToInt64(dr.Item("daibiki_amount")).ToString("#,##0"), wk_x + 8.6 + 9.3, (wk_y + 1.9) + 7.85, 2.05, 0.8, 11)

            Catch ex As Exception

            End Try
            Try
                ' The tax sits in its own Try, so a NULL tax still leaves the amounts above and
                ' the label text here printed.
                l_list.stringLC("消費税額等 ", wk_x + 8.6 + 9.35, (wk_y + 1.93) + 8.33, 5, 2.1, 0.5)
                l_list.stringRC(Convert.ToInt64(dr.Item("tax")).ToString("#,##0"), wk_x + 8.7 + 8.9, (wk_y + 1.93) + 8.35, 2.3, 0.5, 7)
            Catch ex As Exception
            End Try
            ' Fixed text printed on every label, whatever the row holds.
            l_list.stringLT("現金", wk_x + 7, (wk_y + 4.4), 6, 4.6, 1.5)


            ' For cool_kbn "1" or "2", a filled box is drawn and white text written inside it. Any
            ' other value, including the sample '0', draws no mark.
            Select Case dr.Item("cool_kbn").ToString
                Case "1"                    '冷蔵
                    l_list.wakufill(wk_x + 9.3, wk_y + 0.2, 1.6, 0.8)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷蔵", wk_x + 9.15, wk_y + 0.2, 2, 0.9, 22)
                Case "2"                    '冷凍
                    l_list.wakufill(wk_x + 9.3, wk_y + 0.2, 1.6, 0.8)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷凍", wk_x + 9.15, wk_y + 0.2, 2, 0.9, 22)
            End Select

            ' wakuline receives positions already multiplied by ten, unlike the surrounding l_list
            ' calls, and places the size box 92 and 51 from the label origin.
            l_list.wakuline((wk_x * 10) + 92, (wk_y * 10) + 51, 15, 7, 0.1)

            l_list.stringLT("サ", wk_x + 9.2, wk_y + 5.2, 5, 0.2, 0.2)
            l_list.stringLT("イ", wk_x + 9.2, wk_y + 5.4, 5, 0.2, 0.2)
            l_list.stringLT("ズ", wk_x + 9.2, wk_y + 5.6, 5, 0.2, 0.2)

            ' The presence of b2sizeprint.dll in the application folder switches on printing of
            ' hakosize. The file is checked again for each copy on every label, and the samples
            ' print 140.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                l_list.stringLT(dr.Item("hakosize"), wk_x + 9.5, (wk_y + 5.3), 12, 1, 0.8)
            End If

            strData = ""
            ' lcd prints in two places on the lower part of the label.
            strData = cmn.cmnModule.BlankCheckValue(dr.Item("lcd"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(strData, wk_x + 2.7, wk_y + 8.12, 7, 1, 0.3)
            l_list.stringLT(strData, wk_x + 9.9, (wk_y + 8.4) + 5.2, 7, 1, 0.3)

            ' Fixed contact strings printed on every label, independent of the row.
            l_list.stringLT("0120-01-9625", (wk_x + 5.5), (wk_y + 8.45) + 5.2, 8, 2.2, 0.4)
            l_list.stringLT("TEL. 03-6671-8080", wk_x + 1.6 + 10.0, (wk_y + 8.4) + 5.2, 9, 1.5, 0.3)


            ' The deadline is today plus 29 days, printed as two-digit year with 年, then 月, 日 and
            ' 迄. It comes from the clock at print time, so the same rows printed on different days
            ' show different dates.
            Dim dt As Date = System.DateTime.Today.AddDays(29)
            l_list.stringLT(dt.Year.ToString().Substring(2, 2) + "年" + dt.Month.ToString("00") + "月" + dt.Day.ToString("00") + "日迄", wk_x + 3.3, (wk_y + 7.84), 7, 2.2, 0.4)

            ' The top-right block starts here: a single copy of the recipient, sender, items and
            ' dates at 11.6 units right and above.
            l_list.stringLC("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_tel"), cmn.cmnModule.TypeS.Str), wk_x + 11.6, (wk_y + 0.65), 12, 6.5, 0.5)
            strData = ""
            If cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                strData = ""
            Else
                strData = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            End If
            l_list.stringLC(strData, wk_x + 11.6, wk_y + 1.05, 12, 6.5, 0.5)

            strData = ""
            strData = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("todoke_add2"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(strData, wk_x + 11.6, wk_y + 1.45, 12, 6.5, 1.6)

            strData = ""
            strData = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name2"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(strData, wk_x + 11.6, wk_y + 2.95, 11, 6.5, 0.5)

            strData = ""
            strData = cmn.cmnModule.BlankCheckValue(dr.Item("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case cmn.cmnModule.BlankCheckValue(dr.Item("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    strData = strData + "様"
                Case "002"
                    strData = strData + "御中"
                Case "003"
                    strData = strData + "先生"
                Case Else
                    strData = strData + "様"
            End Select
            l_list.stringLT(strData, wk_x + 11.6, wk_y + 3.45, 12, 6.5, 0.5)

            '依頼主
            strData = ""
            ' Sender selection follows the same rules as the lower copies: matching ids use
            ' irai_print_kbn, and differing ids always print the requester.
            If (dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString) Then
                Select Case dr.Item("irai_print_kbn").ToString
                    Case "1"
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 12.07, wk_y + 3.93, 11, 2.2, 0.5)

                        If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            strData = ""
                        Else
                            strData = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        l_list.stringLT(strData, wk_x + 15.77, wk_y + 3.93, 11, 1.2, 0.5)

                        strData = ""
                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.23, 11, 6, 0.7)

                        strData = ""
                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.93, 11, 6, 0.4)

                        strData = ""
                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                        Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                            Case "001"
                                strData = strData + "様"
                            Case "002"
                                strData = strData + "御中"
                            Case "003"
                                strData = strData + "先生"
                            Case Else
                                strData = strData + "様"
                        End Select
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 5.33, 11, 6, 0.4)

                    ' The company master is the sender here as well, with daihyo_name and no
                    ' honorific.
                    Case "2"
                        l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("company_tel"), cmn.cmnModule.TypeS.Str), wk_x + 12.05, wk_y + 3.93, 11, 2.2, 0.5)

                        If cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                            strData = ""
                        Else
                            strData = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("company_zip"), cmn.cmnModule.TypeS.Str), 4)
                        End If
                        l_list.stringLT(strData, wk_x + 15.77, wk_y + 3.93, 11, 1.2, 0.5)

                        strData = ""
                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("company_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("company_add2"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.23, 11, 6, 0.7)

                        strData = ""
                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str)
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.93, 11, 6, 0.4)

                        strData = cmn.cmnModule.BlankCheckValue(dr.Item("daihyo_name"), cmn.cmnModule.TypeS.Str) + " "
                        l_list.stringLT(strData, wk_x + 12.07, wk_y + 5.33, 11, 6, 0.4)
                End Select
            Else
                l_list.stringLT("TEL." + cmn.cmnModule.BlankCheckValue(dr.Item("irai_tel"), cmn.cmnModule.TypeS.Str), wk_x + 12.07, wk_y + 3.93, 11, 2.2, 0.5)

                If cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str) = "" Then
                    strData = ""
                Else
                    strData = "〒" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 1, 3) + "-" + Mid(cmn.cmnModule.BlankCheckValue(dr.Item("irai_zip"), cmn.cmnModule.TypeS.Str), 4)
                End If
                l_list.stringLT(strData, wk_x + 15.77, wk_y + 3.93, 11, 1.2, 0.5)

                strData = ""
                strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + cmn.cmnModule.BlankCheckValue(dr.Item("irai_add2"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.23, 11, 6, 0.7)

                strData = ""
                strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name2"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 4.93, 11, 6, 0.4)

                strData = ""
                strData = cmn.cmnModule.BlankCheckValue(dr.Item("irai_name"), cmn.cmnModule.TypeS.Str) + " "
                Select Case cmn.cmnModule.BlankCheckValue(dr.Item("irai_keisyo"), cmn.cmnModule.TypeS.Str)
                    Case "001"
                        strData = strData + "様"
                    Case "002"
                        strData = strData + "御中"
                    Case "003"
                        strData = strData + "先生"
                    Case Else
                        strData = strData + "様"
                End Select
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 5.33, 11, 6, 0.4)
            End If

            strData = ""
            ' Item lines in the top-right block use font size 8 and the same print_flg and
            ' zero-quantity rules.
            If dr.Item("print_flg1").ToString = "1" Then
                strData = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 5.7, 8, 5.6, 0.25)
            End If

            strData = ""
            If dr.Item("print_flg2").ToString = "1" Then
                strData = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 5.94, 8, 5.6, 0.25)
            End If
            strData = ""
            If dr.Item("print_flg3").ToString = "1" Then
                strData = cmn.cmnModule.BlankCheckValue(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " + cmn.cmnModule.BlankCheckValue(dr.Item("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 6.19, 8, 5.6, 0.25)
            End If
            strData = ""
            ' Remarks and noshi also print in this block, each under its own kbn.
            If dr.Item("tekiyo_print_kbn").ToString = "1" Then
                strData = cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 6.45, 8, 5.6, 0.3)
            End If
            strData = ""
            If dr.Item("nosi_print_kbn").ToString = "1" Then
                strData = cmn.cmnModule.BlankCheckValue(dr.Item("nosi"), cmn.cmnModule.TypeS.Str)
                l_list.stringLT(strData, wk_x + 12.07, wk_y + 6.75, 8, 5.6, 0.3)
            End If


            '問合せ番号バーコード
            If str_toiawase <> "" Then
                ' The second toiawase barcode uses "b" start and stop characters and sets
                ' MessageVal to toiawase. It is drawn 151 mm right and 73 mm down from the label
                ' origin.
                l_list.stringLC(str_toiawase.Substring(0, 4) + "-" + str_toiawase.Substring(4, 4) + "-" + str_toiawase.Substring(8, 4), wk_x + 17.6, wk_y + 0.2, 10, 2.3, 0.5)
                Dim barstr As New GrapeCity.Win.BarCode.GcBarCode
                barstr.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7

                barstr.Value = "b" + dr.Item("toiawase").ToString + "b"

                barstr.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Pixel
                barstr.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3)
                barstr.CheckDigit = False

                barstr.MessageFont = New Font("Courier New", 7.0)
                barstr.MessageVal = dr.Item("toiawase").ToString
                Dim barStrimage As Image = barstr.CreateMetafile()
                e.Graphics.DrawImage(barStrimage, (wk_x * 10) + 151 + leftmargin, (wk_y * 10) + 73 + topmargin, 53.0F, 17.3F)

            End If

            ' The reception date is repeated once here, padded the same way as above.
            If dr.Item("ukedt_print_kbn").ToString = "1" Then
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_yy"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), wk_x + 18.2, wk_y + 0.5, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_mm"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 18.9, wk_y + 0.5, 8, 0.4, 0.3)
                l_list.stringLT(cmn.cmnModule.BlankCheckValue(dr.Item("ukedt_dd"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(2, " "c), wk_x + 19.5, wk_y + 0.5, 8, 0.4, 0.3)
            End If

            ' The delivery date is repeated once here, under the same NULL and flag checks.
            If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                Dim dtuday As Date = Convert.ToDateTime(dr.Item("kibo_dt"))
                l_list.stringLT(dtuday.Month.ToString("00"), wk_x + 18.3, (wk_y + 1.45), 11, 0.5, 0.5)
                l_list.stringLT("月", wk_x + 18.7, (wk_y + 1.45), 11, 0.5, 0.5)
                l_list.stringLT(dtuday.Day.ToString("00"), wk_x + 19.1, (wk_y + 1.45), 11, 0.5, 0.5)
                l_list.stringLT("日", wk_x + 19.5, (wk_y + 1.45), 11, 0.5, 0.5)
            End If

            ' Same time bands as above, drawn centred in a single cell.
            If dr.Item("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr.Item("kibo_jikan").ToString) Then
                    Dim tempInt As Object = Int(dr.Item("kibo_jikan").ToString)
                    If tempInt >= 1 AndAlso tempInt <= 11 Then
                        l_list.stringCC("午前中", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    ElseIf tempInt >= 12 AndAlso tempInt <= 13 Then
                    ElseIf tempInt >= 14 AndAlso tempInt <= 15 Then
                        l_list.stringCC("14～16時", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    ElseIf tempInt >= 16 AndAlso tempInt <= 17 Then
                        l_list.stringCC("16～18時", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    ElseIf tempInt >= 18 AndAlso tempInt <= 19 Then
                        l_list.stringCC("18～20時", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    ElseIf tempInt >= 20 AndAlso tempInt <= 21 Then
                        l_list.stringCC("19～21時", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    Else
                        l_list.stringCC("指定なし", wk_x + 18.3, (wk_y + 2.45), 1.7, 0.4, 10)
                    End If
                End If
            End If
            ' 1.冷蔵 2.冷凍
            Select Case dr.Item("cool_kbn").ToString
                ' Each cool mark is drawn twice here: once in the lower-left area at 9.8/12.3 and
                ' once in the top-right block at 18.8/3.3.
                Case "1"                    '冷蔵
                    l_list.wakufill(wk_x + 9.8, wk_y + 12.3, 1.1, 0.5)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷蔵", wk_x + 9.7, wk_y + 12.3, 1.3, 0.6, 12)
                    l_list.wakufill(wk_x + 18.8, wk_y + 3.3, 1.1, 0.5)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷蔵", wk_x + 18.7, wk_y + 3.3, 1.3, 0.6, 12)
                Case "2"                    '冷凍
                    l_list.wakufill(wk_x + 9.8, wk_y + 12.3, 1.1, 0.5)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷凍", wk_x + 9.7, wk_y + 12.3, 1.3, 0.6, 12)
                    l_list.wakufill(wk_x + 18.8, wk_y + 3.3, 1.1, 0.5)
                    l_list.setbrushColor(Brushes.White)
                    l_list.stringCC("冷凍", wk_x + 18.7, wk_y + 3.3, 1.3, 0.6, 12)
            End Select

            ' A second size box sits 185 and 43 from the label origin, with the same
            ' b2sizeprint.dll switch below.
            l_list.wakuline((wk_x * 10) + 185, (wk_y * 10) + 43, 15, 7, 0.1)
            l_list.stringLT("サ", wk_x + 18.6, (wk_y + 4.4), 5, 0.2, 0.2)
            l_list.stringLT("イ", wk_x + 18.6, (wk_y + 4.6), 5, 0.2, 0.2)
            l_list.stringLT("ズ", wk_x + 18.6, (wk_y + 4.8), 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                l_list.stringLT(dr.Item("hakosize"), wk_x + 18.9, (wk_y + 4.5), 12, 1, 0.8)
            End If
            strData = ""
            ' lcd prints once more in the top-right area, together with the fixed contact string
            ' below.
            strData = cmn.cmnModule.BlankCheckValue(dr.Item("lcd"), cmn.cmnModule.TypeS.Str)
            l_list.stringLT(strData, wk_x + 12.9, wk_y + 7.45, 7, 1, 0.3)

            l_list.stringLT("0120-01-9625", (wk_x + 11.9), (wk_y + 8), 8, 2.2, 0.4)

            ' Every fixprintdata entry is drawn on every label, offset by wk_x and wk_y. The
            ' per-entry Try skips a malformed entry and keeps drawing the rest.
            Try
                If fixprintdata.Count > 0 Then
                    For Each line In fixprintdata
                        Dim x, y, x1, y1, wid As Decimal
                        x = 0
                        y = 0
                        x1 = 0
                        y1 = 0
                        ' syurui is uppercased, so "line" and "Line" both match. Unknown types are
                        ' ignored.
                        Select Case line(7).ToUpper
                            ' LINE draws from x, y to x1, y1 with width wid. Example: y "1" on the
                            ' second label becomes 1 + 15.3 = 16.3.
                            Case "LINE"
                                Try
                                    x = Convert.ToDecimal(line(1))
                                    x += wk_x
                                    x1 = Convert.ToDecimal(line(3))
                                    x1 += wk_x
                                    y = Convert.ToDecimal(line(2))
                                    y += wk_y
                                    y1 = Convert.ToDecimal(line(4))
                                    y1 += wk_y
                                    wid = Convert.ToDouble(line(5))
                                    l_list.line(x, y, x1, y1, wid)
                                Catch ex As Exception
                                End Try
                            ' PIE passes the same five fields to l_list.pie.
                            Case "PIE"
                                Try
                                    x = Convert.ToDecimal(line(1))
                                    x += wk_x
                                    x1 = Convert.ToDecimal(line(3))
                                    x1 += wk_x
                                    y = Convert.ToDecimal(line(2))
                                    y += wk_y
                                    y1 = Convert.ToDecimal(line(4))
                                    y1 += wk_y
                                    wid = Convert.ToDouble(line(5))
                                    l_list.pie(x, y, x1, y1, wid)
                                Catch ex As Exception
                                End Try
                            ' MOJI writes moji at x, y with font size mojisize. When wid is blank,
                            ' width and height are passed as 0; otherwise wid and heig are passed.
                            Case "MOJI"
                                Try
                                    x = Convert.ToDecimal(line(1))
                                    x += wk_x
                                    y = Convert.ToDecimal(line(2))
                                    y += wk_y
                                    If line(5) = "" Then
                                        l_list.stringLT(line(8), x, y, Convert.ToDecimal(line(9)), 0, 0)
                                    Else
                                        l_list.stringLT(line(8), x, y, Convert.ToDecimal(line(9)), line(5), line(6))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try
            ' wk_y advances only while another label fits: after the first label it becomes 0.5 +
            ' 14.8 = 15.3, and after the second it stays as it is.
            line_count += 1
            If line_count <= wk_gindex Then
                wk_y += labelW
            End If
            ' key moves in step with index, so it always names the next row to draw, including
            ' across pages.
            key += 1
        Next

        ' Rows remain, so another page follows.
        If key <= ds.Tables(0).Rows.Count - 1 Then

            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                ' During the first run the next page's start row is recorded; this is what the
                ' FromPage jump reads later.
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' When printing rather than previewing with a page range chosen, the job stops
                ' once the next page number passes ToPage. For example, with ToPage 3, il_page
                ' becomes 4 after page 3 and everything is reset for the next run.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Printing continues within the range, and printStart is cleared so the
                    ' FromPage jump is not repeated on later pages.
                    printStart = False
                Else
                    ' Stopping at ToPage resets the run state like the end-of-data branch but
                    ' leaves pagePreViewFlg as it is.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True

                End If
            End If
        Else
            ' The last row has been drawn, so the run ends and key, il_page and printStart are
            ' reset for the next run.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1                 '帳票を連続で印刷できるようにする。
            ' From here on, runs honour the printer's ToPage and stop adding to pageStartKey.
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub
End Class
