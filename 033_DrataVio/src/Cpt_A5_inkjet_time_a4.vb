' Prints delivery slips two to an A4 page, with the slip frame, barcodes and time-slot images
' drawn as pictures and the text placed through cmn.c_listdraw. ue_query must run first. It fills
' the dataset with either two fixed sample rows or the current login's queued KronekoB2 rows, and
' it loads optional fixed overlay items from an XML file. PrintDocument.PrintPage then consumes
' those rows in order. The key, il_page, pageStartKey, pagePreViewFlg and printStart fields are
' shared between calls and carry the position across pages and across a preview run followed by a
' real print. A preview pass records the row each page starts on, so a later print with a FromPage
' range can jump straight to that row.
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cmn.modMSSSql
Public Class Cpt_A5_inkjet_time_a4
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Holds the query result; PrintPage reads only Tables(0), so ue_query must have filled it
    ''' before the document is printed.
    ''' </summary>
    Dim ds As New DataSet 'テーブル
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. It survives between PrintPage calls so each
    ''' page continues where the last stopped, and it is reset to 0 when a job ends.
    ''' </summary>
    Public key As Integer 'レコードデータの指し示し
    ''' <summary>
    ''' Number of the page currently being produced; it is advanced after each page that has more
    ''' rows to follow and reset to 1 at the end of a job.
    ''' </summary>
    Public il_page As Integer 'ページ番号
    ''' <summary>
    ''' Set to 1 at the start of every page and only holds the real page count once a job has
    ''' finished.
    ''' </summary>
    Public il_totalpage As Integer 'ページ番号
    Public ag_status As Boolean = True


    ''' <summary>
    ''' Row index each page starts on, recorded only while pagePreViewFlg is True: element n is the
    ''' first row of page n+1. For example, five rows give 0, 2, 4.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until the first complete run through the rows; while True, page start rows are recorded
    ''' in pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only for the first page of a job, so the FromPage jump in PrintPage happens once and
    ''' not on every page.
    ''' </summary>
    Dim printStart As Boolean = True 'FromPage
    Dim startno As Integer

    ''' <summary>
    ''' Offset in millimetres, added directly to image positions and divided by 10 for the
    ''' lc_listdraw calls; set by ue_query.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Overlay items loaded by ue_query, each a 10-element string array (prtno, x, y, x1, y1, wid,
    ''' heig, syurui, moji, mojisize) that is redrawn on every slip.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
#Region " コンポーネント デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first so that InitializeComponent creates pd before
        ' the component is added to the container.
        MyClass.New()

        'Windows.Forms クラス作成フォーマット サポートに必要です。
        If (container IsNot Nothing) Then
            ' Registering with the container lets the container dispose this component along with
            ' itself.
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントはコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only managed disposal (disposing True) releases the designer container; the base
            ' Dispose runs in Finally so it happens even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは、コンポーネント デザイナで必要です。
    '      コード エディタを使用して変更できます。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' WithEvents lets pd_PrintPage be bound to this PrintDocument through its Handles clause.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

#End Region

    ''' <summary>
    ''' Loads the rows to print into ds and the fixed overlay items into fixprintdata, and stores
    ''' the margins for pd_PrintPage. When test_flg is True, the query returns sample values joined
    ''' to the current company, so a layout can be printed without queued data. A failed select
    ''' leaves the method early and skips the overlay load.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)

        ' The margins are kept in fields because pd_PrintPage uses them on every page rather than
        ' receiving them as parameters.
        leftmargin = leftm
        topmargin = topm

        Dim SQLtxt As String = ""

        'レコードすべてのデータを読み込む
        ds.Clear()

        ' Sample mode: two UNION ALL branches each produce one row from m_company for the current
        ' company. If that company row is missing, the result is empty.
        If test_flg = True Then

            ' Every column the print handler reads is supplied here as a literal, so the layout
            ' can be checked with maximum-width values. Only the company columns come from the
            ' table.
            SQLtxt = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine
            SQLtxt &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbNewLine
            SQLtxt &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            SQLtxt &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            SQLtxt &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbNewLine
            SQLtxt &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            SQLtxt &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            SQLtxt &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLtxt &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbNewLine
            SQLtxt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbNewLine
            SQLtxt &= " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal.
            SQLtxt &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            ' The second sample row is identical except that kibo_jikan is 17 instead of 10, so
            ' one sample page shows both time-slot images (10 falls in the 1–11 range, 17 in the
            ' 12–21 range).
            SQLtxt &= "UNION ALL " & vbNewLine
            SQLtxt &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine
            SQLtxt &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbNewLine
            SQLtxt &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            SQLtxt &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            SQLtxt &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            SQLtxt &= "getdate() kibo_dt, 17 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbNewLine
            SQLtxt &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            SQLtxt &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            SQLtxt &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            SQLtxt &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbNewLine
            SQLtxt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbNewLine
            SQLtxt &= " From m_company "
            SQLtxt &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else


            ' Live mode: one row per queued KronekoB2 entry, with the sender taken from Buy, the
            ' recipient and products from Buy_detail, and the company block added to every row.
            SQLtxt = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbNewLine
            SQLtxt &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbNewLine
            SQLtxt &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbNewLine
            SQLtxt &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbNewLine
            SQLtxt &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbNewLine
            SQLtxt &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbNewLine
            ' The two address parts are joined, with ISNULL turning a missing part into an empty
            ' string so one null part does not null the whole address.
            SQLtxt &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbNewLine
            SQLtxt &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbNewLine
            SQLtxt &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbNewLine
            SQLtxt &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbNewLine
            SQLtxt &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbNewLine
            SQLtxt &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbNewLine
            SQLtxt &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbNewLine
            ' For each product, a non-empty okuri_print text from m_syohin replaces the detail's
            ' product name. print_flg1 has no ISNULL, so an unmatched product 1 yields null, whose
            ' ToString is "" and therefore never equals "1" in the print checks.
            SQLtxt &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbNewLine
            SQLtxt &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbNewLine
            SQLtxt &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbNewLine
            SQLtxt &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbNewLine
            SQLtxt &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbNewLine
            ' coolreito_reizokbn defaults to 0 when null, and yprisize is returned under the name
            ' hakosize that the size printing reads.
            SQLtxt &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbNewLine
            ' LEFT OUTER JOINs keep every KronekoB2 row even if Buy, Buy_detail or the masters
            ' have no match; the missing columns come back null.
            SQLtxt &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbNewLine
            SQLtxt &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbNewLine
            SQLtxt &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbNewLine
            SQLtxt &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbNewLine
            ' row_no picks the single detail line that the queued entry refers to, so each
            ' KronekoB2 row yields at most one slip row.
            SQLtxt &= "KronekoB2.row_no = Buy_detail.row_no " & vbNewLine
            SQLtxt &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbNewLine
            SQLtxt &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbNewLine
            SQLtxt &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbNewLine
            SQLtxt &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbNewLine
            SQLtxt &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbNewLine
            SQLtxt &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbNewLine
            SQLtxt &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbNewLine
            ' m_company is cross-joined via the comma and then narrowed to one company in WHERE,
            ' which copies that company's columns onto every row.
            SQLtxt &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbNewLine
            ' Only rows queued under the current SQL Server login (SYSTEM_USER) and the current
            ' gs_dentype are printed; quotes in gs_dentype are doubled as well.
            SQLtxt &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbNewLine
            SQLtxt &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
            ' auto_no fixes the row order, and therefore which rows land on which page; the
            ' indexes stored in pageStartKey depend on this order staying the same between preview
            ' and print.
            SQLtxt &= "ORDER BY KronekoB2.auto_no"

        End If

        ' When the select fails, the overlay file is not read and fixprintdata keeps whatever it
        ' held before.
        If cmn.modMSSSql.MySqlSelect(SQLtxt, ds, True) = False Then
            Exit Sub
        End If

        ' Any error while reading the overlay XML is swallowed, so printing continues with
        ' whatever fixprintdata contains at that point.
        Try
            ' A company-specific file fixb2print-<company>.xml in the application folder takes
            ' precedence; the generic fixb2print.xml is read only when it is absent. When neither
            ' exists, fixprintdata is not cleared.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print-" & ClsGloval.gs_company & ".xml") = True Then
                '固定印刷データファイルあり

                fixprintdata.Clear()

                Dim ds_fix As New DataSet
                ds_fix = New DataSet
                ' ReadXml infers the table layout from the file; only the first table is used
                ' below.
                ds_fix.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print-" & ClsGloval.gs_company & ".xml")


                If ds_fix.Tables.Count > 0 Then
                    For Each Dr As DataRow In ds_fix.Tables(0).Rows
                        ' Only entries whose prtno is "239" belong to this slip layout; other
                        ' entries in the same file are ignored.
                        If BlankCheckValue(Dr("prtno"), TypeS.Str).ToString = "239" Then
                            Dim dt As String()
                            ' The array's positions are fixed: the drawing loop in pd_PrintPage
                            ' reads syurui from index 7, the text from 8, its size from 9, and
                            ' coordinates from 1–6.
                            dt = Array.CreateInstance(GetType(String), 10)
                            dt(0) = BlankCheckValue(Dr("prtno"), TypeS.Str).ToString
                            dt(1) = BlankCheckValue(Dr("x"), TypeS.Str).ToString
                            dt(2) = BlankCheckValue(Dr("y"), TypeS.Str).ToString
                            dt(3) = BlankCheckValue(Dr("x1"), TypeS.Str).ToString
                            dt(4) = BlankCheckValue(Dr("y1"), TypeS.Str).ToString
                            dt(5) = BlankCheckValue(Dr("wid"), TypeS.Str).ToString
                            dt(6) = BlankCheckValue(Dr("heig"), TypeS.Str).ToString
                            dt(7) = BlankCheckValue(Dr("syurui"), TypeS.Str).ToString
                            dt(8) = BlankCheckValue(Dr("moji"), TypeS.Str).ToString
                            dt(9) = BlankCheckValue(Dr("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(dt)
                        End If

                    Next
                End If
                ds_fix.Dispose()
            Else
                ' Fallback file shared by all companies, read with exactly the same filtering and
                ' field layout as the company file above.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml") = True Then
                    '固定印刷データファイルあり

                    fixprintdata.Clear()

                    Dim ds_fix As New DataSet
                    ds_fix = New DataSet
                    ds_fix.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml")


                    If ds_fix.Tables.Count > 0 Then
                        For Each Dr As DataRow In ds_fix.Tables(0).Rows
                            If BlankCheckValue(Dr("prtno"), TypeS.Str).ToString = "239" Then
                                Dim dt As String()
                                dt = Array.CreateInstance(GetType(String), 10)
                                dt(0) = BlankCheckValue(Dr("prtno"), TypeS.Str).ToString
                                dt(1) = BlankCheckValue(Dr("x"), TypeS.Str).ToString
                                dt(2) = BlankCheckValue(Dr("y"), TypeS.Str).ToString
                                dt(3) = BlankCheckValue(Dr("x1"), TypeS.Str).ToString
                                dt(4) = BlankCheckValue(Dr("y1"), TypeS.Str).ToString
                                dt(5) = BlankCheckValue(Dr("wid"), TypeS.Str).ToString
                                dt(6) = BlankCheckValue(Dr("heig"), TypeS.Str).ToString
                                dt(7) = BlankCheckValue(Dr("syurui"), TypeS.Str).ToString
                                dt(8) = BlankCheckValue(Dr("moji"), TypeS.Str).ToString
                                dt(9) = BlankCheckValue(Dr("mojisize"), TypeS.Str).ToString
                                fixprintdata.Add(dt)
                            End If

                        Next
                    End If
                    ds_fix.Dispose()
                End If

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Draws one printed page of up to two slips, each with a left and a right half that repeat the
    ''' recipient, sender, products, tracking number, dates, time slot and size. It starts at row
    ''' key and stops either when the page holds two slips or when the rows run out, then sets
    ''' HasMorePages. Purchase dates take the last two digits of ukedt_yy after left-padding to 4
    ''' characters, and month and day are padded to 2 with spaces. For example, a year value "5"
    ''' becomes "   5" and then " 5".
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _
    pd.PrintPage
        ' On the first page of a recording run, row 0 is stored as the start of page 1 so that
        ' pageStartKey(n-1) always gives page n's first row.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        'キーは印刷はじめ
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            ' When printing a page range that starts after page 1, jump to the first row of
            ' FromPage as recorded in pageStartKey. For example, with starts 0, 2, 4, FromPage 3
            ' sets key to 4. This needs a prior recording run; otherwise the index does not exist.
            Dim fromPageCnt As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(fromPageCnt - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Millimetres are used so that the direct DrawImage sizes, such as 210 × 148 for the
        ' frame, are in mm.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim lc_listdraw As New cmn.c_listdraw
        lc_listdraw.list = e
        Dim fName As String = "ＭＳ ゴシック"
        ' The OKURIJOU/okuri_font INI entry overrides the font; an empty value falls back to the
        ' default again.
        cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", fName)
        If fName = "" Then fName = "ＭＳ ゴシック"
        lc_listdraw.SetFontType(fName)

        '0:確認印刷なし 1:確認印刷付
        Dim s_Menu_visible As String = ""
        cmn.cmnModule.GetIniFile("OKURIJOU", "kakunin", s_Menu_visible)

        Dim mes As String = ""
        Dim kanri As String = ""

        Dim curx_base As Decimal
        Dim cury_base As Decimal

        ' cury_base is loaded from leftmargin and curx_base from topmargin, so setmargin receives
        ' leftmargin/10 as its first argument and topmargin/10 as its second.
        curx_base = topmargin
        cury_base = leftmargin

        ' lc_listdraw coordinates are in units of 10 mm here. Direct DrawImage positions multiply
        ' the same work coordinates by 10, and the millimetre margins are divided by 10 before
        ' being passed to setmargin.
        curx_base = curx_base / 10
        cury_base = cury_base / 10
        lc_listdraw.setmargin(cury_base, curx_base)

        Dim l_y_base As Decimal = 21.0
        ' Vertical step between the two slips, in the same tens-of-millimetres units. 14.8 × 10 =
        ' 148 mm, which matches the frame image height.
        Dim t_y_base As Decimal = 14.8 '次の伝票までのY座標

        ' Starting vertical offset of the first slip. With the −4 mm in the frame DrawImage, the
        ' first frame's top lands at topmargin + 1 mm and the second at topmargin + 149 mm.
        Dim l_haba As Decimal = 0.5

        Dim curx_hasu As Decimal = 0
        '1ページの伝票枚数
        Dim maxpage = 2

        ' The horizontal work offset stays 0 for both slips; only the vertical offset changes
        ' between the at most two (maxpage) slips on a page.
        Dim curx_base_work As Decimal = curx_hasu
        Dim cury_base_work As Decimal = l_haba

        ' Reset on every page; the real total is written only when the job ends.
        il_totalpage = 1

        Dim i As Integer = 0
        Dim cnt As Integer = 1
        Dim It As DataRow

        ' Runs from the saved key to the last row. key is advanced in step with i for every slip
        ' drawn, so after an Exit For it points at the first row not yet printed.
        For i = key To ds.Tables(0).Rows.Count - 1
            It = ds.Tables(0).Rows(i)

            ' cnt counts slips on this page. The third row reached fails this test and leaves the
            ' loop without advancing key.
            If cnt <= maxpage Then

                ' The pre-printed slip frame image is drawn first, so all later text and barcodes
                ' sit on top of it.
                e.Graphics.DrawImage( _
                    My.Resources.FrameTimeInkjetPrint, _
                    (curx_base_work * 10) + leftmargin, _
                    (cury_base_work * 10) + topmargin - 4, _
                    210, 148)

                ' siwake_cd must be at least 7 characters when non-empty, because characters 2–7
                ' are taken with Substring(1, 6). For example, "1234567" gives "234567".
                Dim s_siwake As String
                If BlankCheckValue(It.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                    s_siwake = ""
                Else
                    s_siwake = It.Item("siwake_cd").ToString.Substring(1, 6)
                End If

                ' The sorting-code block (yellow background, NW7 barcode, and dashed text) appears
                ' only when a code is present.
                If s_siwake <> "" Then
                    lc_listdraw.setbrushColor(Brushes.Yellow)
                    lc_listdraw.wakufill(curx_base_work + 5.0, cury_base_work, 3.9, 0.95)

                    ' The barcode is built in millimetres at 44 × 12.3 with a check digit and no
                    ' human-readable text, and then drawn as a metafile at the same size.
                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                    bc.CheckDigit = True
                    bc.Message = False 'Character
                    ' The exact six characters "XXXXXX" produce barcode value "00". Any other code
                    ' is wrapped in "0" characters, so "234567" becomes "02345670".
                    If s_siwake = "XXXXXX" Then
                        bc.Value = "00"
                    Else
                        bc.Value = "0" & s_siwake & "0"
                    End If

                    ' CreateMetafile returns a new image that is disposed right after drawing,
                    ' together with the barcode object.
                    Dim img As Image = bc.CreateMetafile
                    e.Graphics.DrawImage( _
                        img, _
                        (curx_base_work * 10) + leftmargin + 7, _
                        CSng((cury_base_work * 10) + topmargin) - 1, _
                        44, 12.3F)
                    img.Dispose()
                    bc.Dispose()

                    ' The six characters are printed as three pairs, so "234567" becomes
                    ' "23-45-67".
                    Dim s1 = s_siwake.Substring(0, 2)
                    Dim s2 = s_siwake.Substring(2, 2)
                    Dim s3 = s_siwake.Substring(4, 2)
                    lc_listdraw.stringLT(s1 & "-" & s2 & "-" & s3,
                        curx_base_work + 5.0, cury_base_work, 26, 3.8, 1.2)
                    lc_listdraw.line(curx_base_work + 5.1, cury_base_work + 0.9, curx_base_work + 4.2 + 4.7, cury_base_work + 0.9, 0.5)

                End If

                '▼送り先TEL
                mes = ""
                ' The left half of the slip starts here, with the recipient's telephone, postcode,
                ' address, company and name.
                lc_listdraw.stringLT("TEL." + BlankCheckValue(It.Item("todoke_tel"), TypeS.Str), _
                    curx_base_work + 1.6, cury_base_work + 1.2, 9.5, 3.5, 0.5)

                '送り先郵便
                If BlankCheckValue(It.Item("todoke_zip"), TypeS.Str) = "" Then
                    mes = ""
                Else
                    ' Postcodes are split after the third character, so "1234567" becomes
                    ' "〒123-4567". An empty postcode prints nothing.
                    mes = "〒" & Mid(BlankCheckValue(It.Item("todoke_zip"), TypeS.Str), 1, 3) _
                        & "-" & Mid(BlankCheckValue(It.Item("todoke_zip"), TypeS.Str), 4)
                End If
                lc_listdraw.stringLT(mes, _
                    curx_base_work + 4.8, cury_base_work + 1.2, 9.5, 2, 0.5)

                '▼送り先住所等
                mes = BlankCheckValue(It.Item("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(It.Item("todoke_add2"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 1.6, cury_base_work + 1.6, 12, 5.5, 0.8)

                '▼送り先会社
                mes = BlankCheckValue(It.Item("todoke_name2"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 1.6, cury_base_work + 2.6, 11, 5.5, 0.5)

                '▼送り先名前
                mes = BlankCheckValue(It.Item("todoke_name"), TypeS.Str) + " "

                '▼敬称求める
                Select Case BlankCheckValue(It.Item("todoke_keisyo"), TypeS.Str)
                    ' Honorific by code: "002" appends 御中, "003" appends 先生, and "001" or any
                    ' other value appends 様.
                    Case "001"
                        mes = mes & "様"
                    Case "002"
                        mes = mes & "御中"
                    Case "003"
                        mes = mes & "先生"
                    Case Else
                        mes = mes & "様"
                End Select

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 1.6, cury_base_work + 3.1, 12, 6, 0.7)

                '▼ご依頼主
                mes = ""
                ' When the sender and recipient are the same customer, irai_print_kbn decides the
                ' sender block: "1" prints the customer's own details, "2" prints the company's,
                ' and any other value leaves the block empty. When they differ, the customer's
                ' details are always printed.
                If It.Item("irai_id").ToString = It.Item("todoke_id").ToString Then
                    Select Case It.Item("irai_print_kbn").ToString
                        Case "1"
                            lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("irai_tel"), TypeS.Str)), _
                                curx_base_work + 1.6, cury_base_work + 3.75, 11, 2.2, 0.3)
                            '　郵便番号
                            If BlankCheckValue(It.Item("irai_zip"), TypeS.Str) = "" Then
                                mes = ""
                            Else
                                mes = "〒" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 1, 3) _
                                    & "-" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 4)
                            End If
                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 5.1, cury_base_work + 3.75, 11, 1.2, 0.3)
                            '　依頼主―住所

                            mes = BlankCheckValue(It.Item("irai_add1"), TypeS.Str)

                            If BlankCheckValue(It.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                                mes = mes + vbNewLine + BlankCheckValue(It.Item("irai_add2"), TypeS.Str)
                            End If

                            ' Without a second name line, the address is drawn with a larger final
                            ' argument (0.9 instead of 0.6), using the space the company line
                            ' would have taken.
                            If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.05, 11, 5, 0.6)
                            Else
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.05, 11, 5, 0.9)
                            End If

                            '２行目　依頼社名
                            mes = BlankCheckValue(It.Item("irai_name2"), TypeS.Str)
                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 1.6, cury_base_work + 4.65, 11, 5, 0.3)

                            '３行目　依頼主
                            mes = BlankCheckValue(It.Item("irai_name"), TypeS.Str) + " "

                            Select Case BlankCheckValue(It.Item("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    mes = mes & "様"
                                Case "002"
                                    mes = mes & "御中"
                                Case "003"
                                    mes = mes & "先生"
                                Case Else
                                    mes = mes & "様"
                            End Select

                            If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                            Else
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                            End If

                        ' The company's details are used as the sender: company_name takes the
                        ' second-line slot, and daihyo_name the name slot without an honorific.
                        Case "2" '当社から
                            lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("company_tel"), TypeS.Str)), _
                                curx_base_work + 1.6, cury_base_work + 3.75, 11, 2.2, 0.3)
                            '　郵便番号
                            If BlankCheckValue(It.Item("company_zip"), TypeS.Str) = "" Then
                                mes = ""
                            Else
                                mes = "〒" & Mid(BlankCheckValue(It.Item("company_zip"), TypeS.Str), 1, 3) _
                                    & "-" & Mid(BlankCheckValue(It.Item("company_zip"), TypeS.Str), 4)
                            End If
                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 5.1, cury_base_work + 3.75, 11, 1.2, 0.3)
                            '　依頼主―住所

                            mes = BlankCheckValue(It.Item("company_add1"), TypeS.Str)

                            If BlankCheckValue(It.Item("company_add2"), TypeS.Str).ToString <> "" Then
                                mes = mes + vbNewLine + BlankCheckValue(It.Item("company_add2"), TypeS.Str)
                            End If

                            If BlankCheckValue(It.Item("company_name"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.04, 11, 5, 0.6)
                            Else
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.05, 11, 5, 0.9)
                            End If

                            '２行目　依頼社名
                            mes = BlankCheckValue(It.Item("company_name"), TypeS.Str)
                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 1.6, cury_base_work + 4.65, 11, 5, 0.3)

                            '３行目　依頼主
                            mes = BlankCheckValue(It.Item("daihyo_name"), TypeS.Str) + " "

                            If BlankCheckValue(It.Item("company_name"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                            Else
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                            End If

                    End Select
                Else
                    ' The sender differs from the recipient here, so irai_print_kbn is not
                    ' consulted and the customer's own sender details are printed.
                    lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("irai_tel"), TypeS.Str)), _
                        curx_base_work + 1.6, cury_base_work + 3.75, 11, 2.2, 0.3)
                    '　郵便番号
                    If BlankCheckValue(It.Item("irai_zip"), TypeS.Str) = "" Then
                        mes = ""
                    Else
                        mes = "〒" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 1, 3) _
                            & "-" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 4)
                    End If
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 5.1, cury_base_work + 3.75, 11, 1.2, 0.3)
                    '　依頼主―住所

                    mes = BlankCheckValue(It.Item("irai_add1"), TypeS.Str)

                    If BlankCheckValue(It.Item("irai_add2"), TypeS.Str) <> "" Then
                        mes = mes + vbNewLine + BlankCheckValue(It.Item("irai_add2"), TypeS.Str)
                    End If

                    If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                        lc_listdraw.stringLT(mes, _
                            curx_base_work + 1.6, cury_base_work + 4.05, 11, 5, 0.6)
                    Else
                        lc_listdraw.stringLT(mes, _
                            curx_base_work + 1.6, cury_base_work + 4.05, 11, 5, 0.9)
                    End If

                    '２行目　依頼社名
                    mes = BlankCheckValue(It.Item("irai_name2"), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 4.65, 11, 5, 0.3)

                    '３行目　依頼主
                    mes = BlankCheckValue(It.Item("irai_name"), TypeS.Str) + " "

                    Select Case BlankCheckValue(It.Item("irai_keisyo"), TypeS.Str)
                        Case "001"
                            mes = mes & "様"
                        Case "002"
                            mes = mes & "御中"
                        Case "003"
                            mes = mes & "先生"
                        Case Else
                            mes = mes & "様"
                    End Select

                    If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                        lc_listdraw.stringLT(mes, _
                            curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                    Else
                        lc_listdraw.stringLT(mes, _
                            curx_base_work + 1.6, cury_base_work + 4.95, 11, 5, 0.5)
                    End If
                End If

                '-- 品名１　--
                mes = ""
                ' Each product line is printed only when its print flag is "1", so a missing
                ' product master (null flag) hides the line.
                If It.Item("print_flg1").ToString = "1" Then
                    ' The quantity is appended as " × n" unless it is 0; for example, a name with
                    ' quantity 3 becomes "name × 3" and quantity 0 prints the name alone.
                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 5.4, 10, 4, 0.45)
                End If


                '-- 品名２--
                mes = ""
                If It.Item("print_flg2").ToString = "1" Then
                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 5.8, 10, 4, 0.45)
                End If

                '-- 品名３--
                mes = ""
                If It.Item("print_flg3").ToString = "1" Then
                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 6.2, 10, 4, 0.45)
                End If

                '-- 適用 --
                mes = ""
                ' The description and the noshi are printed on separate lines in this half, each
                ' under its own flag.
                If It.Item("tekiyo_print_kbn").ToString = "1" Then
                    mes = BlankCheckValue(It.Item("tekiyo"), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 6.7, 10, 2.6, 0.6)
                End If
                '-- のし --
                mes = ""
                If It.Item("nosi_print_kbn").ToString = "1" Then
                    mes = BlankCheckValue(It.Item("nosi"), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 1.6, cury_base_work + 7.2, 10, 2.6, 0.6)
                End If

                'お問い合わせ番号バーコード
                Dim s_toiawase As String = BlankCheckValue(It.Item("toiawase"), TypeS.Str)
                ' The tracking number is assumed to have at least 12 characters when present and
                ' is shown as three groups of four, for example "123456789012" as
                ' "1234-5678-9012".
                If s_toiawase <> "" Then
                    lc_listdraw.stringLT(s_toiawase.Substring(0, 4) + "-" + s_toiawase.Substring(4, 4) + "-" + s_toiawase.Substring(8, 4),
                                curx_base_work + 7.65, cury_base_work + 1.2, 10, 2.3, 0.5)

                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NEWv4Barcode
                    ' The raw tracking value is wrapped in "a" characters for the barcode; the
                    ' same image is then drawn twice, at vertical offsets of 76 and 126 mm within
                    ' the slip.
                    bc.Value = "a" & It.Item("toiawase").ToString & "a"
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("Courier New", 7)

                    Dim img As Image = bc.CreateMetafile
                    e.Graphics.DrawImage( _
                        img, _
                        (curx_base_work * 10) + 49 + leftmargin, _
                        (cury_base_work * 10) + 76 + topmargin, _
                        57, 13)
                    e.Graphics.DrawImage( _
                        img, _
                        (curx_base_work * 10) + 49 + leftmargin, _
                        (cury_base_work * 10) + 126 + topmargin, _
                        57, 13)
                    img.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()

                End If
                '-- お買い上げ --
                If It.Item("ukedt_print_kbn").ToString = "1" Then


                    '-- お買い上げ（年） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) & "年", _
                                         curx_base_work + 8.4, cury_base_work + 1.55, 8, 0.4, 0.3)
                    '-- お買い上げ（月） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) & "月", _
                                         curx_base_work + 9.1, cury_base_work + 1.55, 8, 0.4, 0.3)
                    '-- お買い上げ（日） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) & "日", _
                                         curx_base_work + 9.8, cury_base_work + 1.55, 8, 0.4, 0.3)
                End If

                '-- 配達 --
                If It.Item("haitatu_print_kbn").ToString = "1" Then

                    '-- 指定配達月 --
                    If It.Item("kibo_dt").ToString <> Nothing Then
                        ' Reached only when kibo_dt has text: VB treats Nothing as equal to an
                        ' empty string, so a DBNull (ToString "") is skipped. The month and day
                        ' are printed as two digits.
                        Dim kiboDt As Date = Convert.ToDateTime(It.Item("kibo_dt"))
                        lc_listdraw.stringLT(kiboDt.Month().ToString("00"), _
                                    curx_base_work + 8.2, cury_base_work + 2.2, 11, 0.5, 0.5)
                        '-- 指定配達月のタイトル --
                        lc_listdraw.stringLT("月", _
                                     curx_base_work + 8.6, cury_base_work + 2.2, 11, 0.5, 0.5)
                        '-- 指定配達日 --
                        lc_listdraw.stringLT(kiboDt.Day().ToString("00"), _
                                     curx_base_work + 9.0, cury_base_work + 2.2, 11, 0.5, 0.5)
                        '-- 指定配達日のタイトル --
                        lc_listdraw.stringLT("日", _
                                     curx_base_work + 9.4, cury_base_work + 2.2, 11, 0.5, 0.5)
                    End If

                End If

                '-- 指定配達時間  帯時間枠 --
                If It.Item("kibo_jikan").ToString <> Nothing _
                     AndAlso IsNumeric(It.Item("kibo_jikan").ToString) = True Then
                    ' Any numeric kibo_jikan is truncated. Hours 1–11 select the Time0010 image
                    ' and 12–21 select Time0017. Every other number, and a missing or non-numeric
                    ' value, falls back to Time0010.
                    Dim hh = Int(It.Item("kibo_jikan").ToString)
                    If hh >= 1 AndAlso hh <= 11 Then
                        e.Graphics.DrawImage(My.Resources.Time0010,
                        (curx_base_work * 10) + 89 + leftmargin,
                        (cury_base_work * 10) + 28 + topmargin,
                        15, 9)
                    ElseIf hh >= 12 AndAlso hh <= 21 Then
                        e.Graphics.DrawImage(My.Resources.Time0017,
                        (curx_base_work * 10) + 89 + leftmargin,
                        (cury_base_work * 10) + 28 + topmargin,
                        15, 9)
                    Else
                        ' Out-of-range hours, for example 0 or 22, still get an image, so the
                        ' time-slot area is never left blank.
                        e.Graphics.DrawImage(My.Resources.Time0010,
                        (curx_base_work * 10) + 89 + leftmargin,
                        (cury_base_work * 10) + 28 + topmargin,
                        15, 9)
                    End If
                Else
                    e.Graphics.DrawImage(My.Resources.Time0010,
                        (curx_base_work * 10) + 89 + leftmargin,
                        (cury_base_work * 10) + 28 + topmargin,
                        15, 9)

                End If

                '-- 個数有 --
                If Convert.ToDecimal(It.Item("maisu")) > 1 Then
                    ' The extra-piece mark appears only when maisu is above 1. A null maisu makes
                    ' Convert.ToDecimal throw, and nothing in this handler catches that.
                    e.Graphics.DrawImage(My.Resources.koguti_small,
                        (curx_base_work * 10) + 89 + leftmargin,
                        (cury_base_work * 10) + 39 + topmargin,
                        15, 9)
                End If
                '個数の枠の位置　2018/10/05
                lc_listdraw.wakuline((curx_base_work * 10) + 89, (cury_base_work * 10) + 49, 15, 7, 0.1)


                '---------左半分の個数表示----サイズ-------------------
                lc_listdraw.stringLT("サ", _
                                     curx_base_work + 9.0, cury_base_work + 5.0, 5, 0.2, 0.2)
                lc_listdraw.stringLT("イ", _
                                     curx_base_work + 9.0, cury_base_work + 5.2, 5, 0.2, 0.2)
                lc_listdraw.stringLT("ズ", _
                                     curx_base_work + 9.0, cury_base_work + 5.4, 5, 0.2, 0.2)

                '--for 　HAKO SIZE　---　2017/03/09
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2sizeprint.dll") = True Then
                    ' The box size is printed only when b2sizeprint.dll is present in the
                    ' application folder; only the file's existence is checked.
                    lc_listdraw.stringLT(It.Item("hakosize"),
                                     curx_base_work + 9.5, cury_base_work + 5.1, 12, 1, 0.8)
                End If

                '-- LCD --
                mes = ""

                ' The lcd value is printed as-is on both halves of the slip.
                mes = BlankCheckValue(It.Item("lcd"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 2.2, cury_base_work + 8.5, 7, 1.05, 0.3)

                '---------------------------------------------------------------------
                '                  送り状使用期限
                '---------------------------------------------------------------------
                Dim SK2 As Date = Date.Today.AddDays(29)
                ' The usage deadline is today plus 29 days, printed as a two-digit year with
                ' two-digit month and day. It depends on the print date, not on any row data.
                lc_listdraw.stringLT( _
                "送り状使用期限 " + SK2.Year().ToString.Substring(2, 2) + "年" _
                + SK2.Month().ToString("00") + "月" + SK2.Day().ToString("00") + "日迄", _
                    curx_base_work + 1.3, cury_base_work + 8.2, 6.75, 3.7, 0.4)

                ' The right half of the slip starts here and repeats the recipient block with its
                ' own coordinates, offset about 11.7 units to the right.
                lc_listdraw.stringLC("TEL." + BlankCheckValue(It.Item("todoke_tel"), TypeS.Str), _
                    curx_base_work + 11.7, cury_base_work + 0.05, 9.5, 6.5, 0.5)

                '-----------------------
                mes = ""
                If BlankCheckValue(It.Item("todoke_zip"), TypeS.Str) = "" Then
                    mes = ""
                Else
                    mes = "〒" & Mid(BlankCheckValue(It.Item("todoke_zip"), TypeS.Str), 1, 3) _
                        & "-" & Mid(BlankCheckValue(It.Item("todoke_zip"), TypeS.Str), 4)
                End If
                lc_listdraw.stringLC(mes, _
                    curx_base_work + 14.9, cury_base_work + 0.05, 9.5, 6.5, 0.5)

                '---------------------------------------------------------------------
                '                  送り先住所
                '---------------------------------------------------------------------
                mes = ""

                ' Unlike the sender address, the recipient address always joins both parts with a
                ' line break, even when the second part is empty.
                mes = BlankCheckValue(It.Item("todoke_add1"), TypeS.Str) + vbNewLine +
                    BlankCheckValue(It.Item("todoke_add2"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 11.7, cury_base_work + 0.55, 12, 5, 1.1)

                '---------------------------------------------------------------------
                '                  届け先会社名
                '---------------------------------------------------------------------
                mes = ""

                mes = BlankCheckValue(It.Item("todoke_name2"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 11.7, cury_base_work + 1.6, 11, 6.5, 0.5)

                '---------------------------------------------------------------------
                '                  送り先 様名前
                '---------------------------------------------------------------------
                mes = ""
                mes = BlankCheckValue(It.Item("todoke_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(It.Item("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        mes = mes & "様"
                    Case "002"
                        mes = mes & "御中"
                    Case "003"
                        mes = mes & "先生"
                    Case Else
                        mes = mes & "様"
                End Select

                lc_listdraw.stringLT(mes, _
                    curx_base_work + 11.7, cury_base_work + 2.1, 12, 6.5, 0.5)

                '---------------------------------------------------------------------
                '                  ご依頼人
                '---------------------------------------------------------------------
                mes = ""
                ' Same sender selection as in the left half: same customer with "1" gives the
                ' customer's details, "2" gives the company's, other values give none, and a
                ' different customer always gives the customer's details.
                If It.Item("irai_id").ToString = It.Item("todoke_id").ToString Then
                    Select Case It.Item("irai_print_kbn").ToString
                        Case "1"

                            lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("irai_tel"), TypeS.Str)), _
                               curx_base_work + 11.7, cury_base_work + 2.65, 12, 2.2, 0.3)
                            '　郵便番号
                            If BlankCheckValue(It.Item("irai_zip"), TypeS.Str) = "" Then
                                mes = ""
                            Else
                                mes = "〒" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 1, 3) _
                                    & "-" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 4)
                            End If

                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 14.5, cury_base_work + 2.65, 12, 1.2, 0.3)
                            '　依頼主―住所

                            mes = BlankCheckValue(It.Item("irai_add1"), TypeS.Str)

                            If BlankCheckValue(It.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                                mes = mes + vbNewLine + BlankCheckValue(It.Item("irai_add2"), TypeS.Str)

                            End If

                            ' The address uses a larger final argument (1.1 instead of 0.7) when
                            ' no company line follows.
                            If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 0.7)
                            Else
                                lc_listdraw.stringLT(mes, _
                                     curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 1.1)
                            End If

                            '２行目　依頼社名
                            mes = BlankCheckValue(It.Item("irai_name2"), TypeS.Str)

                            lc_listdraw.stringLT(mes, _
                               curx_base_work + 11.7, cury_base_work + 3.65, 11, 6, 0.4)


                            '３行目　依頼主
                            mes = BlankCheckValue(It.Item("irai_name"), TypeS.Str) + " "

                            Select Case BlankCheckValue(It.Item("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    mes = mes & "様"
                                Case "002"
                                    mes = mes & "御中"
                                Case "003"
                                    mes = mes & "先生"
                                Case Else
                                    mes = mes & "様"
                            End Select

                            lc_listdraw.stringLT(mes, _
                               curx_base_work + 11.7, cury_base_work + 4.0, 11, 6, 0.4)
                        ' Company as sender in this half too; the representative name is printed
                        ' without an honorific.
                        Case "2" '当社から
                            lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("company_tel"), TypeS.Str)), _
                                                           curx_base_work + 11.7, cury_base_work + 2.65, 12, 2.2, 0.3)
                            '　郵便番号
                            If BlankCheckValue(It.Item("company_zip"), TypeS.Str) = "" Then
                                mes = ""
                            Else
                                mes = "〒" & Mid(BlankCheckValue(It.Item("company_zip"), TypeS.Str), 1, 3) _
                                    & "-" & Mid(BlankCheckValue(It.Item("company_zip"), TypeS.Str), 4)
                            End If

                            lc_listdraw.stringLT(mes, _
                                curx_base_work + 14.5, cury_base_work + 2.65, 12, 1.2, 0.3)
                            '　依頼主―住所

                            mes = BlankCheckValue(It.Item("company_add1"), TypeS.Str)

                            If BlankCheckValue(It.Item("company_add2"), TypeS.Str).ToString <> "" Then
                                mes = mes + vbNewLine + BlankCheckValue(It.Item("company_add2"), TypeS.Str)

                            End If

                            If BlankCheckValue(It.Item("company_name"), TypeS.Str).ToString <> "" Then
                                lc_listdraw.stringLT(mes, _
                                    curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 0.7)
                            Else
                                lc_listdraw.stringLT(mes, _
                                     curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 1.1)
                            End If

                            '２行目　依頼社名
                            mes = BlankCheckValue(It.Item("company_name"), TypeS.Str)

                            lc_listdraw.stringLT(mes, _
                               curx_base_work + 11.7, cury_base_work + 3.65, 11, 6, 0.4)


                            '３行目　依頼主
                            mes = BlankCheckValue(It.Item("daihyo_name"), TypeS.Str) + " "

                            lc_listdraw.stringLT(mes, _
                               curx_base_work + 11.7, cury_base_work + 4.0, 11, 6, 0.4)

                    End Select
                Else

                    ' The sender differs from the recipient, so the customer's sender details are
                    ' printed regardless of irai_print_kbn.
                    lc_listdraw.stringLT(("TEL." + BlankCheckValue(It.Item("irai_tel"), TypeS.Str)), _
                        curx_base_work + 11.7, cury_base_work + 2.65, 12, 2.2, 0.3)
                    '　郵便番号
                    If BlankCheckValue(It.Item("irai_zip"), TypeS.Str) = "" Then
                        mes = ""
                    Else
                        mes = "〒" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 1, 3) _
                            & "-" & Mid(BlankCheckValue(It.Item("irai_zip"), TypeS.Str), 4)
                    End If

                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 14.5, cury_base_work + 2.65, 12, 1.2, 0.3)
                    '　依頼主―住所

                    mes = BlankCheckValue(It.Item("irai_add1"), TypeS.Str)

                    If BlankCheckValue(It.Item("irai_add2"), TypeS.Str).ToString <> "" Then
                        mes = mes + vbNewLine + BlankCheckValue(It.Item("irai_add2"), TypeS.Str)

                    End If

                    If BlankCheckValue(It.Item("irai_name2"), TypeS.Str).ToString <> "" Then
                        lc_listdraw.stringLT(mes, _
                                               curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 0.7)
                    Else
                        lc_listdraw.stringLT(mes, _
                                               curx_base_work + 11.7, cury_base_work + 2.95, 10, 6, 1.1)
                    End If

                    '２行目　依頼社名
                    mes = BlankCheckValue(It.Item("irai_name2"), TypeS.Str)

                    lc_listdraw.stringLT(mes, _
                       curx_base_work + 11.7, cury_base_work + 3.65, 11, 6, 0.4)

                    '３行目　依頼主
                    mes = BlankCheckValue(It.Item("irai_name"), TypeS.Str) + " "

                    Select Case BlankCheckValue(It.Item("irai_keisyo"), TypeS.Str)
                        Case "001"
                            mes = mes & "様"
                        Case "002"
                            mes = mes & "御中"
                        Case "003"
                            mes = mes & "先生"
                        Case Else
                            mes = mes & "様"
                    End Select

                    lc_listdraw.stringLT(mes, _
                       curx_base_work + 11.7, cury_base_work + 4.0, 11, 6, 0.4)

                End If

                mes = ""
                ' The right-half product lines are spaced 0.3 apart, starting at 4.4, with the
                ' same flag and quantity rules as the left half.
                If It.Item("print_flg1").ToString = "1" Then
                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    lc_listdraw.stringLT(mes, _
                        curx_base_work + 11.7, cury_base_work + 4.4, 8, 5.6, 0.3)
                End If

                mes = ""
                If It.Item("print_flg2").ToString = "1" Then
                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)

                    lc_listdraw.stringLT(mes, _
                                         curx_base_work + 11.7, cury_base_work + 4.7, 8, 5.6, 0.3)

                End If

                mes = ""
                If It.Item("print_flg3").ToString = "1" Then

                    mes = BlankCheckValue(BlankCheckValue(It.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(It.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(It.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)

                    lc_listdraw.stringLT(mes, _
                                         curx_base_work + 11.7, cury_base_work + 5.0, 8, 5.6, 0.3)

                End If

                '　　個数
                If Convert.ToDecimal(It.Item("maisu")) > 1 Then
                    ' The right-half piece mark is larger, 20 × 20 mm, and appears under the same
                    ' maisu > 1 rule.
                    e.Graphics.DrawImage(My.Resources.koguti, _
                                         CSng((curx_base_work * 10) + 10 + leftmargin) + 150, _
                                         (cury_base_work * 10) + 68 + topmargin, _
                                         20, 20)

                End If


                ' In this half, the description and noshi share one line. If only the noshi flag
                ' is set, the text starts with a space; if neither flag is set, an empty string is
                ' drawn.
                mes = ""
                If It.Item("tekiyo_print_kbn").ToString = "1" Then

                    mes = BlankCheckValue(It.Item("tekiyo"), TypeS.Str)
                End If

                If It.Item("nosi_print_kbn").ToString = "1" Then

                    mes = mes + " " + BlankCheckValue(It.Item("nosi"), TypeS.Str)
                End If

                lc_listdraw.stringLT(mes, _
                                     curx_base_work + 11.7, cury_base_work + 5.3, 8, 5.6, 0.3)

                'お問い合わせ番号バーコード
                If s_toiawase <> "" Then
                    ' The right-half tracking number reuses s_toiawase from the left half, so the
                    ' same at-least-12-characters assumption applies.
                    lc_listdraw.stringLC(s_toiawase.Substring(0, 4) + "-" + s_toiawase.Substring(4, 4) + "-" + s_toiawase.Substring(8, 4),
                                curx_base_work + 17.7, cury_base_work + 0.15, 10, 2.3, 0.5)

                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NEWv4Barcode
                    bc.Value = "a" & It.Item("toiawase").ToString & "a"
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("Courier New", 7)
                    Dim img As Image = bc.CreateMetafile
                    ' The barcode is drawn twice here as well, 56 × 11.5 mm, at vertical offsets
                    ' of 56 and 126 mm.
                    e.Graphics.DrawImage( _
                        img, _
                        (curx_base_work * 10) + 146 + leftmargin, _
                        (cury_base_work * 10) + 56 + topmargin, _
                        56, 11.5F)
                    e.Graphics.DrawImage( _
                        img, _
                        (curx_base_work * 10) + 146 + leftmargin, _
                        (cury_base_work * 10) + 126 + topmargin, _
                        56, 11.5F)
                    img.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()

                End If

                '-- お買い上げ --
                If It.Item("ukedt_print_kbn").ToString = "1" Then


                    '-- お買い上げ（年） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2) & "年", _
                                         curx_base_work + 18.5, cury_base_work + 0.55, 8, 0.4, 0.3)
                    '-- お買い上げ（月） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c) & "月", _
                                         curx_base_work + 19.1, cury_base_work + 0.55, 8, 0.4, 0.3)
                    '-- お買い上げ（日） --
                    lc_listdraw.stringLT(BlankCheckValue(It.Item("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c) & "日", _
                                         curx_base_work + 19.65, cury_base_work + 0.55, 8, 0.4, 0.3)
                End If

                '-- 配達 --
                If It.Item("haitatu_print_kbn").ToString = "1" Then

                    '-- 指定配達月 --
                    If It.Item("kibo_dt").ToString <> Nothing Then
                        ' The right-half delivery date puts the day 0.4 units lower than the
                        ' month, unlike the left half where both share one line.
                        Dim kiboDt As Date = Convert.ToDateTime(It.Item("kibo_dt"))
                        lc_listdraw.stringLT(kiboDt.Month().ToString("00"), _
                                    curx_base_work + 18.9, cury_base_work + 1.75, 11, 0.5, 0.5)
                        '-- 指定配達月のタイトル --
                        lc_listdraw.stringLT("月", _
                                     curx_base_work + 19.3, cury_base_work + 1.75, 11, 0.5, 0.5)
                        '-- 指定配達日 --
                        lc_listdraw.stringLT(kiboDt.Day().ToString("00"), _
                                     curx_base_work + 19.55, cury_base_work + 2.15, 11, 0.5, 0.5)
                        '-- 指定配達日のタイトル --
                        lc_listdraw.stringLT("日", _
                                     curx_base_work + 19.9, cury_base_work + 2.15, 11, 0.5, 0.5)
                    End If

                End If

                '-- 指定配達時間  帯時間枠 --
                If It.Item("kibo_jikan").ToString <> Nothing _
                    AndAlso IsNumeric(It.Item("kibo_jikan").ToString) = True Then
                    ' The same hour ranges choose a pair of images here: a 20 × 20 handling image
                    ' and the 15 × 9 slot image, with Time0010 variants as the fallback.
                    Dim hh = Int(It.Item("kibo_jikan").ToString)
                    If hh >= 1 AndAlso hh <= 11 Then
                        e.Graphics.DrawImage(My.Resources.Time0010Niatsukai,
                                             (curx_base_work * 10) + 181 + leftmargin,
                                             (cury_base_work * 10) + 68 + topmargin,
                                             20, 20)
                        e.Graphics.DrawImage(My.Resources.Time0010,
                        (curx_base_work * 10) + 188 + leftmargin,
                        (cury_base_work * 10) + 27 + topmargin,
                        15, 9)
                    ElseIf hh >= 12 AndAlso hh <= 21 Then
                        e.Graphics.DrawImage(My.Resources.Time0017Niatsukai,
                                             (curx_base_work * 10) + 181 + leftmargin,
                                             (cury_base_work * 10) + 68 + topmargin,
                                             20, 20)
                        e.Graphics.DrawImage(My.Resources.Time0017,
                        (curx_base_work * 10) + 188 + leftmargin,
                        (cury_base_work * 10) + 27 + topmargin,
                        15, 9)
                    Else
                        e.Graphics.DrawImage(My.Resources.Time0010Niatsukai,
                                             (curx_base_work * 10) + 181 + leftmargin,
                                             (cury_base_work * 10) + 68 + topmargin,
                                             20, 20)
                        e.Graphics.DrawImage(My.Resources.Time0010,
                        (curx_base_work * 10) + 188 + leftmargin,
                        (cury_base_work * 10) + 27 + topmargin,
                        15, 9)

                    End If
                Else
                    ' Without a usable hour, the right half still gets the Time0010 pair, matching
                    ' the left half's fallback.
                    e.Graphics.DrawImage(My.Resources.Time0010Niatsukai,
                                         (curx_base_work * 10) + 181 + leftmargin,
                                         (cury_base_work * 10) + 68 + topmargin,
                                         20, 20)
                    e.Graphics.DrawImage(My.Resources.Time0010,
                    (curx_base_work * 10) + 188 + leftmargin,
                    (cury_base_work * 10) + 27 + topmargin,
                    15, 9)

                End If


                '-- LCDを出力する　--
                mes = ""

                mes = BlankCheckValue(It.Item("lcd"), TypeS.Str)

                lc_listdraw.stringLT(mes, _
                            curx_base_work + 19.35, cury_base_work + 3.8, 7, 1, 0.3)

                ' Frame around the right-half size area, drawn on every slip whether or not the
                ' size itself is printed.
                lc_listdraw.wakuline((curx_base_work * 10) + 188, _
                                     (cury_base_work * 10) + 43, _
                                     15, _
                                     7, _
                                     0.1)

                lc_listdraw.stringLT("サ", curx_base_work + 18.9, cury_base_work + 4.4, 5, 0.2, 0.2)
                lc_listdraw.stringLT("イ", curx_base_work + 18.9, cury_base_work + 4.6, 5, 0.2, 0.2)
                lc_listdraw.stringLT("ズ", curx_base_work + 18.9, cury_base_work + 4.8, 5, 0.2, 0.2)

                '--for 　HAKO SIZE　---　2017/03/09
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2sizeprint.dll") = True Then
                    ' The same b2sizeprint.dll presence check controls the right-half size value.
                    lc_listdraw.stringLT(It.Item("hakosize"), curx_base_work + 19.2, cury_base_work + 4.5, 12, 1, 0.8)

                End If

                ' A fixed literal string drawn on every slip, independent of the row.
                lc_listdraw.stringLT("0120-01-9625", curx_base_work + 12.6, cury_base_work + 5.6, 7, 2.2, 0.4)

                ' Overlay items from the XML file are drawn last, on top of everything else on the
                ' slip, and are offset by the slip's work coordinates so they repeat on both
                ' slips.
                Try
                    If fixprintdata.Count > 0 Then
                        '固定印刷
                        For Each dt As String() In fixprintdata
                            Dim x As Decimal = 0
                            Dim y As Decimal = 0
                            Dim x1 As Decimal = 0
                            Dim y1 As Decimal = 0
                            Dim bold_moji As Decimal
                            ' syurui is matched case-insensitively. Values other than LINE, PIE
                            ' and MOJI are ignored, and each item's parse or draw error is
                            ' swallowed on its own so that one bad entry does not stop the others.
                            Select Case dt(7).ToUpper
                                Case "LINE"
                                    Try
                                        x = Convert.ToDecimal(dt(1))
                                        ' x and x1 are relative to the slip's horizontal base and
                                        ' y and y1 to its vertical base. For the second slip, y =
                                        ' 2 therefore becomes 15.3 + 2 = 17.3.
                                        x = curx_base_work + x
                                        x1 = Convert.ToDecimal(dt(3))
                                        x1 = curx_base_work + x1
                                        y = Convert.ToDecimal(dt(2))
                                        y = cury_base_work + y
                                        y1 = Convert.ToDecimal(dt(4))
                                        y1 = cury_base_work + y1
                                        ' wid serves as the line weight; a non-numeric value
                                        ' throws and skips only this item.
                                        bold_moji = Convert.ToDouble(dt(5))
                                        lc_listdraw.line(x, y, x1, y1, bold_moji)
                                    Catch ex As Exception

                                    End Try


                                ' A PIE item uses the same coordinate and weight fields as LINE,
                                ' passed to lc_listdraw.pie.
                                Case "PIE"

                                    Try
                                        x = Convert.ToDecimal(dt(1))
                                        x = curx_base_work + x
                                        x1 = Convert.ToDecimal(dt(3))
                                        x1 = curx_base_work + x1
                                        y = Convert.ToDecimal(dt(2))
                                        y = cury_base_work + y
                                        y1 = Convert.ToDecimal(dt(4))
                                        y1 = cury_base_work + y1
                                        bold_moji = Convert.ToDouble(dt(5))
                                        lc_listdraw.pie(x, y, x1, y1, bold_moji)
                                    Catch ex As Exception

                                    End Try
                                ' A MOJI item prints the moji text at x, y using mojisize; x1 and
                                ' y1 are not used.
                                Case "MOJI"
                                    Try
                                        x = Convert.ToDecimal(dt(1))
                                        x = curx_base_work + x
                                        y = Convert.ToDecimal(dt(2))
                                        y = cury_base_work + y
                                        ' An empty wid passes 0, 0 for the last two stringLT
                                        ' arguments; otherwise wid and heig are passed and
                                        ' converted to numbers, so a non-numeric value aborts this
                                        ' item.
                                        If dt(5) = "" Then
                                            lc_listdraw.stringLT(dt(8), x, y, Convert.ToDecimal(dt(9)), 0, 0)
                                        Else
                                            lc_listdraw.stringLT(dt(8), x, y, Convert.ToDecimal(dt(9)), dt(5), dt(6))
                                        End If

                                    Catch ex As Exception

                                    End Try

                            End Select
                        Next
                    End If
                Catch ex As Exception
                End Try

            Else
                ' The page already holds two slips. The loop ends without advancing key, so the
                ' next page starts with this row.
                Exit For
            End If

            cnt = cnt + 1
            ' The vertical offset moves down only after the first slip; after the second, cnt is 3
            ' and the next row leaves the loop.
            If cnt <= maxpage Then
                cury_base_work = cury_base_work + t_y_base
            End If

            '次レコードの読み込み
            key = key + 1
        Next

        ' Rows remain whenever key has not passed the last index. For example, with five rows,
        ' pages end at key 2 and 4 with more to come, and the third page ends at key 5.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ' The next page's number is set here, before the range check below, so il_page already
            ' holds the number of the page about to be printed.
            il_page = il_page + 1
            e.HasMorePages = True
            ' While recording, the start row of the next page is stored at the index matching that
            ' page.
            If pagePreViewFlg = True Then pageStartKey.Add(key)
            ' Only when really printing a page range: carry on while the next page number is within ToPage.
            ' Past it, end the job and reset key, il_page and printStart exactly as after the last
            ' row, so the next job starts again from row 0 and page 1.
            If pagePreViewFlg = False Then
                ' For example, with ToPage 2, finishing page 2 makes il_page 3, which is out of
                ' range, so the job stops there.
                If e.PageSettings.PrinterSettings.PrintRange <> PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False 'ToPage以外は強制出力できるので、Startの表示フラグを解除
                Else
                    ' il_totalpage is set to the first page number past the range, not to the
                    ' number of pages printed.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If

        Else
            ' No rows remain: the job ends and the shared position is reset so that the next print
            ' or preview starts again at row 0, page 1.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
