' Turns one order header (buy) and one order line (buydetail) into a fixed-position array of
' string fields for a shipping slip, then appends it to the shared list sollateccnt or sagawacnt;
' the list is chosen by which of the two builders is called. Both builders first load the current
' company record from the company code held in mod_Variable.ClsGloval. If that lookup fails, they
' return without adding anything. Each field is cut to a fixed width, and the two builders differ
' in widths, date formats and time-slot codes. The form also exposes that global object through
' cls.If_plugin, and moves focus to the customer-type group box when Enter is pressed.
Option Strict On
Option Explicit On

Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Builds one record of 66 fields for the sollatec list. The slip control number in sbuf(2) is
    ''' the last character of the company code, then the slip registration date as yyMMdd, then
    ''' Denno zero-padded to 6, then row_no zero-padded to 2. For example, company code ending in
    ''' "3", Denno "42" and row_no "1" give "3", six date digits, "000042", "01": 15 characters when
    ''' Denno and row_no fit their widths.
    ''' </summary>
    Private Sub sollatec(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)
        Dim sysymd As String = ""
        Dim dentyp As String = ""
        Dim company_name As String = ""
        Dim company_add1 As String = ""
        Dim company_tel As String = ""
        Dim company_fax As String = ""
        Dim company_add2 As String = ""
        Dim company_bankaccount_name As String = ""
        Dim company_bankaccount_no As String = ""
        Dim company_zip As String = ""
        Dim daihyo_name As String = ""

        ' Index 0 is never assigned, so the fields sit at indices 1 to 66 and element 0 stays
        ' Nothing.
        Dim sbuf(66) As String

        Dim cmp As New cls.Cls_company
        ' If no company row matches the global company code, the method returns before anything is
        ' added to sollateccnt, so this order line gets no record.
        Dim ret As Boolean = cmp.SearchKey(mod_Variable.ClsGloval.gs_company)
        If ret = False Then
            Exit Sub
        End If
        '事業所名取得
        company_name = cmp.company_name
        company_zip = cmp.company_zip
        '住所１取得
        company_add1 = cmp.company_add1
        '住所２取得
        company_add2 = cmp.company_add2
        '事業所ＴＥＬ
        company_tel = cmp.company_tel
        '事業所ＦＡＸ
        company_fax = cmp.company_fax
        '銀行振込口座名
        company_bankaccount_name = cmp.company_bankaccount_name
        '銀行振込口座番号
        company_bankaccount_no = cmp.company_bankaccount_no
        '代表者取得
        daihyo_name = cmp.daihyo_name
        cmp.Dispose()

        ' Both values come from the "outside" section of the ini file. dentyp later decides
        ' whether the cash-on-delivery amount is filled, and the value read into sysymd is written
        ' as the cool-type field.
        cmn.cmnModule.GetIniFile("outside", "sollatec_dentyp", dentyp)

        cmn.cmnModule.GetIniFile("outside", "sollatec_cool", sysymd)

        '出荷予定日
        If buydetail.kibo_hi = Nothing OrElse buydetail.kibo_hi = "" Then
            ' With no requested ship date, the slip uses today's date. A non-empty value that is
            ' not a date makes Convert.ToDateTime throw.
            sbuf(1) = Date.Today.Date.ToString("yyyy/MM/dd")
        Else
            sbuf(1) = Convert.ToDateTime(buydetail.kibo_hi).ToString("yyyy/MM/dd")
        End If

        '伝票管理番号
        sbuf(2) = mod_Variable.ClsGloval.gs_company.Substring(mod_Variable.ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buydetail.den_toroku_dt).ToString("yyMMdd") & buydetail.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c)
        '電伝型
        sbuf(3) = dentyp
        'クール区分
        sbuf(4) = sysymd
        '顧客コード
        sbuf(5) = buydetail.Customer_id.PadLeft(7, "0"c)
        '顧客電話番号
        sbuf(6) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow)
        ' The phone number is converted to half-width before the 13-character cut, so the limit
        ' counts narrow characters.
        If sbuf(6).Length > 13 Then
            sbuf(6) = sbuf(6).Substring(0, 13)
        End If
        '郵便局他コード
        sbuf(7) = ""
        '顧客名
        sbuf(8) = StrConv(buydetail.Customer_name, VbStrConv.Wide)
        ' Len returns 0 for Nothing, but Substring and StrConv still expect a real string when the
        ' name is longer.
        If Len(sbuf(8)) > 30 Then
            sbuf(8) = sbuf(8).Substring(0, 30)
        End If
        '顧客郵便番号
        sbuf(9) = buydetail.Customer_zip.PadLeft(7, " "c).Insert(3, "-")
        '顧客住所
        sbuf(10) = (buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3).Replace(" ", "　")
        ' Half-width spaces become full-width ones before the 49-character cut, so address parts
        ' of mixed width stay in one width.
        If sbuf(10).Length > 49 Then
            sbuf(10) = sbuf(10).Substring(0, 49)
        End If
        '顧客名２
        sbuf(11) = StrConv(buydetail.Customer_name2, VbStrConv.Wide)
        If sbuf(11).Length > 50 Then
            sbuf(11) = sbuf(11).Substring(0, 50)
        End If
        sbuf(12) = ""
        '顧客名カナ
        sbuf(13) = StrConv(buydetail.Customer_kana, VbStrConv.Wide)
        If sbuf(13).Length > 50 Then
            sbuf(13) = sbuf(13).Substring(0, 50)
        End If
        '敬称１
        Select Case buydetail.keisyo
            ' Honorific codes "001", "002" and "003" map to fixed titles. Any other code,
            ' including empty, leaves the title blank.
            Case "001"
                sbuf(14) = "様"
            Case "002"
                sbuf(14) = "御中"
            Case "003"
                sbuf(14) = "先生"
            Case Else
                sbuf(14) = ""
        End Select

        '依頼主コード
        sbuf(15) = buy.Customer_id.PadLeft(7, "0"c)
        '依頼主電話番号
        sbuf(16) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
        ' Requester fields follow the same rules as the recipient ones, except that the name is
        ' not width-converted and the kana is narrowed and cut to 30.
        If sbuf(16).Length > 13 Then
            sbuf(16) = sbuf(16).Substring(0, 13)
        End If
        '依頼主郵便局コード
        sbuf(17) = ""
        '依頼主名
        sbuf(18) = buy.Customer_name
        If sbuf(18).Length > 30 Then
            sbuf(18) = sbuf(18).Substring(0, 30)
        End If
        '依頼主郵便番号
        sbuf(19) = buy.Customer_zip.PadLeft(7, " "c).Insert(3, "-")
        '依頼主住所
        sbuf(20) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3).Replace(" ", "　")
        If sbuf(20).Length > 49 Then
            sbuf(20) = sbuf(20).Substring(0, 49)
        End If
        '依頼主名カナ
        sbuf(21) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
        If sbuf(21).Length > 30 Then
            sbuf(21) = sbuf(21).Substring(0, 30)
        End If

        '依頼主名２
        sbuf(22) = ""
        ' Fields 22 to 24 are always blank.
        sbuf(23) = ""
        sbuf(24) = ""
        '品名または記事1
        sbuf(25) = buydetail.syohin_id1
        '品名または記事2
        sbuf(26) = StrConv(buydetail.syohin_name1, VbStrConv.Wide)
        ' Product names are widened to full-width and cut to 50 characters. The product ids in 25
        ' and 27 are copied unchanged.
        If sbuf(26).Length > 50 Then
            sbuf(26) = sbuf(26).Substring(0, 50)
        End If
        '品名または記事3
        sbuf(27) = buydetail.syohin_id2
        '品名または記事4
        sbuf(28) = StrConv(buydetail.syohin_name2, VbStrConv.Wide)
        If sbuf(28).Length > 50 Then
            sbuf(28) = sbuf(28).Substring(0, 50)
        End If
        '品名または記事空
        sbuf(29) = ""
        '品名または記事空
        sbuf(30) = ""
        '摘要
        sbuf(31) = StrConv(buydetail.tekiyo_cd, VbStrConv.Wide)
        ' The remark code is widened and limited to 24 characters.
        If sbuf(31).Length > 24 Then
            sbuf(31) = sbuf(31).Substring(0, 24)
        End If
        '配達希望日
        If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
            ' An empty delivery date stays blank. Otherwise it is written as yyyy/MM/dd.
            sbuf(32) = ""
        Else
            sbuf(32) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyy/MM/dd")
        End If
        '配達時間帯
        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            sbuf(33) = ""
        Else
            sbuf(33) = buydetail.kibo_jikan
            Dim kibo_Jkan As Int64
            ' The requested time must be a whole number. Text such as "13:00" makes
            ' Convert.ToInt64 throw, and nothing is added to the list for this line.
            kibo_Jkan = Convert.ToInt64(sbuf(33))
            ' The hour picks the first band whose upper bound it is below. For example, 13 gives
            ' "1214" and 19 gives "1820". Hours below 12, including 0, give "0812", and hours of
            ' 22 or more give blank.
            If kibo_Jkan < 12 Then
                sbuf(33) = "0812"
            ElseIf kibo_Jkan < 14 Then
                sbuf(33) = "1214"
            ElseIf kibo_Jkan < 16 Then
                sbuf(33) = "1416"
            ElseIf kibo_Jkan < 18 Then
                sbuf(33) = "1618"
            ElseIf kibo_Jkan < 20 Then
                sbuf(33) = "1820"
            ElseIf kibo_Jkan < 22 Then
                sbuf(33) = "2021"
            Else
                sbuf(33) = ""
            End If
        End If

        '代引金額
        If dentyp = "2" Then
            ' The cash-on-delivery amount is filled only when the ini delivery type is "2". For
            ' any other type, fields 34 and 35 stay blank.
            Dim suryo1 As Int64
            Dim suryo2 As Int64
            Dim suryo3 As Int64
            Try
                ' Each amount that cannot be parsed counts as 0, so a bad quantity lowers the
                ' total instead of stopping the record. An empty string throws and is caught, and
                ' Nothing converts to 0. For example, "1000", "abc" and "" sum to 1000.
                suryo1 = Convert.ToInt64(buydetail.Syohin_amount1)
            Catch ex As Exception
                suryo1 = 0
            End Try

            Try
                suryo2 = Convert.ToInt64(buydetail.Syohin_amount2)
            Catch ex As Exception
                suryo2 = 0
            End Try

            Try
                suryo3 = Convert.ToInt64(buydetail.Syohin_amount3)
            Catch ex As Exception
                suryo3 = 0
            End Try

            sbuf(34) = (suryo1 + suryo2 + suryo3).ToString
            sbuf(35) = "0"
        Else
            sbuf(34) = ""
            sbuf(35) = ""
        End If
        ' Fields 36 onward are constant: "0" in 36 and blanks through 66.
        sbuf(36) = "0"
        sbuf(37) = ""
        '空白
        sbuf(38) = ""
        '空白
        sbuf(39) = ""
        '空白
        sbuf(40) = ""
        '空白
        sbuf(41) = ""
        '空白
        sbuf(42) = ""
        '空白
        sbuf(43) = ""
        '空白
        sbuf(44) = ""
        '空白
        sbuf(45) = ""
        '空白
        sbuf(46) = ""
        '空白
        sbuf(47) = ""
        '空白
        sbuf(48) = ""
        '空白
        sbuf(49) = ""
        '空白
        sbuf(50) = ""
        '空白
        sbuf(51) = ""
        '空白
        sbuf(52) = ""
        '空白
        sbuf(53) = ""
        '空白
        sbuf(54) = ""
        '空白
        sbuf(55) = ""
        '空白
        sbuf(56) = ""
        '空白
        sbuf(57) = ""
        '空白
        sbuf(58) = ""
        '空白
        sbuf(59) = ""
        '空白
        sbuf(60) = ""
        '空白
        sbuf(61) = ""
        '空白
        sbuf(62) = ""
        '空白
        sbuf(63) = ""
        '空白
        sbuf(64) = ""
        '空白
        sbuf(65) = ""
        '空白
        sbuf(66) = ""

        ' The array itself is added to the list, one entry per call, in call order.
        sollateccnt.Add(sbuf)

    End Sub
    ''' <summary>
    ''' Builds one record of 39 fields for the sagawa list. It uses the same company lookup, early
    ''' return and slip control number as sollatec, but with 16-character address and name blocks
    ''' and a total that includes the shipping fee.
    ''' </summary>
    Private Sub sagawa(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)
        Dim sysymd As String = ""
        Dim dentyp As String = ""
        Dim company_name As String = ""
        Dim company_add1 As String = ""
        Dim company_tel As String = ""
        Dim company_fax As String = ""
        Dim company_add2 As String = ""
        Dim company_bankaccount_name As String = ""
        Dim company_bankaccount_no As String = ""
        Dim company_zip As String = ""
        Dim daihyo_name As String = ""
        Dim shrName1 As String = ""
        Dim stxt As String = ""
        Dim shrName2 As String = ""
        Dim shrAdd As String = ""

        ' Fields occupy indices 1 to 39, and index 0 stays Nothing.
        Dim sbuf(39) As String

        Dim cmp As New cls.Cls_company
        Dim ret As Boolean = cmp.SearchKey(mod_Variable.ClsGloval.gs_company)
        If ret = False Then
            Exit Sub
        End If
        '事業所名取得
        company_name = cmp.company_name
        company_zip = cmp.company_zip
        '住所１取得
        company_add1 = cmp.company_add1
        '住所２取得
        company_add2 = cmp.company_add2
        '事業所ＴＥＬ
        company_tel = cmp.company_tel
        '事業所ＦＡＸ
        company_fax = cmp.company_fax
        '銀行振込口座名
        company_bankaccount_name = cmp.company_bankaccount_name
        '銀行振込口座番号
        company_bankaccount_no = cmp.company_bankaccount_no
        '代表者取得
        daihyo_name = cmp.daihyo_name
        cmp.Dispose()

        '顧客コード
        sbuf(1) = buydetail.Customer_id.PadLeft(7, "0"c)
        '顧客電話番号
        sbuf(2) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow)
        ' Phone numbers here allow 14 half-width characters, not 13.
        If sbuf(2).Length > 14 Then
            sbuf(2) = sbuf(2).Substring(0, 14)
        End If
        '顧客郵便番号
        sbuf(3) = buydetail.Customer_zip.PadLeft(7, " "c).Insert(3, "-")
        '顧客住所1
        stxt = ""
        stxt = buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3
        ' The joined address is split into three 16-character blocks by Mid. Mid returns an empty
        ' string once the start is past the end, and anything beyond 48 characters is dropped. For
        ' example, a 40-character address fills 1–16, 17–32 and 33–40.
        sbuf(4) = Mid(stxt, 1, 16)
        '顧客住所2
        sbuf(5) = Mid(stxt, 17, 16)
        '顧客住所3
        sbuf(6) = Mid(stxt, 33, 16)

        ' Without a second name, the main name spills across both name fields in 16-character
        ' pieces. With one, the second name goes first and the main name second, and each is cut
        ' to 16 characters, so text past 16 is lost.
        If buydetail.Customer_name2 = Nothing OrElse buydetail.Customer_name2 = "" Then
            '顧客名1
            shrName1 = ""
            shrName1 = buydetail.Customer_name
            sbuf(7) = Mid(shrName1, 1, 16)
            '顧客名2
            sbuf(8) = Mid(shrName1, 17, 16)
        Else
            sbuf(7) = buydetail.Customer_name2
            If sbuf(7).Length > 16 Then
                sbuf(7) = sbuf(7).Substring(0, 16)
            End If
            sbuf(8) = buydetail.Customer_name
            If sbuf(8).Length > 16 Then
                sbuf(8) = sbuf(8).Substring(0, 16)
            End If
        End If

        '伝票管理番号
        sbuf(9) = mod_Variable.ClsGloval.gs_company.Substring(mod_Variable.ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buydetail.den_toroku_dt).ToString("yyMMdd") & buydetail.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c)
        ' Field 10 is blank. The sender-company name and phone in 11 and 12 are always taken from
        ' the company record, whatever the requester branch below chooses.
        sbuf(10) = ""
        '事業所名1
        sbuf(11) = Mid(company_name, 1, 16)
        '事業所電話番号
        sbuf(12) = StrConv(company_tel, VbStrConv.Narrow)
        If sbuf(12).Length > 14 Then
            sbuf(12) = sbuf(12).Substring(0, 14)
        End If

        ' The requester block depends on two things: whether the order was placed by the recipient
        ' themself, and the takuhai print setting. The same customer with TakuhaiPrint prints the
        ' company as requester. The same customer with NonPrint leaves the block blank. Any other
        ' case prints the ordering customer. And evaluates both comparisons on every call.
        If buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            '依頼主電話番号
            sbuf(13) = StrConv(company_tel, VbStrConv.Narrow)
            If sbuf(13).Length > 14 Then
                sbuf(13) = sbuf(13).Substring(0, 14)
            End If
            '依頼主郵便番号
            sbuf(14) = company_zip.PadRight(7, " "c).Insert(3, "-")
            '依頼主住所
            shrAdd = ""
            ' The company zip is padded on the right, not the left, so a short zip keeps its
            ' digits in front of the hyphen.
            shrAdd = company_add1 & company_add2
            '依頼主住所1
            sbuf(15) = Mid(shrAdd, 1, 16)
            '依頼主住所2
            sbuf(16) = Mid(shrAdd, 17, 16)
            '依頼主名1
            sbuf(17) = Mid(company_name, 1, 16)
            '依頼主名2
            sbuf(18) = Mid(company_name, 17, 16)
        ElseIf buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            '依頼主電話番号
            sbuf(13) = ""
            '依頼主電話番号
            sbuf(13) = ""
            '依頼主郵便番号
            sbuf(14) = ""
            '依頼主住所
            shrAdd = ""
            ' In this branch all requester fields are blank.
            shrAdd = ""
            '依頼主住所1
            sbuf(15) = ""
            '依頼主住所2
            sbuf(16) = ""
            '依頼主名1
            sbuf(17) = ""
            '依頼主名2
            sbuf(18) = ""
        Else
            '依頼主電話番号
            sbuf(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
            If sbuf(13).Length > 14 Then
                sbuf(13) = sbuf(13).Substring(0, 14)
            End If
            '依頼主郵便番号
            sbuf(14) = buy.Customer_zip.PadRight(7, " "c).Insert(3, "-")
            '依頼主住所
            shrAdd = ""
            ' The requester address uses the same three-block split as the recipient address, but
            ' only two blocks (32 characters) are written.
            shrAdd = buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3
            '依頼主住所1
            sbuf(15) = Mid(shrAdd, 1, 16)
            '依頼主住所2
            sbuf(16) = Mid(shrAdd, 17, 16)

            ' Requester names follow the same spill-or-split rule as recipient names.
            If buy.Customer_name2 = Nothing OrElse buy.Customer_name2 = "" Then
                '依頼主名1
                shrName2 = ""
                shrName2 = buy.Customer_name
                sbuf(17) = Mid(shrName2, 1, 16)
                '依頼主名2
                sbuf(18) = Mid(shrName2, 17, 16)
            Else
                sbuf(17) = buy.Customer_name2
                If sbuf(17).Length > 16 Then
                    sbuf(17) = sbuf(17).Substring(0, 16)
                End If
                sbuf(18) = buy.Customer_name
                If sbuf(18).Length > 16 Then
                    sbuf(18) = sbuf(18).Substring(0, 16)
                End If
            End If
        End If

        '品名または記事
        sbuf(19) = ""

        ' Product names are copied without width conversion and cut to 32 characters. Field 19
        ' stays blank.
        sbuf(20) = buydetail.syohin_name1
        If sbuf(20).Length > 32 Then
            sbuf(20) = sbuf(20).Substring(0, 32)
        End If

        sbuf(21) = buydetail.syohin_name2
        If sbuf(21).Length > 32 Then
            sbuf(21) = sbuf(21).Substring(0, 32)
        End If

        sbuf(22) = buydetail.syohin_name3
        If sbuf(22).Length > 32 Then
            sbuf(22) = sbuf(22).Substring(0, 32)
        End If

        '空白
        sbuf(23) = ""
        '空白
        sbuf(24) = ""
        '空白
        sbuf(25) = ""
        '空白
        sbuf(26) = ""

        Dim suryo1 As Int64
        Dim suryo2 As Int64
        Dim suryo3 As Int64
        Dim ryo As Int64

        ' Cool codes "0", "1" and "2" map to "001", "002" and "003". Any other value leaves field
        ' 27 as Nothing, not an empty string.
        Select Case buydetail.coolsoryo
            Case "0"
                sbuf(27) = "001"
            Case "1"
                sbuf(27) = "002"
            Case "2"
                sbuf(27) = "003"
        End Select

        If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
            sbuf(28) = ""
        Else
            ' Unlike sollatec, the delivery date is written as yyyyMMdd with no separators.
            sbuf(28) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyyMMdd")
        End If

        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            sbuf(29) = ""
        Else
            sbuf(29) = buydetail.kibo_jikan
            Dim kibo_Jkan As Int64
            kibo_Jkan = Convert.ToInt64(sbuf(29))
            ' The same hour bands are mapped to two-digit codes, with one wider band. For example,
            ' 13 gives "12" and 18–20 give "04". Hours of 21 or more give blank.
            If kibo_Jkan < 12 Then
                sbuf(29) = "01"
            ElseIf kibo_Jkan < 14 Then
                sbuf(29) = "12"
            ElseIf kibo_Jkan < 16 Then
                sbuf(29) = "14"
            ElseIf kibo_Jkan < 18 Then
                sbuf(29) = "16"
            ElseIf kibo_Jkan < 21 Then
                sbuf(29) = "04"
            Else
                sbuf(29) = ""
            End If
        End If

        sbuf(30) = ""

        ' The amounts are always summed here, with no delivery-type check, and each unparsable
        ' value counts as 0.
        Try
            suryo1 = Convert.ToInt64(buydetail.Syohin_amount1)
        Catch ex As Exception
            suryo1 = 0
        End Try

        Try
            suryo2 = Convert.ToInt64(buydetail.Syohin_amount2)
        Catch ex As Exception
            suryo2 = 0
        End Try

        Try
            suryo3 = Convert.ToInt64(buydetail.Syohin_amount3)
        Catch ex As Exception
            suryo3 = 0
        End Try

        Try
            ' The shipping fee is parsed the same way and added to the total. For example, amounts
            ' "500", "" and "300" with fee "700" give "1500".
            ryo = Convert.ToInt64(buydetail.Soryo)
        Catch ex As Exception
            ryo = 0
        End Try

        sbuf(31) = (suryo1 + suryo2 + suryo3 + ryo).ToString

        ' Fields 32 to 38 are constant placeholders: "0" in 32, 33 and 37, blanks elsewhere.
        sbuf(32) = "0"
        sbuf(33) = "0"
        sbuf(34) = ""
        sbuf(35) = ""
        sbuf(36) = ""
        sbuf(37) = "0"
        sbuf(38) = ""

        ' Slip type "803" gives "1" in the last field, and every other type, including empty,
        ' gives "2".
        If buydetail.dentype = "803" Then
            sbuf(39) = "1"
        Else
            sbuf(39) = "2"
        End If

        ' One array is appended per order line.
        sagawacnt.Add(sbuf)

    End Sub

    ''' <summary>
    ''' Hands the shared global settings object to the plugin host.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return mod_Variable.ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the shared global object that both slip builders read the company code from. A
    ''' value of any other type makes CType throw InvalidCastException.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        mod_Variable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' Enter in the date picker moves focus to the customer-type group box and does not mark the
    ''' key handled.
    ''' </summary>
    Private Sub dtp_e_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_e.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            gb_custkbn.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter in this masked text box moves focus to the same group box.
    ''' </summary>
    Private Sub mtb_me_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles mtb_me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            gb_custkbn.Select()
        End If

    End Sub

End Class
