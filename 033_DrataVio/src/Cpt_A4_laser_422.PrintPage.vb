' Prints a multi-part parcel label page for each row of ds.Tables(0), drawing text through a
' cmn.c_listdraw helper and bar codes through GrapeCity GcBarCode metafiles. pd_PrintPage handles
' the PrintPage event of pd. It draws the row at index key in several panels that repeat the
' address, goods, date and amount fields at different offsets, then advances key and decides
' e.HasMorePages. The fields key, il_page, il_totalpage, printStart, pagePreViewFlg and
' pageStartKey carry paging state from one call to the next. A preview pass records each page's
' first row in pageStartKey, so a later print of a page range can jump straight to it, and
' DrawPageOf swaps in another DataSet and runs the same handler.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cls.clsPrint
Imports GrapeCity.Win.BarCode
Partial Public Class Cpt_A4_laser_422
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Each call draws exactly one row, because PageRowCnt is 1. The first loop pass draws row key,
    ''' and the second pass finds i = 2 and exits. key is left pointing at the next undrawn row. The
    ''' block after the loop turns that into HasMorePages, and it resets the paging state once the
    ''' table or the requested range is finished.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' In preview the first page always starts at row 0, so that start is recorded once, while
        ' the list is still empty. Later entries are appended after each page below, giving
        ' pageStartKey(n - 1) = first row of page n.
        If (pagePreViewFlg And pageStartKey.Count = 0) Then
            pageStartKey.Add(0)
        End If

        ' When a page range that starts after page 1 is printed, the first call of the job jumps
        ' key to the recorded start row of FromPage. printStart is True only on that first call:
        ' it is set False after each page that continues and True again on reset. The lookup reads
        ' pageStartKey(FromPage - 1), so the list must already hold that page's entry, and only a
        ' preview pass adds entries. For FromPage = 3, key becomes pageStartKey(2) and il_page
        ' becomes 3.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And
            e.PageSettings.PrinterSettings.FromPage > 1 And
            printStart = True Then
            Dim x As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(x - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Positions and sizes in the DrawImage calls below are in millimetres. Positions passed to
        ' l are one tenth of those values, as the x_ * 10 and margin scaling show. For example,
        ' the caption at x_ + 5.9 sits at the same place as a bar code at 59 mm.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter

        Dim l As New cmn.c_listdraw
        l.list = e

        ' GetIniFile reads the okuri_font entry of the OKURIJOU section into printFont. If that
        ' leaves it empty, the default face is put back, so l always receives a non-empty font
        ' name.
        Dim printFont As String = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", printFont)
        If (printFont) = "" Then
            printFont = "ＭＳ ゴシック"
        End If
        l.SetFontType(printFont)

        Dim datStr As String = ""
        Dim datStr2 As String = ""

        ' topmargin and leftmargin are in the page's millimetre units. Copies divided by 10 go to
        ' l, while DrawImage calls add the raw values. A leftmargin of 5 gives 0.5 for l and +5 mm
        ' for the bar codes, so text and images move by the same distance.
        Dim tmp_topmargin As Decimal = topmargin           '上マージン
        Dim tmp_leftmargin As Decimal = leftmargin           '左マージン

        tmp_topmargin /= 10
        tmp_leftmargin /= 10

        l.setmargin((tmp_leftmargin), (tmp_topmargin))          'ヘッダーの余白

        ' x_ and y_ start at these shifts and are added to every position on the page. In
        ' millimetres every bar code moves 2 mm left (-0.2 * 10) and 4 mm up (-0.4 * 10). shift is
        ' the step between rows on one page. With one row per page and shift 0, x_ never changes.
        Dim shift As Decimal = 0
        Dim tateshift As Decimal = -0.4D
        Dim yokoshift As Decimal = -0.2D

        ' One record per page. The loop draws while i <= PageRowCnt and exits on the next pass.
        ' Raising this value would draw further rows at x_ + shift on the same page, and those
        ' rows would overlap while shift stays 0.
        Dim PageRowCnt As Integer = 1  '行数
        Dim x_ As Decimal = yokoshift
        Dim y_ As Decimal = tateshift
        ' il_totalpage is set back to 1 on every page. It takes its final value, the last il_page,
        ' only when the job resets below.
        il_totalpage = 1

        Dim sh As Integer = 0
        Dim i As Integer = 1
        ' The loop starts at key, the first undrawn row. key is advanced after each drawn row, so
        ' it ends at the next page's start row. An empty table skips the loop and goes straight to
        ' the reset branch.
        For sh = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(sh)
            If i <= PageRowCnt Then
                Dim qrCodeData As String = ""
                Dim toiawaseNo As String
                Dim qrCODEmeisyo As String = ""
                Dim qrtoiawase As String = ""
                Dim acceptNo As String = "             "
                Dim tax As String = ""
                Dim daibikiStr As String = ""
                ' tax is formatted with thousands separators, so 1234 becomes "1,234". A DBNull or
                ' non-numeric value makes Convert throw, and the empty Catch leaves tax as "".
                ' That empty string is then what every tax position and every QR code receive.
                Try
                    tax = Convert.ToInt64(dr("tax")).ToString("#,##0")
                Catch ex As Exception

                End Try
                ' daibikiStr keeps the cash-on-delivery amount without separators, so 12345 stays
                ' "12345". Its characters are later split into single-digit boxes and passed to
                ' CreateQrString. Convert.ToInt64 rounds a fractional amount to a whole number.
                Try
                    daibikiStr = Convert.ToInt64(dr("daibiki_amount")).ToString
                Catch ex As Exception

                End Try
                ' The postal account number feeds two outputs. acceptNo is split into
                ' single-character boxes in the lower strip, and qrtoiawase is a dashed form
                ' printed under the QR codes.
                acceptNo = BlankCheckValue(dr("company_yubinaccount_no")).ToString
                qrtoiawase = BlankCheckValue(dr("company_yubinaccount_no")).ToString
                ' Padding to 13 first makes sure both Insert positions exist. The second Insert
                ' counts the dash already added, so 1234567890123 becomes 12345-6-7890123. A
                ' shorter value such as 12345678 gives 12345-6-78 once the pad spaces are removed.
                ' An empty account still prints "--".
                qrtoiawase = qrtoiawase.PadRight(13, " "c)
                qrtoiawase = qrtoiawase.Insert(5, "-")
                qrtoiawase = qrtoiawase.Insert(7, "-")
                qrtoiawase = qrtoiawase.Replace(" ", "")
                ' toiawaseNo drives the dashed tracking caption and all four tracking bar codes.
                ' An empty value skips every one of them.
                toiawaseNo = BlankCheckValue(dr("toiawase")).ToString
                ' First panel, top left. The next two panels repeat the same fields shifted right
                ' by about 7.1 to 7.2 and 13.9 units, with a few box sizes and extra lines changed
                ' per panel.
                l.stringLT("ゆうパック", (x_ + 0.7), (y_ + 0.9), 9, 2.2, 0.4)
                ' The three fixed Substring calls need at least 12 characters. 123456789012 prints
                ' as 1234-5678-9012, and characters after the twelfth are not shown in this
                ' caption.
                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 4.5), (y_ + 0.9), 9, 3, 0.4)
                End If

                ' setbrushColor(DarkGray) is called before every heading, and each heading passes
                ' Brushes.White as its own brush argument. Every heading is therefore drawn with
                ' the same pair of brushes whatever l was last set to.
                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("お届け先", Brushes.White, (x_ + 0.6), (y_ + 1.4), 1.2, 0.3, 6)

                '届け先郵便番号
                datStr = ""
                ' Zip codes get a dash after the third character, so 1234567 becomes 123-4567. Mid
                ' returns "" past the end of the string, so an empty zip prints just "-" and a
                ' short one such as 12 prints "12-".
                datStr = Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                l.stringLT(datStr, (x_ + 1.91), (y_ + 1.4), 6.5, 1, 0.3)

                datStr = ""
                ' The recipient block is built as address 1, address 2, the second name line, and
                ' then the name followed by a space and an honorific. Empty fields still keep
                ' their line breaks, so the name always sits on the fourth line and TEL on the
                ' fifth.
                datStr = BlankCheckValue(dr("todoke_add1")) & vbCrLf &
                         BlankCheckValue(dr("todoke_add2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name")) & " "
                ' Honorific codes: "001" gives 様, "002" gives 御中 and "003" gives 先生. Any other
                ' value, a blank one included, falls back to 様 in the same way as "001".
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel")).ToString
                Select Case (BlankCheckValue(dr("custno_print_kbn")))
                    Case "0"
                        datStr &= ""
                    Case "1"
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                    Case Else
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                End Select
                l.stringLT(datStr, (x_ + 0.61), (y_ + 1.72), 6.5, 4.9, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 0.6), (y_ + 2.8), 1.2, 0.3, 6)

                'ご依頼主郵便番号
                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                        Case "2"
                            datStr = Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                    End Select
                Else
                    datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                End If
                l.stringLT(datStr, (x_ + 1.91), (y_ + 2.8), 6.5, 1, 0.3)

                datStr = ""
                ' Same choice as the zip above. The company variant has no honorific and no
                ' customer number: it prints the company address lines, company_name and
                ' daihyo_name, then the company TEL.
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_add1")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_add2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name")).ToString & " "

                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select

                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString

                            Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                                Case "0"
                                    datStr &= ""
                                Case "1"
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                                Case Else
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("company_add1")) & vbCrLf &
                                     BlankCheckValue(dr("company_add2")) & vbCrLf &
                                     BlankCheckValue(dr("company_name")) & vbCrLf &
                                     BlankCheckValue(dr("daihyo_name")) & " "
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("company_tel")).ToString
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_add1")) & vbCrLf &
                             BlankCheckValue(dr("irai_add2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                    datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                    Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                        Case "0"
                            datStr &= ""
                        Case "1"
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                        Case Else
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                    End Select
                End If
                l.stringLC(datStr, (x_ + 0.61), (y_ + 3.12), 6.5, 5.3, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("品名", Brushes.White, (x_ + 0.6), (y_ + 4.2), 0.8, 0.3, 6)

                '品名
                datStr = ""
                If dr("print_flg1").ToString() = "1" Then
                    datStr = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg2").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg3").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                l.stringLT(datStr, (x_ + 1.61), (y_ + 4.2), 6.5, 6.5, 0.6)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("希望日・時間帯", Brushes.White, (x_ + 0.6), (y_ + 4.9), 1.8, 0.3, 6)

                '希望日時
                datStr = ""
                ' The date is drawn only when haitatu_print_kbn is "1" and kibo_dt is not empty.
                ' In VB, comparing a string with Nothing compares it with "", and the ToString of
                ' a DBNull field is "". A non-empty kibo_dt must convert to a date, because
                ' nothing catches a failure here.
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        Dim todoke_DT As DateTime
                        todoke_DT = Convert.ToDateTime(dr("kibo_dt"))
                        l.stringLT(todoke_DT.ToString("MM/dd"), (x_ + 2.5), (y_ + 4.9), 6.5, 1.27, 0.76)
                    End If
                End If

                ' The time band prints regardless of haitatu_print_kbn, unlike the date. Int drops
                ' any fraction before the range test, so 13 and 13.5 both give 12～14時. 0, 22 and
                ' above, and negatives give 希望なし, and a non-numeric value prints nothing.
                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                datStr = "午前中"
                            Case 12 To 13
                                datStr = "12～14時"
                            Case 14 To 15
                                datStr = "14～16時"
                            Case 16 To 17
                                datStr = "16～18時"
                            Case 18 To 19
                                datStr = "18～20時"
                            Case 20 To 21
                                datStr = "20～21時"
                            Case Else
                                datStr = "希望なし"
                        End Select
                        l.stringLT(datStr, (x_ + 3.5), (y_ + 4.9), 6.5, 6.5, 0.5)
                    End If
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("摘要", Brushes.White, (x_ + 0.6), (y_ + 5.3), 0.8, 0.3, 6)

                datStr = ""
                ' The remarks text starts with a cool-type prefix when cool_kbn is "1" or "2", and
                ' with no prefix for any other value. tekiyo follows, and then noshi and the
                ' receipt number, each on a new line when its flag is "1". If tekiyo is off but
                ' noshi is on, the prefix stays alone on the first line.
                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        datStr = "ﾁﾙﾄﾞ  "
                    Case "2"
                        datStr = "冷凍  "
                End Select
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    datStr = datStr + BlankCheckValue(dr("tekiyo"))
                End If
                If dr("nosi_print_kbn").ToString() = "1" Then
                    datStr = datStr + vbCrLf & BlankCheckValue(dr("nosi"))
                End If
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    ' The receipt number joins Denno and sort_no with a dash, so Denno 1001 and
                    ' sort_no 2 print as 受付番号:1001-2.
                    datStr = datStr + vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 1.61), (y_ + 5.3), 6.5, 6.5, 0.7)

                '発送元
                If BlankCheckValue(dr("haso_print_kbn")).ToString = "1" Then
                    ' The first two panels show only the company name here. The third panel and
                    ' the bottom panel add daihyo_name and the company TEL on two more lines.
                    l.stringLT("発送元：" & BlankCheckValue(dr("company_name")).ToString, (x_ + 0.6), (y_ + 6.0), 7, 6.5, 0.3)
                End If

                '代引き金額
                Try
                    ' Unlike daibikiStr, this copy of the amount is formatted with separators, so
                    ' 12345 prints as 12,345. A blank or non-numeric amount throws, the empty
                    ' Catch skips the draw, and the box stays empty.
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 0.6), (y_ + 6.4), 2, 0.8, 9)
                Catch ex As Exception

                End Try

                '計料品
                l.stringRC(tax, (x_ + 1.3), (y_ + 6.7), 1.3, 0.8, 7)

                ' qrCodeData holds the delivery date as an eight-digit yyyyMMdd string, and only
                ' under the same conditions that print the date. Otherwise it is empty.
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        qrCodeData = Convert.ToDateTime(dr("kibo_dt")).ToString("yyyyMMdd")
                    Else
                        qrCodeData = ""
                    End If
                Else
                    qrCodeData = ""
                End If
                ' qrCODEmeisyo maps the same hour ranges as the printed band to two-character
                ' codes "51" to "56". Any other number gives "00", and an empty or non-numeric
                ' kibo_jikan gives "". For example, 15 falls in 14 To 15 and gives "53".
                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                qrCODEmeisyo = "51"
                            Case 12 To 13
                                qrCODEmeisyo = "52"
                            Case 14 To 15
                                qrCODEmeisyo = "53"
                            Case 16 To 17
                                qrCODEmeisyo = "54"
                            Case 18 To 19
                                qrCODEmeisyo = "55"
                            Case 20 To 21
                                qrCODEmeisyo = "56"
                            Case Else
                                qrCODEmeisyo = "00"
                        End Select
                    Else
                        qrCODEmeisyo = ""
                    End If
                Else
                    qrCODEmeisyo = ""
                End If
                ' Each QR code is built, rendered to a metafile and drawn at 15 x 15 mm, and the
                ' object and its metafile are disposed straight after the draw. The same settings
                ' block is repeated for bcgroup_2 and bcgroup_3, so the three codes match only
                ' while all three blocks are kept the same.
                Dim bcgroup = New GcBarCode
                bcgroup.Type = CType(20, ValueType.BarType)
                bcgroup.QRCode.ErrorLevel = CType(0, Options.QRCode.EnumErrorLevel)
                bcgroup.QRCode.Version = 4
                bcgroup.QRCode.Model = CType(2, Options.QRCode.EnumModel)
                bcgroup.Unit = CType(1, ValueType.Unit)
                bcgroup.BarSize = New ValueType.BarSize(35, 35)
                bcgroup.Message = False

                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        ' cool_kbn "1" and "2" each turn on a different one of the two flags
                        ' passed here, and any other value leaves both False. The three QR codes
                        ' on the page use identical arguments. A blank or non-numeric
                        ' daibiki_amount is passed as an empty string, as tax is.
                        bcgroup.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, True, True, daibikiStr, tax)
                    Case "2"
                        bcgroup.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, True, False, True, daibikiStr, tax)
                    Case Else
                        bcgroup.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, False, True, daibikiStr, tax)
                End Select

                Dim metafile = bcgroup.CreateMetafile
                ' The metafile is placed at x_ * 10 + leftmargin + 59 and y_ * 10 + topmargin + 17
                ' millimetres. With the default shifts and zero margins, that is 57 mm across and
                ' 13 mm down. The caption drawn next, at x_ + 5.9 in l's tenth-scale units, sits
                ' at the same 59 mm offset.
                e.Graphics.DrawImage(metafile, CSng(x_ * 10 + leftmargin) + 59, CSng(y_ * 10 + topmargin) + 17, 15, 15)
                metafile.Dispose()
                bcgroup.Dispose()
                l.stringCC("↑引受用↑", (x_ + 5.9), (y_ + 3.3), 1.5, 0.2, 6)
                ' The dashed postal account prints under the QR code in the first two panels. It
                ' is also printed in the third panel, which has no QR code of its own.
                l.stringCC(qrtoiawase, (x_ + 0.6), (y_ + 7.6), 2.5, 0.5, 7)

                If toiawaseNo <> "" Then
                    Dim bc As GcBarCode
                    bc = New GcBarCode
                    ' Tracking bar code: the value is wrapped in an "A" at each end and drawn
                    ' without a check digit at 62 x 12.2 mm. MessageFont is a new Font that is
                    ' disposed together with the bar code, so each of the four copies creates and
                    ' frees its own. The copies differ only in their DrawImage position.
                    bc.Type = CType(17, ValueType.BarType)
                    bc.Value = "A" & dr("toiawase").ToString & "A"
                    bc.Unit = CType(1, ValueType.Unit)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bc.BarSize = New ValueType.BarSize(62, 12.2F)
                    Dim metafile2 = bc.CreateMetafile
                    ' The x offset here is 12 mm, and the second panel's copy adds a further 71
                    ' mm. y is CSng(y_ * 10) + 83.2 + topmargin, which with the default shift
                    ' lands 79.2 mm down before the margin.
                    e.Graphics.DrawImage(metafile2, CSng(x_ * 10 + 12 + leftmargin), CSng(y_ * 10) + 83.2F + CSng(topmargin), 62, 12.2F)
                    metafile2.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()
                End If

                ' Second panel: the same content as the first, with x offsets of +7.1 or +7.2 and
                ' slightly different box sizes. Its QR code is bcgroup_2, and it also prints the
                ' delivery charge.
                l.stringLT("ゆうパック", (x_ + 0.7 + 7.1), (y_ + 0.9), 9, 2.2, 0.4)
                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 4.3 + 7.1), (y_ + 0.9), 9, 3, 0.4)
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("お届け先", Brushes.White, (x_ + 0.6 + 7.2), (y_ + 1.4), 1.2, 0.3, 6)

                '届け先郵便番号
                datStr = ""
                datStr = Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                l.stringLT(datStr, (x_ + 1.91 + 7.2), (y_ + 1.4), 6.5, 1, 0.3)

                datStr = ""
                datStr = BlankCheckValue(dr("todoke_add1")) & vbCrLf &
                         BlankCheckValue(dr("todoke_add2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel")).ToString
                Select Case (BlankCheckValue(dr("custno_print_kbn")))
                    Case "0"
                        datStr &= ""
                    Case "1"
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                    Case Else
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                End Select
                l.stringLT(datStr, (x_ + 0.61 + 7.2), (y_ + 1.72), 6.5, 4.5, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 0.6 + 7.2), (y_ + 2.8), 1.2, 0.3, 6)

                'ご依頼主郵便番号
                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                        Case "2"
                            datStr = Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                    End Select
                Else
                    datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                End If
                l.stringLT(datStr, (x_ + 1.91 + 7.2), (y_ + 2.8), 6.5, 1, 0.3)

                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_add1")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_add2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name")).ToString & " "
                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                            Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                                Case "0"
                                    datStr &= ""
                                Case "1"
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                                Case Else
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("company_add1")) & vbCrLf &
                                     BlankCheckValue(dr("company_add2")) & vbCrLf &
                                     BlankCheckValue(dr("company_name")) & vbCrLf &
                                     BlankCheckValue(dr("daihyo_name")) & " "
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("company_tel")).ToString
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_add1")) & vbCrLf &
                             BlankCheckValue(dr("irai_add2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                    datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                    Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                        Case "0"
                            datStr &= ""
                        Case "1"
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                        Case Else
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                    End Select
                End If
                l.stringLC(datStr, (x_ + 0.61 + 7.2), (y_ + 3.12), 6.5, 4.9, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("品名", Brushes.White, (x_ + 0.6 + 7.2), (y_ + 4.2), 0.8, 0.3, 6)

                '品名
                datStr = ""
                If dr("print_flg1").ToString() = "1" Then
                    datStr = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg2").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg3").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                l.stringLT(datStr, (x_ + 1.61 + 7.1), (y_ + 4.2), 6.5, 6.5, 0.6)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("希望日・時間帯", Brushes.White, (x_ + 0.6 + 7.2), (y_ + 4.9), 1.8, 0.3, 6)

                '希望日時
                datStr = ""
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        Dim todoke_DT As DateTime
                        todoke_DT = Convert.ToDateTime(dr("kibo_dt"))
                        l.stringLT(todoke_DT.ToString("MM/dd"), (x_ + 2.5 + 7.2), (y_ + 4.9), 6.5, 1.27, 0.76)
                    End If
                End If

                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                datStr = "午前中"
                            Case 12 To 13
                                datStr = "12～14時"
                            Case 14 To 15
                                datStr = "14～16時"
                            Case 16 To 17
                                datStr = "16～18時"
                            Case 18 To 19
                                datStr = "18～20時"
                            Case 20 To 21
                                datStr = "20～21時"
                            Case Else
                                datStr = "希望なし"
                        End Select
                        l.stringLT(datStr, (x_ + 3.5 + 7.2), (y_ + 4.9), 6.5, 6.5, 0.5)
                    End If
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("摘要", Brushes.White, (x_ + 0.6 + 7.2), (y_ + 5.3), 0.8, 0.3, 6)

                datStr = ""
                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        datStr = "ﾁﾙﾄﾞ  "
                    Case "2"
                        datStr = "冷凍  "
                End Select
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    datStr = datStr + BlankCheckValue(dr("tekiyo"))
                End If
                If dr("nosi_print_kbn").ToString() = "1" Then
                    datStr = datStr + vbCrLf & BlankCheckValue(dr("nosi"))
                End If
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = datStr + vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 1.61 + 7.2), (y_ + 5.3), 6.5, 6.5, 0.7)

                '発送元
                If BlankCheckValue(dr("haso_print_kbn")).ToString = "1" Then
                    l.stringLT("発送元：" & BlankCheckValue(dr("company_name")).ToString, (x_ + 0.6 + 7.2), (y_ + 6.0), 7, 6.5, 0.3)
                End If

                ' The delivery charge prints only when soryo_print_kbn is "1". A charge of "" or
                ' "0" leaves the box blank, and any other value is printed as stored, with no
                ' separators added.
                If BlankCheckValue(dr("soryo_print_kbn")).ToString = "1" Then
                    Dim datstr_sr As String
                    If BlankCheckValue(dr("soryo")).ToString = "" Or BlankCheckValue(dr("soryo")).ToString = "0" Then
                        datstr_sr = ""
                    Else
                        datstr_sr = BlankCheckValue(dr("soryo")).ToString
                    End If
                    l.stringRC(datstr_sr, (x_ + 7.7), (y_ + 6.4), 1.2, 0.71, 7)

                End If

                '代引き金額
                Try
                    ' The second panel's amount and tax sit lower and further right than the first
                    ' panel's, next to the delivery charge.
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 9.3), (y_ + 7.2), 2, 0.8, 9)
                Catch ex As Exception

                End Try
                '計料品
                l.stringRC(tax, (x_ + 10), (y_ + 7.5), 1.3, 0.8, 7)

                Dim bcgroup_2 = New GcBarCode
                bcgroup_2.Type = CType(20, ValueType.BarType)
                bcgroup_2.QRCode.ErrorLevel = CType(0, Options.QRCode.EnumErrorLevel)
                bcgroup_2.QRCode.Version = 4
                bcgroup_2.QRCode.Model = CType(2, Options.QRCode.EnumModel)
                bcgroup_2.Unit = CType(1, ValueType.Unit)
                bcgroup_2.BarSize = New ValueType.BarSize(35, 35)
                bcgroup_2.Message = False

                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        bcgroup_2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, True, True, daibikiStr, tax)
                    Case "2"
                        bcgroup_2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, True, False, True, daibikiStr, tax)
                    Case Else
                        bcgroup_2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, False, True, daibikiStr, tax)
                End Select

                Dim metafile2_ = bcgroup_2.CreateMetafile
                ' Placed 128 mm across, 69 mm right of the first panel's QR code, with the same 17
                ' mm vertical offset and 15 mm size.
                e.Graphics.DrawImage(metafile2_, CSng(x_ * 10 + leftmargin) + 128, CSng(y_ * 10 + topmargin) + 17, 15, 15)
                metafile2_.Dispose()
                bcgroup_2.Dispose()
                l.stringCC("↑引受用↑", (x_ + 12.8), (y_ + 3.3), 1.5, 0.2, 6)
                l.stringCC(qrtoiawase, (x_ + 11.6), (y_ + 7.5), 2.5, 0.5, 7)

                If toiawaseNo <> "" Then
                    Dim bc As GcBarCode
                    bc = New GcBarCode
                    bc.Type = CType(17, ValueType.BarType)
                    bc.Value = "A" & dr("toiawase").ToString & "A"
                    bc.Unit = CType(1, ValueType.Unit)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bc.BarSize = New ValueType.BarSize(62, 12.2F)
                    Dim metafile2_3 = bc.CreateMetafile
                    ' 12 + 71 puts this copy 71 mm right of the first tracking bar code, at the
                    ' same height.
                    e.Graphics.DrawImage(metafile2_3, CSng(x_ * 10 + 12 + 71 + leftmargin), CSng(y_ * 10) + 83.2F + CSng(topmargin), 62, 12.2F)
                    metafile2_3.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()
                End If

                ' Third panel, 13.9 units right of the first. It has no QR code, and its sender
                ' line near the bottom adds daihyo_name and the company TEL.
                l.stringLT("ゆうパック", (x_ + 0.7 + 13.9), (y_ + 0.9), 9, 2.2, 0.4)
                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 4.0 + 13.9), (y_ + 0.9), 9, 3, 0.4)
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("お届け先", Brushes.White, (x_ + 0.6 + 13.9), (y_ + 1.4), 1.2, 0.3, 6)

                '届け先郵便番号
                datStr = ""
                datStr = Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                l.stringLT(datStr, (x_ + 1.91 + 13.9), (y_ + 1.4), 6.5, 1, 0.3)

                datStr = ""
                datStr = BlankCheckValue(dr("todoke_add1")) & vbCrLf &
                         BlankCheckValue(dr("todoke_add2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel")).ToString
                Select Case (BlankCheckValue(dr("custno_print_kbn")))
                    Case "0"
                        datStr &= ""
                    Case "1"
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                    Case Else
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                End Select
                l.stringLT(datStr, (x_ + 0.61 + 13.9), (y_ + 1.72), 6.5, 5.9, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 0.6 + 13.9), (y_ + 2.8), 1.2, 0.3, 6)

                'ご依頼主郵便番号
                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                        Case "2"
                            datStr = Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                    End Select
                Else
                    datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                End If
                l.stringLT(datStr, (x_ + 1.91 + 13.9), (y_ + 2.8), 6.5, 1, 0.3)

                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_add1")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_add2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name")).ToString & " "
                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                            Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                                Case "0"
                                    datStr &= ""
                                Case "1"
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                                Case Else
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("company_add1")) & vbCrLf &
                                     BlankCheckValue(dr("company_add2")) & vbCrLf &
                                     BlankCheckValue(dr("company_name")) & vbCrLf &
                                     BlankCheckValue(dr("daihyo_name")) & " "
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("company_tel")).ToString
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_add1")) & vbCrLf &
                             BlankCheckValue(dr("irai_add2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                    datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                    Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                        Case "0"
                            datStr &= ""
                        Case "1"
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                        Case Else
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                    End Select
                End If
                l.stringLC(datStr, (x_ + 0.61 + 13.9), (y_ + 3.12), 6.5, 6, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("品名", Brushes.White, (x_ + 0.6 + 13.9), (y_ + 4.2), 0.8, 0.3, 6)

                '品名
                datStr = ""
                If dr("print_flg1").ToString() = "1" Then
                    datStr = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg2").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg3").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                l.stringLT(datStr, (x_ + 1.61 + 13.9), (y_ + 4.2), 6.5, 6.5, 0.6)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("希望日・時間帯", Brushes.White, (x_ + 0.6 + 13.9), (y_ + 4.9), 1.8, 0.3, 6)

                '希望日時
                datStr = ""
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        Dim todoke_DT As DateTime
                        todoke_DT = Convert.ToDateTime(dr("kibo_dt"))
                        l.stringLT(todoke_DT.ToString("MM/dd"), (x_ + 2.5 + 13.9), (y_ + 4.9), 6.5, 1.27, 0.76)
                    End If
                End If

                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                datStr = "午前中"
                            Case 12 To 13
                                datStr = "12～14時"
                            Case 14 To 15
                                datStr = "14～16時"
                            Case 16 To 17
                                datStr = "16～18時"
                            Case 18 To 19
                                datStr = "18～20時"
                            Case 20 To 21
                                datStr = "20～21時"
                            Case Else
                                datStr = "希望なし"
                        End Select
                        l.stringLT(datStr, (x_ + 3.5 + 13.9), (y_ + 4.9), 6.5, 6.5, 0.5)
                    End If
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("摘要", Brushes.White, (x_ + 0.6 + 13.9), (y_ + 5.3), 0.8, 0.3, 6)

                datStr = ""
                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        datStr = "ﾁﾙﾄﾞ  "
                    Case "2"
                        datStr = "冷凍  "
                End Select
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    datStr = datStr + BlankCheckValue(dr("tekiyo"))
                End If
                If dr("nosi_print_kbn").ToString() = "1" Then
                    datStr = datStr + vbCrLf & BlankCheckValue(dr("nosi"))
                End If
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = datStr + vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 1.61 + 13.9), (y_ + 5.3), 6.5, 6.5, 1)

                '発送元
                If BlankCheckValue(dr("haso_print_kbn")).ToString = "1" Then
                    ' Three lines: 発送元 with the company name, then daihyo_name, then Tel with the
                    ' company number. It sits lower (y_ + 6.3) than the one-line version in the
                    ' first two panels, which leaves room for the extra lines.
                    l.stringLT("発送元：" & BlankCheckValue(dr("company_name")).ToString & vbCrLf & BlankCheckValue(dr("daihyo_name")).ToString & vbCrLf & "Tel " & BlankCheckValue(dr("company_tel")).ToString, (x_ + 0.6 + 13.9), (y_ + 6.3), 9, 6.5, 0.7)
                End If

                If BlankCheckValue(dr("soryo_print_kbn")).ToString = "1" Then
                    Dim datstr_sr As String
                    If BlankCheckValue(dr("soryo")).ToString = "" Or BlankCheckValue(dr("soryo")).ToString = "0" Then
                        datstr_sr = ""
                    Else
                        datstr_sr = BlankCheckValue(dr("soryo")).ToString
                    End If
                    l.stringRC(datstr_sr, (x_ + 14.5), (y_ + 7.5), 1.2, 0.71, 7)

                End If
                '代引き金額
                Try
                    ' The third panel's amount and tax sit further down again, beside its delivery
                    ' charge.
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 16.1), (y_ + 8.2), 2, 0.8, 9)
                Catch ex As Exception

                End Try
                '計料品
                l.stringRC(tax, (x_ + 16.8), (y_ + 8.6), 1.3, 0.8, 7)

                l.stringCC(qrtoiawase, (x_ + 18.3), (y_ + 8.5), 2.5, 0.5, 7)

                l.setbrushColor(Brushes.DarkGray)
                ' A narrow receipt strip below the three panels starts here. It holds only names,
                ' the receipt number, the amounts and the dashed tracking number, with no
                ' addresses.
                l.wakufillText("お届け先", Brushes.White, (x_ + 0.3), (y_ + 10.7), 1.2, 0.3, 7)
                datStr = ""
                datStr = BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                l.stringLT(datStr, (x_ + 0.31), (y_ + 11.02), 7, 1.9, 0.6)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 0.3), (y_ + 11.64), 1.2, 0.3, 7)

                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_name")).ToString & " "
                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("daihyo_name")) & " "
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                End If
                l.stringLT(datStr, (x_ + 0.31), (y_ + 12), 7, 1.9, 0.6)

                datStr = ""
                ' The receipt number line is drawn even when it is empty, because datStr stays ""
                ' unless ukeno_print_kbn is "1".
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 0.3), (y_ + 12.62), 7, 1.9, 1)

                '代引き金額
                Try
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 0.2), (y_ + 14.4), 2, 0.8, 9)
                Catch ex As Exception

                End Try
                '計料品
                l.stringRC(tax, (x_ + 0.9), (y_ + 14.8), 1.3, 0.8, 7)

                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 0.3), (y_ + 15.6), 7, 1.9, 0.4)
                End If


                ' Both arrays are filled with "" first, so every unused position prints nothing.
                ' tmp_janCode has indices 0 to 7 for the amount, and jancode_tmp has indices 0 to
                ' 13 for the account. Both are stored reversed, so the lowest index used holds the
                ' last character.
                Dim tmp_janCode(7) As String
                Dim jancode_tmp(13) As String
                Dim k As Integer
                Dim strLen As Integer
                ' A 12-character account is left-padded to 13, so its first character lands in
                ' jancode_tmp(12), the leftmost box drawn. Other lengths are used as they are.
                If Len(acceptNo) = 12 Then
                    acceptNo = " " & acceptNo
                End If
                For k = 0 To 7
                    tmp_janCode(k) = ""
                Next
                For k = 0 To 13
                    jancode_tmp(k) = ""
                Next

                ' Digits of the cash-on-delivery amount go into tmp_janCode in reverse, starting
                ' at index 1, and index 0 always stays empty. For example, 12345 gives (1)="5",
                ' (2)="4", (3)="3", (4)="2", (5)="1", while (6) and (7) stay "". An eighth or
                ' later digit falls outside the array and is dropped by the empty Catch. A blank
                ' or non-numeric daibiki_amount leaves every box empty.
                strLen = Len(BlankCheckValue(daibikiStr).ToString)
                For k = 0 To strLen - 1
                    Try
                        tmp_janCode(k + 1) = Mid(BlankCheckValue(daibikiStr).ToString, strLen - k, 1)
                    Catch ex As Exception

                    End Try
                Next
                ' The account is reversed one character at a time, so jancode_tmp(0) holds the
                ' last character. For acceptNo " 123456789012", (0) is "2", (11) is "1" and (12)
                ' is the pad space.
                strLen = Len(acceptNo)
                For k = 0 To strLen - 1
                    jancode_tmp(k) = Mid(acceptNo, strLen - k, 1)
                Next

                '郵便振替番号
                l.stringLT(jancode_tmp(12), (x_ + 3.2), (y_ + 11.3), 11, 0, 0)
                ' Together with index 12 just above, these boxes run left to right from index 12
                ' down to 0, so the account reads in its original order. The step is 0.5, with
                ' wider 0.8 gaps before index 7 and before index 6. This splits the 13 characters
                ' into groups of 5, 1 and 7.
                l.stringLT(jancode_tmp(11), (x_ + 3.7), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(10), (x_ + 4.2), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(9), (x_ + 4.7), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(8), (x_ + 5.2), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(7), (x_ + 6.0), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(6), (x_ + 6.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(5), (x_ + 7.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(4), (x_ + 7.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(3), (x_ + 8.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(2), (x_ + 8.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(1), (x_ + 9.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(0), (x_ + 9.8), (y_ + 11.3), 11, 0, 0)

                ' The account holder name goes under the account boxes. It is repeated in the
                ' right-hand section at x_ + 16.5 with smaller size arguments.
                l.stringLT(BlankCheckValue(dr("company_yubinaccount_name")).ToString, (x_ + 3.7), (y_ + 12.1), 12, 6.3, 1)

                l.setbrushColor(Brushes.DarkGray)
                ' Middle column of the strip: the recipient name, the receipt number and a third
                ' copy of the tracking bar code.
                l.wakufillText("お届け先", Brushes.White, (x_ + 3.7), (y_ + 13), 1.2, 0.3, 7)
                datStr = ""
                datStr = BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                l.stringLT(datStr, (x_ + 3.71), (y_ + 13.32), 8, 11, 0.6)
                datStr = ""
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 3.71), (y_ + 14), 8, 11, 0.6)

                If toiawaseNo <> "" Then
                    Dim bc As GcBarCode
                    bc = New GcBarCode
                    bc.Type = CType(17, ValueType.BarType)
                    bc.Value = "A" & dr("toiawase").ToString & "A"
                    bc.Unit = CType(1, ValueType.Unit)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bc.BarSize = New ValueType.BarSize(62, 12.2F)
                    Dim metafile2_6 = bc.CreateMetafile
                    ' This copy sits 86 mm across and 153 mm plus y_ * 10 down, which is 149 mm
                    ' with the default shift before margins.
                    e.Graphics.DrawImage(metafile2_6, CSng(x_ * 10 + 86 + leftmargin), CSng(y_ * 10) + 153.0F + CSng(topmargin), 62, 12.2F)
                    metafile2_6.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()
                End If

                ' The amount digits are drawn from index 7 down to 1, left to right, so the amount
                ' reads normally and is right-aligned. 12345 fills the last five boxes as 1 2 3 4
                ' 5 and leaves the first two blank.
                l.stringLT(tmp_janCode(7), (x_ + 11.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(6), (x_ + 11.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(5), (x_ + 12.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(4), (x_ + 12.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(3), (x_ + 13.3), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(2), (x_ + 13.8), (y_ + 11.3), 11, 0, 0)
                l.stringLT(tmp_janCode(1), (x_ + 14.3), (y_ + 11.3), 11, 0, 0)
                ' Right-hand copy of the account, split over two rows. Indices 12 to 7, the first
                ' six characters, go on the upper row, and indices 6 to 0, the last seven, go on
                ' the row 1.1 units below.
                l.stringLT(jancode_tmp(12), (x_ + 16.4), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(11), (x_ + 16.9), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(10), (x_ + 17.4), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(9), (x_ + 17.9), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(8), (x_ + 18.4), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(7), (x_ + 19.2), (y_ + 11.3), 11, 0, 0)
                l.stringLT(jancode_tmp(6), (x_ + 16.9), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(5), (x_ + 17.4), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(4), (x_ + 17.9), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(3), (x_ + 18.4), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(2), (x_ + 18.9), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(1), (x_ + 19.4), (y_ + 12.4), 11, 0, 0)
                l.stringLT(jancode_tmp(0), (x_ + 19.9), (y_ + 12.4), 11, 0, 0)
                l.stringLT(BlankCheckValue(dr("company_yubinaccount_name")).ToString, (x_ + 16.5), (y_ + 13.1), 10, 3.8, 1)

                ' The same amount boxes again, listed from the rightmost (index 1 at x_ + 19.9)
                ' leftward. The result is the same right-aligned reading order as above.
                l.stringLT(tmp_janCode(1), (x_ + 19.9), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(2), (x_ + 19.4), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(3), (x_ + 18.9), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(4), (x_ + 18.4), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(5), (x_ + 17.9), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(6), (x_ + 17.4), (y_ + 14.5), 11, 0, 0)
                l.stringLT(tmp_janCode(7), (x_ + 16.9), (y_ + 14.5), 11, 0, 0)

                ' Bottom panel, from y_ + 21.2. Its left part repeats the panel fields about 0.1
                ' units further right than the first panel. Its right part holds a larger copy
                ' with the sort bar code, the QR code and the tracking bar code.
                l.stringLT("ゆうパック", (x_ + 0.8), (y_ + 21.2), 9, 2.2, 0.4)
                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 3.8), (y_ + 21.2), 9, 2.5, 0.4)
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("お届け先", Brushes.White, (x_ + 0.7), (y_ + 21.7), 1.2, 0.3, 6)

                '届け先郵便番号
                datStr = ""
                datStr = Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                l.stringLT(datStr, (x_ + 2.01), (y_ + 21.7), 6.5, 1, 0.3)

                datStr = ""
                datStr = BlankCheckValue(dr("todoke_add1")) & vbCrLf &
                         BlankCheckValue(dr("todoke_add2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel")).ToString
                Select Case (BlankCheckValue(dr("custno_print_kbn")))
                    Case "0"
                        datStr &= ""
                    Case "1"
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                    Case Else
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                End Select
                l.stringLT(datStr, (x_ + 0.71), (y_ + 22.02), 6.5, 5.5, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 0.7), (y_ + 23.1), 1.2, 0.3, 6)

                'ご依頼主郵便番号
                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                        Case "2"
                            datStr = Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                    End Select
                Else
                    datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                End If
                l.stringLT(datStr, (x_ + 2.01), (y_ + 23.1), 6.5, 1, 0.3)

                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_add1")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_add2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name")).ToString & " "
                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                            Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                                Case "0"
                                    datStr &= ""
                                Case "1"
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                                Case Else
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("company_add1")) & vbCrLf &
                                     BlankCheckValue(dr("company_add2")) & vbCrLf &
                                     BlankCheckValue(dr("company_name")) & vbCrLf &
                                     BlankCheckValue(dr("daihyo_name")) & " "
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("company_tel")).ToString
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_add1")) & vbCrLf &
                             BlankCheckValue(dr("irai_add2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                    datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                    Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                        Case "0"
                            datStr &= ""
                        Case "1"
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                        Case Else
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                    End Select
                End If
                l.stringLC(datStr, (x_ + 0.71), (y_ + 23.42), 6.5, 5.5, 1)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("品名", Brushes.White, (x_ + 0.7), (y_ + 24.5), 0.8, 0.3, 6)

                '品名
                datStr = ""
                If dr("print_flg1").ToString() = "1" Then
                    datStr = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg2").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg3").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                l.stringLT(datStr, (x_ + 1.71), (y_ + 24.5), 6.5, 6.5, 0.6)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("希望日・時間帯", Brushes.White, (x_ + 0.7), (y_ + 25.2), 1.8, 0.3, 6)

                '希望日時
                datStr = ""
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        Dim todoke_DT As DateTime
                        todoke_DT = Convert.ToDateTime(dr("kibo_dt"))
                        l.stringLT(todoke_DT.ToString("MM/dd"), (x_ + 2.6), (y_ + 25.2), 6.5, 1.27, 0.76)
                    End If
                End If

                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                datStr = "午前中"
                            Case 12 To 13
                                datStr = "12～14時"
                            Case 14 To 15
                                datStr = "14～16時"
                            Case 16 To 17
                                datStr = "16～18時"
                            Case 18 To 19
                                datStr = "18～20時"
                            Case 20 To 21
                                datStr = "20～21時"
                            Case Else
                                datStr = "希望なし"
                        End Select
                        l.stringLT(datStr, (x_ + 3.6), (y_ + 25.2), 6.5, 6.5, 0.5)
                    End If
                End If

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("摘要", Brushes.White, (x_ + 0.7), (y_ + 25.72), 0.8, 0.3, 6)

                datStr = ""
                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        datStr = "ﾁﾙﾄﾞ  "
                    Case "2"
                        datStr = "冷凍  "
                End Select
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    datStr = datStr + BlankCheckValue(dr("tekiyo"))
                End If
                If dr("nosi_print_kbn").ToString() = "1" Then
                    datStr = datStr + vbCrLf & BlankCheckValue(dr("nosi"))
                End If
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = datStr + vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 1.71), (y_ + 25.72), 6.5, 6.5, 1.0)

                '発送元
                If BlankCheckValue(dr("haso_print_kbn")).ToString = "1" Then
                    l.stringLT("発送元：" & BlankCheckValue(dr("company_name")).ToString & vbCrLf & BlankCheckValue(dr("daihyo_name")).ToString & vbCrLf & "Tel " & BlankCheckValue(dr("company_tel")).ToString, (x_ + 0.7), (y_ + 26.73), 9, 6.5, 1.0)
                End If

                '代引き金額
                Try
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 0.7), (y_ + 28.1), 2, 0.8, 9)
                Catch ex As Exception

                End Try
                '計料品
                l.stringRC(tax, (x_ + 1.4), (y_ + 28.4), 1.3, 0.8, 7)

                ' Fixed captions across the top of the right-hand part, drawn for every row.
                l.stringLT("ゆうパック", (x_ + 10.4), (y_ + 21.9), 10, 2.2, 0.4)
                l.stringLT("****", (x_ + 12.7), (y_ + 21.9), 10, 2.2, 0.4)
                l.stringLT("配達", (x_ + 14.8), (y_ + 21.9), 10, 2.2, 0.4)
                l.stringLT("料金後納", (x_ + 16.9), (y_ + 21.9), 10, 2.2, 0.4)
                Dim siwakeCd As String
                ' siwake_cd is the only field read for the sort bar code, and when it is blank
                ' neither the bar code nor its caption prints. A non-blank value needs at least
                ' six characters for the three two-character Substring calls. For example, 123456
                ' prints as 12-34 in large type with -56 beside it in smaller type.
                If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                    siwakeCd = ""
                Else
                    siwakeCd = dr("siwake_cd").ToString
                End If
                If siwakeCd <> "" Then
                    Dim barCode As GcBarCode
                    barCode = New GcBarCode
                    barCode.Type = CType(5, ValueType.BarType)
                    barCode.Unit = CType(1, ValueType.Unit)
                    barCode.BarSize = New ValueType.BarSize(35, 10)
                    barCode.CheckDigit = True
                    barCode.Message = False
                    ' One specific value is encoded as "00" instead of itself, while the caption
                    ' below still splits the original text.
                    If siwakeCd = "XXXXXX" Then
                        barCode.Value = "00"
                    Else
                        barCode.Value = siwakeCd
                    End If

                    Dim metaFile3 = barCode.CreateMetafile
                    ' The sort bar code is 35 x 10 mm, placed 103 mm across and 227 mm down from
                    ' x_ * 10 + leftmargin and y_ * 10 + topmargin.
                    e.Graphics.DrawImage(metaFile3, CSng(x_ * 10 + leftmargin) + 103, CSng(y_ * 10 + topmargin) + 227, 35, 10)
                    metaFile3.Dispose()
                    barCode.Dispose()
                    Dim aki1 As String
                    Dim aki2 As String
                    Dim aki3 As String
                    aki1 = siwakeCd.Substring(0, 2)
                    aki2 = siwakeCd.Substring(2, 2)
                    aki3 = siwakeCd.Substring(4, 2)
                    l.stringLC((aki1 & "-" & aki2), (x_ + 6.8), (y_ + 22.7), 32, 2.9, 1)
                    l.stringLC(("-" & aki3), (x_ + 9.1), (y_ + 22.9), 22, 1.2, 0.7)
                End If

                ' The tracking caption at the top right of the bottom panel follows the same
                ' 12-character rule as the other captions.
                If toiawaseNo <> "" Then
                    datStr = toiawaseNo.Substring(0, 4) & "-" & toiawaseNo.Substring(4, 4) & "-" & toiawaseNo.Substring(8, 4)
                    l.stringLC(datStr, (x_ + 16.8), (y_ + 22.5), 9, 3, 0.4)
                End If

                l.setbrushColor(Brushes.DarkGray)
                ' The right-hand copy repeats the recipient, sender and goods blocks from x_ + 7,
                ' with larger size arguments than the left-hand copy.
                l.wakufillText("お届け先", Brushes.White, (x_ + 7), (y_ + 23.6), 1.4, 0.4, 8)

                '届け先郵便番号
                datStr = ""
                datStr = Mid(BlankCheckValue(dr("todoke_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip")), 4)
                l.stringLT(datStr, (x_ + 8.4), (y_ + 23.7), 9, 1, 0.5)

                datStr = ""
                datStr = BlankCheckValue(dr("todoke_add1")) & vbCrLf &
                         BlankCheckValue(dr("todoke_add2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name2")) & vbCrLf &
                         BlankCheckValue(dr("todoke_name")) & " "
                Select Case BlankCheckValue(dr("todoke_keisyo"))
                    Case "001"
                        datStr &= "様"
                    Case "002"
                        datStr &= "御中"
                    Case "003"
                        datStr &= "先生"
                    Case Else
                        datStr &= "様"
                End Select
                datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel")).ToString
                Select Case (BlankCheckValue(dr("custno_print_kbn")))
                    Case "0"
                        datStr &= ""
                    Case "1"
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                    Case Else
                        datStr &= "  №" & BlankCheckValue(dr("todoke_id")).ToString
                End Select
                l.stringLT(datStr, (x_ + 7.01), (y_ + 24.02), 10, 5.4, 1.5)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("ご依頼主", Brushes.White, (x_ + 7), (y_ + 25.6), 1.4, 0.4, 8)

                'ご依頼主郵便番号
                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                        Case "2"
                            datStr = Mid(BlankCheckValue(dr("company_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip")), 4)
                    End Select
                Else
                    datStr = Mid(BlankCheckValue(dr("irai_zip")), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip")), 4)
                End If
                l.stringLT(datStr, (x_ + 8.4), (y_ + 25.7), 9, 1, 0.5)

                datStr = ""
                If dr("irai_id").ToString() = dr("todoke_id").ToString() Then
                    Select Case dr("irai_print_kbn").ToString()
                        Case "1"
                            datStr = BlankCheckValue(dr("irai_add1")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_add2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name2")).ToString & vbCrLf &
                                     BlankCheckValue(dr("irai_name")).ToString & " "
                            Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                                Case "001"
                                    datStr &= "様"
                                Case "002"
                                    datStr &= "御中"
                                Case "003"
                                    datStr &= "先生"
                                Case Else
                                    datStr &= "様"
                            End Select
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                            Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                                Case "0"
                                    datStr &= ""
                                Case "1"
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                                Case Else
                                    datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                            End Select
                        Case "2"
                            datStr = BlankCheckValue(dr("company_add1")) & vbCrLf &
                                     BlankCheckValue(dr("company_add2")) & vbCrLf &
                                     BlankCheckValue(dr("company_name")) & vbCrLf &
                                     BlankCheckValue(dr("daihyo_name")) & " "
                            datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("company_tel")).ToString
                    End Select
                Else
                    datStr = BlankCheckValue(dr("irai_add1")) & vbCrLf &
                             BlankCheckValue(dr("irai_add2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name2")) & vbCrLf &
                             BlankCheckValue(dr("irai_name")) & " "
                    Select Case BlankCheckValue(dr("irai_keisyo")).ToString
                        Case "001"
                            datStr &= "様"
                        Case "002"
                            datStr &= "御中"
                        Case "003"
                            datStr &= "先生"
                        Case Else
                            datStr &= "様"
                    End Select
                    datStr &= vbCrLf & "TEL：" & BlankCheckValue(dr("irai_tel")).ToString
                    Select Case BlankCheckValue(dr("custno_print_kbn")).ToString
                        Case "0"
                            datStr &= ""
                        Case "1"
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                        Case Else
                            datStr &= "  №" & BlankCheckValue(dr("irai_id")).ToString
                    End Select
                End If
                l.stringLC(datStr, (x_ + 7.01), (y_ + 26.02), 10, 6.5, 1.5)

                l.setbrushColor(Brushes.DarkGray)
                l.wakufillText("品名", Brushes.White, (x_ + 7), (y_ + 27.6), 1, 0.4, 8)

                '品名
                datStr = ""
                If dr("print_flg1").ToString() = "1" Then
                    datStr = BlankCheckValue(BlankCheckValue(dr("syohin_name1")) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg2").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name2")) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                End If
                If dr("print_flg3").ToString() = "1" Then
                    datStr += vbCrLf & BlankCheckValue(BlankCheckValue(dr("syohin_name3")) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                End If
                l.stringLT(datStr, (x_ + 7.01), (y_ + 28.02), 10, 6.5, 1.5)


                ' In this copy the date, time band and remarks sit in a column to the right of the
                ' address blocks instead of below them. The date is drawn above the band, at y_ +
                ' 23.3 and y_ + 24.4.
                datStr = ""
                If dr("haitatu_print_kbn").ToString() = "1" Then
                    If dr("kibo_dt").ToString() <> Nothing Then
                        Dim todoke_DT As DateTime
                        todoke_DT = Convert.ToDateTime(dr("kibo_dt"))
                        l.stringLT(todoke_DT.ToString("MM/dd"), (x_ + 15), (y_ + 23.3), 12, 1.27, 0.76)
                    End If
                End If

                If dr("kibo_jikan").ToString() <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString()) Then
                        Select Case Int(dr("kibo_jikan").ToString())
                            Case 1 To 11
                                datStr = "午前中"
                            Case 12 To 13
                                datStr = "12～14時"
                            Case 14 To 15
                                datStr = "14～16時"
                            Case 16 To 17
                                datStr = "16～18時"
                            Case 18 To 19
                                datStr = "18～20時"
                            Case 20 To 21
                                datStr = "20～21時"
                            Case Else
                                datStr = "希望なし"
                        End Select
                        l.stringLT(datStr, (x_ + 14.5), (y_ + 24.4), 12, 6.5, 0.5)
                    End If
                End If

                datStr = ""
                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        datStr = "ﾁﾙﾄﾞ  "
                    Case "2"
                        datStr = "冷凍  "
                End Select
                If dr("tekiyo_print_kbn").ToString() = "1" Then
                    datStr = datStr + BlankCheckValue(dr("tekiyo"))
                End If
                If dr("nosi_print_kbn").ToString() = "1" Then
                    datStr = datStr + vbCrLf & BlankCheckValue(dr("nosi"))
                End If
                If BlankCheckValue(dr("ukeno_print_kbn")).ToString = "1" Then
                    datStr = datStr + vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If
                l.stringLT(datStr, (x_ + 17.3), (y_ + 23.3), 10, 2.8, 1.5)

                '代引き金額
                Try
                    ' In this copy the amount and tax sit in that right-hand column, under the
                    ' time band.
                    l.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), (x_ + 14.2), (y_ + 25.3), 2.5, 0.8, 11)
                Catch ex As Exception

                End Try

                '計料品
                l.stringRC(tax, (x_ + 14.9), (y_ + 25.8), 1.8, 0.8, 10)

                ' Third QR code, with the same settings and the same CreateQrString arguments as
                ' the first two. It is placed at 126 mm across and 238 mm down, with its caption
                ' at x_ + 12.6.
                Dim bcgroup_3 = New GcBarCode
                bcgroup_3.Type = CType(20, ValueType.BarType)
                bcgroup_3.QRCode.ErrorLevel = CType(0, Options.QRCode.EnumErrorLevel)
                bcgroup_3.QRCode.Version = 4
                bcgroup_3.QRCode.Model = CType(2, Options.QRCode.EnumModel)
                bcgroup_3.Unit = CType(1, ValueType.Unit)
                bcgroup_3.BarSize = New ValueType.BarSize(35, 35)
                bcgroup_3.Message = False

                Select Case dr("cool_kbn").ToString()
                    Case "1"
                        bcgroup_3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, True, True, daibikiStr, tax)
                    Case "2"
                        bcgroup_3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, True, False, True, daibikiStr, tax)
                    Case Else
                        bcgroup_3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip")), qrCodeData, qrCODEmeisyo, False, False, True, daibikiStr, tax)
                End Select

                Dim metafile2_7 = bcgroup_3.CreateMetafile
                e.Graphics.DrawImage(metafile2_7, CSng(x_ * 10 + leftmargin) + 126, CSng(y_ * 10 + topmargin) + 238, 15, 15)
                metafile2_7.Dispose()
                bcgroup_3.Dispose()
                l.stringCC("↑引受用↑", (x_ + 12.6), (y_ + 25.3), 1.5, 0.2, 6)
                If toiawaseNo <> "" Then
                    Dim bc As GcBarCode
                    bc = New GcBarCode
                    bc.Type = CType(17, ValueType.BarType)
                    bc.Value = "A" & dr("toiawase").ToString & "A"
                    bc.Unit = CType(1, ValueType.Unit)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bc.BarSize = New ValueType.BarSize(62, 12.2F)
                    Dim metafile2_8 = bc.CreateMetafile
                    ' The last tracking bar code goes 141 mm across and 266 mm plus y_ * 10 down,
                    ' below the third QR code.
                    e.Graphics.DrawImage(metafile2_8, CSng(x_ * 10 + 141 + leftmargin), CSng(y_ * 10) + 266.0F + CSng(topmargin), 62, 12.2F)
                    metafile2_8.Dispose()
                    bc.MessageFont.Dispose()
                    bc.Dispose()
                End If
            Else
                ' Reached on the second pass, once i has passed PageRowCnt. key already points at
                ' the next row, so exiting here leaves it as the next page's start.
                Exit For
            End If

            ' i counts the rows drawn on this page, and x_ moves by shift only while another row
            ' still fits. key always moves on to the next row.
            i += 1
            If i <= PageRowCnt Then
                x_ += shift
            End If
            key += 1
        Next

        ' Rows remain, so the page number advances and another PrintPage call is requested. In
        ' preview, key is recorded as the start row of the new page, so after a full preview
        ' pageStartKey holds one entry per page.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1

            e.HasMorePages = True

            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            ' When printing, the job continues only while the new page number is within ToPage.
            ' Past it, HasMorePages is turned off and the state is reset as in the last-row case.
            ' With FromPage 2 and ToPage 3, the call that draws page 3 raises il_page to 4, which
            ' exceeds ToPage, so that call ends the job.
            If pagePreViewFlg = False Then
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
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
            ' All rows are done. key, il_page and printStart are reset for the next job, and
            ' il_totalpage keeps the page count. pagePreViewFlg is cleared, so the next run counts
            ' as printing unless the caller sets it again.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If


    End Sub
    ''' <summary>
    ''' Draws one page of this layout from the rows of a class that shares it.
    ''' </summary>
    Friend Sub DrawPageOf(ByVal rows As DataSet, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The handler draws from the new table, starting at whatever key earlier pages left. It
        ' sets e.HasMorePages and the paging fields just as it would for the PrintPage event. pd
        ' is passed only to fill the sender argument, which the handler never reads.
        ds = rows
        pd_PrintPage(pd, e)
    End Sub

End Class
