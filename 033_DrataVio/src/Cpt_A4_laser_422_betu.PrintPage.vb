' Renders one page of delivery slips per PrintPage event. It takes the row at index key of
' ds.Tables(0) and writes its recipient, sender, item, delivery-slot, remark and amount fields
' several times at fixed offsets through a fresh c_listdraw, while GcBarCode images are drawn
' straight onto e.Graphics. The class fields key, il_page, il_totalpage, printStart,
' pagePreViewFlg and pageStartKey carry state from one event to the next. key is the next row to
' draw, and pageStartKey, filled during a preview, lets a later page-range print jump to a page's
' first row. Because int_row is 1, the loop draws at most one row per page; the handler then sets
' HasMorePages, or resets the shared state when the job ends.
Imports cmn.cmnModule
Imports cls
Imports GrapeCity.Win
Imports cmn.Win.Report.UpDown
Imports cmn.c_listdraw
Imports GrapeCity.Win.BarCode


Partial Public Class Cpt_A4_laser_422_betu
    Inherits System.ComponentModel.Component

#Region " 印刷処理 "


    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        'プレビューをかける場合、１ページ目のキーを設定
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            ' pageStartKey(n - 1) holds the row index where page n starts. Page 1 starts at row 0,
            ' so that entry is seeded once when a preview begins with an empty list. The entries
            ' for later pages are appended at the bottom of the handler as each previewed page
            ' finishes.
            pageStartKey.Add(0)
        End If

        '印刷開始ページの場合
        If e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages And _
           e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then

            ' Jumps to the first row of the requested FromPage using the keys a preview recorded.
            ' For example, FromPage 3 reads pageStartKey(2). printStart limits the jump to the
            ' first page of a print job, because it is cleared after every page that continues.
            ' The list must already hold at least FromPage entries, or the index lookup throws.
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            ' il_page then counts from FromPage, so the ToPage comparison at the end of the
            ' handler works with real page numbers rather than pages printed in this job.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        '基点となるxy座標をセット
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter

        'レポートクラス
        Dim clist As New cmn.c_listdraw
        '印刷指定クラスに、印刷用のオブジェクトをセット
        clist.list = e

        'フォント
        Dim fontname As String = "ＭＳ ゴシック"
        ' The font name is read from section OKURIJOU, key okuri_font. The default is assigned
        ' before the lookup and again after it, so an empty result still gives SetFontType a
        ' usable font name.
        Call GetIniFile("OKURIJOU", "okuri_font", fontname)
        If fontname = "" Then fontname = "ＭＳ ゴシック"

        'フォントをセット
        clist.SetFontType(fontname)

        '郵便局名義・口座名義
        Dim yubin As String = ""
        Dim kamei_s As String = ""
        '上下マージン
        Dim marginTop As Decimal = topmargin
        'マージン左
        Dim marginLeft As Decimal = leftmargin

        '上下マージン
        marginTop = marginTop / 10
        'マージン左
        marginLeft = marginLeft / 10

        'マージンをセット
        clist.setmargin(marginLeft, marginTop)

        '基点となるxy座標をセット
        Dim iX As Decimal = 0
        ' The base point and every clist offset use the same scale as the margins given to
        ' setmargin, which were divided by 10. The DrawImage calls below undo this: they multiply
        ' pos_x and pos_y by 10 and add the undivided leftmargin and topmargin, because PageUnit
        ' is Millimeter. Example: pos_x -0.2 becomes -2 plus leftmargin.
        Dim basePointY As Decimal = -4 / 10     'ｙプラス
        Dim basePointX As Decimal = -2 / 10     'ｘプラス
        ' int_row is the number of rows a page may hold, and iX is the horizontal step between
        ' those rows. With int_row 1 and iX 0, pos_x and pos_y keep their base values for every
        ' drawing call in the loop.
        Dim int_row As Integer = 1
        Dim pos_x As Decimal = basePointX                        'X軸基点
        Dim pos_y As Decimal = basePointY                        'Y軸基点


        '現在の行をセット
        il_totalpage = 1

        ' x only drives the For loop. The row position that survives between PrintPage calls is
        ' the class field key, which is advanced together with x at the bottom of the loop.
        Dim x As Integer = 0
        ' int_col is the 1-based slot that the next row would occupy on this page. It is compared
        ' against int_row before each row is drawn.
        Dim int_col As Integer = 1

        '3面分ループ

        For x = key To ds.Tables(0).Rows.Count - 1

            Dim dr As DataRow
            ' The loop starts at key, the row left by the previous page or by the FromPage jump.
            ' If key is already past the last row, for example with an empty table, nothing is
            ' drawn and the code after the loop ends the job.
            dr = ds.Tables(0).Rows(x)

            '印刷ページの判定(1ページ3面）
            If int_col > int_row Then

                ' This is reached on the second pass. After the first row, int_col has been raised
                ' to 2, so exactly one row from key is drawn on this page and the remaining rows
                ' wait for later PrintPage calls.
                Exit For

            Else
                ' dispbmn is the account number with hyphens, as shown on each copy. dispbmn_st1
                ' and custno_st later carry the date and time-slot parts for CreateQrString.
                ' custno keeps the same account number without hyphens for the single-character
                ' boxes of the payment area.
                Dim dispbmn As String = ""
                Dim dispbmn_st1 As String
                Dim custno As String = "             "
                Dim custno_st As String
                Dim tax_st As String = ""
                Dim daibiki_st As String = ""

                Try
                    ' tax_st stays empty when the tax column cannot be converted to Long. DBNull,
                    ' for example, throws InvalidCastException, which is swallowed. That empty
                    ' string is then printed in every tax box and passed to every QR value.
                    ' Otherwise the value is comma-grouped: 1234 gives "1,234".
                    tax_st = CType(dr("tax"), Long).ToString("#,##0")
                Catch ex As Exception
                End Try
                Try
                    ' The amount for all QR codes, left empty like the printed amount when it is DBNull.
                    daibiki_st = CType(dr("daibiki_amount"), Long).ToString
                Catch ex As Exception
                End Try

                '顧客
                custno = CType(BlankCheckValue(dr("company_yubinaccount_no"), TypeS.Str), String).ToString


                '扱い店所所番号
                dispbmn = CType(BlankCheckValue(dr("company_yubinaccount_no"), TypeS.Str), String).ToString
                ' PadRight(13) guarantees that indexes 5 and 7 exist for the two Insert calls;
                ' even an empty account value becomes 13 spaces. Example: "1234567890123" becomes
                ' "12345-6-7890123". A shorter value such as "12345678" becomes "12345-6-78     ",
                ' and the Replace below strips the trailing padding to "12345-6-78".
                dispbmn = dispbmn.PadRight(13)
                ' Index 7 counts the hyphen already inserted at index 5, so the second hyphen
                ' falls after one more character. The 13 characters are therefore grouped 5-1-7.
                dispbmn = dispbmn.Insert(5, "-")
                dispbmn = dispbmn.Insert(7, "-")
                ' Replace removes every space, including any inside the stored account value, not
                ' only the padding added by PadRight.
                dispbmn = dispbmn.Replace(" ", "")


                ' machi_setti_no_st is the toiawase value after BlankCheckValue. Wherever it is
                ' non-empty, it is split into three groups of four characters, so it must be at
                ' least 12 characters long. A shorter non-empty value makes Substring throw
                ' ArgumentOutOfRangeException, and the page stops.
                Dim machi_setti_no_st As String                             '問合せ番号

                '問合せ番号
                machi_setti_no_st = CType(BlankCheckValue(dr("toiawase"), TypeS.Str), String).ToString

                '------------------------------------------------------------
                'お客様管理ナンバー
                '------------------------------------------------------------

                clist.stringLT("ゆうパック", pos_x + 0.7, pos_y + 0.9, 9, 22 / 10, 4 / 10)

                If machi_setti_no_st <> "" Then
                    Dim str As String

                    ' Example: "123456789012" prints as "1234-5678-9012". Characters after the
                    ' twelfth are not shown in this text, while the linear barcode below encodes
                    ' the whole toiawase value.
                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)


                    clist.stringLC(str, pos_x + 4.5, pos_y + 0.9, 9, 3, 4 / 10)
                End If


                ' setbrushColor(DarkGray) is repeated before every wakufillText caption in this
                ' handler, and each caption is drawn with a white text brush. Keep each pair
                ' together when moving or copying a caption.
                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("お届け先", Brushes.White, pos_x + 0.6, pos_y + 1.4, 12 / 10, 3 / 10, 6)

                'お届け先郵便番号
                Dim zip_st As String = ""

                ' Postal codes are split after the third character: "1234567" becomes "123-4567".
                ' Mid returns "" once its start passes the end of the string, so an empty code
                ' prints just "-" and "12" prints "12-".
                zip_st = Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)

                clist.stringLT(zip_st, pos_x + 1.91, pos_y + 1.4, 65 / 10, 10 / 10, 3 / 10)

                'お届け先住所
                'お届け先名前
                '先頭スペースで１行空ける
                Dim todoke_add_st As String = ""
                ' The address block joins add1, add2, name2 and name with vbCrLf, then adds a
                ' space before the honorific. An empty field still contributes its line break,
                ' which leaves a blank line inside the block.
                todoke_add_st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    ' Honorific codes: "001" gives 様, "002" gives 御中 and "003" gives 先生. Any other
                    ' value, including empty, falls back to 様, so the name line here always ends
                    ' with an honorific.
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                ' The phone number goes on its own line after the honorific, prefixed with TEL：,
                ' even when the number itself is empty.
                todoke_add_st = todoke_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("todoke_tel"), TypeS.Str), String).ToString

                Select Case BlankCheckValue(dr("custno_print_kbn"), TypeS.Str)
                    Case "0"
                        todoke_add_st = todoke_add_st & ""
                    Case "1"
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                    Case Else
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                End Select

                ' The recipient block starts 0.32 below its caption. Its height is 49/10 here,
                ' while the later copies use 45/10, 59/10, 55/10 and 54/10, so a change in text
                ' length has to be checked against each copy.
                clist.stringLT(todoke_add_st, pos_x + 0.61, pos_y + 1.72, 65 / 10, 49 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 0.6, pos_y + 2.8, 12 / 10, 3 / 10, 6)

                'ご依頼主郵便番号
                Dim zipi_st As String = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then

                    ' The sender counts as the same record as the recipient when both ids are
                    ' equal as strings; this also holds when both are DBNull, since both give "".
                    ' In that case irai_print_kbn "1" prints the sender's own zip, "2" prints
                    ' company_zip, and any other value leaves zipi_st empty. A different sender
                    ' always prints irai_zip.
                    Select Case dr("irai_print_kbn").ToString
                        '会社
                        Case "1"
                            zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        '個人
                        Case "2"
                            zipi_st = Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                    End Select
                    '-----------------------------------------------------------------------------
                Else
                    zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                clist.stringLT(zipi_st, pos_x + 1.91, pos_y + 2.8, 65 / 10, 10 / 10, 3 / 10)

                'ご依頼主住所
                'ご依頼主名前
                '先頭スペースで１行空ける
                Dim irai_add_st As String = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    ' This uses the same branching as the zip. kbn "1" builds the sender block
                    ' with honorific, phone and the optional №. kbn "2" substitutes company
                    ' address, company name, daihyo_name and company phone, with no honorific and
                    ' no №. Any other kbn leaves the block empty.
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString _
                                        + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                            Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                                Case "0"
                                    irai_add_st = irai_add_st & ""
                                Case "1"
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                                Case Else
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                            End Select


                        Case "2"

                            irai_add_st = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    ' A sender that differs from the recipient always uses the irai fields, under
                    ' the same honorific and № rules as the recipient block.
                    irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                    irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                    Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                        Case "0"
                            irai_add_st = irai_add_st & ""
                        Case "1"
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                        Case Else
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                    End Select

                End If

                ' The sender block is drawn with stringLC, while the recipient block above uses
                ' stringLT. The block is 53/10 high here.
                clist.stringLC(irai_add_st, pos_x + 0.61, pos_y + 3.12, 65 / 10, 53 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("品名", Brushes.White, pos_x + 0.6, pos_y + 4.2, 8 / 10, 3 / 10, 6)

                Dim hinmei_str As String = ""

                '品名１

                If CType(dr("print_flg1").ToString, String) = "1" Then
                    ' Each item line is the product name plus " × " and the quantity; the quantity
                    ' is left off when it is 0. Example: name "Widget" with quantity 3 gives
                    ' "Widget × 3". Item 1 assigns rather than appends, so it must stay first.
                    ' Items 2 and 3 always start with vbCrLf, so skipping item 1 while printing
                    ' item 2 leaves an empty first line.
                    hinmei_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su1"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名２

                If CType(dr("print_flg2").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su2"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名３

                If CType(dr("print_flg3").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su3"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                clist.stringLT(hinmei_str, pos_x + 1.61, pos_y + 4.2, 65 / 10, 65 / 10, 6 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("希望日・時間帯", Brushes.White, pos_x + 0.6, pos_y + 4.9, 18 / 10, 3 / 10, 6)

                '配達希望日・時間帯
                Dim kibo_str As String = ""
                Dim int_jikan As Object

                ' In VB, comparing a String with Nothing through <> treats Nothing as "", so this
                ' tests for a non-empty date; DBNull.ToString gives "" and fails the test. The
                ' MM/dd date needs haitatu_print_kbn "1" as well, but the time-slot text below
                ' does not check haitatu_print_kbn.
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then

                    Dim kibo_date As Date = CType(dr("kibo_dt"), Date)
                    clist.stringLT(kibo_date.ToString("MM/dd"), pos_x + 2.5, pos_y + 4.9, 65 / 10, 127 / 100, 76 / 100)

                End If

                If CType(dr("kibo_jikan").ToString, String) <> Nothing Then
                    If IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                        ' Int drops the fractional part, so "12.5" is treated as 12 before the
                        ' range checks.
                        int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                        ' Slot mapping: 1–11 gives 午前中, 12–13 gives 12～14時, 14–15 gives 14～16時,
                        ' 16–17 gives 16～18時, 18–19 gives 18～20時 and 20–21 gives 20～21時. Zero,
                        ' negative values and 22 or more give 希望なし. Example: "14" prints 14～16時.
                        ' An empty or non-numeric value prints no slot text at all.
                        If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                            kibo_str = "午前中"
                        ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                            kibo_str = "12～14時"
                        ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                            kibo_str = "14～16時"
                        ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                            kibo_str = "16～18時"
                        ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                            kibo_str = "18～20時"
                        ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                            kibo_str = "20～21時"
                        Else
                            kibo_str = "希望なし"
                        End If

                        clist.stringLT(kibo_str, pos_x + 3.5, pos_y + 4.9, 65 / 10, 65 / 10, 5 / 10)
                    End If
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("摘要", Brushes.White, pos_x + 0.6, pos_y + 5.3, 8 / 10, 3 / 10, 6)

                Dim desc_str As String = ""
                Dim cool_kbn As String = ""

                ' cool_kbn "1" prefixes the remark with the half-width チルド text and "2" with 冷凍,
                ' each followed by two spaces. Any other value adds no prefix.
                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        desc_str = "ﾁﾙﾄﾞ  "
                    Case "2"
                        desc_str = "冷凍  "

                End Select


                ' tekiyo continues on the same line as the cool prefix, while nosi and the receipt
                ' number each start a new line. When tekiyo is off, a nosi line still begins with
                ' vbCrLf, so the first line holds only the prefix or nothing.
                If CType(dr("tekiyo_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + BlankCheckValue(dr("tekiyo"), TypeS.Str)
                End If

                If CType(dr("nosi_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + vbCrLf + BlankCheckValue(dr("nosi"), TypeS.Str)
                End If

                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    ' The receipt number joins Denno and sort_no with a hyphen. For example, Denno
                    ' 1001 and sort_no 2 give 受付番号:1001-2.
                    desc_str = desc_str & vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                clist.stringLT(desc_str, pos_x + 1.61, pos_y + 5.3, 65 / 10, 65 / 10, 7 / 10)

                ' The first two copies print only the company name after 発送元：. The third copy and
                ' the lower-left part add daihyo_name and the company phone on separate lines.
                If CType(BlankCheckValue(dr("haso_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    clist.stringLT("発送元：" & CType(BlankCheckValue(dr("company_name"), TypeS.Str), String).ToString, pos_x + 0.6, pos_y + 6.0, 7, 65 / 10, 3 / 10)
                End If

                '代引き金額
                Try
                    ' The amount is drawn only if the column converts to Long. DBNull throws
                    ' InvalidCastException, which is caught, so the box stays blank. 15000 prints
                    ' as 15,000.
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 0.6, pos_y + 6.4, 2, 8 / 10, 9)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 1.3, pos_y + 6.7, 13 / 10, 8 / 10, 7)

                '配達希望日・時間帯
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then
                    ' dispbmn_st1 is reused here as the date part of the QR value. It is yyyyMMdd
                    ' under the same condition that prints the MM/dd date text, and empty
                    ' otherwise.
                    dispbmn_st1 = CType(dr("kibo_dt"), Date).ToString("yyyyMMdd")

                Else
                    dispbmn_st1 = ""
                End If

                ' custno_st carries the time slot to CreateQrString as a two-character code, using
                ' the same ranges as the printed slot text. 1–11 gives 51, 12–13 gives 52, 14–15
                ' gives 53, 16–17 gives 54, 18–19 gives 55, 20–21 gives 56, and anything else
                ' gives 00. Empty or non-numeric kibo_jikan gives "". Example: "16" gives 54,
                ' matching 16～18時.
                If CType(dr("kibo_jikan").ToString, String) <> Nothing AndAlso IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                    int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                    If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                        custno_st = "51"
                    ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                        custno_st = "52"
                    ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                        custno_st = "53"
                    ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                        custno_st = "54"
                    ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                        custno_st = "55"
                    ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                        custno_st = "56"
                    Else
                        custno_st = "00"
                    End If

                Else
                    custno_st = ""
                End If

                ' The QR image is set up through its QRCode options with literal enum values, a 35
                ' by 35 BarSize and no message. bar2 and bar3 repeat this setup exactly, so any
                ' change has to be made in all three places.
                Dim bar_qr As New GcBarCode

                bar_qr.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                bar_qr.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                bar_qr.QRCode.Version = 4
                bar_qr.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                bar_qr.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar_qr.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
                bar_qr.Message = False

                ' cool_kbn is read again from the same row, so it holds the value already used for
                ' the remark prefix.
                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        ' Only two of the boolean arguments depend on cool_kbn. "1" sets the
                        ' second, "2" sets the first, and any other value sets neither; the third
                        ' is always True. The three QR codes on the sheet are built from the same
                        ' arguments, so they carry the same value.
                        bar_qr.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, True, True, daibiki_st, tax_st)
                    Case "2"
                        bar_qr.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, True, False, True, daibiki_st, tax_st)
                    Case Else
                        bar_qr.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, False, True, daibiki_st, tax_st)
                End Select

                Dim metafile As Image
                metafile = bar_qr.CreateMetafile
                ' CreateMetafile renders the code as an image. DrawImage then scales it into a 15
                ' by 15 box in millimetres, whatever its BarSize. With both margins 0, the image
                ' starts at -2 + 59 = 57 across and -4 + 17 = 13 down.
                e.Graphics.DrawImage(metafile, ((pos_x * 10) + leftmargin) + 59, ((pos_y * 10) + topmargin) + 17, 15, 15)

                ' The caption is placed at pos_y + 3.3, just under the first QR image on the
                ' left-hand copy.
                clist.stringCC("↑引受用↑", pos_x + 5.9, pos_y + 3.3, 15 / 10, 2 / 10, 6)

                ' dispbmn, the hyphenated account number, is printed on every copy. Here it sits
                ' under the first copy's amount and tax lines.
                clist.stringCC(dispbmn, pos_x + 0.6, pos_y + 7.6, 25 / 10, 5 / 10, 7)

                If machi_setti_no_st <> "" Then

                    Dim bar1 As New GcBarCode
                    Dim metafile_bar1 As Image
                    bar1.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    ' The linear barcode encodes toiawase between a leading and a trailing "A":
                    ' "123456789012" becomes "A123456789012A". It is drawn only when the tracking
                    ' text is non-empty, and it reads dr("toiawase").ToString directly rather than
                    ' the BlankCheckValue result that is tested.
                    bar1.Value = "A" + dr("toiawase").ToString + "A"
                    bar1.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    bar1.CheckDigit = False             'チェックディジット
                    bar1.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bar1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                    metafile_bar1 = bar1.CreateMetafile
                    ' DrawImage is given the same 62 by 12.2 size as BarSize. It is placed 12
                    ' across and 83.2 down from the origin formed by pos times 10 plus the
                    ' margins.
                    e.Graphics.DrawImage(metafile_bar1, ((pos_x * 10) + leftmargin) + 12, pos_y * 10 + 83.2F + topmargin, 62, 12.2F)

                End If

                '-----------------------------
                'ここからが拡張領域2
                '-----------------------------

                clist.stringLT("ゆうパック", pos_x + 0.7 + 7.1, pos_y + 0.9, 9, 22 / 10, 4 / 10)

                ' The second copy repeats the first on the same rows, with every x offset shifted
                ' by 7.1 or 7.2; its tracking text sits at 4.3 instead of 4.5. Unlike the first
                ' copy, it also prints a charge box.
                If machi_setti_no_st <> "" Then
                    Dim str As String

                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)


                    clist.stringLC(str, pos_x + 4.3 + 7.1, pos_y + 0.9, 9, 3, 4 / 10)
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("お届け先", Brushes.White, pos_x + 0.6 + 7.2, pos_y + 1.4, 12 / 10, 3 / 10, 6)

                'お届け先郵便番号

                zip_st = Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)

                clist.stringLT(zip_st, pos_x + 1.91 + 7.2, pos_y + 1.4, 65 / 10, 10 / 10, 3 / 10)

                'お届け先住所
                'お届け先名前
                '先頭スペースで１行空ける
                todoke_add_st = ""
                todoke_add_st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                todoke_add_st = todoke_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("todoke_tel"), TypeS.Str), String).ToString

                Select Case BlankCheckValue(dr("custno_print_kbn"), TypeS.Str)
                    Case "0"
                        todoke_add_st = todoke_add_st & ""
                    Case "1"
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                    Case Else
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                End Select

                ' The recipient block is 45/10 high here, against 49/10 in the first copy.
                clist.stringLT(todoke_add_st, pos_x + 0.61 + 7.2, pos_y + 1.72, 65 / 10, 45 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 0.6 + 7.2, pos_y + 2.8, 12 / 10, 3 / 10, 6)


                'ご依頼主郵便番号

                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then

                    ' zipi_st is not cleared before this block. For an irai_print_kbn other than
                    ' "1" or "2", it keeps the first copy's value, which was built from the same
                    ' row and is therefore empty too.
                    Select Case dr("irai_print_kbn").ToString
                        '会社
                        Case "1"
                            zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        '個人
                        Case "2"
                            zipi_st = Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                    End Select
                    '-----------------------------------------------------------------------------
                Else
                    zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                clist.stringLT(zipi_st, pos_x + 1.91 + 7.2, pos_y + 2.8, 65 / 10, 10 / 10, 3 / 10)


                'ご依頼主住所
                'ご依頼主名前
                '先頭スペースで１行空ける
                irai_add_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    ' irai_add_st was cleared just above, so an unknown irai_print_kbn leaves this
                    ' copy's sender block empty, as in the first copy.
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString _
                                        + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                            Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                                Case "0"
                                    irai_add_st = irai_add_st & ""
                                Case "1"
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                                Case Else
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                            End Select


                        Case "2"

                            irai_add_st = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                    irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                    Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                        Case "0"
                            irai_add_st = irai_add_st & ""
                        Case "1"
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                        Case Else
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                    End Select

                End If

                clist.stringLC(irai_add_st, pos_x + 0.61 + 7.2, pos_y + 3.12, 65 / 10, 49 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("品名", Brushes.White, pos_x + 0.6 + 7.2, pos_y + 4.2, 8 / 10, 3 / 10, 6)

                hinmei_str = ""

                '品名１

                If CType(dr("print_flg1").ToString, String) = "1" Then
                    hinmei_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su1"), TypeS.Num), String).ToString), TypeS.Str)
                End If
                '品名２

                If CType(dr("print_flg2").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su2"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名３

                If CType(dr("print_flg3").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su3"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                clist.stringLT(hinmei_str, pos_x + 1.61 + 7.1, pos_y + 4.2, 65 / 10, 65 / 10, 6 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("希望日・時間帯", Brushes.White, pos_x + 0.6 + 7.2, pos_y + 4.9, 18 / 10, 3 / 10, 6)

                '配達希望日・時間帯
                kibo_str = ""

                ' Date, time slot, remark and sender-origin lines below follow the same rules as
                ' the first copy, with x offsets increased by 7.2.
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then

                    Dim kibo_date As Date = CType(dr("kibo_dt"), Date)
                    clist.stringLT(kibo_date.ToString("MM/dd"), pos_x + 2.5 + 7.2, pos_y + 4.9, 65 / 10, 127 / 100, 76 / 100)

                End If

                If CType(dr("kibo_jikan").ToString, String) <> Nothing Then
                    If IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                        int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                        If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                            kibo_str = "午前中"
                        ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                            kibo_str = "12～14時"
                        ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                            kibo_str = "14～16時"
                        ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                            kibo_str = "16～18時"
                        ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                            kibo_str = "18～20時"
                        ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                            kibo_str = "20～21時"
                        Else
                            kibo_str = "希望なし"
                        End If

                        clist.stringLT(kibo_str, pos_x + 3.5 + 7.2, pos_y + 4.9, 65 / 10, 65 / 10, 5 / 10)
                    End If
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("摘要", Brushes.White, pos_x + 0.6 + 7.2, pos_y + 5.3, 8 / 10, 3 / 10, 6)

                desc_str = ""

                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        desc_str = "ﾁﾙﾄﾞ  "
                    Case "2"
                        desc_str = "冷凍  "

                End Select

                If CType(dr("tekiyo_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + BlankCheckValue(dr("tekiyo"), TypeS.Str)
                End If

                If CType(dr("nosi_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + vbCrLf + BlankCheckValue(dr("nosi"), TypeS.Str)
                End If

                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = desc_str & vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                clist.stringLT(desc_str, pos_x + 1.61 + 7.2, pos_y + 5.3, 65 / 10, 65 / 10, 7 / 10)

                If CType(BlankCheckValue(dr("haso_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    clist.stringLT("発送元：" & CType(BlankCheckValue(dr("company_name"), TypeS.Str), String).ToString, pos_x + 0.6 + 7.2, pos_y + 6.0, 7, 65 / 10, 3 / 10)
                End If
                '料金

                If CType(BlankCheckValue(dr("soryo_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    Dim str_soryo As String = ""

                    ' The charge prints only when soryo_print_kbn is "1". An empty value or
                    ' exactly "0" gives a blank box; any other value is printed as stored, without
                    ' the comma grouping used for the amount and the tax.
                    If CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString = "" Or CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString = "0" Then
                        str_soryo = ""
                    Else
                        str_soryo = CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString
                    End If

                    clist.stringRC(str_soryo, pos_x + 7.7, pos_y + 6.4, 12 / 10, 71 / 100, 7)

                End If


                '代引き金額
                Try
                    ' In this copy the amount and tax sit lower, at 7.2 and 7.5, than the first
                    ' copy's 6.4 and 6.7.
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 9.3, pos_y + 7.2, 2, 8 / 10, 9)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 10, pos_y + 7.5, 13 / 10, 8 / 10, 7)

                ' bar2 receives the same QR value as bar_qr, because the arguments come from the
                ' same row and the same derived strings; only its position differs.
                Dim bar2 As New GcBarCode

                bar2.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                bar2.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                bar2.QRCode.Version = 4
                bar2.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                bar2.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar2.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
                bar2.Message = False

                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        bar2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, True, True, daibiki_st, tax_st)
                    Case "2"
                        bar2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, True, False, True, daibiki_st, tax_st)
                    Case Else
                        bar2.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, False, True, daibiki_st, tax_st)
                End Select

                Dim metafile2 As Image
                metafile2 = bar2.CreateMetafile
                ' With zero margins this QR starts at -2 + 128 = 126 across and 13 down, 69
                ' millimetres to the right of the first one.
                e.Graphics.DrawImage(metafile2, ((pos_x * 10) + leftmargin) + 128, ((pos_y * 10) + topmargin) + 17, 15, 15)

                clist.stringCC("↑引受用↑", pos_x + 12.8, pos_y + 3.3, 15 / 10, 2 / 10, 6)


                ' The account number for the second copy is printed at y 7.5, beside its amount
                ' and tax lines.
                clist.stringCC(dispbmn, pos_x + 11.6, pos_y + 7.5, 25 / 10, 5 / 10, 7)

                If machi_setti_no_st <> "" Then

                    Dim bar1 As New GcBarCode
                    Dim metafile_bar1 As Image
                    bar1.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    bar1.Value = "A" + dr("toiawase").ToString + "A"
                    bar1.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    bar1.CheckDigit = False             'チェックディジット
                    bar1.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bar1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                    metafile_bar1 = bar1.CreateMetafile
                    ' The linear barcode offset adds 71 to the first copy's 12, so it starts 83
                    ' across from the origin formed by pos times 10 plus the margins, at the same
                    ' height.
                    e.Graphics.DrawImage(metafile_bar1, ((pos_x * 10) + leftmargin) + 12 + 71, pos_y * 10 + 83.2F + topmargin, 62, 12.2F)

                End If

                '-----------------------------
                'ここからが拡張領域3
                '-----------------------------

                clist.stringLT("ゆうパック", pos_x + 0.7 + 13.9, pos_y + 0.9, 9, 22 / 10, 4 / 10)

                ' The third copy shifts x by 13.9. It prints the tracking text, addresses, items,
                ' slot, remark, sender origin, charge, amount, tax and account number, but draws
                ' no QR image and no linear barcode.
                If machi_setti_no_st <> "" Then
                    Dim str As String

                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)


                    clist.stringLC(str, pos_x + 4.0 + 13.9, pos_y + 0.9, 9, 3, 4 / 10)
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("お届け先", Brushes.White, pos_x + 0.6 + 13.9, pos_y + 1.4, 12 / 10, 3 / 10, 6)

                'お届け先郵便番号

                zip_st = Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)

                clist.stringLT(zip_st, pos_x + 1.91 + 13.9, pos_y + 1.4, 65 / 10, 10 / 10, 3 / 10)

                'お届け先住所
                'お届け先名前
                '先頭スペースで１行空ける
                todoke_add_st = ""
                todoke_add_st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                todoke_add_st = todoke_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("todoke_tel"), TypeS.Str), String).ToString

                Select Case BlankCheckValue(dr("custno_print_kbn"), TypeS.Str)
                    Case "0"
                        todoke_add_st = todoke_add_st & ""
                    Case "1"
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                    Case Else
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                End Select

                ' The recipient block is 59/10 high in this copy.
                clist.stringLT(todoke_add_st, pos_x + 0.61 + 13.9, pos_y + 1.72, 65 / 10, 59 / 10, 1)


                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 0.6 + 13.9, pos_y + 2.8, 12 / 10, 3 / 10, 6)


                'ご依頼主郵便番号

                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then

                    Select Case dr("irai_print_kbn").ToString
                        '会社
                        Case "1"
                            zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        '個人
                        Case "2"
                            zipi_st = Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                    End Select
                    '-----------------------------------------------------------------------------
                Else
                    zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                clist.stringLT(zipi_st, pos_x + 1.91 + 13.9, pos_y + 2.8, 65 / 10, 10 / 10, 3 / 10)

                'ご依頼主住所
                'ご依頼主名前
                '先頭スペースで１行空ける
                irai_add_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString _
                                        + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                            Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                                Case "0"
                                    irai_add_st = irai_add_st & ""
                                Case "1"
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                                Case Else
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                            End Select


                        Case "2"

                            irai_add_st = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                    irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                    Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                        Case "0"
                            irai_add_st = irai_add_st & ""
                        Case "1"
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                        Case Else
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                    End Select

                End If

                ' The sender block here is 6 high and drawn with stringLC, as in the other copies.
                clist.stringLC(irai_add_st, pos_x + 0.61 + 13.9, pos_y + 3.12, 65 / 10, 6, 1)
                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("品名", Brushes.White, pos_x + 0.6 + 13.9, pos_y + 4.2, 8 / 10, 3 / 10, 6)

                hinmei_str = ""

                '品名１

                If CType(dr("print_flg1").ToString, String) = "1" Then
                    hinmei_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su1"), TypeS.Num), String).ToString), TypeS.Str)
                End If
                '品名２

                If CType(dr("print_flg2").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su2"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名３

                If CType(dr("print_flg3").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su3"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                clist.stringLT(hinmei_str, pos_x + 1.61 + 13.9, pos_y + 4.2, 65 / 10, 65 / 10, 6 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("希望日・時間帯", Brushes.White, pos_x + 0.6 + 13.9, pos_y + 4.9, 18 / 10, 3 / 10, 6)

                '配達希望日・時間帯
                kibo_str = ""

                ' The date and slot rules are unchanged from the first copy; only the x offset of
                ' 13.9 differs.
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then

                    Dim kibo_date As Date = CType(dr("kibo_dt"), Date)
                    clist.stringLT(kibo_date.ToString("MM/dd"), pos_x + 2.5 + 13.9, pos_y + 4.9, 65 / 10, 127 / 100, 76 / 100)

                End If

                If CType(dr("kibo_jikan").ToString, String) <> Nothing Then
                    If IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                        int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                        If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                            kibo_str = "午前中"
                        ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                            kibo_str = "12～14時"
                        ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                            kibo_str = "14～16時"
                        ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                            kibo_str = "16～18時"
                        ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                            kibo_str = "18～20時"
                        ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                            kibo_str = "20～21時"
                        Else
                            kibo_str = "希望なし"
                        End If

                        clist.stringLT(kibo_str, pos_x + 3.5 + 13.9, pos_y + 4.9, 65 / 10, 65 / 10, 5 / 10)
                    End If
                End If


                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("摘要", Brushes.White, pos_x + 0.6 + 13.9, pos_y + 5.3, 8 / 10, 3 / 10, 6)

                desc_str = ""

                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        desc_str = "ﾁﾙﾄﾞ  "
                    Case "2"
                        desc_str = "冷凍  "

                End Select

                If CType(dr("tekiyo_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + BlankCheckValue(dr("tekiyo"), TypeS.Str)
                End If

                If CType(dr("nosi_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + vbCrLf + BlankCheckValue(dr("nosi"), TypeS.Str)
                End If

                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = desc_str & vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If


                ' The remark is drawn with a last argument of 1 here, where the first two copies
                ' pass 7/10.
                clist.stringLT(desc_str, pos_x + 1.61 + 13.9, pos_y + 5.3, 65 / 10, 65 / 10, 1)

                If CType(BlankCheckValue(dr("haso_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    ' Here the sender origin spans three lines: 発送元： with the company name, then
                    ' daihyo_name, then Tel and the company phone. It starts at pos_y + 6.3.
                    clist.stringLT("発送元：" & CType(BlankCheckValue(dr("company_name"), TypeS.Str), String).ToString & vbCrLf & CType(BlankCheckValue(dr("daihyo_name"), TypeS.Str), String).ToString & vbCrLf & "Tel " & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString, pos_x + 0.6 + 13.9, pos_y + 6.3, 9, 65 / 10, 7 / 10)
                End If

                '料金
                If CType(BlankCheckValue(dr("soryo_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    Dim str_soryo As String = ""

                    If CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString = "" Or CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString = "0" Then
                        str_soryo = ""
                    Else
                        str_soryo = CType(BlankCheckValue(dr("soryo"), TypeS.Str), String).ToString
                    End If

                    ' The charge box follows the same blank-for-empty-or-"0" rule as the second
                    ' copy, placed at 14.5 and 7.5.
                    clist.stringRC(str_soryo, pos_x + 14.5, pos_y + 7.5, 12 / 10, 71 / 100, 7)

                End If

                '代引き金額
                Try
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 16.1, pos_y + 8.2, 2, 8 / 10, 9)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 16.8, pos_y + 8.6, 13 / 10, 8 / 10, 7)

                ' The account number closes the third copy at x 18.3 and y 8.5.
                clist.stringCC(dispbmn, pos_x + 18.3, pos_y + 8.5, 25 / 10, 5 / 10, 7)

                '-----------------------------
                '払込票
                '-----------------------------

                clist.setbrushColor(Brushes.DarkGray)
                ' The 払込票 area runs from pos_y + 10.7 to 15.6. The left side holds names, receipt
                ' number, amount, tax and tracking text; further right, the account number and the
                ' amount are split into one character per box.
                clist.wakufillText("お届け先", Brushes.White, pos_x + 0.3, pos_y + 10.7, 12 / 10, 3 / 10, 7)

                'お届け先名前
                todoke_add_st = ""
                ' Only the recipient name and honorific are used here, with no address or phone.
                todoke_add_st = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                clist.stringLT(todoke_add_st, pos_x + 0.31, pos_y + 11.02, 7, 19 / 10, 6 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 0.3, pos_y + 11.64, 12 / 10, 3 / 10, 7)

                'ご依頼主名前
                irai_add_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    ' For a sender equal to the recipient, kbn "1" shows irai_name with its
                    ' honorific, kbn "2" shows daihyo_name with only a trailing space, and other
                    ' values leave the name empty.
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                        Case "2"

                            irai_add_st = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    ' A different sender shows irai_name and its honorific, with the same fallback
                    ' to 様.
                    irai_add_st = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                End If

                clist.stringLT(irai_add_st, pos_x + 0.31, pos_y + 12, 7, 19 / 10, 6 / 10)

                '受付番号
                desc_str = ""
                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                ' desc_str was reset just above, so when ukeno_print_kbn is not "1" an empty
                ' string is drawn here.
                clist.stringLT(desc_str, pos_x + 0.3, pos_y + 12.62, 7, 19 / 10, 1)

                '代引き金額
                Try
                    ' The amount and tax on the left of this area use the same Long conversion and
                    ' blank-on-failure rule as the copies above.
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 0.2, pos_y + 14.4, 2, 8 / 10, 9)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 0.9, pos_y + 14.8, 13 / 10, 8 / 10, 7)

                If machi_setti_no_st <> "" Then
                    Dim str As String

                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)

                    ' The tracking text is repeated here with font size 7, under the same
                    ' 12-character requirement.
                    clist.stringLC(str, pos_x + 0.3, pos_y + 15.6, 7, 19 / 10, 4 / 10)
                End If

                '金額・口座番号を１桁ずつに分解
                Dim daibiki_arr(7) As String
                ' daibiki_arr has slots 0 to 7; slot 1 holds the last character of the amount and
                ' slot 0 is never filled. custno_arr has slots 0 to 13, filled from the last
                ' character, and only slots 0 to 12 are drawn. Both are pre-filled with "", so
                ' boxes beyond a value's length print nothing.
                Dim custno_arr(13) As String
                Dim int_i As Integer
                Dim int_len As Integer

                ' A 12-character account number is padded on the left to 13 characters, so slot 12
                ' holds a space. Values of any other length are used as they are.
                If Len(custno) = 12 Then custno = " " & custno

                For int_i = 0 To 7
                    daibiki_arr(int_i) = ""
                Next

                For int_i = 0 To 13
                    custno_arr(int_i) = ""
                Next

                ' The amount string is stored from its last character. For example, "12345" gives
                ' slots 1 to 5 the values 5, 4, 3, 2, 1, and slots 6 and 7 stay empty. The string
                ' may have at most 7 characters; an eighth would write to slot 8, outside the
                ' array, and throw.
                int_len = Len(CType(BlankCheckValue(dr("daibiki_amount"), TypeS.Str), String).ToString)
                For int_i = 0 To int_len - 1
                    daibiki_arr(int_i + 1) = Mid(CType(BlankCheckValue(dr("daibiki_amount"), TypeS.Str), String).ToString, int_len - int_i, 1)
                Next

                int_len = Len(custno)
                For int_i = 0 To int_len - 1
                    ' Example: " 123456789012" puts "2" in slot 0 and the leading space in slot
                    ' 12. Up to 14 characters fit in custno_arr.
                    custno_arr(int_i) = Mid(custno, int_len - int_i, 1)
                Next

                '口座番号
                clist.stringLT(custno_arr(12), pos_x + 3.2, pos_y + 11.3, 11, 0, 0)
                ' Slots 12 to 8 are drawn 0.5 apart, then slot 7 alone after a 0.8 gap, then slots
                ' 6 to 0 after another 0.8 gap. This gives the same 5-1-7 grouping as the hyphens
                ' in dispbmn, right-aligned at 9.8.
                clist.stringLT(custno_arr(11), pos_x + 3.7, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(10), pos_x + 4.2, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(9), pos_x + 4.7, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(8), pos_x + 5.2, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(7), pos_x + 6.0, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(6), pos_x + 6.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(5), pos_x + 7.3, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(4), pos_x + 7.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(3), pos_x + 8.3, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(2), pos_x + 8.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(1), pos_x + 9.3, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(0), pos_x + 9.8, pos_y + 11.3, 11, 0, 0)

                '口座名義
                clist.stringLT(CType(BlankCheckValue(dr("company_yubinaccount_name"), TypeS.Str), String).ToString, pos_x + 3.7, pos_y + 12.1, 12, 63 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                ' A second recipient name and the receipt number are printed at x 3.7, below the
                ' account-name line.
                clist.wakufillText("お届け先", Brushes.White, pos_x + 3.7, pos_y + 13, 12 / 10, 3 / 10, 7)

                'お届け先名前
                todoke_add_st = ""
                todoke_add_st = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                clist.stringLT(todoke_add_st, pos_x + 3.71, pos_y + 13.32, 8, 11, 6 / 10)

                '受付番号
                desc_str = ""
                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                ' The receipt number uses the same ukeno_print_kbn rule as the left side and is
                ' empty otherwise.
                clist.stringLT(desc_str, pos_x + 3.71, pos_y + 14, 8, 11, 6 / 10)

                If machi_setti_no_st <> "" Then

                    Dim bar1 As New GcBarCode
                    Dim metafile_bar1 As Image
                    bar1.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    bar1.Value = "A" + dr("toiawase").ToString + "A"
                    bar1.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    bar1.CheckDigit = False             'チェックディジット
                    bar1.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bar1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                    metafile_bar1 = bar1.CreateMetafile
                    ' This third linear barcode sits 86 across and 153 down from the origin formed
                    ' by pos times 10 plus the margins, inside the payment area.
                    e.Graphics.DrawImage(metafile_bar1, ((pos_x * 10) + leftmargin) + 86, pos_y * 10 + 153 + topmargin, 62, 12.2F)

                End If

                '金額
                clist.stringLT(daibiki_arr(7), pos_x + 11.3, pos_y + 11.3, 11, 0, 0)
                ' The amount is right-aligned: slot 1, the last digit, is at 14.3 and slot 7 at
                ' 11.3, each 0.5 apart. A 5-digit amount therefore leaves the two leftmost boxes
                ' empty.
                clist.stringLT(daibiki_arr(6), pos_x + 11.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(daibiki_arr(5), pos_x + 12.3, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(daibiki_arr(4), pos_x + 12.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(daibiki_arr(3), pos_x + 13.3, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(daibiki_arr(2), pos_x + 13.8, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(daibiki_arr(1), pos_x + 14.3, pos_y + 11.3, 11, 0, 0)

                '口座番号
                clist.stringLT(custno_arr(12), pos_x + 16.4, pos_y + 11.3, 11, 0, 0)
                ' The account number wraps over two rows here. Slots 12 to 8 and slot 7 go on the
                ' row at 11.3; slots 6 to 0 go on the row at 12.4, right-aligned at 19.9.
                clist.stringLT(custno_arr(11), pos_x + 16.9, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(10), pos_x + 17.4, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(9), pos_x + 17.9, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(8), pos_x + 18.4, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(7), pos_x + 19.2, pos_y + 11.3, 11, 0, 0)
                clist.stringLT(custno_arr(6), pos_x + 16.9, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(5), pos_x + 17.4, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(4), pos_x + 17.9, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(3), pos_x + 18.4, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(2), pos_x + 18.9, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(1), pos_x + 19.4, pos_y + 12.4, 11, 0, 0)
                clist.stringLT(custno_arr(0), pos_x + 19.9, pos_y + 12.4, 11, 0, 0)

                '口座名義
                clist.stringLT(CType(BlankCheckValue(dr("company_yubinaccount_name"), TypeS.Str), String).ToString, pos_x + 16.5, pos_y + 13.1, 10, 38 / 10, 1)

                '金額
                clist.stringLT(daibiki_arr(1), pos_x + 19.9, pos_y + 14.5, 11, 0, 0)
                ' The amount is repeated at y 14.5 in the reverse call order, from slot 1 at 19.9
                ' back to slot 7 at 16.9. The positions, not the call order, decide where each
                ' character appears.
                clist.stringLT(daibiki_arr(2), pos_x + 19.4, pos_y + 14.5, 11, 0, 0)
                clist.stringLT(daibiki_arr(3), pos_x + 18.9, pos_y + 14.5, 11, 0, 0)
                clist.stringLT(daibiki_arr(4), pos_x + 18.4, pos_y + 14.5, 11, 0, 0)
                clist.stringLT(daibiki_arr(5), pos_x + 17.9, pos_y + 14.5, 11, 0, 0)
                clist.stringLT(daibiki_arr(6), pos_x + 17.4, pos_y + 14.5, 11, 0, 0)
                clist.stringLT(daibiki_arr(7), pos_x + 16.9, pos_y + 14.5, 11, 0, 0)

                '-----------------------------
                'ここからが拡張領域4
                '-----------------------------

                clist.stringLT("ゆうパック", pos_x + 0.8, pos_y + 21.2, 9, 22 / 10, 4 / 10)

                If machi_setti_no_st <> "" Then
                    Dim str As String

                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)

                    ' The fourth area starts at pos_y + 21.2. Its left half, around x 0.7 to 0.8,
                    ' repeats the earlier fields. Its right half, from x 7, uses larger fonts and
                    ' adds the sorting-code barcode, a third QR image and a fourth linear barcode.
                    clist.stringLC(str, pos_x + 3.8, pos_y + 21.2, 9, 25 / 10, 4 / 10)
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("お届け先", Brushes.White, pos_x + 0.7, pos_y + 21.7, 12 / 10, 3 / 10, 6)

                'お届け先郵便番号
                zip_st = ""
                zip_st = Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)

                clist.stringLT(zip_st, pos_x + 2.01, pos_y + 21.7, 65 / 10, 10 / 10, 3 / 10)

                'お届け先住所
                'お届け先名前
                '先頭スペースで１行空ける
                todoke_add_st = ""
                todoke_add_st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                todoke_add_st = todoke_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("todoke_tel"), TypeS.Str), String).ToString

                Select Case BlankCheckValue(dr("custno_print_kbn"), TypeS.Str)
                    Case "0"
                        todoke_add_st = todoke_add_st & ""
                    Case "1"
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                    Case Else
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                End Select

                clist.stringLT(todoke_add_st, pos_x + 0.71, pos_y + 22.02, 65 / 10, 55 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 0.7, pos_y + 23.1, 12 / 10, 3 / 10, 6)

                'ご依頼主郵便番号
                zipi_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then

                    ' zipi_st is cleared just before this block, so an unknown irai_print_kbn
                    ' gives an empty zip here as well.
                    Select Case dr("irai_print_kbn").ToString
                        '会社
                        Case "1"
                            zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        '個人
                        Case "2"
                            zipi_st = Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                    End Select
                    '-----------------------------------------------------------------------------
                Else
                    zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                clist.stringLT(zipi_st, pos_x + 2.01, pos_y + 23.1, 65 / 10, 10 / 10, 3 / 10)

                'ご依頼主住所
                'ご依頼主名前
                '先頭スペースで１行空ける
                irai_add_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString _
                                        + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                            Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                                Case "0"
                                    irai_add_st = irai_add_st & ""
                                Case "1"
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                                Case Else
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                            End Select


                        Case "2"

                            irai_add_st = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                    irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                    Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                        Case "0"
                            irai_add_st = irai_add_st & ""
                        Case "1"
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                        Case Else
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                    End Select

                End If

                ' The sender block is 55/10 high here, like the recipient block above it.
                clist.stringLC(irai_add_st, pos_x + 0.71, pos_y + 23.42, 65 / 10, 55 / 10, 1)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("品名", Brushes.White, pos_x + 0.7, pos_y + 24.5, 8 / 10, 3 / 10, 6)

                hinmei_str = ""

                '品名１

                If CType(dr("print_flg1").ToString, String) = "1" Then
                    hinmei_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su1"), TypeS.Num), String).ToString), TypeS.Str)
                End If
                '品名２

                If CType(dr("print_flg2").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su2"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名３

                If CType(dr("print_flg3").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su3"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                clist.stringLT(hinmei_str, pos_x + 1.71, pos_y + 24.5, 65 / 10, 65 / 10, 6 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("希望日・時間帯", Brushes.White, pos_x + 0.7, pos_y + 25.2, 18 / 10, 3 / 10, 6)

                '配達希望日・時間帯
                kibo_str = ""

                ' The date and slot in this left half follow the same rules as the first copy, at
                ' x 2.6 and 3.6.
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then

                    Dim kibo_date As Date = CType(dr("kibo_dt"), Date)
                    clist.stringLT(kibo_date.ToString("MM/dd"), pos_x + 2.6, pos_y + 25.2, 65 / 10, 127 / 100, 76 / 100)

                End If

                If CType(dr("kibo_jikan").ToString, String) <> Nothing Then
                    If IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                        int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                        If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                            kibo_str = "午前中"
                        ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                            kibo_str = "12～14時"
                        ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                            kibo_str = "14～16時"
                        ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                            kibo_str = "16～18時"
                        ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                            kibo_str = "18～20時"
                        ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                            kibo_str = "20～21時"
                        Else
                            kibo_str = "希望なし"
                        End If

                        clist.stringLT(kibo_str, pos_x + 3.6, pos_y + 25.2, 65 / 10, 65 / 10, 5 / 10)
                    End If
                End If

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("摘要", Brushes.White, pos_x + 0.7, pos_y + 25.72, 8 / 10, 3 / 10, 6)

                desc_str = ""

                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        desc_str = "ﾁﾙﾄﾞ  "
                    Case "2"
                        desc_str = "冷凍  "

                End Select

                If CType(dr("tekiyo_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + BlankCheckValue(dr("tekiyo"), TypeS.Str)
                End If

                If CType(dr("nosi_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + vbCrLf + BlankCheckValue(dr("nosi"), TypeS.Str)
                End If

                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = desc_str & vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                clist.stringLT(desc_str, pos_x + 1.71, pos_y + 25.72, 65 / 10, 65 / 10, 1)

                If CType(BlankCheckValue(dr("haso_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    ' The three-line sender origin matches the third copy's and is drawn at pos_y
                    ' + 26.73.
                    clist.stringLT("発送元：" & CType(BlankCheckValue(dr("company_name"), TypeS.Str), String).ToString & vbCrLf & CType(BlankCheckValue(dr("daihyo_name"), TypeS.Str), String).ToString & vbCrLf & "Tel " & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString, pos_x + 0.7, pos_y + 26.73, 9, 65 / 10, 1)
                End If

                '代引き金額
                Try
                    ' The amount and tax for the left half sit at 28.1 and 28.4, at the bottom of
                    ' the area.
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 0.7, pos_y + 28.1, 2, 8 / 10, 9)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 1.4, pos_y + 28.4, 13 / 10, 8 / 10, 7)


                ' Fixed captions for the right half are drawn at font size 10 along pos_y + 21.9;
                ' the "****" literal is printed exactly as written.
                clist.stringLT("ゆうパック", pos_x + 10.4, pos_y + 21.9, 10, 22 / 10, 4 / 10)
                clist.stringLT("****", pos_x + 12.7, pos_y + 21.9, 10, 22 / 10, 4 / 10)
                clist.stringLT("配達", pos_x + 14.8, pos_y + 21.9, 10, 22 / 10, 4 / 10)
                clist.stringLT("料金別納", pos_x + 16.9, pos_y + 21.9, 10, 22 / 10, 4 / 10)

                Dim siwake_st As String
                Dim siwake_st1 As String

                ' siwake_cd is turned into a string before BlankCheckValue, so DBNull becomes ""
                ' and skips both the barcode and the large code text.
                If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                    siwake_st = ""
                Else
                    siwake_st = CType(dr("siwake_cd").ToString, String)
                End If

                If siwake_st <> "" Then
                    Dim bar4 As New GcBarCode

                    ' bar4 uses a different BarType value, with CheckDigit on and no message. It
                    ' is drawn 35 by 10 at 103 across and 227 down from the origin formed by pos
                    ' times 10 plus the margins.
                    bar4.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)
                    bar4.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    bar4.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 10)
                    bar4.CheckDigit = True
                    bar4.Message = False
                    ' A siwake_cd equal to the literal XXXXXX is encoded as "00" in the barcode,
                    ' while the printed text below still splits the literal itself.
                    If siwake_st = "XXXXXX" Then
                        bar4.Value = "00"
                    Else
                        bar4.Value = siwake_st
                    End If

                    Dim metafile4 As Image
                    metafile4 = bar4.CreateMetafile
                    e.Graphics.DrawImage(metafile4, ((pos_x * 10) + leftmargin) + 103, ((pos_y * 10) + topmargin) + 227, 35, 10)

                    ' The printed code needs at least six characters. For example, "123456" shows
                    ' "12-34" at font size 32 and "-56" at size 22 beside it. A shorter non-empty
                    ' code makes Substring throw.
                    siwake_st1 = siwake_st.Substring(0, 2)
                    Dim siwake_st2 As String = siwake_st.Substring(2, 2)
                    Dim siwake_st3 As String = siwake_st.Substring(4, 2)

                    clist.stringLC(siwake_st1 + "-" + siwake_st2, pos_x + 6.8, pos_y + 22.7, 32, 29 / 10, 1)
                    clist.stringLC("-" + siwake_st3, pos_x + 9.1, pos_y + 22.9, 22, 12 / 10, 7 / 10)

                End If


                ' The tracking text for the right half is drawn at x 16.8, under the same
                ' 12-character requirement.
                If machi_setti_no_st <> "" Then
                    Dim str As String

                    str = machi_setti_no_st.Substring(0, 4) & "-" & machi_setti_no_st.Substring(4, 4) & "-" & machi_setti_no_st.Substring(8, 4)


                    clist.stringLC(str, pos_x + 16.8, pos_y + 22.5, 9, 3, 4 / 10)
                End If

                clist.setbrushColor(Brushes.DarkGray)
                ' Captions in the right half use font size 8 and boxes of 14/10 by 4/10, where the
                ' parts above use size 6 and 12/10 by 3/10.
                clist.wakufillText("お届け先", Brushes.White, pos_x + 7, pos_y + 23.6, 14 / 10, 4 / 10, 8)

                'お届け先郵便番号

                zip_st = Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)

                clist.stringLT(zip_st, pos_x + 8.4, pos_y + 23.7, 9, 10 / 10, 5 / 10)

                'お届け先住所
                'お届け先名前
                '先頭スペースで１行空ける
                todoke_add_st = ""
                todoke_add_st = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                '敬称
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        todoke_add_st = todoke_add_st & "様"
                    Case "002"
                        todoke_add_st = todoke_add_st & "御中"
                    Case "003"
                        todoke_add_st = todoke_add_st & "先生"
                    Case Else
                        todoke_add_st = todoke_add_st & "様"
                End Select

                todoke_add_st = todoke_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("todoke_tel"), TypeS.Str), String).ToString

                Select Case BlankCheckValue(dr("custno_print_kbn"), TypeS.Str)
                    Case "0"
                        todoke_add_st = todoke_add_st & ""
                    Case "1"
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                    Case Else
                        todoke_add_st = todoke_add_st & "  №" & CType(BlankCheckValue(dr("todoke_id"), TypeS.Str), String).ToString
                End Select

                ' The recipient block is drawn at font size 10, 54/10 high, with a last argument
                ' of 15/10.
                clist.stringLT(todoke_add_st, pos_x + 7.01, pos_y + 24.02, 10, 54 / 10, 15 / 10)

                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("ご依頼主", Brushes.White, pos_x + 7, pos_y + 25.6, 14 / 10, 4 / 10, 8)

                'ご依頼主郵便番号

                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then

                    ' zipi_st is not cleared here either; for an unknown kbn it keeps the empty
                    ' value from the left half, since both come from the same row.
                    Select Case dr("irai_print_kbn").ToString
                        '会社
                        Case "1"
                            zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        '個人
                        Case "2"
                            zipi_st = Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                    End Select
                    '-----------------------------------------------------------------------------
                Else
                    zipi_st = Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                clist.stringLT(zipi_st, pos_x + 8.4, pos_y + 25.7, 9, 10 / 10, 5 / 10)

                'ご依頼主住所
                'ご依頼主名前
                '先頭スペースで１行空ける
                irai_add_st = ""
                '----依頼人はお届け先と同じ場合
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString _
                                        + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str).ToString + " "

                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                                Case "001"
                                    irai_add_st = irai_add_st & "様"
                                Case "002"
                                    irai_add_st = irai_add_st & "御中"
                                Case "003"
                                    irai_add_st = irai_add_st & "先生"
                                Case Else
                                    irai_add_st = irai_add_st & "様"
                            End Select

                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                            Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                                Case "0"
                                    irai_add_st = irai_add_st & ""
                                Case "1"
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                                Case Else
                                    irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                            End Select


                        Case "2"

                            irai_add_st = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_name"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("company_tel"), TypeS.Str), String).ToString

                    End Select
                    '--------------------------------------------------------------------------------
                Else

                    irai_add_st = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name2"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                    '敬称
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str).ToString
                        Case "001"
                            irai_add_st = irai_add_st & "様"
                        Case "002"
                            irai_add_st = irai_add_st & "御中"
                        Case "003"
                            irai_add_st = irai_add_st & "先生"
                        Case Else
                            irai_add_st = irai_add_st & "様"
                    End Select

                    irai_add_st = irai_add_st & vbCrLf & "TEL：" & CType(BlankCheckValue(dr("irai_tel"), TypeS.Str), String).ToString

                    Select Case CType(BlankCheckValue(dr("custno_print_kbn"), TypeS.Str), String).ToString
                        Case "0"
                            irai_add_st = irai_add_st & ""
                        Case "1"
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                        Case Else
                            irai_add_st = irai_add_st & "  №" & CType(BlankCheckValue(dr("irai_id"), TypeS.Str), String).ToString
                    End Select

                End If

                ' The sender block in the right half is 65/10 high at font size 10.
                clist.stringLC(irai_add_st, pos_x + 7.01, pos_y + 26.02, 10, 65 / 10, 15 / 10)
                clist.setbrushColor(Brushes.DarkGray)
                clist.wakufillText("品名", Brushes.White, pos_x + 7, pos_y + 27.6, 1, 4 / 10, 8)

                hinmei_str = ""

                '品名１

                If CType(dr("print_flg1").ToString, String) = "1" Then
                    hinmei_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su1"), TypeS.Num), String).ToString), TypeS.Str)
                End If
                '品名２

                If CType(dr("print_flg2").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su2"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                '品名３

                If CType(dr("print_flg3").ToString, String) = "1" Then
                    hinmei_str = hinmei_str + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & CType(BlankCheckValue(dr("Syohin_su3"), TypeS.Num), String).ToString), TypeS.Str)
                End If

                ' The items are drawn at font size 10 under the 品名 caption, with the same line
                ' rules as the other copies.
                clist.stringLT(hinmei_str, pos_x + 7.01, pos_y + 28.02, 10, 65 / 10, 15 / 10)

                hinmei_str = ""


                ' Date and slot move to the right column at x 15 and 14.5 with font size 12. The
                ' slot text is still printed without checking haitatu_print_kbn.
                If CType(dr("haitatu_print_kbn").ToString, String) = "1" AndAlso CType(dr("kibo_dt").ToString, String) <> Nothing Then

                    Dim kibo_date As Date = CType(dr("kibo_dt"), Date)
                    clist.stringLT(kibo_date.ToString("MM/dd"), pos_x + 15, pos_y + 23.3, 12, 127 / 100, 76 / 100)

                End If

                If CType(dr("kibo_jikan").ToString, String) <> Nothing Then
                    If IsNumeric(CType(dr("kibo_jikan").ToString, String)) Then
                        int_jikan = Int(CType(dr("kibo_jikan").ToString, String))

                        If int_jikan >= 1 AndAlso int_jikan <= 11 Then
                            kibo_str = "午前中"
                        ElseIf int_jikan >= 12 AndAlso int_jikan <= 13 Then
                            kibo_str = "12～14時"
                        ElseIf int_jikan >= 14 AndAlso int_jikan <= 15 Then
                            kibo_str = "14～16時"
                        ElseIf int_jikan >= 16 AndAlso int_jikan <= 17 Then
                            kibo_str = "16～18時"
                        ElseIf int_jikan >= 18 AndAlso int_jikan <= 19 Then
                            kibo_str = "18～20時"
                        ElseIf int_jikan >= 20 AndAlso int_jikan <= 21 Then
                            kibo_str = "20～21時"
                        Else
                            kibo_str = "希望なし"
                        End If

                        clist.stringLT(kibo_str, pos_x + 14.5, pos_y + 24.4, 12, 65 / 10, 5 / 10)
                    End If
                End If

                desc_str = ""

                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        desc_str = "ﾁﾙﾄﾞ  "
                    Case "2"
                        desc_str = "冷凍  "

                End Select

                If CType(dr("tekiyo_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + BlankCheckValue(dr("tekiyo"), TypeS.Str)
                End If

                If CType(dr("nosi_print_kbn").ToString, String) = "1" Then
                    desc_str = desc_str + vbCrLf + BlankCheckValue(dr("nosi"), TypeS.Str)
                End If

                If CType(BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str), String).ToString = "1" Then
                    desc_str = desc_str & vbCrLf & "受付番号:" & dr("Denno").ToString & "-" & dr("sort_no").ToString
                End If

                ' The remark is drawn at x 17.3 in a box 28/10 wide at font size 10, narrower than
                ' in the other copies.
                clist.stringLT(desc_str, pos_x + 17.3, pos_y + 23.3, 10, 28 / 10, 15 / 10)
                '代引き金額
                Try
                    ' The amount here uses font size 11 and the tax size 10, larger than elsewhere
                    ' on the sheet.
                    clist.stringRC(CType(dr("daibiki_amount"), Long).ToString("#,##0"), pos_x + 14.2, pos_y + 25.3, 25 / 10, 8 / 10, 11)
                Catch ex As Exception

                End Try

                '消費税
                clist.stringRC(tax_st, pos_x + 14.9, pos_y + 25.8, 18 / 10, 8 / 10, 10)


                ' bar3 is the third QR image, with the same setup and the same value as bar_qr and
                ' bar2.
                Dim bar3 As New GcBarCode

                bar3.Type = CType(20, GrapeCity.Win.BarCode.ValueType.BarType)
                bar3.QRCode.ErrorLevel = CType(0, GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel)
                bar3.QRCode.Version = 4
                bar3.QRCode.Model = CType(2, GrapeCity.Win.BarCode.Options.QRCode.EnumModel)
                bar3.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar3.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
                bar3.Message = False
                cool_kbn = CType(dr("cool_kbn").ToString, String)
                Select Case cool_kbn
                    Case "1"
                        bar3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, True, True, daibiki_st, tax_st)
                    Case "2"
                        bar3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, True, False, True, daibiki_st, tax_st)
                    Case Else
                        bar3.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), TypeS.Str), dispbmn_st1, custno_st, False, False, True, daibiki_st, tax_st)
                End Select
                Dim metafile3 As Image
                metafile3 = bar3.CreateMetafile
                ' With zero margins this QR starts at -2 + 126 = 124 across and -4 + 238 = 234
                ' down.
                e.Graphics.DrawImage(metafile3, ((pos_x * 10) + leftmargin) + 126, ((pos_y * 10) + topmargin) + 238, 15, 15)

                ' The caption sits just under the third QR image, as it does under the first two.
                clist.stringCC("↑引受用↑", pos_x + 12.6, pos_y + 25.3, 15 / 10, 2 / 10, 6)

                If machi_setti_no_st <> "" Then

                    Dim bar1 As New GcBarCode
                    Dim metafile_bar1 As Image
                    bar1.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                    bar1.Value = "A" + dr("toiawase").ToString + "A"
                    bar1.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                    bar1.CheckDigit = False             'チェックディジット
                    bar1.MessageFont = New Font("ＭＳ ゴシック", 10)
                    bar1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2)
                    metafile_bar1 = bar1.CreateMetafile
                    ' The last linear barcode sits 141 across and 266 down from the origin formed
                    ' by pos times 10 plus the margins.
                    e.Graphics.DrawImage(metafile_bar1, ((pos_x * 10) + leftmargin) + 141, pos_y * 10 + 266 + topmargin, 62, 12.2F)

                End If

            End If

            int_col = int_col + 1

            If int_col <= int_row Then
                pos_x = pos_x + iX
            End If


            ' key advances once for each drawn row and lives in a class field, so the next
            ' PrintPage call starts at the following row. When key has passed the last row, the
            ' code below clears HasMorePages, copies il_page into il_totalpage, and resets key to
            ' 0, il_page to 1, pagePreViewFlg to False and printStart to True for the next run.
            key = key + 1

        Next

        ' Rows remain while key is still a valid row index. In that case the page counter advances
        ' and HasMorePages requests another event. When printing rather than previewing, going
        ' past ToPage ends the job early, with the same reset as the last-row branch except
        ' pagePreViewFlg. Otherwise printStart is cleared, so the FromPage jump at the top is not
        ' repeated. Example: a 5-row preview records starts 0, 1, 2, 3, 4.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            '印刷ページ
            il_page += 1
            '次頁有り
            e.HasMorePages = True
            'プレビューをかける場合、ページの開始キーをセット
            If pagePreViewFlg Then
                ' il_page has already been incremented, so this entry becomes pageStartKey(il_page
                ' - 1), the start row of the page that il_page now names.
                pageStartKey.Add(key)
            End If
            '印刷の場合
            If Not pagePreViewFlg Then
                '印刷ページが選択したページ数を超える場合
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    '次頁無し
                    e.HasMorePages = False
                    'キーを初期化
                    key = 0
                    '総印刷頁 = 現在の行
                    il_totalpage = il_page
                    '現在のページ設定
                    il_page = 1
                    '印刷開始フラグをONにする
                    printStart = True

                Else
                    '印刷開始フラグをOFFにする
                    printStart = False

                End If

            End If

        Else
            '次頁無し
            e.HasMorePages = False
            'キーを初期化
            key = 0
            '総印刷頁 = 現在の行
            il_totalpage = il_page
            '現在のページ設定
            il_page = 1
            'プレビューフラグをOFFにする
            pagePreViewFlg = False
            '印刷開始フラグをONにする
            printStart = True

        End If

    End Sub

#End Region


End Class
