Imports cls
Imports cmn

Partial Public Class frm_denprint

    ''' Builds one 49-field label row (indexes 0 to 48) from an order header and one detail line,
    ''' and appends it to yupackcnt. yupackcnt must already exist. If the company record is not
    ''' found, no row is added.
    ''' </summary>
    Private Sub yupack(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)

        Dim hinsyu As String = ""
        Dim yupack As String = ""
        Dim company_name As String = ""
        Dim company_add1 As String = ""
        Dim company_add2 As String = ""
        Dim company_tel As String = ""
        Dim company_fax As String = ""
        Dim company_bankaccount_name As String = ""
        Dim company_bankaccount_no As String = ""
        Dim company_zip As String = ""
        Dim daihyo As String = ""
        ' A new array is made on every call, so each row added to yupackcnt keeps its own values.
        Dim yupackary(48) As String
        Dim syohinprice1 As Long
        Dim syohinprice2 As Long
        Dim syohinprice3 As Long

        cmn.cmnModule.GetIniFile("outside", "yupack_dentyp", yupack)

        Dim clsCompany As New cls.Cls_company
        ' With no company record the sender fields could not be filled, so the whole row is
        ' skipped.
        If Not clsCompany.SearchKey(ClsGloval.gs_company) Then
            Exit Sub
        End If
        Try
            ' Trim on a missing value throws, and the Catch turns that into an empty string. The
            ' same applies to each field below.
            company_name = clsCompany.company_name.Trim()
        Catch ex As Exception
            company_name = ""
        End Try
        Try
            company_zip = clsCompany.company_zip.Trim()
        Catch ex As Exception
            company_zip = ""
        End Try
        Try
            company_add1 = clsCompany.company_add1.Trim()
        Catch ex As Exception
            company_add1 = ""
        End Try
        Try
            company_add2 = clsCompany.company_add2.Trim()
        Catch ex As Exception
            company_add2 = ""
        End Try

        Try
            company_tel = clsCompany.company_tel.Trim()
        Catch ex As Exception
            company_tel = ""
        End Try
        Try
            company_fax = clsCompany.company_fax.Trim()
        Catch ex As Exception
            company_fax = ""
        End Try
        Try
            company_bankaccount_name = clsCompany.company_bankaccount_name
        Catch ex As Exception
            company_bankaccount_name = ""
        End Try
        Try
            company_bankaccount_no = clsCompany.company_bankaccount_no
        Catch ex As Exception
            company_bankaccount_no = ""
        End Try

        Try
            daihyo = clsCompany.daihyo_name.Trim()
        Catch ex As Exception
            daihyo = ""
        End Try

        ' All company values are copied into locals above, so the object can be released before
        ' the row is built.
        clsCompany.Dispose()

        ' Pads to 7 with spaces, then inserts a hyphen after the third character. For example,
        ' "1234567" becomes "123-4567" and "12345" becomes "  1-2345". Longer values are not cut,
        ' and a null zip throws.
        yupackary(0) = buydetail.Customer_zip.PadLeft(7, " ").Insert(3, "-")
        ' Half-width spaces are widened to full-width so the joined address stays full-width.
        yupackary(1) = (buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3 & buydetail.Customer_name2).Replace(" ", "　")
        yupackary(2) = StrConv(buydetail.Customer_name, VbStrConv.Wide)
        yupackary(3) = StrConv(buydetail.Customer_kana, VbStrConv.Narrow)

        ' "001" and "003" both map to "1", "002" maps to "3", and any other value maps to "9". The
        ' sender block repeats this mapping.
        If buydetail.keisyo = "001" Then
            yupackary(4) = "1"
        ElseIf buydetail.keisyo = "002" Then
            yupackary(4) = "3"
        ElseIf buydetail.keisyo = "003" Then
            yupackary(4) = "1"
        Else
            yupackary(4) = "9"
        End If
        yupackary(5) = StrConv(buydetail.Customer_tel, VbStrConv.Narrow)
        yupackary(6) = buydetail.Customer_email
        ' Zero-padded to six digits, for example "42" becomes "000042". Longer IDs pass through
        ' uncut.
        yupackary(7) = buydetail.Customer_id.PadLeft(6, "0")

        ' Fields 8 to 15 are the sender. Buy always uses the ordering customer. Syohin uses the
        ' company when the orderer is also the recipient. Any other mode leaves the fields blank
        ' in that case. Otherwise the orderer is used.
        If j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.Buy Then
            '会員をセット
            yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
            yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
            yupackary(10) = buy.Customer_name
            yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
            If buy.keisyo = "001" Then
                yupackary(12) = "1"
            ElseIf buy.keisyo = "002" Then
                yupackary(12) = "3"
            ElseIf buy.keisyo = "003" Then
                yupackary(12) = "1"
            Else
                yupackary(12) = "9"
            End If
            yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
            yupackary(14) = buy.Customer_email
            yupackary(15) = buy.Customer_id.PadLeft(6, "0")
        ElseIf j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.Syohin Then
            '商品送り先の会員＝発注した会員
            If buy.Customer_id = buydetail.Customer_id Then
                ' Here the sender is the company itself. It gets keisyo "9" and the raw company
                ' code, which is not zero-padded.
                yupackary(8) = company_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (company_add1 & company_add2).Replace(" ", "　")
                yupackary(10) = company_name + " " + daihyo
                yupackary(11) = ""
                yupackary(12) = "9"
                yupackary(13) = StrConv(company_tel, VbStrConv.Narrow)
                yupackary(14) = ""
                yupackary(15) = ClsGloval.gs_company
            Else
                '会員をセット
                yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
                yupackary(10) = buy.Customer_name
                yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
                If buy.keisyo = "001" Then
                    yupackary(12) = "1"
                ElseIf buy.keisyo = "002" Then
                    yupackary(12) = "3"
                ElseIf buy.keisyo = "003" Then
                    yupackary(12) = "1"
                Else
                    yupackary(12) = "9"
                End If
                yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                yupackary(14) = buy.Customer_email
                yupackary(15) = buy.Customer_id.PadLeft(6, "0")
            End If

        Else

            ' When the orderer is also the recipient, the sender block stays empty except keisyo
            ' "9".
            Dim flg As Boolean = True

            '会員をセット
            If buy.Customer_id = buydetail.Customer_id Then '発注した会員＝全て空欄
                yupackary(8) = ""
                yupackary(9) = ""
                yupackary(10) = ""
                yupackary(11) = ""
                yupackary(12) = "9"
                yupackary(13) = ""
                yupackary(14) = ""
                yupackary(15) = ""
            Else
                yupackary(8) = buy.Customer_zip.PadLeft(7, " ").Insert(3, "-")
                yupackary(9) = (buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3 & buy.Customer_name2).Replace(" ", "　")
                yupackary(10) = buy.Customer_name
                yupackary(11) = StrConv(buy.Customer_kana, VbStrConv.Narrow)
                If buy.keisyo = "001" Then
                    yupackary(12) = "1"
                ElseIf buy.keisyo = "002" Then
                    yupackary(12) = "3"
                ElseIf buy.keisyo = "003" Then
                    yupackary(12) = "1"
                Else
                    yupackary(12) = "9"
                End If
                yupackary(13) = StrConv(buy.Customer_tel, VbStrConv.Narrow)
                yupackary(14) = buy.Customer_email
                yupackary(15) = buy.Customer_id.PadLeft(6, "0")
            End If

        End If

        '商品
        yupackary(16) = buydetail.syohin_id1
        ' The quantity is appended only when it is neither empty nor "0". For example, "りんご" with
        ' "3" becomes "りんご × 3".
        yupackary(17) = StrConv(buydetail.syohin_name1, VbStrConv.Wide) + IIf(buydetail.Syohin_su1 = "" Or buydetail.Syohin_su1 = "0", "", " × " & buydetail.Syohin_su1)
        yupackary(18) = "0"
        yupackary(19) = "0"
        yupackary(20) = "0"
        yupackary(21) = "0"
        yupackary(22) = "0"
        yupackary(23) = ""
        yupackary(24) = ""
        '伝票№
        yupackary(25) = buydetail.Denno.PadLeft(6, "0") + buydetail.row_no.PadLeft(2, "0")
        yupackary(26) = ""

        '配達希望日
        If j.HaitatuNonPrint = True Then
            yupackary(27) = "0"
            yupackary(28) = ""
        Else
            ' A non-empty date must parse as a date, or Convert.ToDateTime throws and no row is
            ' added. The flag "3" goes with a filled date and "0" goes with an empty one.
            If buydetail.haitatsu_kibo_dt = Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
                yupackary(27) = "0"
                yupackary(28) = ""
            Else
                yupackary(27) = "3"
                yupackary(28) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyy/MM/dd")
            End If
        End If

        '配達希望時間
        If buydetail.kibo_jikan = Nothing OrElse buydetail.kibo_jikan = "" Then
            yupackary(29) = "99"
        Else
            yupackary(29) = buydetail.kibo_jikan
            ' The hour is bucketed: below 12 gives "60", 12–13 gives "62", 14–15 gives "63", 16–17
            ' gives "64", 18–19 gives "65", 20–21 gives "66", and 22 or more gives "99". For
            ' example, "15" gives "63". A non-numeric value throws.
            Select Case Convert.ToInt64(yupackary(29))
                Case Is < 12
                    yupackary(29) = "60"

                Case Is < 14
                    yupackary(29) = "62"
                Case Is < 16
                    yupackary(29) = "63"
                Case Is < 18
                    yupackary(29) = "64"
                Case Is < 20
                    yupackary(29) = "65"
                Case Is < 22
                    yupackary(29) = "66"
                Case Else
                    yupackary(29) = "99"
            End Select
        End If

        yupackary(30) = "1"
        yupackary(31) = "0"
        yupackary(32) = "0"
        ' The ini value read at the start decides this field. Only "2" sets it to "1".
        If yupack = "2" Then
            yupackary(33) = "1"
        Else
            yupackary(33) = "0"
        End If

        '商品価格全て足してセット
        Try
            ' An amount that fails to convert counts as 0. For example, "1000", "abc" and "500"
            ' sum to "1500".
            syohinprice1 = Convert.ToInt64(buydetail.Syohin_amount1)
        Catch ex As Exception
            syohinprice1 = 0
        End Try
        Try
            syohinprice2 = Convert.ToInt64(buydetail.Syohin_amount2)
        Catch ex As Exception
            syohinprice2 = 0
        End Try
        Try
            syohinprice3 = Convert.ToInt64(buydetail.Syohin_amount3)
        Catch ex As Exception
            syohinprice3 = 0
        End Try


        yupackary(34) = (syohinprice1 + syohinprice2 + syohinprice3).ToString
        yupackary(35) = "0"
        yupackary(36) = ""
        yupackary(37) = "0"

        'クール便指定
        Select Case buydetail.coolsoryo
            ' Only "1" and "2" pass through. Any other value, including empty, becomes "0".
            Case "1"
                yupackary(38) = "1"
            Case "2"
                yupackary(38) = "2"
            Case Else
                yupackary(38) = "0"
        End Select

        yupackary(39) = "2"
        yupackary(40) = "0"

        'セット内容品 & 数量
        yupackary(41) = StrConv(buydetail.syohin_name2, VbStrConv.Wide) + IIf(buydetail.Syohin_su2 = "" Or buydetail.Syohin_su2 = "0", "", " × " & buydetail.Syohin_su2)
        yupackary(42) = StrConv(buydetail.syohin_name3, VbStrConv.Wide) + IIf(buydetail.Syohin_su3 = "" Or buydetail.Syohin_su3 = "0", "", " × " & buydetail.Syohin_su3)

        '伝票№
        If j.DennoNonPrint = True Then
            yupackary(43) = ""
        Else
            ' Unlike field 25, the slip number and sort number here are not padded.
            yupackary(43) = "受付№：" + buy.Denno + "-" + buydetail.sort_no
        End If


        'のし名
        If j.NoshiPrint = True Then
            yupackary(44) = StrConv(buydetail.noshi_name, VbStrConv.Wide)
        Else
            yupackary(44) = ""
        End If

        '手入力
        If j.TekiyoPrint = True Then
            yupackary(45) = StrConv(buydetail.tekiyo_cd, VbStrConv.Wide)
        Else
            yupackary(45) = ""
        End If

        yupackary(46) = ""
        yupackary(47) = ""
        yupackary(48) = ""

        '次行へ
        yupackcnt.Add(yupackary)

    End Sub

End Class
