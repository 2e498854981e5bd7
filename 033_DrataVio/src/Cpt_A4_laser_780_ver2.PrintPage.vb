' Renders shipping labels, two per page side by side, from the rows of the first table in ds. It
' runs as the PrintPage handler of pd, and DrawPageOf calls it with a data set and overlay list
' supplied by the caller. Each row becomes one label: an upper left block, an upper right block,
' two lower copies, barcode and QR images, and the fixprintdata overlay, all placed relative to
' the label origin. Paging lives in class fields shared across calls: key is the next row to
' print, il_page the current page, and pageStartKey the first row of each page recorded during
' preview.
Imports cmn.cmnModule
Imports System.Drawing.Printing

Partial Public Class Cpt_A4_laser_780_ver2
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Runs once per physical page. It draws labels starting at row key until GyoCount labels are
    ''' on the page or the rows run out, then sets e.HasMorePages and advances or resets the shared
    ''' paging fields. Pages must therefore be requested in order. Starting at a later page works
    ''' only through pageStartKey, which a preview run fills.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pd.PrintPage
        Dim i As Integer
        Dim pageidx As Integer
        Dim myRow As DataRow
        Dim printcount As Integer
        ' Drawing helper for this page. All its positions are label-relative values in units of 10
        ' mm, plus the margin set on it.
        Dim BtmPrint As cmn.c_listdraw
        Dim mOkuriFont As String
        Dim kakunin As String
        Dim strShita As String
        Dim strRight As String
        Dim point_top As Decimal
        Dim point_left As Decimal
        Dim linepitch_v As Decimal
        Dim first_h As Decimal
        Dim first_v As Decimal
        ' Labels per page, set to 2 below. Each extra label would be placed another linepitch_v to
        ' the right, because line_h is never changed inside the loop.
        Dim GyoCount As Integer
        Dim line_v As Decimal
        Dim line_h As Decimal

        ' In preview, the first page's start row 0 is recorded once, while the list is still
        ' empty. The end-of-page code then appends the start of every later page, so
        ' pageStartKey(n - 1) holds the first row of page n.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' Applied only while printStart is True, which is the first page of a SomePages print.
        ' With FromPage 3, key becomes pageStartKey(2) and il_page becomes 3. pageStartKey must
        ' already hold at least FromPage entries from an earlier preview, or the index raises an
        ' exception. Because this uses And, all three conditions are evaluated every time.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            pageidx = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(pageidx - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Direct DrawImage calls below work in millimetres. They multiply BtmPrint positions by 10
        ' and add the margins unscaled, so label coordinates are in 10 mm units and topmargin and
        ' leftmargin are in millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new helper wraps this page's event arguments, so the font and margin set on it apply
        ' to this page only and are set again on every page.
        BtmPrint = New cmn.c_listdraw()
        BtmPrint.list = e

        ' The default is assigned before the INI lookup, and the blank check after it puts the
        ' default back if the entry exists but is empty. The label is never drawn without a font
        ' name.
        mOkuriFont = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", mOkuriFont)
        If mOkuriFont = "" Then mOkuriFont = "ＭＳ ゴシック"

        BtmPrint.SetFontType(mOkuriFont)

        '確認用の設定
        kakunin = ""
        ' When this INI entry is exactly "on", the lower-right copy of each label prints the
        ' delivery date, remarks, noshi text and receipt number without checking their per-row
        ' print flags. Any other value, including blank, leaves those flags in control, as in the
        ' other copies.
        GetIniFile("OKURIJOU", "kakunin", kakunin)

        strShita = ""
        strRight = ""

        ' Margins are read as millimetres and then divided by 10 to match BtmPrint's 10 mm unit.
        ' For example, a leftmargin of 5 is passed to setmargin as 0.5.
        point_top = topmargin
        point_left = leftmargin
        '　上、左マージンをミリ単位に変換
        point_top = point_top / 10
        point_left = point_left / 10
        'マージンをセットする
        BtmPrint.setmargin(point_left, point_top)

        ' linepitch_v is the horizontal step between the two labels, and first_h and first_v place
        ' the first label's origin. Throughout the loop, line_v is added to x positions and line_h
        ' to y positions.
        linepitch_v = 14.9
        first_h = -0.3
        first_v = -0.5
        '　1ページの列数
        GyoCount = 2

        ' Only line_v moves between labels. The first label starts at x = -0.5 and the second at
        ' -0.5 + 14.9 = 14.4, that is 149 mm further right. line_h stays at -0.3 for both labels.
        line_v = first_v
        line_h = first_h
        ' Reset on every page. It takes its final value from il_page only when the last row has
        ' been printed.
        il_totalpage = 1
        i = 0
        printcount = 1

        ' key moves in step with i, so after each printed label it points at the next unprinted
        ' row. Exit For leaves key on the first row that did not fit, and the next page starts
        ' there. If key is already past the last row, or the table is empty, the loop body never
        ' runs and the page is reset as finished.
        For i = key To ds.Tables(0).Rows.Count - 1
            myRow = ds.Tables(0).Rows(i)
            ' printcount counts labels on this page. Once it exceeds GyoCount, the row is neither
            ' drawn nor counted.
            If printcount <= GyoCount Then
                Dim strTemp As String = ""
                ' The tracking number is read once here. It is reused by the formatted number text
                ' and both tracking barcodes, and when it is blank none of them is drawn.
                Dim Work_toiawase As String = CStr(BlankCheckValue(myRow("toiawase"), TypeS.Str))
                Dim soeji As String
                ' soeji stays empty when siwake_cd is blank, which skips both the sorting barcode
                ' and its text.
                If BlankCheckValue(myRow("siwake_cd").ToString(), TypeS.Str) = "" Then
                    soeji = ""
                Else
                    soeji = myRow("siwake_cd").ToString()
                End If
                Dim strkei_can, strsihara, strkei_sou As String
                Dim reki_dt As DateTime
                Dim strReki_dt, strReki_tm As String
                Dim qrBarcode As GrapeCity.Win.BarCode.GcBarCode
                Dim imgQr As Image
                Dim strReki_dt2, strReki_tm2 As String
                Dim qrBarcode2 As GrapeCity.Win.BarCode.GcBarCode
                Dim strKokyaku As String
                Dim kokyakuBarcode As GrapeCity.Win.BarCode.GcBarCode
                Dim imgQr2 As Image
                Dim shift_v As Decimal
                Dim barcode As GrapeCity.Win.BarCode.GcBarCode
                Dim imgBarCode As Image

                '----------------------------------
                '仕分コードを印字
                '----------------------------------
                If soeji <> "" Then
                    ' The sorting barcode is configured at 35 x 10 mm with a check digit and no
                    ' printed message. It is drawn at the same size, 45 mm right of and 15.5 mm
                    ' below the label origin, using the millimetre conversion described above.
                    barcode = New GrapeCity.Win.BarCode.GcBarCode()
                    barcode.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)
                    barcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35.0F, 10.0F)
                    barcode.CheckDigit = True
                    barcode.Message = False
                    ' The literal XXXXXX is encoded as 00. The split text printed below still uses
                    ' the original six characters.
                    If soeji = "XXXXXX" Then
                        barcode.Value = "00"
                    Else
                        barcode.Value = soeji
                    End If
                    imgBarCode = barcode.CreateMetafile()
                    e.Graphics.DrawImage(imgBarCode, Convert.ToSingle(line_v * 10 + leftmargin) + 45, Convert.ToSingle(line_h * 10 + topmargin) + 15.5F, 35, 10)
                    imgBarCode.Dispose()

                    ' soeji needs at least six characters, or Substring throws and the page fails.
                    ' For example, 123456 prints 12-34 in the larger text and -56 in the smaller
                    ' text beside it.
                    strkei_can = soeji.Substring(0, 2)
                    strsihara = soeji.Substring(2, 2)
                    strkei_sou = soeji.Substring(4, 2)

                    BtmPrint.stringLC(strkei_can & "-" & strsihara, line_v + 0.8, line_h + 1.6, 32, 2.9, 1)
                    BtmPrint.stringLC("-" & strkei_sou, line_v + 3.2, line_h + 1.8, 22, 1.2, 0.7)
                End If

                '----------------------------------
                'お届先を印字
                '----------------------------------
                BtmPrint.FillRoundedRectangle("お届先", Brushes.Black, 12, line_v + 0.6, line_h + 2.64, 0.7, 2.1, Brushes.Black, Brushes.LightGray, 0.1, 1)

                ' Postal codes are split after the third character, so 1234567 prints as 123-4567.
                ' Mid returns an empty string past the end: a blank code prints just the hyphen,
                ' and 12 prints as 12-. The same split is used for every postal code on the label.
                strTemp = Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 4)
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.35, line_h + 2.64, 8, 5.69, 0.3)
                BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("todoke_tel"), TypeS.Str).ToString(), line_v + 3.85, line_h + 2.64, 10, 3, 0.4)

                strTemp = BlankCheckValue(myRow("todoke_add1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("todoke_add2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("todoke_name2"), TypeS.Str).ToString()
                BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 3.0, 11, 6, 1.3)

                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_name"), TypeS.Str).ToString() & " "
                ' Honorific codes work as follows: 001 appends 様, 002 appends 御中, and 003 appends
                ' 先生. Any other value, including blank, falls back to 様. The same table is
                ' repeated for every name block on the label.
                Select Case BlankCheckValue(myRow("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        strTemp &= "様"
                    Case "002"
                        strTemp &= "御中"
                    Case "003"
                        strTemp &= "先生"
                    Case Else
                        strTemp &= "様"
                End Select
                BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 4.3, 12, 6, 0.6)
                ' A thin rule closes the recipient block. Like every BtmPrint coordinate, its
                ' endpoints are relative to the label origin.
                BtmPrint.line(line_v + 1.2, line_h + 4.8, line_v + 7.35, line_h + 4.8, 0.1)

                '----------------------------------
                'ご依頼主を印字
                '----------------------------------
                BtmPrint.FillRoundedRectangle("ご依頼主", Brushes.Black, 12, line_v + 0.6, line_h + 4.9, 0.7, 2.1, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' When the requester and recipient ids match, irai_print_kbn chooses the sender
                ' shown: 1 uses the requester's own fields and 2 uses the company fields. Any
                ' other value leaves strTemp empty, so only 〒 is printed and the sender address
                ' block draws nothing.
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            strTemp = Mid(BlankCheckValue(myRow("irai_zip"), TypeS.Str).ToString(), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip").ToString(), TypeS.Str)), 4)
                        Case "2"
                            strTemp = Mid(BlankCheckValue(myRow("company_zip"), TypeS.Str).ToString(), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("company_zip").ToString(), TypeS.Str)), 4)
                    End Select
                Else
                    ' When the ids differ, the requester's own postal code is printed and
                    ' irai_print_kbn is not consulted.
                    strTemp = Mid(BlankCheckValue(myRow("irai_zip"), TypeS.Str).ToString(), 1, 3) & "-" & Mid(BlankCheckValue(myRow("irai_zip"), TypeS.Str).ToString(), 4)
                End If
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.35, line_h + 4.9, 8, 5.69, 0.3)

                strTemp = ""
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_add2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_name2"), TypeS.Str).ToString()
                            BtmPrint.stringLT("℡" & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 3.85, line_h + 4.9, 10, 3, 0.4)
                            BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 5.25, 11, 6, 1.3)
                            strTemp = ""
                            strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str).ToString() & " "
                            Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                                Case "001"
                                    strTemp &= "様"
                                Case "002"
                                    strTemp &= "御中"
                                Case "003"
                                    strTemp &= "先生"
                                Case Else
                                    strTemp &= "様"
                            End Select
                            BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 6.55, 12, 6, 0.6)
                        ' In company mode the third address line is company_name, and the name
                        ' line is daihyo_name with no honorific appended.
                        Case "2"
                            BtmPrint.stringLT("℡" & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 3.85, line_h + 4.9, 10, 3, 0.4)
                            strTemp = BlankCheckValue(myRow("company_add1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_add2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_name"), TypeS.Str).ToString()
                            BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 5.25, 11, 6, 1.3)
                            BtmPrint.stringLT(CStr(BlankCheckValue(myRow("daihyo_name"), TypeS.Str)), line_v + 1.35, line_h + 6.55, 12, 6, 0.6)
                    End Select
                Else
                    ' With different ids, the sender block always shows the requester's phone,
                    ' address and name with its honorific.
                    BtmPrint.stringLT("℡" & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 3.85, line_h + 4.9, 10, 3, 0.4)
                    strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_add2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_name2"), TypeS.Str).ToString()
                    BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 5.25, 11, 6, 1.3)
                    strTemp = ""
                    strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str).ToString() & " "
                    Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                        Case "001"
                            strTemp &= "様"
                        Case "002"
                            strTemp &= "御中"
                        Case "003"
                            strTemp &= "先生"
                        Case Else
                            strTemp &= "様"
                    End Select
                    BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 6.55, 12, 6, 0.6)
                End If
                ' Rule below the sender block, matching the one under the recipient block.
                BtmPrint.line(line_v + 1.2, line_h + 7.1, line_v + 7.35, line_h + 7.1, 0.1)

                '----------------------------------
                '品名を印字
                '----------------------------------
                BtmPrint.FillRoundedRectangle("品名", Brushes.Black, 12, line_v + 0.6, line_h + 7.2, 0.7, 1, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' Each product line is added only when its print_flg is 1. A non-zero quantity
                ' appends " × n", so an item with quantity 3 prints as its name followed by " ×
                ' 3". The second and third lines are joined with CRLF.
                If myRow("print_flg1").ToString() = "1" Then strTemp = BlankCheckValue(BlankCheckValue(myRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg2").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg3").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                ' A positive parcel count adds a final line such as (2 ヶ口) for 2. A count of zero
                ' or less adds nothing.
                If BlankCheckValue(myRow("kogutisu"), TypeS.Num) > 0 Then strTemp = strTemp & vbCrLf & "(" & BlankCheckValue(myRow("kogutisu"), TypeS.Num).ToString() & " ヶ口)"
                BtmPrint.stringLT(strTemp, line_v + 1.35, line_h + 7.2, 12, 6, 1)

                If myRow("ukedt_print_kbn").ToString() = "1" Then
                    ' Month and day are padded on the left with a space to two characters, so 3
                    ' becomes " 3" and the two cells stay aligned.
                    BtmPrint.stringCC(BlankCheckValue(myRow("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c), line_v + 5.4, line_h + 9.0, 2.2, 0.5, 10)
                    BtmPrint.stringCC(BlankCheckValue(myRow("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c), line_v + 6.2, line_h + 9.0, 2.2, 0.5, 10)
                End If

                ' The receipt number is Denno and sort_no joined by a hyphen after a fixed label.
                ' It is printed only when ukeno_print_kbn is 1.
                If BlankCheckValue(myRow("ukeno_print_kbn"), TypeS.Str).ToString() = "1" Then BtmPrint.stringLT("受付番号:" & myRow("Denno").ToString() & "-" & myRow("sort_no").ToString(), line_v + 6.2, line_h + 8.8, 7, 1.2, 0.3)

                ' The handler block appears only when haso_print_kbn is 1. Its content depends on
                ' whether the three custom handler lines hold anything.
                If BlankCheckValue(myRow("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    BtmPrint.FillRoundedRectangle("取扱", Brushes.Black, 8, line_v + 0.6, line_h + 8.3, 0.7, 0.9, Brushes.Black, Brushes.White, 0.1, 1)
                    ' When all three custom handler lines are blank, the company name with
                    ' representative, the joined company address and the phone number are printed
                    ' instead. Otherwise the three custom lines are printed as given, blank ones
                    ' included. All three checks are evaluated, because this uses And.
                    If BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString() = "" Then
                        BtmPrint.stringLT(BlankCheckValue(myRow("company_name"), TypeS.Str).ToString() & " " & BlankCheckValue(myRow("daihyo_name"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_add1"), TypeS.Str).ToString() & BlankCheckValue(myRow("company_add2"), TypeS.Str).ToString() & vbCrLf & "Tel " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 1.35, line_h + 8.3, 12, 4.4, 0.9)
                    Else
                        BtmPrint.stringLT(BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString(), line_v + 1.35, line_h + 8.3, 12, 4.4, 0.9)
                    End If
                End If

                ' In VB a string compared with Nothing equals the empty string, and
                ' DBNull.ToString() returns an empty string, so a null or blank kibo_dt skips the
                ' date. A non-blank value must be accepted by Convert.ToDateTime, or the page
                ' fails.
                If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                    reki_dt = Convert.ToDateTime(myRow("kibo_dt"))
                    ' Only the month and day are shown, each as two digits separated by a slash.
                    BtmPrint.stringCC(reki_dt.ToString("MM/dd"), line_v + 0.64, line_h + 9.95, 1.27, 0.76, 12)
                End If

                strTemp = ""
                ' kibo_jikan must be numeric, and Int truncates it, so 13.5 is treated as 13.
                ' Hours 1 to 11 print 午前中, each following pair of hours maps to its slot up to
                ' 20–21, and any other number, such as 0 or 22, prints 希望なし. Blank or non-numeric
                ' values print nothing.
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strTemp = "午前中"
                        Case 12 To 13
                            strTemp = "12～14時"
                        Case 14 To 15
                            strTemp = "14～16時"
                        Case 16 To 17
                            strTemp = "16～18時"
                        Case 18 To 19
                            strTemp = "18～20時"
                        Case 20 To 21
                            strTemp = "20～21時"
                        Case Else
                            strTemp = "希望なし"
                    End Select
                    ' The slot text is centred in its own cell, separate from the date cell to its
                    ' left.
                    BtmPrint.stringCC(strTemp, line_v + 2.39, line_h + 9.95, 1.51, 0.91, 11)
                End If

                strTemp = ""
                ' cool_kbn 1 or 2 prefixes the remarks with a temperature label followed by two
                ' spaces. Any other value leaves the prefix empty.
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        strTemp = "ﾁﾙﾄﾞ  "
                    Case "2"
                        strTemp = "冷凍  "
                End Select
                ' Remarks and noshi text each have their own print flag. The noshi text always
                ' starts on a new line, so it lands on the second line even when no remarks come
                ' before it.
                If myRow("tekiyo_print_kbn").ToString() = "1" Then strTemp = strTemp + BlankCheckValue(myRow("tekiyo"), TypeS.Str)
                If myRow("nosi_print_kbn").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(myRow("nosi"), TypeS.Str)
                BtmPrint.stringLT(strTemp, line_v + 4.21, line_h + 10.01, 12, 3.4, 1)

                If Work_toiawase <> "" Then
                    ' The tracking number needs at least 12 characters, or Substring throws.
                    ' 123456789012 is shown as 1234-5678-9012, and any characters after the
                    ' twelfth are left out of the text.
                    strTemp = Work_toiawase.Substring(0, 4) & "-" & Work_toiawase.Substring(4, 4) & "-" & Work_toiawase.Substring(8, 4)
                    BtmPrint.stringLC(strTemp, line_v + 11.2, line_h + 1.6, 11, 3.51, 0.51)
                End If

                '----------------------------------
                '右側（お届先・ご依頼主）を印字
                '----------------------------------
                BtmPrint.FillRoundedRectangle("お届先", Brushes.Black, 8, line_v + 8.41, line_h + 2.31, 0.3, 1.5, Brushes.Black, Brushes.LightGray, 0.1, 1)
                strTemp = ""
                ' The upper-right block repeats the recipient and sender data in smaller type. The
                ' selection rules are the same as in the left block; only positions and sizes
                ' differ.
                strTemp = Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 4)
                BtmPrint.stringLT("〒" & strTemp, line_v + 8.8, line_h + 2.31, 7, 5.08, 0.25)
                BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("todoke_tel"), TypeS.Str).ToString(), line_v + 10.1, line_h + 2.31, 10, 2.8, 0.4)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_name2"), TypeS.Str)
                BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 2.71, 12, 5.5, 0.8)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(myRow("todoke_keisyo"), TypeS.Str).ToString()
                    Case "001"
                        strTemp &= "様"
                    Case "002"
                        strTemp &= "御中"
                    Case "003"
                        strTemp &= "先生"
                    Case Else
                        strTemp &= "様"
                End Select
                BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 3.51, 12, 5.5, 0.4)
                ' Rule closing the upper-right recipient block.
                BtmPrint.line(line_v + 8.6, line_h + 3.9, line_v + 14.5, line_h + 3.9, 0.1)

                BtmPrint.FillRoundedRectangle("ご依頼主", Brushes.Black, 8, line_v + 8.41, line_h + 4.0, 0.3, 1.5, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' Sender selection follows the left block exactly: matching ids use irai_print_kbn
                ' 1 or 2, and differing ids use the requester's own fields.
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                        Case "2"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 4)
                    End Select
                Else
                    strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                End If
                BtmPrint.stringLT("〒" & strTemp, line_v + 8.8, line_h + 4.0, 7, 5.08, 0.25)

                strTemp = ""
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 10.1, line_h + 4.0, 10, 2.8, 0.4)
                            strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_add2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("irai_name2"), TypeS.Str).ToString()
                            BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 4.41, 12, 4, 0.8)
                            strTemp = ""
                            strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str).ToString() & " "
                            Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                                Case "001"
                                    strTemp &= "様"
                                Case "002"
                                    strTemp &= "御中"
                                Case "003"
                                    strTemp &= "先生"
                                Case Else
                                    strTemp &= "様"
                            End Select
                            BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 5.21, 12, 4, 0.4)
                        Case "2"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 10.1, line_h + 4.0, 10, 2.8, 0.4)
                            strTemp = BlankCheckValue(myRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_name"), TypeS.Str)
                            BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 4.41, 12, 4, 0.8)
                            BtmPrint.stringLT(CStr(BlankCheckValue(myRow("daihyo_name"), TypeS.Str)), line_v + 8.8, line_h + 5.21, 12, 4.2, 0.4)
                    End Select
                Else
                    BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 10.1, line_h + 4.0, 10, 2.8, 0.4)
                    strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_name2"), TypeS.Str)
                    BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 4.41, 12, 4, 0.8)
                    strTemp = ""
                    strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                        Case "001"
                            strTemp &= "様"
                        Case "002"
                            strTemp &= "御中"
                        Case "003"
                            strTemp &= "先生"
                        Case Else
                            strTemp &= "様"
                    End Select
                    BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 5.21, 12, 4, 0.4)
                End If
                ' This rule stops at x + 13.1, short of the block's right edge, leaving room for
                ' the QR code drawn to its right.
                BtmPrint.line(line_v + 8.6, line_h + 5.6, line_v + 13.1, line_h + 5.6, 0.1)

                ' The 指定 box combines the date and the time slot on one line. For example, a
                ' printed date with hour 14 gives the month/day, a space, then 14～16時.
                BtmPrint.FillRoundedRectangle("指定", Brushes.Black, 7, line_v + 8.41, line_h + 5.7, 1, 0.3, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                    reki_dt = Convert.ToDateTime(myRow("kibo_dt"))
                    strTemp = reki_dt.ToString("MM/dd") & " "
                End If
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strTemp &= "午前中"
                        Case 12 To 13
                            strTemp &= "12～14時"
                        Case 14 To 15
                            strTemp &= "14～16時"
                        Case 16 To 17
                            strTemp &= "16～18時"
                        Case 18 To 19
                            strTemp &= "18～20時"
                        Case 20 To 21
                            strTemp &= "20～21時"
                        Case Else
                            strTemp &= "希望なし"
                    End Select
                End If
                ' When neither a date nor a numeric time is present, an empty string is printed.
                BtmPrint.stringLT(strTemp, line_v + 9.5, line_h + 5.7, 7, 4.47, 0.3)

                BtmPrint.FillRoundedRectangle("摘要", Brushes.Black, 7, line_v + 8.41, line_h + 6.1, 0.3, 0.6, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        strTemp = "ﾁﾙﾄﾞ  "
                    Case "2"
                        strTemp = "冷凍  "
                End Select
                ' The remarks text built here stays in strTemp while the QR code is prepared. It
                ' is printed only after the QR code is drawn, with noshi appended. The QR steps
                ' use their own variables and leave strTemp unchanged.
                If myRow("tekiyo_print_kbn").ToString() = "1" Then strTemp = strTemp + BlankCheckValue(myRow("tekiyo"), TypeS.Str)

                '----------------------------------
                '引受用QRコード
                '----------------------------------
                If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                    ' The QR date is eight digits in yyyyMMdd form. It is empty under the same
                    ' conditions that suppress the printed date, so haitatu_print_kbn also
                    ' controls what is encoded.
                    strReki_dt = Convert.ToDateTime(myRow("kibo_dt")).ToString("yyyyMMdd")
                Else
                    strReki_dt = ""
                End If
                ' The time slot is encoded as a two-digit code using the same hour ranges as the
                ' printed text: 1 to 11 gives 51, up to 20 to 21 giving 56, and other numbers give
                ' 00. Blank or non-numeric values give an empty string.
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strReki_tm = "51"
                        Case 12 To 13
                            strReki_tm = "52"
                        Case 14 To 15
                            strReki_tm = "53"
                        Case 16 To 17
                            strReki_tm = "54"
                        Case 18 To 19
                            strReki_tm = "55"
                        Case 20 To 21
                            strReki_tm = "56"
                        Case Else
                            strReki_tm = "00"
                    End Select
                Else
                    strReki_tm = ""
                End If
                ' The QR settings are given as enum casts from fixed numbers, with version 4 and a
                ' 35 x 35 BarSize. The image is drawn into a 15 x 15 mm rectangle, so DrawImage
                ' scales the metafile to fit.
                qrBarcode = New GrapeCity.Win.BarCode.GcBarCode()
                qrBarcode.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                qrBarcode.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                qrBarcode.QRCode.Version = 4
                qrBarcode.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                qrBarcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                qrBarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35.0F, 35.0F)
                qrBarcode.Message = False
                ' cool_kbn 1 passes True as the sixth CreateQrString argument, and 2 passes True
                ' as the fifth. Any other value passes both as False. The raw tracking number,
                ' recipient postal code, date and slot code are passed in every case.
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        qrBarcode.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt, strReki_tm, False, True, False, "", "")
                    Case "2"
                        qrBarcode.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt, strReki_tm, True, False, False, "", "")
                    Case Else
                        qrBarcode.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt, strReki_tm, False, False, False, "", "")
                End Select
                imgQr = qrBarcode.CreateMetafile()
                ' The QR code is placed 131 mm right of and 39 mm below the label origin. With a
                ' leftmargin of 5, the first label's code sits at x = -5 + 5 + 131 = 131 mm, and
                ' the second label's at 144 + 5 + 131 = 280 mm.
                e.Graphics.DrawImage(imgQr, Convert.ToSingle(line_v * 10 + leftmargin) + 131, Convert.ToSingle(line_h * 10 + topmargin) + 39, 15, 15)
                imgQr.Dispose()
                ' Caption under the QR code, in 6-point centred text.
                BtmPrint.stringCC("↑引受用↑", line_v + 13.1, line_h + 5.6, 1.5, 0.2, 6)

                If myRow("nosi_print_kbn").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(myRow("nosi"), TypeS.Str)
                ' Appending the noshi text here completes the remarks held since the 摘要 box. As in
                ' the left block, noshi starts on a new line.
                BtmPrint.stringLT(strTemp, line_v + 8.8, line_h + 6.1, 12, 5.08, 0.6)

                ' The right-hand receipt number uses the same text and flag as the left block, in
                ' a smaller size and a different position.
                If BlankCheckValue(myRow("ukeno_print_kbn"), TypeS.Str).ToString() = "1" Then BtmPrint.stringLT("受付番号:" & myRow("Denno").ToString() & "-" & myRow("sort_no").ToString(), line_v + 12.5, line_h + 7.8, 6, 5.59, 1)

                If BlankCheckValue(myRow("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    BtmPrint.FillRoundedRectangle("取扱", Brushes.Black, 7, line_v + 8.41, line_h + 6.8, 0.3, 0.8, Brushes.Black, Brushes.White, 0.1, 1)
                    ' The handler fallback rules are the same as in the upper-left block, in a
                    ' narrower box.
                    If BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString() = "" Then
                        BtmPrint.stringLT(BlankCheckValue(myRow("company_name"), TypeS.Str).ToString() & " " & BlankCheckValue(myRow("daihyo_name"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_add1"), TypeS.Str).ToString() & BlankCheckValue(myRow("company_add2"), TypeS.Str).ToString() & vbCrLf & "Tel " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 8.8, line_h + 6.8, 10, 5, 0.8)
                    Else
                        BtmPrint.stringLT(BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString(), line_v + 8.8, line_h + 6.8, 10, 5, 0.8)
                    End If
                End If

                If Work_toiawase <> "" Then
                    ' Same 4-4-4 formatting as the upper-left copy, placed above the tracking
                    ' barcode.
                    strTemp = Work_toiawase.Substring(0, 4) & "-" & Work_toiawase.Substring(4, 4) & "-" & Work_toiawase.Substring(8, 4)
                    BtmPrint.stringLC(strTemp, line_v + 10.21, line_h + 8.15, 11, 4.52, 0.51)
                End If

                Dim toiawaseBarcode As GrapeCity.Win.BarCode.GcBarCode
                Dim imgToiawase As Image
                If Work_toiawase <> "" Then
                    toiawaseBarcode = New GrapeCity.Win.BarCode.GcBarCode()
                    ' The tracking barcode encodes the raw toiawase column, not the formatted
                    ' text, with A added at both ends and no check digit. Its message font is
                    ' created here and disposed together with the barcode.
                    toiawaseBarcode.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    toiawaseBarcode.Value = "A" & myRow("toiawase").ToString() & "A"
                    toiawaseBarcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    toiawaseBarcode.CheckDigit = False
                    toiawaseBarcode.MessageFont = New Font("ＭＳ ゴシック", 8.0F)
                    toiawaseBarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62.0F, 12.2F)
                    imgToiawase = toiawaseBarcode.CreateMetafile()
                    ' Drawn 84 mm right of and 88.1 mm below the label origin, at 62 x 12.2 mm,
                    ' the same as its BarSize.
                    e.Graphics.DrawImage(imgToiawase, Convert.ToSingle(line_v * 10 + 84 + leftmargin), Convert.ToSingle(line_h * 10) + 88.1F + Convert.ToSingle(topmargin), 62.0F, 12.2F)
                    imgToiawase.Dispose()
                    toiawaseBarcode.MessageFont.Dispose()
                    toiawaseBarcode.Dispose()
                End If

                '----------------------------------
                '下段左側を印字
                '----------------------------------
                BtmPrint.FillRoundedRectangle("お届先", Brushes.Black, 8, line_v + 0.6, line_h + 12.11, 0.3, 1.3, Brushes.Black, Brushes.LightGray, 0.1, 1)
                strTemp = ""
                ' The lower copies repeat the recipient block in the smallest layout, with the
                ' same postal-code split and honorific table as the blocks above.
                strTemp = Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 4)
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.0, line_h + 12.11, 7, 5.51, 0.25)
                BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("todoke_tel"), TypeS.Str).ToString(), line_v + 2.5, line_h + 12.11, 10, 5.51, 0.3)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_name2"), TypeS.Str)
                BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 12.41, 12, 4.7, 0.7)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(myRow("todoke_keisyo"), TypeS.Str).ToString()
                    Case "001"
                        strTemp &= "様"
                    Case "002"
                        strTemp &= "御中"
                    Case "003"
                        strTemp &= "先生"
                    Case Else
                        strTemp &= "様"
                End Select
                BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 13.11, 12, 4.7, 0.3)
                ' Rule closing the lower-left recipient block.
                BtmPrint.line(line_v + 0.9, line_h + 13.5, line_v + 5.8, line_h + 13.5, 0.1)

                BtmPrint.FillRoundedRectangle("ご依頼主", Brushes.Black, 8, line_v + 0.6, line_h + 13.6, 0.3, 1.3, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                        Case "2"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 4)
                    End Select
                Else
                    strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                End If
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.0, line_h + 13.6, 7, 5.08, 0.25)

                strTemp = ""
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 2.5, line_h + 13.6, 10, 2.8, 0.3)
                            strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_name2"), TypeS.Str)
                            BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 13.9, 12, 4.7, 0.7)
                            strTemp = ""
                            strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                                Case "001"
                                    strTemp &= "様"
                                Case "002"
                                    strTemp &= "御中"
                                Case "003"
                                    strTemp &= "先生"
                                Case Else
                                    strTemp &= "様"
                            End Select
                            BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 14.6, 12, 4.7, 0.3)
                        Case "2"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 2.5, line_h + 13.6, 10, 2.8, 0.3)
                            strTemp = BlankCheckValue(myRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_name"), TypeS.Str)
                            BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 13.9, 12, 4.7, 0.7)
                            BtmPrint.stringLT(CStr(BlankCheckValue(myRow("daihyo_name"), TypeS.Str)), line_v + 1.0, line_h + 14.6, 12, 4.7, 0.3)
                    End Select
                Else
                    BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 2.5, line_h + 13.6, 10, 2.8, 0.3)
                    strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_name2"), TypeS.Str)
                    BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 13.9, 12, 4.7, 0.7)
                    strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                        Case "001"
                            strTemp &= "様"
                        Case "002"
                            strTemp &= "御中"
                        Case "003"
                            strTemp &= "先生"
                        Case Else
                            strTemp &= "様"
                    End Select
                    BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 14.6, 12, 4.7, 0.3)
                End If

                ' strReki_dt2 and strReki_tm2 follow the same rules as strReki_dt and strReki_tm,
                ' so for a given row both pairs always hold the same values.
                If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                    strReki_dt2 = Convert.ToDateTime(myRow("kibo_dt")).ToString("yyyyMMdd")
                Else
                    strReki_dt2 = ""
                End If
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strReki_tm2 = "51"
                        Case 12 To 13
                            strReki_tm2 = "52"
                        Case 14 To 15
                            strReki_tm2 = "53"
                        Case 16 To 17
                            strReki_tm2 = "54"
                        Case 18 To 19
                            strReki_tm2 = "55"
                        Case 20 To 21
                            strReki_tm2 = "56"
                        Case Else
                            strReki_tm2 = "00"
                    End Select
                Else
                    strReki_tm2 = ""
                End If
                qrBarcode2 = New GrapeCity.Win.BarCode.GcBarCode()
                qrBarcode2.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                qrBarcode2.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                qrBarcode2.QRCode.Version = 4
                qrBarcode2.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                qrBarcode2.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                qrBarcode2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35.0F, 35.0F)
                qrBarcode2.Message = False
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        qrBarcode2.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt2, strReki_tm2, False, True, False, "", "")
                    Case "2"
                        qrBarcode2.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt2, strReki_tm2, True, False, False, "", "")
                    Case Else
                        qrBarcode2.Value = cls_ypri.CreateQrString(myRow("toiawase").ToString(), CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), strReki_dt2, strReki_tm2, False, False, False, "", "")
                End Select

                '----------------------------------
                '顧客コードQRコード
                '----------------------------------
                strKokyaku = ""
                ' The customer-code QR object is configured for every row, but its image is drawn
                ' only when strKokyaku ends up non-empty.
                kokyakuBarcode = New GrapeCity.Win.BarCode.GcBarCode()
                kokyakuBarcode.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                kokyakuBarcode.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                kokyakuBarcode.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                kokyakuBarcode.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                kokyakuBarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35.0F, 35.0F)
                kokyakuBarcode.Message = False
                ' The value is a fixed prefix, the four kok fields joined in order, and a fixed
                ' suffix. All four fields must be non-blank; if any one is blank, strKokyaku stays
                ' empty and neither the image nor its caption is drawn. And evaluates every check.
                If BlankCheckValue(myRow("kok1"), TypeS.Str).ToString() <> "" And BlankCheckValue(myRow("kok2"), TypeS.Str).ToString() <> "" And BlankCheckValue(myRow("kok3"), TypeS.Str).ToString() <> "" And BlankCheckValue(myRow("kok4"), TypeS.Str).ToString() <> "" Then strKokyaku = "CCH:01;CID:" & BlankCheckValue(myRow("kok1"), TypeS.Str).ToString() & BlankCheckValue(myRow("kok2"), TypeS.Str).ToString() & BlankCheckValue(myRow("kok3"), TypeS.Str).ToString() & BlankCheckValue(myRow("kok4"), TypeS.Str).ToString() & ";CPD::"
                Dim imgKokyaku As Image
                If strKokyaku <> "" Then
                    kokyakuBarcode.Value = strKokyaku
                    imgKokyaku = kokyakuBarcode.CreateMetafile()
                    ' Drawn 59 mm right of and 121.1 mm below the origin, above the shipment QR
                    ' code at 142 mm, with its caption in between.
                    e.Graphics.DrawImage(imgKokyaku, Convert.ToSingle(line_v * 10 + leftmargin) + 59, Convert.ToSingle(line_h * 10 + topmargin) + 121.1F, 15, 15)
                    imgKokyaku.Dispose()
                    BtmPrint.stringCC("↑顧客ｺｰﾄﾞ↑", line_v + 5.9, line_h + 13.7, 1.5, 0.2, 6)
                End If
                ' This lower image is created from qrBarcode, the same object already drawn in the
                ' upper-right block, so both shipment QR images carry identical data.
                imgQr2 = qrBarcode.CreateMetafile()
                e.Graphics.DrawImage(imgQr2, Convert.ToSingle(line_v * 10 + leftmargin) + 59, Convert.ToSingle(line_h * 10 + topmargin + 142), 15, 15)
                imgQr2.Dispose()
                BtmPrint.stringCC("↑引受用↑", line_v + 5.9, line_h + 15.7, 1.5, 0.2, 6)
                ' Rule below the lower-left sender block and the QR captions.
                BtmPrint.line(line_v + 0.9, line_h + 15.0, line_v + 5.8, line_h + 15.0, 0.1)

                BtmPrint.FillRoundedRectangle("品名", Brushes.Black, 7, line_v + 0.6, line_h + 15.1, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                If myRow("print_flg1").ToString() = "1" Then strTemp = BlankCheckValue(BlankCheckValue(myRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg2").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg3").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                If BlankCheckValue(myRow("kogutisu"), TypeS.Num) > 0 Then strTemp = strTemp & vbCrLf & "(" & BlankCheckValue(myRow("kogutisu"), TypeS.Num).ToString() & " ヶ口)"
                ' The product text uses the same flags, quantity suffix and parcel-count line as
                ' the upper-left block, at a smaller size.
                BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 15.1, 7, 6, 0.7)

                BtmPrint.FillRoundedRectangle("指定", Brushes.Black, 7, line_v + 0.6, line_h + 15.9, 1, 0.3, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' The date and time slot are combined on one line using the same rules as the
                ' upper-right 指定 box.
                If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                    reki_dt = Convert.ToDateTime(myRow("kibo_dt"))
                    strTemp = reki_dt.ToString("MM/dd") & " "
                End If
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strTemp &= "午前中"
                        Case 12 To 13
                            strTemp &= "12～14時"
                        Case 14 To 15
                            strTemp &= "14～16時"
                        Case 16 To 17
                            strTemp &= "16～18時"
                        Case 18 To 19
                            strTemp &= "18～20時"
                        Case 20 To 21
                            strTemp &= "20～21時"
                        Case Else
                            strTemp &= "希望なし"
                    End Select
                End If
                BtmPrint.stringLT(strTemp, line_v + 1.7, line_h + 15.9, 7, 6, 0.3)

                BtmPrint.FillRoundedRectangle("摘要", Brushes.Black, 7, line_v + 0.6, line_h + 16.3, 0.3, 0.6, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        strTemp = "ﾁﾙﾄﾞ  "
                    Case "2"
                        strTemp = "冷凍  "
                End Select
                If myRow("tekiyo_print_kbn").ToString() = "1" Then strTemp = strTemp + BlankCheckValue(myRow("tekiyo"), TypeS.Str)
                ' Remarks and noshi are gated by their flags, as in the upper-left block.
                If myRow("nosi_print_kbn").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(myRow("nosi"), TypeS.Str)
                BtmPrint.stringLT(strTemp, line_v + 1.0, line_h + 16.3, 12, 6, 0.6)

                ' The receipt number is printed only when its flag is 1. The lower-right copy can
                ' override this through kakunin.
                If BlankCheckValue(myRow("ukeno_print_kbn"), TypeS.Str).ToString() = "1" Then BtmPrint.stringLT("受付番号:" & myRow("Denno").ToString() & "-" & myRow("sort_no").ToString(), line_v + 4.6, line_h + 17.4, 7, 4.61, 1)

                If BlankCheckValue(myRow("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    BtmPrint.FillRoundedRectangle("取扱", Brushes.Black, 7, line_v + 0.6, line_h + 17.0, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                    ' The handler fallback is the same as above: company details when all three
                    ' custom lines are blank, otherwise the custom lines.
                    If BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString() = "" Then
                        BtmPrint.stringLT(BlankCheckValue(myRow("company_name"), TypeS.Str).ToString() & " " & BlankCheckValue(myRow("daihyo_name"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_add1"), TypeS.Str).ToString() & BlankCheckValue(myRow("company_add2"), TypeS.Str).ToString() & vbCrLf & "Tel " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 1.0, line_h + 17.0, 7, 3.8, 0.7)
                    Else
                        BtmPrint.stringLT(BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString(), line_v + 1.0, line_h + 17.0, 7, 3.8, 0.7)
                    End If
                End If

                ' yprisize is printed only when a file named wakayama.dll exists in the
                ' application directory. This file-system check runs again for every label.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") Then BtmPrint.stringLT(BlankCheckValue(myRow("yprisize"), TypeS.Str).ToString(), line_v + 1.1, line_h + 18.23, 13, 1.51, 0.71)

                Dim strSoryo, strRyokin As String
                Dim gokei As Long
                ' With soryo_print_kbn set to 1, soryo is printed unless it is blank or the
                ' literal 0. The charge and total also require ryokinprint.dll in the application
                ' directory. For example, soryo 800 and ryokin 200 print 800, 200 and 1000, and a
                ' total of 0 prints blank.
                If BlankCheckValue(myRow("soryo_print_kbn"), TypeS.Str).ToString() = "1" Then
                    strSoryo = ""
                    If BlankCheckValue(myRow("soryo"), TypeS.Str).ToString() = "" Or BlankCheckValue(myRow("soryo"), TypeS.Str).ToString() = "0" Then
                        strSoryo = ""
                    Else
                        strSoryo = BlankCheckValue(myRow("soryo"), TypeS.Str).ToString()
                    End If
                    BtmPrint.stringLT(strSoryo, line_v + 2.5, line_h + 18.23, 11, 1.51, 0.71)
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\ryokinprint.dll") Then
                        strRyokin = ""
                        If BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString() = "" Or BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString() = "0" Then
                            strRyokin = ""
                        Else
                            strRyokin = BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString()
                        End If
                        BtmPrint.stringLT(strRyokin, line_v + 4.3, line_h + 18.23, 11, 1.51, 0.71)
                        ' The total uses the numeric reads of both fields. CLng rounds a
                        ' fractional sum to the nearest whole number, with ties going to the even
                        ' number.
                        gokei = CLng(BlankCheckValue(myRow("soryo"), TypeS.Num) + BlankCheckValue(myRow("ryokin"), TypeS.Num))
                        BtmPrint.stringLT(CStr(IIf(gokei = 0, "", gokei.ToString())), line_v + 6, line_h + 18.23, 11, 1.51, 0.71)
                    End If
                End If

                Dim toiawaseBarcode2 As GrapeCity.Win.BarCode.GcBarCode
                Dim imgToiawase2 As Image
                If Work_toiawase <> "" Then
                    toiawaseBarcode2 = New GrapeCity.Win.BarCode.GcBarCode()
                    toiawaseBarcode2.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    toiawaseBarcode2.Value = "A" & myRow("toiawase").ToString() & "A"
                    toiawaseBarcode2.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    toiawaseBarcode2.CheckDigit = False
                    toiawaseBarcode2.MessageFont = New Font("ＭＳ ゴシック", 8.0F)
                    toiawaseBarcode2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62.0F, 12.2F)
                    imgToiawase2 = toiawaseBarcode2.CreateMetafile()
                    ' The lower tracking barcode is drawn 11.2 mm right of and 190.3 mm below the
                    ' origin. It is 62.1 mm wide, slightly wider than its 62 mm BarSize, so the
                    ' metafile is stretched to fit.
                    e.Graphics.DrawImage(imgToiawase2, Convert.ToSingle(line_v * 10) + 11.2F + Convert.ToSingle(leftmargin), Convert.ToSingle(line_h * 10) + 190.3F + Convert.ToSingle(topmargin), 62.1F, 12.2F)
                    imgToiawase2.Dispose()
                    toiawaseBarcode2.MessageFont.Dispose()
                    toiawaseBarcode2.Dispose()
                End If

                '----------------------------------
                '下段右側を印字
                '----------------------------------
                shift_v = 7.3
                ' The lower-right copy is the lower-left layout moved shift_v units, 73 mm, to the
                ' right. Only the kakunin switch makes its content differ from the lower-left
                ' copy.
                BtmPrint.FillRoundedRectangle("お届先", Brushes.Black, 8, line_v + 0.6 + shift_v, line_h + 12.11, 0.3, 1.3, Brushes.Black, Brushes.LightGray, 0.1, 1)
                strTemp = ""
                strTemp = Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("todoke_zip"), TypeS.Str)), 4)
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.0 + shift_v, line_h + 12.11, 7, 5.51, 0.25)
                BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("todoke_tel"), TypeS.Str).ToString(), line_v + 2.5 + shift_v, line_h + 12.11, 10, 5.51, 0.3)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("todoke_name2"), TypeS.Str)
                BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 12.41, 12, 4.7, 0.7)
                strTemp = ""
                strTemp = BlankCheckValue(myRow("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(myRow("todoke_keisyo"), TypeS.Str).ToString()
                    Case "001"
                        strTemp &= "様"
                    Case "002"
                        strTemp &= "御中"
                    Case "003"
                        strTemp &= "先生"
                    Case Else
                        strTemp &= "様"
                End Select
                BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 13.11, 12, 4.7, 0.3)
                ' Rule under the lower-right recipient block, shifted by the same amount as the
                ' text.
                BtmPrint.line(line_v + 0.9 + shift_v, line_h + 13.5, line_v + 5.8 + shift_v, line_h + 13.5, 0.1)

                BtmPrint.FillRoundedRectangle("ご依頼主", Brushes.Black, 8, line_v + 0.6 + shift_v, line_h + 13.6, 0.3, 1.3, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' Sender selection is identical to the lower-left copy.
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                        Case "2"
                            strTemp = Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("company_zip"), TypeS.Str)), 4)
                    End Select
                Else
                    strTemp = Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(myRow("irai_zip"), TypeS.Str)), 4)
                End If
                BtmPrint.stringLT("〒" & strTemp, line_v + 1.0 + shift_v, line_h + 13.6, 7, 5.08, 0.25)

                strTemp = ""
                If myRow("irai_id").ToString() = myRow("todoke_id").ToString() Then
                    Select Case myRow("irai_print_kbn").ToString()
                        Case "1"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 2.5 + shift_v, line_h + 13.6, 10, 2.8, 0.3)
                            strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_name2"), TypeS.Str)
                            BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 13.9, 12, 4.7, 0.7)
                            strTemp = ""
                            strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                                Case "001"
                                    strTemp &= "様"
                                Case "002"
                                    strTemp &= "御中"
                                Case "003"
                                    strTemp &= "先生"
                                Case Else
                                    strTemp &= "様"
                            End Select
                            BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 14.6, 12, 4.7, 0.3)
                        Case "2"
                            BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 2.5 + shift_v, line_h + 13.6, 10, 2.8, 0.3)
                            strTemp = BlankCheckValue(myRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("company_name"), TypeS.Str)
                            BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 13.9, 12, 4.7, 0.7)
                            BtmPrint.stringLT(CStr(BlankCheckValue(myRow("daihyo_name"), TypeS.Str)), line_v + 1.0 + shift_v, line_h + 14.6, 12, 4.7, 0.3)
                    End Select
                Else
                    BtmPrint.stringLT("℡ " & BlankCheckValue(myRow("irai_tel"), TypeS.Str).ToString(), line_v + 2.5 + shift_v, line_h + 13.6, 10, 2.8, 0.3)
                    strTemp = BlankCheckValue(myRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(myRow("irai_name2"), TypeS.Str)
                    BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 13.9, 12, 4.7, 0.7)
                    strTemp = BlankCheckValue(myRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(myRow("irai_keisyo"), TypeS.Str).ToString()
                        Case "001"
                            strTemp &= "様"
                        Case "002"
                            strTemp &= "御中"
                        Case "003"
                            strTemp &= "先生"
                        Case Else
                            strTemp &= "様"
                    End Select
                    BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 14.6, 12, 4.7, 0.3)
                End If
                ' Rule under the lower-right sender block. No customer or shipment QR code is
                ' drawn in this copy.
                BtmPrint.line(line_v + 0.9 + shift_v, line_h + 15.0, line_v + 5.8 + shift_v, line_h + 15.0, 0.1)

                BtmPrint.FillRoundedRectangle("品名", Brushes.Black, 7, line_v + 0.6 + shift_v, line_h + 15.1, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                If myRow("print_flg1").ToString() = "1" Then strTemp = BlankCheckValue(BlankCheckValue(myRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg2").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                If myRow("print_flg3").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(BlankCheckValue(myRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(myRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(myRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                If BlankCheckValue(myRow("kogutisu"), TypeS.Num) > 0 Then strTemp = strTemp & vbCrLf & "(" & BlankCheckValue(myRow("kogutisu"), TypeS.Num).ToString() & " ヶ口)"
                ' Product lines follow the same flags and quantity rules as the other copies.
                BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 15.1, 7, 6, 0.7)

                BtmPrint.FillRoundedRectangle("指定", Brushes.Black, 7, line_v + 0.6 + shift_v, line_h + 15.9, 1, 0.3, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                ' With kakunin set to on, the date is printed whenever kibo_dt is present,
                ' regardless of haitatu_print_kbn. The time slot below follows the usual rules
                ' either way.
                If kakunin = "on" Then
                    If myRow("kibo_dt").ToString() <> Nothing Then
                        reki_dt = Convert.ToDateTime(myRow("kibo_dt"))
                        strTemp = reki_dt.ToString("MM/dd") & " "
                    End If
                Else
                    If myRow("haitatu_print_kbn").ToString() = "1" AndAlso myRow("kibo_dt").ToString() <> Nothing Then
                        reki_dt = Convert.ToDateTime(myRow("kibo_dt"))
                        strTemp = reki_dt.ToString("MM/dd") & " "
                    End If
                End If
                If myRow("kibo_jikan").ToString() <> Nothing AndAlso IsNumeric(myRow("kibo_jikan").ToString()) Then
                    Select Case Int(myRow("kibo_jikan").ToString())
                        Case 1 To 11
                            strTemp &= "午前中"
                        Case 12 To 13
                            strTemp &= "12～14時"
                        Case 14 To 15
                            strTemp &= "14～16時"
                        Case 16 To 17
                            strTemp &= "16～18時"
                        Case 18 To 19
                            strTemp &= "18～20時"
                        Case 20 To 21
                            strTemp &= "20～21時"
                        Case Else
                            strTemp &= "希望なし"
                    End Select
                End If
                BtmPrint.stringLT(strTemp, line_v + 1.7 + shift_v, line_h + 15.9, 7, 6, 0.3)

                BtmPrint.FillRoundedRectangle("摘要", Brushes.Black, 7, line_v + 0.6 + shift_v, line_h + 16.3, 0.3, 0.6, Brushes.Black, Brushes.White, 0.1, 1)
                strTemp = ""
                Select Case myRow("cool_kbn").ToString()
                    Case "1"
                        strTemp = "ﾁﾙﾄﾞ  "
                    Case "2"
                        strTemp = "冷凍  "
                End Select
                ' With kakunin set to on, remarks and noshi are always added, so the noshi line
                ' appears even when it is blank.
                If kakunin = "on" Then
                    strTemp = strTemp + BlankCheckValue(myRow("tekiyo"), TypeS.Str)
                    strTemp = strTemp + vbCrLf + BlankCheckValue(myRow("nosi"), TypeS.Str)
                Else
                    If myRow("tekiyo_print_kbn").ToString() = "1" Then strTemp = strTemp + BlankCheckValue(myRow("tekiyo"), TypeS.Str)
                    If myRow("nosi_print_kbn").ToString() = "1" Then strTemp = strTemp + vbCrLf + BlankCheckValue(myRow("nosi"), TypeS.Str)
                End If
                BtmPrint.stringLT(strTemp, line_v + 1.0 + shift_v, line_h + 16.3, 12, 6, 0.6)

                ' With kakunin set to on, the receipt number is printed regardless of
                ' ukeno_print_kbn.
                If kakunin = "on" Then
                    BtmPrint.stringLT("受付番号:" & myRow("Denno").ToString() & "-" & myRow("sort_no").ToString(), line_v + 4.6 + shift_v, line_h + 17.4, 7, 4.61, 1)
                Else
                    If BlankCheckValue(myRow("ukeno_print_kbn"), TypeS.Str).ToString() = "1" Then BtmPrint.stringLT("受付番号:" & myRow("Denno").ToString() & "-" & myRow("sort_no").ToString(), line_v + 4.6 + shift_v, line_h + 17.4, 7, 4.61, 1)
                End If

                If BlankCheckValue(myRow("haso_print_kbn"), TypeS.Str).ToString() = "1" Then
                    BtmPrint.FillRoundedRectangle("取扱", Brushes.Black, 7, line_v + 0.6 + shift_v, line_h + 17.0, 0.3, 0.7, Brushes.Black, Brushes.White, 0.1, 1)
                    If BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() = "" And BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString() = "" Then
                        BtmPrint.stringLT(BlankCheckValue(myRow("company_name"), TypeS.Str).ToString() & " " & BlankCheckValue(myRow("daihyo_name"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("company_add1"), TypeS.Str).ToString() & BlankCheckValue(myRow("company_add2"), TypeS.Str).ToString() & vbCrLf & "Tel " & BlankCheckValue(myRow("company_tel"), TypeS.Str).ToString(), line_v + 1.0 + shift_v, line_h + 17.0, 7, 3.8, 0.7)
                    Else
                        BtmPrint.stringLT(BlankCheckValue(myRow("ypri_tori1"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori2"), TypeS.Str).ToString() & vbCrLf & BlankCheckValue(myRow("ypri_tori3"), TypeS.Str).ToString(), line_v + 1.0 + shift_v, line_h + 17.0, 7, 3.8, 0.7)
                    End If
                End If

                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") Then BtmPrint.stringLT(BlankCheckValue(myRow("yprisize"), TypeS.Str).ToString(), line_v + 1.1 + shift_v, line_h + 18.23, 13, 1.51, 0.71)

                ' The fee rules are the same as in the lower-left copy, including the
                ' ryokinprint.dll check. This copy keeps its values in its own variables.
                If BlankCheckValue(myRow("soryo_print_kbn"), TypeS.Str).ToString() = "1" Then
                    Dim strSoryo2 As String = ""
                    If BlankCheckValue(myRow("soryo"), TypeS.Str).ToString() = "" Or BlankCheckValue(myRow("soryo"), TypeS.Str).ToString() = "0" Then
                        strSoryo2 = ""
                    Else
                        strSoryo2 = BlankCheckValue(myRow("soryo"), TypeS.Str).ToString()
                    End If
                    BtmPrint.stringLT(strSoryo2, line_v + 2.6 + shift_v, line_h + 18.23, 11, 1.51, 0.71)
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\ryokinprint.dll") Then
                        Dim strRyokin2 As String = ""
                        If BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString() = "" Or BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString() = "0" Then
                            strRyokin2 = ""
                        Else
                            strRyokin2 = BlankCheckValue(myRow("ryokin"), TypeS.Str).ToString()
                        End If
                        BtmPrint.stringLT(strRyokin2, line_v + 4.3 + shift_v, line_h + 18.23, 11, 1.51, 0.71)
                        Dim gokei2 As Long = CLng(BlankCheckValue(myRow("soryo"), TypeS.Num) + BlankCheckValue(myRow("ryokin"), TypeS.Num))
                        BtmPrint.stringLT(CStr(IIf(gokei2 = 0, "", gokei2.ToString())), line_v + 6 + shift_v, line_h + 18.23, 11, 1.51, 0.71)
                    End If
                End If

                ' The formatted tracking number appears once more near the bottom of the label and
                ' has the same 12-character requirement.
                If Work_toiawase <> "" Then
                    strTemp = Work_toiawase.Substring(0, 4) & "-" & Work_toiawase.Substring(4, 4) & "-" & Work_toiawase.Substring(8, 4)
                    BtmPrint.stringLC(strTemp, line_v + 9.7, line_h + 18.9, 11, 4.61, 0.51)
                End If

                '----------------------------------
                '固定印字データ
                '----------------------------------
                Try
                    ' The fixprintdata items are drawn on every label, offset by line_v and line_h
                    ' so each keeps its place relative to the label. Index 7 selects the kind.
                    ' Indexes 1 and 2 are x1 and y1, indexes 3 and 4 are x2 and y2, and index 5 is
                    ' the shape width. Kinds other than LINE, PIE and MOJI are skipped.
                    If fixprintdata.Count > 0 Then
                        For Each fixdata As String() In fixprintdata
                            ' Initialising a Decimal to Nothing gives 0, and each case overwrites
                            ' the values it uses.
                            Dim x1 As Decimal = Nothing
                            Dim x2 As Decimal = Nothing
                            Dim y1 As Decimal = Nothing
                            Dim y2 As Decimal = Nothing
                            Dim lineWidth As Decimal
                            Select Case fixdata(7).ToUpper()
                                Case "LINE"
                                    ' Each item has its own Try, so a value that fails to convert
                                    ' drops only that item. The outer Try catches failures outside
                                    ' those blocks, such as a missing index 7 or a missing list,
                                    ' and then skips the rest of the overlay for this label.
                                    Try
                                        x1 = Convert.ToDecimal(fixdata(1))
                                        x1 = line_v + x1
                                        x2 = Convert.ToDecimal(fixdata(3))
                                        x2 = line_v + x2
                                        y1 = Convert.ToDecimal(fixdata(2))
                                        y1 = line_h + y1
                                        y2 = Convert.ToDecimal(fixdata(4))
                                        y2 = line_h + y2
                                        ' The width is parsed as a Double and converted implicitly
                                        ' to the Decimal lineWidth.
                                        lineWidth = Convert.ToDouble(fixdata(5))
                                        BtmPrint.line(x1, y1, x2, y2, lineWidth)
                                    Catch ex As Exception
                                    End Try
                                ' Uses the same coordinate layout and width index as LINE, passed
                                ' to pie instead of line.
                                Case "PIE"
                                    Try
                                        x1 = Convert.ToDecimal(fixdata(1))
                                        x1 = line_v + x1
                                        x2 = Convert.ToDecimal(fixdata(3))
                                        x2 = line_v + x2
                                        y1 = Convert.ToDecimal(fixdata(2))
                                        y1 = line_h + y1
                                        y2 = Convert.ToDecimal(fixdata(4))
                                        y2 = line_h + y2
                                        lineWidth = Convert.ToDouble(fixdata(5))
                                        BtmPrint.pie(x1, y1, x2, y2, lineWidth)
                                    Catch ex As Exception
                                    End Try
                                ' Text items use only x1 and y1. Index 8 is the text and index 9
                                ' is the third numeric argument of stringLT. When index 5 is blank
                                ' the last two arguments are 0; otherwise indexes 5 and 6 are
                                ' converted with CDec.
                                Case "MOJI"
                                    Try
                                        x1 = Convert.ToDecimal(fixdata(1))
                                        x1 = line_v + x1
                                        y1 = Convert.ToDecimal(fixdata(2))
                                        y1 = line_h + y1
                                        If fixdata(5) = "" Then
                                            BtmPrint.stringLT(fixdata(8), x1, y1, Convert.ToDecimal(fixdata(9)), 0, 0)
                                        Else
                                            BtmPrint.stringLT(fixdata(8), x1, y1, Convert.ToDecimal(fixdata(9)), CDec(fixdata(5)), CDec(fixdata(6)))
                                        End If
                                    Catch ex As Exception
                                    End Try
                            End Select
                        Next
                    End If
                Catch ex As Exception
                End Try
            Else
                ' Reached when the page already holds GyoCount labels. key is left on this row, so
                ' the next page starts with it.
                Exit For
            End If
            ' Incremented after every printed label. line_v advances only while another label
            ' still fits, so after the last label the origin stays put.
            printcount = printcount + 1
            If printcount <= GyoCount Then line_v = line_v + linepitch_v
            key = key + 1
        Next

        ' Rows remain after this page. In preview, each next start row is appended, so five rows
        ' give pageStartKey = 0, 2, 4. When printing, pages continue while il_page is within
        ' ToPage. Past that point the run stops and the paging fields return to their starting
        ' values.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then pageStartKey.Add(key)
            If pagePreViewFlg = False Then
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops the FromPage jump from being applied again on the
                    ' next page.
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
            ' All rows are done. Paging resets so the next run starts at row 0 on page 1,
            ' il_totalpage keeps the number of pages used, and preview mode is switched off.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of this layout from the rows and overlay items of a class that shares it.
    ''' </summary>
    Friend Sub DrawPageOf(ByVal rows As DataSet, ByVal fix As List(Of String()), ByVal e As PrintPageEventArgs)
        ' ds and fixprintdata are replaced for the whole instance, so they remain in effect for
        ' later pages and for pd's own events. key and the other paging fields are not reset, so
        ' drawing continues from wherever the previous page ended.
        ds = rows
        fixprintdata = fix
        ' pd is passed only to match the handler's signature; the handler never reads sender. The
        ' caller learns whether more pages follow from e.HasMorePages.
        pd_PrintPage(pd, e)
    End Sub

End Class
