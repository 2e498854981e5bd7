' Draws one sheet of parcel labels for each row of ds.Tables(0) each time the print document
' raises PrintPage, starting at the row held in the shared cursor key. Each row is laid out four
' times on the same sheet: text, frames and lines go through a c_listdraw helper, and barcode and
' QR images from GcBarCode are drawn straight onto e.Graphics. Optional fixed elements from
' fixprintdata are drawn after that. The shared fields key, il_page, il_totalpage, pageStartKey,
' pagePreViewFlg and printStart carry state between calls: key moves forward one row per sheet,
' and preview records where each page starts so that a later print of a page range can jump to
' FromPage. At the end the handler sets HasMorePages and resets the cursor once the job is over.
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cmn

Partial Public Class Cpt_A4_laser_424
    Inherits System.ComponentModel.Component

    '******************************************
    ' PrintPageイベント
    '******************************************
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' The drawing helper for this page. Every text box, rounded header box and rule goes
        ' through it, and it applies the margins passed to setmargin below.
        Dim list As c_listdraw
        Dim font As String
        Dim T1 As String
        Dim T2 As String

        ' Margins for the helper are the component's margins divided by ten. Images drawn directly
        ' use the undivided margins plus positions multiplied by ten, so the helper's units are
        ' ten times the millimetre page unit.
        Dim w_TopMargin As Decimal
        Dim w_LeftMargin As Decimal
        ' The origin of the row being drawn, added to every coordinate. Each image position below
        ' computes taskm_dx * 10 and taskm_dy * 10 to match it in millimetres.
        Dim taskm_dy As Decimal
        Dim taskm_dx As Decimal
        ' Only the For loop variable. The shared field key is advanced alongside it and is the
        ' value that survives to the next PrintPage call.
        Dim currentrow As Integer   ' 処理中のROW
        ' Counts the rows drawn on this page, starting at 1. The loop stops once it passes
        ' taskm_t_line.
        Dim lineNo As Integer       ' ページ内の行
        Dim addLine As Decimal      ' 間隔
        ' Rows per page. With 1, each sheet holds exactly one data row, and each PrintPage call
        ' advances key by one.
        Dim taskm_t_line As Integer ' 行数
        ' Horizontal step added to taskm_dx between rows on the same page. It is 0, and because
        ' only one row fits per page it never takes effect.
        Dim iPage As Decimal

        '***********************************************************
        '
        ' プレビュー時 今回のキーを保持用
        '
        '***********************************************************
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            ' When preview starts, page 1 is recorded as beginning at row 0. Entry n-1 of
            ' pageStartKey holds the first row of page n, and the end of this handler appends the
            ' later entries.
            pageStartKey.Add(0)
        End If

        ' Holds the requested first page while its recorded start row is looked up.
        Dim UseVal As Integer

        '開始頁数,終了頁数を取る
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            ' Runs only on the first call of a print job (printStart) whose range starts after
            ' page 1. The start row comes from the list that preview filled. For example, FromPage
            ' 3 reads pageStartKey(2), so that page must already have been previewed or the index
            ' fails. il_page is set so page counting continues from the requested page.
            UseVal = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(UseVal - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        '******************************************
        'ユニット設定
        '******************************************
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        '******************************************
        'ヘッダー分ページ数指定
        '******************************************
        list = New c_listdraw
        ' Hands the event args, and with them the page Graphics, to the helper before any drawing
        ' call on it.
        list.list = e

        '******************************************
        'フォント
        '******************************************
        font = "ＭＳ ゴシック"
        '**********************************************
        '
        ' コントロール情報の取得
        '
        '**********************************************
        Call GetIniFile("OKURIJOU", "okuri_font", font)
        ' Falls back to the built-in Gothic face when the ini lookup leaves the font name empty,
        ' so the helper never receives an empty font.
        If font = "" Then
            font = "ＭＳ ゴシック"
        End If
        ' One font serves all text on the page. Only the sizes passed to each call differ.
        list.SetFontType(font)

        ' Both are cleared here but not otherwise used in this handler.
        T1 = ""
        T2 = ""
        ' Margins are read from the component's own fields on every call, so a change to them
        ' applies from the next page.
        w_TopMargin = Me.topmargin
        w_LeftMargin = Me.leftmargin

        ' For example, a top margin of 50 becomes 5 helper units, which is the same 50 mm once the
        ' helper scales it.
        w_TopMargin = w_TopMargin / 10
        w_LeftMargin = w_LeftMargin / 10

        'マージン設定
        list.setmargin(w_LeftMargin, w_TopMargin)

        iPage = 0
        ' Base offsets move the whole layout 0.4 units up and 0.2 units left, that is 4 mm and 2
        ' mm in the images' arithmetic. The example of a row image at taskm_dx * 10 gives -2 mm.
        addLine = -0.4
        Dim addLine_h As Decimal
        addLine_h = -0.2
        taskm_t_line = 1

        taskm_dx = addLine_h
        taskm_dy = addLine
        ' Reset on every call. It only gets its real value, the last page number, when the job
        ' ends below.
        il_totalpage = 1

        currentrow = 0
        lineNo = 1
        ' Resumes at the shared cursor. If the table is empty, or key is already past the last
        ' row, the body never runs and the end test below finishes the job with a blank sheet.
        For currentrow = key To ds.Tables(0).Rows.Count - 1 Step 1
            Dim dr As DataRow = ds.Tables(0).Rows(currentrow)

            ' On the second pass lineNo is 2, which is above the one-row limit, so the loop leaves
            ' with key already pointing at the next row for the following page.
            If lineNo > taskm_t_line Then
                Exit For
            End If

            Dim T_ADD As String
            Dim Denymd As String
            Dim strBarCode As String
            Dim strTani As String
            Dim strPackBarCode As String
            Dim w_Date As Date

            ' Per-row text buffers are reset so nothing from the previous row's values carries
            ' over.
            T_ADD = ""
            strBarCode = ""
            strTani = "             "
            strPackBarCode = ""

            Try
                ' Tax is formatted with thousands separators, for example 1234 becomes "1,234". If
                ' conversion fails the string stays empty, and every tax cell below then prints
                ' only the unit or nothing.
                strPackBarCode = Convert.ToInt64(dr("tax")).ToString("#,##0")   '消費税
            Catch ex As Exception
            End Try

            strTani = BlankCheckValue(dr("yubinaccount_no"), cmn.cmnModule.TypeS.Str).ToString() '郵便振替口座番号
            strBarCode = BlankCheckValue(dr("yubinaccount_no"), cmn.cmnModule.TypeS.Str).ToString() '郵便振替口座番号
            ' Padding to 14 characters guarantees the two Insert calls have room even for a short
            ' or empty value. "123456789012" becomes "12345-6-789012", and an empty value ends up
            ' as "--".
            strBarCode = strBarCode.PadRight(14, " "c)
            strBarCode = strBarCode.Insert(5, "-")
            strBarCode = strBarCode.Insert(7, "-")
            ' Removing the spaces strips the padding added above, so only the digits and the two
            ' hyphens are printed.
            strBarCode = strBarCode.Replace(" ", "")
            ' The inquiry number. Every place that formats it uses Substring up to position 12, so
            ' a non-empty value needs at least 12 characters or the call throws outside any Try.
            Denymd = BlankCheckValue(dr("toiawase"), cmn.cmnModule.TypeS.Str).ToString  'お問合せ番号

            '******************************************
            'ゆうパック（小）印字
            '******************************************
            list.stringLT("ゆうパック", taskm_dx + 0.3, taskm_dy + 0.7, 9, 2.9, 0.4)

            ' A filled header box with its caption. The two brushes after the sizes are the
            ' outline and the fill (light gray here, white for the smaller field boxes).
            list.FillRoundedRectangle("お 届 先", System.Drawing.Brushes.Black, 9, taskm_dx + 0.3, taskm_dy + 1.2, 0.4, 2.8, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)

            'お届け住所
            T_ADD = ""
            ' Mid never throws on short input: "1234567" gives "123-4567", "12" gives "12-", and
            ' empty gives "-".
            T_ADD = Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)

            list.stringLT(T_ADD, taskm_dx + 0.8, taskm_dy + 1.2, 9, 3.5, 0.3) ' 郵便番号

            T_ADD = ""
            T_ADD = BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            ' Codes 001, 002 and 003 choose the honorific. Any other code, including empty, falls
            ' back to the same one as 001.
            Select Case BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    T_ADD = T_ADD & "様"
                Case "002"
                    T_ADD = T_ADD & "御中"
                Case "003"
                    T_ADD = T_ADD & "先生"
                Case Else
                    T_ADD = T_ADD & "様"
            End Select
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号

            ' Only "0" suppresses the customer number. "1" and every other value, including empty,
            ' append "№" and the recipient id after the phone number.
            Select Case BlankCheckValue(dr("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    T_ADD = T_ADD & ""
                Case "1"
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString   '顧客コード
                Case Else
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString   '顧客コード
            End Select
            ' The last two numbers are the box width and height, so long addresses are confined to
            ' a 3.3 by 2.5 area.
            list.stringLT(T_ADD, taskm_dx + 0.8, taskm_dy + 1.5, 12, 3.3, 2.5) ' 住所

            '*************************
            '依頼主
            '*************************
            list.FillRoundedRectangle("ご依頼主", System.Drawing.Brushes.Black, 9, taskm_dx + 0.3, taskm_dy + 4.0, 0.4, 1.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            ' Cleared, but the zip on the next line is built inline and does not use it.
            T_ADD = ""
            ' The sender zip uses the same 3+rest split as the recipient zip.
            list.stringLT(Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 4), taskm_dx + 0.8, taskm_dy + 4.05, 9, 3.5, 0.3) ' 郵便番号
            T_ADD = ""
            ' The sender block is three address lines and the name. Unlike the recipient block it
            ' has no honorific, and its phone number follows on the next line.
            T_ADD = BlankCheckValue(dr("dai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add3"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_name"), cmn.cmnModule.TypeS.Str).ToString
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("dai_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号
            list.stringLC(T_ADD, taskm_dx + 0.8, taskm_dy + 4.3, 10, 3.3, 1.3)  ' 住所

            '*****************
            ' お問合せ番号
            '******************
            If Denymd <> "" Then
                ' For example, "123456789012" is printed as "1234-5678-9012".
                T_ADD = Denymd.Substring(0, 4) & "-" & Denymd.Substring(4, 4) & "-" & Denymd.Substring(8, 4)
                list.stringLC("お問合せ番号 " & T_ADD, taskm_dx + 4.7, taskm_dy + 0.6, 12, 5, 0.4)
            End If
            '*************************
            '引換金額
            '**************************
            list.FillRoundedRectangle("引換金額", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 1.1, 2, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            Try
                ' A missing or non-numeric collect amount throws inside Convert.ToInt64. The empty
                ' Catch leaves the cell blank and the rest of the label still prints.
                list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0") & "円", taskm_dx + 6.8, taskm_dy + 1.1, 2.9, 0.3, 9)
            Catch ex As Exception
            End Try
            '*************************
            ' うち消費税等
            '**************************
            list.FillRoundedRectangle("うち消費税等", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 1.4, 2, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            ' Reuses the tax text computed once per row, so all four layouts show the same figure.
            list.stringRC(strPackBarCode & "円", taskm_dx + 6.8, taskm_dy + 1.4, 2.9, 0.3, 9)

            '*************************
            '損害要償額
            '**************************
            list.FillRoundedRectangle("損害要償額", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 1.7, 2, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            '****************************
            '品名～摘要
            '****************************
            list.FillRoundedRectangle("品名", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 2.0, 0.3, 0.8, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            T_ADD = ""
            ' Each of the three goods lines is included only when its print flag is "1". A
            ' quantity of 0 prints the name alone, otherwise " × qty" is appended, for example
            ' "Apples × 3".
            If dr("print_flg1").ToString = "1" Then
                ' IIf evaluates both branches before choosing, so the quantity is converted in
                ' either case. The outer call re-wraps the joined text.
                T_ADD = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg2").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg3").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            list.stringLT(T_ADD, taskm_dx + 5.1, taskm_dy + 2.0, 9, 4.3, 0.8) ' 品名

            '*************
            '指定
            '*************
            list.FillRoundedRectangle("指定", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 2.8, 1, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            T_ADD = ""
            ' In VB, comparing a string with Nothing compares it with the empty string. A null
            ' date whose ToString is empty therefore skips the date, as does a print flag other
            ' than "1".
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                w_Date = Convert.ToDateTime(dr("kibo_dt"))
                list.stringLT(w_Date.ToString("MM/dd"), taskm_dx + 5.8, taskm_dy + 2.8, 6.5, 1.27, 0.76)
            End If

            '時間指定
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                ' Int truncates toward negative infinity, so "12.5" becomes 12 and falls in the
                ' 12–14 slot. The Object type makes the comparisons below late-bound.
                w_jkn = Int(dr("kibo_jikan").ToString)
                ' Hours map to slots in two-hour pairs: 1–11 morning, 12–13, 14–15, 16–17, 18–19,
                ' 20–21. Any other number, such as 0 or 22, prints "no preference".
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    T_ADD = "午前中"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    T_ADD = "12～14時"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    T_ADD = "14～16時"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    T_ADD = "16～18時"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    T_ADD = "18～20時"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    T_ADD = "20～21時"
                Else
                    T_ADD = "希望なし"
                End If
                ' The time slot is printed only when the hour is numeric. A blank or text value
                ' leaves the cell empty.
                list.stringLT(T_ADD, taskm_dx + 7.8, taskm_dy + 2.8, 6.5, 6.5, 0.5)
            End If

            '*************
            '摘要
            '*************
            list.FillRoundedRectangle("摘要", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 3.1, 0.3, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            ' cool_kbn "1" (chilled) and "2" (frozen) put a marker at the start of the remarks.
            ' Other values add nothing.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    T_ADD = "ﾁﾙﾄﾞ  "
                Case "2"
                    T_ADD = "冷凍  "
            End Select
            ' The remarks text follows the marker on the same line. The noshi text and the
            ' reception number each add a new line when their flags are "1".
            If dr("tekiyo_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)
            End If

            If BlankCheckValue(dr("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                ' The reception number is the slip number and the sort number joined by a hyphen,
                ' read without the blank check used for other fields.
                T_ADD = T_ADD + vbCrLf + "受付番号:" + dr("Denno").ToString + "-" + dr("sort_no").ToString
            End If
            list.stringLT(T_ADD, taskm_dx + 5.1, taskm_dy + 3.1, 6.5, 4.3, 0.6)

            '*********************************
            '郵便振替口座番号
            '*********************************
            list.FillRoundedRectangle("口座記号番号", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 3.7, 1.8, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("金融機関名", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 4.0, 1.8, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("支店名", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 4.3, 1.8, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("金融機関種別", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 4.6, 1.8, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("口座種別", System.Drawing.Brushes.Black, 7, taskm_dx + 7.6, taskm_dy + 4.6, 1.3, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("口座番号", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 4.9, 1.8, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("加入者名" & vbCrLf & "カタカナ", System.Drawing.Brushes.Black, 7, taskm_dx + 4.7, taskm_dy + 5.2, 1.8, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            ' "0" prints the formatted postal transfer account from above. Any other value prints
            ' the bank, branch, type and account-number fields instead.
            If BlankCheckValue(dr("bank_yutyo_kbn"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                list.stringLT(strBarCode, taskm_dx + 6.5, taskm_dy + 3.7, 7, 3, 0.3)
            Else
                list.stringLT(BlankCheckValue(dr("bank_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 6.5, taskm_dy + 4.0, 7, 1, 0.3)        '金融機関コード
                list.stringLT(BlankCheckValue(dr("bank_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 7.5, taskm_dy + 4.0, 7, 2, 0.3)      '金融機関名
                list.stringLT(BlankCheckValue(dr("bank_siten_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 6.5, taskm_dy + 4.3, 7, 1, 0.3)  '支店コード
                list.stringLT(BlankCheckValue(dr("bank_siten_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 7.5, taskm_dy + 4.3, 7, 2, 0.3)  '支店名

                ' Bank types 1–6 print a code with its label. An unlisted value prints nothing in
                ' that cell.
                Select Case BlankCheckValue(dr("bank_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1 銀行", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                    Case "2"
                        list.stringLT("2 信金", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                    Case "3"
                        list.stringLT("3 信組", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                    Case "4"
                        list.stringLT("4 労金", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                    Case "5"
                        list.stringLT("5 農協", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                    Case "6"
                        list.stringLT("6 その他", taskm_dx + 6.5, taskm_dy + 4.6, 7, 1, 0.3)
                End Select
                ' Account types 1 and 2 print as themselves, and type 3 prints the label "4 貯蓄".
                ' Other values print nothing.
                Select Case BlankCheckValue(dr("koza_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1 普通", taskm_dx + 8.95, taskm_dy + 4.6, 7, 1.5, 0.3)
                    Case "2"
                        list.stringLT("2 当座", taskm_dx + 8.95, taskm_dy + 4.6, 7, 1.5, 0.3)
                    Case "3"
                        list.stringLT("4 貯蓄", taskm_dx + 8.95, taskm_dy + 4.6, 7, 1.5, 0.3)
                End Select
                list.stringLT(BlankCheckValue(dr("bank_koza_no"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 6.5, taskm_dy + 4.9, 7, 3, 0.3)    '口座番号
            End If

            ' StrConv with Wide turns half-width characters into full-width, so the account
            ' holder's kana prints in full-width form.
            list.stringLT(StrConv(BlankCheckValue(dr("dai_koza_name"), cmn.cmnModule.TypeS.Str).ToString, VbStrConv.Wide), taskm_dx + 6.5, taskm_dy + 5.2, 7, 2.5, 0.6) '加入者名
            ' The brush is set before each fee header because wakufillText is called with only the
            ' text brush. The four lines after the first header close the size cell from 4.7 to
            ' 5.7 across and 5.9 to 6.8 down.
            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("サイズ", System.Drawing.Brushes.Black, taskm_dx + 4.7, taskm_dy + 5.9, 1, 0.3, 6)   '運賃枠
            list.line(taskm_dx + 4.7, taskm_dy + 5.9, taskm_dx + 4.7, taskm_dy + 6.8, 0.1)
            list.line(taskm_dx + 5.7, taskm_dy + 5.9, taskm_dx + 5.7, taskm_dy + 6.8, 0.1)
            list.line(taskm_dx + 4.7, taskm_dy + 6.8, taskm_dx + 5.7, taskm_dy + 6.8, 0.1)
            list.line(taskm_dx + 4.7, taskm_dy + 5.9, taskm_dx + 5.7, taskm_dy + 5.9, 0.1)
            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("運賃", System.Drawing.Brushes.Black, taskm_dx + 5.8, taskm_dy + 5.9, 1.3, 0.3, 6)   '運賃枠

            ' The fare, special-handling and total cells share one outer frame. Only their
            ' separating verticals are drawn per cell, and the top and bottom edges from 5.8 to
            ' 9.7 are drawn once afterward.
            list.line(taskm_dx + 5.8, taskm_dy + 5.9, taskm_dx + 5.8, taskm_dy + 6.8, 0.1)

            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("特殊取扱料金", System.Drawing.Brushes.Black, taskm_dx + 7.1, taskm_dy + 5.9, 1.3, 0.3, 5)   '運賃枠
            list.line(taskm_dx + 7.1, taskm_dy + 5.9, taskm_dx + 7.1, taskm_dy + 6.8, 0.1)

            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("合　計", System.Drawing.Brushes.Black, taskm_dx + 8.4, taskm_dy + 5.9, 1.3, 0.3, 6) '運賃枠
            list.line(taskm_dx + 8.4, taskm_dy + 5.9, taskm_dx + 8.4, taskm_dy + 6.8, 0.1)
            list.line(taskm_dx + 9.7, taskm_dy + 5.9, taskm_dx + 9.7, taskm_dy + 6.8, 0.1)

            list.line(taskm_dx + 5.8, taskm_dy + 6.8, taskm_dx + 9.7, taskm_dy + 6.8, 0.1)
            list.line(taskm_dx + 5.8, taskm_dy + 5.9, taskm_dx + 9.7, taskm_dy + 5.9, 0.1)

            'ケース特殊取扱料金
            If BlankCheckValue(dr("haso_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
            End If

            ' The customer-code text is reused by the later layouts, which rebuild it under the
            ' same condition.
            Dim strKokNo As String
            strKokNo = ""
            ' All four parts must be non-empty. And, unlike AndAlso, evaluates every part even
            ' after one fails. For example "12","34","56","78" prints "12-34-56-78".
            If BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString <> "" Then
                strKokNo = BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString

                list.stringLT(strKokNo, taskm_dx + 4.7, taskm_dy + 6.9, 6.5, 5, 0.2)
            End If
            '*************************
            '新ゆうパック（小）
            '*************************
            list.stringLT("ゆうパック", taskm_dx + 10.2, taskm_dy + 0.7, 9, 2.6, 0.4)
            ' Second layout, the top-right label, starts at x 10.2 and repeats the recipient and
            ' sender blocks with narrower boxes.
            If Denymd <> "" Then
                T_ADD = Denymd.Substring(0, 4) & "-" & Denymd.Substring(4, 4) & "-" & Denymd.Substring(8, 4)
                list.stringLC(T_ADD, taskm_dx + 13.0, taskm_dy + 0.7, 9, 3, 0.4)
            End If
            'お届け先
            list.FillRoundedRectangle("お届先", System.Drawing.Brushes.Black, 9, taskm_dx + 10.2, taskm_dy + 1.1, 0.4, 2.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            ' Same zip split as the first label.
            T_ADD = Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)

            list.stringLT(T_ADD, taskm_dx + 10.7, taskm_dy + 1.1, 9, 3, 0.3) ' 郵便番号

            T_ADD = ""
            ' Identical assembly to the first label's recipient block. Changes to one copy need
            ' matching changes in the other three layouts.
            T_ADD = BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    T_ADD = T_ADD & "様"
                Case "002"
                    T_ADD = T_ADD & "御中"
                Case "003"
                    T_ADD = T_ADD & "先生"
                Case Else
                    T_ADD = T_ADD & "様"
            End Select
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号

            Select Case BlankCheckValue(dr("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    T_ADD = T_ADD & ""
                Case "1"
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
                Case Else
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
            End Select
            ' Box height 2.2 here against 2.5 in the first label, so a long address wraps into
            ' less room.
            list.stringLT(T_ADD, taskm_dx + 10.7, taskm_dy + 1.5, 12, 3, 2.2) ' 住所

            '依頼主
            list.FillRoundedRectangle("ご依頼主", System.Drawing.Brushes.Black, 9, taskm_dx + 10.2, taskm_dy + 3.7, 0.4, 1.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            ' Sender zip for the second label. T_ADD is not used to build it.
            list.stringLT(Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 4), taskm_dx + 10.7, taskm_dy + 3.7, 9, 3.5, 0.3) ' 郵便番号
            T_ADD = ""

            ' Same four-line sender block as before, followed by the phone number.
            T_ADD = BlankCheckValue(dr("dai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add3"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_name"), cmn.cmnModule.TypeS.Str).ToString
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("dai_tel"), cmn.cmnModule.TypeS.Str).ToString    '電話番号
            list.stringLC(T_ADD, taskm_dx + 10.7, taskm_dy + 4.1, 10, 3, 1.2) ' 住所

            '配達日付指定
            Dim strHaitatuDate As String
            ' The QR payload needs the date as yyyyMMdd, for example 2 March prints as the eight
            ' digits year-03-02. It is empty when the date is not to be printed.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                strHaitatuDate = Convert.ToDateTime(dr("kibo_dt")).ToString("yyyyMMdd")
            Else
                strHaitatuDate = ""
            End If

            '時間指定
            Dim strJikanCd As String
            ' The same hour ranges as the printed slot, but turned into two-digit codes: 1–11
            ' gives 51, then 52 to 56 for each later pair, and other numbers give 00. A blank or
            ' non-numeric hour gives an empty code.
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                w_jkn = Int(dr("kibo_jikan").ToString)
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    strJikanCd = "51"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    strJikanCd = "52"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    strJikanCd = "53"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    strJikanCd = "54"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    strJikanCd = "55"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    strJikanCd = "56"
                Else
                    strJikanCd = "00"
                End If
            Else
                strJikanCd = ""
            End If

            'QRコード（引受用）
            Dim barcode As GrapeCity.Win.BarCode.GcBarCode
            ' One QR barcode per row is drawn four times (once in each layout) and disposed at the
            ' end of the row, so its Value must be set before the first drawing.
            barcode = New GrapeCity.Win.BarCode.GcBarCode()

            barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode
            barcode.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.Default
            ' The version is fixed at 4, so the payload must fit that symbol size at the default
            ' error level.
            barcode.QRCode.Version = 4
            barcode.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            ' The symbol is defined at 35 mm square but drawn into a 15 mm square below. DrawImage
            ' scales the metafile to the destination size.
            barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35) '幅35mm,高さ35mm

            ' Message off drops the human-readable text under the symbol.
            barcode.Message = False

            Select Case dr("cool_kbn").ToString
                ' The three calls differ only in the fifth and sixth arguments: chilled passes
                ' False, True. Unlike the printed amounts, the amount conversion here has no Try
                ' around it, so a value it cannot convert leaves the handler.
                Case "1"
                    'QR クール
                    barcode.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), strHaitatuDate, strJikanCd, False, True, True, Convert.ToInt64(dr("daibiki_amount")).ToString, strPackBarCode)
                ' Frozen passes True, False for the fifth and sixth arguments.
                Case "2"
                    'QR 冷凍
                    barcode.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), strHaitatuDate, strJikanCd, True, False, True, Convert.ToInt64(dr("daibiki_amount")).ToString, strPackBarCode)
                ' Any other cool code passes False, False.
                Case Else
                    'QR 常温
                    barcode.Value = cls_ypri.CreateQrString(dr("toiawase").ToString, BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), strHaitatuDate, strJikanCd, False, False, True, Convert.ToInt64(dr("daibiki_amount")).ToString, strPackBarCode)
            End Select

            ' Each metafile is disposed as soon as it is drawn. The barcode object itself lives on
            ' for the later layouts.
            Dim img As Image = barcode.CreateMetafile()

            ' Page units are millimetres, so the helper origin is multiplied by ten and the
            ' undivided margin is added. With taskm_dx -0.2 the symbol's left edge is at
            ' leftmargin + 141 mm.
            e.Graphics.DrawImage(img, CSng(taskm_dx * 10 + leftmargin) + 143, CSng(taskm_dy * 10 + topmargin) + 15, 15, 15)
            img.Dispose()

            ' The caption sits under the QR: 14.3 units is 143 mm, the same x as the image offset.
            list.stringCC("↑引受用↑", taskm_dx + 14.3, taskm_dy + 3.0, 1.5, 0.2, 6)

            '**************
            ' 送金額
            '**************
            list.FillRoundedRectangle("送金額", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 0.7, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            Try
                ' The send amount is the collect amount minus 200 when the amount minus tax is at
                ' least 50000. For example, 60000 with tax 800 gives 59200 and prints 59,800,
                ' while 50000 with tax 800 gives 49200 and prints 50,000.
                If Convert.ToInt64(dr("daibiki_amount")) - strPackBarCode >= 50000 Then
                    Dim w_okuri_dai As Int64
                    ' The 200 is subtracted from the raw amount before conversion, so the printed
                    ' value is always exactly 200 below the collect amount.
                    w_okuri_dai = Convert.ToInt64(dr("daibiki_amount") - 200)
                    list.stringRC(w_okuri_dai.ToString("#,##0") & "円", taskm_dx + 17.1, taskm_dy + 0.7, 2.8, 0.2, 6)
                Else
                    Try
                        list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0") & "円", taskm_dx + 17.1, taskm_dy + 0.7, 2.8, 0.2, 6)
                    Catch ex As Exception

                    End Try

                End If
            Catch ex As Exception

            End Try
            '*************************
            '引換金額
            '**************************
            list.FillRoundedRectangle("引換金額", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 0.9, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            Try
                ' The collect amount always prints in full here, next to the send amount.
                list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0") & "円", taskm_dx + 17.1, taskm_dy + 0.9, 2.8, 0.2, 6)
            Catch ex As Exception
            End Try

            '*************************
            ' うち消費税等
            '**************************
            list.FillRoundedRectangle("うち消費税等", System.Drawing.Brushes.Black, 4, taskm_dx + 16.1, taskm_dy + 1.1, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            ' The tax cell on the small label is the shared tax text plus the currency mark.
            list.stringRC(strPackBarCode & "円", taskm_dx + 17.1, taskm_dy + 1.1, 2.8, 0.2, 6)

            '*************************
            '損害要償額
            '**************************
            list.FillRoundedRectangle("損害要償額", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 1.3, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            '****************************
            '品名～摘要
            '****************************
            list.FillRoundedRectangle("品名", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 1.5, 0.3, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            ' Same three-line goods text as the first label, rebuilt for this narrower 3.4-unit
            ' box.
            If dr("print_flg1").ToString = "1" Then
                T_ADD = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg2").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg3").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            list.stringLT(T_ADD, taskm_dx + 16.5, taskm_dy + 1.5, 9, 3.4, 0.6) ' 品名

            '*************
            '指定
            '*************
            list.FillRoundedRectangle("指定", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 2.1, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            T_ADD = ""
            ' Same date rule as the first label, placed at x 17.2 in this label.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                w_Date = Convert.ToDateTime(dr("kibo_dt"))
                list.stringLT(w_Date.ToString("MM/dd"), taskm_dx + 17.2, taskm_dy + 2.1, 6.5, 1.27, 0.2)
            End If

            '時間指定
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                w_jkn = Int(dr("kibo_jikan").ToString)
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    T_ADD = "午前中"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    T_ADD = "12～14時"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    T_ADD = "14～16時"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    T_ADD = "16～18時"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    T_ADD = "18～20時"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    T_ADD = "20～21時"
                Else
                    T_ADD = "希望なし"
                End If
                ' The slot text uses the same hour ranges as the other layouts.
                list.stringLT(T_ADD, taskm_dx + 18.4, taskm_dy + 2.1, 6.5, 6.5, 0.2)
            End If

            '*************
            '摘要
            '*************
            list.FillRoundedRectangle("摘要", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 2.3, 0.3, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            ' Remarks are rebuilt in the same order: cool marker, remarks, noshi, reception
            ' number.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    T_ADD = "ﾁﾙﾄﾞ  "
                Case "2"
                    T_ADD = "冷凍  "
            End Select
            If dr("tekiyo_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)
            End If

            If BlankCheckValue(dr("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + "受付番号:" + dr("Denno").ToString + "-" + dr("sort_no").ToString
            End If
            ' The remarks box is 3.4 by 0.6. Longer text is left to the helper to fit.
            list.stringLT(T_ADD, taskm_dx + 16.5, taskm_dy + 2.3, 9, 3.4, 0.6)

            '*********************************
            '郵便振替口座番号
            '*********************************
            list.FillRoundedRectangle("口座記号番号", System.Drawing.Brushes.Black, 4, taskm_dx + 16.1, taskm_dy + 2.9, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("金融機関名", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 3.1, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("支店名", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 3.3, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("金融機関種別", System.Drawing.Brushes.Black, 4, taskm_dx + 16.1, taskm_dy + 3.5, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("口座種別", System.Drawing.Brushes.Black, 5, taskm_dx + 18.1, taskm_dy + 3.5, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("口座番号", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 3.7, 1, 0.2, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            list.FillRoundedRectangle("加入者名" & vbCrLf & "カタカナ", System.Drawing.Brushes.Black, 5, taskm_dx + 16.1, taskm_dy + 3.9, 1, 0.4, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)

            ' Same account choice as the first label, with smaller header boxes and font sizes 4
            ' and 5.
            If BlankCheckValue(dr("bank_yutyo_kbn"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                list.stringLT(strBarCode, taskm_dx + 17.2, taskm_dy + 2.9, 7, 2.7, 0.2)
            Else
                list.stringLT(BlankCheckValue(dr("bank_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 17.2, taskm_dy + 3.1, 7, 1, 0.2)            '金融機関コード

                list.stringLT(BlankCheckValue(dr("bank_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 18.2, taskm_dy + 3.1, 7, 1.7, 0.2)          '金融機関名

                list.stringLT(BlankCheckValue(dr("bank_siten_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 17.2, taskm_dy + 3.3, 7, 1, 0.2)        '支店コード

                list.stringLT(BlankCheckValue(dr("bank_siten_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 18.2, taskm_dy + 3.3, 7, 1.7, 0.2)      '支店名

                Select Case BlankCheckValue(dr("bank_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1 銀行", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                    Case "2"
                        list.stringLT("2 信金", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                    Case "3"
                        list.stringLT("3 信組", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                    Case "4"
                        list.stringLT("4 労金", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                    Case "5"
                        list.stringLT("5 農協", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                    Case "6"
                        list.stringLT("6 その他", taskm_dx + 17.2, taskm_dy + 3.5, 7, 1, 0.2)
                End Select
                ' Same type mapping as before, moved to x 19.25.
                Select Case BlankCheckValue(dr("koza_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1 普通", taskm_dx + 19.25, taskm_dy + 3.5, 7, 1.5, 0.2)
                    Case "2"
                        list.stringLT("2 当座", taskm_dx + 19.25, taskm_dy + 3.5, 7, 1.5, 0.2)
                    Case "3"
                        list.stringLT("4 貯蓄", taskm_dx + 19.25, taskm_dy + 3.5, 7, 1.5, 0.2)
                End Select
                list.stringLT(BlankCheckValue(dr("bank_koza_no"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 17.2, taskm_dy + 3.7, 7, 3, 0.2)      '口座番号
            End If

            ' Full-width account holder name in a 0.4-high box.
            list.stringLT(StrConv(BlankCheckValue(dr("dai_koza_name"), cmn.cmnModule.TypeS.Str).ToString, VbStrConv.Wide), taskm_dx + 17.2, taskm_dy + 3.9, 7, 2.5, 0.4) '加入者名

            ' The fee grid for this label is the same structure as the first, shrunk to 0.8- and
            ' 1.0-wide cells between y 4.4 and 5.0.
            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("サイズ", System.Drawing.Brushes.Black, taskm_dx + 16.1, taskm_dy + 4.4, 0.8, 0.3, 6)   '運賃枠
            list.line(taskm_dx + 16.1, taskm_dy + 4.4, taskm_dx + 16.1, taskm_dy + 5.0, 0.1)
            list.line(taskm_dx + 16.9, taskm_dy + 4.4, taskm_dx + 16.9, taskm_dy + 5.0, 0.1)
            list.line(taskm_dx + 16.1, taskm_dy + 5.0, taskm_dx + 16.9, taskm_dy + 5.0, 0.1)
            list.line(taskm_dx + 16.1, taskm_dy + 4.4, taskm_dx + 16.9, taskm_dy + 4.4, 0.1)
            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("運賃", System.Drawing.Brushes.Black, taskm_dx + 17.0, taskm_dy + 4.4, 1, 0.3, 6)   '運賃枠

            list.line(taskm_dx + 17.0, taskm_dy + 4.4, taskm_dx + 17.0, taskm_dy + 5.0, 0.1)

            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("特殊取扱料金", System.Drawing.Brushes.Black, taskm_dx + 18.0, taskm_dy + 4.4, 1, 0.3, 4)   '運賃枠
            list.line(taskm_dx + 18.0, taskm_dy + 4.4, taskm_dx + 18.0, taskm_dy + 5.0, 0.1)
            list.setbrushColor(System.Drawing.Brushes.DarkGray)
            list.wakufillText("合　計", System.Drawing.Brushes.Black, taskm_dx + 19.0, taskm_dy + 4.4, 1.1, 0.3, 6) '運賃枠
            list.line(taskm_dx + 19.0, taskm_dy + 4.4, taskm_dx + 19.0, taskm_dy + 5.0, 0.1)
            list.line(taskm_dx + 20.1, taskm_dy + 4.4, taskm_dx + 20.1, taskm_dy + 5.0, 0.1)

            list.line(taskm_dx + 17.0, taskm_dy + 5.0, taskm_dx + 20.1, taskm_dy + 5.0, 0.1)
            list.line(taskm_dx + 17.0, taskm_dy + 4.4, taskm_dx + 20.1, taskm_dy + 4.4, 0.1)

            ' Rebuilds the same customer-code text. If the parts are incomplete, strKokNo keeps
            ' its earlier value but nothing is printed.
            If BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString <> "" Then
                strKokNo = BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString

                list.stringLT(strKokNo, taskm_dx + 16.1, taskm_dy + 5.2, 6.5, 5, 0.2)
            End If

            '新バーコード(帳票固有番号)-------------------------------------
            Dim newbarcode As GrapeCity.Win.BarCode.GcBarCode
            ' The form-number barcode is created for every row but configured and drawn only when
            ' an inquiry number exists. Every later drawing of it checks the same condition.
            newbarcode = New GrapeCity.Win.BarCode.GcBarCode()

            If Denymd <> "" Then
                ' NW7 needs start and stop characters, supplied by wrapping the inquiry number in
                ' "A" on both sides on the next line.
                newbarcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                '******************************************
                'バーコード-帳票固有番号
                '******************************************
                newbarcode.Value = "A" & dr("toiawase").ToString & "A"
                ' Millimetre units make the bar size below match the destination rectangle used by
                ' DrawImage.
                newbarcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                ' No check digit is added, so the encoded data is exactly "A" + number + "A".
                newbarcode.CheckDigit = False
                ' This font is disposed only after the fourth and last drawing of the barcode,
                ' near the end of the row.
                newbarcode.MessageFont = New Font("ＭＳ ゴシック", 10)          'フォント名とサイズを指定する
                ' The same 62 by 12.2 size is passed to DrawImage, so this drawing is not
                ' rescaled.
                newbarcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(62, 12.2F)
                Dim imgNw As Image = newbarcode.CreateMetafile()

                ' Here the offsets 107 and 58 mm sit inside the parentheses with the origin, which
                ' gives the same result as adding them outside.
                e.Graphics.DrawImage(imgNw, CSng(taskm_dx * 10 + 107 + leftmargin), CSng(taskm_dy * 10 + 58 + topmargin), 62, 12.2F)
                imgNw.Dispose()
            End If

            '顧客コードQR
            Dim strCustQr As String
            ' Stays empty unless all four customer-code parts are present. Empty suppresses every
            ' customer QR and its caption on the sheet.
            strCustQr = ""

            Dim barcodeQR_custA As GrapeCity.Win.BarCode.GcBarCode
            ' A second QR object for the customer code. Unlike the shipment QR, no version is set
            ' here.
            barcodeQR_custA = New GrapeCity.Win.BarCode.GcBarCode()

            barcodeQR_custA.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode

            barcodeQR_custA.QRCode.ErrorLevel = GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel.Default
            barcodeQR_custA.QRCode.Model = GrapeCity.Win.BarCode.Options.QRCode.EnumModel.Model2
            barcodeQR_custA.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
            barcodeQR_custA.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 35)
            barcodeQR_custA.Message = False

            If BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString <> "" Then
                ' For parts "12","34","56","78" the payload is "CCH:01;CID:12345678;CPD::". The
                ' parts are joined without hyphens, unlike the printed text.
                strCustQr = "CCH:" & "01" & ";" & "CID:" & BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString & BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString & BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString & BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString & ";CPD::"
            End If

            If strCustQr <> "" Then
                ' Setting Value once is enough for all four drawings. It is set again before the
                ' second one.
                barcodeQR_custA.Value = strCustQr
                Dim imgA As Image = barcodeQR_custA.CreateMetafile()

                e.Graphics.DrawImage(imgA, CSng(taskm_dx * 10 + leftmargin) + 172, CSng(taskm_dy * 10 + topmargin) + 55, 15, 15)
                imgA.Dispose()

                ' The caption goes under the customer QR, placed at about 172 mm.
                list.stringCC("↑顧客ｺｰﾄﾞ↑", taskm_dx + 17.2, taskm_dy + 7.0, 1.5, 0.3, 6)
            End If

            '*************************
            '新ゆうパック（中）
            '*************************
            list.stringLT("ゆうパック", taskm_dx + 1.0, taskm_dy + 7.8, 9, 3, 0.5)
            ' Third layout, the middle label, starts at y 7.8 and repeats the shipment data with
            ' larger fonts.
            If Denymd <> "" Then
                T_ADD = Denymd.Substring(0, 4) & "-" & Denymd.Substring(4, 4) & "-" & Denymd.Substring(8, 4)
                list.stringLC(T_ADD, taskm_dx + 6.5, taskm_dy + 7.8, 9, 3, 0.5)
            End If

            '** お届け先 **
            T_ADD = ""
            T_ADD = Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)
            ' Here the zip and the phone number share one line, so the recipient block below has
            ' no phone line.
            list.stringLT("〒 " & T_ADD & "       TEL：" & BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 1.4, taskm_dy + 8.7, 11, 9, 0.5)

            T_ADD = ""
            T_ADD = BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    T_ADD = T_ADD & "様"
                Case "002"
                    T_ADD = T_ADD & "御中"
                Case "003"
                    T_ADD = T_ADD & "先生"
                Case Else
                    T_ADD = T_ADD & "様"
            End Select

            Select Case BlankCheckValue(dr("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    T_ADD = T_ADD & ""
                Case "1"
                    ' Wider spacing before "№" than in the other layouts, because this block has
                    ' no phone line.
                    T_ADD = T_ADD & "            №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString   '顧客コード
                Case Else
                    T_ADD = T_ADD & "            №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString   '顧客コード
            End Select
            ' The largest recipient box on the sheet, 7.3 by 3, at font size 12.
            list.stringLT(T_ADD, taskm_dx + 1.4, taskm_dy + 9.3, 12, 7.3, 3) ' 住所

            ' Redraws the same shipment QR made for this row. No new payload is built.
            Dim img2 As Image = barcode.CreateMetafile()

            ' Offsets of 90 and 95 mm from the row origin, with the caption below at 9.0 and 11.1
            ' units.
            e.Graphics.DrawImage(img2, CSng(taskm_dx * 10 + leftmargin) + 90, CSng(taskm_dy * 10 + topmargin) + 95, 15, 15)
            img2.Dispose()

            list.stringCC("↑引受用↑", taskm_dx + 9.0, taskm_dy + 11.1, 1.5, 0.2, 6)

            '** ご依頼主 **
            T_ADD = ""
            ' The sender zip and phone are also merged onto one line in this layout.
            T_ADD = Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 4)
            list.stringLT("〒 " & T_ADD & "       TEL：" & BlankCheckValue(dr("dai_tel"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 1.4, taskm_dy + 13.0, 11, 9, 0.5)

            T_ADD = ""
            T_ADD = BlankCheckValue(dr("dai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add3"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_name"), cmn.cmnModule.TypeS.Str).ToString

            ' The sender block has three address lines and the name. Its phone number was already
            ' printed with the zip.
            list.stringLC(T_ADD, taskm_dx + 1.4, taskm_dy + 13.6, 12, 9, 2.3) ' 住所

            '***********************************
            '** 代引　金額 **
            '***********************************
            Try
                ' Same 50000 rule as the small label. This layout prints plain figures without the
                ' currency mark.
                If Convert.ToInt64(dr("daibiki_amount")) - strPackBarCode >= 50000 Then
                    Dim w_okuri_dai As Int64
                    w_okuri_dai = Convert.ToInt64(dr("daibiki_amount") - 200)
                    list.stringRC(w_okuri_dai.ToString("#,##0"), taskm_dx + 11.7, taskm_dy + 8.7, 3.1, 0.6, 12)
                Else
                    Try
                        list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), taskm_dx + 11.7, taskm_dy + 8.7, 3.1, 0.6, 12)
                    Catch ex As Exception

                    End Try

                End If
            Catch ex As Exception

            End Try
            Try
                ' The full collect amount, one row below the send amount.
                list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), taskm_dx + 11.7, taskm_dy + 9.6, 3.1, 0.6, 12)
            Catch ex As Exception
            End Try

            ' Tax without a unit. An empty tax string leaves the cell blank.
            list.stringRC(strPackBarCode, taskm_dx + 11.7, taskm_dy + 10.4, 3.1, 0.6, 12) '消費税

            '** 品名 **
            T_ADD = ""
            If dr("print_flg1").ToString = "1" Then
                T_ADD = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg2").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg3").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' The goods text for this layout uses a 1.8 by 0.4 box at x 15.7.
            list.stringLT(T_ADD, taskm_dx + 15.7, taskm_dy + 9.7, 9, 1.8, 0.4) ' 品名

            '** 指定 **
            T_ADD = ""
            ' The date and slot share the y 8.85 row, with the date at x 15.7 and the slot at
            ' 18.1.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                w_Date = Convert.ToDateTime(dr("kibo_dt"))
                list.stringLT(w_Date.ToString("MM/dd"), taskm_dx + 15.7, taskm_dy + 8.85, 12, 1.8, 0.4)
            End If
            '時間指定
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                w_jkn = Int(dr("kibo_jikan").ToString)
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    T_ADD = "午前中"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    T_ADD = "12～14時"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    T_ADD = "14～16時"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    T_ADD = "16～18時"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    T_ADD = "18～20時"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    T_ADD = "20～21時"
                Else
                    T_ADD = "希望なし"
                End If
                ' Slot text for the middle label, using the same ranges as above.
                list.stringLT(T_ADD, taskm_dx + 18.1, taskm_dy + 8.85, 12, 1.8, 0.4)
            End If
            '** 摘要 **
            T_ADD = ""

            ' Remarks rebuilt again with the same order and flags.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    T_ADD = "ﾁﾙﾄﾞ  "
                Case "2"
                    T_ADD = "冷凍  "
            End Select
            If dr("tekiyo_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)
            End If

            If BlankCheckValue(dr("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + "受付番号:" + dr("Denno").ToString + "-" + dr("sort_no").ToString
            End If
            ' Remarks box placed at 18.0, beside the goods text.
            list.stringLT(T_ADD, taskm_dx + 18.0, taskm_dy + 9.7, 9, 1.8, 0.4)
            '** 郵便振替依頼人口座 **
            If BlankCheckValue(dr("bank_yutyo_kbn"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                ' The postal transfer account is printed in font 12 in this layout.
                list.stringLT(strBarCode, taskm_dx + 11.7, taskm_dy + 11.3, 12, 3, 0.5)
            Else
                list.stringLT(BlankCheckValue(dr("bank_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 11.7, taskm_dy + 12.2, 12, 1, 0.8)            '金融機関コード

                list.stringLT(BlankCheckValue(dr("bank_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 13.4, taskm_dy + 12.2, 12, 6, 0.5)          '金融機関名

                list.stringLT(BlankCheckValue(dr("bank_siten_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 11.7, taskm_dy + 13.1, 12, 0.8, 0.5)        '支店コード

                list.stringLT(BlankCheckValue(dr("bank_siten_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 13.4, taskm_dy + 13.1, 12, 6, 0.5)      '支店名

                Select Case BlankCheckValue(dr("bank_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        ' This layout prints only the bank-type digit (the "2 " case includes a
                        ' trailing space). Type 3 again prints the digit 4 for the account type.
                        list.stringLT("1", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                    Case "2"
                        list.stringLT("2 ", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                    Case "3"
                        list.stringLT("3", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                    Case "4"
                        list.stringLT("4", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                    Case "5"
                        list.stringLT("5", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                    Case "6"
                        list.stringLT("6", taskm_dx + 11.8, taskm_dy + 14, 12, 1, 0.5)
                End Select

                Select Case BlankCheckValue(dr("koza_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1", taskm_dx + 14.7, taskm_dy + 14, 12, 2.5, 0.5)
                    Case "2"
                        list.stringLT("2", taskm_dx + 14.7, taskm_dy + 14, 12, 2.5, 0.5)
                    Case "3"
                        list.stringLT("4", taskm_dx + 14.7, taskm_dy + 14, 12, 2.5, 0.5)
                End Select
                ' The account number sits on the same row as the two type codes.
                list.stringLT(BlankCheckValue(dr("bank_koza_no"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 16.9, taskm_dy + 14, 12, 2.5, 0.5)    '口座番号
            End If
            '** 加入者名 **
            list.stringLT(StrConv(BlankCheckValue(dr("dai_koza_name"), cmn.cmnModule.TypeS.Str).ToString, VbStrConv.Wide), taskm_dx + 11.7, taskm_dy + 14.9, 12, 8, 1.8) '加入者名

            ' Second drawing of the form-number barcode. The offset 86 is added outside the cast,
            ' which gives the same sum.
            If Denymd <> "" Then
                Dim imgNw2 As Image = newbarcode.CreateMetafile()

                ' Placed 166 mm below the row origin, inside the middle label.
                e.Graphics.DrawImage(imgNw2, CSng(taskm_dx * 10) + 86 + CSng(leftmargin), CSng(taskm_dy * 10 + 166 + topmargin), 62, 12.2F)
                imgNw2.Dispose()
            End If

            If strCustQr <> "" Then
                barcodeQR_custA.Value = strCustQr
                Dim imgA2 As Image = barcodeQR_custA.CreateMetafile()

                ' The customer QR for the middle label. Value is set again even though it already
                ' holds the same text.
                e.Graphics.DrawImage(imgA2, CSng(taskm_dx * 10 + leftmargin) + 164, CSng(taskm_dy * 10 + topmargin) + 164, 15, 15)
                imgA2.Dispose()

                list.stringCC("↑顧客ｺｰﾄﾞ↑", taskm_dx + 16.4, taskm_dy + 17.8, 1.5, 0.3, 6)
            End If

            '*************************
            '新ゆうパック（大）
            '*************************
            list.stringLT("ゆうパック", taskm_dx + 1.2, taskm_dy + 19.3, 9, 2.2, 0.4)
            ' Fourth layout, the bottom label, starts at y 19.3 with fixed header words across the
            ' top.
            list.stringLT("****", taskm_dx + 3.5, taskm_dy + 19.3, 9, 2.2, 0.4)
            list.stringLT("配達", taskm_dx + 5.2, taskm_dy + 19.3, 9, 2.2, 0.4)
            list.stringLT("料金後納", taskm_dx + 7.0, taskm_dy + 19.3, 10, 2.2, 0.4) '料金後納

            '仕分コード
            Dim strSiwake As String
            ' The blank check on the ToString result decides if the sort code exists. The raw
            ' ToString value is what gets encoded.
            If BlankCheckValue(dr("siwake_cd").ToString, cmn.cmnModule.TypeS.Str) = "" Then
                strSiwake = ""
            Else
                strSiwake = dr("siwake_cd").ToString
            End If
            If strSiwake <> "" Then
                Dim bar39 As GrapeCity.Win.BarCode.GcBarCode
                bar39 = New GrapeCity.Win.BarCode.GcBarCode()

                ' The sort code is encoded in Code 39 with a check digit and no human-readable
                ' text. Its own text is printed beside it.
                bar39.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                bar39.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bar39.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(35, 10)
                bar39.CheckDigit = True
                bar39.Message = False
                ' A sort code of "XXXXXX" is encoded as "00". The text printed below still shows
                ' the original characters.
                If strSiwake = "XXXXXX" Then
                    bar39.Value = "00"
                Else
                    bar39.Value = strSiwake
                End If
                Dim img39 As Image = bar39.CreateMetafile()

                ' Defined as 35 by 10 mm but drawn into 35 by 8 mm, so the bars are squeezed
                ' vertically. The image and the barcode are both disposed immediately.
                e.Graphics.DrawImage(img39, CSng(taskm_dx * 10 + leftmargin) + 48, CSng(taskm_dy * 10 + topmargin) + 200, 35, 8)
                img39.Dispose()
                bar39.Dispose()

                Dim strPackCode1 As String
                Dim strPackCode2 As String
                Dim strPackCode3 As String
                ' Any non-empty sort code must have at least six characters, or these Substring
                ' calls throw outside any Try. "123456" prints as "12-34-56".
                strPackCode1 = strSiwake.Substring(0, 2)
                strPackCode2 = strSiwake.Substring(2, 2)
                strPackCode3 = strSiwake.Substring(4, 2)

                ' Font 32: the sort code is the largest text on the sheet.
                list.stringLC(strPackCode1 & "-" & strPackCode2 & "-" & strPackCode3, taskm_dx + 1.3, taskm_dy + 20.0, 32, 3.5, 0.8)

            End If

            '** お届け先 **
            list.FillRoundedRectangle("お届先", System.Drawing.Brushes.Black, 9, taskm_dx + 1.2, taskm_dy + 21.0, 0.4, 2.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            ' Same zip split for the bottom label's recipient.
            T_ADD = Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)

            list.stringLT(T_ADD, taskm_dx + 1.7, taskm_dy + 21.0, 9, 4.8, 0.3) ' 郵便番号

            T_ADD = ""
            T_ADD = BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    T_ADD = T_ADD & "様"
                Case "002"
                    T_ADD = T_ADD & "御中"
                Case "003"
                    T_ADD = T_ADD & "先生"
                Case Else
                    T_ADD = T_ADD & "様"
            End Select
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号

            Select Case BlankCheckValue(dr("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    T_ADD = T_ADD & ""
                Case "1"
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
                Case Else
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
            End Select
            ' Recipient block of the bottom label, in a 4.8 by 2.2 box.
            list.stringLT(T_ADD, taskm_dx + 1.7, taskm_dy + 21.4, 12, 4.8, 2.2) ' 住所

            '*************************
            '依頼主
            '*************************
            list.FillRoundedRectangle("ご依頼主", System.Drawing.Brushes.Black, 7, taskm_dx + 1.2, taskm_dy + 23.6, 0.4, 1.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            T_ADD = Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 4)
            ' The sender zip on the bottom label's left half.
            list.stringLT(T_ADD, taskm_dx + 1.7, taskm_dy + 23.6, 9, 4.8, 0.3) ' 郵便番号
            T_ADD = ""
            T_ADD = BlankCheckValue(dr("dai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add3"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_name"), cmn.cmnModule.TypeS.Str).ToString
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("dai_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号
            ' Sender block with its phone number, shown left-centre in a 4.8 by 1.2 box.
            list.stringLC(T_ADD, taskm_dx + 1.7, taskm_dy + 24.0, 10, 4.8, 1.2) ' 住所

            '** 代引　金額 **
            Try
                ' Only the full collect amount appears in this layout. There is no send amount
                ' here.
                list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0") & "円", taskm_dx + 1.6, taskm_dy + 26, 2.2, 0.5, 12)
            Catch ex As Exception
            End Try
            ' Tax under the amount, 0.7 units lower.
            list.stringRC(strPackBarCode, taskm_dx + 1.6, taskm_dy + 26.7, 2.2, 0.5, 12) '消費税

            '** 品名 **
            T_ADD = ""
            If dr("print_flg1").ToString = "1" Then
                T_ADD = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg2").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg3").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' Goods text in a narrow 1.4-unit box at y 26.2.
            list.stringLT(T_ADD, taskm_dx + 6.8, taskm_dy + 26.2, 9, 1.4, 0.6) ' 品名

            '** 指定 **
            T_ADD = ""
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                w_Date = Convert.ToDateTime(dr("kibo_dt"))
                ' The date and slot on the bottom label sit near its top, at y 19.7.
                list.stringLT(w_Date.ToString("MM/dd"), taskm_dx + 9.0, taskm_dy + 19.7, 12, 2, 0.7)
            End If
            '時間指定
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                w_jkn = Int(dr("kibo_jikan").ToString)
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    T_ADD = "午前中"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    T_ADD = "12～14時"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    T_ADD = "14～16時"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    T_ADD = "16～18時"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    T_ADD = "18～20時"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    T_ADD = "20～21時"
                Else
                    T_ADD = "希望なし"
                End If
                list.stringLT(T_ADD, taskm_dx + 11.5, taskm_dy + 19.7, 12, 2, 0.7)
            End If
            '** 摘要 **
            T_ADD = ""
            ' Remarks rebuilt for the bottom label's left half.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    T_ADD = "ﾁﾙﾄﾞ  "
                Case "2"
                    T_ADD = "冷凍  "
            End Select
            If dr("tekiyo_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)
            End If

            If BlankCheckValue(dr("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + "受付番号:" + dr("Denno").ToString + "-" + dr("sort_no").ToString
            End If
            list.stringLT(T_ADD, taskm_dx + 6.8, taskm_dy + 27.35, 9, 1.4, 0.6)

            ' Third drawing of the shipment QR, at 70 and 213 mm.
            Dim img3 As Image = barcode.CreateMetafile()

            ' The caption below sits at 7.0 and 22.9 units, matching the 70 mm x offset.
            e.Graphics.DrawImage(img3, CSng(taskm_dx * 10 + leftmargin) + 70, CSng(taskm_dy * 10 + topmargin) + 213, 15, 15)
            img3.Dispose()

            list.stringCC("↑引受用↑", taskm_dx + 7.0, taskm_dy + 22.9, 1.5, 0.2, 6)

            ' The customer QR sits below the shipment QR in the same column, 22 mm lower.
            If strCustQr <> "" Then
                Dim img4 As Image

                img4 = barcodeQR_custA.CreateMetafile()

                e.Graphics.DrawImage(img4, CSng(taskm_dx * 10 + leftmargin) + 70, CSng(taskm_dy * 10 + topmargin) + 235, 15, 15)
                img4.Dispose()

                list.stringCC("↑顧客ｺｰﾄﾞ↑", taskm_dx + 7.0, taskm_dy + 25.0, 1.5, 0.2, 6)

            End If

            ' Third form-number barcode, 282 mm down and drawn 12 mm high rather than 12.2.
            If Denymd <> "" Then
                Dim imgNw3 As Image = newbarcode.CreateMetafile()

                e.Graphics.DrawImage(imgNw3, CSng(taskm_dx * 10 + 14 + leftmargin), CSng(taskm_dy * 10) + 282 + CSng(topmargin), 62, 12)
                imgNw3.Dispose()

            End If
            ' The bottom label shows the inquiry number a second time at the top right of its
            ' right half.
            If Denymd <> "" Then
                T_ADD = Denymd.Substring(0, 4) & "-" & Denymd.Substring(4, 4) & "-" & Denymd.Substring(8, 4)
                list.stringLC(T_ADD, taskm_dx + 14.2, taskm_dy + 19.7, 12, 4.2, 0.5)
            End If

            'お届け先
            list.FillRoundedRectangle("お届先", System.Drawing.Brushes.Black, 9, taskm_dx + 9.0, taskm_dy + 21.0, 0.4, 1.5, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            ' The right half of the bottom label repeats the recipient in a smaller box.
            T_ADD = Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), cmn.cmnModule.TypeS.Str), 4)

            list.stringLT(T_ADD, taskm_dx + 9.5, taskm_dy + 21.0, 9, 3, 0.3) ' 郵便番号

            T_ADD = ""
            T_ADD = BlankCheckValue(dr("todoke_add1"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name2"), cmn.cmnModule.TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_name"), cmn.cmnModule.TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), cmn.cmnModule.TypeS.Str)
                Case "001"
                    T_ADD = T_ADD & "様"
                Case "002"
                    T_ADD = T_ADD & "御中"
                Case "003"
                    T_ADD = T_ADD & "先生"
                Case Else
                    T_ADD = T_ADD & "様"
            End Select
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("todoke_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号

            Select Case BlankCheckValue(dr("custno_print_kbn"), cmn.cmnModule.TypeS.Str)
                Case "0"
                    T_ADD = T_ADD & ""
                Case "1"
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
                Case Else
                    T_ADD = T_ADD & "  №" & BlankCheckValue(dr("todoke_id"), cmn.cmnModule.TypeS.Str).ToString  '顧客コード
            End Select
            ' Font 9 and a 3 by 1.1 box make this the most compact recipient block.
            list.stringLT(T_ADD, taskm_dx + 9.5, taskm_dy + 21.4, 9, 3, 1.1) ' 住所

            '*************************
            '依頼主
            '*************************
            list.FillRoundedRectangle("ご依頼主", System.Drawing.Brushes.Black, 7, taskm_dx + 9.0, taskm_dy + 22.5, 0.4, 1, System.Drawing.Brushes.Black, System.Drawing.Brushes.LightGray, 0.1, 1)
            T_ADD = ""
            T_ADD = Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("dai_yubin"), cmn.cmnModule.TypeS.Str), 4)

            ' Sender zip at font 8, the smallest text in the sender blocks.
            list.stringLT(T_ADD, taskm_dx + 9.5, taskm_dy + 22.5, 8, 3, 0.2) ' 郵便番号
            T_ADD = ""
            T_ADD = BlankCheckValue(dr("dai_add1"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add2"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_add3"), cmn.cmnModule.TypeS.Str).ToString & vbCrLf & BlankCheckValue(dr("dai_name"), cmn.cmnModule.TypeS.Str).ToString
            T_ADD = T_ADD & vbCrLf & "TEL：" & BlankCheckValue(dr("dai_tel"), cmn.cmnModule.TypeS.Str).ToString   '電話番号
            list.stringLC(T_ADD, taskm_dx + 9.5, taskm_dy + 22.8, 9, 3, 0.7) ' 住所

            '*************************
            '品名～摘要
            '****************************
            list.FillRoundedRectangle("品名", System.Drawing.Brushes.Black, 7, taskm_dx + 9.0, taskm_dy + 23.6, 0.3, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            If dr("print_flg1").ToString = "1" Then
                T_ADD = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg2").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            If dr("print_flg3").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), cmn.cmnModule.TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), cmn.cmnModule.TypeS.Num).ToString), cmn.cmnModule.TypeS.Str)
            End If
            ' The right half has its own goods box at x 9.4.
            list.stringLT(T_ADD, taskm_dx + 9.4, taskm_dy + 23.6, 9, 3, 0.6) ' 品名

            '*************
            '指定
            '*************
            list.FillRoundedRectangle("指定", System.Drawing.Brushes.Black, 7, taskm_dx + 9.0, taskm_dy + 24.2, 1, 0.3, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                w_Date = Convert.ToDateTime(dr("kibo_dt"))
                ' The date in the right half's designation row, at y 24.2.
                list.stringLT(w_Date.ToString("MM/dd"), taskm_dx + 10.1, taskm_dy + 24.2, 6.5, 1.27, 0.5)
            End If

            '時間指定
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Dim w_jkn As Object
                w_jkn = Int(dr("kibo_jikan").ToString)
                If w_jkn >= 1 AndAlso w_jkn <= 11 Then
                    T_ADD = "午前中"
                ElseIf w_jkn >= 12 AndAlso w_jkn <= 13 Then
                    T_ADD = "12～14時"
                ElseIf w_jkn >= 14 AndAlso w_jkn <= 15 Then
                    T_ADD = "14～16時"
                ElseIf w_jkn >= 16 AndAlso w_jkn <= 17 Then
                    T_ADD = "16～18時"
                ElseIf w_jkn >= 18 AndAlso w_jkn <= 19 Then
                    T_ADD = "18～20時"
                ElseIf w_jkn >= 20 AndAlso w_jkn <= 21 Then
                    T_ADD = "20～21時"
                Else
                    T_ADD = "希望なし"
                End If
                ' Slot text beside the date, at x 11.1.
                list.stringLT(T_ADD, taskm_dx + 11.1, taskm_dy + 24.2, 6.5, 6.5, 0.5)
            End If

            '*************
            '摘要
            '*************
            list.FillRoundedRectangle("摘要", System.Drawing.Brushes.Black, 7, taskm_dx + 9.0, taskm_dy + 24.5, 0.3, 0.6, System.Drawing.Brushes.Black, System.Drawing.Brushes.White, 0.1, 1)
            T_ADD = ""
            ' The right half's remarks use the same marker rules.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    T_ADD = "ﾁﾙﾄﾞ  "
                Case "2"
                    T_ADD = "冷凍  "
            End Select
            If dr("tekiyo_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + BlankCheckValue(dr("tekiyo"), cmn.cmnModule.TypeS.Str)
            End If

            If dr("nosi_print_kbn").ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + BlankCheckValue(dr("nosi"), cmn.cmnModule.TypeS.Str)
            End If

            If BlankCheckValue(dr("ukeno_print_kbn"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                T_ADD = T_ADD + vbCrLf + "受付番号:" + dr("Denno").ToString + "-" + dr("sort_no").ToString
            End If
            ' The remarks box is 3 by 0.6 at x 9.4.
            list.stringLT(T_ADD, taskm_dx + 9.4, taskm_dy + 24.5, 6.5, 3, 0.6)

            '*********************************
            '郵便振替口座番号
            '*********************************
            If BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString <> "" And BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString <> "" Then
                ' The customer-code text for the right half, under the same all-four-parts rule.
                strKokNo = BlankCheckValue(dr("kok1"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok2"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok3"), cmn.cmnModule.TypeS.Str).ToString & "-" & BlankCheckValue(dr("kok4"), cmn.cmnModule.TypeS.Str).ToString

                list.stringLT(strKokNo, taskm_dx + 9.5, taskm_dy + 25.2, 6.5, 5, 0.2)
            End If

            ' Fourth and last drawing of the shipment QR, at 130 and 212 mm.
            Dim img5 As Image = barcode.CreateMetafile()

            e.Graphics.DrawImage(img5, CSng(taskm_dx * 10 + leftmargin) + 130, CSng(taskm_dy * 10 + topmargin) + 212, 15, 15)
            img5.Dispose()

            list.stringCC("↑引受用↑", taskm_dx + 13.0, taskm_dy + 22.7, 1.5, 0.2, 6)

            If strCustQr <> "" Then
                ' The customer QR is 21 mm below the shipment QR, with its caption at 24.8.
                Dim img6 As Image = barcodeQR_custA.CreateMetafile()

                e.Graphics.DrawImage(img6, CSng(taskm_dx * 10 + leftmargin) + 130, CSng(taskm_dy * 10 + topmargin) + 233, 15, 15)
                img6.Dispose()

                list.stringCC("↑顧客ｺｰﾄﾞ↑", taskm_dx + 13.0, taskm_dy + 24.8, 1.5, 0.2, 6)

            End If

            'ゆパック用　代金欄
            Try
                ' The collect amount is printed without the currency mark, in the right-hand price
                ' column.
                list.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), taskm_dx + 15.2, taskm_dy + 23.4, 2, 0.5, 9)
            Catch ex As Exception
            End Try

            'ゆパック用　消費税欄
            list.stringRC(strPackBarCode, taskm_dx + 15.2, taskm_dy + 24.1, 2, 0.5, 9)

            '** 郵便振替依頼人口座 **
            If BlankCheckValue(dr("bank_yutyo_kbn"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                ' The postal account, when chosen, shares the 15.2 column with the amount and tax.
                list.stringLT(strBarCode, taskm_dx + 15.2, taskm_dy + 24.9, 12, 2, 0.5) '口座記号番号
            Else
                list.stringLT(BlankCheckValue(dr("bank_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 9.4, taskm_dy + 25.7, 12, 0.8, 0.5) '金融機関コード

                list.stringLT(BlankCheckValue(dr("bank_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 10.9, taskm_dy + 25.7, 12, 4, 0.5) '金融機関名

                list.stringLT(BlankCheckValue(dr("bank_siten_cd"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 9.4, taskm_dy + 26.6, 12, 0.8, 0.5) '支店コード

                list.stringLT(BlankCheckValue(dr("bank_siten_name"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 10.9, taskm_dy + 26.6, 12, 3.1, 0.5) '支店名

                Select Case BlankCheckValue(dr("bank_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        ' Bank-type digits at x 15.9. The account type and number follow on the
                        ' next row.
                        list.stringLT("1", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                    Case "2"
                        list.stringLT("2 ", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                    Case "3"
                        list.stringLT("3", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                    Case "4"
                        list.stringLT("4", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                    Case "5"
                        list.stringLT("5", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                    Case "6"
                        list.stringLT("6", taskm_dx + 15.9, taskm_dy + 25.7, 12, 1, 0.5)
                End Select

                Select Case BlankCheckValue(dr("koza_kbn"), cmn.cmnModule.TypeS.Str).ToString
                    Case "1"
                        list.stringLT("1", taskm_dx + 14.9, taskm_dy + 26.6, 12, 2.5, 0.5)
                    Case "2"
                        list.stringLT("2", taskm_dx + 14.9, taskm_dy + 26.6, 12, 2.5, 0.5)
                    Case "3"
                        list.stringLT("4", taskm_dx + 14.9, taskm_dy + 26.6, 12, 2.5, 0.5)
                End Select
                ' The account number is at x 16.6, to the right of the type digit.
                list.stringLT(BlankCheckValue(dr("bank_koza_no"), cmn.cmnModule.TypeS.Str).ToString, taskm_dx + 16.6, taskm_dy + 26.6, 12, 1, 0.5)    '口座番号
            End If
            '** 加入者名 **
            list.stringLT(StrConv(BlankCheckValue(dr("dai_koza_name"), cmn.cmnModule.TypeS.Str).ToString, VbStrConv.Wide), taskm_dx + 9.4, taskm_dy + 27.4, 12, 6.5, 0.5)          '加入者名

            ' Service name printed beside the account holder at the foot of the label.
            list.stringLT("ゆうパック", taskm_dx + 16.4, taskm_dy + 27.4, 12, 1, 0.5)

            If Denymd <> "" Then
                ' Last drawing of the form-number barcode, this time at 117 mm across.
                Dim imgNw4 As Image = newbarcode.CreateMetafile()

                e.Graphics.DrawImage(imgNw4, CSng(taskm_dx * 10 + 117 + leftmargin), CSng(taskm_dy * 10) + 282 + CSng(topmargin), 62, 12)
                imgNw4.Dispose()
                ' The font made when the barcode was configured is released only here, after its
                ' final use. It is created and released under the same inquiry-number condition.
                newbarcode.MessageFont.Dispose()

            End If

            '*******************************
            '固定印字データ
            '*******************************
            Try
                ' Each entry is a string array: index 7 is the kind (LINE, PIE or MOJI), 1 to 4
                ' are coordinates, 5 is a width, and for text 5 and 6 are the box size, 8 the text
                ' and 9 the font size.
                If fixprintdata.Count > 0 Then
                    For Each fixData As String() In fixprintdata
                        Dim x1 As Decimal = 0
                        Dim x2 As Decimal = 0
                        Dim y1 As Decimal = 0
                        Dim y2 As Decimal = 0
                        Dim lineWidth As Decimal

                        ' The kind is upper-cased, so "line" and "Line" match too. Unknown kinds
                        ' are ignored.
                        Select Case fixData(7).ToUpper
                            Case "LINE"
                                Try
                                    x1 = Convert.ToDecimal(fixData(1))
                                    ' Fixed items are placed relative to the row origin, so they
                                    ' move with the same base offsets as the labels.
                                    x1 = taskm_dx + x1
                                    x2 = Convert.ToDecimal(fixData(3))
                                    x2 = taskm_dx + x2
                                    y1 = Convert.ToDecimal(fixData(2))
                                    y1 = taskm_dy + y1
                                    y2 = Convert.ToDecimal(fixData(4))
                                    y2 = taskm_dy + y2
                                    ' The width is parsed as Double and stored in a Decimal. A bad
                                    ' value in any field skips just this item through the inner
                                    ' Catch.
                                    lineWidth = Convert.ToDouble(fixData(5))
                                    list.line(x1, y1, x2, y2, lineWidth)
                                Catch ex As Exception
                                End Try
                            Case "PIE"
                                Try
                                    x1 = Convert.ToDecimal(fixData(1))
                                    x1 = taskm_dx + x1
                                    x2 = Convert.ToDecimal(fixData(3))
                                    x2 = taskm_dx + x2
                                    y1 = Convert.ToDecimal(fixData(2))
                                    y1 = taskm_dy + y1
                                    y2 = Convert.ToDecimal(fixData(4))
                                    y2 = taskm_dy + y2
                                    lineWidth = Convert.ToDouble(fixData(5))
                                    ' Pie items use the same coordinate and width layout as lines.
                                    list.pie(x1, y1, x2, y2, lineWidth)
                                Catch ex As Exception
                                End Try
                            Case "MOJI"
                                Try
                                    x1 = Convert.ToDecimal(fixData(1))
                                    x1 = taskm_dx + x1
                                    y1 = Convert.ToDecimal(fixData(2))
                                    y1 = taskm_dy + y1
                                    ' Text with an empty width field is drawn with a zero-size
                                    ' box. Otherwise fields 5 and 6 give its width and height.
                                    If fixData(5) = "" Then
                                        list.stringLT(fixData(8), x1, y1, Convert.ToDecimal(fixData(9)), 0, 0)
                                    Else
                                        list.stringLT(fixData(8), x1, y1, Convert.ToDecimal(fixData(9)), CDec(fixData(5)), CDec(fixData(6)))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try

            ' All three barcode objects are released after the row is drawn, so each row creates
            ' fresh ones.
            barcode.Dispose()
            newbarcode.Dispose()
            barcodeQR_custA.Dispose()
            ' Counting the row lets the loop's limit check stop after one row on the next pass.
            lineNo += 1
            If Not (lineNo > taskm_t_line) Then
                ' Moves the origin right by iPage for a following row on the same page. With iPage
                ' 0 the position is unchanged.
                taskm_dx = taskm_dx + iPage
            End If
            ' Moving the shared cursor forward here is what makes the next PrintPage call start at
            ' the following row.
            key += 1
        Next

        ' True once every row has been drawn. For example, with 5 rows, key 5 > 4 ends the job.
        If key > ds.Tables(0).Rows.Count - 1 Then
            '最後の頁
            e.HasMorePages = False

            ' Resets the cursor and page counter, so the next job (including a real print after
            ' preview) starts at row 0 and page 1.
            key = 0
            ' The page count reached becomes the total for the finished job.
            il_totalpage = il_page
            il_page = 1

            ' Clearing the preview flag stops further keys from being recorded. printStart being
            ' true lets the next job honour a FromPage jump.
            pagePreViewFlg = False
            printStart = True
        Else
            ' More rows remain, so another page is requested.
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                ' During preview, the start row of the next page is appended. Entry il_page - 1
                ' then holds it, matching the lookup at the top.
                pageStartKey.Add(key)
            End If

            If Not pagePreViewFlg Then
                ' When printing a range, stops as soon as the next page number would pass ToPage,
                ' and resets state the same way as a finished job.
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Marks the job as in progress so the FromPage jump at the top runs only on
                    ' its first page.
                    printStart = False
                End If

            End If

        End If

    End Sub

End Class
