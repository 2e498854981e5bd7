' Prints customer address labels onto label sheets. ue_query loads the customers queued in
' w_cust_print for the current company and database user into ds, and puts padding rows in front
' of them. pd_PrintPage then lays those rows out page by page in a column-by-row grid using the
' LabelInfo geometry. Yu-mail label names get a postage frame and a digit-by-digit postal code;
' other labels get a hyphenated postal code, four stacked text bands and, on request, a customer
' barcode. The first rendering records where each page starts so a later page-range print can jump
' to the right row; pd_PrintPage reads ds and LabelClass, so ue_query has to run first.
Imports System.Drawing.Printing
Imports cmn
Imports cls
Imports System.ComponentModel
Imports kihon
Imports GrapeCity.Win.PlusPak


Public Class Cpt_label_print
    Implements If_plugin
    ''' <summary>
    ''' Holds the query result in Tables(0), including the padding rows; ue_query clears and refills
    ''' it each time it runs.
    ''' </summary>
    Private ds As New DataSet

    ''' <summary>
    ''' Label sheet geometry and name; pd_PrintPage reads it on every page and picks its drawing
    ''' branch from LabelName.
    ''' </summary>
    Public LabelClass As LabelInfo
    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to print; it carries over between PrintPage calls and
    ''' is reset to 0 when a run ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being printed, counted from 1; it is reset to 1 after the last page.
    ''' </summary>
    Public il_page As Integer = 1   '印刷ページ
    ''' <summary>
    ''' Set to the page count reached when a run ends.
    ''' </summary>
    Public il_totalpage As Integer   '印刷ページ
    '保留フラグ
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Entry n-1 is the row index at which page n starts, recorded only while pagePreViewFlg is
    ''' True; a later FromPage print reads it to find where to begin.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' Starts True so the first full rendering records page starts; it is set to False once a run
    ''' reaches the last row.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True until the first page of a print run has been produced, so the FromPage jump is applied
    ''' only once per run.
    ''' </summary>
    Private printStart As Boolean = True    '印刷開始
    Private startno As Integer
    ''' <summary>
    ''' When True, text bands are squeezed to leave room under them for a customer barcode.
    ''' </summary>
    Private CustBarcodeFlg As Boolean

    '接続インターフェースプロパティ
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Exposes the shared global object through the plugin interface.
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' DirectCast throws if the host passes any type other than Cls_GlovalValiable; gs_company
        ' from this object filters the query in ue_query.
        ClsGloval = DirectCast(val, Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' Loads the label data: startno is the 1-based position on the sheet where the first real
    ''' label should go, and bln_barcode turns on barcode printing.
    ''' </summary>
    Public Sub ue_query(ag_label As LabelInfo, ByVal startno As Integer, Optional bln_barcode As Boolean = False)

        LabelClass = ag_label
        startno = startno
        CustBarcodeFlg = bln_barcode

        Dim ls_sql As String = ""

        ' Clearing both collections means a previous run's rows and recorded page starts do not
        ' leak into this one.
        ds.Clear()
        pageStartKey.Clear()
        ' The CASE turns the honorific code into text: '001' gives 様, '002' 御中, '003' 先生, and
        ' anything else an empty string that is appended after the name.
        ls_sql = " SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_zip, " & vbCrLf

        ls_sql += "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, " & vbCrLf
        ls_sql += "Customer.Customer_name2, Customer.customer_tel, Customer.customer_kana, " & vbCrLf
        ls_sql += "CASE Customer.keisyo WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END as keisyo " & vbCrLf

        ls_sql += "FROM w_cust_print, Customer " & vbCrLf
        ls_sql += "WHERE ( w_cust_print.company_cd = Customer.company_cd ) AND " & vbCrLf
        ls_sql += "( w_cust_print.Customer_id = Customer.Customer_id ) and " & vbCrLf
        ' Single quotes in the company code are doubled so the value stays inside the SQL literal;
        ' SYSTEM_USER limits rows to those queued by the current database login.
        ls_sql += "( ( w_cust_print.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and ( w_cust_print.sysuser = SYSTEM_USER ) ) " & vbCrLf
        ' Ordering by autoid keeps labels in the order the customers were queued.
        ls_sql += "ORDER BY autoid, Customer.Customer_id"

        ' On a failed query ds stays empty and no padding is added.
        If MySqlSelect(ls_sql, ds, True) = False Then
            Exit Sub
        End If

        '開始位置まで空行を挿入する
        For i As Integer = 1 To startno - 1
            ' Adds startno-1 padding rows at the front; for example startno 4 adds 3, so the first
            ' customer lands in the fourth label position. Since all padding rows are alike,
            ' inserting each at index 0 is enough.
            Dim ldr_new As DataRow = ds.Tables(0).NewRow

            ' 9999999 marks a padding row; the zip logic in pd_PrintPage tests this value so no
            ' postal code is drawn for it.
            ldr_new.Item("Customer_id") = 9999999

            ds.Tables(0).Rows.InsertAt(ldr_new, 0)

        Next


    End Sub


    '印刷処理
    'クリックでUNから印刷処理が呼ばれる。
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage



        ' During the preview pass page 1 always starts at row 0, which makes pageStartKey(n-1)
        ' line up with page n.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' For a range such as pages 3 to 5, key jumps to pageStartKey(2), which has to have been
        ' filled by an earlier preview pass, and il_page takes the start page number.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            Dim fromPage As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(fromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' The barcode DrawImage call below works in this millimetre unit directly.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        'レポートクラス設定
        Dim cls As cmn.c_listdraw
        cls = New cmn.c_listdraw

        cls.list = e

        Dim fontname As String = "ＭＳ ゴシック"
        ' Font name comes from the OKURIJOU section of the ini file and falls back to MS Gothic
        ' when that entry is empty.
        GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then
            fontname = "ＭＳ ゴシック"
        End If

        cls.SetFontType(fontname)

        Dim strTopMargin As String = ""
        Dim strLeftMargin As String = ""

        Dim TopMargin As Decimal
        Dim LeftMargin As Decimal

        ' Printer-specific offsets from the Label section of the ini file; an empty entry means no
        ' offset.
        GetIniFile("Label", "TopMargin", strTopMargin)
        If strTopMargin = "" Or strTopMargin = vbNullString Then
            TopMargin = 0
        Else
            TopMargin = CDec(strTopMargin)
        End If

        GetIniFile("Label", "LeftMargin", strLeftMargin)
        If strLeftMargin = "" Or strLeftMargin = vbNullString Then
            LeftMargin = 0
        Else
            LeftMargin = CDec(strLeftMargin)
        End If

        ' Scaled by a tenth to match the label coordinates, which the barcode call multiplies by
        ' 10 to reach millimetres; an ini value of 5 becomes 0.5.
        TopMargin = TopMargin / CDec(10)
        LeftMargin = LeftMargin / CDec(10)

        cls.setmargin(LeftMargin, TopMargin)

        Dim intColumnCount As Integer = LabelClass.ColumnCount      '桁数
        Dim intRowCount As Integer = LabelClass.RowCount            '行数

        Dim decWidth As Decimal = LabelClass.Width                  'ラベルサイズ幅
        Dim decHeight As Decimal = LabelClass.Height                '        高さ
        Dim decTopMargin As Decimal = LabelClass.TopMargin          '開始位置上
        Dim decLeftMargin As Decimal = LabelClass.LeftMargin        '          左
        Dim decColumnSpace As Decimal = LabelClass.ColumnSpace      '列間隔
        Dim decRowSpace As Decimal = LabelClass.RowSpace            '行間隔
        Dim decXMargin As Decimal = LabelClass.XMARGIN

        ' The four used band heights split the label height, less a reserve, in the ratio 0.1,
        ' 0.3, 0.25, 0.35 (total 1.0). The reserve is 1.3 with a barcode and 0.4 without. For
        ' height 4.2 without a barcode this gives 0.38, 1.14, 0.95 and 1.33.
        Dim var_topmar1, var_topmar2, var_topmar3, var_topmar4, var_topmar5, var_topmar6 As Object
        If CustBarcodeFlg = True Then
            var_topmar1 = (Convert.ToDouble(decHeight) - 1.3) * 0.1
            var_topmar2 = (Convert.ToDouble(decHeight) - 1.3) * 0.3
            var_topmar3 = (Convert.ToDouble(decHeight) - 1.3) * 0.25
            var_topmar4 = (Convert.ToDouble(decHeight) - 1.3) * 0.35
            var_topmar5 = (Convert.ToDouble(decHeight) - 1.3) * 0.0
            var_topmar6 = (Convert.ToDouble(decHeight) - 1.3) * 0.0
        Else
            var_topmar1 = (Convert.ToDouble(decHeight) - 0.4) * 0.1
            var_topmar2 = (Convert.ToDouble(decHeight) - 0.4) * 0.3
            var_topmar3 = (Convert.ToDouble(decHeight) - 0.4) * 0.25
            var_topmar4 = (Convert.ToDouble(decHeight) - 0.4) * 0.35
            var_topmar5 = (Convert.ToDouble(decHeight) - 0.4) * 0.0
            var_topmar6 = (Convert.ToDouble(decHeight) - 0.4) * 0.0
        End If




        ' page is the column index within the current grid row, from 1 to intColumnCount.
        Dim page As Integer     '列位置
        Dim rowcount As Integer
        page = 1
        ' Labels per sheet; for 2 columns by 5 rows this is 10.
        rowcount = intColumnCount * intRowCount

        'CURRENT PRINT YPOSITION
        Dim var_yPos As Decimal = decLeftMargin
        ' var_yPos is the horizontal position and var_xPos the vertical one, as the DrawImage call
        ' shows by using var_yPos for x.
        Dim var_xPos As Decimal = decTopMargin

        il_totalpage = 1

        '行の項目設定
        Dim i As Integer = 0
        ' j counts labels placed on this page and stops the loop once the sheet is full.
        Dim j As Integer = 1

        ' Starts from key, so each page continues where the previous one stopped.
        For i = key To ds.Tables(0).Rows.Count - 1

            Dim DR As DataRow
            DR = ds.Tables(0).Rows(i)
            ' The row is read before this check, but an overflow row is neither drawn nor counted,
            ' so key stays on it for the next page.
            If j > rowcount Then Exit For

            '１レコードづつ設定
            Dim cs_bango As String = ""


            ' Six yu-mail labels use a fixed layout; every other label uses the band layout in the
            ' Else branch.
            If LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(2列×5段)" Or _
               LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)" Or _
               LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字あり(2列×5段)" Or _
               LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)" Or _
               LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)" Or _
               LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)" Then

                '郵便枠描画
                Select Case LabelClass.LabelName
                    ' Draws a 2 by 2 frame with dividers at 0.8 and 1.3 and writes the postage
                    ' text in the 0.8 to 1.3 band. The "印字なし" variants match no Case and get no
                    ' frame.
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)"

                        ' The frame text always uses MS Gothic; each Case restores the configured
                        ' font afterwards so the address lines keep it.
                        cls.SetFontType("ＭＳ ゴシック")

                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 2.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 0.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.8, CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.8, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 1.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 1.3, 0.1)

                        cls.stringCCB("料金別納", CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.8, 2, 0.5, 10)
                        cls.stringLCB("ゆうメール", CDec(var_yPos) + 0.3, CDec(var_xPos) + 2.3, 2.5, 0.8, 11.5)

                        cls.SetFontType(fontname)

                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字あり(2列×5段)"

                        cls.SetFontType("ＭＳ ゴシック")

                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 2.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 0.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 2.3, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.8, CDec(var_yPos) + 2.4, CDec(var_xPos) + 0.8, 0.1)
                        cls.line(CDec(var_yPos) + 0.4, CDec(var_xPos) + 1.3, CDec(var_yPos) + 2.4, CDec(var_xPos) + 1.3, 0.1)

                        cls.stringCCB("料金後納", CDec(var_yPos) + 0.4, CDec(var_xPos) + 0.8, 2, 0.5, 10)
                        cls.stringLCB("ゆうメール", CDec(var_yPos) + 0.3, CDec(var_xPos) + 2.3, 2.5, 0.8, 11.5)

                        cls.SetFontType(fontname)

                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)"

                        cls.SetFontType("ＭＳ ゴシック")

                        ' The ﾕ582 frames are the same shape as the 2列×5段 ones but shifted 0.2 up
                        ' and left.
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 2.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 0.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.7, CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.7, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 1.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 1.2, 0.1)

                        cls.stringCCB("料金後納", CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.7, 2, 0.5, 10)
                        cls.stringLCB("ゆうメール", CDec(var_yPos) + 0.1, CDec(var_xPos) + 2.2, 2.5, 0.8, 11.5)

                        cls.SetFontType(fontname)

                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)"

                        cls.SetFontType("ＭＳ ゴシック")

                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 2.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 0.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 2.2, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.7, CDec(var_yPos) + 2.2, CDec(var_xPos) + 0.7, 0.1)
                        cls.line(CDec(var_yPos) + 0.2, CDec(var_xPos) + 1.2, CDec(var_yPos) + 2.2, CDec(var_xPos) + 1.2, 0.1)

                        cls.stringCCB("料金別納", CDec(var_yPos) + 0.2, CDec(var_xPos) + 0.7, 2, 0.5, 10)
                        cls.stringLCB("ゆうメール", CDec(var_yPos) + 0.1, CDec(var_xPos) + 2.2, 2.5, 0.8, 11.5)

                        cls.SetFontType(fontname)

                End Select


                '郵便番号
                If DR("Customer_id") <> 9999999 Then
                    ' Padding rows and blank zips draw nothing. Otherwise each of the first seven
                    ' characters is drawn separately, 0.7 apart, so the digits can sit in boxes;
                    ' Mid returns an empty string past the end of a shorter value.
                    If BlankCheckValue(DR("Customer_zip")) = "" Then
                        cs_bango = ""
                    Else
                        cs_bango = BlankCheckValue(DR("Customer_zip")).ToString

                        If LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)" Or _
                            LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)" Or _
                            LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)" Then
                            '|---ゆうメール-料金印字なし(ﾕ582)用の上段
                            '7桁自分で書く
                            cls.stringLT(Mid(cs_bango, 1, 1), CDec(var_yPos) + 5.0, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            ' On ﾕ582 the digits start at 5.0 across and 0.2 down, instead of 3.1
                            ' and 0.4 on the 2列×5段 sheet.
                            cls.stringLT(Mid(cs_bango, 2, 1), CDec(var_yPos) + 5.7, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 3, 1), CDec(var_yPos) + 6.4, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 4, 1), CDec(var_yPos) + 7.1, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 5, 1), CDec(var_yPos) + 7.8, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 6, 1), CDec(var_yPos) + 8.5, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 7, 1), CDec(var_yPos) + 9.2, CDec(var_xPos) + 0.2, 25, 0.6, 0.8)
                            '|---
                        Else

                            cls.stringLT(Mid(cs_bango, 1, 1), CDec(var_yPos) + 3.1, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 2, 1), CDec(var_yPos) + 3.8, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 3, 1), CDec(var_yPos) + 4.5, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 4, 1), CDec(var_yPos) + 5.2, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 5, 1), CDec(var_yPos) + 5.9, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 6, 1), CDec(var_yPos) + 6.6, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                            cls.stringLT(Mid(cs_bango, 7, 1), CDec(var_yPos) + 7.3, CDec(var_xPos) + 0.4, 25, 0.6, 0.8)
                        End If
                    End If
                End If


                If LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)" Or _
                   LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)" Or _
                   LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)" Then
                    '|---新住所1

                    cs_bango = BlankCheckValue(DR("Customer_add1")) + _
                             BlankCheckValue(DR("Customer_add2")) + _
                             BlankCheckValue(DR("Customer_add3"))

                    ' Address parts are joined with no separator into one text block drawn 1.3
                    ' below the label top.
                    cls.stringLT(cs_bango, CDec(var_yPos) + 3.0, CDec(var_xPos) + 1.3, 12, 6.5, 2)

                    '|---新宛先1
                    cs_bango = BlankCheckValue(DR("Customer_name2"))

                    cls.stringLT(cs_bango, CDec(var_yPos) + 0.5, CDec(var_xPos) + 3.0, 13, 9, 1)

                    '|---新宛先2
                    If BlankCheckValue(DR("Customer_name")).ToString = "" Then
                        cs_bango = ""
                    Else
                        ' The honorific is added only when a name exists, so a blank name does not
                        ' print a lone 様.
                        cs_bango = BlankCheckValue(DR("Customer_name")) + " " + BlankCheckValue(DR("keisyo"))
                    End If
                    cls.stringLT(cs_bango, CDec(var_yPos) + 0.5, CDec(var_xPos) + 4.0, 14, 9, 1)
                    '|---
                Else
                    cs_bango = BlankCheckValue(DR("Customer_add1")) + _
                               BlankCheckValue(DR("Customer_add2")) + _
                               BlankCheckValue(DR("Customer_add3"))

                    ' Uses the same positions and sizes as the ﾕ582 branch above.
                    cls.stringLT(cs_bango, CDec(var_yPos) + 3.0, CDec(var_xPos) + 1.3, 12, 6.5, 2)

                    '|---新宛先1
                    cs_bango = BlankCheckValue(DR("Customer_name2"))

                    cls.stringLT(cs_bango, CDec(var_yPos) + 0.5, CDec(var_xPos) + 3.0, 13, 9, 1)

                    '|---新宛先2
                    If BlankCheckValue(DR("Customer_name")).ToString = "" Then
                        cs_bango = ""
                    Else
                        cs_bango = BlankCheckValue(DR("Customer_name")) + " " + BlankCheckValue(DR("keisyo"))
                    End If
                    cls.stringLT(cs_bango, CDec(var_yPos) + 0.5, CDec(var_xPos) + 4.0, 14, 9, 1)
                    '|---

                End If

            Else
                '得意先番号
                If DR("Customer_id") <> 9999999 Then
                    ' A blank zip prints the hyphen template so the zip line keeps its shape; for
                    ' padding rows cs_bango stays empty.
                    If BlankCheckValue(DR("Customer_zip")) = "" Then
                        cs_bango = "   -    "
                    Else
                        '郵便番号をハイフンつなぎに変更
                        cs_bango = Mid(BlankCheckValue(DR("Customer_zip")), 1, 3) + "-" + Mid(BlankCheckValue(DR("Customer_zip")), 4)
                    End If
                End If
                ' Each band is inset by decXMargin on both sides, so its width is decWidth minus
                ' twice decXMargin.
                cls.stringLT(cs_bango, CDec(var_yPos) + decXMargin, CDec(var_xPos) + 0.2, 10, CDec(decWidth) - (decXMargin * 2), var_topmar1)

                '住所
                cs_bango = BlankCheckValue(DR("Customer_add1")) + _
                           BlankCheckValue(DR("Customer_add2")) + _
                           BlankCheckValue(DR("Customer_add3"))
                ' Each band starts where the previous one ends: with the 0.38/1.14 example, the
                ' address starts at 0.2+0.38=0.58 and the second name line at 1.72.
                cls.stringLT(cs_bango, CDec(var_yPos) + decXMargin, CDec(var_xPos) + 0.2 + var_topmar1, 11, CDec(decWidth) - (decXMargin * 2), var_topmar2)


                '宛名２
                cs_bango = BlankCheckValue(DR("Customer_name2"))
                cls.stringLT(cs_bango, CDec(var_yPos) + decXMargin, CDec(var_xPos) + 0.2 + var_topmar1 + var_topmar2, 11, CDec(decWidth) - (decXMargin * 2), var_topmar3)

                '宛名１
                If BlankCheckValue(DR("Customer_name")).ToString = "" Then
                    cs_bango = ""
                Else
                    cs_bango = BlankCheckValue(DR("Customer_name")) + " " + BlankCheckValue(DR("keisyo"))
                End If

                cls.stringLT(cs_bango, CDec(var_yPos) + decXMargin, CDec(var_xPos) + 0.2 + var_topmar1 + var_topmar2 + var_topmar3, 13, CDec(decWidth) - (decXMargin * 2), var_topmar4)

                ' The barcode is built from the zip plus the joined address; when ZipMod.ZipCode
                ' returns an empty string, no barcode is drawn.
                If CustBarcodeFlg = True Then

                    Dim strCustNo As String = ""

                    '住所コードを生成する
                    strCustNo = BlankCheckValue(DR("Customer_add1")) + _
                               BlankCheckValue(DR("Customer_add2")) + _
                               BlankCheckValue(DR("Customer_add3"))

                    '郵便番号から
                    Dim strZip As String = ZipMod.ZipCode(BlankCheckValue(DR("Customer_zip")).ToString, strCustNo)

                    '住所コード情報がある場合
                    If strZip <> "" Then

                        Dim decPoint As Decimal = 66
                        ' The 3列×6段 sheet gets a barcode width of 62 instead of 66, in millimetres
                        ' like the height of 3.
                        If LabelClass.LabelName = "ラベル 18面(3列×6段)" Then decPoint = 62

                        Dim gcBarcode As New GrapeCity.Win.BarCode.GcBarCode
                        gcBarcode.Type = CType(18, GrapeCity.Win.BarCode.ValueType.BarType)
                        gcBarcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        gcBarcode.Value = strZip
                        ' The barcode is drawn as a metafile straight onto the page Graphics,
                        ' bypassing c_listdraw.
                        Dim m As System.Drawing.Image = gcBarcode.CreateMetafile()
                        ' Since c_listdraw is bypassed, the ini margins are added by hand and the
                        ' sum is multiplied by 10 to reach millimetres. The y position is just
                        ' below the four text bands plus a 0.3 gap.
                        cls.list.Graphics.DrawImage(m, (Convert.ToSingle(CDec(var_yPos) + LeftMargin) + 0.2F) * 10, (var_xPos + 0.2 + var_topmar1 + var_topmar2 + var_topmar3 + var_topmar4 + 0.3 + TopMargin) * 10, decPoint, 3)
                        ' The metafile and barcode control are created for each label and released
                        ' right after drawing.
                        m.Dispose()
                        gcBarcode.Dispose()


                    End If


                End If

            End If

            'ラベルキー更新
            j += 1
            ' Once past the last column, x goes back to the left margin and y moves down one label
            ' height plus the row gap; otherwise x moves right one label width plus the column
            ' gap.
            page += 1
            If page > intColumnCount Then
                var_yPos = decLeftMargin
                var_xPos = var_xPos + decHeight + decRowSpace
                page = 1
            Else
                var_yPos = var_yPos + decWidth + decColumnSpace
            End If

            ' key always points at the next unprinted row, so the check after the loop tells
            ' whether rows remain.
            key = key + 1

        Next

        ' Rows remain, so another page is requested; during preview the next page's start row is
        ' stored at index il_page-1.
        If key <= ds.Tables(0).Rows.Count - 1 Then

            il_page = il_page + 1
            e.HasMorePages = True

            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            End If

            ' In an actual print the run continues only up to ToPage. Past it, the run ends and
            ' the counters are reset so the next run starts at row 0.
            If pagePreViewFlg = False Then

                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops the FromPage jump from firing again on later pages
                    ' of this run.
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
            ' All rows are printed. key and il_page are reset, the total is recorded, and
            ' pagePreViewFlg goes False so later runs reuse the page starts without adding to
            ' them.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True

        End If

    End Sub

End Class
