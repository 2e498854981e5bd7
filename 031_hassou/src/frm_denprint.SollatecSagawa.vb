' Builds one shipping-slip export row per order line for each of two couriers, appending string
' arrays to the form's sollateccnt and sagawacnt collections. Both subs first look up the own
' company record by ClsGloval.gs_company and drop the line if it is not found. They then map the
' buy header (ship-to party) and the buydetail line (customer) into fixed column positions,
' trimming and width-converting text to each column's limit. The print conditions in j decide
' whether ship-to columns come from the buy customer, from the company record, or stay blank, and
' whether optional note and date columns are filled. Both collections must exist before either sub
' runs; nothing here clears them or writes them out.
Imports cmn

Partial Public Class frm_denprint
    Inherits Form
    Implements cls.If_plugin

#Region "クロネコｗｅｂ用データ作成"
    ''' <summary>
    ''' Fills a 66-column row for one order line and appends it to sollateccnt; it adds nothing when
    ''' the company lookup fails. Every index 0 to 65 is assigned on each path that reaches the Add.
    ''' </summary>
    Private Sub sollatec(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)
        Dim clrecord As cls.Cls_company
        Dim sollatec_dentyp As String = ""
        Dim sollatec_cool As String = ""
        Dim customername As String = ""
        Dim customeradd1 As String = ""
        Dim customeradd2 As String = ""
        Dim customertel As String = ""
        Dim customerfax As String = ""
        Dim customerbankname As String = ""
        Dim customerbankno As String = ""
        Dim customerzip As String = ""
        ' Each index is one output column, and the trailing comments name each column. Lengths are
        ' capped per column below, so the row can be written without further checks.
        Dim jtyakujitu() As String = Array.CreateInstance(GetType(String), 66)
        Dim achiname As String = ""
        Dim dt As DateTime
        clrecord = New cls.Cls_company()

        ' An unknown company code ends the sub silently, so this order line gets no row.
        If clrecord.SearchKey(ClsGloval.gs_company) = False Then
            Exit Sub
        End If
        ' Each company field gets its own Try, so a Nothing or failing field becomes "" without
        ' stopping the others. Bank name and number are stored untrimmed.
        Try
            customername = clrecord.company_name.Trim
        Catch ex As Exception
            customername = ""
        End Try
        Try
            customerzip = clrecord.company_zip.Trim
        Catch ex As Exception
            customerzip = ""
        End Try
        Try
            customeradd1 = clrecord.company_add1.Trim
        Catch ex As Exception
            customeradd1 = ""
        End Try
        Try
            customeradd2 = clrecord.company_add2.Trim
        Catch ex As Exception
            customeradd2 = ""
        End Try
        Try
            customertel = clrecord.company_tel.Trim
        Catch ex As Exception
            customertel = ""
        End Try
        Try
            customerfax = clrecord.company_fax.Trim
        Catch ex As Exception
            customerfax = ""
        End Try
        Try
            customerbankname = clrecord.company_bankaccount_name
        Catch ex As Exception
            customerbankname = ""
        End Try
        Try
            customerbankno = clrecord.company_bankaccount_no
        Catch ex As Exception
            customerbankno = ""
        End Try
        Try
            achiname = clrecord.daihyo_name.Trim
        Catch ex As Exception
            achiname = ""
        End Try
        ' All needed company values are already copied into locals, so the record can be disposed
        ' before the row is built.
        clrecord.Dispose()
        ' sollatec_dentyp and sollatec_cool go to columns 2 and 3. sollatec_dentyp = "2" later
        ' switches on the amount columns; when either stays "", its column is blank.
        GetIniFile("outside", "sollatec_dentyp", sollatec_dentyp)
        GetIniFile("outside", "sollatec_cool", sollatec_cool)
        ' kibo_hi is replaced with the header's registration date. If that date cannot be
        ' converted, kibo_hi keeps its incoming value and the check below decides column 0.
        Try
            dt = Convert.ToDateTime(buy.den_toroku_dt)
            buydetail.kibo_hi = dt.ToString("yyyy/MM/dd")
        Catch ex As Exception
            jtyakujitu(0) = Date.Today.Date.ToString("yyyy/MM/dd")
        End Try
        ' Nothing, empty, or the "1900/01/01" placeholder all fall back to today's date. Any other
        ' value must parse as a date or Convert throws.
        If buydetail.kibo_hi = Nothing OrElse buydetail.kibo_hi = "1900/01/01" OrElse buydetail.kibo_hi = "" Then
            jtyakujitu(0) = Date.Today.Date.ToString("yyyy/MM/dd")
        Else
            jtyakujitu(0) = Convert.ToDateTime(buydetail.kibo_hi).ToString("yyyy/MM/dd")
        End If
        ' Slip number: last character of the company code, six-digit registration date, order
        ' number zero-padded to 6, row number zero-padded to 2. For example, order "123" row "5"
        ' ends in "00012305", 15 characters in all.
        jtyakujitu(1) = ClsGloval.gs_company.Substring(ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buydetail.den_toroku_dt).ToString("yyMMdd") & buydetail.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c)
        jtyakujitu(2) = sollatec_dentyp '伝票種類
        jtyakujitu(3) = sollatec_cool '元内容コード
        ' Zero-pads the id to 7 characters, e.g. "42" becomes "0000042"; longer ids are kept
        ' whole.
        jtyakujitu(4) = buydetail.Customer_id.PadLeft(7, "0"c)
        ' Narrow converts full-width characters to half-width before the 13-character cap, so the
        ' cap counts half-width characters.
        jtyakujitu(5) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow)   '御客様電話番号-半角
        If jtyakujitu(5).Length > 13 Then
            jtyakujitu(5) = jtyakujitu(5).Substring(0, 13)
        End If
        jtyakujitu(6) = "" '御客様コード-半角
        ' Names are made full-width before truncation, so the 30-character limit counts full-width
        ' characters.
        jtyakujitu(7) = StrConv(buydetail.Customer_name, VbStrConv.Wide) '御客様氏名1-全角
        If Len(jtyakujitu(7)) > 30 Then
            jtyakujitu(7) = jtyakujitu(7).Substring(0, 30)
        End If
        ' The zip is left-padded to 7 before the hyphen goes after the third character. "1234567"
        ' gives "123-4567", while "12345" gives "  1-2345".
        jtyakujitu(8) = buydetail.Customer_zip.PadLeft(7, " "c).Insert(3, "-") '御客様郵便番号-000-0000全角
        ' The three address parts are joined, and half-width spaces become full-width ones so the
        ' whole column stays full-width before the 49-character cap.
        jtyakujitu(9) = (buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3).Replace(" ", "　") '御客様住所1-全角
        If jtyakujitu(9).Length > 49 Then
            jtyakujitu(9) = jtyakujitu(9).Substring(0, 49)
        End If
        jtyakujitu(10) = StrConv(buydetail.Customer_name2, VbStrConv.Wide) '御客様氏名2-全角
        If jtyakujitu(10).Length > 50 Then
            jtyakujitu(10) = jtyakujitu(10).Substring(0, 50)
        End If
        jtyakujitu(11) = "" '御客様住所2-全角
        jtyakujitu(12) = StrConv(buydetail.Customer_kana, VbStrConv.Wide) '御客様氏名カナ-全角
        If jtyakujitu(12).Length > 50 Then
            jtyakujitu(12) = jtyakujitu(12).Substring(0, 50)
        End If
        ' The honorific code maps to its printed suffix; any other code, including Nothing, leaves
        ' the column empty.
        Select Case buydetail.keisyo
            Case "001"
                jtyakujitu(13) = "様"
            Case "002"
                jtyakujitu(13) = "御中"
            Case "003"
                jtyakujitu(13) = "先生"
            Case Else
                jtyakujitu(13) = "" '御客様敬称-半角
        End Select
        '配達先情報に会社名を表示するかどうか
        If j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            jtyakujitu(14) = buy.Customer_id.PadLeft(7, "0"c) '配達先コード-半角
            jtyakujitu(15) = StrConv(buy.Customer_tel, VbStrConv.Narrow) '配達先電話番号-半角
            If jtyakujitu(15).Length > 13 Then
                jtyakujitu(15) = jtyakujitu(15).Substring(0, 13)
            End If
            jtyakujitu(16) = "" '配達先コード-半角
            jtyakujitu(17) = buy.Customer_name '配達先氏名1-全角
            If jtyakujitu(17).Length > 30 Then
                jtyakujitu(17) = jtyakujitu(17).Substring(0, 30)
            End If
            jtyakujitu(18) = buy.Customer_zip.PadLeft(7, " "c).Insert(3, "-") '配達先郵便番号-全角
            jtyakujitu(19) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3).Replace(" ", "　") '配達先住所1-全角
            If jtyakujitu(19).Length > 49 Then
                jtyakujitu(19) = jtyakujitu(19).Substring(0, 49)
            End If
            jtyakujitu(20) = StrConv(buy.Customer_kana, VbStrConv.Narrow) '配達先氏名カナ-半角
            If jtyakujitu(20).Length > 30 Then
                jtyakujitu(20) = jtyakujitu(20).Substring(0, 30)
            End If
        Else
            If j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
                If buy.Customer_id = buydetail.Customer_id Then
                    ' When the header and line customer are the same, the ship-to block is filled
                    ' from the company record: company code, own phone, representative name, zip
                    ' and the two address lines.
                    jtyakujitu(14) = ClsGloval.gs_company
                    jtyakujitu(15) = StrConv(customertel, VbStrConv.Narrow)
                    If jtyakujitu(15).Length > 13 Then
                        jtyakujitu(15) = jtyakujitu(15).Substring(0, 13)
                    End If
                    jtyakujitu(16) = "" '配達先コード-半角
                    jtyakujitu(17) = achiname '配達先氏名1-全角
                    If jtyakujitu(17).Length > 30 Then
                        jtyakujitu(17) = jtyakujitu(17).Substring(0, 30)
                    End If
                    jtyakujitu(18) = customerzip.PadLeft(7, " "c).Insert(3, "-") '配達先郵便番号-000-0000全角
                    jtyakujitu(19) = (customeradd1 & customeradd2).Replace(" ", "　") '配達先住所1-全角
                    If jtyakujitu(19).Length > 49 Then
                        jtyakujitu(19) = jtyakujitu(19).Substring(0, 49)
                    End If
                    jtyakujitu(20) = StrConv(" ", VbStrConv.Narrow) '配達先氏名カナ-全角
                    If jtyakujitu(20).Length > 30 Then
                        jtyakujitu(20) = jtyakujitu(20).Substring(0, 30)
                    End If
                Else
                    jtyakujitu(14) = buy.Customer_id.PadLeft(7, "0"c)
                    jtyakujitu(15) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                    If jtyakujitu(15).Length > 13 Then
                        jtyakujitu(15) = jtyakujitu(15).Substring(0, 13)
                    End If
                    jtyakujitu(16) = "" '配達先コード-半角
                    jtyakujitu(17) = buy.Customer_name '配達先氏名1-全角
                    If jtyakujitu(17).Length > 30 Then
                        jtyakujitu(17) = jtyakujitu(17).Substring(0, 30)
                    End If
                    jtyakujitu(18) = buy.Customer_zip.PadLeft(7, " "c).Insert(3, "-") '配達先郵便番号-000-0000全角
                    jtyakujitu(19) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3).Replace(" ", "　") '配達先住所-全角
                    If jtyakujitu(19).Length > 49 Then
                        jtyakujitu(19) = jtyakujitu(19).Substring(0, 49)
                    End If
                    jtyakujitu(20) = StrConv(buy.Customer_kana, VbStrConv.Narrow) '配達先氏名カナ-全角
                    If jtyakujitu(20).Length > 30 Then
                        jtyakujitu(20) = jtyakujitu(20).Substring(0, 30)
                    End If
                End If
            Else
                Dim flg As Boolean = True
                ' With the same customer on header and line, the ship-to columns get full-width or
                ' half-width space placeholders instead of data. A different header customer fills
                ' them from the buy header as above.
                If buy.Customer_id = buydetail.Customer_id Then
                    jtyakujitu(14) = "　"
                    jtyakujitu(15) = ""
                    jtyakujitu(16) = "　"
                    jtyakujitu(17) = "　"
                    jtyakujitu(18) = "　"
                    jtyakujitu(19) = " "
                    jtyakujitu(20) = " "
                Else
                    jtyakujitu(14) = buy.Customer_id.PadLeft(7, "0"c)
                    jtyakujitu(15) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                    If jtyakujitu(15).Length > 13 Then
                        jtyakujitu(15) = jtyakujitu(15).Substring(0, 13)
                    End If
                    jtyakujitu(16) = "" '配達先コード-半角
                    jtyakujitu(17) = buy.Customer_name '配達先氏名1-全角
                    If jtyakujitu(17).Length > 30 Then
                        jtyakujitu(17) = jtyakujitu(17).Substring(0, 30)
                    End If
                    jtyakujitu(18) = buy.Customer_zip.PadLeft(7, " "c).Insert(3, "-") '配達先郵便番号-000-0000全角
                    jtyakujitu(19) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3).Replace(" ", "　") '配達先住所1-全角
                    If jtyakujitu(19).Length > 49 Then
                        jtyakujitu(19) = jtyakujitu(19).Substring(0, 49)
                    End If
                    jtyakujitu(20) = StrConv(buy.Customer_kana, VbStrConv.Narrow) '配達先氏名カナ-全角
                    If jtyakujitu(20).Length > 30 Then
                        jtyakujitu(20) = jtyakujitu(20).Substring(0, 30)
                    End If
                End If
            End If
        End If

        jtyakujitu(21) = "" '配達先郵便番号-半角
        jtyakujitu(22) = "" '配達先住所3-全角
        jtyakujitu(23) = "" '配達先住所4-全角
        jtyakujitu(24) = buydetail.syohin_id1
        jtyakujitu(25) = StrConv(buydetail.syohin_name1, VbStrConv.Wide) '商品名1-全角
        If jtyakujitu(25).Length > 50 Then
            jtyakujitu(25) = jtyakujitu(25).Substring(0, 50)
        End If
        jtyakujitu(26) = buydetail.syohin_id2
        jtyakujitu(27) = StrConv(buydetail.syohin_name2, VbStrConv.Wide) '商品名2-全角
        If jtyakujitu(27).Length > 50 Then
            jtyakujitu(27) = jtyakujitu(27).Substring(0, 50)
        End If
        jtyakujitu(28) = "" '商品名3-全角
        jtyakujitu(29) = "" '商品名4-全角
        ' The note column is filled only when j asks for it, widened and capped at 24 characters.
        If j.TekiyoPrint = True Then
            jtyakujitu(30) = StrConv(buydetail.tekiyo_cd, VbStrConv.Wide) '但し書き1（投函・置場所）-全角
            If jtyakujitu(30).Length > 24 Then
                jtyakujitu(30) = jtyakujitu(30).Substring(0, 24)
            End If
        Else
            jtyakujitu(30) = ""
        End If
        ' HaitatuNonPrint blanks the delivery date even when one is set. Otherwise a non-empty
        ' value must parse as a date.
        If j.HaitatuNonPrint = True Then
            jtyakujitu(31) = ""
        Else
            If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
                jtyakujitu(31) = ""
            Else
                jtyakujitu(31) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyy/MM/dd")
            End If
        End If
        ' kibo_jikan must be numeric when present; a non-numeric value throws from
        ' Convert.ToInt64, since no Try wraps it.
        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            jtyakujitu(32) = ""
        Else
            jtyakujitu(32) = buydetail.kibo_jikan
            Dim val As Int64 = Convert.ToInt64(jtyakujitu(32))
            ' Hour bands map to fixed codes. For example, 10 gives "0812", 13 gives "", 15 gives
            ' "1416", 19 gives "1820", 21 gives "1921", and 22 or more gives "".
            If val < 12 Then
                jtyakujitu(32) = "0812"
            ElseIf val < 14 Then
                jtyakujitu(32) = ""
            ElseIf val < 16 Then
                jtyakujitu(32) = "1416"
            ElseIf val < 18 Then
                jtyakujitu(32) = "1618"
            ElseIf val < 20 Then
                jtyakujitu(32) = "1820"
            ElseIf val < 22 Then
                jtyakujitu(32) = "1921"
            Else
                jtyakujitu(32) = ""
            End If
        End If
        ' Only slip type "2" carries a billed amount. Each of the three amounts that fails to
        ' convert counts as 0, e.g. "1000", "500", "abc" gives "1500". The tax column is fixed at
        ' "0".
        If sollatec_dentyp = "2" Then
            Dim s1 As Int64
            Dim s2 As Int64
            Dim s3 As Int64


            Try
                s1 = Convert.ToInt64(buydetail.Syohin_amount1)
            Catch ex As Exception
                s1 = 0
            End Try
            Try
                s2 = Convert.ToInt64(buydetail.Syohin_amount2)
            Catch ex As Exception
                s2 = 0
            End Try
            Try
                s3 = Convert.ToInt64(buydetail.Syohin_amount3)
            Catch ex As Exception
                s3 = 0
            End Try

            jtyakujitu(33) = (s1 + s2 + s3).ToString '請求金額
            jtyakujitu(34) = "0" '内消費税額
        Else
            jtyakujitu(33) = "" '請求金額
            jtyakujitu(34) = "" '内消費税額
        End If
        ' The remaining columns are fixed constants, and column 35 is always "0".
        jtyakujitu(35) = "0" '商品金額１（代引き）
        jtyakujitu(36) = "" '商品金額２
        jtyakujitu(37) = "" '商品金額３
        jtyakujitu(38) = "" '商品金額４
        jtyakujitu(39) = "" '商品金額５
        jtyakujitu(40) = "" '商品金額６
        jtyakujitu(41) = "" '商品金額７
        jtyakujitu(42) = "" '商品金額８
        jtyakujitu(43) = "" '商品金額９
        jtyakujitu(44) = "" '商品金額10
        jtyakujitu(45) = "" '商品数量1
        jtyakujitu(46) = "" '商品数量2
        jtyakujitu(47) = "" '商品数量3
        jtyakujitu(48) = "" '商品数量4
        jtyakujitu(49) = "" '商品数量5
        jtyakujitu(50) = "" '商品数量6
        jtyakujitu(51) = "" '商品数量7
        jtyakujitu(52) = "" '商品数量8
        jtyakujitu(53) = "" '商品数量9
        jtyakujitu(54) = "" '商品数量10
        jtyakujitu(55) = "" '荷物コード
        jtyakujitu(56) = "" '荷物数
        jtyakujitu(57) = "" 'パレット個数
        jtyakujitu(58) = "" 'チルド個数
        jtyakujitu(59) = "" 'クール個数
        jtyakujitu(60) = "" 'その他個数
        jtyakujitu(61) = "" '輸出結果コード
        jtyakujitu(62) = "" '請求先伝票印字１
        jtyakujitu(63) = "" '請求先伝票印字２
        jtyakujitu(64) = "" '請求先伝票印字３
        jtyakujitu(65) = "" '請求先伝票印字４

        ' sollateccnt must already be assigned before this runs; each call appends exactly one
        ' row.
        sollateccnt.Add(jtyakujitu)
    End Sub
#End Region

#Region "佐川用データ作成"
    ''' <summary>
    ''' Fills a 39-column row for one order line and appends it to sagawacnt. Text columns are split
    ''' or cut to 16 characters, product names to 32, and phones to 14.
    ''' </summary>
    Private Sub sagawa(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)
        Dim clrecord As cls.Cls_company
        Dim sollatec_dentyp As String = ""
        Dim sollatec_cool As String = ""
        Dim customername As String = ""
        Dim customeradd1 As String = ""
        Dim customeradd2 As String = ""
        Dim customertel As String = ""
        Dim customerfax As String = ""
        Dim customerbankname As String = ""
        Dim customerbankno As String = ""
        Dim customerzip As String = ""
        Dim achiname As String = ""
        ' Indices 0 to 38 are the output columns. Column 26 is the only one that can be left
        ' Nothing, when coolsoryo matches no case below.
        Dim jtyakujitu() As String = Array.CreateInstance(GetType(String), 39)
        clrecord = New cls.Cls_company()
        ' A failed company lookup returns without adding a row for this line.
        If clrecord.SearchKey(ClsGloval.gs_company) = False Then
            Return
        End If
        ' These fields are read without the Try fallback used for the other courier, so a Nothing
        ' zip throws at Trim, and a Nothing company name throws at the length checks below. A
        ' Nothing tel or fax becomes "".
        customername = clrecord.company_name
        customerzip = clrecord.company_zip.Trim
        customeradd1 = clrecord.company_add1
        customeradd2 = clrecord.company_add2
        customertel = If(clrecord.company_tel, "").Trim
        customerfax = If(clrecord.company_fax, "").Trim
        customerbankname = clrecord.company_bankaccount_name
        customerbankno = clrecord.company_bankaccount_no
        achiname = clrecord.daihyo_name
        clrecord.Dispose()
        ' The customer id is zero-padded to 7, as for the other courier.
        jtyakujitu(0) = buydetail.Customer_id.PadLeft(7, "0"c) '配達先コード-半角
        jtyakujitu(1) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow) '御客様電話番号-半角
        If jtyakujitu(1).Length > 14 Then
            jtyakujitu(1) = jtyakujitu(1).Substring(0, 14)
        End If
        ' Left padding puts spaces before a short zip before the hyphen is inserted, e.g. "12345"
        ' becomes "  1-2345".
        jtyakujitu(2) = buydetail.Customer_zip.PadLeft(7, " "c).Insert(3, "-") '御客様郵便番号-000-0000
        '受取人住所１６文字ごと
        Dim sollatecAdd As String = ""
        ' The joined address is cut into up to three 16-character pieces in columns 3 to 5, and
        ' anything past 48 characters is dropped. A 40-character address gives 16, 16 and 8
        ' characters.
        sollatecAdd = buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3
        If sollatecAdd.Length > 16 Then
            jtyakujitu(3) = sollatecAdd.Substring(0, 16)
        Else
            jtyakujitu(3) = sollatecAdd
        End If
        ' And binds tighter than Or, so this test amounts to length over 16. The inner check picks
        ' a full 16-character slice or the remainder.
        If sollatecAdd.Length > 16 And sollatecAdd.Length <= 32 Or sollatecAdd.Length > 32 Then
            If sollatecAdd.Length > 32 Then
                jtyakujitu(4) = sollatecAdd.Substring(16, 16)
            Else
                jtyakujitu(4) = sollatecAdd.Substring(16, sollatecAdd.Length - 16)
            End If
        Else
            jtyakujitu(4) = ""
        End If
        ' Same rule for the third piece: over 32 characters fills column 5, capped at 16.
        If sollatecAdd.Length > 32 And sollatecAdd.Length <= 48 Or sollatecAdd.Length > 48 Then
            If sollatecAdd.Length > 48 Then
                jtyakujitu(5) = sollatecAdd.Substring(32, 16)
            Else
                jtyakujitu(5) = sollatecAdd.Substring(32, sollatecAdd.Length - 32)
            End If
        Else
            jtyakujitu(5) = ""
        End If

        ' Without a second name, the main name is split over columns 6 and 7 in 16-character
        ' pieces, so characters past 32 are lost.
        If buydetail.Customer_name2 = Nothing OrElse buydetail.Customer_name2 = "" Then
            Dim sollatecNm As String = ""
            sollatecNm = ""
            sollatecNm = buydetail.Customer_name

            If sollatecNm.Length > 16 Then
                jtyakujitu(6) = sollatecNm.Substring(0, 16)
            Else
                jtyakujitu(6) = sollatecNm
            End If
            If sollatecNm.Length > 16 And sollatecNm.Length <= 32 Or sollatecNm.Length > 32 Then
                If sollatecNm.Length > 32 Then
                    jtyakujitu(7) = sollatecNm.Substring(16, 16)
                Else
                    jtyakujitu(7) = sollatecNm.Substring(16, sollatecNm.Length - 16)
                End If
            Else
                jtyakujitu(7) = ""
            End If

        Else
            ' With a second name, it goes to column 6 and the main name to column 7, each cut to
            ' 16 characters rather than split.
            jtyakujitu(6) = buydetail.Customer_name2
            If jtyakujitu(6).Length > 16 Then
                jtyakujitu(6) = jtyakujitu(6).Substring(0, 16)
            End If
            jtyakujitu(7) = buydetail.Customer_name
            If jtyakujitu(7).Length > 16 Then
                jtyakujitu(7) = jtyakujitu(7).Substring(0, 16)
            End If
        End If
        '伝票No-半角
        jtyakujitu(8) = ClsGloval.gs_company.Substring(ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buydetail.den_toroku_dt).ToString("yyMMdd") & buydetail.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c)
        jtyakujitu(9) = "" 'ご依頼人郵便番号
        ' Sender name is the company name, cut to 16 characters. Column 9 stays empty, so the
        ' sender zip is not sent.
        If customername.Length > 16 Then
            jtyakujitu(10) = customername.Substring(0, 16)
        Else
            jtyakujitu(10) = customername
        End If
        jtyakujitu(11) = StrConv(customertel, VbStrConv.Narrow) '電話番号-半角
        If jtyakujitu(11).Length > 14 Then
            jtyakujitu(11) = jtyakujitu(11).Substring(0, 14)
        End If
        ' Three cases for columns 12 to 17. A matching customer with company printing takes the
        ' company's own phone, zip, address and name. A matching customer with printing off leaves
        ' them blank. Any other case takes the buy header's customer.
        If buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then

            jtyakujitu(12) = StrConv(customertel, VbStrConv.Narrow) '電話番号-半角
            If jtyakujitu(12).Length > 14 Then
                jtyakujitu(12) = jtyakujitu(12).Substring(0, 14)
            End If
            ' This zip is right-padded, so a short zip keeps its leading digits: "12345" becomes
            ' "123-45  ", unlike the left padding in column 2.
            jtyakujitu(13) = customerzip.PadRight(7, " "c).Insert(3, "-")
            Dim sollatecAddress As String = ""
            sollatecAddress = customeradd1 & customeradd2
            If sollatecAddress.Length > 16 Then
                jtyakujitu(14) = sollatecAddress.Substring(0, 16)
            Else
                jtyakujitu(14) = sollatecAddress
            End If
            If sollatecAddress.Length > 16 And sollatecAddress.Length <= 32 Or sollatecAddress.Length > 32 Then
                If sollatecAddress.Length > 32 Then
                    jtyakujitu(15) = sollatecAddress.Substring(16, 16)
                Else
                    jtyakujitu(15) = sollatecAddress.Substring(16, sollatecAddress.Length - 16)
                End If
            Else
                jtyakujitu(15) = ""
            End If

            If customername.Length > 16 Then
                jtyakujitu(16) = customername.Substring(0, 16)
            Else
                jtyakujitu(16) = customername
            End If
            If customername.Length > 16 And customername.Length <= 32 Or customername.Length > 32 Then
                If customername.Length > 32 Then
                    jtyakujitu(17) = customername.Substring(16, 16)
                Else
                    jtyakujitu(17) = customername.Substring(16, customername.Length - 16)
                End If
            Else
                jtyakujitu(17) = ""
            End If

        ElseIf buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            ' Every column from 12 to 17 ends up empty here, whichever way the length checks go.
            jtyakujitu(12) = ""
            jtyakujitu(12) = ""
            jtyakujitu(13) = ""
            Dim sollatecAddress As String = ""
            sollatecAddress = ""
            If sollatecAddress.Length > 16 Then
                jtyakujitu(14) = ""
            Else
                jtyakujitu(14) = ""
            End If
            If sollatecAddress.Length > 32 Then
                jtyakujitu(15) = ""
            Else
                jtyakujitu(15) = ""
            End If
            If customername.Length > 16 Then
                jtyakujitu(16) = ""
            Else
                jtyakujitu(16) = ""
            End If
            If customername.Length > 32 Then
                jtyakujitu(17) = ""
            Else
                jtyakujitu(17) = ""
            End If
        Else
            ' Ship-to data comes from the buy header. The address is split into two 16-character
            ' pieces, so characters past 32 are dropped.
            jtyakujitu(12) = StrConv(buy.Customer_tel, VbStrConv.Narrow) '電話番号-半角
            If jtyakujitu(12).Length > 14 Then
                jtyakujitu(12) = jtyakujitu(12).Substring(0, 14)
            End If
            jtyakujitu(13) = buy.Customer_zip.PadRight(7, " "c).Insert(3, "-")
            Dim sollatecAddress As String = ""
            sollatecAddress = buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3
            If sollatecAddress.Length > 16 Then
                jtyakujitu(14) = sollatecAddress.Substring(0, 16)
            Else
                jtyakujitu(14) = sollatecAddress
            End If
            If sollatecAddress.Length > 16 And sollatecAddress.Length <= 32 Or sollatecAddress.Length > 32 Then
                If sollatecAddress.Length > 32 Then
                    jtyakujitu(15) = sollatecAddress.Substring(16, 16)
                Else
                    jtyakujitu(15) = sollatecAddress.Substring(16, sollatecAddress.Length - 16)
                End If
            Else
                jtyakujitu(15) = ""
            End If

            ' Same name rule as the customer: split the main name when there is no second name,
            ' otherwise second name then main name, each cut to 16.
            If buy.Customer_name2 = Nothing OrElse buy.Customer_name2 = "" Then

                Dim sollatecName As String = ""
                sollatecName = ""
                sollatecName = buy.Customer_name
                If sollatecName.Length > 16 Then
                    jtyakujitu(16) = sollatecName.Substring(0, 16)
                Else
                    jtyakujitu(16) = sollatecName
                End If
                If sollatecName.Length > 16 And sollatecName.Length <= 32 Or sollatecName.Length > 32 Then
                    If sollatecName.Length > 32 Then
                        jtyakujitu(17) = sollatecName.Substring(16, 16)
                    Else
                        jtyakujitu(17) = sollatecName.Substring(16, sollatecName.Length - 16)
                    End If
                Else
                    jtyakujitu(17) = ""
                End If
            Else
                jtyakujitu(16) = buy.Customer_name2
                If jtyakujitu(16).Length > 16 Then
                    jtyakujitu(16) = jtyakujitu(16).Substring(0, 16)
                End If
                jtyakujitu(17) = buy.Customer_name
                If jtyakujitu(17).Length > 16 Then
                    jtyakujitu(17) = jtyakujitu(17).Substring(0, 16)
                End If
            End If
        End If
        jtyakujitu(18) = ""
        ' Product names are copied without width conversion and cut to 32 characters.
        jtyakujitu(19) = buydetail.syohin_name1
        If jtyakujitu(19).Length > 32 Then
            jtyakujitu(19) = jtyakujitu(19).Substring(0, 32)
        End If
        jtyakujitu(20) = buydetail.syohin_name2
        If jtyakujitu(20).Length > 32 Then
            jtyakujitu(20) = jtyakujitu(20).Substring(0, 32)
        End If
        jtyakujitu(21) = buydetail.syohin_name3
        If jtyakujitu(21).Length > 32 Then
            jtyakujitu(21) = jtyakujitu(21).Substring(0, 32)
        End If
        jtyakujitu(22) = ""
        jtyakujitu(23) = ""
        jtyakujitu(24) = ""
        jtyakujitu(25) = ""
        ' coolsoryo "0", "1" and "2" map to "001", "002" and "003". With no Case Else, any other
        ' value leaves column 26 as Nothing.
        Select Case buydetail.coolsoryo
            Case "0"
                jtyakujitu(26) = "001"
            Case "1"
                jtyakujitu(26) = "002"
            Case "2"
                jtyakujitu(26) = "003"
        End Select
        ' This courier takes the delivery date without separators (yyyyMMdd); a non-empty value
        ' must parse as a date.
        If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
            jtyakujitu(27) = ""
        Else
            jtyakujitu(27) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyyMMdd") '配達希望日
        End If
        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            jtyakujitu(28) = ""
        Else
            jtyakujitu(28) = buydetail.kibo_jikan
            ' Hour bands give codes: 10 gives "01", 13 gives "12", 15 gives "14", 17 gives "16",
            ' 18 to 20 give "04", and 21 or more gives "". A non-numeric value throws here.
            Dim val As Int64 = Convert.ToInt64(jtyakujitu(28))
            If val < 12 Then
                jtyakujitu(28) = "01"
            ElseIf val < 14 Then
                jtyakujitu(28) = "12"
            ElseIf val < 16 Then
                jtyakujitu(28) = "14"
            ElseIf val < 18 Then
                jtyakujitu(28) = "16"
            ElseIf val < 21 Then
                jtyakujitu(28) = "04"
            Else
                jtyakujitu(28) = ""
            End If
        End If
        jtyakujitu(29) = "" '配達指定時限２
        ' Unlike the other courier, the billed amount always includes the shipping charge. Each
        ' value that fails to convert counts as 0, so "1000", "500", "" and "300" give "1800".
        Dim s1 As Int64
        Dim s2 As Int64
        Dim s3 As Int64
        Dim s4 As Int64


        Try
            s1 = Convert.ToInt64(buydetail.Syohin_amount1)
        Catch ex As Exception
            s1 = 0
        End Try
        Try
            s2 = Convert.ToInt64(buydetail.Syohin_amount2)
        Catch ex As Exception
            s2 = 0
        End Try
        Try
            s3 = Convert.ToInt64(buydetail.Syohin_amount3)
        Catch ex As Exception
            s3 = 0
        End Try
        Try
            s4 = Convert.ToInt64(buydetail.Soryo)
        Catch ex As Exception
            s4 = 0
        End Try

        jtyakujitu(30) = (s1 + s2 + s3 + s4).ToString '請求金額
        jtyakujitu(31) = "0"
        jtyakujitu(32) = "0"
        jtyakujitu(33) = "" '記事欄1
        jtyakujitu(34) = "" '記事欄2
        jtyakujitu(35) = "" '記事欄3
        jtyakujitu(36) = "0" '記事欄4
        jtyakujitu(37) = "" '記事欄5
        ' Slip type "803" sets column 38 to "1"; every other type, including Nothing, gives "2".
        If buydetail.dentype = "803" Then
            jtyakujitu(38) = "1"
        Else
            jtyakujitu(38) = "2"
        End If
        ' Each call appends one 39-column row; sagawacnt must already be assigned or this line
        ' throws.
        sagawacnt.Add(jtyakujitu)
    End Sub
#End Region


End Class
