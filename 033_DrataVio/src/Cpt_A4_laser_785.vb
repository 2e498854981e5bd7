' Prints one delivery label per page through a PrintDocument, and draws almost every item twice,
' the second copy shifted to the left. ue_query must run first. It stores the margins, fills ds
' with either one sample row or the rows queued in KronekoB2 for the current SQL login and
' gs_dentype, and loads extra drawing items from fixyprint.xml. pd_PrintPage then starts at row
' key and draws one row per page with c_listdraw, GrapeCity barcodes and QR codes, then sets
' HasMorePages. The fields key, il_page, pageStartKey, printStart and pagePreViewFlg carry state
' from one PrintPage event to the next, and from a preview pass to a later print of a page range.
Imports cmn

''' <summary>
''' Derives from Component so it can sit on a designer surface and be disposed together with a
''' container; pd is the only member that InitializeComponent creates.
''' </summary>
Public Class Cpt_A4_laser_785
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor, so InitializeComponent has already created pd
        ' before the component is added to the container.
        MyClass.New()

        '
        'Windows.Forms クラス コンポーネント デザイナーをサポートするために必要です
        '
        If (container IsNot Nothing) Then
            ' Once added, the container's Dispose also disposes this component.
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'コンポーネント デザイナーのサポートに必要です。
        InitializeComponent()

        '初期化は InitializeComponent() 呼び出しの後で行ってください。

    End Sub

    'コンポーネントは、dispose をオーバーライドしてコンポーネントの一覧をクリーン アップ
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Component dispose run even if disposing the child
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ' メモ: 以下のプロシージャはコンポーネント デザイナで必要です
    ' コンポーネント デザイナを使用して変更できます。
    ' コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

#End Region
    ''' <summary>
    ''' Declared WithEvents so that pd_PrintPage is wired through its Handles clause; either
    ''' constructor creates it through InitializeComponent.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' ue_query fills this and pd_PrintPage reads only Tables(0); ue_query clears the rows before
    ''' each query, so a second query replaces the earlier data instead of adding to it.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to print; it advances once per drawn row and returns
    ''' to 0 when a job ends, so the same component can print again.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Page counter, incremented each time another page follows and set back to 1 when a job
    ''' finishes; printing a page range compares it with ToPage.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every page and to il_page only when the last page is reached, so it
    ''' holds a page count only after a job has completed.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' During a preview, entry n-1 holds the row index where page n starts; entry 0 is seeded with
    ''' 0 on the first page.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True while page start rows are being recorded; the first job that reaches the last row sets
    ''' it to False, and later jobs then stop at ToPage instead of recording start rows.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True when the next PrintPage is the first one of a job, so the jump to FromPage's start row
    ''' happens once per job.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Raw margins stored by ue_query; pd_PrintPage divides them by 10 before passing them to
    ''' c_listdraw, and adds them unscaled to the millimetre positions of the barcode images.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Each entry is a 10-element string array read from fixyprint.xml in the order prtno, x, y,
    ''' x1, y1, wid, heig, syurui, moji, mojisize; pd_PrintPage draws the entries on every label.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' Must be called before printing. When test_flg is set, the query returns one row of fixed
    ''' sample values together with the real m_company columns, for a test label; otherwise it reads
    ''' the queued rows. The margins are stored even if the query later fails.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        ' Both branches escape single quotes in the embedded codes by doubling them before the
        ' codes are concatenated into the SQL text.
        Dim sqlstr As String = ""

        ' SQL文の構成
        ds.Clear()
        If test_flg Then
            ' The sample row's literal columns carry the names the print routine reads. It uses
            ' today's date for ukedt and kibo_dt, sets every print flag to '1' and the hour to 10
            ' so that all optional parts of the label are drawn, and fixes yprisize at '60'. The
            ' company filter means an unknown company code gives zero rows.
            sqlstr = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstr = sqlstr & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            sqlstr = sqlstr & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstr = sqlstr & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sqlstr = sqlstr & "getdate() kibo_dt, 10 kibo_jikan, '1' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstr = sqlstr & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstr = sqlstr & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax," & vbCrLf
            sqlstr = sqlstr & "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name,"
            ' When NULL, coolreito_reizokbn defaults to 1 here but to 0 in the real query below.
            sqlstr = sqlstr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,1) coolreito_reizokbn , " & vbCrLf
            sqlstr = sqlstr & "kok1,kok2,kok3,kok4,kokname1,kokname2,'60' yprisize,ypri_tori1,ypri_tori2,ypri_tori3 " & vbCrLf
            sqlstr = sqlstr & " From m_company "
            sqlstr = sqlstr & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else
            ' Each KronekoB2 row becomes one label. LEFT JOINs add the order header (Buy), the
            ' detail line matched by row_no, up to three product masters and the noshi master.
            ' m_company is joined with a comma and filtered in WHERE, so every row carries the
            ' current company's columns.
            sqlstr = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sqlstr = sqlstr & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sqlstr = sqlstr & "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            sqlstr = sqlstr & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sqlstr = sqlstr & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sqlstr = sqlstr & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sqlstr = sqlstr & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' For each product, okuri_print from the product master replaces the order's product
            ' name unless it is NULL or empty. print_flg2 and print_flg3 default to '0' when no
            ' master matches, but print_flg1 stays NULL, which reads as an empty string and so
            ' does not print.
            sqlstr = sqlstr & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sqlstr = sqlstr & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sqlstr = sqlstr & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            sqlstr = sqlstr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbCrLf
            ' The total is the three product amounts plus soryo, with NULLs as 0, cast to
            ' numeric(15,3). When tax_kbn is '1', tax = total − total / (tax_rates + 1); otherwise
            ' tax = total × tax_rates. Either result goes through dbo.hasusyori with
            ' hasusyori_kbn. Example with tax_rates 0.1: total 1100 and tax_kbn '1' gives 1100 −
            ' 1000 = 100; total 1000 with any other tax_kbn also gives 100.
            sqlstr = sqlstr & " case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sqlstr = sqlstr & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sqlstr = sqlstr & "  / (m_company.tax_rates + 1))) else "
            sqlstr = sqlstr & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sqlstr = sqlstr & "  * (m_company.tax_rates )) end tax, m_company.tax_kbn, "
            ' daibiki_amount is the plain total when tax_kbn is '1'. Otherwise it is the total
            ' plus the same dbo.hasusyori tax term, e.g. 1000 + 100 = 1100 with tax_rates 0.1.
            sqlstr = sqlstr & "case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sqlstr = sqlstr & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            sqlstr = sqlstr & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sqlstr = sqlstr & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sqlstr = sqlstr & "  * (m_company.tax_rates ))) end daibiki_amount,"
            sqlstr = sqlstr & " isnull(coolreito_reizokbn,0) coolreito_reizokbn, " & vbCrLf
            sqlstr = sqlstr & "kok1,kok2,kok3,kok4,kokname1,kokname2, yprisize,ypri_tori1,ypri_tori2,ypri_tori3 " & vbCrLf
            sqlstr = sqlstr & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sqlstr = sqlstr & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sqlstr = sqlstr & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Reads only the rows queued under the current SQL Server login (SYSTEM_USER) for
            ' gs_dentype. ORDER BY auto_no fixes the row order, and the row indexes stored in
            ' pageStartKey depend on that order.
            sqlstr = sqlstr & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sqlstr = sqlstr & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sqlstr = sqlstr & "ORDER BY KronekoB2.auto_no"
        End If

        '伝票用のＤＢへ接続し、データセットをとる
        If MySqlSelect(sqlstr, ds, True) = False Then
            Exit Sub
        End If
        ' Only XML rows whose prtno equals this value are kept.
        Dim syubetsu As String = "165"
        ' Any exception while reading the XML is swallowed, and fixprintdata keeps the entries
        ' added up to that point.
        Try

            ' fixprintdata is cleared only when the file exists, so without the file the list
            ' keeps the entries loaded by an earlier call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") Then
                fixprintdata.Clear()
                Dim tmpdata As New DataSet() '印刷データ
                tmpdata = New DataSet '固定文字追加
                tmpdata.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")

                ' Only the first table of the XML is read, and every kept column passes through
                ' BlankCheckValue as a string before it is stored.
                If tmpdata.Tables.Count > 0 Then
                    For Each tmptbrw As DataRow In tmpdata.Tables(0).Rows
                        ' Rows with other prtno values are skipped. A row that lacks any of the
                        ' ten named columns throws, which ends loading through the outer Catch.
                        If BlankCheckValue(tmptbrw.Item("prtno"), TypeS.Str).ToString = syubetsu Then
                            Dim tmpstr(9) As String
                            tmpstr(0) = BlankCheckValue(tmptbrw.Item("prtno"), TypeS.Str).ToString
                            tmpstr(1) = BlankCheckValue(tmptbrw.Item("x"), TypeS.Str).ToString
                            tmpstr(2) = BlankCheckValue(tmptbrw.Item("y"), TypeS.Str).ToString
                            tmpstr(3) = BlankCheckValue(tmptbrw.Item("x1"), TypeS.Str).ToString
                            tmpstr(4) = BlankCheckValue(tmptbrw.Item("y1"), TypeS.Str).ToString
                            tmpstr(5) = BlankCheckValue(tmptbrw.Item("wid"), TypeS.Str).ToString
                            tmpstr(6) = BlankCheckValue(tmptbrw.Item("heig"), TypeS.Str).ToString
                            tmpstr(7) = BlankCheckValue(tmptbrw.Item("syurui"), TypeS.Str).ToString
                            tmpstr(8) = BlankCheckValue(tmptbrw.Item("moji"), TypeS.Str).ToString
                            tmpstr(9) = BlankCheckValue(tmptbrw.Item("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(tmpstr)
                        End If

                    Next
                End If
                tmpdata.Dispose()


            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws one page per call. Starting at row key, it draws rows until gno exceeds nantou, which
    ''' with nantou = 1 means one row, and then decides whether more pages follow. Example with 3
    ''' rows and key 0: row 0 is drawn, gno becomes 2 and key 1, the next pass exits, and 1 &lt; 3
    ''' sets HasMorePages; the third call draws row 2, key becomes 3, and the job ends.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' On the first page of a preview, records that page 1 starts at row 0.
        If pagePreViewFlg And pageStartKey.Count = 0 Then pageStartKey.Add(0)

        ' When the chosen page range starts after page 1, the first PrintPage of the job jumps
        ' straight to that page's first row. This relies on an earlier preview having filled
        ' pageStartKey; FromPage 3 reads pageStartKey(2).
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim startpage As Integer = e.PageSettings.PrinterSettings.FromPage
            key = CInt(pageStartKey(startpage - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Set before c_listdraw receives e, so all drawing on this page uses millimetres as the
        ' Graphics unit.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim MyCls As New c_listdraw '描画用クラス
        MyCls.list = e


        Dim strFont As String
        'フォントの設定
        strFont = "ＭＳ ゴシック"
        ' Reads the font name from section OKURIJOU, key okuri_font, of the ini file; a blank
        ' value falls back to the default font set above.
        GetIniFile("OKURIJOU", "okuri_font", strFont)
        If strFont = "" Then strFont = "ＭＳ ゴシック"
        MyCls.SetFontType(strFont) 'フォントを指定する。　指定がなければこのように記述する。
        '======================================================================================================================
        ' 共通データ取得
        '======================================================================================================================
        Dim yubin1 As String = ""
        Dim yubin2 As String = ""
        Dim marginleft As Decimal
        Dim margintop As Decimal
        marginleft = topmargin
        margintop = leftmargin
        marginleft = marginleft / 10
        margintop = margintop / 10
        ' setmargin receives the stored left margin first and the top margin second, each divided
        ' by 10; for example, ue_query(50, 30, …) leads to setmargin(5, 3).
        MyCls.setmargin(margintop, marginleft)

        Dim kyori As Decimal
        kyori = 0
        '用紙１段分のマージンサイズ(mm)
        Dim mm60 As Decimal = -0.4
        Dim marginyoko As Decimal = -0.2

        ' With nantou = 1 and kyori = 0, each page holds a single label and mm20 never moves.
        Dim nantou As Integer = 1 '段数

        Dim mm20 As Decimal = marginyoko
        Dim margintate As Decimal = mm60
        ' Reset on every page; it receives its real value only when the last page is reached.
        il_totalpage = 1

        '現在の行
        Dim printno As Integer = 0
        ' Counts the labels drawn on this page, starting at 1.
        Dim gno As Integer = 1

        'ページの読込みを開始するカウント
        For printno = key To ds.Tables(0).Rows.Count - 1
            ' printno and key advance together for every drawn row, so the row read here is always
            ' the row at index key.
            Dim dr As DataRow = ds.Tables(0).Rows(printno)

            ' Only the first nantou rows are drawn. The next row reaches Exit For without
            ' advancing key, so it becomes the first row of the next page.
            If gno <= nantou Then
                '業者コード・取引先コード・データ取得と同時に印刷する数量・ページ数を決める。
                'データを行ごとに取得

                Dim soukei As String = ""
                Dim kanji As String = ""
                Dim space_str As String = "             "
                Dim HasoSoryo As String = ""
                Dim Sofuzumi As String

                ' A NULL or non-numeric tax leaves HasoSoryo empty instead of stopping the page.
                Try
                    HasoSoryo = Convert.ToInt64(dr.Item("tax")).ToString("#,##0")
                Catch ex As Exception

                End Try

                Dim checktext As String = BlankCheckValue(dr.Item("toiawase"), TypeS.Str).ToString
                ' Almost every text item is drawn twice, the second copy at x + paddingval, which
                ' is 10 c_listdraw units to the left. Image copies shift by paddingval × 10 in
                ' millimetres.
                Dim paddingval As Decimal = -10

                ' The tracking number is split 4-4-4, e.g. '123456789012' becomes
                ' '1234-5678-9012'. Substring needs at least 12 characters, so a shorter value
                ' throws here.
                If checktext <> "" Then
                    soukei = checktext.Substring(0, 4) & "-" & checktext.Substring(4, 4) & "-" & checktext.Substring(8, 4)
                    MyCls.stringLC(soukei, mm20 + 16.5, margintate + 7.35, 12, 4, 0.4)
                    MyCls.stringLC(soukei, mm20 + 16.5 + paddingval, margintate + 7.35, 12, 4, 0.4)
                End If



                '送り先　住所１・住所２の表示

                '送り先電話　郵便番号　表示

                soukei = ""
                ' The postcode is shown as its first three characters, a hyphen and the rest, so
                ' '1234567' becomes '123-4567'; an empty value prints just '-'.
                soukei = Mid(CStr(BlankCheckValue(dr.Item("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr.Item("todoke_zip"), TypeS.Str)), 4)
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 2.8, 8, 2.5, 0.3)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 2.8, 8, 2.5, 0.3)

                MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("todoke_tel"), TypeS.Str).ToString, mm20 + 12.9, margintate + 2.8, 8, 3, 0.3)
                MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("todoke_tel"), TypeS.Str).ToString, mm20 + 12.9 + paddingval, margintate + 2.8, 8, 3, 0.3)

                '送り先 住所１ 住所2の表示
                soukei = ""
                ' Address 1, address 2 and the company or care-of name form three lines of one
                ' text block.
                soukei = BlankCheckValue(dr.Item("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("todoke_name2"), TypeS.Str)
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 3.1, 11, 6.5, 1.5)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 3.1, 11, 6.5, 1.5)

                soukei = ""
                soukei = BlankCheckValue(dr.Item("todoke_name"), TypeS.Str) + " "
                ' Honorific codes: '001' gives 様, '002' 御中 and '003' 先生; any other value,
                ' including empty, falls back to 様.
                Select Case BlankCheckValue(dr.Item("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        soukei = soukei & "様"
                    Case "002"
                        soukei = soukei & "御中"
                    Case "003"
                        soukei = soukei & "先生"
                    Case Else
                        soukei = soukei & "様"
                End Select
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 4.6, 12, 6.5, 0.6)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 4.6, 12, 6.5, 0.6)

                '送り主　郵便番号　表示

                soukei = ""
                ' When the sender is also the recipient, irai_print_kbn decides whose postcode is
                ' shown: '1' the sender's and '2' the company's; any other value leaves it blank.
                ' Two NULL ids compare equal here as empty strings.
                If dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString Then
                    Select Case dr.Item("irai_print_kbn").ToString
                        Case "1" '送り主
                            soukei = Mid(CStr(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str)), 4)
                        Case "2" '引受店
                            soukei = Mid(CStr(BlankCheckValue(dr.Item("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr.Item("company_zip"), TypeS.Str)), 4)
                    End Select
                Else
                    soukei = Mid(CStr(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str)), 4)
                End If
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 5.3, 8, 2.5, 0.3)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 5.3, 8, 2.5, 0.3)

                '送り主　住所１・住所２の表示
                soukei = ""
                ' The same three-way choice applies to telephone, address and name; with any other
                ' irai_print_kbn value the whole sender block stays empty.
                If dr.Item("irai_id").ToString = dr.Item("todoke_id").ToString Then
                    Select Case dr.Item("irai_print_kbn").ToString
                        Case "1" '送り主
                            MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("irai_tel"), TypeS.Str).ToString, mm20 + 12.9, margintate + 5.3, 8, 3, 0.3)
                            MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("irai_tel"), TypeS.Str).ToString, mm20 + 12.9 + paddingval, margintate + 5.3, 8, 3, 0.3)
                            soukei = BlankCheckValue(dr.Item("irai_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("irai_add2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("irai_name2"), TypeS.Str).ToString
                            MyCls.stringLT(soukei, mm20 + 11.5, margintate + 5.6, 11, 8.5, 0.8)
                            MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 5.6, 11, 8.5, 0.8)
                            soukei = ""
                            soukei = BlankCheckValue(dr.Item("irai_name"), TypeS.Str).ToString
                            Select Case BlankCheckValue(dr.Item("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    soukei = soukei & "様"
                                Case "002"
                                    soukei = soukei & "御中"
                                Case "003"
                                    soukei = soukei & "先生"
                                Case Else
                                    soukei = soukei & "様"
                            End Select
                            MyCls.stringLT(soukei, mm20 + 11.5, margintate + 6.4, 12, 8.5, 0.4)
                            MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 6.4, 12, 8.5, 0.4)
                        Case "2" '引受店
                            '会社電話入れる
                            MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("company_tel"), TypeS.Str).ToString, mm20 + 12.9, margintate + 5.3, 8, 3, 0.3)
                            MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("company_tel"), TypeS.Str).ToString, mm20 + 12.9 + paddingval, margintate + 5.3, 8, 3, 0.3)

                            soukei = BlankCheckValue(dr.Item("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("company_name"), TypeS.Str)
                            MyCls.stringLT(soukei, mm20 + 11.5, margintate + 5.6, 11, 8.5, 0.8)
                            MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 5.6, 11, 8.5, 0.8)
                            ' For the company case the representative's name is printed with a
                            ' trailing space and no honorific.
                            soukei = BlankCheckValue(dr.Item("daihyo_name"), TypeS.Str) + " "
                            MyCls.stringLT(soukei, mm20 + 11.5, margintate + 6.4, 12, 8.5, 0.4)
                            MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 6.4, 12, 4.5, 0.4)
                    End Select

                Else
                    ' When the sender differs from the recipient, the sender's own telephone,
                    ' address and name with honorific are always used.
                    MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("irai_tel"), TypeS.Str).ToString, mm20 + 12.9, margintate + 5.3, 8, 3, 0.3)
                    MyCls.stringLT("TEL：" & BlankCheckValue(dr.Item("irai_tel"), TypeS.Str).ToString, mm20 + 12.9 + paddingval, margintate + 5.3, 8, 3, 0.3)
                    soukei = BlankCheckValue(dr.Item("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("irai_name2"), TypeS.Str)
                    MyCls.stringLT(soukei, mm20 + 11.5, margintate + 5.6, 11, 8.5, 0.8)
                    MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 5.6, 11, 8.5, 0.8)
                    soukei = ""
                    soukei = BlankCheckValue(dr.Item("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr.Item("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            soukei = soukei & "様"
                        Case "002"
                            soukei = soukei & "御中"
                        Case "003"
                            soukei = soukei & "先生"
                        Case Else
                            soukei = soukei & "様"
                    End Select
                    MyCls.stringLT(soukei, mm20 + 11.5, margintate + 6.4, 12, 8.5, 0.4)
                    MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 6.4, 12, 8.5, 0.4)

                End If

                '商品名の表示
                soukei = ""
                If dr.Item("print_flg1").ToString = "1" Then soukei = BlankCheckValue(BlankCheckValue(dr.Item("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr.Item("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr.Item("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                If dr.Item("print_flg2").ToString = "1" Then soukei = soukei + vbCrLf + BlankCheckValue(BlankCheckValue(dr.Item("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr.Item("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr.Item("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                If dr.Item("print_flg3").ToString = "1" Then soukei = soukei + vbCrLf + BlankCheckValue(BlankCheckValue(dr.Item("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr.Item("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr.Item("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 8.0, 12, 6.5, 2.2)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 8.0, 12, 6.5, 2.2)

                ' The parcel count is printed only when it is positive; zero or an empty value
                ' prints nothing.
                If BlankCheckValue(dr.Item("kogutisu"), TypeS.Num) > 0 Then
                    soukei = BlankCheckValue(dr.Item("kogutisu"), TypeS.Num).ToString
                Else
                    soukei = ""
                End If
                MyCls.stringLT(soukei, mm20 + 19.0, margintate + 11.3, 11, 0.9, 0.7)
                MyCls.stringLT(soukei, mm20 + 19.0 + paddingval, margintate + 11.3, 11, 0.9, 0.7)
                '希望日付
                soukei = ""
                ' The delivery date prints as MM/dd only when haitatu_print_kbn is '1' and kibo_dt
                ' is not empty. A NULL value gives an empty string, which a VB string comparison
                ' treats as equal to Nothing.
                If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                    Dim d As DateTime = Convert.ToDateTime(dr.Item("kibo_dt"))
                    MyCls.stringCC(d.ToString("MM/dd"), mm20 + 16.5, margintate + 12.6, 3.4, 1, 20)
                    MyCls.stringCC(d.ToString("MM/dd"), mm20 + 16.5 + paddingval, margintate + 12.6, 3.4, 1, 20)
                End If

                ' Hour bands: 1–11 gives 午前中, 12–13 12～14時, 14–15, 16–17 and 18–19 the matching
                ' two-hour slots, 20–21 20～21時, and any other number (0, or 22 and above) 希望なし.
                ' Int truncates, so '13.5' falls in 12～14時. An empty or non-numeric value prints
                ' nothing, and haitatu_print_kbn is not checked here.
                If dr.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr.Item("kibo_jikan").ToString) Then
                    Dim hour As Object = Int(dr.Item("kibo_jikan").ToString)
                    If hour >= 1 AndAlso hour <= 11 Then
                        soukei = "午前中"
                    ElseIf hour >= 12 AndAlso hour <= 13 Then
                        soukei = "12～14時"
                    ElseIf hour >= 14 AndAlso hour <= 15 Then
                        soukei = "14～16時"
                    ElseIf hour >= 16 AndAlso hour <= 17 Then
                        soukei = "16～18時"
                    ElseIf hour >= 18 AndAlso hour <= 19 Then
                        soukei = "18～20時"
                    ElseIf hour >= 20 AndAlso hour <= 21 Then
                        soukei = "20～21時"
                    Else
                        soukei = "希望なし"
                    End If
                    MyCls.stringCC(soukei, mm20 + 16.5, margintate + 13.7, 3.4, 0.4, 12)
                    MyCls.stringCC(soukei, mm20 + 16.5 + paddingval, margintate + 13.7, 3.4, 0.4, 12)
                End If

                '冷蔵希望
                soukei = ""
                ' For '1' the code draws filled boxes holding white チルド text set vertically plus
                ' two ﾁﾙﾄﾞ tags; '2' draws the same layout with 冷凍; other values draw no mark. The
                ' vertical text and the top tag are drawn once, and only the lower tag gets the
                ' shifted copy.
                Select Case dr.Item("cool_kbn").ToString
                    Case "1"
                        MyCls.wakufill(mm20 + 10.4, margintate + 4.5, 0.6, 2.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("チ", mm20 + 10.4, margintate + 4.6, 12, 0.5, 1)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("ル", mm20 + 10.4, margintate + 5.6, 12, 0.5, 1)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("ド", mm20 + 10.4, margintate + 6.6, 12, 0.5, 1)

                        MyCls.wakufill(mm20 + 3.7, margintate + 1.9, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("ﾁﾙﾄﾞ", mm20 + 3.9, margintate + 2, 12, 1.5, 1)
                        MyCls.wakufill(mm20 + 14.4, margintate + 13, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("ﾁﾙﾄﾞ", mm20 + 14.6, margintate + 13.1, 12, 1.5, 1)

                        MyCls.wakufill(mm20 + 14.4 + paddingval, margintate + 13, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("ﾁﾙﾄﾞ", mm20 + 14.6 + paddingval, margintate + 13.1, 12, 1.5, 1)
                    Case "2"
                        MyCls.wakufill(mm20 + 10.4, margintate + 4.5, 0.6, 2.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("冷", mm20 + 10.4, margintate + 4.6, 12, 1.5, 1)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("凍", mm20 + 10.4, margintate + 6.6, 12, 1.5, 1)

                        MyCls.wakufill(mm20 + 3.7, margintate + 1.9, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("冷凍", mm20 + 3.9, margintate + 2, 12, 1.5, 1)
                        MyCls.wakufill(mm20 + 14.4, margintate + 13, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("冷凍", mm20 + 14.6, margintate + 13.1, 12, 1.5, 1)

                        MyCls.wakufill(mm20 + 14.4 + paddingval, margintate + 13, 1.4, 0.6)
                        MyCls.setbrushColor(Brushes.White) '文字色
                        MyCls.stringLT("冷凍", mm20 + 14.6 + paddingval, margintate + 13.1, 12, 1.5, 1)
                    Case Else
                End Select
                soukei = ""
                ' Remarks are printed only when tekiyo_print_kbn is '1'; otherwise an empty string
                ' is drawn in their place.
                If dr.Item("tekiyo_print_kbn").ToString = "1" Then soukei = soukei + BlankCheckValue(dr.Item("tekiyo"), TypeS.Str)
                MyCls.stringLT(soukei, mm20 + 11.0, margintate + 13, 12, 2.5, 1.3)
                MyCls.stringLT(soukei, mm20 + 11.0 + paddingval, margintate + 13, 12, 2.5, 1.3)

                soukei = ""
                ' The noshi text follows the same rule with nosi_print_kbn.
                If dr.Item("nosi_print_kbn").ToString = "1" Then soukei = soukei + BlankCheckValue(dr.Item("nosi"), TypeS.Str)
                MyCls.stringLT(soukei, mm20 + 11.5, margintate + 10.2, 10, 8, 0.5)
                MyCls.stringLT(soukei, mm20 + 11.5 + paddingval, margintate + 10.2, 8, 8, 0.5)

                'サイズ
                MyCls.stringLT(BlankCheckValue(dr.Item("yprisize"), TypeS.Str).ToString, mm20 + 15.5, margintate + 12.4, 12, 0.8, 0.4)
                ' The size text is drawn for every row regardless of any flag.
                MyCls.stringLT(BlankCheckValue(dr.Item("yprisize"), TypeS.Str).ToString, mm20 + 15.5 + paddingval, margintate + 12.4, 12, 0.8, 0.4)
                ' When haso_print_kbn is '1', a 取扱 tag is drawn beside a three-line block. The
                ' block shows ypri_tori1–3 if any of them is non-empty; otherwise it shows the
                ' company and representative name, the company address, and 'Tel' with the company
                ' number.
                If BlankCheckValue(dr.Item("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                    MyCls.FillRoundedRectangle("取扱", Brushes.Black, 7, mm20 + 11.5, margintate + 10.7, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                    MyCls.FillRoundedRectangle("取扱", Brushes.Black, 7, mm20 + 11.5 + paddingval, margintate + 10.7, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                    If BlankCheckValue(dr.Item("ypri_tori1"), TypeS.Str).ToString = "" And BlankCheckValue(dr.Item("ypri_tori2"), TypeS.Str).ToString = "" And BlankCheckValue(dr.Item("ypri_tori3"), TypeS.Str).ToString() = "" Then
                        MyCls.stringLT(BlankCheckValue(dr.Item("company_name"), TypeS.Str).ToString & " " & BlankCheckValue(dr.Item("daihyo_name"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("company_add1"), TypeS.Str).ToString & BlankCheckValue(dr.Item("company_add2"), TypeS.Str).ToString & vbCrLf & "Tel " & BlankCheckValue(dr.Item("company_tel"), TypeS.Str).ToString, mm20 + 11.9, margintate + 10.7, 7, 4.3, 0.7)
                        MyCls.stringLT(BlankCheckValue(dr.Item("company_name"), TypeS.Str).ToString & " " & BlankCheckValue(dr.Item("daihyo_name"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("company_add1"), TypeS.Str).ToString & BlankCheckValue(dr.Item("company_add2"), TypeS.Str).ToString & vbCrLf & "Tel " & BlankCheckValue(dr.Item("company_tel"), TypeS.Str).ToString, mm20 + 11.9 + paddingval, margintate + 10.7, 7, 4.3, 0.7)
                    Else
                        MyCls.stringLT(BlankCheckValue(dr.Item("ypri_tori1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("ypri_tori2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("ypri_tori3"), TypeS.Str).ToString, mm20 + 11.9, margintate + 10.7, 7, 4.3, 0.7)
                        MyCls.stringLT(BlankCheckValue(dr.Item("ypri_tori1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("ypri_tori2"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr.Item("ypri_tori3"), TypeS.Str).ToString, mm20 + 11.9 + paddingval, margintate + 10.7, 7, 4.3, 0.7)
                    End If

                End If

                soukei = ""
                ' The reception number is Denno-sort_no, e.g. '123456-2', and is shown only when
                ' ukeno_print_kbn is '1'.
                soukei = soukei & "受付番号:" & dr.Item("Denno").ToString & "-" & dr.Item("sort_no").ToString
                If BlankCheckValue(dr.Item("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    MyCls.stringLT(soukei, mm20 + 11.7, margintate + 7.35, 12, 4, 0.4)
                    MyCls.stringLT(soukei, mm20 + 11.7 + paddingval, margintate + 7.35, 12, 4, 0.4)
                End If
                ' siwake_cd drives both the Code39 sorting barcode and the 2-2-2 text below; an
                ' empty value means neither is drawn.
                If BlankCheckValue(dr.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                    Sofuzumi = ""
                Else
                    Sofuzumi = dr.Item("siwake_cd").ToString
                End If

                If Sofuzumi <> "" Then
                    ' Code39 with a check digit and a 35 × 10 mm bar size, drawn once. Its
                    ' position is mm20 × 10 and margintate × 10 plus the raw margins and a fixed
                    ' millimetre offset. The value 'XXXXXX' is encoded and captioned as '00'.
                    Dim gcbarcode As New GrapeCity.Win.BarCode.GcBarCode()
                    gcbarcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                    gcbarcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    gcbarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 10)

                    gcbarcode.MessageFont = New Font("ＭＳ ゴシック", 10)
                    gcbarcode.CheckDigit = True
                    gcbarcode.Message = True
                    gcbarcode.MessageVal = ""

                    If Sofuzumi = "XXXXXX" Then
                        gcbarcode.Value = "00"
                        gcbarcode.MessageVal = "00"
                    Else
                        gcbarcode.Value = Sofuzumi
                        gcbarcode.MessageVal = Sofuzumi
                    End If

                    ' The metafile, its caption font and the barcode object are disposed right
                    ' after drawing, so each label creates and releases its own set.
                    Dim a_img As Image = gcbarcode.CreateMetafile()
                    e.Graphics.DrawImage(a_img, CSng((mm20 * 10) + leftmargin) + 111, CSng((margintate * 10) + topmargin) + 13, 40, 12.2F)
                    a_img.Dispose()
                    gcbarcode.MessageFont.Dispose()
                    gcbarcode.Dispose()
                End If

                If BlankCheckValue(dr.Item("siwake_cd").ToString, TypeS.Str) = "" Then
                    Sofuzumi = ""
                Else
                    Sofuzumi = dr.Item("siwake_cd").ToString
                End If
                If Sofuzumi <> "" Then
                    Dim kok1, kok2, kok3 As String
                    ' The sorting code is printed as three 2-character groups, e.g. '196203'
                    ' becomes '19-62-03'; Substring needs at least 6 characters.
                    kok1 = Sofuzumi.Substring(0, 2)
                    kok2 = Sofuzumi.Substring(2, 2)
                    kok3 = Sofuzumi.Substring(4, 2)
                    MyCls.stringLT(kok1 & "-" & kok2 & "-" & kok3, mm20 + 1.2, margintate + 1.1, 20, 3, 1)
                End If
                ' NW7 barcode of the tracking number with 'A' as start and stop characters and no
                ' check digit. It is drawn twice, the copy 100 mm to the left (paddingval × 10).
                If checktext <> "" Then
                    Dim gcbarcode As New GrapeCity.Win.BarCode.GcBarCode()
                    gcbarcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    gcbarcode.Value = "A" & dr.Item("toiawase").ToString & "A"
                    gcbarcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    gcbarcode.CheckDigit = False

                    gcbarcode.MessageFont = New Font("ＭＳ ゴシック", 10)
                    gcbarcode.Message = True

                    gcbarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(45, 12.2F)

                    Dim a_img As Image = gcbarcode.CreateMetafile()
                    e.Graphics.DrawImage(a_img, CSng(mm20 * 10) + 157 + CSng(leftmargin), CSng(margintate * 10) + 13 + CSng(topmargin), 45, 12.2F)
                    e.Graphics.DrawImage(a_img, CSng(mm20 * 10) + 157 + CSng(leftmargin) + CSng(paddingval * 10), CSng(margintate * 10) + 13 + CSng(topmargin), 45, 12.2F)
                    a_img.Dispose()
                    gcbarcode.MessageFont.Dispose()
                    gcbarcode.Dispose()
                End If
                Dim bar_text As String = ""
                If BlankCheckValue(dr.Item("kok1"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok2"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok3"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok4"), TypeS.Str).ToString <> "" Then bar_text = BlankCheckValue(dr.Item("kok1"), TypeS.Str).ToString & "-" & BlankCheckValue(dr.Item("kok2"), TypeS.Str).ToString & "-" & BlankCheckValue(dr.Item("kok3"), TypeS.Str).ToString & "-" & BlankCheckValue(dr.Item("kok4"), TypeS.Str).ToString

                Dim kokQRstr As String = ""
                ' Model 2 QR code with error level L and a 35 × 35 mm symbol, scaled into a 15 ×
                ' 15 mm box when drawn.
                Dim gc As New GrapeCity.Win.BarCode.GcBarCode()
                gc.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
                gc.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
                gc.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
                gc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
                gc.Message = False

                ' The customer QR is built only when kok1–kok4 are all non-empty. Its text is
                ' 'CCH:01;CID:', then the four parts joined without separators, then ';CPD::'.
                If BlankCheckValue(dr.Item("kok1"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok2"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok3"), TypeS.Str).ToString <> "" And BlankCheckValue(dr.Item("kok4"), TypeS.Str).ToString <> "" Then kokQRstr = "CCH:01;CID:" & BlankCheckValue(dr.Item("kok1"), TypeS.Str).ToString & BlankCheckValue(dr.Item("kok2"), TypeS.Str).ToString & BlankCheckValue(dr.Item("kok3"), TypeS.Str).ToString & BlankCheckValue(dr.Item("kok4"), TypeS.Str).ToString & ";CPD::"


                ' Without that text nothing is drawn, but gc is still disposed below. The QR and
                ' its caption are drawn once, with no shifted copy.
                If kokQRstr <> "" Then
                    gc.Value = kokQRstr
                    Dim a_img_qr As Image = gc.CreateMetafile()
                    e.Graphics.DrawImage(a_img_qr, CSng((mm20 * 10) + leftmargin) + 185, CSng((margintate * 10) + topmargin) + 83, 15, 15)
                    MyCls.stringCC("↑顧客ｺｰﾄﾞ↑", mm20 + 18.5, margintate + 9.8, 1.5, 0.2, 6)
                    a_img_qr.Dispose()
                End If
                gc.Dispose()

                Dim hiduke As String
                ' hiduke (yyyyMMdd) uses the same condition as the printed delivery date and is
                ' passed to the acceptance QR below.
                If dr.Item("haitatu_print_kbn").ToString = "1" AndAlso dr.Item("kibo_dt").ToString <> Nothing Then
                    hiduke = Convert.ToDateTime(dr.Item("kibo_dt")).ToString("yyyyMMdd")
                Else
                    hiduke = ""
                End If
                Dim Zikan As String
                ' The same hour bands as the printed text, mapped to codes: 1–11 gives '51', 12–13
                ' '52', 14–15 '53', 16–17 '54', 18–19 '55', 20–21 '56', and any other number '00'.
                ' A missing or non-numeric hour gives ''. For example, kibo_jikan 14 gives '53'.
                If dr.Item("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr.Item("kibo_jikan").ToString) Then
                    Dim hour As Object = Int(dr.Item("kibo_jikan").ToString)
                    If hour >= 1 AndAlso hour <= 11 Then
                        Zikan = "51" ' "午前中"
                    ElseIf hour >= 12 AndAlso hour <= 13 Then
                        Zikan = "52"
                    ElseIf hour >= 14 AndAlso hour <= 15 Then
                        Zikan = "53"
                    ElseIf hour >= 16 AndAlso hour <= 17 Then
                        Zikan = "54"
                    ElseIf hour >= 18 AndAlso hour <= 19 Then
                        Zikan = "55"
                    ElseIf hour >= 20 AndAlso hour <= 21 Then
                        Zikan = "56"
                    Else
                        Zikan = "00"
                    End If
                Else
                    Zikan = ""
                End If
                ' Same settings as the customer QR, but with the version fixed at 4.
                Dim gc1 As New GrapeCity.Win.BarCode.GcBarCode()
                gc1.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
                gc1.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.L
                gc1.QRCode.Version = 4
                gc1.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
                gc1.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                gc1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
                gc1.Message = False

                ' All three calls pass the tracking number, recipient postcode, hiduke and Zikan.
                ' Only the two Boolean arguments after Zikan change with cool_kbn: '1' passes
                ' False then True, '2' passes True then False, and any other value passes both
                ' False.
                Select Case dr.Item("cool_kbn").ToString
                    Case "1"
                        gc1.Value = cls_ypri.CreateQrString(dr.Item("toiawase").ToString, CStr(BlankCheckValue(dr.Item("todoke_zip"), TypeS.Str)), hiduke, Zikan, False, True, False, "", "")
                    Case "2"
                        gc1.Value = cls_ypri.CreateQrString(dr.Item("toiawase").ToString, CStr(BlankCheckValue(dr.Item("todoke_zip"), TypeS.Str)), hiduke, Zikan, True, False, False, "", "")
                    Case Else
                        gc1.Value = cls_ypri.CreateQrString(dr.Item("toiawase").ToString, CStr(BlankCheckValue(dr.Item("todoke_zip"), TypeS.Str)), hiduke, Zikan, False, False, False, "", "")
                End Select

                Dim a_img_qr1 As Image = gc1.CreateMetafile()
                ' Drawn once, 165 mm right and 102 mm down from the label origin plus the raw
                ' margins, with the caption 引受用 beneath it.
                e.Graphics.DrawImage(a_img_qr1, CSng((mm20 * 10) + leftmargin) + 165, CSng((margintate * 10) + topmargin) + 102, 15, 15)
                a_img_qr1.Dispose()
                gc1.Dispose()
                MyCls.stringCC("↑引受用↑", mm20 + 16.5, margintate + 11.7, 1.5, 0.2, 6)

                ' The fixed items are drawn on every label, offset by mm20 and margintate. syurui
                ' selects LINE, PIE or MOJI without regard to case, and other kinds are ignored.
                ' Each item has its own Try, so an unparsable number skips only that item.
                Try
                    If fixprintdata.Count > 0 Then
                        For Each kstr As String() In fixprintdata

                            Dim tx, tx1, ty, ty1 As Decimal
                            tx = 0
                            tx1 = 0
                            ty = 0
                            ty1 = 0

                            Dim tyster As Decimal
                            Select Case kstr(7).ToUpper
                                ' LINE and PIE both take the points x,y and x1,y1 and pass wid as
                                ' the last argument; heig, moji and mojisize are not read for
                                ' these kinds.
                                Case "LINE"
                                    Try
                                        tx = Convert.ToDecimal(kstr(1))
                                        tx = mm20 + tx
                                        tx1 = Convert.ToDecimal(kstr(3))
                                        tx1 = mm20 + tx1
                                        ty = Convert.ToDecimal(kstr(2))
                                        ty = margintate + ty
                                        ty1 = Convert.ToDecimal(kstr(4))
                                        ty1 = margintate + ty1
                                        tyster = Convert.ToDouble(kstr(5))
                                        MyCls.line(tx, ty, tx1, ty1, tyster)
                                    Catch ex As Exception

                                    End Try

                                Case "PIE"
                                    Try
                                        tx = Convert.ToDecimal(kstr(1))
                                        tx = mm20 + tx
                                        tx1 = Convert.ToDecimal(kstr(3))
                                        tx1 = mm20 + tx1
                                        ty = Convert.ToDecimal(kstr(2))
                                        ty = margintate + ty
                                        ty1 = Convert.ToDecimal(kstr(4))
                                        ty1 = margintate + ty1
                                        tyster = Convert.ToDouble(kstr(5))
                                        MyCls.pie(tx, ty, tx1, ty1, tyster)
                                    Catch ex As Exception

                                    End Try
                                ' MOJI draws moji at x,y with mojisize as the font size. An empty
                                ' wid passes 0 for both the width and height arguments; otherwise
                                ' wid and heig are passed.
                                Case "MOJI"
                                    Try
                                        tx = Convert.ToDecimal(kstr(1))
                                        tx = mm20 + tx

                                        ty = Convert.ToDecimal(kstr(2))
                                        ty = margintate + ty

                                        If kstr(5) = "" Then
                                            MyCls.stringLT(kstr(8), tx, ty, Convert.ToDecimal(kstr(9)), 0, 0)
                                        Else

                                            MyCls.stringLT(kstr(8), tx, ty, Convert.ToDecimal(kstr(9)), CDec(kstr(5)), CDec(kstr(6)))
                                        End If
                                    Catch ex As Exception

                                    End Try
                            End Select

                        Next

                    End If

                Catch ex As Exception

                End Try


            Else
                ' Reached for the row after the last one drawn; key is not advanced, so that row
                ' opens the next page.
                Exit For

            End If
            '1ページ分に印刷する行数のカウント
            gno = gno + 1
            ' With kyori = 0 this leaves mm20 unchanged.
            If gno <= nantou Then mm20 = mm20 + kyori
            ' key advances only after a row is drawn, so after Exit For it points at the first row
            ' of the next page.
            key = key + 1
        Next

        ' Rows remain, so another page follows. During a preview, the next page's start row is
        ' recorded. In a real print (pagePreViewFlg False), the job stops once il_page passes
        ' ToPage and resets for the next job; with ToPage 2 it stops when il_page becomes 3.
        If key < ds.Tables(0).Rows.Count Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then pageStartKey.Add(key)
            If pagePreViewFlg = False Then
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Setting this to False keeps later pages of the same job from jumping back to
                    ' FromPage's start row.
                    printStart = False
                End If
            End If
        Else
            ' The last row has been drawn, so the job ends. key and il_page reset so the next job
            ' starts at row 0 and page 1, and pagePreViewFlg is cleared so that pageStartKey is no
            ' longer extended.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub
End Class
