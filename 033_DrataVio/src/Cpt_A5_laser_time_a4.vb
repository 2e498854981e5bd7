' Prints shipping labels through a PrintDocument, two 210 × 148 mm labels stacked on each A4 page.
' ue_query must run first. It fills the shared DataSet with either two sample rows or the rows
' queued for the current database login, and it loads optional extra drawing commands from
' fixb2print.xml. Each PrintPage event draws up to two rows, starting at the shared row cursor
' key, then advances the cursor and sets HasMorePages. A first pass acts as a preview and records
' where each page starts in pageStartKey. A later print pass uses that list to jump to the
' requested FromPage, and the cursor and page counters reset whenever a pass ends.
Imports cls
Imports cmn
Imports cmn.cmnModule
Imports GrapeCity.Win.BarCode

''' <summary>
''' Derives from Component so it can sit in a designer container. Everything pd_PrintPage needs
''' between pages (cursor, page counters, preview list, overlay list) is kept in instance fields
''' rather than passed in.
''' </summary>
Public Class Cpt_A5_laser_time_a4
    Inherits System.ComponentModel.Component

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Print engine created in InitializeComponent. Its PrintPage event is handled by pd_PrintPage
    ''' through WithEvents/Handles, so callers print or preview through this field after calling
    ''' ue_query.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Query result. Tables(0) is the row source for every page, and each ue_query call clears and
    ''' refills it.
    ''' </summary>
    Private ds As New DataSet                 'I/Fデータセット
    ''' <summary>
    ''' Row cursor: the index in Tables(0) of the next row to draw. pd_PrintPage advances it once
    ''' per drawn label and sets it back to 0 when a pass ends, or to a recorded page start when
    ''' printing from a later page.
    ''' </summary>
    Public key As Integer                  'データセットキー列
    ''' <summary>
    ''' il_page counts pages within the current pass. il_totalpage is set to 1 at the start of every
    ''' page and receives il_page only when a pass ends.
    ''' </summary>
    Public il_page, il_totalpage As Integer         'ページ列
    Public ag_status As Boolean = True     '集約状態
    ''' <summary>
    ''' Page margins in millimetres. They are added unchanged to DrawImage coordinates and divided
    ''' by 10 before being handed to cl_list, to match its coordinate scale.
    ''' </summary>
    Public leftmargin, topmargin As Decimal

    '【プレビュー用】
    Private pageStartKey As New System.Collections.ArrayList
    ''' <summary>
    ''' True until a pass completes. That first pass is treated as a preview and fills pageStartKey;
    ''' every later pass is treated as real printing and never appends.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the FromPage jump happen only on the first page of a print pass. It is cleared after
    ''' that page and set again when the pass ends.
    ''' </summary>
    Private printStart As Boolean = True
    ''' <summary>
    ''' Page number the print pass starts from, copied from FromPage and used as a one-based index
    ''' into pageStartKey.
    ''' </summary>
    Private startno As Integer

    ''' <summary>
    ''' Extra drawing commands from fixb2print.xml. Each is a 10-element string array in the order
    ''' prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize, and pd_PrintPage reads the elements
    ''' by these positions.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Runs the parameterless constructor first so pd exists, then registers with the container so
    ''' that disposing the container also disposes this component.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' Builds pd through InitializeComponent. The PrintPage handler is attached by the Handles
    ''' clause, so no AddHandler call is needed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Disposes the designer container only on an explicit Dispose (disposing True). The Finally
    ''' block makes sure the base Component cleanup still runs if that throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャはコンポーネント  デザイナーで必要です。
    'コンポーネント  デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    'データセット取得
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        ' Stores the margins for pd_PrintPage, builds the SQL text, fills ds, and then loads the
        ' overlay list. When test_flg is True the result is two sample rows; otherwise it is the
        ' live rows queued for the current login.
        Dim strSQL As String

        leftmargin = leftm
        topmargin = topm

        strSQL = ""
        ' Clearing first means pd_PrintPage never sees rows from an earlier call, even when the
        ' new query fails and the method leaves early.
        ds.Clear()
        ' Test mode: two placeholder rows joined with UNION ALL that differ only in kibo_jikan
        ' (10, then 17). Both label positions on a page and both time-slot marks can be checked
        ' this way. The company columns still come from m_company for the current company, so a
        ' company code with no master row gives no test rows.
        If test_flg = True Then
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, " &
                "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            strSQL = strSQL & " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal. Every value spliced into this method's SQL (company code twice, slip
            ' type once) gets the same treatment.
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

            strSQL = strSQL & "UNION ALL " & vbCrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 17 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, " &
                "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "


        Else

            ' Live mode: one row per queued record whose UserName equals SYSTEM_USER (the database
            ' login) and whose dentype matches gs_dentype. The rows are ordered by auto_no, so
            ' labels print in queue order.
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Address parts 1 and 2 are each wrapped in ISNULL before concatenating, so one
            ' missing part does not turn the whole address into NULL.
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            strSQL = strSQL & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            strSQL = strSQL & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            ' All joins are LEFT OUTER from the queue table. A queue row still appears when its
            ' Buy or detail row is missing, with those columns NULL.
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added with a comma and no join condition. The WHERE clause limits it to
            ' one company code, so its columns repeat on every row, and the result is empty if
            ' that code has no master row.
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strSQL = strSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"


        End If

        ' On failure the method returns before the overlay file is read, so fixprintdata keeps
        ' whatever it held before.
        If MySqlSelect(strSQL, ds, True) = False Then
            Exit Sub
        End If
        ' Any exception while reading the XML is swallowed. A malformed or unreadable file leaves
        ' fixprintdata empty or partly filled, and printing goes on without it.
        Try
            ' The overlay file is optional and is read only when it exists in the application
            ' folder. When it is absent, fixprintdata is not cleared and keeps the entries from a
            ' previous call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then

                fixprintdata.Clear()

                Dim xmlds As New DataSet
                xmlds = New DataSet
                xmlds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If xmlds.Tables.Count > 0 Then
                    For Each row As DataRow In xmlds.Tables(0).Rows
                        ' Only rows whose prtno is "237" are kept. Each value goes through
                        ' BlankCheckValue so that missing columns become strings in the fixed
                        ' array positions.
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "237" Then
                            Dim add(9) As String
                            add(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            add(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            add(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            add(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            add(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString
                            add(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            add(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString
                            add(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            add(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            add(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString

                            fixprintdata.Add(add)
                        End If
                    Next
                End If

                xmlds.Dispose()
            End If
        Catch ex As Exception

        End Try


    End Sub

    '描画処理
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Draws one A4 page: up to xcnt rows from key onward, each as a label with two blocks. It
        ' then decides whether another page follows and resets the shared state when the pass
        ' ends.
        Dim cl_list As c_listdraw
        Dim barCode As GrapeCity.Win.BarCode.GcBarCode

        ' The first preview page always starts at row 0. Recording it here makes pageStartKey(n -
        ' 1) the first row of page n.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        '開始位置指定
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages _
        And e.PageSettings.PrinterSettings.FromPage > 1 _
        And printStart = True Then
            ' Jumps straight to the first requested page. pageStartKey must already hold an entry
            ' for FromPage, and only an earlier preview pass provides one. For example, with
            ' starts 0, 2, 4 and FromPage 2, key becomes pageStartKey(1) = 2.
            startno = e.PageSettings.PrinterSettings.FromPage

            key = pageStartKey(startno - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' From here all Graphics coordinates are millimetres. Label-relative positions are
        ' multiplied by 10 before DrawImage, so tmptop2 0.5 becomes 5 mm.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        'dataset格納
        cl_list = New c_listdraw
        ' c_listdraw draws onto this page's Graphics. Every stringLT, stringLC, line, pie and
        ' wakuline call below goes through it.
        cl_list.list = e

        'フォントタイプ
        Dim ls_font As String = "ＭＳ ゴシック"

        ' The font name comes from the INI section OKURIJOU. An empty setting falls back to the
        ' default, so SetFontType never receives a blank name.
        GetIniFile("OKURIJOU", "okuri_font", ls_font)
        If ls_font = "" Then
            ls_font = "ＭＳ ゴシック"
        End If
        cl_list.SetFontType(ls_font)

        Dim ls_text As String = ""

        GetIniFile("OKURIJOU", "kakunin", ls_text)

        Dim ls_customcd As String = ""
        Dim ls_address As String = ""

        Dim n_with As Decimal
        Dim n_left As Decimal
        Dim nstep As Decimal
        Dim tmptop As Decimal

        '余白
        Dim top As Decimal = topmargin
        Dim left As Decimal = leftmargin

        ' Margins are divided by 10 to match the scale of cl_list coordinates, for example 5 mm
        ' becomes 0.5. DrawImage calls below add leftmargin and topmargin undivided, in
        ' millimetres.
        top = top / 10
        left = left / 10

        cl_list.setmargin(left, top)

        '通常伝票
        n_with = 210 / 10 '列幅
        ' n_left is the vertical step between the two labels: 14.8, which becomes 148 mm when
        ' multiplied by 10, the height of one frame image.
        n_left = 148 / 10
        ' nstep is the top offset of the first label on the page: 0.5, which is 5 mm.
        nstep = 5 / 10 '項目行間隔

        tmptop = 0

        ' Two labels per page. tmpleft stays 0, so both labels share one x origin and only tmptop2
        ' moves.
        Dim xcnt As Integer = 2 '列数
        Dim tmpleft As Decimal = tmptop
        Dim tmptop2 As Decimal = nstep

        ' Reset on every page. The real total is written only when a pass ends.
        il_totalpage = 1

        Dim i_row As Integer = 0
        Dim ix As Integer = 1
        ' Starts at the shared cursor. When a third row is reached, the loop exits before drawing
        ' it and before key moves, so that row starts the next page.
        For i_row = key To ds.Tables(0).Rows.Count - 1
            Dim r As DataRow = ds.Tables(0).Rows(i_row)
            If ix > xcnt Then
                Exit For
            End If
            ' Frame background for the label, 210 × 148 mm, drawn 4 mm above the label origin. All
            ' later positions are offsets inside this frame.
            e.Graphics.DrawImage(My.Resources.FrameTimeLaserPrint, Convert.ToSingle(tmpleft * 10 + leftmargin), Convert.ToSingle(tmptop2 * 10 + topmargin - 4), 210, 148)


            'siwake_cd
            Dim siwake_cd As String
            ' Sorting code: characters 2 to 7 of siwake_cd are used, so a non-blank value needs at
            ' least 7 characters. For example, "A123456" gives "123456". A blank code skips both
            ' the barcode and its text.
            If BlankCheckValue(r("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                siwake_cd = r("siwake_cd").ToString.Substring(1, 6)
            End If
            If siwake_cd <> "" Then
                'BARCODE
                barCode = New GrapeCity.Win.BarCode.GcBarCode()

                ' JAN8 barcode in millimetre units, 44 × 12.3 mm, with check digit on and no
                ' human-readable text below the bars.
                barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.JAN8
                barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.millimeter
                barCode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                barCode.CheckDigit = True
                barCode.Message = False

                ' The all-X placeholder is encoded as "00"; test rows produce it because 'XXXXXXX'
                ' becomes 'XXXXXX'. Any other code is framed by zeros, so "123456" becomes
                ' "01234560".
                If siwake_cd = "XXXXXX" Then
                    barCode.Value = "00"
                Else
                    barCode.Value = "0" & siwake_cd & "0"
                End If

                ' Rendered as a metafile so it scales to the 44 × 12.3 mm box. The image and the
                ' barcode object are disposed right after drawing, once per label.
                Dim img As Image = barCode.CreateMetafile()

                e.Graphics.DrawImage(img, Convert.ToSingle(tmpleft * 10 + leftmargin) + 9, Convert.ToSingle(tmptop2 * 10 + topmargin) - 0.8F, 44, 12.3F)
                img.Dispose()
                barCode.Dispose()

                '仕分けコード
                Dim siwake1 As String
                Dim siwake2 As String
                Dim siwake3 As String

                ' The six characters are printed in pairs, so "123456" appears as "12-34-56", with
                ' a short rule drawn under it.
                siwake1 = siwake_cd.Substring(0, 2)
                siwake2 = siwake_cd.Substring(2, 2)
                siwake3 = siwake_cd.Substring(4, 2)

                cl_list.stringLT(siwake1 & "-" & siwake2 & "-" & siwake3, tmpleft + 5.2, tmptop2 + 0.2, 26, 3.8, 1.2)
                cl_list.line(tmpleft + 5.2, tmptop2 + 1.1, tmpleft + 4.5 + 4.6, tmptop2 + 1.1, 0.5)
            End If

            '電話番号
            ls_text = "TEL."
            ls_text += (BlankCheckValue(r("todoke_tel"), TypeS.Str))
            cl_list.stringLT(ls_text, tmpleft + 1.6, tmptop2 + 1.7, 12, 3.5, 0.5)

            '郵便番号
            If BlankCheckValue(r("todoke_zip"), TypeS.Str) = "" Then
                ls_text = ""
            Else
                ' The postal code splits after the third character, so "1234567" becomes
                ' "〒123-4567". A blank code prints an empty string in that box.
                ls_text = "〒" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 4)
            End If
            cl_list.stringLT(ls_text, tmpleft + 5.7, tmptop2 + 1.7, 12, 2, 0.5)

            ' The recipient address always gets a line break between parts 1 and 2, even when part
            ' 2 is empty. The sender address below adds the break only when part 2 has text.
            ls_text = (BlankCheckValue(r("todoke_add1"), TypeS.Str)) + vbCrLf + (BlankCheckValue(r("todoke_add2"), TypeS.Str))
            cl_list.stringLT(ls_text, tmpleft + 1.6, tmptop2 + 2.1, 12, 7, 1)

            '届け先名１
            ls_text = (BlankCheckValue(r("todoke_name2"), TypeS.Str))
            cl_list.stringLT(ls_text, tmpleft + 1.6, tmptop2 + 3.1, 11, 7, 0.5)

            '届け先名２
            ls_text = (BlankCheckValue(r("todoke_name"), TypeS.Str)) + " "
            ' Honorific from the code: 001 and any unknown or blank value give 様, 002 gives 御中,
            ' 003 gives 先生.
            Select Case BlankCheckValue(r("todoke_keisyo"), TypeS.Str)
                Case "001"
                    ls_text = ls_text + "様"
                Case "002"
                    ls_text = ls_text + "御中"
                Case "003"
                    ls_text = ls_text + "先生"
                Case Else
                    ls_text = ls_text + "様"
            End Select
            cl_list.stringLT(ls_text, tmpleft + 1.6, tmptop2 + 3.6, 12, 7, 0.5)

            '依頼人
            ls_address = ""
            ' Sender block. When the sender and recipient IDs match, irai_print_kbn chooses the
            ' source: "1" prints the sender's own data, "2" prints the company master with
            ' daihyo_name, and any other value leaves the block empty. When the IDs differ, the
            ' sender's data is always printed.
            If r("irai_id").ToString = r("todoke_id").ToString Then
                Select Case r("irai_print_kbn").ToString
                    Case "1" '依頼人
                        '電話番号
                        ls_address = "TEL."
                        ls_address += (BlankCheckValue(r("irai_tel"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.2, 11, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                            ls_address = ""
                        Else
                            ls_address = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                        End If
                        cl_list.stringLT(ls_address, tmpleft + 5.4, tmptop2 + 4.2, 11, 1.2, 0.3)
                        ls_address = (BlankCheckValue(r("irai_add1"), TypeS.Str))
                        If ((BlankCheckValue(r("irai_add2"), TypeS.Str))).ToString <> "" Then
                            ls_address = ls_address + vbCrLf + (BlankCheckValue(r("irai_add2"), TypeS.Str))
                        End If

                        ' Without a company line the address box is taller (0.9 instead of 0.6)
                        ' and the name sits a little higher (5.3 instead of 5.4), filling the
                        ' space the company line would use.
                        If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.6)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.9)
                        End If

                        ls_address = (BlankCheckValue(r("irai_name2"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.1, 11, 5, 0.3)

                        ls_address = (BlankCheckValue(r("irai_name"), TypeS.Str)) + " "
                        Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                            Case "001"
                                ls_address = ls_address + "様"
                            Case "002"
                                ls_address = ls_address + "御中"
                            Case "003"
                                ls_address = ls_address + "先生"
                            Case Else
                                ls_address = ls_address + "様"
                        End Select

                        If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.4, 11, 5, 0.4)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.3, 11, 5, 0.4)
                        End If
                    ' Company variant: same positions as the sender case, but company_name decides
                    ' the box heights and daihyo_name is printed without an honorific.
                    Case "2" '当社
                        '電話番号
                        ls_address = "TEL."
                        ls_address += (BlankCheckValue(r("company_tel"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.2, 11, 2.2, 0.3)

                        '郵便番号
                        If BlankCheckValue(r("company_zip"), TypeS.Str) = "" Then
                            ls_address = ""
                        Else
                            ls_address = "〒" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 4)
                        End If
                        cl_list.stringLT(ls_address, tmpleft + 5.4, tmptop2 + 4.2, 11, 1.2, 0.3)
                        ls_address = (BlankCheckValue(r("company_add1"), TypeS.Str))
                        If ((BlankCheckValue(r("company_add2"), TypeS.Str))).ToString <> "" Then
                            ls_address = ls_address + vbCrLf + (BlankCheckValue(r("company_add2"), TypeS.Str))
                        End If

                        If ((BlankCheckValue(r("company_name"), TypeS.Str))).ToString <> "" Then
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.6)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.9)
                        End If

                        ls_address = (BlankCheckValue(r("company_name"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.1, 11, 5, 0.3)

                        ls_address = (BlankCheckValue(r("daihyo_name"), TypeS.Str)) + " "
                        If ((BlankCheckValue(r("company_name"), TypeS.Str))).ToString <> "" Then
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.4, 11, 5, 0.4)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.3, 11, 5, 0.4)
                        End If
                End Select


            Else
                '電話番号
                ls_address = "TEL."
                ' Sender and recipient differ, so the sender's data is printed with the same
                ' positions and height rules as the "1" case.
                ls_address += (BlankCheckValue(r("irai_tel"), TypeS.Str))
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.2, 11, 2.2, 0.3)

                '郵便番号
                If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                    ls_address = ""
                Else
                    ls_address = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                End If
                cl_list.stringLT(ls_address, tmpleft + 5.4, tmptop2 + 4.2, 11, 1.2, 0.3)
                ls_address = (BlankCheckValue(r("irai_add1"), TypeS.Str))
                If ((BlankCheckValue(r("irai_add2"), TypeS.Str))).ToString <> "" Then
                    ls_address = ls_address + vbCrLf + (BlankCheckValue(r("irai_add2"), TypeS.Str))
                End If

                If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                    cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.6)
                Else
                    cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 4.5, 11, 5, 0.9)
                End If

                ls_address = (BlankCheckValue(r("irai_name2"), TypeS.Str))
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.1, 11, 5, 0.3)

                ls_address = (BlankCheckValue(r("irai_name"), TypeS.Str)) + " "
                Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                    Case "001"
                        ls_address = ls_address + "様"
                    Case "002"
                        ls_address = ls_address + "御中"
                    Case "003"
                        ls_address = ls_address + "先生"
                    Case Else
                        ls_address = ls_address + "様"
                End Select

                If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                    cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.4, 11, 5, 0.4)
                Else
                    cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.3, 11, 5, 0.4)
                End If

            End If

            '商品明細１
            ls_address = ""
            ' A product line prints only when its flag is exactly "1". The quantity is appended
            ' unless it is 0, so a name "Apple" with quantity 3 becomes "Apple × 3". The outer
            ' BlankCheckValue normalises the joined text.
            If r("print_flg1").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su1"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su1"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 5.85, 10, 4, 0.45)
            End If

            '商品明細２
            ls_address = ""
            If r("print_flg2").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su2"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su2"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 6.25, 10, 4, 0.45)
            End If

            '商品明細３
            ls_address = ""
            If r("print_flg3").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su3"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su3"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 6.65, 10, 4, 0.45)
            End If

            '摘要
            ls_address = ""
            ' The note text and the noshi name print below the three product lines, each only when
            ' its own flag is "1".
            If r("tekiyo_print_kbn").ToString = "1" Then
                ls_address = BlankCheckValue(r("tekiyo"), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 7.1, 10, 2.6, 0.6)
            End If

            '熨斗
            ls_address = ""
            If r("nosi_print_kbn").ToString = "1" Then
                ls_address = BlankCheckValue(r("nosi"), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 1.9, tmptop2 + 7.7, 10, 2.6, 0.3)
            End If

            'バーコード文字
            Dim ls_toiawase As String = BlankCheckValue(r("toiawase"), TypeS.Str)
            ' Tracking number: when non-blank it needs at least 12 characters. It is shown in
            ' groups of four, so "123456789012" becomes "1234-5678-9012", once near the top and
            ' once near the bottom of the first block.
            If ls_toiawase <> "" Then
                cl_list.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), tmpleft + 8.45, tmptop2 + 1.25, 10, 2.3, 0.5)
                cl_list.stringLT(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), tmpleft + 5.25, tmptop2 + 10.15, 10, 2.3, 0.5)

                '編集用ベースコード
                barCode = New GrapeCity.Win.BarCode.GcBarCode()

                ' CODE39 barcode of the raw tracking number, with "a" added at both ends and no
                ' check digit. One metafile is drawn twice in this block at 53 × 13 mm, then the
                ' image, barcode and font are disposed.
                barCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE39
                barCode.Value = "a" & r("toiawase").ToString & "a"
                barCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.millimeter
                barCode.CheckDigit = False
                Dim msgFont As New Font("Courier New", 7)
                barCode.MessageFont = msgFont

                Dim img As Image = barCode.CreateMetafile()
                e.Graphics.DrawImage(img, Convert.ToSingle(tmpleft * 10 + 58 + leftmargin), Convert.ToSingle(tmptop2 * 10 + 78 + topmargin), 53, 13)
                e.Graphics.DrawImage(img, Convert.ToSingle(tmpleft * 10 + 32 + leftmargin), Convert.ToSingle(tmptop2 * 10 + 125 + topmargin), 53, 13)
                img.Dispose()
                barCode.Dispose()
                msgFont.Dispose()
            End If

            '受付日付
            If r("ukedt_print_kbn").ToString = "1" Then
                ' Reception date, printed only when ukedt_print_kbn is "1". The year is
                ' left-padded to 4 characters and its last two are taken, so 2024 gives "24年".
                ' Month and day are space-padded to width 2, so 3 gives " 3月".
                cl_list.stringLT((BlankCheckValue(r("ukedt_yy"), TypeS.Str)).ToString.PadLeft(4, " ").Substring(2, 2) + "年", tmpleft + 9.1, tmptop2 + 1.65, 8, 0.8, 0.3)
                cl_list.stringLT((BlankCheckValue(r("ukedt_mm"), TypeS.Str)).ToString.PadLeft(2, " ") + "月", tmpleft + 9.7, tmptop2 + 1.65, 8, 0.4, 0.3)
                cl_list.stringLT((BlankCheckValue(r("ukedt_dd"), TypeS.Str)).ToString.PadLeft(2, " ") + "日", tmpleft + 10.3, tmptop2 + 1.65, 8, 0.4, 0.3)
            End If

            '希望日時
            If r("haitatu_print_kbn").ToString = "1" AndAlso r("kibo_dt").ToString <> Nothing Then
                Dim kibodt As DateTime = Convert.ToDateTime(r("kibo_dt"))

                cl_list.stringLT(kibodt.Month.ToString("00"), tmpleft + 9.2, tmptop2 + 2.6, 11, 0.5, 0.5)
                cl_list.stringLT("月", tmpleft + 9.6, tmptop2 + 2.6, 11, 0.5, 0.5)
                cl_list.stringLT(kibodt.Day.ToString("00"), tmpleft + 10.0, tmptop2 + 2.6, 11, 0.5, 0.5)
                cl_list.stringLT("日", tmpleft + 10.4, tmptop2 + 2.6, 11, 0.5, 0.5)
            End If

            ' Time-slot mark: a numeric kibo_jikan from 1 to 11 marks the left slot, and 12 to 21
            ' marks the right one. Any other number, a non-numeric value or an empty value marks
            ' the left slot, so a mark is always drawn. Int truncates, so "11.5" counts as 11. The
            ' test rows (10 and 17) each hit a different slot.
            If r("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(r("kibo_jikan").ToString) Then
                Select Case Int(r("kibo_jikan").ToString())
                    Case 1 To 11
                        'ＡＭ8～12
                        cl_list.pie(tmpleft + 9.25, tmptop2 + 3.65, tmpleft + 9.25 + 0.7, tmptop2 + 3.65 + 0.7, 1.5)
                    Case 12 To 21
                        'ＰＭ0～2
                        cl_list.pie(tmpleft + 10.05, tmptop2 + 3.65, tmpleft + 10.05 + 0.7, tmptop2 + 3.65 + 0.7, 1.5)
                    Case Else
                        cl_list.pie(tmpleft + 9.25, tmptop2 + 3.65, tmpleft + 9.25 + 0.7, tmptop2 + 3.65 + 0.7, 1.5)
                End Select
            Else
                cl_list.pie(tmpleft + 9.25, tmptop2 + 3.65, tmpleft + 9.25 + 0.7, tmptop2 + 3.65 + 0.7, 1.5)
            End If

            '個口枠ONLY横
            If Convert.ToDecimal(r("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.KoguchiwakuHaitatsuLaser, Convert.ToSingle(tmpleft * 10 + leftmargin + 10) + (163 / 2F), Convert.ToSingle(tmptop2 * 10 + topmargin) + 47, 181 / 10F, 75 / 10F)
            End If

            '出荷日
            cl_list.wakuline(tmpleft * 10 + 92, tmptop2 * 10 + 56, 12 * 5 / 4, 7 * 1, 0.1)
            cl_list.stringLT("サ", tmpleft + 9.2, tmptop2 + 5.7, 5, 0.2, 0.2)
            cl_list.stringLT("イ", tmpleft + 9.2, tmptop2 + 5.9, 5, 0.2, 0.2)
            cl_list.stringLT("ズ", tmpleft + 9.2, tmptop2 + 6.1, 5, 0.2, 0.2)

            'サイズ
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                cl_list.stringLT((r("hakosize")), tmpleft + 9.5, tmptop2 + 5.8, 12, 1, 0.8)
            End If

            '店コード
            cl_list.stringLT("発店コード", tmpleft + 3.6, tmptop2 + 8.75, 6.25, 1.2, 0.3)

            ls_text = ""
            ' Store code from lcd, printed after its caption; BlankCheckValue turns a missing
            ' value into empty text.
            ls_text = BlankCheckValue(r("lcd"), TypeS.Str)

            cl_list.stringLT(ls_text, tmpleft + 4.75, tmptop2 + 8.75, 6.75, 1.2, 0.3)

            '送り状使用期限
            Dim kibodt2 As DateTime = DateTime.Today.AddDays(29)  '実行登録日時＋29日
            cl_list.stringLT("送り状使用期限" & " " & (kibodt2.Year.ToString).Substring(2, 2) & "年" & kibodt2.Month.ToString("00") & "月" & kibodt2.Day.ToString("00") & "日迄", tmpleft + 1.6, tmptop2 + 8.4, 6.75, 3.7, 0.4)

            '左

            '電話番号
            cl_list.stringLC("TEL." & BlankCheckValue(r("todoke_tel"), TypeS.Str), tmpleft + 11.4, tmptop2 + 0.7, 12, 6.5, 0.5)

            ls_address = ""
            If BlankCheckValue(r("todoke_zip"), TypeS.Str) = "" Then
                ls_address = ""
            Else
                ls_address = "〒" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("todoke_zip"), TypeS.Str), 4)
            End If
            cl_list.stringLC(ls_address, tmpleft + 11.4, tmptop2 + 1.1, 12, 6.5, 0.5)

            ls_address = ""
            ls_address = (BlankCheckValue(r("todoke_add1"), TypeS.Str)) + vbCrLf + (BlankCheckValue(r("todoke_add2"), TypeS.Str))
            ' The address always joins parts 1 and 2 with a line break, the same as in the first
            ' block.
            cl_list.stringLT(ls_address, tmpleft + 11.4, tmptop2 + 1.5, 12, 6.5, 1.1)

            ls_address = ""

            ls_address = (BlankCheckValue(r("todoke_name2"), TypeS.Str))
            cl_list.stringLT(ls_address, tmpleft + 11.4, tmptop2 + 2.5, 11, 6.5, 0.5)

            ls_address = ""
            ls_address = (BlankCheckValue(r("todoke_name"), TypeS.Str)) + " "
            Select Case BlankCheckValue(r("todoke_keisyo"), TypeS.Str)
                Case "001"
                    ls_address = ls_address + "様"
                Case "002"
                    ls_address = ls_address + "御中"
                Case "003"
                    ls_address = ls_address + "先生"
                Case Else
                    ls_address = ls_address + "様"
            End Select
            cl_list.stringLT(ls_address, tmpleft + 11.4, tmptop2 + 3.0, 12, 6.5, 0.5)

            '依頼人
            ls_address = ""
            ' Same sender-source rules as the first block. In the company variant here,
            ' daihyo_name always uses position 5.0 regardless of company_name and has no
            ' honorific.
            If r("irai_id").ToString = r("todoke_id").ToString Then
                Select Case r("irai_print_kbn").ToString
                    Case "1" '依頼人
                        '電話番号
                        cl_list.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), tmpleft + 11.9, tmptop2 + 3.6, 12, 2.2, 0.5)

                        '郵便番号
                        If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                            ls_address = ""
                        Else
                            ls_address = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                        End If
                        cl_list.stringLT(ls_address, tmpleft + 15.6, tmptop2 + 3.6, 12, 1.2, 0.5)

                        ls_address = (BlankCheckValue(r("irai_add1"), TypeS.Str))
                        If ((BlankCheckValue(r("irai_add2"), TypeS.Str))).ToString <> "" Then
                            ls_address = ls_address + vbCrLf + (BlankCheckValue(r("irai_add2"), TypeS.Str))
                        End If
                        If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                            ' The box height depends on irai_name2: 0.7 with a company line, 1.1
                            ' without, because the address then uses the empty space.
                            cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 0.7)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 1.1)
                        End If

                        ls_address = (BlankCheckValue(r("irai_name2"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 4.6, 11, 6, 0.4)

                        ls_address = (BlankCheckValue(r("irai_name"), TypeS.Str)) + " "
                        Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                            Case "001"
                                ls_address = ls_address + "様"
                            Case "002"
                                ls_address = ls_address + "御中"
                            Case "003"
                                ls_address = ls_address + "先生"
                            Case Else
                                ls_address = ls_address + "様"
                        End Select
                        cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 5.0, 11, 6, 0.5)
                    Case "2" '当社
                        '電話番号
                        cl_list.stringLT("TEL." & BlankCheckValue(r("company_tel"), TypeS.Str), tmpleft + 11.9, tmptop2 + 3.6, 12, 2.2, 0.5)

                        '郵便番号
                        If BlankCheckValue(r("company_zip"), TypeS.Str) = "" Then
                            ls_address = ""
                        Else
                            ls_address = "〒" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("company_zip"), TypeS.Str), 4)
                        End If
                        cl_list.stringLT(ls_address, tmpleft + 15.6, tmptop2 + 3.6, 12, 1.2, 0.5)

                        ls_address = (BlankCheckValue(r("company_add1"), TypeS.Str))
                        If ((BlankCheckValue(r("company_add2"), TypeS.Str))).ToString <> "" Then
                            ls_address = ls_address + vbCrLf + (BlankCheckValue(r("company_add2"), TypeS.Str))
                        End If
                        If ((BlankCheckValue(r("company_name"), TypeS.Str))).ToString <> "" Then
                            cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 0.7)
                        Else
                            cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 1.1)
                        End If

                        ls_address = (BlankCheckValue(r("company_name"), TypeS.Str))
                        cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 4.6, 11, 6, 0.4)

                        ls_address = (BlankCheckValue(r("daihyo_name"), TypeS.Str)) + " "
                        cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 5.0, 11, 6, 0.5)
                End Select
            Else
                '電話番号
                cl_list.stringLT("TEL." & BlankCheckValue(r("irai_tel"), TypeS.Str), tmpleft + 11.9, tmptop2 + 3.6, 12, 2.2, 0.5)

                '郵便番号
                If BlankCheckValue(r("irai_zip"), TypeS.Str) = "" Then
                    ls_address = ""
                Else
                    ls_address = "〒" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(r("irai_zip"), TypeS.Str), 4)
                End If
                cl_list.stringLT(ls_address, tmpleft + 15.6, tmptop2 + 3.6, 12, 1.2, 0.5)

                ls_address = (BlankCheckValue(r("irai_add1"), TypeS.Str))
                If ((BlankCheckValue(r("irai_add2"), TypeS.Str))).ToString <> "" Then
                    ls_address = ls_address + vbCrLf + (BlankCheckValue(r("irai_add2"), TypeS.Str))
                End If
                If ((BlankCheckValue(r("irai_name2"), TypeS.Str))).ToString <> "" Then
                    cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 0.7)
                Else
                    cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 3.9, 11, 6, 1.1)
                End If

                ls_address = (BlankCheckValue(r("irai_name2"), TypeS.Str))
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 4.6, 11, 6, 0.4)

                ls_address = (BlankCheckValue(r("irai_name"), TypeS.Str)) + " "
                Select Case BlankCheckValue(r("irai_keisyo"), TypeS.Str)
                    Case "001"
                        ls_address = ls_address + "様"
                    Case "002"
                        ls_address = ls_address + "御中"
                    Case "003"
                        ls_address = ls_address + "先生"
                    Case Else
                        ls_address = ls_address + "様"
                End Select
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 5.0, 11, 6, 0.5)
            End If

            '商品明細１
            ls_address = ""
            ' Product, note and noshi lines follow the same flag and quantity rules as in the
            ' first block, with size 8 and a 5.6-wide box.
            If r("print_flg1").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su1"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su1"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 5.5, 8, 5.6, 0.3)
            End If

            '商品明細２
            ls_address = ""
            If r("print_flg2").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su2"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su2"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 5.8, 8, 5.6, 0.3)
            End If

            '商品明細３
            ls_address = ""
            If r("print_flg3").ToString = "1" Then
                ls_address = BlankCheckValue(BlankCheckValue(r("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(r("Syohin_su3"), TypeS.Num) = 0, "", " × " + (BlankCheckValue(r("Syohin_su3"), TypeS.Num)).ToString), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 6.1, 8, 5.6, 0.3)
            End If
            '個口
            If Convert.ToDecimal(r("maisu")) > 1 Then
                ' Piece-count frame for this block, 22 × 15 mm, under the same maisu > 1
                ' condition.
                e.Graphics.DrawImage(My.Resources.KoguchiwakuChofuLaser, Convert.ToSingle(tmpleft * 10 + leftmargin) + (356 / 2F), Convert.ToSingle(tmptop2 * 10 + topmargin + 57), 220 / 10F, 150 / 10F)
            End If

            '摘要
            ls_address = ""
            If r("tekiyo_print_kbn").ToString = "1" Then
                ls_address = BlankCheckValue(r("tekiyo"), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 6.5, 8, 5.6, 0.3)
            End If

            '熨斗
            ls_address = ""
            If r("nosi_print_kbn").ToString = "1" Then
                ls_address = BlankCheckValue(r("nosi"), TypeS.Str)
                cl_list.stringLT(ls_address, tmpleft + 11.9, tmptop2 + 6.8, 8, 5.6, 0.3)
            End If

            'バーコード文字
            If ls_toiawase <> "" Then
                ' Tracking number text once here, plus its CODE39 barcode drawn at two places at
                ' 53 × 14 mm. The "a" framing and the disposal are the same as in the first block.
                cl_list.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), tmpleft + 17.6, tmptop2 + 0.2, 10, 2.3, 0.5)

                Dim baseCode1 As New GrapeCity.Win.BarCode.GcBarCode()
                baseCode1.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE39
                baseCode1.Value = "a" & r("toiawase").ToString & "a"
                baseCode1.Unit = GrapeCity.Win.BarCode.ValueType.Unit.millimeter
                baseCode1.CheckDigit = False
                Dim msgFont1 As New Font("Courier New", 7)
                baseCode1.MessageFont = msgFont1
                Dim img1 As Image = baseCode1.CreateMetafile()
                e.Graphics.DrawImage(img1, Convert.ToSingle(tmpleft * 10 + 151 + leftmargin), Convert.ToSingle(tmptop2 * 10 + 75 + topmargin), 53, 14)
                e.Graphics.DrawImage(img1, Convert.ToSingle(tmpleft * 10 + 133 + leftmargin), Convert.ToSingle(tmptop2 * 10 + 125 + topmargin), 53, 14)
                img1.Dispose()
                baseCode1.Dispose()
                msgFont1.Dispose()
            End If

            '受付日付
            If r("ukedt_print_kbn").ToString = "1" Then
                ' Reception date with the same padding rules as the first block, at this block's
                ' positions.
                cl_list.stringLT((BlankCheckValue(r("ukedt_yy"), TypeS.Str)).ToString.PadLeft(4, " ").Substring(2, 2) + "年", tmpleft + 18.2, tmptop2 + 0.6, 8, 0.4, 0.3)
                cl_list.stringLT((BlankCheckValue(r("ukedt_mm"), TypeS.Str)).ToString.PadLeft(2, " ") + "月", tmpleft + 18.8, tmptop2 + 0.6, 8, 0.4, 0.3)
                cl_list.stringLT((BlankCheckValue(r("ukedt_dd"), TypeS.Str)).ToString.PadLeft(2, " ") + "日", tmpleft + 19.35, tmptop2 + 0.6, 8, 0.4, 0.3)
            End If

            '希望日時
            If r("haitatu_print_kbn").ToString = "1" AndAlso r("kibo_dt").ToString <> Nothing Then
                Dim kibodt As DateTime = Convert.ToDateTime(r("kibo_dt"))

                cl_list.stringLT(kibodt.Month.ToString("00"), tmpleft + 18.5, tmptop2 + 1.6, 10, 0.5, 0.5)
                cl_list.stringLT("月", tmpleft + 18.8, tmptop2 + 1.6, 10, 0.5, 0.5)
                cl_list.stringLT(kibodt.Day.ToString("00"), tmpleft + 19.15, tmptop2 + 1.6, 10, 0.5, 0.5)
                cl_list.stringLT("日", tmpleft + 19.5, tmptop2 + 1.6, 10, 0.5, 0.5)
            End If

            '時間帯指定
            If r("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(r("kibo_jikan").ToString) Then
                Select Case Int(r("kibo_jikan").ToString())
                    Case 1 To 11
                        'ＡＭ8～12
                        cl_list.pie(tmpleft + 18.5, tmptop2 + 2.65, tmpleft + 18.5 + 0.7, tmptop2 + 2.65 + 0.7, 1.5)
                    Case 12 To 21
                        'ＰＭ0～2
                        cl_list.pie(tmpleft + 19.3, tmptop2 + 2.65, tmpleft + 19.3 + 0.7, tmptop2 + 2.65 + 0.7, 1.5)
                    Case Else
                        cl_list.pie(tmpleft + 18.5, tmptop2 + 2.65, tmpleft + 18.5 + 0.7, tmptop2 + 2.65 + 0.7, 1.5)
                End Select
            Else
                cl_list.pie(tmpleft + 18.5, tmptop2 + 2.65, tmpleft + 18.5 + 0.7, tmptop2 + 2.65 + 0.7, 1.5)
            End If

            '出荷日
            cl_list.wakuline(tmpleft * 10 + 185, tmptop2 * 10 + 43, 12 * 5 / 4, 7 * 1, 0.1)
            cl_list.stringLT("サ", tmpleft + 18.6, tmptop2 + 4.4, 5, 0.2, 0.2)
            cl_list.stringLT("イ", tmpleft + 18.6, tmptop2 + 4.6, 5, 0.2, 0.2)
            cl_list.stringLT("ズ", tmpleft + 18.6, tmptop2 + 4.8, 5, 0.2, 0.2)

            'サイズ
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                cl_list.stringLT((r("hakosize")), tmpleft + 18.9, tmptop2 + 4.5, 12, 1, 0.8)
            End If

            '店コード
            ls_text = ""
            ls_text = BlankCheckValue(r("lcd"), TypeS.Str)
            cl_list.stringLT(ls_text, tmpleft + 12.7, tmptop2 + 7.8, 7, 1, 0.3)

            '電話番号
            cl_list.stringLT("0120-01-9625", tmpleft + 13.05, tmptop2 + 8.15, 7, 2.2, 0.4)

            ' Overlay from fixb2print.xml. Each entry is offset by this label's origin, so it
            ' repeats on both labels of the page. syurui, compared in upper case, picks the shape:
            ' LINE and PIE use (x, y) to (x1, y1) with wid as the width, and MOJI writes moji at
            ' (x, y). Unknown types are ignored. For example, y "1.0" on the second label lands at
            ' 15.3 + 1.0 = 16.3.
            Try
                If fixprintdata.Count > 0 Then
                    For Each col As String() In fixprintdata
                        Dim stx As Decimal = 0
                        Dim sty As Decimal = 0
                        Dim styx As Decimal = 0
                        Dim styy As Decimal = 0
                        Dim swid As Decimal
                        Select Case col(7).ToUpper
                            Case "LINE"
                                ' Each entry has its own Try, so an entry whose numbers do not
                                ' parse is skipped without stopping the remaining entries.
                                Try
                                    stx = Convert.ToDecimal(col(1))
                                    stx = Decimal.Add(tmpleft, stx)
                                    styx = Convert.ToDecimal(col(3))
                                    styx = Decimal.Add(tmpleft, styx)
                                    sty = Convert.ToDecimal(col(2))
                                    sty = Decimal.Add(tmptop2, sty)
                                    styy = Convert.ToDecimal(col(4))
                                    styy = Decimal.Add(tmptop2, styy)
                                    swid = Convert.ToDouble(col(5))
                                    cl_list.line(stx, sty, styx, styy, Convert.ToDouble(swid))
                                Catch ex As Exception
                                End Try

                            Case "PIE"
                                Try
                                    stx = Convert.ToDecimal(col(1))
                                    stx = Decimal.Add(tmpleft, stx)
                                    styx = Convert.ToDecimal(col(3))
                                    styx = Decimal.Add(tmpleft, styx)
                                    sty = Convert.ToDecimal(col(2))
                                    sty = Decimal.Add(tmptop2, sty)
                                    styy = Convert.ToDecimal(col(4))
                                    styy = Decimal.Add(tmptop2, styy)
                                    swid = Convert.ToDouble(col(5))
                                    cl_list.pie(stx, sty, styx, styy, Convert.ToDouble(swid))
                                Catch ex As Exception
                                End Try

                            Case "MOJI"
                                Try
                                    stx = Convert.ToDecimal(col(1))
                                    stx = Decimal.Add(tmpleft, stx)
                                    sty = Convert.ToDecimal(col(2))
                                    sty = Decimal.Add(tmptop2, sty)
                                    ' When wid is empty the text gets 0 for both box arguments.
                                    ' Otherwise wid and heig are passed with mojisize as the
                                    ' fourth argument.
                                    If col(5) = "" Then
                                        cl_list.stringLT(col(8), stx, sty, Convert.ToDecimal(col(9)), 0, 0)
                                    Else
                                        cl_list.stringLT(col(8), stx, sty, Convert.ToDecimal(col(9)), CDec(col(5)), CDec(col(6)))
                                    End If
                                Catch ex As Exception
                                End Try

                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try

            ' ix counts labels drawn on this page. tmptop2 moves down one frame (14.8) only if
            ' another label still fits, so it goes from 0.5 to 15.3 after the first label.
            ix = ix + 1

            If ix <= xcnt Then
                tmptop2 = tmptop2 + n_left
            End If

            ' Advancing key per drawn row is what carries the position into the next PrintPage
            ' call.
            key = key + 1

        Next

        ' Rows remain, so another page follows. For example, five rows give pages starting at rows
        ' 0, 2 and 4, and the third page prints a single label.
        If key <= (ds.Tables(0).Rows.Count - 1) Then
            il_page = il_page + 1

            'プレビュー時使用
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                ' During preview, the first row of the next page is recorded so a later print pass
                ' can jump to it.
                pageStartKey.Add(key)
            End If

            If pagePreViewFlg = False Then
                ' While printing, go on when all pages were requested or il_page is still within
                ' ToPage. Otherwise stop here and reset as if the pass had finished, so the next
                ' run starts from row 0.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart keeps the FromPage jump from running again on later
                    ' pages of this pass.
                    printStart = False
                Else
                    e.HasMorePages = False
                    'プレビュー以外は開始終了キーを先読みできないので
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If

        Else
            ' All rows drawn: the cursor and page counter reset for the next run and the total is
            ' stored. Setting pagePreViewFlg to False means only the first completed pass fills
            ' pageStartKey, and later passes are handled as printing.
            e.HasMorePages = False
            'プレビュー以外は開始終了キーを先読みできないので
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
